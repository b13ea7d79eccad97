Imports DataModel
Imports System.IO

''' <summary>
''' Generates the AERMAP input, whose receptor and source output files are read back as
''' &lt;project&gt;.REL and &lt;project&gt;.SOU.
''' </summary>
Public Class AermapPathway

    ''' <summary>
    ''' Generates the AERMAP input script.
    ''' </summary>
    ''' <param name="terrainInfo">The terrain data files and grid.</param>
    ''' <param name="domainInfo">The site (UTM zone and hemisphere).</param>
    ''' <param name="processOnlyDRs">True to process the discrete receptors without the grid.</param>
    ''' <param name="sources">The sources.</param>
    ''' <param name="modelGrids">The model grids (the grid id).</param>
    ''' <param name="discreteReceptors">The discrete receptors.</param>
    ''' <param name="projectFilename">The project filename (names the output files).</param>
    ''' <returns>The AERMAP input script.</returns>
    Public Shared Function GenerateScript(terrainInfo As TerrainInfo, domainInfo As DomainInfo, processOnlyDRs As Boolean,
                                          sources As List(Of Source), modelGrids As ModelGrids,
                                          discreteReceptors As DiscreteReceptors, projectFilename As String) As Script
        Dim script As New Script
        Dim projectName = Path.GetFileNameWithoutExtension(projectFilename)
        ' Southern hemisphere UTM zones are given as negative numbers.
        Dim zone = If(domainInfo.Latitude < 0, -domainInfo.UTMZone, domainInfo.UTMZone)
        Dim gridId = modelGrids.RegularCartesianGrid.GridId

        script.AddComment("AERMAP Control Pathway").AddLoopStarting("CO")
        script.AddIndent().AddKeyword("TITLEONE").AddLine(projectName)
        script.AddIndent().AddKeyword("DATATYPE").AddKeyword("DEM").NewLine()
        ' The data files are copied into the project folder, where AERMAP runs.
        For Each dataFile In terrainInfo.DataFiles
            script.AddIndent().AddKeyword("DATAFILE").AddKeyword("""" & Path.GetFileName(dataFile) & """").NewLine()
        Next
        ' The domain is the terrain grid, from its SW corner to its NE corner, in UTM.
        script.AddIndent().AddKeyword("DOMAINXY").AddKeyword(terrainInfo.GridSWCornerX).AddKeyword(terrainInfo.GridSWCornerY).AddKeyword(zone).
            AddKeyword(terrainInfo.GridSWCornerX + (terrainInfo.NumGridPointsX - 1) * terrainInfo.GridSpacingX).
            AddKeyword(terrainInfo.GridSWCornerY + (terrainInfo.NumGridPointsY - 1) * terrainInfo.GridSpacingY).AddKeyword(zone).NewLine()
        ' User coordinates are UTM, so the anchor maps the SW corner onto itself. Datum 4 is
        ' NAD83/WGS84 (GDA94).
        script.AddIndent().AddKeyword("ANCHORXY").AddKeyword(terrainInfo.GridSWCornerX).AddKeyword(terrainInfo.GridSWCornerY).
            AddKeyword(terrainInfo.GridSWCornerX).AddKeyword(terrainInfo.GridSWCornerY).AddKeyword(zone).AddKeyword(4).NewLine()
        script.AddIndent().AddKeyword("RUNORNOT").AddKeyword("RUN").NewLine()
        script.AddLoopFinished("CO")

        If sources.Count > 0 Then
            script.AddComment("AERMAP Source Pathway").AddLoopStarting("SO")
            For Each source In sources
                script.AddIndent().AddKeyword("LOCATION").AddKeyword(source.ID.Replace(" ", "")).AddEnum(source.SourceType).
                    AddKeyword(source.Xcoord.ToString("0.000")).AddKeyword(source.YCoord.ToString("0.000")).NewLine()
            Next
            script.AddLoopFinished("SO")
        End If

        script.AddComment("AERMAP Receptor Pathway").AddLoopStarting("RE")
        If Not processOnlyDRs Then
            script.AddIndent().AddKeyword("GRIDCART").AddKeyword(gridId).AddKeyword("STA").NewLine()
            script.AddIndent(12 + gridId.Length + 1).AddKeyword("XYINC").
                AddKeyword(terrainInfo.GridSWCornerX).AddKeyword(terrainInfo.NumGridPointsX).AddKeyword(terrainInfo.GridSpacingX).
                AddKeyword(terrainInfo.GridSWCornerY).AddKeyword(terrainInfo.NumGridPointsY).AddKeyword(terrainInfo.GridSpacingY).NewLine()
            script.AddIndent().AddKeyword("GRIDCART").AddKeyword(gridId).AddKeyword("END").NewLine()
        End If
        ' Polar receptors are not processed; the others are written with their coordinates.
        For Each dg In discreteReceptors.DiscreteGrids.Where(Function(s) s.IsActive And s.ReceptorType <> DiscreteReceptorType.Polar)
            script.AddIndent().AddEnum(dg.ReceptorType).AddKeyword(dg.Axis1.ToString("0.000")).AddKeyword(dg.Axis2.ToString("0.000")).NewLine()
        Next
        script.AddLoopFinished("RE")

        script.AddComment("AERMAP Output Pathway").AddLoopStarting("OU")
        script.AddIndent().AddKeyword("RECEPTOR").AddKeyword("""" & projectName & ".REL""").NewLine()
        If sources.Count > 0 Then
            script.AddIndent().AddKeyword("SOURCLOC").AddKeyword("""" & projectName & ".SOU""").NewLine()
        End If
        script.AddLoopFinished("OU")

        Return script
    End Function

End Class
