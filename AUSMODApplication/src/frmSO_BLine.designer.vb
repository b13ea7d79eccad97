<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_BLine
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
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_BLine))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.srcCharsGroup = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.numAmbTemp = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.numExitTemp = New System.Windows.Forms.NumericUpDown()
        Me.numBLineWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.numExitVelocity = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numBldWidth = New System.Windows.Forms.NumericUpDown()
        Me.numBldLength = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.numBldHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LineSourcePreviewControl = New AUSMODApplication.AreaSourcePreviewControl()
        Me.RectPolyGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LineVertices = New System.Windows.Forms.DataGridView()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.X2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.numBuoyancyParameter = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.numBuildngSeparation = New System.Windows.Forms.NumericUpDown()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.srcCharsGroup.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.numAmbTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExitTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBLineWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExitVelocity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.numBldWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBldLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBldHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RectPolyGroupBox.SuspendLayout()
        CType(Me.LineVertices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBuoyancyParameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBuildngSeparation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButNo.Location = New System.Drawing.Point(666, 670)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 24)
        Me.ButNo.TabIndex = 44
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(731, 670)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 24)
        Me.ButOK.TabIndex = 45
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'srcCharsGroup
        '
        Me.srcCharsGroup.Controls.Add(Me.TabControl1)
        Me.srcCharsGroup.Controls.Add(Me.LineSourcePreviewControl)
        Me.srcCharsGroup.Controls.Add(Me.RectPolyGroupBox)
        Me.srcCharsGroup.Location = New System.Drawing.Point(202, 428)
        Me.srcCharsGroup.Name = "srcCharsGroup"
        Me.srcCharsGroup.Size = New System.Drawing.Size(584, 236)
        Me.srcCharsGroup.TabIndex = 49
        Me.srcCharsGroup.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(8, 113)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(305, 117)
        Me.TabControl1.TabIndex = 64
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label22)
        Me.TabPage6.Controls.Add(Me.numAmbTemp)
        Me.TabPage6.Controls.Add(Me.Label23)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.numExitTemp)
        Me.TabPage6.Controls.Add(Me.numBLineWidth)
        Me.TabPage6.Controls.Add(Me.Label21)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.numExitVelocity)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(297, 91)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Source Characteristics"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(273, 38)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 13)
        Me.Label22.TabIndex = 67
        Me.Label22.Text = "°C"
        '
        'numAmbTemp
        '
        Me.numAmbTemp.DecimalPlaces = 2
        Me.numAmbTemp.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numAmbTemp.Location = New System.Drawing.Point(218, 35)
        Me.numAmbTemp.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numAmbTemp.Name = "numAmbTemp"
        Me.numAmbTemp.Size = New System.Drawing.Size(52, 20)
        Me.numAmbTemp.TabIndex = 65
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(158, 37)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 13)
        Me.Label23.TabIndex = 66
        Me.Label23.Text = "Amb Temp"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(136, 37)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(18, 13)
        Me.Label16.TabIndex = 64
        Me.Label16.Text = "°C"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 13)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "BLine Width"
        '
        'numExitTemp
        '
        Me.numExitTemp.DecimalPlaces = 2
        Me.numExitTemp.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numExitTemp.Location = New System.Drawing.Point(83, 35)
        Me.numExitTemp.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numExitTemp.Name = "numExitTemp"
        Me.numExitTemp.Size = New System.Drawing.Size(52, 20)
        Me.numExitTemp.TabIndex = 59
        '
        'numBLineWidth
        '
        Me.numBLineWidth.DecimalPlaces = 2
        Me.numBLineWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBLineWidth.Location = New System.Drawing.Point(83, 8)
        Me.numBLineWidth.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBLineWidth.Name = "numBLineWidth"
        Me.numBLineWidth.Size = New System.Drawing.Size(97, 20)
        Me.numBLineWidth.TabIndex = 62
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(186, 63)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "metres/sec"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(186, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "metres"
        '
        'numExitVelocity
        '
        Me.numExitVelocity.DecimalPlaces = 2
        Me.numExitVelocity.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numExitVelocity.Location = New System.Drawing.Point(83, 61)
        Me.numExitVelocity.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numExitVelocity.Name = "numExitVelocity"
        Me.numExitVelocity.Size = New System.Drawing.Size(97, 20)
        Me.numExitVelocity.TabIndex = 55
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Exit Temp"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "Exit Velocity"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label8)
        Me.TabPage7.Controls.Add(Me.numBldWidth)
        Me.TabPage7.Controls.Add(Me.numBldLength)
        Me.TabPage7.Controls.Add(Me.Label9)
        Me.TabPage7.Controls.Add(Me.Label10)
        Me.TabPage7.Controls.Add(Me.numBldHeight)
        Me.TabPage7.Controls.Add(Me.Label11)
        Me.TabPage7.Controls.Add(Me.Label12)
        Me.TabPage7.Controls.Add(Me.Label17)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(297, 91)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Building Information"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Building Length"
        '
        'numBldWidth
        '
        Me.numBldWidth.DecimalPlaces = 2
        Me.numBldWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBldWidth.Location = New System.Drawing.Point(98, 35)
        Me.numBldWidth.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBldWidth.Name = "numBldWidth"
        Me.numBldWidth.Size = New System.Drawing.Size(97, 20)
        Me.numBldWidth.TabIndex = 68
        '
        'numBldLength
        '
        Me.numBldLength.DecimalPlaces = 2
        Me.numBldLength.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBldLength.Location = New System.Drawing.Point(98, 8)
        Me.numBldLength.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBldLength.Name = "numBldLength"
        Me.numBldLength.Size = New System.Drawing.Size(97, 20)
        Me.numBldLength.TabIndex = 71
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(200, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 64
        Me.Label9.Text = "metres"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(201, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "metres"
        '
        'numBldHeight
        '
        Me.numBldHeight.DecimalPlaces = 2
        Me.numBldHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBldHeight.Location = New System.Drawing.Point(98, 61)
        Me.numBldHeight.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numBldHeight.Name = "numBldHeight"
        Me.numBldHeight.Size = New System.Drawing.Size(97, 20)
        Me.numBldHeight.TabIndex = 65
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 69
        Me.Label11.Text = "Building Width"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 63)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 66
        Me.Label12.Text = "Building Height"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(201, 37)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(38, 13)
        Me.Label17.TabIndex = 67
        Me.Label17.Text = "metres"
        '
        'LineSourcePreviewControl
        '
        Me.LineSourcePreviewControl.Location = New System.Drawing.Point(320, 13)
        Me.LineSourcePreviewControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LineSourcePreviewControl.Name = "LineSourcePreviewControl"
        Me.LineSourcePreviewControl.Size = New System.Drawing.Size(254, 217)
        Me.LineSourcePreviewControl.SourceList = Nothing
        Me.LineSourcePreviewControl.TabIndex = 57
        '
        'RectPolyGroupBox
        '
        Me.RectPolyGroupBox.Controls.Add(Me.Label6)
        Me.RectPolyGroupBox.Controls.Add(Me.Label5)
        Me.RectPolyGroupBox.Controls.Add(Me.LineVertices)
        Me.RectPolyGroupBox.Location = New System.Drawing.Point(8, 8)
        Me.RectPolyGroupBox.Name = "RectPolyGroupBox"
        Me.RectPolyGroupBox.Size = New System.Drawing.Size(305, 99)
        Me.RectPolyGroupBox.TabIndex = 3
        Me.RectPolyGroupBox.TabStop = False
        Me.RectPolyGroupBox.Text = "Line Coordinates"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Location = New System.Drawing.Point(158, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Point 2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(18, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Point 1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LineVertices
        '
        Me.LineVertices.AllowUserToAddRows = False
        Me.LineVertices.AllowUserToDeleteRows = False
        Me.LineVertices.AllowUserToResizeColumns = False
        Me.LineVertices.AllowUserToResizeRows = False
        Me.LineVertices.BackgroundColor = System.Drawing.Color.White
        Me.LineVertices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.LineVertices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.X, Me.Y, Me.X2, Me.Y2})
        Me.LineVertices.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.LineVertices.Location = New System.Drawing.Point(11, 36)
        Me.LineVertices.MultiSelect = False
        Me.LineVertices.Name = "LineVertices"
        Me.LineVertices.RowHeadersVisible = False
        Me.LineVertices.RowHeadersWidth = 30
        Me.LineVertices.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.LineVertices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.LineVertices.Size = New System.Drawing.Size(284, 53)
        Me.LineVertices.TabIndex = 50
        '
        'X
        '
        DataGridViewCellStyle17.Format = "N1"
        DataGridViewCellStyle17.NullValue = "0"
        Me.X.DefaultCellStyle = DataGridViewCellStyle17
        Me.X.HeaderText = "X1"
        Me.X.Name = "X"
        Me.X.Width = 70
        '
        'Y
        '
        DataGridViewCellStyle18.Format = "N1"
        DataGridViewCellStyle18.NullValue = "0"
        Me.Y.DefaultCellStyle = DataGridViewCellStyle18
        Me.Y.HeaderText = "Y1"
        Me.Y.Name = "Y"
        Me.Y.Width = 70
        '
        'X2
        '
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.X2.DefaultCellStyle = DataGridViewCellStyle5
        Me.X2.HeaderText = "X2"
        Me.X2.Name = "X2"
        Me.X2.Width = 70
        '
        'Y2
        '
        DataGridViewCellStyle6.Format = "N1"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Y2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Y2.HeaderText = "Y2"
        Me.Y2.Name = "Y2"
        Me.Y2.Width = 70
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Radius"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(196, 676)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(105, 13)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "Buoyancy Parameter"
        '
        'numBuoyancyParameter
        '
        Me.numBuoyancyParameter.DecimalPlaces = 2
        Me.numBuoyancyParameter.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBuoyancyParameter.Location = New System.Drawing.Point(307, 674)
        Me.numBuoyancyParameter.Maximum = New Decimal(New Integer() {-1, -1, -1, 0})
        Me.numBuoyancyParameter.Minimum = New Decimal(New Integer() {-1, -1, -1, -2147483648})
        Me.numBuoyancyParameter.Name = "numBuoyancyParameter"
        Me.numBuoyancyParameter.ReadOnly = True
        Me.numBuoyancyParameter.Size = New System.Drawing.Size(66, 20)
        Me.numBuoyancyParameter.TabIndex = 65
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(379, 676)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 13)
        Me.Label25.TabIndex = 64
        Me.Label25.Text = "m⁴/s³"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(419, 676)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(98, 13)
        Me.Label26.TabIndex = 69
        Me.Label26.Text = "Building Separation"
        '
        'numBuildngSeparation
        '
        Me.numBuildngSeparation.DecimalPlaces = 2
        Me.numBuildngSeparation.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numBuildngSeparation.Location = New System.Drawing.Point(523, 674)
        Me.numBuildngSeparation.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numBuildngSeparation.Name = "numBuildngSeparation"
        Me.numBuildngSeparation.Size = New System.Drawing.Size(66, 20)
        Me.numBuildngSeparation.TabIndex = 68
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(594, 676)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(38, 13)
        Me.Label27.TabIndex = 67
        Me.Label27.Text = "metres"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(93, 681)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 83
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Google Earth"
        '
        'frmSO_BLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 706)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.numBuildngSeparation)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.numBuoyancyParameter)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.srcCharsGroup)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButNo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSO_BLine"
        Me.Text = "Input B-Line Sources"
        Me.Controls.SetChildIndex(Me.ButNo, 0)
        Me.Controls.SetChildIndex(Me.ButOK, 0)
        Me.Controls.SetChildIndex(Me.srcCharsGroup, 0)
        Me.Controls.SetChildIndex(Me.Label25, 0)
        Me.Controls.SetChildIndex(Me.numBuoyancyParameter, 0)
        Me.Controls.SetChildIndex(Me.Label24, 0)
        Me.Controls.SetChildIndex(Me.Label27, 0)
        Me.Controls.SetChildIndex(Me.numBuildngSeparation, 0)
        Me.Controls.SetChildIndex(Me.Label26, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.srcCharsGroup.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.numAmbTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExitTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBLineWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExitVelocity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.numBldWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBldLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBldHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RectPolyGroupBox.ResumeLayout(False)
        CType(Me.LineVertices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBuoyancyParameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBuildngSeparation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents srcCharsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RectPolyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LineVertices As System.Windows.Forms.DataGridView
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents numExitVelocity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numExitTemp As System.Windows.Forms.NumericUpDown
    Friend WithEvents LineSourcePreviewControl As AUSMODApplication.AreaSourcePreviewControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numBLineWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents X2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numBldWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents numBldLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents numBldHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents numAmbTemp As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents numBuoyancyParameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents numBuildngSeparation As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
