''' <summary>
''' On load, the tip box shows the required layout for a free-format pollutant concentration file.
''' </summary>
Public Class frmBGR

    Private Sub frmBGR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        txtTip.Text = "Free format file with YY,MM,DD,HH, Pollutant concentratin in same units as your output. DateTime should match with your met file"


    End Sub
End Class
