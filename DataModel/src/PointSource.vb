''' <summary>
''' Point source adding height, diameter, exit temperature and velocity, building settings and exit
''' type. The constructor sets its source type to Point.
''' </summary>
Public Class PointSource
    Inherits Source

    Public Height As Single
    Public Diameter As Single
    Public Temperature As Single
    Public Velocity As Single
    Public TemperatureType As TemperatureType 'Point property - Equilibrium or Actual
    Public Build As Integer
    Public BuildNumber As Integer
    Public ExitType As ExitType
    Public IncludeBuildingWakeEffect As Boolean

    Sub New()
        SourceType = SourceTypes.Point
    End Sub
End Class
