' A dialog edits the project's buildings as a three-level hierarchy held in three grids:
' buildings, the tiers of the selected building, and the corners of the selected tier. Selecting a
' row in one grid fills the grid below it. The outline of the selected tier is previewed in a
' ZedGraph pane. Each GetSelected function maps the first selected row's index straight to the
' same index in the model list, so grid rows must stay in list order, and cell edits write every
' row of a grid back into the model objects. The BPIP input, output and summary files sit in the
' project file's folder, and the presence of the output file decides whether the Active box and
' output viewer are enabled and whether OK may close the form.
Imports DataModel
Imports ZedGraph
Imports System
Imports System.IO
Imports System.Data
Imports System.Threading
Imports System.Diagnostics

Partial Public Class frmSO_BldInfo

#Region "Constants"

    ' The expected names of the BPIP input, output and summary files.
    Public Const BpipInputFilename As String = "BPIPInput.INP"
    Public Const BpipOutputFilename As String = "BPIPOutput.OUT"
    Public Const BpipSummaryFilename As String = "BPIPSummary.SUM"

    ' The expected name of the BPIP executable file.
    Public Const BpipExecutable As String = "BPIP\Bpipprm.exe"
#End Region

    ''' <summary>
    ''' The name of the application's current project file.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String

    ''' <summary>
    ''' The application's current project.
    ''' </summary>
    Private m_currentAusModProject As DataModel.AusModProject

    ''' <summary>
    ''' Used to synchronise norvaTecMap process exit with the main form.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_norvatecMapResetEvent As AutoResetEvent

    ''' <summary>
    ''' The current working directory.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_currentWorkingDirectory As String


    Public Property CurrentAusModProject() As DataModel.AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As DataModel.AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    ''' <summary>
    ''' Set to Cancel by the cancel button after confirmation and to Ok by the OK button just before
    ''' closing; any other way of closing leaves it unchanged.
    ''' </summary>
    Public Property Result() As FormResult

    ''' <summary>
    ''' The project filename is kept only for its folder, which is where all BPIP files are read,
    ''' written and deleted.
    ''' </summary>
    Sub New(ByVal currentProject As DataModel.AusModProject, ByVal currentProjectFilename As String)
        m_currentProjectFilename = currentProjectFilename

        ' Calling InitializeComponent also loads the custom control buttons and charts.
        InitializeComponent()

        ' The pane is stripped of decorations before the grids are filled, so any redraw started
        ' while they are populated already draws on the bare pane.
        InitializePlot()
        ' Set the current project.
        CurrentAusModProject = currentProject

        ' Runs after the project is assigned because populating reads it; with a null project the
        ' controls keep their designer values.
        Initialize()

    End Sub

    Private Sub Initialize()
        If (Not CurrentAusModProject Is Nothing) Then
            PopulateControlWithModelData()

        End If
    End Sub

    ''' <summary>
    ''' Hides titles, axes, scales, grids, tics and borders so that only the drawn curves show,
    ''' giving a shape preview rather than a measured chart.
    ''' </summary>
    Private Sub InitializePlot()
        With previewZedGraph.GraphPane
            .Border.IsVisible = False
            .Title.IsVisible = False
            .XAxis.Title.IsVisible = False
            .YAxis.Title.IsVisible = False
            .IsFontsScaled = False
            .Chart.Border.IsVisible = False
            .XAxis.IsVisible = False
            .YAxis.IsVisible = False
            .XAxis.MajorGrid.IsVisible = False
            .XAxis.MajorTic.Size = 0.0F
            .XAxis.MinorTic.Size = 0.0F
            .XAxis.MinorGrid.IsVisible = False
            .XAxis.Scale.IsVisible = False
            .YAxis.MajorGrid.IsVisible = False
            .YAxis.MinorTic.Size = 0.0F
            .YAxis.MajorTic.Size = 0.0F
            .YAxis.MinorGrid.IsVisible = False
            .YAxis.Scale.IsVisible = False
        End With
    End Sub

    ''' <summary>
    ''' Called only from the OK button, before validation, so the header values reach the project
    ''' even when the ID or output checks then stop the form from closing. An unselected combo
    ''' stores -1.
    ''' </summary>
    Private Sub UpdateModelDataFromControls()

        ' Get the model control information from the view.
        CurrentAusModProject.BuildingInfo.Title = textTitle.Text
        ' The coordinate zone is stored on the model grids, not on the building info, so this
        ' dialog changes a setting shared with the grid settings.
        CurrentAusModProject.ModelGrids.CoordinateZone = comboCSystem.SelectedIndex
        CurrentAusModProject.BuildingInfo.Process = comboProcess.SelectedIndex
        ' When no BPIP output exists, UpdateEnabledControls has forced this box to unchecked, so
        ' False is stored.
        CurrentAusModProject.BuildingInfo.IsActive = activeCheckBox.Checked

    End Sub

    ''' <summary>
    ''' The Active box is not set here; UpdateEnabledControls copies the model's flag into it only
    ''' when BPIP output exists.
    ''' </summary>
    Private Sub PopulateControlWithModelData()

        ' Set up the view with the model information.

        textTitle.Text = CurrentAusModProject.BuildingInfo.Title
        comboCSystem.SelectedIndex = CurrentAusModProject.ModelGrids.CoordinateZone
        comboProcess.SelectedIndex = CurrentAusModProject.BuildingInfo.Process

        ' Start with deletion of a building disabled.
        deleteBuildingButton.Enabled = False

        PopulateBuildings()

        UpdateEnabledControls()
    End Sub

    ''' <summary>
    ''' Recomputes the BPIP-dependent controls when the form is shown, since the output file may
    ''' have appeared or gone since construction.
    ''' </summary>
    Private Sub frmSO_BldInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateEnabledControls()
    End Sub

    ''' <summary>
    ''' Removes the input and output files but leaves the summary file; ClearOutputFiles removes all
    ''' three. Once the output is gone, UpdateEnabledControls disables Active and the output viewer,
    ''' and OK is refused until BPIP runs again.
    ''' </summary>
    Public Sub DeleteBpipFiles()
        ' Some changes to the interface invalidate the BPIP output files.
        Dim directoryName As String = Path.GetDirectoryName(m_currentProjectFilename)
        Dim inputFilename As String = Path.Combine(directoryName, BpipInputFilename)
        Dim outputFilename As String = Path.Combine(directoryName, BpipOutputFilename)
        If (File.Exists(inputFilename)) Then
            File.Delete(inputFilename)
        End If
        If (File.Exists(outputFilename)) Then
            File.Delete(outputFilename)
        End If
    End Sub

    ''' <summary>
    ''' Path.GetDirectoryName returns Nothing for a root path, and in that case the controls are
    ''' left as they are.
    ''' </summary>
    Private Sub UpdateEnabledControls()

        ' Only enable the checkbox and view output for "Active" if BPIP output file is present.
        Dim directoryName As String = Path.GetDirectoryName(m_currentProjectFilename)
        If (Not directoryName Is Nothing) Then

            Dim inputFilename As String = Path.Combine(directoryName, BpipInputFilename)
            Dim outputFilename As String = Path.Combine(directoryName, BpipOutputFilename)
            If (File.Exists(outputFilename)) Then
                activeCheckBox.Enabled = True
                ' Restores the model's flag rather than keeping the box's current state, so an
                ' unsaved tick is replaced by the model's value.
                activeCheckBox.Checked = CurrentAusModProject.BuildingInfo.IsActive
                btnViewOutput.Enabled = True
            Else
                activeCheckBox.Enabled = False
                activeCheckBox.Checked = False
                btnViewOutput.Enabled = False
            End If

        End If

    End Sub

#Region "Buildings"

    ''' <summary>
    ''' With no building selected, the tier and corner grids are emptied and hidden; the closing
    ''' redraw then finds no selected tier and leaves the pane empty.
    ''' </summary>
    Private Sub GridBuildings_SelectionChanged(sender As Object, e As EventArgs) Handles GridBuildings.SelectionChanged
        ClearDrawing()
        If (GridBuildings.SelectedRows.Count > 0) Then
            deleteBuildingButton.Enabled = True
            TiersGroupBox.Show()
            ' Refilling the tier grid changes its selection, which in turn fills the corner grid
            ' through GridTiers_SelectionChanged.
            PopulateTiers()
        Else
            deleteBuildingButton.Enabled = False
            deleteTierButton.Enabled = False
            deleteCornerButton.Enabled = False
            GridTiers.Rows.Clear()
            GridCorners.Rows.Clear()
            TiersGroupBox.Hide()
            CornersGroupBox.Hide()
            PreviewGroupBox.Hide()
        End If
        RedrawBuildingTier()
    End Sub

    ''' <summary>
    ''' Rows are rebuilt in the order of the model list, which keeps row index equal to list index
    ''' for GetSelectedBuilding and the cell-change handler.
    ''' </summary>
    Public Sub PopulateBuildings()
        GridBuildings.Rows.Clear()
        For Each building As DataModel.Building In CurrentAusModProject.BuildingInfo.Buildings
            GridBuildings.Rows.Add(
                New Object() {
                    building.BuildingId,
                    building.Base
                })
        Next
        GridBuildings.RefreshEdit()
    End Sub

    ''' <summary>
    ''' The new ID is built from the count, e.g. with two buildings it is "BLD3". It is not checked
    ''' against existing IDs here; duplicates are caught by AreBuildingIdsValid when OK is pressed.
    ''' </summary>
    Private Sub addBuildingButton_Click(sender As Object, e As EventArgs) Handles addBuildingButton.Click
        ' Create a new building.
        Dim buildingCount As Integer = CurrentAusModProject.BuildingInfo.Buildings.Count
        Dim building As New DataModel.Building()
        building.BuildingId = "BLD" & (buildingCount + 1)
        CurrentAusModProject.BuildingInfo.Buildings.Add(building)
        PopulateBuildings()

        ' Select the last row.
        GridBuildings.ClearSelection()
        ' The new building is the last list item, and PopulateBuildings rebuilt the rows in list
        ' order, so row buildingCount is the new row.
        GridBuildings.Rows(buildingCount).Selected = True

        ' Only a valid ID has been added.
        DeleteBpipFiles()
        UpdateEnabledControls()
    End Sub

    ''' <summary>
    ''' The delete button is enabled only while a building row is selected, so a building is
    ''' normally found.
    ''' </summary>
    Private Sub deleteBuildingButton_Click(sender As Object, e As EventArgs) Handles deleteBuildingButton.Click
        ' Remove the selectedBuilding and update the display.
        Dim selectedBuilding As DataModel.Building = GetSelectedBuilding()
        CurrentAusModProject.BuildingInfo.Buildings.Remove(selectedBuilding)
        PopulateBuildings()

        ' The deletion of a the ID invalidates any BPIP output.
        DeleteBpipFiles()
        UpdateEnabledControls()
    End Sub

    ''' <summary>
    ''' Only the first selected row counts, and its index is used directly as the list index;
    ''' Nothing is returned when no row is selected.
    ''' </summary>
    Private Function GetSelectedBuilding() As DataModel.Building
        Dim selectedBuilding As DataModel.Building
        If (GridBuildings.SelectedRows.Count > 0) Then
            Dim selectedBuildingIndex As Integer = GridBuildings.SelectedRows(0).Index
            selectedBuilding = CurrentAusModProject.BuildingInfo.Buildings(selectedBuildingIndex)
        Else
            selectedBuilding = Nothing
        End If
        Return selectedBuilding
    End Function

#End Region

#Region "Tiers"
    ''' <summary>
    ''' Expects a selected building; it is called only from building selection, after a row is known
    ''' to be selected, and from the tier add and delete buttons. The first column shows a 1-based
    ''' tier number and is not read back.
    ''' </summary>
    Private Sub PopulateTiers()
        Dim selectedBuilding As DataModel.Building = GetSelectedBuilding()
        GridTiers.Rows.Clear()
        For tierIndex = 0 To selectedBuilding.Tiers.Count - 1
            GridTiers.Rows.Add(New Object() {
                tierIndex + 1,
                selectedBuilding.Tiers(tierIndex).Height
            })
        Next
    End Sub

    ''' <summary>
    ''' With a tier selected, the corner grid and preview are filled; without one they are emptied
    ''' and hidden and the redraw leaves the pane blank.
    ''' </summary>
    Private Sub GridTiers_SelectionChanged(sender As Object, e As EventArgs) Handles GridTiers.SelectionChanged
        If (GridTiers.SelectedRows.Count > 0) Then
            deleteTierButton.Enabled = True


            CornersGroupBox.Show()
            PreviewGroupBox.Show()

            PopulateCorners()
            RedrawBuildingTier()
        Else
            deleteTierButton.Enabled = False
            deleteCornerButton.Enabled = False
            GridCorners.Rows.Clear()
            CornersGroupBox.Hide()
            PreviewGroupBox.Hide()
        End If
        RedrawBuildingTier()
    End Sub

    ''' <summary>
    ''' Needs both a selected building and a selected tier row; either missing gives Nothing.
    ''' </summary>
    Private Function GetSelectedTier() As DataModel.BuildingTier
        ' Get the selected tier.
        Dim selectedTier As DataModel.BuildingTier
        Dim selectedBuilding As DataModel.Building = GetSelectedBuilding()
        If (Not selectedBuilding Is Nothing AndAlso
            GridTiers.SelectedRows.Count > 0) Then
            Dim selectedTierIndex As Integer = GridTiers.SelectedRows(0).Index
            selectedTier = selectedBuilding.Tiers(selectedTierIndex)
        Else
            selectedTier = Nothing
        End If
        Return selectedTier
    End Function

    ''' <summary>
    ''' The new tier starts with the default height and no corners, so it fails IsBuildingValid
    ''' until four corners are added.
    ''' </summary>
    Private Sub addTierButton_Click(sender As Object, e As EventArgs) Handles addTierButton.Click
        ' Create a new tier.
        Dim selectedBuilding As DataModel.Building = GetSelectedBuilding()
        Dim tierCount As Integer = selectedBuilding.Tiers.Count
        Dim tier As New DataModel.BuildingTier
        selectedBuilding.Tiers.Add(tier)
        PopulateTiers()

        ' Select the last row.
        GridTiers.ClearSelection()
        ' The new tier is the last item and PopulateTiers kept list order, so row tierCount is the
        ' new row.
        GridTiers.Rows(tierCount).Selected = True
    End Sub

    ''' <summary>
    ''' Refills the tier grid from the building's remaining tiers, so the numbers in the first
    ''' column are renumbered from 1.
    ''' </summary>
    Private Sub deleteTierButton_Click(sender As Object, e As EventArgs) Handles deleteTierButton.Click
        ' Remove the selected tier and update the display.
        Dim selectedTier As DataModel.BuildingTier = GetSelectedTier()
        GetSelectedBuilding().Tiers.Remove(selectedTier)
        PopulateTiers()
    End Sub
#End Region

#Region "BuildingCorners"

    ''' <summary>
    ''' Columns are a 1-based corner number, X and Y; only X and Y are read back by
    ''' GridCorners_SelectionChanged's neighbour, the cell-change handler.
    ''' </summary>
    Private Sub PopulateCorners()
        Dim selectedTier As DataModel.BuildingTier = GetSelectedTier()
        GridCorners.Rows.Clear()
        For cornerIndex = 0 To selectedTier.Corners.Count - 1
            GridCorners.Rows.Add(New Object() {
                cornerIndex + 1,
                selectedTier.Corners(cornerIndex).X,
                selectedTier.Corners(cornerIndex).Y
            })
        Next
    End Sub

    ''' <summary>
    ''' Redraws so that the newly selected corner is drawn as the red marker.
    ''' </summary>
    Private Sub GridCorners_SelectionChanged(sender As Object, e As EventArgs) Handles GridCorners.SelectionChanged
        If (GridTiers.SelectedRows.Count > 0) Then
            deleteCornerButton.Enabled = True
        Else
            deleteCornerButton.Enabled = False
        End If
        RedrawBuildingTier()
    End Sub

    ''' <summary>
    ''' The new corner has the default coordinates and is selected and drawn at once, so it appears
    ''' in the outline before it is edited.
    ''' </summary>
    Private Sub addCornerButton_Click(sender As Object, e As EventArgs) Handles addCornerButton.Click
        ' Create a new corner.
        Dim selectedTier As DataModel.BuildingTier = GetSelectedTier()
        Dim cornerCount As Integer = selectedTier.Corners.Count
        Dim corner As New DataModel.BuildingCorner
        selectedTier.Corners.Add(corner)
        PopulateCorners()

        ' Select the last row.
        GridCorners.ClearSelection()
        ' Row cornerCount is the new corner, for the same reason as in the building and tier add
        ' handlers.
        GridCorners.Rows(cornerCount).Selected = True
        RedrawBuildingTier()
    End Sub

    ''' <summary>
    ''' Redrawing after the grid is refilled shows the outline without the removed point.
    ''' </summary>
    Private Sub deleteCornerButton_Click(sender As Object, e As EventArgs) Handles deleteCornerButton.Click
        ' Remove the selected corner and update the display.
        Dim selectedCorner As DataModel.BuildingCorner = GetSelectedCorner()
        GetSelectedTier().Corners.Remove(selectedCorner)
        PopulateCorners()
        RedrawBuildingTier()
    End Sub

    ''' <summary>
    ''' Returns Nothing unless a building, a tier and a corner row are all selected.
    ''' </summary>
    Private Function GetSelectedCorner() As DataModel.BuildingCorner
        Dim selectedCorner As DataModel.BuildingCorner
        Dim selectedTier As DataModel.BuildingTier = GetSelectedTier()
        If (Not selectedTier Is Nothing AndAlso
            GridCorners.SelectedRows.Count > 0) Then
            Dim selectedCornerIndex As Integer = GridCorners.SelectedRows(0).Index
            selectedCorner = selectedTier.Corners(selectedCornerIndex)
        Else
            selectedCorner = Nothing
        End If
        Return selectedCorner
    End Function

