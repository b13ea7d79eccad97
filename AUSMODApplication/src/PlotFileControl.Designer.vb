<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PlotFileControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.aveTimeCombo = New System.Windows.Forms.ComboBox()
        Me.sourceGroupsCombo = New System.Windows.Forms.ComboBox()
        Me.filenameText = New System.Windows.Forms.TextBox()
        Me.fileCheckbox = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'aveTimeCombo
        '
        Me.aveTimeCombo.FormattingEnabled = True
        Me.aveTimeCombo.Location = New System.Drawing.Point(304, 3)
        Me.aveTimeCombo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.aveTimeCombo.Name = "aveTimeCombo"
        Me.aveTimeCombo.Size = New System.Drawing.Size(80, 28)
        Me.aveTimeCombo.TabIndex = 74
        '
        'sourceGroupsCombo
        '
        Me.sourceGroupsCombo.FormattingEnabled = True
        Me.sourceGroupsCombo.Location = New System.Drawing.Point(213, 3)
        Me.sourceGroupsCombo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.sourceGroupsCombo.Name = "sourceGroupsCombo"
        Me.sourceGroupsCombo.Size = New System.Drawing.Size(80, 28)
        Me.sourceGroupsCombo.TabIndex = 73
        '
        'filenameText
        '
        Me.filenameText.Location = New System.Drawing.Point(396, 3)
        Me.filenameText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.filenameText.Name = "filenameText"
        Me.filenameText.Size = New System.Drawing.Size(432, 26)
        Me.filenameText.TabIndex = 72
        '
        'fileCheckbox
        '
        Me.fileCheckbox.AutoSize = True
        Me.fileCheckbox.Location = New System.Drawing.Point(4, 6)
        Me.fileCheckbox.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.fileCheckbox.Name = "fileCheckbox"
        Me.fileCheckbox.Size = New System.Drawing.Size(141, 24)
        Me.fileCheckbox.TabIndex = 71
        Me.fileCheckbox.Text = "File description"
        Me.fileCheckbox.UseVisualStyleBackColor = True
        '
        'PlotFileControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.aveTimeCombo)
        Me.Controls.Add(Me.sourceGroupsCombo)
        Me.Controls.Add(Me.filenameText)
        Me.Controls.Add(Me.fileCheckbox)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "PlotFileControl"
        Me.Size = New System.Drawing.Size(832, 37)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents aveTimeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents sourceGroupsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents filenameText As System.Windows.Forms.TextBox
    Friend WithEvents fileCheckbox As System.Windows.Forms.CheckBox

End Class
