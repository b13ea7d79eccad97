<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCO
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCO))
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.title2Text = New System.Windows.Forms.TextBox()
        Me.title1Text = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.depositionRbtn = New System.Windows.Forms.RadioButton()
        Me.concentrationRbtn = New System.Windows.Forms.RadioButton()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.annualCheckbox = New System.Windows.Forms.CheckBox()
        Me.periodCheckBox = New System.Windows.Forms.CheckBox()
        Me.monthCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.hour24CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour12CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour8CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour6CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour4CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour3CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour2CheckBox = New System.Windows.Forms.CheckBox()
        Me.hour1CheckBox = New System.Windows.Forms.CheckBox()
        Me.pollutantCombo = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.noneRbtn = New System.Windows.Forms.RadioButton()
        Me.numConstant = New System.Windows.Forms.NumericUpDown()
        Me.variableRbtn = New System.Windows.Forms.RadioButton()
        Me.constantRbtn = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.conversionFactorText = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.concentrationUnitsCombo = New System.Windows.Forms.ComboBox()
        Me.emissionRateUnitsCombo = New System.Windows.Forms.ComboBox()
        Me.concDepUnitsLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DepositionGroupBox = New System.Windows.Forms.GroupBox()
        Me.DepositionWetDryGroup = New System.Windows.Forms.GroupBox()
        Me.depositionWetCheckBox = New System.Windows.Forms.CheckBox()
        Me.depositionDryCheckBox = New System.Windows.Forms.CheckBox()
        Me.depositionTotalCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.depletionWetCheckBox = New System.Windows.Forms.CheckBox()
        Me.depletionDryCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.enableLowWindCheckBox = New System.Windows.Forms.CheckBox()
        Me.lowWindPanel = New System.Windows.Forms.Panel()
        Me.lowWind3Rbtn = New System.Windows.Forms.RadioButton()
        Me.lowWind2Or3Panel = New System.Windows.Forms.Panel()
        Me.numMaxMeandar = New System.Windows.Forms.NumericUpDown()
        Me.numSigmaV = New System.Windows.Forms.NumericUpDown()
        Me.numMinWs = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lowWind2Rbtn = New System.Windows.Forms.RadioButton()
        Me.lowWind1Rbtn = New System.Windows.Forms.RadioButton()
        Me.noxConversionCheckbox = New System.Windows.Forms.CheckBox()
        Me.frictionVelocityChkBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.terrainElevatedRbtn = New System.Windows.Forms.RadioButton()
        Me.terrainFlatRbtn = New System.Windows.Forms.RadioButton()
        Me.ToolTipCO1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.numConstant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.DepositionGroupBox.SuspendLayout()
        Me.DepositionWetDryGroup.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.lowWindPanel.SuspendLayout()
        Me.lowWind2Or3Panel.SuspendLayout()
        CType(Me.numMaxMeandar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSigmaV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMinWs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(705, 555)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 40)
        Me.ButNo.TabIndex = 13
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(766, 555)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 12
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 493)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, -1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 498)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.title2Text)
        Me.GroupBox1.Controls.Add(Me.title1Text)
        Me.GroupBox1.Location = New System.Drawing.Point(194, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(627, 81)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Simulation Title"
        '
        'title2Text
        '
        Me.title2Text.Location = New System.Drawing.Point(13, 46)
        Me.title2Text.MaxLength = 69
        Me.title2Text.Name = "title2Text"
        Me.title2Text.Size = New System.Drawing.Size(608, 20)
        Me.title2Text.TabIndex = 1
        '
        'title1Text
        '
        Me.title1Text.Location = New System.Drawing.Point(13, 20)
        Me.title1Text.MaxLength = 69
        Me.title1Text.Name = "title1Text"
        Me.title1Text.Size = New System.Drawing.Size(608, 20)
        Me.title1Text.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.depositionRbtn)
        Me.GroupBox2.Controls.Add(Me.concentrationRbtn)
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.DepositionGroupBox)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Location = New System.Drawing.Point(194, 109)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(627, 291)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Model Output"
        '
        'depositionRbtn
        '
        Me.depositionRbtn.AutoSize = True
        Me.depositionRbtn.Location = New System.Drawing.Point(142, 28)
        Me.depositionRbtn.Name = "depositionRbtn"
        Me.depositionRbtn.Size = New System.Drawing.Size(75, 17)
        Me.depositionRbtn.TabIndex = 8
        Me.depositionRbtn.TabStop = True
        Me.depositionRbtn.Text = "Deposition"
        Me.depositionRbtn.UseVisualStyleBackColor = True
        '
        'concentrationRbtn
        '
        Me.concentrationRbtn.AutoSize = True
        Me.concentrationRbtn.Location = New System.Drawing.Point(28, 28)
        Me.concentrationRbtn.Name = "concentrationRbtn"
        Me.concentrationRbtn.Size = New System.Drawing.Size(91, 17)
        Me.concentrationRbtn.TabIndex = 7
        Me.concentrationRbtn.TabStop = True
        Me.concentrationRbtn.Text = "Concentration"
        Me.concentrationRbtn.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GroupBox11)
        Me.GroupBox10.Controls.Add(Me.GroupBox5)
        Me.GroupBox10.Controls.Add(Me.pollutantCombo)
        Me.GroupBox10.Location = New System.Drawing.Point(328, 70)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(293, 208)
        Me.GroupBox10.TabIndex = 6
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Pollutant"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.annualCheckbox)
        Me.GroupBox11.Controls.Add(Me.periodCheckBox)
        Me.GroupBox11.Controls.Add(Me.monthCheckBox)
        Me.GroupBox11.Location = New System.Drawing.Point(9, 149)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(278, 51)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Avg. Period > 24 Hrs"
        '
        'annualCheckbox
        '
        Me.annualCheckbox.AutoSize = True
        Me.annualCheckbox.Location = New System.Drawing.Point(152, 28)
        Me.annualCheckbox.Name = "annualCheckbox"
        Me.annualCheckbox.Size = New System.Drawing.Size(59, 17)
        Me.annualCheckbox.TabIndex = 5
        Me.annualCheckbox.Text = "Annual"
        Me.annualCheckbox.UseVisualStyleBackColor = True
        '
        'periodCheckBox
        '
        Me.periodCheckBox.AutoSize = True
        Me.periodCheckBox.Location = New System.Drawing.Point(83, 28)
        Me.periodCheckBox.Name = "periodCheckBox"
        Me.periodCheckBox.Size = New System.Drawing.Size(64, 17)
        Me.periodCheckBox.TabIndex = 4
        Me.periodCheckBox.Text = "Period /"
        Me.periodCheckBox.UseVisualStyleBackColor = True
        '
        'monthCheckBox
        '
        Me.monthCheckBox.AutoSize = True
        Me.monthCheckBox.Location = New System.Drawing.Point(10, 28)
        Me.monthCheckBox.Name = "monthCheckBox"
        Me.monthCheckBox.Size = New System.Drawing.Size(56, 17)
        Me.monthCheckBox.TabIndex = 0
        Me.monthCheckBox.Text = "Month"
        Me.monthCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.hour24CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour12CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour8CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour6CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour4CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour3CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour2CheckBox)
        Me.GroupBox5.Controls.Add(Me.hour1CheckBox)
        Me.GroupBox5.Location = New System.Drawing.Point(9, 58)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(278, 80)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Avg. Period <= 24 Hrs"
        '
        'hour24CheckBox
        '
        Me.hour24CheckBox.AutoSize = True
        Me.hour24CheckBox.Location = New System.Drawing.Point(211, 53)
        Me.hour24CheckBox.Name = "hour24CheckBox"
        Me.hour24CheckBox.Size = New System.Drawing.Size(64, 17)
        Me.hour24CheckBox.TabIndex = 7
        Me.hour24CheckBox.Text = "24 Hour"
        Me.hour24CheckBox.UseVisualStyleBackColor = True
        '
        'hour12CheckBox
        '
        Me.hour12CheckBox.AutoSize = True
        Me.hour12CheckBox.Location = New System.Drawing.Point(147, 53)
        Me.hour12CheckBox.Name = "hour12CheckBox"
        Me.hour12CheckBox.Size = New System.Drawing.Size(64, 17)
        Me.hour12CheckBox.TabIndex = 6
        Me.hour12CheckBox.Text = "12 Hour"
        Me.hour12CheckBox.UseVisualStyleBackColor = True
        '
        'hour8CheckBox
        '
        Me.hour8CheckBox.AutoSize = True
        Me.hour8CheckBox.Location = New System.Drawing.Point(83, 53)
        Me.hour8CheckBox.Name = "hour8CheckBox"
        Me.hour8CheckBox.Size = New System.Drawing.Size(58, 17)
        Me.hour8CheckBox.TabIndex = 5
        Me.hour8CheckBox.Text = "8 Hour"
        Me.hour8CheckBox.UseVisualStyleBackColor = True
        '
        'hour6CheckBox
        '
        Me.hour6CheckBox.AutoSize = True
        Me.hour6CheckBox.Location = New System.Drawing.Point(10, 53)
        Me.hour6CheckBox.Name = "hour6CheckBox"
        Me.hour6CheckBox.Size = New System.Drawing.Size(58, 17)
        Me.hour6CheckBox.TabIndex = 4
        Me.hour6CheckBox.Text = "6 Hour"
        Me.hour6CheckBox.UseVisualStyleBackColor = True
        '
        'hour4CheckBox
        '
        Me.hour4CheckBox.AutoSize = True
        Me.hour4CheckBox.Location = New System.Drawing.Point(211, 30)
        Me.hour4CheckBox.Name = "hour4CheckBox"
        Me.hour4CheckBox.Size = New System.Drawing.Size(58, 17)
        Me.hour4CheckBox.TabIndex = 3
        Me.hour4CheckBox.Text = "4 Hour"
        Me.hour4CheckBox.UseVisualStyleBackColor = True
        '
        'hour3CheckBox
        '
        Me.hour3CheckBox.AutoSize = True
        Me.hour3CheckBox.Location = New System.Drawing.Point(147, 30)
        Me.hour3CheckBox.Name = "hour3CheckBox"
        Me.hour3CheckBox.Size = New System.Drawing.Size(58, 17)
        Me.hour3CheckBox.TabIndex = 2
        Me.hour3CheckBox.Text = "3 Hour"
        Me.hour3CheckBox.UseVisualStyleBackColor = True
        '
        'hour2CheckBox
        '
        Me.hour2CheckBox.AutoSize = True
        Me.hour2CheckBox.Location = New System.Drawing.Point(83, 30)
        Me.hour2CheckBox.Name = "hour2CheckBox"
        Me.hour2CheckBox.Size = New System.Drawing.Size(58, 17)
        Me.hour2CheckBox.TabIndex = 1
        Me.hour2CheckBox.Text = "2 Hour"
        Me.hour2CheckBox.UseVisualStyleBackColor = True
        '
        'hour1CheckBox
        '
        Me.hour1CheckBox.AutoSize = True
        Me.hour1CheckBox.Location = New System.Drawing.Point(10, 30)
        Me.hour1CheckBox.Name = "hour1CheckBox"
        Me.hour1CheckBox.Size = New System.Drawing.Size(58, 17)
        Me.hour1CheckBox.TabIndex = 0
        Me.hour1CheckBox.Text = "1 Hour"
        Me.hour1CheckBox.UseVisualStyleBackColor = True
        '
        'pollutantCombo
        '
        Me.pollutantCombo.FormattingEnabled = True
        Me.pollutantCombo.Items.AddRange(New Object() {"SO2", "NO2", "NOX", "CO", "PM10", "Odour", "TSP", "Other"})
        Me.pollutantCombo.Location = New System.Drawing.Point(9, 25)
        Me.pollutantCombo.Name = "pollutantCombo"
        Me.pollutantCombo.Size = New System.Drawing.Size(278, 21)
        Me.pollutantCombo.TabIndex = 0
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.noneRbtn)
        Me.GroupBox9.Controls.Add(Me.numConstant)
        Me.GroupBox9.Controls.Add(Me.variableRbtn)
        Me.GroupBox9.Controls.Add(Me.constantRbtn)
        Me.GroupBox9.Location = New System.Drawing.Point(269, 12)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(352, 52)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Pollutant Background"
        Me.ToolTipCO1.SetToolTip(Me.GroupBox9, "NO2 and SO2 should be given in PPB, CO should be given in PPM. Rest should be sam" & _
                "e as output units")
        '
        'noneRbtn
        '
        Me.noneRbtn.AutoSize = True
        Me.noneRbtn.Location = New System.Drawing.Point(296, 23)
        Me.noneRbtn.Name = "noneRbtn"
        Me.noneRbtn.Size = New System.Drawing.Size(51, 17)
        Me.noneRbtn.TabIndex = 6
        Me.noneRbtn.TabStop = True
        Me.noneRbtn.Text = "None"
        Me.noneRbtn.UseVisualStyleBackColor = True
        '
        'numConstant
        '
        Me.numConstant.DecimalPlaces = 2
        Me.numConstant.Enabled = False
        Me.numConstant.Location = New System.Drawing.Point(84, 23)
        Me.numConstant.Name = "numConstant"
        Me.numConstant.Size = New System.Drawing.Size(75, 20)
        Me.numConstant.TabIndex = 5
        Me.ToolTipCO1.SetToolTip(Me.numConstant, "Units PPB for NO2 and SO2, PPM for CO")
        '
        'variableRbtn
        '
        Me.variableRbtn.AutoSize = True
        Me.variableRbtn.Location = New System.Drawing.Point(166, 23)
        Me.variableRbtn.Name = "variableRbtn"
        Me.variableRbtn.Size = New System.Drawing.Size(124, 17)
        Me.variableRbtn.TabIndex = 4
        Me.variableRbtn.TabStop = True
        Me.variableRbtn.Text = "Variable Background"
        Me.variableRbtn.UseVisualStyleBackColor = True
        '
        'constantRbtn
        '
        Me.constantRbtn.AutoSize = True
        Me.constantRbtn.Location = New System.Drawing.Point(11, 23)
        Me.constantRbtn.Name = "constantRbtn"
        Me.constantRbtn.Size = New System.Drawing.Size(67, 17)
        Me.constantRbtn.TabIndex = 3
        Me.constantRbtn.TabStop = True
        Me.constantRbtn.Text = "Constant"
        Me.ToolTipCO1.SetToolTip(Me.constantRbtn, "Units for NO2 and SO2 are PPB, CO it should be PPM")
        Me.constantRbtn.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.conversionFactorText)
        Me.GroupBox7.Controls.Add(Me.Label3)
        Me.GroupBox7.Controls.Add(Me.concentrationUnitsCombo)
        Me.GroupBox7.Controls.Add(Me.emissionRateUnitsCombo)
        Me.GroupBox7.Controls.Add(Me.concDepUnitsLabel)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 174)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(309, 104)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Units"
        '
        'conversionFactorText
        '
        Me.conversionFactorText.BackColor = System.Drawing.SystemColors.Window
        Me.conversionFactorText.Enabled = False
        Me.conversionFactorText.Location = New System.Drawing.Point(129, 76)
        Me.conversionFactorText.Name = "conversionFactorText"
        Me.conversionFactorText.ReadOnly = True
        Me.conversionFactorText.Size = New System.Drawing.Size(175, 20)
        Me.conversionFactorText.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Conversion Factor:"
        '
        'concentrationUnitsCombo
        '
        Me.concentrationUnitsCombo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.concentrationUnitsCombo.FormattingEnabled = True
        Me.concentrationUnitsCombo.Items.AddRange(New Object() {"µg/m³", "mg/m³", "µg/m²", "mg/m²", "Odour Units (OU)"})
        Me.concentrationUnitsCombo.Location = New System.Drawing.Point(129, 45)
        Me.concentrationUnitsCombo.Name = "concentrationUnitsCombo"
        Me.concentrationUnitsCombo.Size = New System.Drawing.Size(175, 21)
        Me.concentrationUnitsCombo.TabIndex = 3
        '
        'emissionRateUnitsCombo
        '
        Me.emissionRateUnitsCombo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.emissionRateUnitsCombo.FormattingEnabled = True
        Me.emissionRateUnitsCombo.Items.AddRange(New Object() {"gram/second", "gram/minute", "kg/hour", "tonnes/year", "OUV/second", "OUV/minute"})
        Me.emissionRateUnitsCombo.Location = New System.Drawing.Point(129, 18)
        Me.emissionRateUnitsCombo.Name = "emissionRateUnitsCombo"
        Me.emissionRateUnitsCombo.Size = New System.Drawing.Size(175, 21)
        Me.emissionRateUnitsCombo.TabIndex = 2
        '
        'concDepUnitsLabel
        '
        Me.concDepUnitsLabel.AutoSize = True
        Me.concDepUnitsLabel.Location = New System.Drawing.Point(16, 50)
        Me.concDepUnitsLabel.Name = "concDepUnitsLabel"
        Me.concDepUnitsLabel.Size = New System.Drawing.Size(103, 13)
        Me.concDepUnitsLabel.TabIndex = 1
        Me.concDepUnitsLabel.Text = "Concentration Units:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Emission Rate Units:"
        '
        'DepositionGroupBox
        '
        Me.DepositionGroupBox.Controls.Add(Me.DepositionWetDryGroup)
        Me.DepositionGroupBox.Controls.Add(Me.depositionTotalCheckBox)
        Me.DepositionGroupBox.Enabled = False
        Me.DepositionGroupBox.Location = New System.Drawing.Point(164, 70)
        Me.DepositionGroupBox.Name = "DepositionGroupBox"
        Me.DepositionGroupBox.Size = New System.Drawing.Size(158, 95)
        Me.DepositionGroupBox.TabIndex = 3
        Me.DepositionGroupBox.TabStop = False
        Me.DepositionGroupBox.Text = "Deposition Options"
        '
        'DepositionWetDryGroup
        '
        Me.DepositionWetDryGroup.Controls.Add(Me.depositionWetCheckBox)
        Me.DepositionWetDryGroup.Controls.Add(Me.depositionDryCheckBox)
        Me.DepositionWetDryGroup.Location = New System.Drawing.Point(76, 20)
        Me.DepositionWetDryGroup.Name = "DepositionWetDryGroup"
        Me.DepositionWetDryGroup.Size = New System.Drawing.Size(76, 69)
        Me.DepositionWetDryGroup.TabIndex = 1
        Me.DepositionWetDryGroup.TabStop = False
        '
        'depositionWetCheckBox
        '
        Me.depositionWetCheckBox.AutoSize = True
        Me.depositionWetCheckBox.Location = New System.Drawing.Point(6, 40)
        Me.depositionWetCheckBox.Name = "depositionWetCheckBox"
        Me.depositionWetCheckBox.Size = New System.Drawing.Size(46, 17)
        Me.depositionWetCheckBox.TabIndex = 1
        Me.depositionWetCheckBox.Text = "Wet"
        Me.depositionWetCheckBox.UseVisualStyleBackColor = True
        '
        'depositionDryCheckBox
        '
        Me.depositionDryCheckBox.AutoSize = True
        Me.depositionDryCheckBox.Location = New System.Drawing.Point(6, 17)
        Me.depositionDryCheckBox.Name = "depositionDryCheckBox"
        Me.depositionDryCheckBox.Size = New System.Drawing.Size(42, 17)
        Me.depositionDryCheckBox.TabIndex = 0
        Me.depositionDryCheckBox.Text = "Dry"
        Me.depositionDryCheckBox.UseVisualStyleBackColor = True
        '
        'depositionTotalCheckBox
        '
        Me.depositionTotalCheckBox.AutoSize = True
        Me.depositionTotalCheckBox.Location = New System.Drawing.Point(20, 47)
        Me.depositionTotalCheckBox.Name = "depositionTotalCheckBox"
        Me.depositionTotalCheckBox.Size = New System.Drawing.Size(50, 17)
        Me.depositionTotalCheckBox.TabIndex = 0
        Me.depositionTotalCheckBox.Text = "Total"
        Me.depositionTotalCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.depletionWetCheckBox)
        Me.GroupBox4.Controls.Add(Me.depletionDryCheckBox)
        Me.GroupBox4.Location = New System.Drawing.Point(13, 70)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(145, 95)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Depletion Options"
        '
        'depletionWetCheckBox
        '
        Me.depletionWetCheckBox.AutoSize = True
        Me.depletionWetCheckBox.Location = New System.Drawing.Point(27, 57)
        Me.depletionWetCheckBox.Name = "depletionWetCheckBox"
        Me.depletionWetCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.depletionWetCheckBox.TabIndex = 3
        Me.depletionWetCheckBox.Text = "Wet (WETDPLT)"
        Me.depletionWetCheckBox.UseVisualStyleBackColor = True
        '
        'depletionDryCheckBox
        '
        Me.depletionDryCheckBox.AutoSize = True
        Me.depletionDryCheckBox.Location = New System.Drawing.Point(27, 28)
        Me.depletionDryCheckBox.Name = "depletionDryCheckBox"
        Me.depletionDryCheckBox.Size = New System.Drawing.Size(102, 17)
        Me.depletionDryCheckBox.TabIndex = 2
        Me.depletionDryCheckBox.Text = "Dry (DRYDPLT)"
        Me.depletionDryCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.enableLowWindCheckBox)
        Me.GroupBox8.Controls.Add(Me.lowWindPanel)
        Me.GroupBox8.Controls.Add(Me.noxConversionCheckbox)
        Me.GroupBox8.Controls.Add(Me.frictionVelocityChkBox)
        Me.GroupBox8.Location = New System.Drawing.Point(194, 406)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(621, 127)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Other Options (BETA)"
        '
        'enableLowWindCheckBox
        '
        Me.enableLowWindCheckBox.AutoSize = True
        Me.enableLowWindCheckBox.Location = New System.Drawing.Point(20, 28)
        Me.enableLowWindCheckBox.Name = "enableLowWindCheckBox"
        Me.enableLowWindCheckBox.Size = New System.Drawing.Size(74, 17)
        Me.enableLowWindCheckBox.TabIndex = 29
        Me.enableLowWindCheckBox.Text = "Low Wind"
        Me.enableLowWindCheckBox.UseVisualStyleBackColor = True
        '
        'lowWindPanel
        '
        Me.lowWindPanel.Controls.Add(Me.lowWind3Rbtn)
        Me.lowWindPanel.Controls.Add(Me.lowWind2Or3Panel)
        Me.lowWindPanel.Controls.Add(Me.lowWind2Rbtn)
        Me.lowWindPanel.Controls.Add(Me.lowWind1Rbtn)
        Me.lowWindPanel.Location = New System.Drawing.Point(160, 19)
        Me.lowWindPanel.Name = "lowWindPanel"
        Me.lowWindPanel.Size = New System.Drawing.Size(417, 85)
        Me.lowWindPanel.TabIndex = 17
        '
        'lowWind3Rbtn
        '
        Me.lowWind3Rbtn.AutoSize = True
        Me.lowWind3Rbtn.Location = New System.Drawing.Point(8, 59)
        Me.lowWind3Rbtn.Name = "lowWind3Rbtn"
        Me.lowWind3Rbtn.Size = New System.Drawing.Size(86, 17)
        Me.lowWind3Rbtn.TabIndex = 29
        Me.lowWind3Rbtn.TabStop = True
        Me.lowWind3Rbtn.Text = "LOWWIND3"
        Me.ToolTip1.SetToolTip(Me.lowWind3Rbtn, "SigmaV=.3, No upwind dispersion")
        Me.lowWind3Rbtn.UseVisualStyleBackColor = True
        '
        'lowWind2Or3Panel
        '
        Me.lowWind2Or3Panel.Controls.Add(Me.numMaxMeandar)
        Me.lowWind2Or3Panel.Controls.Add(Me.numSigmaV)
        Me.lowWind2Or3Panel.Controls.Add(Me.numMinWs)
        Me.lowWind2Or3Panel.Controls.Add(Me.Label8)
        Me.lowWind2Or3Panel.Controls.Add(Me.Label7)
        Me.lowWind2Or3Panel.Controls.Add(Me.Label4)
        Me.lowWind2Or3Panel.Location = New System.Drawing.Point(185, 3)
        Me.lowWind2Or3Panel.Name = "lowWind2Or3Panel"
        Me.lowWind2Or3Panel.Size = New System.Drawing.Size(225, 53)
        Me.lowWind2Or3Panel.TabIndex = 28
        '
        'numMaxMeandar
        '
        Me.numMaxMeandar.DecimalPlaces = 4
        Me.numMaxMeandar.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numMaxMeandar.Location = New System.Drawing.Point(148, 27)
        Me.numMaxMeandar.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numMaxMeandar.Name = "numMaxMeandar"
        Me.numMaxMeandar.Size = New System.Drawing.Size(66, 20)
        Me.numMaxMeandar.TabIndex = 38
        '
        'numSigmaV
        '
        Me.numSigmaV.DecimalPlaces = 4
        Me.numSigmaV.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSigmaV.Location = New System.Drawing.Point(76, 27)
        Me.numSigmaV.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numSigmaV.Name = "numSigmaV"
        Me.numSigmaV.Size = New System.Drawing.Size(66, 20)
        Me.numSigmaV.TabIndex = 38
        '
        'numMinWs
        '
        Me.numMinWs.DecimalPlaces = 4
        Me.numMinWs.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numMinWs.Location = New System.Drawing.Point(4, 27)
        Me.numMinWs.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numMinWs.Name = "numMinWs"
        Me.numMinWs.Size = New System.Drawing.Size(66, 20)
        Me.numMinWs.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(145, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Max Meandar"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(43, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "SigmaV"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Minimum WS"
        '
        'lowWind2Rbtn
        '
        Me.lowWind2Rbtn.AutoSize = True
        Me.lowWind2Rbtn.Location = New System.Drawing.Point(8, 33)
        Me.lowWind2Rbtn.Name = "lowWind2Rbtn"
        Me.lowWind2Rbtn.Size = New System.Drawing.Size(86, 17)
        Me.lowWind2Rbtn.TabIndex = 27
        Me.lowWind2Rbtn.TabStop = True
        Me.lowWind2Rbtn.Text = "LOWWIND2"
        Me.ToolTip1.SetToolTip(Me.lowWind2Rbtn, "Max Meander -.95 SigmaV=.3")
        Me.lowWind2Rbtn.UseVisualStyleBackColor = True
        '
        'lowWind1Rbtn
        '
        Me.lowWind1Rbtn.AutoSize = True
        Me.lowWind1Rbtn.Location = New System.Drawing.Point(8, 8)
        Me.lowWind1Rbtn.Name = "lowWind1Rbtn"
        Me.lowWind1Rbtn.Size = New System.Drawing.Size(154, 17)
        Me.lowWind1Rbtn.TabIndex = 23
        Me.lowWind1Rbtn.TabStop = True
        Me.lowWind1Rbtn.Text = "LOWWIND1 (No Meandar)"
        Me.ToolTip1.SetToolTip(Me.lowWind1Rbtn, "No meander SigamV=0.5 m/s")
        Me.lowWind1Rbtn.UseVisualStyleBackColor = True
        '
        'noxConversionCheckbox
        '
        Me.noxConversionCheckbox.AutoSize = True
        Me.noxConversionCheckbox.Location = New System.Drawing.Point(20, 79)
        Me.noxConversionCheckbox.Name = "noxConversionCheckbox"
        Me.noxConversionCheckbox.Size = New System.Drawing.Size(134, 17)
        Me.noxConversionCheckbox.TabIndex = 16
        Me.noxConversionCheckbox.Text = "NOx conversion (OLM)"
        Me.noxConversionCheckbox.UseVisualStyleBackColor = True
        '
        'frictionVelocityChkBox
        '
        Me.frictionVelocityChkBox.AutoSize = True
        Me.frictionVelocityChkBox.Location = New System.Drawing.Point(20, 53)
        Me.frictionVelocityChkBox.Name = "frictionVelocityChkBox"
        Me.frictionVelocityChkBox.Size = New System.Drawing.Size(129, 17)
        Me.frictionVelocityChkBox.TabIndex = 15
        Me.frictionVelocityChkBox.Text = "Adjust friction Velocity"
        Me.frictionVelocityChkBox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.terrainElevatedRbtn)
        Me.GroupBox3.Controls.Add(Me.terrainFlatRbtn)
        Me.GroupBox3.Location = New System.Drawing.Point(190, 553)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(322, 42)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Terrain"
        '
        'terrainElevatedRbtn
        '
        Me.terrainElevatedRbtn.AutoSize = True
        Me.terrainElevatedRbtn.Location = New System.Drawing.Point(169, 15)
        Me.terrainElevatedRbtn.Name = "terrainElevatedRbtn"
        Me.terrainElevatedRbtn.Size = New System.Drawing.Size(67, 17)
        Me.terrainElevatedRbtn.TabIndex = 1
        Me.terrainElevatedRbtn.TabStop = True
        Me.terrainElevatedRbtn.Text = "Elevated"
        Me.terrainElevatedRbtn.UseVisualStyleBackColor = True
        '
        'terrainFlatRbtn
        '
        Me.terrainFlatRbtn.AutoSize = True
        Me.terrainFlatRbtn.Location = New System.Drawing.Point(86, 15)
        Me.terrainFlatRbtn.Name = "terrainFlatRbtn"
        Me.terrainFlatRbtn.Size = New System.Drawing.Size(42, 17)
        Me.terrainFlatRbtn.TabIndex = 0
        Me.terrainFlatRbtn.TabStop = True
        Me.terrainFlatRbtn.Text = "Flat"
        Me.terrainFlatRbtn.UseVisualStyleBackColor = True
        '
        'ToolTipCO1
        '
        Me.ToolTipCO1.Tag = ""
        Me.ToolTipCO1.ToolTipTitle = "Control Pathway"
        '
        'frmCO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(833, 607)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmCO"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Model Control"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.numConstant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.DepositionGroupBox.ResumeLayout(False)
        Me.DepositionGroupBox.PerformLayout()
        Me.DepositionWetDryGroup.ResumeLayout(False)
        Me.DepositionWetDryGroup.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.lowWindPanel.ResumeLayout(False)
        Me.lowWindPanel.PerformLayout()
        Me.lowWind2Or3Panel.ResumeLayout(False)
        Me.lowWind2Or3Panel.PerformLayout()
        CType(Me.numMaxMeandar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSigmaV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMinWs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents title2Text As System.Windows.Forms.TextBox
    Friend WithEvents title1Text As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DepositionGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents DepositionWetDryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents depositionWetCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents depositionDryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents depositionTotalCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents depletionWetCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents depletionDryCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents concentrationUnitsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents emissionRateUnitsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents concDepUnitsLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents depositionRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents concentrationRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents pollutantCombo As System.Windows.Forms.ComboBox
    Friend WithEvents conversionFactorText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numConstant As System.Windows.Forms.NumericUpDown
    Friend WithEvents variableRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents constantRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents hour24CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour12CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour8CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour6CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour4CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour3CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour2CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents hour1CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents periodCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents monthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents terrainElevatedRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents terrainFlatRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents noxConversionCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents frictionVelocityChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents lowWindPanel As System.Windows.Forms.Panel
    Friend WithEvents lowWind2Or3Panel As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lowWind2Rbtn As System.Windows.Forms.RadioButton
    Friend WithEvents lowWind1Rbtn As System.Windows.Forms.RadioButton
    Friend WithEvents enableLowWindCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents numMaxMeandar As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSigmaV As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMinWs As System.Windows.Forms.NumericUpDown
    Friend WithEvents annualCheckbox As System.Windows.Forms.CheckBox
    Friend WithEvents noneRbtn As System.Windows.Forms.RadioButton
    Friend WithEvents lowWind3Rbtn As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTipCO1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
End Class