#End Region

#Region "DataGrid Changes"

    ''' <summary>
    ''' Every row is copied back, not just the changed cell, relying on row i matching list item i.
    ''' The project check covers cell changes that arrive while no project is assigned. An empty
    ''' Base cell (Nothing) becomes 0 through CDbl, and text that is not a number makes CDbl throw.
    ''' </summary>
    Private Sub GridBuildings_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles GridBuildings.CellValueChanged
        If (Not CurrentAusModProject Is Nothing) Then
            For rowIndex = 0 To GridBuildings.Rows.Count - 1
                Dim building As DataModel.Building = CurrentAusModProject.BuildingInfo.Buildings(rowIndex)
                building.BuildingId = GridBuildings.Rows(rowIndex).Cells(0).Value.ToString()
                building.Base = CDbl(GridBuildings.Rows(rowIndex).Cells(1).Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only column 1 (height) is read; column 0 is the display number written by PopulateTiers.
    ''' </summary>
    Private Sub GridTiers_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles GridTiers.CellValueChanged
        Dim selectedBuilding As DataModel.Building = GetSelectedBuilding()
        If (Not selectedBuilding Is Nothing) Then
            For rowIndex = 0 To GridTiers.Rows.Count - 1
                selectedBuilding.Tiers(rowIndex).Height = CDbl(GridTiers.Rows(rowIndex).Cells(1).Value)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Redraws after copying so that the preview follows each coordinate edit.
    ''' </summary>
    Private Sub GridCorners_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles GridCorners.CellValueChanged
        Dim selectedTier As DataModel.BuildingTier = GetSelectedTier()
        If (Not selectedTier Is Nothing) Then
            For rowIndex = 0 To GridCorners.Rows.Count - 1
                Dim corner As DataModel.BuildingCorner = selectedTier.Corners(rowIndex)
                corner.X = CDbl(GridCorners.Rows(rowIndex).Cells(1).Value)
                corner.Y = CDbl(GridCorners.Rows(rowIndex).Cells(2).Value)
            Next
        End If
        RedrawBuildingTier()
    End Sub

#End Region

#Region "Ploting"

    ''' <summary>
    ''' Removes all curves and graph objects, recomputes the axes and forces an immediate repaint
    ''' rather than waiting for the next paint message.
    ''' </summary>
    Private Sub ClearDrawing()
        previewZedGraph.GraphPane.CurveList.Clear()
        previewZedGraph.GraphPane.GraphObjList.Clear()
        previewZedGraph.AxisChange()
        previewZedGraph.Invalidate()
        previewZedGraph.Refresh()
    End Sub

    ''' <summary>
    ''' Draws the selected tier as a closed blue line through its corners, marks the selected corner
    ''' with a larger filled red symbol, and sets both axis ranges from the corners' extremes.
    ''' </summary>
    Private Sub RedrawBuildingTier()
        ClearDrawing()

        Dim tier As DataModel.BuildingTier = GetSelectedTier()

        If (Not tier Is Nothing) Then

            Dim corner As DataModel.BuildingCorner = GetSelectedCorner()

            ' Extremes start at the opposite limits so that the first corner sets both minimum and
            ' maximum.
            Dim xMin As Double = Double.MaxValue
            Dim xMax As Double = Double.MinValue
            Dim yMin As Double = Double.MaxValue
            Dim yMax As Double = Double.MinValue

            ' Initialize point pair lists.
            Dim allPoints As New PointPairList()
            Dim selectedCornerPoint As New PointPairList()
            Dim x, y As Double

            ' Points of outline of the tier.
            For cornerIndex = 0 To tier.Corners.Count - 1
                Dim currentCorner As BuildingCorner = tier.Corners(cornerIndex)
                x = currentCorner.X
                y = currentCorner.Y

                allPoints.Add(x, y)

                xMin = Math.Min(xMin, x)
                xMax = Math.Max(xMax, x)

                yMin = Math.Min(yMin, y)
                yMax = Math.Max(yMax, y)

                ' Add the selected corner to the selected corner list
                If (Not corner Is Nothing AndAlso corner.Equals(currentCorner)) Then
                    selectedCornerPoint.Add(x, y)
                End If
            Next

            ' Close the loop
            If (tier.Corners.Count > 0) Then
                ' Repeating the first corner closes the outline; e.g. four corners give five
                ' points and four drawn edges.
                Dim startX As Double = tier.Corners(0).X
                Dim startY As Double = tier.Corners(0).Y
                allPoints.Add(startX, startY)
            End If


            ' Add a curve to graph pane that contains the corners of just the selected tier.
            ' with a line connecting them.
            Dim cornersCurve As LineItem = previewZedGraph.GraphPane.AddCurve("",
                allPoints,
                Color.Blue,
                SymbolType.Circle
            )
            ' Set symbol size and line width.
            With cornersCurve
                .Line.Width = 3.0F
                .Symbol.Size = 7.0F
            End With

            ' Add a curve to graph pane that contains the selected corners of just the selected tier.
            ' No line connecting them.
            Dim selectedCornersCurve As LineItem = previewZedGraph.GraphPane.AddCurve("",
                selectedCornerPoint,
                Color.Red,
                SymbolType.Circle
            )
            ' Set symbol size.
            With selectedCornersCurve
                .Symbol.Size = 10.0F
                .Symbol.Fill.Color = Color.Red
                .Symbol.Fill.IsVisible = True
            End With

            ' Calculate the min and max values and make them the same.
            Dim rangeX, rangeY As Double
            ' The 5% margin on each side is taken from the larger of the two spans, so both axes
            ' get the same margin. E.g. x 0..20 and y 0..10 give a margin of 1, so X runs -1..21
            ' and Y runs -1..11. A single corner gives a margin of 0.
            rangeX = xMax - xMin
            rangeY = yMax - yMin
            rangeX = Math.Max(rangeX, rangeY)
            rangeY = rangeX

            previewZedGraph.GraphPane.XAxis.Scale.Min = xMin - (rangeX * 0.05)
            previewZedGraph.GraphPane.XAxis.Scale.Max = xMax + (rangeX * 0.05)
            previewZedGraph.GraphPane.YAxis.Scale.Min = yMin - (rangeY * 0.05)
            previewZedGraph.GraphPane.YAxis.Scale.Max = yMax + (rangeY * 0.05)

            ' Refresh the graph.
            previewZedGraph.AxisChange()
            previewZedGraph.Invalidate()
            previewZedGraph.Refresh()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Opens the summary dialog modally on the same project object.
    ''' </summary>
    Private Sub btnOverview_Click(sender As Object, e As EventArgs) Handles btnOverview.Click

        Dim overview As New frmSO_BldInfoOverview(CurrentAusModProject)
        overview.ShowDialog()

    End Sub

    ''' <summary>
    ''' For each building, the ID must be non-empty and must occur once in the whole list. E.g. IDs
    ''' BLD1, BLD2, BLD1 give a count of 2 at the first building, so the result is False. The check
    ''' is quadratic in the number of buildings.
    ''' </summary>
    Private Function AreBuildingIdsValid() As Boolean

        For Each building In CurrentAusModProject.BuildingInfo.Buildings
            Dim currentBuilding As DataModel.Building = building
            If (String.IsNullOrEmpty(currentBuilding.BuildingId)) Then
                Return False
            End If
            If (CurrentAusModProject.BuildingInfo.Buildings.AsEnumerable().Count(
                Function(b) b.BuildingId = currentBuilding.BuildingId
            ) > 1) Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Writes the BPIP input file but does not display it; btnRunBPIP_Click also calls it to
    ''' produce the input before running. When validation fails, nothing is written.
    ''' </summary>
    Private Sub btnViewInput_Click(sender As Object, e As EventArgs) Handles btnViewInput.Click

        If (Not IsBuildingValid()) Then
            MessageBox.Show(
                "Building info is not complete." & Environment.NewLine &
                "There must be atleast 1 building." & Environment.NewLine &
                "Each building must have at least 1 tier." & Environment.NewLine &
                "Each tier must have atleast 4 corners.",
                "talriRel",
                MessageBoxButtons.OK, MessageBoxIcon.Error
            )
        Else
            ' The generated text is written to BPIPInput.INP in the project folder, replacing any
            ' earlier file.
            Dim bpipInput As String = InputGenerator.BPIPInputGenerator.GenerateInput(CurrentAusModProject)
            Dim filename As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), BpipInputFilename)
            Dim output As New StreamWriter(filename)
            output.Write(bpipInput)
            output.Close()

            ' Update the display with respect to the BPIP input file.
            UpdateEnabledControls()

        End If

    End Sub

    ''' <summary>
    ''' E.g. one building whose only tier has three corners gives False; buildings with no tiers or
    ''' no buildings at all also give False.
    ''' </summary>
    Private Function IsBuildingValid() As Boolean
        ' There must be atleast one building.

        If (CurrentAusModProject.BuildingInfo.Buildings.Count = 0) Then
            Return False
        End If

        ' Each building must have atleast 1 tier
        ' Each tier must have atleast 4 corners.
        For Each currentBuilding In CurrentAusModProject.BuildingInfo.Buildings
            If (currentBuilding.Tiers.Count = 0) Then
                Return False
            End If
            For Each currentTier In currentBuilding.Tiers
                If (currentTier.Corners.Count < 4) Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' Asks once for each building with a zero base, and only for flat terrain. E.g. two such
    ''' buildings give two questions, and answering No to either stops the run before any file is
    ''' touched.
    ''' </summary>
    Private Sub btnRunBPIP_Click(sender As Object, e As EventArgs) Handles btnRunBPIP.Click
        If (m_currentAusModProject.ModelControl.TerrainType = TerrainTypes.Flat) Then
            For Each currentBuilding In CurrentAusModProject.BuildingInfo.Buildings
                If (currentBuilding.Base = 0.0) Then
                    Dim answer As DialogResult = MessageBox.Show(
                        "Building bases should be updated. Run BPIP anyway?",
                        "talriRel",
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Warning
                        )
                    If (answer = DialogResult.No) Then
                        Return
                    End If
                End If
            Next
        End If

        ' Remove anypreviously generated BPIP output files.
        ClearOutputFiles()

        ' Run BPIP
        btnViewInput_Click(sender, e)

        ' ClearOutputFiles has just removed the input file, so the input file exists here only if
        ' btnViewInput_Click passed validation and wrote it again.
        Dim directoryName As String = Path.GetDirectoryName(m_currentProjectFilename)
        Dim inputFilename As String = Path.Combine(directoryName, BpipInputFilename)
        Dim outputFilename As String = Path.Combine(directoryName, BpipOutputFilename)


        ' This stops the run after a failed validation, whose own message has already been shown.
        If Not File.Exists(inputFilename) Then
            MessageBox.Show("Unable to find BPIP input file: " & inputFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The program lies beside the application, whatever the current directory is.
        Dim bpipExecutableFilename As String = Path.Combine(My.Application.Info.DirectoryPath, BpipExecutable)
        ' The copy drops the "BPIP" subfolder, e.g. it becomes "Bpipprm.exe" in the project
        ' folder, so BPIP can be started there with bare file names.
        Dim targetFilename As String = Path.Combine(directoryName, Path.GetFileName(bpipExecutableFilename))

        ' Overwriting replaces a copy left over from an earlier run whose deletion failed.
        File.Copy(bpipExecutableFilename, targetFilename, True)

        ' Change the cursor to WaitCursor.
        Dim cur As Cursor
        ' The previous cursor is kept so that it can be restored after BPIP finishes.
        cur = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        ' Run BPIP.
        Dim bpipProcess As New Process
        ' BPIP is started through a hidden command shell whose working directory is the project
        ' folder, with the command line sent on standard input.
        bpipProcess.StartInfo.FileName = "cmd.exe"
        bpipProcess.StartInfo.WorkingDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        bpipProcess.StartInfo.UseShellExecute = False
        bpipProcess.StartInfo.RedirectStandardInput = True
        bpipProcess.StartInfo.RedirectStandardOutput = True
        bpipProcess.StartInfo.CreateNoWindow = True
        bpipProcess.Start()

        ' Prepare command to be passed to cmd.exe
        Dim sw As System.IO.StreamWriter = bpipProcess.StandardInput
        ' E.g. "Bpipprm.exe BPIPInput.INP BPIPOutput.OUT BPIPSummary.SUM": the executable copy,
        ' then the input, output and summary names, all relative to the working directory.
        Dim command As String = String.Format("{0} {1} {2} {3}",
            Path.GetFileName(bpipExecutableFilename),
            BpipInputFilename,
            BpipOutputFilename,
            BpipSummaryFilename
        )
        sw.WriteLine(command)
        sw.WriteLine("Exit")
        ' "Exit" makes the shell quit after BPIP returns, and closing the stream ends its input so
        ' the shell does not wait for more commands.
        sw.Close()

        ' Wait for cmd.exe and BPIP to finish before checking for the output file. Their console
        ' text is read to the end, so a full pipe cannot block them.
        bpipProcess.StandardOutput.ReadToEnd()
        bpipProcess.WaitForExit()
        bpipProcess.Close()

        ' Delete the Bpip executable
        Try
            ' A failed deletion is ignored and leaves the copy in the project folder; the next
            ' run's copy overwrites it.
            File.Delete(targetFilename)
        Catch ex As Exception
        End Try

        ' Change the cursor to default.
        Cursor.Current = cur

        ' Success is judged only by the output file existing, since no exit code is read. The
        ' Active flag is set on the project directly, and UpdateEnabledControls then copies it
        ' into the box.
        If File.Exists(outputFilename) Then
            MessageBox.Show("BPIP executed successfully.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CurrentAusModProject.BuildingInfo.IsActive = True

        Else
            MessageBox.Show("Error executing BPIP.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        ' Returns focus to this form after the message box and the child process.
        Focus()

        ' Update the display with respect to the BPIP output file.
        UpdateEnabledControls()
    End Sub

    ''' <summary>
    ''' Unlike DeleteBpipFiles, this also removes the summary file, so a run starts with none of the
    ''' three files present.
    ''' </summary>
    Private Sub ClearOutputFiles()
        ' Some changes to the interface invalidate the BPIP output files.
        Dim directoryName As String = Path.GetDirectoryName(m_currentProjectFilename)
        Dim inputFilename As String = Path.Combine(directoryName, BpipInputFilename)
        Dim outputFilename As String = Path.Combine(directoryName, BpipOutputFilename)
        Dim summaryFilename As String = Path.Combine(directoryName, BpipSummaryFilename)

        DeleteFile(inputFilename)
        DeleteFile(outputFilename)
        DeleteFile(summaryFilename)
    End Sub

    Private Sub DeleteFile(filename As String)
        If File.Exists(filename) Then
            File.Delete(filename)
        End If
    End Sub

    ''' <summary>
    ''' Opens the output file in Notepad as a separate process, without waiting for it.
    ''' </summary>
    Private Sub btnViewOutput_Click(sender As Object, e As EventArgs) Handles btnViewOutput.Click

        Dim directoryName As String = Path.GetDirectoryName(m_currentProjectFilename)
        Dim outputFilename As String = Path.Combine(directoryName, BpipOutputFilename)

        If Not File.Exists(outputFilename) Then
            MessageBox.Show("Unable to find BPIP output file: " & outputFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Process.Start("notepad.exe", outputFilename)

    End Sub

    Private Sub c_importBuildingsBtn_Click(sender As Object, e As EventArgs) Handles c_importBuildingsBtn.Click
        Dim buildingsOpenFileDialog As New OpenFileDialog()
        buildingsOpenFileDialog.Title = "Import Buildings"
        buildingsOpenFileDialog.Filter = "Building Files (*.csv)|*.csv"
        buildingsOpenFileDialog.FilterIndex = 0
        buildingsOpenFileDialog.InitialDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        ' Any dialog result other than Cancel imports the chosen file.
        If buildingsOpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ImportBuildings(buildingsOpenFileDialog.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Each CSV data row supplies a building ID, an X and a Y. Rows with the same ID add corners to
    ''' that building's first tier, and a new ID opens the info dialog once for its base and tier
    ''' height. E.g. rows A,0,0; A,10,0; A,10,5; A,0,5 produce one building A with one tier of four
    ''' corners. Double.Parse throws on a value that is not a number.
    ''' </summary>
    Private Sub ImportBuildings(fileName As String)
        Dim dt As DataTable = CSVReader.ReadCSVFile(fileName, True)

        For Each dr As DataRow In dt.Rows
            Dim buildingId = dr(0)
            Dim vertX As Double = Double.Parse(dr(1))
            Dim vertY As Double = Double.Parse(dr(2))
            ' The height stays 0 when the building already exists, and it is used only if that
            ' building has no tier yet.
            Dim buildingHeight As Integer = 0

            ' SingleOrDefault throws if the project already holds more than one building with this
            ' ID.
            Dim building As DataModel.Building =
                    CurrentAusModProject.BuildingInfo.Buildings.SingleOrDefault(Function(s) s.BuildingId = buildingId)

            If (building Is Nothing) Then
                Dim buildingInfoFrm As New ImportedBuildingInfoFrm(buildingId)
                buildingInfoFrm.ShowDialog()
                building = New DataModel.Building
                building.BuildingId = buildingId
                building.Base = Convert.ToDouble(buildingInfoFrm.buildingBase.Value)
                buildingHeight = buildingInfoFrm.tierHeight.Value

                CurrentAusModProject.BuildingInfo.Buildings.Add(building)
            End If

            ' Imported corners go to the first tier only; further tiers of an existing building
            ' are not touched.
            Dim tier As DataModel.BuildingTier = building.Tiers.FirstOrDefault()
            If (tier Is Nothing) Then
                tier = New DataModel.BuildingTier
                tier.Height = buildingHeight
                building.Tiers.Add(tier)
            End If

            Dim corner As New DataModel.BuildingCorner
            corner.X = vertX
            corner.Y = vertY
            tier.Corners.Add(corner)
        Next

        ' Refresh the grid box.
        PopulateBuildings()
    End Sub

    ''' <summary>
    ''' Any answer other than No counts as confirmation and closes the form with Cancel.
    ''' </summary>
    Private Sub ButNo_Click(sender As Object, e As EventArgs) Handles ButNo.Click
        If (MessageBox.Show(
                "Any changes will be lost." & Environment.NewLine &
                "Are you sure want to close the form without saving changes?",
                "talriRel",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question
            ) <> DialogResult.No) Then
            Result = FormResult.Cancel
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Header values are written back first, then the ID rule and the presence of the BPIP output
    ''' are checked; either failure keeps the form open.
    ''' </summary>
    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        UpdateModelDataFromControls()

        If (Not AreBuildingIdsValid()) Then
            MessageBox.Show("Building IDs cannot be empty and must be unique", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Dim outputFilename As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), BpipOutputFilename)
        If (Not File.Exists(outputFilename)) Then
            MessageBox.Show("BPIP has not been run", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Return the dialog result.
        Result = FormResult.Ok
        Close()
    End Sub

    ''' <summary>
    ''' Opens the web page through the shell, so the default browser handles it.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        System.Diagnostics.Process.Start("http://www.modelling-vendor.example")
    End Sub

    ''' <summary>
    ''' F1 on this form shows the BPIP interface help topic.
    ''' </summary>
    Private Sub frmSO_BldInfo_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Show the context sensitive help associated with this form.
        ContextSensitiveHelp.ShowHelp(HelpId.BPIPInterface, Me)
    End Sub

    ''' <summary>
    ''' Starts an external mapping program with three quoted arguments: an XML path named after the
    ''' project, the domain's address, state and country joined by spaces, and a zoom level of 1.
    ''' When the program is missing, only an error is shown.
    ''' </summary>
    Private Sub graphicalAidBtn_Click(sender As Object, e As EventArgs) Handles graphicalAidBtn.Click
        Dim norvaTecMap As String = "C:\\norvaTec\\norvaTecMap\\norvaTecMap.exe"
        Dim xmlPath As String = """" & System.IO.Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), Path.GetFileNameWithoutExtension(m_currentProjectFilename) & "_norvaTecMap.xml") & """"
        Dim addressArgument As String = """" & m_currentAusModProject.DomainInfo.Address & " " & m_currentAusModProject.DomainInfo.State & " " & m_currentAusModProject.DomainInfo.Country & """"
        Dim zoomLevelArgument As String = """" & "1" & """"
        Dim DmapArgument As String = xmlPath & " " & addressArgument & " " & zoomLevelArgument

        If (System.IO.File.Exists(norvaTecMap)) Then
            ' The current directory is saved and switched to the program's folder;
            ' OnNorvatecMapProcessExited restores it.
            m_currentWorkingDirectory = Directory.GetCurrentDirectory()
            Directory.SetCurrentDirectory(Path.GetDirectoryName(norvaTecMap))

            ' An old BLD.CSV is removed so that the exit handler imports only a file written by
            ' this run.
            Dim pdsmapBld As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "BLD.CSV")
            If (File.Exists(pdsmapBld)) Then
                File.Delete(pdsmapBld)
            End If

            ' EnableRaisingEvents must be set for the Exited event to be raised.
            Dim norvatecMapProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(norvaTecMap, DmapArgument)
            norvatecMapProcess.EnableRaisingEvents = True
            m_norvatecMapResetEvent = New AutoResetEvent(False)

            AddHandler norvatecMapProcess.Exited, AddressOf OnNorvatecMapProcessExited

            ' Blocks the calling thread until the exit handler sets the event.
            m_norvatecMapResetEvent.WaitOne()
        Else
            MessageBox.Show("norvaTecMap is not installed at the expected location: " & norvaTecMap, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Exited is raised on a thread-pool thread, so the import, which touches the grids, is queued
    ''' onto the form's thread with BeginInvoke; it runs once that thread is free again after
    ''' WaitOne returns.
    ''' </summary>
    Private Sub OnNorvatecMapProcessExited(ByVal sender As Object, ByVal e As EventArgs)

        ' Setting the event first releases the thread waiting in graphicalAidBtn_Click.
        m_norvatecMapResetEvent.[Set]()

        'Restore current directory.
        Directory.SetCurrentDirectory(m_currentWorkingDirectory)

        Dim pdsmapBld As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "BLD.CSV")

        If File.Exists(pdsmapBld) Then

            ' Update form.
            If (Me.InvokeRequired) Then
                Me.BeginInvoke(New ImportBuildingsDelegate(AddressOf ImportBuildings), pdsmapBld)
            End If
        Else
            MessageBox.Show("Unable to locate building data file at following location: " & pdsmapBld)
        End If

    End Sub

    ''' <summary>
    ''' The signature matches ImportBuildings so that it can be passed to BeginInvoke with the file
    ''' path as its only argument.
    ''' </summary>
    Delegate Sub ImportBuildingsDelegate(ByVal filename As String)

    Private Sub linkGoogleEarth_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkGoogleEarth.LinkClicked
        ' Only the extension changes. Example: "C:\proj\site.xml" becomes "C:\proj\site.kml".
        GoogleEarthInterface.OpenBuildingsInGoogleEarth(Path.ChangeExtension(m_currentProjectFilename, "kml"), m_currentAusModProject)
    End Sub
End Class
