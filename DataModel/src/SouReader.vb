Imports System.Collections.Generic
Imports System.IO

Public Class SouReader

    ''' <summary>
    ''' Reads the .SOU output file and parses the source location info.
    ''' Returns a List of strings with each location
    ''' </summary>
    ''' <param name="filePath">File path to .SOU</param>
    Public Shared Function ReadSouOutput(filePath As String) As List(Of String)

        Using objReader As New StreamReader(filePath)

            Dim locations As New List(Of String)
            Dim line As String = NextLine(objReader)
            ' Reading stops at the first Nothing, which comes at end of file.
            Do While Not String.IsNullOrEmpty(line)
                locations.Add(line)
                line = NextLine(objReader)
            Loop

            Return locations

        End Using

    End Function

    Public Shared Function NextLine(ByRef objReader As StreamReader) As String

        Dim found As Boolean = False
        Dim line As String = ""
        ' Lines without SO LOCATION are skipped, and the first match is kept.
        Do While objReader.Peek <> -1 And Not found   'peek returns -1 if there is no more data
            line = objReader.ReadLine.Trim
            found = line.Contains("SO LOCATION")
        Loop

        If Not found OrElse String.IsNullOrEmpty(line) Then 'nothing found (null) or just a blank line (String.Empty)
            Return Nothing
        Else
            ' Drops the first three characters of the trimmed line and trims the rest.
            Return line.Substring(3, line.Length - 3).Trim
        End If


    End Function


End Class
