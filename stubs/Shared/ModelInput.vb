' Part of the stand-ins for the AERMOD and AERMAP programs (see stubs/aermod, stubs/aermap): reads
' their keyword input files and lays out the receptors and sources the files name.
Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' One keyword line of an input file: its pathway (CO, SO, RE, ME, OU) and its words, keyword
''' first, quotes removed.
''' </summary>
Public Class InputRecord
    Public Property Pathway As String
    Public Property Words As List(Of String)

    Public Function Keyword() As String
        Return Words(0).ToUpperInvariant()
    End Function

    Public Function Number(index As Integer) As Double
        Return Double.Parse(Words(index), CultureInfo.InvariantCulture)
    End Function

    Public Function Numbers(fromIndex As Integer) As List(Of Double)
        Return Enumerable.Range(fromIndex, Math.Max(0, Words.Count - fromIndex)).Select(Function(i) Number(i)).ToList()
    End Function
End Class

''' <summary>
''' A receptor: position, terrain elevation, hill height, flagpole height and its network id
''' (empty for a discrete receptor).
''' </summary>
Public Class Receptor
    Public Property X As Double
    Public Property Y As Double
    Public Property Z As Double
    Public Property Hill As Double
    Public Property Flag As Double
    Public Property NetId As String = ""
End Class

''' <summary>
''' A receptor network (GRIDCART or GRIDPOLR) as read: its lines by sub-keyword, and the receptors
''' laid out from them at END.
''' </summary>
Public Class ReceptorNetwork
    Public Property Kind As String
    Public Property Id As String
    Public Property Columns As Integer
    Public Property Lines As New List(Of List(Of String))
    Public Property Receptors As New List(Of Receptor)
End Class

