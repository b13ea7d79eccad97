''' <summary>
''' Collects the output and plot file choices for a run, plus an exceedance level. The constructor
''' creates each of the six fixed selections with the FileType that matches its property, so none of
''' them starts as Nothing. It then enables two of them by default. Further selections go in
''' ExtraPlotFiles, which starts empty.
''' </summary>
Public Class OutputSpecification
    Public Property OutputFileWith100Table() As PlotFileSelection
    Public Property OutputFileWithExceedances() As PlotFileSelection
    Public Property OutputFileWithAllCalculations() As PlotFileSelection
    Public Property PlotFileWith9Highest() As PlotFileSelection
    Public Property PlotFileWithHighest() As PlotFileSelection
    Public Property PlotFileWithPeriodAnnual() As PlotFileSelection
    Public Property ExtraPlotFiles() As List(Of PlotFileSelection)

#Region " Other Output Options "
    Public Property ExceedanceLevel As Double
#End Region

    Sub New()
        Me.OutputFileWith100Table = New PlotFileSelection()
        Me.OutputFileWith100Table.FileType = OutputPlotFileType.OutputFileWith100Table

        Me.OutputFileWithExceedances = New PlotFileSelection()
        Me.OutputFileWithExceedances.FileType = OutputPlotFileType.OutputFileWithExceedances

        Me.OutputFileWithAllCalculations = New PlotFileSelection()
        Me.OutputFileWithAllCalculations.FileType = OutputPlotFileType.OutputFileWithAllCalculations

        Me.PlotFileWith9Highest = New PlotFileSelection()
        Me.PlotFileWith9Highest.FileType = OutputPlotFileType.PlotFileWith9Highest

        Me.PlotFileWithHighest = New PlotFileSelection
        Me.PlotFileWithHighest.FileType = OutputPlotFileType.PlotFileWithHighest

        Me.PlotFileWithPeriodAnnual = New PlotFileSelection
        Me.PlotFileWithPeriodAnnual.FileType = OutputPlotFileType.PlotFileWithPeriodAnnual

        Me.ExtraPlotFiles = New List(Of PlotFileSelection)

        ' The 9-highest plot is on by default for group ALL and averaging time 01. Rank 9 matches
        ' the nine highest values the file holds.
        Me.PlotFileWith9Highest.IsEnabled = True
        Me.PlotFileWith9Highest.SourceGroupNumber = "ALL"
        Me.PlotFileWith9Highest.AverageTime = "01"
        Me.PlotFileWith9Highest.Rank = 9
        Me.PlotFileWith9Highest.ActualFilename = "ALL_01_9H.PLT"

        ' The 100-value table is enabled with the same group and averaging time but no rank. Every
        ' other selection stays disabled until the user turns it on.
        Me.OutputFileWith100Table.IsEnabled = True
        Me.OutputFileWith100Table.SourceGroupNumber = "ALL"
        Me.OutputFileWith100Table.AverageTime = "01"
        Me.OutputFileWith100Table.ActualFilename = "ALL_01_100T.RNK"
    End Sub
End Class

''' <summary>
''' One output file choice: its type, whether it is written, the source group and averaging time it
''' covers, its file name and, for ranked plots, the rank.
''' </summary>
Public Class PlotFileSelection
    Public Property FileType() As OutputPlotFileType
    Public Property IsEnabled() As Boolean
    Public Property SourceGroupNumber() As String
    Public Property AverageTime() As String
    Public Property ActualFilename() As String
    Public Property Rank() As Integer
End Class
