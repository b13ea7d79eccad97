<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_OpenPit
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
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.srcCharsGroup = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numPitAngle = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numEmissionDepth = New System.Windows.Forms.NumericUpDown()
        Me.numOpenWidth = New System.Windows.Forms.NumericUpDown()
        Me.numVolume = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numOpenLength = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.srcCharsGroup.SuspendLayout()
        CType(Me.numPitAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmissionDepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOpenWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOpenLength, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.srcCharsGroup.Controls.Add(Me.Label17)
        Me.srcCharsGroup.Controls.Add(Me.numPitAngle)
        Me.srcCharsGroup.Controls.Add(Me.Label16)
        Me.srcCharsGroup.Controls.Add(Me.Label12)
        Me.srcCharsGroup.Controls.Add(Me.numEmissionDepth)
        Me.srcCharsGroup.Controls.Add(Me.numOpenWidth)
        Me.srcCharsGroup.Controls.Add(Me.numVolume)
        Me.srcCharsGroup.Controls.Add(Me.Label8)
        Me.srcCharsGroup.Controls.Add(Me.Label9)
        Me.srcCharsGroup.Controls.Add(Me.numOpenLength)
        Me.srcCharsGroup.Controls.Add(Me.Label10)
        Me.srcCharsGroup.Controls.Add(Me.Label11)
        Me.srcCharsGroup.Controls.Add(Me.Label7)
        Me.srcCharsGroup.Controls.Add(Me.Label6)
        Me.srcCharsGroup.Controls.Add(Me.Label5)
        Me.srcCharsGroup.Location = New System.Drawing.Point(202, 428)
        Me.srcCharsGroup.Name = "srcCharsGroup"
        Me.srcCharsGroup.Size = New System.Drawing.Size(584, 134)
        Me.srcCharsGroup.TabIndex = 48
        Me.srcCharsGroup.TabStop = False
        Me.srcCharsGroup.Text = "Pit Configuration"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(206, 110)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 13)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "degrees from true North"
        '
        'numPitAngle
        '
        Me.numPitAngle.DecimalPlaces = 2
        Me.numPitAngle.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numPitAngle.Location = New System.Drawing.Point(103, 108)
        Me.numPitAngle.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.numPitAngle.Name = "numPitAngle"
        Me.numPitAngle.Size = New System.Drawing.Size(97, 20)
        Me.numPitAngle.TabIndex = 57
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 110)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 13)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "Pit Angle"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(297, 37)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Open Length"
        '
        'numEmissionDepth
        '
        Me.numEmissionDepth.DecimalPlaces = 2
        Me.numEmissionDepth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numEmissionDepth.Location = New System.Drawing.Point(382, 73)
        Me.numEmissionDepth.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numEmissionDepth.Name = "numEmissionDepth"
        Me.numEmissionDepth.Size = New System.Drawing.Size(97, 20)
        Me.numEmissionDepth.TabIndex = 51
        '
        'numOpenWidth
        '
        Me.numOpenWidth.DecimalPlaces = 2
        Me.numOpenWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numOpenWidth.Location = New System.Drawing.Point(103, 35)
        Me.numOpenWidth.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numOpenWidth.Name = "numOpenWidth"
        Me.numOpenWidth.Size = New System.Drawing.Size(97, 20)
        Me.numOpenWidth.TabIndex = 50
        '
        'numVolume
        '
        Me.numVolume.DecimalPlaces = 2
        Me.numVolume.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numVolume.Location = New System.Drawing.Point(103, 73)
        Me.numVolume.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numVolume.Name = "numVolume"
        Me.numVolume.Size = New System.Drawing.Size(97, 20)
        Me.numVolume.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(485, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "metres"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(205, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "cubic metres"
        '
        'numOpenLength
        '
        Me.numOpenLength.DecimalPlaces = 2
        Me.numOpenLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numOpenLength.Location = New System.Drawing.Point(382, 35)
        Me.numOpenLength.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numOpenLength.Name = "numOpenLength"
        Me.numOpenLength.Size = New System.Drawing.Size(97, 20)
        Me.numOpenLength.TabIndex = 49
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(286, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Emission Depth"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Volume"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(206, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "metres"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(484, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "metres"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Open Width"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Release Height"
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
        'frmSO_OpenPit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(796, 635)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.srcCharsGroup)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButNo)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSO_OpenPit"
        Me.Text = "Input Open Pit Sources"
        Me.Controls.SetChildIndex(Me.ButNo, 0)
        Me.Controls.SetChildIndex(Me.ButOK, 0)
        Me.Controls.SetChildIndex(Me.srcCharsGroup, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.srcCharsGroup.ResumeLayout(False)
        Me.srcCharsGroup.PerformLayout()
        CType(Me.numPitAngle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmissionDepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOpenWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOpenLength, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents srcCharsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numEmissionDepth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOpenWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVolume As System.Windows.Forms.NumericUpDown
    Friend WithEvents numOpenLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents numPitAngle As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
