' Runs the start-up dialog where the user starts a new AUSMOD project, opens a saved XML project,
' or imports an AUSPLUME .cfg or generic AERMOD .inp file. Each load path fills m_currentProject
' and then PopulateCurrentProject, which sets the name and location boxes. ButOK always rebuilds
' the save path from those boxes and writes the project as XML. The caller then reads Result,
' CurrentProjectFilename and CurrentProject. The shared IsProjectCurrentlyLoaded flag lasts across
' instances of the form and decides whether Cancel is offered on later openings.
Imports System.IO
Imports DataModel

Public Class frmStart

    ''' <summary>
    ''' Set to Ok only after a successful save in ButOK_Click, or to Cancel by the cancel button;
    ''' closing the form any other way leaves the previous value.
    ''' </summary>
    Public Property Result() As FormResult
    Public Property CurrentProjectFilename() As String

    ''' <summary>
    ''' Shared, so it outlives this form instance; it stays False until a first successful OK, which
    ''' keeps Cancel disabled on the very first start.
    ''' </summary>
    Private Shared IsProjectCurrentlyLoaded As Boolean

#Region "Current project"

    ''' <summary>
    ''' Filled by each load or import path, replaced by a fresh project for a new model, and reset
    ''' to Nothing by ClearCurrentProject.
    ''' </summary>
    Private m_currentProject As AusModProject

    Public ReadOnly Property CurrentProject() As AusModProject
        Get
            Return m_currentProject
        End Get

    End Property

#End Region

#Region "Form Events"

    Private Sub frmStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PopulateRecentFiles()
        ' Cancel is offered only when an earlier OK has already produced a project the caller can
        ' fall back to.
        cancelBtn.Enabled = IsProjectCurrentlyLoaded
    End Sub

#End Region

#Region "PopulateRecentFiles"

    Private Sub PopulateRecentFiles()
        'load most recently used files
        Dim fileList As List(Of String) = RecentFileFactory.GetRecentFiles()
        recentAermodFilesList.Items.Clear()
        For Each item As String In fileList
            recentAermodFilesList.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Picking an entry loads the project at once, with no OK needed; the Nothing check skips
    ''' events where no item is selected.
    ''' </summary>
    Private Sub recentAermodFilesList_SelectedValueChanged(sender As Object, e As EventArgs) Handles recentAermodFilesList.SelectedValueChanged
        Dim selectedFile As Object = recentAermodFilesList.SelectedItem

        If selectedFile IsNot Nothing Then
            LoadProjectFile(CStr(selectedFile))
        End If
    End Sub

#End Region

#Region "Load code"

    ''' <summary>
    ''' The import radio buttons take priority; if neither is checked, the button opens an XML
    ''' project.
    ''' </summary>
    Private Sub butLoad_Click(sender As Object, e As EventArgs) Handles butLoad.Click
        'check if this is an AUSPLUME file
        If (rbtnAusplume.Checked) Then
            LoadAusplumeFile()
            Return
        ElseIf rbtnAermod.Checked Then
            LoadGenericAermodFile()
            Return
        End If

        LoadXmlFile()
    End Sub

    Private Sub existingModelButton_CheckedChanged(sender As Object, e As EventArgs) Handles existingModelButton.CheckedChanged
        Me.recentAermodFilesList.Enabled = Me.existingModelButton.Checked
    End Sub

    Private Sub rbtnAusplume_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnAusplume.CheckedChanged
        If (rbtnAusplume.Checked) Then
            txtTip.Text = "Warning:" & System.Environment.NewLine & "All meaningful AUSPLUME information will be extracted." & System.Environment.NewLine & "Please review all fields carefully and provide additional information required for AERMOD."
        Else
            txtTip.Text = ""
        End If
    End Sub

    Private Sub rbtnAermod_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnAermod.CheckedChanged
        If (rbtnAermod.Checked) Then
            txtTip.Text = "Warning:" & System.Environment.NewLine & "All meaningful AERMOD information will be extracted." & System.Environment.NewLine & "Please review all fields carefully and provide additional information required for AERMOD."
        Else
            txtTip.Text = ""
        End If
    End Sub

