' Stand-in for the AERMOD dispersion model, a host program this machine does not have. It is
' started as "aermod.exe aermod.inp aermod.out" and writes what the application reads back: the
' progress text on its output, the output file, and the plot (PLOTFILE), rank (RANKFILE),
' exceedance (MAXIFILE) and post (POSTFILE) files the OU pathway names, with one row for each
' receptor of the RE pathway. It models no dispersion: a receptor's value is the sum over the
' group's sources of emission rate (SRCPARAM) times the CONCUNIT factor over 10000 times the
' distance (at least 10 m), divided by (averaging hours x rank) ^ 0.2.
Imports System.Globalization

Module Aermod

    Private ReadOnly Invariant As CultureInfo = CultureInfo.InvariantCulture

    Function Main(args As String()) As Integer
        Dim inputFile = If(args.Length > 0, args(0), "aermod.inp")
        Dim outputFile = If(args.Length > 1, args(1), "aermod.out")
        Using output As New StreamWriter(outputFile)
            output.WriteLine("*** AERMOD stand-in: no dispersion is modelled (see stubs/aermod) ***")
            Try
                Console.WriteLine("+Now Processing Setup Information")
                Dim records = ReadRecords(inputFile)
                For Each record In records
                    output.WriteLine(record.Pathway & " " & String.Join(" ", record.Words))
                Next
                Run(records, output)
                output.WriteLine(" *** AERMOD Finishes Successfully ***")
                Return 0
            Catch ex As Exception
                Console.WriteLine(" *** AERMOD Finishes UN-successfully: " & ex.Message)
                output.WriteLine(" *** AERMOD Finishes UN-successfully: " & ex.Message)
                Return 1
            End Try
        End Using
    End Function

    Private Sub Run(records As List(Of InputRecord), output As StreamWriter)
        Dim sources = ReadSourceLocations(records)
        Dim receptors = ReadReceptors(records, sources, New List(Of ReceptorNetwork))
        Dim title = String.Join(" ", Find(records, "CO", "TITLEONE").SelectMany(Function(r) r.Words.Skip(1)))

        ' The first hour of the surface file (year, month, day, hour in columns 1, 2, 3, 5) dates
        ' the values.
        Dim surfaceFile = Find(records, "ME", "SURFFILE").Single().Words(1)
        Dim surfaceLines = File.ReadAllLines(surfaceFile).Where(Function(l) l.Trim().Length > 0).ToList()
        Dim firstHour = surfaceLines(1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        Dim concDate = String.Format("{0:00}{1:00}{2:00}{3:00}", CInt(firstHour(0)) Mod 100, CInt(firstHour(1)), CInt(firstHour(2)), CInt(firstHour(4)))
        Console.WriteLine("+Now Processing Data For Day No.   1 of " & (surfaceLines.Count - 1) \ 24 & " days")

        Dim factor = 1000000.0
        For Each unitRecord In Find(records, "SO", "CONCUNIT")
            factor = unitRecord.Number(1)
        Next
        Dim rates = Find(records, "SO", "SRCPARAM").ToDictionary(Function(r) r.Words(1), Function(r) r.Number(2), StringComparer.OrdinalIgnoreCase)
        Dim groups As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
        For Each groupRecord In Find(records, "SO", "SRCGROUP")
            Dim members = groupRecord.Words.Skip(2).Where(Function(id) sources.ContainsKey(id)).ToList()
            If groupRecord.Words(1).ToUpperInvariant() = "ALL" AndAlso members.Count = 0 Then members = sources.Keys.ToList()
            groups(groupRecord.Words(1)) = members
        Next

        ' The value of a receptor for a group, averaging period and rank.
        Dim value = Function(r As Receptor, group As String, average As String, rank As Integer) As Double
                        Dim total = groups(group).Sum(Function(id) If(rates.ContainsKey(id), rates(id), 0) * factor / 10000 /
                            Math.Max(10.0, Math.Sqrt((r.X - sources(id).Number(3)) ^ 2 + (r.Y - sources(id).Number(4)) ^ 2)))
                        Return total / (AverageHours(average) * rank) ^ 0.2
                    End Function

        Console.WriteLine("+Now Processing Output Options")
        Dim header = "* AERMOD stand-in: " & title
        For Each record In records.Where(Function(r) r.Pathway = "OU")
            Dim w = record.Words
            Select Case record.Keyword()
                Case "PLOTFILE", "POSTFILE"
                    ' PLOTFILE ave grp [rank] file; POSTFILE ave grp format file.
                    Dim isPlot = record.Keyword() = "PLOTFILE"
                    Dim isPeriod = Not isPlot OrElse AverageHours(w(1)) >= 720
                    Dim rankText = If(isPlot AndAlso w.Count > 4, w(3), "1ST")
                    Using plot As New StreamWriter(w.Last())
                        plot.WriteLine(header)
                        plot.WriteLine("*         " & If(isPlot, "PLOT", "POST") & " FILE OF " & rankText & " HIGHEST " & w(1) & " VALUES FOR SOURCE GROUP: " & w(2))
                        plot.WriteLine("*         FOR A TOTAL OF " & receptors.Count & " RECEPTORS.")
                        plot.WriteLine("*        X             Y      AVERAGE CONC    ZELEV    ZHILL    ZFLAG    AVE     GRP   " &
                                       If(isPeriod, "  NUM HRS   NET ID", "    RANK     NET ID   DATE(CONC)"))
                        For Each r In receptors
                            plot.WriteLine(String.Format(Invariant, "{0,14:F5}{1,14:F5}{2,14:F5}{3,9:F2}{4,9:F2}{5,9:F2}  {6,6}  {7,-8}  {8,8}  {9,-8}  {10}",
                                r.X, r.Y, value(r, w(2), w(1), RankNumber(rankText)), r.Z, r.Hill, r.Flag, w(1), w(2),
                                If(isPeriod, (surfaceLines.Count - 1).ToString(), rankText), r.NetId, If(isPeriod, "", concDate)).TrimEnd())
                        Next
                    End Using
                Case "RANKFILE"
                    ' RANKFILE ave count file: the highest values over all receptors, for group ALL.
                    Using rank As New StreamWriter(w(3))
                        rank.WriteLine(header)
                        rank.WriteLine("*         RANK FILE OF TOP " & w(2) & " VALUES FOR " & w(1) & "-HR AVERAGES")
                        rank.WriteLine("*  RANK       CONC     DATE            X              Y       ZELEV    ZHILL    ZFLAG   GRP")
                        Dim top = receptors.OrderByDescending(Function(r) value(r, "ALL", w(1), 1)).Take(CInt(w(2))).ToList()
                        For i = 0 To top.Count - 1
                            rank.WriteLine(String.Format(Invariant, "{0,6} {1,14:F5}  {2,8}{3,14:F5}{4,14:F5}{5,9:F2}{6,9:F2}{7,9:F2}  ALL",
                                i + 1, value(top(i), "ALL", w(1), 1), concDate, top(i).X, top(i).Y, top(i).Z, top(i).Hill, top(i).Flag))
                        Next
                    End Using
                Case "MAXIFILE"
                    ' MAXIFILE ave grp threshold file: the receptors at or above the threshold.
                    Using maxi As New StreamWriter(w(4))
                        maxi.WriteLine(header)
                        maxi.WriteLine("*         MAXI FILE FOR " & w(1) & "-HR VALUES OF SOURCE GROUP " & w(2) & " AT OR ABOVE " & w(3))
                        maxi.WriteLine("* AVE  GRP       DATE      NET ID          X              Y       ZELEV    ZHILL    ZFLAG       CONC")
                        For Each r In receptors.Where(Function(x) value(x, w(2), w(1), 1) >= record.Number(3))
                            maxi.WriteLine(String.Format(Invariant, "{0,5}  {1,-8}  {2,8}  {3,-8}{4,14:F5}{5,14:F5}{6,9:F2}{7,9:F2}{8,9:F2}{9,14:F5}",
                                w(1), w(2), concDate, r.NetId, r.X, r.Y, r.Z, r.Hill, r.Flag, value(r, w(2), w(1), 1)))
                        Next
                    End Using
            End Select
        Next

        ' The summary: each averaging period's highest value for each group.
        output.WriteLine()
        output.WriteLine(" " & sources.Count & " sources, " & receptors.Count & " receptors, " & (surfaceLines.Count - 1) & " hours.")
        For Each average In Find(records, "CO", "AVERTIME").SelectMany(Function(r) r.Words.Skip(1))
            For Each group In groups.Keys
                Dim best = receptors.OrderByDescending(Function(r) value(r, group, average, 1)).FirstOrDefault()
                If best IsNot Nothing Then
                    output.WriteLine(String.Format(Invariant, " *** THE HIGHEST {0} VALUE FOR SOURCE GROUP {1}: {2:F5} AT ({3:F2}, {4:F2}) ***",
                                                   average, group, value(best, group, average, 1), best.X, best.Y))
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Hours of an averaging period: a number of hours, MONTH, or PERIOD/ANNUAL (a year).
    ''' </summary>
    Private Function AverageHours(average As String) As Double
        Select Case average.ToUpperInvariant()
            Case "MONTH" : Return 720
            Case "PERIOD", "ANNUAL" : Return 8760
            Case Else : Return Double.Parse(average, Invariant)
        End Select
    End Function

    ''' <summary>
    ''' The number of a rank such as 1ST, 9TH or 2.
    ''' </summary>
    Private Function RankNumber(rank As String) As Integer
        Dim digits = New String(rank.TakeWhile(AddressOf Char.IsDigit).ToArray())
        Return If(digits.Length > 0, Integer.Parse(digits), 1)
    End Function

End Module
