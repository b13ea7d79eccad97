''' <summary>
''' Line source with width, height, spreads and two end points. The constructor sets its source type
''' to Line.
''' </summary>
Public Class LineSource
    Inherits Source

    Public LineWidth As Single
    Public LineHeight As Single
    Public VerticalSpread As Single
    Public VehicleHeight As Single
    Public IsHaulRoad As Boolean

    Public Point1 As Coordinate
    Public Point2 As Coordinate

    Sub New()
        SourceType = SourceTypes.Line
    End Sub
End Class
