' Draws a contour map of concentration values on PictureBox1. Point data, read from a plot file or
' passed in as a list, is copied into fixed-size arrays. The native Kriging library interpolates
' it onto a 50 × 50 grid in a background thread, and the native Contour library then contours it
' and draws through a GDI device context. Timer1 polls the calculation until it finishes.
' FinishKrigingThread then fetches and clamps the grid values, CreateContours picks the levels and
' colour scale, and DrawContours renders unless contouring failed. m_useUpdatedLimits decides
' whether the numeric limit boxes receive the computed range or supply the levels.
Imports ZedGraph
Imports DataModel
Imports System.Runtime.InteropServices

Public Class PlotFileViewControl

    ''' <summary>
    ''' Assigned in Init and again in CreateContours rather than declared as constants; 0 means
    ''' success and negative values mean failure.
    ''' </summary>
    Dim CONTOUR_RC_OK As Integer
    Dim CONTOUR_RC_ERROR As Integer
    Dim CONTOUR_RC_NO_MEMORY As Integer
    Dim CONTOUR_RC_EXIST As Integer
    Dim CONTOUR_RC_NO_EXIST As Integer

    ''' <summary>
    ''' Kriging return codes, assigned in InitGridding; KrigingInThread treats KRIGING_RC_ERROR and
    ''' KRIGING_RC_NO_MEMORY as failures.
    ''' </summary>
    Dim KRIGING_RC_OK As Integer
    Dim KRIGING_RC_ERROR As Integer
    Dim KRIGING_RC_NO_MEMORY As Integer
    Dim KRIGING_RC_EXIST As Integer
    Dim KRIGING_RC_NO_EXIST As Integer

    Dim KRIGING_MODEL_LINEAR As Integer
    Dim KRIGING_MODEL_SPHER As Integer
    Dim KRIGING_MODEL_EXPON As Integer
    Dim KRIGING_MODEL_GAUSS As Integer

    ''' <summary>
    ''' Point limit, set to 1,000,000 in InitGridding; ProcessPlotPoints rejects a list whose count
    ''' reaches it, which keeps indices inside GlardX/Y/Z (1,000,001 slots).
    ''' </summary>
    Dim GlMaxCount As Integer
    Dim GlnPoints As Integer
    ''' <summary>
    ''' Scratch vertex buffers shared by every polygon and polyline in DrawContours; each fetch
    ''' overwrites the previous contents.
    ''' </summary>
    Dim GldLineCoordX(10000) As Double
    Dim GldLineCoordY(10000) As Double
    ''' <summary>
    ''' Grid axis coordinates with 1,501 slots each; only the first GlnColumnCount and GlnRowCount
    ''' entries are filled, 50 each with the defaults.
    ''' </summary>
    Public GldColumnCoord(1500) As Double
    Public GldRowCoord(1500) As Double
    Public GlnRowCount As Integer
    Public GlnColumnCount As Integer
    ''' <summary>
    ''' GlardV receives the kriged grid values (columns × rows, 2,500 by default) and is passed on
    ''' to the Contour library; GdaContourValues holds the contour levels built in CreateContours.
    ''' </summary>
    Public GlardV(1000000) As Double
    Public GdaContourValues(1000000) As Double

    ''' <summary>
    ''' Input samples, X, Y and concentration per point, filled by ProcessPlotPoints; only the first
    ''' GlnCount entries are meaningful.
    ''' </summary>
    Dim GlardX(1000000) As Double, GlardY(1000000) As Double, GlardZ(1000000) As Double
    Dim GlnCount As Integer, GlnMaxProgress As Integer

    Private m_isInitialised As Boolean
    Private m_filename As String
    ''' <summary>
    ''' When True, CreateContours takes levels from numMinZ, numMaxZ and numInterval and
    ''' FinishKrigingThread leaves those boxes alone; when False both compute and publish the range.
    ''' </summary>
    Private m_useUpdatedLimits As Boolean
    ''' <summary>
    ''' Set when the last point list was too large; KrigingInThread then returns at once.
    ''' </summary>
    Private m_pointsRejected As Boolean
    ''' <summary>
    ''' Set by CreateContours when any of its steps raised an error; FinishThread skips drawing
    ''' while it is True.
    ''' </summary>
    Private m_contoursFailed As Boolean

    ''' <summary>
    ''' Kept from LoadPlotPoints so Refresh and Defaults can rerun on the same list; Nothing after
    ''' LoadPlotFile, which makes them reread m_filename instead.
    ''' </summary>
    Private m_plotPoints As List(Of PlotPoint)

    ''' <summary>
    ''' Unit text shown in the top title, only when the file name ends in .plt.
    ''' </summary>
    Private m_units As String

    ''' <summary>
    ''' Bindings to the native Kriging library. Arrays are passed as their first element ByRef,
    ''' which hands the library the address of the array storage, so it reads or writes consecutive
    ''' elements from there.
    ''' </summary>
    Public Declare Function KrigingCreate Lib "Kriging" () As Integer
    Public Declare Function KrigingDelete Lib "Kriging" () As Integer
    Public Declare Function KrigingSetData Lib "Kriging" (ByVal n As Integer, ByRef pX As Double, ByRef pY As Double, ByRef pZ As Double) As Integer
    Public Declare Function KrigingSetRange Lib "Kriging" (ByVal d As Double) As Double
    Public Declare Function KrigingGetRange Lib "Kriging" () As Double
    Public Declare Function KrigingSetModel Lib "Kriging" (ByVal n As Integer) As Integer
    Public Declare Function KrigingGetModel Lib "Kriging" () As Integer
    Public Declare Function KrigingSetSill Lib "Kriging" (ByVal dC0 As Double, ByVal dC1 As Double) As Double
    Public Declare Function KrigingGetSill Lib "Kriging" (ByRef dC0 As Double, ByRef dC1 As Double) As Double
    Public Declare Function KrigingCalculate Lib "Kriging" () As Integer
    Public Declare Function KrigingGetEstimation Lib "Kriging" (ByVal dX As Double, ByVal dY As Double) As Double
    Public Declare Function KrigingCalculateInThread Lib "Kriging" () As Integer
    Public Declare Function KrigingSetGridCoordinate Lib "Kriging" (ByVal nX As Integer, ByRef pX As Double, ByVal nY As Integer, ByRef pY As Double) As Integer
    Public Declare Function KrigingGetCurrentProgress Lib "Kriging" () As Integer
    Public Declare Function KrigingCancel Lib "Kriging" () As Integer
    Public Declare Function KrigingIsFinish Lib "Kriging" () As Integer
    Public Declare Function KrigingGetValues Lib "Kriging" (ByRef dC0 As Double) As Integer
    Public Declare Function KrigingSetBlockKriging Lib "Kriging" (ByVal n As Integer) As Integer
    Public Declare Function KrigingGetMaxProgressBar Lib "Kriging" () As Integer

    ''' <summary>
    ''' Bindings to the native Contour library, which keeps the grid, computed contours, colour
    ''' scale, axes and drawing canvas as internal state between calls.
    ''' </summary>
    Public Declare Function ContourSetGrid Lib "Contour" (ByVal nX As Integer, ByVal nY As Integer, ByRef aX As Double, ByRef aY As Double, ByRef aV As Double) As Integer
    Public Declare Function ContourSetGridEx Lib "Contour" (ByVal nX As Integer, ByVal nY As Integer, ByRef aX As Double, ByRef aY As Double, ByRef aV As Double, ByRef aT As Integer) As Integer
    Public Declare Function ContourDelete Lib "Contour" () As Integer
    Public Declare Function ContourCreate Lib "Contour" () As Integer
    Public Declare Function ContourGridGetMinMax Lib "Contour" (ByRef dMin As Double, ByRef dMax As Double) As Integer
    Public Declare Function ContourCalculateContours Lib "Contour" (ByVal nCount As Integer, ByRef aElevations As Double) As Integer
    Public Declare Function ContourGetPolylinesCount Lib "Contour" () As Integer
    Public Declare Function ContourGetPolylineParameters Lib "Contour" (ByVal idx As Integer, ByRef nCount As Integer, ByRef dValue As Double) As Integer
    Public Declare Function ContourGetPolylineVertices Lib "Contour" (ByVal idx As Integer, ByRef nCount As Integer, ByRef aCoordX As Double, ByRef aCoordY As Double) As Integer
    Public Declare Function ContourGetPolygonsCount Lib "Contour" () As Integer
    Public Declare Function ContourGetPolygonsParameters Lib "Contour" (ByVal idx As Integer, ByRef nCount As Integer, ByRef dValue As Double) As Integer
    Public Declare Function ContourGetPolygonColorIndex Lib "Contour" (ByVal idx As Integer) As Integer
    Public Declare Function ContourGetPolygonVertices Lib "Contour" (ByVal idx As Integer, ByRef nCount As Integer, ByRef aCoordX As Double, ByRef aCoordY As Double) As Integer
    Public Declare Function ContourCanvasSetPolygonColorIndex Lib "Contour" (ByVal idxColor As Integer) As Integer
    Public Declare Function ContourCanvasDrawPolygonContour Lib "Contour" (ByVal nCount As Integer, ByRef aCoordX As Double, ByRef aCoordY As Double) As Integer
    Public Declare Function ContourCanvasSetLineColor Lib "Contour" (ByVal color As Integer) As Integer
    Public Declare Function ContourCanvasSetTextColor Lib "Contour" (ByVal color As Integer) As Integer
    Public Declare Function ContourCanvasSetLineWidth Lib "Contour" (ByVal nWidth As Integer) As Integer
    Public Declare Function ContourCanvasSetLabelDistances Lib "Contour" (ByVal nDistaceFromBegin As Integer, ByVal nDistaceBetween As Integer) As Integer
    Public Declare Function ContourCanvasSetHDC Lib "Contour" (ByVal hDC As Integer) As Integer
    Public Declare Function ContourCanvasSetLimits Lib "Contour" (ByVal dXmin As Double, ByVal dYmin As Double, ByVal dXmax As Double, ByVal dYmax As Double) As Integer
    Public Declare Function ContourCanvasSetLabelValue Lib "Contour" (ByVal dValue As Double) As Integer
    Public Declare Function ContourCanvasDrawContour Lib "Contour" (ByVal nCount As Integer, ByRef dX As Double, ByRef dY As Double) As Integer
    Public Declare Function ContourCanvasSetSize Lib "Contour" (ByVal nWidth As Integer, ByVal nHeight As Integer) As Integer
    Public Declare Function ContourCanvasAddMargins Lib "Contour" (ByVal nX1 As Integer, ByVal nY1 As Integer, ByVal nX2 As Integer, ByVal nY2 As Integer) As Integer
    Public Declare Function ContourCanvasSetFontHeight Lib "Contour" (ByVal nHeight As Integer) As Integer
    Public Declare Function ContourCanvasSetFontFaceName Lib "Contour" (ByVal sName As String) As Integer
    Public Declare Function ContourCanvasSetXYRate Lib "Contour" (ByVal nXYRate As Integer) As Integer
    Public Declare Function ContourCanvasCoordinateX Lib "Contour" (ByVal lPixelX As Integer) As Double
    Public Declare Function ContourCanvasCoordinateY Lib "Contour" (ByVal lPixelY As Integer) As Double
    Public Declare Function ContourCanvasPixelX Lib "Contour" (ByVal dX As Double) As Integer
    Public Declare Function ContourCanvasPixelY Lib "Contour" (ByVal dY As Double) As Integer
    Public Declare Function ContourLabelSetTransparent Lib "Contour" (ByVal nCode As Integer) As Integer
    Public Declare Function ContourCanvasSetLabelSuffix Lib "Contour" (ByVal sSuffix As String) As Integer
    Public Declare Function ContourLabelSetDecimalPlace Lib "Contour" (ByVal nDecimalPlace As Integer) As Integer
    Public Declare Function ContourCreateClipRegion Lib "Contour" () As Integer
    Public Declare Function ContourDeleteClipRegion Lib "Contour" () As Integer
    Public Declare Function ContourAxisAdd Lib "Contour" (ByVal sAxeType As String) As Integer
    Public Declare Function ContourAxisDraw Lib "Contour" () As Integer
    Public Declare Function ContourAxisSetTitle Lib "Contour" (ByVal nAxe As Integer, <MarshalAs(UnmanagedType.LPStr)> ByVal sAxeType As String) As Integer
    Public Declare Function ContourAxisSetFontFaceName Lib "Contour" (ByVal nAxe As Integer, ByVal sFontName As String) As Integer
    Public Declare Function ContourAxisSetFontHeight Lib "Contour" (ByVal nAxe As Integer, ByVal nFontHeight As Integer) As Integer
    Public Declare Function ContourAxisSetLongTick Lib "Contour" (ByVal nAxe As Integer, ByVal nYes As Integer) As Integer
    Public Declare Function ContourAxisSetAutoTicks Lib "Contour" (ByVal nAxe As Integer, ByVal nYes As Integer) As Integer
    Public Declare Function ContourAxisSetTicks Lib "Contour" (ByVal nAxe As Integer, ByVal dFirst As Double, ByVal dStep As Double, ByVal nCount As Integer) As Integer
    Public Declare Function ContourAxisSetAutoDecimalPlace Lib "Contour" (ByVal nAxe As Integer, ByVal nYes As Integer) As Integer
    Public Declare Function ContourAxisSetDecimalPlace Lib "Contour" (ByVal nAxe As Integer, ByVal nPlace As Integer) As Integer
    Public Declare Function ContourAxisCalculate Lib "Contour" () As Integer
    Public Declare Function ContourAxisSimpleDraw Lib "Contour" () As Integer
    Public Declare Function ContourAxisSetTitleFontFaceName Lib "Contour" (ByVal nAxe As Integer, ByVal sFontName As String) As Integer
    Public Declare Function ContourAxisSetTitleFontHeight Lib "Contour" (ByVal nAxe As Integer, ByVal nFontHeight As Integer) As Integer
    Public Declare Function ContourAxisSetTitleColor Lib "Contour" (ByVal nAxe As Integer, ByVal color As Integer) As Integer
    Public Declare Function ContourColorScaleCreate Lib "Contour" () As Integer
    Public Declare Function ContourColorScaleSetColorCount Lib "Contour" (ByVal nCount As Integer) As Integer
    Public Declare Function ContourColorScaleSetLimits Lib "Contour" (ByVal dMin As Double, ByVal dMax As Double) As Integer
    Public Declare Function ContourColorScaleSetFontFaceName Lib "Contour" (ByVal sFontName As String) As Integer
    Public Declare Function ContourColorScaleSetFontHeight Lib "Contour" (ByVal nFontHeight As Integer) As Integer
    Public Declare Function ContourColorScaleDraw Lib "Contour" () As Integer
    Public Declare Function ContourColorScaleSetLabelSuffix Lib "Contour" (ByVal sSuffix As String) As Integer
    Public Declare Function ContourColorScaleSetColor Lib "Contour" (ByVal idx As Integer, ByVal color As Integer) As Integer
    Public Declare Function ContourColorScaleSetMinMaxColors Lib "Contour" (ByVal colorMin As Integer, ByVal colorMax As Integer) As Integer
    Public Declare Function ContourColorScaleSetColorValue Lib "Contour" (ByVal idx As Integer, ByVal dValue As Double) As Integer
    Public Declare Function ContourColorScaleSetDecimalPlace Lib "Contour" (ByVal n As Integer) As Integer
    Public Declare Function ContourColorScaleSetShowItemBoundaries Lib "Contour" (ByVal nYes As Integer) As Integer

    ''' <summary>
    ''' Creates the native objects on first use only. Dropping the previous point list makes later
    ''' refreshes reread this file, and clearing m_useUpdatedLimits lets the computed range
    ''' overwrite the level boxes.
    ''' </summary>
    Public Sub LoadPlotFile(ByVal plotFile As String, ByVal units As String)
        If (Not m_isInitialised) Then
            Init()
            m_isInitialised = True
        End If

        m_filename = plotFile
        m_plotPoints = Nothing
        m_useUpdatedLimits = False
        m_units = units

        ' OpenFile initially calls ProcessPlotPoints before first render
        OpenFile(plotFile)

        ' Returns as soon as the background calculation starts; drawing happens later from Timer1.
        KrigingInThread()
    End Sub

    ''' <summary>
    ''' Same pipeline as LoadPlotFile with points already in memory; terrainFileName is used only
    ''' for the plot title, and the list is kept so refreshes reuse it instead of reading a file.
    ''' </summary>
    Public Sub LoadPlotPoints(ByVal plotPoints As List(Of PlotPoint), ByVal terrainFileName As String, ByVal units As String)
        If (Not m_isInitialised) Then
            Init()
            m_isInitialised = True
        End If

        m_filename = terrainFileName
        m_useUpdatedLimits = False
        m_plotPoints = plotPoints
        m_units = units

        ProcessPlotPoints(m_plotPoints)
        KrigingInThread()
    End Sub

    Private Sub copyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles copyButton.Click
        ' Copies an area the size of the parent control from the screen, starting at the parent's
        ' Location, into a bitmap and puts it on the clipboard.
        Dim bmp As New Bitmap(Me.Parent.Width, Me.Parent.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(Me.Parent.Location, New Point(0, 0), Me.Parent.Size)
        End Using
        Clipboard.SetImage(bmp)
        MessageBox.Show("Plot successfully copied", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Sub OpenFile(ByVal sFile As String)
        Dim plotList As List(Of PlotPoint)

        ' Reads the file on every call; Refresh and Defaults call this again when no in-memory
        ' list is held.
        plotList = PlotFileReader.ReadPlotFile(sFile)
        ProcessPlotPoints(plotList)
    End Sub

    Private Sub ProcessPlotPoints(ByVal plotList As List(Of PlotPoint))
        Dim GIX As Integer

        ' Rejects a count of GlMaxCount (1,000,000) or more and leaves GlnCount and the arrays
        ' from the previous load untouched; an empty list is accepted and sets GlnCount to 0.
        If plotList.Count >= GlMaxCount Then
            MsgBox("Too many points (" & Trim(Str(GlMaxCount)) & "is max)")
            m_pointsRejected = True
            Exit Sub
        End If

        ' Populate KrigingThread with concentration values
        For GIX = 0 To plotList.Count - 1
            GlardX(GIX) = plotList.Item(GIX).X
            GlardY(GIX) = plotList.Item(GIX).Y
            GlardZ(GIX) = plotList.Item(GIX).Concentration
        Next

        ' GlnCount bounds every later loop over the samples, so values left past it by a larger
        ' earlier load are ignored.
        GlnCount = plotList.Count
        m_pointsRejected = False

    End Sub

    ''' <summary>
    ''' Assigns the Kriging codes, fixes the grid at 50 × 50 and sets the point limit, then creates
    ''' the native Kriging object.
    ''' </summary>
    Sub InitGridding()

        KRIGING_RC_OK = 0
        KRIGING_RC_ERROR = -1
        KRIGING_RC_NO_MEMORY = -2
        KRIGING_RC_EXIST = 1
        KRIGING_RC_NO_EXIST = 2

        KRIGING_MODEL_LINEAR = 0
        KRIGING_MODEL_SPHER = 1
        KRIGING_MODEL_EXPON = 2
        KRIGING_MODEL_GAUSS = 3

        GlMaxCount = 1000000
        GlnCount = 0
        GlnRowCount = 50
        GlnColumnCount = 50

        ' A missing DLL or entry point raises an exception that lands at L0.
        On Error GoTo L0:
        Dim lRes As Integer
        lRes = KrigingCreate
        ' Only KRIGING_RC_ERROR produces a message; other nonzero codes such as KRIGING_RC_EXIST
        ' fall through to the normal exit.
        If lRes <> KRIGING_RC_OK Then
            Select Case lRes
                Case KRIGING_RC_ERROR
                    MsgBox("Can't create object Kriging")
                    Exit Sub
            End Select
        End If
        Exit Sub
L0:
        MsgBox("Function KrigingCreate is missing")
    End Sub

    ''' <summary>
    ''' Computes the bounding box of the current samples by seeding from element 0 and scanning 1 to
    ''' GlnCount - 1. Points (10, 5), (40, -3) and (25, 20) give X 10 to 40 and Y -3 to 20. With one
    ''' point, all four values equal that point.
    ''' </summary>
    Public Sub CalculateMinMaxPointsCoordinates(ByRef dXmin As Double, ByRef dYmin As Double, ByRef dXmax As Double, ByRef dYmax As Double)
        Dim GIX As Integer

        dXmin = GlardX(0)
        dXmax = GlardX(0)
        dYmin = GlardY(0)
        dYmax = GlardY(0)
        For GIX = 1 To GlnCount - 1
            If dXmin > GlardX(GIX) Then
                dXmin = GlardX(GIX)
            End If
            If dXmax < GlardX(GIX) Then
                dXmax = GlardX(GIX)
            End If
            If dYmin > GlardY(GIX) Then
                dYmin = GlardY(GIX)
            End If
            If dYmax < GlardY(GIX) Then
                dYmax = GlardY(GIX)
            End If
        Next
    End Sub

    Public Sub CalculateMaxDistance(ByRef dD As Double)
        Dim dXmin As Double, dYmin As Double, dXmax As Double, dYmax As Double

        CalculateMinMaxPointsCoordinates(dXmin, dYmin, dXmax, dYmax)
        ' Diagonal of the bounding box: spans of 300 in X and 400 in Y give 500. KrigingInThread
        ' uses it as the kriging range.
        dD = Math.Sqrt((dXmax - dXmin) * (dXmax - dXmin) + (dYmax - dYmin) * (dYmax - dYmin))
    End Sub

    ''' <summary>
    ''' Builds evenly spaced grid coordinates across the bounding box, the same layout
    ''' KrigingInThread builds, without passing them to the library.
    ''' </summary>
    Public Sub CreateGrid()
        Dim dXmin As Double, dYmin As Double, dXmax As Double, dYmax As Double
        Dim GIX As Integer
        Dim dXStep As Double, dYStep As Double

        CalculateMinMaxPointsCoordinates(dXmin, dYmin, dXmax, dYmax)
        ' With X from 0 to 490 and 50 columns the step is 490 / 49 = 10, giving 0, 10, … 490.
        ' Coordinates accumulate by addition, so the last one can differ from the maximum by
        ' rounding.
        dXStep = (dXmax - dXmin) / (GlnColumnCount - 1)
        dYStep = (dYmax - dYmin) / (GlnRowCount - 1)


        GldColumnCoord(0) = dXmin
        For GIX = 1 To GlnColumnCount - 1
            GldColumnCoord(GIX) = GldColumnCoord(GIX - 1) + dXStep
        Next

        GldRowCoord(0) = dYmin
        For GIX = 1 To GlnRowCount - 1
            GldRowCoord(GIX) = GldRowCoord(GIX - 1) + dYStep
        Next
    End Sub

    ''' <summary>
    ''' Called from Timer1 on each tick to poll the background calculation.
    ''' </summary>
    Public Sub CheckThread()
        CheckKrigingThread()
    End Sub


    ''' <summary>
    ''' Fetches results and builds contours, then draws only if CreateContours completed without an
    ''' error.
    ''' </summary>
    Public Sub FinishThread()
        FinishKrigingThread()
        If Not m_contoursFailed Then
            DrawContours()
        End If

    End Sub


    ''' <summary>
    ''' Collects results and builds contours without drawing them.
    ''' </summary>
    Public Sub CancelThread()
        FinishKrigingThread()
    End Sub

    ''' <summary>
    ''' Hands the samples and a grid to the Kriging library and starts it on its own thread; control
    ''' returns immediately and Timer1 takes over. It must run after ProcessPlotPoints, because it
    ''' reads GlardX/Y/Z and GlnCount.
    ''' </summary>
    Public Sub KrigingInThread()
        Dim lRes As Integer
        Dim dC0 As Double, dC1 As Double, dD As Double
        Dim dXmin As Double, dYmin As Double, dXmax As Double, dYmax As Double
        Dim GIX As Integer

        If m_pointsRejected Then
            Exit Sub
        End If
        ' Any error from here on, not only a missing function, ends at L0 with the same message.
        On Error GoTo L0:
        KrigingSetBlockKriging(1)

        lRes = KrigingSetData(GlnCount, GlardX(0), GlardY(0), GlardZ(0))
        If lRes = KRIGING_RC_ERROR Or lRes = KRIGING_RC_NO_MEMORY Then
            MsgBox("Object Kriging can't set data")
            Exit Sub
        End If
        CalculateMaxDistance(dD)
        ' The range is the bounding-box diagonal, so it spans the two farthest corners of the
        ' data.
        KrigingSetRange(dD)
        KrigingGetRange()
        ' Reads the library's current model and sets it back unchanged, and handles the sill pair
        ' the same way, so only data, range and grid change between runs.
        lRes = KrigingGetModel()
        lRes = KrigingSetModel(lRes)

        KrigingGetSill(dC0, dC1)
        KrigingSetSill(dC0, dC1)

        CalculateMinMaxPointsCoordinates(dXmin, dYmin, dXmax, dYmax)
        ' Same spacing as CreateGrid. The loops run from 1 to the count and write index GIX - 1,
        ' filling entries 0 to 49 for the default 50.
        Dim dXStep As Double = (dXmax - dXmin) / (GlnColumnCount - 1)
        Dim dYStep As Double = (dYmax - dYmin) / (GlnRowCount - 1)
        Dim X As Double
        Dim Y As Double
        X = dXmin
        For GIX = 1 To GlnColumnCount
            GldColumnCoord(GIX - 1) = X
            X = X + dXStep
        Next
        Y = dYmin
        For GIX = 1 To GlnRowCount
            GldRowCoord(GIX - 1) = Y
            Y = Y + dYStep
        Next
        ' Column coordinates go first as the X axis and rows second as Y; the library keeps them
        ' for the calculation.
        lRes = KrigingSetGridCoordinate(GlnColumnCount, GldColumnCoord(0), GlnRowCount, GldRowCoord(0))

        ' Assigning the quotient to an Integer rounds it, so a maximum of 12,345 gives 123. The
        ' bar's Maximum is set before its Value is reset below.
        GlnMaxProgress = KrigingGetMaxProgressBar() / 100
        ProgressBar1.Maximum = GlnMaxProgress
        ' Starts the background calculation; Timer1 then polls every 500 ms through Timer1_Tick
        ' and CheckKrigingThread, and the bar is reset to 0 and shown.
        lRes = KrigingCalculateInThread()
        Timer1.Enabled = True
        Timer1.Interval = 500
        ProgressBar1.Minimum = 0
        ProgressBar1.Value = ProgressBar1.Minimum
        ProgressBar1.Visible = True
        Exit Sub
L0:
        MsgBox("Function KrigingSetData is missing")
    End Sub

    ''' <summary>
    ''' Polls for completion; on finish the timer stops first, so no further tick re-enters while
    ''' results are processed.
    ''' </summary>
    Sub CheckKrigingThread()
        Dim lRes As Integer
        lRes = KrigingIsFinish()
        If lRes = 1 Then
            Timer1.Enabled = False
            FinishThread()
        Else
            lRes = KrigingGetCurrentProgress()
            ' Math.Min is needed because a ProgressBar throws when Value exceeds Maximum.
            ProgressBar1.Value = Math.Min(ProgressBar1.Maximum, lRes)
        End If
    End Sub

    ''' <summary>
    ''' Copies the finished grid into GlardV, clamps it and builds contours. In automatic mode it
    ''' also publishes the range to the level boxes. An error at any step ends at L0.
    ''' </summary>
    Sub FinishKrigingThread()
        Dim lRes As Integer, GIX As Integer
        Dim dZmin As Double, dZmax As Double

        On Error GoTo L0

        ' The library writes GlnColumnCount × GlnRowCount values, 2,500 for the default grid,
        ' starting at GlardV(0).
        lRes = KrigingGetValues(GlardV(0))
        For GIX = 0 To GlnColumnCount * GlnRowCount - 1
            ' Kriging can estimate below zero between points. Clamping keeps the grid handed to
            ' CreateContours at 0 or more. numMinZ needs this, because its Minimum is 0 and
            ' assigning a Value out of range throws.
            If GlardV(GIX) < 0.0 Then
                GlardV(GIX) = 0.0
            End If
        Next

        'Calculate contours using the values just calculated
        CreateContours()

        ' Skipped after Refresh so the user's limits survive; otherwise the boxes show the range
        ' CreateContours just used.
        If Not m_useUpdatedLimits Then
            ' And update the limits with calculated maxima and minima ...
            ContourGridGetMinMax(dZmin, dZmax)
            numMinZ.Value = dZmin
            numMaxZ.Value = dZmax

            Dim dInterval As Double = dZmax - dZmin
            Dim lnCount As Integer = 11
            ' Ten equal steps across the range: 0 to 50 gives an interval of 5, matching the 11
            ' automatic levels in CreateContours.
            numInterval.Value = dInterval / (lnCount - 1)
        End If

        Exit Sub
L0:
        MsgBox("Function KrigingGetValues is invalid")
    End Sub

    ''' <summary>
    ''' Packs a colour with red in the low byte, then green, then blue, the Windows COLORREF layout.
    ''' Red gives 255 and blue gives 255 × 65,536 = 16,711,680.
    ''' </summary>
    Function ColorRGB(ByVal c As Color) As Integer
        Dim col As Integer
        col = c.B * 256 * 256 + c.G * 256 + c.R
        ColorRGB = col
    End Function

    ''' <summary>
    ''' Creates the Kriging object, then the Contour object. Both loaders set m_isInitialised after
    ''' this call whatever its outcome, so it runs once per control.
    ''' </summary>
    Sub Init()
        Dim lRes As Integer

        InitGridding()

        CONTOUR_RC_OK = 0
        CONTOUR_RC_ERROR = -1
        CONTOUR_RC_NO_MEMORY = -2
        CONTOUR_RC_EXIST = 1
        CONTOUR_RC_NO_EXIST = 2

        On Error GoTo L0:

        lRes = ContourCreate()
        ' As in InitGridding, only CONTOUR_RC_ERROR gets a message.
        If lRes <> CONTOUR_RC_OK Then
            Select Case lRes
                Case CONTOUR_RC_ERROR
                    MsgBox("Can't create object Contour")
                    Exit Sub
            End Select
        End If
        Exit Sub
L0:
        MsgBox("Function ContourCreate is missing")
    End Sub


    ''' <summary>
    ''' Releases the Kriging and Contour objects that Init created.
    ''' </summary>
    Sub FClose()
        KrigingDelete()
        ContourDelete()
    End Sub


    ''' <summary>
    ''' Loads the kriged grid into the Contour library, chooses the levels, computes the contours
    ''' and configures the colour scale that DrawContours uses. It clears m_contoursFailed at the
    ''' start and sets it on any error.
    ''' </summary>
    Sub CreateContours()
        Dim lRes As Integer
        Dim dValue As Double
        Dim dZmin As Double, dZmax As Double
        Dim dZint As Double
        Dim GldHeight As Double
        Dim GldWidth As Double
        Dim lCount As Integer
        Dim GIX As Integer


        CONTOUR_RC_OK = 0
        CONTOUR_RC_ERROR = -1
        CONTOUR_RC_NO_MEMORY = -2
        CONTOUR_RC_EXIST = 1
        CONTOUR_RC_NO_EXIST = 2

        GldHeight = PictureBox1.Height()
        GldWidth = PictureBox1.Width()

        m_contoursFailed = False
        On Error GoTo L0:
        ' Column count and coordinates come first, matching the order KrigingInThread used, so
        ' GlardV is read in the layout the kriging wrote.
        lRes = ContourSetGrid(GlnColumnCount, GlnRowCount, GldColumnCoord(0), GldRowCoord(0), GlardV(0))
        If lRes = CONTOUR_RC_ERROR Or lRes = CONTOUR_RC_NO_MEMORY Then
            MsgBox("Object Contour can't create a grid")
            Exit Sub
        End If

        If Me.m_useUpdatedLimits Then
            dZmax = numMaxZ.Value()
            dZmin = numMinZ.Value()
            dZint = numInterval.Value()
            ' Level count from the user's limits, rounded on conversion to Integer. 0 to 100 by 10
            ' gives 11 levels; by 15 it gives 7.67, rounded to 8, so the levels run 0, 15, … 105.
            lCount = (dZmax - dZmin) / dZint + 1
        Else
            ' Automatic mode uses 11 levels across the grid's own range; 2 to 12 gives a step of 1
            ' and levels 2, 3, … 12.
            lRes = ContourGridGetMinMax(dZmin, dZmax)
            dZint = (dZmax - dZmin) / (11 - 1)
            lCount = 11
        End If

        For GIX = 0 To lCount - 1
            GdaContourValues(GIX) = dZmin + GIX * dZint
        Next GIX

        lRes = ContourCalculateContours(lCount, GdaContourValues(0))

        ContourColorScaleCreate()

        ' One colour band lies between each pair of adjacent levels, so 11 levels give 10 bands
        ' with indices 0 to 9.
        ContourColorScaleSetColorCount(lCount - 1)
        ContourColorScaleSetLimits(dZmin, dZmax)
        ' Both arguments are packed in the same byte order as ColorRGB.
        ContourColorScaleSetMinMaxColors(255 + 153 * 256 + 153 * 256 * 256, 0)
        ' The integer result is rounded, not truncated: 11 levels give 255/11 = 23.18, so 23, and
        ' green falls 255, 232, … 48. From 45 levels the rounded step overshoots (255/45 = 5.67
        ' gives 6, and 43 × 6 = 258), so Math.Max keeps g at 0 or more. At 510 or more levels the
        ' step rounds to 0 and every band gets the same colour.
        Dim lStep As Integer = 255 / lCount
        Dim g As Integer
        ' Each band gets red 0 and blue 255, with green falling by lStep, so bands shade from cyan
        ' toward pure blue as the level rises.
        For GIX = 0 To lCount - 2
            g = Math.Max(0, 255 - GIX * lStep)
            ContourColorScaleSetColor(GIX, ColorRGB(Color.FromArgb(255, 0, g, 255)))
        Next GIX

        ' Overrides the first band set in the loop, so the lowest band is white.
        ContourColorScaleSetColor(0, ColorRGB(Color.White))

        ' Decimal places follow the magnitude of the highest level; see GetDecimals.
        ContourColorScaleSetDecimalPlace(GetDecimals(dZmax))

        Exit Sub
L0:
        m_contoursFailed = True
        MsgBox(Err.Description)
    End Sub

    'can't investigate this until know max limit for concentration
    Private Function GetDecimals(ByVal dMax As Double) As Integer
        ' Uses magnitude only: 0.5 gives 3 places, -5 gives 2, 45 gives 1 and 250 gives 0.
        If Math.Abs(dMax) < 1 Then
            GetDecimals = 3
        ElseIf Math.Abs(dMax) < 10 Then
            GetDecimals = 2
        ElseIf Math.Abs(dMax) < 100 Then
            GetDecimals = 1
        Else
            GetDecimals = 0
        End If
    End Function

    ''' <summary>
    ''' Renders onto PictureBox1 through a device context borrowed from a Graphics object: colour
    ''' scale, axis layout, filled bands, labelled contour lines, then axes. It reads the library's
    ''' current contours and scale, so CreateContours must have run first.
    ''' </summary>
    Sub DrawContours()
        Dim grf As System.Drawing.Graphics
        Dim gldHeight As Double, gldWidth As Double
        Dim GIX As Integer
        Dim lTop As Integer, lBottom As Integer, lLeft As Integer, lRight As Integer
        Dim lCount As Long
        Dim dValue As Double
        Dim lRes As Integer

        ' With the 50 × 50 grid set in InitGridding this check passes.
        If GlnRowCount <= 50 And GlnColumnCount <= 50 Then
            ' Draws straight onto the picture box surface after clearing it to white.
            grf = PictureBox1.CreateGraphics()
            grf.Clear(Color.White)

            gldWidth = PictureBox1.Width()
            gldHeight = PictureBox1.Height()

            ' Each call returns an axis handle that the following settings use.
            lBottom = ContourAxisAdd("bottom")
            lTop = ContourAxisAdd("top")
            lLeft = ContourAxisAdd("left")
            lRight = ContourAxisAdd("right")
            ContourAxisSetFontHeight(lBottom, 12)
            ContourAxisSetFontHeight(lTop, 12)
            ContourAxisSetFontHeight(lLeft, 12)
            ContourAxisSetFontHeight(lRight, 12)
            ContourAxisSetTitle(lBottom, "X (metres)")
            ContourAxisSetTitle(lLeft, "Y (metres)")
            Dim topTitle As New System.Text.StringBuilder(System.IO.Path.GetFileName(Me.m_filename))
            ' ToLower makes the extension test case-insensitive; the units suffix is added only
            ' for .plt files.
            If System.IO.Path.GetExtension(Me.m_filename).ToLower = ".plt" Then
                topTitle.Append(" (" + Me.m_units + ")")
            End If

            ContourAxisSetTitle(lTop, topTitle.ToString)

            ' The Contour library draws through this HDC until ReleaseHdc below; GDI+ calls on grf
            ' are not allowed while the handle is held.
            ContourCanvasSetHDC(grf.GetHdc())
            ContourCanvasSetXYRate(0)
            ContourCanvasSetSize(Me.PictureBox1.Width, Me.PictureBox1.Height)

            Dim dXExtent As Double, dYExtent As Double
            ' Holds the X extent of the grid. With dInsetFraction at 0, the limits below are exactly
            ' the first and last grid coordinates.
            dXExtent = GldColumnCoord(GlnColumnCount - 1) - GldColumnCoord(0)
            dYExtent = GldRowCoord(GlnRowCount - 1) - GldRowCoord(0)
            Dim dInsetFraction As Double
            dInsetFraction = 0.0

            ' Maps the pixel canvas to the grid's coordinate range, so the library draws in world
            ' X and Y.
            ContourCanvasSetLimits(Me.GldColumnCoord(0) + dXExtent * dInsetFraction, Me.GldRowCoord(0) + dYExtent * dInsetFraction, _
                                   Me.GldColumnCoord(GlnColumnCount - 1) - dXExtent * dInsetFraction, Me.GldRowCoord(GlnRowCount - 1) - dYExtent * dInsetFraction)

            ContourCanvasSetFontFaceName("Times New Roman")
            ContourCanvasSetFontHeight(15)
            ContourCanvasSetLineWidth(0)

            ContourCanvasSetTextColor(ColorRGB(Color.Black))
            ContourCanvasSetLineColor(ColorRGB(Color.Gray))

            ContourColorScaleSetShowItemBoundaries(1)
            ContourColorScaleDraw()

            ContourAxisCalculate()

            ' Label decimals follow numMaxZ, which FinishKrigingThread has already set in
            ' automatic mode before drawing starts.
            ContourLabelSetDecimalPlace(GetDecimals(numMaxZ.Value))

            ContourCanvasSetTextColor(ColorRGB(Color.Gray))
            ContourCanvasSetLineColor(ColorRGB(Color.Gray))
            ' The clip region is created before the polygons and removed after the lines, so both
            ' passes draw inside it.
            ContourCreateClipRegion()
            '// draw colored contours
            For GIX = 0 To ContourGetPolygonsCount() - 1
                ' Returns the vertex count into lCount before the vertices are fetched into the
                ' shared buffers.
                GlnPoints = ContourGetPolygonsParameters(GIX, lCount, dValue)
                Dim nColor As Long
                nColor = ContourGetPolygonColorIndex(GIX)
                lRes = ContourGetPolygonVertices(GIX, lCount, GldLineCoordX(0), GldLineCoordY(0))
                ContourCanvasSetPolygonColorIndex(nColor)
                ' Filled with the colour index the library assigned, which refers to the
                ' colour-scale bands set in CreateContours.
                ContourCanvasDrawPolygonContour(lCount, GldLineCoordX(0), GldLineCoordY(0))

            Next GIX

            '// draw simple 2D contours
            For GIX = 0 To ContourGetPolylinesCount() - 1
                GlnPoints = ContourGetPolylineParameters(GIX, lCount, dValue)
                ' The line's level becomes its label text, formatted with the decimals set above.
                ContourCanvasSetLabelValue(dValue)
                lRes = ContourGetPolylineVertices(GIX, lCount, GldLineCoordX(0), GldLineCoordY(0))
                ContourCanvasDrawContour(lCount, GldLineCoordX(0), GldLineCoordY(0))
            Next


            ContourDeleteClipRegion()
            ContourCanvasSetLineWidth(0)

            ' Axes are drawn last, so they sit over the filled bands.
            ContourAxisSimpleDraw()
            ' The handle is released before Dispose; grf is disposed here because it came from
            ' CreateGraphics.
            grf.ReleaseHdc()
            grf.Dispose()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Runs every 500 ms once KrigingInThread has set the interval.
        CheckThread()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Reloads the points, kriges again, then contours with the user's minimum, maximum and
        ' interval.
        m_useUpdatedLimits = True

        If (m_plotPoints IsNot Nothing) Then
            ProcessPlotPoints(m_plotPoints)
        Else
            OpenFile(m_filename)
        End If

        KrigingInThread()
    End Sub

    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        ' Returns to 11 automatic levels; after the rerun, FinishKrigingThread writes the computed
        ' range back into the boxes.
        m_useUpdatedLimits = False

        If (m_plotPoints IsNot Nothing) Then
            ProcessPlotPoints(m_plotPoints)
        Else
            OpenFile(m_filename)
        End If

        KrigingInThread()
    End Sub

End Class
