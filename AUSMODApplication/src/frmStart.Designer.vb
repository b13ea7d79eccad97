<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStart
    Inherits System.Windows.Forms.Form

    'Form dispose le remplacement pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.GBoxProjFile = New System.Windows.Forms.GroupBox()
        Me.txtProjectLocation = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtProjectName = New System.Windows.Forms.TextBox()
        Me.browseLocationBtn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.rbtnAusplume = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.cancelBtn = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtTip = New System.Windows.Forms.TextBox()
        Me.gBoxFile = New System.Windows.Forms.GroupBox()
        Me.viewBtn = New System.Windows.Forms.Button()
        Me.butLoad = New System.Windows.Forms.Button()
        Me.txtAuspFile = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnAermod = New System.Windows.Forms.RadioButton()
        Me.existingModelButton = New System.Windows.Forms.RadioButton()
        Me.newModelButton = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.recentAermodFilesList = New System.Windows.Forms.ListBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.GBoxProjFile.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.gBoxFile.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBoxProjFile
        '
        Me.GBoxProjFile.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GBoxProjFile.Controls.Add(Me.txtProjectLocation)
        Me.GBoxProjFile.Controls.Add(Me.Label4)
        Me.GBoxProjFile.Controls.Add(Me.txtProjectName)
        Me.GBoxProjFile.Controls.Add(Me.browseLocationBtn)
        Me.GBoxProjFile.Controls.Add(Me.Label1)
        Me.GBoxProjFile.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GBoxProjFile.Location = New System.Drawing.Point(187, 310)
        Me.GBoxProjFile.Name = "GBoxProjFile"
        Me.GBoxProjFile.Padding = New System.Windows.Forms.Padding(5)
        Me.GBoxProjFile.Size = New System.Drawing.Size(564, 89)
        Me.GBoxProjFile.TabIndex = 0
        Me.GBoxProjFile.TabStop = False
        Me.GBoxProjFile.Text = "Modelling Project"
        '
        'txtProjectLocation
        '
        Me.txtProjectLocation.Location = New System.Drawing.Point(159, 28)
        Me.txtProjectLocation.Name = "txtProjectLocation"
        Me.txtProjectLocation.ReadOnly = True
        Me.txtProjectLocation.Size = New System.Drawing.Size(395, 20)
        Me.txtProjectLocation.TabIndex = 5
        Me.txtProjectLocation.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Project Name"
        '
        'txtProjectName
        '
        Me.txtProjectName.Location = New System.Drawing.Point(100, 59)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(454, 20)
        Me.txtProjectName.TabIndex = 2
        '
        'browseLocationBtn
        '
        Me.browseLocationBtn.Image = Global.AUSMODApplication.My.Resources.Resources.folder
        Me.browseLocationBtn.Location = New System.Drawing.Point(100, 25)
        Me.browseLocationBtn.Name = "browseLocationBtn"
        Me.browseLocationBtn.Size = New System.Drawing.Size(44, 25)
        Me.browseLocationBtn.TabIndex = 1
        Me.browseLocationBtn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Project Location"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 435)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'rbtnAusplume
        '
        Me.rbtnAusplume.AutoSize = True
        Me.rbtnAusplume.Location = New System.Drawing.Point(212, 19)
        Me.rbtnAusplume.Name = "rbtnAusplume"
        Me.rbtnAusplume.Size = New System.Drawing.Size(139, 17)
        Me.rbtnAusplume.TabIndex = 3
        Me.rbtnAusplume.Text = "Import from AUSPLUME"
        Me.rbtnAusplume.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 440)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(697, 510)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 8
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'cancelBtn
        '
        Me.cancelBtn.Location = New System.Drawing.Point(636, 510)
        Me.cancelBtn.Name = "cancelBtn"
        Me.cancelBtn.Size = New System.Drawing.Size(55, 40)
        Me.cancelBtn.TabIndex = 9
        Me.cancelBtn.Text = "Cancel"
        Me.cancelBtn.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtTip)
        Me.GroupBox4.Location = New System.Drawing.Point(187, 405)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(564, 96)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tip"
        '
        'txtTip
        '
        Me.txtTip.Location = New System.Drawing.Point(13, 19)
        Me.txtTip.Multiline = True
        Me.txtTip.Name = "txtTip"
        Me.txtTip.ReadOnly = True
        Me.txtTip.Size = New System.Drawing.Size(541, 68)
        Me.txtTip.TabIndex = 0
        '
        'gBoxFile
        '
        Me.gBoxFile.Controls.Add(Me.viewBtn)
        Me.gBoxFile.Controls.Add(Me.butLoad)
        Me.gBoxFile.Controls.Add(Me.txtAuspFile)
        Me.gBoxFile.Location = New System.Drawing.Point(183, 69)
        Me.gBoxFile.Name = "gBoxFile"
        Me.gBoxFile.Size = New System.Drawing.Size(568, 56)
        Me.gBoxFile.TabIndex = 12
        Me.gBoxFile.TabStop = False
        Me.gBoxFile.Text = "Existing file "
        '
        'viewBtn
        '
        Me.viewBtn.Location = New System.Drawing.Point(514, 24)
        Me.viewBtn.Name = "viewBtn"
        Me.viewBtn.Size = New System.Drawing.Size(44, 20)
        Me.viewBtn.TabIndex = 10
        Me.viewBtn.Text = "View"
        Me.viewBtn.UseVisualStyleBackColor = True
        '
        'butLoad
        '
        Me.butLoad.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.butLoad.Location = New System.Drawing.Point(11, 21)
        Me.butLoad.Name = "butLoad"
        Me.butLoad.Size = New System.Drawing.Size(136, 26)
        Me.butLoad.TabIndex = 9
        Me.butLoad.Text = "Load"
        Me.butLoad.UseVisualStyleBackColor = True
        '
        'txtAuspFile
        '
        Me.txtAuspFile.Location = New System.Drawing.Point(153, 25)
        Me.txtAuspFile.Name = "txtAuspFile"
        Me.txtAuspFile.Size = New System.Drawing.Size(355, 20)
        Me.txtAuspFile.TabIndex = 8
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnAermod)
        Me.GroupBox1.Controls.Add(Me.existingModelButton)
        Me.GroupBox1.Controls.Add(Me.newModelButton)
        Me.GroupBox1.Controls.Add(Me.rbtnAusplume)
        Me.GroupBox1.Location = New System.Drawing.Point(183, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(508, 47)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "AUSMOD Project"
        '
        'rbtnAermod
        '
        Me.rbtnAermod.AutoSize = True
        Me.rbtnAermod.Location = New System.Drawing.Point(357, 19)
        Me.rbtnAermod.Name = "rbtnAermod"
        Me.rbtnAermod.Size = New System.Drawing.Size(110, 17)
        Me.rbtnAermod.TabIndex = 14
        Me.rbtnAermod.Text = "AERMOD generic"
        Me.rbtnAermod.UseVisualStyleBackColor = True
        '
        'existingModelButton
        '
        Me.existingModelButton.AutoSize = True
        Me.existingModelButton.Location = New System.Drawing.Point(95, 19)
        Me.existingModelButton.Name = "existingModelButton"
        Me.existingModelButton.Size = New System.Drawing.Size(111, 17)
        Me.existingModelButton.TabIndex = 13
        Me.existingModelButton.Text = "Existing-AUSMOD"
        Me.existingModelButton.UseVisualStyleBackColor = True
        '
        'newModelButton
        '
        Me.newModelButton.AutoSize = True
        Me.newModelButton.Checked = True
        Me.newModelButton.Location = New System.Drawing.Point(32, 19)
        Me.newModelButton.Name = "newModelButton"
        Me.newModelButton.Size = New System.Drawing.Size(47, 17)
        Me.newModelButton.TabIndex = 12
        Me.newModelButton.TabStop = True
        Me.newModelButton.Text = "New"
        Me.newModelButton.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.recentAermodFilesList)
        Me.GroupBox2.Location = New System.Drawing.Point(187, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(564, 163)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Recent AUSMOD Project Files"
        '
        'recentAermodFilesList
        '
        Me.recentAermodFilesList.Enabled = False
        Me.recentAermodFilesList.FormattingEnabled = True
        Me.recentAermodFilesList.Location = New System.Drawing.Point(13, 22)
        Me.recentAermodFilesList.Name = "recentAermodFilesList"
        Me.recentAermodFilesList.Size = New System.Drawing.Size(541, 134)
        Me.recentAermodFilesList.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(697, 20)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(55, 40)
        Me.btnExit.TabIndex = 15
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gBoxFile)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cancelBtn)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GBoxProjFile)
        Me.Name = "frmStart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "talriRel Model Setup"
        Me.GBoxProjFile.ResumeLayout(False)
        Me.GBoxProjFile.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gBoxFile.ResumeLayout(False)
        Me.gBoxFile.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBoxProjFile As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rbtnAusplume As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtProjectName As System.Windows.Forms.TextBox
    Friend WithEvents browseLocationBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents cancelBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTip As System.Windows.Forms.TextBox
    Friend WithEvents gBoxFile As System.Windows.Forms.GroupBox
    Friend WithEvents viewBtn As System.Windows.Forms.Button
    Friend WithEvents butLoad As System.Windows.Forms.Button
    Friend WithEvents txtAuspFile As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents existingModelButton As System.Windows.Forms.RadioButton
    Friend WithEvents newModelButton As System.Windows.Forms.RadioButton
    Friend WithEvents txtProjectLocation As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents recentAermodFilesList As System.Windows.Forms.ListBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents rbtnAermod As System.Windows.Forms.RadioButton

End Class
