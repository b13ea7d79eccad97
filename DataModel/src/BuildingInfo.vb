Public Class BuildingInfo
    Property Title As String
    Property Process As BuildingProcesses
    Property Buildings As New List(Of Building)
    ''' <summary>
    ''' true if the user wants to use this info
    ''' </summary>
    Property IsActive As Boolean
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the saved XML, so after loading it is always False.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> Property DisableBuildingDefinition As Boolean
End Class
Public Class BuildingTier
    Property Height As Double
    Property Corners As New List(Of BuildingCorner)
End Class
Public Class BuildingCorner
    Property X As Double
    Property Y As Double
End Class
