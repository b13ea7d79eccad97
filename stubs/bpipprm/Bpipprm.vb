' Stand-in for the BPIPPRM building downwash preprocessor, a host program this machine does not
' have. It is started as "Bpipprm.exe BPIPInput.INP BPIPOutput.OUT BPIPSummary.SUM", reads the
' buildings (tiers of corners) and stacks of the input, and writes for each stack the SO BUILDHGT,
' BUILDWID, BUILDLEN, XBADJ and YBADJ lines for the 36 wind directions (10 to 360 degrees), from a
' plain projected geometry: for each direction the tier whose 5L region holds the stack and whose
' height plus 1.5 L is greatest (L the lesser of height and projected width) gives its height
' above the stack base, projected width and length, and the along- and cross-wind offsets of its
' upwind face and centre from the stack. No tier gives zeros.
Imports System.Globalization
Imports System.Text.RegularExpressions

Module Bpipprm

    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture

    Private Class Tier
        Public Name As String
        Public Height As Double
        Public Corners As New List(Of Double())
    End Class

    Function Main(args As String()) As Integer
        Try
            ' The input is read as a stream of words; quoted words keep their spaces.
            Dim words = Regex.Matches(File.ReadAllText(args(0)), "'[^']*'|""[^""]*""|\S+").Cast(Of Match)().
                Select(Function(m) m.Value.Trim("'"c, """"c)).ToList()
            Dim position = 0
            Dim nextWord = Function() As String
                               position += 1
                               Return words(position - 1)
                           End Function
            Dim nextNumber = Function() Double.Parse(nextWord(), Invariant)

            Dim title = nextWord()
            nextWord() ' the process flag
            nextWord() ' the units
            Dim toMetres = nextNumber()
            nextWord() ' the coordinate system
            Dim plantNorth = nextNumber()

            Dim tiers As New List(Of Tier)
            For building = 1 To CInt(nextNumber())
                Dim name = nextWord()
                Dim tierCount = CInt(nextNumber())
                Dim base = nextNumber() * toMetres
                For t = 1 To tierCount
                    Dim tier As New Tier With {.Name = name}
                    Dim cornerCount = CInt(nextNumber())
                    tier.Height = nextNumber() * toMetres
                    For c = 1 To cornerCount
                        tier.Corners.Add(New Double() {nextNumber() * toMetres, nextNumber() * toMetres, base})
                    Next
                    tiers.Add(tier)
                Next
            Next

            Using output As New StreamWriter(args(1)), summary As New StreamWriter(args(2))
                output.WriteLine(" BPIPPRM stand-in (see stubs/bpipprm): " & title)
                summary.WriteLine(" BPIPPRM stand-in (see stubs/bpipprm): " & title)
                summary.WriteLine(" " & tiers.Select(Function(t) t.Name).Distinct().Count() & " buildings, " & tiers.Count & " tiers")
                For stack = 1 To CInt(nextNumber())
                    Dim name = nextWord()
                    Dim stackBase = nextNumber() * toMetres
                    Dim stackHeight = nextNumber() * toMetres
                    Dim stackX = nextNumber() * toMetres
                    Dim stackY = nextNumber() * toMetres
                    Dim table(4, 35) As Double ' height, width, length, x and y offset by direction
                    For direction = 0 To 35
                        Dim angle = ((direction + 1) * 10 - plantNorth) * Math.PI / 180
                        Dim bestGep = 0.0
                        For Each tier In tiers
                            ' Along the flow (the wind blows from the direction) and across it.
                            Dim along = tier.Corners.Select(Function(c) -(c(0) - stackX) * Math.Sin(angle) - (c(1) - stackY) * Math.Cos(angle)).ToList()
                            Dim across = tier.Corners.Select(Function(c) (c(0) - stackX) * Math.Cos(angle) - (c(1) - stackY) * Math.Sin(angle)).ToList()
                            Dim height = tier.Height + tier.Corners(0)(2) - stackBase
                            Dim width = across.Max() - across.Min()
                            Dim l = Math.Min(height, width)
                            Dim inRegion = along.Min() - 2 * l <= 0 AndAlso along.Max() + 5 * l >= 0 AndAlso
                                           across.Min() - 0.5 * l <= 0 AndAlso across.Max() + 0.5 * l >= 0
                            If l > 0 AndAlso inRegion AndAlso height + 1.5 * l > bestGep Then
                                bestGep = height + 1.5 * l
                                table(0, direction) = height
                                table(1, direction) = width
                                table(2, direction) = along.Max() - along.Min()
                                table(3, direction) = along.Min()
                                table(4, direction) = (across.Max() + across.Min()) / 2
                            End If
                        Next
                    Next

                    Dim keywords = {"BUILDHGT", "BUILDWID", "BUILDLEN", "XBADJ", "YBADJ"}
                    For k = 0 To 4
                        For line = 0 To 5
                            Dim text = "     SO " & keywords(k).PadRight(9) & name.PadRight(9)
                            For d = line * 6 To line * 6 + 5
                                text &= table(k, d).ToString("F2", Invariant).PadLeft(9)
                            Next
                            output.WriteLine(text)
                        Next
                    Next
                    summary.WriteLine(String.Format(Invariant, " Stack {0}: height {1:F2} m, highest building height {2:F2} m, GEP stack height {3:F2} m",
                        name, stackHeight, Enumerable.Range(0, 36).Max(Function(d) table(0, d)),
                        Enumerable.Range(0, 36).Max(Function(d) table(0, d) + 1.5 * Math.Min(table(0, d), table(1, d)))))
                Next
            End Using
            Console.WriteLine(" BPIPPRM stand-in finished: " & args(1))
            Return 0
        Catch ex As Exception
            Console.WriteLine(" BPIPPRM stand-in failed: " & ex.Message)
            Return 1
        End Try
    End Function

End Module
