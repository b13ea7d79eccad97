' Edits buoyant line sources of an AusMod project, adding the line-specific fields to the shared
' source form. PopulateControlsFromSource copies a source into the numeric controls and a one-row
' vertex grid, and UpdateSourceFromControls writes them back. The source coordinate and the grid's
' first vertex are mirrored both ways, and CheckSourceValidity refuses to pass until they match.
' While m_ignoreControlChange is set, the change handlers skip their write-back. ExtractSources
' reads the same sixteen-column layout that ExportSources writes to BLS.DAT.
Imports System.IO

Public Class frmSO_BLine
    Inherits AUSMODApplication.frmSO_BaseSource

    ''' <summary>
    ''' The project filename is kept so ExportSources can write BLS.DAT into the same folder.
    ''' </summary>
    Public Sub New(ByVal currentProject As DataModel.AusModProject, ByVal currentProjectFilename As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CurrentAusModProject = currentProject
        ' Without this path, ExportSources cannot build the BLS.DAT location, because it takes the
        ' folder from this filename.
        Me.m_currentProjectFilename = currentProjectFilename

        Me.Initialise(GetType(DataModel.BLineSource))
        ' The preview gets every source in the project, together with the BLine type, so it can
        ' draw the line sources against the others.
        Me.LineSourcePreviewControl.SetSourceSources(DataModel.SourceTypes.BLine, currentProject.Sources)

        ' The caption tells the user that Easting and Northing mark the south-west corner of the
        ' source.
        Me.sourceCoordsGroup.Text = "Source Coordinates - SW Corner"
    End Sub

    Private Sub frmSO_BLine_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Initialise(GetType(DataModel.BLineSource))
    End Sub

    Protected Overrides Sub PopulateControlsFromSource(ByRef source As DataModel.Source)
        ' Call the base class
        m_ignoreControlChange = True
        ' The flag is set before any control changes, so the ValueChanged and CellValueChanged
        ' handlers do not push a half-filled form back into the source. Finally clears it even if
        ' a conversion throws.
        Try
            MyBase.PopulateControlsFromSource(source)

            ' Update controls for specific properties
            With CType(source, DataModel.BLineSource)
                Me.numBLineWidth.Value = .BLineWidth
                Me.numExitTemp.Value = .ExitTemperature
                Me.numExitVelocity.Value = .ExitVelocity
                Me.numAmbTemp.Value = .AmbientTemperature
                Me.numBldLength.Value = .BuildingLength
                Me.numBldWidth.Value = .BuildingWidth
                Me.numBldHeight.Value = .BuildingHeight
                Me.numBuildngSeparation.Value = .BuildingSeparation
                ' The grid is rebuilt with exactly one row holding X1, Y1, X2 and Y2. The code
                ' elsewhere reads Rows(0) and checks Rows.Count = 1, so it relies on this layout.
                Me.LineVertices.Rows.Clear()
                Me.LineVertices.Rows.Add(New String() {CStr(.Point1.X), CStr(.Point1.Y), CStr(.Point2.X), CStr(.Point2.Y)})
                Me.LineVertices.RefreshEdit()
            End With
            ' The preview is told which source is selected before it redraws, so the plot matches
            ' the values now shown.
            LineSourcePreviewControl.SetSelectedSource(source.ID)
            Me.LineSourcePreviewControl.DrawPlot()
        Finally
            m_ignoreControlChange = False
        End Try
    End Sub

    Protected Overrides Sub UpdateSourceFromControls(ByRef source As DataModel.Source)
        ' Call the base class
        MyBase.UpdateSourceFromControls(source)

        ' Update specific properties from the controls
        With CType(source, DataModel.BLineSource)
            .BLineWidth = Me.numBLineWidth.Value
            .ExitTemperature = Me.numExitTemp.Value
            .ExitVelocity = Me.numExitVelocity.Value
            .AmbientTemperature = Me.numAmbTemp.Value
            .BuildingLength = Me.numBldLength.Value
            .BuildingWidth = Me.numBldWidth.Value
            .BuildingHeight = Me.numBldHeight.Value
            .BuildingSeparation = Me.numBuildngSeparation.Value
            ' This needs the single vertex row from PopulateControlsFromSource. Cells 0 to 3 map
            ' in order to Point1.X, Point1.Y, Point2.X and Point2.Y.
            .Point1.X = CDbl(Me.LineVertices.Rows(0).Cells(0).Value)
            .Point1.Y = CDbl(Me.LineVertices.Rows(0).Cells(1).Value)
            .Point2.X = CDbl(Me.LineVertices.Rows(0).Cells(2).Value)
            .Point2.Y = CDbl(Me.LineVertices.Rows(0).Cells(3).Value)
        End With
    End Sub

    Protected Overrides Sub ShowSourceControls()
        ' Call the base class
        MyBase.ShowSourceControls()

        ' Show any additional controls specfic to the source type
        Me.srcCharsGroup.Show()
    End Sub

    Protected Overrides Sub HideSourceControls()
        ' Call the base class
        MyBase.HideSourceControls()

        ' Hide any additional controls specfic to the source type
        Me.srcCharsGroup.Hide()
    End Sub

    Protected Overrides Function CheckSourceValidity() As Boolean
        'Class specific source checks.
        If MyBase.CheckSourceValidity Then
            ' Every source of the current type in the project is checked, not only the selected
            ' one. The loop stops at the first mismatch.
            Dim bLineSources As List(Of DataModel.Source) = (From s As DataModel.Source In Me.CurrentAusModProject.Sources Where s.GetType Is Me.CurrentSourceType).ToList
            For Each bLineSource As DataModel.BLineSource In bLineSources
                ' The values are compared as Decimal with a tolerance of 0.001. For example,
                ' Xcoord 100 and Point1.X 100.0005 pass, but 100.002 is rejected.
                If Math.Abs(CDec(bLineSource.Xcoord) - CDec(bLineSource.Point1.X)) > 0.001 _
                   Or Math.Abs(CDec(bLineSource.YCoord) - CDec(bLineSource.Point1.Y)) > 0.001 Then
                    MessageBox.Show("Line sources coordinates must be at the first coordinate. Source ID: " & bLineSource.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return False
                End If
            Next
            Return True
        End If
        Return False
    End Function

    Private Sub ButNo_Click_1(sender As Object, e As EventArgs) Handles ButNo.Click
        '' No includes cancel
        Me.ButCancel_Click(sender, e)
    End Sub

    Private Sub ButOK_Click_1(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.ButOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Changes made while a source is being loaded into the controls are ignored. Otherwise the
    ''' source is marked as changed and the plot is redrawn.
    ''' </summary>
    Protected Overrides Sub SourceAdded(ByVal newSource As DataModel.Source)
        If Not m_ignoreControlChange Then
            Me.SourceChanged()
            Me.LineSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Protected Overrides Sub SourceRemoved(ByVal removedSource As DataModel.Source)
        If Not m_ignoreControlChange Then
            Me.SourceChanged()
            Me.LineSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Protected Overrides Function ExtractSources(ByVal sourceData As Data.DataTable) As List(Of DataModel.Source)
        Dim newSources As New List(Of DataModel.Source)
        For Each sourceRow In sourceData.Rows
            ' Fields not listed in the row keep the values CreateNewSource gives them.
            Dim newSource As DataModel.BLineSource = Me.CreateNewSource
            newSource.ID = sourceRow(0)
            newSource.Xcoord = Double.Parse(sourceRow(1))
            newSource.YCoord = Double.Parse(sourceRow(2))
            ' Only a full sixteen-column table fills the line fields. Any other width imports just
            ' the ID and coordinates. Columns 3 to 15 follow the same order as the ExportSources
            ' header.
            If sourceData.Columns.Count = 16 Then
                newSource.BLineWidth = Double.Parse(sourceRow(3))
                newSource.ExitVelocity = Double.Parse(sourceRow(4))
                newSource.ExitTemperature = Double.Parse(sourceRow(5))
                newSource.AmbientTemperature = Double.Parse(sourceRow(6))
                newSource.BuildingLength = Double.Parse(sourceRow(7))
                newSource.BuildingWidth = Double.Parse(sourceRow(8))
                newSource.BuildingHeight = Double.Parse(sourceRow(9))
                newSource.BuildingSeparation = Double.Parse(sourceRow(10))
                newSource.ConstantEmissionFactor = Double.Parse(sourceRow(11))
                newSource.Point1.X = Double.Parse(sourceRow(12))
                newSource.Point1.Y = Double.Parse(sourceRow(13))
                newSource.Point2.X = Double.Parse(sourceRow(14))
                newSource.Point2.Y = Double.Parse(sourceRow(15))
            End If
            newSources.Add(newSource)
        Next
        Return newSources
    End Function

    Protected Overrides Sub ExportSources()
        ' The StreamWriter replaces any existing BLS.DAT next to the project file.
        Dim exportFilename = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "BLS.DAT")
        Dim exportFile As IO.StreamWriter = New IO.StreamWriter(exportFilename)
        exportFile.WriteLine("ID,Easting,Northing,BLineWidth,ExitVelocity,ExitTemperature,AmbientTemperature,BuildingLength,BuildingWidth,BuildingHeight,BuildingSeparation,Constant Emission Factor,X1,Y1,X2,Y2")

        ' Sources are chosen here by their SourceType value, while CheckSourceValidity filters by
        ' runtime type.
        For Each bLineSource As DataModel.BLineSource In (From s As DataModel.Source In Me.CurrentAusModProject.Sources Where s.SourceType = DataModel.SourceTypes.BLine)
            ' Values are written with no quoting and in the current culture's number format. The
            ' column order matches ExtractSources, so an exported file can be read back in.
            exportFile.WriteLine("{0},{1},{2},{3},{4},{5},{6},{7},{8},{9},{10},{11},{12},{13},{14},{15}", bLineSource.ID, bLineSource.Xcoord, bLineSource.YCoord, bLineSource.BLineWidth, bLineSource.ExitVelocity, bLineSource.ExitTemperature, bLineSource.AmbientTemperature, bLineSource.BuildingLength, bLineSource.BuildingWidth, bLineSource.BuildingHeight, bLineSource.BuildingSeparation, bLineSource.ConstantEmissionFactor, bLineSource.Point1.X, bLineSource.Point1.Y, bLineSource.Point2.X, bLineSource.Point2.Y)
        Next
        exportFile.Close()
    End Sub

    Private Sub LineVertices_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LineVertices.CellValueChanged
        If m_ignoreControlChange Then Exit Sub

        If Me.LineVertices.Rows.Count = 1 Then
            ' An edit to X1 or Y1 is copied into numX or numY. That raises the base coordinate
            ' handling, which writes the cell back. NumericUpDown raises no ValueChanged when the
            ' value is the same, so the two updates stop there.
            If e.RowIndex = 0 And e.ColumnIndex = 0 Then
                Me.numX.Value = Me.LineVertices.Rows(0).Cells(0).Value
            ElseIf e.RowIndex = 0 And e.ColumnIndex = 1 Then
                Me.numY.Value = Me.LineVertices.Rows(0).Cells(1).Value
            End If
        End If
        ' The edit goes into the current source; the grid is not rebuilt inside its own event.
        Me.UpdateSourceFromControls(m_currentSource)
        Me.LineSourcePreviewControl.DrawPlot()
    End Sub

    Protected Overrides Sub OnSourceXCoordinateChanged()
        ' Call the base class
        MyBase.OnSourceXCoordinateChanged()

        ' Update the line source X1 value
        If Me.LineVertices.Rows.Count = 1 Then
            ' This keeps the first vertex equal to the source coordinate, which
            ' CheckSourceValidity requires.
            Me.LineVertices.Rows(0).Cells(0).Value = Me.numX.Value
        End If
    End Sub

    Protected Overrides Sub OnSourceYCoordinateChanged()
        ' Call the base class
        MyBase.OnSourceYCoordinateChanged()

        ' Update the line source Y1 value
        If Me.LineVertices.Rows.Count = 1 Then
            Me.LineVertices.Rows(0).Cells(1).Value = Me.numY.Value
        End If
    End Sub

    Private Sub OnBuildingWidthChanged(sender As Object, e As EventArgs) Handles numBldWidth.ValueChanged
        If m_ignoreControlChange Then Exit Sub

        ' Building width has its own handler because it also marks the source as changed and
        ' redraws. It is therefore not in the Handles list of CalculateBuoyancyParameter.
        CalculateBuoyancyParameter(sender, e)
        Me.SourceChanged()
        Me.LineSourcePreviewControl.DrawPlot()
    End Sub

    Private Sub CalculateBuoyancyParameter(sender As Object, e As EventArgs) Handles numBLineWidth.ValueChanged,
                                            numBldLength.ValueChanged, numBldHeight.ValueChanged,
                                            numExitTemp.ValueChanged, numExitVelocity.ValueChanged,
                                            numAmbTemp.ValueChanged

        ' The value -999.9 is shown when the exit temperature is zero. The control takes any
        ' decimal, so every result of the largest inputs fits it.
        Dim buoyancy As Double = -999.9
        ' A zero exit temperature skips the formula and leaves the -999.9 marker.
        If numExitTemp.Value <> 0 Then
            ' The formula is g times length times width times exit velocity times the temperature
            ' difference, divided by the exit temperature in kelvin. For example, length 10, width
            ' 5, velocity 2, exit 100 and ambient 20 give 9.81*100*80/373.15, about 210.32.
            buoyancy = 9.81 * numBldLength.Value * numBldWidth.Value * numExitVelocity.Value * (numExitTemp.Value - numAmbTemp.Value) / (numExitTemp.Value + 273.15)
        End If
        numBuoyancyParameter.Value = buoyancy
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Forwards to the base form's Google Earth link handler.
        Call Me.linkGoogleEarth_LinkClicked(sender, e)

    End Sub

End Class
