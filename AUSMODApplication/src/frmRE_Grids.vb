' Edits a project's four model grids (regular and irregular, Cartesian and polar), its discrete
' receptors and the grid coordinate mode, and previews a chosen grid with its sources, buildings,
' receptors and site boundary on a ZedGraph plot. Initialize copies the project's ModelGrids into
' the text boxes, check boxes, axis controls and origin numerics, and
' UpdateModelDataControlFromControl copies them back. The Load handler, each preview redraw and
' the OK button all run that write-back first, so the plot follows the project as the controls
' hold it. Axis-control change events keep X and Y in step in Local mode and cap line counts in
' trial mode. ButOK_Click validates, writes the model, exports DR.DAT and closes with Result Ok,
' while the No button and the computational domain dialog close with Cancel.
Imports ZedGraph
Imports System.Data
Imports System.IO.Path
Imports DataModel
Imports Utilities

Public Class frmRE_Grids
    ''' <summary>
    ''' Path of the project file. It sets the folder for the nested grid import dialog and for
    ''' DR.DAT, and the base name of the KML file. It is also passed to the receptor control and to
    ''' the computational domain dialog.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String
    ''' <summary>
    ''' Writes go straight into this object's ModelGrids, and Load already performs one such write,
    ''' so the form keeps no separate working copy.
    ''' </summary>
    Private m_currentAusModProject As AusModProject
    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property
    ''' <summary>
    ''' Outcome read by the caller after Close. ButOK_Click sets Ok. ButNo_Click sets Cancel, and so
    ''' does the computational domain dialog when it asks this form to close.
    ''' </summary>
    Private _Result As FormResult
    ''' <summary>
    ''' Set to True only when the computational domain dialog reports ChangeAddressOnClose; the Ok
    ''' and No paths set it to False.
    ''' </summary>
    Private _ChangeAddressOnClose As Boolean
    Public Overloads Property Result() As FormResult
        Get
            Return Me._Result
        End Get
        Set(ByVal value As FormResult)
            Me._Result = value
        End Set
    End Property
    Public Property ChangeAddressOnClose() As Boolean
        Get
            Return Me._ChangeAddressOnClose
        End Get
        Set(ByVal value As Boolean)
            Me._ChangeAddressOnClose = value
        End Set
    End Property

    ''' <summary>
    ''' Initialize runs only after both the project and the filename are set, because it hands both
    ''' to DiscreteReceptorsControl. With a Nothing project, it leaves the controls at their
    ''' designer values.
    ''' </summary>
    Public Sub New(currentProject As AusModProject, currentProjectFilename As String)
        m_currentProjectFilename = currentProjectFilename
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        CurrentAusModProject = currentProject

        ' Add any initialization after the InitializeComponent() call.
        Initialize()
    End Sub
    ''' <summary>
    ''' Initialize runs again here, and the controls are then written back to the model at once.
    ''' Anything Initialize changed in the controls, such as trial mode unchecking the irregular
    ''' grids, is therefore in the project before the user edits anything.
    ''' </summary>
    Private Sub frmRE_Grids_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Initialize()
        UpdateModelDataControlFromControl()
        ShowHideGoogleEarthLink()
    End Sub
    ''' <summary>
    ''' Copies the project into the controls and does nothing when no project is set. The grid ID
    ''' boxes are filled before InitializeGridListComboBox, so the preview combo lists the current
    ''' IDs.
    ''' </summary>
    Private Sub Initialize()
        If CurrentAusModProject IsNot Nothing Then
            regularCartesianGridIdText.Text = CurrentAusModProject.ModelGrids.RegularCartesianGrid.GridId
            irregularCartesianGridIdText.Text = CurrentAusModProject.ModelGrids.IrregularCartesianGrid.GridId
            regularPolarGridIdText.Text = CurrentAusModProject.ModelGrids.RegularPolarGrid.GridId
            irregularPolarGridIdText.Text = CurrentAusModProject.ModelGrids.IrregularPolarGrid.GridId

            regularCartesianGridCheckBox.Checked = CurrentAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled
            irregularCartesianGridCheckBox.Checked = CurrentAusModProject.ModelGrids.IrregularCartesianGrid.IsEnabled
            regularPolarGridCheckBox.Checked = CurrentAusModProject.ModelGrids.RegularPolarGrid.IsEnabled
            irregularPolarGridCheckBox.Checked = CurrentAusModProject.ModelGrids.IrregularPolarGrid.IsEnabled

            ' Each axis control is filled from its model axis; UpdateModelDataControlFromControl
            ' writes the same eight axes back with the same control-to-axis pairing.
            RegularXAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.RegularCartesianGrid.XAxis)
            RegularYAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.RegularCartesianGrid.YAxis)
            IrregularXAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.IrregularCartesianGrid.XAxis)
            IrregularYAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.IrregularCartesianGrid.YAxis)
            RegularRAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.RegularPolarGrid.RAxis)
            RegularThetaAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.RegularPolarGrid.ThetaAxis)
            IrregularRAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.IrregularPolarGrid.RAxis)
            IrregularThetaAxisControl.PopulateControl(CurrentAusModProject.ModelGrids.IrregularPolarGrid.ThetaAxis)

            'Add delegate to the axis control events to update the grid graph
            AddHandler RegularXAxisControl.GridAxisChanged, AddressOf OnRegularXAxisChanged
            ' Only the regular X, irregular X, regular Y and regular R controls get a handler in
            ' this form; changes to the other axis controls trigger no copying or trial caps here.
            AddHandler IrregularXAxisControl.GridAxisChanged, AddressOf OnIrregularXAxisChanged
            AddHandler RegularYAxisControl.GridAxisChanged, AddressOf OnRegularYAxisChanged

            AddHandler RegularRAxisControl.GridAxisChanged, AddressOf OnRegularRAxisChanged

            ' Polar grid origins. rbtnLocal_MouseUp zeroes the regular origin, and rbtnUtm_MouseUp
            ' sets it to the domain easting and northing.
            regularNumX.Value = CurrentAusModProject.ModelGrids.RegularPolarGrid.OriginX
            regularNumY.Value = CurrentAusModProject.ModelGrids.RegularPolarGrid.OriginY
            irregularNumX.Value = CurrentAusModProject.ModelGrids.IrregularPolarGrid.OriginX
            irregularNumY.Value = CurrentAusModProject.ModelGrids.IrregularPolarGrid.OriginY

            ' Each radio button is checked only when the stored zone matches it, so a zone that is
            ' neither Local nor UTM leaves both unchecked.
            rbtnLocal.Checked = CurrentAusModProject.ModelGrids.CoordinateZone = GridCoordinateZone.Local
            rbtnUtm.Checked = CurrentAusModProject.ModelGrids.CoordinateZone = GridCoordinateZone.UTM
            'Setup the zedGraphs
            InitializePlot(cartesianZedGraph)
            InitializePlot(polarZedGraph)
            InitializeGridListComboBox()

            Me.DiscreteReceptorsControl.PopulateControl(CurrentAusModProject, m_currentProjectFilename)
            ' Trial mode turns both irregular grids off and disables their pages after the model
            ' values were loaded. A project with irregular grids enabled therefore opens with them
            ' switched off, and the Load write-back stores that.
            If DataModel.Registration.IsTrialMode Then
                irregularCartesianGridCheckBox.Checked = False
                irregularPolarGridCheckBox.Checked = False
                IrregularCartesianPage.Enabled = False
                IrregularPolarPage.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies every control value into the project: IDs, enabled flags, each axis through
    ''' UpdateGridAxisData, polar origins and the coordinate zone. If any grid step throws, it shows
    ''' a message and returns False. The plot-drawing callers ignore the result, while ButOK_Click
    ''' closes only on True.
    ''' </summary>
    Private Function UpdateModelDataControlFromControl() As Boolean
        Try
            CurrentAusModProject.ModelGrids.RegularCartesianGrid.GridId = regularCartesianGridIdText.Text
            CurrentAusModProject.ModelGrids.IrregularCartesianGrid.GridId = irregularCartesianGridIdText.Text
            CurrentAusModProject.ModelGrids.RegularPolarGrid.GridId = regularPolarGridIdText.Text
            CurrentAusModProject.ModelGrids.IrregularPolarGrid.GridId = irregularPolarGridIdText.Text

            CurrentAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled = regularCartesianGridCheckBox.Checked
            CurrentAusModProject.ModelGrids.IrregularCartesianGrid.IsEnabled = irregularCartesianGridCheckBox.Checked
            CurrentAusModProject.ModelGrids.RegularPolarGrid.IsEnabled = regularPolarGridCheckBox.Checked
            CurrentAusModProject.ModelGrids.IrregularPolarGrid.IsEnabled = irregularPolarGridCheckBox.Checked

            RegularXAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.RegularCartesianGrid.XAxis)
            RegularYAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.RegularCartesianGrid.YAxis)

            IrregularXAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.IrregularCartesianGrid.XAxis)
            IrregularYAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.IrregularCartesianGrid.YAxis)

            RegularRAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.RegularPolarGrid.RAxis)
            RegularThetaAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.RegularPolarGrid.ThetaAxis)

            IrregularRAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.IrregularPolarGrid.RAxis)
            IrregularThetaAxisControl.UpdateGridAxisData(CurrentAusModProject.ModelGrids.IrregularPolarGrid.ThetaAxis)

            CurrentAusModProject.ModelGrids.RegularPolarGrid.OriginX = regularNumX.Value
            CurrentAusModProject.ModelGrids.RegularPolarGrid.OriginY = regularNumY.Value
            CurrentAusModProject.ModelGrids.IrregularPolarGrid.OriginX = irregularNumX.Value
            CurrentAusModProject.ModelGrids.IrregularPolarGrid.OriginY = irregularNumY.Value
            ' With neither radio button checked, the zone keeps its stored value.
            If rbtnLocal.Checked Then
                CurrentAusModProject.ModelGrids.CoordinateZone = GridCoordinateZone.Local
            ElseIf rbtnUtm.Checked Then
                CurrentAusModProject.ModelGrids.CoordinateZone = GridCoordinateZone.UTM
            End If

        Catch ex As Exception
            MessageBox.Show("Unable to update grid: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
        ' The receptor control is updated only after the grid part succeeded. A throw here also
        ' returns False, with the grid values already written.
        Try
            Me.DiscreteReceptorsControl.UpdateModelDataControlFromControl()

        Catch ex As Exception
            MessageBox.Show("Unable to update discrete receptors: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the preview combo from the current ID boxes in the order regular Cartesian, regular
    ''' polar, irregular Cartesian, irregular polar; ReloadPlot's cases depend on that order. The
    ''' index is saved first because Items.Clear resets the selection, then restored, so renamed IDs
    ''' appear without losing the choice. An index of -1 stays -1.
    ''' </summary>
    Private Sub InitializeGridListComboBox()
        Dim currentIndex As Integer = gridIdsComboBox.SelectedIndex
        gridIdsComboBox.Items.Clear()
        gridIdsComboBox.Items.Add(regularCartesianGridIdText.Text)
        gridIdsComboBox.Items.Add(regularPolarGridIdText.Text)
        gridIdsComboBox.Items.Add(irregularCartesianGridIdText.Text)
        gridIdsComboBox.Items.Add(irregularPolarGridIdText.Text)
        gridIdsComboBox.SelectedIndex = currentIndex
    End Sub

    ''' <summary>
    ''' Entering the preview page refreshes the combo with any edited IDs and then redraws.
    ''' </summary>
    Private Sub ViewGridPage_Enter(sender As Object, e As System.EventArgs) Handles ViewGridPage.Enter
        InitializeGridListComboBox()
        ReloadPlot()
    End Sub

    ''' <summary>
    ''' Changing the selected grid also re-evaluates the link visibility, which depends on whether
    ''' the chosen text matches an enabled Cartesian grid's ID.
    ''' </summary>
    Private Sub gridIdsComboBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles gridIdsComboBox.SelectedIndexChanged
        ReloadPlot()
        ShowHideGoogleEarthLink()
    End Sub
    Private Sub showSourcesCheckbox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles showSourcesCheckbox.CheckedChanged
        ReloadPlot()
    End Sub

    Private Sub showBuildingsCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles showBuildingsCheckBox.CheckedChanged
        ReloadPlot()
    End Sub

    Private Sub showDRCheckbox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles showDRCheckbox.CheckedChanged
        ReloadPlot()
    End Sub
    Private Sub showSBCheckBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles showSBCheckBox.CheckedChanged
        ReloadPlot()
    End Sub
    ''' <summary>
    ''' Shows only the graph that fits the selected grid kind. Indexes 0 and 2 are Cartesian and 1
    ''' and 3 are polar, matching InitializeGridListComboBox. With no selection (-1), both graphs
    ''' stay hidden and nothing is drawn.
    ''' </summary>
    Private Sub ReloadPlot()
        cartesianZedGraph.Visible = False
        polarZedGraph.Visible = False
        Select Case gridIdsComboBox.SelectedIndex
            Case 0
                cartesianZedGraph.Visible = True
                ShowCartesianGrid(RegularXAxisControl, RegularYAxisControl)
            Case 1
                polarZedGraph.Visible = True
                ShowPolarGrid(RegularRAxisControl, RegularThetaAxisControl)
            Case 2
                cartesianZedGraph.Visible = True
                ShowCartesianGrid(IrregularXAxisControl, IrregularYAxisControl)
            Case 3
                polarZedGraph.Visible = True
                ShowPolarGrid(IrregularRAxisControl, IrregularThetaAxisControl)
        End Select
    End Sub
    ''' <summary>
    ''' Hides titles, border, ticks, grid and scale labels, so only the drawn grid lines and
    ''' overlays show. The axis ranges are set later by each draw.
    ''' </summary>
    Private Sub InitializePlot(ByVal zedgraph As ZedGraph.ZedGraphControl)
        With zedgraph
            .GraphPane.Border.IsVisible = False
            .GraphPane.Title.IsVisible = False
            .GraphPane.XAxis.Title.IsVisible = False
            .GraphPane.YAxis.Title.IsVisible = False
            .GraphPane.IsFontsScaled = False
            .GraphPane.XAxis.MajorGrid.IsVisible = False
            .GraphPane.XAxis.MajorTic.Size = 0
            .GraphPane.XAxis.MinorTic.Size = 0
            .GraphPane.XAxis.MinorGrid.IsVisible = False
            .GraphPane.XAxis.Scale.IsVisible = False
            .GraphPane.YAxis.MajorGrid.IsVisible = False
            .GraphPane.YAxis.MinorTic.Size = 0
            .GraphPane.YAxis.MajorTic.Size = 0
            .GraphPane.YAxis.MinorGrid.IsVisible = False
            .GraphPane.YAxis.Scale.IsVisible = False
        End With
    End Sub

    ''' <summary>
    ''' Writes the controls to the model, then clears every curve and graph object and redraws from
    ''' scratch. The line positions come from the axis controls' list boxes, not from the model. The
    ''' grid itself is drawn only with at least two lines on each axis, but the overlays are drawn
    ''' either way.
    ''' </summary>
    Private Sub ShowCartesianGrid(ByVal xAxisControl As GridAxisControl, ByVal yAxisControl As GridAxisControl)

        UpdateModelDataControlFromControl()

        cartesianZedGraph.GraphPane.CurveList.Clear()
        cartesianZedGraph.GraphPane.GraphObjList.Clear()

        Dim xLines As ListBox.ObjectCollection = xAxisControl.linesListBox.Items
        Dim yLines As ListBox.ObjectCollection = yAxisControl.linesListBox.Items

        Dim numXLines As Integer = xLines.Count
        Dim numYLines As Integer = yLines.Count

        ' Each X line becomes a vertical segment spanning the Y axis range, and each Y line a
        ' horizontal segment spanning the X range. For example, with an X range of 0 to 200 and a
        ' Y range of 0 to 50, an X line at 100 runs from (100, 0) to (100, 50).
        If numXLines > 1 And numYLines > 1 Then
            Dim xMin As Double = xAxisControl.GetMinValue
            Dim xMax As Double = xAxisControl.GetMaxValue
            cartesianZedGraph.GraphPane.XAxis.Scale.Min = xMin
            cartesianZedGraph.GraphPane.XAxis.Scale.Max = xMax

            Dim Ymin As Double = yAxisControl.GetMinValue
            Dim YMax As Double = yAxisControl.GetMaxValue
            cartesianZedGraph.GraphPane.YAxis.Scale.Min = Ymin
            cartesianZedGraph.GraphPane.YAxis.Scale.Max = YMax

            For i = 0 To numXLines - 1
                Dim yPoint As Double() = {Ymin, YMax}
                ' Both ends share the X value, which makes the segment vertical. The list item is
                ' converted with CDbl, so a non-numeric item throws here.
                Dim xPoint As Double() = {CDbl(xLines.Item(i)), CDbl(xLines.Item(i))}
                DrawGridLine(cartesianZedGraph, xPoint, yPoint)
            Next
            For i = 0 To numYLines - 1
                Dim xPoint As Double() = {xMin, xMax}
                Dim yPoint As Double() = {CDbl(yLines.Item(i)), CDbl(yLines.Item(i))}
                DrawGridLine(cartesianZedGraph, xPoint, yPoint)
            Next
        End If

        If showSourcesCheckbox.Checked Then
            PlotSourcePoints(cartesianZedGraph)
        End If
        If showBuildingsCheckBox.Checked Then
            PlotBuildings(cartesianZedGraph)
        End If
        If showDRCheckbox.Checked Then
            Me.PlotDiscreteReceptors(cartesianZedGraph)
        End If
        If showSBCheckBox.Checked Then
            PlotSiteBoundary(cartesianZedGraph)
        End If
        RefreshPlot(cartesianZedGraph)
    End Sub

    ''' <summary>
    ''' Uses the same clear-and-redraw flow as ShowCartesianGrid, with rings and spokes centred on
    ''' the plot origin (0, 0). Nothing of the grid is drawn without at least one R line. Buildings
    ''' and the site boundary are not offered on this view.
    ''' </summary>
    Private Sub ShowPolarGrid(ByVal rAxisControl As GridAxisControl, ByVal thetaAxisControl As GridAxisControl)
        UpdateModelDataControlFromControl()

        polarZedGraph.GraphPane.CurveList.Clear()
        polarZedGraph.GraphPane.GraphObjList.Clear()

        Dim rLines As ListBox.ObjectCollection = rAxisControl.linesListBox.Items
        Dim thetaLines As ListBox.ObjectCollection = thetaAxisControl.linesListBox.Items
        Dim numRLines As Integer = rLines.Count
        Dim numThetaLines As Integer = thetaLines.Count

        If numRLines > 0 Then
            ' The view is a square from -maxRadius to +maxRadius on both axes, so the outermost
            ' ring reaches the edges. For example, a largest ring of 1000 gives -1000 to 1000.
            Dim maxRadius As Double = rAxisControl.GetMaxValue
            polarZedGraph.GraphPane.XAxis.Scale.Min = -maxRadius
            polarZedGraph.GraphPane.XAxis.Scale.Max = maxRadius
            polarZedGraph.GraphPane.YAxis.Scale.Min = -maxRadius
            polarZedGraph.GraphPane.YAxis.Scale.Max = maxRadius

            Dim rPlotList(numRLines) As RadarPointList
            Dim rPlotCurves(numRLines) As LineItem
            For i = 0 To numRLines - 1
                rPlotList(i) = New RadarPointList
                ' Each ring is a RadarPointList of 21 points (j = 0 to 20) with the same radius.
                ' RadarPointList spreads its points evenly around the origin, and smoothing with
                ' tension 0.5 turns the polygon into a near circle drawn dashed.
                For j = 0 To 20
                    rPlotList(i).Add(CDbl(rLines.Item(i)), 1)
                Next
                rPlotCurves(i) = polarZedGraph.GraphPane.AddCurve("", rPlotList.ElementAt(i), Color.Black, ZedGraph.SymbolType.None)

                rPlotCurves(i).Line.IsSmooth = True
                rPlotCurves(i).Line.SmoothTension = 0.5F
                rPlotCurves(i).Line.Style = Drawing2D.DashStyle.Custom
                rPlotCurves(i).Line.DashOff = 2
                rPlotCurves(i).Line.DashOn = 4
            Next

            'Draw the Theta lines
            For i = 0 To numThetaLines - 1
                ' Theta values are taken as degrees and converted to radians.
                Dim thetaAngle As Object = thetaLines.Item(i) * Math.PI / 180
                Dim yPoint As Double = maxRadius * Math.Sin(thetaAngle)
                Dim xPoint As Double = maxRadius * Math.Cos(thetaAngle)
                ' An ArrowObj with size 0 draws a plain segment from (0, 0). Its end X is yPoint
                ' (maxRadius·sin θ) and its end Y is xPoint (maxRadius·cos θ), so θ is a bearing
                ' clockwise from north. An angle of 0 points straight up, and 90 points right to
                ' (maxRadius, 0).
                Dim line As New ArrowObj(Color.Black, 0, 0, 0, yPoint, xPoint)
                line.Line.Style = Drawing2D.DashStyle.Custom
                line.Line.DashOff = 2
                line.Line.DashOn = 4
                polarZedGraph.GraphPane.GraphObjList.Add(line)
            Next
        End If

        If showSourcesCheckbox.Checked Then
            PlotSourcePoints(polarZedGraph)
        End If
        If showDRCheckbox.Checked Then
            Me.PlotDiscreteReceptors(polarZedGraph)
        End If
        RefreshPlot(polarZedGraph)
    End Sub
    ''' <summary>
    ''' Point, volume and open-pit sources are gathered into three lists, each added after the loop
    ''' as one marker-only curve (circle, triangle and square). The three curves are added even when
    ''' empty. Area, Line and BLine sources are drawn as they are met, and other types are skipped.
    ''' </summary>
    Private Sub PlotSourcePoints(ByVal zedGraphControl As ZedGraph.ZedGraphControl)
        Dim pointPointList As New PointPairList
        Dim volumeSourcePointList As New PointPairList
        Dim openPitSourcePointList As New PointPairList

        For Each src As Source In CurrentAusModProject.Sources
            If src.SourceType = SourceTypes.Point Then
                pointPointList.Add(src.Xcoord, src.YCoord)
            End If
            If src.SourceType = SourceTypes.Volume Then
                volumeSourcePointList.Add(src.Xcoord, src.YCoord)
            End If
            If src.SourceType = SourceTypes.OpenPit Then
                openPitSourcePointList.Add(src.Xcoord, src.YCoord)
            End If
            If src.SourceType = SourceTypes.Area Then
                Dim areaSource As AreaSource = CType(src, AreaSource)
                ' A polygon is closed by repeating its first vertex, so three vertices give four
                ' plotted points. With no vertices, an empty curve is added.
                If areaSource.Shape = Shapes.Polygon Then
                    Dim pl As New PointPairList
                    For Each c As Coordinate In areaSource.Vertices
                        pl.Add(c.X, c.Y)
                    Next
                    If areaSource.Vertices.Count > 0 Then
                        Dim cx As Coordinate = areaSource.Vertices.Item(0)
                        pl.Add(cx.X, cx.Y)
                    End If
                    Dim areaSourceCurve As LineItem = zedGraphControl.GraphPane.AddCurve("", pl, Color.Blue, ZedGraph.SymbolType.Circle)
                    areaSourceCurve.Line.Width = 3
                    areaSourceCurve.Symbol.Size = 10
                ElseIf areaSource.Shape = Shapes.Circle Then
                    Dim pl As New PointPairList
                    ' Steps 0 to 360 inclusive give 361 points, the last equal to the first, which
                    ' closes the circle. For example, centre (100, 200) with radius 50 starts and
                    ' ends at (150, 200).
                    For i = 0 To 360
                        Dim xCoordinate As Double = areaSource.CircleCentreX + Math.Cos(i * Math.PI / 180) * areaSource.CircleRadius
                        Dim yCoordinate As Double = areaSource.CircleCentreY + Math.Sin(i * Math.PI / 180) * areaSource.CircleRadius
                        pl.Add(xCoordinate, yCoordinate)
                    Next
                    Dim areaSourceCurve As LineItem = zedGraphControl.GraphPane.AddCurve("", pl, Color.Blue, ZedGraph.SymbolType.None)
                    areaSourceCurve.Line.Width = 3
                    areaSourceCurve.Line.IsSmooth = True
                End If
            End If

            If src.SourceType = SourceTypes.Line Then
                Dim lineSource As LineSource = CType(src, LineSource)
                ' Line and BLine sources become one blue segment between Point1 and Point2, added
                ' as a graph object rather than a curve.
                Dim flatLine As New LineObj(lineSource.Point1.X, lineSource.Point1.Y, lineSource.Point2.X, lineSource.Point2.Y)
                flatLine.Line.Width = 3
                flatLine.Line.Color = Color.Blue
                zedGraphControl.GraphPane.GraphObjList.Add(flatLine)

            End If
            If src.SourceType = SourceTypes.BLine Then
                Dim lineSource As BLineSource = CType(src, BLineSource)
                Dim flatLine As New LineObj(lineSource.Point1.X, lineSource.Point1.Y, lineSource.Point2.X, lineSource.Point2.Y)
                flatLine.Line.Width = 3
                flatLine.Line.Color = Color.Blue
                zedGraphControl.GraphPane.GraphObjList.Add(flatLine)
            End If
        Next


        Dim pointGraph As LineItem = zedGraphControl.GraphPane.AddCurve("", pointPointList, Color.Blue, ZedGraph.SymbolType.Circle)
        pointGraph.Symbol.Fill = New Fill(Color.Blue)
        pointGraph.Symbol.Size = 10
        pointGraph.Line.IsVisible = False

        Dim volumeSourceGraph As LineItem = zedGraphControl.GraphPane.AddCurve("", volumeSourcePointList, Color.Blue, ZedGraph.SymbolType.Triangle)
        volumeSourceGraph.Symbol.Fill = New Fill(Color.Blue)
        volumeSourceGraph.Symbol.Size = 10
        volumeSourceGraph.Line.IsVisible = False

        Dim openPitSourceGraph As LineItem = zedGraphControl.GraphPane.AddCurve("", openPitSourcePointList, Color.Blue, ZedGraph.SymbolType.Square)
        openPitSourceGraph.Symbol.Fill = New Fill(Color.Blue)
        openPitSourceGraph.Symbol.Size = 10
        openPitSourceGraph.Line.IsVisible = False

    End Sub

    ''' <summary>
    ''' Cartesian receptors are plotted at (Axis1, Axis2) as stored. Polar receptors are placed
    ''' relative to the source whose ID equals the receptor's GridId, with Axis1 as distance and
    ''' Axis2 as a bearing in degrees clockwise from north. For example, a source at (1000, 2000)
    ''' with Axis1 100 and Axis2 90 gives (1100, 2000). Other receptor types are skipped.
    ''' </summary>
    Private Sub PlotDiscreteReceptors(ByVal zedGraphControl As ZedGraph.ZedGraphControl)
        Dim receptorPointList As New PointPairList
        For Each gs As DiscreteGrid In CurrentAusModProject.DiscreteReceptors.DiscreteGrids
            If gs.ReceptorType = DiscreteReceptorType.Cartesian Then
                receptorPointList.Add(gs.Axis1, gs.Axis2)
            ElseIf gs.ReceptorType = DiscreteReceptorType.Polar Then
                ' SingleOrDefault returns Nothing when no source matches, and the receptor is then
                ' not drawn. It throws if more than one source has that ID.
                Dim src As Source = CurrentAusModProject.Sources.SingleOrDefault(Function(s) s.ID = gs.GridId)
                If src IsNot Nothing Then
                    Dim xPoint As Double = src.Xcoord + gs.Axis1 * Math.Sin(gs.Axis2 * Math.PI / 180)
                    Dim yPoint As Double = src.YCoord + gs.Axis1 * Math.Cos(gs.Axis2 * Math.PI / 180)
                    receptorPointList.Add(xPoint, yPoint)
                End If
            End If
        Next
        ' All receptors share one red cross curve, which is added even when empty.
        Dim receptorGraph As LineItem = zedGraphControl.GraphPane.AddCurve("", receptorPointList, Color.Red, ZedGraph.SymbolType.XCross)
        receptorGraph.Symbol.Fill = New Fill(Color.Red)
        receptorGraph.Symbol.Size = 10
        receptorGraph.Line.IsVisible = False
    End Sub
    ''' <summary>
    ''' Only each building's first tier is outlined, closed back to its first corner. Buildings
    ''' without tiers are skipped, and a tier with no corners adds an empty curve.
    ''' </summary>
    Private Sub PlotBuildings(ByVal zedGraphControl As ZedGraph.ZedGraphControl)
        For Each building As Building In CurrentAusModProject.BuildingInfo.Buildings
            If building.Tiers.Count > 0 Then
                Dim tier As BuildingTier = building.Tiers.Item(0)
                Dim vertexPointList As New PointPairList
                For i As Integer = 0 To tier.Corners.Count - 1
                    Dim p As BuildingCorner = tier.Corners(i)
                    Dim x As Double = p.X
                    Dim y As Double = p.Y
                    vertexPointList.Add(x, y)
                Next
                If tier.Corners.Count > 0 Then
                    Dim pX As Double = tier.Corners.Item(0).X
                    Dim pY As Double = tier.Corners.Item(0).Y
                    vertexPointList.Add(pX, pY)
                End If
                Dim curve As LineItem = zedGraphControl.GraphPane.AddCurve("", vertexPointList, Color.DarkGreen, ZedGraph.SymbolType.Circle)
                curve.Line.Width = 3
                curve.Symbol.Size = 10
            End If
        Next
    End Sub
    ''' <summary>
    ''' The outline joins the SiteBoundary receptors in list order and closes back to the first, so
    ''' reordering those receptors changes the shape. With none, an empty curve is still added.
    ''' </summary>
    Private Sub PlotSiteBoundary(ByVal zedGraphControl As ZedGraph.ZedGraphControl)
        Dim vertexPointList As New PointPairList
        Dim siteBoundary As List(Of DiscreteGrid) = CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.SiteBoundary).ToList
        For i As Integer = 0 To siteBoundary.Count - 1
            Dim p As DiscreteGrid = siteBoundary.Item(i)
            Dim x As Double = p.Axis1
            Dim y As Double = p.Axis2
            vertexPointList.Add(x, y)
        Next
        If siteBoundary.Count > 0 Then
            Dim pX As Double = siteBoundary.Item(0).Axis1
            Dim pY As Double = siteBoundary.Item(0).Axis2
            vertexPointList.Add(pX, pY)
        End If
        Dim sbGraph As LineItem = zedGraphControl.GraphPane.AddCurve("", vertexPointList, Color.Purple, ZedGraph.SymbolType.Circle)
        sbGraph.Line.Width = 3
        sbGraph.Symbol.Size = 10
    End Sub

    ''' <summary>
    ''' Grid lines are dashed black curves without symbols, marked as not selectable.
    ''' </summary>
    Private Sub DrawGridLine(ByVal zedgraph As ZedGraph.ZedGraphControl, ByVal x() As Double, ByVal y() As Double)

        Dim line As New ZedGraph.LineItem("", x, y, Color.Black, Global.ZedGraph.SymbolType.None)
        line.Line.Style = Drawing2D.DashStyle.Dash
        line.IsSelectable = False
        zedgraph.GraphPane.CurveList.Add(line)
    End Sub
    Private Sub DrawText(ByVal zedgraph As ZedGraph.ZedGraphControl, ByVal textObject As TextObj)
        textObject.FontSpec.Border.IsVisible = False
        textObject.FontSpec.Fill.IsVisible = False
        zedgraph.GraphPane.GraphObjList.Add(textObject)
    End Sub

    ''' <summary>
    ''' Redrawing resets the scales to the grid extents, which undoes any zoom or pan done on the
    ''' graph.
    ''' </summary>
    Private Sub defaultZoomBtn_Click(sender As System.Object, e As System.EventArgs) Handles defaultZoomBtn.Click
        ReloadPlot()
    End Sub
    ''' <summary>
    ''' AxisChange recalculates the pane layout for the scales just set, and Refresh repaints at
    ''' once rather than waiting for the next paint.
    ''' </summary>
    Private Sub RefreshPlot(ByVal zedgraph As ZedGraph.ZedGraphControl)
        zedgraph.AxisChange()
        zedgraph.Invalidate()
        zedgraph.Refresh()
    End Sub
    ''' <summary>
    ''' In Local mode, the irregular Y axis copies X's minimum, spacing and line count; in UTM mode,
    ''' the axes stay independent. For example, X min -500, spacing 100 and 11 lines give Y the same
    ''' -500 to 500 lines.
    ''' </summary>
    Private Sub OnIrregularXAxisChanged()
        If rbtnLocal.Checked Then
            IrregularYAxisControl.minValueNumeric.Value = IrregularXAxisControl.minValueNumeric.Value
            IrregularYAxisControl.spacingNumeric.Value = IrregularXAxisControl.spacingNumeric.Value
            IrregularYAxisControl.numLinesNumeric.Value = IrregularXAxisControl.numLinesNumeric.Value
        End If

    End Sub
    ''' <summary>
    ''' Trial mode first caps X at 21 lines with a message. The Local-mode copy to Y then runs with
    ''' the capped value.
    ''' </summary>
    Private Sub OnRegularXAxisChanged()
        If Registration.IsTrialMode Then
            If RegularXAxisControl.numLinesNumeric.Value > 21 Then
                MessageBox.Show("Cannot define more than 21 grid points in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                RegularXAxisControl.numLinesNumeric.Value = 21
            End If
        End If

        If rbtnLocal.Checked Then
            RegularYAxisControl.minValueNumeric.Value = RegularXAxisControl.minValueNumeric.Value
            RegularYAxisControl.spacingNumeric.Value = RegularXAxisControl.spacingNumeric.Value
            RegularYAxisControl.numLinesNumeric.Value = RegularXAxisControl.numLinesNumeric.Value
        End If
    End Sub
    ''' <summary>
    ''' Y gets only the trial cap and is not copied back to X.
    ''' </summary>
    Private Sub OnRegularYAxisChanged()
        If Registration.IsTrialMode Then
            If RegularYAxisControl.numLinesNumeric.Value > 21 Then
                MessageBox.Show("Cannot define more than 21 grid points in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                RegularYAxisControl.numLinesNumeric.Value = 21
            End If
        End If
    End Sub
    ''' <summary>
    ''' Trial mode caps the regular polar grid at 10 rings.
    ''' </summary>
    Private Sub OnRegularRAxisChanged()
        If Registration.IsTrialMode Then
            If RegularRAxisControl.numLinesNumeric.Value > 10 Then
                MessageBox.Show("Cannot define more than 10 rings in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                RegularRAxisControl.numLinesNumeric.Value = 10
            End If
        End If
    End Sub
    ''' <summary>
    ''' MouseUp follows Click, so when the user switches to Local, rbtnLocal_Click has already
    ''' cleared the grid flags. This handler then clears the regular Cartesian axes, zeroes the
    ''' regular polar origin and disables the computational grid button.
    ''' </summary>
    Private Sub rbtnLocal_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles rbtnLocal.MouseUp
        If rbtnLocal.Checked Then
            RegularXAxisControl.ClearGridValues()
            RegularYAxisControl.ClearGridValues()
            regularNumX.Value = 0
            regularNumY.Value = 0
            computationalGridButton.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Switching to UTM while the regular Cartesian tab (index 0) is shown opens the computational
    ''' domain dialog at once. The regular polar origin is then set to the domain easting and
    ''' northing.
    ''' </summary>
    Private Sub rbtnUtm_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles rbtnUtm.MouseUp
        If rbtnUtm.Checked Then

            If GridTab.SelectedIndex = 0 Then
                computationalGridButton_Click(sender, EventArgs.Empty)
            End If

            regularNumX.Value = m_currentAusModProject.DomainInfo.Easting
            regularNumY.Value = m_currentAusModProject.DomainInfo.Northing
            computationalGridButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Derives the regular Cartesian axes from the domain chosen in CompDomainForm. The minimum is
    ''' centre minus half the extent, and the line count is extent divided by spacing, plus one. For
    ''' example, centre 400000, extent 10000 and spacing 500 give a minimum of 395000 and 21 lines.
    ''' On Ok, the grid is also enabled, UTM is selected and the domain is stored on the model.
    ''' </summary>
    Private Sub computationalGridButton_Click(sender As System.Object, e As System.EventArgs) Handles computationalGridButton.Click
        Dim compDomainDialog As New CompDomainForm(m_currentAusModProject.ModelGrids.RegularCartesianGrid.ComputationalDomain, m_currentAusModProject.DomainInfo, m_currentProjectFilename)

        compDomainDialog.ShowDialog()
        If compDomainDialog.Result = FormResult.Ok Then
            RegularXAxisControl.minValueNumeric.Value = compDomainDialog.numCentreX.Value - compDomainDialog.numExtentX.Value / 2
            RegularYAxisControl.minValueNumeric.Value = compDomainDialog.numCentreY.Value - compDomainDialog.numExtentY.Value / 2
            RegularXAxisControl.spacingNumeric.Value = compDomainDialog.numSpacingX.Value
            RegularYAxisControl.spacingNumeric.Value = compDomainDialog.numSpacingY.Value

            RegularXAxisControl.numLinesNumeric.Value = (compDomainDialog.numExtentX.Value / compDomainDialog.numSpacingX.Value) + 1
            RegularYAxisControl.numLinesNumeric.Value = (compDomainDialog.numExtentY.Value / compDomainDialog.numSpacingY.Value) + 1

            RegularXAxisControl.UpdateGridLines()
            RegularYAxisControl.UpdateGridLines()
            regularCartesianGridCheckBox.Checked = True
            rbtnUtm.Checked = True
            m_currentAusModProject.ModelGrids.RegularCartesianGrid.ComputationalDomain = compDomainDialog.CurrentComputationalDomain
        End If
        ' Checked whether or not the dialog returned Ok. If the dialog asks, this form also
        ' closes, with Cancel and ChangeAddressOnClose set, for the caller to act on.
        If compDomainDialog.ChangeAddressOnClose = True Then
            Me.ChangeAddressOnClose = True
            Me.Result = FormResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' From one of the four grid tabs (0 to 3), the preview combo is set to the same index, which
    ''' is the same grid. The preview tab (5) is then shown.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If GridTab.SelectedIndex <= 3 Then
            gridIdsComboBox.SelectedIndex = GridTab.SelectedIndex
        End If
        GridTab.SelectedIndex = 5
    End Sub

    ''' <summary>
    ''' Click fires after Checked has toggled, so the check runs only when the user turns a grid on.
    ''' An invalid design turns the grid straight back off.
    ''' </summary>
    Private Sub regularCartesianGridCheckBox_Click(sender As Object, e As System.EventArgs) Handles regularCartesianGridCheckBox.Click
        If regularCartesianGridCheckBox.Checked Then
            If Not CheckAxisSpacing(RegularXAxisControl, RegularYAxisControl, "Regular Cartesian") Then
                regularCartesianGridCheckBox.Checked = False
            End If
        End If
    End Sub

    Private Sub regularPolarGridCheckBox_Click(sender As System.Object, e As System.EventArgs) Handles regularPolarGridCheckBox.Click
        If regularPolarGridCheckBox.Checked Then
            ' Polar grids pass theta first and R second; IsGridCorrect treats both axes alike, so
            ' the order does not change the outcome.
            If Not CheckAxisSpacing(RegularThetaAxisControl, RegularRAxisControl, "Regular Polar") Then
                regularPolarGridCheckBox.Checked = False
            End If
        End If
    End Sub

    Private Sub irregularCartesianGridCheckBox_Click(sender As System.Object, e As System.EventArgs) Handles irregularCartesianGridCheckBox.Click
        If irregularCartesianGridCheckBox.Checked Then
            If Not CheckAxisSpacing(IrregularXAxisControl, IrregularYAxisControl, "Irregular Cartesian") Then
                irregularCartesianGridCheckBox.Checked = False
            End If
        End If
    End Sub

    Private Sub irregularPolarGridCheckBox_Click(sender As System.Object, e As System.EventArgs) Handles irregularPolarGridCheckBox.Click
        If irregularPolarGridCheckBox.Checked Then
            If Not CheckAxisSpacing(IrregularThetaAxisControl, IrregularRAxisControl, "Irregular Polar") Then
                irregularPolarGridCheckBox.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows an error naming the grid when IsGridCorrect fails, and returns that outcome.
    ''' </summary>
    Private Function CheckAxisSpacing(ByVal axis1 As GridAxisControl, ByVal axis2 As GridAxisControl, ByVal gridName As String) As Boolean
        If Not IsGridCorrect(axis1, axis2) Then
            MessageBox.Show("Grid network is not correctly designed: " & gridName, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' A design counts as correct when neither axis has zero spacing; line counts and ranges are
    ''' not checked. For example, spacings of 100 and 0 fail.
    ''' </summary>
    Private Function IsGridCorrect(ByVal axis1 As GridAxisControl, ByVal axis2 As GridAxisControl) As Boolean
        If axis1.spacingNumeric.Value = 0 Or axis2.spacingNumeric.Value = 0 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Switching the coordinate mode turns all four grids off, so each must be re-enabled, and
    ''' re-checked, under the new mode. The Focused test limits this to clicks on a radio button
    ''' that holds focus.
    ''' </summary>
    Private Sub rbtnLocal_Click(sender As System.Object, e As System.EventArgs) Handles rbtnLocal.Click
        If rbtnLocal.Focused Then
            regularCartesianGridCheckBox.Checked = False
            regularPolarGridCheckBox.Checked = False
            irregularCartesianGridCheckBox.Checked = False
            irregularPolarGridCheckBox.Checked = False

            ShowHideGoogleEarthLink()
        End If

    End Sub

    ''' <summary>
    ''' Applies the same reset for UTM, then reruns the tab handler so the receptor control's link
    ''' follows the new mode.
    ''' </summary>
    Private Sub rbtnUtm_Click(sender As System.Object, e As System.EventArgs) Handles rbtnUtm.Click
        If rbtnUtm.Focused Then
            regularCartesianGridCheckBox.Checked = False
            regularPolarGridCheckBox.Checked = False
            irregularCartesianGridCheckBox.Checked = False
            irregularPolarGridCheckBox.Checked = False

            GridTab_SelectedIndexChanged(sender, e)
            ShowHideGoogleEarthLink()
        End If

    End Sub
    ''' <summary>
    ''' Tab 4 holds the discrete receptor control, whose own link shows only outside Local mode. In
    ''' trial mode, selecting tab 2 or 3 only shows a message, since Initialize already disabled
    ''' those pages.
    ''' </summary>
    Private Sub GridTab_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles GridTab.SelectedIndexChanged
        If GridTab.SelectedIndex = 4 Then
            If rbtnLocal.Checked Then
                Me.DiscreteReceptorsControl.linkGoogleEarth.Visible = False
            Else
                Me.DiscreteReceptorsControl.linkGoogleEarth.Visible = True
            End If
        End If
        If Registration.IsTrialMode Then
            If GridTab.SelectedIndex = 2 Or GridTab.SelectedIndex = 3 Then
                MessageBox.Show("Irregular grids are not available in Trial Mode", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        ShowHideGoogleEarthLink()
    End Sub

    ''' <summary>
    ''' The link starts visible and each failing condition hides it. It shows only on the preview
    ''' tab (5), not in Local mode, with the combo text equal to the ID of an enabled Cartesian
    ''' grid.
    ''' </summary>
    Private Sub ShowHideGoogleEarthLink()
        linkGoogleEarth.Visible = True
        If GridTab.SelectedIndex <> 5 Then
            linkGoogleEarth.Visible = False
        End If

        If rbtnLocal.Checked Then
            linkGoogleEarth.Visible = False
        End If

        If regularCartesianGridCheckBox.Checked = False And irregularCartesianGridCheckBox.Checked = False Then
            linkGoogleEarth.Visible = False
        End If
        ' The combo's text, not its index, decides the match, so two grids sharing an ID text are
        ' not told apart.
        Dim gridId As String = gridIdsComboBox.Text
        If gridId <> regularCartesianGridIdText.Text And gridId <> irregularCartesianGridIdText.Text Then
            linkGoogleEarth.Visible = False
        End If

        If regularCartesianGridCheckBox.Checked = False And gridId = regularCartesianGridIdText.Text Then
            linkGoogleEarth.Visible = False
        End If

        If irregularCartesianGridCheckBox.Checked = False And gridId = irregularCartesianGridIdText.Text Then
            linkGoogleEarth.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Picks the Cartesian grid by comparing the combo text with the ID boxes, regular first, so on
    ''' equal IDs the regular grid wins. Any other selection returns without doing anything.
    ''' </summary>
    Private Sub linkGoogleEarth_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkGoogleEarth.LinkClicked
        Dim gridId As String = gridIdsComboBox.Text
        Dim selectedGrid As CartesianGrid
        If gridId = regularCartesianGridIdText.Text Then
            selectedGrid = m_currentAusModProject.ModelGrids.RegularCartesianGrid
        ElseIf gridId = irregularCartesianGridIdText.Text Then
            selectedGrid = m_currentAusModProject.ModelGrids.IrregularCartesianGrid
        Else
            Exit Sub
        End If

        ' A latitude below zero picks the southern hemisphere; zero and above count as northern.
        Dim hemisphere As GeoUTMConverter.Hemisphere
        If m_currentAusModProject.DomainInfo.Latitude < 0 Then
            hemisphere = GeoUTMConverter.Hemisphere.South
        Else
            hemisphere = GeoUTMConverter.Hemisphere.North
        End If
        ' Domain values are read as Integer, but dividing by 2 with / gives a Double, so odd
        ' extents keep their half. For example, centre 400000 and extent 10001 put the left edge
        ' at 394999.5.
        Dim domain As ComputationalDomain = selectedGrid.ComputationalDomain
        Dim centreX As Integer = domain.GridCentreX
        Dim extentX As Integer = domain.GridExtentX
        Dim centreY As Integer = domain.GridCentreY
        Dim extentY As Integer = domain.GridExtentY

        ' Converts each domain corner from UTM in the project's zone to latitude and longitude.
        ' Each corner gets its own converter because its result is read afterwards from that
        ' converter's Latitude and Longitude.
        Dim lowerLeft As New GeoUTMConverter
        lowerLeft.ToLatLon(centreX - extentX / 2, centreY - extentY / 2, m_currentAusModProject.DomainInfo.UTMZone, hemisphere)

        Dim upperLeft As New GeoUTMConverter
        upperLeft.ToLatLon(centreX - extentX / 2, centreY + extentY / 2, m_currentAusModProject.DomainInfo.UTMZone, hemisphere)

        Dim upperRight As New GeoUTMConverter
        upperRight.ToLatLon(centreX + extentX / 2, centreY + extentY / 2, m_currentAusModProject.DomainInfo.UTMZone, hemisphere)

        Dim lowerRight As New GeoUTMConverter
        lowerRight.ToLatLon(centreX + extentX / 2, centreY - extentY / 2, m_currentAusModProject.DomainInfo.UTMZone, hemisphere)

        Dim baseKMLFilename As String = ChangeExtension(m_currentProjectFilename, "kml")

        ' Both lists use the corner order lower left, upper left, upper right, lower right, so
        ' each index pairs a latitude with its longitude.
        Dim gridNetworkLatList As New List(Of Double)
        gridNetworkLatList.Add(lowerLeft.Latitude)
        gridNetworkLatList.Add(upperLeft.Latitude)
        gridNetworkLatList.Add(upperRight.Latitude)
        gridNetworkLatList.Add(lowerRight.Latitude)

        Dim gridNetworkLongList As New List(Of Double)
        gridNetworkLongList.Add(lowerLeft.Longitude)
        gridNetworkLongList.Add(upperLeft.Longitude)
        gridNetworkLongList.Add(upperRight.Longitude)
        gridNetworkLongList.Add(lowerRight.Longitude)

        ' The KML path is the project path with its extension changed to kml. The domain latitude
        ' and longitude are passed along with the corner lists.
        GoogleEarthInterface.OpenInGoogleEarth(baseKMLFilename, m_currentAusModProject.DomainInfo.Latitude, m_currentAusModProject.DomainInfo.Longitude, True, gridNetworkLatList, gridNetworkLongList)

    End Sub


    ''' <summary>
    ''' Loads the irregular Cartesian axes from a chosen CSV file. Cancelling the dialog leaves them
    ''' unchanged. Any read or conversion error is shown in a message and the form stays open.
    ''' </summary>
    Private Sub importNestedGridBtn_Click(sender As System.Object, e As System.EventArgs) Handles importNestedGridBtn.Click
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Title = "Import Nested Grid"
        openFileDialog1.Filter = "Nested Grid Files (*.csv)|*.csv"
        openFileDialog1.FilterIndex = 0
        openFileDialog1.InitialDirectory = GetDirectoryName(m_currentProjectFilename)

        If openFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            Try
                Dim nestedGridTable As DataTable = CSVReader.ReadCSVFile(openFileDialog1.FileName, True)
                If nestedGridTable.Rows.Count > 0 Then
                    Dim row As DataRow = nestedGridTable.Rows.Item(0)
                    ' Only the first data row is read. Columns 0 to 5 are X min, X spacing, X
                    ' line count, Y min, Y spacing and Y line count. An empty table leaves the
                    ' grid unchanged; a missing, non-numeric or out-of-range cell is reported.
                    IrregularXAxisControl.minValueNumeric.Value = CDec(row.Item(0))
                    IrregularXAxisControl.spacingNumeric.Value = CDec(row.Item(1))
                    IrregularXAxisControl.numLinesNumeric.Value = CDec(row.Item(2))
                    ' UpdateGridLines runs after all three X values are set and before any Y
                    ' value, so an error in a Y cell still leaves the new X axis applied.
                    IrregularXAxisControl.UpdateGridLines()

                    IrregularYAxisControl.minValueNumeric.Value = CDec(row.Item(3))
                    IrregularYAxisControl.spacingNumeric.Value = CDec(row.Item(4))
                    IrregularYAxisControl.numLinesNumeric.Value = CDec(row.Item(5))
                    IrregularYAxisControl.UpdateGridLines()
                End If
            Catch ex As Exception
                MessageBox.Show("Unable to import nested grid: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes DR.DAT beside the project file, replacing any existing file: a header X,Y,ID, then
    ''' one row per discrete grid entry of every type. Axis1 and Axis2 are written as stored,
    ''' without the polar conversion PlotDiscreteReceptors applies. For example, Axis1 250, Axis2
    ''' -100 and GridId R1 give the row 250,-100,R1.
    ''' </summary>
    Private Sub ExportDiscreteReceptors()
        Dim drPath As String = Combine(GetDirectoryName(m_currentProjectFilename), "DR.DAT")
        Dim sw As New IO.StreamWriter(drPath)
        sw.WriteLine("X,Y,ID")
        For Each gs As DiscreteGrid In m_currentAusModProject.DiscreteReceptors.DiscreteGrids
            Dim line As String = String.Format("{0},{1},{2}", gs.Axis1, gs.Axis2, gs.GridId)
            sw.WriteLine(line)
        Next
        sw.Close()

    End Sub


    ''' <summary>
    ''' Any answer except No closes the form with Cancel. Earlier write-backs have already gone into
    ''' the model.
    ''' </summary>
    Private Sub ButNo_Click(sender As System.Object, e As System.EventArgs) Handles ButNo.Click
        Dim answer As DialogResult = MessageBox.Show("Any changes will be lost." & Environment.NewLine & "Are you sure want to close the form without saving changes?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If answer <> Windows.Forms.DialogResult.No Then
            Me.ChangeAddressOnClose = False
            Me.Result = FormResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Validation runs in order and stops at the first failure, leaving the form open. Enabled
    ''' grids must pass IsGridCorrect, at least one grid or active receptor must exist, and each
    ''' receptor kind's Z-flag must meet the domain flagpole. The messages that follow are warnings
    ''' only.
    ''' </summary>
    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        ' And and Or evaluate both sides, so IsGridCorrect runs for every grid, enabled or not.
        If (irregularPolarGridCheckBox.Checked And Not IsGridCorrect(IrregularThetaAxisControl, IrregularRAxisControl)) Or _
            (regularPolarGridCheckBox.Checked And Not IsGridCorrect(RegularThetaAxisControl, RegularRAxisControl)) Or _
            (regularCartesianGridCheckBox.Checked And Not IsGridCorrect(RegularXAxisControl, RegularYAxisControl)) Or _
            (irregularCartesianGridCheckBox.Checked And Not IsGridCorrect(IrregularXAxisControl, IrregularYAxisControl)) Then
            MessageBox.Show("One or more grid networks are not correctly designed", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not regularCartesianGridCheckBox.Checked And Not regularPolarGridCheckBox.Checked And Not irregularCartesianGridCheckBox.Checked And Not irregularPolarGridCheckBox.Checked And Not _DiscreteReceptorsControl.IsAtleastOneReceptorActive Then
            MessageBox.Show("You must have either one or more regular grids designed and enabled or define Discrete Receptors", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The Cartesian, polar and site boundary receptor grids are checked in turn, each with its
        ' own message.
        If Not _DiscreteReceptorsControl.IsZFlagGreaterThanDomainFlagpole(_DiscreteReceptorsControl.cartesianGrid) Then
            MessageBox.Show("Z-Flag for Cartesian Discrete Receptors cannot be less than the flagpole height of the domain", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not _DiscreteReceptorsControl.IsZFlagGreaterThanDomainFlagpole(_DiscreteReceptorsControl.polarGrid) Then
            MessageBox.Show("Z-Flag for Polar Discrete Receptors cannot be less than the flagpole height of the domain", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not _DiscreteReceptorsControl.IsZFlagGreaterThanDomainFlagpole(_DiscreteReceptorsControl.siteBoundaryGrid) Then
            MessageBox.Show("Z-Flag for Site Boundaries cannot be less than the flagpole height of the domain", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' This is reached only when some grid or receptor is active, so with no grid enabled it is
        ' a notice that only receptors will be computed.
        If Not regularCartesianGridCheckBox.Checked And Not regularPolarGridCheckBox.Checked And Not irregularCartesianGridCheckBox.Checked And Not irregularPolarGridCheckBox.Checked And _DiscreteReceptorsControl.IsAtleastOneReceptorActive Then
            MessageBox.Show("Computations at only active DRs", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Elevated terrain triggers only a reminder; saving continues.
        If m_currentAusModProject.ModelControl.TerrainType = TerrainTypes.Elevated Then
            MessageBox.Show("Run AERMAP. You may have to redo/redesign your regular grid in UTM", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' The model is written and DR.DAT exported before the Local-mode origin prompts. Answering
        ' No keeps those writes while leaving the form open on the polar tab.
        If UpdateModelDataControlFromControl() Then
            ExportDiscreteReceptors()
            ' In Local mode, a nonzero polar origin prompts a question. Answering No moves to that
            ' grid's tab (1 regular, 3 irregular) and stops.
            If rbtnLocal.Checked And (regularNumX.Value <> 0 Or regularNumY.Value <> 0) Then
                If MessageBox.Show("Check the coordinates of the regular polar grid coordinates. Do you want to continue?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                    GridTab.SelectedIndex = 1
                    Exit Sub
                End If
            End If
            If rbtnLocal.Checked And (irregularNumX.Value <> 0 Or irregularNumY.Value <> 0) Then
                If MessageBox.Show("Check the coordinates of the irregular polar grid coordinates. Do you want to continue?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                    GridTab.SelectedIndex = 3
                    Exit Sub
                End If
            End If

            Me.ChangeAddressOnClose = False
            Me.Result = FormResult.Ok
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens a fixed web address through the shell's default handler.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        System.Diagnostics.Process.Start("http://www.norvaTec.example")
    End Sub
    ''' <summary>
    ''' A help request on the form shows the receptor help topic.
    ''' </summary>
    Private Sub frmRE_Grids_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.Receptors, Me)
    End Sub
End Class
