''' <summary>
''' Pairs a month number with an emission factor. Clone returns a new instance copying both values.
''' </summary>
Public Class MonthEmissionFactor
    Implements ICloneable

    Public Month As Integer
    Public Factor As Double

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return New MonthEmissionFactor() With {
            .Month = Month,
            .Factor = Factor
        }
    End Function
End Class
