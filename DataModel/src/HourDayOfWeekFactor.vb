''' <summary>
''' Holds one row of factors. Clone copies them into a new list, so the two rows stay independent.
''' </summary>
Public Class HourDayOfWeekFactor
    Implements ICloneable

    Public Factors As List(Of Double)

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return New HourDayOfWeekFactor() With {
            .Factors = New List(Of Double)(Factors)
        }
    End Function
End Class
