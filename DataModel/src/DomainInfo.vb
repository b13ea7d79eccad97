''' <summary>
''' The site of the project. Latitude and longitude are signed degrees (south and west negative).
''' </summary>
Public Class DomainInfo
    Public Property Address As String
    Public Property State As String
    Public Property Country As String
    Public Property Latitude As Double
    Public Property Longitude As Double
    Public Property UTMZone As Integer
    Public Property Easting As Double
    Public Property Northing As Double
    Public Property CoordinateZone As GridCoordinateZone
End Class
