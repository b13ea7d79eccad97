''' <summary>
''' Holds where terrain data lives and which kind of file applies, plus the X and Y grid counts,
''' spacing, south-west corner and size.
''' </summary>
Public Class TerrainInfo

    Public Property DataFolder As String
    Public Property DataFiles As List(Of String)
    Public Property UserDataFile As String
    Public Property ProcessedDataFile As String
    Public Property NumGridPointsX As Integer
    Public Property GridSpacingX As Integer
    Public Property GridSWCornerX As Integer
    Public Property GridSizeX As Integer

    Public Property NumGridPointsY As Integer
    Public Property GridSpacingY As Integer
    Public Property GridSWCornerY As Integer
    Public Property GridSizeY As Integer
    Public Property DataFileType As DataFileTypes

    ''' <summary>
    ''' Defaults give a 61 by 61 grid at spacing 50, spanning 60*50 = 3000 per axis. The data folder
    ''' is taken from the working directory at the time of construction.
    ''' </summary>
    Public Sub New()

        'set some defaults
        NumGridPointsX = 61
        NumGridPointsY = 61
        GridSpacingX = 50
        GridSpacingY = 50

        DataFiles = New List(Of String)

        DataFolder = IO.Path.Combine(System.Environment.CurrentDirectory, "TopoData")

    End Sub

End Class
