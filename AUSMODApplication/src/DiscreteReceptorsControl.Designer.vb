<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiscreteReceptorsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.flagPoleHeightNumeric = New System.Windows.Forms.NumericUpDown()
        Me.checkBoxFlagpole = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.cartesianTabPage = New System.Windows.Forms.TabPage()
        Me.allCartesianActiveCheckbox = New System.Windows.Forms.CheckBox()
        Me.linkGoogleEarth = New System.Windows.Forms.LinkLabel()
        Me.c_importButtonCartesian = New System.Windows.Forms.Button()
        Me.butRemoveCartesian = New System.Windows.Forms.Button()
        Me.butAddCartesian = New System.Windows.Forms.Button()
        Me.cartesianGrid = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnZFlagPole = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ActiveColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.polarTabPage = New System.Windows.Forms.TabPage()
        Me.allPolarActiveCheckbox = New System.Windows.Forms.CheckBox()
        Me.btnDeletePolar = New System.Windows.Forms.Button()
        Me.btnAddPolar = New System.Windows.Forms.Button()
        Me.polarGrid = New System.Windows.Forms.DataGridView()
        Me.sourceIdColumn = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnZPolar = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.polarActiveColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.viewSbInGoogleEarth = New System.Windows.Forms.LinkLabel()
        Me.allSbActiveCheckbox = New System.Windows.Forms.CheckBox()
        Me.btnImportSB = New System.Windows.Forms.Button()
        Me.btnDeleteSB = New System.Windows.Forms.Button()
        Me.btnAddSB = New System.Windows.Forms.Button()
        Me.siteBoundaryGrid = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.columnZSB = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sbActiveColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.addressButton = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        CType(Me.flagPoleHeightNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.cartesianTabPage.SuspendLayout()
        CType(Me.cartesianGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.polarTabPage.SuspendLayout()
        CType(Me.polarGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.siteBoundaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.flagPoleHeightNumeric)
        Me.GroupBox2.Controls.Add(Me.checkBoxFlagpole)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(277, 53)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Flagpole Receptors"
        '
        'flagPoleHeightNumeric
        '
        Me.flagPoleHeightNumeric.DecimalPlaces = 1
        Me.flagPoleHeightNumeric.Location = New System.Drawing.Point(180, 20)
        Me.flagPoleHeightNumeric.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.flagPoleHeightNumeric.Name = "flagPoleHeightNumeric"
        Me.flagPoleHeightNumeric.Size = New System.Drawing.Size(91, 20)
        Me.flagPoleHeightNumeric.TabIndex = 1
        '
        'checkBoxFlagpole
        '
        Me.checkBoxFlagpole.AutoSize = True
        Me.checkBoxFlagpole.Location = New System.Drawing.Point(6, 21)
        Me.checkBoxFlagpole.Name = "checkBoxFlagpole"
        Me.checkBoxFlagpole.Size = New System.Drawing.Size(165, 17)
        Me.checkBoxFlagpole.TabIndex = 0
        Me.checkBoxFlagpole.Text = "Flagpole height of the domain"
        Me.checkBoxFlagpole.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.cartesianTabPage)
        Me.TabControl1.Controls.Add(Me.polarTabPage)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(9, 74)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(569, 406)
        Me.TabControl1.TabIndex = 66
        '
        'cartesianTabPage
        '
        Me.cartesianTabPage.Controls.Add(Me.addressButton)
        Me.cartesianTabPage.Controls.Add(Me.allCartesianActiveCheckbox)
        Me.cartesianTabPage.Controls.Add(Me.linkGoogleEarth)
        Me.cartesianTabPage.Controls.Add(Me.c_importButtonCartesian)
        Me.cartesianTabPage.Controls.Add(Me.butRemoveCartesian)
        Me.cartesianTabPage.Controls.Add(Me.butAddCartesian)
        Me.cartesianTabPage.Controls.Add(Me.cartesianGrid)
        Me.cartesianTabPage.Location = New System.Drawing.Point(4, 22)
        Me.cartesianTabPage.Name = "cartesianTabPage"
        Me.cartesianTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.cartesianTabPage.Size = New System.Drawing.Size(561, 380)
        Me.cartesianTabPage.TabIndex = 0
        Me.cartesianTabPage.Text = "Cartesian"
        Me.cartesianTabPage.UseVisualStyleBackColor = True
        '
        'allCartesianActiveCheckbox
        '
        Me.allCartesianActiveCheckbox.AutoSize = True
        Me.allCartesianActiveCheckbox.Location = New System.Drawing.Point(485, 6)
        Me.allCartesianActiveCheckbox.Name = "allCartesianActiveCheckbox"
        Me.allCartesianActiveCheckbox.Size = New System.Drawing.Size(70, 17)
        Me.allCartesianActiveCheckbox.TabIndex = 82
        Me.allCartesianActiveCheckbox.Text = "All Active"
        Me.allCartesianActiveCheckbox.UseVisualStyleBackColor = True
        '
        'linkGoogleEarth
        '
        Me.linkGoogleEarth.AutoSize = True
        Me.linkGoogleEarth.Location = New System.Drawing.Point(486, 251)
        Me.linkGoogleEarth.Name = "linkGoogleEarth"
        Me.linkGoogleEarth.Size = New System.Drawing.Size(69, 13)
        Me.linkGoogleEarth.TabIndex = 81
        Me.linkGoogleEarth.TabStop = True
        Me.linkGoogleEarth.Text = "Google Earth"
        '
        'c_importButtonCartesian
        '
        Me.c_importButtonCartesian.Location = New System.Drawing.Point(485, 133)
        Me.c_importButtonCartesian.Name = "c_importButtonCartesian"
        Me.c_importButtonCartesian.Size = New System.Drawing.Size(70, 22)
        Me.c_importButtonCartesian.TabIndex = 69
        Me.c_importButtonCartesian.Text = "Import"
        Me.c_importButtonCartesian.UseVisualStyleBackColor = True
        '
        'butRemoveCartesian
        '
        Me.butRemoveCartesian.Location = New System.Drawing.Point(485, 217)
        Me.butRemoveCartesian.Name = "butRemoveCartesian"
        Me.butRemoveCartesian.Size = New System.Drawing.Size(70, 22)
        Me.butRemoveCartesian.TabIndex = 68
        Me.butRemoveCartesian.Text = "Delete"
        Me.butRemoveCartesian.UseVisualStyleBackColor = True
        '
        'butAddCartesian
        '
        Me.butAddCartesian.Location = New System.Drawing.Point(485, 161)
        Me.butAddCartesian.Name = "butAddCartesian"
        Me.butAddCartesian.Size = New System.Drawing.Size(70, 22)
        Me.butAddCartesian.TabIndex = 67
        Me.butAddCartesian.Text = "Add"
        Me.butAddCartesian.UseVisualStyleBackColor = True
        '
        'cartesianGrid
        '
        Me.cartesianGrid.AllowUserToAddRows = False
        Me.cartesianGrid.AllowUserToDeleteRows = False
        Me.cartesianGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cartesianGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.cartesianGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.columnZ, Me.columnZFlagPole, Me.ActiveColumn})
        Me.cartesianGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.cartesianGrid.Location = New System.Drawing.Point(6, 6)
        Me.cartesianGrid.Name = "cartesianGrid"
        Me.cartesianGrid.RowHeadersVisible = False
        Me.cartesianGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.cartesianGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.cartesianGrid.Size = New System.Drawing.Size(473, 368)
        Me.cartesianGrid.TabIndex = 66
        '
        'Column1
        '
        Me.Column1.HeaderText = "Grid ID"
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Column2
        '
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column2.HeaderText = "X"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 75
        '
        'Column3
        '
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column3.HeaderText = "Y"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 75
        '
        'columnZ
        '
        DataGridViewCellStyle8.Format = "N1"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.columnZ.DefaultCellStyle = DataGridViewCellStyle8
        Me.columnZ.HeaderText = "Z"
        Me.columnZ.Name = "columnZ"
        Me.columnZ.Width = 75
        '
        'columnZFlagPole
        '
        Me.columnZFlagPole.HeaderText = "Z-Flag"
        Me.columnZFlagPole.Name = "columnZFlagPole"
        Me.columnZFlagPole.Width = 75
        '
        'ActiveColumn
        '
        Me.ActiveColumn.HeaderText = "Active"
        Me.ActiveColumn.Name = "ActiveColumn"
        Me.ActiveColumn.Width = 50
        '
        'polarTabPage
        '
        Me.polarTabPage.Controls.Add(Me.allPolarActiveCheckbox)
        Me.polarTabPage.Controls.Add(Me.btnDeletePolar)
        Me.polarTabPage.Controls.Add(Me.btnAddPolar)
        Me.polarTabPage.Controls.Add(Me.polarGrid)
        Me.polarTabPage.Location = New System.Drawing.Point(4, 22)
        Me.polarTabPage.Name = "polarTabPage"
        Me.polarTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.polarTabPage.Size = New System.Drawing.Size(561, 380)
        Me.polarTabPage.TabIndex = 1
        Me.polarTabPage.Text = "Polar"
        Me.polarTabPage.UseVisualStyleBackColor = True
        '
        'allPolarActiveCheckbox
        '
        Me.allPolarActiveCheckbox.AutoSize = True
        Me.allPolarActiveCheckbox.Location = New System.Drawing.Point(485, 6)
        Me.allPolarActiveCheckbox.Name = "allPolarActiveCheckbox"
        Me.allPolarActiveCheckbox.Size = New System.Drawing.Size(70, 17)
        Me.allPolarActiveCheckbox.TabIndex = 83
        Me.allPolarActiveCheckbox.Text = "All Active"
        Me.allPolarActiveCheckbox.UseVisualStyleBackColor = True
        '
        'btnDeletePolar
        '
        Me.btnDeletePolar.Location = New System.Drawing.Point(485, 194)
        Me.btnDeletePolar.Name = "btnDeletePolar"
        Me.btnDeletePolar.Size = New System.Drawing.Size(70, 22)
        Me.btnDeletePolar.TabIndex = 70
        Me.btnDeletePolar.Text = "Delete"
        Me.btnDeletePolar.UseVisualStyleBackColor = True
        '
        'btnAddPolar
        '
        Me.btnAddPolar.Location = New System.Drawing.Point(485, 166)
        Me.btnAddPolar.Name = "btnAddPolar"
        Me.btnAddPolar.Size = New System.Drawing.Size(70, 22)
        Me.btnAddPolar.TabIndex = 69
        Me.btnAddPolar.Text = "Add"
        Me.btnAddPolar.UseVisualStyleBackColor = True
        '
        'polarGrid
        '
        Me.polarGrid.AllowUserToAddRows = False
        Me.polarGrid.AllowUserToDeleteRows = False
        Me.polarGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.polarGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sourceIdColumn, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.columnZPolar, Me.DataGridViewTextBoxColumn4, Me.polarActiveColumn})
        Me.polarGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.polarGrid.Location = New System.Drawing.Point(6, 6)
        Me.polarGrid.Name = "polarGrid"
        Me.polarGrid.RowHeadersVisible = False
        Me.polarGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.polarGrid.Size = New System.Drawing.Size(473, 367)
        Me.polarGrid.TabIndex = 67
        '
        'sourceIdColumn
        '
        Me.sourceIdColumn.HeaderText = "Source ID"
        Me.sourceIdColumn.Name = "sourceIdColumn"
        Me.sourceIdColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sourceIdColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Radius"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 75
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Theta"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'columnZPolar
        '
        Me.columnZPolar.HeaderText = "Z"
        Me.columnZPolar.Name = "columnZPolar"
        Me.columnZPolar.Width = 75
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Z-Flag"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 75
        '
        'polarActiveColumn
        '
        Me.polarActiveColumn.HeaderText = "Active"
        Me.polarActiveColumn.Name = "polarActiveColumn"
        Me.polarActiveColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.polarActiveColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.polarActiveColumn.Width = 50
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.viewSbInGoogleEarth)
        Me.TabPage3.Controls.Add(Me.allSbActiveCheckbox)
        Me.TabPage3.Controls.Add(Me.btnImportSB)
        Me.TabPage3.Controls.Add(Me.btnDeleteSB)
        Me.TabPage3.Controls.Add(Me.btnAddSB)
        Me.TabPage3.Controls.Add(Me.siteBoundaryGrid)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(561, 380)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Site Boundary"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'viewSbInGoogleEarth
        '
        Me.viewSbInGoogleEarth.AutoSize = True
        Me.viewSbInGoogleEarth.Location = New System.Drawing.Point(489, 206)
        Me.viewSbInGoogleEarth.Name = "viewSbInGoogleEarth"
        Me.viewSbInGoogleEarth.Size = New System.Drawing.Size(69, 13)
        Me.viewSbInGoogleEarth.TabIndex = 82
        Me.viewSbInGoogleEarth.TabStop = True
        Me.viewSbInGoogleEarth.Text = "Google Earth"
        '
        'allSbActiveCheckbox
        '
        Me.allSbActiveCheckbox.AutoSize = True
        Me.allSbActiveCheckbox.Location = New System.Drawing.Point(488, 6)
        Me.allSbActiveCheckbox.Name = "allSbActiveCheckbox"
        Me.allSbActiveCheckbox.Size = New System.Drawing.Size(70, 17)
        Me.allSbActiveCheckbox.TabIndex = 74
        Me.allSbActiveCheckbox.Text = "All Active"
        Me.allSbActiveCheckbox.UseVisualStyleBackColor = True
        '
        'btnImportSB
        '
        Me.btnImportSB.Location = New System.Drawing.Point(488, 125)
        Me.btnImportSB.Name = "btnImportSB"
        Me.btnImportSB.Size = New System.Drawing.Size(70, 22)
        Me.btnImportSB.TabIndex = 73
        Me.btnImportSB.Text = "Import"
        Me.btnImportSB.UseVisualStyleBackColor = True
        '
        'btnDeleteSB
        '
        Me.btnDeleteSB.Location = New System.Drawing.Point(488, 181)
        Me.btnDeleteSB.Name = "btnDeleteSB"
        Me.btnDeleteSB.Size = New System.Drawing.Size(70, 22)
        Me.btnDeleteSB.TabIndex = 72
        Me.btnDeleteSB.Text = "Delete"
        Me.btnDeleteSB.UseVisualStyleBackColor = True
        '
        'btnAddSB
        '
        Me.btnAddSB.Location = New System.Drawing.Point(488, 153)
        Me.btnAddSB.Name = "btnAddSB"
        Me.btnAddSB.Size = New System.Drawing.Size(70, 22)
        Me.btnAddSB.TabIndex = 71
        Me.btnAddSB.Text = "Add"
        Me.btnAddSB.UseVisualStyleBackColor = True
        '
        'siteBoundaryGrid
        '
        Me.siteBoundaryGrid.AllowUserToAddRows = False
        Me.siteBoundaryGrid.AllowUserToDeleteRows = False
        Me.siteBoundaryGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.siteBoundaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.siteBoundaryGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.columnZSB, Me.DataGridViewTextBoxColumn7, Me.sbActiveColumn})
        Me.siteBoundaryGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.siteBoundaryGrid.Location = New System.Drawing.Point(6, 6)
        Me.siteBoundaryGrid.Name = "siteBoundaryGrid"
        Me.siteBoundaryGrid.RowHeadersVisible = False
        Me.siteBoundaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.siteBoundaryGrid.Size = New System.Drawing.Size(476, 368)
        Me.siteBoundaryGrid.TabIndex = 67
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "SB ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "X"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 75
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Y"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 75
        '
        'columnZSB
        '
        Me.columnZSB.HeaderText = "Z"
        Me.columnZSB.Name = "columnZSB"
        Me.columnZSB.Width = 75
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Z-Flag"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 75
        '
        'sbActiveColumn
        '
        Me.sbActiveColumn.HeaderText = "Active"
        Me.sbActiveColumn.Name = "sbActiveColumn"
        Me.sbActiveColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.sbActiveColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.sbActiveColumn.Width = 50
        '
        'addressButton
        '
        Me.addressButton.Location = New System.Drawing.Point(485, 189)
        Me.addressButton.Name = "addressButton"
        Me.addressButton.Size = New System.Drawing.Size(70, 22)
        Me.addressButton.TabIndex = 83
        Me.addressButton.Text = "Address"
        Me.addressButton.UseVisualStyleBackColor = True
        '
        'DiscreteReceptorsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "DiscreteReceptorsControl"
        Me.Size = New System.Drawing.Size(581, 483)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.flagPoleHeightNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.cartesianTabPage.ResumeLayout(False)
        Me.cartesianTabPage.PerformLayout()
        CType(Me.cartesianGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.polarTabPage.ResumeLayout(False)
        Me.polarTabPage.PerformLayout()
        CType(Me.polarGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.siteBoundaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents checkBoxFlagpole As System.Windows.Forms.CheckBox
    Friend WithEvents flagPoleHeightNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents cartesianTabPage As System.Windows.Forms.TabPage
    Friend WithEvents c_importButtonCartesian As System.Windows.Forms.Button
    Friend WithEvents butRemoveCartesian As System.Windows.Forms.Button
    Friend WithEvents butAddCartesian As System.Windows.Forms.Button
    Friend WithEvents cartesianGrid As System.Windows.Forms.DataGridView
    Friend WithEvents polarTabPage As System.Windows.Forms.TabPage
    Friend WithEvents btnDeletePolar As System.Windows.Forms.Button
    Friend WithEvents btnAddPolar As System.Windows.Forms.Button
    Friend WithEvents polarGrid As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents siteBoundaryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteSB As System.Windows.Forms.Button
    Friend WithEvents btnAddSB As System.Windows.Forms.Button
    Friend WithEvents btnImportSB As System.Windows.Forms.Button
    Friend WithEvents linkGoogleEarth As System.Windows.Forms.LinkLabel
    Friend WithEvents allCartesianActiveCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents allPolarActiveCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents allSbActiveCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents viewSbInGoogleEarth As System.Windows.Forms.LinkLabel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnZFlagPole As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ActiveColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents sourceIdColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnZPolar As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents polarActiveColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents columnZSB As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sbActiveColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents addressButton As System.Windows.Forms.Button
End Class
