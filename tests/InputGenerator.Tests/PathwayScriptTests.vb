''' <summary>
''' Checks the AERMOD input text that AusModProjectScript.GenerateScript writes for a small sample
''' project. The cases are building downwash, a capped stack with flagpole receptors, variable
''' emission factors and a limited run period. Each test starts from InputFileTests.SmallProject and
''' changes a few settings. It then reads the generated script back as lines through AermodLines and
''' asserts on exact keyword lines.
''' </summary>
Public Class PathwayScriptTests

    ''' <summary>
    ''' The project filename matters where files beside it are read, such as the BPIP output in the
    ''' downwash test.
    ''' </summary>
    Private Shared Function AermodLines(project As AusModProject, Optional projectFilename As String = "site.xml") As List(Of String)
        Return InputFileTests.InputLines(AusModProjectScript.GenerateScript(project, projectFilename, "Tester"))
    End Function

    <Fact>
    Public Sub BuildingDownwashComesFromTheBpipOutputOnceBpipHasRun()
        Dim project = InputFileTests.SmallProject()
        Dim projectFilename = InputFileTests.TempProjectFilename()
        ' The fake BPIPPRM output sits in the project's folder; only its SO lines are expected
        ' back, trimmed of the leading "SO" and indent.
        File.WriteAllLines(Path.Combine(Path.GetDirectoryName(projectFilename), SourcePathwayScript.BpipOutputFilename),
                           {" BPIPPRM output", "   SO BUILDHGT STK1      12.00 12.00", "   SO XBADJ    STK1      -5.00 -5.00"})

        ' The file by itself adds nothing: downwash lines appear only after BuildingInfo.IsActive
        ' is set.
        Assert.DoesNotContain(AermodLines(project, projectFilename), Function(l) l.StartsWith("BUILDHGT"))
        project.BuildingInfo.IsActive = True
        Dim lines = AermodLines(project, projectFilename)

        Assert.Equal({"BUILDHGT STK1      12.00 12.00", "XBADJ    STK1      -5.00 -5.00"}, lines.Where(Function(l) l.Contains(" STK1  ")))
        ' The downwash lines must fall inside the source pathway, before SO FINISHED closes it.
        Assert.True(lines.IndexOf("XBADJ    STK1      -5.00 -5.00") < lines.IndexOf("SO FINISHED"))
    End Sub

    <Fact>
    Public Sub CappedStackAndFlagpoleAgreeAcrossPathways()
        Dim project = InputFileTests.SmallProject()
        DirectCast(project.Sources(0), PointSource).ExitType = ExitType.Capped
        project.DiscreteReceptors.IsFlagpole = True
        project.DiscreteReceptors.FlagpoleHeight = 1.5

        ' Capped exit turns POINT into POINTCAP and adds BETA to MODELOPT, while the flagpole
        ' height becomes each discrete receptor's third coordinate.
        Dim lines = AermodLines(project)

        Assert.Contains("MODELOPT CONC FLAT NOCHKD BETA", lines)
        Assert.Contains("LOCATION STK1 POINTCAP 100.000 200.000 5.000", lines)
        Assert.Contains("FLAGPOLE 1.5", lines)
        Assert.Contains("DISCCART       250.000 -75.000 1.500", lines)
    End Sub

    <Fact>
    Public Sub VariableEmissionsAreWrittenSixFactorsALine()
        Dim project = InputFileTests.SmallProject()
        Dim area = project.Sources(1)
        area.EmissionType = EmissionType.HourOfDay
        ' With six factors a line, index 6 is the first value on the second line, and 24 hours
        ' give 4 lines.
        area.HourOfDayEmissionFactors(6).Factor = 2
        Dim volume = project.Sources(2)
        volume.EmissionType = EmissionType.HourAndSeason
        volume.HourAndSeasonEmissionFactors(0).AutumnFactor = 3

        Dim lines = AermodLines(project)

        Dim hourly = lines.Where(Function(l) l.StartsWith("EMISFACT AR1 HROFDY")).ToList
        Assert.Equal(4, hourly.Count)
        Assert.Equal("EMISFACT AR1 HROFDY 2.00000 0.00000 0.00000 0.00000 0.00000 0.00000", hourly(1))
        Dim seasonal = lines.Where(Function(l) l.StartsWith("EMISFACT VOL1 SEASHR")).ToList
        Assert.Equal(16, seasonal.Count)
        ' Summer comes first, then autumn.
        Assert.StartsWith("EMISFACT VOL1 SEASHR 3.00000 ", seasonal(4))
        ' Sources left with constant emissions get no EMISFACT lines.
        Assert.DoesNotContain(lines, Function(l) l.StartsWith("EMISFACT STK1"))
    End Sub

    <Fact>
    Public Sub SpecifiedPeriodLimitsTheMeteorology()
        Dim project = InputFileTests.SmallProject()
        project.ModelSetup.RunPeriodType = RunPeriodType.SpecifyPeriod
        project.ModelSetup.StartDate = New Date(2015, 3, 2)
        project.ModelSetup.EndDate = New Date(2015, 11, 30)

        ' The start date takes hour 1 and the end date hour 24.
        Assert.Contains("STARTEND 2015 3 2 1 2015 11 30 24", AermodLines(project))
    End Sub

End Class
