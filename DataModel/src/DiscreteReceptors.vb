' Groups receptor records, along with one shared flagpole switch and height that apply to the
' whole set.
Imports System.Collections.Generic

Public Class DiscreteReceptors

    Public Property DiscreteGrids As List(Of DiscreteGrid)
    Public Property IsFlagpole As Boolean
    Public Property FlagpoleHeight As Double
    Public Sub New()

        ' Starts with an empty list, so callers can add records without first checking for null.
        DiscreteGrids = New List(Of DiscreteGrid)

    End Sub

End Class
