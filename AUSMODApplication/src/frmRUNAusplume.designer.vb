<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRUNAusplume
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRUNAusplume))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.runBtn = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.saveInputBtn = New System.Windows.Forms.Button()
        Me.viewInputButton = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.abortButton = New System.Windows.Forms.Button()
        Me.viewOutputBtn = New System.Windows.Forms.Button()
        Me.metFileTextbox = New System.Windows.Forms.TextBox()
        Me.loadMetfileBtn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.outputFileText = New System.Windows.Forms.TextBox()
        Me.concentrationFileText = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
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
        Me.runBtn.Location = New System.Drawing.Point(377, 121)
        Me.runBtn.Name = "runBtn"
        Me.runBtn.Size = New System.Drawing.Size(118, 23)
        Me.runBtn.TabIndex = 58
        Me.runBtn.Text = "Run AUSPLUME"
        Me.runBtn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Location = New System.Drawing.Point(169, 161)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 338)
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
        Me.txtCode.Size = New System.Drawing.Size(577, 313)
        Me.txtCode.TabIndex = 0
        '
        'saveInputBtn
        '
        Me.saveInputBtn.Location = New System.Drawing.Point(172, 121)
        Me.saveInputBtn.Name = "saveInputBtn"
        Me.saveInputBtn.Size = New System.Drawing.Size(118, 23)
        Me.saveInputBtn.TabIndex = 60
        Me.saveInputBtn.Text = "Save Control (.cfg) file"
        Me.saveInputBtn.UseVisualStyleBackColor = True
        '
        'viewInputButton
        '
        Me.viewInputButton.Location = New System.Drawing.Point(296, 121)
        Me.viewInputButton.Name = "viewInputButton"
        Me.viewInputButton.Size = New System.Drawing.Size(74, 23)
        Me.viewInputButton.TabIndex = 61
        Me.viewInputButton.Text = "View"
        Me.viewInputButton.UseVisualStyleBackColor = True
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
        Me.abortButton.Location = New System.Drawing.Point(697, 121)
        Me.abortButton.Name = "abortButton"
        Me.abortButton.Size = New System.Drawing.Size(75, 23)
        Me.abortButton.TabIndex = 66
        Me.abortButton.Text = "Abort"
        Me.abortButton.UseVisualStyleBackColor = True
        Me.abortButton.Visible = False
        '
        'viewOutputBtn
        '
        Me.viewOutputBtn.Location = New System.Drawing.Point(172, 510)
        Me.viewOutputBtn.Name = "viewOutputBtn"
        Me.viewOutputBtn.Size = New System.Drawing.Size(118, 40)
        Me.viewOutputBtn.TabIndex = 65
        Me.viewOutputBtn.Text = "View Output"
        Me.viewOutputBtn.UseVisualStyleBackColor = True
        '
        'metFileTextbox
        '
        Me.metFileTextbox.Location = New System.Drawing.Point(364, 13)
        Me.metFileTextbox.Name = "metFileTextbox"
        Me.metFileTextbox.Size = New System.Drawing.Size(408, 20)
        Me.metFileTextbox.TabIndex = 69
        '
        'loadMetfileBtn
        '
        Me.loadMetfileBtn.Location = New System.Drawing.Point(317, 10)
        Me.loadMetfileBtn.Name = "loadMetfileBtn"
        Me.loadMetfileBtn.Size = New System.Drawing.Size(39, 25)
        Me.loadMetfileBtn.TabIndex = 68
        Me.loadMetfileBtn.Text = "Load"
        Me.loadMetfileBtn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(179, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 13)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Meteorological File (.met)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(179, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Output File (.txt)"
        '
        'outputFileText
        '
        Me.outputFileText.Location = New System.Drawing.Point(317, 48)
        Me.outputFileText.Name = "outputFileText"
        Me.outputFileText.Size = New System.Drawing.Size(455, 20)
        Me.outputFileText.TabIndex = 71
        '
        'concentrationFileText
        '
        Me.concentrationFileText.Location = New System.Drawing.Point(317, 84)
        Me.concentrationFileText.Name = "concentrationFileText"
        Me.concentrationFileText.Size = New System.Drawing.Size(455, 20)
        Me.concentrationFileText.TabIndex = 73
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(179, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(119, 13)
        Me.Label3.TabIndex = 72
        Me.Label3.Text = "Concentration File (.dat)"
        '
        'frmRUNAusplume
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.concentrationFileText)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.outputFileText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.metFileTextbox)
        Me.Controls.Add(Me.loadMetfileBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.abortButton)
        Me.Controls.Add(Me.viewOutputBtn)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.viewInputButton)
        Me.Controls.Add(Me.saveInputBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.runBtn)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmRUNAusplume"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Run AUSPLUME"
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
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents abortButton As System.Windows.Forms.Button
    Friend WithEvents viewOutputBtn As System.Windows.Forms.Button
    Friend WithEvents metFileTextbox As System.Windows.Forms.TextBox
    Friend WithEvents loadMetfileBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents outputFileText As System.Windows.Forms.TextBox
    Friend WithEvents concentrationFileText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
