Imports System.Globalization
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports InputGenerator

''' <summary>
''' The NO2 and particle size dialogs, the UTM back-conversion and the Google Earth files.
''' </summary>
Public Class DialogAndGeoTests

    ''' <summary>
    ''' Every element lookup below is qualified with this namespace, since the KML files put their
    ''' elements in it and an unqualified name would find nothing.
    ''' </summary>
    Private Shared ReadOnly Kml As XNamespace = "http://www.opengis.net/kml/2.2"

    ''' <summary>
    ''' "lon,lat,alt" tuples of a placemark, as (lat, lon).
    ''' </summary>
    Private Shared Function Points(placemark As XElement) As List(Of Tuple(Of Double, Double))
        ' Each point is written longitude first; the parts are swapped so Item1 is latitude and
        ' Item2 longitude, e.g. "144.95,-37.81,0" gives (-37.81, 144.95). Single() requires
        ' exactly one coordinates element per placemark, and the invariant culture reads the
        ' decimal point the same under any current culture.
        Return placemark.Descendants(Kml + "coordinates").Single().Value.Split(" "c).
            Select(Function(p) p.Split(","c)).
            Select(Function(p) Tuple.Create(Double.Parse(p(1), CultureInfo.InvariantCulture), Double.Parse(p(0), CultureInfo.InvariantCulture))).ToList()
    End Function

    <Fact>
    Public Sub NoxFormSavesOnOkWhatTheControlPathwayWrites()
        Dim project As New AusModProject()
        project.ModelControl.IsNoxConversionUsed = True
        Dim info = project.ModelControl.NoxConversionInfo
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim ozoneFile = Path.Combine(TempFolder(), "ozone.o3")
        ' A one-line hourly ozone file; the test checks only that it gets copied beside the
        ' project and named in the script.
        File.WriteAllText(ozoneFile, "10 01 01 01 30.0")

        ' Cancelling must leave the shared NoxConversionInfo untouched, so the 0.5 typed here is
        ' dropped and the ratio keeps its starting 0.1.
        Using cancelled As New frmNoxConversion(info, projectFile)
            Find(Of NumericUpDown)(cancelled, "numInStackRatio").Value = 0.5D
            Invoke(cancelled, "ButNo_Click")
        End Using
        Assert.Equal(0.1, info.InStackRatio)

        WithoutMessageBox(
            Sub()
                Using form As New frmNoxConversion(info, projectFile)
                    Find(Of NumericUpDown)(form, "numInStackRatio").Value = 0.2D
                    Find(Of NumericUpDown)(form, "numAmbientRatio").Value = 0.7D
                    ' Choosing hourly ozone makes the script name the file with OZONEFIL and leave
                    ' out any OZONEVAL constant, as the last assertions check.
                    Find(Of RadioButton)(form, "rbtnOzoneHourly").Checked = True
                    Find(Of TextBox)(form, "textOzoneFile").Text = ozoneFile
                    Invoke(form, "ButOK_Click")
                End Using
            End Sub)

        ' The hourly file is copied next to the project and the copy is what AERMOD is given.
        Dim copy = Path.Combine(Path.GetDirectoryName(projectFile), "ozone.o3")
        Assert.True(File.Exists(copy))
        ' The script is built from the project after the form is disposed, so finding 0.2 and 0.7
        ' in it shows OK wrote into the same info the project holds.
        Dim script = ControlPathwayScript.GenerateScript(project.Sources, project.ModelControl, project.DiscreteReceptors, project.Metfiles, projectFile).ToString()
        ' The trailing space makes the match end at the value, so a written 0.25 would not pass.
        Assert.Contains("NO2STACK 0.2 ", script)
        Assert.Contains("NO2EQUIL 0.7 ", script)
        Assert.Contains("OZONEFIL """ & copy & """ PPB", script)
        Assert.DoesNotContain("OZONEVAL", script)
    End Sub

    <Fact>
    Public Sub ParticleFormSavesEachSourcesTableOnOkOnly()
        Dim stack As New PointSource With {.ID = "STK1"}
        Dim area As New AreaSource With {.ID = "AR1"}
        stack.Init()
        area.Init()
        Dim sources As New List(Of Source) From {stack, area}

        Using cancelled As New frmGSet()
            cancelled.SetSources(sources, New List(Of SourceGroup))
            cancelled.SetSelectedSource(Nothing)
            Find(Of DataGridView)(cancelled, "DGSettings").Rows.Add(1, 5, 2)
            Invoke(cancelled, "ButNo_Click")
        End Using
        ' A row added and then cancelled with no source selected must leave the stack's table
        ' empty.
        Assert.Empty(stack.GravitationalSettings)

        Using form As New frmGSet()
            form.SetSources(sources, New List(Of SourceGroup))
            form.SetSelectedSource(area)
            Dim grid = Find(Of DataGridView)(form, "DGSettings")
            grid.Rows.Add(0.6, 2.5, 1.2)
            grid.Rows.Add(0.3, 10, 1.2)
            grid.Rows.Add(0.1, 30, 1.5)
            ' Moving to the other source keeps the table entered for the first.
            Find(Of ComboBox)(form, "sourceCombo").SelectedIndex = 0
            grid.Rows.Add(1, 5, 2)
            Invoke(form, "ButOK_Click")
        End Using

        ' The fraction numbers follow row order (1, 2, 3), not the first column's 0.6, 0.3 and
        ' 0.1; sizes come from the second column and densities from the third, e.g. 1.5 on the
        ' third row.
        Assert.Equal({1, 2, 3}, area.GravitationalSettings.Select(Function(g) g.FractionNumber))
        Assert.Equal({2.5, 10, 30}, area.GravitationalSettings.Select(Function(g) g.ParticleSize))
        Assert.Equal(1.5, area.GravitationalSettings(2).ParticleDensity)
        Assert.Equal(5.0, stack.GravitationalSettings.Single().ParticleSize)
    End Sub

    <Theory>
    <InlineData(-37.8136, 144.9631, 5812911.7)>
    <InlineData(51.5072, -0.1276, 5710142.07)>
    Public Sub UtmOfTheDomainFormConvertsBack(latitude As Double, longitude As Double, northing As Double)
        Dim project As New AusModProject()
        project.DomainInfo.Latitude = latitude
        project.DomainInfo.Longitude = longitude

        Using form As New frmTerrain(project, "site.xml", True)
            Dim converter As New GeoUTMConverter()
            ' The hemisphere is chosen from the latitude's sign, so Melbourne is converted back as
            ' south and London as north.
            converter.ToLatLon(Find(Of NumericUpDown)(form, "numEasting").Value, Find(Of NumericUpDown)(form, "numNorthing").Value,
                               CInt(Find(Of NumericUpDown)(form, "numUtmZone").Value),
                               If(latitude < 0, GeoUTMConverter.Hemisphere.South, GeoUTMConverter.Hemisphere.North))

            ' The integer argument is decimal places, so the round trip must give back the
            ' latitude and longitude to seven places.
            Assert.Equal(latitude, converter.Latitude, 7)
            Assert.Equal(longitude, converter.Longitude, 7)
            ' The double argument is a tolerance in metres for the northing the form shows.
            Assert.Equal(northing, CDbl(Find(Of NumericUpDown)(form, "numNorthing").Value), 0.1)
        End Using
    End Sub

    <Fact>
    Public Sub GoogleEarthFilesHoldTheSourceAndGridPoints()
        Dim project As New AusModProject()
        project.DomainInfo.Latitude = -37.8
        project.DomainInfo.UTMZone = 55
        project.Sources.Add(New PointSource With {.ID = "STK1", .Xcoord = 321000, .YCoord = 5812000})
        Dim area As New AreaSource With {.ID = "AR1", .Shape = Shapes.Polygon}
        area.Vertices.AddRange({New Coordinate(321000, 5812000), New Coordinate(321500, 5812000), New Coordinate(321500, 5812500)})
        project.Sources.Add(area)
        ' The expected stack point is the same UTM corner converted here on its own, with zone 55
        ' in the southern hemisphere.
        Dim corner As New GeoUTMConverter()
        corner.ToLatLon(321000, 5812000, 55, GeoUTMConverter.Hemisphere.South)
        Dim folder = TempFolder()

        GoogleEarthInterface.OpenSourcesInGoogleEarth(Path.Combine(folder, "site_sources.kml"), project)

        Dim sources = XDocument.Load(Path.Combine(folder, "site_sources.kml")).Descendants(Kml + "Placemark").ToList()
        ' Placemarks appear in the order the sources were added, the stack first.
        Assert.Equal({"STK1", "AR1"}, sources.Select(Function(p) p.Element(Kml + "name").Value))
        Dim stack = Points(sources(0)).Single()
        Assert.Equal(corner.Latitude, stack.Item1, 9)
        Assert.Equal(corner.Longitude, stack.Item2, 9)
        Dim ring = Points(sources(1))
        ' The three vertices give four points because the ring is closed by repeating the first
        ' one.
        Assert.Equal(4, ring.Count)
        Assert.Equal(ring(0), ring(3))
        ' Vertex 2 lies east of vertex 1 and vertex 3 north of vertex 2, so longitude and then
        ' latitude must rise; swapped axes would fail here.
        Assert.True(ring(1).Item2 > ring(0).Item2 And ring(2).Item1 > ring(1).Item1)

        ' A receptor grid as the grid form sends it: the centre and the corners.
        Dim lats As New List(Of Double) From {-37.81, -37.8, -37.8, -37.81}
        Dim lons As New List(Of Double) From {144.95, 144.95, 144.96, 144.96}
        ' The grid file holds the centre as its first placemark and the corner ring as its second.
        GoogleEarthInterface.OpenInGoogleEarth(Path.Combine(folder, "site.kml"), -37.805, 144.955, True, lats, lons)

        Dim grid = XDocument.Load(Path.Combine(folder, "site.kml")).Descendants(Kml + "Placemark").ToList()
        Assert.Equal(Tuple.Create(-37.805, 144.955), Points(grid(0)).Single())
        ' The corners come back in the order given, closed by a repeat of the first, hence the
        ' appended lats(0) and lons(0).
        Assert.Equal(lats.Concat({lats(0)}), Points(grid(1)).Select(Function(p) p.Item1))
        Assert.Equal(lons.Concat({lons(0)}), Points(grid(1)).Select(Function(p) p.Item2))
    End Sub
End Class
