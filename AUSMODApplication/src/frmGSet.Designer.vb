<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGSet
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.sourceCombo = New System.Windows.Forms.ComboBox
        Me.DGSettings = New System.Windows.Forms.DataGridView
        Me.MassFraction = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ParticleSize = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ParticleDensity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButNo = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        CType(Me.DGSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Source"
        '
        'sourceCombo
        '
        Me.sourceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.sourceCombo.FormattingEnabled = True
        Me.sourceCombo.Location = New System.Drawing.Point(70, 12)
        Me.sourceCombo.Name = "sourceCombo"
        Me.sourceCombo.Size = New System.Drawing.Size(150, 21)
        Me.sourceCombo.TabIndex = 1
        '
        'DGSettings
        '
        Me.DGSettings.BackgroundColor = System.Drawing.Color.White
        Me.DGSettings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGSettings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MassFraction, Me.ParticleSize, Me.ParticleDensity})
        Me.DGSettings.Location = New System.Drawing.Point(12, 42)
        Me.DGSettings.Name = "DGSettings"
        Me.DGSettings.RowHeadersWidth = 30
        Me.DGSettings.Size = New System.Drawing.Size(390, 180)
        Me.DGSettings.TabIndex = 2
        '
        'MassFraction
        '
        Me.MassFraction.HeaderText = "Mass Fraction"
        Me.MassFraction.Name = "MassFraction"
        '
        'ParticleSize
        '
        Me.ParticleSize.HeaderText = "Particle Diameter (µm)"
        Me.ParticleSize.Name = "ParticleSize"
        Me.ParticleSize.Width = 120
        '
        'ParticleDensity
        '
        Me.ParticleDensity.HeaderText = "Particle Density (g/cm³)"
        Me.ParticleDensity.Name = "ParticleDensity"
        Me.ParticleDensity.Width = 120
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(286, 228)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 40)
        Me.ButNo.TabIndex = 4
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(347, 228)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 3
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'frmGSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 276)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sourceCombo)
        Me.Controls.Add(Me.DGSettings)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Name = "frmGSet"
        Me.Text = "Particle Size Distribution"
        CType(Me.DGSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sourceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DGSettings As System.Windows.Forms.DataGridView
    Friend WithEvents MassFraction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParticleSize As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParticleDensity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
End Class
