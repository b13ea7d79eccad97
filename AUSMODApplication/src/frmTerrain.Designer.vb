<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTerrain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTerrain))
        Me.ButNo = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.coordinatesPanel = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbtnUtm = New System.Windows.Forms.RadioButton
        Me.rbtnLocal = New System.Windows.Forms.RadioButton
        Me.numLongitude = New System.Windows.Forms.NumericUpDown
        Me.numEasting = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbtnEast = New System.Windows.Forms.RadioButton
        Me.rbtnWest = New System.Windows.Forms.RadioButton
        Me.numNorthing = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.numLatitude = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.numUtmZone = New System.Windows.Forms.NumericUpDown
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbtnNorth = New System.Windows.Forms.RadioButton
        Me.rbtnSouth = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.addressPanel = New System.Windows.Forms.GroupBox
        Me.addressUpdateBtn = New System.Windows.Forms.Button
        Me.addressCountryText = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.addressStateText = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.addressNumberText = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.pictureMap = New System.Windows.Forms.PictureBox
        Me.dataFilesGroupBox = New System.Windows.Forms.GroupBox
        Me.rbtnProcessedFile = New System.Windows.Forms.RadioButton
        Me.userFilePanel = New System.Windows.Forms.Panel
        Me.userDateFileText = New System.Windows.Forms.TextBox
        Me.browseDataFileBtn = New System.Windows.Forms.Button
        Me.filelabel = New System.Windows.Forms.Label
        Me.rbtnUserSpecified = New System.Windows.Forms.RadioButton
        Me.folderPanel = New System.Windows.Forms.Panel
        Me.processedFilePanel = New System.Windows.Forms.Panel
        Me.processedFileText = New System.Windows.Forms.TextBox
        Me.browseProcessedFileBtn = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.dataFolderText = New System.Windows.Forms.TextBox
        Me.browseDataFolderBtn = New System.Windows.Forms.Button
        Me.fileFolderLabel = New System.Windows.Forms.Label
        Me.rbtnMultiple = New System.Windows.Forms.RadioButton
        Me.rbtnSingle = New System.Windows.Forms.RadioButton
        Me.dataFilesList = New System.Windows.Forms.ListBox
        Me.receptorsGroupBox = New System.Windows.Forms.GroupBox
        Me.numDomainSizeY = New System.Windows.Forms.NumericUpDown
        Me.numDomainSizeX = New System.Windows.Forms.NumericUpDown
        Me.numSWCornerY = New System.Windows.Forms.NumericUpDown
        Me.numSWCornerX = New System.Windows.Forms.NumericUpDown
        Me.numSpacingY = New System.Windows.Forms.NumericUpDown
        Me.numSpacingX = New System.Windows.Forms.NumericUpDown
        Me.numPointsY = New System.Windows.Forms.NumericUpDown
        Me.numPointsX = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnProcessTopography = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.zoomSlider = New System.Windows.Forms.TrackBar
        Me.mapTypeCombo = New System.Windows.Forms.ComboBox
        Me.pictureMapLarge = New System.Windows.Forms.PictureBox
        Me.linkGoogleEarth = New System.Windows.Forms.LinkLabel
        Me.btnProcessOnlyDRs = New System.Windows.Forms.Button
        Me.updateGroupBox = New System.Windows.Forms.GroupBox
        Me.updateAnemometerElevationCheckBox = New System.Windows.Forms.CheckBox
        Me.updateDRsCheckBox = New System.Windows.Forms.CheckBox
        Me.updateBaseElevationsCheckBox = New System.Windows.Forms.CheckBox
        Me.updateBuildingBaseCheckbox = New System.Windows.Forms.CheckBox
        Me.coordinatesPanel.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numLongitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEasting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.numNorthing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLatitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUtmZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.addressPanel.SuspendLayout()
        CType(Me.pictureMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.dataFilesGroupBox.SuspendLayout()
        Me.userFilePanel.SuspendLayout()
        Me.folderPanel.SuspendLayout()
        Me.processedFilePanel.SuspendLayout()
        Me.receptorsGroupBox.SuspendLayout()
        CType(Me.numDomainSizeY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDomainSizeX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSWCornerY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSWCornerX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpacingY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpacingX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPointsY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPointsX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureMapLarge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.updateGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(793, 622)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 27)
        Me.ButNo.TabIndex = 24
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(854, 622)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 27)
        Me.ButOK.TabIndex = 23
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'coordinatesPanel
        '
        Me.coordinatesPanel.Controls.Add(Me.GroupBox1)
        Me.coordinatesPanel.Controls.Add(Me.numLongitude)
        Me.coordinatesPanel.Controls.Add(Me.numEasting)
        Me.coordinatesPanel.Controls.Add(Me.Label6)
        Me.coordinatesPanel.Controls.Add(Me.Label1)
        Me.coordinatesPanel.Controls.Add(Me.Panel1)
        Me.coordinatesPanel.Controls.Add(Me.numNorthing)
        Me.coordinatesPanel.Controls.Add(Me.Label5)
        Me.coordinatesPanel.Controls.Add(Me.numLatitude)
        Me.coordinatesPanel.Controls.Add(Me.Label2)
        Me.coordinatesPanel.Controls.Add(Me.numUtmZone)
        Me.coordinatesPanel.Controls.Add(Me.Panel2)
        Me.coordinatesPanel.Controls.Add(Me.Label4)
        Me.coordinatesPanel.Controls.Add(Me.TextBox3)
        Me.coordinatesPanel.Controls.Add(Me.Label3)
        Me.coordinatesPanel.Location = New System.Drawing.Point(173, 88)
        Me.coordinatesPanel.Name = "coordinatesPanel"
        Me.coordinatesPanel.Size = New System.Drawing.Size(739, 72)
        Me.coordinatesPanel.TabIndex = 77
        Me.coordinatesPanel.TabStop = False
        Me.coordinatesPanel.Text = "Coordinates"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnUtm)
        Me.GroupBox1.Controls.Add(Me.rbtnLocal)
        Me.GroupBox1.Location = New System.Drawing.Point(612, 18)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(122, 40)
        Me.GroupBox1.TabIndex = 77
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Coord System"
        '
        'rbtnUtm
        '
        Me.rbtnUtm.AutoSize = True
        Me.rbtnUtm.Checked = True
        Me.rbtnUtm.Location = New System.Drawing.Point(63, 17)
        Me.rbtnUtm.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnUtm.Name = "rbtnUtm"
        Me.rbtnUtm.Size = New System.Drawing.Size(49, 17)
        Me.rbtnUtm.TabIndex = 1
        Me.rbtnUtm.TabStop = True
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
        Me.rbtnLocal.TabIndex = 0
        Me.rbtnLocal.Text = "Local"
        Me.rbtnLocal.UseVisualStyleBackColor = True
        '
        'numLongitude
        '
        Me.numLongitude.DecimalPlaces = 6
        Me.numLongitude.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.numLongitude.Location = New System.Drawing.Point(74, 17)
        Me.numLongitude.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numLongitude.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numLongitude.Name = "numLongitude"
        Me.numLongitude.Size = New System.Drawing.Size(80, 20)
        Me.numLongitude.TabIndex = 70
        '
        'numEasting
        '
        Me.numEasting.Location = New System.Drawing.Point(524, 43)
        Me.numEasting.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numEasting.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.numEasting.Name = "numEasting"
        Me.numEasting.ReadOnly = True
        Me.numEasting.Size = New System.Drawing.Size(80, 20)
        Me.numEasting.TabIndex = 76
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(477, 47)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "Easting"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Longitude"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbtnEast)
        Me.Panel1.Controls.Add(Me.rbtnWest)
        Me.Panel1.Location = New System.Drawing.Point(164, 17)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(90, 20)
        Me.Panel1.TabIndex = 68
        '
        'rbtnEast
        '
        Me.rbtnEast.AutoSize = True
        Me.rbtnEast.Checked = True
        Me.rbtnEast.Location = New System.Drawing.Point(4, 3)
        Me.rbtnEast.Name = "rbtnEast"
        Me.rbtnEast.Size = New System.Drawing.Size(32, 17)
        Me.rbtnEast.TabIndex = 9
        Me.rbtnEast.TabStop = True
        Me.rbtnEast.Text = "E"
        Me.rbtnEast.UseVisualStyleBackColor = True
        '
        'rbtnWest
        '
        Me.rbtnWest.AutoSize = True
        Me.rbtnWest.Location = New System.Drawing.Point(42, 3)
        Me.rbtnWest.Name = "rbtnWest"
        Me.rbtnWest.Size = New System.Drawing.Size(36, 17)
        Me.rbtnWest.TabIndex = 10
        Me.rbtnWest.Text = "W"
        Me.rbtnWest.UseVisualStyleBackColor = True
        '
        'numNorthing
        '
        Me.numNorthing.Location = New System.Drawing.Point(524, 14)
        Me.numNorthing.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numNorthing.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.numNorthing.Name = "numNorthing"
        Me.numNorthing.ReadOnly = True
        Me.numNorthing.Size = New System.Drawing.Size(80, 20)
        Me.numNorthing.TabIndex = 74
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(472, 18)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "Northing"
        '
        'numLatitude
        '
        Me.numLatitude.DecimalPlaces = 6
        Me.numLatitude.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.numLatitude.Location = New System.Drawing.Point(74, 43)
        Me.numLatitude.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numLatitude.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numLatitude.Name = "numLatitude"
        Me.numLatitude.Size = New System.Drawing.Size(80, 20)
        Me.numLatitude.TabIndex = 71
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 45)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Latitude"
        '
        'numUtmZone
        '
        Me.numUtmZone.Location = New System.Drawing.Point(356, 43)
        Me.numUtmZone.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.numUtmZone.Minimum = New Decimal(New Integer() {999999, 0, 0, -2147483648})
        Me.numUtmZone.Name = "numUtmZone"
        Me.numUtmZone.ReadOnly = True
        Me.numUtmZone.Size = New System.Drawing.Size(85, 20)
        Me.numUtmZone.TabIndex = 72
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbtnNorth)
        Me.Panel2.Controls.Add(Me.rbtnSouth)
        Me.Panel2.Location = New System.Drawing.Point(164, 43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(90, 20)
        Me.Panel2.TabIndex = 69
        '
        'rbtnNorth
        '
        Me.rbtnNorth.AutoSize = True
        Me.rbtnNorth.Checked = True
        Me.rbtnNorth.Location = New System.Drawing.Point(4, 3)
        Me.rbtnNorth.Name = "rbtnNorth"
        Me.rbtnNorth.Size = New System.Drawing.Size(33, 17)
        Me.rbtnNorth.TabIndex = 9
        Me.rbtnNorth.TabStop = True
        Me.rbtnNorth.Text = "N"
        Me.rbtnNorth.UseVisualStyleBackColor = True
        '
        'rbtnSouth
        '
        Me.rbtnSouth.AutoSize = True
        Me.rbtnSouth.Location = New System.Drawing.Point(42, 3)
        Me.rbtnSouth.Name = "rbtnSouth"
        Me.rbtnSouth.Size = New System.Drawing.Size(32, 17)
        Me.rbtnSouth.TabIndex = 10
        Me.rbtnSouth.Text = "S"
        Me.rbtnSouth.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(293, 48)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "UTM Zone"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(356, 16)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(85, 20)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Text = "WGS84"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(306, 21)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "DATUM"
        '
        'addressPanel
        '
        Me.addressPanel.Controls.Add(Me.addressUpdateBtn)
        Me.addressPanel.Controls.Add(Me.addressCountryText)
        Me.addressPanel.Controls.Add(Me.Label9)
        Me.addressPanel.Controls.Add(Me.addressStateText)
        Me.addressPanel.Controls.Add(Me.Label8)
        Me.addressPanel.Controls.Add(Me.addressNumberText)
        Me.addressPanel.Controls.Add(Me.Label7)
        Me.addressPanel.Location = New System.Drawing.Point(173, 12)
        Me.addressPanel.Name = "addressPanel"
        Me.addressPanel.Size = New System.Drawing.Size(739, 70)
        Me.addressPanel.TabIndex = 8
        Me.addressPanel.TabStop = False
        Me.addressPanel.Text = "Street Address of the Application Site"
        '
        'addressUpdateBtn
        '
        Me.addressUpdateBtn.Location = New System.Drawing.Point(672, 40)
        Me.addressUpdateBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.addressUpdateBtn.Name = "addressUpdateBtn"
        Me.addressUpdateBtn.Size = New System.Drawing.Size(58, 25)
        Me.addressUpdateBtn.TabIndex = 16
        Me.addressUpdateBtn.Text = "Locate"
        Me.addressUpdateBtn.UseVisualStyleBackColor = True
        '
        'addressCountryText
        '
        Me.addressCountryText.AllowDrop = True
        Me.addressCountryText.AutoCompleteCustomSource.AddRange(New String() {"AUSTRALIA", "NZ", "SIGAPORE", "HONG KONG", "INDONISIA", "MALAYSIA"})
        Me.addressCountryText.Location = New System.Drawing.Point(407, 42)
        Me.addressCountryText.Margin = New System.Windows.Forms.Padding(2)
        Me.addressCountryText.Name = "addressCountryText"
        Me.addressCountryText.Size = New System.Drawing.Size(261, 20)
        Me.addressCountryText.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(360, 45)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Country"
        '
        'addressStateText
        '
        Me.addressStateText.AutoCompleteCustomSource.AddRange(New String() {"VIC", "NSW", "SA", "WA", "QLD", "TAS", "ACT", "NT", "Other"})
        Me.addressStateText.Location = New System.Drawing.Point(71, 42)
        Me.addressStateText.Margin = New System.Windows.Forms.Padding(2)
        Me.addressStateText.Name = "addressStateText"
        Me.addressStateText.Size = New System.Drawing.Size(260, 20)
        Me.addressStateText.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 45)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "State"
        '
        'addressNumberText
        '
        Me.addressNumberText.Location = New System.Drawing.Point(71, 18)
        Me.addressNumberText.Margin = New System.Windows.Forms.Padding(2)
        Me.addressNumberText.Name = "addressNumberText"
        Me.addressNumberText.Size = New System.Drawing.Size(659, 20)
        Me.addressNumberText.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 18)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Address"
        '
        'pictureMap
        '
        Me.pictureMap.Location = New System.Drawing.Point(470, 166)
        Me.pictureMap.Name = "pictureMap"
        Me.pictureMap.Size = New System.Drawing.Size(442, 439)
        Me.pictureMap.TabIndex = 27
        Me.pictureMap.TabStop = False
        '
        'dataFilesGroupBox
        '
        Me.dataFilesGroupBox.Controls.Add(Me.rbtnProcessedFile)
        Me.dataFilesGroupBox.Controls.Add(Me.userFilePanel)
        Me.dataFilesGroupBox.Controls.Add(Me.rbtnUserSpecified)
        Me.dataFilesGroupBox.Controls.Add(Me.folderPanel)
        Me.dataFilesGroupBox.Controls.Add(Me.rbtnMultiple)
        Me.dataFilesGroupBox.Controls.Add(Me.rbtnSingle)
        Me.dataFilesGroupBox.Controls.Add(Me.dataFilesList)
        Me.dataFilesGroupBox.Location = New System.Drawing.Point(173, 306)
        Me.dataFilesGroupBox.Margin = New System.Windows.Forms.Padding(2)
        Me.dataFilesGroupBox.Name = "dataFilesGroupBox"
        Me.dataFilesGroupBox.Padding = New System.Windows.Forms.Padding(2)
        Me.dataFilesGroupBox.Size = New System.Drawing.Size(291, 240)
        Me.dataFilesGroupBox.TabIndex = 1
        Me.dataFilesGroupBox.TabStop = False
        Me.dataFilesGroupBox.Text = "Data Files"
        '
        'rbtnProcessedFile
        '
        Me.rbtnProcessedFile.AutoSize = True
        Me.rbtnProcessedFile.Location = New System.Drawing.Point(9, 37)
        Me.rbtnProcessedFile.Name = "rbtnProcessedFile"
        Me.rbtnProcessedFile.Size = New System.Drawing.Size(94, 17)
        Me.rbtnProcessedFile.TabIndex = 82
        Me.rbtnProcessedFile.TabStop = True
        Me.rbtnProcessedFile.Text = "Processed File"
        Me.rbtnProcessedFile.UseVisualStyleBackColor = True
        '
        'userFilePanel
        '
        Me.userFilePanel.Controls.Add(Me.userDateFileText)
        Me.userFilePanel.Controls.Add(Me.browseDataFileBtn)
        Me.userFilePanel.Controls.Add(Me.filelabel)
        Me.userFilePanel.Location = New System.Drawing.Point(3, 85)
        Me.userFilePanel.Name = "userFilePanel"
        Me.userFilePanel.Size = New System.Drawing.Size(283, 22)
        Me.userFilePanel.TabIndex = 81
        '
        'userDateFileText
        '
        Me.userDateFileText.Location = New System.Drawing.Point(42, 1)
        Me.userDateFileText.Margin = New System.Windows.Forms.Padding(2)
        Me.userDateFileText.Name = "userDateFileText"
        Me.userDateFileText.Size = New System.Drawing.Size(182, 20)
        Me.userDateFileText.TabIndex = 8
        '
        'browseDataFileBtn
        '
        Me.browseDataFileBtn.Location = New System.Drawing.Point(228, 0)
        Me.browseDataFileBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.browseDataFileBtn.Name = "browseDataFileBtn"
        Me.browseDataFileBtn.Size = New System.Drawing.Size(54, 21)
        Me.browseDataFileBtn.TabIndex = 3
        Me.browseDataFileBtn.Text = "Browse"
        Me.browseDataFileBtn.UseVisualStyleBackColor = True
        '
        'filelabel
        '
        Me.filelabel.AutoSize = True
        Me.filelabel.Location = New System.Drawing.Point(3, 4)
        Me.filelabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.filelabel.Name = "filelabel"
        Me.filelabel.Size = New System.Drawing.Size(23, 13)
        Me.filelabel.TabIndex = 15
        Me.filelabel.Text = "File"
        '
        'rbtnUserSpecified
        '
        Me.rbtnUserSpecified.AutoSize = True
        Me.rbtnUserSpecified.Location = New System.Drawing.Point(9, 18)
        Me.rbtnUserSpecified.Name = "rbtnUserSpecified"
        Me.rbtnUserSpecified.Size = New System.Drawing.Size(94, 17)
        Me.rbtnUserSpecified.TabIndex = 18
        Me.rbtnUserSpecified.TabStop = True
        Me.rbtnUserSpecified.Text = "User Specified"
        Me.rbtnUserSpecified.UseVisualStyleBackColor = True
        '
        'folderPanel
        '
        Me.folderPanel.Controls.Add(Me.processedFilePanel)
        Me.folderPanel.Controls.Add(Me.dataFolderText)
        Me.folderPanel.Controls.Add(Me.browseDataFolderBtn)
        Me.folderPanel.Controls.Add(Me.fileFolderLabel)
        Me.folderPanel.Location = New System.Drawing.Point(3, 58)
        Me.folderPanel.Name = "folderPanel"
        Me.folderPanel.Size = New System.Drawing.Size(283, 22)
        Me.folderPanel.TabIndex = 80
        '
        'processedFilePanel
        '
        Me.processedFilePanel.Controls.Add(Me.processedFileText)
        Me.processedFilePanel.Controls.Add(Me.browseProcessedFileBtn)
        Me.processedFilePanel.Controls.Add(Me.Label16)
        Me.processedFilePanel.Location = New System.Drawing.Point(0, 0)
        Me.processedFilePanel.Name = "processedFilePanel"
        Me.processedFilePanel.Size = New System.Drawing.Size(283, 22)
        Me.processedFilePanel.TabIndex = 83
        '
        'processedFileText
        '
        Me.processedFileText.Location = New System.Drawing.Point(42, 1)
        Me.processedFileText.Margin = New System.Windows.Forms.Padding(2)
        Me.processedFileText.Name = "processedFileText"
        Me.processedFileText.Size = New System.Drawing.Size(182, 20)
        Me.processedFileText.TabIndex = 8
        '
        'browseProcessedFileBtn
        '
        Me.browseProcessedFileBtn.Location = New System.Drawing.Point(228, 0)
        Me.browseProcessedFileBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.browseProcessedFileBtn.Name = "browseProcessedFileBtn"
        Me.browseProcessedFileBtn.Size = New System.Drawing.Size(54, 21)
        Me.browseProcessedFileBtn.TabIndex = 3
        Me.browseProcessedFileBtn.Text = "Browse"
        Me.browseProcessedFileBtn.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 4)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 13)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "File"
        '
        'dataFolderText
        '
        Me.dataFolderText.Location = New System.Drawing.Point(42, 1)
        Me.dataFolderText.Margin = New System.Windows.Forms.Padding(2)
        Me.dataFolderText.Name = "dataFolderText"
        Me.dataFolderText.Size = New System.Drawing.Size(182, 20)
        Me.dataFolderText.TabIndex = 8
        '
        'browseDataFolderBtn
        '
        Me.browseDataFolderBtn.Location = New System.Drawing.Point(228, 0)
        Me.browseDataFolderBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.browseDataFolderBtn.Name = "browseDataFolderBtn"
        Me.browseDataFolderBtn.Size = New System.Drawing.Size(54, 21)
        Me.browseDataFolderBtn.TabIndex = 3
        Me.browseDataFolderBtn.Text = "Browse"
        Me.browseDataFolderBtn.UseVisualStyleBackColor = True
        '
        'fileFolderLabel
        '
        Me.fileFolderLabel.AutoSize = True
        Me.fileFolderLabel.Location = New System.Drawing.Point(3, 4)
        Me.fileFolderLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.fileFolderLabel.Name = "fileFolderLabel"
        Me.fileFolderLabel.Size = New System.Drawing.Size(36, 13)
        Me.fileFolderLabel.TabIndex = 15
        Me.fileFolderLabel.Text = "Folder"
        '
        'rbtnMultiple
        '
        Me.rbtnMultiple.AutoSize = True
        Me.rbtnMultiple.Location = New System.Drawing.Point(114, 37)
        Me.rbtnMultiple.Name = "rbtnMultiple"
        Me.rbtnMultiple.Size = New System.Drawing.Size(141, 17)
        Me.rbtnMultiple.TabIndex = 17
        Me.rbtnMultiple.TabStop = True
        Me.rbtnMultiple.Text = "Multiple (Tile Users Only)"
        Me.rbtnMultiple.UseVisualStyleBackColor = True
        '
        'rbtnSingle
        '
        Me.rbtnSingle.AutoSize = True
        Me.rbtnSingle.Location = New System.Drawing.Point(114, 18)
        Me.rbtnSingle.Name = "rbtnSingle"
        Me.rbtnSingle.Size = New System.Drawing.Size(134, 17)
        Me.rbtnSingle.TabIndex = 16
        Me.rbtnSingle.TabStop = True
        Me.rbtnSingle.Text = "Single (Tile Users Only)"
        Me.rbtnSingle.UseVisualStyleBackColor = True
        '
        'dataFilesList
        '
        Me.dataFilesList.FormattingEnabled = True
        Me.dataFilesList.Location = New System.Drawing.Point(7, 85)
        Me.dataFilesList.Name = "dataFilesList"
        Me.dataFilesList.Size = New System.Drawing.Size(276, 147)
        Me.dataFilesList.TabIndex = 4
        '
        'receptorsGroupBox
        '
        Me.receptorsGroupBox.Controls.Add(Me.numDomainSizeY)
        Me.receptorsGroupBox.Controls.Add(Me.numDomainSizeX)
        Me.receptorsGroupBox.Controls.Add(Me.numSWCornerY)
        Me.receptorsGroupBox.Controls.Add(Me.numSWCornerX)
        Me.receptorsGroupBox.Controls.Add(Me.numSpacingY)
        Me.receptorsGroupBox.Controls.Add(Me.numSpacingX)
        Me.receptorsGroupBox.Controls.Add(Me.numPointsY)
        Me.receptorsGroupBox.Controls.Add(Me.numPointsX)
        Me.receptorsGroupBox.Controls.Add(Me.Label15)
        Me.receptorsGroupBox.Controls.Add(Me.Label14)
        Me.receptorsGroupBox.Controls.Add(Me.Label13)
        Me.receptorsGroupBox.Controls.Add(Me.Label12)
        Me.receptorsGroupBox.Controls.Add(Me.Label11)
        Me.receptorsGroupBox.Controls.Add(Me.Label10)
        Me.receptorsGroupBox.Location = New System.Drawing.Point(173, 166)
        Me.receptorsGroupBox.Name = "receptorsGroupBox"
        Me.receptorsGroupBox.Size = New System.Drawing.Size(291, 135)
        Me.receptorsGroupBox.TabIndex = 28
        Me.receptorsGroupBox.TabStop = False
        Me.receptorsGroupBox.Text = "Receptors"
        '
        'numDomainSizeY
        '
        Me.numDomainSizeY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numDomainSizeY.Location = New System.Drawing.Point(202, 109)
        Me.numDomainSizeY.Maximum = New Decimal(New Integer() {999999990, 0, 0, 0})
        Me.numDomainSizeY.Name = "numDomainSizeY"
        Me.numDomainSizeY.ReadOnly = True
        Me.numDomainSizeY.Size = New System.Drawing.Size(80, 20)
        Me.numDomainSizeY.TabIndex = 20
        '
        'numDomainSizeX
        '
        Me.numDomainSizeX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numDomainSizeX.Location = New System.Drawing.Point(109, 109)
        Me.numDomainSizeX.Maximum = New Decimal(New Integer() {999999990, 0, 0, 0})
        Me.numDomainSizeX.Name = "numDomainSizeX"
        Me.numDomainSizeX.ReadOnly = True
        Me.numDomainSizeX.Size = New System.Drawing.Size(80, 20)
        Me.numDomainSizeX.TabIndex = 19
        '
        'numSWCornerY
        '
        Me.numSWCornerY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSWCornerY.Location = New System.Drawing.Point(202, 85)
        Me.numSWCornerY.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numSWCornerY.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.numSWCornerY.Name = "numSWCornerY"
        Me.numSWCornerY.ReadOnly = True
        Me.numSWCornerY.Size = New System.Drawing.Size(80, 20)
        Me.numSWCornerY.TabIndex = 18
        '
        'numSWCornerX
        '
        Me.numSWCornerX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSWCornerX.Location = New System.Drawing.Point(109, 85)
        Me.numSWCornerX.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.numSWCornerX.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.numSWCornerX.Name = "numSWCornerX"
        Me.numSWCornerX.ReadOnly = True
        Me.numSWCornerX.Size = New System.Drawing.Size(80, 20)
        Me.numSWCornerX.TabIndex = 17
        '
        'numSpacingY
        '
        Me.numSpacingY.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSpacingY.Location = New System.Drawing.Point(202, 61)
        Me.numSpacingY.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numSpacingY.Name = "numSpacingY"
        Me.numSpacingY.Size = New System.Drawing.Size(80, 20)
        Me.numSpacingY.TabIndex = 16
        '
        'numSpacingX
        '
        Me.numSpacingX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSpacingX.Location = New System.Drawing.Point(109, 61)
        Me.numSpacingX.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numSpacingX.Name = "numSpacingX"
        Me.numSpacingX.Size = New System.Drawing.Size(80, 20)
        Me.numSpacingX.TabIndex = 15
        '
        'numPointsY
        '
        Me.numPointsY.Location = New System.Drawing.Point(202, 38)
        Me.numPointsY.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numPointsY.Name = "numPointsY"
        Me.numPointsY.Size = New System.Drawing.Size(80, 20)
        Me.numPointsY.TabIndex = 14
        '
        'numPointsX
        '
        Me.numPointsX.Location = New System.Drawing.Point(109, 38)
        Me.numPointsX.Maximum = New Decimal(New Integer() {99999, 0, 0, 0})
        Me.numPointsX.Name = "numPointsX"
        Me.numPointsX.Size = New System.Drawing.Size(80, 20)
        Me.numPointsX.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(5, 111)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Size of the Domain"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 87)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "SW Corner"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(5, 63)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "Spacing (m)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(5, 40)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "No. of Grid Points"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(231, 10)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(14, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Y"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(130, 10)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "X"
        '
        'btnProcessTopography
        '
        Me.btnProcessTopography.Location = New System.Drawing.Point(173, 551)
        Me.btnProcessTopography.Margin = New System.Windows.Forms.Padding(2)
        Me.btnProcessTopography.Name = "btnProcessTopography"
        Me.btnProcessTopography.Size = New System.Drawing.Size(144, 27)
        Me.btnProcessTopography.TabIndex = 6
        Me.btnProcessTopography.Text = "Process Whole Grid"
        Me.btnProcessTopography.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 565)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 67
        Me.PictureBox1.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(162, 568)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 66
        Me.PictureBox3.TabStop = False
        '
        'zoomSlider
        '
        Me.zoomSlider.Location = New System.Drawing.Point(468, 611)
        Me.zoomSlider.Maximum = 20
        Me.zoomSlider.Minimum = 10
        Me.zoomSlider.Name = "zoomSlider"
        Me.zoomSlider.Size = New System.Drawing.Size(116, 45)
        Me.zoomSlider.TabIndex = 69
        Me.zoomSlider.Value = 13
        '
        'mapTypeCombo
        '
        Me.mapTypeCombo.FormattingEnabled = True
        Me.mapTypeCombo.Items.AddRange(New Object() {"terrain", "roadmap", "satellite", "hybrid", ""})
        Me.mapTypeCombo.Location = New System.Drawing.Point(590, 622)
        Me.mapTypeCombo.Name = "mapTypeCombo"
        Me.mapTypeCombo.Size = New System.Drawing.Size(69, 21)
        Me.mapTypeCombo.TabIndex = 70
        Me.mapTypeCombo.Text = "terrain"
        '
        'pictureMapLarge
        '
        Me.pictureMapLarge.Location = New System.Drawing.Point(173, 166)
        Me.pictureMapLarge.Name = "pictureMapLarge"
        Me.pictureMapLarge.Size = New System.Drawing.Size(739, 380)
        Me.pictureMapLarge.TabIndex = 78
        Me.pictureMapLarge.TabStop = False
        '
        'linkGoogleEarth
        '
        Me.linkGoogleEarth.AutoSize = True
        Me.linkGoogleEarth.Location = New System.Drawing.Point(679, 625)
        Me.linkGoogleEarth.Name = "linkGoogleEarth"
        Me.linkGoogleEarth.Size = New System.Drawing.Size(69, 13)
        Me.linkGoogleEarth.TabIndex = 79
        Me.linkGoogleEarth.TabStop = True
        Me.linkGoogleEarth.Text = "Google Earth"
        '
        'btnProcessOnlyDRs
        '
        Me.btnProcessOnlyDRs.Location = New System.Drawing.Point(321, 551)
        Me.btnProcessOnlyDRs.Margin = New System.Windows.Forms.Padding(2)
        Me.btnProcessOnlyDRs.Name = "btnProcessOnlyDRs"
        Me.btnProcessOnlyDRs.Size = New System.Drawing.Size(143, 27)
        Me.btnProcessOnlyDRs.TabIndex = 80
        Me.btnProcessOnlyDRs.Text = "Process Only DRs"
        Me.btnProcessOnlyDRs.UseVisualStyleBackColor = True
        '
        'updateGroupBox
        '
        Me.updateGroupBox.Controls.Add(Me.updateBuildingBaseCheckbox)
        Me.updateGroupBox.Controls.Add(Me.updateAnemometerElevationCheckBox)
        Me.updateGroupBox.Controls.Add(Me.updateDRsCheckBox)
        Me.updateGroupBox.Controls.Add(Me.updateBaseElevationsCheckBox)
        Me.updateGroupBox.Location = New System.Drawing.Point(173, 583)
        Me.updateGroupBox.Name = "updateGroupBox"
        Me.updateGroupBox.Size = New System.Drawing.Size(291, 100)
        Me.updateGroupBox.TabIndex = 81
        Me.updateGroupBox.TabStop = False
        Me.updateGroupBox.Text = "Update"
        '
        'updateAnemometerElevationCheckBox
        '
        Me.updateAnemometerElevationCheckBox.AutoSize = True
        Me.updateAnemometerElevationCheckBox.Location = New System.Drawing.Point(7, 55)
        Me.updateAnemometerElevationCheckBox.Name = "updateAnemometerElevationCheckBox"
        Me.updateAnemometerElevationCheckBox.Size = New System.Drawing.Size(168, 17)
        Me.updateAnemometerElevationCheckBox.TabIndex = 2
        Me.updateAnemometerElevationCheckBox.Text = "Update anemometer elevation"
        Me.updateAnemometerElevationCheckBox.UseVisualStyleBackColor = True
        '
        'updateDRsCheckBox
        '
        Me.updateDRsCheckBox.AutoSize = True
        Me.updateDRsCheckBox.Location = New System.Drawing.Point(7, 38)
        Me.updateDRsCheckBox.Name = "updateDRsCheckBox"
        Me.updateDRsCheckBox.Size = New System.Drawing.Size(112, 17)
        Me.updateDRsCheckBox.TabIndex = 1
        Me.updateDRsCheckBox.Text = "Discrete receptors"
        Me.updateDRsCheckBox.UseVisualStyleBackColor = True
        '
        'updateBaseElevationsCheckBox
        '
        Me.updateBaseElevationsCheckBox.AutoSize = True
        Me.updateBaseElevationsCheckBox.Location = New System.Drawing.Point(7, 20)
        Me.updateBaseElevationsCheckBox.Name = "updateBaseElevationsCheckBox"
        Me.updateBaseElevationsCheckBox.Size = New System.Drawing.Size(153, 17)
        Me.updateBaseElevationsCheckBox.TabIndex = 0
        Me.updateBaseElevationsCheckBox.Text = "Base elevations of sources"
        Me.updateBaseElevationsCheckBox.UseVisualStyleBackColor = True
        '
        'updateBuildingBaseCheckbox
        '
        Me.updateBuildingBaseCheckbox.AutoSize = True
        Me.updateBuildingBaseCheckbox.Location = New System.Drawing.Point(7, 73)
        Me.updateBuildingBaseCheckbox.Name = "updateBuildingBaseCheckbox"
        Me.updateBuildingBaseCheckbox.Size = New System.Drawing.Size(158, 17)
        Me.updateBuildingBaseCheckbox.TabIndex = 3
        Me.updateBuildingBaseCheckbox.Text = "Update building base height"
        Me.updateBuildingBaseCheckbox.UseVisualStyleBackColor = True
        '
        'frmTerrain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 686)
        Me.ControlBox = False
        Me.Controls.Add(Me.updateGroupBox)
        Me.Controls.Add(Me.btnProcessOnlyDRs)
        Me.Controls.Add(Me.linkGoogleEarth)
        Me.Controls.Add(Me.dataFilesGroupBox)
        Me.Controls.Add(Me.coordinatesPanel)
        Me.Controls.Add(Me.mapTypeCombo)
        Me.Controls.Add(Me.pictureMap)
        Me.Controls.Add(Me.addressPanel)
        Me.Controls.Add(Me.zoomSlider)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.receptorsGroupBox)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.btnProcessTopography)
        Me.Controls.Add(Me.pictureMapLarge)
        Me.HelpButton = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTerrain"
        Me.Text = "Input Terrain information"
        Me.coordinatesPanel.ResumeLayout(False)
        Me.coordinatesPanel.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numLongitude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEasting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numNorthing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLatitude, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUtmZone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.addressPanel.ResumeLayout(False)
        Me.addressPanel.PerformLayout()
        CType(Me.pictureMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.dataFilesGroupBox.ResumeLayout(False)
        Me.dataFilesGroupBox.PerformLayout()
        Me.userFilePanel.ResumeLayout(False)
        Me.userFilePanel.PerformLayout()
        Me.folderPanel.ResumeLayout(False)
        Me.folderPanel.PerformLayout()
        Me.processedFilePanel.ResumeLayout(False)
        Me.processedFilePanel.PerformLayout()
        Me.receptorsGroupBox.ResumeLayout(False)
        Me.receptorsGroupBox.PerformLayout()
        CType(Me.numDomainSizeY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDomainSizeX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSWCornerY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSWCornerX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpacingY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpacingX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPointsY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPointsX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureMapLarge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.updateGroupBox.ResumeLayout(False)
        Me.updateGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents rbtnWest As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnEast As System.Windows.Forms.RadioButton
    Friend WithEvents addressPanel As System.Windows.Forms.GroupBox
    Friend WithEvents addressUpdateBtn As System.Windows.Forms.Button
    Friend WithEvents addressCountryText As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents addressStateText As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents addressNumberText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dataFilesGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents dataFilesList As System.Windows.Forms.ListBox
    Friend WithEvents browseDataFolderBtn As System.Windows.Forms.Button
    Friend WithEvents pictureMap As System.Windows.Forms.PictureBox
    Friend WithEvents receptorsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnProcessTopography As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbtnNorth As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSouth As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents numDomainSizeY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDomainSizeX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSWCornerY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSWCornerX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpacingY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSpacingX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPointsY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPointsX As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLatitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLongitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUtmZone As System.Windows.Forms.NumericUpDown
    Friend WithEvents zoomSlider As System.Windows.Forms.TrackBar
    Friend WithEvents fileFolderLabel As System.Windows.Forms.Label
    Friend WithEvents dataFolderText As System.Windows.Forms.TextBox
    Friend WithEvents mapTypeCombo As System.Windows.Forms.ComboBox
    Friend WithEvents numEasting As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents numNorthing As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents coordinatesPanel As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pictureMapLarge As System.Windows.Forms.PictureBox
    Friend WithEvents rbtnUserSpecified As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMultiple As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSingle As System.Windows.Forms.RadioButton
    Friend WithEvents userFilePanel As System.Windows.Forms.Panel
    Friend WithEvents userDateFileText As System.Windows.Forms.TextBox
    Friend WithEvents browseDataFileBtn As System.Windows.Forms.Button
    Friend WithEvents filelabel As System.Windows.Forms.Label
    Friend WithEvents folderPanel As System.Windows.Forms.Panel
    Friend WithEvents rbtnProcessedFile As System.Windows.Forms.RadioButton
    Friend WithEvents processedFilePanel As System.Windows.Forms.Panel
    Friend WithEvents processedFileText As System.Windows.Forms.TextBox
    Friend WithEvents browseProcessedFileBtn As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents linkGoogleEarth As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnUtm As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnLocal As System.Windows.Forms.RadioButton
    Friend WithEvents btnProcessOnlyDRs As System.Windows.Forms.Button
    Friend WithEvents updateGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents updateAnemometerElevationCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents updateDRsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents updateBaseElevationsCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents updateBuildingBaseCheckbox As System.Windows.Forms.CheckBox
End Class
