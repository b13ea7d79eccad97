Imports DataModel

Public Class DiscreteReceptorFileViewer
    Public Sub New(ByRef filename As String)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Text = filename
        ' Add any initialization after the InitializeComponent() call.
        Dim table As DataTable = CSVReader.ReadCSVFile(filename, True)
        Me.DataGridView1.DataSource = table
        ' Must be set before the form is shown, so it stays in the constructor.
        Me.StartPosition = FormStartPosition.CenterParent
    End Sub

End Class
