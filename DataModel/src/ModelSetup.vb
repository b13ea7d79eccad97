' Holds the run's start and end dates, run period type and a preset version string.
Imports System
Public Class ModelSetup
    Public Property EndDate As DateTime

    Public Property StartDate As DateTime
    
    Public Property RunPeriodType As DataModel.RunPeriodType


    Public Property AermodVersion As String = "16216r"
End Class
