<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDR_Address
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
        Me.coordinatesPanel = New System.Windows.Forms.GroupBox()
        Me.numLongitude = New System.Windows.Forms.NumericUpDown()
        Me.numEasting = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbtnEast = New System.Windows.Forms.RadioButton()
        Me.rbtnWest = New System.Windows.Forms.RadioButton()
        Me.numNorthing = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numLatitude = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numUtmZone = New System.Windows.Forms.NumericUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rbtnNorth = New System.Windows.Forms.RadioButton()
        Me.rbtnSouth = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.addressPanel = New System.Windows.Forms.GroupBox()
        Me.addressUpdateBtn = New System.Windows.Forms.Button()
        Me.addressNumberText = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButNo = New System.Windows.Forms.Button()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.mapTypeCombo = New System.Windows.Forms.ComboBox()
        Me.zoomSlider = New System.Windows.Forms.TrackBar()
        Me.pictureMap = New System.Windows.Forms.PictureBox()
        Me.coordinatesPanel.SuspendLayout()
        CType(Me.numLongitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEasting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.numNorthing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLatitude, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUtmZone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.addressPanel.SuspendLayout()
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'coordinatesPanel
        '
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
        Me.coordinatesPanel.Location = New System.Drawing.Point(12, 73)
        Me.coordinatesPanel.Name = "coordinatesPanel"
        Me.coordinatesPanel.Size = New System.Drawing.Size(739, 72)
        Me.coordinatesPanel.TabIndex = 79
        Me.coordinatesPanel.TabStop = False
        Me.coordinatesPanel.Text = "Coordinates"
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
        Me.addressPanel.Controls.Add(Me.addressNumberText)
        Me.addressPanel.Controls.Add(Me.Label7)
        Me.addressPanel.Location = New System.Drawing.Point(12, 12)
        Me.addressPanel.Name = "addressPanel"
        Me.addressPanel.Size = New System.Drawing.Size(739, 55)
        Me.addressPanel.TabIndex = 78
        Me.addressPanel.TabStop = False
        Me.addressPanel.Text = "Street Address of the Application Site"
        '
        'addressUpdateBtn
        '
        Me.addressUpdateBtn.Location = New System.Drawing.Point(666, 20)
        Me.addressUpdateBtn.Margin = New System.Windows.Forms.Padding(2)
        Me.addressUpdateBtn.Name = "addressUpdateBtn"
        Me.addressUpdateBtn.Size = New System.Drawing.Size(58, 25)
        Me.addressUpdateBtn.TabIndex = 16
        Me.addressUpdateBtn.Text = "Locate"
        Me.addressUpdateBtn.UseVisualStyleBackColor = True
        '
        'addressNumberText
        '
        Me.addressNumberText.Location = New System.Drawing.Point(71, 23)
        Me.addressNumberText.Margin = New System.Windows.Forms.Padding(2)
        Me.addressNumberText.Name = "addressNumberText"
        Me.addressNumberText.Size = New System.Drawing.Size(584, 20)
        Me.addressNumberText.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 23)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Address"
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(632, 564)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 27)
        Me.ButNo.TabIndex = 81
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(693, 564)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 27)
        Me.ButOK.TabIndex = 80
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'mapTypeCombo
        '
        Me.mapTypeCombo.FormattingEnabled = True
        Me.mapTypeCombo.Items.AddRange(New Object() {"terrain", "roadmap", "satellite", "hybrid", ""})
        Me.mapTypeCombo.Location = New System.Drawing.Point(133, 564)
        Me.mapTypeCombo.Name = "mapTypeCombo"
        Me.mapTypeCombo.Size = New System.Drawing.Size(69, 21)
        Me.mapTypeCombo.TabIndex = 84
        Me.mapTypeCombo.Text = "terrain"
        '
        'zoomSlider
        '
        Me.zoomSlider.Location = New System.Drawing.Point(11, 552)
        Me.zoomSlider.Maximum = 20
        Me.zoomSlider.Minimum = 10
        Me.zoomSlider.Name = "zoomSlider"
        Me.zoomSlider.Size = New System.Drawing.Size(116, 45)
        Me.zoomSlider.TabIndex = 83
        Me.zoomSlider.Value = 13
        '
        'pictureMap
        '
        Me.pictureMap.Location = New System.Drawing.Point(11, 166)
        Me.pictureMap.Name = "pictureMap"
        Me.pictureMap.Size = New System.Drawing.Size(740, 380)
        Me.pictureMap.TabIndex = 82
        Me.pictureMap.TabStop = False
        '
        'frmDR_Address
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 603)
        Me.ControlBox = False
        Me.Controls.Add(Me.mapTypeCombo)
        Me.Controls.Add(Me.zoomSlider)
        Me.Controls.Add(Me.pictureMap)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.coordinatesPanel)
        Me.Controls.Add(Me.addressPanel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDR_Address"
        Me.Text = "Add Discrete Receptor by Address"
        Me.coordinatesPanel.ResumeLayout(False)
        Me.coordinatesPanel.PerformLayout()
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
        CType(Me.zoomSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents coordinatesPanel As System.Windows.Forms.GroupBox
    Friend WithEvents numLongitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents numEasting As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtnEast As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnWest As System.Windows.Forms.RadioButton
    Friend WithEvents numNorthing As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents numLatitude As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numUtmZone As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbtnNorth As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnSouth As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents addressPanel As System.Windows.Forms.GroupBox
    Friend WithEvents addressUpdateBtn As System.Windows.Forms.Button
    Friend WithEvents addressNumberText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents pictureMap As PictureBox
    Friend WithEvents mapTypeCombo As ComboBox
    Friend WithEvents zoomSlider As TrackBar
End Class
