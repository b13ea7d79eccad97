' Stand-in for the Google Maps web-service client (geocoding and static maps), which needs the
' Google servers. Geocoding answers only an address that is a "latitude,longitude" pair; a static
' map is a plain local image of the asked size with the marker at its centre.
Imports System.Drawing
Imports System.Globalization

Namespace Google.Api.Maps.Service

    Public Enum ServiceResponseStatus
        Ok
        ZeroResults
    End Enum

    ''' <summary>
    ''' Degrees; south and west are negative.
    ''' </summary>
    Public Class GeographicPosition
        Public Property Latitude As Double
        Public Property Longitude As Double
    End Class

End Namespace

Namespace Google.Api.Maps.Service.Geocoding

    Public Class GeocodingRequest
        Public Property Address As String
        Public Property Sensor As String
    End Class

    Public Class Geometry
        Public Property Location As GeographicPosition
    End Class

    Public Class GeocodingResult
        Public Property Geometry As New Geometry
    End Class

    Public Class GeocodingResponse
        Public Property Status As ServiceResponseStatus
        Public Property Results As New List(Of GeocodingResult)
    End Class

    Public Class GeocodingService

        ''' <summary>
        ''' Ok with one result when the address is "latitude,longitude" (decimal degrees, invariant
        ''' culture, within range); ZeroResults otherwise.
        ''' </summary>
        Public Shared Function GetResponse(request As GeocodingRequest) As GeocodingResponse
            Dim response As New GeocodingResponse With {.Status = ServiceResponseStatus.ZeroResults}
            Dim parts As String() = If(request.Address, "").Trim().Split(","c)
            Dim latitude, longitude As Double
            If parts.Length = 2 _
                AndAlso Double.TryParse(parts(0).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, latitude) _
                AndAlso Double.TryParse(parts(1).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, longitude) _
                AndAlso Math.Abs(latitude) <= 90 AndAlso Math.Abs(longitude) <= 180 Then
                Dim result As New GeocodingResult
                result.Geometry.Location = New GeographicPosition With {.Latitude = latitude, .Longitude = longitude}
                response.Results.Add(result)
                response.Status = ServiceResponseStatus.Ok
            End If
            Return response
        End Function

    End Class

End Namespace

Namespace Google.Api.Maps.Service.StaticMaps

    Public Class StaticMap
        Public Property Center As String
        Public Property Zoom As String
        ''' <summary>
        ''' "WIDTHxHEIGHT" in pixels.
        ''' </summary>
        Public Property Size As String
        Public Property Markers As String
        Public Property MapType As String
        Public Property Sensor As String

        ''' <summary>
        ''' Writes a PNG of the asked size to the temporary folder and returns its file URI.
        ''' </summary>
        Public Function ToUri() As Uri
            Dim wh As String() = Size.ToLowerInvariant().Split("x"c)
            Dim width As Integer = Math.Max(1, Integer.Parse(wh(0), CultureInfo.InvariantCulture))
            Dim height As Integer = Math.Max(1, Integer.Parse(wh(1), CultureInfo.InvariantCulture))
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "staticmap_" & Guid.NewGuid().ToString("N") & ".png")
            Using image As New Bitmap(width, height), g As Graphics = Graphics.FromImage(image)
                g.Clear(Color.Beige)
                If Not String.IsNullOrEmpty(Markers) Then g.FillEllipse(Brushes.Red, width \ 2 - 5, height \ 2 - 5, 10, 10)
                image.Save(path, Imaging.ImageFormat.Png)
            End Using
            Return New Uri(path)
        End Function
    End Class

End Namespace
