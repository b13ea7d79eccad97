' A dialog for choosing a variable emission file, viewing it in Notepad, and on OK copying it into
' the folder of the current project file. The constructor pre-fills the path box. OK checks that
' the file exists, sets Result to Ok, copies the file when needed, and stores the project-folder
' path in VariableEmissionFile before closing. Cancel sets Result to Cancel. Callers read both
' properties after the form closes.
Imports DataModel

Public Class frmVrbE

    ''' <summary>
    ''' Path of the open project file. Only its folder is used, as the copy destination on OK.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String

    Public Sub New(emissionFile As String, currentProjectFilename As String)
        m_currentProjectFilename = currentProjectFilename
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not String.IsNullOrEmpty(emissionFile) Then
            textVariableEmissionFile.Text = emissionFile
        End If
    End Sub

    Private Sub btnLoadEmissionFile_Click(sender As Object, e As EventArgs) Handles btnLoadEmissionFile.Click
        LoadFilename("Variable Emission Files (*.vre)|*.vre|All files (*.*)|*.*", textVariableEmissionFile)
    End Sub

    Private Sub btnViewEmissionFile_Click(sender As Object, e As EventArgs) Handles btnViewEmissionFile.Click
        ' A missing or empty path does nothing and shows no error.
        If IO.File.Exists(textVariableEmissionFile.Text) Then
            System.Diagnostics.Process.Start("notepad.exe", textVariableEmissionFile.Text)
        End If
    End Sub

    Private Sub LoadFilename(filter As String, textBox As TextBox)
        Dim loadFileDialog = New OpenFileDialog
        loadFileDialog.Filter = filter
        loadFileDialog.FilterIndex = 0
        loadFileDialog.RestoreDirectory = True

        Dim loadFileResult = loadFileDialog.ShowDialog()

        ' Any result other than Cancel writes the chosen path into the given box. Cancelling keeps
        ' its previous text.
        If loadFileResult <> DialogResult.Cancel Then
            textBox.Text = loadFileDialog.FileName
        End If
    End Sub

    Private _VariableEmissionFile As String
    ''' <summary>
    ''' Holds the copied path inside the project folder, not the path the user chose. Only OK sets
    ''' it.
    ''' </summary>
    Public Property VariableEmissionFile As String
        Get
            Return _VariableEmissionFile
        End Get
        Set(value As String)
            _VariableEmissionFile = value
        End Set
    End Property

    Private _Result As FormResult
    ''' <summary>
    ''' Keeps its default if the form is closed other than through the two buttons.
    ''' </summary>
    Public Property Result As FormResult
        Get
            Return _Result
        End Get
        Set(value As FormResult)
            _Result = value
        End Set
    End Property

    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        If Not System.IO.File.Exists(textVariableEmissionFile.Text) Then
            MessageBox.Show("Variable emission file does not exist", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The form stays open with Result unchanged, so the user can correct the path.
            Return
        End If

        Result = FormResult.Ok

        If System.IO.File.Exists(textVariableEmissionFile.Text) Then
            Dim currentProjectFolder = IO.Path.GetDirectoryName(m_currentProjectFilename)

            Dim emissionFilename = IO.Path.GetFileName(textVariableEmissionFile.Text)
            ' For example, project C:\P\a.prj and chosen file D:\x\e.vre give C:\P\e.vre.
            Dim destinationFilename As String = IO.Path.Combine(currentProjectFolder, emissionFilename)

            ' When the chosen file already sits in the project folder under the same full path (letter case ignored),
            ' no copy is made. Otherwise any same-named file in the project folder is overwritten.
            If Not String.Equals(IO.Path.GetFullPath(destinationFilename), IO.Path.GetFullPath(textVariableEmissionFile.Text), StringComparison.OrdinalIgnoreCase) Then
                ' Copy the file to the current project folder before updating the filename
                IO.File.Copy(textVariableEmissionFile.Text, destinationFilename, True)
            End If

            ' This is recorded even when no copy was needed.
            VariableEmissionFile = destinationFilename
        End If

        Close()
    End Sub

    Private Sub ButNo_Click(sender As Object, e As EventArgs) Handles ButNo.Click
        Result = FormResult.Cancel
        Close()
    End Sub


  Private Sub frmVrbE_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
    ContextSensitiveHelp.ShowHelp(HelpId.SourceInformation, Me)
  End Sub
End Class
