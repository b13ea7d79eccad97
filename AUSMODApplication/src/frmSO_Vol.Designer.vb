<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_Vol
    Inherits frmSO_BaseSource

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_Vol))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.srcCharsGroup = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.numHorizontalSpread = New System.Windows.Forms.NumericUpDown()
        Me.numSideLength = New System.Windows.Forms.NumericUpDown()
        Me.numVerticalSpread = New System.Windows.Forms.NumericUpDown()
        Me.numReleaseHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.srcCharsGroup.SuspendLayout()
        CType(Me.numHorizontalSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSideLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVerticalSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numReleaseHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButNo.Location = New System.Drawing.Point(672, 603)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 24)
        Me.ButNo.TabIndex = 44
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(733, 603)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 24)
        Me.ButOK.TabIndex = 45
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'srcCharsGroup
        '
        Me.srcCharsGroup.Controls.Add(Me.Label12)
        Me.srcCharsGroup.Controls.Add(Me.numHorizontalSpread)
        Me.srcCharsGroup.Controls.Add(Me.numSideLength)
        Me.srcCharsGroup.Controls.Add(Me.numVerticalSpread)
        Me.srcCharsGroup.Controls.Add(Me.numReleaseHeight)
        Me.srcCharsGroup.Controls.Add(Me.Label8)
        Me.srcCharsGroup.Controls.Add(Me.Label9)
        Me.srcCharsGroup.Controls.Add(Me.Label10)
        Me.srcCharsGroup.Controls.Add(Me.Label11)
        Me.srcCharsGroup.Controls.Add(Me.Label7)
        Me.srcCharsGroup.Controls.Add(Me.Label6)
        Me.srcCharsGroup.Controls.Add(Me.Label5)
        Me.srcCharsGroup.Location = New System.Drawing.Point(202, 427)
        Me.srcCharsGroup.Name = "srcCharsGroup"
        Me.srcCharsGroup.Size = New System.Drawing.Size(584, 119)
        Me.srcCharsGroup.TabIndex = 48
        Me.srcCharsGroup.TabStop = False
        Me.srcCharsGroup.Text = "Source Characteristics"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 13)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Release Height"
        '
        'numHorizontalSpread
        '
        Me.numHorizontalSpread.DecimalPlaces = 2
        Me.numHorizontalSpread.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHorizontalSpread.Location = New System.Drawing.Point(350, 73)
        Me.numHorizontalSpread.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numHorizontalSpread.Name = "numHorizontalSpread"
        Me.numHorizontalSpread.Size = New System.Drawing.Size(97, 20)
        Me.numHorizontalSpread.TabIndex = 51
        '
        'numSideLength
        '
        Me.numSideLength.DecimalPlaces = 2
        Me.numSideLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSideLength.Location = New System.Drawing.Point(350, 34)
        Me.numSideLength.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numSideLength.Name = "numSideLength"
        Me.numSideLength.Size = New System.Drawing.Size(97, 20)
        Me.numSideLength.TabIndex = 50
        '
        'numVerticalSpread
        '
        Me.numVerticalSpread.DecimalPlaces = 2
        Me.numVerticalSpread.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numVerticalSpread.Location = New System.Drawing.Point(103, 73)
        Me.numVerticalSpread.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numVerticalSpread.Name = "numVerticalSpread"
        Me.numVerticalSpread.Size = New System.Drawing.Size(97, 20)
        Me.numVerticalSpread.TabIndex = 49
        '
        'numReleaseHeight
        '
        Me.numReleaseHeight.DecimalPlaces = 2
        Me.numReleaseHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numReleaseHeight.Location = New System.Drawing.Point(103, 34)
        Me.numReleaseHeight.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numReleaseHeight.Name = "numReleaseHeight"
        Me.numReleaseHeight.Size = New System.Drawing.Size(97, 20)
        Me.numReleaseHeight.TabIndex = 49
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(453, 75)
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
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "metres"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(254, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Horizontal Spread"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Vertical Spread"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(453, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "metres"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(205, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "metres"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(269, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Width"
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
        Me.LinkLabel1.Location = New System.Drawing.Point(199, 609)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 86
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Google Earth"
        '
        'frmSO_Vol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(796, 635)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.srcCharsGroup)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButNo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSO_Vol"
        Me.Text = "Input Volume Sources"
        Me.Controls.SetChildIndex(Me.ButNo, 0)
        Me.Controls.SetChildIndex(Me.ButOK, 0)
        Me.Controls.SetChildIndex(Me.srcCharsGroup, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.srcCharsGroup.ResumeLayout(False)
        Me.srcCharsGroup.PerformLayout()
        CType(Me.numHorizontalSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSideLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVerticalSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numReleaseHeight, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents numHorizontalSpread As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSideLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents numVerticalSpread As System.Windows.Forms.NumericUpDown
    Friend WithEvents numReleaseHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
