' Runs the dispersion model for a project from a dialog. Validation gates writing an input script
' beside the project file. The run button then copies a versioned aermod executable into the
' project folder, launches it through a redirected cmd.exe on a worker task, and streams its
' console output into the text box. The UI thread and the worker share state through the form's
' fields (paths, the process, the cancellation source and a shared StringBuilder), so runBtn_Click
' sets them before RunAermod reads them. ProcessComplete re-enables the buttons, judges success
' from a marker line and chooses which result viewers apply, while ViewDiscreteReceptors joins
' plot files with discrete receptors into a CSV.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Threading.Tasks
Imports DataModel

''' <summary>
''' Callers read Result and ExitOption after the form closes. The plot button sets both. The OK
''' button sets only Result and writes the chosen version back into the project.
''' </summary>
Public Class frmRUN
    ''' <summary>
    ''' Relative to the application directory. runBtn_Click inserts the version before the extension
    ''' to find the source copy, and only the file name is used for the copy placed in the project
    ''' folder.
    ''' </summary>
    Public Const AermodExecutable As String = "AERMOD\aermod.exe"
    ''' <summary>
    ''' Fixed names in the project folder. RunAermod copies the generated script to this name and
    ''' passes both names on the command line, and ClearOutputFiles deletes both before each run.
    ''' </summary>
    Public Const AermodInputFilename As String = "aermod.inp"
    Public Const AermodOutputFilename As String = "aermod.out"

    ''' <summary>
    ''' ProcessComplete treats a run as successful only when the captured console output contains
    ''' this text. Any other ending without an abort is reported as a failure.
    ''' </summary>
    Public Const SuccessText As String = "+Now Processing Output Options"

    ''' <summary>
    ''' Path of the project's .xml file. The script path is derived from it by replacing ".xml" with
    ''' ".inp", and its directory is the working folder for runs and outputs.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String

    Private m_currentAusModProject As AusModProject
    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    Public Property Result() As FormResult

    Public Property ExitOption As RunFormExitOption

    ''' <summary>
    ''' Time of the last text box refresh. It starts at DateTime.MinValue, so the first output line
    ''' refreshes the box at once.
    ''' </summary>
    Private m_lastUpdateTime As DateTime
    ''' <summary>
    ''' Token of the current run's source. It is passed to the task and carries the
    ''' CancelNotification callback.
    ''' </summary>
    Private m_cancellationToken As CancellationToken
    Private m_task As Task
    Private m_cancellationTokenSource As CancellationTokenSource
    ''' <summary>
    ''' The cmd.exe host created by RunAermod on the worker thread. abortButton_Click kills it from
    ''' the UI thread.
    ''' </summary>
    Private m_cmdProcess As Process
    ''' <summary>
    ''' Set by CancelNotification. ProcessComplete uses it to append the abort banner and to hold
    ''' back the failure message.
    ''' </summary>
    Private m_isAborted As Boolean
    ''' <summary>
    ''' The copy inside the project folder. Its file name is the command typed to cmd.exe, and its
    ''' full path is what abortButton_Click matches running processes against.
    ''' </summary>
    Private m_aermodExecutablePath As String
    Private m_sourceAermodExecutablePath As String
    ''' <summary>
    ''' Shared across form instances. It is replaced at the start of each run and appended to on the
    ''' UI thread by OnOutputDataReceived.
    ''' </summary>
    Private Shared m_processOutput As StringBuilder = Nothing

    ''' <summary>
    ''' The OK button later writes the selected version back into this project.
    ''' </summary>
    Public Sub New(ByVal ausModProject As AusModProject, ByVal currentProjectFilename As String)
        m_currentProjectFilename = currentProjectFilename
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        CurrentAusModProject = ausModProject
    End Sub

    ''' <summary>
    ''' Fills the version list from file names in the AERMOD folder beside the application. Each
    ''' name containing "aermod" (case-sensitive) is split on tab, underscore and dot, and the
    ''' second piece is kept, so "aermod_15181.exe" yields "15181". This reverses the name built in
    ''' runBtn_Click.
    ''' </summary>
    Private Sub LoadAermodVersions()
        aermodVersionCombo.Items.Clear()

        Dim parentDirectory = My.Application.Info.DirectoryPath
        Dim aermodDirectory As IO.DirectoryInfo = New IO.DirectoryInfo(Path.Combine(parentDirectory, "AERMOD"))
        Dim files As IO.FileInfo() = aermodDirectory.GetFiles()
        For Each fi As IO.FileInfo In files
            If fi.Name.Contains("aermod") Then
                Dim aermodVersion As String = fi.Name.Split(ControlChars.Tab, "_"c, "."c)(1)
                aermodVersionCombo.Items.Add(aermodVersion)
            End If
        Next
    End Sub

    ''' <summary>
    ''' All result buttons start disabled and are enabled only by a successful save or a finished
    ''' run. The view-input button is hidden entirely in trial mode.
    ''' </summary>
    Private Sub frmRUN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        viewInputButton.Enabled = False
        runBtn.Enabled = False
        viewOutputBtn.Enabled = False
        viewTop100TableBtn.Enabled = False
        viewPlotBtn.Enabled = False
        viewResultsDRsBtn.Enabled = False
        txtCode.Text = ""
        ExitOption = RunFormExitOption.None
        If Registration.IsTrialMode() Then
            viewInputButton.Visible = False
        Else
            viewInputButton.Visible = True
        End If

        LoadAermodVersions()
        ' The project's stored version is reselected only if a matching file still exists.
        ' Otherwise the user is warned and the combo is left with no selection.
        If aermodVersionCombo.Items.Contains(CurrentAusModProject.ModelSetup.AermodVersion) Then
            aermodVersionCombo.SelectedItem = CurrentAusModProject.ModelSetup.AermodVersion
        Else
            MessageBox.Show(
                String.Format(
                    "The previously used AERMOD version ({0}) is no longer available. Select from the list of available versions.",
                    CurrentAusModProject.ModelSetup.AermodVersion), "talriRel", MessageBoxButtons.OK,
                MessageBoxIcon.Warning)
            aermodVersionCombo.SelectedItem = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Validates the project, writes the generated script beside it, and enables viewing and
    ''' running. A failed check or any exception closes the whole form, while a Nothing script just
    ''' returns and leaves the buttons unchanged.
    ''' </summary>
    Private Sub saveInputBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles saveInputBtn.Click

        Try
            If Not CheckPreRunRules() Then
                Me.Close()
                Return
            End If

            Dim currentRegistration = Registration.ReadRegistration()
            Dim inputFileContents = InputGenerator.AusModProjectScript.GenerateScript(CurrentAusModProject, m_currentProjectFilename, currentRegistration.Name)
            If (inputFileContents Is Nothing) Then
                Return
            End If
            ' For example C:\Proj\site.xml becomes C:\Proj\site.inp. RunAermod and
            ' viewInputButton_Click derive the same path.
            Dim inputFilePath = m_currentProjectFilename.Replace(".xml", ".inp")
            Dim OFile As New StreamWriter(inputFilePath)
            OFile.Write(inputFileContents)
            OFile.Close()

            viewInputButton.Enabled = True
            runBtn.Enabled = True
            MessageBox.Show("Input file successfully generated", "talriRel", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show("Failed to generated input file: " & ex.Message, "talriRel", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)

            Me.Close()
        End Try
    End Sub

    Private Sub viewInputButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles viewInputButton.Click

        Dim inputFilePath = m_currentProjectFilename.Replace(".xml", ".inp")
        If (File.Exists(inputFilePath)) Then
            Process.Start("notepad.exe", inputFilePath)
        Else
            MessageBox.Show("Unable to find input file: " & inputFilePath, "talriRel", MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' In trial mode the script is regenerated and rewritten once the trial limits pass, replacing
    ''' whatever was saved. Outside trial mode the file written by the save button is used as it
    ''' stands.
    ''' </summary>
    Private Sub runBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles runBtn.Click

        If Registration.IsTrialMode() Then
            If Not CheckTrialModeCompatibility() Then
                Return
            End If

            Dim currentRegistration = Registration.ReadRegistration()
            Dim inputFileContents = InputGenerator.AusModProjectScript.GenerateScript(CurrentAusModProject, m_currentProjectFilename, currentRegistration.Name)
            If (inputFileContents Is Nothing) Then
                Return
            End If
            Dim inputFilePath = m_currentProjectFilename.Replace(".xml", ".inp")
            Dim OFile As New StreamWriter(inputFilePath)
            OFile.Write(inputFileContents)
            OFile.Close()
        End If

        ' Every action button is locked and abort is shown until ProcessComplete restores them, so
        ' no second run or viewer can be started from the form while this run is active.
        saveInputBtn.Enabled = False
        viewInputButton.Enabled = False
        runBtn.Enabled = False
        viewOutputBtn.Enabled = False
        abortButton.Visible = True
        ButOK.Enabled = False
        viewTop100TableBtn.Enabled = False
        viewPlotBtn.Enabled = False
        viewResultsDRsBtn.Enabled = False
        m_isAborted = False
        ' Fresh buffer per run so the text box shows only this run's output.
        m_processOutput = New StringBuilder

        ' A new source per run. Because the token is passed to StartNew, a cancel before the task
        ' starts skips RunAermod, yet the continuation still runs.
        m_cancellationTokenSource = New CancellationTokenSource
        m_cancellationToken = m_cancellationTokenSource.Token

        Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        ' For example, "AERMOD\aermod.exe" with version "15181" becomes "AERMOD\aermod_15181.exe",
        ' beside the application.
        Dim aermodExecutableWithVersion = AermodExecutable.Replace(".exe", "_" +
                                                                   aermodVersionCombo.SelectedItem + ".exe")
        m_sourceAermodExecutablePath = Path.Combine(My.Application.Info.DirectoryPath, aermodExecutableWithVersion)
        ' The executable is copied under its plain name into the project folder, the same folder
        ' cmd.exe runs in.
        m_aermodExecutablePath = Path.Combine(projectDirectory, Path.GetFileName(AermodExecutable))


        ' RunAermod runs on a pool thread. The continuation runs whether it finished, faulted or
        ' was cancelled, reports a fault's base exception, and then hands off to ProcessComplete,
        ' which moves itself onto the UI thread.
        Task.Factory.StartNew(Sub() RunAermod(), m_cancellationToken).ContinueWith(
            Sub(t)
                If t.IsFaulted Then
                    MessageBox.Show("Failed to run AERMOD: " & t.Exception.GetBaseException().Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ProcessComplete()
            End Sub)

        ' Registered after the task starts. If the token is already cancelled, Register invokes
        ' CancelNotification immediately on this thread.
        m_cancellationToken.Register(Sub() CancelNotification())
    End Sub

    ''' <summary>
    ''' Applies the trial limits in order and stops at the first broken one, showing its message and
    ''' returning False. The limits are: at most one source of each of the four checked types, no
    ''' irregular grids, at most 21 lines on each cartesian axis, at most 10 polar rings, at most
    ''' one discrete grid entry, and met files of fixed byte lengths when present.
    ''' </summary>
    Private Function CheckTrialModeCompatibility() As Boolean
        Dim trialMode = True
        ' For example, two Point sources fail, while one each of Point, Area, Line and Volume
        ' passes. Source types other than these four are not counted.
        If CurrentAusModProject.Sources.Where(Function(source) source.SourceType = SourceTypes.Point).Count > 1 Then
            trialMode = False
        End If
        If CurrentAusModProject.Sources.Where(Function(source) source.SourceType = SourceTypes.Area).Count > 1 Then
            trialMode = False
        End If
        If CurrentAusModProject.Sources.Where(Function(source) source.SourceType = SourceTypes.Line).Count > 1 Then
            trialMode = False
        End If
        If CurrentAusModProject.Sources.Where(Function(source) source.SourceType = SourceTypes.Volume).Count > 1 Then
            trialMode = False
        End If
        If trialMode = False Then
            MessageBox.Show("Cannot have more than 100 of receptors", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If CurrentAusModProject.ModelGrids.IrregularCartesianGrid.IsEnabled Or CurrentAusModProject.ModelGrids.IrregularPolarGrid.IsEnabled Then
            MessageBox.Show("Irregular grids are not available in Trial Mode", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If CurrentAusModProject.ModelGrids.RegularCartesianGrid.XAxis.NumberOfLines > 21 Or CurrentAusModProject.ModelGrids.RegularCartesianGrid.YAxis.NumberOfLines > 21 Then
            MessageBox.Show("Cannot define more than 21 grid points in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If


        If CurrentAusModProject.ModelGrids.RegularPolarGrid.RAxis.NumberOfLines > 10 Or CurrentAusModProject.ModelGrids.RegularPolarGrid.RAxis.NumberOfLines > 10 Then
            MessageBox.Show("Cannot define more than 10 rings in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Count > 1 Then
            MessageBox.Show("Cannot have more than 1 discrete receptor in Trial Mode", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Existence is tested first, so a missing file passes here. Only a present file of a
        ' different length is refused.
        If System.IO.File.Exists(CurrentAusModProject.Metfiles.SurfaceFile) AndAlso New System.IO.FileInfo(CurrentAusModProject.Metfiles.SurfaceFile).Length <> 1423590 Then
            MessageBox.Show("Only the default Surface File(MySample.SFC) can be used in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If System.IO.File.Exists(CurrentAusModProject.Metfiles.ProfileFile) AndAlso New System.IO.FileInfo(CurrentAusModProject.Metfiles.ProfileFile).Length <> 622776 Then
            MessageBox.Show("Only the default Profile File can be used in Trial Mode.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Checks the project in a fixed order, showing the problem and returning False.
    ''' saveInputBtn_Click closes the form when this returns False.
    ''' </summary>
    Private Function CheckPreRunRules() As Boolean
        If String.IsNullOrEmpty(CurrentAusModProject.ModelControl.SimulationTitle1) Then
            MessageBox.Show("Simulation title cannot be blank. Define your project title.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Not IO.File.Exists(CurrentAusModProject.Metfiles.SurfaceFile) Then
            MessageBox.Show("Surface files does not exist. Load appropriate .SFC Metfile.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Not IO.File.Exists(CurrentAusModProject.Metfiles.ProfileFile) Then
            MessageBox.Show("Profile files does not exist. Load appropriate .PFL Metfile.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If CurrentAusModProject.Sources.Count = 0 Then
            MessageBox.Show("No sources included. At least one source, either Point, Area or Volume, must be entered.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Only flat terrain needs an enabled grid network or at least one discrete entry. For
        ' other terrain types this check is skipped.
        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Flat AndAlso
           Not CurrentAusModProject.ModelGrids.IrregularCartesianGrid.IsEnabled And _
           Not CurrentAusModProject.ModelGrids.IrregularPolarGrid.IsEnabled And _
           Not CurrentAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled And _
           Not CurrentAusModProject.ModelGrids.RegularPolarGrid.IsEnabled And _
           CurrentAusModProject.DiscreteReceptors.DiscreteGrids.Count = 0 _
           Then
            MessageBox.Show("No grids included. At least one grid network must be enabled.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' At least one of these three outputs must be enabled. The other output selections do not
        ' satisfy this rule.
        If Not CurrentAusModProject.OutputSpecification.PlotFileWith9Highest.IsEnabled And _
           Not CurrentAusModProject.OutputSpecification.PlotFileWithHighest.IsEnabled And _
           Not CurrentAusModProject.OutputSpecification.OutputFileWith100Table.IsEnabled Then
            MessageBox.Show("No output files included. At least one output files, either .RNK or .PLT, must be included.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' VB's Or evaluates every operand, so all six selections are checked, and more than one
        ' error message can appear before False is returned.
        If Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.OutputFileWith100Table) Or
           Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.OutputFileWithAllCalculations) Or
           Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.OutputFileWithExceedances) Or
           Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.PlotFileWith9Highest) Or
           Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.PlotFileWithHighest) Or
           Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual) Then
            Return False
        End If

        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Elevated Then
            ' The elevation file must sit beside the project with the same base name, so site.xml
            ' needs site.REL in the same folder.
            Dim relFilename = Path.GetFileNameWithoutExtension(m_currentProjectFilename) & ".REL"
            Dim relFilePath = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), relFilename)
            If Not File.Exists(relFilePath) Then
                MessageBox.Show("No receptor elevation file. Run AERMAP.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

        ' Deposition output, or either depletion option, needs gravitational settings on every
        ' source. The first source lacking them is named and ends the check.
        If CurrentAusModProject.ModelControl.OutputType = ModelOutputType.Deposition Or CurrentAusModProject.ModelControl.IsDepletionWet Or _
           CurrentAusModProject.ModelControl.IsDepletionDry Then
            For Each source In CurrentAusModProject.Sources
                If source.GravitationalSettings.Count = 0 Then
                    MessageBox.Show("Gravitational settings not specified for source: " & source.ID, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Disabled selections always pass. An enabled one must use an averaging period switched on in
    ''' the model control, and a source group that is "ALL" or matches an existing group number.
    ''' </summary>
    Private Function CheckPlotFileValid(ByVal plotFile As PlotFileSelection) As Boolean
        If plotFile.IsEnabled Then
            If Not IsAverageTimeValid(plotFile.AverageTime) Then
                MessageBox.Show(String.Format("Output file has undefined averaging time ({0}): {1}", plotFile.AverageTime, plotFile.ActualFilename), "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If Not plotFile.SourceGroupNumber = "ALL" AndAlso Not m_currentAusModProject.SourceGroups.Any(Function(s) s.GroupNumber = plotFile.SourceGroupNumber) Then
                MessageBox.Show(String.Format("Output file has undefined source group ({0}: {1}", plotFile.SourceGroupNumber, plotFile.ActualFilename), "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Maps the averaging-time code to its model control flag, so "08" passes only if the 8-hour
    ''' period is on. Any other code, such as "8" without its leading zero, is invalid.
    ''' </summary>
    Private Function IsAverageTimeValid(ByVal averageTime As String) As Boolean
        Select Case averageTime
            Case "01"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod1Hour
            Case "02"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod2Hour
            Case "03"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod3Hour
            Case "04"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod4Hour
            Case "06"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod6Hour
            Case "08"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod8Hour
            Case "12"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod12Hour
            Case "24"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod24Hour
            Case "MONTH"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriodMonth
            Case "PERIOD"
                Return m_currentAusModProject.ModelControl.IsPolutantPeriod
            Case "ANNUAL"
                Return m_currentAusModProject.ModelControl.IsPolutantYear
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Invoked synchronously from Cancel in abortButton_Click. The flag is therefore set, and this
    ''' message dismissed, before the aermod processes are searched.
    ''' </summary>
    Private Sub CancelNotification()
        m_isAborted = True
        MessageBox.Show("Running AERMOD has been aborted.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Sub

    ''' <summary>
    ''' Called from the task continuation off the UI thread. It re-posts itself with BeginInvoke and
    ''' does its work only on the UI thread.
    ''' </summary>
    Private Sub ProcessComplete()
        If Me.InvokeRequired Then
            Me.BeginInvoke(New Action(AddressOf ProcessComplete))
            Return
        End If

        If m_isAborted Then
            m_processOutput.AppendLine("******************** Aborted ********************")
        End If
        txtCode.Text = m_processOutput.ToString()
        ' Moves the caret to the end so the last lines of the log are in view.
        txtCode.SelectionStart = txtCode.Text.Length
        txtCode.ScrollToCaret()

        saveInputBtn.Enabled = True
        viewInputButton.Enabled = True
        runBtn.Enabled = True
        viewOutputBtn.Enabled = True
        abortButton.Visible = False
        ButOK.Enabled = True
        viewTop100TableBtn.Enabled = True

        viewPlotBtn.Enabled = True

        ' The discrete receptor viewer is enabled only when some active entry is not polar.
        ' Otherwise it keeps the disabled state set when the run began.
        If m_currentAusModProject.DiscreteReceptors.DiscreteGrids.Any(
            Function(p) p.IsActive And p.ReceptorType <> DiscreteReceptorType.Polar) Then
            viewResultsDRsBtn.Enabled = True
        End If

        ' An abort after the marker has already appeared still reports success. An abort without
        ' the marker shows only the banner and no result message.
        If m_processOutput.ToString().Contains(SuccessText) Then
            MessageBox.Show("AERMOD has completed successfully.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Not m_isAborted Then
            MessageBox.Show("AERMOD has failed. View output for details.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Plot viewing is withdrawn again for flat terrain with no grid network enabled. Unlike in
        ' CheckPreRunRules, discrete receptors alone do not count here.
        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Flat AndAlso
          Not CurrentAusModProject.ModelGrids.IrregularCartesianGrid.IsEnabled And _
          Not CurrentAusModProject.ModelGrids.IrregularPolarGrid.IsEnabled And _
          Not CurrentAusModProject.ModelGrids.RegularCartesianGrid.IsEnabled And _
          Not CurrentAusModProject.ModelGrids.RegularPolarGrid.IsEnabled Then
            viewPlotBtn.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Kills the cmd host first. InvalidOperationException and Win32Exception are swallowed, which
    ''' covers a host that has already exited or been closed.
    ''' </summary>
    Private Sub abortButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles abortButton.Click

        Try
            If m_cmdProcess IsNot Nothing Then m_cmdProcess.Kill()
        Catch ex As InvalidOperationException
        Catch ex As System.ComponentModel.Win32Exception
        End Try
        ' Cancelling runs CancelNotification. If RunAermod has not yet reached its own
        ' cancellation check, it also makes RunAermod return before launching.
        m_cancellationTokenSource.Cancel()

        ' Killing cmd.exe does not kill the aermod child it started, so the aermod process running
        ' from this project's executable path is looked up and killed separately.
        For Each aermodProc In Process.GetProcessesByName("aermod")
            Try
                ' MainModule can throw for processes this form cannot inspect, and those are
                ' skipped. Only a process whose path equals this project's copy (ignoring case) is
                ' killed, so runs from other project folders are left alone.
                If String.Equals(aermodProc.MainModule.FileName, m_aermodExecutablePath, StringComparison.OrdinalIgnoreCase) Then aermodProc.Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Stages the executable and script in the project folder, optionally backs up earlier results,
    ''' clears old outputs, then types the command into cmd.exe and blocks until it exits. Order
    ''' matters: ClearOutputFiles deletes aermod.inp, so the script is copied only after it.
    ''' </summary>
    Private Sub RunAermod()
        Dim inputFilePath = m_currentProjectFilename.Replace(".xml", ".inp")
        If Not File.Exists(inputFilePath) Then
            MessageBox.Show("Unable to find input file: " & inputFilePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)

        'Copy the relevant AERMOD executable to the temporary working directory.
        File.Copy(m_sourceAermodExecutablePath, m_aermodExecutablePath, True)

        ' Backup is offered only when plot files exist at the top of the project folder.
        If (Directory.GetFiles(projectDirectory, "*.PLT", SearchOption.TopDirectoryOnly).Any() Or _
            Directory.GetFiles(projectDirectory, "*.plt", SearchOption.TopDirectoryOnly).Any() _
            ) AndAlso
           MessageBox.Show("Do you want to backup existing files?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The folder name is MyRuns_ followed by the current time as yyyyMMdd_HHmm. Backups
            ' made within the same minute share one folder and overwrite each other's files.
            Dim backupDirectory As String = Path.Combine(projectDirectory, "MyRuns_" & DateTime.Now.ToString("yyyyMMdd_HHmm"))
            Directory.CreateDirectory(backupDirectory)
            CopyFilesWithExtension(projectDirectory, backupDirectory, "*.OUT")
            CopyFilesWithExtension(projectDirectory, backupDirectory, "*.INP")
            CopyFilesWithExtension(projectDirectory, backupDirectory, "*.PLT")
            CopyFilesWithExtension(projectDirectory, backupDirectory, "*.RNK")
        End If

        ' Old outputs are removed whether or not the user chose to back them up.
        ClearOutputFiles()

        Dim aermodInputPath = Path.Combine(projectDirectory, AermodInputFilename)
        File.Copy(inputFilePath, aermodInputPath, True)

        ' Checked once before launch. After this point, cancellation takes effect only through the
        ' kills in abortButton_Click.
        If m_cancellationToken.IsCancellationRequested Then
            Return
        End If

        '<Process Definition>
        m_cmdProcess = New Process()
        With m_cmdProcess
            ' cmd.exe hosts the run with redirected streams and no window. The working directory
            ' is the project folder, so the relative names in the command resolve there.
            .StartInfo.FileName = "cmd.exe"
            .StartInfo.WorkingDirectory = Path.GetDirectoryName(m_currentProjectFilename)
            .StartInfo.UseShellExecute = False
            .StartInfo.RedirectStandardInput = True
            .StartInfo.RedirectStandardOutput = True
            .StartInfo.RedirectStandardError = True
            .StartInfo.CreateNoWindow = True
        End With
        '</Process Definition>

        m_processOutput = New StringBuilder
        ' The handler is attached before Start and BeginOutputReadLine so that every output line
        ' reaches it.
        AddHandler m_cmdProcess.OutputDataReceived, AddressOf OnOutputDataReceived
        m_cmdProcess.Start()
        m_cmdProcess.BeginOutputReadLine()

        '<Command sent to process>
        ' aermod.exe aermod.inp aermod.out
        With m_cmdProcess.StandardInput
            ' Produces "aermod.exe aermod.inp aermod.out". The following Exit ends cmd.exe once
            ' aermod returns, and closing the input stream lets the wait below complete.
            Dim cmdKeyText = String.Format("{0} {1} {2}", Path.GetFileName(m_aermodExecutablePath), AermodInputFilename, AermodOutputFilename)
            .WriteLine(cmdKeyText)
            .WriteLine("Exit")
            .Close()
        End With
        '</Command sent to process>

        m_cmdProcess.WaitForExit()
        ' Releases the handle. A later Kill from abortButton_Click then raises
        ' InvalidOperationException, which that handler ignores.
        m_cmdProcess.Close()

        'Delete the AERMOD executable from the temporary working directory.
        Try
            ' Any deletion error is ignored. The next run's copy overwrites the file anyway, since
            ' File.Copy is called with overwrite set.
            File.Delete(m_aermodExecutablePath)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies top-level files matching the pattern into the backup folder, overwriting same-named
    ''' files, then repeats with the lower-case pattern. An access error silently stops the
    ''' remaining copies.
    ''' </summary>
    Private Sub CopyFilesWithExtension(ByVal projectDirectory As String, ByVal backupDirectory As String,
                                       ByVal [extension] As String)
        Try
            Dim files As String() = Directory.GetFiles(projectDirectory, [extension], SearchOption.TopDirectoryOnly)
            For Each sourcePath As String In files
                Dim destinationPath = Path.Combine(backupDirectory, Path.GetFileName(sourcePath))
                File.Copy(sourcePath, destinationPath, True)
            Next

            Dim filesLower As String() = Directory.GetFiles(projectDirectory, [extension].ToLower(), SearchOption.TopDirectoryOnly)
            For Each sourcePath As String In filesLower
                Dim destinationPath = Path.Combine(backupDirectory, Path.GetFileName(sourcePath))
                File.Copy(sourcePath, destinationPath, True)
            Next

        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    ''' <summary>
    ''' Removes plot, rank, POS and FRQ files plus the fixed-name input and output in the project
    ''' folder. The generated .inp beside the project file is kept, unless its name matches the
    ''' fixed input name.
    ''' </summary>
    Private Sub ClearOutputFiles()
        Dim directory = Path.GetDirectoryName(m_currentProjectFilename)
        Dim aermodInputPath = Path.Combine(directory, AermodInputFilename)
        Dim aermodOutputFile = Path.Combine(directory, AermodOutputFilename)

        DeleteFilesWithExtension(directory, "*.PLT")
        DeleteFilesWithExtension(directory, "*.RNK")
        DeleteFilesWithExtension(directory, "*.POS")
        DeleteFilesWithExtension(directory, "*.FRQ")
        DeleteFile(aermodInputPath)
        DeleteFile(aermodOutputFile)
    End Sub

    Private Sub DeleteFile(ByVal filename As String)
        If File.Exists(filename) Then
            File.Delete(filename)
        End If
    End Sub

    ''' <summary>
    ''' Deletes top-level files matching the pattern and then the lower-case pattern. An access
    ''' error silently stops the remaining deletions.
    ''' </summary>
    Private Sub DeleteFilesWithExtension(ByVal projectDirectory As String, ByVal [extension] As String)
        Try
            Dim files As String() = Directory.GetFiles(projectDirectory, [extension], SearchOption.TopDirectoryOnly)
            For Each filePath As String In files
                File.Delete(filePath)
            Next

            Dim filesLower As String() = Directory.GetFiles(projectDirectory, [extension].ToLower(), SearchOption.TopDirectoryOnly)
            For Each filePath As String In filesLower
                File.Delete(filePath)
            Next
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    ''' <summary>
    ''' Raised on a pool thread for each output line. It re-posts itself to the UI thread so the
    ''' buffer and text box are touched only there. A Nothing Data marks the end of the stream, and
    ''' empty lines are dropped too.
    ''' </summary>
    Private Sub OnOutputDataReceived(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        If Me.InvokeRequired Then
            Me.BeginInvoke(New DataReceivedEventHandler(AddressOf OnOutputDataReceived), New Object() {sender, e})
            Return
        End If

        If Not String.IsNullOrEmpty(e.Data) Then
            m_processOutput.AppendLine(e.Data)
        End If

        'Cannot refresh text box with high frequency. Once per second should suffice.
        If DateTime.Now.Subtract(m_lastUpdateTime).TotalSeconds > 1 Then
            m_lastUpdateTime = DateTime.Now

            'Updated the text inside the textbox.
            txtCode.Text = m_processOutput.ToString()
            txtCode.SelectionStart = txtCode.Text.Length
            txtCode.ScrollToCaret()
        End If
    End Sub

    Private Sub viewOutputBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewOutputBtn.Click

        ' Always the fixed-name output in the project folder, whichever run produced it.
        Dim outputFilePath = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename.Replace(".xml", ".inp")), AermodOutputFilename)
        If File.Exists(outputFilePath) Then
            Process.Start("notepad.exe", outputFilePath)
        Else
            MessageBox.Show("Unable to find output file: " & outputFilePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub viewTop100TableBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewTop100TableBtn.Click
        Dim top100FileDialog As New OpenFileDialog()
        top100FileDialog.Title = "View Top 100 Files"
        top100FileDialog.Filter = "Top100 files (*.rnk)|*.rnk|All files (*.*)|*.*"
        top100FileDialog.FilterIndex = 0
        top100FileDialog.InitialDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        top100FileDialog.RestoreDirectory = True

        ' Any dialog result other than Cancel opens the chosen file.
        If top100FileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Process.Start("notepad.exe", top100FileDialog.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Closes with ExitOption Plot and Result Ok so the caller can show plots. Unlike ButOK_Click,
    ''' this path does not store the selected version.
    ''' </summary>
    Private Sub viewPlotBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewPlotBtn.Click
        ExitOption = RunFormExitOption.Plot
        Result = FormResult.Ok
        Me.Close()
    End Sub

    Private Sub viewResultsDRsBtn_Click(sender As Object, e As EventArgs) Handles viewResultsDRsBtn.Click
        ViewDiscreteReceptors()
    End Sub

    ''' <summary>
    ''' Writes DR_Results.csv in the project folder and opens it in a viewer. The header holds one
    ''' column per enabled plot file that exists, and each active discrete receptor gets a row with
    ''' its ID and the value found at its position in each plot file.
    ''' </summary>
    Public Sub ViewDiscreteReceptors()
        Dim plotFiles As New Dictionary(Of String, List(Of PlotPoint))
        Dim Header As String = "ID"

        ' Keyed by actual file name, so two selections naming the same file give one column, with
        ' the later read replacing the earlier one.
        AddPltFileIfEnabled(m_currentAusModProject.OutputSpecification.PlotFileWith9Highest, plotFiles)
        AddPltFileIfEnabled(m_currentAusModProject.OutputSpecification.PlotFileWithHighest, plotFiles)
        AddPltFileIfEnabled(m_currentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual, plotFiles)

        For Each plotFile In m_currentAusModProject.OutputSpecification.ExtraPlotFiles
            AddPltFileIfEnabled(plotFile, plotFiles)
        Next

        If plotFiles.Count > 0 Then
            ' Gives a header such as "ID,a.PLT,b.PLT". The row loop enumerates the same
            ' dictionary, so values line up under their headers.
            Header = plotFiles.Aggregate(Header, Function(current, enabledPltFile) current & "," & enabledPltFile.Key)
        Else
            ' After this message the file is still written, holding only the ID column.
            MessageBox.Show("No PLT files to to view", "talriRel",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)
        End If

        Dim contents As New List(Of String)
        Dim discreteReceptors As List(Of DiscreteGrid) = m_currentAusModProject.DiscreteReceptors.DiscreteGrids.ToList
        ' An all-inactive list still passes this check and produces a file containing only the
        ' header.
        If discreteReceptors.Count > 0 Then
            For Each discreteReceptor In discreteReceptors.Where(Function(s) s.IsActive)
                Dim coordinateX = discreteReceptor.Axis1
                Dim coordinateY = discreteReceptor.Axis2
                Dim sourceId As String

                If discreteReceptor.ReceptorType = DiscreteReceptorType.Polar Then
                    sourceId = discreteReceptor.GridId
                    Dim source = m_currentAusModProject.Sources.SingleOrDefault(Function(s) s.ID = sourceId)
                    ' The bearing is measured clockwise from north in degrees, with Axis1 as the
                    ' distance. For example, d=100 and θ=90 give X = Xs+100 and Y ≈ Ys. The source
                    ' is found by the receptor's GridId; a receptor without it is left out.
                    If source Is Nothing Then Continue For
                    coordinateX = source.Xcoord + discreteReceptor.Axis1 * Math.Sin(discreteReceptor.Axis2 * Math.PI / 180)
                    coordinateY = source.YCoord + discreteReceptor.Axis1 * Math.Cos(discreteReceptor.Axis2 * Math.PI / 180)
                End If

                ' Rows are labelled with GridId, which for polar entries is also the source ID
                ' used above.
                Dim content = discreteReceptor.GridId

                For Each plotFile In plotFiles
                    ' The point must match within 0.01 on both axes; a receptor on a grid node
                    ' matches twice with the same value. With no match the cell stays empty.
                    Dim concentration = plotFile.Value.Where(Function(s) Math.Abs(s.X - coordinateX) < 0.01 And Math.Abs(s.Y - coordinateY) < 0.01).Select(Function(s) CStr(s.Concentration)).FirstOrDefault()
                    content += "," & concentration
                Next

                contents.Add(content)
            Next

        Else
            MessageBox.Show("No Discrete Receptors enabled", "talriRel", MessageBoxButtons.OK, _
                                           MessageBoxIcon.Warning)
            Return
        End If

        ' The same file name is used on every call, and it is overwritten since append is off.
        Dim filePath As String = IO.Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "DR_Results.csv") 'sets the directory to which the output will be saved to.

        Using outputFile As IO.StreamWriter = New IO.StreamWriter(filePath, False) 'This code actually writes the output into the file.
            outputFile.WriteLine(Header)
            For Each content In contents
                outputFile.WriteLine(content)
            Next
        End Using

        ' Shown modally, so this method returns only after the viewer closes.
        Dim showContents As New DiscreteReceptorFileViewer(filePath)
        showContents.ShowDialog()
    End Sub

    ''' <summary>
    ''' Selections that are enabled but whose file is missing are silently left out, so their column
    ''' never appears.
    ''' </summary>
    Private Sub AddPltFileIfEnabled(ByVal outputFile As PlotFileSelection, ByVal enabledPltFiles As Dictionary(Of String, List(Of PlotPoint)))
        If outputFile.IsEnabled Then
            Dim filePath As String = IO.Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), outputFile.ActualFilename)
            If File.Exists(filePath) Then
                Dim plotPoints = PlotFileReader.ReadPlotFile(filePath)
                enabledPltFiles(outputFile.ActualFilename) = plotPoints
            End If
        End If
    End Sub

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click

        ' Stores the selection as it is; if none was chosen after the missing-version warning,
        ' that empty selection is stored.
        CurrentAusModProject.ModelSetup.AermodVersion = aermodVersionCombo.SelectedItem

        Me.Result = FormResult.Ok
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Opens a fixed web address with the shell's default handler.
        Process.Start("http://www.vendor.example")
    End Sub

    Private Sub frmRUN_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) _
        Handles Me.HelpRequested

        ' F1 on this form opens the help topic for the model run.
        ContextSensitiveHelp.ShowHelp(HelpId.ModelRun, Me)
    End Sub

End Class
