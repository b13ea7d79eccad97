' Editing form for line emission sources, built on a shared source-editing base form that calls
' the overridable hooks below. It copies a selected LineSource into numeric boxes and a one-row
' vertex grid, writes edits back, and validates all line sources. It also builds sources from an
' imported table and writes them to an LS.DAT file beside the project file. The
' m_ignoreControlChange flag keeps change handlers quiet while controls are filled
' programmatically. The X/Y boxes and the grid's first two cells are kept in step in both
' directions, and haul-road mode derives line height and vertical spread from vehicle height.
Imports DataModel
Imports InputGenerator


Public Class frmSO_Line
    Inherits frmSO_BaseSource

    ''' <summary>
    ''' Stores the project and its file path before Initialise runs, because the base setup works
    ''' with the project and ExportSources needs the path. The preview control is given the line
    ''' source type together with the project's sources.
    ''' </summary>
    Public Sub New(ByVal currentProject As AusModProject, currentProjectFilename As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CurrentAusModProject = currentProject
        m_currentProjectFilename = currentProjectFilename
        Initialise(GetType(LineSource))
        LineSourcePreviewControl.SetSourceSources(SourceTypes.Line,
                                                  currentProject.Sources)

        Me.sourceCoordsGroup.Text = "Source Coordinates - SW Corner"
    End Sub

    '=======================================================================
    ' Form initiailiser - sets up form's controls based on a combination of 
    ' the current application status and the source details stored in the 
    ' currently selected source in the data grid table
    '=======================================================================
    Private Sub frmSO_Line_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialise(GetType(LineSource))
    End Sub

    Protected Overrides Sub PopulateControlsFromSource(ByRef source As DataModel.Source)

        ' Change handlers check this flag and do nothing while it is set. It is cleared at the
        ' end, also when a value does not fit its control, or edits would stop being tracked.
        m_ignoreControlChange = True
        Try
            MyBase.PopulateControlsFromSource(source)

            ' The base form only passes line sources here; any other subtype would make DirectCast
            ' throw InvalidCastException.
            Dim lineSource = DirectCast(source, LineSource)

            Me.numHeight.Value = CDec(lineSource.LineHeight)

            Me.numWidth.Value = CDec(lineSource.LineWidth)

            Me.numVerticalSpread.Value = CDec(lineSource.VerticalSpread)

            haulRoadCheckBox.Checked = lineSource.IsHaulRoad
            numVehicleHeight.Value = CDec(lineSource.VehicleHeight)

            ' Runs while the flag is set, so it only toggles the panel; the stored height and
            ' spread are shown as saved and not overwritten by derived values.
            UpdateHaulRoad()

            ' The grid is rebuilt as exactly one row holding both endpoints as text, in the order
            ' X1, Y1, X2, Y2; later code reads and writes that row by these cell indexes.
            LineVertices.Rows.Clear()
            LineVertices.Rows.Add(New String() {CStr(lineSource.Point1.X), CStr(lineSource.Point1.Y), CStr(lineSource.Point2.X), CStr(lineSource.Point2.Y)})
            LineVertices.RefreshEdit()
            ' Highlight current row/area according to source selected
            LineSourcePreviewControl.SetSelectedSource(lineSource.ID)

            LineSourcePreviewControl.DrawPlot()

        Finally
            m_ignoreControlChange = False
        End Try

    End Sub

    ''' <summary>
    ''' Reverse of PopulateControlsFromSource. Decimal box values narrow to Single, and grid cells,
    ''' which may hold text or a decimal, convert to Double. A non-numeric cell throws instead of
    ''' being skipped.
    ''' </summary>
    Protected Overrides Sub UpdateSourceFromControls(ByRef source As DataModel.Source)

        MyBase.UpdateSourceFromControls(source)

        Dim lineSource = DirectCast(source, LineSource)

        lineSource.LineWidth = CSng(Me.numWidth.Value)

        lineSource.LineHeight = CSng(Me.numHeight.Value)

        lineSource.VerticalSpread = CSng(Me.numVerticalSpread.Value)

        lineSource.IsHaulRoad = haulRoadCheckBox.Checked
        lineSource.VehicleHeight = CSng(numVehicleHeight.Value)

        lineSource.Point1.X = CDbl(LineVertices.Rows(0).Cells(0).Value)
        lineSource.Point1.Y = CType(LineVertices.Rows(0).Cells(1).Value, Double)
        lineSource.Point2.X = CDbl(LineVertices.Rows(0).Cells(2).Value)
        lineSource.Point2.Y = CDbl(LineVertices.Rows(0).Cells(3).Value)

    End Sub

    ' -------------------------------------------------------
    ' re-enable controls that are relevant to line sources 
    ' once this option card becomes active
    ' -------------------------------------------------------
    Protected Overrides Sub ShowSourceControls()

        ' The base shows the shared controls; line sources additionally need the source
        ' characteristics group.
        MyBase.ShowSourceControls()

        srcCharsGroup.Show()

    End Sub

    ' -------------------------------------------------------
    ' disable controls that do not apply to this type
    ' of source
    ' -------------------------------------------------------
    Protected Overrides Sub HideSourceControls()

        MyBase.HideSourceControls()

        srcCharsGroup.Hide()

    End Sub

    ''' <summary>
    ''' Checks every line source in the project, not only the current one, and stops at the first
    ''' failure with a message naming that source's ID. Example: Xcoord 100.0005 against Point1.X
    ''' 100 passes, but 100.002 fails. A width within 0.001 of zero, such as 0.0005, is rejected.
    ''' </summary>
    Protected Overrides Function CheckSourceValidity() As Boolean

        If MyBase.CheckSourceValidity Then

            ' Matches on the exact runtime type equal to CurrentSourceType; the loop below then
            ' casts each item to LineSource.
            Dim sources As List(Of Source) = (From s As Source
                                              In Me.CurrentAusModProject.Sources
                                              Where s.GetType = CurrentSourceType).ToList

            For Each item As LineSource In sources
                If Math.Abs(CDec(item.Xcoord) - CDec(item.Point1.X)) > 0.001 Or
               Math.Abs(CDec(item.YCoord) - CDec(item.Point1.Y)) > 0.001 Then
                    MessageBox.Show("Line sources coordinates must be at the first coordinate. Source ID: " & item.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If

                If Math.Abs(item.LineWidth - 0) < 0.001 Then
                    MessageBox.Show("Line width must be greater than zero. Source ID: " & item.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return False
                End If
            Next

        Else
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Designer-wired buttons that forward to the base form's handlers.
    ''' </summary>
    Private Sub ButNo_Click_1(sender As System.Object, e As System.EventArgs) Handles ButNo.Click
        ButCancel_Click(sender, e)
    End Sub
    Private Sub ButOK_Click_1(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        ButOK_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Skipped while controls are being filled, so programmatic loads do not count as user changes;
    ''' otherwise the change is recorded and the plot redrawn.
    ''' </summary>
    Protected Overrides Sub SourceAdded(newSource As DataModel.Source)

        If Not m_ignoreControlChange Then

            SourceChanged()

            LineSourcePreviewControl.DrawPlot()

        End If

    End Sub

    Protected Overrides Sub SourceRemoved(removedSource As DataModel.Source)

        If Not m_ignoreControlChange Then

            SourceChanged()

            LineSourcePreviewControl.DrawPlot()

        End If

    End Sub

    ''' <summary>
    ''' Each row is read by position: ID, easting, northing, X2, Y2, height, width, constant
    ''' emission factor, matching the export header. Easting and northing fill both the reference
    ''' coordinate and Point1, so imported sources pass the first-coordinate check. Double.Parse
    ''' uses the current culture and throws on text it cannot read.
    ''' </summary>
    Protected Overrides Function ExtractSources(sourceData As DataTable) As List(Of DataModel.Source)

        Dim sources = New List(Of Source)

        ' -------------------------------------------------------
        ' Create new sources
        ' -------------------------------------------------------
        For Each row In sourceData.Rows

            Dim src = CType(CreateNewSource(), LineSource)

            src.ID = row(0)
            src.Xcoord = Double.Parse(row(1))
            src.YCoord = Double.Parse(row(2))
            src.Point1.X = Double.Parse(row(1))
            src.Point1.Y = Double.Parse(row(2))
            src.Point2.X = Double.Parse(row(3))
            src.Point2.Y = Double.Parse(row(4))
            src.LineHeight = CSng(Double.Parse(row(5)))
            src.LineWidth = CSng(Double.Parse(row(6)))
            src.ConstantEmissionFactor = Double.Parse(row(7))

            sources.Add(src)

        Next

        Return sources

    End Function

    ''' <summary>
    ''' Overwrites LS.DAT in the project file's folder using the same column order ExtractSources
    ''' reads. The first endpoint is written from Xcoord/YCoord, which CheckSourceValidity keeps
    ''' within 0.001 of Point1. Numbers are formatted with the current culture.
    ''' </summary>
    Protected Overrides Sub ExportSources()

        'LS.DAT
        Dim file = IO.Path.Combine(System.IO.Path.GetDirectoryName(m_currentProjectFilename), "LS.DAT")

        Dim writer As New IO.StreamWriter(file)

        writer.WriteLine("ID,Easting,Northing,X2,Y2,Line Height,Line Width,Constant Emission Factor")

        For Each src In (From src1 As Source In CurrentAusModProject.Sources
                         Where src1.SourceType = SourceTypes.Line)

            Dim ls = CType(src, LineSource)
            writer.WriteLine("{0},{1},{2},{3},{4},{5},{6},{7}",
                             ls.ID,
                             ls.Xcoord,
                             ls.YCoord,
                             ls.Point2.X,
                             ls.Point2.Y,
                             ls.LineHeight,
                             ls.LineWidth,
                             ls.ConstantEmissionFactor)

        Next

        writer.Close()

    End Sub

    ''' <summary>
    ''' Only the first two columns feed back into the coordinate boxes; edits to X2 or Y2 change the
    ''' source alone.
    ''' </summary>
    Private Sub LineVertices_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles LineVertices.CellValueChanged

        If Not m_ignoreControlChange Then

            ' If x/y coords are modified by user directly in the grid, update northings/eastings accordingly
            If LineVertices.Rows.Count = 1 Then
                If e.RowIndex = 0 And e.ColumnIndex = 0 Then
                    numX.Value = CDec(LineVertices.Rows(0).Cells(0).Value)
                ElseIf e.RowIndex = 0 And e.ColumnIndex = 1 Then
                    numY.Value = CDec(LineVertices.Rows(0).Cells(1).Value)
                End If
            End If

            ' The edit goes into the current source; the grid is not rebuilt inside its own event.
            UpdateSourceFromControls(m_currentSource)

            LineSourcePreviewControl.DrawPlot()

        End If

    End Sub

    ''' <summary>
    ''' Keeps grid cell 0 equal to the X box. Assigning the cell raises CellValueChanged, which
    ''' copies the value into the current source unless changes are being ignored.
    ''' </summary>
    Protected Overrides Sub OnSourceXCoordinateChanged()
        MyBase.OnSourceXCoordinateChanged()

        'Line sources can only have one vertice.
        If LineVertices.Rows.Count = 1 Then
            LineVertices.Rows(0).Cells(0).Value = numX.Value
        End If
    End Sub

    ''' <summary>
    ''' Same as the X handler, for cell 1 and the Y box.
    ''' </summary>
    Protected Overrides Sub OnSourceYCoordinateChanged()
        MyBase.OnSourceYCoordinateChanged()

        'Line sources can only have one vertice.
        If LineVertices.Rows.Count = 1 Then
            LineVertices.Rows(0).Cells(1).Value = numY.Value
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        linkGoogleEarth_LinkClicked(sender, e)
    End Sub

    Private Sub haulRoadCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles haulRoadCheckBox.CheckedChanged
        UpdateHaulRoad()
    End Sub

    ''' <summary>
    ''' With haul road on and the flag clear, height is 0.85 times vehicle height and spread is 1.7
    ''' times vehicle height divided by 2.15. For example, vehicle height 4 gives height 3.4 and
    ''' spread about 3.163. A derived value outside a box's range throws.
    ''' </summary>
    Private Sub UpdateHaulRoad()
        haulRoadPanel.Visible = haulRoadCheckBox.Checked
        If Not m_ignoreControlChange And haulRoadCheckBox.Checked Then
            numHeight.Value = CDec(0.85 * numVehicleHeight.Value)
            numVerticalSpread.Value = CDec(1.7 * numVehicleHeight.Value / 2.15)
        End If
    End Sub

    ''' <summary>
    ''' Copies only the haul-road flag, vehicle height, line height and vertical spread to every
    ''' other line source; width, coordinates and emissions stay as they are. The current source is
    ''' skipped by reference.
    ''' </summary>
    Private Sub distributeHaulRoadButton_Click(sender As System.Object, e As System.EventArgs) Handles distributeHaulRoadButton.Click
        'Distribute area parameters (now in m_currentSource after UpdateSourceFromControls).
        'Do not rely on m_currentSource in case user changed the concerned parameters but not moved to another source.
        Me.UpdateSourceFromControls(m_currentSource)
        Dim currentLineSource = DirectCast(m_currentSource, LineSource)
        Dim allLineSources = From s As Source In Me.CurrentAusModProject.Sources Where s.SourceType = SourceTypes.Line Select DirectCast(s, LineSource)
        For Each otherLineSource In allLineSources
            If otherLineSource Is currentLineSource Then Continue For
            otherLineSource.IsHaulRoad = currentLineSource.IsHaulRoad
            otherLineSource.VehicleHeight = currentLineSource.VehicleHeight
            otherLineSource.LineHeight = currentLineSource.LineHeight
            otherLineSource.VerticalSpread = currentLineSource.VerticalSpread
        Next
    End Sub

    ''' <summary>
    ''' Recomputes the derived height and spread as the vehicle height changes, but only while haul
    ''' road is checked.
    ''' </summary>
    Private Sub numVehicleHeight_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numVehicleHeight.ValueChanged
        UpdateHaulRoad()
    End Sub
End Class
