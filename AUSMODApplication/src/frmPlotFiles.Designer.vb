<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlotFiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlotFiles))
        Me.ButOK = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.plotFileListBox = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.maxConcText = New System.Windows.Forms.TextBox()
        Me.maxXText = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.maxYText = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.maxDateText = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.maxTimeText = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.viewInSurferBtn = New System.Windows.Forms.Button()
        Me.ToolTipVPLOT = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PlotFileViewControl1 = New AUSMODApplication.PlotFileViewControl()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(957, 544)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(78, 26)
        Me.ButOK.TabIndex = 66
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 458)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 65
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(159, 459)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 64
        Me.PictureBox1.TabStop = False
        '
        'plotFileListBox
        '
        Me.plotFileListBox.FormattingEnabled = True
        Me.plotFileListBox.Location = New System.Drawing.Point(173, 12)
        Me.plotFileListBox.Name = "plotFileListBox"
        Me.plotFileListBox.Size = New System.Drawing.Size(135, 329)
        Me.plotFileListBox.TabIndex = 71
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(166, 350)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 72
        Me.Label1.Text = "Max"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'maxConcText
        '
        Me.maxConcText.Location = New System.Drawing.Point(208, 347)
        Me.maxConcText.Name = "maxConcText"
        Me.maxConcText.ReadOnly = True
        Me.maxConcText.Size = New System.Drawing.Size(100, 20)
        Me.maxConcText.TabIndex = 73
        '
        'maxXText
        '
        Me.maxXText.Location = New System.Drawing.Point(208, 373)
        Me.maxXText.Name = "maxXText"
        Me.maxXText.ReadOnly = True
        Me.maxXText.Size = New System.Drawing.Size(100, 20)
        Me.maxXText.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(179, 376)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 13)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "X"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'maxYText
        '
        Me.maxYText.Location = New System.Drawing.Point(208, 400)
        Me.maxYText.Name = "maxYText"
        Me.maxYText.ReadOnly = True
        Me.maxYText.Size = New System.Drawing.Size(100, 20)
        Me.maxYText.TabIndex = 77
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(179, 403)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(14, 13)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "Y"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'maxDateText
        '
        Me.maxDateText.Location = New System.Drawing.Point(208, 426)
        Me.maxDateText.Name = "maxDateText"
        Me.maxDateText.ReadOnly = True
        Me.maxDateText.Size = New System.Drawing.Size(100, 20)
        Me.maxDateText.TabIndex = 79
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(163, 429)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Date"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'maxTimeText
        '
        Me.maxTimeText.Location = New System.Drawing.Point(208, 452)
        Me.maxTimeText.Name = "maxTimeText"
        Me.maxTimeText.ReadOnly = True
        Me.maxTimeText.Size = New System.Drawing.Size(100, 20)
        Me.maxTimeText.TabIndex = 81
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(163, 455)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "Time"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'viewInSurferBtn
        '
        Me.viewInSurferBtn.Location = New System.Drawing.Point(169, 478)
        Me.viewInSurferBtn.Name = "viewInSurferBtn"
        Me.viewInSurferBtn.Size = New System.Drawing.Size(139, 29)
        Me.viewInSurferBtn.TabIndex = 82
        Me.viewInSurferBtn.Text = "View in Surfer"
        Me.viewInSurferBtn.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBox1.Location = New System.Drawing.Point(169, 513)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(139, 53)
        Me.TextBox1.TabIndex = 83
        Me.TextBox1.Text = "Select the .PLT file you want do contours from the file list"
        '
        'PlotFileViewControl1
        '
        Me.PlotFileViewControl1.Location = New System.Drawing.Point(315, 12)
        Me.PlotFileViewControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PlotFileViewControl1.Name = "PlotFileViewControl1"
        Me.PlotFileViewControl1.Size = New System.Drawing.Size(720, 558)
        Me.PlotFileViewControl1.TabIndex = 70
        Me.ToolTipVPLOT.SetToolTip(Me.PlotFileViewControl1, "Select the .PLT file from the list to create contours")
        '
        'frmPlotFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1039, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.viewInSurferBtn)
        Me.Controls.Add(Me.maxTimeText)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.maxDateText)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.maxYText)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.maxXText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.maxConcText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.plotFileListBox)
        Me.Controls.Add(Me.PlotFileViewControl1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmPlotFiles"
        Me.Text = "View Plot File"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PlotFileViewControl1 As Global.AUSMODApplication.PlotFileViewControl
    Friend WithEvents plotFileListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents maxConcText As System.Windows.Forms.TextBox
    Friend WithEvents maxXText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents maxYText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents maxDateText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents maxTimeText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents viewInSurferBtn As System.Windows.Forms.Button
    Friend WithEvents ToolTipVPLOT As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
