' Volume source adding release height, side length and two spreads. The constructor sets its
' source type to Volume.
Imports System.Xml.Serialization
Public Class VolumeSource
    Inherits Source  'Inherit the basic source properties
    Public ReleaseHeight As Single
    Public SideLength As Single
    Public VerticalSpread As Single
    Public HorizontalSpread As Single

    Sub New()
        SourceType = SourceTypes.Volume
    End Sub
End Class
