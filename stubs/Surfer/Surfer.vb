' Stand-in for the Surfer contouring program (Golden Software), driven by App/TT/SurferInterface.vb.
' Surfer is a whole program, so this does no gridding or drawing: it only holds what the callers
' set, so that their code runs.
Namespace Surfer

    Public Enum SrfGridFormat
        srfGridFmtBinary
    End Enum

    Public Interface IColorMap
    End Interface

    Public Class Shapes
        Public Sub AddContourMap(gridFileName As String)
        End Sub
    End Class

    Public Interface IPlotDocument
        ReadOnly Property Shapes As Shapes
    End Interface

    Public Class Documents
        Private Class PlotDocument
            Implements IPlotDocument
            Public ReadOnly Property Shapes As New Shapes Implements IPlotDocument.Shapes
        End Class

        Public Function Add() As IPlotDocument
            Return New PlotDocument
        End Function
    End Class

    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents

        Public Sub GridData(dataFile As String, xColumn As Integer, yColumn As Integer, zColumn As Integer,
                            Optional Algorithm As String = Nothing, Optional OutGrid As String = Nothing,
                            Optional OutFmt As SrfGridFormat = SrfGridFormat.srfGridFmtBinary)
        End Sub
    End Class

End Namespace
