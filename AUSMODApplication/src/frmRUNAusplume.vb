' Lets the user pick a meteorological file, write a run configuration next to the project XML, run
' an external launcher through a hidden command shell on a background task, and watch its console
' output. The form starts with View input, Run and View output disabled, and a successful Save
' input is what enables Run. RunAusplume runs off the UI thread and fills the shared
' m_processOutput buffer, which OnOutputDataReceived also appends to as output lines arrive.
' ProcessComplete always runs afterwards on the UI thread and uses the error log, m_isAborted and
' m_runError to choose the final message.
Imports System.IO
Imports System.Text
Imports DataModel
Imports System.Threading
Imports System.Threading.Tasks
Imports AUSMODApplication.ContextSensitiveHelp


Public Class frmRUNAusplume
    ''' <summary>
    ''' These paths are relative to the application folder, and RunAusplume copies both files into
    ''' the project folder for each run.
    ''' </summary>
    Public Const AusplumeExecutable As String = "AUSPLUME\LaunchAusplume.exe"
    Public Const AusplumeDll As String = "AUSPLUME\AusplumeDll.dll"
    ''' <summary>
    ''' This file is looked for in the project folder, and if it exists after a run, ProcessComplete
    ''' treats the run as failed.
    ''' </summary>
    Public Const AusplumeErrorFile As String = "LAerror.log"
    ''' <summary>
    ''' The config path comes from this by replacing ".xml" with ".cfg", so C:\p\site.xml gives
    ''' C:\p\site.cfg. Its folder is the shell's working directory and the base for the output file
    ''' names.
    ''' </summary>
    ReadOnly m_currentProjectFilename As String
    Private m_currentAusModProject As AusModProject
    ''' <summary>
    ''' Time of the last text box redraw. It starts at DateTime.MinValue, so the first output line
    ''' is drawn at once.
    ''' </summary>
    Dim m_lastUpdateTime As DateTime
    Dim m_cancellationToken As CancellationToken
    Dim m_task As Task
    Dim m_cancellationTokenSource As CancellationTokenSource
    ''' <summary>
    ''' Kept in a field so abortButton_Click can kill the shell while RunAusplume waits on it.
    ''' </summary>
    Dim m_cmdProcess As Process
    Dim m_isAborted As Boolean
    Dim m_runError As String
    ''' <summary>
    ''' Shared, so every instance of the form uses one buffer. RunAusplume replaces it at the start
    ''' of each run.
    ''' </summary>
    Dim Shared m_processOutput As StringBuilder = Nothing

    Public Property CurrentAusModProject As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    Public Property Result As FormResult

    ''' <summary>
    ''' The default output and concentration names are plain file names, and later handlers combine
    ''' them with the project folder.
    ''' </summary>
    Public Sub New(ByVal ausModProject As AusModProject, ByVal currentProjectFilename As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_currentProjectFilename = currentProjectFilename
        CurrentAusModProject = ausModProject
        outputFileText.Text = "AUSPLUME.TXT"
        concentrationFileText.Text = "AUSPLUME.DAT"

    End Sub

    Private Sub frmRUNAusplume_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        viewInputButton.Enabled = False
        runBtn.Enabled = False
        viewOutputBtn.Enabled = False
        txtCode.Text = ""
    End Sub

    Private Sub loadMetfileBtn_Click(sender As Object, e As EventArgs) Handles loadMetfileBtn.Click
        ' Select file from directory
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Filter = "Meteorological files (*.met)|*.met|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 0
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            ' Update textbox with selected file
            metFileTextbox.Text = openFileDialog1.FileName

            ' Makes a copy of the file in the project directory
            CopyFileToProjectDirectory(metFileTextbox)

        End If
    End Sub

    ''' <summary>
    ''' When the file is already in the project folder, nothing is copied, because full paths are
    ''' compared without regard to case. When copying, the text box is pointed at the copy, so
    ''' C:\data\wind.met with project C:\p\site.xml becomes C:\p\wind.met. If the user declines to
    ''' overwrite, the text box keeps the original path.
    ''' </summary>
    Private Sub CopyFileToProjectDirectory(ByVal textBox As TextBox)
        Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        Dim filename = Path.GetFileName(textBox.Text)
        Dim newFilename = Path.Combine(projectDirectory, filename)
        If Not String.Equals(Path.GetFullPath(newFilename), Path.GetFullPath(textBox.Text), StringComparison.OrdinalIgnoreCase) Then
            If File.Exists(newFilename) Then
                If MessageBox.Show(String.Format("{0} already exists. Do you want to override the existing file?", newFilename),
                                   "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' Deleted first because File.Copy without the overwrite flag throws when the
                ' target exists.
                File.Delete(newFilename)
            End If
            File.Copy(textBox.Text, newFilename)
            MessageBox.Show("Copied file to project directory",
                            "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Information)
            textBox.Text = newFilename
        End If
    End Sub

    ''' <summary>
    ''' Any exception from writing the config is shown to the user, and Run stays disabled until a
    ''' write succeeds.
    ''' </summary>
    Private Sub saveInputBtn_Click(sender As Object, e As EventArgs) Handles saveInputBtn.Click
        Try

            Dim configFilename = m_currentProjectFilename.Replace(".xml", ".cfg")
            Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)
            Dim outputFilename = Path.Combine(projectDirectory, outputFileText.Text)
            Dim concentrationFilename = Path.Combine(projectDirectory, concentrationFileText.Text)

            AusplumeConfigWriter.WriteAusplumeFile(configFilename, CurrentAusModProject,
                                                    outputFilename, metFileTextbox.Text,
                                                    concentrationFilename, m_currentProjectFilename)

            viewInputButton.Enabled = True
            runBtn.Enabled = True
            MessageBox.Show("Config file successfully generated", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Failed to generated config file: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub viewInputButton_Click(sender As Object, e As EventArgs) Handles viewInputButton.Click
        Dim configFilename = m_currentProjectFilename.Replace(".xml", ".cfg")
        If (File.Exists(configFilename)) Then
            Process.Start("notepad.exe", configFilename)
        Else
            MessageBox.Show("Unable to find config file: " & configFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Every control that could start a second run, rewrite the inputs or close the form is
    ''' disabled until ProcessComplete turns them back on.
    ''' </summary>
    Private Sub runBtn_Click(sender As Object, e As EventArgs) Handles runBtn.Click
        saveInputBtn.Enabled = False
        viewInputButton.Enabled = False
        runBtn.Enabled = False
        viewOutputBtn.Enabled = False
        abortButton.Visible = True
        ButOK.Enabled = False
        loadMetfileBtn.Enabled = False
        m_isAborted = False
        m_runError = Nothing

        m_cancellationTokenSource = New CancellationTokenSource
        m_cancellationToken = m_cancellationTokenSource.Token

        ' The continuation runs whether the task completed, faulted or was cancelled, so
        ' ProcessComplete always runs. For a fault, only the innermost exception message is
        ' recorded.
        Task.Factory.StartNew(Sub()
                                  RunAusplume()
                              End Sub, m_cancellationToken).ContinueWith(Sub(task)
                                                                             If task.IsFaulted Then
                                                                                 m_runError = task.Exception.GetBaseException().Message
                                                                             End If
                                                                             ProcessComplete()
                                                                         End Sub)
        ' Cancel in abortButton_Click runs this callback on the calling thread, which is the UI
        ' thread.
        m_cancellationToken.Register(Sub()
                                         CancelNotification()
                                     End Sub)
    End Sub

    ''' <summary>
    ''' Setting the flag makes ProcessComplete report an abort, unless an error log was found.
    ''' </summary>
    Private Sub CancelNotification()
        ' Notifies user of the cancellation
        m_isAborted = True
        MessageBox.Show("Running AUSPLUME has been aborted.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    ''' <summary>
    ''' This is called from the continuation's thread, so it re-posts itself to the UI thread before
    ''' touching controls. The error log takes precedence over an abort, and an abort over a
    ''' recorded error. Success only means none of these happened.
    ''' </summary>
    Private Sub ProcessComplete()
        If InvokeRequired Then
            BeginInvoke(New Action(AddressOf ProcessComplete))
            Exit Sub
        End If

        ' The error log, an abort or an error recorded by the run signals failure. RunAusplume
        ' deletes the log before each run, so an old log is not reported again.
        Dim errorFilename = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), AusplumeErrorFile)

        If File.Exists(errorFilename) Then
            m_processOutput.AppendLine("Error running AUSPLUME.")
            Using errorReader = New StreamReader(errorFilename)
                m_processOutput.AppendLine(errorReader.ReadToEnd())
            End Using
        ElseIf m_isAborted Then
            m_processOutput.AppendLine("Running AUSPLUME has been aborted.")
        ElseIf m_runError IsNot Nothing Then
            m_processOutput.AppendLine("Error running AUSPLUME.")
            m_processOutput.AppendLine(m_runError)
        Else
            m_processOutput.AppendLine("AUSPLUME has completed successfully.")
        End If
        txtCode.Text = m_processOutput.ToString()
        ' Moves the caret to the end so the last lines are in view.
        txtCode.SelectionStart = txtCode.Text.Length
        txtCode.ScrollToCaret()
        saveInputBtn.Enabled = True
        viewInputButton.Enabled = True
        runBtn.Enabled = True
        viewOutputBtn.Enabled = True
        abortButton.Visible = False
        ButOK.Enabled = True
        loadMetfileBtn.Enabled = True
    End Sub

    ''' <summary>
    ''' Killing the shell and the launcher makes WaitForExit and the polling loop in RunAusplume
    ''' return. The token itself is never checked inside RunAusplume.
    ''' </summary>
    Private Sub abortButton_Click(sender As Object, e As EventArgs) Handles abortButton.Click
        ' Aborts the running of AUSPLUME
        Try
            ' Kill throws InvalidOperationException after the shell has exited or after
            ' RunAusplume has called Close.
            If m_cmdProcess IsNot Nothing Then m_cmdProcess.Kill()
        Catch ex As InvalidOperationException
            ' The shell has already exited or been closed.
        End Try
        m_cancellationTokenSource.Cancel()

        ' The launcher is a separate process started by the shell, so killing the shell does not
        ' end it. It is found by name.
        Dim launchAusplumeProcess = Process.GetProcessesByName("LaunchAusplume").SingleOrDefault()

        If Not launchAusplumeProcess Is Nothing Then
            launchAusplumeProcess.Kill()
        End If
    End Sub

    ''' <summary>
    ''' Runs on the background task. Missing inputs set m_runError and return early, which
    ''' ProcessComplete then reports.
    ''' </summary>
    Private Sub RunAusplume()
        m_processOutput = New StringBuilder()
        Dim configFilename = m_currentProjectFilename.Replace(".xml", ".cfg")
        If Not File.Exists(configFilename) Then
            MessageBox.Show("Unable to find config file: " & configFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_runError = "Unable to find config file: " & configFilename
            Exit Sub
        End If
        Dim metfileFilename = metFileTextbox.Text
        If Not File.Exists(metfileFilename) Then
            MessageBox.Show("Unable to find Meteorological file: " & metfileFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            m_runError = "Unable to find Meteorological file: " & metfileFilename
            Exit Sub
        End If

        Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        Dim outputFilename = Path.Combine(projectDirectory, outputFileText.Text)
        Dim concentrationFilename = Path.Combine(projectDirectory, concentrationFileText.Text)

        ' Old results are removed so View output cannot show a previous run's file after this run
        ' fails.
        If File.Exists(outputFilename) Then File.Delete(outputFilename)
        If File.Exists(concentrationFilename) Then File.Delete(concentrationFilename)

        ' Resolved against the application's folder, whatever the current directory is.
        Dim ausplumePath = Path.Combine(My.Application.Info.DirectoryPath, AusplumeExecutable)
        Dim dllPath = Path.Combine(My.Application.Info.DirectoryPath, AusplumeDll)

        ' The copies overwrite earlier ones. Because the shell works in the project folder, the
        ' bare executable name in the command runs the copy.
        Dim executableProjectPath = Path.Combine(projectDirectory, Path.GetFileName(ausplumePath))
        File.Copy(ausplumePath, executableProjectPath, True)

        Dim dllProjectPath = Path.Combine(projectDirectory, Path.GetFileName(dllPath))
        File.Copy(dllPath, dllProjectPath, True)

        Dim errorFilename = Path.Combine(projectDirectory, AusplumeErrorFile)

        If File.Exists(errorFilename) Then File.Delete(errorFilename)

        m_cmdProcess = New Process
        m_cmdProcess.StartInfo.FileName = "cmd.exe"
        m_cmdProcess.StartInfo.WorkingDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        m_cmdProcess.StartInfo.UseShellExecute = False
        ' Standard input carries the commands to the shell, and standard output lines arrive
        ' through OnOutputDataReceived.
        m_cmdProcess.StartInfo.RedirectStandardInput = True
        m_cmdProcess.StartInfo.RedirectStandardOutput = True
        m_cmdProcess.StartInfo.RedirectStandardError = True
        m_cmdProcess.StartInfo.CreateNoWindow = True

        AddHandler (m_cmdProcess.OutputDataReceived), AddressOf OnOutputDataReceived
        Dim currentCursor = Cursor.Current
        Cursor.Current = Cursors.WaitCursor
        m_processOutput.AppendLine("Running AUSPLUME. Please wait...")
        ' Invoke is synchronous, so the wait message is shown before the shell starts.
        Me.Invoke((CType(Sub()
                             txtCode.Text = m_processOutput.ToString()
                         End Sub, MethodInvoker)))
        m_cmdProcess.Start()

        ' Output is read asynchronously from here on, one OutputDataReceived event per line.
        m_cmdProcess.BeginOutputReadLine()

        Dim cmdInput = m_cmdProcess.StandardInput
        ' Run AUSPLUME program
        Dim runText = String.Format("{0} ""{1}"" ""{2}""", Path.GetFileName(ausplumePath), configFilename, metfileFilename)
        cmdInput.WriteLine(runText)
        ' Exit makes the shell end after the command, and closing standard input ends the shell's
        ' input.
        cmdInput.WriteLine("Exit")

        cmdInput.Close()

        m_cmdProcess.WaitForExit()
        m_cmdProcess.Close()

        ' Polls every 100 ms until any remaining launcher process ends, because the copied
        ' executable cannot be deleted while it is running.
        Dim launchAusplumeProcess = Process.GetProcessesByName("LaunchAusplume").SingleOrDefault()

        If Not launchAusplumeProcess Is Nothing Then
            While Not launchAusplumeProcess.HasExited
                Thread.Sleep(100)
            End While
        End If

        File.Delete(executableProjectPath)
        File.Delete(dllProjectPath)

        Cursor.Current = currentCursor
    End Sub

    ''' <summary>
    ''' Raised on a thread-pool thread for each output line, so the call is re-posted to the UI
    ''' thread. A null Data marks the end of the stream and is not buffered.
    ''' </summary>
    Private Sub OnOutputDataReceived(sender As Object, e As System.Diagnostics.DataReceivedEventArgs)
        ' Invoke method onto UI thread
        If InvokeRequired Then
            BeginInvoke(New System.Diagnostics.DataReceivedEventHandler(AddressOf OnOutputDataReceived), New Object() {sender, e})
            Exit Sub
        End If
        If Not String.IsNullOrEmpty(e.Data) Then
            m_processOutput.AppendLine(e.Data)
        End If
        ' This only limits how often the text box is redrawn; every line is still buffered, and
        ' ProcessComplete shows the full text.
        If DateTime.Now.Subtract(m_lastUpdateTime).TotalSeconds > 1 Then
            m_lastUpdateTime = DateTime.Now
            txtCode.Text = m_processOutput.ToString()
            txtCode.SelectionStart = txtCode.Text.Length
            txtCode.ScrollToCaret()
        End If
    End Sub

    Private Sub viewOutputBtn_Click(sender As Object, e As EventArgs) Handles viewOutputBtn.Click
        ' Looks in the project folder, where RunAusplume wrote the output.
        Dim outputFilename = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), outputFileText.Text)
        If (File.Exists(outputFilename)) Then
            Process.Start("notepad.exe", outputFilename)
        Else
            MessageBox.Show("Unable to find output file: " & outputFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        ' Lets the caller tell an OK close from closing the window, which leaves Result at its
        ' default.
        Result = FormResult.Ok
        Close()
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub frmRUNAusplume_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' F1 on this form opens the help topic for running the model.
        ShowHelp(HelpId.AusplumeRun, Me)
    End Sub

End Class
