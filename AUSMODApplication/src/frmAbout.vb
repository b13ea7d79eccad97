Public Class frmAbout
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Me.Close()
    End Sub

 
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' Get context-sensitive help on this dialog.
    Private Sub frmAbout_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' F1 on this dialog opens the help desk topic.
        ContextSensitiveHelp.ShowHelp(HelpId.HelpDesk, Me)
    End Sub
End Class
