''' <summary>
''' Builds a project by hand with every source type, a group, a building tier, grids and a discrete
''' receptor. It saves the project through ProjectFactory to XML, where SaveProject must return
''' True, and loads it back, both calls inside WithoutMessageBox. It then checks that each part
''' survived the round trip.
''' </summary>
Public Class ProjectTests
    <Fact>
    Public Sub NewProjectIsSavedAndLoadedBack()
        Dim project As New AusModProject With {.ShowDomainFormOnStart = True}
        Dim stack As New PointSource With {.ID = "STK1", .Height = 30, .ExitType = ExitType.Capped}
        stack.GravitationalSettings = New List(Of GravitationalSetting) From {New GravitationalSetting With {.ParticleSize = 2.5}}
        Dim area As New AreaSource With {.ID = "AR1", .Shape = Shapes.Circle, .CircleRadius = 12}
        area.Vertices.Add(New Coordinate(1, 2))
        project.Sources.AddRange(New Source() {stack, area, New VolumeSource With {.ID = "V1"}, New OpenPitSource With {.ID = "PIT1"},
                                               New LineSource With {.ID = "L1", .Point2 = New Coordinate(50, 0)}, New BLineSource With {.ID = "BL1", .BuildingHeight = 15}})
        project.SourceGroups.Add(New SourceGroup With {.GroupNumber = "GP01"})
        project.SourceGroups(0).Sources.Add("STK1")
        Dim tier As New BuildingTier With {.Height = 10}
        tier.Corners.Add(New BuildingCorner With {.X = 5, .Y = 6})
        project.BuildingInfo.Buildings.Add(New Building With {.BuildingId = "B1", .Base = 2})
        project.BuildingInfo.Buildings(0).Tiers.Add(tier)
        project.ModelGrids.RegularCartesianGrid.IsEnabled = True
        ' A grid line added by hand to the polar R axis must be stored, not only the regular
        ' settings.
        project.ModelGrids.RegularPolarGrid.RAxis.ActualGridLines.Add(500)
        project.DiscreteReceptors.DiscreteGrids.Add(New DiscreteGrid With {.Axis1 = 7, .ReceptorType = DiscreteReceptorType.Polar})
        Dim filename = WriteTempFile("run.xml")

        Assert.True(WithoutMessageBox(Function() ProjectFactory.SaveProject(project, filename)))
        Dim loaded = WithoutMessageBox(Function() ProjectFactory.LoadProject(filename))

        ' The loaded sources keep the order and the concrete type in which they were added.
        Assert.Equal("Point Area Volume OpenPit Line BLine", String.Join(" ", loaded.Sources.Select(Function(s) s.SourceType)))
        Dim loadedStack = DirectCast(loaded.Sources(0), PointSource)
        Assert.Equal(ExitType.Capped, loadedStack.ExitType)
        Assert.Equal(2.5, loadedStack.GravitationalSettings.Single.ParticleSize)
        ' The test never sets these factors, yet the loaded stack holds 24 hour-of-day factors.
        Assert.Equal(24, loadedStack.HourOfDayEmissionFactors.Count)
        ' The loaded vertex is compared with Equals against a freshly made (1, 2).
        Assert.Equal(New Coordinate(1, 2), DirectCast(loaded.Sources(1), AreaSource).Vertices.Single)
        Assert.Equal(50.0, DirectCast(loaded.Sources(4), LineSource).Point2.X)
        Assert.Equal(15.0F, DirectCast(loaded.Sources(5), BLineSource).BuildingHeight)
        Assert.Equal("STK1", loaded.SourceGroups.Single.Sources.Single)
        Assert.Equal(6.0, loaded.BuildingInfo.Buildings.Single.Tiers.Single.Corners.Single.Y)
        Assert.True(loaded.ModelGrids.RegularCartesianGrid.IsEnabled)
        Assert.Equal(500.0, loaded.ModelGrids.RegularPolarGrid.RAxis.ActualGridLines.Single)
        Assert.Equal(DiscreteReceptorType.Polar, loaded.DiscreteReceptors.DiscreteGrids.Single.ReceptorType)
        ' ShowDomainFormOnStart was set to True but comes back False, so this flag does not
        ' survive saving and loading.
        Assert.False(loaded.ShowDomainFormOnStart)
    End Sub
End Class
