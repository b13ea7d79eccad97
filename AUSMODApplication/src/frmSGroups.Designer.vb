<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSGroups))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.commentTextBox = New System.Windows.Forms.TextBox()
        Me.backgroundPanel = New System.Windows.Forms.GroupBox()
        Me.backgroundChkBox = New System.Windows.Forms.CheckBox()
        Me.totalGroupsText = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.deleteGroupButton = New System.Windows.Forms.Button()
        Me.addGroupButton = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupsListBox = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRemoveSource = New System.Windows.Forms.Button()
        Me.btnAddSource = New System.Windows.Forms.Button()
        Me.SelectedSourcesListBox = New System.Windows.Forms.ListBox()
        Me.AvailableSourcesListBox = New System.Windows.Forms.ListBox()
        Me.DirectorySearcher1 = New System.DirectoryServices.DirectorySearcher()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.backgroundPanel.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grpNameTextBox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.backgroundPanel)
        Me.GroupBox1.Controls.Add(Me.totalGroupsText)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.deleteGroupButton)
        Me.GroupBox1.Controls.Add(Me.addGroupButton)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.GroupsListBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnRemoveSource)
        Me.GroupBox1.Controls.Add(Me.btnAddSource)
        Me.GroupBox1.Controls.Add(Me.SelectedSourcesListBox)
        Me.GroupBox1.Controls.Add(Me.AvailableSourcesListBox)
        Me.GroupBox1.Location = New System.Drawing.Point(179, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 430)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'grpNameTextBox
        '
        Me.grpNameTextBox.Location = New System.Drawing.Point(74, 339)
        Me.grpNameTextBox.MaxLength = 5
        Me.grpNameTextBox.Name = "grpNameTextBox"
        Me.grpNameTextBox.Size = New System.Drawing.Size(65, 20)
        Me.grpNameTextBox.TabIndex = 65
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Name"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.commentTextBox)
        Me.GroupBox2.Location = New System.Drawing.Point(146, 349)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(256, 74)
        Me.GroupBox2.TabIndex = 63
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comment"
        '
        'commentTextBox
        '
        Me.commentTextBox.Location = New System.Drawing.Point(7, 16)
        Me.commentTextBox.Multiline = True
        Me.commentTextBox.Name = "commentTextBox"
        Me.commentTextBox.Size = New System.Drawing.Size(243, 49)
        Me.commentTextBox.TabIndex = 0
        '
        'backgroundPanel
        '
        Me.backgroundPanel.Controls.Add(Me.backgroundChkBox)
        Me.backgroundPanel.Location = New System.Drawing.Point(408, 349)
        Me.backgroundPanel.Name = "backgroundPanel"
        Me.backgroundPanel.Size = New System.Drawing.Size(157, 74)
        Me.backgroundPanel.TabIndex = 62
        Me.backgroundPanel.TabStop = False
        Me.backgroundPanel.Text = "Background"
        '
        'backgroundChkBox
        '
        Me.backgroundChkBox.AutoSize = True
        Me.backgroundChkBox.Location = New System.Drawing.Point(6, 21)
        Me.backgroundChkBox.Name = "backgroundChkBox"
        Me.backgroundChkBox.Size = New System.Drawing.Size(150, 17)
        Me.backgroundChkBox.TabIndex = 60
        Me.backgroundChkBox.Text = "Add Background to Group"
        Me.backgroundChkBox.UseVisualStyleBackColor = True
        '
        'totalGroupsText
        '
        Me.totalGroupsText.Location = New System.Drawing.Point(21, 395)
        Me.totalGroupsText.Name = "totalGroupsText"
        Me.totalGroupsText.ReadOnly = True
        Me.totalGroupsText.Size = New System.Drawing.Size(44, 20)
        Me.totalGroupsText.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 370)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Total"
        '
        'deleteGroupButton
        '
        Me.deleteGroupButton.Location = New System.Drawing.Point(74, 393)
        Me.deleteGroupButton.Name = "deleteGroupButton"
        Me.deleteGroupButton.Size = New System.Drawing.Size(66, 22)
        Me.deleteGroupButton.TabIndex = 57
        Me.deleteGroupButton.Text = "Delete"
        Me.deleteGroupButton.UseVisualStyleBackColor = True
        '
        'addGroupButton
        '
        Me.addGroupButton.Location = New System.Drawing.Point(74, 365)
        Me.addGroupButton.Name = "addGroupButton"
        Me.addGroupButton.Size = New System.Drawing.Size(66, 22)
        Me.addGroupButton.TabIndex = 56
        Me.addGroupButton.Text = "Add"
        Me.addGroupButton.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Groups"
        '
        'GroupsListBox
        '
        Me.GroupsListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupsListBox.FormattingEnabled = True
        Me.GroupsListBox.ItemHeight = 16
        Me.GroupsListBox.Location = New System.Drawing.Point(21, 52)
        Me.GroupsListBox.Name = "GroupsListBox"
        Me.GroupsListBox.Size = New System.Drawing.Size(119, 276)
        Me.GroupsListBox.TabIndex = 54
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(447, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Sources in Group"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(209, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Available Sources"
        '
        'btnRemoveSource
        '
        Me.btnRemoveSource.Location = New System.Drawing.Point(338, 206)
        Me.btnRemoveSource.Name = "btnRemoveSource"
        Me.btnRemoveSource.Size = New System.Drawing.Size(70, 27)
        Me.btnRemoveSource.TabIndex = 5
        Me.btnRemoveSource.Text = "<< Remove"
        Me.btnRemoveSource.UseVisualStyleBackColor = True
        '
        'btnAddSource
        '
        Me.btnAddSource.Location = New System.Drawing.Point(338, 95)
        Me.btnAddSource.Name = "btnAddSource"
        Me.btnAddSource.Size = New System.Drawing.Size(70, 27)
        Me.btnAddSource.TabIndex = 4
        Me.btnAddSource.Text = "Add >>"
        Me.btnAddSource.UseVisualStyleBackColor = True
        '
        'SelectedSourcesListBox
        '
        Me.SelectedSourcesListBox.FormattingEnabled = True
        Me.SelectedSourcesListBox.Location = New System.Drawing.Point(419, 53)
        Me.SelectedSourcesListBox.Name = "SelectedSourcesListBox"
        Me.SelectedSourcesListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.SelectedSourcesListBox.Size = New System.Drawing.Size(146, 290)
        Me.SelectedSourcesListBox.TabIndex = 1
        '
        'AvailableSourcesListBox
        '
        Me.AvailableSourcesListBox.FormattingEnabled = True
        Me.AvailableSourcesListBox.Location = New System.Drawing.Point(182, 53)
        Me.AvailableSourcesListBox.Name = "AvailableSourcesListBox"
        Me.AvailableSourcesListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.AvailableSourcesListBox.Size = New System.Drawing.Size(146, 290)
        Me.AvailableSourcesListBox.TabIndex = 0
        '
        'DirectorySearcher1
        '
        Me.DirectorySearcher1.ClientTimeout = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerPageTimeLimit = System.TimeSpan.Parse("-00:00:01")
        Me.DirectorySearcher1.ServerTimeLimit = System.TimeSpan.Parse("-00:00:01")
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(673, 451)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 25)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(572, 451)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 25)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 361)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 120)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(162, 358)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'frmSGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 488)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmSGroups"
        Me.Text = "Source Groups"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.backgroundPanel.ResumeLayout(False)
        Me.backgroundPanel.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SelectedSourcesListBox As System.Windows.Forms.ListBox
    Friend WithEvents AvailableSourcesListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRemoveSource As System.Windows.Forms.Button
    Friend WithEvents btnAddSource As System.Windows.Forms.Button
    Friend WithEvents DirectorySearcher1 As System.DirectoryServices.DirectorySearcher
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents deleteGroupButton As System.Windows.Forms.Button
    Friend WithEvents addGroupButton As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupsListBox As System.Windows.Forms.ListBox
    Friend WithEvents totalGroupsText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents backgroundChkBox As System.Windows.Forms.CheckBox
    Friend WithEvents backgroundPanel As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents commentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents grpNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
