Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Linq
Public Class PlotFileReader

    ''' <summary>
    ''' Reading stops with an exception if any of a data line's first three fields fail
    ''' Double.Parse, which uses the current culture.
    ''' </summary>
    Public Shared Function ReadPlotFile(filename As String) As List(Of PlotPoint)
        Dim items As New List(Of PlotPoint)

        Dim netIdColumnIndex As Integer = 9
        Using sr As StreamReader = New StreamReader(filename)
            Dim line As String
            Dim splitNos() As String
            Dim hasDate As Boolean = False
            Do While sr.Peek() <> -1

                line = sr.ReadLine().Trim
                ' True for data lines, meaning any line not starting with "*".
                Dim isDataLine As Boolean = Not line.StartsWith("*")

                ' The three-column header contains the two-column one, so it must be tested first.
                ' The network ID then sits at index 11, 10 or the default 9.
                If line.Contains("TOTAL DEPO      DRY DEPO      WET DEPO") Then
                    netIdColumnIndex = 11
                ElseIf line.Contains("TOTAL DEPO      DRY DEPO") Then
                    netIdColumnIndex = 10
                End If

                ' Once any line mentions DATE, the last field of every later data line is taken as
                ' the date.
                If line.Contains("DATE") Then
                    hasDate = True
                End If

                If isDataLine Then
                    Dim regexWhiteSpace As New Regex(" +")
                    splitNos = regexWhiteSpace.Split(line)

                    Dim netId As String = ""
                    ' A line too short to reach the network ID index gets an empty string.
                    If splitNos.Length > netIdColumnIndex Then
                        netId = splitNos(netIdColumnIndex)
                    End If
                    Dim dateVal As String = ""
                    If hasDate Then
                        dateVal = splitNos.Last()
                    End If
                    Dim pp As New PlotPoint(Double.Parse(splitNos(0)), Double.Parse(splitNos(1)), Double.Parse(splitNos(2)), dateVal, netId)
                    items.Add(pp)

                End If

            Loop
        End Using
        Return items
    End Function

End Class
