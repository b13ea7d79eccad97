''' <summary>
''' Open pit source with opening size, volume, emission depth and angle, typed OpenPit when
''' constructed.
''' </summary>
Public Class OpenPitSource
    Inherits Source

    Public OpenLength As Single
    Public OpenWidth As Single
    Public Volume As Single
    Public EmissionDepth As Single
    Public PitAngle As Single

    Sub New()
        SourceType = SourceTypes.OpenPit
    End Sub
End Class
