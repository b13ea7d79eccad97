''' <summary>
''' Pairs an hour with its emission factor. Clone returns a new instance holding copies of both
''' values.
''' </summary>
Public Class HourOfDayEmissionFactor
    Implements ICloneable

    Public Hour As Integer
    Public Factor As Double

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return New HourOfDayEmissionFactor() With {
            .Hour = Hour,
            .Factor = Factor
        }
    End Function
End Class
