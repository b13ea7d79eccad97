<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CompDomainForm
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
        Me.numExtentY = New System.Windows.Forms.NumericUpDown()
        Me.numExtentX = New System.Windows.Forms.NumericUpDown()
        Me.numSpacingY = New System.Windows.Forms.NumericUpDown()
        Me.numSpacingX = New System.Windows.Forms.NumericUpDown()
        Me.numCentreY = New System.Windows.Forms.NumericUpDown()
        Me.numCentreX = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.linkGoogleEarth = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.addressLabel = New System.Windows.Forms.Label()
        Me.stateLabel = New System.Windows.Forms.Label()
        Me.State = New System.Windows.Forms.Label()
        Me.countryLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.updateAddressButton = New System.Windows.Forms.Button()
        CType(Me.numExtentY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExtentX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpacingY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpacingX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCentreY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCentreX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numExtentY
        '
        Me.numExtentY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numExtentY.Location = New System.Drawing.Point(218, 200)
        Me.numExtentY.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numExtentY.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numExtentY.Name = "numExtentY"
        Me.numExtentY.Size = New System.Drawing.Size(80, 20)
        Me.numExtentY.TabIndex = 32
        Me.numExtentY.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'numExtentX
        '
        Me.numExtentX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numExtentX.Location = New System.Drawing.Point(125, 200)
        Me.numExtentX.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.numExtentX.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numExtentX.Name = "numExtentX"
        Me.numExtentX.Size = New System.Drawing.Size(80, 20)
        Me.numExtentX.TabIndex = 31
        Me.numExtentX.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'numSpacingY
        '
        Me.numSpacingY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSpacingY.Location = New System.Drawing.Point(218, 176)
        Me.numSpacingY.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numSpacingY.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numSpacingY.Name = "numSpacingY"
        Me.numSpacingY.Size = New System.Drawing.Size(80, 20)
        Me.numSpacingY.TabIndex = 30
        Me.numSpacingY.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'numSpacingX
        '
        Me.numSpacingX.Location = New System.Drawing.Point(125, 176)
        Me.numSpacingX.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numSpacingX.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numSpacingX.Name = "numSpacingX"
        Me.numSpacingX.Size = New System.Drawing.Size(80, 20)
        Me.numSpacingX.TabIndex = 29
        Me.numSpacingX.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'numCentreY
        '
        Me.numCentreY.Location = New System.Drawing.Point(218, 39)
        Me.numCentreY.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numCentreY.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.numCentreY.Name = "numCentreY"
        Me.numCentreY.Size = New System.Drawing.Size(80, 20)
        Me.numCentreY.TabIndex = 28
        '
        'numCentreX
        '
        Me.numCentreX.Location = New System.Drawing.Point(125, 39)
        Me.numCentreX.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numCentreX.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.numCentreX.Name = "numCentreX"
        Me.numCentreX.Size = New System.Drawing.Size(80, 20)
        Me.numCentreX.TabIndex = 27
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(21, 202)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(37, 13)
        Me.Label14.TabIndex = 25
        Me.Label14.Text = "Extent"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(21, 178)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(46, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Spacing"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 41)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Grid Centre"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(231, 11)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Y (metres)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(137, 11)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "X (metres)"
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(182, 245)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 21)
        Me.ButNo.TabIndex = 51
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(243, 245)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 21)
        Me.ButOK.TabIndex = 50
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'linkGoogleEarth
        '
        Me.linkGoogleEarth.AutoSize = True
        Me.linkGoogleEarth.Location = New System.Drawing.Point(21, 249)
        Me.linkGoogleEarth.Name = "linkGoogleEarth"
        Me.linkGoogleEarth.Size = New System.Drawing.Size(69, 13)
        Me.linkGoogleEarth.TabIndex = 80
        Me.linkGoogleEarth.TabStop = True
        Me.linkGoogleEarth.Text = "Google Earth"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 68)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "Address"
        '
        'addressLabel
        '
        Me.addressLabel.AutoSize = True
        Me.addressLabel.Location = New System.Drawing.Point(122, 68)
        Me.addressLabel.Name = "addressLabel"
        Me.addressLabel.Size = New System.Drawing.Size(45, 13)
        Me.addressLabel.TabIndex = 82
        Me.addressLabel.Text = "Address"
        '
        'stateLabel
        '
        Me.stateLabel.AutoSize = True
        Me.stateLabel.Location = New System.Drawing.Point(122, 92)
        Me.stateLabel.Name = "stateLabel"
        Me.stateLabel.Size = New System.Drawing.Size(32, 13)
        Me.stateLabel.TabIndex = 84
        Me.stateLabel.Text = "State"
        '
        'State
        '
        Me.State.AutoSize = True
        Me.State.Location = New System.Drawing.Point(21, 92)
        Me.State.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.State.Name = "State"
        Me.State.Size = New System.Drawing.Size(32, 13)
        Me.State.TabIndex = 83
        Me.State.Text = "State"
        '
        'countryLabel
        '
        Me.countryLabel.AutoSize = True
        Me.countryLabel.Location = New System.Drawing.Point(122, 114)
        Me.countryLabel.Name = "countryLabel"
        Me.countryLabel.Size = New System.Drawing.Size(43, 13)
        Me.countryLabel.TabIndex = 86
        Me.countryLabel.Text = "Country"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 114)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Country"
        '
        'updateAddressButton
        '
        Me.updateAddressButton.Location = New System.Drawing.Point(125, 140)
        Me.updateAddressButton.Name = "updateAddressButton"
        Me.updateAddressButton.Size = New System.Drawing.Size(173, 23)
        Me.updateAddressButton.TabIndex = 87
        Me.updateAddressButton.Text = "Change Address"
        Me.updateAddressButton.UseVisualStyleBackColor = True
        '
        'CompDomainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(328, 276)
        Me.ControlBox = False
        Me.Controls.Add(Me.updateAddressButton)
        Me.Controls.Add(Me.countryLabel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.stateLabel)
        Me.Controls.Add(Me.State)
        Me.Controls.Add(Me.addressLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.linkGoogleEarth)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.numExtentY)
        Me.Controls.Add(Me.numExtentX)
        Me.Controls.Add(Me.numSpacingY)
        Me.Controls.Add(Me.numSpacingX)
        Me.Controls.Add(Me.numCentreY)
        Me.Controls.Add(Me.numCentreX)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Name = "CompDomainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Computational Domain"
        CType(Me.numExtentY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExtentX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpacingY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpacingX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCentreY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCentreX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numExtentY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numExtentX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpacingY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpacingX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCentreY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numCentreX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents linkGoogleEarth As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents addressLabel As System.Windows.Forms.Label
    Friend WithEvents stateLabel As System.Windows.Forms.Label
    Friend WithEvents State As System.Windows.Forms.Label
    Friend WithEvents countryLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents updateAddressButton As System.Windows.Forms.Button
End Class
