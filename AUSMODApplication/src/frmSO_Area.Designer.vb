<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_Area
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_Area))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.srcCharsGroup = New System.Windows.Forms.GroupBox()
        Me.AreaSourcePreviewControl = New AUSMODApplication.AreaSourcePreviewControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.numVerticalSpread = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.CircleGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.numRadius = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numCentreY = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numCentreX = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RectPolyGroupBox = New System.Windows.Forms.GroupBox()
        Me.deletePointButton = New System.Windows.Forms.Button()
        Me.DGVertices = New System.Windows.Forms.DataGridView()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.addPointButton = New System.Windows.Forms.Button()
        Me.totalVerticesText = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.circleRbtn = New System.Windows.Forms.RadioButton()
        Me.polygonRbtn = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.srcCharsGroup.SuspendLayout()
        CType(Me.numVerticalSpread, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CircleGroupBox.SuspendLayout()
        CType(Me.numRadius, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.numCentreY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCentreX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RectPolyGroupBox.SuspendLayout()
        CType(Me.DGVertices, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.srcCharsGroup.Controls.Add(Me.AreaSourcePreviewControl)
        Me.srcCharsGroup.Controls.Add(Me.Label20)
        Me.srcCharsGroup.Controls.Add(Me.numVerticalSpread)
        Me.srcCharsGroup.Controls.Add(Me.Label21)
        Me.srcCharsGroup.Controls.Add(Me.Label18)
        Me.srcCharsGroup.Controls.Add(Me.numHeight)
        Me.srcCharsGroup.Controls.Add(Me.Label19)
        Me.srcCharsGroup.Controls.Add(Me.CircleGroupBox)
        Me.srcCharsGroup.Controls.Add(Me.RectPolyGroupBox)
        Me.srcCharsGroup.Controls.Add(Me.circleRbtn)
        Me.srcCharsGroup.Controls.Add(Me.polygonRbtn)
        Me.srcCharsGroup.Location = New System.Drawing.Point(202, 428)
        Me.srcCharsGroup.Name = "srcCharsGroup"
        Me.srcCharsGroup.Size = New System.Drawing.Size(584, 236)
        Me.srcCharsGroup.TabIndex = 49
        Me.srcCharsGroup.TabStop = False
        Me.srcCharsGroup.Text = "Source Characteristics"
        '
        'AreaSourcePreviewControl
        '
        Me.AreaSourcePreviewControl.Location = New System.Drawing.Point(320, 13)
        Me.AreaSourcePreviewControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AreaSourcePreviewControl.Name = "AreaSourcePreviewControl"
        Me.AreaSourcePreviewControl.Size = New System.Drawing.Size(217, 217)
        Me.AreaSourcePreviewControl.SourceList = Nothing
        Me.AreaSourcePreviewControl.TabIndex = 57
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
        Me.numVerticalSpread.Location = New System.Drawing.Point(82, 76)
        Me.numVerticalSpread.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numVerticalSpread.Name = "numVerticalSpread"
        Me.numVerticalSpread.Size = New System.Drawing.Size(97, 20)
        Me.numVerticalSpread.TabIndex = 55
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(184, 76)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 54
        Me.Label21.Text = "metres"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(29, 52)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(38, 13)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "Height"
        '
        'numHeight
        '
        Me.numHeight.DecimalPlaces = 2
        Me.numHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHeight.Location = New System.Drawing.Point(81, 50)
        Me.numHeight.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(97, 20)
        Me.numHeight.TabIndex = 52
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(184, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 51
        Me.Label19.Text = "metres"
        '
        'CircleGroupBox
        '
        Me.CircleGroupBox.Controls.Add(Me.Label6)
        Me.CircleGroupBox.Controls.Add(Me.Label8)
        Me.CircleGroupBox.Controls.Add(Me.numRadius)
        Me.CircleGroupBox.Controls.Add(Me.GroupBox9)
        Me.CircleGroupBox.Location = New System.Drawing.Point(17, 105)
        Me.CircleGroupBox.Name = "CircleGroupBox"
        Me.CircleGroupBox.Size = New System.Drawing.Size(233, 125)
        Me.CircleGroupBox.TabIndex = 4
        Me.CircleGroupBox.TabStop = False
        Me.CircleGroupBox.Text = "Circular Shape"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 58
        Me.Label6.Text = "Radius"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(167, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "metres"
        '
        'numRadius
        '
        Me.numRadius.DecimalPlaces = 2
        Me.numRadius.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numRadius.Location = New System.Drawing.Point(64, 20)
        Me.numRadius.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numRadius.Name = "numRadius"
        Me.numRadius.Size = New System.Drawing.Size(97, 20)
        Me.numRadius.TabIndex = 50
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.numCentreY)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.Label9)
        Me.GroupBox9.Controls.Add(Me.numCentreX)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 46)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(216, 72)
        Me.GroupBox9.TabIndex = 18
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Centre"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(161, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 57
        Me.Label11.Text = "metres"
        '
        'numCentreY
        '
        Me.numCentreY.DecimalPlaces = 2
        Me.numCentreY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numCentreY.Location = New System.Drawing.Point(58, 45)
        Me.numCentreY.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numCentreY.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.numCentreY.Name = "numCentreY"
        Me.numCentreY.Size = New System.Drawing.Size(97, 20)
        Me.numCentreY.TabIndex = 56
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(14, 13)
        Me.Label12.TabIndex = 55
        Me.Label12.Text = "Y"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(161, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "metres"
        '
        'numCentreX
        '
        Me.numCentreX.DecimalPlaces = 2
        Me.numCentreX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numCentreX.Location = New System.Drawing.Point(58, 19)
        Me.numCentreX.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numCentreX.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.numCentreX.Name = "numCentreX"
        Me.numCentreX.Size = New System.Drawing.Size(97, 20)
        Me.numCentreX.TabIndex = 53
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "X"
        '
        'RectPolyGroupBox
        '
        Me.RectPolyGroupBox.Controls.Add(Me.deletePointButton)
        Me.RectPolyGroupBox.Controls.Add(Me.DGVertices)
        Me.RectPolyGroupBox.Controls.Add(Me.addPointButton)
        Me.RectPolyGroupBox.Controls.Add(Me.totalVerticesText)
        Me.RectPolyGroupBox.Controls.Add(Me.Label5)
        Me.RectPolyGroupBox.Location = New System.Drawing.Point(17, 105)
        Me.RectPolyGroupBox.Name = "RectPolyGroupBox"
        Me.RectPolyGroupBox.Size = New System.Drawing.Size(233, 125)
        Me.RectPolyGroupBox.TabIndex = 3
        Me.RectPolyGroupBox.TabStop = False
        Me.RectPolyGroupBox.Text = "Polygon Shape"
        '
        'deletePointButton
        '
        Me.deletePointButton.Location = New System.Drawing.Point(171, 92)
        Me.deletePointButton.Name = "deletePointButton"
        Me.deletePointButton.Size = New System.Drawing.Size(58, 22)
        Me.deletePointButton.TabIndex = 51
        Me.deletePointButton.Text = "Delete"
        Me.deletePointButton.UseVisualStyleBackColor = True
        '
        'DGVertices
        '
        Me.DGVertices.AllowUserToAddRows = False
        Me.DGVertices.AllowUserToDeleteRows = False
        Me.DGVertices.BackgroundColor = System.Drawing.Color.White
        Me.DGVertices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVertices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.X, Me.Y})
        Me.DGVertices.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DGVertices.Location = New System.Drawing.Point(6, 22)
        Me.DGVertices.MultiSelect = False
        Me.DGVertices.Name = "DGVertices"
        Me.DGVertices.RowHeadersWidth = 30
        Me.DGVertices.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGVertices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVertices.Size = New System.Drawing.Size(158, 93)
        Me.DGVertices.TabIndex = 50
        '
        'X
        '
        DataGridViewCellStyle3.Format = "N1"
        DataGridViewCellStyle3.NullValue = "0"
        Me.X.DefaultCellStyle = DataGridViewCellStyle3
        Me.X.HeaderText = "X"
        Me.X.Name = "X"
        Me.X.Width = 50
        '
        'Y
        '
        DataGridViewCellStyle4.Format = "N1"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Y.DefaultCellStyle = DataGridViewCellStyle4
        Me.Y.HeaderText = "Y"
        Me.Y.Name = "Y"
        Me.Y.Width = 50
        '
        'addPointButton
        '
        Me.addPointButton.Location = New System.Drawing.Point(170, 65)
        Me.addPointButton.Name = "addPointButton"
        Me.addPointButton.Size = New System.Drawing.Size(58, 22)
        Me.addPointButton.TabIndex = 50
        Me.addPointButton.Text = "Add"
        Me.addPointButton.UseVisualStyleBackColor = True
        '
        'totalVerticesText
        '
        Me.totalVerticesText.Location = New System.Drawing.Point(175, 39)
        Me.totalVerticesText.Name = "totalVerticesText"
        Me.totalVerticesText.ReadOnly = True
        Me.totalVerticesText.Size = New System.Drawing.Size(52, 20)
        Me.totalVerticesText.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(183, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Total"
        '
        'circleRbtn
        '
        Me.circleRbtn.AutoSize = True
        Me.circleRbtn.Location = New System.Drawing.Point(93, 19)
        Me.circleRbtn.Name = "circleRbtn"
        Me.circleRbtn.Size = New System.Drawing.Size(60, 17)
        Me.circleRbtn.TabIndex = 2
        Me.circleRbtn.TabStop = True
        Me.circleRbtn.Text = "Circular"
        Me.circleRbtn.UseVisualStyleBackColor = True
        '
        'polygonRbtn
        '
        Me.polygonRbtn.AutoSize = True
        Me.polygonRbtn.Location = New System.Drawing.Point(24, 19)
        Me.polygonRbtn.Name = "polygonRbtn"
        Me.polygonRbtn.Size = New System.Drawing.Size(63, 17)
        Me.polygonRbtn.TabIndex = 1
        Me.polygonRbtn.TabStop = True
        Me.polygonRbtn.Text = "Polygon"
        Me.polygonRbtn.UseVisualStyleBackColor = True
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
        Me.LinkLabel1.Location = New System.Drawing.Point(199, 676)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabel1.TabIndex = 82
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Google Earth"
        '
        'frmSO_Area
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 700)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.srcCharsGroup)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButNo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmSO_Area"
        Me.Text = "Input Area Sources"
        Me.Controls.SetChildIndex(Me.ButNo, 0)
        Me.Controls.SetChildIndex(Me.ButOK, 0)
        Me.Controls.SetChildIndex(Me.srcCharsGroup, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.srcCharsGroup.ResumeLayout(False)
        Me.srcCharsGroup.PerformLayout()
        CType(Me.numVerticalSpread, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CircleGroupBox.ResumeLayout(False)
        Me.CircleGroupBox.PerformLayout()
        CType(Me.numRadius, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.numCentreY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCentreX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RectPolyGroupBox.ResumeLayout(False)
        Me.RectPolyGroupBox.PerformLayout()
        CType(Me.DGVertices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents srcCharsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CircleGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RectPolyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents totalVerticesText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents circleRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents polygonRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numRadius As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numCentreY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents numCentreX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DGVertices As System.Windows.Forms.DataGridView
    Friend WithEvents deletePointButton As System.Windows.Forms.Button
    Friend WithEvents addPointButton As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents numVerticalSpread As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents numHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AreaSourcePreviewControl As AUSMODApplication.AreaSourcePreviewControl
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
