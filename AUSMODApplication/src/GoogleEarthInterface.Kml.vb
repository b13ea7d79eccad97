Imports System.IO
Imports System.Xml
Imports System.Globalization
Imports DataModel
Imports Google.KML

Partial Public Class GoogleEarthInterface

  Private Const KML_NAMESPACE As String = "http://www.opengis.net/kml/2.2"

  ''' <summary>
  ''' Writes a placemark at the centre and, if drawPolygon is set, the polygon whose corners are
  ''' given by index in latitudes and longitudes, then opens the file in Google Earth.
  ''' </summary>
  Public Shared Sub OpenInGoogleEarth(kmlFile As String, latitude As Double, longitude As Double, drawPolygon As Boolean, latitudes As List(Of Double), longitudes As List(Of Double))
    WriteAndOpen(kmlFile,
      Sub(writer)
        WritePlacemark(writer, Path.GetFileNameWithoutExtension(kmlFile), Nothing, "Point",
                       New List(Of geCoordinates) From {New geCoordinates(New geAngle90(latitude), New geAngle180(longitude))})
        If drawPolygon Then
          Dim corners As New List(Of geCoordinates)
          For i As Integer = 0 To latitudes.Count - 1
            corners.Add(New geCoordinates(New geAngle90(latitudes(i)), New geAngle180(longitudes(i))))
          Next
          WritePlacemark(writer, "Domain", Nothing, "Polygon", corners)
        End If
      End Sub)
  End Sub

  ''' <summary>
  ''' Writes a placemark per receptor, named by its id, and, if closed, the line joining them in
  ''' order back to the first (a site boundary).
  ''' </summary>
  Public Shared Sub OpenCoordinatesInGoogleEarth(kmlFile As String, coordinates As List(Of Tuple(Of String, DiscreteReceptorType, geCoordinates)), closed As Boolean)
    WriteAndOpen(kmlFile,
      Sub(writer)
        For Each c In coordinates
          WritePlacemark(writer, c.Item1, c.Item2.ToString(), "Point", New List(Of geCoordinates) From {c.Item3})
        Next
        If closed And coordinates.Count > 1 Then
          Dim ring As List(Of geCoordinates) = coordinates.Select(Function(c) c.Item3).ToList()
          ring.Add(ring(0))
          WritePlacemark(writer, "Boundary", Nothing, "LineString", ring)
        End If
      End Sub)
  End Sub

  ''' <summary>
  ''' Writes every source of the project: area sources as polygons (circles as 361 points), line
  ''' and buoyant line sources as lines, the others as points. Source coordinates are UTM in the
  ''' domain's zone, in the hemisphere of the domain's latitude.
  ''' </summary>
  Public Shared Sub OpenSourcesInGoogleEarth(kmlFile As String, project As AusModProject)
    Dim zone As Integer = project.DomainInfo.UTMZone
    Dim hemi As GeoUTMConverter.Hemisphere = GetHemisphere(project.DomainInfo)
    WriteAndOpen(kmlFile,
      Sub(writer)
        For Each source As Source In project.Sources
          Dim kind As String = "Point"
          Dim points As New List(Of geCoordinates)
          If TypeOf source Is AreaSource Then
            Dim area = CType(source, AreaSource)
            kind = "Polygon"
            If area.Shape = Shapes.Circle Then
              Dim centre = ToGeCoordinates(New Coordinate(area.CircleCentreX, area.CircleCentreY), zone, hemi)
              points = GetCircleCoordinates(centre.Latitude.Value, centre.Longitude.Value, area.CircleRadius)
            Else
              points = area.Vertices.Select(Function(v) ToGeCoordinates(v, zone, hemi)).ToList()
            End If
          ElseIf TypeOf source Is LineSource Then
            kind = "LineString"
            points.Add(ToGeCoordinates(CType(source, LineSource).Point1, zone, hemi))
            points.Add(ToGeCoordinates(CType(source, LineSource).Point2, zone, hemi))
          ElseIf TypeOf source Is BLineSource Then
            kind = "LineString"
            points.Add(ToGeCoordinates(CType(source, BLineSource).Point1, zone, hemi))
            points.Add(ToGeCoordinates(CType(source, BLineSource).Point2, zone, hemi))
          Else
            points.Add(ToGeCoordinates(New Coordinate(source.Xcoord, source.YCoord), zone, hemi))
          End If
          WritePlacemark(writer, source.ID, source.SourceType.ToString(), kind, points)
        Next
      End Sub)
  End Sub

  ''' <summary>
  ''' Writes each tier of each building as a polygon extruded to the tier height.
  ''' </summary>
  Public Shared Sub OpenBuildingsInGoogleEarth(kmlFile As String, project As AusModProject)
    Dim zone As Integer = project.DomainInfo.UTMZone
    Dim hemi As GeoUTMConverter.Hemisphere = GetHemisphere(project.DomainInfo)
    WriteAndOpen(kmlFile,
      Sub(writer)
        For Each building In project.BuildingInfo.Buildings
          For Each tier In building.Tiers
            Dim corners = tier.Corners.Select(Function(c) ToGeCoordinates(New Coordinate(c.X, c.Y), zone, hemi)).ToList()
            WritePlacemark(writer, building.BuildingId, Nothing, "Polygon", corners, tier.Height)
          Next
        Next
      End Sub)
  End Sub

  ''' <summary>
  ''' A latitude of 0 counts as northern, as in the forms.
  ''' </summary>
  Private Shared Function GetHemisphere(domainInfo As DomainInfo) As GeoUTMConverter.Hemisphere
    If domainInfo.Latitude < 0 Then Return GeoUTMConverter.Hemisphere.South
    Return GeoUTMConverter.Hemisphere.North
  End Function

  ''' <summary>
  ''' Writes a KML 2.2 document holding what writeFeatures writes, then starts Google Earth on it
  ''' when it is installed. Without Google Earth only the file is written.
  ''' </summary>
  Private Shared Sub WriteAndOpen(kmlFile As String, writeFeatures As Action(Of XmlWriter))
    Using writer As XmlWriter = XmlWriter.Create(kmlFile, New XmlWriterSettings With {.Indent = True})
      writer.WriteStartElement("kml", KML_NAMESPACE)
      writer.WriteStartElement("Document")
      writer.WriteElementString("name", Path.GetFileNameWithoutExtension(kmlFile))
      writeFeatures(writer)
      writer.WriteEndDocument()
    End Using

    Dim exePath As String = GetGoogleEarthExePath()
    If exePath IsNot Nothing Then
      Process.Start(exePath, """" & kmlFile & """")
    End If
  End Sub

  ''' <summary>
  ''' Writes a placemark with a Point, LineString or Polygon (kind). A polygon's ring is closed
  ''' here. A height above 0 puts the points that high above the ground, extruded down to it.
  ''' </summary>
  Private Shared Sub WritePlacemark(writer As XmlWriter, name As String, description As String, kind As String, points As List(Of geCoordinates), Optional height As Double = 0)
    writer.WriteStartElement("Placemark")
    writer.WriteElementString("name", name)
    If description IsNot Nothing Then writer.WriteElementString("description", description)
    writer.WriteStartElement(kind)
    If height > 0 Then
      writer.WriteElementString("extrude", "1")
      writer.WriteElementString("altitudeMode", "relativeToGround")
    End If
    If kind = "Polygon" Then
      If points.Count > 0 Then points = New List(Of geCoordinates)(points) From {points(0)}
      writer.WriteStartElement("outerBoundaryIs")
      writer.WriteStartElement("LinearRing")
    End If
    writer.WriteElementString("coordinates", String.Join(" ", points.Select(
      Function(p) String.Format(CultureInfo.InvariantCulture, "{0},{1},{2}", p.Longitude.Value, p.Latitude.Value, height))))
    If kind = "Polygon" Then
      writer.WriteEndElement()
      writer.WriteEndElement()
    End If
    writer.WriteEndElement()
    writer.WriteEndElement()
  End Sub

End Class
