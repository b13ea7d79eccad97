Imports System.Math

''' <summary>
''' Converts WGS84 UTM easting and northing back to latitude and longitude. It inverts the
''' latitude/longitude to UTM series of the domain form (frmTerrain.CalculateUtmCoordinates), so a
''' point converted there and back here returns to where it started.
''' </summary>
Public Class GeoUTMConverter

    Public Enum Hemisphere
        North
        South
    End Enum

    ' The same constants as the forward conversion in frmTerrain.
    Private Const a As Double = 6378137                 ' The equatorial radius of the earth
    Private Const kp As Double = 0.9996                 ' UTM Scale factor
    Private Const e As Double = 0.08181919191           ' The eccentricity of the earth's curvature
    Private Const ee As Double = 0.006739497            ' Squared eccentricity
    Private Const A0 As Double = 6367449
    Private Const A2 As Double = 16038.43
    Private Const A4 As Double = 16.83261
    Private Const A6 As Double = 0.021984
    Private Const A8 As Double = 0.000313

    ''' <summary>
    ''' The latitude in degrees, negative in the southern hemisphere.
    ''' </summary>
    Public ReadOnly Property Latitude As Double

    ''' <summary>
    ''' The longitude in degrees, negative west of Greenwich.
    ''' </summary>
    Public ReadOnly Property Longitude As Double

    ''' <summary>
    ''' Sets Latitude and Longitude from a UTM point. The forward series has no closed inverse, so
    ''' Newton steps are taken on it from the spherical estimate until the point is met to well
    ''' under a millimetre.
    ''' </summary>
    ''' <param name="utmX">Easting in metres, including the 500000 false easting</param>
    ''' <param name="utmY">Northing in metres, including the 10000000 false northing in the south</param>
    ''' <param name="zone">UTM zone; its central meridian is 6 * zone - 183 degrees</param>
    ''' <param name="hemi">The hemisphere, which tells whether the false northing applies</param>
    Public Sub ToLatLon(utmX As Double, utmY As Double, zone As Integer, hemi As Hemisphere)
        Dim x As Double = utmX - 500000
        Dim y As Double = utmY
        If hemi = Hemisphere.South Then y = utmY - 10000000

        ' Start from the meridian arc and the prime vertical radius alone.
        Dim lat As Double = y / (A0 * kp)
        Dim lon As Double = x / (a * Cos(lat) * kp)
        Const h As Double = 0.0000001
        For i As Integer = 1 To 20
            Dim fx As Double, fy As Double
            Forward(lat, lon, fx, fy)
            fx -= x
            fy -= y
            If Abs(fx) < 0.00001 And Abs(fy) < 0.00001 Then Exit For
            ' Jacobian by central differences.
            Dim x1, y1, x2, y2, x3, y3, x4, y4 As Double
            Forward(lat + h, lon, x1, y1)
            Forward(lat - h, lon, x2, y2)
            Forward(lat, lon + h, x3, y3)
            Forward(lat, lon - h, x4, y4)
            Dim dxdLat As Double = (x1 - x2) / (2 * h), dydLat As Double = (y1 - y2) / (2 * h)
            Dim dxdLon As Double = (x3 - x4) / (2 * h), dydLon As Double = (y3 - y4) / (2 * h)
            Dim det As Double = dxdLat * dydLon - dxdLon * dydLat
            lat -= (fx * dydLon - fy * dxdLon) / det
            lon -= (dxdLat * fy - dydLat * fx) / det
        Next

        _Latitude = lat * 180 / PI
        _Longitude = (6 * zone - 183) + lon * 180 / PI
    End Sub

    ''' <summary>
    ''' The series of frmTerrain.CalculateUtmCoordinates: latitude and the offset from the central
    ''' meridian (radians) to the easting less 500000 and the northing, negative in the south.
    ''' </summary>
    Private Shared Sub Forward(dLat0 As Double, dLongDiff As Double, ByRef easting As Double, ByRef northing As Double)
        Dim nu As Double = a / (1 - Pow((e * Sin(dLat0)), 2)) ^ 0.5
        Dim M As Double = (A0 * dLat0 - A2 * Sin(2 * dLat0) + A4 * Sin(4 * dLat0) - A6 * Sin(6 * dLat0) + A8 * Sin(8 * dLat0)) * kp

        Dim KNorthing2 As Double = nu * Sin(dLat0) * Cos(dLat0) / 2 * kp
        Dim KNorthing4 As Double = nu * Sin(dLat0) * Pow(Cos(dLat0), 3) / 24 * (5 - Pow(Tan(dLat0), 2) + 9 * ee * Pow(Cos(dLat0), 2) + 4 * ee ^ 2 * Pow(Cos(dLat0), 4)) * kp
        Dim KEasting1 As Double = nu * Cos(dLat0) * kp
        Dim KEasting3 As Double = (Pow(Cos(dLat0), 3) * (nu / 6)) * (1 - Pow(Tan(dLat0), 2) + ee * Pow(Cos(dLat0), 2)) * kp

        northing = M + KNorthing2 * dLongDiff * dLongDiff + KNorthing4 * Pow(dLongDiff, 4)
        easting = KEasting1 * dLongDiff + KEasting3 * Pow(dLongDiff, 3)
    End Sub

End Class
