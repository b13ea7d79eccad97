''' <summary>
''' Checks the readers that turn model output and support files into points, text lines and tables,
''' and the writer that turns grid points back into a grid file. Each test writes its input with
''' WriteTempFile, calls one reader or writer and compares the result field by field, so the sample
''' lines show the exact layouts these readers accept.
''' </summary>
Public Class FileReaderTests
    <Fact>
    Public Sub PlotFileGivesPointsWithNetworkIdAndDate()
        Dim concentration = WriteTempFile("conc.plt", "*  X  Y  AVERAGE CONC  ZELEV  ZHILL  ZFLAG  AVE  GRP  NUM HRS  NET ID",
                                          "   100.0   200.0   1.5   0.0 0.0 0.0  PERIOD  ALL  00008760  RGCART")
        Dim deposition = WriteTempFile("depo.plt", "*  X  Y  AVERAGE CONC  TOTAL DEPO      DRY DEPO      WET DEPO  ZELEV  ZHILL  ZFLAG  AVE  GRP  NET ID  DATE",
                                       "10 20 3.0 1 2 3 0 0 0 1-HR ALL UCART1 20010101")

        ' The concentration layout ends at NET ID and has no DATE column, so ConcDate comes back
        ' empty. The deposition layout has extra deposition columns and a DATE after NET ID.
        Dim point = PlotFileReader.ReadPlotFile(concentration).Single
        Assert.Equal({100.0, 200.0, 1.5}, {point.X, point.Y, point.Concentration})
        Assert.Equal({"RGCART", ""}, {point.NetId, point.ConcDate})
        point = PlotFileReader.ReadPlotFile(deposition).Single
        Assert.Equal({"UCART1", "20010101"}, {point.NetId, point.ConcDate})
    End Sub

    <Fact>
    Public Sub TerrainFileGivesElevationsRowByRowAndDiscreteReceptors()
        ' XYINC 1000 3 50 2000 2 100 gives x = 1000, 1050, 1100 and y = 2000, 2100, so the two
        ' ELEV rows yield six points, the last at (1100, 2100) with elevation 22. The starred
        ' DISCCART line is not read as a receptor.
        Dim filename = WriteTempFile("terrain.rel", "* AERMAP", "GRIDCART UCART1 STA", "XYINC 1000 3 50 2000 2 100",
                                     "GRIDCART UCART1 ELEV 1 10 11 12", "GRIDCART UCART1 ELEV 2 20 21 22", "GRIDCART UCART1 END",
                                     "* DISCCART 1 1 1", "DISCCART 300 400 5.5")

        Dim points = TerrainFileReader.ReadTerrainFile(filename)
        Assert.Equal(6, points.Count)
        Assert.Equal({1100.0, 2100.0, 22.0}, {points(5).X, points(5).Y, points(5).Concentration})
        Assert.Equal("UCART1", points(5).NetId)
        Dim receptor = TerrainFileReader.ReadDiscreteReceptors(filename).Single
        Assert.Equal({300.0, 400.0, 5.5}, {receptor.Axis1, receptor.Axis2, receptor.Z})
    End Sub

    <Fact>
    Public Sub BpipOutputKeepsBuildingRowsWithoutPathway()
        ' Only the BUILDHGT, BUILDWID and XBADJ lines are kept, with the leading SO removed; the
        ' header, the blank line and the LOCATION line are dropped.
        Dim filename = WriteTempFile("BPIPOutput.OUT", "BPIP output", "", "   SO BUILDHGT STK1  10.0 10.0", "   SO BUILDWID STK1  5.0",
                                     "   SO LOCATION STK1 POINT 0 0 0", "   SO XBADJ    STK1  -1.0")

        Assert.Equal({"BUILDHGT STK1  10.0 10.0", "BUILDWID STK1  5.0", "XBADJ    STK1  -1.0"}, BpipReader.ReadBpipOutput(filename))
    End Sub

    <Fact>
    Public Sub SouFileKeepsLocationsWithoutPathway()
        Dim filename = WriteTempFile("aermap.sou", "** AERMAP", "SO LOCATION STK1 POINT 10 20 35.5", "SO ELEVUNIT METERS", "SO LOCATION AR1 AREA 0 0 12")

        Assert.Equal({"LOCATION STK1 POINT 10 20 35.5", "LOCATION AR1 AREA 0 0 12"}, SouReader.ReadSouOutput(filename))
    End Sub

    <Fact>
    Public Sub CsvFileGivesHeaderColumnsAndRows()
        ' The first line names the columns, the spaces and the quotes around 2 are stripped from
        ' cells, and the empty line gives no row.
        Dim filename = WriteTempFile("bld.csv", "ID,X,Y", "B1, 1.5 ,""2""", "", "B2,3,4")

        Dim table = CSVReader.ReadCSVFile(filename, True)
        Assert.Equal({"ID", "X", "Y"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal({"B1", "1.5", "2"}, table.Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub GridFileHoldsCartesianReceptorsRowByRow()
        Dim points As New List(Of PlotPoint)
        For Each y In {0, 100}
            For Each x In {0, 50, 100}
                points.Add(New PlotPoint(x, y, x + y, "", "RGCART"))
            Next
        Next
        points.Add(New PlotPoint(25, 25, 999, "", "DISC"))
        Dim filename = WriteTempFile("conc.grd")

        GridFileWriter.WriteGridFile(points, filename)
        ' The DISC point is left out. Next come DSAA, the column and row counts (3 2), and the x,
        ' y and z ranges: 0 100, 0 100 and 0 200, because z = x + y. After those, one line of
        ' values for each y.
        Assert.Equal({"DSAA", "3 2", "0 100", "0 100", "0 200", "0 50 100 ", "", "100 150 200 ", ""}, File.ReadAllLines(filename))
        File.Delete(filename)
        ' With only the DISC point there is nothing to grid and no file is written, which is why
        ' the file was deleted first.
        GridFileWriter.WriteGridFile(points.Where(Function(p) p.NetId = "DISC").ToList, filename)
        Assert.False(File.Exists(filename))
        ' A single row at a spacing that is not a whole number.
        GridFileWriter.WriteGridFile({0, 12.5, 25}.Select(Function(x) New PlotPoint(x, 0, x, "", "RGCART")).ToList, filename)
        Assert.Equal({"DSAA", "3 1", "0 25", "0 0", "0 25", "0 12.5 25 ", ""}, File.ReadAllLines(filename))
    End Sub
End Class
