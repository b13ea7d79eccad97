' Stand-in for the AERMAP terrain preprocessor, a host program this machine does not have. It is
' started as "aermap.exe aermap.inp" and writes aermap.out, ending with the success line the
' application looks for, the receptor file (OU RECEPTOR) and the source file (OU SOURCLOC). It
' reads no DEM: each CO DATAFILE is a plain text file of points, one "x y z" a line (spaces or
' commas; other lines are skipped), in the coordinates ANCHORXY maps the user's onto. A receptor's
' or source's elevation is the inverse-distance-weighted mean of the points; its hill height is
' the highest point.
Imports System.Globalization

Module Aermap

    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture

    Function Main(args As String()) As Integer
        Using output As New StreamWriter("aermap.out")
            output.WriteLine("*** AERMAP stand-in: elevations from plain x y z data files (see stubs/aermap) ***")
            Try
                Console.WriteLine("+Now Processing Setup Information")
                Dim records = ReadRecords(If(args.Length > 0, args(0), "aermap.inp"))
                For Each record In records
                    output.WriteLine(record.Pathway & " " & String.Join(" ", record.Words))
                Next
                Run(records, output)
                output.WriteLine("*** AERMAP Finishes Successfully ***")
                Console.WriteLine("*** AERMAP Finishes Successfully ***")
                Return 0
            Catch ex As Exception
                output.WriteLine("*** AERMAP Finishes UN-successfully: " & ex.Message)
                Console.WriteLine("*** AERMAP Finishes UN-successfully: " & ex.Message)
                Return 1
            End Try
        End Using
    End Function

    Private Sub Run(records As List(Of InputRecord), output As StreamWriter)
        Dim points As New List(Of Double())
        For Each dataRecord In Find(records, "CO", "DATAFILE")
            For Each line In File.ReadAllLines(dataRecord.Words(1))
                Dim values(2) As Double
                Dim words = line.Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If words.Length >= 3 AndAlso Enumerable.Range(0, 3).All(Function(i) Double.TryParse(words(i), NumberStyles.Float, Invariant, values(i))) Then
                    points.Add(values)
                End If
            Next
        Next
        If points.Count = 0 Then Throw New InvalidDataException("no x y z points in the data files")
        Dim hill = points.Max(Function(p) p(2))

        ' ANCHORXY xuser yuser xutm yutm zone datum: user coordinates shift onto the data's.
        Dim shiftX, shiftY As Double
        For Each anchor In Find(records, "CO", "ANCHORXY")
            shiftX = anchor.Number(3) - anchor.Number(1)
            shiftY = anchor.Number(4) - anchor.Number(2)
        Next
        Dim elevation = Function(x As Double, y As Double) As Double
                            Dim weights = 0.0, total = 0.0
                            For Each p In points
                                Dim squared = (p(0) - x - shiftX) ^ 2 + (p(1) - y - shiftY) ^ 2
                                If squared < 0.000001 Then Return p(2)
                                weights += 1 / squared
                                total += p(2) / squared
                            Next
                            Return total / weights
                        End Function

        Console.WriteLine("+Now Processing Receptors")
        Dim sources = ReadSourceLocations(records)
        Dim networks As New List(Of ReceptorNetwork)
        Dim receptors = ReadReceptors(records, sources, networks)
        Using rel As New StreamWriter(Find(records, "OU", "RECEPTOR").Single().Words(1))
            rel.WriteLine("** AERMAP stand-in receptors: " & receptors.Count)
            For Each network In networks
                rel.WriteLine("   " & network.Kind & " " & network.Id & " STA")
                For Each line In network.Lines.Where(Function(l) l(0).ToUpperInvariant() <> "STA")
                    rel.WriteLine(New String(" "c, 13 + network.Id.Length) & String.Join(" ", line))
                Next
                For row = 0 To network.Receptors.Count \ network.Columns - 1
                    WriteRow(rel, network, "ELEV", row, network.Receptors.Skip(row * network.Columns).Take(network.Columns).Select(Function(r) elevation(r.X, r.Y)))
                    WriteRow(rel, network, "HILL", row, Enumerable.Repeat(hill, network.Columns))
                Next
                rel.WriteLine("   " & network.Kind & " " & network.Id & " END")
            Next
            For Each receptor In receptors.Where(Function(r) r.NetId = "")
                rel.WriteLine(String.Format(Invariant, "   DISCCART {0,12:F3} {1,12:F3} {2,9:F2} {3,9:F2}", receptor.X, receptor.Y, elevation(receptor.X, receptor.Y), hill))
            Next
        End Using

        Console.WriteLine("+Now Processing Sources")
        For Each sourceFile In Find(records, "OU", "SOURCLOC")
            Using sou As New StreamWriter(sourceFile.Words(1))
                For Each source In sources.Values
                    sou.WriteLine(String.Format(Invariant, "SO LOCATION  {0,-8} {1,-8} {2,12:F3} {3,12:F3} {4,9:F2}",
                        source.Words(1), source.Words(2), source.Number(3), source.Number(4), elevation(source.Number(3), source.Number(4))))
                Next
            End Using
        Next
        output.WriteLine()
        output.WriteLine(" " & points.Count & " data points, " & sources.Count & " sources, " & receptors.Count & " receptors.")
    End Sub

    ''' <summary>
    ''' Writes one row of a network's ELEV or HILL values, six to a line.
    ''' </summary>
    Private Sub WriteRow(rel As StreamWriter, network As ReceptorNetwork, kind As String, row As Integer, values As IEnumerable(Of Double))
        Dim list = values.ToList()
        For start = 0 To list.Count - 1 Step 6
            rel.WriteLine(String.Format(Invariant, "   {0} {1} {2} {3,4} ", network.Kind, network.Id, kind, row + 1) &
                          String.Join(" ", list.Skip(start).Take(6).Select(Function(v) v.ToString("F2", Invariant).PadLeft(9))))
        Next
    End Sub

End Module
