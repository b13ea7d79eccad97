<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewTerrain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmViewTerrain))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PlotFileViewControl1 = New PlotFileViewControl()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.viewInSurferBtn = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(-1, 459)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 67
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(159, 459)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 66
        Me.PictureBox1.TabStop = False
        '
        'PlotFileViewControl1
        '
        Me.PlotFileViewControl1.Location = New System.Drawing.Point(172, 11)
        Me.PlotFileViewControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.PlotFileViewControl1.Name = "PlotFileViewControl1"
        Me.PlotFileViewControl1.Size = New System.Drawing.Size(720, 558)
        Me.PlotFileViewControl1.TabIndex = 71
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(807, 543)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(84, 26)
        Me.ButOK.TabIndex = 72
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'viewInSurferBtn
        '
        Me.viewInSurferBtn.Location = New System.Drawing.Point(807, 510)
        Me.viewInSurferBtn.Name = "viewInSurferBtn"
        Me.viewInSurferBtn.Size = New System.Drawing.Size(85, 27)
        Me.viewInSurferBtn.TabIndex = 83
        Me.viewInSurferBtn.Text = "View in Surfer"
        Me.viewInSurferBtn.UseVisualStyleBackColor = True
        '
        'frmViewTerrain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 578)
        Me.ControlBox = False
        Me.Controls.Add(Me.viewInSurferBtn)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PlotFileViewControl1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmViewTerrain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Terrain"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PlotFileViewControl1 As PlotFileViewControl
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents viewInSurferBtn As System.Windows.Forms.Button
End Class
