Imports System.IO
Imports DataModel
Imports System.ComponentModel.Design
Imports Microsoft.Win32
Imports Google.KML
Imports System.Runtime.InteropServices

Partial Public Class GoogleEarthInterface

  ''' <summary>
  ''' The value is in metres, so circle radii passed to GetCircleCoordinates must also be in metres.
  ''' </summary>
  Private Const EARTH_RADIUS_M As Double = 6371000.0

  ''' <summary>
  ''' Displays the location of the kml file in Google Earth
  ''' </summary>
  ''' <param name="kmlFile">A file containing the kml representation of the location(s)</param>
  ''' <param name="latitude">The latitude where Google Earth will be centred</param>
  ''' <param name="longitude">The longitude where Google Earth will be centred</param>
  Public Shared Sub OpenInGoogleEarth(kmlFile As String, latitude As Double, longitude As Double)
    OpenInGoogleEarth(kmlFile, latitude, longitude, False, Nothing, Nothing)
  End Sub

  ''' <summary>
  ''' Treats X and Y as UTM easting and northing in the given zone and hemisphere.
  ''' </summary>
  Private Shared Function ToGeCoordinates(coordinate As Coordinate, zone As Integer, hemi As GeoUTMConverter.Hemisphere) As geCoordinates
    Dim Conv As New GeoUTMConverter
    Conv.ToLatLon(coordinate.X, coordinate.Y, zone, hemi)

    Return New geCoordinates(New geAngle90(Conv.Latitude), New geAngle180(Conv.Longitude))
  End Function

  Private Shared Function GetGoogleEarthExePath() As String
    Dim regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\GoogleEarth.kmlfile\shell\open\command")
    If (regKey IsNot Nothing) Then
      Dim path As String = CStr(regKey.GetValue(Nothing))
      If (path IsNot Nothing) Then
        ' Drops the first character and the last six, which fits a value of the form "path" "%1".
        ' A value shorter than seven characters throws here.
        path = path.Substring(1, path.Length - 7)
        Return path
      End If
    End If
    ' Nothing means the key or its default value is absent.
    Return Nothing
  End Function

  Private Shared Function GetCircleCoordinates(centreLat As Double, centreLon As Double, radius As Double) As List(Of geCoordinates)
    Dim points As New List(Of geCoordinates)
    Dim lat As Double = ConvertToRadians(centreLat)
    Dim lon As Double = ConvertToRadians(centreLon)
    ' Angular distance in radians, e.g. 6371 m gives 0.001.
    Dim d As Double = radius / EARTH_RADIUS_M
    Dim i As Integer = 0
    ' Bearings run from 0 to 360 inclusive, giving 361 points with the last equal to the first, so
    ' the ring closes.
    While (i <= 360)
      Dim bearing As Double = ConvertToRadians(i)

      ' Spherical destination point from the centre along this bearing at angular distance d.
      Dim pLat As Double = Math.Asin(Math.Sin(lat) * Math.Cos(d) + Math.Cos(lat) * Math.Sin(d) * Math.Cos(bearing))
      Dim pLon As Double = lon + Math.Atan2(Math.Sin(bearing) * Math.Sin(d) * Math.Cos(lat), Math.Cos(d) - Math.Sin(lat) * Math.Sin(pLat))

      Dim pointLat As Double = ConvertToDegrees(pLat)
      Dim pointLon As Double = ConvertToDegrees(pLon)

      Dim geCoordinate As New geCoordinates(New geAngle90(pointLat), New geAngle180(pointLon))

      points.Add(geCoordinate)

      i += 1
    End While
    Return points
  End Function

  ''' <summary>
  ''' Converts an angle measured in degrees to an approximately equivalent
  ''' angle measured in radians.
  ''' </summary>
  ''' <param name="angle">The angle to convert, in degrees.</param>
  ''' <returns>The angle expressed in radians.</returns>
  Public Shared Function ConvertToRadians(angle As Double) As Double
    Return angle * Math.PI / 180
  End Function

  ''' <summary>
  ''' Converts the radian measure of an angle to its approximate equivalent in
  ''' degrees.
  ''' </summary>
  ''' <param name="angle">The angle to convert, in radians.</param>
  ''' <returns>The angle measured in degrees.</returns>
  Public Shared Function ConvertToDegrees(angle As Double) As Double
    Return angle * 180 / Math.PI
  End Function

End Class
