' Edits a project's discrete receptors in three grids (Cartesian, polar and site boundary) plus
' flagpole settings, moving data between the project model and the grids in both directions.
' PopulateControl must run first: it stores the project and file name that row creation, import,
' the Google Earth links and UpdateModelDataControlFromControl all read. PopulateControl fills the
' grids from the model, the buttons and imports edit only the grids, and
' UpdateModelDataControlFromControl rebuilds the model's receptor list from the grids. All three
' grids share one column layout: ID, axis 1, axis 2, Z, Z-flag, active. Column 4 is hidden unless
' flagpole mode is on.
Imports Google.KML
Imports DataModel

Public Class DiscreteReceptorsControl

    Private ReadOnly m_ausModProject As AusModProject
    ''' <summary>
    ''' Set by PopulateControl and used as the import dialog's starting folder and as the base of
    ''' the KML file names.
    ''' </summary>
    Private m_currentProjectFilename As String
    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property
    ''' <summary>
    ''' Backing field of CurrentAusModProject; some handlers read it directly, so both names refer
    ''' to the same project.
    ''' </summary>
    Private m_currentAusModProject As AusModProject

    'For ignoring cell value change event handler
    'This was implemented so that an infinite loop won't occur
    '(i.e. if cell value changes, trigger cell value changed event, if cell value changes, trigger cell value changed event..and so on
    Private m_ignoreCellValueChange As Boolean

    Public Property Result As FormResult

    ''' <summary>
    ''' Loads the model into the grids and replaces any rows already there. A null project returns
    ''' at once and leaves the grids and stored project unchanged.
    ''' </summary>
    Public Sub PopulateControl(ByVal currentProject As AusModProject, _
                               ByVal currentProjectFilename As String)
        If currentProject Is Nothing Then Return

        CurrentAusModProject = currentProject
        m_currentProjectFilename = currentProjectFilename

        checkBoxFlagpole.Checked = CurrentAusModProject.DiscreteReceptors.IsFlagpole
        flagPoleHeightNumeric.Value = CDec(CurrentAusModProject.DiscreteReceptors.FlagpoleHeight)

        'Clear rows
        cartesianGrid.Rows.Clear()
        polarGrid.Rows.Clear()
        siteBoundaryGrid.Rows.Clear()

        ' Grids are routed by ReceptorType, so the model's mixed list ends up split across three
        ' tables; a grid with any other type is not shown.
        For Each discreteGrid As DiscreteGrid In CurrentAusModProject.DiscreteReceptors.DiscreteGrids
            If discreteGrid.ReceptorType = DiscreteReceptorType.Cartesian Then
                cartesianGrid.Rows.Add(New String() {discreteGrid.GridId, _
                                          discreteGrid.Axis1, _
                                          discreteGrid.Axis2, _
                                          discreteGrid.Z, _
                                          discreteGrid.ZFlagPole, _
                                          discreteGrid.IsActive})
            ElseIf discreteGrid.ReceptorType = DiscreteReceptorType.Polar Then
                ' Polar rows are built cell by cell because column 0 is a combo box whose items
                ' are the project's source IDs, so GridId is shown as one of those sources.
                Dim row As DataGridViewRow = CreatePolarGridRow()
                row.Cells.Item(0).Value = discreteGrid.GridId
                row.Cells.Item(1).Value = discreteGrid.Axis1
                row.Cells.Item(2).Value = discreteGrid.Axis2
                row.Cells.Item(3).Value = discreteGrid.Z
                row.Cells.Item(4).Value = discreteGrid.ZFlagPole
                row.Cells.Item(5).Value = discreteGrid.IsActive
                polarGrid.Rows.Add(row)
            ElseIf discreteGrid.ReceptorType = DiscreteReceptorType.SiteBoundary Then
                siteBoundaryGrid.Rows.Add(New String() {discreteGrid.GridId, _
                                          discreteGrid.Axis1, _
                                          discreteGrid.Axis2, _
                                          discreteGrid.Z, _
                                          discreteGrid.ZFlagPole, _
                                          discreteGrid.IsActive})
            End If

        Next

        'Ckeck "All Active" option if no of Active grid = grid count
        allCartesianActiveCheckbox.Checked = _
            CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.Cartesian).All(Function(s) s.IsActive = True)

        ' All() is true on an empty sequence, so a receptor type with no rows shows its "all
        ' active" box checked.
        allPolarActiveCheckbox.Checked = _
            CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.Polar).All(Function(s) s.IsActive = True)

        allSbActiveCheckbox.Checked = _
            CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.SiteBoundary).All(Function(s) s.IsActive = True)

        ' Syncs the Z-flag column with the flagpole checkbox just loaded, since setting Checked
        ' above may not change its value and so may not raise CheckedChanged.
        ShowHideHeightColumn()
    End Sub

    ''' <summary>
    ''' Check all receptors if at least one is active
    ''' </summary>
    Public Function IsAtleastOneReceptorActive() As Boolean
        ' Reads the grids rather than the model, so unsaved edits count; the first active row in
        ' any grid ends the search, and three empty grids give False.
        For rowIndex = 0 To cartesianGrid.Rows.Count - 1
            If cartesianGrid.Rows(rowIndex).Cells(5).Value = True Then Return True
        Next

        For rowIndex = 0 To polarGrid.Rows.Count - 1
            If polarGrid.Rows(rowIndex).Cells(5).Value = True Then Return True
        Next

        For rowIndex = 0 To siteBoundaryGrid.Rows.Count - 1
            If siteBoundaryGrid.Rows(rowIndex).Cells(5).Value = True Then Return True
        Next

        Return False
    End Function

    ''' <summary>
    ''' Returns a detached row with six cells matching the grid's columns: a source combo, four
    ''' numeric text cells set to 0, and an active flag set to True. The combo items come from
    ''' CurrentAusModProject, so a project must already be loaded.
    ''' </summary>
    Private Function CreatePolarGridRow() As DataGridViewRow
        Dim row As New DataGridViewRow()
        Dim combo As New DataGridViewComboBoxCell()
        PopulateSrcComboBoxCell(combo)
        row.Cells.Add(combo)

        row.Cells.Add(New DataGridViewTextBoxCell())
        row.Cells.Add(New DataGridViewTextBoxCell())
        row.Cells.Add(New DataGridViewTextBoxCell())
        row.Cells.Add(New DataGridViewTextBoxCell())

        Dim checkboxcell As New DataGridViewCheckBoxCell()
        row.Cells.Add(checkboxcell)

        row.Cells.Item(1).Value = 0
        row.Cells.Item(2).Value = 0
        row.Cells.Item(3).Value = 0
        row.Cells.Item(4).Value = 0
        row.Cells.Item(5).Value = True
        Return row
    End Function

    ''' <summary>
    ''' Clearing first keeps the items to exactly the current source IDs; a project with no sources
    ''' leaves the combo empty.
    ''' </summary>
    Private Sub PopulateSrcComboBoxCell(ByVal cell As DataGridViewComboBoxCell)
        cell.Items.Clear()
        For Each source As Source In CurrentAusModProject.Sources
            cell.Items.Add(source.ID)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the model's receptor list from scratch, Cartesian rows first, then polar, then site
    ''' boundary, so the order of rows in each grid becomes their order in the model. Text cells go
    ''' through CDbl and CBool, so non-numeric text in a cell makes this throw partway through.
    ''' </summary>
    Public Sub UpdateModelDataControlFromControl()
        CurrentAusModProject.DiscreteReceptors.IsFlagpole = checkBoxFlagpole.Checked
        CurrentAusModProject.DiscreteReceptors.FlagpoleHeight = flagPoleHeightNumeric.Value

        ' Old entries are discarded rather than merged, so a row deleted in a grid disappears from
        ' the model here.
        CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Clear()

        For rowIndex = 0 To cartesianGrid.Rows.Count - 1
            Dim discreteGrid As New DiscreteGrid()
            discreteGrid.ReceptorType = DiscreteReceptorType.Cartesian
            discreteGrid.GridId = CStr(cartesianGrid.Rows(rowIndex).Cells(0).Value)
            discreteGrid.Axis1 = CDbl(cartesianGrid.Rows(rowIndex).Cells(1).Value)
            discreteGrid.Axis2 = CDbl(cartesianGrid.Rows(rowIndex).Cells(2).Value)
            discreteGrid.Z = CDbl(cartesianGrid.Rows(rowIndex).Cells(3).Value)
            discreteGrid.ZFlagPole = CDbl(cartesianGrid.Rows(rowIndex).Cells(4).Value)
            discreteGrid.IsActive = CBool(cartesianGrid.Rows(rowIndex).Cells(5).Value)

            CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Add(discreteGrid)
        Next

        For rowIndex = 0 To polarGrid.Rows.Count - 1
            Dim discreteGrid As New DiscreteGrid()
            discreteGrid.ReceptorType = DiscreteReceptorType.Polar
            discreteGrid.GridId = CStr(polarGrid.Rows(rowIndex).Cells(0).Value)
            discreteGrid.Axis1 = CDbl(polarGrid.Rows(rowIndex).Cells(1).Value)
            discreteGrid.Axis2 = CDbl(polarGrid.Rows(rowIndex).Cells(2).Value)
            discreteGrid.Z = CDbl(polarGrid.Rows(rowIndex).Cells(3).Value)
            discreteGrid.ZFlagPole = CDbl(polarGrid.Rows(rowIndex).Cells(4).Value)
            discreteGrid.IsActive = CBool(polarGrid.Rows(rowIndex).Cells(5).Value)

            CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Add(discreteGrid)

        Next

        For rowIndex = 0 To siteBoundaryGrid.Rows.Count - 1
            Dim discreteGrid As New DiscreteGrid()
            discreteGrid.ReceptorType = DiscreteReceptorType.SiteBoundary
            discreteGrid.GridId = CStr(siteBoundaryGrid.Rows(rowIndex).Cells(0).Value)
            discreteGrid.Axis1 = CDbl(siteBoundaryGrid.Rows(rowIndex).Cells(1).Value)
            discreteGrid.Axis2 = CDbl(siteBoundaryGrid.Rows(rowIndex).Cells(2).Value)
            discreteGrid.Z = CDbl(siteBoundaryGrid.Rows(rowIndex).Cells(3).Value)
            discreteGrid.ZFlagPole = CDbl(siteBoundaryGrid.Rows(rowIndex).Cells(4).Value)
            discreteGrid.IsActive = CBool(siteBoundaryGrid.Rows(rowIndex).Cells(5).Value)

            CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Add(discreteGrid)

        Next

        ' Validation runs after the model has already been rebuilt, so when it throws the model
        ' still holds the new rows. For example, a polar row whose source combo was left blank has
        ' an ID that matches no source and raises the error.
        For Each discreteGrid In CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.Polar)
            Dim sourceId As String = discreteGrid.GridId

            If CurrentAusModProject.Sources.Any(Function(s) s.ID = sourceId) = False Then
                Throw New InvalidOperationException("Unknown source ID: " & sourceId)
            End If
        Next
    End Sub


    Private Sub butAddCartesian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddCartesian.Click
        ' In trial mode only one Cartesian row is allowed; with one row present the button shows
        ' an error and adds nothing.
        If Registration.IsTrialMode() AndAlso cartesianGrid.Rows.Count >= 1 Then
            MessageBox.Show("Cannot have more than 1 cartesian discrete receptor in Trial Mode", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        AddDiscreteReceptor(cartesianGrid, "CDR")
    End Sub

    ''' <summary>
    ''' Adds a row, then names it by prefix plus the new row count: with two rows present the new
    ''' one becomes "CDR3". After deleting CDR2 from CDR1 to CDR3, the next added row is again
    ''' numbered 3, so IDs are not guaranteed unique.
    ''' </summary>
    Private Sub AddDiscreteReceptor(ByVal dataGridView As DataGridView, ByVal idPrefix As String)
        ' Only five values are passed, so the active cell is set separately below.
        dataGridView.Rows.Add(New String() {"", 0, 0, 0, 0})
        Dim newRowIndex = dataGridView.Rows.Count
        Dim newGridId = idPrefix & newRowIndex.ToString
        dataGridView.Rows(newRowIndex - 1).Cells(0).Value = newGridId
        dataGridView.Rows(newRowIndex - 1).Cells(5).Value = True
        ' The editor may already be open on the ID cell with the empty text it was added with.
        dataGridView.RefreshEdit()
        dataGridView.ClearSelection()
        dataGridView.Rows(newRowIndex - 1).Selected = True
    End Sub

    Private Sub butRemoveCartesian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRemoveCartesian.Click
        For Each row In cartesianGrid.SelectedRows
            cartesianGrid.Rows.Remove(row)
        Next
    End Sub


    Private Sub c_importButtonCartesian_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_importButtonCartesian.Click
        ImportDiscreteReceptors(cartesianGrid, "Import Cartesian Discrete Receptors", "Cartesian Discrete Receptor Files (*.csv)|*.csv")
    End Sub

    Private Sub ImportDiscreteReceptors(ByVal dataGridView As DataGridView, ByVal dialogTitle As String, ByVal dialogFilter As String)
        Dim importFileDialog As New OpenFileDialog()
        importFileDialog.Title = dialogTitle
        importFileDialog.Filter = dialogFilter
        importFileDialog.FilterIndex = 0
        ' Starts the dialog in the project file's folder.
        importFileDialog.InitialDirectory = IO.Path.GetDirectoryName(m_currentProjectFilename)

        ' Any result other than Cancel is treated as a chosen file. Imported rows are appended
        ' after existing ones, not replacing them.
        If importFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ' Each CSV row is read as ID, X, Y. Z and Z-flag start at 0 and the point starts
            ' active. Double.Parse uses the current culture; a missing or non-numeric cell is
            ' reported. Rows added before the failing line stay in the grid.
            Try
                Dim dataTable As DataTable = DataModel.CSVReader.ReadCSVFile(importFileDialog.FileName, True)
                For Each row As DataRow In dataTable.Rows
                    Dim gridId = row(0)
                    Dim x As Double = Double.Parse(CStr(row(1)))
                    Dim y As Double = Double.Parse(CStr(row(2)))
                    dataGridView.Rows.Add(New String() {gridId, x, y, 0, 0, True})
                Next
            Catch ex As Exception
                MessageBox.Show("Unable to import discrete receptors: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnAddPolar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPolar.Click
        ' Same trial-mode limit as for Cartesian receptors: one polar row at most.
        If Registration.IsTrialMode() AndAlso polarGrid.Rows.Count >= 1 Then
            MessageBox.Show("Cannot have more than 1 polar discrete receptor in Trial Mode", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim row As DataGridViewRow = CreatePolarGridRow()

        ' Defaults the new row to the first source so its ID passes the source check in
        ' UpdateModelDataControlFromControl; with no sources the combo stays blank and that check
        ' will later throw.
        If CurrentAusModProject.Sources.Count > 0 Then
            row.Cells(0).Value = CurrentAusModProject.Sources.Item(0).ID
        End If

        polarGrid.Rows.Add(row)
        polarGrid.ClearSelection()
        ' Rows.Count after the add is one past the last index, hence the minus one.
        Dim rowIndex As Integer = polarGrid.Rows.Count
        polarGrid.Rows(rowIndex - 1).Selected = True
    End Sub

    Private Sub btnDeletePolar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePolar.Click
        For Each row As Object In polarGrid.SelectedRows
            polarGrid.Rows.Remove(row)
        Next
    End Sub

    Private Sub btnAddSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSB.Click
        AddDiscreteReceptor(siteBoundaryGrid, "SB")
    End Sub

    Private Sub btnDeleteSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSB.Click
        For Each row In siteBoundaryGrid.SelectedRows
            siteBoundaryGrid.Rows.Remove(row)
        Next
    End Sub

    Private Sub btnImportSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportSB.Click
        ImportDiscreteReceptors(siteBoundaryGrid, "Import Site Boundary", "Site Boundary Files (*.csv)|*.csv")
    End Sub

    Private Sub checkBoxFlagpole_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles checkBoxFlagpole.CheckedChanged
        ShowHideHeightColumn()
    End Sub

    Private Sub linkGoogleEarth_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkGoogleEarth.LinkClicked
        ' Pushes grid edits into the model first so the map shows unsaved changes; if a polar row
        ' names an unknown source, that call throws before any KML is written.
        UpdateModelDataControlFromControl()
        ' Derives the KML path from the project file, for example "site.xml" becomes
        ' "site_dr.kml"; a name without ".xml" is left unchanged.
        Dim kmlFile As String = m_currentProjectFilename.Replace(".xml", "_dr.kml")
        Dim hemisphere As GeoUTMConverter.Hemisphere

        ' The hemisphere comes from the sign of the domain latitude, so a latitude of exactly zero
        ' is treated as north.
        If m_currentAusModProject.DomainInfo.Latitude < 0 Then
            hemisphere = GeoUTMConverter.Hemisphere.South
        Else
            hemisphere = GeoUTMConverter.Hemisphere.North
        End If

        Dim coordinates As New List(Of Tuple(Of String, DiscreteReceptorType, geCoordinates))

        ' Only active Cartesian receptors are plotted; their axis values are taken as UTM easting
        ' and northing in the domain's zone.
        For Each discreteGrid In m_currentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.IsActive = True And s.ReceptorType = DiscreteReceptorType.Cartesian)
            Dim converter As New GeoUTMConverter()
            converter.ToLatLon(discreteGrid.Axis1, discreteGrid.Axis2, m_currentAusModProject.DomainInfo.UTMZone, hemisphere)
            Dim coordinate As New geCoordinates(New geAngle90(converter.Latitude), New geAngle180(converter.Longitude))
            coordinates.Add(New Tuple(Of String, DiscreteReceptorType, Google.KML.geCoordinates)(discreteGrid.GridId, discreteGrid.ReceptorType, coordinate))
        Next

        GoogleEarthInterface.OpenCoordinatesInGoogleEarth(kmlFile, coordinates, False)

    End Sub

    Private Sub viewSbInGoogleEarth_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles viewSbInGoogleEarth.LinkClicked
        UpdateModelDataControlFromControl()
        ' Same flow as the Cartesian link but for active site-boundary rows, written to a
        ' "_sb.kml" file beside the project.
        Dim kmlFile As String = m_currentProjectFilename.Replace(".xml", "_sb.kml")
        Dim hemisphere As GeoUTMConverter.Hemisphere

        If m_currentAusModProject.DomainInfo.Latitude < 0 Then
            hemisphere = GeoUTMConverter.Hemisphere.South
        Else
            hemisphere = GeoUTMConverter.Hemisphere.North
        End If

        Dim coordinates As New List(Of Tuple(Of String, DiscreteReceptorType, geCoordinates))

        For Each discreteGrid In m_currentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.IsActive = True And s.ReceptorType = DiscreteReceptorType.SiteBoundary)
            Dim converter As New GeoUTMConverter()
            converter.ToLatLon(discreteGrid.Axis1, discreteGrid.Axis2, m_currentAusModProject.DomainInfo.UTMZone, hemisphere)
            Dim coordinate As New geCoordinates(New geAngle90(converter.Latitude), New geAngle180(converter.Longitude))
            coordinates.Add(New Tuple(Of String, DiscreteReceptorType, Google.KML.geCoordinates)(discreteGrid.GridId, discreteGrid.ReceptorType, coordinate))
        Next

        GoogleEarthInterface.OpenCoordinatesInGoogleEarth(kmlFile, coordinates, True)
    End Sub

    ''' <summary>
    ''' Uses Click rather than CheckedChanged so that PopulateControl setting Checked does not
    ''' rewrite every row. The ignore flag is raised around the bulk writes so per-cell change
    ''' handling skips them.
    ''' </summary>
    Private Sub allCartesianActiveCheckbox_Click(sender As System.Object, e As System.EventArgs) Handles allCartesianActiveCheckbox.Click
        m_ignoreCellValueChange = True
        For rowIndex As Integer = 0 To cartesianGrid.Rows.Count - 1
            cartesianGrid.Rows(rowIndex).Cells(5).Value = allCartesianActiveCheckbox.Checked
        Next
        m_ignoreCellValueChange = False
    End Sub

    Private Sub allPolarActiveCheckbox_Click(sender As System.Object, e As System.EventArgs) Handles allPolarActiveCheckbox.Click
        m_ignoreCellValueChange = True
        For rowIndex As Integer = 0 To polarGrid.Rows.Count - 1
            polarGrid.Rows(rowIndex).Cells(5).Value = allPolarActiveCheckbox.Checked
        Next
        m_ignoreCellValueChange = False
    End Sub

    Private Sub allSbActiveCheckbox_Click(sender As System.Object, e As System.EventArgs) Handles allSbActiveCheckbox.Click
        m_ignoreCellValueChange = True
        For rowIndex As Integer = 0 To siteBoundaryGrid.Rows.Count - 1
            siteBoundaryGrid.Rows(rowIndex).Cells(5).Value = allSbActiveCheckbox.Checked
        Next
        m_ignoreCellValueChange = False
    End Sub

    ''' <summary>
    ''' Only visibility changes; hidden Z-flag values stay in the cells and are still saved by
    ''' UpdateModelDataControlFromControl.
    ''' </summary>
    Private Sub ShowHideHeightColumn()

        If checkBoxFlagpole.Checked Then
            cartesianGrid.Columns(4).Visible = True
            polarGrid.Columns(4).Visible = True
            siteBoundaryGrid.Columns(4).Visible = True
        Else
            cartesianGrid.Columns(4).Visible = False
            polarGrid.Columns(4).Visible = False
            siteBoundaryGrid.Columns(4).Visible = False
        End If
    End Sub

    Private Sub DiscreteReceptorsControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim tooltip As New ToolTip()
        tooltip.SetToolTip(flagPoleHeightNumeric, "This must be zero if you want to calculate GLC")
    End Sub

    Private Sub addressButton_Click(sender As System.Object, e As System.EventArgs) Handles addressButton.Click
        ' The dialog is modal, so its easting and northing are read only after it closes.
        Dim addressForm As New frmDR_Address
        addressForm.ShowDialog()

        If addressForm.Result = FormResult.Ok Then
            ' Creates a standard "CDR" row, then overwrites its axis cells with the easting and
            ' northing as text.
            AddDiscreteReceptor(cartesianGrid, "CDR")
            Dim newRowIndex = cartesianGrid.RowCount
            cartesianGrid.Rows(newRowIndex - 1).Cells(1).Value = addressForm.numEasting.Value.ToString()
            cartesianGrid.Rows(newRowIndex - 1).Cells(2).Value = addressForm.numNorthing.Value.ToString()
        End If
    End Sub

    ''' <summary>
    ''' Checks if z-flag value is greater than domain flagpole value.
    ''' </summary>
    Public Function IsZFlagGreaterThanDomainFlagpole(ByVal grid As DataGridView) As Boolean
        ' Returns True when flagpole mode is off, when the grid is empty, or when no active row
        ' has a Z-flag below the flagpole height. For example, with a height of 2 and an active
        ' row at 1.5 it returns False; an inactive row at 1.5 is ignored. Cell values are compared
        ' late-bound, and "And" evaluates both conditions for every row.
        If checkBoxFlagpole.Checked = True Then
            For rowIndex As Integer = 0 To grid.Rows.Count - 1
                ' At least 1 flagpole value is less than domain's flagpole height--quit checking.
                If grid.Rows(rowIndex).Cells(5).Value = True _
                    And grid.Rows(rowIndex).Cells(4).Value < flagPoleHeightNumeric.Value Then
                    Return False
                End If
            Next
        End If
        Return True
    End Function

End Class
