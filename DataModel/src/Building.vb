Public Class Building
    Property BuildingId As String
    Property Base As Double
    Property Tiers As New List(Of BuildingTier)
End Class
