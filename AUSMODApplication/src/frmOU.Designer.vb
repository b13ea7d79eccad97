<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOU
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOU))
        Me.ButNo = New System.Windows.Forms.Button
        Me.ButOK = New System.Windows.Forms.Button
        Me.GBoxOFiles = New System.Windows.Forms.GroupBox
        Me.numExceedanceLevel = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.addFileButton = New System.Windows.Forms.Button
        Me.deleteFileButton = New System.Windows.Forms.Button
        Me.PlotFilesDataGrid = New System.Windows.Forms.DataGridView
        Me.srcGroupColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.aveTimeColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.allCalculationsPlotFileControl = New PlotFileControl
        Me.exceedencesPlotFileControl = New PlotFileControl
        Me.top100PlotFileControl = New PlotFileControl
        Me.periodAnnualPlotFileControl = New PlotFileControl
        Me.plotHighestPlotFileControl = New PlotFileControl
        Me.plotHighest9PlotFileControl = New PlotFileControl
        Me.GBoxOFiles.SuspendLayout()
        CType(Me.numExceedanceLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PlotFilesDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButNo
        '
        Me.ButNo.Location = New System.Drawing.Point(656, 527)
        Me.ButNo.Name = "ButNo"
        Me.ButNo.Size = New System.Drawing.Size(55, 40)
        Me.ButNo.TabIndex = 56
        Me.ButNo.Text = "Cancel"
        Me.ButNo.UseVisualStyleBackColor = True
        '
        'ButOK
        '
        Me.ButOK.Location = New System.Drawing.Point(717, 527)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(55, 40)
        Me.ButOK.TabIndex = 55
        Me.ButOK.Text = "OK"
        Me.ButOK.UseVisualStyleBackColor = True
        '
        'GBoxOFiles
        '
        Me.GBoxOFiles.Controls.Add(Me.numExceedanceLevel)
        Me.GBoxOFiles.Controls.Add(Me.Label3)
        Me.GBoxOFiles.Controls.Add(Me.allCalculationsPlotFileControl)
        Me.GBoxOFiles.Controls.Add(Me.exceedencesPlotFileControl)
        Me.GBoxOFiles.Controls.Add(Me.top100PlotFileControl)
        Me.GBoxOFiles.Controls.Add(Me.GroupBox2)
        Me.GBoxOFiles.Controls.Add(Me.GroupBox1)
        Me.GBoxOFiles.Controls.Add(Me.Label2)
        Me.GBoxOFiles.Controls.Add(Me.Label1)
        Me.GBoxOFiles.Location = New System.Drawing.Point(197, 57)
        Me.GBoxOFiles.Name = "GBoxOFiles"
        Me.GBoxOFiles.Size = New System.Drawing.Size(586, 464)
        Me.GBoxOFiles.TabIndex = 58
        Me.GBoxOFiles.TabStop = False
        Me.GBoxOFiles.Text = "Specify output files needed"
        '
        'numExceedanceLevel
        '
        Me.numExceedanceLevel.DecimalPlaces = 2
        Me.numExceedanceLevel.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numExceedanceLevel.Location = New System.Drawing.Point(155, 92)
        Me.numExceedanceLevel.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numExceedanceLevel.Name = "numExceedanceLevel"
        Me.numExceedanceLevel.Size = New System.Drawing.Size(115, 20)
        Me.numExceedanceLevel.TabIndex = 82
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "Exceedance Level"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.addFileButton)
        Me.GroupBox2.Controls.Add(Me.deleteFileButton)
        Me.GroupBox2.Controls.Add(Me.PlotFilesDataGrid)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 272)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(563, 185)
        Me.GroupBox2.TabIndex = 76
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "More Plot Files"
        '
        'addFileButton
        '
        Me.addFileButton.Location = New System.Drawing.Point(7, 159)
        Me.addFileButton.Name = "addFileButton"
        Me.addFileButton.Size = New System.Drawing.Size(58, 22)
        Me.addFileButton.TabIndex = 59
        Me.addFileButton.Text = "Add"
        Me.addFileButton.UseVisualStyleBackColor = True
        '
        'deleteFileButton
        '
        Me.deleteFileButton.Location = New System.Drawing.Point(71, 159)
        Me.deleteFileButton.Name = "deleteFileButton"
        Me.deleteFileButton.Size = New System.Drawing.Size(58, 22)
        Me.deleteFileButton.TabIndex = 60
        Me.deleteFileButton.Text = "Delete"
        Me.deleteFileButton.UseVisualStyleBackColor = True
        '
        'PlotFilesDataGrid
        '
        Me.PlotFilesDataGrid.AllowUserToAddRows = False
        Me.PlotFilesDataGrid.AllowUserToDeleteRows = False
        Me.PlotFilesDataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PlotFilesDataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.srcGroupColumn, Me.aveTimeColumn, Me.Column3, Me.Column4})
        Me.PlotFilesDataGrid.Location = New System.Drawing.Point(7, 19)
        Me.PlotFilesDataGrid.Name = "PlotFilesDataGrid"
        Me.PlotFilesDataGrid.RowTemplate.Height = 28
        Me.PlotFilesDataGrid.Size = New System.Drawing.Size(550, 134)
        Me.PlotFilesDataGrid.TabIndex = 0
        '
        'srcGroupColumn
        '
        Me.srcGroupColumn.HeaderText = "Src Group"
        Me.srcGroupColumn.Name = "srcGroupColumn"
        Me.srcGroupColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.srcGroupColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'aveTimeColumn
        '
        Me.aveTimeColumn.HeaderText = "Avg. Time"
        Me.aveTimeColumn.Name = "aveTimeColumn"
        Me.aveTimeColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.aveTimeColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.aveTimeColumn.Width = 90
        '
        'Column3
        '
        Me.Column3.HeaderText = "Rank"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 40
        '
        'Column4
        '
        Me.Column4.HeaderText = "File Name"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 255
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.periodAnnualPlotFileControl)
        Me.GroupBox1.Controls.Add(Me.plotHighestPlotFileControl)
        Me.GroupBox1.Controls.Add(Me.plotHighest9PlotFileControl)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(569, 106)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Plot Files"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(209, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Avg. Time"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(152, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "S Groups"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1, 437)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 54
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 435)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 53
        Me.PictureBox1.TabStop = False
        '
        'allCalculationsPlotFileControl
        '
        Me.allCalculationsPlotFileControl.ExceedanceLimit = 0
        Me.allCalculationsPlotFileControl.FileDescription = "File with all calculations"
        Me.allCalculationsPlotFileControl.FileType = DataModel.OutputPlotFileType.OutputFileWithAllCalculations
        Me.allCalculationsPlotFileControl.Location = New System.Drawing.Point(12, 118)
        Me.allCalculationsPlotFileControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.allCalculationsPlotFileControl.Name = "allCalculationsPlotFileControl"
        Me.allCalculationsPlotFileControl.Size = New System.Drawing.Size(557, 24)
        Me.allCalculationsPlotFileControl.TabIndex = 80
        '
        'exceedencesPlotFileControl
        '
        Me.exceedencesPlotFileControl.ExceedanceLimit = 0
        Me.exceedencesPlotFileControl.FileDescription = "File with exceedances"
        Me.exceedencesPlotFileControl.FileType = DataModel.OutputPlotFileType.OutputFileWithExceedances
        Me.exceedencesPlotFileControl.Location = New System.Drawing.Point(12, 62)
        Me.exceedencesPlotFileControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.exceedencesPlotFileControl.Name = "exceedencesPlotFileControl"
        Me.exceedencesPlotFileControl.Size = New System.Drawing.Size(557, 24)
        Me.exceedencesPlotFileControl.TabIndex = 78
        '
        'top100PlotFileControl
        '
        Me.top100PlotFileControl.ExceedanceLimit = 0
        Me.top100PlotFileControl.FileDescription = "File with top 100 table"
        Me.top100PlotFileControl.FileType = DataModel.OutputPlotFileType.OutputFileWith100Table
        Me.top100PlotFileControl.Location = New System.Drawing.Point(12, 32)
        Me.top100PlotFileControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.top100PlotFileControl.Name = "top100PlotFileControl"
        Me.top100PlotFileControl.Size = New System.Drawing.Size(557, 24)
        Me.top100PlotFileControl.TabIndex = 77
        '
        'periodAnnualPlotFileControl
        '
        Me.periodAnnualPlotFileControl.ExceedanceLimit = 0
        Me.periodAnnualPlotFileControl.FileDescription = "File with annual/period"
        Me.periodAnnualPlotFileControl.FileType = DataModel.OutputPlotFileType.PlotFileWithPeriodAnnual
        Me.periodAnnualPlotFileControl.Location = New System.Drawing.Point(6, 79)
        Me.periodAnnualPlotFileControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.periodAnnualPlotFileControl.Name = "periodAnnualPlotFileControl"
        Me.periodAnnualPlotFileControl.Size = New System.Drawing.Size(557, 24)
        Me.periodAnnualPlotFileControl.TabIndex = 2
        '
        'plotHighestPlotFileControl
        '
        Me.plotHighestPlotFileControl.ExceedanceLimit = 0
        Me.plotHighestPlotFileControl.FileDescription = "File with highest"
        Me.plotHighestPlotFileControl.FileType = DataModel.OutputPlotFileType.PlotFileWithHighest
        Me.plotHighestPlotFileControl.Location = New System.Drawing.Point(6, 49)
        Me.plotHighestPlotFileControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.plotHighestPlotFileControl.Name = "plotHighestPlotFileControl"
        Me.plotHighestPlotFileControl.Size = New System.Drawing.Size(557, 24)
        Me.plotHighestPlotFileControl.TabIndex = 1
        '
        'plotHighest9PlotFileControl
        '
        Me.plotHighest9PlotFileControl.ExceedanceLimit = 0
        Me.plotHighest9PlotFileControl.FileDescription = "File with 9th highest"
        Me.plotHighest9PlotFileControl.FileType = DataModel.OutputPlotFileType.PlotFileWith9Highest
        Me.plotHighest9PlotFileControl.Location = New System.Drawing.Point(6, 19)
        Me.plotHighest9PlotFileControl.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.plotHighest9PlotFileControl.Name = "plotHighest9PlotFileControl"
        Me.plotHighest9PlotFileControl.Size = New System.Drawing.Size(557, 24)
        Me.plotHighest9PlotFileControl.TabIndex = 0
        '
        'frmOU
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(795, 575)
        Me.ControlBox = False
        Me.Controls.Add(Me.GBoxOFiles)
        Me.Controls.Add(Me.ButNo)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmOU"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Specify Output (Options and Files)"
        Me.GBoxOFiles.ResumeLayout(False)
        Me.GBoxOFiles.PerformLayout()
        CType(Me.numExceedanceLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PlotFilesDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButNo As System.Windows.Forms.Button
    Friend WithEvents ButOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GBoxOFiles As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PlotFilesDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents top100PlotFileControl As AUSMODApplication.PlotFileControl
    Friend WithEvents allCalculationsPlotFileControl As AUSMODApplication.PlotFileControl
    Friend WithEvents exceedencesPlotFileControl As AUSMODApplication.PlotFileControl
    Friend WithEvents plotHighest9PlotFileControl As AUSMODApplication.PlotFileControl
    Friend WithEvents plotHighestPlotFileControl As AUSMODApplication.PlotFileControl
    Friend WithEvents addFileButton As System.Windows.Forms.Button
    Friend WithEvents deleteFileButton As System.Windows.Forms.Button
    Friend WithEvents numExceedanceLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents srcGroupColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents aveTimeColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents periodAnnualPlotFileControl As AUSMODApplication.PlotFileControl

End Class
