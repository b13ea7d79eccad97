' Defines a plain X/Y coordinate pair and an area source that adds shape, circle, height and
' vertex data to the shared source fields.
Imports System.Xml.Serialization
Public Structure Coordinate
    Public X As Double
    Public Y As Double

    Public Sub New(x0 As Double, y0 As Double)
        Me.X = x0
        Me.Y = y0
    End Sub
End Structure

Public Class AreaSource
    Inherits Source  'Inherit the basic source properties

    Public Property Shape() As Shapes
    Public CircleRadius As Single
    Public CircleCentreX As Single
    Public CircleCentreY As Single
    Public Height As Single
    Public VerticalSpread As Single
    Public Vertices As List(Of Coordinate)

    Sub New()
        SourceType = SourceTypes.Area
        ' The vertex list starts empty rather than Nothing, so callers can add points straight
        ' away.
        Vertices = New List(Of Coordinate) 'Store the area coordinates
    End Sub
End Class
