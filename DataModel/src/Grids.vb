' Holds settings for the meteorological input files and for the model's grids, as plain properties
' with a few small helpers. ModelGrids builds four grids: a regular and an irregular grid of each
' kind, Cartesian and polar, each tagged with a fixed id and its regularity. A grid axis can be
' held either as an explicit list of line positions or as a start value, a spacing and a count,
' and GridAxis converts between the two forms. The XmlInclude attributes on BaseGrid let the XML
' serializer write and read the derived grid types through references typed as BaseGrid.
Imports Utilities

Public Class Metfiles
    Public Const NumWindSpeedCategories As Integer = 5
    Public Property SurfaceFile As String
    Public Property ProfileFile As String
    Public Property IsNonSequential As Boolean = True
    Public Property BaseAnemometerElevation As Double
    Public Property SurfaceStationNumber As String
    Public Property SurfaceStationYear As Integer
    Public Property SurfaceStationName As String
    Public Property UpperairStationNumber As String
    Public Property UpperairStationYear As Integer
    Public Property UpperairStationName As String
    Public Property UseWindSpeedCategories As Boolean
    Public Property ModifiedWindSpeeds As New List(Of Double)
    Public Property UseDayRanges As Boolean
    Public Property DayRanges As New List(Of DayRange)

    ''' <summary>
    ''' There is one default speed per wind speed category. Initialise reads indices 0 to
    ''' NumWindSpeedCategories - 1, so this array needs at least that many entries.
    ''' </summary>
    Public Property DefaultSpeeds As Double() = New Double() {1.54, 3.09, 5.14, 8.23, 10.8}

    Public Property WindAveragingVector As Boolean

    ''' <summary>
    ''' The defaults are appended rather than replacing the list, so each call adds another five
    ''' entries to ModifiedWindSpeeds.
    ''' </summary>
    Public Sub Initialise()
        For I As Integer = 0 To NumWindSpeedCategories - 1
            ModifiedWindSpeeds.Add(DefaultSpeeds(I))
        Next
    End Sub
End Class

Public Class DayRange
    Public Property StartDay As Integer
    Public Property StartMonth As Integer
    Public Property EndDay As Integer
    Public Property EndMonth As Integer

    Sub New()
    End Sub

    Sub New(startDay As Integer, startMonth As Integer, endDay As Integer, endMonth As Integer)
        Me.StartDay = startDay
        Me.StartMonth = startMonth
        Me.EndDay = endDay
        Me.EndMonth = endMonth
    End Sub
End Class

Public Class GridAxis
    Public Property MinValue As Double
    Public Property Spacing As Double
    Public Property NumberOfLines As Double
    Public Property ActualGridLines As New List(Of Double)

    Public Sub SetRegularGridValues()
        If ActualGridLines.Count > 0 Then
            MinValue = ActualGridLines.Min()
            Dim maxValue As Double = ActualGridLines.Max()
            If ActualGridLines.Count = 1 Then
                Spacing = 0
            Else
                Spacing = (maxValue - MinValue) / (ActualGridLines.Count - 1)
            End If
            NumberOfLines = ActualGridLines.Count
        End If
    End Sub

    ''' <summary>
    ''' The explicit lines are rebuilt from MinValue, Spacing and NumberOfLines, and any previous
    ''' list is discarded. Continuing the example, this gives 0, 150 and 300. CInt rounds
    ''' NumberOfLines - 1 to the nearest integer, with ties going to even, so a NumberOfLines of
    ''' zero or less yields an empty list.
    ''' </summary>
    Public Sub UpdateRegularGridLines()
        ActualGridLines.Clear()
        For I As Integer = 0 To CInt(NumberOfLines - 1)
            Dim gridValue As Double = MinValue + (I * Spacing)
            ActualGridLines.Add(gridValue)
        Next
    End Sub
End Class

<Xml.Serialization.XmlInclude(GetType(CartesianGrid))>
<Xml.Serialization.XmlInclude(GetType(PolarGrid))>
Public Class BaseGrid
    Public Property GridId As String
    Public Property IsEnabled As Boolean
    Public Property GridRegularity As GridRegularity
End Class

Public Class CartesianGrid
    Inherits BaseGrid
    Public Property XAxis As New GridAxis
    Public Property YAxis As New GridAxis
    Public Property ComputationalDomain As New ComputationalDomain
End Class

Public Class PolarGrid
    Inherits BaseGrid
    Public Property RAxis As New GridAxis
    Public Property ThetaAxis As New GridAxis
    Public Property OriginX As Double
    Public Property OriginY As Double
End Class

Public Class ModelGrids
    Public Property RegularCartesianGrid As CartesianGrid
    Public Property IrregularCartesianGrid As CartesianGrid
    Public Property RegularPolarGrid As PolarGrid
    Public Property IrregularPolarGrid As PolarGrid
    Public Property CoordinateZone As GridCoordinateZone = GridCoordinateZone.UTM

    ''' <summary>
    ''' Only GridId and GridRegularity are set here. The axes, the origin and the computational
    ''' domain keep their default values.
    ''' </summary>
    Sub New()
        RegularCartesianGrid = New CartesianGrid
        RegularCartesianGrid.GridRegularity = GridRegularity.Regular
        RegularCartesianGrid.GridId = "RGCART"
        IrregularCartesianGrid = New CartesianGrid
        IrregularCartesianGrid.GridRegularity = GridRegularity.Irregular
        IrregularCartesianGrid.GridId = "IGCART"

        RegularPolarGrid = New PolarGrid
        RegularPolarGrid.GridRegularity = GridRegularity.Regular
        RegularPolarGrid.GridId = "RGPOLA"
        IrregularPolarGrid = New PolarGrid
        IrregularPolarGrid.GridRegularity = GridRegularity.Irregular
        IrregularPolarGrid.GridId = "IGPOLA"
    End Sub

End Class

Public Class ComputationalDomain
    Public Property GridCentreX As Integer
    Public Property GridExtentX As Integer = 5000
    Public Property GridSpacingX As Integer = 50
    Public Property GridCentreY As Integer
    Public Property GridExtentY As Integer = 5000
    Public Property GridSpacingY As Integer = 50

    Sub New()

    End Sub

    ''' <summary>
    ''' Each of the six values is copied, so later changes to the new instance do not affect source.
    ''' A Nothing source throws a NullReferenceException.
    ''' </summary>
    Sub New(source As ComputationalDomain)
        Me.GridCentreX = source.GridCentreX
        Me.GridExtentX = source.GridExtentX
        Me.GridSpacingX = source.GridSpacingX
        Me.GridCentreY = source.GridCentreY
        Me.GridExtentY = source.GridExtentY
        Me.GridSpacingY = source.GridSpacingY
    End Sub
End Class
