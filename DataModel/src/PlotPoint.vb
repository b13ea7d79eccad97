''' <summary>
''' Holds one plotted value with its position, concentration, date text and network id; because it
''' is a structure, an unset point has zero coordinates and zero concentration.
''' </summary>
Public Structure PlotPoint

    Public Sub New(xVal As Double,
                   yVal As Double,
                   conc As Double,
                   dateVal As String,
                   netIdVal As String)
        Me.X = xVal
        Me.Y = yVal
        Me.Concentration = conc
        Me.ConcDate = dateVal
        Me.NetId = netIdVal

    End Sub


    Public Property X As Double
    Public Property Y As Double
    Public Property Concentration As Double
    Public Property ConcDate As String
    Public Property NetId As String

End Structure
