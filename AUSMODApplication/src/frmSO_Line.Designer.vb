<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_Line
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_Line))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.srcCharsGroup = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.numWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LineSourcePreviewControl = New AUSMODApplication.AreaSourcePreviewControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.numVerticalSpread = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.RectPolyGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LineVertices = New System.Windows.Forms.DataGridView()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.X2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.distributeHaulRoadButton = New System.Windows.Forms.Button()
        Me.haulRoadPanel = New System.Windows.Forms.Panel()
        Me.numVehicleHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.haulRoadCheckBox = New System.Windows.Forms.CheckBox()
        Me.srcCharsGroup.SuspendLayout()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVerticalSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RectPolyGroupBox.SuspendLayout()
        CType(Me.LineVertices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.haulRoadPanel.SuspendLayout()
        CType(Me.numVehicleHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButNo.Location = New System.Drawing.Point(666, 719)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 24)
        Me.ButNo.TabIndex = 44
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(731, 719)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 24)
        Me.ButOK.TabIndex = 45
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'srcCharsGroup
        '
        Me.srcCharsGroup.Controls.Add(Me.Label18)
        Me.srcCharsGroup.Controls.Add(Me.numHeight)
        Me.srcCharsGroup.Controls.Add(Me.Label19)
        Me.srcCharsGroup.Controls.Add(Me.Label7)
        Me.srcCharsGroup.Controls.Add(Me.numWidth)
        Me.srcCharsGroup.Controls.Add(Me.Label16)
        Me.srcCharsGroup.Controls.Add(Me.LineSourcePreviewControl)
        Me.srcCharsGroup.Controls.Add(Me.Label20)
        Me.srcCharsGroup.Controls.Add(Me.numVerticalSpread)
        Me.srcCharsGroup.Controls.Add(Me.Label21)
        Me.srcCharsGroup.Controls.Add(Me.RectPolyGroupBox)
        Me.srcCharsGroup.Location = New System.Drawing.Point(202, 477)
        Me.srcCharsGroup.Name = "srcCharsGroup"
        Me.srcCharsGroup.Size = New System.Drawing.Size(584, 236)
        Me.srcCharsGroup.TabIndex = 49
        Me.srcCharsGroup.TabStop = False
        Me.srcCharsGroup.Text = "Source Characteristics"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(26, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "Line Height"
        '
        'numHeight
        '
        Me.numHeight.DecimalPlaces = 2
        Me.numHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHeight.Location = New System.Drawing.Point(97, 23)
        Me.numHeight.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(97, 20)
        Me.numHeight.TabIndex = 62
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(200, 25)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 61
        Me.Label19.Text = "metres"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(26, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Line Width"
        '
        'numWidth
        '
        Me.numWidth.DecimalPlaces = 2
        Me.numWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numWidth.Location = New System.Drawing.Point(97, 50)
        Me.numWidth.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numWidth.Name = "numWidth"
        Me.numWidth.Size = New System.Drawing.Size(97, 20)
        Me.numWidth.TabIndex = 59
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(200, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 58
        Me.Label16.Text = "metres"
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
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(26, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 13)
        Me.Label20.TabIndex = 56
        Me.Label20.Text = "V.Spread"
        '
        'numVerticalSpread
        '
        Me.numVerticalSpread.DecimalPlaces = 2
        Me.numVerticalSpread.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numVerticalSpread.Location = New System.Drawing.Point(97, 76)
        Me.numVerticalSpread.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVerticalSpread.Name = "numVerticalSpread"
        Me.numVerticalSpread.Size = New System.Drawing.Size(97, 20)
        Me.numVerticalSpread.TabIndex = 55
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(199, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "metres"
        '
        'RectPolyGroupBox
        '
        Me.RectPolyGroupBox.Controls.Add(Me.Label6)
        Me.RectPolyGroupBox.Controls.Add(Me.Label5)
        Me.RectPolyGroupBox.Controls.Add(Me.LineVertices)
        Me.RectPolyGroupBox.Location = New System.Drawing.Point(8, 105)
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
        DataGridViewCellStyle6.Format = "N1"
        DataGridViewCellStyle6.NullValue = "0"
        Me.X.DefaultCellStyle = DataGridViewCellStyle6
        Me.X.HeaderText = "X1"
        Me.X.Name = "X"
        Me.X.Width = 70
        '
        'Y
        '
        DataGridViewCellStyle7.Format = "N1"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Y.DefaultCellStyle = DataGridViewCellStyle7
        Me.Y.HeaderText = "Y1"
        Me.Y.Name = "Y"
        Me.Y.Width = 70
        '
        'X2
        '
        DataGridViewCellStyle3.Format = "N1"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.X2.DefaultCellStyle = DataGridViewCellStyle3
        Me.X2.HeaderText = "X2"
        Me.X2.Name = "X2"
        Me.X2.Width = 70
        '
        'Y2
        '
        DataGridViewCellStyle4.Format = "N1"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.Y2.DefaultCellStyle = DataGridViewCellStyle4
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
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(199, 730)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 84
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Google Earth"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.distributeHaulRoadButton)
        Me.GroupBox2.Controls.Add(Me.haulRoadPanel)
        Me.GroupBox2.Controls.Add(Me.haulRoadCheckBox)
        Me.GroupBox2.Location = New System.Drawing.Point(202, 427)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(584, 44)
        Me.GroupBox2.TabIndex = 85
        Me.GroupBox2.TabStop = False
        '
        'distributeHaulRoadButton
        '
        Me.distributeHaulRoadButton.Location = New System.Drawing.Point(504, 15)
        Me.distributeHaulRoadButton.Name = "distributeHaulRoadButton"
        Me.distributeHaulRoadButton.Size = New System.Drawing.Size(75, 23)
        Me.distributeHaulRoadButton.TabIndex = 87
        Me.distributeHaulRoadButton.Text = "Distribute"
        Me.distributeHaulRoadButton.UseVisualStyleBackColor = True
        '
        'haulRoadPanel
        '
        Me.haulRoadPanel.Controls.Add(Me.numVehicleHeight)
        Me.haulRoadPanel.Controls.Add(Me.Label9)
        Me.haulRoadPanel.Controls.Add(Me.Label8)
        Me.haulRoadPanel.Location = New System.Drawing.Point(212, 15)
        Me.haulRoadPanel.Name = "haulRoadPanel"
        Me.haulRoadPanel.Size = New System.Drawing.Size(234, 23)
        Me.haulRoadPanel.TabIndex = 86
        '
        'numVehicleHeight
        '
        Me.numVehicleHeight.DecimalPlaces = 2
        Me.numVehicleHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numVehicleHeight.Location = New System.Drawing.Point(85, 3)
        Me.numVehicleHeight.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVehicleHeight.Name = "numVehicleHeight"
        Me.numVehicleHeight.Size = New System.Drawing.Size(97, 20)
        Me.numVehicleHeight.TabIndex = 64
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(188, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 63
        Me.Label9.Text = "metres"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Vehicle Height"
        '
        'haulRoadCheckBox
        '
        Me.haulRoadCheckBox.AutoSize = True
        Me.haulRoadCheckBox.Location = New System.Drawing.Point(16, 19)
        Me.haulRoadCheckBox.Name = "haulRoadCheckBox"
        Me.haulRoadCheckBox.Size = New System.Drawing.Size(164, 17)
        Me.haulRoadCheckBox.TabIndex = 0
        Me.haulRoadCheckBox.Text = "Area Line Source/Haul Road"
        Me.haulRoadCheckBox.UseVisualStyleBackColor = True
        '
        'frmSO_Line
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 834)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.srcCharsGroup)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButNo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSO_Line"
        Me.Text = "Input Line Sources"
        Me.Controls.SetChildIndex(Me.ButNo, 0)
        Me.Controls.SetChildIndex(Me.ButOK, 0)
        Me.Controls.SetChildIndex(Me.srcCharsGroup, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.srcCharsGroup.ResumeLayout(False)
        Me.srcCharsGroup.PerformLayout()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVerticalSpread, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RectPolyGroupBox.ResumeLayout(False)
        CType(Me.LineVertices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.haulRoadPanel.ResumeLayout(False)
        Me.haulRoadPanel.PerformLayout()
        CType(Me.numVehicleHeight, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents numVerticalSpread As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LineSourcePreviewControl As AreaSourcePreviewControl
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents X2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents haulRoadPanel As System.Windows.Forms.Panel
    Friend WithEvents numVehicleHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents haulRoadCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents distributeHaulRoadButton As System.Windows.Forms.Button

End Class
