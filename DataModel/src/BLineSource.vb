Public Class BLineSource
    Inherits Source

    Public BLineWidth As Single
    ''' <summary>
    ''' Starts at 20 so a new source does not return the -999.9 flag.
    ''' </summary>
    Public ExitTemperature As Single = 20
    Public ExitVelocity As Single
    Public AmbientTemperature As Single
    Public BuildingLength As Single
    Public BuildingWidth As Single
    Public BuildingHeight As Single
    Public BuildingSeparation As Single

    Public Point1 As Coordinate
    Public Point2 As Coordinate

    ''' <summary>
    ''' Result of calculation Flx = g * Lb * Wb * ϑe * (Te - Ta) / (Te + 273.15)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CalculateBuoyancyParameter() As Single

        ' Set Flx = -999.9 to flag that an average buoyancy parameter must be input by user
        If ExitTemperature = 0.0 Then
            Return -999.9
        Else
            Return 9.81 * BuildingLength * BuildingWidth * ExitVelocity * (ExitTemperature - AmbientTemperature) / (ExitTemperature + 273.15)
        End If

    End Function

    Sub New()
        SourceType = SourceTypes.BLine
    End Sub
End Class
