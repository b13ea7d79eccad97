Public Class ImportedBuildingInfoFrm

    ''' <summary>
    ''' Set after InitializeComponent, which would otherwise overwrite the title with "Imported
    ''' Building".
    ''' </summary>
    Sub New(ByVal buildingId As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Text = buildingId
    End Sub

    ''' <summary>
    ''' The title bar has no close button, so OK is the visible way to close.
    ''' </summary>
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Close()
    End Sub

    Private Sub ImportedBuildingInfoFrm_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.BPIPInterface, Me)
    End Sub

End Class
