' Turns a typed address into a map position and UTM grid coordinates on a dialog. The update
' button sends the address to the Google geocoding service and writes the first match into the
' longitude and latitude controls, each as a magnitude plus a hemisphere button. It then fetches a
' static map image centred on that point and derives zone, easting and northing from those same
' controls. The UTM step reads only the controls, so it must run after they are filled. The OK and
' cancel buttons record the outcome in Result before closing, for the caller to read.
Imports System.Text
Imports Google.Api.Maps.Service
Imports Google.Api.Maps.Service.Geocoding
Imports Google.Api.Maps.Service.StaticMaps

Public Class frmDR_Address

    ''' <summary>
    ''' Last geocoded position. It is set to Nothing when the service answers with a non-OK status,
    ''' and left unchanged when the call throws.
    ''' </summary>
    Dim m_currentLocation As GeographicPosition
    Property Result As FormResult

    Private Sub addressUpdateBtn_Click(sender As System.Object, e As System.EventArgs) Handles addressUpdateBtn.Click

        Dim currentCursor As Cursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor

        Dim request As New GeocodingRequest
        Dim response As GeocodingResponse

        request.Address = GetAddress()
        request.Sensor = "false"

        Try
            response = GeocodingService.GetResponse(request)
            If response.Status = ServiceResponseStatus.Ok Then
                ' Only the first match is used, even when the service returns several.
                Dim value As GeocodingResult = response.Results.First()
                m_currentLocation = value.Geometry.Location
                ' The controls must be filled before CalculateUtmCoordinates, which reads its
                ' input back from them rather than from m_currentLocation.
                UpdateLocation(m_currentLocation.Longitude, m_currentLocation.Latitude)
                UpdateMap(m_currentLocation)
                CalculateUtmCoordinates()
            Else
                m_currentLocation = Nothing
                MessageBox.Show("Unable to locate address", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' Any exception in the Try block lands here, including a failed map download after the
            ' coordinates were already written. In that case the UTM fields keep their earlier
            ' values.
            MessageBox.Show("Unable to contact Google Geocoding Service. Enter coordinates manually.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' This sits outside the Try, so the wait cursor is cleared on both the success and the
        ' failure paths.
        Cursor.Current = currentCursor

    End Sub

    Private Function GetAddress() As String
        Dim sb As New StringBuilder()
        sb.Append(addressNumberText.Text & " ")
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Splits each signed degree value into a magnitude and a hemisphere button. For example,
    ''' longitude -122.4 becomes 122.4 with West checked, and 0 counts as East or North.
    ''' </summary>
    Private Sub UpdateLocation(longitude As Double, latitude As Double)
        numLongitude.Value = Math.Abs(longitude)
        If longitude < 0 Then
            rbtnWest.Checked = True
        Else
            rbtnEast.Checked = True
        End If

        numLatitude.Value = Math.Abs(latitude)
        If latitude < 0 Then
            rbtnSouth.Checked = True
        Else
            rbtnNorth.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Builds the request from the zoom slider, the picture box size and the chosen map type, with
    ''' a single marker at the centre.
    ''' </summary>
    Private Sub UpdateMap(position As GeographicPosition)
        Dim bitMap As Image
        Dim staticMap As New StaticMap()
        staticMap.Center = position.Latitude.ToString & "," & position.Longitude.ToString
        staticMap.Zoom = zoomSlider.Value.ToString("0")
        staticMap.Size = pictureMap.Width.ToString("0") & "x" & pictureMap.Height.ToString("0")
        staticMap.Markers = staticMap.Center
        staticMap.MapType = CStr(mapTypeCombo.SelectedItem)
        staticMap.Sensor = "false"
        Using response As System.Net.WebResponse = System.Net.WebRequest.Create(staticMap.ToUri()).GetResponse()
            Using stream As System.IO.Stream = response.GetResponseStream()
                Using img As Image = Image.FromStream(stream)
                    ' The image is copied into a new Bitmap because an image read from a stream
                    ' needs that stream to stay open, and the stream is disposed here.
                    bitMap = New Bitmap(img)
                End Using
            End Using
        End Using
        pictureMap.Image = bitMap
    End Sub

    ''' <summary>
    ''' Transverse Mercator projection by series expansion: a meridian-arc term plus powers of the
    ''' longitude offset from the zone's central meridian, all multiplied by the scale factor.
    ''' </summary>
    Private Sub CalculateUtmCoordinates()

        ' Signs are rebuilt from the hemisphere buttons, so West and South give negative degrees,
        ' undoing the split made in UpdateLocation.
        Dim longDeg As Decimal = numLongitude.Value
        If rbtnWest.Checked Then
            longDeg = -1 * longDeg
        End If
        Dim latDeg As Decimal = numLatitude.Value
        If rbtnSouth.Checked Then
            latDeg = -1 * latDeg
        End If

        ' FROM G08. ZONE 51. LAT AND LONG ON WGS84 DATUM
        ' CALCULATE UTM COORDINATES
        Dim semiMajorAxisOfEarth As Integer = 6378137                   'A0 A1
        Dim scaleFactor As Double = 0.9996                              'K0 K1
        Dim eccentricity As Double = 0.08181919191                      'e1 e
        Dim square_eccentricity As Double = 0.006739497                 'e3^2 e1^2
        Dim M0 As Integer = 6367449
        Dim M2 As Double = 16038.43
        Dim M4 As Double = 16.83261
        Dim M6 As Double = 0.021984
        Dim M8 As Double = 0.000313
        Dim d1 As Double = 10 ^ (-6)                                    'D0 is not accurate enough

        ' Six-degree zones are counted from 180 degrees west. For longitude 121, Floor(121/6) is
        ' 20, giving zone 51; for -3, Floor(-0.5) is -1, giving zone 30.
        Dim UtmZone As Decimal = 31 + Math.Floor(longDeg / 6)           'G9 S0: UTM ZONE 
        ' Centre of the zone: zone 51 gives 51*6-183 = 123 degrees, and zone 30 gives -3.
        Dim CentralMeridian As Decimal = UtmZone * 6 - 180 - 3          'I9 L0: CENTRAL MERIDIAN
        ' Offset from the central meridian in radians; for 121 degrees in zone 51 it is -2
        ' degrees, about -0.0349.
        Dim dL As Double = CDbl((longDeg - CentralMeridian)) * Math.PI / 180
        Dim ellipsoidal_lat As Double = CDbl(latDeg) * Math.PI / 180   'G12 P: ELLIPSIOIDAL LAT
        Dim ellipsoidal_long As Double = CDbl(longDeg) * Math.PI / 180 'G13 Q: ELLIPSIOIDAL LONG

        Dim O28 As Double = semiMajorAxisOfEarth * (1 - eccentricity * eccentricity) / (1 - (eccentricity * Math.Sin(ellipsoidal_lat)) ^ 2) ^ 1.5    'Q27 M1 
        Dim O29 As Double = semiMajorAxisOfEarth / (1 - (eccentricity * Math.Sin(ellipsoidal_lat)) ^ 2) ^ 0.5 'Q28 N1

        ' Meridian arc length from the equator to the latitude, already scaled, and negative for
        ' southern latitudes.
        Dim O30 As Double = (M0 * ellipsoidal_lat - M2 * Math.Sin(2 * ellipsoidal_lat) + M4 * Math.Sin(4 * ellipsoidal_lat) - M6 _
            * Math.Sin(6 * ellipsoidal_lat) + M8 * Math.Sin(8 * ellipsoidal_lat)) * scaleFactor
        Dim O31 As Double = O29 * Math.Sin(ellipsoidal_lat) * Math.Cos(ellipsoidal_lat) / 2 * scaleFactor
        Dim O32 As Double = O29 * Math.Sin(ellipsoidal_lat) * Math.Cos(ellipsoidal_lat) ^ 3 / 24 _
            * (5 - Math.Tan(ellipsoidal_lat) ^ 2 + 9 * square_eccentricity * Math.Cos(ellipsoidal_lat) ^ 2 + 4 * square_eccentricity ^ 2 * Math.Cos(ellipsoidal_lat) ^ 4) * scaleFactor
        Dim O33 As Double = O29 * Math.Cos(ellipsoidal_lat) * scaleFactor
        Dim O34 As Double = Math.Cos(ellipsoidal_lat) ^ 3 * (O29 / 6) * (1 - Math.Tan(ellipsoidal_lat) ^ 2 + square_eccentricity * Math.Cos(ellipsoidal_lat) ^ 2) * scaleFactor
        Dim O35 As Double = dL ^ 6 * O29 * Math.Sin(ellipsoidal_lat) * Math.Cos(ellipsoidal_lat) ^ 5 / 720
        Dim O36 As Double = Math.Tan(ellipsoidal_lat) ^ 2
        Dim O37 As Double = Math.Tan(ellipsoidal_lat) ^ 4
        Dim O38 As Double = Math.Cos(ellipsoidal_lat) ^ 2
        Dim O39 As Double = Math.Sin(ellipsoidal_lat) ^ 2

        ' The northing series uses only even powers of dL, so points equally far east or west of
        ' the central meridian get the same northing.
        Dim O41 As Double = O30 + O31 * dL * dL + O32 * dL ^ 4
        ' Easting uses odd powers of dL plus a 500000 metre offset, which keeps points west of the
        ' central meridian positive.
        Dim O43 As Double = 500000 + (O33 * dL + O34 * dL ^ 3)
        Dim O42 As Double = 0.0
        ' A negative northing means a southern point, and adding 10000000 makes it positive.
        If O41 < 0 Then
            O42 = 10000000 + O41
        Else
            O42 = O41
        End If

        numNorthing.Value = O42
        numEasting.Value = O43
        numUtmZone.Value = UtmZone

    End Sub

    ''' <summary>
    ''' Result is set before Close so the caller can read it once the dialog has closed.
    ''' </summary>
    Private Sub ButNo_Click(sender As System.Object, e As System.EventArgs) Handles ButNo.Click
        Me.Result = FormResult.Cancel
        Me.Close()
    End Sub

    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        Me.Result = FormResult.Ok
        Me.Close()
    End Sub
End Class
