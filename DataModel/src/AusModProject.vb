''' <summary>
''' The project saved and loaded by ProjectFactory. Every member is created on New, lists empty.
''' </summary>
Public Class AusModProject
    Inherits ModelingRun

    Public Property OutputSpecification As New OutputSpecification
    Public Property DomainInfo As New DomainInfo
    Public Property TerrainInfo As New TerrainInfo

    ''' <summary>
    ''' One-shot requests from the start dialog, kept out of the saved XML.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Public Property ShowMetFormOnStart As Boolean
    <Xml.Serialization.XmlIgnore()> Public Property ShowDomainFormOnStart As Boolean

    ''' <summary>
    ''' Numbers the groups GP01, GP02, ... in list order.
    ''' </summary>
    Public Sub ReNumberSourceGroups()
        For i As Integer = 0 To SourceGroups.Count - 1
            SourceGroups(i).GroupNumber = SourceGroup.GroupNamePrefix & (i + 1).ToString("D2")
        Next
    End Sub

    Public Sub RemoveSourceFromGroups(sourceId As String)
        For Each group As SourceGroup In SourceGroups
            group.Sources.RemoveAll(Function(id) id = sourceId)
        Next
    End Sub
End Class
