Imports System.Windows.Forms
Imports InputGenerator

''' <summary>
''' The editor forms the main window opens with the current project: each writes its controls into
''' that project on OK.
''' </summary>
Public Class EditorJobTests

    <Fact>
    Public Sub DomainAndReceptorAddressGeocodeToTheSameUtmPoint()
        Dim project As New AusModProject()
        Dim folder = TempFolder()
        Dim receptor As frmDR_Address = Nothing
        WithoutMessageBox(
            Sub()
                Using domain As New frmTerrain(project, Path.Combine(folder, "site.xml"), True)
                    ' The address box takes a "lat,lon" pair, and the same text goes into the
                    ' receptor dialog, so both must resolve to one UTM point.
                    Find(Of TextBox)(domain, "addressNumberText").Text = "-31.95,115.86"
                    Invoke(domain, "addressUpdateBtn_Click")
                    Invoke(domain, "ButOK_Click")
                    Assert.Equal(FormResult.Ok, domain.Result)
                End Using
                ' The receptor dialog is kept in a variable outside the block so its numeric boxes
                ' can be compared with the domain afterwards.
                receptor = New frmDR_Address()
                Find(Of TextBox)(receptor, "addressNumberText").Text = "-31.95,115.86"
                Invoke(receptor, "addressUpdateBtn_Click")
            End Sub)

        With project.DomainInfo
            Assert.Equal({-31.95, 115.86}, {.Latitude, .Longitude})
            ' Zone = floor((115.86 + 180) / 6) + 1 = floor(49.31) + 1 = 50, the zone spanning 114
            ' to 120 degrees east.
            Assert.Equal(50, .UTMZone)
            Assert.Equal(GridCoordinateZone.UTM, .CoordinateZone)
            ' The regular grid's centre X holds the domain easting rounded to an integer by CInt.
            Assert.Equal(CInt(.Easting), project.ModelGrids.RegularCartesianGrid.ComputationalDomain.GridCentreX)
            ' The receptor dialog's easting and northing must match the domain's to three decimal
            ' places.
            Assert.Equal(.Easting, Find(Of NumericUpDown)(receptor, "numEasting").Value, 3)
            Assert.Equal(.Northing, Find(Of NumericUpDown)(receptor, "numNorthing").Value, 3)
            Assert.Equal(.UTMZone, Find(Of NumericUpDown)(receptor, "numUtmZone").Value)
        End With
    End Sub

    <Fact>
    Public Sub ModelControlFormWritesItsFieldsAndReportsChangedAveragingTimes()
        Dim project As New AusModProject()
        ' The annual plot file is switched on first so that OK, which reports changed averaging
        ' times, can be seen switching it off.
        project.OutputSpecification.PlotFileWithPeriodAnnual.IsEnabled = True
        WithoutMessageBox(
            Sub()
                Using form As New frmCO(project, "site.xml")
                    Find(Of TextBox)(form, "title1Text").Text = "Stack study"
                    ' The 24-hour period is added beside the 1-hour one, which stays set as the
                    ' first assertion below shows.
                    Find(Of CheckBox)(form, "hour24CheckBox").Checked = True
                    Find(Of ComboBox)(form, "pollutantCombo").SelectedItem = "Other"
                    ' Index 2 is kilograms per hour, as the EmissionRateUnit assertion shows.
                    Find(Of ComboBox)(form, "emissionRateUnitsCombo").SelectedIndex = 2
                    Invoke(form, "ButOK_Click")
                    Assert.Equal(FormResult.Ok, form.Result)
                    Assert.True(form.AveragingTimesChanged)
                End Using
            End Sub)

        With project.ModelControl
            Assert.Equal("Stack study", .SimulationTitle1)
            Assert.True(.IsPolutantPeriod1Hour And .IsPolutantPeriod24Hour)
            Assert.Equal(PollutantType.Other, .Pollutant)
            Assert.Equal(EmissionRateUnits.KgPerHour, .EmissionRateUnit)
            ' 277777.8 is 1e9 / 3600, the micrograms per second in one kilogram per hour.
            Assert.Equal(277777.8, .ConversionFactor)
        End With
        Assert.False(project.OutputSpecification.PlotFileWithPeriodAnnual.IsEnabled)
    End Sub

    <Fact>
    Public Sub MeteorologyFormGivesTheUpperAirStationTheSurfaceYear()
        Dim project As New AusModProject()
        Dim folder = TempFolder()
        ' The surface file has only a header line, and the profile file two hourly lines with no
        ' header.
        File.WriteAllText(Path.Combine(folder, "MySample.SFC"), "header" & vbLf)
        File.WriteAllLines(Path.Combine(folder, "MySample.PFL"), {"15 01 01 01 10.0 1 270.0 5.0", "15 01 01 02 10.0 1 270.0 5.0"})
        WithoutMessageBox(
            Sub()
                Using form As New frmME(project, Path.Combine(folder, "site.xml"))
                    Find(Of TextBox)(form, "surfaceFileTextbox").Text = Path.Combine(folder, "MySample.SFC")
                    Find(Of TextBox)(form, "profileFileTextbox").Text = Path.Combine(folder, "MySample.PFL")
                    Find(Of TextBox)(form, "surfaceStationNumberText").Text = "9021"
                    Find(Of TextBox)(form, "upperairStationNumberText").Text = "94610"
                    ' Only the surface year is set, yet the script must carry 2015 on the UAIRDATA
                    ' line as well as SURFDATA.
                    Find(Of NumericUpDown)(form, "surfaceStationYearNumeric").Value = 2015
                    Invoke(form, "ButOK_Click")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
            End Sub)

        Dim script = MeteorologyPathwayScript.GenerateScript(project.Metfiles, project.ModelSetup).ToString()
        Assert.Contains("SURFDATA 9021 2015", script)
        Assert.Contains("UAIRDATA 94610 2015", script)
        ' The profile file has no header line: its viewer shows every hour.
        Using viewer As New SurfaceProfileFileViewer(project.Metfiles.ProfileFile, SurfaceProfileFileType.ProfileFile)
            ' Two rows for the two lines in the file: neither is taken as a header.
            Assert.Equal(2, DirectCast(Find(Of DataGridView)(viewer, "DataGridView1").DataSource, System.Data.DataTable).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SourceFormsWriteTheirControlsKeepTheEmissionFileAndMoveTheLineStart()
        Dim folder = TempFolder()
        Dim project As New AusModProject()
        ' PS01 is marked as using a variable emission file, and that flag must survive the form's
        ' OK.
        Dim stack As New PointSource With {.ID = "PS01", .Height = 10, .Diameter = 1, .EmissionType = EmissionType.Variable, .VrbEmissionFile = True}
        ' PS02's exit velocity of 45 is the value the second form cannot show, which is why
        ' selecting it throws below.
        Dim fast As New PointSource With {.ID = "PS02", .Height = 10, .Diameter = 1, .Velocity = 45}
        Dim road As New LineSource With {.ID = "LS01", .LineWidth = 5}
        ' The line ends at (100, 0); the line form later moves only its start.
        road.Point2 = New Coordinate(100, 0)
        For Each source As Source In {stack, fast, road}
            source.Init()
            project.Sources.Add(source)
        Next

        WithoutMessageBox(
            Sub()
                ' With no selection change, the edits land on PS01, the first source, as the
                ' assertions on stack at the end show.
                Using form As New frmSO_Point(project, Path.Combine(folder, "site.xml"))
                    Find(Of NumericUpDown)(form, "numHeight").Value = 35
                    Find(Of NumericUpDown)(form, "numX").Value = 1000
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
                ' A source beyond a control's range is not shown; the ID box still renames the one selected.
                Using form As New frmSO_Point(project, Path.Combine(folder, "site.xml"))
                    form.Show()
                    Dim list = Find(Of ListBox)(form, "ListPSources")
                    list.ClearSelected()
                    ' Selecting PS02 throws while its values are loaded, but the selection still
                    ' moves, so the ID typed next renames item 1.
                    Assert.ThrowsAny(Of ArgumentException)(Sub() list.SelectedIndex = 1)
                    Find(Of TextBox)(form, "txtSID").Text = "PS03"
                    Assert.Equal("PS03", list.Items(1))
                End Using
                ' Shown, the vertex grid has a current cell; numX and numY write the first vertex.
                Using form As New frmSO_Line(project, Path.Combine(folder, "site.xml"))
                    form.Show()
                    ' These set road.Point1 to (50, 20) and its X coordinate to 50, while Point2
                    ' stays at (100, 0).
                    Find(Of NumericUpDown)(form, "numX").Value = 50
                    Find(Of NumericUpDown)(form, "numY").Value = 20
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
                Using form As New frmSO_BLine(project, Path.Combine(folder, "site.xml"))
                    form.Show()
                    ' This adds the buoyant line source the rest of the block edits; it becomes
                    ' BLS01, as the BLS.DAT check shows.
                    Invoke(form, "AddSourceButtonClick")
                    Find(Of NumericUpDown)(form, "numX").Value = 50
                    Find(Of NumericUpDown)(form, "numY").Value = 20
                    ' The buoyancy follows each input, the ambient temperature last, past 99999.
                    Find(Of NumericUpDown)(form, "numBldLength").Value = 300
                    Find(Of NumericUpDown)(form, "numBldWidth").Value = 20
                    Find(Of NumericUpDown)(form, "numExitVelocity").Value = 10
                    Find(Of NumericUpDown)(form, "numExitTemp").Value = 100
                    Find(Of NumericUpDown)(form, "numAmbTemp").Value = 30
                    ' g·L·W·w·ΔT/Ts = 9.81·300·20·10·(100 − 30)/(100 + 273.15) ≈ 110416.7, above
                    ' 99999, checked to two decimal places.
                    Assert.Equal(9.81 * 300 * 20 * 10 * 70 / 373.15, CDbl(Find(Of NumericUpDown)(form, "numBuoyancyParameter").Value), 2)
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
            End Sub)

        Assert.Equal({1000.0, 35.0}, {stack.Xcoord, stack.Height})
        Assert.True(stack.VrbEmissionFile)
        ' PS.DAT is written in the project's folder, and its second line holds PS01 as ID, X 1000,
        ' Y 0, height 35 and diameter 1.
        Assert.StartsWith("PS01,1000,0,35,1,", File.ReadAllLines(Path.Combine(folder, "PS.DAT"))(1))
        Assert.Equal({50.0, 50.0, 20.0, 100.0}, {road.Xcoord, road.Point1.X, road.Point1.Y, road.Point2.X})
        ' LS.DAT and BLS.DAT likewise start their second line with the ID and the moved start (50,
        ' 20).
        Assert.StartsWith("LS01,50,20,", File.ReadAllLines(Path.Combine(folder, "LS.DAT"))(1))
        Assert.StartsWith("BLS01,50,20,", File.ReadAllLines(Path.Combine(folder, "BLS.DAT"))(1))
    End Sub

    <Fact>
    Public Sub VertexGridsKeepWhatIsTypedIntoThemAndAddAnotherSource()
        Dim folder = TempFolder()
        Dim project As New AusModProject()
        WithoutMessageBox(
            Sub()
                ' "Use the current source for the new one?" is answered No as it shows.
                Dim answer As New Timer With {.Interval = 100}
                ' On each tick every open form that is not a source form is closed, so the
                ' question box never blocks the test; the timer runs until stopped at the end.
                AddHandler answer.Tick, Sub() System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is frmSO_BaseSource).ToList().ForEach(Sub(f) f.Close())
                answer.Start()
                ' Both line-type forms go through the same steps, and each numbers its sources
                ' from 01.
                For Each form As frmSO_BaseSource In {New frmSO_Line(project, Path.Combine(folder, "site.xml")), New frmSO_BLine(project, Path.Combine(folder, "site.xml"))}
                    Using form
                        form.Show()
                        Dim grid = Find(Of DataGridView)(form, "LineVertices")
                        ' A line source needs a width.
                        Dim add = Sub()
                                      Invoke(form, "AddSourceButtonClick")
                                      If TypeOf form Is frmSO_Line Then Find(Of NumericUpDown)(form, "numWidth").Value = 5
                                  End Sub
                        ' The first source keeps its start at (0, 0), and only its end, columns 2
                        ' and 3, is typed.
                        add()
                        TypeCells(grid, 0, 2, "100", "50")
                        add()
                        ' The second source gets all four cells: start (200, 20) and end (300,
                        ' 80).
                        TypeCells(grid, 0, 0, "200", "20", "300", "80")
                        Invoke(form, "ButOK_Click_1")
                        Assert.Equal(FormResult.Ok, form.Result)
                    End Using
                Next
                Using form As New frmSO_Area(project, Path.Combine(folder, "site.xml"))
                    form.Show()
                    Invoke(form, "AddSourceButtonClick")
                    Find(Of NumericUpDown)(form, "numX").Value = 100
                    Find(Of NumericUpDown)(form, "numY").Value = 100
                    ' Three points are added, and the rows below are retyped out of order.
                    For i = 1 To 3
                        Invoke(form, "addPointButton_Click")
                    Next
                    ' Typed from the second row: leaving the first row commits its editor.
                    Dim vertices = Find(Of DataGridView)(form, "DGVertices")
                    TypeCells(vertices, 1, 0, "200", "100")
                    TypeCells(vertices, 2, 0, "150", "180")
                    ' Row 0 is typed last with the same (100, 100) that numX and numY gave.
                    TypeCells(vertices, 0, 0, "100", "100")
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
                answer.Stop()
            End Sub)

        ' Line and buoyant-line sources share no type that holds the end points.
        Dim ends = Function(s As Object) New Coordinate() {s.Point1, s.Point2}
        ' The IDs follow the order the sources were added, each type numbered from 01.
        Assert.Equal({"LS01", "LS02", "BLS01", "BLS02", "AS01"}, project.Sources.Select(Function(s) s.ID))
        For Each pair In {0, 2}
            ' Indexes 0 and 2 are the first line and first buoyant line sources, and 1 and 3 the
            ' second of each.
            Assert.Equal({0.0, 0.0, 100.0, 50.0}, ends(project.Sources(pair)).SelectMany(Function(c) {c.X, c.Y}))
            Assert.Equal({200.0, 20.0, 300.0, 80.0}, ends(project.Sources(pair + 1)).SelectMany(Function(c) {c.X, c.Y}))
        Next
        Assert.StartsWith("BLS02,200,20,", File.ReadAllLines(Path.Combine(folder, "BLS.DAT"))(2))
        ' The area keeps three vertices in row order, whatever order they were typed in.
        Assert.Equal({100.0, 100.0, 200.0, 100.0, 150.0, 180.0}, DirectCast(project.Sources(4), AreaSource).Vertices.SelectMany(Function(c) {c.X, c.Y}))
        ' AS.DAT has the eight columns of its header on every line.
        Assert.All(File.ReadAllLines(Path.Combine(folder, "AS.DAT")), Sub(l) Assert.Equal(8, l.Split(","c).Length))
    End Sub

    <Fact>
    Public Sub SourceGroupsFormSavesTheGroupWithItsSources()
        Dim project As New AusModProject()
        project.Sources.Add(New PointSource With {.ID = "PS01"})
        project.Sources.Add(New PointSource With {.ID = "PS02"})
        WithoutMessageBox(
            Sub()
                Using form As New frmSGroups(project)
                    ' Kept open after OK, as when OK refuses a group without sources.
                    form.Show()
                    ' Every close is cancelled, so the form is still usable after OK.
                    AddHandler form.FormClosing, Sub(sender, e) e.Cancel = True
                    Invoke(form, "addGroupButton_Click")
                    ' Index 1 is PS02, so the group ends up holding that source alone.
                    Find(Of ListBox)(form, "AvailableSourcesListBox").SelectedIndex = 1
                    Invoke(form, "btnAddSource_Click")
                    Invoke(form, "btnOK_Click")
                    Assert.Equal(FormResult.Ok, form.Result)
                    ' OK refills the group list (also when it refuses a group without sources); the
                    ' name box still renames the group shown.
                    Dim name = Find(Of TextBox)(form, "grpNameTextBox")
                    ' Appending "A" to the shown name, GP01, gives GP01A, and the saved group must
                    ' carry it.
                    name.Text = name.Text & "A"
                End Using
            End Sub)

        Dim group = project.SourceGroups.Single()
        Assert.Equal("GP01A", group.GroupNumber)
        Assert.Equal({"PS02"}, group.Sources)
    End Sub

    <Fact>
    Public Sub BuildingFormKeepsTheFirstBuildingIdWhenAnotherIsAdded()
        Dim project As New AusModProject()
        WithoutMessageBox(
            Sub()
                Using form As New frmSO_BldInfo(project, Path.Combine(TempFolder(), "site.xml"))
                    ' Shown, the grid opens its editor on the ID cell of the first building added.
                    form.Show()
                    Invoke(form, "addBuildingButton_Click")
                    Invoke(form, "addTierButton_Click")
                    ' Column 1 of the tier grid is the tier height, 12.
                    Find(Of DataGridView)(form, "GridTiers").Rows(0).Cells(1).Value = "12"
                    Invoke(form, "addCornerButton_Click")
                    ' Column 1 of the corner grid is the corner's X, 10.
                    Find(Of DataGridView)(form, "GridCorners").Rows(0).Cells(1).Value = "10"
                    ' Adding a second building must not overwrite the first one's ID: BLD1 and
                    ' BLD2 are expected.
                    Invoke(form, "addBuildingButton_Click")
                    ' Disposed with a building selected, the form redraws into its disposed preview.
                    Find(Of DataGridView)(form, "GridBuildings").ClearSelection()
                End Using
            End Sub)

        Assert.Equal({"BLD1", "BLD2"}, project.BuildingInfo.Buildings.Select(Function(b) b.BuildingId))
        Dim tier = project.BuildingInfo.Buildings(0).Tiers.Single()
        Assert.Equal({12.0, 10.0}, {tier.Height, tier.Corners.Single().X})
    End Sub

    <Fact>
    Public Sub ReceptorFormWritesGridsReceptorsAndDrDat()
        Dim folder = TempFolder()
        Dim project As New AusModProject()
        WithoutMessageBox(
            Sub()
                Using form As New frmRE_Grids(project, Path.Combine(folder, "site.xml"))
                    ' Shown, the discrete-receptor grid opens its editor on the ID of the first row added.
                    form.Show()
                    For Each axisName In {"RegularXAxisControl", "RegularYAxisControl"}
                        Dim axis = Find(Of GridAxisControl)(form, axisName)
                        Find(Of NumericUpDown)(axis, "spacingNumeric").Value = 100
                        Find(Of NumericUpDown)(axis, "numLinesNumeric").Value = 3
                        axis.UpdateGridLines()
                    Next
                    Find(Of CheckBox)(form, "regularCartesianGridCheckBox").Checked = True
                    Find(Of TabControl)(form, "GridTab").SelectedTab = Find(Of TabPage)(form, "DiscreteReceptorsPage")
                    Dim cartesian = Find(Of DataGridView)(form, "cartesianGrid")
                    Dim receptors = Find(Of DiscreteReceptorsControl)(form, "DiscreteReceptorsControl")
                    Invoke(receptors, "butAddCartesian_Click")
                    Invoke(receptors, "butAddCartesian_Click")
                    ' Each of the two rows gets X and Y in columns 1 and 2, e.g. (250, -75) for
                    ' the first.
                    TypeCells(cartesian, 0, 1, "250", "-75")
                    TypeCells(cartesian, 1, 1, "300", "-75")
                    ' A receptor from the address dialog, under a culture that writes a decimal comma.
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                    Dim answer As New Timer With {.Interval = 100}
                    ' On each tick the timer finds any open address dialog, sets its easting and
                    ' presses OK, so the dialog opened by the click below closes without a user.
                    AddHandler answer.Tick, Sub()
                                                For Each address In System.Windows.Forms.Application.OpenForms.OfType(Of frmDR_Address)().ToList()
                                                    Find(Of NumericUpDown)(address, "numEasting").Value = 400.5D
                                                    Invoke(address, "ButOK_Click")
                                                Next
                                            End Sub
                    answer.Start()
                    Invoke(receptors, "addressButton_Click")
                    answer.Stop()
                    ' The Z-flag check reads each row's own Active cell, whatever the all-active box says.
                    Find(Of CheckBox)(form, "checkBoxFlagpole").Checked = True
                    Find(Of NumericUpDown)(form, "flagPoleHeightNumeric").Value = 1.5D
                    Find(Of CheckBox)(form, "allCartesianActiveCheckbox").Checked = False
                    ' Before any Z flag is typed, no row exceeds the 1.5 flagpole.
                    Assert.False(receptors.IsZFlagGreaterThanDomainFlagpole(cartesian))
                    ' Column 4 takes the Z flag of 2, which the saved receptor carries.
                    cartesian.Rows(0).Cells(4).Value = "2"
                    ' Column 5 is Active; rows marked inactive still appear in DiscreteGrids, as
                    ' DiscreteGrids(2) shows.
                    cartesian.Rows(1).Cells(5).Value = False
                    cartesian.Rows(2).Cells(5).Value = False
                    Invoke(form, "ButOK_Click")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
            End Sub)

        With project.ModelGrids.RegularCartesianGrid
            Assert.True(.IsEnabled)
            Assert.Equal({0.0, 100.0, 200.0}, .YAxis.ActualGridLines)
        End With
        Dim receptor = project.DiscreteReceptors.DiscreteGrids.First()
        Assert.Equal({250.0, -75.0, 2.0}, {receptor.Axis1, receptor.Axis2, receptor.ZFlagPole})
        Assert.Equal(400.5, project.DiscreteReceptors.DiscreteGrids(2).Axis1)
        ' DR.DAT starts with an "X,Y,ID" header, then each cartesian row with whole numbers
        ' written without decimals and IDs CDR1 and CDR2.
        Assert.Equal({"X,Y,ID", "250,-75,CDR1", "300,-75,CDR2"}, File.ReadAllLines(Path.Combine(folder, "DR.DAT")).Take(3))
    End Sub

    <Fact>
    Public Sub OutputFormWritesThePlotFiles()
        Dim project As New AusModProject()
        project.ModelControl.IsPolutantPeriod24Hour = True
        WithoutMessageBox(
            Sub()
                Using form As New frmOU(project)
                    Dim highest = Find(Of PlotFileControl)(form, "plotHighestPlotFileControl")
                    Find(Of CheckBox)(highest, "fileCheckbox").Checked = True
                    Find(Of ComboBox)(highest, "sourceGroupsCombo").SelectedItem = "ALL"
                    ' Group ALL with averaging time 24 gives ALL_24_1H.PLT; the extra file's
                    ' averaging time "01" and rank 2 give ALL_01_2H.PLT.
                    Find(Of ComboBox)(highest, "aveTimeCombo").SelectedItem = "24"
                    Invoke(form, "addFileButton_Click")
                    Dim extra = Find(Of DataGridView)(form, "PlotFilesDataGrid").Rows(0)
                    extra.Cells(1).Value = "01"
                    extra.Cells(2).Value = "2"
                    Invoke(form, "ButOK_Click")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
            End Sub)

        With project.OutputSpecification
            Assert.True(.PlotFileWithHighest.IsEnabled)
            Assert.Equal({"ALL", "24", "ALL_24_1H.PLT"}, {.PlotFileWithHighest.SourceGroupNumber, .PlotFileWithHighest.AverageTime, .PlotFileWithHighest.ActualFilename})
            Assert.Equal("ALL_01_2H.PLT", .ExtraPlotFiles.Single().ActualFilename)
            Assert.Equal(2, .ExtraPlotFiles.Single().Rank)
        End With
    End Sub

    ''' <summary>
    ''' Types each value into the next cell of the row, each committed as Tab commits it on the way to
    ''' the next cell, the last as Return commits it.
    ''' </summary>
    Private Sub TypeCells(grid As DataGridView, row As Integer, column As Integer, ParamArray values As String())
        For Each value In values
            ' Moving the current cell commits the editor on the previous cell, as Tab would.
            grid.CurrentCell = grid.Rows(row).Cells(column)
            grid.BeginEdit(True)
            ' The editing control exists only once BeginEdit has run, so the text goes into the
            ' open editor and not straight into the cell value.
            grid.EditingControl.Text = value
            ' The column advances so values fill consecutive cells of one row, e.g. "100" and "50"
            ' from column 2 fill columns 2 and 3.
            column += 1
        Next
        ' EndEdit commits the last value, as Return would.
        grid.EndEdit()
    End Sub

End Class
