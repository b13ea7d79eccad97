<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoxConversion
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
        Me.conversionTypeCombo = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.numInStackRatio = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numAmbientRatio = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbtnOzoneConstant = New System.Windows.Forms.RadioButton
        Me.numOzoneConstant = New System.Windows.Forms.NumericUpDown
        Me.rbtnOzoneHourly = New System.Windows.Forms.RadioButton
        Me.textOzoneFile = New System.Windows.Forms.TextBox
        Me.btnLoadOzoneFile = New System.Windows.Forms.Button
        Me.ButNo = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        CType(Me.numInStackRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAmbientRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numOzoneConstant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Conversion method"
        '
        'conversionTypeCombo
        '
        Me.conversionTypeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.conversionTypeCombo.FormattingEnabled = True
        Me.conversionTypeCombo.Items.AddRange(New Object() {"Ozone Limiting Method", "Other"})
        Me.conversionTypeCombo.Location = New System.Drawing.Point(170, 12)
        Me.conversionTypeCombo.Name = "conversionTypeCombo"
        Me.conversionTypeCombo.Size = New System.Drawing.Size(180, 21)
        Me.conversionTypeCombo.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "In-stack NO2/NOx ratio"
        '
        'numInStackRatio
        '
        Me.numInStackRatio.DecimalPlaces = 1
        Me.numInStackRatio.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numInStackRatio.Location = New System.Drawing.Point(170, 40)
        Me.numInStackRatio.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numInStackRatio.Name = "numInStackRatio"
        Me.numInStackRatio.Size = New System.Drawing.Size(80, 20)
        Me.numInStackRatio.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Equilibrium NO2/NOx ratio"
        '
        'numAmbientRatio
        '
        Me.numAmbientRatio.DecimalPlaces = 1
        Me.numAmbientRatio.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numAmbientRatio.Location = New System.Drawing.Point(170, 66)
        Me.numAmbientRatio.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numAmbientRatio.Name = "numAmbientRatio"
        Me.numAmbientRatio.Size = New System.Drawing.Size(80, 20)
        Me.numAmbientRatio.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnOzoneConstant)
        Me.GroupBox1.Controls.Add(Me.numOzoneConstant)
        Me.GroupBox1.Controls.Add(Me.rbtnOzoneHourly)
        Me.GroupBox1.Controls.Add(Me.textOzoneFile)
        Me.GroupBox1.Controls.Add(Me.btnLoadOzoneFile)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(460, 75)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ozone Background"
        '
        'rbtnOzoneConstant
        '
        Me.rbtnOzoneConstant.AutoSize = True
        Me.rbtnOzoneConstant.Checked = True
        Me.rbtnOzoneConstant.Location = New System.Drawing.Point(8, 19)
        Me.rbtnOzoneConstant.Name = "rbtnOzoneConstant"
        Me.rbtnOzoneConstant.Size = New System.Drawing.Size(100, 17)
        Me.rbtnOzoneConstant.TabIndex = 0
        Me.rbtnOzoneConstant.TabStop = True
        Me.rbtnOzoneConstant.Text = "Constant (PPB)"
        Me.rbtnOzoneConstant.UseVisualStyleBackColor = True
        '
        'numOzoneConstant
        '
        Me.numOzoneConstant.DecimalPlaces = 1
        Me.numOzoneConstant.Location = New System.Drawing.Point(158, 18)
        Me.numOzoneConstant.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numOzoneConstant.Name = "numOzoneConstant"
        Me.numOzoneConstant.Size = New System.Drawing.Size(80, 20)
        Me.numOzoneConstant.TabIndex = 1
        '
        'rbtnOzoneHourly
        '
        Me.rbtnOzoneHourly.AutoSize = True
        Me.rbtnOzoneHourly.Location = New System.Drawing.Point(8, 46)
        Me.rbtnOzoneHourly.Name = "rbtnOzoneHourly"
        Me.rbtnOzoneHourly.Size = New System.Drawing.Size(120, 17)
        Me.rbtnOzoneHourly.TabIndex = 2
        Me.rbtnOzoneHourly.Text = "Hourly file (PPB)"
        Me.rbtnOzoneHourly.UseVisualStyleBackColor = True
        '
        'textOzoneFile
        '
        Me.textOzoneFile.Location = New System.Drawing.Point(158, 45)
        Me.textOzoneFile.Name = "textOzoneFile"
        Me.textOzoneFile.Size = New System.Drawing.Size(230, 20)
        Me.textOzoneFile.TabIndex = 3
        '
        'btnLoadOzoneFile
        '
        Me.btnLoadOzoneFile.Location = New System.Drawing.Point(394, 44)
        Me.btnLoadOzoneFile.Name = "btnLoadOzoneFile"
        Me.btnLoadOzoneFile.Size = New System.Drawing.Size(60, 21)
        Me.btnLoadOzoneFile.TabIndex = 4
        Me.btnLoadOzoneFile.Text = "Browse"
        Me.btnLoadOzoneFile.UseVisualStyleBackColor = True
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(356, 177)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 40)
        Me.ButNo.TabIndex = 8
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(417, 177)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 7
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'frmNoxConversion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.conversionTypeCombo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numInStackRatio)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numAmbientRatio)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Name = "frmNoxConversion"
        Me.Text = "NO2 Conversion"
        CType(Me.numInStackRatio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAmbientRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numOzoneConstant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents conversionTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numInStackRatio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numAmbientRatio As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnOzoneConstant As System.Windows.Forms.RadioButton
    Friend WithEvents numOzoneConstant As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbtnOzoneHourly As System.Windows.Forms.RadioButton
    Friend WithEvents textOzoneFile As System.Windows.Forms.TextBox
    Friend WithEvents btnLoadOzoneFile As System.Windows.Forms.Button
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
End Class
