' Draws a plan-view preview of the sources of one chosen type onto a ZedGraph control, with the
' selected source highlighted. A caller first passes the type and source list to SetSourceSources,
' which also strips the chart of titles, axes and borders. It then names the selected source with
' SetSelectedSource and calls DrawPlot. DrawPlot rebuilds every curve and graphic object from
' scratch and fits both axes around whatever was drawn. Neither setter redraws by itself, so
' DrawPlot must follow any change.
Imports ZedGraph
Imports DataModel

Public Class AreaSourcePreviewControl

    ''' <summary>
    ''' Every source passed in, of all types; DrawPlot filters it down to those matching
    ''' m_sourceType.
    ''' </summary>
    Private m_sourceList As List(Of Source)
    ''' <summary>
    ''' Compared with each source's ID to choose the highlight colour. For area sources, it also
    ''' decides which single source is drawn at all.
    ''' </summary>
    Private m_selectedSourceId As String
    Private m_sourceType As SourceTypes

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Public Property SourceList() As List(Of Source)
        Get
            Return m_sourceList
        End Get
        Set(value As List(Of Source))
            m_sourceList = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the type filter and the list, then restyles the chart. Nothing is drawn until
    ''' DrawPlot is called.
    ''' </summary>
    Public Sub SetSourceSources(ByVal sourceType As DataModel.SourceTypes, ByVal sources As List(Of DataModel.Source))

        m_sourceType = sourceType
        Me.SourceList = sources
        InitializePlot()

    End Sub

    ''' <summary>
    ''' Only records the ID; call DrawPlot afterwards to see the new highlight.
    ''' </summary>
    Public Sub SetSelectedSource(ByVal sourceId As String)
        m_selectedSourceId = sourceId
    End Sub

    ''' <summary>
    ''' Clears earlier shapes, draws each matching source, and tracks the overall x and y extent so
    ''' the axes can be fitted. If SourceList is Nothing, the chart is left cleared but is neither
    ''' rescaled nor refreshed.
    ''' </summary>
    Public Sub DrawPlot()


        overviewZedGraph.GraphPane.CurveList.Clear()
        overviewZedGraph.GraphPane.GraphObjList.Clear()

        ' Bounds start inverted so that the first real point always replaces them. If they are
        ' still inverted after the loop, no geometry was found.
        Dim iMinX As Double = Double.MaxValue
        Dim iMaxX As Double = Double.MinValue
        Dim iMinY As Double = Double.MaxValue
        Dim iMaxY As Double = Double.MinValue


        If Not SourceList Is Nothing Then

            For Each iSource As DataModel.Source In SourceList.Where(Function(s) (s.SourceType = m_sourceType))

                If iSource.SourceType = SourceTypes.Area Then

                    Dim iAreaSource As AreaSource

                    iAreaSource = iSource

                    ' Only the selected area source is drawn; the other area sources are skipped
                    ' entirely.
                    If iSource.ID = m_selectedSourceId Then

                        If iAreaSource.Shape = Shapes.polygon Then

                            Dim iRing As New PointPairList

                            For Each iCoord As Coordinate In iAreaSource.Vertices

                                iRing.Add(iCoord.X, iCoord.Y)

                                Dim x As Double = iCoord.X
                                Dim y As Double = iCoord.Y

                                iMinX = Math.Min(iMinX, x)
                                iMaxX = Math.Max(iMaxX, x)
                                iMinY = Math.Min(iMinY, y)
                                iMaxY = Math.Max(iMaxY, y)

                            Next

                            ' Repeats the first vertex so the drawn outline closes back on itself.
                            If (iAreaSource.Vertices.Count > 0) Then

                                Dim iFirstCoord As Coordinate = iAreaSource.Vertices.Item(0)
                                iRing.Add(iFirstCoord.X, iFirstCoord.Y)

                            End If

                            Dim iLine As LineItem

                            iLine = overviewZedGraph.GraphPane.AddCurve("", iRing, System.Drawing.Color.Blue, SymbolType.Circle)
                            iLine.Line.Width = 3
                            iLine.Symbol.Size = 7

                        ElseIf iAreaSource.Shape = Shapes.circle Then

                            Dim iCircle As New PointPairList

                            ' The loop runs from 0 through 360 inclusive, giving 361 points, and
                            ' the last one lands on the first to close the ring. For a centre of
                            ' (10,20) and radius 5, angle 0 gives (15,20) and angle 90 gives
                            ' (10,25).
                            For ang As Integer = 0 To 360 Step 1

                                Dim x As Double
                                Dim y As Double

                                x = iAreaSource.CircleCentreX + Math.Cos(ang * Math.PI / 180) * iAreaSource.CircleRadius
                                y = iAreaSource.CircleCentreY + Math.Sin(ang * Math.PI / 180) * iAreaSource.CircleRadius

                                iMinX = Math.Min(iMinX, x)
                                iMaxX = Math.Max(iMaxX, x)
                                iMinY = Math.Min(iMinY, y)
                                iMaxY = Math.Max(iMaxY, y)

                                iCircle.Add(x, y)

                            Next

                            Dim iLine As LineItem

                            iLine = overviewZedGraph.GraphPane.AddCurve("", iCircle, System.Drawing.Color.Blue, SymbolType.None)
                            iLine.Line.Width = 3
                            iLine.Symbol.Size = 7
                            iLine.Line.IsSmooth = True

                            If iSource.ID = m_selectedSourceId Then
                                iLine.Line.Color = System.Drawing.Color.Red
                            End If

                        End If


                    End If

                ElseIf iSource.SourceType = SourceTypes.Line Then

                    Dim iLineSource As LineSource
                    iLineSource = iSource

                    iMinX = Math.Min(Math.Min(iMinX, iLineSource.Point1.X), iLineSource.Point2.X)
                    iMaxX = Math.Max(Math.Max(iMaxX, iLineSource.Point1.X), iLineSource.Point2.X)
                    iMinY = Math.Min(Math.Min(iMinY, iLineSource.Point1.Y), iLineSource.Point2.Y)
                    iMaxY = Math.Max(Math.Max(iMaxY, iLineSource.Point1.Y), iLineSource.Point2.Y)

                    ' Line sources become LineObj graphic objects rather than curves, so they live
                    ' in GraphObjList, which was cleared above.
                    Dim iLine As New LineObj(iLineSource.Point1.X, iLineSource.Point1.Y, iLineSource.Point2.X, iLineSource.Point2.Y)
                    iLine.Line.Width = 3
                    If iLineSource.ID = m_selectedSourceId Then
                        iLine.Line.Color = System.Drawing.Color.Red
                    Else
                        iLine.Line.Color = System.Drawing.Color.Blue
                    End If

                    overviewZedGraph.GraphPane.GraphObjList.Add(iLine)

                ElseIf iSource.SourceType = SourceTypes.BLine Then

                    Dim iBuildingLineSource As BLineSource
                    iBuildingLineSource = iSource

                    Dim iLineColor As System.Drawing.Color
                    iLineColor = System.Drawing.Color.Blue
                    If iSource.ID = m_selectedSourceId Then
                        iLineColor = System.Drawing.Color.Red
                    End If

                    iMinX = Math.Min(Math.Min(iMinX, iBuildingLineSource.Point1.X), iBuildingLineSource.Point2.X)
                    iMaxX = Math.Max(Math.Max(iMaxX, iBuildingLineSource.Point1.X), iBuildingLineSource.Point2.X)
                    iMinY = Math.Min(Math.Min(iMinY, iBuildingLineSource.Point1.Y), iBuildingLineSource.Point2.Y)
                    iMaxY = Math.Max(Math.Max(iMaxY, iBuildingLineSource.Point1.Y), iBuildingLineSource.Point2.Y)

                    Dim iLine As New LineObj(iBuildingLineSource.Point1.X, iBuildingLineSource.Point1.Y, iBuildingLineSource.Point2.X, iBuildingLineSource.Point2.Y)
                    iLine.Line.Width = 3
                    iLine.Line.Color = iLineColor
                    overviewZedGraph.GraphPane.GraphObjList.Add(iLine)

                    Dim iDx As Double = iBuildingLineSource.Point2.X - iBuildingLineSource.Point1.X
                    Dim iDy As Double = iBuildingLineSource.Point2.Y - iBuildingLineSource.Point1.Y

                    ' Theta is the direction of the building line, and the patch corners are
                    ' offset by half the building width perpendicular to it. For Point1 (0,0),
                    ' Point2 (10,0) and width 4, theta is 0, iWSin is 0 and iWCos is 2. That gives
                    ' corners (0,2), (0,-2), (10,-2), (10,2) and then back to (0,2).
                    Dim iTheta As Double = Math.Atan(iDy / iDx)

                    Dim iW As Double = iBuildingLineSource.BuildingWidth / 2

                    Dim iWSin As Double = iW * Math.Sin(iTheta)
                    Dim iWCos As Double = iW * Math.Cos(iTheta)


                    Dim iPatch As New PointPairList

                    iPatch.Add(iBuildingLineSource.Point1.X - iWSin, iBuildingLineSource.Point1.Y + iWCos)
                    iPatch.Add(iBuildingLineSource.Point1.X + iWSin, iBuildingLineSource.Point1.Y - iWCos)
                    iPatch.Add(iBuildingLineSource.Point2.X + iWSin, iBuildingLineSource.Point2.Y - iWCos)
                    iPatch.Add(iBuildingLineSource.Point2.X - iWSin, iBuildingLineSource.Point2.Y + iWCos)
                    iPatch.Add(iBuildingLineSource.Point1.X - iWSin, iBuildingLineSource.Point1.Y + iWCos)

                    ' The x offsets can be negative, so Abs is used to widen the bounds. Atan
                    ' returns an angle between -90 and 90 degrees, which keeps iWCos non-negative,
                    ' so the y bounds need no Abs.
                    iMinX = Math.Min(iMinX, iBuildingLineSource.Point1.X - Math.Abs(iWSin))
                    iMinX = Math.Min(iMinX, iBuildingLineSource.Point2.X - Math.Abs(iWSin))
                    iMaxX = Math.Max(iMaxX, iBuildingLineSource.Point1.X + Math.Abs(iWSin))
                    iMaxX = Math.Max(iMaxX, iBuildingLineSource.Point2.X + Math.Abs(iWSin))

                    iMinY = Math.Min(iMinY, iBuildingLineSource.Point1.Y - iWCos)
                    iMinY = Math.Min(iMinY, iBuildingLineSource.Point2.Y - iWCos)
                    iMaxY = Math.Max(iMaxY, iBuildingLineSource.Point1.Y + iWCos)
                    iMaxY = Math.Max(iMaxY, iBuildingLineSource.Point2.Y + iWCos)

                    Dim iLineItem As LineItem
                    iLineItem = overviewZedGraph.GraphPane.AddCurve("", iPatch, iLineColor, SymbolType.Plus)
                    iLineItem.Line.Width = 3
                    ' The Plus symbol is given zero size, so only the dashed outline of the
                    ' footprint appears.
                    iLineItem.Symbol.Size = 0
                    iLineItem.Line.Style = Drawing2D.DashStyle.Dash

                End If

            Next

            ' Both spans are taken from the raw bounds, before the building-line adjustment below
            ' changes them.
            Dim iSizeX As Double = iMaxX - iMinX
            Dim iSizeY As Double = iMaxY - iMinY

            ' For building lines, x and y share one minimum and one maximum, giving a square data
            ' window on both axes.
            If m_sourceType = SourceTypes.BLine Then
                iMaxX = Math.Max(iMaxX, iMaxY)
                iMaxY = iMaxX
                iMinX = Math.Min(iMinX, iMinY)
                iMinY = iMinX
            End If

            ' Both axes receive the same padding, based on the larger span. For x from 0 to 100
            ' and y from 0 to 40, the padding is 5 on each side, giving x from -5 to 105 and y
            ' from -5 to 45.
            iSizeX = Math.Max(iSizeX, iSizeY)
            iSizeY = iSizeX

            ' Skipped when nothing was drawn, so the axes are not set to the unchanged MaxValue
            ' and MinValue starting bounds.
            If iMinX <= iMaxX Then
                overviewZedGraph.GraphPane.XAxis.Scale.Min = iMinX - (iSizeX * 0.05)
                overviewZedGraph.GraphPane.XAxis.Scale.Max = iMaxX + (iSizeX * 0.05)
                overviewZedGraph.GraphPane.YAxis.Scale.Min = iMinY - (iSizeY * 0.05)
                overviewZedGraph.GraphPane.YAxis.Scale.Max = iMaxY + (iSizeY * 0.05)
            End If

            ' AxisChange recomputes the scales from the new ranges. Invalidate and Refresh then
            ' repaint the control straight away.
            overviewZedGraph.AxisChange()
            overviewZedGraph.Invalidate()
            overviewZedGraph.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Hides borders, titles, axes, tics, grids and scale labels so that only the source shapes
    ''' remain. With IsFontsScaled off, text does not resize with the control.
    ''' </summary>
    Private Sub InitializePlot()
        overviewZedGraph.GraphPane.Border.IsVisible = False
        overviewZedGraph.GraphPane.Title.IsVisible = False
        overviewZedGraph.GraphPane.XAxis.Title.IsVisible = False
        overviewZedGraph.GraphPane.YAxis.Title.IsVisible = False
        overviewZedGraph.GraphPane.IsFontsScaled = False
        overviewZedGraph.GraphPane.Chart.Border.IsVisible = False
        overviewZedGraph.GraphPane.XAxis.IsVisible = False
        overviewZedGraph.GraphPane.YAxis.IsVisible = False
        overviewZedGraph.GraphPane.XAxis.MajorGrid.IsVisible = False
        overviewZedGraph.GraphPane.XAxis.MajorTic.Size = 0
        overviewZedGraph.GraphPane.XAxis.MinorTic.Size = 0
        overviewZedGraph.GraphPane.XAxis.MinorGrid.IsVisible = False
        overviewZedGraph.GraphPane.XAxis.Scale.IsVisible = False
        overviewZedGraph.GraphPane.YAxis.MajorGrid.IsVisible = False
        overviewZedGraph.GraphPane.YAxis.MinorTic.Size = 0
        overviewZedGraph.GraphPane.YAxis.MajorTic.Size = 0
        overviewZedGraph.GraphPane.YAxis.MinorGrid.IsVisible = False
        overviewZedGraph.GraphPane.YAxis.Scale.IsVisible = False
    End Sub

End Class
