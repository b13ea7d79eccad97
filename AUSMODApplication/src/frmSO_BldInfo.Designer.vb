<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSO_BldInfo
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSO_BldInfo))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.textTitle = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.comboCSystem = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtUnits = New System.Windows.Forms.TextBox()
        Me.comboProcess = New System.Windows.Forms.ComboBox()
        Me.Info = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.deleteBuildingButton = New System.Windows.Forms.Button()
        Me.GridBuildings = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.addBuildingButton = New System.Windows.Forms.Button()
        Me.TiersGroupBox = New System.Windows.Forms.GroupBox()
        Me.deleteTierButton = New System.Windows.Forms.Button()
        Me.GridTiers = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.addTierButton = New System.Windows.Forms.Button()
        Me.CornersGroupBox = New System.Windows.Forms.GroupBox()
        Me.deleteCornerButton = New System.Windows.Forms.Button()
        Me.addCornerButton = New System.Windows.Forms.Button()
        Me.GridCorners = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreviewGroupBox = New System.Windows.Forms.GroupBox()
        Me.previewZedGraph = New ZedGraph.ZedGraphControl()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.graphicalAidBtn = New System.Windows.Forms.Button()
        Me.c_importBuildingsBtn = New System.Windows.Forms.Button()
        Me.activeCheckBox = New System.Windows.Forms.CheckBox()
        Me.btnViewOutput = New System.Windows.Forms.Button()
        Me.btnViewInput = New System.Windows.Forms.Button()
        Me.btnRunBPIP = New System.Windows.Forms.Button()
        Me.btnOverview = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.linkGoogleEarth = New System.Windows.Forms.LinkLabel()
        Me.Info.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.GridBuildings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TiersGroupBox.SuspendLayout()
        CType(Me.GridTiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CornersGroupBox.SuspendLayout()
        CType(Me.GridCorners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PreviewGroupBox.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(878, 389)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 31)
        Me.ButNo.TabIndex = 49
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(946, 389)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 31)
        Me.ButOK.TabIndex = 48
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'textTitle
        '
        Me.textTitle.Location = New System.Drawing.Point(39, 18)
        Me.textTitle.Margin = New System.Windows.Forms.Padding(2)
        Me.textTitle.Multiline = True
        Me.textTitle.Name = "textTitle"
        Me.textTitle.Size = New System.Drawing.Size(392, 20)
        Me.textTitle.TabIndex = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 21)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Title"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(698, 21)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 69
        Me.Label17.Text = "Process"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(448, 21)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "Units"
        '
        'comboCSystem
        '
        Me.comboCSystem.FormattingEnabled = True
        Me.comboCSystem.Items.AddRange(New Object() {"UTM", "Local"})
        Me.comboCSystem.Location = New System.Drawing.Point(626, 18)
        Me.comboCSystem.Margin = New System.Windows.Forms.Padding(2)
        Me.comboCSystem.Name = "comboCSystem"
        Me.comboCSystem.Size = New System.Drawing.Size(59, 21)
        Me.comboCSystem.TabIndex = 68
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(547, 21)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Coord. System"
        '
        'txtUnits
        '
        Me.txtUnits.Location = New System.Drawing.Point(484, 18)
        Me.txtUnits.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUnits.Multiline = True
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.ReadOnly = True
        Me.txtUnits.Size = New System.Drawing.Size(47, 20)
        Me.txtUnits.TabIndex = 66
        Me.txtUnits.Text = "Metres"
        '
        'comboProcess
        '
        Me.comboProcess.FormattingEnabled = True
        Me.comboProcess.Items.AddRange(New Object() {"PRIME"})
        Me.comboProcess.Location = New System.Drawing.Point(747, 18)
        Me.comboProcess.Margin = New System.Windows.Forms.Padding(2)
        Me.comboProcess.Name = "comboProcess"
        Me.comboProcess.Size = New System.Drawing.Size(63, 21)
        Me.comboProcess.TabIndex = 70
        '
        'Info
        '
        Me.Info.Controls.Add(Me.textTitle)
        Me.Info.Controls.Add(Me.Label5)
        Me.Info.Controls.Add(Me.Label17)
        Me.Info.Controls.Add(Me.comboProcess)
        Me.Info.Controls.Add(Me.Label8)
        Me.Info.Controls.Add(Me.txtUnits)
        Me.Info.Controls.Add(Me.comboCSystem)
        Me.Info.Controls.Add(Me.Label9)
        Me.Info.Location = New System.Drawing.Point(190, 3)
        Me.Info.Name = "Info"
        Me.Info.Size = New System.Drawing.Size(817, 48)
        Me.Info.TabIndex = 72
        Me.Info.TabStop = False
        Me.Info.Text = "Info"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.deleteBuildingButton)
        Me.GroupBox2.Controls.Add(Me.GridBuildings)
        Me.GroupBox2.Controls.Add(Me.addBuildingButton)
        Me.GroupBox2.Location = New System.Drawing.Point(183, 58)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(181, 311)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Buildings"
        '
        'deleteBuildingButton
        '
        Me.deleteBuildingButton.Location = New System.Drawing.Point(115, 279)
        Me.deleteBuildingButton.Name = "deleteBuildingButton"
        Me.deleteBuildingButton.Size = New System.Drawing.Size(58, 22)
        Me.deleteBuildingButton.TabIndex = 75
        Me.deleteBuildingButton.Text = "Delete"
        Me.deleteBuildingButton.UseVisualStyleBackColor = True
        '
        'GridBuildings
        '
        Me.GridBuildings.AllowUserToAddRows = False
        Me.GridBuildings.AllowUserToDeleteRows = False
        Me.GridBuildings.BackgroundColor = System.Drawing.Color.White
        Me.GridBuildings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridBuildings.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Y})
        Me.GridBuildings.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridBuildings.Location = New System.Drawing.Point(7, 19)
        Me.GridBuildings.MultiSelect = False
        Me.GridBuildings.Name = "GridBuildings"
        Me.GridBuildings.RowHeadersWidth = 20
        Me.GridBuildings.RowTemplate.Height = 28
        Me.GridBuildings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridBuildings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridBuildings.Size = New System.Drawing.Size(166, 254)
        Me.GridBuildings.TabIndex = 51
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.MaxInputLength = 8
        Me.ID.Name = "ID"
        Me.ID.Width = 75
        '
        'Y
        '
        DataGridViewCellStyle12.Format = "N1"
        DataGridViewCellStyle12.NullValue = "0"
        Me.Y.DefaultCellStyle = DataGridViewCellStyle12
        Me.Y.HeaderText = "Base"
        Me.Y.Name = "Y"
        Me.Y.Width = 50
        '
        'addBuildingButton
        '
        Me.addBuildingButton.Location = New System.Drawing.Point(6, 279)
        Me.addBuildingButton.Name = "addBuildingButton"
        Me.addBuildingButton.Size = New System.Drawing.Size(102, 22)
        Me.addBuildingButton.TabIndex = 74
        Me.addBuildingButton.Text = "Add Building"
        Me.addBuildingButton.UseVisualStyleBackColor = True
        '
        'TiersGroupBox
        '
        Me.TiersGroupBox.Controls.Add(Me.deleteTierButton)
        Me.TiersGroupBox.Controls.Add(Me.GridTiers)
        Me.TiersGroupBox.Controls.Add(Me.addTierButton)
        Me.TiersGroupBox.Location = New System.Drawing.Point(370, 58)
        Me.TiersGroupBox.Name = "TiersGroupBox"
        Me.TiersGroupBox.Size = New System.Drawing.Size(155, 311)
        Me.TiersGroupBox.TabIndex = 74
        Me.TiersGroupBox.TabStop = False
        Me.TiersGroupBox.Text = "Tiers"
        Me.TiersGroupBox.Visible = False
        '
        'deleteTierButton
        '
        Me.deleteTierButton.Location = New System.Drawing.Point(91, 279)
        Me.deleteTierButton.Name = "deleteTierButton"
        Me.deleteTierButton.Size = New System.Drawing.Size(58, 22)
        Me.deleteTierButton.TabIndex = 77
        Me.deleteTierButton.Text = "Delete"
        Me.deleteTierButton.UseVisualStyleBackColor = True
        '
        'GridTiers
        '
        Me.GridTiers.AllowUserToAddRows = False
        Me.GridTiers.AllowUserToDeleteRows = False
        Me.GridTiers.BackgroundColor = System.Drawing.Color.White
        Me.GridTiers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTiers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.GridTiers.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridTiers.Location = New System.Drawing.Point(6, 19)
        Me.GridTiers.MultiSelect = False
        Me.GridTiers.Name = "GridTiers"
        Me.GridTiers.RowHeadersWidth = 20
        Me.GridTiers.RowTemplate.Height = 28
        Me.GridTiers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridTiers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTiers.Size = New System.Drawing.Size(143, 254)
        Me.GridTiers.TabIndex = 52
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "No."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle13.Format = "N1"
        DataGridViewCellStyle13.NullValue = "0"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle13
        Me.DataGridViewTextBoxColumn2.HeaderText = "Height"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 60
        '
        'addTierButton
        '
        Me.addTierButton.Location = New System.Drawing.Point(8, 279)
        Me.addTierButton.Name = "addTierButton"
        Me.addTierButton.Size = New System.Drawing.Size(77, 22)
        Me.addTierButton.TabIndex = 76
        Me.addTierButton.Text = "Add Tier"
        Me.addTierButton.UseVisualStyleBackColor = True
        '
        'CornersGroupBox
        '
        Me.CornersGroupBox.Controls.Add(Me.deleteCornerButton)
        Me.CornersGroupBox.Controls.Add(Me.addCornerButton)
        Me.CornersGroupBox.Controls.Add(Me.GridCorners)
        Me.CornersGroupBox.Location = New System.Drawing.Point(531, 58)
        Me.CornersGroupBox.Name = "CornersGroupBox"
        Me.CornersGroupBox.Size = New System.Drawing.Size(203, 311)
        Me.CornersGroupBox.TabIndex = 75
        Me.CornersGroupBox.TabStop = False
        Me.CornersGroupBox.Text = "Corners"
        Me.CornersGroupBox.Visible = False
        '
        'deleteCornerButton
        '
        Me.deleteCornerButton.Location = New System.Drawing.Point(139, 279)
        Me.deleteCornerButton.Name = "deleteCornerButton"
        Me.deleteCornerButton.Size = New System.Drawing.Size(58, 22)
        Me.deleteCornerButton.TabIndex = 79
        Me.deleteCornerButton.Text = "Delete"
        Me.deleteCornerButton.UseVisualStyleBackColor = True
        '
        'addCornerButton
        '
        Me.addCornerButton.Location = New System.Drawing.Point(10, 279)
        Me.addCornerButton.Name = "addCornerButton"
        Me.addCornerButton.Size = New System.Drawing.Size(123, 22)
        Me.addCornerButton.TabIndex = 78
        Me.addCornerButton.Text = "Add Corner"
        Me.addCornerButton.UseVisualStyleBackColor = True
        '
        'GridCorners
        '
        Me.GridCorners.AllowUserToAddRows = False
        Me.GridCorners.AllowUserToDeleteRows = False
        Me.GridCorners.BackgroundColor = System.Drawing.Color.White
        Me.GridCorners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridCorners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Column1})
        Me.GridCorners.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridCorners.Location = New System.Drawing.Point(6, 19)
        Me.GridCorners.MultiSelect = False
        Me.GridCorners.Name = "GridCorners"
        Me.GridCorners.RowHeadersWidth = 20
        Me.GridCorners.RowTemplate.Height = 28
        Me.GridCorners.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GridCorners.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridCorners.Size = New System.Drawing.Size(191, 254)
        Me.GridCorners.TabIndex = 53
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "No."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 30
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle10.Format = "N1"
        DataGridViewCellStyle10.NullValue = "0"
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn4.HeaderText = "X"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'Column1
        '
        DataGridViewCellStyle11.Format = "N1"
        DataGridViewCellStyle11.NullValue = "0"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle11
        Me.Column1.HeaderText = "Y"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'PreviewGroupBox
        '
        Me.PreviewGroupBox.Controls.Add(Me.previewZedGraph)
        Me.PreviewGroupBox.Location = New System.Drawing.Point(741, 70)
        Me.PreviewGroupBox.Name = "PreviewGroupBox"
        Me.PreviewGroupBox.Size = New System.Drawing.Size(267, 289)
        Me.PreviewGroupBox.TabIndex = 76
        Me.PreviewGroupBox.TabStop = False
        Me.PreviewGroupBox.Text = "Preview"
        Me.PreviewGroupBox.Visible = False
        '
        'previewZedGraph
        '
        Me.previewZedGraph.IsEnableHPan = False
        Me.previewZedGraph.IsEnableHZoom = False
        Me.previewZedGraph.IsEnableVPan = False
        Me.previewZedGraph.IsEnableVZoom = False
        Me.previewZedGraph.IsEnableWheelZoom = False
        Me.previewZedGraph.Location = New System.Drawing.Point(6, 19)
        Me.previewZedGraph.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.previewZedGraph.Name = "previewZedGraph"
        Me.previewZedGraph.ScrollGrace = 0.0R
        Me.previewZedGraph.ScrollMaxX = 0.0R
        Me.previewZedGraph.ScrollMaxY = 0.0R
        Me.previewZedGraph.ScrollMaxY2 = 0.0R
        Me.previewZedGraph.ScrollMinX = 0.0R
        Me.previewZedGraph.ScrollMinY = 0.0R
        Me.previewZedGraph.ScrollMinY2 = 0.0R
        Me.previewZedGraph.Size = New System.Drawing.Size(254, 254)
        Me.previewZedGraph.TabIndex = 41
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.graphicalAidBtn)
        Me.GroupBox1.Controls.Add(Me.c_importBuildingsBtn)
        Me.GroupBox1.Controls.Add(Me.activeCheckBox)
        Me.GroupBox1.Controls.Add(Me.btnViewOutput)
        Me.GroupBox1.Controls.Add(Me.btnViewInput)
        Me.GroupBox1.Controls.Add(Me.btnRunBPIP)
        Me.GroupBox1.Location = New System.Drawing.Point(181, 365)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(553, 55)
        Me.GroupBox1.TabIndex = 94
        Me.GroupBox1.TabStop = False
        '
        'graphicalAidBtn
        '
        Me.graphicalAidBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.graphicalAidBtn.Location = New System.Drawing.Point(8, 12)
        Me.graphicalAidBtn.Name = "graphicalAidBtn"
        Me.graphicalAidBtn.Size = New System.Drawing.Size(94, 31)
        Me.graphicalAidBtn.TabIndex = 96
        Me.graphicalAidBtn.Text = "Graphical Aid"
        Me.graphicalAidBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.graphicalAidBtn.UseVisualStyleBackColor = True
        '
        'c_importBuildingsBtn
        '
        Me.c_importBuildingsBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.c_importBuildingsBtn.Location = New System.Drawing.Point(106, 12)
        Me.c_importBuildingsBtn.Name = "c_importBuildingsBtn"
        Me.c_importBuildingsBtn.Size = New System.Drawing.Size(94, 31)
        Me.c_importBuildingsBtn.TabIndex = 95
        Me.c_importBuildingsBtn.Text = "Import Buildings"
        Me.c_importBuildingsBtn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.c_importBuildingsBtn.UseVisualStyleBackColor = True
        '
        'activeCheckBox
        '
        Me.activeCheckBox.AutoSize = True
        Me.activeCheckBox.Location = New System.Drawing.Point(493, 20)
        Me.activeCheckBox.Name = "activeCheckBox"
        Me.activeCheckBox.Size = New System.Drawing.Size(56, 17)
        Me.activeCheckBox.TabIndex = 95
        Me.activeCheckBox.Text = "Active"
        Me.activeCheckBox.UseVisualStyleBackColor = True
        '
        'btnViewOutput
        '
        Me.btnViewOutput.Image = CType(resources.GetObject("btnViewOutput.Image"), System.Drawing.Image)
        Me.btnViewOutput.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewOutput.Location = New System.Drawing.Point(388, 12)
        Me.btnViewOutput.Name = "btnViewOutput"
        Me.btnViewOutput.Size = New System.Drawing.Size(94, 31)
        Me.btnViewOutput.TabIndex = 93
        Me.btnViewOutput.Text = "View Output"
        Me.btnViewOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewOutput.UseVisualStyleBackColor = True
        '
        'btnViewInput
        '
        Me.btnViewInput.Image = CType(resources.GetObject("btnViewInput.Image"), System.Drawing.Image)
        Me.btnViewInput.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnViewInput.Location = New System.Drawing.Point(204, 12)
        Me.btnViewInput.Name = "btnViewInput"
        Me.btnViewInput.Size = New System.Drawing.Size(88, 31)
        Me.btnViewInput.TabIndex = 91
        Me.btnViewInput.Text = "View Input"
        Me.btnViewInput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewInput.UseVisualStyleBackColor = True
        Me.btnViewInput.Visible = False
        '
        'btnRunBPIP
        '
        Me.btnRunBPIP.Image = CType(resources.GetObject("btnRunBPIP.Image"), System.Drawing.Image)
        Me.btnRunBPIP.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRunBPIP.Location = New System.Drawing.Point(297, 12)
        Me.btnRunBPIP.Name = "btnRunBPIP"
        Me.btnRunBPIP.Size = New System.Drawing.Size(86, 31)
        Me.btnRunBPIP.TabIndex = 92
        Me.btnRunBPIP.Text = "Run BPIP"
        Me.btnRunBPIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRunBPIP.UseVisualStyleBackColor = True
        '
        'btnOverview
        '
        Me.btnOverview.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnOverview.Location = New System.Drawing.Point(770, 389)
        Me.btnOverview.Name = "btnOverview"
        Me.btnOverview.Size = New System.Drawing.Size(94, 31)
        Me.btnOverview.TabIndex = 94
        Me.btnOverview.Text = "Building Overlay"
        Me.btnOverview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOverview.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 330)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 47
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 328)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'linkGoogleEarth
        '
        Me.linkGoogleEarth.AutoSize = True
        Me.linkGoogleEarth.Location = New System.Drawing.Point(856, 365)
        Me.linkGoogleEarth.Name = "linkGoogleEarth"
        Me.linkGoogleEarth.Size = New System.Drawing.Size(151, 13)
        Me.linkGoogleEarth.TabIndex = 95
        Me.linkGoogleEarth.TabStop = True
        Me.linkGoogleEarth.Text = "View Buildings in Google Earth"
        '
        'frmSO_BldInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1016, 453)
        Me.ControlBox = False
        Me.Controls.Add(Me.linkGoogleEarth)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PreviewGroupBox)
        Me.Controls.Add(Me.btnOverview)
        Me.Controls.Add(Me.CornersGroupBox)
        Me.Controls.Add(Me.TiersGroupBox)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Info)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmSO_BldInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "talriRel-Building Information"
        Me.Info.ResumeLayout(False)
        Me.Info.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.GridBuildings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TiersGroupBox.ResumeLayout(False)
        CType(Me.GridTiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CornersGroupBox.ResumeLayout(False)
        CType(Me.GridCorners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PreviewGroupBox.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents textTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents comboCSystem As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtUnits As System.Windows.Forms.TextBox
    Friend WithEvents comboProcess As System.Windows.Forms.ComboBox
    Friend WithEvents Info As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GridBuildings As System.Windows.Forms.DataGridView
    Friend WithEvents deleteBuildingButton As System.Windows.Forms.Button
    Friend WithEvents addBuildingButton As System.Windows.Forms.Button
    Friend WithEvents TiersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents deleteTierButton As System.Windows.Forms.Button
    Friend WithEvents GridTiers As System.Windows.Forms.DataGridView
    Friend WithEvents addTierButton As System.Windows.Forms.Button
    Friend WithEvents CornersGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents deleteCornerButton As System.Windows.Forms.Button
    Friend WithEvents addCornerButton As System.Windows.Forms.Button
    Friend WithEvents GridCorners As System.Windows.Forms.DataGridView
    Friend WithEvents PreviewGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents previewZedGraph As ZedGraph.ZedGraphControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents activeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents btnOverview As System.Windows.Forms.Button
    Friend WithEvents btnViewOutput As System.Windows.Forms.Button
    Friend WithEvents btnViewInput As System.Windows.Forms.Button
    Friend WithEvents btnRunBPIP As System.Windows.Forms.Button
    Friend WithEvents c_importBuildingsBtn As System.Windows.Forms.Button
    Friend WithEvents graphicalAidBtn As System.Windows.Forms.Button
    Friend WithEvents linkGoogleEarth As System.Windows.Forms.LinkLabel

End Class
