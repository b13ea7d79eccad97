''' <summary>
''' A named group of source IDs. The constructor starts Sources as an empty list rather than
''' Nothing.
''' </summary>
Public Class SourceGroup
    Public Const GroupNamePrefix As String = "GP"
    Public Property GroupNumber() As String
    Public Sources As List(Of String)
    Public Property IsBackground As Boolean
    Public Property Comment As String

    Public Sub New()
        Sources = New List(Of String)
    End Sub
End Class
