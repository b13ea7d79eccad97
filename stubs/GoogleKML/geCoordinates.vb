' Stand-in for the Google KML library: a latitude/longitude pair in degrees, as the application
' builds it for its KML files. Only the members the application uses are here.

''' <summary>
''' A latitude in degrees, -90 to 90 (south negative).
''' </summary>
Public Class geAngle90
    Public Sub New(value As Double)
        Me.Value = value
    End Sub

    Public ReadOnly Property Value As Double
End Class

''' <summary>
''' A longitude in degrees, -180 to 180 (west negative).
''' </summary>
Public Class geAngle180
    Public Sub New(value As Double)
        Me.Value = value
    End Sub

    Public ReadOnly Property Value As Double
End Class

''' <summary>
''' A point on the earth's surface.
''' </summary>
Public Class geCoordinates
    Public Sub New(latitude As geAngle90, longitude As geAngle180)
        Me.Latitude = latitude
        Me.Longitude = longitude
    End Sub

    Public ReadOnly Property Latitude As geAngle90
    Public ReadOnly Property Longitude As geAngle180
End Class
