' Shows a text data file as a grid. The constructor titles the window with the file name and binds
' the table from ReadDataFile to DataGridView1. ReadDataFile chooses the columns by file type: 25
' for surface files, whose first line is skipped, and 11 for every other type, which is read from
' its first line.
Imports System.IO
Public Class SurfaceProfileFileViewer

    Public Sub New(ByRef filename As String, ByRef fileType As SurfaceProfileFileType)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = filename
        ' The read comes after InitializeComponent so that DataGridView1 exists when the table is
        ' bound.
        Dim myTable As DataTable = ReadDataFile(fileType, filename)
        DataGridView1.DataSource = myTable
    End Sub


    Private Function ReadDataFile(ByVal fileType As SurfaceProfileFileType, ByVal filename As String) As DataTable
        Dim myTable As New DataTable
        ' Any type other than SurfaceFile gets the profile column layout.
        If fileType = SurfaceProfileFileType.SurfaceFile Then      'Asurm*.isc file
            myTable.Columns.Add("Year")
            myTable.Columns.Add("Month")
            myTable.Columns.Add("Day")
            myTable.Columns.Add("JulainDay")
            myTable.Columns.Add("Hour")
            myTable.Columns.Add("SHeatFlux")
            myTable.Columns.Add("Ustar")
            myTable.Columns.Add("Wstar")
            myTable.Columns.Add("VPTG")
            myTable.Columns.Add("PBL")
            myTable.Columns.Add("SBL")
            myTable.Columns.Add("MOL")
            myTable.Columns.Add("Z0")
            myTable.Columns.Add("BRatio")
            myTable.Columns.Add("Albedo")
            myTable.Columns.Add("WS")
            myTable.Columns.Add("WD")
            myTable.Columns.Add("WRef")
            myTable.Columns.Add("KTEMP")
            myTable.Columns.Add("TRef")
            myTable.Columns.Add("PCode")
            myTable.Columns.Add("RPPTN")
            myTable.Columns.Add("RH")
            myTable.Columns.Add("SBAR")
            myTable.Columns.Add("FCLD")
        Else                                                                   'Asupm* files, Z1nn, Z1nn.env, Z2nn, Z2nn.top
            myTable.Columns.Add("Year")
            myTable.Columns.Add("Month")
            myTable.Columns.Add("Day")
            myTable.Columns.Add("Hour")
            myTable.Columns.Add("Height")
            myTable.Columns.Add("Top")
            myTable.Columns.Add("WDnn")
            myTable.Columns.Add("WSnn")
            myTable.Columns.Add("TTnn")
            myTable.Columns.Add("SAnn")
            myTable.Columns.Add("SWnn")

        End If

        ' A missing file raises no error and returns the table with its columns but no rows.
        If File.Exists(filename) Then
            Using reader As New StreamReader(filename)

                If fileType = SurfaceProfileFileType.SurfaceFile Then reader.ReadLine() 'Ignore the header
                'Each Line represents a row in the table
                While reader.Peek() <> -1

                    ' Only spaces split fields, so a tab stays inside a value; runs of spaces
                    ' leave empty strings, which the filter drops, so "  1990   1  5" gives three
                    ' values.
                    Dim row As String() = reader.ReadLine().Trim().Split(" "c)
                    Dim results = row.Where(Function(s) Not String.IsNullOrWhiteSpace(s))
                    Dim tableRow As DataRow = myTable.NewRow()
                    Dim index As Integer = 0
                    For Each value As String In results
                        If Not String.IsNullOrWhiteSpace(value) Then
                            ' Values fill columns left to right; fewer values leave the trailing
                            ' columns empty, while more values than columns make the indexer
                            ' throw.
                            tableRow(index) = value
                            index += 1
                        End If
                    Next
                    ' A blank line still adds a row, with every column empty.
                    myTable.Rows.Add(tableRow)
                    
                End While
                
            End Using

        End If

        Return myTable
    End Function

End Class
