<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRUNAermap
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRUNAermap))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.runBtn = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.viewOutputBtn = New System.Windows.Forms.Button()
        Me.viewInputButton = New System.Windows.Forms.Button()
        Me.saveInputBtn = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.abortButton = New System.Windows.Forms.Button()
        Me.btnViewTerrain = New System.Windows.Forms.Button()
        Me.btnViewReceptorFile = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCode)
        Me.GroupBox1.Location = New System.Drawing.Point(175, 59)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 442)
        Me.GroupBox1.TabIndex = 68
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
        'runBtn
        '
        Me.runBtn.Location = New System.Drawing.Point(384, 14)
        Me.runBtn.Name = "runBtn"
        Me.runBtn.Size = New System.Drawing.Size(118, 23)
        Me.runBtn.TabIndex = 67
        Me.runBtn.Text = "Run AERMAP"
        Me.runBtn.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(718, 512)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 72
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'viewOutputBtn
        '
        Me.viewOutputBtn.Location = New System.Drawing.Point(179, 512)
        Me.viewOutputBtn.Name = "viewOutputBtn"
        Me.viewOutputBtn.Size = New System.Drawing.Size(118, 40)
        Me.viewOutputBtn.TabIndex = 71
        Me.viewOutputBtn.Text = "View Log"
        Me.viewOutputBtn.UseVisualStyleBackColor = True
        '
        'viewInputButton
        '
        Me.viewInputButton.Location = New System.Drawing.Point(303, 14)
        Me.viewInputButton.Name = "viewInputButton"
        Me.viewInputButton.Size = New System.Drawing.Size(74, 23)
        Me.viewInputButton.TabIndex = 70
        Me.viewInputButton.Text = "View"
        Me.viewInputButton.UseVisualStyleBackColor = True
        '
        'saveInputBtn
        '
        Me.saveInputBtn.Location = New System.Drawing.Point(179, 14)
        Me.saveInputBtn.Name = "saveInputBtn"
        Me.saveInputBtn.Size = New System.Drawing.Size(118, 23)
        Me.saveInputBtn.TabIndex = 69
        Me.saveInputBtn.Text = "Save Input (.inp) file"
        Me.ToolTip1.SetToolTip(Me.saveInputBtn, "Level 2 QA/QC")
        Me.saveInputBtn.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 440)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 66
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 435)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'abortButton
        '
        Me.abortButton.Location = New System.Drawing.Point(698, 14)
        Me.abortButton.Name = "abortButton"
        Me.abortButton.Size = New System.Drawing.Size(75, 23)
        Me.abortButton.TabIndex = 73
        Me.abortButton.Text = "Abort"
        Me.abortButton.UseVisualStyleBackColor = True
        Me.abortButton.Visible = False
        '
        'btnViewTerrain
        '
        Me.btnViewTerrain.Location = New System.Drawing.Point(508, 14)
        Me.btnViewTerrain.Name = "btnViewTerrain"
        Me.btnViewTerrain.Size = New System.Drawing.Size(118, 23)
        Me.btnViewTerrain.TabIndex = 74
        Me.btnViewTerrain.Text = "Plot Terrain"
        Me.btnViewTerrain.UseVisualStyleBackColor = True
        '
        'btnViewReceptorFile
        '
        Me.btnViewReceptorFile.Location = New System.Drawing.Point(303, 512)
        Me.btnViewReceptorFile.Name = "btnViewReceptorFile"
        Me.btnViewReceptorFile.Size = New System.Drawing.Size(118, 40)
        Me.btnViewReceptorFile.TabIndex = 75
        Me.btnViewReceptorFile.Text = "View Receptor File"
        Me.btnViewReceptorFile.UseVisualStyleBackColor = True
        '
        'frmRUNAermap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnViewReceptorFile)
        Me.Controls.Add(Me.btnViewTerrain)
        Me.Controls.Add(Me.abortButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.runBtn)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.viewOutputBtn)
        Me.Controls.Add(Me.viewInputButton)
        Me.Controls.Add(Me.saveInputBtn)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmRUNAermap"
        Me.Text = "Run AERMAP"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents runBtn As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents viewOutputBtn As System.Windows.Forms.Button
    Friend WithEvents viewInputButton As System.Windows.Forms.Button
    Friend WithEvents saveInputBtn As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents abortButton As System.Windows.Forms.Button
    Friend WithEvents btnViewTerrain As System.Windows.Forms.Button
    Friend WithEvents btnViewReceptorFile As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
