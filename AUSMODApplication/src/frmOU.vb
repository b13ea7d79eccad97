' Edits a project's output and plot-file choices in a dialog. The six fixed output entries go to
' their own plot-file controls, and the extra plot files fill a grid whose combo choices come from
' the project's source groups and enabled averaging periods. OK writes every control back into the
' project's OutputSpecification, then checks validity, that at least one plot file is included,
' and that names are unique. Result tells the caller which button closed the form.
Imports DataModel

Public Class frmOU

    Private ReadOnly m_ausModProject As AusModProject
    Private m_currentAusModProject As AusModProject

    ''' <summary>
    ''' Gets or sets the current AUSMOD project
    ''' </summary>
    ''' <value>the current AUSMOD project</value>
    ''' <returns>the current AUSMOD project</returns>
    ''' <remarks></remarks>
    Public Property CurrentAusModProject() As AusModProject
        Get
            Return m_currentAusModProject
        End Get
        Set(ByVal value As AusModProject)
            m_currentAusModProject = value
        End Set
    End Property

    ''' <summary>
    ''' Set to Ok or Cancel just before the button handlers close the form; closing any other way
    ''' leaves whatever value it already held.
    ''' </summary>
    Private _Result As FormResult

    Public Property Result() As FormResult
        Get
            Return _Result
        End Get
        Set(ByVal value As FormResult)
            _Result = value
        End Set
    End Property

    ''' <summary>
    ''' Constructor for frmOU
    ''' </summary>
    ''' <param name="currentProject">the current AUSMOD project</param>
    ''' <remarks></remarks>
    Sub New(ByVal currentProject As AusModProject)

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.CurrentAusModProject = currentProject
        ' The Load handler calls Initialize again, so population runs twice; the grid is cleared
        ' before rows are added, so the second pass replaces rows rather than adding to them.
        Call Initialize()
    End Sub

    ''' <summary>
    ''' Initialize form fields
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmOU_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Call Initialize()
    End Sub

    ''' <summary>
    ''' Popuulates form controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Initialize()


        ' With no project, every control keeps its designer defaults.
        If Not (Me.CurrentAusModProject Is Nothing) Then
            PopulateControl()
        End If
    End Sub

    Private Sub PopulateControl()

        Dim outputSpec As OutputSpecification = CurrentAusModProject.OutputSpecification
        Dim sourceGroups As List(Of DataModel.SourceGroup) = CurrentAusModProject.SourceGroups
        Dim modelControl As ModelControl = CurrentAusModProject.ModelControl

        ' Every fixed entry gets the same source groups and model control, so each control can
        ' offer only the groups and periods the project defines.
        top100PlotFileControl.PopulateControl(outputSpec.OutputFileWith100Table, sourceGroups, modelControl)
        exceedencesPlotFileControl.PopulateControl(outputSpec.OutputFileWithExceedances, sourceGroups, modelControl)
        allCalculationsPlotFileControl.PopulateControl(outputSpec.OutputFileWithAllCalculations, sourceGroups, modelControl)
        plotHighest9PlotFileControl.PopulateControl(outputSpec.PlotFileWith9Highest, sourceGroups, modelControl)
        plotHighestPlotFileControl.PopulateControl(outputSpec.PlotFileWithHighest, sourceGroups, modelControl)
        periodAnnualPlotFileControl.PopulateControl(outputSpec.PlotFileWithPeriodAnnual, sourceGroups, modelControl)

        ' The 9-highest plot is usable only for a 1-hour period. All-calculations is turned off
        ' here when there is no 1-hour period, but it is never turned back on.
        plotHighest9PlotFileControl.SetEnabled(modelControl.IsPolutantPeriod1Hour)

        If Not modelControl.IsPolutantPeriod1Hour Then
            allCalculationsPlotFileControl.SetEnabled(False)
        End If

        ' Setting Value can raise ValueChanged, which also rebuilds the exceedance file name; the
        ' next line sets the limit directly as well.
        numExceedanceLevel.Value = outputSpec.ExceedanceLevel
        exceedencesPlotFileControl.ExceedanceLimit = outputSpec.ExceedanceLevel

        PlotFilesDataGrid.Rows.Clear()
        ' Rows whose averaging time or source group is no longer valid are skipped. Because OK
        ' rebuilds ExtraPlotFiles from the grid alone, confirming the form removes them from the
        ' project.
        For Each plotFile As PlotFileSelection In outputSpec.ExtraPlotFiles
            If IsPlotFileValid(plotFile) Then
                Dim newRow As DataGridViewRow = AddExtraPlotRow()
                newRow.Cells(0).Value = plotFile.SourceGroupNumber
                newRow.Cells(1).Value = plotFile.AverageTime
                newRow.Cells(2).Value = plotFile.Rank
                newRow.Cells(3).Value = plotFile.ActualFilename
                PlotFilesDataGrid.Rows.Add(newRow)
            End If
        Next
    End Sub

    Private Function IsPlotFileValid(ByVal plotFile As PlotFileSelection) As Boolean
        If Not IsAverageTimeValid(plotFile.AverageTime) Then
            Return False
        End If

        ' "ALL" always passes. Any other group number must equal the GroupNumber of one of the
        ' project's source groups.
        If plotFile.SourceGroupNumber <> "ALL" AndAlso Not m_currentAusModProject.SourceGroups.Any(Function(s) s.GroupNumber = plotFile.SourceGroupNumber) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Maps each averaging-time code to the matching model-control flag, so a code is valid only
    ''' while that period is enabled. Unknown codes, empty text and Nothing all fall to Case Else
    ''' and return False.
    ''' </summary>
    Private Function IsAverageTimeValid(ByVal averageTime As String) As Boolean
        Select Case averageTime
            Case "01" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod1Hour
            Case "02" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod2Hour
            Case "03" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod3Hour
            Case "04" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod4Hour
            Case "06" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod6Hour
            Case "08" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod8Hour
            Case "12" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod12Hour
            Case "24" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod24Hour
            Case "MONTH" : Return m_currentAusModProject.ModelControl.IsPolutantPeriodMonth
            Case "PERIOD" : Return m_currentAusModProject.ModelControl.IsPolutantPeriod
            Case "ANNUAL" : Return m_currentAusModProject.ModelControl.IsPolutantYear
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Builds a detached row of four cells (source group combo, averaging-time combo, rank text,
    ''' file name text). Cell indexes 0 to 3 elsewhere rely on this order.
    ''' </summary>
    Private Function AddExtraPlotRow() As DataGridViewRow
        Dim newRow As New DataGridViewRow
        Dim srcCell As New DataGridViewComboBoxCell
        PopulateSrcGroupsComboBoxCell(srcCell)
        newRow.Cells.Add(srcCell)

        Dim aveCell As New DataGridViewComboBoxCell
        PopulateAverageTimesComboBoxCell(aveCell)
        newRow.Cells.Add(aveCell)

        newRow.Cells.Add(New DataGridViewTextBoxCell)
        newRow.Cells.Add(New DataGridViewTextBoxCell)
        Return newRow
    End Function

    Private Sub PopulateSrcGroupsComboBoxCell(ByVal cell As DataGridViewComboBoxCell)
        cell.Items.Clear()
        ' "ALL" is always the first choice, followed by each group number in project order.
        cell.Items.Add("ALL")
        For Each sourceGroup As DataModel.SourceGroup In CurrentAusModProject.SourceGroups
            cell.Items.Add(sourceGroup.GroupNumber)
        Next
    End Sub
    ''' <summary>
    ''' Lists only the enabled periods from 1 hour to MONTH. PERIOD and ANNUAL are never offered for
    ''' extra plot files, even though IsAverageTimeValid accepts them.
    ''' </summary>
    Private Sub PopulateAverageTimesComboBoxCell(ByVal cell As DataGridViewComboBoxCell)
        cell.Items.Clear()
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod1Hour, "01")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod2Hour, "02")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod3Hour, "03")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod4Hour, "04")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod6Hour, "06")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod8Hour, "08")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod12Hour, "12")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriod24Hour, "24")
        AddToAverageTimesComboIfSelected(cell, CurrentAusModProject.ModelControl.IsPolutantPeriodMonth, "MONTH")
    End Sub

    Private Sub AddToAverageTimesComboIfSelected(ByVal cell As DataGridViewComboBoxCell, ByVal period As Boolean, ByVal description As String)
        If period Then
            cell.Items.Add(description)
        End If
    End Sub


    ''' <summary>
    ''' Updates plot file data from form control 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateDataFromControl()

        Dim outputSpec As OutputSpecification = CurrentAusModProject.OutputSpecification
        top100PlotFileControl.UpdateDataFromControl(outputSpec.OutputFileWith100Table)
        exceedencesPlotFileControl.UpdateDataFromControl(outputSpec.OutputFileWithExceedances)
        allCalculationsPlotFileControl.UpdateDataFromControl(outputSpec.OutputFileWithAllCalculations)
        plotHighest9PlotFileControl.UpdateDataFromControl(outputSpec.PlotFileWith9Highest)
        plotHighestPlotFileControl.UpdateDataFromControl(outputSpec.PlotFileWithHighest)
        periodAnnualPlotFileControl.UpdateDataFromControl(outputSpec.PlotFileWithPeriodAnnual)

        ' The numeric control's Value is a Decimal, assigned here directly to ExceedanceLevel.
        outputSpec.ExceedanceLevel = numExceedanceLevel.Value

        ' The extra-file list is rebuilt from scratch on each call, so grid rows are the only
        ' source. Rows added from a selection are always marked enabled with the extra-plot-file
        ' type.
        outputSpec.ExtraPlotFiles.Clear()
        For rowNo As Integer = 0 To PlotFilesDataGrid.Rows.Count - 1
            Dim plotFileSelection As New DataModel.PlotFileSelection
            plotFileSelection.FileType = OutputPlotFileType.ExtraPlotFile
            plotFileSelection.SourceGroupNumber = CType(PlotFilesDataGrid.Rows(rowNo).Cells(0).Value, String)
            plotFileSelection.AverageTime = CType(PlotFilesDataGrid.Rows(rowNo).Cells(1).Value, String)
            ' An empty rank cell converts to 0. A rank stored as the text "1" by the change
            ' handler converts to the integer 1.
            plotFileSelection.Rank = CType(PlotFilesDataGrid.Rows(rowNo).Cells(2).Value, Integer)
            plotFileSelection.ActualFilename = CType(PlotFilesDataGrid.Rows(rowNo).Cells(3).Value, String)
            plotFileSelection.IsEnabled = True
            outputSpec.ExtraPlotFiles.Add(plotFileSelection)
        Next
    End Sub

    Private Sub PlotFilesDataGrid_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles PlotFilesDataGrid.CellValueChanged
        ' Only edits to source group, averaging time or rank rebuild the name. Example: ALL, 24
        ' and rank 1 give "ALL_24_1H.PLT". Empty cells add nothing between the underscores.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 And e.ColumnIndex < 3 Then
            'update plotfile name
            Dim gridRow As DataGridViewRow = PlotFilesDataGrid.Rows(e.RowIndex)
            Dim srcGroupObj As Object = gridRow.Cells(0).Value
            Dim aveTimeObj As Object = gridRow.Cells(1).Value
            Dim rankObj As Object = gridRow.Cells(2).Value
            Dim s As New System.Text.StringBuilder
            s.Append(srcGroupObj)
            s.Append("_")
            s.Append(aveTimeObj)
            s.Append("_")
            s.Append(rankObj)
            s.Append("H.PLT")
            gridRow.Cells(3).Value = s.ToString
        End If

        ' Any averaging time other than "01" forces the rank to "1". Changing the rank cell raises
        ' this event again for column 2, which rebuilds the file name with the new rank.
        If e.RowIndex >= 0 Then
            Dim gridRow As DataGridViewRow = PlotFilesDataGrid.Rows(e.RowIndex)
            If gridRow.Cells(1).Value <> "01" Then
                If gridRow.Cells(2).Value <> "1" Then
                    gridRow.Cells(2).Value = "1"
                End If
            End If
        End If
    End Sub

    Private Sub addFileButton_Click(sender As System.Object, e As System.EventArgs) Handles addFileButton.Click
        Dim row As DataGridViewRow
        row = AddExtraPlotRow()
        ' The row starts with no averaging time and a fixed initial name. The name stays as it is
        ' until one of the first three cells changes and the change handler rebuilds it.
        row.Cells(0).Value = "ALL"
        row.Cells(1).Value = Nothing
        row.Cells(2).Value = 1
        row.Cells(3).Value = "ALL_NONE_1.PLT"
        PlotFilesDataGrid.Rows.Add(row)
    End Sub

    Private Sub deleteFileButton_Click(sender As System.Object, e As System.EventArgs) Handles deleteFileButton.Click
        ' Removes every selected row, so several rows can be deleted at once.
        For Each row As DataGridViewRow In PlotFilesDataGrid.SelectedRows
            PlotFilesDataGrid.Rows.Remove(row)
        Next
    End Sub

    Private Sub numExceedanceLevel_ValueChanged(sender As System.Object, e As System.EventArgs) Handles numExceedanceLevel.ValueChanged
        ' Keeps the exceedance control's limit in step with the numeric box so that its generated
        ' file name shows the current level.
        exceedencesPlotFileControl.ExceedanceLimit = numExceedanceLevel.Value
        exceedencesPlotFileControl.ReformFilename()
    End Sub

    Private Sub ButNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNo.Click
        ' Answering anything but No discards the dialog with a Cancel result. Answering No leaves
        ' the form open.
        If MessageBox.Show("Any changes will be lost." & Environment.NewLine & "Are you sure want to close the form without saving changes?", "talriRel", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
            Result = FormResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Checks if any plot file is selected.
    ''' </summary>
    ''' <returns>true if at least one plot file is selected</returns>
    ''' <remarks></remarks>
    Private Function IsPlotFileIncluded() As Boolean
        ' Only the 9-highest, highest and period/annual checkboxes or any extra grid row count
        ' toward this. The three output-file entries alone do not satisfy it.
        If Not plotHighest9PlotFileControl.fileCheckbox.Checked And Not plotHighestPlotFileControl.fileCheckbox.Checked _
            And Not periodAnnualPlotFileControl.fileCheckbox.Checked And PlotFilesDataGrid.Rows.Count = 0 Then
            MessageBox.Show("Atleast one plot file must be included.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Checks if output plot files are unique
    ''' </summary>
    ''' <returns>true if all output plot files are unique</returns>
    ''' <remarks></remarks>
    Private Function ArePlotFilesUnique() As Boolean
        ' Each extra file is compared only with the six fixed entries, not with other extra files.
        ' The first duplicate found shows its name and stops the check.
        For Each plotFile As PlotFileSelection In CurrentAusModProject.OutputSpecification.ExtraPlotFiles
            If IsPlotFileDuplicate(plotFile, CurrentAusModProject.OutputSpecification.OutputFileWith100Table) Or _
               IsPlotFileDuplicate(plotFile, CurrentAusModProject.OutputSpecification.OutputFileWithAllCalculations) Or _
               IsPlotFileDuplicate(plotFile, CurrentAusModProject.OutputSpecification.OutputFileWithExceedances) Or _
               IsPlotFileDuplicate(plotFile, CurrentAusModProject.OutputSpecification.PlotFileWith9Highest) Or _
               IsPlotFileDuplicate(plotFile, CurrentAusModProject.OutputSpecification.PlotFileWithHighest) Or _
               IsPlotFileDuplicate(plotFile, CurrentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual) Then
                MessageBox.Show("Duplicate plot file: " & plotFile.ActualFilename, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next
        Return True
    End Function

    Private Function IsPlotFileDuplicate(ByVal extraPlotFile As PlotFileSelection, ByVal outputFile As PlotFileSelection) As Boolean
        ' A disabled fixed entry never counts as a duplicate, whatever its name. Names are
        ' compared with the = operator.
        Return (outputFile.IsEnabled And extraPlotFile.ActualFilename = outputFile.ActualFilename)
    End Function

    Private Function CheckPlotFileValid(ByVal plotFile As PlotFileSelection) As Boolean
        ' Disabled entries are not validated at all, so stale settings on an unchecked file never
        ' block OK.
        If Not plotFile.IsEnabled Then
            Return True
        End If

        If Not IsAverageTimeValid(plotFile.AverageTime) Then
            MessageBox.Show(String.Format("Output file has undefined averaging time ({0}): {1}", plotFile.AverageTime, plotFile.ActualFilename), "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Same group rule as IsPlotFileValid, but it reports the offending file instead of
        ' silently filtering it.
        If plotFile.SourceGroupNumber <> "ALL" AndAlso Not m_currentAusModProject.SourceGroups.Any(Function(s) s.GroupNumber = plotFile.SourceGroupNumber) Then
            MessageBox.Show(String.Format("Output file has undefined source group ({0}: {1}", plotFile.SourceGroupNumber, plotFile.ActualFilename), "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True
    End Function

    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Try
            ' The project is overwritten before any check runs. A failed check leaves the edited
            ' values in the project while the form stays open for correction.
            UpdateDataFromControl()

            ' Checks run in this order: validity, then plot-file count, then uniqueness. Each
            ' shows its own message, and the first failure stops OK.
            If Not CheckPlotFilesValid() Then
                Exit Sub
            End If

            'validate plot file count, first
            If Not IsPlotFileIncluded() Then
                Exit Sub
            End If

            'Check all output plot files are unique
            If Not ArePlotFilesUnique() Then
                Exit Sub
            End If

            Result = FormResult.Ok
            Me.Close()
        Catch ex As Exception
            ' Any exception from writing back or checking is shown as a warning, and the form
            ' stays open.
            MessageBox.Show(ex.Message, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Checks if all files are valid
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckPlotFilesValid() As Boolean
        ' Or evaluates every operand, so each invalid enabled fixed entry shows its own message
        ' before False is returned. The extra files are checked only after all six pass.
        If Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.OutputFileWith100Table) _
            Or Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.OutputFileWithAllCalculations) _
            Or Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.OutputFileWithExceedances) _
            Or Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.PlotFileWith9Highest) _
            Or Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.PlotFileWithHighest) _
            Or Not CheckPlotFileValid(CurrentAusModProject.OutputSpecification.PlotFileWithPeriodAnnual) Then

            Return False
        End If
        For Each plotFile As PlotFileSelection In CurrentAusModProject.OutputSpecification.ExtraPlotFiles
            If Not CheckPlotFileValid(plotFile) Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Starting a process with a web address asks the shell to open it in the default browser.
        Call System.Diagnostics.Process.Start("http://www.pdsconsultancy.com.au")
    End Sub

    Private Sub frmOU_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' F1 or the help button opens the output-options help topic, with this form as owner.
        Call ContextSensitiveHelp.ShowHelp(HelpId.OutputOptions, Me)
    End Sub
End Class
