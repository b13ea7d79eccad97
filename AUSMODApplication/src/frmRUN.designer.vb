<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRUN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRUN))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.runBtn = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.saveInputBtn = New System.Windows.Forms.Button()
        Me.viewInputButton = New System.Windows.Forms.Button()
        Me.viewOutputBtn = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.abortButton = New System.Windows.Forms.Button()
        Me.viewTop100TableBtn = New System.Windows.Forms.Button()
        Me.viewPlotBtn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.aermodVersionCombo = New System.Windows.Forms.ComboBox()
        Me.viewResultsDRsBtn = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 438)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 435)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'runBtn
        '
        Me.runBtn.Location = New System.Drawing.Point(554, 12)
        Me.runBtn.Name = "runBtn"
        Me.runBtn.Size = New System.Drawing.Size(118, 23)
        Me.runBtn.TabIndex = 58
        Me.runBtn.Text = "Run AERMOD"
        Me.runBtn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Location = New System.Drawing.Point(169, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 458)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Run Status"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(6, 19)
        Me.txtCode.Multiline = True
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCode.Size = New System.Drawing.Size(577, 412)
        Me.txtCode.TabIndex = 0
        '
        'saveInputBtn
        '
        Me.saveInputBtn.Location = New System.Drawing.Point(173, 12)
        Me.saveInputBtn.Name = "saveInputBtn"
        Me.saveInputBtn.Size = New System.Drawing.Size(118, 23)
        Me.saveInputBtn.TabIndex = 60
        Me.saveInputBtn.Text = "Save Control (.inp) file"
        Me.saveInputBtn.UseVisualStyleBackColor = True
        '
        'viewInputButton
        '
        Me.viewInputButton.Location = New System.Drawing.Point(297, 12)
        Me.viewInputButton.Name = "viewInputButton"
        Me.viewInputButton.Size = New System.Drawing.Size(74, 23)
        Me.viewInputButton.TabIndex = 61
        Me.viewInputButton.Text = "View"
        Me.viewInputButton.UseVisualStyleBackColor = True
        '
        'viewOutputBtn
        '
        Me.viewOutputBtn.Location = New System.Drawing.Point(173, 510)
        Me.viewOutputBtn.Name = "viewOutputBtn"
        Me.viewOutputBtn.Size = New System.Drawing.Size(118, 40)
        Me.viewOutputBtn.TabIndex = 62
        Me.viewOutputBtn.Text = "View Log"
        Me.viewOutputBtn.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(712, 510)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 63
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'abortButton
        '
        Me.abortButton.Location = New System.Drawing.Point(697, 12)
        Me.abortButton.Name = "abortButton"
        Me.abortButton.Size = New System.Drawing.Size(75, 23)
        Me.abortButton.TabIndex = 64
        Me.abortButton.Text = "Abort"
        Me.abortButton.UseVisualStyleBackColor = True
        Me.abortButton.Visible = False
        '
        'viewTop100TableBtn
        '
        Me.viewTop100TableBtn.Location = New System.Drawing.Point(297, 510)
        Me.viewTop100TableBtn.Name = "viewTop100TableBtn"
        Me.viewTop100TableBtn.Size = New System.Drawing.Size(118, 40)
        Me.viewTop100TableBtn.TabIndex = 65
        Me.viewTop100TableBtn.Text = "View Top 100 Table"
        Me.viewTop100TableBtn.UseVisualStyleBackColor = True
        '
        'viewPlotBtn
        '
        Me.viewPlotBtn.Location = New System.Drawing.Point(421, 510)
        Me.viewPlotBtn.Name = "viewPlotBtn"
        Me.viewPlotBtn.Size = New System.Drawing.Size(118, 40)
        Me.viewPlotBtn.TabIndex = 66
        Me.viewPlotBtn.Text = "View Contour Plot"
        Me.viewPlotBtn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(377, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "AERMOD version"
        '
        'aermodVersionCombo
        '
        Me.aermodVersionCombo.FormattingEnabled = True
        Me.aermodVersionCombo.Location = New System.Drawing.Point(474, 14)
        Me.aermodVersionCombo.Name = "aermodVersionCombo"
        Me.aermodVersionCombo.Size = New System.Drawing.Size(74, 21)
        Me.aermodVersionCombo.TabIndex = 68
        '
        'viewResultsDRsBtn
        '
        Me.viewResultsDRsBtn.Location = New System.Drawing.Point(545, 510)
        Me.viewResultsDRsBtn.Name = "viewResultsDRsBtn"
        Me.viewResultsDRsBtn.Size = New System.Drawing.Size(127, 40)
        Me.viewResultsDRsBtn.TabIndex = 69
        Me.viewResultsDRsBtn.Text = "View Results with DRs"
        Me.viewResultsDRsBtn.UseVisualStyleBackColor = True
        '
        'frmRUN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.viewResultsDRsBtn)
        Me.Controls.Add(Me.aermodVersionCombo)
        Me.Controls.Add(Me.runBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.viewPlotBtn)
        Me.Controls.Add(Me.viewTop100TableBtn)
        Me.Controls.Add(Me.abortButton)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.viewOutputBtn)
        Me.Controls.Add(Me.viewInputButton)
        Me.Controls.Add(Me.saveInputBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmRUN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Run AERMOD"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents runBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents saveInputBtn As System.Windows.Forms.Button
    Friend WithEvents viewInputButton As System.Windows.Forms.Button
    Friend WithEvents viewOutputBtn As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents abortButton As System.Windows.Forms.Button
    Friend WithEvents viewTop100TableBtn As System.Windows.Forms.Button
    Friend WithEvents viewPlotBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents aermodVersionCombo As System.Windows.Forms.ComboBox
    Friend WithEvents viewResultsDRsBtn As System.Windows.Forms.Button
End Class
