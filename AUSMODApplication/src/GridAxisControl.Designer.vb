<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridAxisControl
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.numLinesNumeric = New System.Windows.Forms.NumericUpDown()
        Me.spacingNumeric = New System.Windows.Forms.NumericUpDown()
        Me.minValueNumeric = New System.Windows.Forms.NumericUpDown()
        Me.lineValueNumeric = New System.Windows.Forms.NumericUpDown()
        Me.ValueLabel = New System.Windows.Forms.Label()
        Me.btnDeleteLine = New System.Windows.Forms.Button()
        Me.btnModifyLine = New System.Windows.Forms.Button()
        Me.btnAddLine = New System.Windows.Forms.Button()
        Me.numLinesLabel = New System.Windows.Forms.Label()
        Me.spacingLabel = New System.Windows.Forms.Label()
        Me.AxisTitleLabel = New System.Windows.Forms.Label()
        Me.minValueLabel = New System.Windows.Forms.Label()
        Me.btnEnterLines = New System.Windows.Forms.Button()
        Me.linesListBox = New System.Windows.Forms.ListBox()
        Me.GroupBox5.SuspendLayout()
        CType(Me.numLinesNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spacingNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.minValueNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lineValueNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.numLinesNumeric)
        Me.GroupBox5.Controls.Add(Me.spacingNumeric)
        Me.GroupBox5.Controls.Add(Me.minValueNumeric)
        Me.GroupBox5.Controls.Add(Me.lineValueNumeric)
        Me.GroupBox5.Controls.Add(Me.ValueLabel)
        Me.GroupBox5.Controls.Add(Me.btnDeleteLine)
        Me.GroupBox5.Controls.Add(Me.btnModifyLine)
        Me.GroupBox5.Controls.Add(Me.btnAddLine)
        Me.GroupBox5.Controls.Add(Me.numLinesLabel)
        Me.GroupBox5.Controls.Add(Me.spacingLabel)
        Me.GroupBox5.Controls.Add(Me.AxisTitleLabel)
        Me.GroupBox5.Controls.Add(Me.minValueLabel)
        Me.GroupBox5.Controls.Add(Me.btnEnterLines)
        Me.GroupBox5.Controls.Add(Me.linesListBox)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(251, 433)
        Me.GroupBox5.TabIndex = 29
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = " "
        '
        'numLinesNumeric
        '
        Me.numLinesNumeric.Location = New System.Drawing.Point(76, 95)
        Me.numLinesNumeric.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numLinesNumeric.Name = "numLinesNumeric"
        Me.numLinesNumeric.Size = New System.Drawing.Size(99, 20)
        Me.numLinesNumeric.TabIndex = 24
        '
        'spacingNumeric
        '
        Me.spacingNumeric.Location = New System.Drawing.Point(76, 69)
        Me.spacingNumeric.Maximum = New Decimal(New Integer() {999999, 0, 0, 0})
        Me.spacingNumeric.Name = "spacingNumeric"
        Me.spacingNumeric.Size = New System.Drawing.Size(99, 20)
        Me.spacingNumeric.TabIndex = 23
        '
        'minValueNumeric
        '
        Me.minValueNumeric.Location = New System.Drawing.Point(76, 42)
        Me.minValueNumeric.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.minValueNumeric.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.minValueNumeric.Name = "minValueNumeric"
        Me.minValueNumeric.Size = New System.Drawing.Size(99, 20)
        Me.minValueNumeric.TabIndex = 22
        '
        'lineValueNumeric
        '
        Me.lineValueNumeric.DecimalPlaces = 2
        Me.lineValueNumeric.Location = New System.Drawing.Point(76, 407)
        Me.lineValueNumeric.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.lineValueNumeric.Minimum = New Decimal(New Integer() {9999999, 0, 0, -2147483648})
        Me.lineValueNumeric.Name = "lineValueNumeric"
        Me.lineValueNumeric.Size = New System.Drawing.Size(99, 20)
        Me.lineValueNumeric.TabIndex = 21
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Location = New System.Drawing.Point(6, 409)
        Me.ValueLabel.Name = "ValueLabel"
        Me.ValueLabel.Size = New System.Drawing.Size(37, 13)
        Me.ValueLabel.TabIndex = 20
        Me.ValueLabel.Text = "Value "
        '
        'btnDeleteLine
        '
        Me.btnDeleteLine.Location = New System.Drawing.Point(181, 374)
        Me.btnDeleteLine.Name = "btnDeleteLine"
        Me.btnDeleteLine.Size = New System.Drawing.Size(58, 22)
        Me.btnDeleteLine.TabIndex = 19
        Me.btnDeleteLine.Text = "Delete"
        Me.btnDeleteLine.UseVisualStyleBackColor = True
        '
        'btnModifyLine
        '
        Me.btnModifyLine.Location = New System.Drawing.Point(181, 407)
        Me.btnModifyLine.Name = "btnModifyLine"
        Me.btnModifyLine.Size = New System.Drawing.Size(58, 22)
        Me.btnModifyLine.TabIndex = 18
        Me.btnModifyLine.Text = "Modify"
        Me.btnModifyLine.UseVisualStyleBackColor = True
        '
        'btnAddLine
        '
        Me.btnAddLine.Location = New System.Drawing.Point(181, 341)
        Me.btnAddLine.Name = "btnAddLine"
        Me.btnAddLine.Size = New System.Drawing.Size(58, 22)
        Me.btnAddLine.TabIndex = 17
        Me.btnAddLine.Text = "Add"
        Me.btnAddLine.UseVisualStyleBackColor = True
        '
        'numLinesLabel
        '
        Me.numLinesLabel.AutoSize = True
        Me.numLinesLabel.Location = New System.Drawing.Point(6, 97)
        Me.numLinesLabel.Name = "numLinesLabel"
        Me.numLinesLabel.Size = New System.Drawing.Size(60, 13)
        Me.numLinesLabel.TabIndex = 15
        Me.numLinesLabel.Text = "No. of lines"
        '
        'spacingLabel
        '
        Me.spacingLabel.AutoSize = True
        Me.spacingLabel.Location = New System.Drawing.Point(6, 71)
        Me.spacingLabel.Name = "spacingLabel"
        Me.spacingLabel.Size = New System.Drawing.Size(46, 13)
        Me.spacingLabel.TabIndex = 13
        Me.spacingLabel.Text = "Spacing"
        '
        'AxisTitleLabel
        '
        Me.AxisTitleLabel.AutoSize = True
        Me.AxisTitleLabel.Location = New System.Drawing.Point(99, 16)
        Me.AxisTitleLabel.Name = "AxisTitleLabel"
        Me.AxisTitleLabel.Size = New System.Drawing.Size(57, 13)
        Me.AxisTitleLabel.TabIndex = 11
        Me.AxisTitleLabel.Text = "Axis (units)"
        '
        'minValueLabel
        '
        Me.minValueLabel.AutoSize = True
        Me.minValueLabel.Location = New System.Drawing.Point(6, 44)
        Me.minValueLabel.Name = "minValueLabel"
        Me.minValueLabel.Size = New System.Drawing.Size(57, 13)
        Me.minValueLabel.TabIndex = 10
        Me.minValueLabel.Text = "Min. Value"
        '
        'btnEnterLines
        '
        Me.btnEnterLines.Location = New System.Drawing.Point(181, 93)
        Me.btnEnterLines.Name = "btnEnterLines"
        Me.btnEnterLines.Size = New System.Drawing.Size(58, 22)
        Me.btnEnterLines.TabIndex = 9
        Me.btnEnterLines.Text = "Enter"
        Me.btnEnterLines.UseVisualStyleBackColor = True
        '
        'linesListBox
        '
        Me.linesListBox.FormattingEnabled = True
        Me.linesListBox.Location = New System.Drawing.Point(9, 132)
        Me.linesListBox.Name = "linesListBox"
        Me.linesListBox.ScrollAlwaysVisible = True
        Me.linesListBox.Size = New System.Drawing.Size(166, 264)
        Me.linesListBox.TabIndex = 8
        '
        'GridAxisControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox5)
        Me.Name = "GridAxisControl"
        Me.Size = New System.Drawing.Size(251, 433)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.numLinesNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spacingNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.minValueNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lineValueNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents numLinesNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents spacingNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents minValueNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents lineValueNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents btnDeleteLine As System.Windows.Forms.Button
    Friend WithEvents btnModifyLine As System.Windows.Forms.Button
    Friend WithEvents btnAddLine As System.Windows.Forms.Button
    Friend WithEvents numLinesLabel As System.Windows.Forms.Label
    Friend WithEvents spacingLabel As System.Windows.Forms.Label
    Friend WithEvents AxisTitleLabel As System.Windows.Forms.Label
    Friend WithEvents minValueLabel As System.Windows.Forms.Label
    Friend WithEvents btnEnterLines As System.Windows.Forms.Button
    Friend WithEvents linesListBox As System.Windows.Forms.ListBox

End Class
