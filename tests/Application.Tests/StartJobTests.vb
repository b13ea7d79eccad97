Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Runs the forms' own handlers, as their buttons do, behind the registration check: the forms are
''' created with a project, never through the main window's start-up.
''' </summary>
Friend Module FormRunner
    ''' <summary>
    ''' Controls.Find with True searches every nested container. Single throws when the name matches
    ''' no control or more than one. DirectCast throws when the control is not of type T.
    ''' </summary>
    Function Find(Of T As Control)(form As Control, name As String) As T
        Return DirectCast(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>
    ''' Calls a private method of the form (its click handlers take sender and e).
    ''' </summary>
    Function Invoke(target As Object, method As String, ParamArray args As Object()) As Object
        ' A private method of a base class is not returned by GetMethod on a derived type. The
        ' loop therefore asks each type in turn for its own declared methods, starting from the
        ' runtime type. If no type declares the name, the walk passes Object and the next call on
        ' Nothing throws.
        Dim type = target.GetType()
        Dim info As MethodInfo = Nothing
        While info Is Nothing
            info = type.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            type = type.BaseType
        End While
        ' Only when no arguments are given and the method takes two are (target, EventArgs.Empty)
        ' passed as sender and e. For example, Invoke(form, "ButOK_Click") calls ButOK_Click(form,
        ' EventArgs.Empty). Any other call passes args unchanged.
        Return info.Invoke(target, If(args.Length = 0 AndAlso info.GetParameters().Length = 2, {target, EventArgs.Empty}, args))
    End Function

    Function TempFolder() As String
        ' GetRandomFileName gives each test its own new folder under the temp path, so tests do
        ' not read each other's files.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Runs the job on its own thread, so a message box that the job should not show fails the
    ''' test instead of blocking it.
    ''' </summary>
    Sub WithoutMessageBox(job As Action)
        ' The worker stores its exception here so that it can be rethrown on the test thread.
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         job()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub) With {.IsBackground = True}
        ' Windows Forms and its dialogs need a single-threaded apartment. The apartment state must
        ' be set before Start.
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        ' Join returns False after 20000 ms. The job's thread is then left running while the test
        ' fails with this message.
        Assert.True(worker.Join(20000), "A message box was shown.")
        ' Capture and Throw rethrow the worker's exception with its original stack trace, rather
        ' than wrapping it.
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub
End Module

