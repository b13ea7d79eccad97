''' <summary>
''' The run data of a project: what the main form reads through CType(project, ModelingRun).
''' </summary>
Public Class ModelingRun
    Public Property ModelControl As New ModelControl
    Public Property ModelSetup As New ModelSetup
    Public Property Metfiles As New Metfiles
    Public Property Sources As New List(Of Source)
    Public Property SourceGroups As New List(Of SourceGroup)
    Public Property BuildingInfo As New BuildingInfo
    Public Property ModelGrids As New ModelGrids
    Public Property DiscreteReceptors As New DiscreteReceptors
End Class
