''' <summary>
''' Checks that the AERMOD input reader and the AUSPLUME configuration reader build a project from a
''' sample file. Each sample is written with WriteTempFile and read inside WithoutMessageBox, so a
''' reader that stops on a message box fails the test instead of hanging it. The asserts then trace
''' single keywords into the model control, sources, groups, grids, met files and output settings.
''' </summary>
Public Class ImportTests
    <Fact>
    Public Sub AermodInputIsImported()
        Dim filename = WriteTempFile("run.inp",
            "CO STARTING", "   TITLEONE First title", "   TITLETWO Second title", "   MODELOPT DFAULT DEPOS DDEP ELEV", "   POLLUTID SO2", "   OZONEFIL ozone.dat", "CO FINISHED",
            "SO STARTING",
            "   LOCATION STK1 POINT 10 20 5", "   LOCATION AR1 AREAPOLY 0 0 0", "   LOCATION BL1 BLINE 0 0 100 0 2",
            "   SRCPARAM STK1 1.5 30 400 12 2", "   SRCPARAM AR1 0.001 3 3 1.5", "   AREAVERT AR1 0 0 10 0 10 20", "   SRCPARAM BL1 2 15",
            "   BACKGRND ANNUAL 35", "   SRCGROUP G1 STK1 AR1", "   SRCGROUP ALL", "SO FINISHED",
            "RE STARTING", "   GRIDCART RG1 STA", "      XYINC -500 11 100 -400 9 100", "   GRIDCART RG1 END", "RE FINISHED",
            "ME STARTING", "   SURFFILE met.sfc", "   PROFFILE met.pfl", "   DAYRANGE 3/1-5/31", "   STARTEND 2015 03 02 2015 11 30", "ME FINISHED",
            "OU STARTING", "   PLOTFILE 1 ALL 1ST run_1h.plt", "OU FINISHED")

        Dim project = WithoutMessageBox(Function() GenericAermodReader.ReadGenericAermodFile(filename))

        With project.ModelControl
            Assert.Equal({"First title", "Second title"}, {.SimulationTitle1, .SimulationTitle2})
            ' DEPOS DDEP in MODELOPT gives deposition output with dry deposition, and ELEV gives
            ' elevated terrain.
            Assert.Equal(ModelOutputType.Deposition, .OutputType)
            Assert.True(.IsDepositionDry)
            Assert.Equal(TerrainTypes.Elevated, .TerrainType)
            Assert.Equal(PollutantType.SO2, .Pollutant)
            ' BACKGRND ANNUAL 35 becomes a constant background of 35.
            Assert.Equal(35.0, .BackgroundConstant)
            Assert.Equal(ModelBackgroudType.Constant, .BackgroundType)
            ' Optional fields left out: the ozone file without units, the run period without hours.
            Assert.Equal("ozone.dat", .NoxConversionInfo.HourlyVaryingFile)
        End With
        Assert.Equal({"STK1", "AR1", "BL1"}, project.Sources.Select(Function(s) s.ID))
        Dim stack = DirectCast(project.Sources(0), PointSource)
        ' The stack temperature is read in kelvin and held in Celsius: 400 − 273.15 = 126.85.
        ' RoundedComparer absorbs the Single rounding.
        Assert.Equal({1.5, 30, 126.85, 12, 2}, {stack.ConstantEmissionFactor, stack.Height, stack.Temperature, stack.Velocity, stack.Diameter}, New RoundedComparer)
        ' AREAVERT lists three x y pairs, so the polygon has three vertices.
        Assert.Equal(3, DirectCast(project.Sources(1), AreaSource).Vertices.Count)
        Dim bline = DirectCast(project.Sources(2), BLineSource)
        Assert.Equal(SourceTypes.BLine, bline.SourceType)
        ' The BLINE location holds both end points, giving Point2.X = 100, and the second SRCPARAM
        ' value, 15, becomes the building height.
        Assert.Equal({100.0F, 15.0F}, {CSng(bline.Point2.X), bline.BuildingHeight})
        ' SRCGROUP ALL adds no group, so only G1 and its two members remain.
        Assert.Equal({"STK1", "AR1"}, project.SourceGroups.Single().Sources)
        Assert.Equal(100.0, project.ModelGrids.RegularCartesianGrid.YAxis.Spacing)
        Assert.Equal("met.pfl", project.Metfiles.ProfileFile)
        Assert.Equal({New Date(2015, 3, 2), New Date(2015, 11, 30)}, {project.ModelSetup.StartDate, project.ModelSetup.EndDate})
        Assert.True(project.Metfiles.UseDayRanges)
        Dim range = project.Metfiles.DayRanges.Single
        ' DAYRANGE 3/1-5/31 is split into start month and day and end month and day.
        Assert.Equal({3, 1, 5, 31}, {range.StartMonth, range.StartDay, range.EndMonth, range.EndDay})
        Assert.Equal("run_1h.plt", project.OutputSpecification.PlotFileWithHighest.ActualFilename)
    End Sub

    <Fact>
    Public Sub AusplumeConfigurationIsImported()
        Dim filename = WriteTempFile("run.cfg", "AUSPLUME 5", "{Test run}", "{true kg/hour milligrams/m3 0 false x}", "{1}", "{-}",
            "{2}", "{1}", "{1}", "{S1}", "{1}", "{S1}", "{-}",
            "{1}", "{B1 3 1}", "{10 4}", "{0 10 10 0}", "{0 0 10 10}",
            "{S1 1 100 200 0}", "{20 1.5}", "{400 10 0 0}", "{1 kg/hour}", "{2.5}",
            "{1 1}", "{50 60 1.5}", "{1 3 3 0}", "{0 100 200}", "{0 50 100}",
            "{met.met}", "{station}", "{1 0 0 0 0 0 0 1 0 0 0 1}", "{-}", "{-}", "{-}", "{-}", "{-}", "{-}", "{false 0 0 0 0}")

        Dim project = WithoutMessageBox(Function() AusplumeConfigReader.ReadAusplumeFile(filename))

        With project.ModelControl
            Assert.Equal("Test run", .SimulationTitle1)
            ' The factor follows the kg/hour and milligrams/m3 pair on the third line: 1,000,000
            ' mg over 3,600 s is about 277.8.
            Assert.Equal(277.8, .ConversionFactor)
            Assert.True(.IsPolutantPeriod24Hour AndAlso .IsPolutantPeriod)
        End With
        Assert.Equal({"GP01", "GP02"}, project.SourceGroups.Select(Function(g) g.GroupNumber))
        Dim tier = project.BuildingInfo.Buildings.Single(Function(b) b.BuildingId = "B1").Tiers.Single
        Assert.Equal(10.0, tier.Height)
        ' Tier corners pair the x list {0 10 10 0} with the y list {0 0 10 10}, so zero-based
        ' corner 2 is (10, 10).
        Assert.Equal({10.0, 10.0}, {tier.Corners(2).X, tier.Corners(2).Y})
        Dim stack = DirectCast(project.Sources.Single, PointSource)
        ' From the S1 lines: x 100, height 20, 400 K held as 126.85 °C, and emission 2.5.
        Assert.Equal({100, 20, 126.85, 2.5}, {stack.Xcoord, stack.Height, stack.Temperature, stack.ConstantEmissionFactor}, New RoundedComparer)
        Assert.Equal(50.0, project.DiscreteReceptors.DiscreteGrids.Single.Axis1)
        Assert.True(project.DiscreteReceptors.DiscreteGrids.Single.IsActive)
        Assert.Equal(100.0, project.ModelGrids.RegularCartesianGrid.XAxis.Spacing)
    End Sub

    ''' <summary>
    ''' Compares to 2 decimals, since the sources hold Single values.
    ''' </summary>
    Private Class RoundedComparer
        Implements IEqualityComparer(Of Double)

        Public Overloads Function Equals(x As Double, y As Double) As Boolean Implements IEqualityComparer(Of Double).Equals
            ' A tolerance of half a hundredth lets 126.85 match a Single value rounded to either
            ' side.
            Return Math.Abs(x - y) < 0.005
        End Function

        Public Overloads Function GetHashCode(value As Double) As Integer Implements IEqualityComparer(Of Double).GetHashCode
            ' A constant hash puts every value in one bucket, so hashing never separates two
            ' values that Equals treats as equal within the tolerance.
            Return 0
        End Function
    End Class
End Class
