Imports System.IO

Public Class CSVReader
    ''' <summary>
    ''' Reads comma separated values into a table. With hasHeader the first line names the columns,
    ''' else they are Column1, Column2, ... Blank lines are skipped.
    ''' </summary>
    Public Shared Function ReadCSVFile(filename As String, hasHeader As Boolean) As DataTable
        Dim table As New DataTable
        Dim firstLine As Boolean = True

        For Each line As String In File.ReadAllLines(filename)
            If line.Trim = "" Then Continue For
            Dim fields() As String = line.Split(","c).Select(Function(f) f.Trim.Trim(""""c)).ToArray

            If firstLine Then
                For i As Integer = 0 To fields.Length - 1
                    table.Columns.Add(If(hasHeader, fields(i), "Column" & (i + 1)))
                Next
                firstLine = False
                If hasHeader Then Continue For
            End If

            table.Rows.Add(fields.Take(table.Columns.Count).ToArray)
        Next

        Return table
    End Function
End Class
