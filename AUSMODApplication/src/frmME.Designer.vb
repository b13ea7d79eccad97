<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmME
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
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmME))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.GBoxAMOD = New System.Windows.Forms.GroupBox()
        Me.editProfileBtn = New System.Windows.Forms.Button()
        Me.editSurfaceBtn = New System.Windows.Forms.Button()
        Me.dayRangeCheckBox = New System.Windows.Forms.CheckBox()
        Me.windSpeedCategoriesCheckBox = New System.Windows.Forms.CheckBox()
        Me.windSpeedCategoriesGroupBox = New System.Windows.Forms.GroupBox()
        Me.windSpeedCategoriesDataGrid = New System.Windows.Forms.DataGridView()
        Me.label = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.speedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.speedModifiedColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dayRangeGroupBox = New System.Windows.Forms.GroupBox()
        Me.addRayRangeButton = New System.Windows.Forms.Button()
        Me.deleteDayRangeButton = New System.Windows.Forms.Button()
        Me.dayRangeDataGrid = New System.Windows.Forms.DataGridView()
        Me.startDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.startMonth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.endDay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.endMonth = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.processMetDataBtn = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkPeriod = New System.Windows.Forms.RadioButton()
        Me.gBoxPeriod = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DTPEnd = New System.Windows.Forms.DateTimePicker()
        Me.DTPStart = New System.Windows.Forms.DateTimePicker()
        Me.optRunPeriod = New System.Windows.Forms.RadioButton()
        Me.nonSequentialCheckbox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.baseElevationNumeric = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.upperairStationNameText = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.upperairStationNumberText = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.surfaceStationNameText = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.surfaceStationYearNumeric = New System.Windows.Forms.NumericUpDown()
        Me.surfaceStationNumberText = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.viewProfileBtn = New System.Windows.Forms.Button()
        Me.profileFileTextbox = New System.Windows.Forms.TextBox()
        Me.loadProfileBtn = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.viewSurfaceBtn = New System.Windows.Forms.Button()
        Me.surfaceFileTextbox = New System.Windows.Forms.TextBox()
        Me.loadSurfaceBtn = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbtnScalar = New System.Windows.Forms.RadioButton()
        Me.rbtnVector = New System.Windows.Forms.RadioButton()
        Me.GBoxAMOD.SuspendLayout()
        Me.windSpeedCategoriesGroupBox.SuspendLayout()
        CType(Me.windSpeedCategoriesDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dayRangeGroupBox.SuspendLayout()
        CType(Me.dayRangeDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.gBoxPeriod.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.baseElevationNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.surfaceStationYearNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(773, 566)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 40)
        Me.ButNo.TabIndex = 17
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(835, 566)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 16
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'GBoxAMOD
        '
        Me.GBoxAMOD.Controls.Add(Me.editProfileBtn)
        Me.GBoxAMOD.Controls.Add(Me.editSurfaceBtn)
        Me.GBoxAMOD.Controls.Add(Me.dayRangeCheckBox)
        Me.GBoxAMOD.Controls.Add(Me.windSpeedCategoriesCheckBox)
        Me.GBoxAMOD.Controls.Add(Me.windSpeedCategoriesGroupBox)
        Me.GBoxAMOD.Controls.Add(Me.dayRangeGroupBox)
        Me.GBoxAMOD.Controls.Add(Me.processMetDataBtn)
        Me.GBoxAMOD.Controls.Add(Me.GroupBox2)
        Me.GBoxAMOD.Controls.Add(Me.nonSequentialCheckbox)
        Me.GBoxAMOD.Controls.Add(Me.GroupBox3)
        Me.GBoxAMOD.Controls.Add(Me.viewProfileBtn)
        Me.GBoxAMOD.Controls.Add(Me.profileFileTextbox)
        Me.GBoxAMOD.Controls.Add(Me.loadProfileBtn)
        Me.GBoxAMOD.Controls.Add(Me.Label2)
        Me.GBoxAMOD.Controls.Add(Me.viewSurfaceBtn)
        Me.GBoxAMOD.Controls.Add(Me.surfaceFileTextbox)
        Me.GBoxAMOD.Controls.Add(Me.loadSurfaceBtn)
        Me.GBoxAMOD.Controls.Add(Me.Label1)
        Me.GBoxAMOD.Location = New System.Drawing.Point(194, 12)
        Me.GBoxAMOD.Name = "GBoxAMOD"
        Me.GBoxAMOD.Size = New System.Drawing.Size(696, 548)
        Me.GBoxAMOD.TabIndex = 20
        Me.GBoxAMOD.TabStop = False
        Me.GBoxAMOD.Text = "AERMOD MetFiles"
        '
        'editProfileBtn
        '
        Me.editProfileBtn.Location = New System.Drawing.Point(468, 61)
        Me.editProfileBtn.Name = "editProfileBtn"
        Me.editProfileBtn.Size = New System.Drawing.Size(39, 25)
        Me.editProfileBtn.TabIndex = 66
        Me.editProfileBtn.Text = "Edit"
        Me.editProfileBtn.UseVisualStyleBackColor = True
        '
        'editSurfaceBtn
        '
        Me.editSurfaceBtn.Location = New System.Drawing.Point(468, 25)
        Me.editSurfaceBtn.Name = "editSurfaceBtn"
        Me.editSurfaceBtn.Size = New System.Drawing.Size(39, 25)
        Me.editSurfaceBtn.TabIndex = 65
        Me.editSurfaceBtn.Text = "Edit"
        Me.editSurfaceBtn.UseVisualStyleBackColor = True
        '
        'dayRangeCheckBox
        '
        Me.dayRangeCheckBox.AutoSize = True
        Me.dayRangeCheckBox.Checked = True
        Me.dayRangeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.dayRangeCheckBox.Location = New System.Drawing.Point(72, 362)
        Me.dayRangeCheckBox.Name = "dayRangeCheckBox"
        Me.dayRangeCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.dayRangeCheckBox.TabIndex = 63
        Me.dayRangeCheckBox.UseVisualStyleBackColor = True
        '
        'windSpeedCategoriesCheckBox
        '
        Me.windSpeedCategoriesCheckBox.AutoSize = True
        Me.windSpeedCategoriesCheckBox.Location = New System.Drawing.Point(414, 362)
        Me.windSpeedCategoriesCheckBox.Name = "windSpeedCategoriesCheckBox"
        Me.windSpeedCategoriesCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.windSpeedCategoriesCheckBox.TabIndex = 64
        Me.windSpeedCategoriesCheckBox.UseVisualStyleBackColor = True
        '
        'windSpeedCategoriesGroupBox
        '
        Me.windSpeedCategoriesGroupBox.Controls.Add(Me.windSpeedCategoriesDataGrid)
        Me.windSpeedCategoriesGroupBox.Location = New System.Drawing.Point(290, 361)
        Me.windSpeedCategoriesGroupBox.Name = "windSpeedCategoriesGroupBox"
        Me.windSpeedCategoriesGroupBox.Size = New System.Drawing.Size(400, 181)
        Me.windSpeedCategoriesGroupBox.TabIndex = 13
        Me.windSpeedCategoriesGroupBox.TabStop = False
        Me.windSpeedCategoriesGroupBox.Text = "Wind Speed Categories"
        '
        'windSpeedCategoriesDataGrid
        '
        Me.windSpeedCategoriesDataGrid.AllowUserToAddRows = False
        Me.windSpeedCategoriesDataGrid.AllowUserToDeleteRows = False
        Me.windSpeedCategoriesDataGrid.AllowUserToResizeColumns = False
        Me.windSpeedCategoriesDataGrid.AllowUserToResizeRows = False
        Me.windSpeedCategoriesDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.windSpeedCategoriesDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.label, Me.speedColumn, Me.speedModifiedColumn})
        Me.windSpeedCategoriesDataGrid.Location = New System.Drawing.Point(7, 20)
        Me.windSpeedCategoriesDataGrid.Name = "windSpeedCategoriesDataGrid"
        Me.windSpeedCategoriesDataGrid.Size = New System.Drawing.Size(387, 155)
        Me.windSpeedCategoriesDataGrid.TabIndex = 0
        '
        'label
        '
        Me.label.HeaderText = "Category"
        Me.label.Name = "label"
        Me.label.ReadOnly = True
        '
        'speedColumn
        '
        Me.speedColumn.HeaderText = "Default Speed (m/s)"
        Me.speedColumn.Name = "speedColumn"
        Me.speedColumn.ReadOnly = True
        Me.speedColumn.Width = 115
        '
        'speedModifiedColumn
        '
        Me.speedModifiedColumn.HeaderText = "Modified Speed (m/s)"
        Me.speedModifiedColumn.Name = "speedModifiedColumn"
        Me.speedModifiedColumn.Width = 115
        '
        'dayRangeGroupBox
        '
        Me.dayRangeGroupBox.Controls.Add(Me.addRayRangeButton)
        Me.dayRangeGroupBox.Controls.Add(Me.deleteDayRangeButton)
        Me.dayRangeGroupBox.Controls.Add(Me.dayRangeDataGrid)
        Me.dayRangeGroupBox.Location = New System.Drawing.Point(6, 361)
        Me.dayRangeGroupBox.Name = "dayRangeGroupBox"
        Me.dayRangeGroupBox.Size = New System.Drawing.Size(278, 181)
        Me.dayRangeGroupBox.TabIndex = 12
        Me.dayRangeGroupBox.TabStop = False
        Me.dayRangeGroupBox.Text = "Day Range"
        '
        'addRayRangeButton
        '
        Me.addRayRangeButton.Location = New System.Drawing.Point(6, 153)
        Me.addRayRangeButton.Name = "addRayRangeButton"
        Me.addRayRangeButton.Size = New System.Drawing.Size(58, 22)
        Me.addRayRangeButton.TabIndex = 61
        Me.addRayRangeButton.Text = "Add"
        Me.addRayRangeButton.UseVisualStyleBackColor = True
        '
        'deleteDayRangeButton
        '
        Me.deleteDayRangeButton.Location = New System.Drawing.Point(70, 153)
        Me.deleteDayRangeButton.Name = "deleteDayRangeButton"
        Me.deleteDayRangeButton.Size = New System.Drawing.Size(58, 22)
        Me.deleteDayRangeButton.TabIndex = 62
        Me.deleteDayRangeButton.Text = "Delete"
        Me.deleteDayRangeButton.UseVisualStyleBackColor = True
        '
        'dayRangeDataGrid
        '
        Me.dayRangeDataGrid.AllowUserToAddRows = False
        Me.dayRangeDataGrid.AllowUserToDeleteRows = False
        Me.dayRangeDataGrid.AllowUserToResizeColumns = False
        Me.dayRangeDataGrid.AllowUserToResizeRows = False
        Me.dayRangeDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dayRangeDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.startDay, Me.startMonth, Me.endDay, Me.endMonth})
        Me.dayRangeDataGrid.Location = New System.Drawing.Point(6, 20)
        Me.dayRangeDataGrid.MultiSelect = False
        Me.dayRangeDataGrid.Name = "dayRangeDataGrid"
        Me.dayRangeDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dayRangeDataGrid.Size = New System.Drawing.Size(264, 126)
        Me.dayRangeDataGrid.TabIndex = 0
        '
        'startDay
        '
        DataGridViewCellStyle15.Format = "N0"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.startDay.DefaultCellStyle = DataGridViewCellStyle15
        Me.startDay.HeaderText = "Start Day"
        Me.startDay.Name = "startDay"
        Me.startDay.Width = 50
        '
        'startMonth
        '
        DataGridViewCellStyle16.Format = "N0"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.startMonth.DefaultCellStyle = DataGridViewCellStyle16
        Me.startMonth.HeaderText = "Start Month"
        Me.startMonth.Name = "startMonth"
        Me.startMonth.Width = 50
        '
        'endDay
        '
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.endDay.DefaultCellStyle = DataGridViewCellStyle17
        Me.endDay.HeaderText = "End Day"
        Me.endDay.Name = "endDay"
        Me.endDay.Width = 50
        '
        'endMonth
        '
        DataGridViewCellStyle18.Format = "N0"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.endMonth.DefaultCellStyle = DataGridViewCellStyle18
        Me.endMonth.HeaderText = "End Month"
        Me.endMonth.Name = "endMonth"
        Me.endMonth.Width = 50
        '
        'processMetDataBtn
        '
        Me.processMetDataBtn.Location = New System.Drawing.Point(513, 25)
        Me.processMetDataBtn.Name = "processMetDataBtn"
        Me.processMetDataBtn.Size = New System.Drawing.Size(61, 61)
        Me.processMetDataBtn.TabIndex = 11
        Me.processMetDataBtn.Text = "Wind Roses"
        Me.processMetDataBtn.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkPeriod)
        Me.GroupBox2.Controls.Add(Me.gBoxPeriod)
        Me.GroupBox2.Controls.Add(Me.optRunPeriod)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 280)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(684, 75)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Modelling Period"
        '
        'chkPeriod
        '
        Me.chkPeriod.AutoSize = True
        Me.chkPeriod.Location = New System.Drawing.Point(16, 49)
        Me.chkPeriod.Name = "chkPeriod"
        Me.chkPeriod.Size = New System.Drawing.Size(93, 17)
        Me.chkPeriod.TabIndex = 3
        Me.chkPeriod.TabStop = True
        Me.chkPeriod.Text = "Specify Period"
        Me.chkPeriod.UseVisualStyleBackColor = True
        '
        'gBoxPeriod
        '
        Me.gBoxPeriod.Controls.Add(Me.Label11)
        Me.gBoxPeriod.Controls.Add(Me.Label12)
        Me.gBoxPeriod.Controls.Add(Me.DTPEnd)
        Me.gBoxPeriod.Controls.Add(Me.DTPStart)
        Me.gBoxPeriod.Location = New System.Drawing.Point(178, 9)
        Me.gBoxPeriod.Name = "gBoxPeriod"
        Me.gBoxPeriod.Size = New System.Drawing.Size(323, 59)
        Me.gBoxPeriod.TabIndex = 2
        Me.gBoxPeriod.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(174, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(26, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "End"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(17, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Start"
        '
        'DTPEnd
        '
        Me.DTPEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPEnd.Location = New System.Drawing.Point(166, 33)
        Me.DTPEnd.Name = "DTPEnd"
        Me.DTPEnd.Size = New System.Drawing.Size(125, 20)
        Me.DTPEnd.TabIndex = 1
        '
        'DTPStart
        '
        Me.DTPStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPStart.Location = New System.Drawing.Point(14, 33)
        Me.DTPStart.Name = "DTPStart"
        Me.DTPStart.Size = New System.Drawing.Size(125, 20)
        Me.DTPStart.TabIndex = 0
        '
        'optRunPeriod
        '
        Me.optRunPeriod.AutoSize = True
        Me.optRunPeriod.Checked = True
        Me.optRunPeriod.Location = New System.Drawing.Point(16, 26)
        Me.optRunPeriod.Name = "optRunPeriod"
        Me.optRunPeriod.Size = New System.Drawing.Size(143, 17)
        Me.optRunPeriod.TabIndex = 0
        Me.optRunPeriod.TabStop = True
        Me.optRunPeriod.Text = "Run all periods in MetFile"
        Me.optRunPeriod.UseVisualStyleBackColor = True
        '
        'nonSequentialCheckbox
        '
        Me.nonSequentialCheckbox.AutoSize = True
        Me.nonSequentialCheckbox.Checked = True
        Me.nonSequentialCheckbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.nonSequentialCheckbox.Location = New System.Drawing.Point(135, 90)
        Me.nonSequentialCheckbox.Name = "nonSequentialCheckbox"
        Me.nonSequentialCheckbox.Size = New System.Drawing.Size(141, 17)
        Me.nonSequentialCheckbox.TabIndex = 9
        Me.nonSequentialCheckbox.Text = "Non sequential met data"
        Me.nonSequentialCheckbox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.baseElevationNumeric)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(684, 169)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Met Station Information"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(297, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "metres"
        '
        'baseElevationNumeric
        '
        Me.baseElevationNumeric.Location = New System.Drawing.Point(203, 21)
        Me.baseElevationNumeric.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.baseElevationNumeric.Name = "baseElevationNumeric"
        Me.baseElevationNumeric.Size = New System.Drawing.Size(88, 20)
        Me.baseElevationNumeric.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.upperairStationNameText)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.upperairStationNumberText)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(649, 52)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Upperair Station"
        '
        'upperairStationNameText
        '
        Me.upperairStationNameText.Location = New System.Drawing.Point(320, 16)
        Me.upperairStationNameText.Name = "upperairStationNameText"
        Me.upperairStationNameText.Size = New System.Drawing.Size(185, 20)
        Me.upperairStationNameText.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(231, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(74, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Station Name:"
        '
        'upperairStationNumberText
        '
        Me.upperairStationNumberText.Location = New System.Drawing.Point(101, 16)
        Me.upperairStationNumberText.Name = "upperairStationNumberText"
        Me.upperairStationNumberText.Size = New System.Drawing.Size(120, 20)
        Me.upperairStationNumberText.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Station Number:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.surfaceStationNameText)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.surfaceStationYearNumeric)
        Me.GroupBox4.Controls.Add(Me.surfaceStationNumberText)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 47)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(647, 50)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Surface Station"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(519, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Year"
        '
        'surfaceStationNameText
        '
        Me.surfaceStationNameText.Location = New System.Drawing.Point(318, 19)
        Me.surfaceStationNameText.Name = "surfaceStationNameText"
        Me.surfaceStationNameText.Size = New System.Drawing.Size(187, 20)
        Me.surfaceStationNameText.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(229, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Station Name:"
        '
        'surfaceStationYearNumeric
        '
        Me.surfaceStationYearNumeric.Location = New System.Drawing.Point(563, 20)
        Me.surfaceStationYearNumeric.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.surfaceStationYearNumeric.Name = "surfaceStationYearNumeric"
        Me.surfaceStationYearNumeric.Size = New System.Drawing.Size(56, 20)
        Me.surfaceStationYearNumeric.TabIndex = 4
        '
        'surfaceStationNumberText
        '
        Me.surfaceStationNumberText.Location = New System.Drawing.Point(99, 19)
        Me.surfaceStationNumberText.Name = "surfaceStationNumberText"
        Me.surfaceStationNumberText.Size = New System.Drawing.Size(120, 20)
        Me.surfaceStationNumberText.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Station Number:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(30, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(158, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Base Elevation of Anemometer :"
        '
        'viewProfileBtn
        '
        Me.viewProfileBtn.Location = New System.Drawing.Point(423, 61)
        Me.viewProfileBtn.Name = "viewProfileBtn"
        Me.viewProfileBtn.Size = New System.Drawing.Size(39, 25)
        Me.viewProfileBtn.TabIndex = 7
        Me.viewProfileBtn.Text = "View"
        Me.viewProfileBtn.UseVisualStyleBackColor = True
        '
        'profileFileTextbox
        '
        Me.profileFileTextbox.Location = New System.Drawing.Point(135, 64)
        Me.profileFileTextbox.Name = "profileFileTextbox"
        Me.profileFileTextbox.Size = New System.Drawing.Size(283, 20)
        Me.profileFileTextbox.TabIndex = 6
        '
        'loadProfileBtn
        '
        Me.loadProfileBtn.Location = New System.Drawing.Point(90, 61)
        Me.loadProfileBtn.Name = "loadProfileBtn"
        Me.loadProfileBtn.Size = New System.Drawing.Size(39, 25)
        Me.loadProfileBtn.TabIndex = 5
        Me.loadProfileBtn.Text = "Load"
        Me.loadProfileBtn.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Profile File"
        '
        'viewSurfaceBtn
        '
        Me.viewSurfaceBtn.Location = New System.Drawing.Point(423, 25)
        Me.viewSurfaceBtn.Name = "viewSurfaceBtn"
        Me.viewSurfaceBtn.Size = New System.Drawing.Size(39, 25)
        Me.viewSurfaceBtn.TabIndex = 3
        Me.viewSurfaceBtn.Text = "View"
        Me.viewSurfaceBtn.UseVisualStyleBackColor = True
        '
        'surfaceFileTextbox
        '
        Me.surfaceFileTextbox.Location = New System.Drawing.Point(135, 28)
        Me.surfaceFileTextbox.Name = "surfaceFileTextbox"
        Me.surfaceFileTextbox.Size = New System.Drawing.Size(283, 20)
        Me.surfaceFileTextbox.TabIndex = 2
        '
        'loadSurfaceBtn
        '
        Me.loadSurfaceBtn.Location = New System.Drawing.Point(90, 25)
        Me.loadSurfaceBtn.Name = "loadSurfaceBtn"
        Me.loadSurfaceBtn.Size = New System.Drawing.Size(39, 25)
        Me.loadSurfaceBtn.TabIndex = 1
        Me.loadSurfaceBtn.Text = "Load"
        Me.loadSurfaceBtn.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Surface File"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(2, 479)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 481)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(194, 574)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(364, 25)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Hint :Contact norvaTec Consultancy to get done metfiles for your domain"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbtnVector)
        Me.GroupBox5.Controls.Add(Me.rbtnScalar)
        Me.GroupBox5.Location = New System.Drawing.Point(355, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 42)
        Me.GroupBox5.TabIndex = 67
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Wind Averaging"
        '
        'rbtnScalar
        '
        Me.rbtnScalar.AutoSize = True
        Me.rbtnScalar.Checked = True
        Me.rbtnScalar.Location = New System.Drawing.Point(6, 17)
        Me.rbtnScalar.Name = "rbtnScalar"
        Me.rbtnScalar.Size = New System.Drawing.Size(55, 17)
        Me.rbtnScalar.TabIndex = 1
        Me.rbtnScalar.Text = "Scalar"
        Me.rbtnScalar.UseVisualStyleBackColor = True
        '
        'rbtnVector
        '
        Me.rbtnVector.AutoSize = True
        Me.rbtnVector.Location = New System.Drawing.Point(71, 17)
        Me.rbtnVector.Name = "rbtnVector"
        Me.rbtnVector.Size = New System.Drawing.Size(56, 17)
        Me.rbtnVector.TabIndex = 2
        Me.rbtnVector.Text = "Vector"
        Me.rbtnVector.UseVisualStyleBackColor = True
        '
        'frmME
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(902, 611)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GBoxAMOD)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.HelpButton = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmME"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Input Meteorological Information"
        Me.GBoxAMOD.ResumeLayout(False)
        Me.GBoxAMOD.PerformLayout()
        Me.windSpeedCategoriesGroupBox.ResumeLayout(False)
        CType(Me.windSpeedCategoriesDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dayRangeGroupBox.ResumeLayout(False)
        CType(Me.dayRangeDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gBoxPeriod.ResumeLayout(False)
        Me.gBoxPeriod.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.baseElevationNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.surfaceStationYearNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GBoxAMOD As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents surfaceStationNameText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents surfaceStationNumberText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents viewProfileBtn As System.Windows.Forms.Button
    Friend WithEvents profileFileTextbox As System.Windows.Forms.TextBox
    Friend WithEvents loadProfileBtn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents viewSurfaceBtn As System.Windows.Forms.Button
    Friend WithEvents surfaceFileTextbox As System.Windows.Forms.TextBox
    Friend WithEvents loadSurfaceBtn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nonSequentialCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents upperairStationNameText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents upperairStationNumberText As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents surfaceStationYearNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents baseElevationNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents gBoxPeriod As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DTPEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents optRunPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents processMetDataBtn As System.Windows.Forms.Button
    Friend WithEvents windSpeedCategoriesGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents dayRangeGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents dayRangeDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents windSpeedCategoriesDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents addRayRangeButton As System.Windows.Forms.Button
    Friend WithEvents deleteDayRangeButton As System.Windows.Forms.Button
    Friend WithEvents label As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents speedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents speedModifiedColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents windSpeedCategoriesCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents dayRangeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents startDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents startMonth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents endDay As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents endMonth As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents editProfileBtn As System.Windows.Forms.Button
    Friend WithEvents editSurfaceBtn As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnVector As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnScalar As System.Windows.Forms.RadioButton
End Class
