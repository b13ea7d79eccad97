<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRE_Grids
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRE_Grids))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GridTab = New System.Windows.Forms.TabControl()
        Me.RegularCartesianPage = New System.Windows.Forms.TabPage()
        Me.computationalGridButton = New System.Windows.Forms.Button()
        Me.regularCartesianGridCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.regularCartesianGridIdText = New System.Windows.Forms.TextBox()
        Me.RegularPolarPage = New System.Windows.Forms.TabPage()
        Me.regularOriginGroup = New System.Windows.Forms.GroupBox()
        Me.regularNumY = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.regularNumX = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.regularPolarGridCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.regularPolarGridIdText = New System.Windows.Forms.TextBox()
        Me.IrregularCartesianPage = New System.Windows.Forms.TabPage()
        Me.importNestedGridBtn = New System.Windows.Forms.Button()
        Me.irregularCartesianGridCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.irregularCartesianGridIdText = New System.Windows.Forms.TextBox()
        Me.IrregularPolarPage = New System.Windows.Forms.TabPage()
        Me.irregularOriginGroup = New System.Windows.Forms.GroupBox()
        Me.irregularNumY = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.irregularNumX = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.irregularPolarGridCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.irregularPolarGridIdText = New System.Windows.Forms.TextBox()
        Me.DiscreteReceptorsPage = New System.Windows.Forms.TabPage()
        Me.ViewGridPage = New System.Windows.Forms.TabPage()
        Me.showSBCheckBox = New System.Windows.Forms.CheckBox()
        Me.defaultZoomBtn = New System.Windows.Forms.Button()
        Me.showDRCheckbox = New System.Windows.Forms.CheckBox()
        Me.showBuildingsCheckBox = New System.Windows.Forms.CheckBox()
        Me.polarZedGraph = New ZedGraph.ZedGraphControl()
        Me.cartesianZedGraph = New ZedGraph.ZedGraphControl()
        Me.showSourcesCheckbox = New System.Windows.Forms.CheckBox()
        Me.gridIdsComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnUtm = New System.Windows.Forms.RadioButton()
        Me.rbtnLocal = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.linkGoogleEarth = New System.Windows.Forms.LinkLabel()
        Me.RegularYAxisControl = New AUSMODApplication.GridAxisControl()
        Me.RegularXAxisControl = New AUSMODApplication.GridAxisControl()
        Me.RegularThetaAxisControl = New AUSMODApplication.GridAxisControl()
        Me.RegularRAxisControl = New AUSMODApplication.GridAxisControl()
        Me.IrregularYAxisControl = New AUSMODApplication.GridAxisControl()
        Me.IrregularXAxisControl = New AUSMODApplication.GridAxisControl()
        Me.IrregularThetaAxisControl = New AUSMODApplication.GridAxisControl()
        Me.IrregularRAxisControl = New AUSMODApplication.GridAxisControl()
        Me.DiscreteReceptorsControl = New AUSMODApplication.DiscreteReceptorsControl()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridTab.SuspendLayout()
        Me.RegularCartesianPage.SuspendLayout()
        Me.RegularPolarPage.SuspendLayout()
        Me.regularOriginGroup.SuspendLayout()
        CType(Me.regularNumY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.regularNumX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.IrregularCartesianPage.SuspendLayout()
        Me.IrregularPolarPage.SuspendLayout()
        Me.irregularOriginGroup.SuspendLayout()
        CType(Me.irregularNumY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.irregularNumX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DiscreteReceptorsPage.SuspendLayout()
        Me.ViewGridPage.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(656, 562)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 21)
        Me.ButNo.TabIndex = 49
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(717, 562)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 21)
        Me.ButOK.TabIndex = 48
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 469)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(162, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 47
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 472)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 46
        Me.PictureBox1.TabStop = False
        '
        'GridTab
        '
        Me.GridTab.Controls.Add(Me.RegularCartesianPage)
        Me.GridTab.Controls.Add(Me.RegularPolarPage)
        Me.GridTab.Controls.Add(Me.IrregularCartesianPage)
        Me.GridTab.Controls.Add(Me.IrregularPolarPage)
        Me.GridTab.Controls.Add(Me.DiscreteReceptorsPage)
        Me.GridTab.Controls.Add(Me.ViewGridPage)
        Me.GridTab.Location = New System.Drawing.Point(183, 46)
        Me.GridTab.Name = "GridTab"
        Me.GridTab.SelectedIndex = 0
        Me.GridTab.Size = New System.Drawing.Size(589, 509)
        Me.GridTab.TabIndex = 50
        '
        'RegularCartesianPage
        '
        Me.RegularCartesianPage.Controls.Add(Me.computationalGridButton)
        Me.RegularCartesianPage.Controls.Add(Me.RegularYAxisControl)
        Me.RegularCartesianPage.Controls.Add(Me.RegularXAxisControl)
        Me.RegularCartesianPage.Controls.Add(Me.regularCartesianGridCheckBox)
        Me.RegularCartesianPage.Controls.Add(Me.Label2)
        Me.RegularCartesianPage.Controls.Add(Me.regularCartesianGridIdText)
        Me.RegularCartesianPage.Location = New System.Drawing.Point(4, 22)
        Me.RegularCartesianPage.Name = "RegularCartesianPage"
        Me.RegularCartesianPage.Padding = New System.Windows.Forms.Padding(3)
        Me.RegularCartesianPage.Size = New System.Drawing.Size(581, 483)
        Me.RegularCartesianPage.TabIndex = 0
        Me.RegularCartesianPage.Text = "Regular Cartesian "
        Me.RegularCartesianPage.UseVisualStyleBackColor = True
        '
        'computationalGridButton
        '
        Me.computationalGridButton.Location = New System.Drawing.Point(223, 31)
        Me.computationalGridButton.Name = "computationalGridButton"
        Me.computationalGridButton.Size = New System.Drawing.Size(112, 26)
        Me.computationalGridButton.TabIndex = 49
        Me.computationalGridButton.Text = "Design Grid in UTM"
        Me.computationalGridButton.UseVisualStyleBackColor = True
        '
        'regularCartesianGridCheckBox
        '
        Me.regularCartesianGridCheckBox.AutoSize = True
        Me.regularCartesianGridCheckBox.Location = New System.Drawing.Point(224, 10)
        Me.regularCartesianGridCheckBox.Name = "regularCartesianGridCheckBox"
        Me.regularCartesianGridCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.regularCartesianGridCheckBox.TabIndex = 36
        Me.regularCartesianGridCheckBox.Text = "Grid Enabled"
        Me.regularCartesianGridCheckBox.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "GridID"
        '
        'regularCartesianGridIdText
        '
        Me.regularCartesianGridIdText.Location = New System.Drawing.Point(83, 8)
        Me.regularCartesianGridIdText.Name = "regularCartesianGridIdText"
        Me.regularCartesianGridIdText.Size = New System.Drawing.Size(111, 20)
        Me.regularCartesianGridIdText.TabIndex = 34
        '
        'RegularPolarPage
        '
        Me.RegularPolarPage.Controls.Add(Me.regularOriginGroup)
        Me.RegularPolarPage.Controls.Add(Me.regularPolarGridCheckBox)
        Me.RegularPolarPage.Controls.Add(Me.Label1)
        Me.RegularPolarPage.Controls.Add(Me.regularPolarGridIdText)
        Me.RegularPolarPage.Controls.Add(Me.RegularThetaAxisControl)
        Me.RegularPolarPage.Controls.Add(Me.RegularRAxisControl)
        Me.RegularPolarPage.Location = New System.Drawing.Point(4, 22)
        Me.RegularPolarPage.Name = "RegularPolarPage"
        Me.RegularPolarPage.Padding = New System.Windows.Forms.Padding(3)
        Me.RegularPolarPage.Size = New System.Drawing.Size(581, 483)
        Me.RegularPolarPage.TabIndex = 1
        Me.RegularPolarPage.Text = "Regular Polar"
        Me.RegularPolarPage.UseVisualStyleBackColor = True
        '
        'regularOriginGroup
        '
        Me.regularOriginGroup.Controls.Add(Me.regularNumY)
        Me.regularOriginGroup.Controls.Add(Me.Label7)
        Me.regularOriginGroup.Controls.Add(Me.regularNumX)
        Me.regularOriginGroup.Controls.Add(Me.Label6)
        Me.regularOriginGroup.Location = New System.Drawing.Point(329, 3)
        Me.regularOriginGroup.Name = "regularOriginGroup"
        Me.regularOriginGroup.Size = New System.Drawing.Size(204, 46)
        Me.regularOriginGroup.TabIndex = 39
        Me.regularOriginGroup.TabStop = False
        Me.regularOriginGroup.Text = "Origin"
        '
        'regularNumY
        '
        Me.regularNumY.DecimalPlaces = 1
        Me.regularNumY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.regularNumY.Location = New System.Drawing.Point(134, 20)
        Me.regularNumY.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.regularNumY.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.regularNumY.Name = "regularNumY"
        Me.regularNumY.Size = New System.Drawing.Size(61, 20)
        Me.regularNumY.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(114, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Y"
        '
        'regularNumX
        '
        Me.regularNumX.DecimalPlaces = 1
        Me.regularNumX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.regularNumX.Location = New System.Drawing.Point(26, 19)
        Me.regularNumX.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.regularNumX.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.regularNumX.Name = "regularNumX"
        Me.regularNumX.Size = New System.Drawing.Size(61, 20)
        Me.regularNumX.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(14, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "X"
        '
        'regularPolarGridCheckBox
        '
        Me.regularPolarGridCheckBox.AutoSize = True
        Me.regularPolarGridCheckBox.Location = New System.Drawing.Point(225, 10)
        Me.regularPolarGridCheckBox.Name = "regularPolarGridCheckBox"
        Me.regularPolarGridCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.regularPolarGridCheckBox.TabIndex = 36
        Me.regularPolarGridCheckBox.Text = "Grid Enabled"
        Me.regularPolarGridCheckBox.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "GridID"
        '
        'regularPolarGridIdText
        '
        Me.regularPolarGridIdText.Location = New System.Drawing.Point(83, 8)
        Me.regularPolarGridIdText.Name = "regularPolarGridIdText"
        Me.regularPolarGridIdText.Size = New System.Drawing.Size(111, 20)
        Me.regularPolarGridIdText.TabIndex = 34
        '
        'IrregularCartesianPage
        '
        Me.IrregularCartesianPage.Controls.Add(Me.importNestedGridBtn)
        Me.IrregularCartesianPage.Controls.Add(Me.irregularCartesianGridCheckBox)
        Me.IrregularCartesianPage.Controls.Add(Me.Label3)
        Me.IrregularCartesianPage.Controls.Add(Me.irregularCartesianGridIdText)
        Me.IrregularCartesianPage.Controls.Add(Me.IrregularYAxisControl)
        Me.IrregularCartesianPage.Controls.Add(Me.IrregularXAxisControl)
        Me.IrregularCartesianPage.Location = New System.Drawing.Point(4, 22)
        Me.IrregularCartesianPage.Name = "IrregularCartesianPage"
        Me.IrregularCartesianPage.Size = New System.Drawing.Size(581, 483)
        Me.IrregularCartesianPage.TabIndex = 2
        Me.IrregularCartesianPage.Text = "Irregular Cartesian"
        Me.IrregularCartesianPage.UseVisualStyleBackColor = True
        '
        'importNestedGridBtn
        '
        Me.importNestedGridBtn.Location = New System.Drawing.Point(318, 6)
        Me.importNestedGridBtn.Name = "importNestedGridBtn"
        Me.importNestedGridBtn.Size = New System.Drawing.Size(128, 23)
        Me.importNestedGridBtn.TabIndex = 39
        Me.importNestedGridBtn.Text = "Import Nested Grid"
        Me.importNestedGridBtn.UseVisualStyleBackColor = True
        '
        'irregularCartesianGridCheckBox
        '
        Me.irregularCartesianGridCheckBox.AutoSize = True
        Me.irregularCartesianGridCheckBox.Location = New System.Drawing.Point(225, 10)
        Me.irregularCartesianGridCheckBox.Name = "irregularCartesianGridCheckBox"
        Me.irregularCartesianGridCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.irregularCartesianGridCheckBox.TabIndex = 36
        Me.irregularCartesianGridCheckBox.Text = "Grid Enabled"
        Me.irregularCartesianGridCheckBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "GridID"
        '
        'irregularCartesianGridIdText
        '
        Me.irregularCartesianGridIdText.Location = New System.Drawing.Point(83, 8)
        Me.irregularCartesianGridIdText.Name = "irregularCartesianGridIdText"
        Me.irregularCartesianGridIdText.Size = New System.Drawing.Size(111, 20)
        Me.irregularCartesianGridIdText.TabIndex = 34
        '
        'IrregularPolarPage
        '
        Me.IrregularPolarPage.Controls.Add(Me.irregularOriginGroup)
        Me.IrregularPolarPage.Controls.Add(Me.irregularPolarGridCheckBox)
        Me.IrregularPolarPage.Controls.Add(Me.Label4)
        Me.IrregularPolarPage.Controls.Add(Me.irregularPolarGridIdText)
        Me.IrregularPolarPage.Controls.Add(Me.IrregularThetaAxisControl)
        Me.IrregularPolarPage.Controls.Add(Me.IrregularRAxisControl)
        Me.IrregularPolarPage.Location = New System.Drawing.Point(4, 22)
        Me.IrregularPolarPage.Name = "IrregularPolarPage"
        Me.IrregularPolarPage.Size = New System.Drawing.Size(581, 483)
        Me.IrregularPolarPage.TabIndex = 3
        Me.IrregularPolarPage.Text = "Irregular Polar"
        Me.IrregularPolarPage.UseVisualStyleBackColor = True
        '
        'irregularOriginGroup
        '
        Me.irregularOriginGroup.Controls.Add(Me.irregularNumY)
        Me.irregularOriginGroup.Controls.Add(Me.Label8)
        Me.irregularOriginGroup.Controls.Add(Me.irregularNumX)
        Me.irregularOriginGroup.Controls.Add(Me.Label9)
        Me.irregularOriginGroup.Location = New System.Drawing.Point(329, 3)
        Me.irregularOriginGroup.Name = "irregularOriginGroup"
        Me.irregularOriginGroup.Size = New System.Drawing.Size(204, 46)
        Me.irregularOriginGroup.TabIndex = 40
        Me.irregularOriginGroup.TabStop = False
        Me.irregularOriginGroup.Text = "Origin"
        '
        'irregularNumY
        '
        Me.irregularNumY.DecimalPlaces = 1
        Me.irregularNumY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.irregularNumY.Location = New System.Drawing.Point(134, 20)
        Me.irregularNumY.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.irregularNumY.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.irregularNumY.Name = "irregularNumY"
        Me.irregularNumY.Size = New System.Drawing.Size(61, 20)
        Me.irregularNumY.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(114, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(14, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Y"
        '
        'irregularNumX
        '
        Me.irregularNumX.DecimalPlaces = 1
        Me.irregularNumX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.irregularNumX.Location = New System.Drawing.Point(26, 19)
        Me.irregularNumX.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.irregularNumX.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.irregularNumX.Name = "irregularNumX"
        Me.irregularNumX.Size = New System.Drawing.Size(61, 20)
        Me.irregularNumX.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "X"
        '
        'irregularPolarGridCheckBox
        '
        Me.irregularPolarGridCheckBox.AutoSize = True
        Me.irregularPolarGridCheckBox.Location = New System.Drawing.Point(225, 10)
        Me.irregularPolarGridCheckBox.Name = "irregularPolarGridCheckBox"
        Me.irregularPolarGridCheckBox.Size = New System.Drawing.Size(87, 17)
        Me.irregularPolarGridCheckBox.TabIndex = 36
        Me.irregularPolarGridCheckBox.Text = "Grid Enabled"
        Me.irregularPolarGridCheckBox.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "GridID"
        '
        'irregularPolarGridIdText
        '
        Me.irregularPolarGridIdText.Location = New System.Drawing.Point(83, 8)
        Me.irregularPolarGridIdText.Name = "irregularPolarGridIdText"
        Me.irregularPolarGridIdText.Size = New System.Drawing.Size(111, 20)
        Me.irregularPolarGridIdText.TabIndex = 34
        '
        'DiscreteReceptorsPage
        '
        Me.DiscreteReceptorsPage.Controls.Add(Me.DiscreteReceptorsControl)
        Me.DiscreteReceptorsPage.Location = New System.Drawing.Point(4, 22)
        Me.DiscreteReceptorsPage.Name = "DiscreteReceptorsPage"
        Me.DiscreteReceptorsPage.Size = New System.Drawing.Size(581, 483)
        Me.DiscreteReceptorsPage.TabIndex = 5
        Me.DiscreteReceptorsPage.Text = "Discrete Receptors"
        Me.DiscreteReceptorsPage.UseVisualStyleBackColor = True
        '
        'ViewGridPage
        '
        Me.ViewGridPage.Controls.Add(Me.showSBCheckBox)
        Me.ViewGridPage.Controls.Add(Me.defaultZoomBtn)
        Me.ViewGridPage.Controls.Add(Me.showDRCheckbox)
        Me.ViewGridPage.Controls.Add(Me.showBuildingsCheckBox)
        Me.ViewGridPage.Controls.Add(Me.polarZedGraph)
        Me.ViewGridPage.Controls.Add(Me.cartesianZedGraph)
        Me.ViewGridPage.Controls.Add(Me.showSourcesCheckbox)
        Me.ViewGridPage.Controls.Add(Me.gridIdsComboBox)
        Me.ViewGridPage.Controls.Add(Me.Label5)
        Me.ViewGridPage.Location = New System.Drawing.Point(4, 22)
        Me.ViewGridPage.Name = "ViewGridPage"
        Me.ViewGridPage.Size = New System.Drawing.Size(581, 483)
        Me.ViewGridPage.TabIndex = 4
        Me.ViewGridPage.Text = "View Your Grid"
        Me.ViewGridPage.UseVisualStyleBackColor = True
        '
        'showSBCheckBox
        '
        Me.showSBCheckBox.AutoSize = True
        Me.showSBCheckBox.Location = New System.Drawing.Point(419, 10)
        Me.showSBCheckBox.Name = "showSBCheckBox"
        Me.showSBCheckBox.Size = New System.Drawing.Size(70, 17)
        Me.showSBCheckBox.TabIndex = 52
        Me.showSBCheckBox.Text = "Show SB"
        Me.showSBCheckBox.UseVisualStyleBackColor = True
        '
        'defaultZoomBtn
        '
        Me.defaultZoomBtn.Location = New System.Drawing.Point(495, 4)
        Me.defaultZoomBtn.Name = "defaultZoomBtn"
        Me.defaultZoomBtn.Size = New System.Drawing.Size(83, 26)
        Me.defaultZoomBtn.TabIndex = 51
        Me.defaultZoomBtn.Text = "Default View"
        Me.defaultZoomBtn.UseVisualStyleBackColor = True
        '
        'showDRCheckbox
        '
        Me.showDRCheckbox.AutoSize = True
        Me.showDRCheckbox.Location = New System.Drawing.Point(341, 10)
        Me.showDRCheckbox.Name = "showDRCheckbox"
        Me.showDRCheckbox.Size = New System.Drawing.Size(72, 17)
        Me.showDRCheckbox.TabIndex = 43
        Me.showDRCheckbox.Text = "Show DR"
        Me.showDRCheckbox.UseVisualStyleBackColor = True
        '
        'showBuildingsCheckBox
        '
        Me.showBuildingsCheckBox.AutoSize = True
        Me.showBuildingsCheckBox.Location = New System.Drawing.Point(237, 10)
        Me.showBuildingsCheckBox.Name = "showBuildingsCheckBox"
        Me.showBuildingsCheckBox.Size = New System.Drawing.Size(98, 17)
        Me.showBuildingsCheckBox.TabIndex = 42
        Me.showBuildingsCheckBox.Text = "Show Buildings"
        Me.showBuildingsCheckBox.UseVisualStyleBackColor = True
        '
        'polarZedGraph
        '
        Me.polarZedGraph.IsEnableWheelZoom = False
        Me.polarZedGraph.Location = New System.Drawing.Point(73, 46)
        Me.polarZedGraph.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.polarZedGraph.Name = "polarZedGraph"
        Me.polarZedGraph.ScrollGrace = 0R
        Me.polarZedGraph.ScrollMaxX = 0R
        Me.polarZedGraph.ScrollMaxY = 0R
        Me.polarZedGraph.ScrollMaxY2 = 0R
        Me.polarZedGraph.ScrollMinX = 0R
        Me.polarZedGraph.ScrollMinY = 0R
        Me.polarZedGraph.ScrollMinY2 = 0R
        Me.polarZedGraph.Size = New System.Drawing.Size(434, 434)
        Me.polarZedGraph.TabIndex = 41
        '
        'cartesianZedGraph
        '
        Me.cartesianZedGraph.IsEnableHPan = False
        Me.cartesianZedGraph.IsEnableVPan = False
        Me.cartesianZedGraph.IsEnableWheelZoom = False
        Me.cartesianZedGraph.Location = New System.Drawing.Point(3, 46)
        Me.cartesianZedGraph.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cartesianZedGraph.Name = "cartesianZedGraph"
        Me.cartesianZedGraph.ScrollGrace = 0R
        Me.cartesianZedGraph.ScrollMaxX = 0R
        Me.cartesianZedGraph.ScrollMaxY = 0R
        Me.cartesianZedGraph.ScrollMaxY2 = 0R
        Me.cartesianZedGraph.ScrollMinX = 0R
        Me.cartesianZedGraph.ScrollMinY = 0R
        Me.cartesianZedGraph.ScrollMinY2 = 0R
        Me.cartesianZedGraph.Size = New System.Drawing.Size(575, 434)
        Me.cartesianZedGraph.TabIndex = 40
        '
        'showSourcesCheckbox
        '
        Me.showSourcesCheckbox.AutoSize = True
        Me.showSourcesCheckbox.Location = New System.Drawing.Point(136, 10)
        Me.showSourcesCheckbox.Name = "showSourcesCheckbox"
        Me.showSourcesCheckbox.Size = New System.Drawing.Size(95, 17)
        Me.showSourcesCheckbox.TabIndex = 39
        Me.showSourcesCheckbox.Text = "Show Sources"
        Me.showSourcesCheckbox.UseVisualStyleBackColor = True
        '
        'gridIdsComboBox
        '
        Me.gridIdsComboBox.FormattingEnabled = True
        Me.gridIdsComboBox.Location = New System.Drawing.Point(46, 8)
        Me.gridIdsComboBox.Name = "gridIdsComboBox"
        Me.gridIdsComboBox.Size = New System.Drawing.Size(84, 21)
        Me.gridIdsComboBox.TabIndex = 38
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "GridID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnUtm)
        Me.GroupBox1.Controls.Add(Me.rbtnLocal)
        Me.GroupBox1.Location = New System.Drawing.Point(183, 1)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(122, 40)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Coord System"
        '
        'rbtnUtm
        '
        Me.rbtnUtm.AutoSize = True
        Me.rbtnUtm.Location = New System.Drawing.Point(63, 17)
        Me.rbtnUtm.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnUtm.Name = "rbtnUtm"
        Me.rbtnUtm.Size = New System.Drawing.Size(49, 17)
        Me.rbtnUtm.TabIndex = 1001
        Me.rbtnUtm.Text = "UTM"
        Me.rbtnUtm.UseVisualStyleBackColor = True
        '
        'rbtnLocal
        '
        Me.rbtnLocal.AutoSize = True
        Me.rbtnLocal.Location = New System.Drawing.Point(8, 17)
        Me.rbtnLocal.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnLocal.Name = "rbtnLocal"
        Me.rbtnLocal.Size = New System.Drawing.Size(51, 17)
        Me.rbtnLocal.TabIndex = 1000
        Me.rbtnLocal.Text = "Local"
        Me.rbtnLocal.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(183, 562)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 21)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "View Grids"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'linkGoogleEarth
        '
        Me.linkGoogleEarth.AutoSize = True
        Me.linkGoogleEarth.Location = New System.Drawing.Point(410, 566)
        Me.linkGoogleEarth.Name = "linkGoogleEarth"
        Me.linkGoogleEarth.Size = New System.Drawing.Size(145, 13)
        Me.linkGoogleEarth.TabIndex = 81
        Me.linkGoogleEarth.TabStop = True
        Me.linkGoogleEarth.Text = "View Domain in Google Earth"
        '
        'RegularYAxisControl
        '
        Me.RegularYAxisControl.AxisType = AUSMODApplication.GridAxisType.Y
        Me.RegularYAxisControl.Location = New System.Drawing.Point(284, 57)
        Me.RegularYAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RegularYAxisControl.Name = "RegularYAxisControl"
        Me.RegularYAxisControl.Regularity = DataModel.GridRegularity.Regular
        Me.RegularYAxisControl.Size = New System.Drawing.Size(251, 421)
        Me.RegularYAxisControl.TabIndex = 38
        '
        'RegularXAxisControl
        '
        Me.RegularXAxisControl.AxisType = AUSMODApplication.GridAxisType.X
        Me.RegularXAxisControl.Location = New System.Drawing.Point(25, 57)
        Me.RegularXAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RegularXAxisControl.Name = "RegularXAxisControl"
        Me.RegularXAxisControl.Regularity = DataModel.GridRegularity.Regular
        Me.RegularXAxisControl.Size = New System.Drawing.Size(251, 421)
        Me.RegularXAxisControl.TabIndex = 37
        '
        'RegularThetaAxisControl
        '
        Me.RegularThetaAxisControl.AxisType = AUSMODApplication.GridAxisType.Theta
        Me.RegularThetaAxisControl.Location = New System.Drawing.Point(282, 44)
        Me.RegularThetaAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RegularThetaAxisControl.Name = "RegularThetaAxisControl"
        Me.RegularThetaAxisControl.Regularity = DataModel.GridRegularity.Regular
        Me.RegularThetaAxisControl.Size = New System.Drawing.Size(251, 433)
        Me.RegularThetaAxisControl.TabIndex = 38
        '
        'RegularRAxisControl
        '
        Me.RegularRAxisControl.AxisType = AUSMODApplication.GridAxisType.R
        Me.RegularRAxisControl.Location = New System.Drawing.Point(25, 44)
        Me.RegularRAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RegularRAxisControl.Name = "RegularRAxisControl"
        Me.RegularRAxisControl.Regularity = DataModel.GridRegularity.Regular
        Me.RegularRAxisControl.Size = New System.Drawing.Size(251, 433)
        Me.RegularRAxisControl.TabIndex = 37
        '
        'IrregularYAxisControl
        '
        Me.IrregularYAxisControl.AxisType = AUSMODApplication.GridAxisType.Y
        Me.IrregularYAxisControl.Location = New System.Drawing.Point(282, 44)
        Me.IrregularYAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.IrregularYAxisControl.Name = "IrregularYAxisControl"
        Me.IrregularYAxisControl.Regularity = DataModel.GridRegularity.Irregular
        Me.IrregularYAxisControl.Size = New System.Drawing.Size(251, 436)
        Me.IrregularYAxisControl.TabIndex = 38
        '
        'IrregularXAxisControl
        '
        Me.IrregularXAxisControl.AxisType = AUSMODApplication.GridAxisType.X
        Me.IrregularXAxisControl.Location = New System.Drawing.Point(25, 44)
        Me.IrregularXAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.IrregularXAxisControl.Name = "IrregularXAxisControl"
        Me.IrregularXAxisControl.Regularity = DataModel.GridRegularity.Irregular
        Me.IrregularXAxisControl.Size = New System.Drawing.Size(251, 436)
        Me.IrregularXAxisControl.TabIndex = 37
        '
        'IrregularThetaAxisControl
        '
        Me.IrregularThetaAxisControl.AxisType = AUSMODApplication.GridAxisType.Theta
        Me.IrregularThetaAxisControl.Location = New System.Drawing.Point(282, 44)
        Me.IrregularThetaAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.IrregularThetaAxisControl.Name = "IrregularThetaAxisControl"
        Me.IrregularThetaAxisControl.Regularity = DataModel.GridRegularity.Irregular
        Me.IrregularThetaAxisControl.Size = New System.Drawing.Size(251, 436)
        Me.IrregularThetaAxisControl.TabIndex = 38
        '
        'IrregularRAxisControl
        '
        Me.IrregularRAxisControl.AxisType = AUSMODApplication.GridAxisType.R
        Me.IrregularRAxisControl.Location = New System.Drawing.Point(25, 44)
        Me.IrregularRAxisControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.IrregularRAxisControl.Name = "IrregularRAxisControl"
        Me.IrregularRAxisControl.Regularity = DataModel.GridRegularity.Irregular
        Me.IrregularRAxisControl.Size = New System.Drawing.Size(251, 436)
        Me.IrregularRAxisControl.TabIndex = 37
        '
        'DiscreteReceptorsControl
        '
        Me.DiscreteReceptorsControl.CurrentAusModProject = Nothing
        Me.DiscreteReceptorsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DiscreteReceptorsControl.Location = New System.Drawing.Point(0, 0)
        Me.DiscreteReceptorsControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.DiscreteReceptorsControl.Name = "DiscreteReceptorsControl"
        Me.DiscreteReceptorsControl.Result = AUSMODApplication.FormResult.Cancel
        Me.DiscreteReceptorsControl.Size = New System.Drawing.Size(581, 483)
        Me.DiscreteReceptorsControl.TabIndex = 0
        '
        'frmRE_Grids
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(784, 590)
        Me.ControlBox = False
        Me.Controls.Add(Me.linkGoogleEarth)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GridTab)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmRE_Grids"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Design Your Grid Networks"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridTab.ResumeLayout(False)
        Me.RegularCartesianPage.ResumeLayout(False)
        Me.RegularCartesianPage.PerformLayout()
        Me.RegularPolarPage.ResumeLayout(False)
        Me.RegularPolarPage.PerformLayout()
        Me.regularOriginGroup.ResumeLayout(False)
        Me.regularOriginGroup.PerformLayout()
        CType(Me.regularNumY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.regularNumX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.IrregularCartesianPage.ResumeLayout(False)
        Me.IrregularCartesianPage.PerformLayout()
        Me.IrregularPolarPage.ResumeLayout(False)
        Me.IrregularPolarPage.PerformLayout()
        Me.irregularOriginGroup.ResumeLayout(False)
        Me.irregularOriginGroup.PerformLayout()
        CType(Me.irregularNumY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.irregularNumX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DiscreteReceptorsPage.ResumeLayout(False)
        Me.ViewGridPage.ResumeLayout(False)
        Me.ViewGridPage.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GridTab As System.Windows.Forms.TabControl
    Friend WithEvents RegularCartesianPage As System.Windows.Forms.TabPage
    Friend WithEvents RegularPolarPage As System.Windows.Forms.TabPage
    Friend WithEvents IrregularCartesianPage As System.Windows.Forms.TabPage
    Friend WithEvents IrregularPolarPage As System.Windows.Forms.TabPage
    Friend WithEvents ViewGridPage As System.Windows.Forms.TabPage
    Friend WithEvents RegularYAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents RegularXAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents regularCartesianGridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents regularCartesianGridIdText As System.Windows.Forms.TextBox
    Friend WithEvents RegularThetaAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents RegularRAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents regularPolarGridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents regularPolarGridIdText As System.Windows.Forms.TextBox
    Friend WithEvents IrregularYAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents IrregularXAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents irregularCartesianGridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents irregularCartesianGridIdText As System.Windows.Forms.TextBox
    Friend WithEvents IrregularThetaAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents IrregularRAxisControl As AUSMODApplication.GridAxisControl
    Friend WithEvents irregularPolarGridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents irregularPolarGridIdText As System.Windows.Forms.TextBox
    Friend WithEvents showSourcesCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents gridIdsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cartesianZedGraph As ZedGraph.ZedGraphControl
    Friend WithEvents polarZedGraph As ZedGraph.ZedGraphControl
    Friend WithEvents DiscreteReceptorsPage As System.Windows.Forms.TabPage
    Friend WithEvents DiscreteReceptorsControl As AUSMODApplication.DiscreteReceptorsControl
    Friend WithEvents regularOriginGroup As System.Windows.Forms.GroupBox
    Friend WithEvents regularNumY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents regularNumX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents irregularOriginGroup As System.Windows.Forms.GroupBox
    Friend WithEvents irregularNumY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents irregularNumX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents defaultZoomBtn As System.Windows.Forms.Button
    Friend WithEvents showDRCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents showBuildingsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnUtm As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnLocal As System.Windows.Forms.RadioButton
    Friend WithEvents computationalGridButton As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents importNestedGridBtn As System.Windows.Forms.Button
    Friend WithEvents showSBCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents linkGoogleEarth As System.Windows.Forms.LinkLabel
End Class
