' On load, the main MDI form checks the licence until a valid, unexpired registration is read,
' then creates an empty project, builds every project-dependent child form around it and opens the
' start dialog. Each time the start dialog returns Ok, the shared m_currentProject and
' m_currentProjectFilename are replaced, and RecreateForms must run afterwards so the child forms
' hold the new project rather than the old one. Project flags then decide whether the meteorology
' or domain form opens first, and a prompt can open the model control form.
Option Explicit On
Option Strict On
Option Infer On

Imports Utilities
Imports InputGenerator
Imports DataModel

Imports System.Data.OleDb
Imports System.IO
Imports DataModel.AusModProject
Imports DataModel.SourceGroup
Imports ZedGraph
Imports System.Xml.Serialization
Imports Google.Api.Maps.Service
Imports Google.KML


Partial Public Class talriRel
    Inherits System.Windows.Forms.Form


    Private Sub talriRel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This call blocks until the registration check succeeds, and its Boolean result is
        ' ignored.
        CheckRegistration()

        'Create empty project
        m_currentProject = New DataModel.AusModProject()

        'Recreate all the forms that have a dependency to the model in the project.
        RecreateForms()

        'Just call the event handler for starting a page project
        StartToolStripMenuItem_Click(StartToolStripMenuItem, System.EventArgs.Empty)
    End Sub

    Public Function CheckRegistration() As Boolean
        Dim myRegistration As Registration
        ' The loop is left only through Exit Do, when the serial is valid and the expiry has not
        ' passed; otherwise the registration dialog is shown and the registration is read again.
        Do
            myRegistration = DataModel.Registration.ReadRegistration()

            ' Or evaluates both sides, so the expiry is always parsed; GetExpiry's value must
            ' convert to a date string that Date.Parse accepts, or an exception is thrown.
            If frmRegistration.IsSerialValid(myRegistration) = False Or Date.Parse(CStr(myRegistration.GetExpiry())) < Date.Now Then

                ' The expiry message appears only for a valid but expired serial; an invalid
                ' serial goes straight to the dialog.
                If frmRegistration.IsSerialValid(myRegistration) = True And Date.Parse(CStr(myRegistration.GetExpiry())) < Date.Now Then
                    'Tell user the licence is out of date
                    MessageBox.Show("Registration has expired. Contact norvaTec Consultancy to obtain a new licence key.", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                End If

                Dim frm As New frmRegistration
                frm.ExitOnCancel = True
                frm.ShowDialog()
            Else
                'Display the licensee name and expiry
                LicenceText.Text = "Licensed to " & myRegistration.Name
                ' For example, an expiry 10.4 days ahead gives TotalDays 10.4, which "N0" shows as
                ' "10"; less than half a day left shows "0 day(s)".
                Dim NoDays As TimeSpan = Date.Parse(CStr(myRegistration.GetExpiry())) - Date.Now
                expiryText.Text = "Expires in " & NoDays.TotalDays.ToString("N0") & " day(s)"

                Exit Do
            End If
        Loop
        ' Reaching this line requires the Exit Do branch, so the function always returns True.
        Return True
    End Function

    Private Sub RegistrationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistrationToolStripMenuItem.Click
        Dim frm As New frmRegistration
        ' ExitOnCancel is False for this manual entry, unlike the True used inside the
        ' CheckRegistration loop.
        frm.ExitOnCancel = False
        frm.ShowDialog()
        ' Re-reads the registration to refresh the licence labels; if it is now invalid or
        ' expired, the check loop reopens the dialog.
        CheckRegistration()
    End Sub


    ''' <summary>
    ''' Create a new utility form
    ''' </summary>
    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewWindowToolStripMenuItem.Click
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me
        ' The counter is never reset here, so window titles keep rising across the session.
        m_ChildFormNumber += 1
        ChildForm.Text = "Window " & m_ChildFormNumber
        ChildForm.Show()
    End Sub

    ''' <summary>
    ''' Display the start form
    ''' </summary>
    Private Sub StartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartToolStripMenuItem.Click, startToolStripButton.Click
        Dim startForm As New frmStart()
        startForm.ShowDialog()

        ' Any result other than Ok leaves the current project and forms unchanged.
        If startForm.Result = FormResult.Ok Then
            'Refresh the current project using associated xml file

            m_currentProject = startForm.CurrentProject
            'Store the project filename
            m_currentProjectFilename = startForm.CurrentProjectFilename
            'Display the project filename in the status bar
            currentProjectLabel.Text = m_currentProjectFilename
            'Make sure all forms have access to the current version of the current project 
            RecreateForms()

            'Call each form that needs to be started apart from CO
            If m_currentProject.ShowMetFormOnStart Then
                ' The meteorology check runs before the domain check, so only one of the two forms
                ' opens on start.
                MessageBox.Show("Reload metfiles", "talriRel", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                MeteorologyToolStripMenuItem_Click(Me, System.EventArgs.Empty)
                ' Clearing the flag after opening means a later start does not open the form
                ' again; Exit Sub skips the model control prompt.
                m_currentProject.ShowMetFormOnStart = False
                Exit Sub
            ElseIf m_currentProject.ShowDomainFormOnStart Then
                ' Unlike the meteorology branch, this one falls through to the model control
                ' prompt.
                myDomainToolStrip_Click(Me, System.EventArgs.Empty)
                m_currentProject.ShowDomainFormOnStart = False
            End If

            If MessageBox.Show("Would you like to load the model control form?", SequentialPrompt, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ModelControlToolStripMenuItem_Click(Me, System.EventArgs.Empty)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Disable all model grids
    ''' </summary>
    Private Sub DisableGrids()
        ' All four grid types are switched off together.
        m_currentProject.ModelGrids.IrregularCartesianGrid.IsEnabled = False
        m_currentProject.ModelGrids.IrregularPolarGrid.IsEnabled = False
        m_currentProject.ModelGrids.RegularCartesianGrid.IsEnabled = False
        m_currentProject.ModelGrids.RegularPolarGrid.IsEnabled = False

    End Sub

#Region "Forms"

    ''' <summary>
    ''' Recreate all forms but retain references the current project
    ''' </summary>
    Private Sub RecreateForms()
        ' Each form is constructed again with the current project and filename, so this must
        ' follow every replacement of m_currentProject.
        m_pointSourceForm = New frmSO_Point(m_currentProject, m_currentProjectFilename)
        m_volumeSourceForm = New frmSO_Vol(m_currentProject, m_currentProjectFilename)
        m_areaSourceForm = New frmSO_Area(m_currentProject, m_currentProjectFilename)
        m_openPitSourceForm = New frmSO_OpenPit(m_currentProject, m_currentProjectFilename)
        m_lineSourceForm = New frmSO_Line(m_currentProject, m_currentProjectFilename)
        m_blineSourceForm = New frmSO_BLine(m_currentProject, m_currentProjectFilename)
        m_buildingForm = New frmSO_BldInfo(m_currentProject, m_currentProjectFilename)
        m_sourceGroupsForm = New frmSGroups(m_currentProject)
        m_modelControlForm = New frmCO(m_currentProject, m_currentProjectFilename)
        m_gridForm = New frmRE_Grids(m_currentProject, m_currentProjectFilename)
        m_metFilesForm = New frmME(m_currentProject, m_currentProjectFilename)
        m_outputForm = New frmOU(m_currentProject)
        m_runForm = New frmRUN(m_currentProject, m_currentProjectFilename)
        m_runAusplumeForm = New frmRUNAusplume(m_currentProject, m_currentProjectFilename)
        m_viewPlotFilesForm = New frmPlotFiles(m_currentProject, m_currentProjectFilename)
        ' The same terrain form class is built twice, differing only in the third constructor
        ' argument, True for the domain form and False for the terrain form.
        m_domainForm = New frmTerrain(m_currentProject, m_currentProjectFilename, True)
        m_terrainForm = New frmTerrain(m_currentProject, m_currentProjectFilename, False)
        ' Runs after all forms are rebuilt, so the summary reflects the current project.
        PopulateSimulationSummaryPanel()
    End Sub

#End Region

End Class
