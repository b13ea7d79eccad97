Imports System.Collections.Generic
Imports System.IO

Public Class GridFileWriter

    Public Shared Sub WriteGridFile(plotPoints As List(Of PlotPoint),
                                    gridFilePath As String)

        ' Only receptors whose network ID contains RGCART or UCART1 go into the grid.
        Dim cartesianReceptors As List(Of PlotPoint) = plotPoints.Where(Function(s) s.NetId.Contains("RGCART") Or s.NetId.Contains("UCART1")).ToList
        ' With no such receptors, returning here means no file is created.
        If cartesianReceptors.Count = 0 Then Exit Sub

        Using writer As StreamWriter = New StreamWriter(gridFilePath)

            'There are 4 lines of header info that need to be written out. 
            'These are specific to Surfer; more info can be found at: http://www.goldensoftware.com/Surfer%20GRD%20Format-54131.pdf
            Dim numX As Integer = cartesianReceptors.Select(Function(s) s.X).Distinct.ToList.Count '# of x values
            Dim numY As Integer = cartesianReceptors.Select(Function(s) s.Y).Distinct.ToList.Count '# of y values
            Dim xMin As Double = cartesianReceptors.Min(Function(s) s.X)
            Dim xMax As Double = cartesianReceptors.Max(Function(s) s.X)
            Dim yMin As Double = cartesianReceptors.Min(Function(s) s.Y)
            Dim yMax As Double = cartesianReceptors.Max(Function(s) s.Y)
            Dim concMin As Double = cartesianReceptors.Min(Function(s) s.Concentration)
            Dim concMax As Double = cartesianReceptors.Max(Function(s) s.Concentration)

            ' Example: xMin 0, xMax 1000, numX 11 gives xStep 100. A single column or row
            ' gives a step of 0.
            Dim xStep As Double = If(numX > 1, (xMax - xMin) / (numX - 1), 0)
            Dim yStep As Double = If(numY > 1, (yMax - yMin) / (numY - 1), 0)

            ' Header order is fixed: the DSAA tag, node counts, x range, y range, then
            ' concentration range.
            writer.WriteLine("DSAA")
            writer.WriteLine(numX & " " & numY)
            writer.WriteLine(xMin & " " & xMax)
            writer.WriteLine(yMin & " " & yMax)
            writer.WriteLine(concMin & " " & concMax)

            ' Rows are written from yMin upward, and each row runs from xMin upward.
            For currentY As Integer = 0 To numY - 1

                Dim currentYLoc As Double = yMin + (yStep * currentY)
                For currentX As Integer = 0 To numX - 1

                    Dim currentXLoc As Double = xMin + (xStep * currentX)
                    ' The tolerance of 1 absorbs small coordinate differences. An unmatched node
                    ' writes the default concentration of 0.
                    Dim point As PlotPoint = cartesianReceptors.FirstOrDefault(Function(s) Math.Abs(s.X -
                                        currentXLoc) < 1 And Math.Abs(s.Y - currentYLoc) < 1) ' rounding error
                    writer.Write(point.Concentration & " ")

                Next
                ' Each row ends with a blank line.
                writer.WriteLine()
                writer.WriteLine()

            Next

        End Using

    End Sub

End Class
