' Holds the fields of the main talriRel window, a Windows Forms form split across partial class
' files and marked as designer-generated. The WithEvents fields are its toolbar buttons, menu
' items, status-bar label and summary-panel labels, so any method elsewhere in the class with a
' matching Handles clause receives their events. The private fields hold the loaded AusModProject,
' its file name, and one slot per child editor form that the main window opens. All of these start
' as Nothing (numbers as 0) until other members of the partial class assign them.
Imports DataModel
Imports InputGenerator
Imports Utilities

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class talriRel
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Toolbar buttons for each editing area (sources, buildings, receptors, terrain, output, run).
    ''' Because they are WithEvents, assigning a new button instance moves any Handles-bound click
    ''' handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Friend WithEvents pointSourceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents areaSourceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents volumeSourceToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents buildingToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents receptorsToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents terrainToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents outputToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents runAermodToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The View menu and its two items, which belong with the toolbar and status bar they are named
    ''' after.
    ''' </summary>
    Friend WithEvents ViewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Status-bar label, presumably for the open project; the field pairs naturally with
    ''' m_currentProjectFilename below.
    ''' </summary>
    Friend WithEvents currentProjectLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents expiryText As System.Windows.Forms.Label
    Friend WithEvents RegistrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myDomainToolStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SrcGroupsToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenPitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents plotOutputToolstripBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents helpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDomain As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The summary group box. Labels with the c_ prefix are the value cells, and the plain LabelN
    ''' fields next to them are their captions.
    ''' </summary>
    Friend WithEvents c_summaryPanel As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The c_ labels from here to c_terrainLabel show the current project's pollutant, averaging
    ''' time, background, met station, period and terrain settings as text.
    ''' </summary>
    Friend WithEvents c_concDepoLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents c_periodLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents c_stationYearLabel As System.Windows.Forms.Label
    Friend WithEvents label20 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents c_stationNameLabel As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents c_avtTimeLabel As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents c_bgrLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents c_pollutantIDLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' Receptor summary cells. Each grid kind (regular or irregular, Cartesian or polar) has one ID
    ''' label and one count label, plus a separate total for discrete receptors.
    ''' </summary>
    Friend WithEvents c_numDRsLabel As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents c_regCartGridIdLabel As System.Windows.Forms.Label
    Friend WithEvents c_regPolarGridIdLabel As System.Windows.Forms.Label
    Friend WithEvents c_irregCartGridIdLabel As System.Windows.Forms.Label
    Friend WithEvents c_irregPolarGridIdLabel As System.Windows.Forms.Label
    Friend WithEvents c_numRegCartLabel As System.Windows.Forms.Label
    Friend WithEvents c_numRegPolarLabel As System.Windows.Forms.Label
    Friend WithEvents c_numIrregCartLabel As System.Windows.Forms.Label
    Friend WithEvents c_numIrregPolarLabel As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents c_terrainLabel As System.Windows.Forms.Label
    Friend WithEvents label24 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    ''' <summary>
    ''' LinkLabel controls raise LinkClicked, and any handler for it lives in another part of this
    ''' partial class.
    ''' </summary>
    Friend WithEvents emailLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents websiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Utilities menu and its three items, each named after an add-on tool launched from the
    ''' main window.
    ''' </summary>
    Friend WithEvents UtilitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NorvaTecPOSTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NorvaTecMapToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NorvaTecWindRosesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Version text labels; their text is set outside this declaration block.
    ''' </summary>
    Friend WithEvents aermodVersionLabel As System.Windows.Forms.Label
    Friend WithEvents viewReceptorsBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents c_bldWakeLabel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' Source counts per type shown in the summary. Line and buoyant-line sources have their own
    ''' labels further down (c_numLineLabel, c_numBLineLabel).
    ''' </summary>
    Friend WithEvents c_numPointLabel As System.Windows.Forms.Label
    Friend WithEvents c_numAreaLabel As System.Windows.Forms.Label
    Friend WithEvents c_numVolumeLabel As System.Windows.Forms.Label
    Friend WithEvents c_numOpenPitLabel As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents c_psdLabel As System.Windows.Forms.Label
    Friend WithEvents c_numGroupsLabel As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents c_numLineLabel As System.Windows.Forms.Label
    Friend WithEvents LineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BLineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ausmodVersionLabel As System.Windows.Forms.Label
    Friend WithEvents c_numBLineLabel As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PlotTerrainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A Public Const is compiled into any referencing code as a literal value, so those callers
    ''' see a change here only after they are rebuilt.
    ''' </summary>
    Public Const SequentialPrompt As String = "talriRel - Sequential Input"
    ''' <summary>
    ''' A plain Integer, so it starts at 0 until a member of the class changes it.
    ''' </summary>
    Private m_ChildFormNumber As Integer

    ''' <summary>
    ''' The project being edited. It stays Nothing until one is created or loaded, so code that
    ''' reads it must handle that case.
    ''' </summary>
    Private m_currentProject As AusModProject
    ''' <summary>
    ''' File name belonging to m_currentProject. The two fields are separate, so code that replaces
    ''' the project must keep both in step.
    ''' </summary>
    Private m_currentProjectFilename As String

    ''' <summary>
    ''' Cached child editor forms, one field per form type. Each is Nothing until first assigned, so
    ''' reusing one means checking for Nothing and for a disposed form before showing it again.
    ''' </summary>
    Private m_sourceGroupsForm As frmSGroups
    Private m_pointSourceForm As frmSO_Point
    Private m_volumeSourceForm As frmSO_Vol
    Private m_areaSourceForm As frmSO_Area
    Private m_openPitSourceForm As frmSO_OpenPit
    Private m_lineSourceForm As frmSO_Line
    Private m_blineSourceForm As frmSO_BLine
    Private m_modelControlForm As frmCO
    Private m_gridForm As frmRE_Grids
    Private m_metFilesForm As frmME
    Private m_outputForm As frmOU
    Private m_buildingForm As frmSO_BldInfo
    Private m_runForm As frmRUN
    ''' <summary>
    ''' A second run form type, held apart from m_runForm so that each kind of run keeps its own
    ''' window instance.
    ''' </summary>
    Private m_runAusplumeForm As frmRUNAusplume
    Private m_viewPlotFilesForm As frmPlotFiles
    ''' <summary>
    ''' m_terrainForm and m_domainForm share the frmTerrain type but are separate references, so
    ''' each can hold its own instance.
    ''' </summary>
    Private m_terrainForm As frmTerrain
    Private m_domainForm As frmTerrain

End Class
