' Reads keyword-based terrain text files, skipping lines that start with an asterisk and splitting
' the rest on runs of spaces. ReadTerrainFile collects a network id, the grid layout and a flat
' list of elevations, then rebuilds the grid row by row from the south-west corner as PlotPoint
' values. ReadDiscreteReceptors makes one DiscreteGrid for each DISCCART line.
Imports System.IO
Imports System.Text.RegularExpressions
Public Class TerrainFileReader


    Public Shared Function ReadTerrainFile(ByVal filename As String) As List(Of PlotPoint)

        Dim elev As New List(Of Double)

        Dim numgridpntsx, numgridpntsy, gridspacingx, gridspacingy, gridSWcornerx As Integer
        Dim gridSWcornery As Integer
        Dim netId As String = ""

        'Read the file and put it all into a list
        Using sr As New StreamReader(filename)

            While sr.Peek <> -1

                Dim line As String = sr.ReadLine.Trim

                If Not line.StartsWith("*") Then

                    'this line isn't commented out
                    Dim splitter As New Regex(" +")
                    Dim values() As String = splitter.Split(line)

                    ' Contains finds the keyword anywhere on the line, not only as the first
                    ' token.
                    If values.Contains("STA") Then
                        netId = values(1)
                    End If

                    ' Token order is X corner, X count, X spacing, Y corner, Y count, Y spacing,
                    ' each converted implicitly from text to Integer; a later XYINC line
                    ' overwrites an earlier one.
                    If values.Contains("XYINC") Then
                        gridSWcornerx = values(1)
                        numgridpntsx = values(2)
                        gridspacingx = values(3)
                        gridSWcornery = values(4)
                        numgridpntsy = values(5)
                        gridspacingy = values(6)
                    End If


                    If values.Contains("ELEV") Then

                        ' Elevations start at the fifth token, and every ELEV line appends to the
                        ' same list, so the order of lines sets the grid order.
                        For i As Integer = 4 To values.Length - 1
                            elev.Add(Double.Parse(values(i)))
                        Next

                    End If

                End If

            End While

        End Using


        'Create the terrain data
        Dim terrainvalues As New List(Of PlotPoint)

        For row As Integer = 0 To numgridpntsy - 1

            'find the Y coordinate
            Dim thisy As Integer = gridSWcornery + (row * gridspacingy)

            For col As Integer = 0 To numgridpntsx - 1

                'find X coord
                Dim thisx As Integer = gridSWcornerx + (col * gridspacingx)

                ' Row-major index: with 61 points per row, row 2, column 5 gives 2*61+5 = 127.
                Dim index As Integer = (row * numgridpntsx) + col

                ' Fewer elevations than X count times Y count make elev(index) throw; netId stays
                ' empty when no STA line was read.
                Dim p As New PlotPoint(thisx, thisy, elev(index), Date.Now, netId)

                terrainvalues.Add(p)

            Next
        Next

        Return terrainvalues

    End Function


    Public Shared Function ReadDiscreteReceptors(ByVal filename As String) As List(Of DiscreteGrid)

        Dim receptors As New List(Of DiscreteGrid)

        Using sr As New StreamReader(filename)

            While sr.Peek <> -1

                Dim line As String = sr.ReadLine.Trim

                If Not line.StartsWith("*") Then

                    'this line isn't commented out
                    Dim splitter As New Regex(" +")
                    Dim values() As String = splitter.Split(line)

                    If values.Contains("DISCCART") Then

                        Dim x As String = values(1)
                        Dim y As String = values(2)
                        Dim z As String = values(3)

                        Dim d As New DiscreteGrid With {.Axis1 = x, .Axis2 = y, .Z = z}

                        receptors.Add(d)
                    End If

                End If

            End While

        End Using

        Return receptors

    End Function


End Class
