''' <summary>
''' Holds one receptor record: an id, two axis values, Z and flagpole values, a type and an active
''' flag.
''' </summary>
Public Class DiscreteGrid

    Public Property GridId As String
    Public Property Axis1 As Double
    Public Property Axis2 As Double
    Public Property Z As Double
    Public Property ZFlagPole As Double
    Public Property ReceptorType As DiscreteReceptorType
    Public Property IsActive As Boolean
End Class