Public Class StartJobTests

    <Fact>
    Public Sub NewProjectIsSavedAsLocationNameXmlAndOpensTheDomainForm()
        Dim folder = TempFolder()
        WithoutMessageBox(
            Sub()
                Using form As New frmStart()
                    ' The location and the name make up the project file path, folder\site.xml.
                    Find(Of TextBox)(form, "txtProjectLocation").Text = folder
                    Find(Of TextBox)(form, "txtProjectName").Text = "site"
                    Invoke(form, "ButOK_Click")

                    Assert.Equal(FormResult.Ok, form.Result)
                    Assert.Equal(Path.Combine(folder, "site.xml"), form.CurrentProjectFilename)
                    ' The form's in-memory project keeps ShowDomainFormOnStart set to True.
                    Assert.True(form.CurrentProject.ShowDomainFormOnStart)
                End Using
            End Sub)
        Dim saved = ProjectFactory.LoadProject(Path.Combine(folder, "site.xml"))
        Assert.Equal("RGCART", saved.ModelGrids.RegularCartesianGrid.GridId)
        ' The project reloaded from disk has the flag False, unlike the in-memory project checked
        ' above.
        Assert.False(saved.ShowDomainFormOnStart)
    End Sub

    <Fact>
    Public Sub ExistingProjectIsSavedUnderTheNewNameWithABackup()
        Dim folder = TempFolder()
        Dim original As New AusModProject()
        original.ModelControl.SimulationTitle1 = "Existing run"
        ProjectFactory.SaveProject(original, Path.Combine(folder, "site.xml"))

        WithoutMessageBox(
            Sub()
                Using form As New frmStart()
                    Find(Of RadioButton)(form, "existingModelButton").Checked = True
                    Dim recent = Find(Of ListBox)(form, "recentAermodFilesList")
                    recent.Items.Add(Path.Combine(folder, "site.xml"))
                    ' Selecting the recent file fills the name box with the file name minus its
                    ' extension.
                    recent.SelectedIndex = 0
                    Assert.Equal("site", Find(Of TextBox)(form, "txtProjectName").Text)
                    Find(Of TextBox)(form, "txtProjectName").Text = "site2"
                    ' OK with a changed name saves the project under site2.xml and writes one
                    ' backup.
                    Invoke(form, "ButOK_Click")
                    Assert.Equal(Path.Combine(folder, "site2.xml"), form.CurrentProjectFilename)
                End Using
            End Sub)

        Assert.Equal("Existing run", ProjectFactory.LoadProject(Path.Combine(folder, "site2.xml")).ModelControl.SimulationTitle1)
        ' Single requires ConfigHistory to hold exactly one file, the backup named after the new
        ' project.
        Dim backup = Directory.GetFiles(Path.Combine(folder, "ConfigHistory")).Single()
        Assert.StartsWith("site2_backup_", Path.GetFileName(backup))
    End Sub

    ''' <summary>
    ''' Both imports open a file dialog before they read; this takes over below it: the same reader,
    ''' then the start form's PopulateCurrentProject and OK with the name each import passes.
    ''' </summary>
    <Fact>
    Public Sub ImportedAusplumeAndAermodProjectsAreSavedBesideTheirInput()
        Dim folder = TempFolder()
        Dim cfg = Path.Combine(folder, "run.cfg")
        File.WriteAllLines(cfg, {"AUSPLUME 5", "{Plume run}", "{true grams/second microgram/m3 0 false x}", "{1}", "{-}",
            "{0}", "{1}", "{-}", "{0}", "{S1 1 100 200 0}", "{20 1.5}", "{400 10 0 0}", "{1 grams/second}", "{2.5}",
            "{1 0}", "{1 3 3 0}", "{0 100 200}", "{0 50 100}", "{met.met}", "{station}", "{1 0 0 0 0 0 0 1 0 0 0 1}",
            "{-}", "{-}", "{-}", "{-}", "{-}", "{-}", "{false 0 0 0 0}"})
        Dim inp = Path.Combine(folder, "other.inp")
        File.WriteAllLines(inp, {"CO STARTING", "   TITLEONE Aermod run", "   MODELOPT DFAULT CONC FLAT", "CO FINISHED",
            "SO STARTING", "   LOCATION STK9 POINT 10 20 0", "   SRCPARAM STK9 1.5 30 400 12 2", "   BACKGRND HOURLY bg.dat", "SO FINISHED"})

        ' Each tuple holds the radio button, the input to read and the name passed to
        ' PopulateCurrentProject. The AUSPLUME import passes its own .cfg path, and the project is
        ' saved beside it as run.xml.
        For Each imported In {Tuple.Create("rbtnAusplume", cfg, cfg), Tuple.Create("rbtnAermod", inp, Path.Combine(folder, "other_imported.xml"))}
            WithoutMessageBox(
                Sub()
                    Using form As New frmStart()
                        Find(Of RadioButton)(form, imported.Item1).Checked = True
                        Dim project = If(imported.Item1 = "rbtnAusplume", AusplumeConfigReader.ReadAusplumeFile(imported.Item2),
                                         GenericAermodReader.ReadGenericAermodFile(imported.Item2))
                        ' The project read above is put where the import leaves it, because the
                        ' file dialog step is skipped.
                        GetType(frmStart).GetField("m_currentProject", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, project)
                        Invoke(form, "PopulateCurrentProject", imported.Item3)
                        Invoke(form, "ButOK_Click")
                    End Using
                End Sub)
        Next

        Assert.Equal("Plume run", ProjectFactory.LoadProject(Path.Combine(folder, "run.xml")).ModelControl.SimulationTitle1)
        Dim aermod = ProjectFactory.LoadProject(Path.Combine(folder, "other_imported.xml"))
        Assert.Equal("STK9", aermod.Sources.Single().ID)
        ' The AERMOD input's BACKGRND HOURLY line is expected to load as a Variable background.
        Assert.Equal(ModelBackgroudType.Variable, aermod.ModelControl.BackgroundType)
        ' Neither import writes a backup, unlike the rename in the previous test.
        Assert.False(Directory.Exists(Path.Combine(folder, "ConfigHistory")))
    End Sub

    <Fact>
    Public Sub MainWindowHandsTheProjectToItsFormsAndSavesOrReloadsIt()
        Dim filename = Path.Combine(TempFolder(), "site.xml")
        Dim project As New AusModProject()
        project.ModelControl.OutputType = ModelOutputType.Deposition
        ' 0.6 + 0.3 + 0.1 is 0.9999999999999999 in doubles; written as MASSFRAX it is 1.000.
        Dim stack As New PointSource With {.ID = "PS01", .GravitationalSettings = New List(Of GravitationalSetting)}
        For Each fraction In {0.6, 0.3, 0.1}
            stack.GravitationalSettings.Add(New GravitationalSetting With {.MassFraction = fraction})
        Next
        ' Init is called only after the three settings have been added.
        stack.Init()
        project.Sources.Add(stack)
        ProjectFactory.SaveProject(project, filename)
        Using main As New talriRel()
            Dim field = Function(name As String) GetType(talriRel).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
            field("m_currentProject").SetValue(main, project)
            field("m_currentProjectFilename").SetValue(main, filename)
            ' RecreateForms builds the child forms around the project now in m_currentProject.
            ' Assert.Same checks that the form is given that instance, not a copy.
            Invoke(main, "RecreateForms")
            Dim modelControl = DirectCast(field("m_modelControlForm").GetValue(main), frmCO)
            Assert.Same(project, modelControl.CurrentAusModProject)
            ' The label is expected to read "Yes" for a stack whose fractions sum to
            ' 0.9999999999999999 as doubles.
            Assert.Equal("Yes", Find(Of Label)(main, "c_psdLabel").Text)

            project.ModelControl.SimulationTitle1 = "Saved"
            ' With Ok, the edited title is written to the file.
            Invoke(main, "SaveOrReloadCurrentProject", FormResult.Ok)
            project.ModelControl.SimulationTitle1 = "Dropped"
            ' With Cancel, the file is reloaded, so the unsaved "Dropped" title is lost.
            Invoke(main, "SaveOrReloadCurrentProject", FormResult.Cancel)
            Dim reloaded = DirectCast(field("m_currentProject").GetValue(main), AusModProject)
            Assert.Equal("Saved", reloaded.ModelControl.SimulationTitle1)
            ' After the reload, the child forms are handed the new project object.
            Assert.Same(reloaded, DirectCast(field("m_modelControlForm").GetValue(main), frmCO).CurrentAusModProject)
        End Using
    End Sub

    <Fact>
    Public Sub TerrainProcessingWithBuildingBaseUpdateOpensTheBuildingFormWithTheNewBases()
        Dim filename = Path.Combine(TempFolder(), "site.xml")
        Dim project As New AusModProject()
        project.BuildingInfo.Buildings.Add(New Building With {.BuildingId = "B1"})
        ProjectFactory.SaveProject(project, filename)
        Dim shownBase As Object = Nothing
        WithoutMessageBox(
            Sub()
                Using main As New talriRel()
                    Dim field = Function(name As String) GetType(talriRel).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic)
                    field("m_currentProject").SetValue(main, project)
                    field("m_currentProjectFilename").SetValue(main, filename)
                    Invoke(main, "RecreateForms")
                    ' Each dialog the menu opens is answered as it shows: the terrain form updates the
                    ' base and closes with OK, the building form is read, the next-step prompt closed.
                    Dim answer As New System.Windows.Forms.Timer With {.Interval = 100}
                    AddHandler answer.Tick,
                        Sub()
                            ' ToList copies OpenForms so that forms can be closed while looping.
                            For Each form In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
                                If TypeOf form Is frmTerrain Then
                                    Dim terrain = DirectCast(form, frmTerrain)
                                    terrain.CurrentAusModProject.BuildingInfo.Buildings(0).Base = 12
                                    terrain.updateBuildingBaseCheckbox.Checked = True
                                    ' The terrain form is given base 12, the base update is
                                    ' checked, and it is set to close with OK. The building form
                                    ' should then open with that base.
                                    terrain.Result = FormResult.Ok
                                ElseIf TypeOf form Is frmSO_BldInfo Then
                                    ' Column 1 of the first row is read before the building form
                                    ' is closed.
                                    shownBase = Find(Of DataGridView)(form, "GridBuildings").Rows(0).Cells(1).Value
                                ElseIf Not TypeOf form Is Global.Utilities.MsgBox Then
                                    ' Forms of other types are left open. Only the terrain form,
                                    ' the building form and message boxes are closed.
                                    Continue For
                                End If
                                form.Close()
                            Next
                        End Sub
                    answer.Start()
                    ' The click returns only after every dialog it opened has closed, so the timer
                    ' can then be stopped.
                    Invoke(main, "TerrainProcessingToolStripMenuItem_Click")
                    answer.Stop()
                End Using
            End Sub)
        ' The building form must have shown the 12 m base set in the terrain form.
        Assert.Equal(12.0, CDbl(shownBase))
    End Sub

    <Fact>
    Public Sub RegistrationDialogKeepsOkDisabledForAWrongSerial()
        ' The test runs on the test thread without WithoutMessageBox, so it expects no dialog from
        ' Load or from typing.
        Using form As New frmRegistration()
            Invoke(form, "frmRegistration_Load")
            Find(Of TextBox)(form, "nameText").Text = "Someone"
            ' A 40-character serial, 32 letters followed by 8 digits. The OK button must stay
            ' disabled for it.
            Find(Of TextBox)(form, "serialNumberText").Text = New String("A"c, 32) & "20991231"
            Assert.False(Find(Of Button)(form, "ButOK").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub WindowsMenuOpensAndClosesChildWindowsAndStartExitClosesTheMainWindow()
        Using main As New talriRel()
            Invoke(main, "ShowNewForm")
            Invoke(main, "ShowNewForm")
            ' The sort makes the check independent of the order of MdiChildren. Two calls give
            ' windows numbered 1 and 2.
            Assert.Equal({"Window 1", "Window 2"}, main.MdiChildren.Select(Function(f) f.Text).OrderBy(Function(t) t))
            Invoke(main, "CloseAllToolStripMenuItem_Click")
            Assert.Empty(main.MdiChildren)
            ' Exit closes the main window, which leaves it disposed before the Using block ends.
            Invoke(main, "ExitToolStripMenuItem_Click")
            Assert.True(main.IsDisposed)
        End Using
    End Sub

End Class
