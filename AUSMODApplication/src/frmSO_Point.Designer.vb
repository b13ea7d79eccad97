<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_Point
    Inherits AUSMODApplication.frmSO_BaseSource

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_Point))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.srcCharsGroup = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numVelocity = New System.Windows.Forms.NumericUpDown()
        Me.numTemperature = New System.Windows.Forms.NumericUpDown()
        Me.numDiameter = New System.Windows.Forms.NumericUpDown()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.optTempAmbient = New System.Windows.Forms.RadioButton()
        Me.optTempFixed = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.buildingWakeEffectCheckbox = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtnHorizontalExit = New System.Windows.Forms.RadioButton()
        Me.rbtnCappedExit = New System.Windows.Forms.RadioButton()
        Me.rbtnVerticalExit = New System.Windows.Forms.RadioButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.srcCharsGroup.SuspendLayout()
        CType(Me.numVelocity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTemperature, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDiameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButNo.Location = New System.Drawing.Point(670, 599)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 24)
        Me.ButNo.TabIndex = 44
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(731, 599)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 24)
        Me.ButOK.TabIndex = 45
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'srcCharsGroup
        '
        Me.srcCharsGroup.Controls.Add(Me.Label12)
        Me.srcCharsGroup.Controls.Add(Me.numVelocity)
        Me.srcCharsGroup.Controls.Add(Me.numTemperature)
        Me.srcCharsGroup.Controls.Add(Me.numDiameter)
        Me.srcCharsGroup.Controls.Add(Me.numHeight)
        Me.srcCharsGroup.Controls.Add(Me.optTempAmbient)
        Me.srcCharsGroup.Controls.Add(Me.optTempFixed)
        Me.srcCharsGroup.Controls.Add(Me.Label10)
        Me.srcCharsGroup.Controls.Add(Me.Label11)
        Me.srcCharsGroup.Controls.Add(Me.Label8)
        Me.srcCharsGroup.Controls.Add(Me.Label9)
        Me.srcCharsGroup.Controls.Add(Me.Label6)
        Me.srcCharsGroup.Controls.Add(Me.Label7)
        Me.srcCharsGroup.Controls.Add(Me.Label5)
        Me.srcCharsGroup.Location = New System.Drawing.Point(196, 427)
        Me.srcCharsGroup.Name = "srcCharsGroup"
        Me.srcCharsGroup.Size = New System.Drawing.Size(590, 82)
        Me.srcCharsGroup.TabIndex = 46
        Me.srcCharsGroup.TabStop = False
        Me.srcCharsGroup.Text = "Source Characteristics"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Height"
        '
        'numVelocity
        '
        Me.numVelocity.DecimalPlaces = 2
        Me.numVelocity.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numVelocity.Location = New System.Drawing.Point(269, 55)
        Me.numVelocity.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.numVelocity.Name = "numVelocity"
        Me.numVelocity.Size = New System.Drawing.Size(50, 20)
        Me.numVelocity.TabIndex = 17
        '
        'numTemperature
        '
        Me.numTemperature.DecimalPlaces = 2
        Me.numTemperature.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numTemperature.Location = New System.Drawing.Point(269, 20)
        Me.numTemperature.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numTemperature.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numTemperature.Name = "numTemperature"
        Me.numTemperature.Size = New System.Drawing.Size(50, 20)
        Me.numTemperature.TabIndex = 16
        '
        'numDiameter
        '
        Me.numDiameter.DecimalPlaces = 2
        Me.numDiameter.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numDiameter.Location = New System.Drawing.Point(66, 58)
        Me.numDiameter.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numDiameter.Name = "numDiameter"
        Me.numDiameter.Size = New System.Drawing.Size(50, 20)
        Me.numDiameter.TabIndex = 15
        '
        'numHeight
        '
        Me.numHeight.DecimalPlaces = 2
        Me.numHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHeight.Location = New System.Drawing.Point(66, 20)
        Me.numHeight.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(50, 20)
        Me.numHeight.TabIndex = 14
        '
        'optTempAmbient
        '
        Me.optTempAmbient.AutoSize = True
        Me.optTempAmbient.Location = New System.Drawing.Point(477, 23)
        Me.optTempAmbient.Name = "optTempAmbient"
        Me.optTempAmbient.Size = New System.Drawing.Size(63, 17)
        Me.optTempAmbient.TabIndex = 13
        Me.optTempAmbient.TabStop = True
        Me.optTempAmbient.Text = "Ambient"
        Me.optTempAmbient.UseVisualStyleBackColor = True
        '
        'optTempFixed
        '
        Me.optTempFixed.AutoSize = True
        Me.optTempFixed.Location = New System.Drawing.Point(410, 22)
        Me.optTempFixed.Name = "optTempFixed"
        Me.optTempFixed.Size = New System.Drawing.Size(50, 17)
        Me.optTempFixed.TabIndex = 12
        Me.optTempFixed.TabStop = True
        Me.optTempFixed.Text = "Fixed"
        Me.optTempFixed.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(323, 57)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "metres/sec"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(196, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Exit Velocity"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(323, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(58, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Centigrade"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(196, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Temperature"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(122, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "metres"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Diameter"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(122, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "metres"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Height "
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.buildingWakeEffectCheckbox)
        Me.GroupBox1.Location = New System.Drawing.Point(196, 515)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(179, 68)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Building Wake Effect"
        '
        'buildingWakeEffectCheckbox
        '
        Me.buildingWakeEffectCheckbox.AutoSize = True
        Me.buildingWakeEffectCheckbox.Location = New System.Drawing.Point(17, 28)
        Me.buildingWakeEffectCheckbox.Name = "buildingWakeEffectCheckbox"
        Me.buildingWakeEffectCheckbox.Size = New System.Drawing.Size(61, 17)
        Me.buildingWakeEffectCheckbox.TabIndex = 0
        Me.buildingWakeEffectCheckbox.Text = "Include"
        Me.buildingWakeEffectCheckbox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnHorizontalExit)
        Me.GroupBox2.Controls.Add(Me.rbtnCappedExit)
        Me.GroupBox2.Controls.Add(Me.rbtnVerticalExit)
        Me.GroupBox2.Location = New System.Drawing.Point(384, 515)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(402, 68)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Exit Type"
        '
        'rbtnHorizontalExit
        '
        Me.rbtnHorizontalExit.AutoSize = True
        Me.rbtnHorizontalExit.Location = New System.Drawing.Point(201, 32)
        Me.rbtnHorizontalExit.Name = "rbtnHorizontalExit"
        Me.rbtnHorizontalExit.Size = New System.Drawing.Size(102, 17)
        Me.rbtnHorizontalExit.TabIndex = 4
        Me.rbtnHorizontalExit.TabStop = True
        Me.rbtnHorizontalExit.Text = "Horizontal (beta)"
        Me.rbtnHorizontalExit.UseVisualStyleBackColor = True
        '
        'rbtnCappedExit
        '
        Me.rbtnCappedExit.AutoSize = True
        Me.rbtnCappedExit.Location = New System.Drawing.Point(92, 32)
        Me.rbtnCappedExit.Name = "rbtnCappedExit"
        Me.rbtnCappedExit.Size = New System.Drawing.Size(92, 17)
        Me.rbtnCappedExit.TabIndex = 3
        Me.rbtnCappedExit.TabStop = True
        Me.rbtnCappedExit.Text = "Capped (beta)"
        Me.rbtnCappedExit.UseVisualStyleBackColor = True
        '
        'rbtnVerticalExit
        '
        Me.rbtnVerticalExit.AutoSize = True
        Me.rbtnVerticalExit.Checked = True
        Me.rbtnVerticalExit.Location = New System.Drawing.Point(15, 32)
        Me.rbtnVerticalExit.Name = "rbtnVerticalExit"
        Me.rbtnVerticalExit.Size = New System.Drawing.Size(60, 17)
        Me.rbtnVerticalExit.TabIndex = 0
        Me.rbtnVerticalExit.TabStop = True
        Me.rbtnVerticalExit.Text = "Vertical"
        Me.rbtnVerticalExit.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(199, 605)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 85
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Google Earth"
        '
        'frmSO_Point
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(796, 635)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.srcCharsGroup)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButNo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSO_Point"
        Me.Text = "Input Point Sources"
        Me.Controls.SetChildIndex(Me.ButNo, 0)
        Me.Controls.SetChildIndex(Me.ButOK, 0)
        Me.Controls.SetChildIndex(Me.srcCharsGroup, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.srcCharsGroup.ResumeLayout(False)
        Me.srcCharsGroup.PerformLayout()
        CType(Me.numVelocity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTemperature, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDiameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents srcCharsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents numVelocity As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTemperature As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDiameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents optTempAmbient As System.Windows.Forms.RadioButton
    Friend WithEvents optTempFixed As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents buildingWakeEffectCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnVerticalExit As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnHorizontalExit As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnCappedExit As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
