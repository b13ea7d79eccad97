' Edits the meteorological input settings of a project in a dialog. These settings are the surface
' and profile file paths, station numbers, names and year, the run period, and the optional
' wind-speed categories and day ranges. The constructor and the Load event copy values from the
' project object into the controls through PopulateFieldsFromData. ButOK_Click writes them back
' with UpdateDataFromFields, runs a chain of checks, and sets Result to Ok only if every check
' passes. Change handlers link controls: the surface station number and name are mirrored into the
' upper-air fields, and the station year is pushed into both date pickers, so the order in which
' controls are set matters.
Imports DataModel

Public Class frmME

    'Properties

#Region "Properties"
    ''' <summary>
    ''' Set once in the constructor; used only to find the directory that picked surface and profile
    ''' files are copied into.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String ' Current AusMod project file opened
    ''' <summary>
    ''' Backing field for CurrentAusModProject; UpdateDataFromFields and ButOK_Click write into this
    ''' object directly, so changes land in the instance passed to the constructor.
    ''' </summary>
    Private m_currentAusModProject As AusModProject ' Current AusMod project data

    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property
    ''' <summary>
    ''' Compared only against the file-name part of the surface path in the trial check, so a file
    ''' with this exact name in any directory passes.
    ''' </summary>
    Public Const DefaultSampleFile As String = "MySample.SFC"
    Public Const DefaultProfileFile As String = "MySample.PFL"

    ''' <summary>
    ''' Assigned only by ButNo_Click (Cancel) and ButOK_Click (Ok); closing the form any other way
    ''' leaves it at whatever value it already had.
    ''' </summary>
    Private _Result As FormResult
    ''' <summary>
    ''' The result of this form.
    ''' </summary>
    ''' <value>The result.</value>
    ''' <returns>The result.</returns>
    ''' <remarks>Used by classes calling this form to determine the result of the form.</remarks>
    Public Property Result() As FormResult
        Get
            Return Me._Result
        End Get
        Set(ByVal value As FormResult)
            Me._Result = value
        End Set
    End Property

#End Region

    'Constructor

#Region "Constructor"
    ''' <summary>
    ''' The project may be Nothing, in which case Initialise leaves all controls at their designer
    ''' defaults.
    ''' </summary>
    Public Sub New(ByVal currentProject As AusModProject, ByVal currentProjectFilename As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.CurrentAusModProject = currentProject
        m_currentProjectFilename = currentProjectFilename
        Initialise()

    End Sub

    Private Sub frmME_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs the same population again when the form is first shown, so the controls reflect the
        ' project object as it is at that moment.
        Initialise()
    End Sub

#End Region 'Constructor

    'Methods

#Region "Methods"
    Private Sub Initialise()
        If Me.CurrentAusModProject IsNot Nothing Then
            PopulateFieldsFromData()
        End If
    End Sub

    ''' <summary>
    ''' Order matters here because setting a control fires its change handler: the surface number at
    ''' 75 copies itself into the upper-air number, which 78 then overwrites with the stored value,
    ''' and the year at 76 shifts both date pickers before 80–84 restore any stored dates.
    ''' </summary>
    Private Sub PopulateFieldsFromData()
        surfaceFileTextbox.Text = CurrentAusModProject.Metfiles.SurfaceFile
        profileFileTextbox.Text = CurrentAusModProject.Metfiles.ProfileFile
        nonSequentialCheckbox.Checked = CurrentAusModProject.Metfiles.IsNonSequential
        ' NumericUpDown.Value throws if the stored elevation or year lies outside the control's
        ' Minimum and Maximum.
        baseElevationNumeric.Value = CType(CurrentAusModProject.Metfiles.BaseAnemometerElevation, Decimal)
        surfaceStationNumberText.Text = CurrentAusModProject.Metfiles.SurfaceStationNumber
        surfaceStationYearNumeric.Value = CType(CurrentAusModProject.Metfiles.SurfaceStationYear, Decimal)
        surfaceStationNameText.Text = CurrentAusModProject.Metfiles.SurfaceStationName
        upperairStationNumberText.Text = CurrentAusModProject.Metfiles.UpperairStationNumber
        upperairStationNameText.Text = CurrentAusModProject.Metfiles.UpperairStationName
        If CurrentAusModProject.ModelSetup.StartDate > Date.MinValue Then
            DTPStart.Value = CurrentAusModProject.ModelSetup.StartDate
        End If
        If CurrentAusModProject.ModelSetup.EndDate > Date.MinValue Then
            DTPEnd.Value = CurrentAusModProject.ModelSetup.EndDate
        End If
        ' Checking either control fires its CheckedChanged handler, which sets gBoxPeriod.Enabled
        ' to match.
        If CurrentAusModProject.ModelSetup.RunPeriodType = RunPeriodType.RunAll Then
            optRunPeriod.Checked = True
        Else
            chkPeriod.Checked = True
        End If

        PopulateWindSpeedCategoriesTable()
        PopulateDayRangesTable()
        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Flat Then
            baseElevationNumeric.Value = 0
            baseElevationNumeric.Enabled = False
        Else
            baseElevationNumeric.Enabled = True
        End If
        rbtnVector.Checked = CurrentAusModProject.Metfiles.WindAveragingVector
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with one four-cell row per stored range: start day, start
    ''' month, end day, end month.
    ''' </summary>
    Private Sub PopulateDayRangesTable()
        dayRangeCheckBox.Checked = m_currentAusModProject.Metfiles.UseDayRanges
        dayRangeGroupBox.Enabled = dayRangeCheckBox.Checked
        dayRangeDataGrid.Rows.Clear()

        For Each dayRange As DataModel.DayRange In m_currentAusModProject.Metfiles.DayRanges
            Dim row As New DataGridViewRow
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells(0).Value = dayRange.StartDay
            row.Cells(1).Value = dayRange.StartMonth
            row.Cells(2).Value = dayRange.EndDay
            row.Cells(3).Value = dayRange.EndMonth

            dayRangeDataGrid.Rows.Add(row)
        Next
    End Sub

    ''' <summary>
    ''' Always shows exactly five category rows, with the label in column 0, the default speed in
    ''' column 1 and the modified speed in column 2. It assumes both speed lists hold at least five
    ''' entries after the Initialise call below; otherwise the indexing throws.
    ''' </summary>
    Private Sub PopulateWindSpeedCategoriesTable()
        windSpeedCategoriesCheckBox.Checked = m_currentAusModProject.Metfiles.UseWindSpeedCategories
        windSpeedCategoriesGroupBox.Enabled = windSpeedCategoriesCheckBox.Checked
        windSpeedCategoriesDataGrid.Rows.Clear()

        ' An empty modified-speed list is filled by the Metfiles object's own Initialise before
        ' rows are built, which also changes the project data even if the dialog is later
        ' cancelled.
        If m_currentAusModProject.Metfiles.ModifiedWindSpeeds.Count = 0 Then
            m_currentAusModProject.Metfiles.Initialise()
        End If

        For i As Integer = 0 To 4
            Dim row As New DataGridViewRow
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells.Add(New DataGridViewTextBoxCell())
            row.Cells(0).Value = "Category " & (i + 1)
            row.Cells(1).Value = m_currentAusModProject.Metfiles.DefaultSpeeds(i)
            row.Cells(2).Value = m_currentAusModProject.Metfiles.ModifiedWindSpeeds(i)

            windSpeedCategoriesDataGrid.Rows.Add(row)
        Next

        ' When categories are in use only the editable modified column is shown; otherwise only
        ' the defaults are shown.
        If windSpeedCategoriesCheckBox.Checked Then
            windSpeedCategoriesDataGrid.Columns(1).Visible = False
            windSpeedCategoriesDataGrid.Columns(2).Visible = True
        Else
            windSpeedCategoriesDataGrid.Columns(1).Visible = True
            windSpeedCategoriesDataGrid.Columns(2).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns False at the first invalid grid row after showing an error. Everything written
    ''' before that row, including all the plain fields above, stays in the project object.
    ''' </summary>
    Private Function UpdateDataFromFields() As Boolean
        CurrentAusModProject.Metfiles.SurfaceFile = surfaceFileTextbox.Text
        CurrentAusModProject.Metfiles.ProfileFile = profileFileTextbox.Text
        CurrentAusModProject.Metfiles.IsNonSequential = nonSequentialCheckbox.Checked
        CurrentAusModProject.Metfiles.BaseAnemometerElevation = Convert.ToDouble(baseElevationNumeric.Value)
        CurrentAusModProject.Metfiles.SurfaceStationNumber = surfaceStationNumberText.Text
        CurrentAusModProject.Metfiles.SurfaceStationYear = Convert.ToInt32(surfaceStationYearNumeric.Value)
        ' The upper-air year has no control of its own and always follows the surface year.
        CurrentAusModProject.Metfiles.UpperairStationYear = CurrentAusModProject.Metfiles.SurfaceStationYear
        CurrentAusModProject.Metfiles.SurfaceStationName = surfaceStationNameText.Text
        CurrentAusModProject.Metfiles.UpperairStationNumber = upperairStationNumberText.Text
        CurrentAusModProject.Metfiles.UpperairStationName = upperairStationNameText.Text
        CurrentAusModProject.ModelSetup.StartDate = DTPStart.Value
        CurrentAusModProject.ModelSetup.EndDate = DTPEnd.Value
        CurrentAusModProject.Metfiles.WindAveragingVector = rbtnVector.Checked

        If optRunPeriod.Checked = True Then
            CurrentAusModProject.ModelSetup.RunPeriodType = RunPeriodType.RunAll
        Else
            CurrentAusModProject.ModelSetup.RunPeriodType = RunPeriodType.SpecifyPeriod
        End If

        'updating data from wind speed categories data grid
        m_currentAusModProject.Metfiles.UseWindSpeedCategories = windSpeedCategoriesCheckBox.Checked
        For i As Integer = 0 To 4
            Dim row As DataGridViewRow = windSpeedCategoriesDataGrid.Rows(i)
            Try
                ' CType of an empty cell (Nothing) yields 0 rather than throwing, so blank speeds
                ' pass here and are rejected later in ButOK_Click only when categories are
                ' enabled; text such as "abc" throws and reaches the Catch.
                Dim modifiedSpeed As Double = CType(row.Cells(2).Value, Double)
                m_currentAusModProject.Metfiles.ModifiedWindSpeeds(i) = modifiedSpeed
            Catch ex As Exception
                MessageBox.Show("Invalid modified wind speed: " & row.Cells(2).Value, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        Next

        m_currentAusModProject.Metfiles.UseDayRanges = dayRangeCheckBox.Checked
        ' The stored list is rebuilt from the grid, so rows deleted in the grid are dropped and an
        ' unchecked box, which clears the grid, saves an empty list.
        m_currentAusModProject.Metfiles.DayRanges.Clear()

        For j As Integer = 0 To dayRangeDataGrid.Rows.Count - 1
            Dim row As DataGridViewRow = dayRangeDataGrid.Rows(j)
            Try
                Dim startDay As Integer = CType(row.Cells(0).Value, Integer)
                Dim startMonth As Integer = CType(row.Cells(1).Value, Integer)
                Dim endDay As Integer = CType(row.Cells(2).Value, Integer)
                Dim endMonth As Integer = CType(row.Cells(3).Value, Integer)
                Dim surfaceStationYear As Integer = Convert.ToInt32(surfaceStationYearNumeric.Value)
                ' These two Date values are built only so the constructor throws on an impossible
                ' day or month, using the surface year. For example, 29/2 is rejected when the
                ' year is 2021 but accepted when it is 2020, and a blank cell becomes 0 and always
                ' fails. Start-before-end is not checked here.
                Dim startDate As New Date(surfaceStationYear, startMonth, startDay)
                Dim endDate As New Date(surfaceStationYear, endMonth, endDay)
                ' Only the four raw numbers are stored; the year used for validation is not kept.
                Dim dayRange As New DataModel.DayRange(startDay, startMonth, endDay, endMonth)
                m_currentAusModProject.Metfiles.DayRanges.Add(dayRange)
            Catch ex As Exception
                MessageBox.Show("Invalid day range: " & row.Cells(0).Value & "/" & row.Cells(1).Value & " - " & row.Cells(2).Value & "/" & row.Cells(3).Value, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        Next

        Return True
    End Function

    ''' <summary>
    ''' When the dialog is cancelled the textbox keeps its old path, and the copy and header parsing
    ''' below still run on that path.
    ''' </summary>
    Private Sub loadSurfaceBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles loadSurfaceBtn.Click
        LoadFilename("Surface files (*.sfc)|*.sfc|All files (*.*)|*.*", surfaceFileTextbox)
        CopyFileToProjectDirectory(surfaceFileTextbox)
        If System.IO.File.Exists(surfaceFileTextbox.Text) Then
            Dim readtext As String
            Dim readtextSplit() As String
            Using reader As IO.StreamReader = New IO.StreamReader(surfaceFileTextbox.Text)
                readtext = reader.ReadLine
                If Not String.IsNullOrEmpty(readtext) Then
                    ' The first line is split on spaces, colons and tabs. With at least six
                    ' tokens, token 5 becomes the surface station number and token 3 the upper-air
                    ' number. For example, tokens a,b,c,d,e,f give surface "f" and upper air "d".
                    readtextSplit = readtext.Split((" :" & vbTab).ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    If readtextSplit.Length > 5 Then
                        surfaceStationNumberText.Text = readtextSplit(5)
                        upperairStationNumberText.Text = readtextSplit(3)
                    End If
                End If

                readtext = reader.ReadLine
                If Not String.IsNullOrEmpty(readtext) Then
                    readtextSplit = readtext.Split((" " & vbTab).ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    Dim year As Integer
                    If readtextSplit.Length > 0 AndAlso Integer.TryParse(readtextSplit(0), year) Then
                        ' The first token of the second line is taken as a two-digit year offset
                        ' from 2000, so "21" gives 2021; setting the value also moves both date
                        ' pickers to that year.
                        surfaceStationYearNumeric.Value = New Decimal(year + 2000)
                    End If
                End If

            End Using
        End If
    End Sub

    Private Sub loadProfileBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles loadProfileBtn.Click
        LoadFilename("Profile files (*.pfl)|*.pfl|All files (*.*)|*.*", profileFileTextbox)
        CopyFileToProjectDirectory(profileFileTextbox)
    End Sub

    Private Sub LoadFilename(ByVal filter As String, ByVal textBox As TextBox)
        Dim openFileDialog As New OpenFileDialog()

        openFileDialog.Filter = filter
        openFileDialog.FilterIndex = 0
        openFileDialog.RestoreDirectory = True

        ' Any result other than Cancel is taken as a chosen file.
        If openFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            textBox.Text = openFileDialog.FileName
        End If
    End Sub

    Private Sub viewSurfaceBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles viewSurfaceBtn.Click
        If System.IO.File.Exists(surfaceFileTextbox.Text) Then
            Using surfaceFileViewer As New SurfaceProfileFileViewer(surfaceFileTextbox.Text, SurfaceProfileFileType.SurfaceFile)
                surfaceFileViewer.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub viewProfileBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles viewProfileBtn.Click
        If System.IO.File.Exists(profileFileTextbox.Text) Then
            Using profileFileViewer As New SurfaceProfileFileViewer(profileFileTextbox.Text, SurfaceProfileFileType.ProfileFile)
                profileFileViewer.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub editSurfaceBtn_Click(sender As Object, e As EventArgs) Handles editSurfaceBtn.Click
        If System.IO.File.Exists(surfaceFileTextbox.Text) Then
            ViewFileInNotepad(surfaceFileTextbox.Text)
        End If
    End Sub

    Private Sub editProfileBtn_Click(sender As Object, e As EventArgs) Handles editProfileBtn.Click
        If System.IO.File.Exists(profileFileTextbox.Text) Then
            ViewFileInNotepad(profileFileTextbox.Text)
        End If
    End Sub

    ''' <summary>
    ''' Open a file in notepad.
    ''' </summary>
    ''' <param name="filename">The file to open.</param>
    ''' <remarks>If the Notepad program is unable to open the file, error messages will be displayed at startup.</remarks>
    Private Sub ViewFileInNotepad(ByVal filename As String)
        ' The path is passed as a single unquoted argument, so a path containing spaces may be
        ' split by the launched program.
        Process.Start("notepad.exe", filename)
    End Sub

    ''' <summary>
    ''' Makes the picked file live beside the project file. For example, D:\data\X.SFC with a
    ''' project at C:\proj\a.prj is copied to C:\proj\X.SFC and the textbox is updated to that path.
    ''' Nothing is copied when the paths already match, which is compared on full paths ignoring
    ''' case.
    ''' </summary>
    Private Sub CopyFileToProjectDirectory(textBox As TextBox)
        If String.IsNullOrEmpty(textBox.Text) OrElse Not IO.File.Exists(textBox.Text) Then
            Return
        End If
        Dim currentProjectDirectory As String = IO.Path.GetDirectoryName(m_currentProjectFilename)
        Dim fileName As String = IO.Path.GetFileName(textBox.Text)
        Dim destinationFile As String = IO.Path.Combine(currentProjectDirectory, fileName)

        If Not String.Equals(IO.Path.GetFullPath(destinationFile), IO.Path.GetFullPath(textBox.Text), StringComparison.OrdinalIgnoreCase) Then
            If IO.File.Exists(destinationFile) Then
                ' Answering No leaves the textbox pointing at the original file outside the
                ' project directory.
                If MessageBox.Show(String.Format("{0} already exists. Do you want to override the existing file?", destinationFile), "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    Return
                End If
                ' The existing file is deleted first because File.Copy without the overwrite flag
                ' throws when the destination exists.
                IO.File.Delete(destinationFile)
            End If
            IO.File.Copy(textBox.Text, destinationFile)
            MessageBox.Show("Copied file to project directory", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Information)
            textBox.Text = destinationFile
        End If
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck and disables the period box only when checked. Enabling it
    ''' is left to chkPeriod_CheckedChanged.
    ''' </summary>
    Private Sub optRunPeriod_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optRunPeriod.CheckedChanged
        If optRunPeriod.Checked Then
            gBoxPeriod.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two controls opposite to each other. Setting optRunPeriod.Checked here fires its
    ''' own handler, which disables the period box again on the unchecked path.
    ''' </summary>
    Private Sub chkPeriod_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPeriod.CheckedChanged
        If chkPeriod.Checked = True Then
            gBoxPeriod.Enabled = True
            optRunPeriod.Checked = False
        Else
            gBoxPeriod.Enabled = False
            optRunPeriod.Checked = True
        End If
    End Sub

    Private Sub surfaceStationNumberText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles surfaceStationNumberText.TextChanged
        ' Any edit to the surface number overwrites the upper-air number, so an upper-air value
        ' that differs must be set after the surface value.
        upperairStationNumberText.Text = surfaceStationNumberText.Text
    End Sub

    Private Sub surfaceStationYearNumeric_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles surfaceStationYearNumeric.ValueChanged
        ' Moves both date pickers into the chosen year; this fires when the value is set in code
        ' as well as when the user edits it.
        SetStartEndYear(surfaceStationYearNumeric.Value)
    End Sub

    Private Sub surfaceStationNameText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles surfaceStationNameText.TextChanged
        upperairStationNameText.Text = surfaceStationNameText.Text
    End Sub

    ''' <summary>
    ''' Keeps each picker's month and day and swaps in the year. The year must be a valid Date year
    ''' (1 to 9999), and 29/2 becomes 28/2 in a non-leap year.
    ''' </summary>
    Private Sub SetStartEndYear(ByVal year As Decimal)
        Dim startDate As Date = Me.DTPStart.Value
        Dim endDate As Date = Me.DTPEnd.Value
        Me.DTPStart.Value = New Date(Convert.ToInt32(year), startDate.Month, Math.Min(startDate.Day, Date.DaysInMonth(Convert.ToInt32(year), startDate.Month)))
        Me.DTPEnd.Value = New Date(Convert.ToInt32(year), endDate.Month, Math.Min(endDate.Day, Date.DaysInMonth(Convert.ToInt32(year), endDate.Month)))
    End Sub

    Private Sub processMetDataBtn_Click(sender As Object, e As EventArgs) Handles processMetDataBtn.Click
        Dim wrProgram As String = "C:\\norvaTec\\norvaTecWindRoses\\norvaTecWindRoses.exe"

        If System.IO.File.Exists(wrProgram) Then
            ' The surface path is wrapped in quotes so a path with spaces reaches the launched
            ' program as one argument.
            Process.Start(wrProgram, """" & surfaceFileTextbox.Text & """")
        Else
            MessageBox.Show("norvaTecWindRoses is not installed at the expected location: " & wrProgram, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub dayRangeCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles dayRangeCheckBox.CheckedChanged
        dayRangeGroupBox.Enabled = dayRangeCheckBox.Checked
        If Not dayRangeCheckBox.Checked Then
            ' Unchecking discards the grid rows immediately, and checking again does not bring
            ' them back.
            dayRangeDataGrid.Rows.Clear()
        End If
    End Sub

    Private Sub windSpeedCategoriesCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles windSpeedCategoriesCheckBox.CheckedChanged
        windSpeedCategoriesGroupBox.Enabled = windSpeedCategoriesCheckBox.Checked
        If windSpeedCategoriesCheckBox.Checked Then
            windSpeedCategoriesDataGrid.Columns(1).Visible = False
            windSpeedCategoriesDataGrid.Columns(2).Visible = True
        Else
            windSpeedCategoriesDataGrid.Columns(1).Visible = True
            windSpeedCategoriesDataGrid.Columns(2).Visible = False
        End If
    End Sub

    Private Sub addRayRangeButton_Click(sender As Object, e As EventArgs) Handles addRayRangeButton.Click
        Dim row As New DataGridViewRow
        row.Cells.Add(New DataGridViewTextBoxCell()) 'Start Day
        row.Cells.Add(New DataGridViewTextBoxCell()) 'Start Month
        row.Cells.Add(New DataGridViewTextBoxCell()) 'End Day
        row.Cells.Add(New DataGridViewTextBoxCell()) 'End Month

        ' A new row defaults to the range 1/1 to 31/1.
        row.Cells(0).Value = 1
        row.Cells(1).Value = 1
        row.Cells(2).Value = 31
        row.Cells(3).Value = 1

        dayRangeDataGrid.Rows.Add(row)
    End Sub

    Private Sub deleteDayRangeButton_Click(sender As Object, e As EventArgs) Handles deleteDayRangeButton.Click
        For Each row As DataGridViewRow In dayRangeDataGrid.SelectedRows
            dayRangeDataGrid.Rows.Remove(row)
        Next
    End Sub

    Private Sub ButNo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButNo.Click
        ' Does not write the controls back to the project, but an earlier OK attempt that stopped
        ' after UpdateDataFromFields will already have changed it.
        If MessageBox.Show("Any changes will be lost." & Environment.NewLine & _
                           "Are you sure want to close the form without saving changes?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Return
        End If
        Result = FormResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and each failure returns with the form still open. Because
    ''' UpdateDataFromFields runs early, any later failure leaves the project object already holding
    ''' the form's values.
    ''' </summary>
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click

        'Trial Mode check
        If Registration.IsTrialMode() Then
            If System.IO.Path.GetFileName(surfaceFileTextbox.Text) <> DefaultSampleFile Then
                MessageBox.Show("Only the default Surface File(MySample.SFC) can be used in Trial Mode.",
                                "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            If System.IO.Path.GetFileName(profileFileTextbox.Text) <> DefaultProfileFile Then
                MessageBox.Show("Only the default Profile File can be used in Trial Mode.",
                                "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
        End If

        'Update Data from form
        If UpdateDataFromFields() = False Then
            Return
        End If


        'Surface file exists?
        If Not System.IO.File.Exists(surfaceFileTextbox.Text) Then
            MessageBox.Show("Surface file does not exist.",
                            "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        'profile file exists?
        If Not System.IO.File.Exists(profileFileTextbox.Text) Then
            MessageBox.Show("Profile file does not exist.",
                            "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If


        'Profile and surface file with same name?
        If Not System.IO.Path.GetFileNameWithoutExtension(profileFileTextbox.Text) = System.IO.Path.GetFileNameWithoutExtension(surfaceFileTextbox.Text) Then
            MessageBox.Show("Profile file and surface file have different names.",
                            "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        'station number isn't null
        If String.IsNullOrEmpty(surfaceStationNumberText.Text) Or surfaceStationYearNumeric.Value = 0 Or _
            String.IsNullOrEmpty(upperairStationNumberText.Text) Then
            MessageBox.Show("Surface and upper air station number and year must be specified.",
                            "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        Dim surfaceString As String = surfaceStationNumberText.Text
        Dim upperairString As String = upperairStationNumberText.Text
        ' Empty strings were already rejected above, so this only catches non-digit characters
        ' such as "94-866".
        If surfaceString.Any(Function(c) Not Char.IsDigit(c)) Or upperairString.Any(Function(c) Not Char.IsDigit(c)) Then
            MessageBox.Show("Station number can only contain numeric characters.",
                            "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        'Validate U*
        If System.IO.File.Exists(surfaceFileTextbox.Text) Then
            Using reader As IO.StreamReader = New IO.StreamReader(surfaceFileTextbox.Text)
                ' ReadLine returns Nothing for an empty file, and that is turned into an empty
                ' string so that Contains does not fail.
                Dim readtext As String = If(reader.ReadLine, String.Empty)
                ' Only the first line is searched for the keyword. A missing keyword with the
                ' option on lets the user switch the option off or abandon the save; a present
                ' keyword with the option off switches it on after a warning.
                If Not readtext.Contains("ADJ_U*") And CurrentAusModProject.ModelControl.IsAdjustFrictionVelocity Then
                    If MessageBox.Show("Surface file does not contain Adjust U* option. " &
                                    "Would you like to uncheck the Adjust U* option within Model Control? Otherwise select another MetFile set.",
                                    "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                        CurrentAusModProject.ModelControl.IsAdjustFrictionVelocity = False
                    Else
                        Return
                    End If
                ElseIf readtext.Contains("ADJ_U*") And Not CurrentAusModProject.ModelControl.IsAdjustFrictionVelocity Then
                    MessageBox.Show("Surface file contains Adjust U* keyword. Adjust U* option will be used within Model Control.",
                                    "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    CurrentAusModProject.ModelControl.IsAdjustFrictionVelocity = True
                End If
            End Using
        End If

        'Validate start and end dates
        If CurrentAusModProject.ModelSetup.StartDate > CurrentAusModProject.ModelSetup.EndDate Then
            MessageBox.Show("Start date must be before the end date.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If


        'prevents wind speeds from being zero
        'which will cause the MOM file to be empty
        If windSpeedCategoriesCheckBox.Checked Then
            ' Every entry of the list is checked, not only the five shown. A blank grid cell
            ' reaches this point as 0 (see UpdateDataFromFields) and is caught here.
            For Each windSpeed As Double In m_currentAusModProject.Metfiles.ModifiedWindSpeeds
                If windSpeed = 0 Then
                    MessageBox.Show("Modified wind speeds cannot be zero.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            Next
        End If


        'Validate days
        If dayRangeCheckBox.Checked Then
            If m_currentAusModProject.Metfiles.DayRanges.Count = 0 Then
                MessageBox.Show("At least one day range must be defined.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            ' Each day range is placed into the run period, with the start using the start year
            ' and the end using the end year, and the day capped to the month length. For example,
            ' the period 1/11/2020–28/2/2021 with range 1/12–15/1 gives 1/12/2020–15/1/2021 and
            ' passes, while the period 1/3/2021–30/6/2021 with range 1/1–31/1 starts before the
            ' period and is rejected.
            If m_currentAusModProject.ModelSetup.RunPeriodType = RunPeriodType.SpecifyPeriod Then
                Dim startDate As Date = m_currentAusModProject.ModelSetup.StartDate
                Dim endDate As Date = m_currentAusModProject.ModelSetup.EndDate
                For Each dayRange As DataModel.DayRange In m_currentAusModProject.Metfiles.DayRanges
                    Dim newStartDate As New Date(startDate.Year, dayRange.StartMonth, Math.Min(dayRange.StartDay, Date.DaysInMonth(startDate.Year, dayRange.StartMonth)))
                    Dim newEndDate As New Date(endDate.Year, dayRange.EndMonth, Math.Min(dayRange.EndDay, Date.DaysInMonth(endDate.Year, dayRange.EndMonth)))
                    Dim dayRangeText As String = dayRange.StartDay & "/" & dayRange.StartMonth & " - " & dayRange.EndDay & "/" & dayRange.EndMonth
                    If newEndDate < newStartDate Then
                        MessageBox.Show("Start of day range is after the end of day range: " & dayRangeText, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If
                    If newStartDate < startDate Or newEndDate > endDate Then
                        MessageBox.Show("Following day range is not within the specified period: " & dayRangeText, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If
                Next

            End If
        End If

        ' Only Elevated terrain needs a non-zero base elevation; for Flat terrain the control is
        ' forced to zero during population.
        If CurrentAusModProject.ModelControl.TerrainType = TerrainTypes.Elevated And baseElevationNumeric.Value = 0 Then
            MessageBox.Show("Check base elavation of Anemometer site", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        ' Reached only when every check above has passed.
        Result = FormResult.Ok
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PictureBox2.Click
        ' Hands the string to the shell, which opens it with the default browser.
        System.Diagnostics.Process.Start("http://www.company.example")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        System.Diagnostics.Process.Start("http://www.company.example/metfiles/aermod-metfiles/")
    End Sub

    Private Sub frmME_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        ' Pressing F1 on this form shows the help topic for meteorology input.
        ContextSensitiveHelp.ShowHelp(HelpId.InputMeteorology, Me)
    End Sub
#End Region 'Methods

End Class
