' Checks the current user's registry for a Surfer install, then starts Surfer, shows it and adds a
' new plot with a contour map of a grid file. When a point file is given, that file is first
' gridded into the grid file by kriging; the one-argument overload skips this step and maps an
' existing grid.
Imports Microsoft.Win32


Namespace TT
Public Class SurferInterface

    Public Shared ColorMap As Surfer.IColorMap
    Public Shared Sub OpenInSurfer(pltFileName As String, gridFileName As String, drDataFilename As String, psDataFilename As String)
        ' If the registry key is missing, the user gets an error box and Surfer is never started.
        If Not IsSurferInstalled() Then
            MessageBox.Show("SURFER is not installed", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Start Surfer App
        Dim srfApp As New Surfer.Application
        ' Gridding runs only for a non-empty point file; either way the contour map below reads
        ' gridFileName, so it must exist by then.
        If Not String.IsNullOrEmpty(pltFileName) Then srfApp.GridData(pltFileName, 0, 2, 3, Algorithm:="srfKriging", OutGrid:=gridFileName, OutFmt:=Surfer.SrfGridFormat.srfGridFmtBinary)
        srfApp.Visible = True
        ' Open new document and add the contour map
        Dim doc As Surfer.IPlotDocument = srfApp.Documents.Add
        doc.Shapes.AddContourMap(gridFileName)

        Dim existsDrData = IO.File.Exists(drDataFilename)
        Dim existsPsData = IO.File.Exists(psDataFilename)

    End Sub

    Private Shared Function IsSurferInstalled() As Boolean
        ' A key that merely exists under the current user counts as installed; the machine-wide
        ' hive is not checked.
        Return Registry.CurrentUser.OpenSubKey("Software\Golden Software\") IsNot Nothing
    End Function

    Public Shared Sub OpenInSurfer(gridFileName As String)
        ' Nothing for the point file skips gridding.
        OpenInSurfer(Nothing, gridFileName, Nothing, Nothing)
    End Sub

End Class
End Namespace
