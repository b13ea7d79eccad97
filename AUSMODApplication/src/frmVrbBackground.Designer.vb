<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVrbBackground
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
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnViewEmissionFile = New System.Windows.Forms.Button
        Me.btnLoadBackgroundFile = New System.Windows.Forms.Button
        Me.textVariableBackgroundFile = New System.Windows.Forms.TextBox
        Me.ButNo = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.unitsCombo = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.unitsCombo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnViewEmissionFile)
        Me.GroupBox1.Controls.Add(Me.btnLoadBackgroundFile)
        Me.GroupBox1.Controls.Add(Me.textVariableBackgroundFile)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(606, 75)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Variable Background"
        '
        'btnViewEmissionFile
        '
        Me.btnViewEmissionFile.Location = New System.Drawing.Point(542, 39)
        Me.btnViewEmissionFile.Name = "btnViewEmissionFile"
        Me.btnViewEmissionFile.Size = New System.Drawing.Size(50, 20)
        Me.btnViewEmissionFile.TabIndex = 10
        Me.btnViewEmissionFile.Text = "View"
        Me.btnViewEmissionFile.UseVisualStyleBackColor = True
        '
        'btnLoadBackgroundFile
        '
        Me.btnLoadBackgroundFile.Location = New System.Drawing.Point(8, 39)
        Me.btnLoadBackgroundFile.Name = "btnLoadBackgroundFile"
        Me.btnLoadBackgroundFile.Size = New System.Drawing.Size(177, 21)
        Me.btnLoadBackgroundFile.TabIndex = 9
        Me.btnLoadBackgroundFile.Text = "Load Background Data File"
        Me.ToolTip1.SetToolTip(Me.btnLoadBackgroundFile, "SO2 and NO2 must be in PPB,CO in PPM")
        Me.btnLoadBackgroundFile.UseVisualStyleBackColor = True
        '
        'textVariableBackgroundFile
        '
        Me.textVariableBackgroundFile.Location = New System.Drawing.Point(191, 40)
        Me.textVariableBackgroundFile.Name = "textVariableBackgroundFile"
        Me.textVariableBackgroundFile.Size = New System.Drawing.Size(345, 20)
        Me.textVariableBackgroundFile.TabIndex = 8
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(502, 93)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 40)
        Me.ButNo.TabIndex = 19
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(563, 93)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 18
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(36, 110)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(347, 20)
        Me.TextBox1.TabIndex = 20
        Me.TextBox1.Text = "Free Format YY MM DD HH Value"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(154, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Units"
        '
        'unitsCombo
        '
        Me.unitsCombo.FormattingEnabled = True
        Me.unitsCombo.Items.AddRange(New Object() {"PPB", "PPM", "µg/m³"})
        Me.unitsCombo.Location = New System.Drawing.Point(191, 13)
        Me.unitsCombo.Name = "unitsCombo"
        Me.unitsCombo.Size = New System.Drawing.Size(121, 21)
        Me.unitsCombo.TabIndex = 12
        '
        'frmVrbBackground
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 141)
        Me.ControlBox = False
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmVrbBackground"
        Me.Text = "Variable Background"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnViewEmissionFile As System.Windows.Forms.Button
    Friend WithEvents btnLoadBackgroundFile As System.Windows.Forms.Button
    Friend WithEvents textVariableBackgroundFile As System.Windows.Forms.TextBox
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents unitsCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