#Region "Load: XML"

    Private Sub LoadXmlFile()
        Dim openFileDialogue As OpenFileDialog

        openFileDialogue = New OpenFileDialog
        openFileDialogue.Filter = "xml files (*.xml)|*.xml|All files (*.*)|*.*"
        openFileDialogue.FilterIndex = 0
        openFileDialogue.RestoreDirectory = True

        Dim response As DialogResult = openFileDialogue.ShowDialog() 'Show the dialog.
        ' Also returns if the chosen path no longer exists, so LoadProjectFile only ever receives
        ' an existing file.
        If (response = Windows.Forms.DialogResult.Cancel OrElse Not IO.File.Exists(openFileDialogue.FileName)) Then
            'cancel pressed
            Return
        End If

        LoadProjectFile(openFileDialogue.FileName)

    End Sub

    ''' <summary>
    ''' Used both by the XML dialog and by the recent-files list. Only this path adds to the
    ''' recent-file list; the two import paths do not.
    ''' </summary>
    Private Sub LoadProjectFile(filename As String)
        'loads a standard AUSMOD project file
        m_currentProject = ProjectFactory.LoadProject(filename)

        'populate
        PopulateCurrentProject(filename)

        RecentFileFactory.AddRecentFile(filename)
    End Sub

#End Region

