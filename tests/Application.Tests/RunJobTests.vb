Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The run jobs: the model programs started through cmd.exe as the run forms start them, and their
''' output read back as the application reads it. The forms' run methods are called directly,
''' because the buttons end in message boxes.
''' </summary>
Public Class RunJobTests

    ''' <summary>
    ''' Sets a private instance field by reflection. GetField on the runtime type does not return
    ''' private fields declared on a base class, so the field must be declared on the form's own
    ''' class. If the name is not found, GetField returns Nothing and SetValue throws.
    ''' </summary>
    Private Shared Sub SetField(target As Object, field As String, value As Object)
        target.GetType().GetField(field, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(target, value)
    End Sub

    ''' <summary>
    ''' Runs a job from the test output folder, where the build lays out the stand-ins, with its
    ''' cmd folder first on PATH.
    ''' </summary>
    Private Shared Sub InOutputFolder(job As Action)
        ' BaseDirectory is the folder the test assembly runs from, where the build copies the
        ' program files the jobs start. Putting its cmd subfolder first on PATH means a program
        ' started by name resolves there before anything on the machine's PATH.
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        ' The current directory and PATH are shared by the whole process, so both are saved here.
        ' The Finally block then restores them for later tests even when the job throws.
        Dim previousFolder = Environment.CurrentDirectory
        Dim previousPath = Environment.GetEnvironmentVariable("PATH")
        Environment.CurrentDirectory = folder
        ' For example, with folder C:\out\ and an old PATH P, the new PATH is C:\out\cmd;P on
        ' Windows, where PathSeparator is a semicolon.
        Environment.SetEnvironmentVariable("PATH", Path.Combine(folder, "cmd") & Path.PathSeparator & previousPath)
        Try
            job()
        Finally
            Environment.CurrentDirectory = previousFolder
            Environment.SetEnvironmentVariable("PATH", previousPath)
        End Try
    End Sub

    ''' <summary>
    ''' A stack with building wake at (1000, 2000), a 5 x 5 grid at 100 m around it, a discrete
    ''' receptor and two hours of met data, in the folder of the project file.
    ''' </summary>
    Private Shared Function SmallProject(projectFile As String) As AusModProject
        ' The met files go beside the project file. The AERMOD, AERMAP and AUSPLUME runs in the
        ' tests below all work in that folder.
        Dim folder = Path.GetDirectoryName(projectFile)
        Dim project As New AusModProject()
        ' The stack sits on the centre node of the grid built below. The first test relies on this
        ' when it checks that the highest concentration is at (1000, 2000).
        Dim stack As New PointSource With {.ID = "STK1", .Xcoord = 1000, .YCoord = 2000, .Height = 20, .Diameter = 1,
                                           .Temperature = 100, .Velocity = 10, .ConstantEmissionFactor = 1, .IncludeBuildingWakeEffect = True}
        stack.Init()
        project.Sources.Add(stack)
        Dim grid = project.ModelGrids.RegularCartesianGrid
        grid.IsEnabled = True
        grid.XAxis.MinValue = 800 : grid.XAxis.Spacing = 100 : grid.XAxis.NumberOfLines = 5
        grid.YAxis.MinValue = 1800 : grid.YAxis.Spacing = 100 : grid.YAxis.NumberOfLines = 5
        ' Both axes are updated only after their minimum, spacing and count are all set.
        grid.XAxis.UpdateRegularGridLines()
        grid.YAxis.UpdateRegularGridLines()
        ' At (1150, 2050) the receptor lies between grid nodes. The plot file therefore holds 25
        ' grid rows plus one for this receptor, which makes 26.
        project.DiscreteReceptors.DiscreteGrids.Add(New DiscreteGrid With {.GridId = "DR1", .Axis1 = 1150, .Axis2 = 2050,
                                                                          .ReceptorType = DiscreteReceptorType.Cartesian, .IsActive = True})
        project.ModelControl.SimulationTitle1 = "Run jobs"
        project.Metfiles.SurfaceFile = Path.Combine(folder, "site.SFC")
        project.Metfiles.ProfileFile = Path.Combine(folder, "site.PFL")
        ' The surface file has a header line and then one line per hour. The profile file has the
        ' same two hours.
        File.WriteAllLines(project.Metfiles.SurfaceFile, {"  -37.8S 144.9E  VERSION: 16216", "15 01 01 1 01 -9.0", "15 01 01 1 02 -9.0"})
        File.WriteAllLines(project.Metfiles.ProfileFile, {"15 01 01 01 10.0 1 270.0 5.0", "15 01 01 02 10.0 1 270.0 5.0"})
        Return project
    End Function

    ''' <summary>
    ''' Writes the input as the Save button does, then runs AERMOD as the Run button's task does.
    ''' </summary>
    Private Shared Sub RunAermod(project As AusModProject, projectFile As String)
        ' The input name is the project path with ".xml" replaced, so site.xml becomes site.inp in
        ' the same folder.
        File.WriteAllText(projectFile.Replace(".xml", ".inp"), InputGenerator.AusModProjectScript.GenerateScript(project, projectFile, "Tester"))
        ' The outer wrapper fails the test after 20 s if the run shows a message box. The inner
        ' one puts the cmd folder on PATH only while the form runs.
        WithoutMessageBox(
            Sub()
                InOutputFolder(
                    Sub()
                        Using form As New frmRUN(project, projectFile)
                            ' The paths the Run button sets for the chosen version.
                            SetField(form, "m_sourceAermodExecutablePath", Path.Combine(Environment.CurrentDirectory, "AERMOD", "aermod_" & project.ModelSetup.AermodVersion & ".exe"))
                            ' This is the executable's copy in the project folder. The first test
                            ' checks that the file no longer exists once the run has finished.
                            SetField(form, "m_aermodExecutablePath", Path.Combine(Path.GetDirectoryName(projectFile), "aermod.exe"))
                            ' RunAermod is called directly, so the run happens on this thread and
                            ' completes before the Using block disposes the form.
                            Invoke(form, "RunAermod")
                        End Using
                    End Sub)
            End Sub)
    End Sub

    <Fact>
    Public Sub AermodRunWritesAPlotFileRowForEveryReceptor()
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim project = SmallProject(projectFile)

        RunAermod(project, projectFile)

        ' Success is judged by the program's text as cmd.exe passes it on.
        Dim output = GetType(frmRUN).GetField("m_processOutput", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing).ToString()
        ' m_processOutput is a shared field, so it is read with Nothing as the target. It holds
        ' the program's text as cmd.exe relayed it.
        Assert.Contains(frmRUN.SuccessText, output)
        Dim folder = Path.GetDirectoryName(projectFile)
        ' ActualFilename is taken as relative to the project folder, which is where the run writes
        ' its plot file.
        Dim points = PlotFileReader.ReadPlotFile(Path.Combine(folder, project.OutputSpecification.PlotFileWith9Highest.ActualFilename))
        ' The expected count is 26: 5 × 5 grid nodes plus the one discrete receptor.
        Assert.Equal(26, points.Count)
        ' Only the RGCART rows are counted here. Twenty-five distinct (X, Y) pairs means each node
        ' of the grid appears exactly once.
        Assert.Equal(25, points.Where(Function(p) p.NetId = "RGCART").Select(Function(p) Tuple.Create(p.X, p.Y)).Distinct().Count())
        Dim highest = points.OrderByDescending(Function(p) p.Concentration).First()
        Assert.Equal(Tuple.Create(1000.0, 2000.0), Tuple.Create(highest.X, highest.Y))
        Assert.True(File.Exists(Path.Combine(folder, project.OutputSpecification.OutputFileWith100Table.ActualFilename)))
        ' The executable copied into the project folder must have been removed by the run.
        Assert.False(File.Exists(Path.Combine(folder, "aermod.exe")))
    End Sub

    <Fact>
    Public Sub DiscreteReceptorResultsTakeTheReceptorsRowOfEachPlotFile()
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim project = SmallProject(projectFile)
        ' On a grid node, so two rows of each plot file match it.
        project.DiscreteReceptors.DiscreteGrids(0).Axis1 = 1100
        project.DiscreteReceptors.DiscreteGrids(0).Axis2 = 2000
        RunAermod(project, projectFile)
        Dim plotFile = project.OutputSpecification.PlotFileWith9Highest.ActualFilename
        ' Two rows share (1100, 2000), one from the grid and one from the discrete net. First
        ' takes whichever comes first in the file, and the CSV is expected to carry that row's
        ' value.
        Dim receptorPoint = PlotFileReader.ReadPlotFile(Path.Combine(Path.GetDirectoryName(projectFile), plotFile)).First(Function(p) p.X = 1100 And p.Y = 2000)
        ' Added after the run: a receptor off every plot point, and a polar one whose source is gone.
        project.DiscreteReceptors.DiscreteGrids.Add(New DiscreteGrid With {.GridId = "DR2", .Axis1 = 5000, .Axis2 = 5000, .ReceptorType = DiscreteReceptorType.Cartesian, .IsActive = True})
        ' GridId "STK9" names no source in the project. The expected CSV below therefore has no
        ' row for this receptor at all.
        project.DiscreteReceptors.DiscreteGrids.Add(New DiscreteGrid With {.GridId = "STK9", .Axis1 = 100, .Axis2 = 90, .ReceptorType = DiscreteReceptorType.Polar, .IsActive = True})

        WithoutMessageBox(
            Sub()
                ' The results viewer is closed as soon as it shows.
                Dim closer As New Timer With {.Interval = 100}
                ' A Windows Forms timer ticks only while its thread pumps messages, so the closer
                ' acts while ViewDiscreteReceptors has the viewer open. ToList copies OpenForms
                ' first, because closing a form changes that collection.
                AddHandler closer.Tick, Sub() System.Windows.Forms.Application.OpenForms.OfType(Of DiscreteReceptorFileViewer)().ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                ' This is a new form over the edited project, so the receptors read are the three
                ' now in the project. The plot file is the one left by the run above.
                Using form As New frmRUN(project, projectFile)
                    form.ViewDiscreteReceptors()
                End Using
                closer.Stop()
            End Sub)

        Dim lines = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(projectFile), "DR_Results.csv"))
        ' The header holds the plot file's name. DR1 takes its row's concentration in default
        ' Double text. DR2, which matches no plot point, gets an empty value.
        Assert.Equal({"ID," & plotFile, "DR1," & receptorPoint.Concentration, "DR2,"}, lines)
    End Sub

    <Fact>
    Public Sub PlotViewContoursThePlotFileAndWritesTheSurferGrid()
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim project = SmallProject(projectFile)
        ' The emission factor is raised from 1 to 2000 so that the peak falls in the range checked
        ' below.
        project.Sources(0).ConstantEmissionFactor = 2000
        RunAermod(project, projectFile)
        Dim plotFile = Path.Combine(Path.GetDirectoryName(projectFile), project.OutputSpecification.PlotFileWith9Highest.ActualFilename)
        Dim highest = PlotFileReader.ReadPlotFile(plotFile).Max(Function(p) p.Concentration)
        ' Above 10000, within the form's limit of 100000.
        Assert.InRange(highest, 10000, 100000)

        WithoutMessageBox(
            Sub()
                Using form As New frmPlotFiles(project, projectFile)
                    ' The Load handler is called by hand because the form is never shown.
                    Invoke(form, "frmPlotFiles_Load")
                    Dim list = Find(Of ListBox)(form, "plotFileListBox")
                    ' Exactly one plot file, the one from this run, is expected in the list.
                    Assert.Equal({Path.GetFileName(plotFile)}, list.Items.Cast(Of String)())
                    list.SelectedIndex = 0
                    ' What the view's timer does once the gridding has finished.
                    Dim view = Find(Of PlotFileViewControl)(form, "PlotFileViewControl1")
                    ' CheckThread is called directly, so the test does not wait on the view's
                    ' timer.
                    view.CheckThread()

                    ' The contour maximum offered by the form must lie between half the plot
                    ' file's peak and the peak itself.
                    Assert.InRange(CDbl(Find(Of NumericUpDown)(view, "numMaxZ").Value), highest / 2, highest)
                    Assert.True(PlotFileViewControl.ContourGetPolylinesCount() > 0)
                End Using
            End Sub)
        Dim grid = File.ReadAllLines(Path.ChangeExtension(plotFile, ".GRD"))
        ' This is the Surfer ASCII header: the tag, then columns and rows (5 5), then the X range
        ' and the Y range. With 5 lines at 100 m, X runs from 800 to 800 + 4 × 100 = 1200, and Y
        ' from 1800 to 2200.
        Assert.Equal({"DSAA", "5 5", "800 1200", "1800 2200"}, grid.Take(4))
    End Sub

    <Fact>
    Public Sub BpipRunWritesTheDownwashLinesOfTheWakeAffectedStack()
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim folder = Path.GetDirectoryName(projectFile)
        Dim project = SmallProject(projectFile)
        Dim tier As New BuildingTier With {.Height = 15}
        ' The tier's footprint is a 20 m square from (1010, 1990) to (1030, 2010), just east of
        ' the stack at (1000, 2000).
        tier.Corners.AddRange({New BuildingCorner With {.X = 1010, .Y = 1990}, New BuildingCorner With {.X = 1030, .Y = 1990},
                               New BuildingCorner With {.X = 1030, .Y = 2010}, New BuildingCorner With {.X = 1010, .Y = 2010}})
        project.BuildingInfo.Buildings.Add(New Building With {.BuildingId = "B1"})
        project.BuildingInfo.Buildings(0).Tiers.Add(tier)

        ' With terrain, the run asks nothing of buildings on a zero base.
        project.ModelControl.TerrainType = TerrainTypes.Elevated

        WithoutMessageBox(
            Sub()
                Using form As New frmSO_BldInfo(project, projectFile)
                    ' Run from the project folder, as after a file dialog; the success box is closed as it shows.
                    Dim answer As New Timer With {.Interval = 100}
                    ' Every tick closes all forms open at that moment. The form under test is
                    ' never shown, so it is not in OpenForms.
                    AddHandler answer.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(f) f.Close())
                    answer.Start()
                    InOutputFolder(
                        Sub()
                            ' This is set inside InOutputFolder so the cmd folder stays on PATH
                            ' while relative files resolve in the project folder. InOutputFolder's
                            ' Finally restores the directory it saved.
                            Environment.CurrentDirectory = folder
                            Invoke(form, "btnRunBPIP_Click")
                        End Sub)
                    answer.Stop()
                    ' The active check box must be enabled once BPIP has run.
                    Assert.True(Find(Of CheckBox)(form, "activeCheckBox").Enabled)
                End Using
            End Sub)

        ' The run itself has switched the building information on.
        Assert.True(project.BuildingInfo.IsActive)
        Dim lines = BpipReader.ReadBpipOutput(Path.Combine(folder, frmSO_BldInfo.BpipOutputFilename))
        ' Distinct keeps the keywords in the order they first appear, so they must come in exactly
        ' this order.
        Assert.Equal({"BUILDHGT", "BUILDWID", "BUILDLEN", "XBADJ", "YBADJ"}, lines.Select(Function(l) l.Split(" "c)(0)).Distinct())
        Assert.Equal(30, lines.Count)
        ' The keyword lines are padded with several spaces. RemoveEmptyEntries removes the empty
        ' tokens so that index 1 is the source ID.
        Assert.All(lines, Sub(l) Assert.Equal("STK1", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(1)))
        ' The first line, a BUILDHGT line, carries the tier's 15 m height written with two
        ' decimals.
        Assert.Contains("15.00", lines(0))
    End Sub

    <Fact>
    Public Sub AermapRunWritesElevationsBackIntoSourcesBuildingsAndReceptors()
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim project = SmallProject(projectFile)
        project.DomainInfo.Latitude = -37.8
        project.DomainInfo.Longitude = 144.96
        project.BuildingInfo.Buildings.Add(New Building With {.BuildingId = "B1"})
        Dim terrain = project.TerrainInfo
        ' The terrain comes from one user file. Its grid has 5 × 4 points at 100 m in X and 200 m
        ' in Y.
        terrain.DataFileType = DataFileTypes.UserSpecified
        ' The data lie in the project folder, where the run leaves them.
        terrain.DataFolder = Path.GetDirectoryName(projectFile)
        terrain.UserDataFile = "hill.DEM"
        terrain.NumGridPointsX = 5 : terrain.NumGridPointsY = 4
        terrain.GridSpacingX = 100 : terrain.GridSpacingY = 200

        WithoutMessageBox(
            Sub()
                Using form As New frmTerrain(project, projectFile, False)
                    ' What Process does before it opens the AERMAP form.
                    Invoke(form, "UpdateModelFromFields")
                    ' The south-west corner is read only after UpdateModelFromFields has set it.
                    ' Every position below is counted from this corner.
                    Dim x0 = terrain.GridSWCornerX, y0 = terrain.GridSWCornerY
                    Assert.Equal(Enumerable.Range(0, 5).Select(Function(i) x0 + 100.0 * i), project.ModelGrids.RegularCartesianGrid.XAxis.ActualGridLines)
                    Assert.Equal(Enumerable.Range(0, 4).Select(Function(j) y0 + 200.0 * j), project.ModelGrids.RegularCartesianGrid.YAxis.ActualGridLines)
                    ' A data point at each grid node, 10 m higher per column and 1 m per row.
                    File.WriteAllLines(Path.Combine(terrain.DataFolder, "hill.DEM"),
                        From j In Enumerable.Range(0, 4) From i In Enumerable.Range(0, 5) Select String.Format("{0} {1} {2}", x0 + 100 * i, y0 + 200 * j, 10 * i + j))
                    ' The source is on node i = 1, j = 2, so its expected height is 10 × 1 + 2 =
                    ' 12. That is the ZCoord checked at the end.
                    project.Sources(0).Xcoord = x0 + 100 : project.Sources(0).YCoord = y0 + 400
                    Dim receptor = project.DiscreteReceptors.DiscreteGrids(0)
                    ' The receptor is on node i = 3, j = 1, so its expected height is 10 × 3 + 1 =
                    ' 31.
                    receptor.Axis1 = x0 + 300 : receptor.Axis2 = y0 + 200

                    ' The AERMAP input is written as Process writes it before the run form opens.
                    File.WriteAllText(Path.Combine(Path.GetDirectoryName(projectFile), frmRUNAermap.AermapInputFilename),
                        InputGenerator.AermapPathway.GenerateScript(terrain, project.DomainInfo, False, project.Sources, project.ModelGrids, project.DiscreteReceptors, projectFile).ToString())
                    ' An empty BPIP output file is put in place. The test checks that it still
                    ' exists after ProcessComplete.
                    File.WriteAllText(Path.Combine(Path.GetDirectoryName(projectFile), frmSO_BldInfo.BpipOutputFilename), "")
                    Using aermap As New frmRUNAermap(project, projectFile, False)
                        ' The run goes through InOutputFolder so that the program started by
                        ' cmd.exe is found through the cmd folder on PATH.
                        InOutputFolder(Sub() Invoke(aermap, "RunAermap"))
                        ' What the task does last; its success box is closed as it shows.
                        Dim answer As New Timer With {.Interval = 100}
                        AddHandler answer.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(f) f.Close())
                        answer.Start()
                        Invoke(aermap, "ProcessComplete")
                        answer.Stop()
                        ' The user data file must still be present in the project folder after the
                        ' run.
                        Assert.True(File.Exists(Path.Combine(terrain.DataFolder, "hill.DEM")))
                        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(projectFile), frmSO_BldInfo.BpipOutputFilename)))
                        Invoke(aermap, "btnViewTerrain_Click")
                    End Using
                    ' The View Terrain button has opened the terrain plot beside the form.
                    System.Windows.Forms.Application.OpenForms.OfType(Of frmViewTerrain)().Single().Close()

                    Dim grid = TerrainFileReader.ReadTerrainFile(projectFile.Replace(".xml", ".REL"))
                    ' The expected count is 20, one point per node of the 5 × 4 grid.
                    Assert.Equal(20, grid.Count)
                    ' The node at i = 3, j = 2 has height 10 × 3 + 2 = 32.
                    Assert.Equal(32.0, grid.Single(Function(p) p.X = x0 + 300 And p.Y = y0 + 400).Concentration)
                    ' The SOU output must hold exactly one line, for STK1 as a POINT source.
                    Assert.Equal("LOCATION STK1 POINT", String.Join(" ", SouReader.ReadSouOutput(projectFile.Replace(".xml", ".SOU")).Single().Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Take(3)))
                    Assert.Equal({"DSAA", "5 4"}, File.ReadAllLines(projectFile.Replace(".xml", ".GRD")).Take(2))

                    ' These three calls copy the AERMAP results back into the model: first the
                    ' source heights, then the receptors, then the building base.
                    Invoke(form, "UpdatePointSourceHeights", False)
                    Invoke(form, "UpdateDiscreteReceptors")
                    Invoke(form, "UpdateBuildingBaseHeight")
                    Assert.Equal(12.0, project.Sources(0).ZCoord)
                    Assert.Equal(31.0, receptor.Z)
                    ' The building is expected to get the same 12 m base as the source on node (1,
                    ' 2).
                    Assert.Equal(12.0, project.BuildingInfo.Buildings(0).Base)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub AusplumeRunWritesTheOutputAndConcentrationFiles()
        Dim projectFile = Path.Combine(TempFolder(), "site.xml")
        Dim folder = Path.GetDirectoryName(projectFile)
        Dim project = SmallProject(projectFile)
        Dim metFile = Path.Combine(folder, "site.met")
        ' The met file holds two hourly lines, matching the two hours in the AERMOD met files.
        File.WriteAllLines(metFile, {"15 01 01 01 270 5.0 10.0 D 800", "15 01 01 02 270 5.0 10.0 D 800"})

        WithoutMessageBox(
            Sub()
                Using form As New frmRUNAusplume(project, projectFile)
                    ' The run reads the met file path from this box. The configuration below takes
                    ' the same path, plus output names from the form's defaults.
                    Find(Of TextBox)(form, "metFileTextbox").Text = metFile
                    ' The configuration the Save button writes, with the form's default output names.
                    AusplumeConfigWriter.WriteAusplumeFile(projectFile.Replace(".xml", ".cfg"), project, Path.Combine(folder, Find(Of TextBox)(form, "outputFileText").Text),
                                                           metFile, Path.Combine(folder, Find(Of TextBox)(form, "concentrationFileText").Text), projectFile)
                    ' The Run button's task shows its progress through Invoke, on the form's window.
                    form.Show()
                    ' The form is shown before the run because the task updates it through
                    ' Control.Invoke. Invoke needs the form's window handle and waits until this
                    ' thread processes the call.
                    InOutputFolder(
                        Sub()
                            ' The click only starts the task. The abort button is visible while
                            ' the task runs.
                            Invoke(form, "runBtn_Click")
                            Assert.True(Find(Of Button)(form, "abortButton").Visible)
                            ' Pumping messages lets the task's Invoke calls complete. Blocking
                            ' here instead would stall both threads until WithoutMessageBox's 20 s
                            ' limit failed the test.
                            While Not Find(Of Button)(form, "runBtn").Enabled
                                System.Windows.Forms.Application.DoEvents()
                            End While
                        End Sub)
                End Using
            End Sub)

        ' No error file may be left behind after the run.
        Assert.False(File.Exists(Path.Combine(folder, frmRUNAusplume.AusplumeErrorFile)))
        ' The output file must carry the project title set in SmallProject.
        Assert.Contains("Run jobs", File.ReadAllText(Path.Combine(folder, "AUSPLUME.TXT")))
        Dim concentrations = File.ReadAllLines(Path.Combine(folder, "AUSPLUME.DAT"))
        Assert.Equal(27, concentrations.Length)
        ' The discrete receptor's row begins with its coordinates in fixed-width columns with
        ' three decimals.
        Assert.Contains(concentrations, Function(l) l.StartsWith("      1150.000      2050.000"))
        ' The launcher copied for the run must have been removed again.
        Assert.False(File.Exists(Path.Combine(folder, "LaunchAusplume.exe")))
    End Sub
End Class
