' Shows a summary of the current project in a side panel and runs a chain of modal input dialogs
' for sources, buildings, model control, receptors, meteorology and output, all as part of the
' main form class. Each dialog handler shows its form, hands the form's Result to
' SaveOrReloadCurrentProject, and may then offer a "What would you like to do next?" prompt. In
' that prompt, the number of the pressed button selects another handler, which is called directly.
' Each step therefore nests one more call, and returns with Exit Sub once the chosen handler comes
' back. All of the handlers share m_currentProject, m_currentProjectFilename and the long-lived
' dialog form fields.
Option Explicit On

Imports DataModel
Imports System.IO
Imports InputGenerator
Imports Utilities

Partial Public Class talriRel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the summary panel from the current project.
    ''' </summary>
    Private Sub PopulateSimulationSummaryPanel()

        ' Every later line reads m_currentProject, so with no project the panel is hidden and the
        ' method stops here.
        If m_currentProject Is Nothing Then

            c_summaryPanel.Visible = False
            Exit Sub

        Else

            c_summaryPanel.Visible = True

        End If

        ' Only the Concentration output type shows "Conc". Every other output type, Deposition
        ' included, shows "Depo".
        If m_currentProject.ModelControl.OutputType = ModelOutputType.Concentration Then

            c_concDepoLabel.Text = "Conc"

        Else

            c_concDepoLabel.Text = "Depo"

        End If

        ' The pollutant label shows whatever Script.GetEnumDescription returns for the pollutant
        ' enum value, not the enum member name.
        c_pollutantIDLabel.Text = Script.GetEnumDescription(m_currentProject.ModelControl.Pollutant)

        ' Constant shows "Const" and Variable shows "Var". Any other background type falls to
        ' "None".
        If m_currentProject.ModelControl.BackgroundType = ModelBackgroudType.Constant Then

            c_bgrLabel.Text = "Const"

        ElseIf m_currentProject.ModelControl.BackgroundType = ModelBackgroudType.Variable Then

            c_bgrLabel.Text = "Var"

        Else

            c_bgrLabel.Text = "None"

        End If

        ' Flags are appended in a fixed order, each followed by a comma, and the trailing comma is
        ' kept. For example, the 1-hour and 24-hour flags give "1hr,24hr,". With no flags set, the
        ' label is empty.
        Dim averagingTimes As New Text.StringBuilder

        If m_currentProject.ModelControl.IsPolutantPeriod1Hour Then averagingTimes.Append("1hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod2Hour Then averagingTimes.Append("2hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod3Hour Then averagingTimes.Append("3hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod4Hour Then averagingTimes.Append("4hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod6Hour Then averagingTimes.Append("6hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod8Hour Then averagingTimes.Append("8hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod12Hour Then averagingTimes.Append("12hr,")
        If m_currentProject.ModelControl.IsPolutantPeriod24Hour Then averagingTimes.Append("24hr,")
        If m_currentProject.ModelControl.IsPolutantPeriodMonth Then averagingTimes.Append("Month,")
        If m_currentProject.ModelControl.IsPolutantPeriod Then averagingTimes.Append("Period,")
        If m_currentProject.ModelControl.IsPolutantYear Then averagingTimes.Append("Year,")

        c_avtTimeLabel.Text = averagingTimes.ToString

        ' Only Elevated shows "Elevated". Any other terrain type is shown as "Flat".
        If m_currentProject.ModelControl.TerrainType = TerrainTypes.Elevated Then

            c_terrainLabel.Text = "Elevated"

        Else

            c_terrainLabel.Text = "Flat"

        End If

        c_stationNameLabel.Text = m_currentProject.Metfiles.SurfaceStationName

        c_stationYearLabel.Text = m_currentProject.Metfiles.SurfaceStationYear

        ' Any run period type other than RunAll shows the start and end dates in the current
        ' culture's short date format, joined by a hyphen.
        If m_currentProject.ModelSetup.RunPeriodType = RunPeriodType.RunAll Then

            c_periodLabel.Text = "All"

        Else

            c_periodLabel.Text = m_currentProject.ModelSetup.StartDate.ToShortDateString _
                & "-" & m_currentProject.ModelSetup.EndDate.ToShortDateString

        End If

        ' Each count makes its own pass over Sources, filtered by one source type. Groups are
        ' counted separately from SourceGroups.
        c_numPointLabel.Text = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Point).Count.ToString

        c_numAreaLabel.Text = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Area).Count.ToString

        c_numVolumeLabel.Text = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Volume).Count.ToString

        c_numOpenPitLabel.Text = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.OpenPit).Count.ToString

        c_numLineLabel.Text = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Line).Count.ToString

        c_numBLineLabel.Text = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.BLine).Count.ToString

        c_numGroupsLabel.Text = m_currentProject.SourceGroups.Count.ToString

        ' Building data counts as defined only when the project has a filename and a file named
        ' BPIPOutput.OUT exists in that file's directory. An unsaved project therefore always
        ' reports no buildings.
        Dim buildingsDefined As Boolean = False

        If Not m_currentProjectFilename Is Nothing Then

            Dim projectDirectory As String = Path.GetDirectoryName(m_currentProjectFilename)

            Dim bpipOutputFilename As String = Path.Combine(projectDirectory, "BPIPOutput.OUT")

            If File.Exists(bpipOutputFilename) Then buildingsDefined = True

        End If

        ' "Yes" needs both conditions: at least one point source with IncludeBuildingWakeEffect,
        ' and the BPIP output file found above. Cast(Of PointSource) requires every source typed
        ' Point to really be a PointSource, or the cast throws.
        If (m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Point).Cast(Of PointSource).Any(Function(s) s.IncludeBuildingWakeEffect)) And buildingsDefined Then

            c_bldWakeLabel.Text = "Yes"

        Else

            c_bldWakeLabel.Text = "No"

        End If

        Dim validGravitationalSettings As Boolean = True

        For Each s As Source In m_currentProject.Sources

            ' Every source's mass fractions must add up to 1, to the three decimals MASSFRAX is
            ' written with. For example, 0.6 + 0.3 + 0.1 passes but 0.6 + 0.3 fails. A source with
            ' no gravitational settings sums to 0 and fails as well. With no sources at all, the
            ' settings count as valid.
            If Math.Round(s.GravitationalSettings.Sum(Function(s1) s1.MassFraction), 3) <> 1 Then

                ' A single failing source makes the whole project invalid, so the loop stops at
                ' the first one.
                validGravitationalSettings = False

                Exit For

            End If

        Next

        ' PSD shows "Yes" only with valid mass fractions and at least one of: deposition output,
        ' wet depletion or dry depletion. For example, concentration output with dry depletion on
        ' and fractions 0.5 + 0.5 gives "Yes". Deposition output with one source summing to 0.9
        ' gives "No".
        If validGravitationalSettings And (m_currentProject.ModelControl.OutputType = ModelOutputType.Deposition Or
            m_currentProject.ModelControl.IsDepletionWet Or
            m_currentProject.ModelControl.IsDepletionDry) Then

            c_psdLabel.Text = "Yes"

        Else

            c_psdLabel.Text = "No"

        End If

        ' For each of the four grids, the labels are visible only while the grid is enabled, but
        ' their Text is refreshed either way. The count label joins the two axis line counts with
        ' a comma: X then Y for Cartesian grids, R then Theta for polar grids. For example, 10 and
        ' 12 lines give "10,12".
        c_regCartGridIdLabel.Visible = m_currentProject.ModelGrids.RegularCartesianGrid.IsEnabled
        c_regCartGridIdLabel.Text = m_currentProject.ModelGrids.RegularCartesianGrid.GridId
        c_numRegCartLabel.Visible = m_currentProject.ModelGrids.RegularCartesianGrid.IsEnabled
        c_numRegCartLabel.Text = m_currentProject.ModelGrids.RegularCartesianGrid.XAxis.NumberOfLines & "," & m_currentProject.ModelGrids.RegularCartesianGrid.YAxis.NumberOfLines

        c_regPolarGridIdLabel.Visible = m_currentProject.ModelGrids.RegularPolarGrid.IsEnabled
        c_regPolarGridIdLabel.Text = m_currentProject.ModelGrids.RegularPolarGrid.GridId
        c_numRegPolarLabel.Visible = m_currentProject.ModelGrids.RegularPolarGrid.IsEnabled
        c_numRegPolarLabel.Text = m_currentProject.ModelGrids.RegularPolarGrid.RAxis.NumberOfLines & "," & m_currentProject.ModelGrids.RegularPolarGrid.ThetaAxis.NumberOfLines

        c_irregCartGridIdLabel.Visible = m_currentProject.ModelGrids.IrregularCartesianGrid.IsEnabled
        c_irregCartGridIdLabel.Text = m_currentProject.ModelGrids.IrregularCartesianGrid.GridId
        c_numIrregCartLabel.Visible = m_currentProject.ModelGrids.IrregularCartesianGrid.IsEnabled
        c_numIrregCartLabel.Text = m_currentProject.ModelGrids.IrregularCartesianGrid.XAxis.NumberOfLines & "," & m_currentProject.ModelGrids.IrregularCartesianGrid.YAxis.NumberOfLines

        c_irregPolarGridIdLabel.Visible = m_currentProject.ModelGrids.IrregularPolarGrid.IsEnabled
        c_irregPolarGridIdLabel.Text = m_currentProject.ModelGrids.IrregularPolarGrid.GridId
        c_numIrregPolarLabel.Visible = m_currentProject.ModelGrids.IrregularPolarGrid.IsEnabled
        c_numIrregPolarLabel.Text = m_currentProject.ModelGrids.IrregularPolarGrid.RAxis.NumberOfLines & "," & m_currentProject.ModelGrids.IrregularPolarGrid.ThetaAxis.NumberOfLines

        ' The discrete receptor label counts entries in DiscreteGrids.
        c_numDRsLabel.Text = m_currentProject.DiscreteReceptors.DiscreteGrids.Count.ToString

    End Sub

    ''' <summary>
    ''' Bound to both the menu item and the toolbar button. buildingWakeIncluded is computed after
    ''' SaveOrReloadCurrentProject, so it reads the project as it stands after that call.
    ''' </summary>
    Private Overloads Sub PointToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PointToolStripMenuItem.Click, pointSourceToolStripButton.Click

        m_pointSourceForm.ShowDialog()

        SaveOrReloadCurrentProject(m_pointSourceForm.Result)

        Dim buildingWakeIncluded = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Point).Cast(Of PointSource).Any(Function(s) s.IncludeBuildingWakeEffect)

        If m_pointSourceForm.Result = FormResult.Ok Then

            ' An Ok result with any added, deleted, re-heighted or moved point source, while
            ' building wake is on, sends the user to the building dialog instead of the next-step
            ' prompt. No changes, or wake off, leads to the normal prompt.
            If (m_pointSourceForm.NewSourceAdded Or m_pointSourceForm.SourceDeleted Or m_pointSourceForm.SourceHeightChanged Or m_pointSourceForm.SourceCoordinatesChanged) And buildingWakeIncluded Then

                m_buildingForm.DeleteBpipFiles()

                MessageBox.Show("Point source(s) have changed. Run BPIP.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                BuildingInformationToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            Else

                PromptSourceFormNavigation(m_pointSourceForm, SourceTypes.Point)

            End If

        Else

            ' A dialog result other than Ok still leads to the next-step prompt.
            PromptSourceFormNavigation(m_pointSourceForm, SourceTypes.Point)

        End If

    End Sub

    ''' <summary>
    ''' Area, volume, open pit, line and buoyant line handlers all follow the same three steps as
    ''' the point handler, but without its building wake check.
    ''' </summary>
    Private Sub AreaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AreaToolStripMenuItem1.Click, areaSourceToolStripButton.Click

        m_areaSourceForm.ShowDialog()

        SaveOrReloadCurrentProject(m_areaSourceForm.Result)

        PromptSourceFormNavigation(m_areaSourceForm, SourceTypes.Area)

    End Sub

    Private Sub VolumeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VolumeToolStripMenuItem1.Click, volumeSourceToolStripButton.Click

        m_volumeSourceForm.ShowDialog()

        SaveOrReloadCurrentProject(m_volumeSourceForm.Result)

        PromptSourceFormNavigation(m_volumeSourceForm, SourceTypes.Volume)

    End Sub

    ''' <summary>
    ''' SourceTypes.OpenPit has no branch of its own in PromptSourceFormNavigation, so it gets the
    ''' final Else prompt.
    ''' </summary>
    Private Sub OpenPitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPitToolStripMenuItem1.Click, ToolStripButton3.Click

        m_openPitSourceForm.ShowDialog()

        SaveOrReloadCurrentProject(m_openPitSourceForm.Result)

        PromptSourceFormNavigation(m_openPitSourceForm, SourceTypes.OpenPit)

    End Sub

    ''' <summary>
    ''' Line sources also fall to the final Else prompt, which offers point, volume and area
    ''' sources.
    ''' </summary>
    Private Sub LineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineToolStripMenuItem.Click, ToolStripButton2.Click

        m_lineSourceForm.ShowDialog()

        SaveOrReloadCurrentProject(m_lineSourceForm.Result)

        PromptSourceFormNavigation(m_lineSourceForm, SourceTypes.Line)

    End Sub

    ''' <summary>
    ''' BLine sources share the final Else prompt with line and open pit sources.
    ''' </summary>
    Private Sub BLineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLineToolStripMenuItem.Click, LineToolStripButton.Click

        m_blineSourceForm.ShowDialog()

        SaveOrReloadCurrentProject(m_blineSourceForm.Result)

        PromptSourceFormNavigation(m_blineSourceForm, SourceTypes.BLine)

    End Sub

    ''' <summary>
    ''' Builds a six-button prompt whose labels depend on the source type. DialogBoxResult ButtonN
    ''' runs the handler named by the Nth label, so the label order and the If chain must be changed
    ''' together. Cancel, which is always last, and any unmatched result do nothing.
    ''' </summary>
    Private Sub PromptSourceFormNavigation(ByVal sourceForm As frmSO_BaseSource, ByVal sourceType As SourceTypes)

        Dim msgString As New Text.StringBuilder

        Dim buttons As New List(Of String)

        ' The grouping reminder appears only when the dialog added sources and at least one group
        ' already exists. With zero groups, only the question is shown.
        If sourceForm.NewSourceAdded And m_currentProject.SourceGroups.Count > 0 Then

            msgString.AppendLine("New source(s) have been added and should be assigned to a group.")

        End If

        msgString.AppendLine("What would you like to do next?")

        Dim prompt As New MsgBox(msgString.ToString, SequentialPrompt, MessageBoxIcon.Question)

        ' The building wake state matters only in the Point branch. There it decides whether
        ' "Include Building Wake Effect" takes the third button or "Add Line Sources" takes the
        ' fifth.
        Dim buildingWakeIncluded = m_currentProject.Sources.Where(Function(s) s.SourceType = SourceTypes.Point).Cast(Of PointSource).Any(Function(s) s.IncludeBuildingWakeEffect)

        If sourceType = SourceTypes.Point Then

            If buildingWakeIncluded Then

                buttons.Add("Group Sources")
                buttons.Add("Add Receptors")
                buttons.Add("Include Building Wake Effect")
                buttons.Add("Add Area Sources")
                buttons.Add("Add Volume Sources")
                buttons.Add("Cancel")

                prompt.SetButtons(buttons.ToArray)

                prompt.ShowDialog()

                ' Button3 here opens the building dialog. In the branch without building wake,
                ' Button3 means area sources instead.
                If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                    SourceGroupsToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                    ReceptorsToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                    BuildingInformationToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button4 Then

                    AreaToolStripMenuItem1_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button5 Then

                    VolumeToolStripMenuItem1_Click(Me, EventArgs.Empty)

                    Exit Sub

                End If

            Else

                buttons.Add("Group Sources")
                buttons.Add("Add Receptors")
                buttons.Add("Add Area Sources")
                buttons.Add("Add Volume Sources")
                buttons.Add("Add Line Sources")
                buttons.Add("Cancel")

                prompt.SetButtons(buttons.ToArray)

                prompt.ShowDialog()

                ' Without building wake, the buttons shift: Button3 area, Button4 volume, Button5
                ' line sources.
                If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                    SourceGroupsToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                    ReceptorsToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                    AreaToolStripMenuItem1_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button4 Then

                    VolumeToolStripMenuItem1_Click(Me, EventArgs.Empty)

                    Exit Sub

                ElseIf prompt.DialogBoxResult = DialogBoxResult.Button5 Then

                    LineToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                End If

            End If

        ElseIf sourceType = SourceTypes.Area Then

            ' The Area branch offers point, volume and line sources as buttons 3 to 5.
            buttons.Add("Group Sources")
            buttons.Add("Add Receptors")
            buttons.Add("Add Point Sources")
            buttons.Add("Add Volume Sources")
            buttons.Add("Add Line Sources")
            buttons.Add("Cancel")

            prompt.SetButtons(buttons.ToArray)

            prompt.ShowDialog()

            If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                SourceGroupsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                ReceptorsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                PointToolStripMenuItem_Click_1(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button4 Then

                VolumeToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button5 Then

                LineToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            End If

        ElseIf sourceType = SourceTypes.Volume Then

            ' The Volume branch offers point, area and line sources as buttons 3 to 5.
            buttons.Add("Group Sources")
            buttons.Add("Add Receptors")
            buttons.Add("Add Point Sources")
            buttons.Add("Add Area Sources")
            buttons.Add("Add Line Sources")
            buttons.Add("Cancel")

            prompt.SetButtons(buttons.ToArray)

            prompt.ShowDialog()

            If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                SourceGroupsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                ReceptorsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                PointToolStripMenuItem_Click_1(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button4 Then

                AreaToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button5 Then

                LineToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            End If

        Else

            ' The Else branch covers every remaining type, including OpenPit, Line and BLine. Here
            ' Button4 is volume and Button5 is area, the reverse of the order in the Point branch.
            buttons.Add("Group Sources")
            buttons.Add("Add Receptors")
            buttons.Add("Add Point Sources")
            buttons.Add("Add Volume Sources")
            buttons.Add("Add Area Sources")
            buttons.Add("Cancel")

            prompt.SetButtons(buttons.ToArray)

            prompt.ShowDialog()

            If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                SourceGroupsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                ReceptorsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                PointToolStripMenuItem_Click_1(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button4 Then

                VolumeToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button5 Then

                AreaToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            End If

        End If

    End Sub

    ''' <summary>
    ''' The source groups dialog has no next-step prompt, so a chain of prompts ends here.
    ''' </summary>
    Private Sub SourceGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceGroupsToolStripMenuItem.Click

        m_sourceGroupsForm.ShowDialog()

        SaveOrReloadCurrentProject(m_sourceGroupsForm.Result)

    End Sub

    Private Sub BuildingInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuildingInformationToolStripMenuItem.Click, buildingToolStripButton.Click

        ' When building definition is disabled, only the warning is shown: no dialog and no
        ' prompt.
        If m_currentProject.BuildingInfo.DisableBuildingDefinition Then

            MessageBox.Show("Cannot define building info when importing Generic AERMOD", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Else

            m_buildingForm.ShowDialog()

            ' The next-step prompt follows whatever the dialog's Result was, unlike the
            ' meteorology handler, which prompts only on Ok.
            SaveOrReloadCurrentProject(m_buildingForm.Result)

            Dim buttons As New List(Of String)

            Dim msgString As String = "What would you like to do next?"

            Dim prompt As New MsgBox(msgString, SequentialPrompt, MessageBoxIcon.Question)

            buttons.Add("Group Sources")
            buttons.Add("Add Receptors")
            buttons.Add("Add Point Sources")
            buttons.Add("Add Area Sources")
            buttons.Add("Add Volume Sources")
            buttons.Add("Cancel")

            prompt.SetButtons(buttons.ToArray)

            prompt.ShowDialog()

            If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                SourceGroupsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                ReceptorsToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                PointToolStripMenuItem_Click_1(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button4 Then

                AreaToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button5 Then

                VolumeToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            End If

        End If

    End Sub

    Private Sub ModelControlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModelControlToolStripMenuItem.Click, modelControlToolStripButton.Click

        m_modelControlForm.ShowDialog()

        SaveOrReloadCurrentProject(m_modelControlForm.Result)

        ' The terrain processing menu is enabled unless terrain is Flat. This is set after
        ' SaveOrReloadCurrentProject, whatever the dialog result was.
        If m_currentProject.ModelControl.TerrainType = TerrainTypes.Flat Then

            TerrainProcessingToolStripMenuItem.Enabled = False

        Else

            TerrainProcessingToolStripMenuItem.Enabled = True

        End If

        ' Only an Ok result continues. Changed averaging times go to the output dialog first, and
        ' the meteorology question is then skipped. Otherwise the user gets a Yes/No offer to open
        ' meteorology.
        If m_modelControlForm.Result = FormResult.Ok Then

            If m_modelControlForm.AveragingTimesChanged Then

                OutputToolStripMenuItem_Click(Me, EventArgs.Empty)

                Exit Sub

            Else

                If MessageBox.Show("Would you like to import/input Metfiles?", SequentialPrompt, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

                    MeteorologyToolStripMenuItem_Click(Me, EventArgs.Empty)

                    Exit Sub

                End If

            End If

        End If

    End Sub

    Private Sub ReceptorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceptorsToolStripMenuItem.Click, receptorsToolStripButton.Click

        m_gridForm.ShowDialog()

        ' ChangeAddressOnClose is read before SaveOrReloadCurrentProject runs, so the value used
        ' is the one the grid form set, whatever that call does.
        Dim changeAddressOnClose As Boolean = m_gridForm.ChangeAddressOnClose

        SaveOrReloadCurrentProject(m_gridForm.Result)

        If changeAddressOnClose Then

            ' When the grid form asks for it, the domain handler runs after the project step.
            myDomainToolStrip_Click(Me, EventArgs.Empty)

        End If

    End Sub

    Private Sub MeteorologyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeteorologyToolStripMenuItem.Click, metToolStripButton.Click

        m_metFilesForm.ShowDialog()

        SaveOrReloadCurrentProject(m_metFilesForm.Result)

        ' The next-step prompt appears only on an Ok result. Its three buttons map to point, area
        ' and volume sources, and Cancel or any other result ends the chain.
        If m_metFilesForm.Result = FormResult.Ok Then

            Dim msgString As String = "What would you like to do next?"

            Dim prompt As New MsgBox(msgString, SequentialPrompt, MessageBoxIcon.Question)

            Dim buttons As New List(Of String)

            buttons.Add("Add Point Sources")
            buttons.Add("Add Area Sources")
            buttons.Add("Add Volume Sources")
            buttons.Add("Cancel")

            prompt.SetButtons(buttons.ToArray)

            prompt.ShowDialog()

            If prompt.DialogBoxResult = DialogBoxResult.Button1 Then

                PointToolStripMenuItem_Click_1(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button2 Then

                AreaToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            ElseIf prompt.DialogBoxResult = DialogBoxResult.Button3 Then

                VolumeToolStripMenuItem1_Click(Me, EventArgs.Empty)

                Exit Sub

            Else

                Exit Sub

            End If

        End If

    End Sub

    ''' <summary>
    ''' The output dialog has no next-step prompt. It is also reached from model control when
    ''' averaging times change.
    ''' </summary>
    Private Sub OutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputToolStripMenuItem.Click, outputToolStripButton.Click

        m_outputForm.ShowDialog()

        SaveOrReloadCurrentProject(m_outputForm.Result)

    End Sub


End Class
