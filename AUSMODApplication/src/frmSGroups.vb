' Edits an AusModProject's source groups in place. The dialog shows a list of groups, the
' project's source IDs, and the IDs assigned to the selected group. Selecting a group sets
' m_selectedGroup, which the comment, name and background controls and the add/remove buttons all
' read and write. The comment is copied back into the previous group before the selection moves.
' Group list positions match SourceGroups positions, so every change rebuilds the list from the
' collection. OK strips spaces from names and checks that names are present and unique and that
' each group has a source, then closes with Result set to Ok.
Imports DataModel

Public Class frmSGroups

    ''' <summary>
    ''' The group whose fields the editing controls show, or Nothing when no group is selected; it
    ''' refers to the project's own collection element, so edits apply directly to the project.
    ''' </summary>
    Dim m_selectedGroup As SourceGroup
    Private m_currentAusModProject As AusModProject
    Public Property CurrentAusModProject() As AusModProject
        Get
            Return (m_currentAusModProject)
        End Get
        Set(value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property


    ''' <summary>
    ''' Set to Ok or Cancel by the OK and Cancel handlers just before Close, for the caller to read
    ''' once the dialog ends.
    ''' </summary>
    Public Property Result As FormResult

    Public Sub New(currentProject As AusModProject)
        InitializeComponent()
        Me.CurrentAusModProject = currentProject
        Initialise()
    End Sub

    ''' <summary>
    ''' Rebuilds all three lists and selects the first group, which raises SelectedIndexChanged and
    ''' loads that group into the editing controls; the background panel is usable only when the
    ''' model has a background type other than None.
    ''' </summary>
    Private Sub frmSGroups_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        PopulateGroupsListBox()
        PopulateAvailableSources()
        PopulateSelectedSourcesListBox()

        'if the background type == none (0)
        If (m_currentAusModProject.ModelControl.BackgroundType = ModelBackgroudType.None) Then
            backgroundPanel.Enabled = False
        Else
            backgroundPanel.Enabled = True
        End If

        If GroupsListBox.Items.Count > 0 Then
            GroupsListBox.SelectedIndex = 0
        End If
    End Sub


    Private Sub Initialise()
        If Me.CurrentAusModProject IsNot Nothing Then
            PopulateAvailableSources()
            PopulateGroupsListBox()
            If GroupsListBox.Items.Count > 0 Then
                GroupsListBox.SelectedIndex = 0
            End If
        End If

    End Sub

    Private Sub PopulateAvailableSources()
        AvailableSourcesListBox.Items.Clear()
        For Each source As Source In CurrentAusModProject.Sources
            AvailableSourcesListBox.Items.Add(source.ID)
        Next
    End Sub

    Private Sub PopulateGroupsListBox()
        GroupsListBox.Items.Clear()
        For Each g As SourceGroup In CurrentAusModProject.SourceGroups
            GroupsListBox.Items.Add(g.GroupNumber)
        Next
        totalGroupsText.Text = CurrentAusModProject.SourceGroups.Count
    End Sub


    ''' <summary>
    ''' The previous group's comment is saved first, while m_selectedGroup still points to it; the
    ''' new group is then found by list index, e.g. index 2 gives SourceGroups(2), because the list
    ''' is filled in collection order.
    ''' </summary>
    Private Sub GroupsListBox_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles GroupsListBox.SelectedIndexChanged
        SaveSelectedSourceGroup()
        m_selectedGroup = Nothing
        If GroupsListBox.SelectedIndex > -1 Then
            m_selectedGroup = CurrentAusModProject.SourceGroups(GroupsListBox.SelectedIndex)
            commentTextBox.Text = m_selectedGroup.Comment
            grpNameTextBox.Text = m_selectedGroup.GroupNumber
        End If

        PopulateSelectedSourcesListBox()

    End Sub

    Private Sub SaveSelectedSourceGroup()
        'save the comment
        If m_selectedGroup IsNot Nothing Then
            m_selectedGroup.Comment = commentTextBox.Text
        End If
    End Sub

    Private Sub PopulateSelectedSourcesListBox()
        SelectedSourcesListBox.Items.Clear()

        If m_selectedGroup IsNot Nothing Then
            SaveSelectedSourceGroup()
            For Each source As String In m_selectedGroup.Sources
                SelectedSourcesListBox.Items.Add(source)
            Next
            backgroundChkBox.Checked = m_selectedGroup.IsBackground
            commentTextBox.Text = m_selectedGroup.Comment
        End If

    End Sub

    ''' <summary>
    ''' Picks the lowest free name of the prefix plus a counter, comparing without case: if prefix01
    ''' and prefix02 exist, i ends at 3 and gives prefix03; "D2" only pads to two digits, so 100
    ''' gives three.
    ''' </summary>
    Private Sub addGroupButton_Click(sender As System.Object, e As System.EventArgs) Handles addGroupButton.Click

        Dim gNumber As String
        Dim newGroup As New SourceGroup
        Dim i As Integer = 1
        gNumber = SourceGroup.GroupNamePrefix & i.ToString("D2")

        While CurrentAusModProject.SourceGroups.Any(Function(s) s.GroupNumber.ToLower() = gNumber.ToLower())
            i = i + 1
            gNumber = SourceGroup.GroupNamePrefix & i.ToString("D2")
        End While

        newGroup.GroupNumber = gNumber
        ' Appending puts the new group last, which is why the last list index is selected below.
        CurrentAusModProject.SourceGroups.Add(newGroup)

        ' if the model background is included, add the background to each group
        If (m_currentAusModProject.ModelControl.BackgroundType <> ModelBackgroudType.None) Then
            newGroup.IsBackground = True
        End If

        PopulateGroupsListBox()
        GroupsListBox.SelectedIndex = GroupsListBox.Items.Count - 1

    End Sub

    ''' <summary>
    ''' Removes the group at the highlighted index, rebuilds the list and empties the
    ''' assigned-sources list; no other group is selected afterwards.
    ''' </summary>
    Private Sub deleteGroupButton_Click(sender As System.Object, e As System.EventArgs) Handles deleteGroupButton.Click

        If GroupsListBox.SelectedIndex > -1 Then
            Dim g As SourceGroup = CurrentAusModProject.SourceGroups(GroupsListBox.SelectedIndex)
            CurrentAusModProject.SourceGroups.Remove(g)
            PopulateGroupsListBox()
            SelectedSourcesListBox.Items.Clear()
        End If

    End Sub


    ''' <summary>
    ''' Each highlighted source ID is added only if the group lacks it, so duplicates are skipped;
    ''' the assigned list is refreshed after each addition.
    ''' </summary>
    Private Sub btnAddSource_Click(sender As System.Object, e As System.EventArgs) Handles btnAddSource.Click
        If (AvailableSourcesListBox.SelectedItem IsNot Nothing) And (m_selectedGroup IsNot Nothing) Then
            For Each item In AvailableSourcesListBox.SelectedItems
                Dim sid As String = item
                'check if it's already assigned
                If Not m_selectedGroup.Sources.Any(Function(s) s = sid) Then
                    m_selectedGroup.Sources.Add(sid)
                    PopulateSelectedSourcesListBox()
                End If
            Next
        End If

    End Sub

    Private Sub btnRemoveSource_Click(sender As System.Object, e As System.EventArgs) Handles btnRemoveSource.Click

        If SelectedSourcesListBox.SelectedItem IsNot Nothing Then
            ' Removes by ID value and refreshes the assigned list once after the loop.
            For Each s In SelectedSourcesListBox.SelectedItems
                Dim sid As String = s
                m_selectedGroup.Sources.Remove(sid)
            Next
            PopulateSelectedSourcesListBox()
        End If
    End Sub


    ''' <summary>
    ''' Also runs when PopulateSelectedSourcesListBox sets Checked, in which case it writes back the
    ''' value just read.
    ''' </summary>
    Private Sub backgroundChkBox_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles backgroundChkBox.CheckedChanged
        If m_selectedGroup IsNot Nothing Then
            m_selectedGroup.IsBackground = backgroundChkBox.Checked
        End If
    End Sub

    ''' <summary>
    ''' Returns True when every project source ID appears in some group, including when there are no
    ''' sources; otherwise it names the first unassigned source and returns False.
    ''' </summary>
    Private Function AreAllSourcesAssigned() As Boolean
        For Each source In CurrentAusModProject.Sources
            ' A per-iteration local gives the lambda its own copy of the current source.
            Dim s = source
            If Not (CurrentAusModProject.SourceGroups.Any(Function(sg) sg.Sources.Contains(s.ID))) Then
                MessageBox.Show("Invalid source group definition. Source is not assigned to a group: " & s.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The comparison is case-sensitive, so only exactly "ALL" is rejected. Clearing the box raises
    ''' this event again with empty text, which is then stored. Writing the list item in place keeps
    ''' the list in step without rebuilding it.
    ''' </summary>
    Private Sub grpNameTextBox_TextChanged(sender As System.Object, e As System.EventArgs) Handles grpNameTextBox.TextChanged
        If m_selectedGroup IsNot Nothing Then
            If grpNameTextBox.Text.Equals("ALL") Then
                MessageBox.Show("Group name cannot be 'ALL'. Enter new name.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                grpNameTextBox.Text = ""
            End If
            m_selectedGroup.GroupNumber = grpNameTextBox.Text
            GroupsListBox.Items(GroupsListBox.SelectedIndex) = grpNameTextBox.Text
        End If
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Answering No leaves the dialog open with Result unchanged.
        Dim r As DialogResult = MessageBox.Show("Any changes will be lost." & Environment.NewLine & "Are you sure want to close the form without saving changes?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If r = DialogResult.No Then
            Return
        End If
        Me.Result = FormResult.Cancel
        Me.Close()
    End Sub

   
    ''' <summary>
    ''' Shows a warning and returns False for the first empty name or the first name that occurs
    ''' more than once; unlike the add button's search, this comparison is case-sensitive.
    ''' </summary>
    Private Function AreGroupNamesUnique() As Boolean

        For Each g In m_currentAusModProject.SourceGroups
            Dim sg = g
            If String.IsNullOrEmpty(sg.GroupNumber) Then
                MessageBox.Show("One or more groups have have an empty name", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
            If m_currentAusModProject.SourceGroups.Where(Function(g1) g1.GroupNumber = sg.GroupNumber).ToList.Count() > 1 Then
                MessageBox.Show("Duplicate group name: " & sg.GroupNumber, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If
        Next

        Return True
    End Function

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click

        'remove spaces from Group Number
        For Each g In m_currentAusModProject.SourceGroups
            ' Spaces are removed before the uniqueness check, so "G 01" and "G01" are reported as
            ' duplicates.
            g.GroupNumber = g.GroupNumber.Replace(" ", "")
        Next
        PopulateGroupsListBox()
        ' Rebuilding the list drops the selection, so it is restored to the same group by its
        ' position in the collection.
        GroupsListBox.SelectedIndex = m_currentAusModProject.SourceGroups.IndexOf(m_selectedGroup)

        If Not AreGroupNamesUnique() Then
            Return
        End If

        ' Saves the current comment text again before the checks below can close the dialog.
        SaveSelectedSourceGroup()

        For Each g In m_currentAusModProject.SourceGroups
            Dim sg = g
            ' An empty group blocks closing and is named in the error; only the first such group
            ' is reported.
            If sg.Sources.Count = 0 Then
                MessageBox.Show("Source group does not contain any sources: " & sg.GroupNumber, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        Next
        Me.Result = FormResult.Ok
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        ' Opens a fixed web address through the shell's default handler.
        System.Diagnostics.Process.Start("http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' F1 opens the source grouping help topic for this dialog.
    ''' </summary>
    Private Sub frmSGroups_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.SourceGrouping, Me)
    End Sub
End Class