Public Module ModelInput

    ''' <summary>
    ''' Reads the keyword lines of an input file and of the files its INCLUDED lines name. A line
    ''' with text in columns 1-2 starts that pathway; indented lines continue the current one.
    ''' Lines starting with ** are comments.
    ''' </summary>
    Public Function ReadRecords(fileName As String, Optional pathway As String = "") As List(Of InputRecord)
        Dim records As New List(Of InputRecord)
        For Each rawLine In File.ReadAllLines(fileName)
            Dim line = rawLine.Replace(ControlChars.Tab, " "c)
            If line.Trim().Length = 0 OrElse line.TrimStart().StartsWith("**") Then Continue For
            Dim words = Regex.Matches(line, """[^""]*""|\S+").Cast(Of Match)().Select(Function(m) m.Value.Trim(""""c)).ToList()
            If line.Length > 2 AndAlso line(0) <> " "c AndAlso line(1) <> " "c AndAlso line(2) = " "c Then
                pathway = words(0).ToUpperInvariant()
                words.RemoveAt(0)
            End If
            If words.Count = 0 Then Continue For
            If words(0).ToUpperInvariant() = "INCLUDED" Then
                records.AddRange(ReadRecords(words(1), pathway))
            Else
                records.Add(New InputRecord With {.Pathway = pathway, .Words = words})
            End If
        Next
        Return records
    End Function

    ''' <summary>
    ''' The records of one pathway with the given keyword.
    ''' </summary>
    Public Function Find(records As List(Of InputRecord), pathway As String, keyword As String) As List(Of InputRecord)
        Return records.Where(Function(r) r.Pathway = pathway AndAlso r.Keyword() = keyword).ToList()
    End Function

    ''' <summary>
    ''' The sources of the SO LOCATION lines: id, then x and y (and z when given).
    ''' </summary>
    Public Function ReadSourceLocations(records As List(Of InputRecord)) As Dictionary(Of String, InputRecord)
        Dim sources As New Dictionary(Of String, InputRecord)(StringComparer.OrdinalIgnoreCase)
        For Each record In Find(records, "SO", "LOCATION")
            sources(record.Words(1)) = record
        Next
        Return sources
    End Function

    ''' <summary>
    ''' Lays out the receptors of the RE pathway: the networks (GRIDCART with XYINC or XPNTS/YPNTS,
    ''' GRIDPOLR with ORIG x y, DIST and GDIR or DDIR, each with optional ELEV and HILL rows),
    ''' then the DISCCART and DISCPOLR receptors. Lines without GRIDCART/GRIDPOLR continue the open
    ''' network.
    ''' </summary>
    Public Function ReadReceptors(records As List(Of InputRecord), sources As Dictionary(Of String, InputRecord),
                                  networks As List(Of ReceptorNetwork)) As List(Of Receptor)
        Dim receptors As New List(Of Receptor)
        Dim network As ReceptorNetwork = Nothing
        For Each record In records.Where(Function(r) r.Pathway = "RE")
            Dim words = record.Words
            Select Case record.Keyword()
                Case "GRIDCART", "GRIDPOLR"
                    If network Is Nothing OrElse network.Id <> words(1) Then
                        network = New ReceptorNetwork With {.Kind = record.Keyword(), .Id = words(1)}
                        networks.Add(network)
                    End If
                    Dim subLine = words.Skip(2).ToList()
                    If subLine.Count > 0 AndAlso subLine(0).ToUpperInvariant() = "END" Then
                        LayOutNetwork(network)
                        receptors.AddRange(network.Receptors)
                        network = Nothing
                    ElseIf subLine.Count > 0 Then
                        network.Lines.Add(subLine)
                    End If
                Case "DISCCART"
                    receptors.Add(Discrete(record.Number(1), record.Number(2), record.Numbers(3)))
                Case "DISCPOLR"
                    Dim origin = sources(words(1))
                    Dim angle = record.Number(3) * Math.PI / 180
                    receptors.Add(Discrete(origin.Number(3) + record.Number(2) * Math.Sin(angle),
                                           origin.Number(4) + record.Number(2) * Math.Cos(angle), record.Numbers(4)))
                Case Else
                    If network IsNot Nothing Then network.Lines.Add(words)
            End Select
        Next
        Return receptors
    End Function

    ''' <summary>
    ''' A discrete receptor. Its optional values are the flagpole height alone, or elevation and
    ''' hill height, or those and the flagpole height.
    ''' </summary>
    Private Function Discrete(x As Double, y As Double, values As List(Of Double)) As Receptor
        Dim receptor As New Receptor With {.X = x, .Y = y}
        If values.Count = 1 Then receptor.Flag = values(0)
        If values.Count >= 2 Then
            receptor.Z = values(0)
            receptor.Hill = values(1)
        End If
        If values.Count >= 3 Then receptor.Flag = values(2)
        Return receptor
    End Function

    Private Sub LayOutNetwork(network As ReceptorNetwork)
        Dim first As New List(Of Double)   ' x values, or distances of a polar network
        Dim second As New List(Of Double)  ' y values, or directions
        Dim origin As New List(Of Double)
        Dim rows As New Dictionary(Of String, Dictionary(Of Integer, List(Of Double)))
        For Each line In network.Lines
            Dim v = line.Skip(1).Select(Function(s) Double.Parse(s, CultureInfo.InvariantCulture)).ToList()
            Select Case line(0).ToUpperInvariant()
                Case "XYINC"
                    first.AddRange(Enumerable.Range(0, CInt(v(1))).Select(Function(i) v(0) + i * v(2)))
                    second.AddRange(Enumerable.Range(0, CInt(v(4))).Select(Function(i) v(3) + i * v(5)))
                Case "XPNTS", "DIST"
                    first.AddRange(v)
                Case "YPNTS", "DDIR"
                    second.AddRange(v)
                Case "GDIR"
                    second.AddRange(Enumerable.Range(0, CInt(v(0))).Select(Function(i) v(1) + i * v(2)))
                Case "ORIG"
                    origin = v
                Case "ELEV", "HILL"
                    ' A row's values may run over several lines, each starting with the row number.
                    Dim kind = line(0).ToUpperInvariant()
                    If Not rows.ContainsKey(kind) Then rows(kind) = New Dictionary(Of Integer, List(Of Double))
                    Dim row = CInt(v(0))
                    If Not rows(kind).ContainsKey(row) Then rows(kind)(row) = New List(Of Double)
                    rows(kind)(row).AddRange(v.Skip(1))
            End Select
        Next

        ' Cartesian rows run south to north along y, each west to east; polar rows are the
        ' directions, each outwards along the distances.
        network.Columns = first.Count
        For row = 0 To second.Count - 1
            For column = 0 To first.Count - 1
                Dim receptor As New Receptor With {.NetId = network.Id}
                If network.Kind = "GRIDCART" Then
                    receptor.X = first(column)
                    receptor.Y = second(row)
                Else
                    Dim angle = second(row) * Math.PI / 180
                    receptor.X = origin(0) + first(column) * Math.Sin(angle)
                    receptor.Y = origin(1) + first(column) * Math.Cos(angle)
                End If
                receptor.Z = RowValue(rows, "ELEV", row, column)
                receptor.Hill = RowValue(rows, "HILL", row, column)
                network.Receptors.Add(receptor)
            Next
        Next
    End Sub

    Private Function RowValue(rows As Dictionary(Of String, Dictionary(Of Integer, List(Of Double))), kind As String,
                              row As Integer, column As Integer) As Double
        If rows.ContainsKey(kind) AndAlso rows(kind).ContainsKey(row + 1) AndAlso rows(kind)(row + 1).Count > column Then
            Return rows(kind)(row + 1)(column)
        End If
        Return 0
    End Function

End Module