#Region "Load: Ausplume"

    Private Sub LoadAusplumeFile()
        'get AUSPLUME config file
        Dim openFileDialogue As OpenFileDialog

        openFileDialogue = New OpenFileDialog
        openFileDialogue.Filter = "Ausplume files (*.cfg)|*.cfg|All files (*.*)|*.*"
        openFileDialogue.FilterIndex = 0
        openFileDialogue.RestoreDirectory = True

        Dim response As DialogResult = openFileDialogue.ShowDialog() 'Show the dialog.
        If (response = Windows.Forms.DialogResult.Cancel OrElse Not IO.File.Exists(openFileDialogue.FileName)) Then
            'cancel pressed
            Return
        End If

        'read the AUSPLUME configuration file
        Try
            ' Everything from reading to populating sits in one Try, so a failure anywhere shows a
            ' single generic message.
            m_currentProject = AusplumeConfigReader.ReadAusplumeFile(openFileDialogue.FileName)

            'automatically save project as an xml file with the same name
            Dim xmlFilename As String = openFileDialogue.FileName
            ' The project is saved beside the source file with the same base name, for example
            ' C:\data\site.cfg saves C:\data\site.xml. Because the project name box then shows
            ' "site", OK rewrites that same XML file unless the user edits the name.
            xmlFilename = Path.ChangeExtension(xmlFilename, ".xml")
            ProjectFactory.SaveProject(m_currentProject, xmlFilename)

            'populate
            PopulateCurrentProject(openFileDialogue.FileName)

        Catch ex As Exception
            MessageBox.Show("Unable to import from AUSPLUME", "Import from AUSPLUME", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Load: Generic Aermod"

    Private Sub LoadGenericAermodFile()
        'get generic AERMOD input file
        Dim openFileDialogue As OpenFileDialog

        openFileDialogue = New OpenFileDialog
        openFileDialogue.Filter = "Input files (*.inp)|*.inp|All files (*.*)|*.*"
        openFileDialogue.FilterIndex = 0
        openFileDialogue.RestoreDirectory = True

        Dim response As DialogResult = openFileDialogue.ShowDialog() 'Show the dialog.
        If (response = Windows.Forms.DialogResult.Cancel OrElse Not IO.File.Exists(openFileDialogue.FileName)) Then
            'cancel pressed
            Return
        End If

        'read the generic AERMOD input file
        Try
            m_currentProject = GenericAermodReader.ReadGenericAermodFile(openFileDialogue.FileName)

            'automatically save project as an xml file with the same name
            Dim importedProjectFilename As String = Path.GetFileNameWithoutExtension(openFileDialogue.FileName) & "_imported.xml"
            importedProjectFilename = Path.Combine(Path.GetDirectoryName(openFileDialogue.FileName), importedProjectFilename)
            ProjectFactory.SaveProject(m_currentProject, importedProjectFilename)

            'populate
            PopulateCurrentProject(importedProjectFilename)

            'force startup met form to pop up
            m_currentProject.ShowMetFormOnStart = True

        Catch ex As Exception
            MessageBox.Show("Unable to import from Generic AERMOD", "Import from Generic AERMOD", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


#End Region

#Region "Populate current project"

    ''' <summary>
    ''' The directory and base name filled in here are what ButOK_Click recombines into the save
    ''' path, so editing these boxes renames or relocates the saved project.
    ''' </summary>
    Private Sub PopulateCurrentProject(filename As String)
        'display new file name
        txtAuspFile.Text = filename
        txtProjectLocation.Text = Path.GetDirectoryName(filename)
        txtProjectName.Text = Path.GetFileNameWithoutExtension(filename)
        GBoxProjFile.Enabled = True
    End Sub

#End Region

#End Region

#Region "New"

    ''' <summary>
    ''' Choosing a new model discards any loaded project, so OK must build a fresh one instead of
    ''' saving a stale import.
    ''' </summary>
    Private Sub NewModelButton_CheckedChanged_1(sender As Object, e As EventArgs) Handles newModelButton.CheckedChanged
        If (newModelButton.Checked) Then
            Me.gBoxFile.Enabled = False
            Me.GBoxProjFile.Enabled = True

            ClearCurrentProject()
        Else
            Me.gBoxFile.Enabled = True
            Me.GBoxProjFile.Enabled = False
        End If

    End Sub

    Private Sub BrowseProjectBtnClick(sender As Object, e As EventArgs) Handles browseLocationBtn.Click
        Dim fdlg As New FolderBrowserDialog()
        If fdlg.ShowDialog() = DialogResult.OK Then
            txtProjectLocation.Text = fdlg.SelectedPath
        End If
    End Sub

#End Region

#Region "Ok/Cancel"

    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        If (newModelButton.Checked) Then
            ' A new model always replaces whatever was loaded, and ShowDomainFormOnStart asks the
            ' caller to open the domain setup first.
            Me.m_currentProject = New AusModProject
            m_currentProject.ShowDomainFormOnStart = True
        End If

        If (m_currentProject Is Nothing) Then
            MessageBox.Show("Please load a project file first", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' save project file
        If (String.IsNullOrEmpty(txtProjectName.Text) Or String.IsNullOrEmpty(txtProjectLocation.Text)) Then
            MessageBox.Show("Project name and location must be specified", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        'add the xml extension
        Dim filename As String = Path.Combine(txtProjectLocation.Text, txtProjectName.Text)
        filename = filename & ".xml"
        ' If SaveProject returns False, nothing below runs and the form stays open without a
        ' result.
        If (ProjectFactory.SaveProject(m_currentProject, filename) = True) Then
            'saved OK
            Me.Result = FormResult.Ok
            Me.CurrentProjectFilename = filename

            ' Close is called before the backup runs, so the backup and the flag below still
            ' execute in this handler after the form starts closing.
            Me.Close() 'close form

            ' Only existing projects get a timestamped copy in a ConfigHistory folder next to the
            ' project file; new models are not backed up.
            If (existingModelButton.Checked = True) Then
                'create backup of project
                Dim dir As String = Path.Combine(Path.GetDirectoryName(filename), "ConfigHistory")
                'create ConfigHistory folder if it does not exist
                If (Not Directory.Exists(dir)) Then
                    Directory.CreateDirectory(dir)
                End If

                'backup file
                Dim newStamp As String = DateTime.Now.ToString("yyyyMMdd_HHmmss")

                Dim projectName As String = Path.GetFileNameWithoutExtension(filename)
                ' The timestamp has second resolution, so names such as
                ' site_backup_<yyyyMMdd_HHmmss>.xml stay distinct unless two saves fall in the
                ' same second, when the True argument overwrites.
                Dim backupFilename As String = Path.Combine(dir, projectName & "_backup_" & newStamp & ".xml")
                Try
                    File.Copy(filename, backupFilename, True)
                Catch ex As Exception
                    'failed to backup - the file can not be backed up but we do not care and we continue..
                    MessageBox.Show("Unable to backup project file", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
            'set flag IsProjectCurrentlyLoaded so that cancel is available when the form is shown again
            IsProjectCurrentlyLoaded = True
        End If
    End Sub

    Private Sub CancelBtnClick(sender As System.Object, e As System.EventArgs) Handles cancelBtn.Click
        Me.Result = FormResult.Cancel
        Me.Close() 'close form
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        If MessageBox.Show("Are you sure you want to exit?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Ends the whole process straight away, so no Result is returned to the caller.
            Environment.Exit(0)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Leaves txtAuspFile unchanged; only the project, name, location and tip fields are reset.
    ''' </summary>
    Private Sub ClearCurrentProject()
        m_currentProject = Nothing
        txtProjectLocation.Text = ""
        txtProjectName.Text = ""
        txtTip.Text = ""
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' Passes the address to the shell, which opens it with the system's default handler.
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub frmStart_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Every help request on this form opens the overview topic, whatever control has focus.
        ContextSensitiveHelp.ShowHelp(HelpId.Overview, Me)
    End Sub

    Private Sub txtAuspFile_TextChanged(sender As Object, e As EventArgs) Handles txtAuspFile.TextChanged

    End Sub
End Class
