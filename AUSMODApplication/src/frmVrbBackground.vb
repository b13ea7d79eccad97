Imports System.IO

''' <summary>
''' The form used to enter any variable background hourly concentrations
''' </summary>
''' <remarks></remarks>
Public Class frmVrbBackground
    Private ReadOnly m_currentProjectFilename As String
    Private ReadOnly m_pollutantType As DataModel.PollutantType
    ''' <summary>
    ''' Set to OK or CANCEL based on the users reaction to the form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Result() As FormResult
    ''' <summary>
    ''' The variable background file name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property VariableBackgroundFile() As String
    ''' <summary>
    ''' The variable background file units, as defined by the user
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PollutantUnits As DataModel.PollutantUnits
    ''' <summary>
    ''' Used to create the variable background form which shared a existing variable background filename
    ''' </summary>
    ''' <param name="backgroundFile">An existing variable background file (this form allows for the possibility of one file shared by all pollutants in the project)</param>
    ''' <param name="currentProjectFilename">The project file name for the current analysis.  It is used to store any new variable background file into the directory into which the project file will also be written</param>
    ''' <param name="pollutantType">Three files can be input, one for SO2/NO2 (Sulfur and Nitrogen dioxides), one for CO (Carbon Monoxide) and one for CH4 (Methane)</param>
    ''' <param name="units">Concentration units (PPB, PPM or µg/m³)</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal backgroundFile As String, ByVal currentProjectFilename As String, ByVal pollutantType As DataModel.PollutantType, ByVal units As DataModel.PollutantUnits)
        ' Save information needed later
        m_currentProjectFilename = currentProjectFilename
        m_pollutantType = pollutantType
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not String.IsNullOrEmpty(backgroundFile) Then
            ' A null or empty name leaves the text box blank for the user to fill.
            textVariableBackgroundFile.Text = backgroundFile
        End If
        ' The enum value is used directly as the list position. PollutantUnits must therefore
        ' follow the combo order PPB, PPM, µg/m³ from 0, and a value outside -1 to 2 makes
        ' SelectedIndex throw.
        unitsCombo.SelectedIndex = CInt(units)

    End Sub
    ''' <summary>
    ''' Event handler calls the LoadFilename function and passes the text box and filter which this particular button uses
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnLoadBackgroundFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadBackgroundFile.Click
        LoadFilename("Variable Background Data Files (*.bgr)|*.bgr|All files (*.*)|*.*", textVariableBackgroundFile)
    End Sub
    ''' <summary>
    ''' Checks for the background file and then loads it into NOTEPAD.EXE for viewing purposes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnViewEmissionFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewEmissionFile.Click
        ' A missing or blank path does nothing, with no message.
        If File.Exists(textVariableBackgroundFile.Text) Then
            System.Diagnostics.Process.Start("notepad.exe", textVariableBackgroundFile.Text)
        End If
    End Sub
    ''' <summary>
    ''' Creates an OpenFileDialog and sets the filter value which restricts the file type that can be loaded.
    ''' </summary>
    ''' <param name="filter"></param>
    ''' <param name="textBox"></param>
    ''' <remarks></remarks>
    Private Sub LoadFilename(ByVal filter As String, ByVal textBox As TextBox)
        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = filter
        openFileDialog.FilterIndex = 0
        ' The process current directory is put back after the dialog closes, so later relative
        ' paths are unaffected.
        openFileDialog.RestoreDirectory = True

        ' On Cancel the text box keeps its previous value.
        If (openFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel) Then
            textBox.Text = openFileDialog.FileName
        End If
    End Sub
    ''' <summary>
    ''' This function is used to cancel out of the form.  No files will be loaded from window display and the result will remain CANCELED
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        ' Result is set before Close so the caller can read it once the form has gone.
        Result = FormResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Checks for the existence of the variable background file and if found, copies it to the project directory, saves its name and
    ''' sets the result to OK.  The forms closes via Me.Close
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        ' On a missing file the form stays open and Result is left unchanged.
        If Not File.Exists(textVariableBackgroundFile.Text) Then
            MessageBox.Show("Variable background data file does not exist", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Me.Result = FormResult.Ok
        If File.Exists(textVariableBackgroundFile.Text) Then
            'If it is not in the project directory, copy it to the project directory
            Dim projectDirectory As String = System.IO.Path.GetDirectoryName(m_currentProjectFilename)
            ' For example, project C:\Proj\site.aus and chosen D:\Data\hourly.bgr give
            ' C:\Proj\hourly.bgr.
            Dim backgroundFileName As String = System.IO.Path.GetFileName(textVariableBackgroundFile.Text)
            Dim projectDirectoryFilename As String = System.IO.Path.Combine(projectDirectory, backgroundFileName)
            ' The comparison ignores letter case, so a path that matches apart from case skips
            ' the copy.
            If Not String.Equals(projectDirectoryFilename, textVariableBackgroundFile.Text, StringComparison.OrdinalIgnoreCase) Then
                ' Overwrite is on, so a same-named file already in the project folder is replaced.
                File.Copy(textVariableBackgroundFile.Text, projectDirectoryFilename, True)
            End If
            ' The name handed back is always the project-folder path, never the path the user
            ' browsed to.
            Me.VariableBackgroundFile = projectDirectoryFilename
        End If
        ' This is the reverse of the constructor's index mapping, so the two must change together.
        ' When nothing is selected, SelectedIndex is -1 and the cast keeps -1.
        Me.PollutantUnits = CType(unitsCombo.SelectedIndex, DataModel.PollutantUnits)
        Me.Close()
    End Sub

    Private Sub frmVrbBackground_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ContextSensitiveHelp.ShowHelp(HelpId.ModelControl, Me)
    End Sub
End Class
