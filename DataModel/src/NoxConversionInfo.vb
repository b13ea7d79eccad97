''' <summary>
''' Groups the NOx conversion settings: method, in-stack and ambient ratios, ozone background type
''' with a constant value and a file name; the constructor presets the ratios to 0.1 and 0.9.
''' </summary>
Public Class NoxConversionInfo
    Public Sub New()
        ''' sets default values
        Me.InStackRatio = 0.1
        Me.AmbientRatio = 0.9
    End Sub


    Public Property NoxConversionType As DataModel.NoxConversionTypes

    Public Property InStackRatio As Double
    Public Property AmbientRatio As Double

    Public Property OzoneBackgroundType As DataModel.OzoneBackgroundTypes

    Public Property BackgroundConstant As Double
    Public Property HourlyVaryingFile As String
End Class
