' A user control that edits one PlotFileSelection. PopulateControl fills the source-group and
' averaging-time combos from the project, then copies the selection's stored values into the
' controls. UpdateDataFromControl writes them back. FileType and ExceedanceLimit must be set
' before PopulateControl, because they decide which averaging times are offered and what filename
' suffix ReformFilename builds. Changing either combo's selection rebuilds filenameText, replacing
' whatever filename was there.
Imports DataModel
Imports System.Text

Public Class PlotFileControl

    ''' <summary>
    ''' Copied into the checkbox caption when the control loads.
    ''' </summary>
    Public Property FileDescription As String
    ''' <summary>
    ''' Chooses both the averaging-time list in PopulateAverageTimesCombo and the filename suffix in
    ''' ReformFilename.
    ''' </summary>
    Public Property FileType As OutputPlotFileType
    ''' <summary>
    ''' Only read for exceedance files, where it becomes part of the filename.
    ''' </summary>
    Public Property ExceedanceLimit As Double

    Private Sub PlotFileControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        fileCheckbox.Text = FileDescription

    End Sub

    Public Sub PopulateControl(ByVal plotFile As PlotFileSelection, ByVal sourceGroups As List(Of SourceGroup), ByVal modelControl As ModelControl)
        PopulateSourceGroupsCombo(sourceGroups)
        PopulateAverageTimesCombo(modelControl)

        ' Setting SelectedItem below raises SelectedIndexChanged, which runs ReformFilename and
        ' rewrites filenameText from the combos.
        fileCheckbox.Checked = plotFile.IsEnabled
        filenameText.Text = plotFile.ActualFilename

        ' An empty stored value leaves the freshly cleared combo with no selection. A value not in
        ' the list is cleared explicitly, so no stale text survives.
        If Not String.IsNullOrEmpty(plotFile.SourceGroupNumber) Then
            If sourceGroupsCombo.Items.Contains(plotFile.SourceGroupNumber) Then
                sourceGroupsCombo.SelectedItem = plotFile.SourceGroupNumber
            Else
                sourceGroupsCombo.SelectedItem = Nothing
                sourceGroupsCombo.Text = String.Empty
            End If

        End If

        If Not String.IsNullOrEmpty(plotFile.AverageTime) Then
            If aveTimeCombo.Items.Contains(plotFile.AverageTime) Then
                aveTimeCombo.SelectedItem = plotFile.AverageTime
            Else
                aveTimeCombo.SelectedItem = Nothing
                aveTimeCombo.Text = String.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' A combo with no selection yields Nothing, so SourceGroupNumber and AverageTime are stored as
    ''' Nothing.
    ''' </summary>
    Public Sub UpdateDataFromControl(ByRef plotfile As PlotFileSelection)
        plotfile.IsEnabled = fileCheckbox.Checked
        plotfile.SourceGroupNumber = sourceGroupsCombo.SelectedItem
        plotfile.AverageTime = aveTimeCombo.SelectedItem
        plotfile.ActualFilename = filenameText.Text

    End Sub

    ''' <summary>
    ''' Besides greying the control, this ticks or unticks the file checkbox to match.
    ''' </summary>
    Public Sub SetEnabled(ByVal isEnabled As Boolean)
        Me.Enabled = isEnabled

        fileCheckbox.Checked = isEnabled
    End Sub

    Private Sub PopulateSourceGroupsCombo(ByVal sourceGroups As List(Of SourceGroup))

        sourceGroupsCombo.Items.Clear()

        ' "ALL" is always the first entry, ahead of the project's group numbers, so a stored "ALL"
        ' can be reselected.
        sourceGroupsCombo.Items.Add("ALL")
        For Each grp As SourceGroup In sourceGroups
            sourceGroupsCombo.Items.Add(grp.GroupNumber)
        Next

    End Sub


    Private Sub PopulateAverageTimesCombo(ByVal modelControl As ModelControl)

        aveTimeCombo.Items.Clear()

        ' The nine-highest and all-calculations files offer at most "01". Period/annual files get
        ' none of the hourly or monthly entries. Every other type gets each enabled period from 01
        ' through MONTH. For example, a 100-table file with 1-hour and period enabled lists "01"
        ' then "PERIOD".
        If FileType = OutputPlotFileType.PlotFileWith9Highest Or _
            FileType = OutputPlotFileType.OutputFileWithAllCalculations Then

            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod1Hour, "01")

        ElseIf FileType <> OutputPlotFileType.PlotFileWithPeriodAnnual Then

            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod1Hour, "01")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod2Hour, "02")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod3Hour, "03")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod4Hour, "04")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod6Hour, "06")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod8Hour, "08")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod12Hour, "12")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod24Hour, "24")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriodMonth, "MONTH")

        End If

        ' Only 100-table and period/annual files add PERIOD and ANNUAL after any hourly entries.
        If FileType = OutputPlotFileType.OutputFileWith100Table Or _
                FileType = OutputPlotFileType.PlotFileWithPeriodAnnual Then

            AddToAverageTimesComboIfSelected(modelControl.IsPolutantPeriod, "PERIOD")
            AddToAverageTimesComboIfSelected(modelControl.IsPolutantYear, "ANNUAL")

        End If


    End Sub

    Private Sub AddToAverageTimesComboIfSelected(ByVal period As Boolean, ByVal description As String)
        If period Then
            aveTimeCombo.Items.Add(description)
        End If
    End Sub


    Private Sub sourceGroupsCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles sourceGroupsCombo.SelectedIndexChanged
        ReformFilename()
    End Sub

    Private Sub aveTimeCombo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles aveTimeCombo.SelectedIndexChanged
        ReformFilename()
    End Sub

    ''' <summary>
    ''' Builds the name as group, underscore, averaging time, then a type-specific suffix. Group "2"
    ''' with time "24" on a nine-highest file gives "2_24_9H.PLT". With nothing selected in either
    ''' combo this gives "ALL__9H.PLT".
    ''' </summary>
    Public Sub ReformFilename()

        Dim sb As New StringBuilder

        If sourceGroupsCombo.SelectedIndex >= 0 Then
            Dim groupNum As String = sourceGroupsCombo.SelectedItem
            sb.Append(groupNum)
        Else
            sb.Append("ALL")
        End If

        sb.Append("_")

        If aveTimeCombo.SelectedIndex >= 0 Then
            Dim aveTime As String = aveTimeCombo.SelectedItem
            sb.Append(aveTime)
        End If

        Select Case FileType
            Case OutputPlotFileType.OutputFileWith100Table
                sb.Append("_100T.RNK")

            Case OutputPlotFileType.OutputFileWithExceedances

                ' The decimal point becomes "P". For example, a limit of 12.5 with group ALL and
                ' time 01 gives "ALL_01_12P5.FRQ".
                Dim exceedance As String = "_" + ExceedanceLimit.ToString()
                exceedance = exceedance.Replace(".", "P")
                sb.Append(exceedance + ".FRQ")

            Case OutputPlotFileType.OutputFileWithAllCalculations
                sb.Append("_ALL.POS")

            Case OutputPlotFileType.PlotFileWith9Highest
                sb.Append("_9H.PLT")

            Case OutputPlotFileType.PlotFileWithHighest
                sb.Append("_1H.PLT")

            ' No type tag here. With ANNUAL selected this gives "ALL_ANNUAL.PLT". A FileType not
            ' listed in this Select adds no suffix at all.
            Case OutputPlotFileType.PlotFileWithPeriodAnnual
                sb.Append(".PLT")
        End Select


        filenameText.Text = sb.ToString()

    End Sub

End Class
