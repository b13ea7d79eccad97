<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportedBuildingInfoFrm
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
        Me.ButOK = New System.Windows.Forms.Button()
        Me.buildingBase = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tierHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.buildingBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tierHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(125, 83)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 21)
        Me.ButOK.TabIndex = 51
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'buildingBase
        '
        Me.buildingBase.Location = New System.Drawing.Point(100, 18)
        Me.buildingBase.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.buildingBase.Name = "buildingBase"
        Me.buildingBase.Size = New System.Drawing.Size(80, 20)
        Me.buildingBase.TabIndex = 53
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 20)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 13)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Building Base"
        '
        'tierHeight
        '
        Me.tierHeight.Location = New System.Drawing.Point(100, 46)
        Me.tierHeight.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.tierHeight.Name = "tierHeight"
        Me.tierHeight.Size = New System.Drawing.Size(80, 20)
        Me.tierHeight.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Tier Height"
        '
        'ImportedBuildingInfoFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(192, 112)
        Me.ControlBox = False
        Me.Controls.Add(Me.tierHeight)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.buildingBase)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.ButOK)
        Me.Name = "ImportedBuildingInfoFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Imported Building"
        CType(Me.buildingBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tierHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents buildingBase As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tierHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
