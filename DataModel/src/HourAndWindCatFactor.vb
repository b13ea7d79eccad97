''' <summary>
''' Pairs an index with a wind category factor. Clone copies both values into a new, independent
''' instance.
''' </summary>
Public Class HourAndWindCatFactor
    Implements ICloneable

    Public Hour As Integer
    Public WindCatFactor As Double

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return New HourAndWindCatFactor() With {
            .Hour = Hour,
            .WindCatFactor = WindCatFactor
        }
    End Function
End Class
