' Provides the editing form for area emission sources, which are either circles (a radius and a
' centre) or polygons (an ordered vertex list), on top of the shared source form in
' frmSO_BaseSource. The base form drives the selection: PopulateControlsFromSource copies a source
' into the controls, and UpdateSourceFromControls copies the controls back. CheckSourceValidity
' checks every area source in the project before the form accepts changes. ExtractSources and
' ExportSources read and write the same eight-column CSV layout, with one row per circle and one
' row per polygon corner. Control change handlers mark the source changed and redraw the preview
' unless m_ignoreControlChange is set.
Imports DataModel

Public Class frmSO_Area
    Inherits frmSO_BaseSource

    Sub New(currentProject As AusModProject, _
            currentProjectFilename As String)
        Me.InitializeComponent()
        Me.CurrentAusModProject = currentProject
        m_currentProjectFilename = currentProjectFilename
        ' Initialise runs before the preview is given the project's sources. It runs again from
        ' the Load handler.
        Me.Initialise(GetType(AreaSource))
        AreaSourcePreviewControl.SetSourceSources(SourceTypes.Area, currentProject.Sources)
        sourceCoordsGroup.Text = "Source Coordinates - SW Corner"
    End Sub

    Private Sub frmSO_Area_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Initialise(GetType(AreaSource))
    End Sub

    Protected Overrides Sub PopulateControlsFromSource(ByRef source As Source)
        ' The flag stops the ValueChanged and CellValueChanged handlers from treating programmatic
        ' filling as user edits. Finally resets it even if a conversion throws.
        m_ignoreControlChange = True
        Try
            MyBase.PopulateControlsFromSource(source)
            Dim areaSrc = CType(source, AreaSource)

            If (areaSrc.Shape = Shapes.Polygon) Then
                polygonRbtn.Checked = True
            Else
                circleRbtn.Checked = True
            End If

            ' Circle fields are loaded even for polygon sources, so switching the radio button
            ' shows the values already stored.
            numHeight.Value = areaSrc.Height
            numVerticalSpread.Value = areaSrc.VerticalSpread
            numRadius.Value = areaSrc.CircleRadius
            numCentreX.Value = areaSrc.CircleCentreX
            numCentreY.Value = areaSrc.CircleCentreY

            ' The grid is rebuilt in vertex order, and row 0 is the first corner that validation
            ' compares with the source coordinates.
            DGVertices.Rows.Clear()
            For Each vertex In areaSrc.Vertices
                DGVertices.Rows.Add(New String() {vertex.X, vertex.Y})
            Next
            ' The count comes from the grid rather than the source, so it matches what the user
            ' sees after the rebuild.
            totalVerticesText.Text = DGVertices.Rows.Count

            EnableDisableShapeGroupBoxes()

            AreaSourcePreviewControl.SetSelectedSource(areaSrc.ID)
            AreaSourcePreviewControl.DrawPlot()
        Finally
            m_ignoreControlChange = False
        End Try
    End Sub

    Protected Overrides Sub UpdateSourceFromControls(ByRef source As Source)
        ' Both shapes' fields are written back whichever radio button is checked, so hidden circle
        ' or polygon values persist across shape switches.
        MyBase.UpdateSourceFromControls(source)

        Dim areaSrc = CType(source, AreaSource)

        If polygonRbtn.Checked = True Then
            areaSrc.Shape = Shapes.Polygon
        Else
            areaSrc.Shape = Shapes.Circle
        End If

        areaSrc.Height = numHeight.Value
        areaSrc.VerticalSpread = numVerticalSpread.Value
        areaSrc.CircleRadius = numRadius.Value
        areaSrc.CircleCentreX = numCentreX.Value
        areaSrc.CircleCentreY = numCentreY.Value

        ' Vertices are replaced wholesale from the grid, keeping row order. Cell objects are
        ' converted to the coordinate type by Visual Basic's implicit conversion.
        areaSrc.Vertices.Clear()
        For pointNum = 0 To DGVertices.Rows.Count - 1
            Dim vertex As Coordinate
            vertex.X = DGVertices.Rows(pointNum).Cells(0).Value
            vertex.Y = DGVertices.Rows(pointNum).Cells(1).Value
            areaSrc.Vertices.Add(vertex)
        Next
    End Sub

    Protected Overrides Sub ShowSourceControls()
        MyBase.ShowSourceControls()
        srcCharsGroup.Show()
    End Sub

    Protected Overrides Sub HideSourceControls()
        MyBase.HideSourceControls()
        srcCharsGroup.Hide()
    End Sub

    Protected Overrides Function CheckSourceValidity() As Boolean
        If MyBase.CheckSourceValidity() Then
            ' Every area source in the project is checked, not just the selected one. The first
            ' failure shows a message and stops the check.
            Dim sources = (From s As Source In Me.CurrentAusModProject.Sources
                          Where s.GetType Is CurrentSourceType).ToList()
            ' check circular sources stuff
            For Each src In sources
                Dim srcArea = CType(src, AreaSource)
                If srcArea.Shape = Shapes.Circle Then
                    ' A radius of exactly zero is rejected. Negative values are not checked here.
                    If srcArea.CircleRadius = 0 Then
                        MessageBox.Show("Circular area sources must have non-zero radius. source ID: " & srcArea.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    ' The tolerance is 0.001 per axis. For example, Xcoord 100.0005 against centre
                    ' 100 passes, but 100.002 fails.
                    If (Math.Abs(CDec(srcArea.Xcoord) - CDec(srcArea.CircleCentreX)) > 0.001) Or _
                        (Math.Abs(CDec(srcArea.YCoord) - CDec(srcArea.CircleCentreY)) > 0.001) Then
                        MessageBox.Show("Circular area source coordinates must be at the centre of the circle: " & srcArea.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
                If srcArea.Shape = Shapes.Polygon Then
                    ' The vertex count is checked first, so Item(0) below always exists.
                    If srcArea.Vertices.Count < 3 Then
                        MessageBox.Show("Polygon area sources must have atleast 3 vertices. source ID: " & srcArea.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                    ' Uses the same 0.001 tolerance, so the source coordinates must equal the
                    ' first vertex rather than any other corner.
                    If (Math.Abs(CDec(srcArea.Xcoord) - CDec(srcArea.Vertices.Item(0).X)) > 0.001) Or _
                        (Math.Abs(CDec(srcArea.YCoord) - CDec(srcArea.Vertices.Item(0).Y)) > 0.001) Then
                        MessageBox.Show("Polygon area sources coordinates must be at the first corner. source ID: " & srcArea.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Return False
                    End If
                End If
            Next

            Return True
        Else
            Return False
        End If
    End Function

    Private Sub addPointButton_Click(sender As System.Object, e As System.EventArgs) Handles addPointButton.Click
        ' New vertices start at (0, 0). RefreshEdit makes the grid repaint the added row.
        DGVertices.Rows.Add(New String() {0, 0})
        DGVertices.RefreshEdit()
        Me.totalVerticesText.Text = DGVertices.Rows.Count
    End Sub

    Private Sub deletePointButton_Click(sender As Object, e As EventArgs) Handles deletePointButton.Click
        ' Only fully selected rows are removed. A selected cell alone does not remove its row.
        For Each row In DGVertices.SelectedRows
            DGVertices.Rows.Remove(row)
        Next
        Me.totalVerticesText.Text = DGVertices.Rows.Count
    End Sub

    Private Sub ButNo_Click_1(sender As Object, e As EventArgs) Handles ButNo.Click
        Me.ButCancel_Click(sender, e)
    End Sub

    Private Sub ButOK_Click_1(sender As Object, e As EventArgs) Handles ButOK.Click
        Me.ButOK_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Both radio buttons fire CheckedChanged when the selection moves, so each one calls the same
    ''' routine.
    ''' </summary>
    Private Sub polygonRbtn_CheckedChanged(sender As Object, e As EventArgs) Handles polygonRbtn.CheckedChanged
        EnableDisableShapeGroupBoxes()
    End Sub

    Private Sub circleRbtn_CheckedChanged(sender As Object, e As EventArgs) Handles circleRbtn.CheckedChanged
        Me.EnableDisableShapeGroupBoxes()
    End Sub

    Private Sub EnableDisableShapeGroupBoxes()
        ' Exactly one group is visible when one radio button is checked. Disabling as well as
        ' hiding keeps the hidden group's controls from taking input.
        If polygonRbtn.Checked Then
            RectPolyGroupBox.Enabled = True
            RectPolyGroupBox.Show()
        Else
            RectPolyGroupBox.Enabled = False
            RectPolyGroupBox.Hide()
        End If
        If circleRbtn.Checked Then
            CircleGroupBox.Enabled = True
            CircleGroupBox.Show()
        Else
            CircleGroupBox.Enabled = False
            CircleGroupBox.Hide()
        End If
    End Sub

    Protected Overrides Sub SourceAdded(newSource As Source)
        ' Adds that happen while the form is filling controls do not count as edits.
        If (Not m_ignoreControlChange) Then
            SourceChanged()
            AreaSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Protected Overrides Sub SourceRemoved(removedSource As Source)
        ' Uses the same guard as SourceAdded, so removals during filling do not mark the project
        ' changed.
        If (Not m_ignoreControlChange) Then
            SourceChanged()
            AreaSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Protected Overrides Function ExtractSources(sourceData As DataTable) As List(Of Source)
        Dim sources As New List(Of Source)
        ' import the data
        For Each row In sourceData.Rows
            If row(1) = "Circle" Then
                Dim circleSrc = CType(CreateNewSource(), AreaSource)
                circleSrc.Shape = Shapes.Circle
                circleSrc.ID = row(0)
                circleSrc.CircleRadius = row(2)
                circleSrc.Xcoord = Double.Parse(row(3))
                circleSrc.YCoord = Double.Parse(row(4))
                If sourceData.Columns.Count = 8 Then
                    With circleSrc
                        .Height = Double.Parse(row(5))
                        .VerticalSpread = Double.Parse(row(6))
                        .ConstantEmissionFactor = Double.Parse(row(7))
                    End With
                End If
                ' The centre is copied from the imported coordinates, so imported circles pass the
                ' centre check in CheckSourceValidity.
                circleSrc.CircleCentreX = circleSrc.Xcoord
                circleSrc.CircleCentreY = circleSrc.YCoord
                sources.Add(circleSrc)
            End If
            If row(1) = "Polygon" Then
                Dim sourceId = row(0)
                Dim x = Double.Parse(row(3))
                Dim y = Double.Parse(row(4))
                ' Polygon rows are grouped by ID. The first row creates the source and sets its
                ' coordinates, and each row, that one included, appends a vertex. For example,
                ' rows A,Polygon,CNR1,10,20 and A,Polygon,CNR2,30,20 give one source with
                ' coordinates (10, 20) and vertices (10,20) and (30,20).
                Dim polySrc = CType(sources.SingleOrDefault(Function(s) s.ID = sourceId), AreaSource)
                If polySrc Is Nothing Then
                    polySrc = CType(CreateNewSource(), AreaSource)
                    polySrc.Shape = Shapes.Polygon
                    polySrc.ID = sourceId
                    polySrc.Xcoord = x
                    polySrc.YCoord = y
                    ' Height, spread and emission factor come only from a polygon's first row.
                    ' Later rows' values are ignored, as is the corner label in column 2.
                    If sourceData.Columns.Count = 8 Then
                        With polySrc
                            .Height = Double.Parse(row(5))
                            .VerticalSpread = Double.Parse(row(6))
                            .ConstantEmissionFactor = Double.Parse(row(7))
                        End With
                    End If
                    sources.Add(polySrc)
                End If
                polySrc.Vertices.Add(New Coordinate(x, y))
            End If
        Next

        Return sources
    End Function

    Protected Overrides Sub ExportSources()
        ' export data to file
        Dim outfile As String = IO.Path.Combine(IO.Path.GetDirectoryName(Me.m_currentProjectFilename), "AS.DAT")
        Dim sw As New IO.StreamWriter(outfile)
        ' The header has eight columns, so ExtractSources reads the height, spread and emission
        ' factor back when this file is re-imported.
        sw.WriteLine("ID,Type,CornerID/CircleRadius,Easting,Northing,Height,Vertical Spread,Constant Emission Factor")

        'Source
        For Each source As AreaSource In Me.CurrentAusModProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Area)
            ' Any shape other than Circle goes to the polygon branch.
            If source.Shape = Shapes.Circle Then
                Dim srcItems(7) As String
                srcItems(0) = source.ID
                srcItems(1) = "Circle"
                srcItems(2) = source.CircleRadius
                ' The circle row stores Xcoord and YCoord rather than the centre. Validation keeps
                ' these within 0.001 of each other, and import copies them back into the centre.
                srcItems(3) = source.Xcoord
                srcItems(4) = source.YCoord
                srcItems(5) = source.Height
                srcItems(6) = source.VerticalSpread
                srcItems(7) = source.ConstantEmissionFactor
                sw.WriteLine(String.Join(",", srcItems))
            Else
                For pointNum = 0 To source.Vertices.Count - 1
                    Dim vert = source.Vertices(pointNum)
                    Dim srcItems(7) As String
                    srcItems(0) = source.ID
                    srcItems(1) = "Polygon"
                    ' Corner labels start at CNR1 for vertex 0. Import ignores this column for
                    ' polygons and relies on row order.
                    srcItems(2) = "CNR" & (pointNum + 1)
                    srcItems(3) = vert.X
                    srcItems(4) = vert.Y
                    srcItems(5) = source.Height
                    srcItems(6) = source.VerticalSpread
                    srcItems(7) = source.ConstantEmissionFactor
                    sw.WriteLine(String.Join(",", srcItems))
                Next

            End If
        Next
        sw.Close()
    End Sub

    Private Sub numRadius_ValueChanged(sender As Object, e As EventArgs) Handles numRadius.ValueChanged
        ' Uses the same guard as the other handlers, so only user edits mark the source changed
        ' and redraw the preview.
        If Not m_ignoreControlChange Then
            SourceChanged()
            AreaSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Private Sub numCentreX_ValueChanged(sender As Object, e As EventArgs) Handles numCentreX.ValueChanged
        If Not m_ignoreControlChange Then
            SourceChanged()
            AreaSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Private Sub numCentreY_ValueChanged(sender As Object, e As EventArgs) Handles numCentreY.ValueChanged
        If Not m_ignoreControlChange Then
            SourceChanged()
            AreaSourcePreviewControl.DrawPlot()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the numeric handlers, this one copies the whole form into the current source, so the
    ''' preview plots the edited vertex at once.
    ''' </summary>
    Private Sub DGVertices_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DGVertices.CellValueChanged
        If Not m_ignoreControlChange Then
            ' The edit goes into the current source; the grid is not rebuilt inside its own event.
            UpdateSourceFromControls(m_currentSource)
            AreaSourcePreviewControl.DrawPlot()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Forwards to the base form's handler with the same arguments.
        Me.linkGoogleEarth_LinkClicked(sender, e)
    End Sub

End Class
