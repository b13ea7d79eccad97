' Stand-in for LaunchAusplume, the launcher of the AUSPLUME dispersion model, a host program this
' machine does not have. It is started as LaunchAusplume.exe "<config>" "<met file>", reads the
' configuration in the layout of DataModel's AusplumeConfigReader and writes the output (.TXT)
' and concentration (.DAT) files the configuration names; when the configuration or met file
' cannot be read it writes the reason to LAerror.log in the current folder instead. It models no
' dispersion: a receptor's value is the sum over the sources of the emission rate (times 1e6 for
' micrograms, 1e3 for milligrams) over 10000 times the distance (at least 10 m), divided by the
' averaging hours ^ 0.2.
Imports System.Globalization
Imports System.Text.RegularExpressions

Module LaunchAusplume

    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture

    Function Main(args As String()) As Integer
        Try
            ' After the version line every value sits on a braced line: "{...}".
            Dim lines = File.ReadAllLines(args(0)).Skip(1).Select(Function(l) l.Trim()).Where(Function(l) l.Contains("{")).ToList()
            Dim position = 0
            Dim nextValue = Function() As String
                                position += 1
                                Return lines(position - 1).Substring(1, lines(position - 1).Length - 2).Trim()
                            End Function
            Dim nextWords = Function() Regex.Split(nextValue(), " +")
            Dim toNumber = Function(text As String) Double.Parse(text, Invariant)

            Dim title = nextValue()
            Dim concentrationUnit = nextWords()(2)
            Dim factor = If(concentrationUnit.StartsWith("microgram"), 1000000.0, If(concentrationUnit.StartsWith("milligram"), 1000.0, 1.0))
            nextValue() ' terrain
            nextValue()
            Dim groupCount = CInt(nextValue())
            Dim sourceCount = CInt(nextValue())
            position += 2 * groupCount + 1
            For building = 1 To CInt(nextValue())
                Dim tiers = CInt(nextWords()(2))
                position += 3 * tiers ' each tier: height and count, x values, y values
            Next

            ' Sources: id, type (1 point, 2 area, 3 volume), x, y; the rate is the mean of the
            ' emission factors.
            Dim sources As New List(Of Double())
            For source = 1 To sourceCount
                Dim header = nextWords()
                Dim type = CInt(header(1))
                Dim shape = 0
                Select Case type
                    Case 1, 3
                        position += 2
                    Case 2
                        nextValue() ' height
                        shape = CInt(nextValue())
                        nextValue()
                    Case Else
                        Throw New InvalidDataException("unknown source type " & type & " of " & header(0))
                End Select
                nextValue() ' emission type and unit
                Dim rate = nextWords().Average(toNumber)
                If type = 1 Then
                    Do While position < lines.Count AndAlso lines(position).StartsWith("B")
                        position += 1
                    Loop
                ElseIf type = 2 Then
                    position += If(shape = 6, 3, 2) ' the shape values, then corner, centre or vertices
                End If
                sources.Add(New Double() {toNumber(header(2)), toNumber(header(3)), rate})
            Next

            ' Discrete receptors (0 polar: distance and bearing, 1 Cartesian), then the grid.
            Dim receptors As New List(Of Double())
            Dim discrete = nextWords()
            For receptor = 1 To CInt(discrete(1))
                receptors.Add(Place(discrete(0) = "1", nextWords().Select(toNumber).ToArray()))
            Next
            Dim grid = nextWords()
            Dim axis1 = nextWords().Where(Function(w) w.Length > 0).Select(toNumber).ToList()
            Dim axis2 = nextWords().Where(Function(w) w.Length > 0).Select(toNumber).ToList()
            For Each b In axis2
                For Each a In axis1
                    receptors.Add(Place(grid(0) = "1", {a, b}))
                Next
            Next

            nextValue() ' the met file, also given on the command line
            nextValue() ' the station
            Dim periods = nextWords()
            Dim outputFile = nextValue()
            Dim concentrationFile = nextValue()
            Dim hours = File.ReadAllLines(args(1)).Count(Function(l) l.Trim().Length > 0)

            Dim periodHours = {1, 2, 3, 4, 6, 8, 12, 24, 0, 0, 0, 8760}
            Using report As New StreamWriter(outputFile), concentrations As New StreamWriter(concentrationFile)
                report.WriteLine(" AUSPLUME stand-in: no dispersion is modelled (see stubs/LaunchAusplume)")
                report.WriteLine(" " & title)
                report.WriteLine(" " & sources.Count & " sources, " & receptors.Count & " receptors, " & hours & " lines of met data.")
                For p = 0 To Math.Min(periods.Length, periodHours.Length) - 1
                    If periods(p) <> "1" OrElse periodHours(p) = 0 Then Continue For
                    Dim average = periodHours(p)
                    Dim label = If(average = 8760, "Whole-period", average & "-hour")
                    Dim values = receptors.Select(Function(r) sources.Sum(Function(s) s(2) * factor / 10000 /
                        Math.Max(10.0, Math.Sqrt((r(0) - s(0)) ^ 2 + (r(1) - s(1)) ^ 2))) / average ^ 0.2).ToList()
                    Dim best = values.IndexOf(values.DefaultIfEmpty(0).Max())
                    concentrations.WriteLine("* " & label & " averages: x, y, value")
                    For r = 0 To receptors.Count - 1
                        concentrations.WriteLine(String.Format(Invariant, "{0,14:F3}{1,14:F3}{2,16:G6}", receptors(r)(0), receptors(r)(1), values(r)))
                    Next
                    If best >= 0 Then
                        report.WriteLine(String.Format(Invariant, " Highest {0} average: {1:G6} {2} at ({3:F3}, {4:F3})",
                                                       label, values(best), concentrationUnit, receptors(best)(0), receptors(best)(1)))
                    End If
                Next
            End Using
            Console.WriteLine("AUSPLUME stand-in finished: " & outputFile)
            Return 0
        Catch ex As Exception
            File.WriteAllText("LAerror.log", "Cannot run AUSPLUME with " & String.Join(" ", args) & ": " & ex.Message)
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' A receptor's x and y: Cartesian values as they are, or a distance and bearing (degrees
    ''' from north) from the origin.
    ''' </summary>
    Private Function Place(isCartesian As Boolean, values As Double()) As Double()
        If isCartesian Then Return {values(0), values(1)}
        Dim angle = values(1) * Math.PI / 180
        Return {values(0) * Math.Sin(angle), values(0) * Math.Cos(angle)}
    End Function

End Module
