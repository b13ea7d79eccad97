' Lists the .PLT plot files in the project file's directory and, when one is selected, reads it
' through PlotFileReader, shows its highest-concentration point with date and hour, draws contours
' in the embedded view control and writes a .GRD grid file beside it for the external viewer.
' Loading the form first deletes existing .GRD files in that directory, so the view button depends
' on grids written during this session. Every path is built from the directory of the project
' filename fixed at construction.
Option Strict On

Imports System.IO
Imports AUSMODApplication.TT
Imports DataModel


Public Class frmPlotFiles
    ''' <summary>
    ''' Only its directory is used, as the folder for plot, grid and .DAT files.
    ''' </summary>
    Private ReadOnly m_currentProjectFilename As String
    Private m_currentAusModProject As AusModProject

    Public Property CurrentAusModProject As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    Public Sub New(ausModProject As AusModProject, currentProjectFilename As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_currentProjectFilename = currentProjectFilename
        CurrentAusModProject = ausModProject
    End Sub

    Private Sub frmPlotFiles_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        PopulateListBox()
        Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        ' GetDirectoryName gives an empty string or Nothing for a bare file name or root path, and
        ' then no deletion is attempted.
        If Not String.IsNullOrEmpty(projectDirectory) Then
            DeleteFilesWithExtension(projectDirectory, "*.GRD")
        End If
    End Sub

    Private Sub PopulateListBox()
        plotFileListBox.Items.Clear()
        Dim projectDirectory = Path.GetDirectoryName(m_currentProjectFilename)
        If String.IsNullOrEmpty(projectDirectory) Then
            Return
        End If
        ' Only file names are stored, so the selection and view handlers rebuild full paths from
        ' the project directory.
        Dim files As String() = Directory.GetFiles(projectDirectory, "*" & ".PLT", SearchOption.TopDirectoryOnly)

        For Each filePath As String In files
            plotFileListBox.Items.Add(Path.GetFileName(filePath))
        Next


    End Sub

    ''' <summary>
    ''' Deletes matches of the pattern, then of its lower-case form for case-sensitive file systems.
    ''' An access or IO error ends the whole deletion silently, leaving the remaining files in
    ''' place.
    ''' </summary>
    Private Sub DeleteFilesWithExtension(projectDirectory As String, extension As String)
        Try
            Dim files As String() = Directory.GetFiles(projectDirectory, extension, SearchOption.TopDirectoryOnly)
            For Each filePath As String In files
                File.Delete(filePath)
            Next
            files = Directory.GetFiles(projectDirectory, extension.ToLower(), SearchOption.TopDirectoryOnly)
            For Each filePath As String In files
                File.Delete(filePath)
            Next
        Catch ex As UnauthorizedAccessException

        Catch ex As IOException

        End Try

    End Sub

    Private Sub plotFileListBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles plotFileListBox.SelectedIndexChanged

        ' SelectedItem is Nothing while the list is being cleared or nothing is chosen.
        If Not plotFileListBox.SelectedItem Is Nothing Then
            Dim plotFilePath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), CStr(plotFileListBox.SelectedItem))

            Dim plotPointList As List(Of PlotPoint) = PlotFileReader.ReadPlotFile(plotFilePath)

            ' Returning here leaves earlier displayed values and the button state unchanged.
            If plotPointList.Count = 0 Then
                MessageBox.Show("Plot file is empty. Run Aermod", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            Dim max_concentration As Double = plotPointList.Max(Function(s) s.Concentration)
            'show user the values

            Dim maxPoint As PlotPoint = Nothing
            ' The maximum itself is in the list, so a match is found; with concentrations 3.2,
            ' 7.5, 7.5 the first 7.5 point is taken.
            maxPoint = plotPointList.First(Function(s) Math.Abs(s.Concentration - max_concentration) < 0.0001)
            maxConcText.Text = CStr(maxPoint.Concentration)
            maxXText.Text = CStr(maxPoint.X)
            maxYText.Text = CStr(maxPoint.Y)
            Try
                Dim interpretedDate = ParseConcDate(maxPoint.ConcDate)
                maxDateText.Text = interpretedDate.ToShortDateString()
                maxTimeText.Text = interpretedDate.ToShortTimeString()
            Catch ex As Exception
                maxDateText.Text = ""
                maxTimeText.Text = ""
            End Try

            ' The maximum values are shown before these range checks, so they stay visible even
            ' when contours are refused; no grid is written then.
            If max_concentration < 0.00001 Then
                MessageBox.Show("Contours cannot be constructed because maximum concentration is too low.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If

            If max_concentration > 100000 Then
                MessageBox.Show("Contours cannot be constructed because maximum concentration is too high.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If


            ' A contour drawing failure only shows a message; the grid is still written and the
            ' button enabled.
            Try
                PlotFileViewControl1.LoadPlotFile(plotFilePath, m_currentAusModProject.ModelControl.GetConcentrationUnitString())

            Catch ex As Exception
                MessageBox.Show("Error plotting contours. Try viewing in Surfer.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

            ' The grid shares the plot's base name, so RUN1.PLT gives RUN1.GRD in the same folder.
            Dim gridFilePath As String = Path.ChangeExtension(plotFilePath, ".GRD")
            GridFileWriter.WriteGridFile(plotPointList, gridFilePath)

            ' Later selections never disable the button again, so the click handler checks that
            ' the grid file exists.
            viewInSurferBtn.Enabled = True
        End If
    End Sub

    Private Sub viewInSurferBtn_Click(sender As System.Object, e As System.EventArgs) Handles viewInSurferBtn.Click
        If Not plotFileListBox.SelectedItem Is Nothing Then
            Dim plotFilePath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), CStr(plotFileListBox.SelectedItem))
            Dim gridFilePath As String = Path.ChangeExtension(plotFilePath, ".GRD")

            If File.Exists(gridFilePath) Then
                Try
                    ' Both .DAT paths are passed without checking that the files exist.
                    Dim drDatPath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "DR.DAT")
                    Dim psDatPath As String = Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), "PS.DAT")

                    SurferInterface.OpenInSurfer(plotFilePath, gridFilePath, drDatPath, psDatPath)
                Catch ex As Exception
                    MessageBox.Show("Error opening plot in SURFER: " & ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                MessageBox.Show("No grid file to view in SURFER", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If
        End If
    End Sub

    ''' <summary>
    ''' An 8-character value such as 21063014 gives year 2021, month 6, day 30, hour 14; a
    ''' 7-character value has a one-digit year, so 1063014 gives 2001. Other lengths leave all parts
    ''' zero, and the DateTime constructor then throws.
    ''' </summary>
    Private Function ParseConcDate(concDate As String) As DateTime

        Dim year As Integer
        Dim month As Integer
        Dim day As Integer
        Dim hour As Integer

        If concDate.Length = 8 Then
            year = CInt(CDbl(concDate.Substring(0, 2)) + 2000)
            month = CInt(concDate.Substring(2, 2))
            day = CInt(concDate.Substring(4, 2))
            hour = CInt(concDate.Substring(6, 2))
        ElseIf concDate.Length = 7 Then
            year = CInt(CDbl(concDate.Substring(0, 1)) + 2000)
            month = CInt(concDate.Substring(1, 2))
            day = CInt(concDate.Substring(3, 2))
            hour = CInt(concDate.Substring(5, 2))

        End If

        'Hour goes from 1 to 24 in PLTFILE but the date time constructor takes 0 to 23
        Return New DateTime(year, month, day, hour Mod 24, 0, 0)
    End Function

    Private Sub ButOK_Click(sender As System.Object, e As System.EventArgs) Handles ButOK.Click
        Close()
    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click
        System.Diagnostics.Process.Start("http://www.company.example")
    End Sub

    Private Sub frmPlotFiles_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' Opens the plot-output help topic when F1 help is requested on this form.
        ContextSensitiveHelp.ShowHelp(HelpId.PlotOutput, Me)
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub
End Class
