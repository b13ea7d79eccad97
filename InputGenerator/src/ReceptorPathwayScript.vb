' Builds the AERMOD receptor (RE) pathway from the grid definitions, discrete receptors and
' terrain type. Elevated terrain replaces the cartesian grids with an INCLUDED reference to a .REL
' file named after the project. Polar grids are written for every terrain type. Discrete receptors
' are written only for FLAT terrain, through WriteDR. Each grid is enclosed in STA and END lines,
' and its sub-keywords are indented by an amount derived from the grid id length.
Imports DataModel
Imports System.Linq

Public Class ReceptorPathwayScript
    Public Shared Function GenerateScript(modelGrids As ModelGrids, discreteReceptors As DiscreteReceptors, modelControl As ModelControl, projectFilename As String) As Script

        Dim script = New Script()

        script.AddLoopStarting("RE")

        ' For Elevated terrain the regular and irregular cartesian grids are not written, even
        ' when enabled. For any terrain other than Elevated they are written.
        If (modelControl.TerrainType = TerrainTypes.Elevated) Then
            ' The .REL name is the project file name without directory or extension, so site.inp
            ' gives site.REL.
            Dim relFilename = IO.Path.GetFileNameWithoutExtension(projectFilename) & ".REL"
            script.AddIndent().AddKeyword("INCLUDED").AddKeyword("""" & relFilename & """").NewLine()
        Else
            'Grids
            'Regular cartesian
            If modelGrids.RegularCartesianGrid.IsEnabled Then

                script.AddIndent().AddKeyword("GRIDCART").AddKeyword(modelGrids.RegularCartesianGrid.GridId).AddKeyword("STA").NewLine()

                ' The continuation indent grows with the grid id. For example, a grid id "G1"
                ' gives 12 + 2 + 1 = 15.
                Dim indentLen = 12 + modelGrids.RegularCartesianGrid.GridId.Length + 1

                ' XYINC takes the x start, number of lines and spacing, then the same three values
                ' for y, with coordinates and spacings at three decimals.
                script.AddIndent(indentLen).AddKeyword("XYINC").AddKeyword(modelGrids.RegularCartesianGrid.XAxis.MinValue.ToString("0.000")).AddKeyword(modelGrids.RegularCartesianGrid.XAxis.NumberOfLines).AddKeyword(modelGrids.RegularCartesianGrid.XAxis.Spacing.ToString("0.000")).AddKeyword(modelGrids.RegularCartesianGrid.YAxis.MinValue.ToString("0.000")).AddKeyword(modelGrids.RegularCartesianGrid.YAxis.NumberOfLines).AddKeyword(modelGrids.RegularCartesianGrid.YAxis.Spacing.ToString("0.000")).NewLine()

                script.AddIndent().AddKeyword("GRIDCART").AddKeyword(modelGrids.RegularCartesianGrid.GridId).AddKeyword("END").NewLine()
            End If

            'Irregular cartesian
            If modelGrids.IrregularCartesianGrid.IsEnabled Then

                script.AddIndent().AddKeyword("GRIDCART").AddKeyword(modelGrids.IrregularCartesianGrid.GridId).AddKeyword("STA").NewLine()

                Dim indentLen = 12 + modelGrids.IrregularCartesianGrid.GridId.Length + 1

                script.AddIndent(indentLen).AddKeyword("XPNTS")
                ' The irregular grid lists each actual gridline value rather than a start and
                ' spacing, and the same applies to YPNTS below.
                For Each x In modelGrids.IrregularCartesianGrid.XAxis.ActualGridLines
                    script.AddKeyword(x.ToString("0.000"))
                Next
                script.NewLine()

                script.AddIndent(indentLen).AddKeyword("YPNTS")
                For Each y In modelGrids.IrregularCartesianGrid.YAxis.ActualGridLines
                    script.AddKeyword(y.ToString("0.000"))
                Next
                script.NewLine()

                script.AddIndent().AddKeyword("GRIDCART").AddKeyword(modelGrids.IrregularCartesianGrid.GridId).AddKeyword("END").NewLine()
            End If
        End If

        'Regular Polar
        If modelGrids.RegularPolarGrid.IsEnabled Then

            script.AddIndent().AddKeyword("GRIDPOLR").AddKeyword(modelGrids.RegularPolarGrid.GridId).AddKeyword("STA").NewLine()

            Dim indentLen = 12 + modelGrids.RegularPolarGrid.GridId.Length + 1

            script.AddIndent(indentLen).AddKeyword("ORIG").AddKeyword(modelGrids.RegularPolarGrid.OriginX.ToString("0.000")).AddKeyword(modelGrids.RegularPolarGrid.OriginY.ToString("0.000")).NewLine()
            ' Ring distances are listed individually from the R axis gridlines, each at three
            ' decimals.
            script.AddIndent(indentLen).AddKeyword("DIST")
            For Each distance In modelGrids.RegularPolarGrid.RAxis.ActualGridLines
                script.AddKeyword(distance.ToString("0.000"))
            Next
            script.NewLine()
            ' GDIR writes the direction count first, then the starting direction and spacing,
            ' unlike XYINC, which puts the start first.
            script.AddIndent(indentLen).AddKeyword("GDIR").AddKeyword(modelGrids.RegularPolarGrid.ThetaAxis.NumberOfLines).AddKeyword(modelGrids.RegularPolarGrid.ThetaAxis.MinValue.ToString("0.000")).AddKeyword(modelGrids.RegularPolarGrid.ThetaAxis.Spacing.ToString("0.000")).NewLine()

            script.AddIndent().AddKeyword("GRIDPOLR").AddKeyword(modelGrids.RegularPolarGrid.GridId).AddKeyword("END").NewLine()
        End If

        'Irregular Polar
        If modelGrids.IrregularPolarGrid.IsEnabled Then
            script.AddIndent().AddKeyword("GRIDPOLR").AddKeyword(modelGrids.IrregularPolarGrid.GridId).AddKeyword("STA").NewLine()

            Dim indentLen = 12 + modelGrids.IrregularPolarGrid.GridId.Length + 1

            script.AddIndent(indentLen).AddKeyword("ORIG").AddKeyword(modelGrids.IrregularPolarGrid.OriginX.ToString("0.000")).AddKeyword(modelGrids.IrregularPolarGrid.OriginY.ToString("0.000")).NewLine()
            script.AddIndent(indentLen).AddKeyword("DIST")
            For Each distance In modelGrids.IrregularPolarGrid.RAxis.ActualGridLines
                script.AddKeyword(distance.ToString("0.000"))
            Next
            script.NewLine()
            ' The irregular polar grid lists every direction explicitly instead of a count, start
            ' and spacing.
            script.AddIndent(indentLen).AddKeyword("DDIR")
            For Each direction In modelGrids.IrregularPolarGrid.ThetaAxis.ActualGridLines
                script.AddKeyword(direction.ToString("0.000"))
            Next
            script.NewLine()

            script.AddIndent().AddKeyword("GRIDPOLR").AddKeyword(modelGrids.IrregularPolarGrid.GridId).AddKeyword("END").NewLine()
        End If

        ' Only FLAT terrain writes discrete receptors. Other non-Elevated terrains still get
        ' cartesian grids but no discrete receptors.
        If modelControl.TerrainType = TerrainTypes.FLAT Then

            script.AddComment("Discrete receptors")

            ' Splitting by type fixes the output order as cartesian, then polar, then site
            ' boundary, whatever the input order. Receptors of any other type are never written.
            Dim carts = discreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.Cartesian)
            Dim polars = discreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.Polar)
            Dim terrains = discreteReceptors.DiscreteGrids.Where(Function(s) s.ReceptorType = DiscreteReceptorType.SiteBoundary)

            For Each dg In carts
                WriteDR(script, dg, discreteReceptors.IsFlagpole)
            Next

            For Each dg In polars
                WriteDR(script, dg, discreteReceptors.IsFlagpole)
            Next

            For Each dg In terrains
                WriteDR(script, dg, discreteReceptors.IsFlagpole)
            Next
        End If

        script.AddLoopFinished("RE")

        Return script

    End Function

    ''' <summary>
    ''' Writes one discrete receptor line, or nothing when the receptor is inactive. The line starts
    ''' with the receptor type's enum text. Cartesian and site-boundary receptors get a six-wide
    ''' indent in place of a grid id, while polar receptors name their grid id. The two axis values
    ''' follow, each with three decimals.
    ''' </summary>
    Private Shared Sub WriteDR(script As Script, discreteGrid As DiscreteGrid, isFlagpole As Boolean)
        If discreteGrid.IsActive Then

            script.AddIndent().AddEnum(discreteGrid.ReceptorType)
            If discreteGrid.ReceptorType = DiscreteReceptorType.Cartesian Or discreteGrid.ReceptorType = DiscreteReceptorType.SiteBoundary Then
                script.AddIndent(6)
            Else
                script.AddKeyword(discreteGrid.GridId)
            End If

            script.AddKeyword(discreteGrid.Axis1.ToString("0.000")).AddKeyword(discreteGrid.Axis2.ToString("0.000"))
            ' The flagpole switch applies to all discrete receptors together, but the height
            ' written is each receptor's own ZFlagPole.
            If isFlagpole Then
                script.AddKeyword(discreteGrid.ZFlagPole.ToString("0.000"))
            End If

            script.NewLine()
        End If
    End Sub

End Class
