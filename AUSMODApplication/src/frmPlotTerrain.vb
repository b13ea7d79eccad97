''' <summary>
''' Lets the user pick a terrain file, then reads its points, writes them to a grid file beside it
''' and opens a viewer on them. Browsing only fills the text box, and the view button does the
''' checking, reading and writing.
''' </summary>
Public Class frmPlotTerrain

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlgbrowse As New OpenFileDialog
        dlgbrowse.Filter = "Terrain files (*.REL)|*.REL"
        dlgbrowse.FilterIndex = 0
        dlgbrowse.RestoreDirectory = True
        Dim dlgResult As DialogResult = dlgbrowse.ShowDialog()
        ' Any result other than Cancel copies the chosen path, so cancelling keeps the previous
        ' text.
        If dlgResult <> DialogResult.Cancel Then
            txtTerrainFile.Text = dlgbrowse.FileName
        End If

    End Sub

    Private Sub btnViewTerrain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewTerrain.Click
        Dim filespec As String = txtTerrainFile.Text
        If Not IO.File.Exists(filespec) Then
            MessageBox.Show("Unable to find terrain file: " & filespec, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim terrainreceptors As List(Of DataModel.PlotPoint) = DataModel.TerrainFileReader.ReadTerrainFile(filespec)
        If terrainreceptors.Count = 0 Then
            MessageBox.Show("Terrain file is empty: " & filespec, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Swaps only the extension, so C:\data\site.REL gives C:\data\site.GRD in the same folder.
        Dim gridfilespec As String = IO.Path.ChangeExtension(filespec, "GRD")
        DataModel.GridFileWriter.WriteGridFile(terrainreceptors, gridfilespec)
        Dim frmViewTerrain As New frmViewTerrain(terrainreceptors, filespec, "Elevation Units (m)")
        frmViewTerrain.Show()
    End Sub
End Class
