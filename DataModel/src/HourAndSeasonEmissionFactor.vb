''' <summary>
''' Holds one hour's emission factors for each of the four seasons. Clone builds a new instance with
''' every value field copied, so editing the copy leaves the original unchanged.
''' </summary>
Public Class HourAndSeasonEmissionFactor
    Implements ICloneable

    Public Hour As Integer
    Public SummerFactor As Double
    Public AutumnFactor As Double
    Public WinterFactor As Double
    Public SpringFactor As Double

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return New HourAndSeasonEmissionFactor() With {
            .Hour = Hour,
            .SummerFactor = SummerFactor,
            .AutumnFactor = AutumnFactor,
            .WinterFactor = WinterFactor,
            .SpringFactor = SpringFactor
        }
    End Function
End Class
