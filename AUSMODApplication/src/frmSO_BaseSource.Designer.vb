<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_BaseSource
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_BaseSource))
        Me.srcIdGroupBox = New System.Windows.Forms.GroupBox()
        Me.txtSID = New System.Windows.Forms.TextBox()
        Me.sourceCoordsGroup = New System.Windows.Forms.GroupBox()
        Me.numZ = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.depositionGroup = New System.Windows.Forms.GroupBox()
        Me.btnPSD = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.importSourcesButton = New System.Windows.Forms.Button()
        Me.butRemoveSrc = New System.Windows.Forms.Button()
        Me.butAddSrc = New System.Windows.Forms.Button()
        Me.ListPSources = New System.Windows.Forms.ListBox()
        Me.numSourcesText = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.emissionRatesGroup = New System.Windows.Forms.GroupBox()
        Me.c_distributeProfileBtn = New System.Windows.Forms.Button()
        Me.emissionRateUnit = New System.Windows.Forms.Label()
        Me.numConstantFactor = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ProfileTypeCombo = New System.Windows.Forms.ComboBox()
        Me.EmissionTab = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.hourOfDayAllSameBtn = New System.Windows.Forms.Button()
        Me.DGViewHDay = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.hourAndSeasonAllSameBtn = New System.Windows.Forms.Button()
        Me.DGViewHSeason = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Winter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.monthAllSameBtn = New System.Windows.Forms.Button()
        Me.DGViewMth = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.hourAndWindCatAllSameBtn = New System.Windows.Forms.Button()
        Me.DGridViewWcat = New System.Windows.Forms.DataGridView()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.hourDayOfWeekAllSameBtn = New System.Windows.Forms.Button()
        Me.DGHourDayOfWeek = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tuesday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Wednesday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thursday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Friday = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkVrbE = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.commentTextBox = New System.Windows.Forms.TextBox()
        Me.srcIdGroupBox.SuspendLayout()
        Me.sourceCoordsGroup.SuspendLayout()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.depositionGroup.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.emissionRatesGroup.SuspendLayout()
        CType(Me.numConstantFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EmissionTab.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGViewHDay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGViewHSeason, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.DGViewMth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.DGridViewWcat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.DGHourDayOfWeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'srcIdGroupBox
        '
        Me.srcIdGroupBox.Controls.Add(Me.txtSID)
        Me.srcIdGroupBox.Location = New System.Drawing.Point(419, 10)
        Me.srcIdGroupBox.Name = "srcIdGroupBox"
        Me.srcIdGroupBox.Size = New System.Drawing.Size(103, 63)
        Me.srcIdGroupBox.TabIndex = 22
        Me.srcIdGroupBox.TabStop = False
        Me.srcIdGroupBox.Text = "Source ID"
        '
        'txtSID
        '
        Me.txtSID.Location = New System.Drawing.Point(10, 37)
        Me.txtSID.MaxLength = 8
        Me.txtSID.Name = "txtSID"
        Me.txtSID.Size = New System.Drawing.Size(86, 20)
        Me.txtSID.TabIndex = 0
        '
        'sourceCoordsGroup
        '
        Me.sourceCoordsGroup.Controls.Add(Me.numZ)
        Me.sourceCoordsGroup.Controls.Add(Me.numY)
        Me.sourceCoordsGroup.Controls.Add(Me.numX)
        Me.sourceCoordsGroup.Controls.Add(Me.Label3)
        Me.sourceCoordsGroup.Controls.Add(Me.Label2)
        Me.sourceCoordsGroup.Controls.Add(Me.Label1)
        Me.sourceCoordsGroup.Location = New System.Drawing.Point(528, 10)
        Me.sourceCoordsGroup.Name = "sourceCoordsGroup"
        Me.sourceCoordsGroup.Size = New System.Drawing.Size(258, 64)
        Me.sourceCoordsGroup.TabIndex = 23
        Me.sourceCoordsGroup.TabStop = False
        Me.sourceCoordsGroup.Text = "Source Coordinates"
        Me.sourceCoordsGroup.Visible = False
        '
        'numZ
        '
        Me.numZ.DecimalPlaces = 1
        Me.numZ.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numZ.Location = New System.Drawing.Point(178, 37)
        Me.numZ.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numZ.Name = "numZ"
        Me.numZ.Size = New System.Drawing.Size(75, 20)
        Me.numZ.TabIndex = 8
        '
        'numY
        '
        Me.numY.DecimalPlaces = 1
        Me.numY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numY.Location = New System.Drawing.Point(95, 38)
        Me.numY.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numY.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(75, 20)
        Me.numY.TabIndex = 7
        '
        'numX
        '
        Me.numX.DecimalPlaces = 1
        Me.numX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numX.Location = New System.Drawing.Point(11, 38)
        Me.numX.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.numX.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(75, 20)
        Me.numX.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(175, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Z metres"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(92, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Y metres"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "X metres"
        '
        'depositionGroup
        '
        Me.depositionGroup.Controls.Add(Me.btnPSD)
        Me.depositionGroup.Location = New System.Drawing.Point(202, 313)
        Me.depositionGroup.Name = "depositionGroup"
        Me.depositionGroup.Size = New System.Drawing.Size(211, 56)
        Me.depositionGroup.TabIndex = 25
        Me.depositionGroup.TabStop = False
        Me.depositionGroup.Text = "Deposition"
        Me.depositionGroup.Visible = False
        '
        'btnPSD
        '
        Me.btnPSD.Location = New System.Drawing.Point(17, 17)
        Me.btnPSD.Name = "btnPSD"
        Me.btnPSD.Size = New System.Drawing.Size(165, 26)
        Me.btnPSD.TabIndex = 0
        Me.btnPSD.Text = "Particle Size Distribution"
        Me.btnPSD.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.importSourcesButton)
        Me.GroupBox6.Controls.Add(Me.butRemoveSrc)
        Me.GroupBox6.Controls.Add(Me.butAddSrc)
        Me.GroupBox6.Controls.Add(Me.ListPSources)
        Me.GroupBox6.Controls.Add(Me.numSourcesText)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Location = New System.Drawing.Point(202, 10)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(211, 297)
        Me.GroupBox6.TabIndex = 27
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Sources"
        '
        'importSourcesButton
        '
        Me.importSourcesButton.Location = New System.Drawing.Point(142, 265)
        Me.importSourcesButton.Name = "importSourcesButton"
        Me.importSourcesButton.Size = New System.Drawing.Size(58, 22)
        Me.importSourcesButton.TabIndex = 8
        Me.importSourcesButton.Text = "Import"
        Me.importSourcesButton.UseVisualStyleBackColor = True
        '
        'butRemoveSrc
        '
        Me.butRemoveSrc.Location = New System.Drawing.Point(142, 237)
        Me.butRemoveSrc.Name = "butRemoveSrc"
        Me.butRemoveSrc.Size = New System.Drawing.Size(58, 22)
        Me.butRemoveSrc.TabIndex = 7
        Me.butRemoveSrc.Text = "Delete"
        Me.butRemoveSrc.UseVisualStyleBackColor = True
        '
        'butAddSrc
        '
        Me.butAddSrc.Location = New System.Drawing.Point(142, 209)
        Me.butAddSrc.Name = "butAddSrc"
        Me.butAddSrc.Size = New System.Drawing.Size(58, 22)
        Me.butAddSrc.TabIndex = 5
        Me.butAddSrc.Text = "Add"
        Me.butAddSrc.UseVisualStyleBackColor = True
        '
        'ListPSources
        '
        Me.ListPSources.FormattingEnabled = True
        Me.ListPSources.Location = New System.Drawing.Point(17, 23)
        Me.ListPSources.Name = "ListPSources"
        Me.ListPSources.ScrollAlwaysVisible = True
        Me.ListPSources.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListPSources.Size = New System.Drawing.Size(119, 264)
        Me.ListPSources.TabIndex = 4
        '
        'numSourcesText
        '
        Me.numSourcesText.Enabled = False
        Me.numSourcesText.Location = New System.Drawing.Point(142, 44)
        Me.numSourcesText.Name = "numSourcesText"
        Me.numSourcesText.ReadOnly = True
        Me.numSourcesText.Size = New System.Drawing.Size(48, 20)
        Me.numSourcesText.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(142, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Total"
        '
        'emissionRatesGroup
        '
        Me.emissionRatesGroup.Controls.Add(Me.c_distributeProfileBtn)
        Me.emissionRatesGroup.Controls.Add(Me.emissionRateUnit)
        Me.emissionRatesGroup.Controls.Add(Me.numConstantFactor)
        Me.emissionRatesGroup.Controls.Add(Me.Label15)
        Me.emissionRatesGroup.Controls.Add(Me.Label14)
        Me.emissionRatesGroup.Controls.Add(Me.ProfileTypeCombo)
        Me.emissionRatesGroup.Controls.Add(Me.EmissionTab)
        Me.emissionRatesGroup.Controls.Add(Me.chkVrbE)
        Me.emissionRatesGroup.Location = New System.Drawing.Point(419, 80)
        Me.emissionRatesGroup.Name = "emissionRatesGroup"
        Me.emissionRatesGroup.Size = New System.Drawing.Size(367, 289)
        Me.emissionRatesGroup.TabIndex = 28
        Me.emissionRatesGroup.TabStop = False
        Me.emissionRatesGroup.Text = "Emission Rate/Flux"
        Me.emissionRatesGroup.Visible = False
        '
        'c_distributeProfileBtn
        '
        Me.c_distributeProfileBtn.Location = New System.Drawing.Point(256, 28)
        Me.c_distributeProfileBtn.Name = "c_distributeProfileBtn"
        Me.c_distributeProfileBtn.Size = New System.Drawing.Size(105, 23)
        Me.c_distributeProfileBtn.TabIndex = 20
        Me.c_distributeProfileBtn.Text = "Distribute Profile"
        Me.c_distributeProfileBtn.UseVisualStyleBackColor = True
        '
        'emissionRateUnit
        '
        Me.emissionRateUnit.AutoSize = True
        Me.emissionRateUnit.Location = New System.Drawing.Point(201, 31)
        Me.emissionRateUnit.Name = "emissionRateUnit"
        Me.emissionRateUnit.Size = New System.Drawing.Size(0, 13)
        Me.emissionRateUnit.TabIndex = 19
        '
        'numConstantFactor
        '
        Me.numConstantFactor.DecimalPlaces = 5
        Me.numConstantFactor.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numConstantFactor.Location = New System.Drawing.Point(109, 56)
        Me.numConstantFactor.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numConstantFactor.Name = "numConstantFactor"
        Me.numConstantFactor.Size = New System.Drawing.Size(86, 20)
        Me.numConstantFactor.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Constant Rate"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 16
        Me.Label14.Text = "Profile"
        '
        'ProfileTypeCombo
        '
        Me.ProfileTypeCombo.FormattingEnabled = True
        Me.ProfileTypeCombo.Items.AddRange(New Object() {"Constant", "Hour Of Day", "Hour and Season", "Month", "Wind Cat", "Hour and Day of Week", "Variable"})
        Me.ProfileTypeCombo.Location = New System.Drawing.Point(57, 28)
        Me.ProfileTypeCombo.Name = "ProfileTypeCombo"
        Me.ProfileTypeCombo.Size = New System.Drawing.Size(138, 21)
        Me.ProfileTypeCombo.TabIndex = 15
        '
        'EmissionTab
        '
        Me.EmissionTab.Controls.Add(Me.TabPage1)
        Me.EmissionTab.Controls.Add(Me.TabPage2)
        Me.EmissionTab.Controls.Add(Me.TabPage3)
        Me.EmissionTab.Controls.Add(Me.TabPage4)
        Me.EmissionTab.Controls.Add(Me.TabPage5)
        Me.EmissionTab.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.EmissionTab.Location = New System.Drawing.Point(6, 80)
        Me.EmissionTab.Name = "EmissionTab"
        Me.EmissionTab.SelectedIndex = 0
        Me.EmissionTab.Size = New System.Drawing.Size(355, 203)
        Me.EmissionTab.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.hourOfDayAllSameBtn)
        Me.TabPage1.Controls.Add(Me.DGViewHDay)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(347, 177)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Hour of Day"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'hourOfDayAllSameBtn
        '
        Me.hourOfDayAllSameBtn.Location = New System.Drawing.Point(3, 152)
        Me.hourOfDayAllSameBtn.Name = "hourOfDayAllSameBtn"
        Me.hourOfDayAllSameBtn.Size = New System.Drawing.Size(75, 23)
        Me.hourOfDayAllSameBtn.TabIndex = 1
        Me.hourOfDayAllSameBtn.Text = "All Same"
        Me.hourOfDayAllSameBtn.UseVisualStyleBackColor = True
        '
        'DGViewHDay
        '
        Me.DGViewHDay.AllowUserToAddRows = False
        Me.DGViewHDay.AllowUserToDeleteRows = False
        Me.DGViewHDay.BackgroundColor = System.Drawing.Color.White
        Me.DGViewHDay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGViewHDay.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DGViewHDay.Location = New System.Drawing.Point(3, 3)
        Me.DGViewHDay.Name = "DGViewHDay"
        Me.DGViewHDay.Size = New System.Drawing.Size(338, 143)
        Me.DGViewHDay.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Hour"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 50
        '
        'Column2
        '
        DataGridViewCellStyle1.Format = "N5"
        DataGridViewCellStyle1.NullValue = "0"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column2.HeaderText = "E-RateFactor"
        Me.Column2.Name = "Column2"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.hourAndSeasonAllSameBtn)
        Me.TabPage2.Controls.Add(Me.DGViewHSeason)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(347, 177)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hour and Season"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'hourAndSeasonAllSameBtn
        '
        Me.hourAndSeasonAllSameBtn.Location = New System.Drawing.Point(3, 152)
        Me.hourAndSeasonAllSameBtn.Name = "hourAndSeasonAllSameBtn"
        Me.hourAndSeasonAllSameBtn.Size = New System.Drawing.Size(75, 23)
        Me.hourAndSeasonAllSameBtn.TabIndex = 2
        Me.hourAndSeasonAllSameBtn.Text = "All Same"
        Me.hourAndSeasonAllSameBtn.UseVisualStyleBackColor = True
        '
        'DGViewHSeason
        '
        Me.DGViewHSeason.AllowUserToAddRows = False
        Me.DGViewHSeason.AllowUserToDeleteRows = False
        Me.DGViewHSeason.BackgroundColor = System.Drawing.Color.White
        Me.DGViewHSeason.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGViewHSeason.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column4, Me.Column5, Me.Winter, Me.Column6})
        Me.DGViewHSeason.Location = New System.Drawing.Point(3, 3)
        Me.DGViewHSeason.Name = "DGViewHSeason"
        Me.DGViewHSeason.Size = New System.Drawing.Size(338, 143)
        Me.DGViewHSeason.TabIndex = 0
        '
        'Column3
        '
        Me.Column3.HeaderText = "Hour"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 40
        '
        'Column4
        '
        DataGridViewCellStyle2.Format = "N5"
        DataGridViewCellStyle2.NullValue = "0"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column4.HeaderText = "Summer"
        Me.Column4.Name = "Column4"
        '
        'Column5
        '
        DataGridViewCellStyle3.Format = "N5"
        DataGridViewCellStyle3.NullValue = "0"
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column5.HeaderText = "Autumn"
        Me.Column5.Name = "Column5"
        '
        'Winter
        '
        DataGridViewCellStyle4.Format = "N5"
        DataGridViewCellStyle4.NullValue = "0"
        Me.Winter.DefaultCellStyle = DataGridViewCellStyle4
        Me.Winter.HeaderText = "Winter"
        Me.Winter.Name = "Winter"
        '
        'Column6
        '
        DataGridViewCellStyle5.Format = "N5"
        DataGridViewCellStyle5.NullValue = "0"
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column6.HeaderText = "Spring"
        Me.Column6.Name = "Column6"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.monthAllSameBtn)
        Me.TabPage3.Controls.Add(Me.DGViewMth)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(347, 177)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Month"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'monthAllSameBtn
        '
        Me.monthAllSameBtn.Location = New System.Drawing.Point(3, 152)
        Me.monthAllSameBtn.Name = "monthAllSameBtn"
        Me.monthAllSameBtn.Size = New System.Drawing.Size(75, 23)
        Me.monthAllSameBtn.TabIndex = 6
        Me.monthAllSameBtn.Text = "All Same"
        Me.monthAllSameBtn.UseVisualStyleBackColor = True
        '
        'DGViewMth
        '
        Me.DGViewMth.AllowUserToAddRows = False
        Me.DGViewMth.AllowUserToDeleteRows = False
        Me.DGViewMth.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DGViewMth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGViewMth.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8})
        Me.DGViewMth.Location = New System.Drawing.Point(3, 3)
        Me.DGViewMth.Name = "DGViewMth"
        Me.DGViewMth.Size = New System.Drawing.Size(338, 143)
        Me.DGViewMth.TabIndex = 5
        '
        'Column7
        '
        Me.Column7.HeaderText = "Month"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 50
        '
        'Column8
        '
        DataGridViewCellStyle6.Format = "N5"
        DataGridViewCellStyle6.NullValue = "0"
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column8.HeaderText = "E-RateFactor"
        Me.Column8.Name = "Column8"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.hourAndWindCatAllSameBtn)
        Me.TabPage4.Controls.Add(Me.DGridViewWcat)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(347, 177)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " Wind Cat"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'hourAndWindCatAllSameBtn
        '
        Me.hourAndWindCatAllSameBtn.Location = New System.Drawing.Point(3, 152)
        Me.hourAndWindCatAllSameBtn.Name = "hourAndWindCatAllSameBtn"
        Me.hourAndWindCatAllSameBtn.Size = New System.Drawing.Size(75, 23)
        Me.hourAndWindCatAllSameBtn.TabIndex = 3
        Me.hourAndWindCatAllSameBtn.Text = "All Same"
        Me.hourAndWindCatAllSameBtn.UseVisualStyleBackColor = True
        '
        'DGridViewWcat
        '
        Me.DGridViewWcat.AllowUserToAddRows = False
        Me.DGridViewWcat.AllowUserToDeleteRows = False
        Me.DGridViewWcat.BackgroundColor = System.Drawing.Color.White
        Me.DGridViewWcat.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGridViewWcat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9, Me.Column10})
        Me.DGridViewWcat.Location = New System.Drawing.Point(3, 3)
        Me.DGridViewWcat.Name = "DGridViewWcat"
        Me.DGridViewWcat.Size = New System.Drawing.Size(338, 143)
        Me.DGridViewWcat.TabIndex = 0
        '
        'Column9
        '
        Me.Column9.HeaderText = "Wind Category"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 50
        '
        'Column10
        '
        DataGridViewCellStyle7.Format = "N5"
        DataGridViewCellStyle7.NullValue = "0"
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column10.HeaderText = "E-RateFactor"
        Me.Column10.Name = "Column10"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.hourDayOfWeekAllSameBtn)
        Me.TabPage5.Controls.Add(Me.DGHourDayOfWeek)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(347, 177)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Hour and Day of Week"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'hourDayOfWeekAllSameBtn
        '
        Me.hourDayOfWeekAllSameBtn.Location = New System.Drawing.Point(3, 152)
        Me.hourDayOfWeekAllSameBtn.Name = "hourDayOfWeekAllSameBtn"
        Me.hourDayOfWeekAllSameBtn.Size = New System.Drawing.Size(75, 23)
        Me.hourDayOfWeekAllSameBtn.TabIndex = 4
        Me.hourDayOfWeekAllSameBtn.Text = "All Same"
        Me.hourDayOfWeekAllSameBtn.UseVisualStyleBackColor = True
        '
        'DGHourDayOfWeek
        '
        Me.DGHourDayOfWeek.AllowUserToAddRows = False
        Me.DGHourDayOfWeek.AllowUserToDeleteRows = False
        Me.DGHourDayOfWeek.BackgroundColor = System.Drawing.Color.White
        Me.DGHourDayOfWeek.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGHourDayOfWeek.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Tuesday, Me.Wednesday, Me.Thursday, Me.Friday, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.DGHourDayOfWeek.Location = New System.Drawing.Point(3, 3)
        Me.DGHourDayOfWeek.Name = "DGHourDayOfWeek"
        Me.DGHourDayOfWeek.Size = New System.Drawing.Size(338, 143)
        Me.DGHourDayOfWeek.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Hour"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle8.Format = "N5"
        DataGridViewCellStyle8.NullValue = "0"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn2.HeaderText = "Monday"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'Tuesday
        '
        DataGridViewCellStyle9.Format = "N5"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Tuesday.DefaultCellStyle = DataGridViewCellStyle9
        Me.Tuesday.HeaderText = "Tuesday"
        Me.Tuesday.Name = "Tuesday"
        '
        'Wednesday
        '
        DataGridViewCellStyle10.Format = "N5"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.Wednesday.DefaultCellStyle = DataGridViewCellStyle10
        Me.Wednesday.HeaderText = "Wednesday"
        Me.Wednesday.Name = "Wednesday"
        '
        'Thursday
        '
        DataGridViewCellStyle11.Format = "N5"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Thursday.DefaultCellStyle = DataGridViewCellStyle11
        Me.Thursday.HeaderText = "Thursday"
        Me.Thursday.Name = "Thursday"
        '
        'Friday
        '
        DataGridViewCellStyle12.Format = "N5"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.Friday.DefaultCellStyle = DataGridViewCellStyle12
        Me.Friday.HeaderText = "Friday"
        Me.Friday.Name = "Friday"
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle13.Format = "N5"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn3.HeaderText = "Saturday"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle14.Format = "N5"
        DataGridViewCellStyle14.NullValue = "0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn4.HeaderText = "Sunday"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'chkVrbE
        '
        Me.chkVrbE.AutoSize = True
        Me.chkVrbE.Location = New System.Drawing.Point(256, 58)
        Me.chkVrbE.Name = "chkVrbE"
        Me.chkVrbE.Size = New System.Drawing.Size(105, 17)
        Me.chkVrbE.TabIndex = 12
        Me.chkVrbE.Text = "Vrb Emission File"
        Me.chkVrbE.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 512)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(162, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 513)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.commentTextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(202, 376)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(584, 44)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comment"
        '
        'commentTextBox
        '
        Me.commentTextBox.Location = New System.Drawing.Point(7, 17)
        Me.commentTextBox.Name = "commentTextBox"
        Me.commentTextBox.Size = New System.Drawing.Size(572, 20)
        Me.commentTextBox.TabIndex = 0
        '
        'frmSO_BaseSource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(798, 639)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.emissionRatesGroup)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.depositionGroup)
        Me.Controls.Add(Me.sourceCoordsGroup)
        Me.Controls.Add(Me.srcIdGroupBox)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmSO_BaseSource"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "talriRel-Point Source Information"
        Me.srcIdGroupBox.ResumeLayout(False)
        Me.srcIdGroupBox.PerformLayout()
        Me.sourceCoordsGroup.ResumeLayout(False)
        Me.sourceCoordsGroup.PerformLayout()
        CType(Me.numZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.depositionGroup.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.emissionRatesGroup.ResumeLayout(False)
        Me.emissionRatesGroup.PerformLayout()
        CType(Me.numConstantFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EmissionTab.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGViewHDay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DGViewHSeason, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DGViewMth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.DGridViewWcat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DGHourDayOfWeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents srcIdGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents sourceCoordsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents depositionGroup As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents emissionRatesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents txtSID As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents butRemoveSrc As System.Windows.Forms.Button
    Friend WithEvents butAddSrc As System.Windows.Forms.Button
    Friend WithEvents ListPSources As System.Windows.Forms.ListBox
    Friend WithEvents numSourcesText As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkVrbE As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents EmissionTab As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DGViewHDay As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents DGViewHSeason As System.Windows.Forms.DataGridView
    Friend WithEvents DGViewMth As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnPSD As System.Windows.Forms.Button
    Friend WithEvents DGridViewWcat As System.Windows.Forms.DataGridView
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ProfileTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents numZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents numY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numConstantFactor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents hourOfDayAllSameBtn As System.Windows.Forms.Button
    Friend WithEvents hourAndSeasonAllSameBtn As System.Windows.Forms.Button
    Friend WithEvents monthAllSameBtn As System.Windows.Forms.Button
    Friend WithEvents hourAndWindCatAllSameBtn As System.Windows.Forms.Button
    Friend WithEvents emissionRateUnit As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Winter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents importSourcesButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents commentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DGHourDayOfWeek As System.Windows.Forms.DataGridView
    Friend WithEvents hourDayOfWeekAllSameBtn As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tuesday As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Wednesday As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thursday As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Friday As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c_distributeProfileBtn As System.Windows.Forms.Button
End Class
