' Part of the main MDI form. Menu and toolbar handlers show the model-run, domain, terrain and
' plot dialogs held in form fields. They open output files in Notepad, start external tools at
' fixed install paths, and arrange child windows. After the domain and terrain dialogs,
' SaveOrReloadCurrentProject either saves m_currentProject to its file or reloads it from disk and
' rebuilds the forms, keeping the in-memory project and the GUI in step. Several handlers reuse
' others by calling them directly with the same or empty event arguments.
Imports System.IO
Imports DataModel
Imports InputGenerator
Imports Utilities
Imports System.Xml

Partial Public Class talriRel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Once the modal run dialog closes, its ExitOption picks a follow-up. Plot goes through the
    ''' plot handler and its grid check, Top100 opens the rank-file picker, and any other option
    ''' does nothing.
    ''' </summary>
    Private Sub AERMODToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles runAermodToolStripButton.Click, AERMODToolStripMenuItem.Click
        m_runForm.ShowDialog()

        If m_runForm.ExitOption = RunFormExitOption.Plot Then
            PlotOutputToolStripMenuItem_Click(sender, e)
        ElseIf m_runForm.ExitOption = RunFormExitOption.Top100 Then
            Top100ToolStripMenuItem_Click(sender, e)
        End If

    End Sub

    Private Sub AUSPLUMEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AUSPLUMEToolStripMenuItem.Click
        m_runAusplumeForm.ShowDialog()

        ' Ignore the exit option, just allow the user 
        ' to view output if they wish
    End Sub

    ''' <summary>
    ''' Starts in the project file's folder and opens the chosen file in Notepad. Any dialog result
    ''' other than Cancel counts as a choice.
    ''' </summary>
    Private Sub PlotFliesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotFliesToolStripMenuItem.Click

        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.Title = "View Plot Files"
        fd.Filter = "Plot files (*.plt)|*.plt|All files (*.*)|*.*"
        fd.FilterIndex = 0
        fd.InitialDirectory = Path.GetDirectoryName(m_currentProjectFilename)

        If fd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Process.Start("notepad.exe", fd.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the plot-file viewer, filtered to .rnk files. Also reached from the run
    ''' dialog's Top100 exit option.
    ''' </summary>
    Private Sub Top100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Top100ToolStripMenuItem.Click, ToolStripButton1.Click

        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.Title = "View Top 100 Files"
        fd.Filter = "Top100 files (*.rnk)|*.rnk|All files (*.*)|*.*"
        fd.FilterIndex = 0
        fd.InitialDirectory = Path.GetDirectoryName(m_currentProjectFilename)

        If fd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Process.Start("notepad.exe", fd.FileName)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern with no type filter and no title.
    ''' </summary>
    Private Sub OtherToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OtherToolStripMenuItem.Click

        Dim fd As OpenFileDialog = New OpenFileDialog()
        fd.Filter = "All files (*.*)|*.*"
        fd.FilterIndex = 0
        fd.InitialDirectory = Path.GetDirectoryName(m_currentProjectFilename)

        If fd.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Process.Start("notepad.exe", fd.FileName)
        End If

    End Sub

    Private Sub PlotOutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotOutputToolStripMenuItem.Click, plotOutputToolstripBtn.Click

        ' At least one of the four grid kinds must be enabled. Otherwise an error is shown and the
        ' plot dialog is never opened.
        If Not (m_currentProject.ModelGrids.IrregularCartesianGrid.IsEnabled Or m_currentProject.ModelGrids.RegularCartesianGrid.IsEnabled Or m_currentProject.ModelGrids.IrregularPolarGrid.IsEnabled Or m_currentProject.ModelGrids.RegularPolarGrid.IsEnabled) Then
            MessageBox.Show("No grid defined.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        m_viewPlotFilesForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Saves or reloads first, so a new terrain form built on Ok sees the domain just saved.
    ''' </summary>
    Private Sub myDomainToolStrip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDomain.Click, myDomainToolStrip.Click
        m_domainForm.ShowDialog()

        SaveOrReloadCurrentProject(m_domainForm.Result)

        If m_domainForm.Result = FormResult.Ok Then
            ' Replaces the terrain form so its next showing is built from the updated project and
            ' filename.
            m_terrainForm = New frmTerrain(m_currentProject, m_currentProjectFilename, False)
        End If
    End Sub

    Private Sub TerrainProcessingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TerrainProcessingToolStripMenuItem.Click
        ' On Ok with the update-bases box ticked, the building form is rebuilt from the saved
        ' project and then shown through its own menu handler.
        m_terrainForm.ShowDialog()
        SaveOrReloadCurrentProject(m_terrainForm.Result)

        If m_terrainForm.Result = FormResult.Ok Then
            If m_terrainForm.updateBuildingBaseCheckbox.Checked Then
                ' Triggered the same way that the building information screen is triggered, on a
                ' form rebuilt to show the updated bases.
                m_buildingForm = New frmSO_BldInfo(m_currentProject, m_currentProjectFilename)
                BuildingInformationToolStripMenuItem_Click(Me, EventArgs.Empty)
            End If
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shown modelessly through the form's default instance, so the main window stays usable.
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Does nothing when no project file is set. In that case dialog edits are neither written nor
    ''' discarded.
    ''' </summary>
    Private Sub SaveOrReloadCurrentProject(ByVal result As FormResult)
        If Not String.IsNullOrEmpty(m_currentProjectFilename) Then
            If result = FormResult.Ok Then
                ' Ok writes the project to disk and refreshes the summary panel from it.
                ProjectFactory.SaveProject(m_currentProject, m_currentProjectFilename)
                PopulateSimulationSummaryPanel()

            Else
                'Load project filename, not all forms need reloading
                'However it is easier and safer to ensure that the gui represents the model
                m_currentProject = ProjectFactory.LoadProject(m_currentProjectFilename)
                ' Any non-Ok result replaces m_currentProject with the copy on disk, dropping
                ' edits the dialog made in memory.
                RecreateForms()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Toolbar buttons here reuse the menu handlers, so both paths behave the same.
    ''' </summary>
    Private Sub SrcGroupsToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrcGroupsToolStripButton.Click
        SourceGroupsToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub terrainToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles terrainToolStripButton.Click
        TerrainProcessingToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBarToolStripMenuItem.Click
        ' Both bars follow their menu item's Checked state instead of toggling independently.
        ToolStrip.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' MdiChildren returns an array, so closing children inside the loop does not disturb the
        ' iteration.
        For Each rChildForm As Form In Me.MdiChildren
            rChildForm.Close()
        Next
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F1 anywhere on the form opens the overview help topic, whichever control has focus.
    ''' </summary>
    Private Sub talriRel_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        helpMenuItem_Click(Me, EventArgs.Empty)
    End Sub

    Private Sub helpMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles helpMenuItem.Click
        ContextSensitiveHelp.ShowHelp(HelpId.Overview, Me)
    End Sub

    Private Sub NorvaTecPOSTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NorvaTecPOSTToolStripMenuItem.Click
        ' The tool is started only if its executable exists at this fixed path. Otherwise an error
        ' names the path.
        Dim exePath As String = "C:\\norvaTec\\norvaTecPost\\norvaTecPost.exe"

        If File.Exists(exePath) Then
            Process.Start(exePath)
        Else
            MessageBox.Show("norvaTecPost is not installed at the expected location: " & exePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub NorvaTecMapToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NorvaTecMapToolStripMenuItem.Click
        Dim exePath As String = "C:\\norvaTec\\norvaTecMap\\norvaTecMap.exe"
        ' Three space-separated quoted arguments are built. The first is an XML file beside the
        ' project file, named from its base name plus a fixed suffix. The second is the domain's
        ' address, state and country joined by spaces. The third is a zoom level of "1".
        Dim filename As String = """" & Path.Combine(Path.GetDirectoryName(m_currentProjectFilename), _
                                                     Path.GetFileNameWithoutExtension(m_currentProjectFilename) & "_norvaTecMap.xml") & """"

        Dim address As String = """" & m_currentProject.DomainInfo.Address & " " & m_currentProject.DomainInfo.State & " " & m_currentProject.DomainInfo.Country & """"

        Dim zoomLevel As String = """1"""

        Dim arguments As String
        arguments = filename & " " & address & " " & zoomLevel
        ' The arguments are built before this check, but they are passed only if the executable
        ' exists at the fixed path.
        If File.Exists(exePath) Then
            Process.Start(exePath, arguments)
        Else
            MessageBox.Show("norvaTecMap is not installed at the expected location: " & exePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub NorvaTecWindRosesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NorvaTecWindRosesToolStripMenuItem.Click
        ' Started without arguments, guarded by the same existence check and error message as the
        ' other external tools.
        Dim exePath As String = "C:\\norvaTec\\norvaTecWindRoses\\norvaTecWindRoses.exe"

        If File.Exists(exePath) Then
            Process.Start(exePath)
        Else
            MessageBox.Show("norvaTecWindRoses is not installed at the expected location: " & exePath, "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub viewReceptorsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewReceptorsBtn.Click
        ' The run form owns the discrete-receptor view, so this button just delegates to it.
        m_runForm.ViewDiscreteReceptors()
    End Sub

    Private Sub PlotTerrainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlotTerrainToolStripMenuItem.Click
        ' Unlike the field-held dialogs, this form is created fresh on each use and disposed once
        ' its modal session ends.
        Dim plotTerrainForm = New frmPlotTerrain()
        plotTerrainForm.ShowDialog()
        plotTerrainForm.Dispose()

    End Sub


    Private Sub websiteLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles websiteLink.LinkClicked
        ' Hands the fixed web address to the shell, which opens it with the default handler.
        Process.Start("http://www.dispersion-software.example")
    End Sub

    Private Sub emailLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles emailLink.LinkClicked

        Dim p As New System.Diagnostics.Process
        ' The mailto string fills in a subject and an empty body for the default mail client.
        p.StartInfo.FileName = "mailto:support@dispersion-software.example?subject=Request AUSMOD Update&body="
        p.Start()

    End Sub

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        ' Both exit menu items simply close the main form.
        Me.Close()
    End Sub

End Class
