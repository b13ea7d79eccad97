' Collects, in file order, each trimmed line containing an SO BUILDHGT, BUILDWID, BUILDLEN, XBADJ
' or YBADJ keyword, minus its first three characters. ReadBpipOutput calls NextBpipLine repeatedly
' on one shared reader.
Imports System.IO
Public Class BpipReader
    Public Shared Function ReadBpipOutput(ByVal bpipOutputPath As String) As List(Of String)
        Using objReader As New StreamReader(bpipOutputPath)
            Dim bpipLines As New List(Of String)
            Dim thisLine As String = NextBpipLine(objReader)
            ' NextBpipLine returns Nothing once the file ends without another match, which stops
            ' the loop.
            Do While Not String.IsNullOrEmpty(thisLine)
                bpipLines.Add(thisLine)
                thisLine = NextBpipLine(objReader)
            Loop
            Return bpipLines
        End Using
    End Function
    Public Shared Function NextBpipLine(ByRef objReader As StreamReader) As String
        Dim currentLine As String = ""
        Dim foundLine As Boolean = False
        Do While objReader.Peek <> -1 And Not foundLine
            currentLine = objReader.ReadLine.Trim
            foundLine = InStr(currentLine, "SO BUILDHGT") > 0 Or InStr(currentLine, "SO BUILDWID") > 0 Or InStr(currentLine, "SO BUILDLEN") > 0 Or InStr(currentLine, "SO XBADJ") > 0 Or InStr(currentLine, "SO YBADJ") > 0
        Loop
        If Not foundLine OrElse String.IsNullOrEmpty(currentLine) Then
            Return Nothing
        Else
            ' For example, "SO BUILDHGT 1 2" becomes "BUILDHGT 1 2".
            Return currentLine.Substring(3, currentLine.Length - 3).Trim
        End If
    End Function
End Class
