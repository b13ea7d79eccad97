' Draws a plan-view overview of the project's buildings and of the point sources that have
' building wake effects enabled, on a ZedGraph control with its axes, titles and borders hidden.
' On load, DrawPlot first calls InitializePlot to strip the chart, then adds one closed outline
' per building and a single marker-only curve for the sources. While adding points it tracks the
' bounding extents, which then set a padded axis range before the graph is rescaled and repainted.
' The project comes in through the constructor and is read only when the form loads.
Imports System.Windows.Forms
Imports System.Drawing
Imports ZedGraph
Imports AERMODViewerLib
Imports DataModel

Public Class frmSO_BldInfoOverview
    ''' <summary>
    ''' Set by the constructor; DrawPlot reads its BuildingInfo and Sources during Load, so it must
    ''' be assigned before the form is shown.
    ''' </summary>
    Private m_currentAusModProject As AusModProject

    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    Public Sub New(currentProject As AusModProject)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CurrentAusModProject = currentProject

    End Sub

    ''' <summary>
    ''' The plot reflects the project as it stands at load time; nothing in this form redraws it
    ''' later.
    ''' </summary>
    Private Sub frmSO_BldInfoOverview_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        ' ============================================================================
        ' Draw the plot
        ' ============================================================================
        Me.DrawPlot()

    End Sub

    Private Sub DrawPlot()

        Me.InitializePlot()

        ' ============================================================================
        ' Track minimum and maximum coordinates for plot
        ' ============================================================================
        Dim minXCoord As Double = Double.MaxValue
        ' The extremes start inverted so the first plotted coordinate replaces them. If nothing is
        ' plotted, min stays above max, and the check before setting the axes relies on that.
        Dim maxXCoord As Double = Double.MinValue
        Dim minYCoord As Double = Double.MaxValue
        Dim maxYCoord As Double = Double.MinValue

        ' Add Buildings
        For Each bldg In Me.CurrentAusModProject.BuildingInfo.Buildings
            ' Only the first tier's outline is drawn, and buildings with no tiers add no curve.
            If bldg.Tiers.Count > 0 Then  ' Handle buildings with zero tiers
                Dim tier As BuildingTier = bldg.Tiers(0)
                Dim lstCurve As New ZedGraph.PointPairList()
                For idxCorner = 0 To tier.Corners.Count - 1
                    Dim corner As BuildingCorner = tier.Corners(idxCorner)
                    Dim cornerX As Double = corner.X
                    Dim cornerY As Double = corner.Y

                    lstCurve.Add(cornerX, cornerY)
                    minXCoord = Math.Min(minXCoord, cornerX)
                    maxXCoord = Math.Max(maxXCoord, cornerX)
                    minYCoord = Math.Min(minYCoord, cornerY)
                    maxYCoord = Math.Max(maxYCoord, cornerY)
                Next

                ' Add first point again to viusually close the polygon
                If tier.Corners.Count > 0 Then

                    ' Repeating the first corner closes the outline, so corners A, B, C become A,
                    ' B, C, A and the last edge is drawn. A tier with no corners still adds an
                    ' empty curve.
                    lstCurve.Add(tier.Corners(0).X, tier.Corners(0).Y)
                End If

                Dim curveItem As LineItem = Me.overviewZedGraph.GraphPane.AddCurve("", lstCurve, Color.Blue, SymbolType.Circle)
                curveItem.Line.Width = 3
                curveItem.Symbol.Size = 7
            End If
        Next

        ' Add Buoyant Point Sources
        Dim lstSrcCurve As New ZedGraph.PointPairList()
        ' Only point sources are considered, and of those only the ones flagged for building wake
        ' effect are plotted.
        For Each src As PointSource In (From s In Me.CurrentAusModProject.Sources Where s.SourceType = SourceTypes.Point)
            If src.IncludeBuildingWakeEffect = True Then
                Dim x As Double = src.Xcoord
                Dim y As Double = src.YCoord

                lstSrcCurve.Add(src.Xcoord, src.YCoord)
                minXCoord = Math.Min(minXCoord, x)
                maxXCoord = Math.Max(maxXCoord, x)
                minYCoord = Math.Min(minYCoord, y)
                maxYCoord = Math.Max(maxYCoord, y)
            End If
        Next

        ' This curve is added even when no source qualifies. Hiding its line leaves the sources as
        ' separate filled markers instead of a connected path.
        Dim curve As LineItem = Me.overviewZedGraph.GraphPane.AddCurve("", lstSrcCurve, Color.DarkGreen, SymbolType.Circle)
        curve.Symbol.Fill = New Fill(Color.DarkGreen)
        curve.Symbol.Size = 7
        curve.Line.IsVisible = False

        ' Pad each axis by 5% of the larger of the two dimensions
        Dim xLength As Double = maxXCoord - minXCoord
        Dim yLength As Double = maxYCoord - minYCoord
        ' Using the larger span for both axes gives every side the same margin. For example, x
        ' from 0 to 100 and y from 0 to 20 give maxLength 100 and a margin of 5, so x runs from -5
        ' to 105 and y from -5 to 25.
        Dim maxLength As Double = Math.Max(xLength, yLength)

        xLength = maxLength
        yLength = maxLength

        ' This is false only when no point was plotted, and then the scale is left to ZedGraph. A
        ' single point gives zero length and therefore no margin.
        If minXCoord <= maxXCoord Then
            Me.overviewZedGraph.GraphPane.XAxis.Scale.Min = minXCoord - (xLength * 0.05)
            Me.overviewZedGraph.GraphPane.XAxis.Scale.Max = maxXCoord + (xLength * 0.05)
            Me.overviewZedGraph.GraphPane.YAxis.Scale.Min = minYCoord - (yLength * 0.05)
            Me.overviewZedGraph.GraphPane.YAxis.Scale.Max = maxYCoord + (yLength * 0.05)
        End If

        'Reset view
        Me.overviewZedGraph.AxisChange()
        ' AxisChange recalculates the scale after the curves and ranges change, and Invalidate
        ' plus Refresh force an immediate repaint.
        Me.overviewZedGraph.Invalidate()
        Me.overviewZedGraph.Refresh()

    End Sub

    Private Sub InitializePlot()
        ' ===================================================================
        ' Hide the border and titles
        ' ===================================================================
        Me.overviewZedGraph.GraphPane.Border.IsVisible = False
        Me.overviewZedGraph.GraphPane.Title.IsVisible = False
        Me.overviewZedGraph.GraphPane.XAxis.Title.IsVisible = False
        Me.overviewZedGraph.GraphPane.YAxis.Title.IsVisible = False
        ' Keeps fonts at a fixed size instead of scaling them with the pane size.
        Me.overviewZedGraph.GraphPane.IsFontsScaled = False
        Me.overviewZedGraph.GraphPane.Chart.Border.IsVisible = False

        ' ===================================================================
        ' Make Axes Invisible
        ' ===================================================================
        Me.overviewZedGraph.GraphPane.XAxis.IsVisible = False
        Me.overviewZedGraph.GraphPane.YAxis.IsVisible = False
        Me.overviewZedGraph.GraphPane.XAxis.MajorGrid.IsVisible = False
        ' Setting the tic sizes to zero, together with the hidden grids and scale labels, leaves
        ' no trace of either axis.
        Me.overviewZedGraph.GraphPane.XAxis.MajorTic.Size = 0
        Me.overviewZedGraph.GraphPane.XAxis.MinorTic.Size = 0
        Me.overviewZedGraph.GraphPane.XAxis.MinorGrid.IsVisible = False
        Me.overviewZedGraph.GraphPane.XAxis.Scale.IsVisible = False
        Me.overviewZedGraph.GraphPane.YAxis.MajorGrid.IsVisible = False
        Me.overviewZedGraph.GraphPane.YAxis.MinorTic.Size = 0
        Me.overviewZedGraph.GraphPane.YAxis.MajorTic.Size = 0
        Me.overviewZedGraph.GraphPane.YAxis.MinorGrid.IsVisible = False
        Me.overviewZedGraph.GraphPane.YAxis.Scale.IsVisible = False
    End Sub

    Private Sub frmSO_BldInfoOverview_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Shows the help topic HelpId.BPIPInterface with this form as the owner.
        ContextSensitiveHelp.ShowHelp(HelpId.BPIPInterface, Me)
    End Sub

End Class
