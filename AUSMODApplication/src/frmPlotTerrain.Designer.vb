<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlotTerrain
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
        Me.btnViewTerrain = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtTerrainFile = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnViewTerrain
        '
        Me.btnViewTerrain.Location = New System.Drawing.Point(459, 53)
        Me.btnViewTerrain.Name = "btnViewTerrain"
        Me.btnViewTerrain.Size = New System.Drawing.Size(118, 23)
        Me.btnViewTerrain.TabIndex = 75
        Me.btnViewTerrain.Text = "Plot Terrain"
        Me.btnViewTerrain.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnBrowse.Location = New System.Drawing.Point(459, 22)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(118, 24)
        Me.btnBrowse.TabIndex = 77
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtTerrainFile
        '
        Me.txtTerrainFile.Location = New System.Drawing.Point(7, 25)
        Me.txtTerrainFile.Name = "txtTerrainFile"
        Me.txtTerrainFile.Size = New System.Drawing.Size(428, 20)
        Me.txtTerrainFile.TabIndex = 76
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Terrain File (.REL)"
        '
        'frmPlotTerrain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 85)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtTerrainFile)
        Me.Controls.Add(Me.btnViewTerrain)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlotTerrain"
        Me.Text = "frmPlotTerrain"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnViewTerrain As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtTerrainFile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
