' Runs one terrain-processing job from a dialog. The save button builds an input script from the
' project's terrain, domain, sources, grids and discrete receptors and writes it beside the
' project file, which enables the run button. Run starts RunAermap on a background task: it copies
' the executable and terrain data files into the project folder, clears old outputs, and drives a
' hidden cmd.exe whose stdout and stderr collect in a shared StringBuilder. When the task ends,
' ProcessComplete moves to the UI thread, looks for the success banner in the output file, sets
' IsTerrainProcessingSuccess and the regular Cartesian grid flag, and removes copied DEM files.
' Abort kills the shell and the executable and cancels the token, so the completion step reports
' an abort instead of a failure.
Imports DataModel
Imports InputGenerator
Imports System.IO
Imports System.Threading

Public Class frmRUNAermap

    ''' <summary>
    ''' Resolved against the application's folder, not the project folder.
    ''' </summary>
    Public Const AermapExecutable As String = "AERMAP\aermap.exe"
    ''' <summary>
    ''' Every use resolves this name against the project file's folder. That folder is also
    ''' cmd.exe's working directory, so the executable is given the bare name.
    ''' </summary>
    Public Const AermapInputFilename As String = "aermap.inp"
    ''' <summary>
    ''' RunAermap deletes this file before each run, so a banner left by an earlier run cannot be
    ''' read as this run's success.
    ''' </summary>
    Public Const AermapOutputFilename As String = "aermap.out"
    ''' <summary>
    ''' ProcessComplete searches the whole output file for this exact substring. If the banner text
    ''' differs in any way, every run counts as failed.
    ''' </summary>
    Public Const SuccessText As String = "*** AERMAP Finishes Successfully ***"

    ''' <summary>
    ''' The folder of this path is the working folder for every generated and copied file. Its base
    ''' name with REL or GRD replaces the extension for the terrain and grid files.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String
    Private m_currentAusModProject As AusModProject
    Private m_cmdProcess As Process
    ''' <summary>
    ''' RunAermap creates this just before the process starts. It is appended to on the UI thread
    ''' and read by ProcessComplete, and it can still be Nothing if the run stopped earlier, hence
    ''' the null checks.
    ''' </summary>
    Private m_processOutput As System.Text.StringBuilder
    Private m_lastUpdateTime As DateTime
    ''' <summary>
    ''' Reset at the start of each run and set by the cancellation callback. ProcessComplete uses it
    ''' to add the abort banner and to suppress the failure box.
    ''' </summary>
    Private m_isAborted As Boolean
    Private m_cancellationTokenSource As CancellationTokenSource
    Private m_cancellationToken As CancellationToken
    ''' <summary>
    ''' Passed to the script generator. After a successful run, True disables the regular Cartesian
    ''' grid and False enables it.
    ''' </summary>
    Private m_processOnlyDRs As Boolean

    Sub New(ByVal ausModProject As AusModProject, ByVal currentProjectFilename As String, ByVal onlyDrs As Boolean)

        m_currentProjectFilename = currentProjectFilename
        m_processOnlyDRs = onlyDrs

        ' This call is required by the designer.
        InitializeComponent()
        Me.CurrentAusModProject = ausModProject
        ' A caller reading this after the dialog closes sees False unless a run in this dialog
        ' succeeded.
        Me.IsTerrainProcessingSuccess = False
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private _IsTerrainProcessingSuccess As Boolean
    Public Property IsTerrainProcessingSuccess As Boolean
        Get
            Return _IsTerrainProcessingSuccess
        End Get
        Set(ByVal value As Boolean)
            _IsTerrainProcessingSuccess = value
        End Set
    End Property

    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    Private Sub frmRUNAermap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only input generation is usable at first. Each later button is enabled once the step it
        ' depends on has completed.
        viewInputButton.Enabled = False
        runBtn.Enabled = False
        viewOutputBtn.Enabled = False
        btnViewTerrain.Enabled = False
        btnViewReceptorFile.Enabled = False
        txtCode.Text = ""
    End Sub

#Region "AERMAP Window"

    Private Sub saveInputBtn_Click(sender As Object, e As EventArgs) Handles saveInputBtn.Click
        Dim inputScript As Script
        Try
            inputScript = AermapPathway.GenerateScript(CurrentAusModProject.TerrainInfo, CurrentAusModProject.DomainInfo, m_processOnlyDRs, CurrentAusModProject.Sources, CurrentAusModProject.ModelGrids, CurrentAusModProject.DiscreteReceptors, m_currentProjectFilename)
            ' A Nothing script ends the handler without a message, leaving the run button
            ' disabled. Any exception, including one from writing the file, goes to the catch
            ' below.
            If inputScript Is Nothing Then
                Exit Sub
            End If

            Dim aermapPath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), AermapInputFilename)
            Dim sw As StreamWriter

            ' The file is written to the project folder, where the run later reads it by bare
            ' name.
            sw = New StreamWriter(aermapPath)
            sw.Write(inputScript.ToString)
            sw.Close()

            viewInputButton.Enabled = True
            runBtn.Enabled = True

            MessageBox.Show("Input file successfully generated", "talriRel",
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Failed to generated input file: " & ex.Message, "talriRel",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub viewInputButton_Click(sender As Object, e As EventArgs) Handles viewInputButton.Click
        Dim inputFilePath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), AermapInputFilename)

        If File.Exists(inputFilePath) Then
            Process.Start("notepad.exe", inputFilePath)
        Else
            MessageBox.Show("Unable to find input file: " & inputFilePath, "talriRel",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Every control except abort is disabled so no second run or input regeneration overlaps this
    ''' one. ProcessComplete re-enables them, but the terrain and receptor buttons only on success.
    ''' </summary>
    Private Sub runBtn_Click(sender As Object, e As EventArgs) Handles runBtn.Click
        saveInputBtn.Enabled = False
        viewInputButton.Enabled = False
        runBtn.Enabled = False
        viewOutputBtn.Enabled = False
        ButOK.Enabled = False
        btnViewTerrain.Enabled = False
        btnViewReceptorFile.Enabled = False
        abortButton.Visible = True

        m_isAborted = False
        ' A fresh source per run keeps an earlier abort from cancelling the new run.
        m_cancellationTokenSource = New CancellationTokenSource()
        m_cancellationToken = m_cancellationTokenSource.Token
        ' The continuation runs whether RunAermap completes, faults or is cancelled. On a fault,
        ' the base exception's message is queued to the UI thread before ProcessComplete queues
        ' itself, so the message is appended before the text box is filled.
        Task.Factory.StartNew(Sub() RunAermap(), m_cancellationToken).ContinueWith(
            Sub(t)
                If t.IsFaulted Then
                    Me.BeginInvoke(New Action(Sub()
                                                  If m_processOutput Is Nothing Then
                                                      m_processOutput = New System.Text.StringBuilder
                                                  End If
                                                  m_processOutput.AppendLine(t.Exception.GetBaseException().Message)
                                              End Sub))
                End If
                ProcessComplete()
            End Sub
        )
        ' Registered callbacks run inside Cancel on the calling thread, which is the UI thread
        ' when abort is pressed.
        m_cancellationToken.Register(Sub() CancelNotification())
    End Sub

    ''' <summary>
    ''' Runs on the background task. Each early Exit Sub returns normally, so the continuation still
    ''' calls ProcessComplete, which finds no output file and reports failure.
    ''' </summary>
    Private Sub RunAermap()
        Dim projectDirectory As String = Path.GetDirectoryName(m_currentProjectFilename)

        Dim aermapSourcePath As String = Path.Combine(My.Application.Info.DirectoryPath, AermapExecutable)
        Dim aermapDestinationPath As String = Path.Combine(projectDirectory, Path.GetFileName(aermapSourcePath))
        ' The executable is copied over any existing copy because the shell runs it by file name
        ' from the working directory. It is deleted again after the run.
        File.Copy(aermapSourcePath, aermapDestinationPath, True)

        'Delete any files from previous AERMAP run
        DeleteFilesWithExtension(projectDirectory, "*.REL")
        ' Removes results of the previous run so only this run's files remain to be viewed.
        DeleteFilesWithExtension(projectDirectory, "*.SOU")

        'Delete aermap output
        Dim outputFilePath As String = Path.Combine(projectDirectory, AermapOutputFilename)
        ' A failed delete is ignored and the run continues.
        Try
            If File.Exists(outputFilePath) Then
                File.Delete(outputFilePath)
            End If
        Catch ex As Exception

        End Try


        'Copy contents of data folder to project folder
        If Directory.Exists(m_currentAusModProject.TerrainInfo.DataFolder) Then
            ' Each listed data file is copied into the project folder. The copy is skipped when
            ' source and destination are the same path ignoring case, for example when the data
            ' folder is the project folder. A missing file stops the run before the executable
            ' starts.
            For Each fileName As String In m_currentAusModProject.TerrainInfo.DataFiles
                Dim sourcePath = Path.Combine(m_currentAusModProject.TerrainInfo.DataFolder, fileName)
                Dim destinationPath = Path.Combine(projectDirectory, fileName)

                If File.Exists(sourcePath) Then
                    If Not String.Equals(sourcePath, destinationPath, StringComparison.OrdinalIgnoreCase) Then
                        File.Copy(sourcePath, destinationPath, True)
                    End If
                Else
                    MessageBox.Show("Data file does not exist: " & sourcePath, "talriRel",
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Next
        Else
            MessageBox.Show("Data folder does not exist: " & m_currentAusModProject.TerrainInfo.DataFolder, "talriRel",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' This is the only cancellation check. After the process starts, abort works by killing
        ' processes instead.
        If m_cancellationToken.IsCancellationRequested Then
            Exit Sub
        End If

        m_cmdProcess = New Process
        ' The executable runs inside a shell: the command line and Exit are written to stdin, so
        ' WaitForExit returns when the shell terminates.
        m_cmdProcess.StartInfo.FileName = "cmd.exe"
        m_cmdProcess.StartInfo.WorkingDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        m_cmdProcess.StartInfo.UseShellExecute = False
        m_cmdProcess.StartInfo.RedirectStandardInput = True
        m_cmdProcess.StartInfo.RedirectStandardOutput = True
        m_cmdProcess.StartInfo.RedirectStandardError = True
        m_cmdProcess.StartInfo.CreateNoWindow = True

        m_processOutput = New System.Text.StringBuilder
        ' Both streams share one handler, so errors and output are interleaved in arrival order.
        AddHandler m_cmdProcess.OutputDataReceived, AddressOf OnOutputDataReceived
        AddHandler m_cmdProcess.ErrorDataReceived, AddressOf OnOutputDataReceived
        m_cmdProcess.Start()
        ' Asynchronous reads can only begin after Start.
        m_cmdProcess.BeginOutputReadLine()
        m_cmdProcess.BeginErrorReadLine()

        Dim cmdInput As StreamWriter = m_cmdProcess.StandardInput
        ' For example, "aermap.exe aermap.inp", resolved in the working directory.
        Dim commandLine As String = String.Format("{0} {1}", Path.GetFileName(aermapSourcePath), AermapInputFilename)
        cmdInput.WriteLine(commandLine)
        cmdInput.WriteLine("Exit")
        ' Closing stdin ends the shell's input after Exit.
        cmdInput.Close()

        m_cmdProcess.WaitForExit()
        m_cmdProcess.Close()

        ' Waits one second before the single attempt to delete the copied executable. A failed
        ' delete is ignored.
        System.Threading.Thread.Sleep(1000)

        Try
            File.Delete(aermapDestinationPath)
        Catch ex As Exception

        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The continuation calls this from a pool thread; it then re-queues itself onto the UI thread
    ''' and returns.
    ''' </summary>
    Private Sub ProcessComplete()
        If Me.InvokeRequired Then
            BeginInvoke(New Action(AddressOf ProcessComplete))
            Exit Sub
        End If

        If m_processOutput Is Nothing Then
            m_processOutput = New System.Text.StringBuilder
        End If

        If m_isAborted Then
            m_processOutput.AppendLine("******************** Aborted ********************")
        End If

        ' Shows the full text, including lines that arrived after the last throttled refresh, and
        ' scrolls to the end.
        txtCode.Text = m_processOutput.ToString
        txtCode.SelectionStart = txtCode.Text.Length
        txtCode.ScrollToCaret()

        saveInputBtn.Enabled = True
        viewInputButton.Enabled = True
        runBtn.Enabled = True
        viewOutputBtn.Enabled = True
        ButOK.Enabled = True

        'Check the output file for success
        Dim success As Boolean = False
        Dim outputFilePath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), AermapOutputFilename)
        ' Success depends only on the banner in the output file, not on any exit code. A missing
        ' output file counts as failure.
        If File.Exists(outputFilePath) Then
            Using streamReader As New StreamReader(outputFilePath)
                If streamReader.ReadToEnd().Contains(SuccessText) Then
                    success = True
                End If
            End Using
        End If

        If success Then
            MessageBox.Show("AERMAP has completed successfully.", "talriRel",
                           MessageBoxButtons.OK, MessageBoxIcon.Information)
            IsTerrainProcessingSuccess = True
            btnViewTerrain.Enabled = True
            btnViewReceptorFile.Enabled = True

            'Enable or disable Regular Cartesian Grid Model Grid
            If m_processOnlyDRs Then
                ' This changes the project object that the caller passed in, not a copy.
                m_currentAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled = False
            Else
                m_currentAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled = True
            End If

        Else
            ' An aborted run shows no failure box.
            If Not m_isAborted Then
                MessageBox.Show("AERMAP has failed. View output for details.", "talriRel",
                               MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            IsTerrainProcessingSuccess = False
        End If

        'Delete DEM files
        Dim projectDirectory As String = Path.GetDirectoryName(m_currentProjectFilename)
        ' Both paths are made absolute and stripped of a trailing separator before comparison, so
        ' C:\proj\ and C:\proj match.
        Dim dataFolder As String = m_currentAusModProject.TerrainInfo.DataFolder
        ' DEM files are removed after every completion, including failure and abort, unless the
        ' data folder is the project folder and they are the originals.
        If Not Directory.Exists(dataFolder) OrElse Not String.Equals(Path.GetFullPath(dataFolder).TrimEnd(Path.DirectorySeparatorChar), Path.GetFullPath(projectDirectory).TrimEnd(Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase) Then
            DeleteFilesWithExtension(projectDirectory, "*.DEM")
        End If
    End Sub

    Private Sub CancelNotification()
        ' Set before ProcessComplete can run on the UI thread, since this runs inside Cancel on
        ' that thread.
        m_isAborted = True
        MessageBox.Show("Running AERMAP has been aborted.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub abortButton_Click(sender As Object, e As EventArgs) Handles abortButton.Click
        Try
            'Added so admin does not need to open the Task Manager
            Try
                ' Throws if no process has been started yet; that is ignored so cancellation still
                ' happens.
                m_cmdProcess.Kill()
            Catch ex As Exception

            End Try
            m_cancellationTokenSource.Cancel()
            ' The executable is a child of cmd.exe, so killing the shell does not end it. It is
            ' looked up by process name without extension.
            Dim aermapProcess = Process.GetProcessesByName("aermap").SingleOrDefault()
            If aermapProcess IsNot Nothing Then
                aermapProcess.Kill()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes top-level matches for the pattern as given, then for its lower-case form, for
    ''' example *.REL and then *.rel. An access or I/O error silently ends both passes, leaving any
    ''' remaining matches.
    ''' </summary>
    Private Sub DeleteFilesWithExtension(projectDirectory As String, extension As String)
        Try
            For Each filePath As String In Directory.GetFiles(projectDirectory, extension, SearchOption.TopDirectoryOnly)
                File.Delete(filePath)
            Next
            For Each filePath As String In Directory.GetFiles(projectDirectory, extension.ToLower, SearchOption.TopDirectoryOnly)
                File.Delete(filePath)
            Next
        Catch ex As UnauthorizedAccessException

        Catch ex As IOException

        End Try
    End Sub

    'Receive output data
    Private Sub OnOutputDataReceived(sender As Object, e As DataReceivedEventArgs)
        ' Called on the process reader threads. It re-posts itself with the same arguments so the
        ' builder and text box are only touched on the UI thread.
        If Me.InvokeRequired Then
            Me.BeginInvoke(New DataReceivedEventHandler(AddressOf OnOutputDataReceived), {sender, e})
            Exit Sub
        End If

        'append data 
        If Not String.IsNullOrEmpty(e.Data) Then
            m_processOutput.AppendLine(e.Data)
        End If

        'display data in TextBox - selectionLength scroll down
        If DateTime.Now.Subtract(m_lastUpdateTime).TotalSeconds > 1 Then
            m_lastUpdateTime = DateTime.Now
            txtCode.Text = m_processOutput.ToString
            txtCode.SelectionStart = txtCode.Text.Length
            txtCode.ScrollToCaret()
        End If

    End Sub

    Private Sub viewOutputBtn_Click(sender As Object, e As EventArgs) Handles viewOutputBtn.Click
        Dim outputFilePath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), AermapOutputFilename)
        If File.Exists(outputFilePath) Then
            Process.Start("notepad.exe", outputFilePath)
        Else
            MessageBox.Show("Unable to find output file: " & outputFilePath, "talriRel",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub btnViewTerrain_Click(sender As Object, e As EventArgs) Handles btnViewTerrain.Click
        ' Only the file extension is replaced; for example, C:\proj\site.xml
        ' becomes C:\proj\site.REL.
        Dim terrainFilePath As String = Path.ChangeExtension(m_currentProjectFilename, "REL")
        If Not File.Exists(terrainFilePath) Then
            MessageBox.Show("Unable to find terrain file: " & terrainFilePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' A file that exists but yields no points stops here, before any grid file is written.
        Dim plotPoints As List(Of PlotPoint) = TerrainFileReader.ReadTerrainFile(terrainFilePath)
        If plotPoints.Count = 0 Then
            MessageBox.Show("Terrain file is empty: " & terrainFilePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' The grid file is written beside the project file, for example C:\proj\site.GRD, before
        ' the viewer opens.
        Dim gridFileName As String = Path.ChangeExtension(m_currentProjectFilename, "GRD")
        GridFileWriter.WriteGridFile(plotPoints, gridFileName)

        ' The viewer is modeless, so this dialog stays usable while it is open.
        Dim viewTerrainForm As New frmViewTerrain(plotPoints, terrainFilePath, m_currentAusModProject.ModelControl.GetConcentrationUnitString)
        viewTerrainForm.Show()
    End Sub

    Private Sub btnViewReceptorFile_Click(sender As Object, e As EventArgs) Handles btnViewReceptorFile.Click
        ' Opens the same REL file the terrain viewer reads. If the file is missing, nothing
        ' happens.
        Dim receptorFilePath As String = Path.ChangeExtension(m_currentProjectFilename, "REL")
        If File.Exists(receptorFilePath) Then
            Process.Start("notepad.exe", receptorFilePath)
        End If
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        ' IsTerrainProcessingSuccess stays readable by the caller after the form closes.
        Me.Close()
    End Sub

    Private Sub frmRUNAermap_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.Overview, Me)
    End Sub
End Class
