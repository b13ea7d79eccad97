Imports System.IO
Imports DataModel

''' <summary>
''' The form used to enter the NO2 conversion options (NO2STACK, NO2EQUIL, OZONEVAL, OZONEFIL)
''' </summary>
''' <remarks></remarks>
Public Class frmNoxConversion
    Private ReadOnly m_info As NoxConversionInfo
    Private ReadOnly m_currentProjectFilename As String

    ''' <summary>
    ''' Shows the options held in info, which OK overwrites and Cancel leaves as they were.
    ''' </summary>
    ''' <param name="info">The project's NOx conversion options</param>
    ''' <param name="currentProjectFilename">The project file; an hourly ozone file is copied into its folder</param>
    Public Sub New(ByVal info As NoxConversionInfo, ByVal currentProjectFilename As String)
        m_info = info
        m_currentProjectFilename = currentProjectFilename
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The combo lists NoxConversionTypes in its declared order.
        conversionTypeCombo.SelectedIndex = CInt(info.NoxConversionType)
        numInStackRatio.Value = CDec(info.InStackRatio)
        numAmbientRatio.Value = CDec(info.AmbientRatio)
        rbtnOzoneConstant.Checked = info.OzoneBackgroundType = OzoneBackgroundTypes.Constant
        rbtnOzoneHourly.Checked = info.OzoneBackgroundType = OzoneBackgroundTypes.HourlyVarying
        numOzoneConstant.Value = CDec(info.BackgroundConstant)
        textOzoneFile.Text = info.HourlyVaryingFile
    End Sub

    Private Sub btnLoadOzoneFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadOzoneFile.Click
        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Filter = "All files (*.*)|*.*"
        openFileDialog.RestoreDirectory = True
        If (openFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel) Then
            textOzoneFile.Text = openFileDialog.FileName
        End If
    End Sub

    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the fields into the project's options. An hourly ozone file must exist; it is copied
    ''' into the project directory and that copy is the name saved.
    ''' </summary>
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        If rbtnOzoneHourly.Checked Then
            If Not File.Exists(textOzoneFile.Text) Then
                MessageBox.Show("Hourly ozone data file does not exist", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim projectDirectory As String = Path.GetDirectoryName(m_currentProjectFilename)
            Dim projectDirectoryFilename As String = Path.Combine(projectDirectory, Path.GetFileName(textOzoneFile.Text))
            If Not String.Equals(projectDirectoryFilename, textOzoneFile.Text, StringComparison.OrdinalIgnoreCase) Then
                File.Copy(textOzoneFile.Text, projectDirectoryFilename, True)
            End If
            m_info.HourlyVaryingFile = projectDirectoryFilename
            m_info.OzoneBackgroundType = OzoneBackgroundTypes.HourlyVarying
        Else
            m_info.OzoneBackgroundType = OzoneBackgroundTypes.Constant
        End If
        m_info.NoxConversionType = CType(conversionTypeCombo.SelectedIndex, NoxConversionTypes)
        m_info.InStackRatio = CDbl(numInStackRatio.Value)
        m_info.AmbientRatio = CDbl(numAmbientRatio.Value)
        m_info.BackgroundConstant = CDbl(numOzoneConstant.Value)
        Me.Close()
    End Sub
End Class
