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
                    Find(Of TextBox)(domain, "addressNumberText").Text = "-31.95,115.86"
                    Invoke(domain, "addressUpdateBtn_Click")
                    Invoke(domain, "ButOK_Click")
                    Assert.Equal(FormResult.Ok, domain.Result)
                End Using
                receptor = New frmDR_Address()
                Find(Of TextBox)(receptor, "addressNumberText").Text = "-31.95,115.86"
                Invoke(receptor, "addressUpdateBtn_Click")
            End Sub)

        With project.DomainInfo
            Assert.Equal({-31.95, 115.86}, {.Latitude, .Longitude})
            Assert.Equal(50, .UTMZone)
            Assert.Equal(GridCoordinateZone.UTM, .CoordinateZone)
            Assert.Equal(CInt(.Easting), project.ModelGrids.RegularCartesianGrid.ComputationalDomain.GridCentreX)
            Assert.Equal(.Easting, Find(Of NumericUpDown)(receptor, "numEasting").Value, 3)
            Assert.Equal(.Northing, Find(Of NumericUpDown)(receptor, "numNorthing").Value, 3)
            Assert.Equal(.UTMZone, Find(Of NumericUpDown)(receptor, "numUtmZone").Value)
        End With
    End Sub

    <Fact>
    Public Sub ModelControlFormWritesItsFieldsAndReportsChangedAveragingTimes()
        Dim project As New AusModProject()
        project.OutputSpecification.PlotFileWithPeriodAnnual.IsEnabled = True
        WithoutMessageBox(
            Sub()
                Using form As New frmCO(project, "site.xml")
                    Find(Of TextBox)(form, "title1Text").Text = "Stack study"
                    Find(Of CheckBox)(form, "hour24CheckBox").Checked = True
                    Find(Of ComboBox)(form, "pollutantCombo").SelectedItem = "Other"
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
            Assert.Equal(277777.8, .ConversionFactor)
        End With
        Assert.False(project.OutputSpecification.PlotFileWithPeriodAnnual.IsEnabled)
    End Sub

    <Fact>
    Public Sub MeteorologyFormGivesTheUpperAirStationTheSurfaceYear()
        Dim project As New AusModProject()
        Dim folder = TempFolder()
        File.WriteAllText(Path.Combine(folder, "MySample.SFC"), "header" & vbLf)
        File.WriteAllLines(Path.Combine(folder, "MySample.PFL"), {"15 01 01 01 10.0 1 270.0 5.0", "15 01 01 02 10.0 1 270.0 5.0"})
        WithoutMessageBox(
            Sub()
                Using form As New frmME(project, Path.Combine(folder, "site.xml"))
                    Find(Of TextBox)(form, "surfaceFileTextbox").Text = Path.Combine(folder, "MySample.SFC")
                    Find(Of TextBox)(form, "profileFileTextbox").Text = Path.Combine(folder, "MySample.PFL")
                    Find(Of TextBox)(form, "surfaceStationNumberText").Text = "9021"
                    Find(Of TextBox)(form, "upperairStationNumberText").Text = "94610"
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
            Assert.Equal(2, DirectCast(Find(Of DataGridView)(viewer, "DataGridView1").DataSource, System.Data.DataTable).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SourceFormsWriteTheirControlsKeepTheEmissionFileAndMoveTheLineStart()
        Dim folder = TempFolder()
        Dim project As New AusModProject()
        Dim stack As New PointSource With {.ID = "PS01", .Height = 10, .Diameter = 1, .EmissionType = EmissionType.Variable, .VrbEmissionFile = True}
        Dim road As New LineSource With {.ID = "LS01", .LineWidth = 5}
        road.Point2 = New Coordinate(100, 0)
        For Each source As Source In {stack, road}
            source.Init()
            project.Sources.Add(source)
        Next

        WithoutMessageBox(
            Sub()
                Using form As New frmSO_Point(project, Path.Combine(folder, "site.xml"))
                    Find(Of NumericUpDown)(form, "numHeight").Value = 35
                    Find(Of NumericUpDown)(form, "numX").Value = 1000
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
                ' Shown, the vertex grid has a current cell; numX and numY write the first vertex.
                Using form As New frmSO_Line(project, Path.Combine(folder, "site.xml"))
                    form.Show()
                    Find(Of NumericUpDown)(form, "numX").Value = 50
                    Find(Of NumericUpDown)(form, "numY").Value = 20
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
                Using form As New frmSO_BLine(project, Path.Combine(folder, "site.xml"))
                    form.Show()
                    Invoke(form, "AddSourceButtonClick")
                    Find(Of NumericUpDown)(form, "numX").Value = 50
                    Find(Of NumericUpDown)(form, "numY").Value = 20
                    Invoke(form, "ButOK_Click_1")
                    Assert.Equal(FormResult.Ok, form.Result)
                End Using
            End Sub)

        Assert.Equal({1000.0, 35.0}, {stack.Xcoord, stack.Height})
        Assert.True(stack.VrbEmissionFile)
        Assert.StartsWith("PS01,1000,0,35,1,", File.ReadAllLines(Path.Combine(folder, "PS.DAT"))(1))
        Assert.Equal({50.0, 50.0, 20.0, 100.0}, {road.Xcoord, road.Point1.X, road.Point1.Y, road.Point2.X})
        Assert.StartsWith("LS01,50,20,", File.ReadAllLines(Path.Combine(folder, "LS.DAT"))(1))
        Assert.StartsWith("BLS01,50,20,", File.ReadAllLines(Path.Combine(folder, "BLS.DAT"))(1))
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
                    AddHandler form.FormClosing, Sub(sender, e) e.Cancel = True
                    Invoke(form, "addGroupButton_Click")
                    Find(Of ListBox)(form, "AvailableSourcesListBox").SelectedIndex = 1
                    Invoke(form, "btnAddSource_Click")
                    Invoke(form, "btnOK_Click")
                    Assert.Equal(FormResult.Ok, form.Result)
                    ' OK refills the group list (also when it refuses a group without sources); the
                    ' name box still renames the group shown.
                    Dim name = Find(Of TextBox)(form, "grpNameTextBox")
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
                    Find(Of DataGridView)(form, "GridTiers").Rows(0).Cells(1).Value = "12"
                    Invoke(form, "addCornerButton_Click")
                    Find(Of DataGridView)(form, "GridCorners").Rows(0).Cells(1).Value = "10"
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
                    For Each axisName In {"RegularXAxisControl", "RegularYAxisControl"}
                        Dim axis = Find(Of GridAxisControl)(form, axisName)
                        Find(Of NumericUpDown)(axis, "spacingNumeric").Value = 100
                        Find(Of NumericUpDown)(axis, "numLinesNumeric").Value = 3
                        axis.UpdateGridLines()
                    Next
                    Find(Of CheckBox)(form, "regularCartesianGridCheckBox").Checked = True
                    Dim cartesian = Find(Of DataGridView)(form, "cartesianGrid")
                    cartesian.Rows.Add("R1", "250", "-75", "0", "0", True)
                    ' The Z-flag check reads each row's own Active cell, whatever the all-active box says.
                    Find(Of CheckBox)(form, "checkBoxFlagpole").Checked = True
                    Find(Of NumericUpDown)(form, "flagPoleHeightNumeric").Value = 1.5D
                    Find(Of CheckBox)(form, "allCartesianActiveCheckbox").Checked = False
                    Assert.False(Find(Of DiscreteReceptorsControl)(form, "DiscreteReceptorsControl").IsZFlagGreaterThanDomainFlagpole(cartesian))
                    cartesian.Rows(0).Cells(4).Value = "2"
                    cartesian.Rows.Add("R2", "300", "-75", "0", "0", False)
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
        Assert.Equal({"X,Y,ID", "250,-75,R1", "300,-75,R2"}, File.ReadAllLines(Path.Combine(folder, "DR.DAT")))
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

End Class
