''' <summary>
''' Checks the text generators for the AERMOD, BPIP and AERMAP inputs, and the AUSPLUME
''' configuration writer, against one small project. SmallProject builds that project,
''' TempProjectFilename gives a fresh project path and InputLines reduces a generated text to its
''' meaningful records. Each test changes a few settings, generates the text and looks for exact
''' keyword records. The AUSPLUME test writes a file and reads it back with the same reader the
''' import tests use.
''' </summary>
Public Class InputFileTests

    ''' <summary>
    ''' A point, an area and a volume source, one group, a regular Cartesian grid, a discrete
    ''' receptor, met files and the default plot files.
    ''' </summary>
    Friend Shared Function SmallProject() As AusModProject
        ' The IDs STK 1 and AR 1 contain spaces, and the generated records show them without
        ' spaces, as STK1 and AR1.
        Dim project As New AusModProject
        Dim stack As New PointSource With {.ID = "STK 1", .Xcoord = 100, .YCoord = 200, .ZCoord = 5, .Height = 30, .Diameter = 2,
                                           .Temperature = 150, .Velocity = 12, .IncludeBuildingWakeEffect = True, .ConstantEmissionFactor = 2.5}
        Dim area As New AreaSource With {.ID = "AR 1", .Xcoord = 0, .YCoord = 0, .Height = 1, .Shape = Shapes.Polygon}
        area.Vertices.AddRange({New Coordinate(0, 0), New Coordinate(10, 0), New Coordinate(10, 20), New Coordinate(0, 20)})
        Dim volume As New VolumeSource With {.ID = "VOL1", .Xcoord = -50, .YCoord = 60, .ReleaseHeight = 4, .SideLength = 8,
                                             .HorizontalSpread = 1.86, .VerticalSpread = 1.5}
        ' Sources are added as point, area and volume, and the AUSPLUME round trip expects them
        ' back in that order.
        For Each source As Source In New Source() {stack, area, volume}
            source.Init()
            project.Sources.Add(source)
        Next
        project.SourceGroups.Add(New SourceGroup With {.GroupNumber = "GP01"})
        ' Only the stack and the area are in GP01; the volume source stays out.
        project.SourceGroups(0).Sources.AddRange({"STK 1", "AR 1"})

        Dim grid = project.ModelGrids.RegularCartesianGrid
        grid.IsEnabled = True
        grid.XAxis.MinValue = -500 : grid.XAxis.Spacing = 100 : grid.XAxis.NumberOfLines = 11
        grid.YAxis.MinValue = -400 : grid.YAxis.Spacing = 200 : grid.YAxis.NumberOfLines = 5
        ' The axes are set by minimum, spacing and count, and UpdateRegularGridLines then fills in
        ' the actual lines. That gives x from -500 to 500 in steps of 100 (11 lines) and y from
        ' -400 to 400 in steps of 200 (5 lines).
        grid.XAxis.UpdateRegularGridLines()
        grid.YAxis.UpdateRegularGridLines()
        project.DiscreteReceptors.DiscreteGrids.Add(New DiscreteGrid With {.Axis1 = 250, .Axis2 = -75, .ZFlagPole = 1.5,
                                                                          .ReceptorType = DiscreteReceptorType.Cartesian, .IsActive = True})

        ' The met files sit in a met subfolder, but the AERMOD input names only the file, as in
        ' SURFFILE "site.SFC".
        project.Metfiles.SurfaceFile = Path.Combine("met", "site.SFC")
        project.Metfiles.ProfileFile = Path.Combine("met", "site.PFL")
        project.Metfiles.SurfaceStationNumber = "86282"
        project.Metfiles.SurfaceStationYear = 2015
        project.Metfiles.UpperairStationNumber = "94866"
        project.Metfiles.UpperairStationYear = 2015
        project.ModelControl.SimulationTitle1 = "Small project"
        Return project
    End Function

    ''' <summary>
    ''' A GUID-named folder keeps each call apart. Only the folder is created; the file itself is
    ''' not.
    ''' </summary>
    Friend Shared Function TempProjectFilename() As String
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return Path.Combine(folder, "site.xml")
    End Function

    ''' <summary>
    ''' The lines of a text, trimmed, without comments and empty lines.
    ''' </summary>
    Friend Shared Function InputLines(text As String) As List(Of String)
        ' Splits on CRLF or LF, trims each line and drops empty lines and lines that start with
        ' **, so the asserts can match whole records whatever the indentation.
        Return text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim).
            Where(Function(l) l.Length > 0 And Not l.StartsWith("**")).ToList
    End Function

    <Fact>
    Public Sub AermodInputHoldsThePathwaysOfTheProjectInOrder()
        ' The project path ends in site.xml, and names such as ERRORFIL "site.err" are built from
        ' it.
        Dim text = AusModProjectScript.GenerateScript(SmallProject(), Path.Combine("proj", "site.xml"), "Tester")
        Dim lines = InputLines(text)

        Dim starts = lines.Where(Function(l) l.EndsWith(" STARTING")).ToList
        Assert.Equal({"CO STARTING", "SO STARTING", "RE STARTING", "ME STARTING", "OU STARTING"}, starts)
        Assert.Equal("OU FINISHED", lines.Last)
        Assert.Contains("MODELOPT CONC FLAT NOCHKD", lines)
        Assert.Contains("ERRORFIL ""site.err""", lines)
        Assert.Contains("LOCATION STK1 POINT 100.000 200.000 5.000", lines)
        Assert.Contains("LOCATION AR1 AREAPOLY 0.000 0.000 0.000", lines)
        Assert.Contains("LOCATION VOL1 VOLUME -50.000 60.000 0.000", lines)
        ' The emission 2.5 is written with five decimals, and the stack temperature of 150 °C as
        ' 150 + 273.15 = 423.150 K.
        Assert.Contains("SRCPARAM STK1 2.50000 30.000 423.150 12.000 2.000", lines)
        ' One AREAVERT record holds the last two of the four vertices, (10, 20) and (0, 20).
        Assert.Contains("AREAVERT AR1 10.000 20.000 0.000 20.000", lines)
        Assert.Contains("SRCGROUP GP01 STK1 AR1", lines)
        Assert.Contains("XYINC -500.000 11 100.000 -400.000 5 200.000", lines)
        Assert.Contains("DISCCART       250.000 -75.000", lines)
        Assert.Contains("SURFFILE ""site.SFC""", lines)
        Assert.Contains("UAIRDATA 94866 2015", lines)
        ' No plot files are set on the project, so this record comes from the defaults.
        Assert.Contains("PLOTFILE 01 ALL 9TH ALL_01_9H.PLT", lines)
        ' Every LOCATION comes before the first SRCPARAM.
        Assert.True(lines.FindLastIndex(Function(l) l.StartsWith("LOCATION")) < lines.FindIndex(Function(l) l.StartsWith("SRCPARAM")))
    End Sub

    <Fact>
    Public Sub BpipInputListsBuildingsAndWakeAffectedStacks()
        Dim project = SmallProject()
        project.BuildingInfo.Title = "Plant"
        project.ModelGrids.CoordinateZone = GridCoordinateZone.Local
        Dim building As New Building With {.BuildingId = "B1", .Base = 5}
        Dim tier As New BuildingTier With {.Height = 12}
        tier.Corners.AddRange({New BuildingCorner With {.X = 90, .Y = 190}, New BuildingCorner With {.X = 110, .Y = 190},
                               New BuildingCorner With {.X = 110, .Y = 210}, New BuildingCorner With {.X = 90, .Y = 210}})
        building.Tiers.Add(tier)
        project.BuildingInfo.Buildings.Add(building)
        ' STK2 has no building wake effect and must not appear in the stack list.
        project.Sources.Add(New PointSource With {.ID = "STK2", .Height = 10})

        Dim lines = InputLines(BPIPInputGenerator.GenerateInput(project))

        ' The first records are the title, 'P', the units with their factor, 'UTMN' 0.0, the
        ' building count, B1 with one tier at base 5, the tier with four corners at height 12, and
        ' its first corner. After the other three corners come only the stack count and the STK1
        ' record.
        Assert.Equal({"'Plant'", "'P'", "'METERS' 1.0", "'UTMN' 0.0", "1", "'B1' 1 5.000", "4 12.000", "90.000 190.000"}, lines.Take(8))
        ' Only the stack with building wake effects, named as in the AERMOD input.
        Assert.Equal({"1", "'STK1' 5.000 30.000 100.000 200.000"}, lines.Skip(11))
    End Sub

    <Fact>
    Public Sub AermapInputNamesTheRelAndSouFilesAermodReads()
        Dim project = SmallProject()
        project.DomainInfo.Latitude = -37.8
        project.DomainInfo.UTMZone = 55
        With project.TerrainInfo
            .DataFiles.AddRange({"E145S38.DEM", "E144S38.DEM"})
            ' The DOMAINXY upper corner comes from this grid: 320000 + (21 − 1) × 50 = 321000 and
            ' 5810000 + (11 − 1) × 100 = 5811000.
            .GridSWCornerX = 320000 : .GridSWCornerY = 5810000
            .NumGridPointsX = 21 : .NumGridPointsY = 11 : .GridSpacingX = 50 : .GridSpacingY = 100
        End With
        project.ModelControl.TerrainType = TerrainTypes.Elevated
        Dim projectFilename = Path.Combine("proj", "site.xml")

        ' The third argument is False here; the later call passes True to get a script with
        ' receptors only.
        Dim aermap = InputLines(AermapPathway.GenerateScript(project.TerrainInfo, project.DomainInfo, False, project.Sources, project.ModelGrids,
                                                        project.DiscreteReceptors, projectFilename).ToString())
        Dim aermod = InputLines(AusModProjectScript.GenerateScript(project, projectFilename, "Tester"))

        ' The AERMAP input has no ME pathway.
        Assert.Equal({"CO STARTING", "SO STARTING", "RE STARTING", "OU STARTING"}, aermap.Where(Function(l) l.EndsWith(" STARTING")))
        ' Each DEM file gets its own DATAFILE record.
        Assert.Contains("DATAFILE ""E144S38.DEM""", aermap)
        ' Southern hemisphere zones are negative.
        Assert.Contains("DOMAINXY 320000 5810000 -55 321000 5811000 -55", aermap)
        Assert.Contains("LOCATION STK1 POINT 100.000 200.000", aermap)
        Assert.Contains("XYINC 320000 21 50 5810000 11 100", aermap)
        Assert.Contains("DISCCART 250.000 -75.000", aermap)
        ' The receptor and source output names come from the project name site.xml, with the .REL
        ' and .SOU extensions.
        Assert.Contains("RECEPTOR ""site.REL""", aermap)
        Assert.Contains("SOURCLOC ""site.SOU""", aermap)
        ' AERMOD includes the receptor file AERMAP writes, instead of the grid and receptors.
        Assert.Contains("INCLUDED ""site.REL""", aermod)
        Assert.DoesNotContain(aermod, Function(l) l.StartsWith("GRIDCART") Or l.StartsWith("DISCCART"))

        ' With the receptors-only flag and an empty source list, there is no SO pathway, no
        ' SOURCLOC and no GRIDCART, but the discrete receptor is still written.
        Dim onlyReceptors = InputLines(AermapPathway.GenerateScript(project.TerrainInfo, project.DomainInfo, True, New List(Of Source),
                                                               project.ModelGrids, project.DiscreteReceptors, projectFilename).ToString())
        Assert.DoesNotContain(onlyReceptors, Function(l) l.StartsWith("GRIDCART") Or l.StartsWith("SOURCLOC") Or l.StartsWith("SO "))
        Assert.Contains("DISCCART 250.000 -75.000", onlyReceptors)
    End Sub

    <Fact>
    Public Sub AusplumeConfigIsReadBackAsWritten()
        Dim project = SmallProject()
        project.ModelControl.EmissionRateUnit = EmissionRateUnits.KgPerHour
        project.ModelControl.ConcentrationUnit = ConcentrationUnits.MilligramsPerCubicMetre
        project.ModelControl.TerrainType = TerrainTypes.Flat
        project.ModelControl.IsPolutantPeriod24Hour = True
        ' The area switches to hour-of-day emissions, and only the last hour's factor, index 23,
        ' is changed, so the round trip can be checked on that one value.
        project.Sources(1).EmissionType = EmissionType.HourOfDay
        project.Sources(1).HourOfDayEmissionFactors(23).Factor = 0.75
        ' The config file goes beside a fresh site.xml path, with the extension changed to .cfg.
        Dim configFilename = Path.ChangeExtension(TempProjectFilename(), ".cfg")

        AusplumeConfigWriter.WriteAusplumeFile(configFilename, project, "AUSPLUME.TXT", "C:\met\site.met", "AUSPLUME.DAT", "site.xml")
        Dim loaded = AusplumeConfigReader.ReadAusplumeFile(configFilename)

        Assert.Equal("Small project", loaded.ModelControl.SimulationTitle1)
        Assert.Equal(EmissionRateUnits.KgPerHour, loaded.ModelControl.EmissionRateUnit)
        Assert.Equal(ConcentrationUnits.MilligramsPerCubicMetre, loaded.ModelControl.ConcentrationUnit)
        Assert.Equal(ModelOutputType.Concentration, loaded.ModelControl.OutputType)
        Assert.True(loaded.ModelControl.IsPolutantPeriod24Hour)
        Assert.False(loaded.ModelControl.IsPolutantPeriod8Hour)
        ' The IDs come back without their spaces and in the order point, area, volume.
        Assert.Equal("STK1 AR1 VOL1", String.Join(" ", loaded.Sources.Select(Function(s) s.ID)))
        Assert.Equal("Point Area Volume", String.Join(" ", loaded.Sources.Select(Function(s) s.SourceType)))
        Dim stack = DirectCast(loaded.Sources(0), PointSource)
        Assert.Equal({100.0, 200.0, 5.0, 2.5}, {stack.Xcoord, stack.YCoord, stack.ZCoord, stack.ConstantEmissionFactor})
        ' The temperature is compared only to 3 decimal places, while the other stack values must
        ' match exactly.
        Assert.Equal(150.0, stack.Temperature, 3)
        Dim area = DirectCast(loaded.Sources(1), AreaSource)
        Assert.Equal(Shapes.Polygon, area.Shape)
        ' The vertex lists are compared element by element against the original area's vertices.
        Assert.Equal(DirectCast(project.Sources(1), AreaSource).Vertices, area.Vertices)
        Assert.Equal(0.75, area.HourOfDayEmissionFactors(23).Factor)
        Assert.Equal(4.0F, DirectCast(loaded.Sources(2), VolumeSource).ReleaseHeight)
        Assert.Equal("GP01", loaded.SourceGroups.Single.GroupNumber)
        Assert.Equal({"STK1", "AR1"}, loaded.SourceGroups.Single.Sources)
        Assert.True(loaded.ModelGrids.RegularCartesianGrid.IsEnabled)
        ' The actual grid lines must match the generated list from -500 to 500 exactly, not just
        ' in spacing and count.
        Assert.Equal(project.ModelGrids.RegularCartesianGrid.XAxis.ActualGridLines, loaded.ModelGrids.RegularCartesianGrid.XAxis.ActualGridLines)
        Assert.Equal(200.0, loaded.ModelGrids.RegularCartesianGrid.YAxis.Spacing)
        Assert.Equal(250.0, loaded.DiscreteReceptors.DiscreteGrids.Single.Axis1)
    End Sub

End Class
