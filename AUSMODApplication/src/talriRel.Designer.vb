Partial Class talriRel
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(talriRel))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.StartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.myDomainToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModelControlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeteorologyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SourcesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AreaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VolumeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenPitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BLineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtherToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuildingInformationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SourceGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceptorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TerrainProcessingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AERMODToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AUSPLUMEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Top100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotFliesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OtherToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotOutputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilitiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NorvaTecPOSTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NorvaTecMapToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NorvaTecWindRosesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlotTerrainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.helpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.startToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnDomain = New System.Windows.Forms.ToolStripButton()
        Me.modelControlToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.metToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.pointSourceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.areaSourceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.volumeSourceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.LineToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.buildingToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SrcGroupsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.receptorsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.terrainToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.outputToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.runAermodToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.plotOutputToolstripBtn = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.viewReceptorsBtn = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.currentProjectLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.LicenceText = New System.Windows.Forms.Label()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.expiryText = New System.Windows.Forms.Label()
        Me.c_summaryPanel = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.c_numDRsLabel = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.c_regCartGridIdLabel = New System.Windows.Forms.Label()
        Me.c_regPolarGridIdLabel = New System.Windows.Forms.Label()
        Me.c_irregCartGridIdLabel = New System.Windows.Forms.Label()
        Me.c_irregPolarGridIdLabel = New System.Windows.Forms.Label()
        Me.c_numRegCartLabel = New System.Windows.Forms.Label()
        Me.c_numRegPolarLabel = New System.Windows.Forms.Label()
        Me.c_numIrregCartLabel = New System.Windows.Forms.Label()
        Me.c_numIrregPolarLabel = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.c_numBLineLabel = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.c_numLineLabel = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.c_bldWakeLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.c_numPointLabel = New System.Windows.Forms.Label()
        Me.c_numAreaLabel = New System.Windows.Forms.Label()
        Me.c_numVolumeLabel = New System.Windows.Forms.Label()
        Me.c_numOpenPitLabel = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.c_psdLabel = New System.Windows.Forms.Label()
        Me.c_numGroupsLabel = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.c_periodLabel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.c_stationYearLabel = New System.Windows.Forms.Label()
        Me.label20 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.c_stationNameLabel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.c_avtTimeLabel = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.c_terrainLabel = New System.Windows.Forms.Label()
        Me.label24 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.c_bgrLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.c_pollutantIDLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.c_concDepoLabel = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.aermodVersionLabel = New System.Windows.Forms.Label()
        Me.ausmodVersionLabel = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.emailLink = New System.Windows.Forms.LinkLabel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.websiteLink = New System.Windows.Forms.LinkLabel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.c_summaryPanel.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartToolStripMenuItem, Me.myDomainToolStrip, Me.ModelControlToolStripMenuItem, Me.MeteorologyToolStripMenuItem, Me.SourcesToolStripMenuItem, Me.ReceptorsToolStripMenuItem, Me.TerrainProcessingToolStripMenuItem, Me.OutputToolStripMenuItem, Me.RunToolStripMenuItem, Me.ToolsMenu, Me.ViewMenu, Me.UtilitiesToolStripMenuItem, Me.HelpMenu, Me.WindowsMenu, Me.ExitToolStripMenuItem1})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Padding = New System.Windows.Forms.Padding(9, 2, 0, 2)
        Me.MenuStrip.Size = New System.Drawing.Size(1332, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'StartToolStripMenuItem
        '
        Me.StartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.StartToolStripMenuItem.Name = "StartToolStripMenuItem"
        Me.StartToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.StartToolStripMenuItem.Text = "&Start"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'myDomainToolStrip
        '
        Me.myDomainToolStrip.Name = "myDomainToolStrip"
        Me.myDomainToolStrip.Size = New System.Drawing.Size(81, 20)
        Me.myDomainToolStrip.Text = "My Domain"
        '
        'ModelControlToolStripMenuItem
        '
        Me.ModelControlToolStripMenuItem.Name = "ModelControlToolStripMenuItem"
        Me.ModelControlToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.ModelControlToolStripMenuItem.Text = "Model Control"
        '
        'MeteorologyToolStripMenuItem
        '
        Me.MeteorologyToolStripMenuItem.Name = "MeteorologyToolStripMenuItem"
        Me.MeteorologyToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.MeteorologyToolStripMenuItem.Text = "Meteorology"
        '
        'SourcesToolStripMenuItem
        '
        Me.SourcesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaToolStripMenuItem, Me.BuildingInformationToolStripMenuItem, Me.SourceGroupsToolStripMenuItem})
        Me.SourcesToolStripMenuItem.Name = "SourcesToolStripMenuItem"
        Me.SourcesToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.SourcesToolStripMenuItem.Text = "Sources"
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PointToolStripMenuItem, Me.AreaToolStripMenuItem1, Me.VolumeToolStripMenuItem1, Me.OpenPitToolStripMenuItem1, Me.LineToolStripMenuItem, Me.BLineToolStripMenuItem, Me.OtherToolStripMenuItem1})
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AreaToolStripMenuItem.Text = "Source Information"
        '
        'PointToolStripMenuItem
        '
        Me.PointToolStripMenuItem.Name = "PointToolStripMenuItem"
        Me.PointToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.PointToolStripMenuItem.Text = "Point"
        '
        'AreaToolStripMenuItem1
        '
        Me.AreaToolStripMenuItem1.Name = "AreaToolStripMenuItem1"
        Me.AreaToolStripMenuItem1.Size = New System.Drawing.Size(120, 22)
        Me.AreaToolStripMenuItem1.Text = "Area"
        '
        'VolumeToolStripMenuItem1
        '
        Me.VolumeToolStripMenuItem1.Name = "VolumeToolStripMenuItem1"
        Me.VolumeToolStripMenuItem1.Size = New System.Drawing.Size(120, 22)
        Me.VolumeToolStripMenuItem1.Text = "Volume"
        '
        'OpenPitToolStripMenuItem1
        '
        Me.OpenPitToolStripMenuItem1.Name = "OpenPitToolStripMenuItem1"
        Me.OpenPitToolStripMenuItem1.Size = New System.Drawing.Size(120, 22)
        Me.OpenPitToolStripMenuItem1.Text = "Open Pit"
        '
        'LineToolStripMenuItem
        '
        Me.LineToolStripMenuItem.Name = "LineToolStripMenuItem"
        Me.LineToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.LineToolStripMenuItem.Text = "Line"
        '
        'BLineToolStripMenuItem
        '
        Me.BLineToolStripMenuItem.Name = "BLineToolStripMenuItem"
        Me.BLineToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BLineToolStripMenuItem.Text = "BLine"
        '
        'OtherToolStripMenuItem1
        '
        Me.OtherToolStripMenuItem1.Name = "OtherToolStripMenuItem1"
        Me.OtherToolStripMenuItem1.Size = New System.Drawing.Size(120, 22)
        Me.OtherToolStripMenuItem1.Text = "Other"
        '
        'BuildingInformationToolStripMenuItem
        '
        Me.BuildingInformationToolStripMenuItem.Name = "BuildingInformationToolStripMenuItem"
        Me.BuildingInformationToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.BuildingInformationToolStripMenuItem.Text = "Building Information"
        '
        'SourceGroupsToolStripMenuItem
        '
        Me.SourceGroupsToolStripMenuItem.Name = "SourceGroupsToolStripMenuItem"
        Me.SourceGroupsToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SourceGroupsToolStripMenuItem.Text = "Source Groups"
        '
        'ReceptorsToolStripMenuItem
        '
        Me.ReceptorsToolStripMenuItem.Name = "ReceptorsToolStripMenuItem"
        Me.ReceptorsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ReceptorsToolStripMenuItem.Text = "Receptors"
        '
        'TerrainProcessingToolStripMenuItem
        '
        Me.TerrainProcessingToolStripMenuItem.Name = "TerrainProcessingToolStripMenuItem"
        Me.TerrainProcessingToolStripMenuItem.Size = New System.Drawing.Size(116, 20)
        Me.TerrainProcessingToolStripMenuItem.Text = "Terrain Processing"
        '
        'OutputToolStripMenuItem
        '
        Me.OutputToolStripMenuItem.Name = "OutputToolStripMenuItem"
        Me.OutputToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.OutputToolStripMenuItem.Text = "Output Options"
        '
        'RunToolStripMenuItem
        '
        Me.RunToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AERMODToolStripMenuItem, Me.AUSPLUMEToolStripMenuItem})
        Me.RunToolStripMenuItem.Name = "RunToolStripMenuItem"
        Me.RunToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.RunToolStripMenuItem.Text = "Run"
        '
        'AERMODToolStripMenuItem
        '
        Me.AERMODToolStripMenuItem.Name = "AERMODToolStripMenuItem"
        Me.AERMODToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.AERMODToolStripMenuItem.Text = "AERMOD"
        '
        'AUSPLUMEToolStripMenuItem
        '
        Me.AUSPLUMEToolStripMenuItem.Name = "AUSPLUMEToolStripMenuItem"
        Me.AUSPLUMEToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.AUSPLUMEToolStripMenuItem.Text = "AUSPLUME"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem, Me.PlotOutputToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(94, 20)
        Me.ToolsMenu.Text = "Model Output"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Top100ToolStripMenuItem, Me.PlotFliesToolStripMenuItem, Me.OtherToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.OptionsToolStripMenuItem.Text = "View"
        '
        'Top100ToolStripMenuItem
        '
        Me.Top100ToolStripMenuItem.Name = "Top100ToolStripMenuItem"
        Me.Top100ToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.Top100ToolStripMenuItem.Text = "Top100"
        '
        'PlotFliesToolStripMenuItem
        '
        Me.PlotFliesToolStripMenuItem.Name = "PlotFliesToolStripMenuItem"
        Me.PlotFliesToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.PlotFliesToolStripMenuItem.Text = "Plot Files"
        '
        'OtherToolStripMenuItem
        '
        Me.OtherToolStripMenuItem.Name = "OtherToolStripMenuItem"
        Me.OtherToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.OtherToolStripMenuItem.Text = "Other"
        '
        'PlotOutputToolStripMenuItem
        '
        Me.PlotOutputToolStripMenuItem.Name = "PlotOutputToolStripMenuItem"
        Me.PlotOutputToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.PlotOutputToolStripMenuItem.Text = "Plot Output"
        '
        'ViewMenu
        '
        Me.ViewMenu.Enabled = False
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        Me.ViewMenu.Visible = False
        '
        'UtilitiesToolStripMenuItem
        '
        Me.UtilitiesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NorvaTecPOSTToolStripMenuItem, Me.NorvaTecMapToolStripMenuItem, Me.NorvaTecWindRosesToolStripMenuItem, Me.PlotTerrainToolStripMenuItem})
        Me.UtilitiesToolStripMenuItem.Name = "UtilitiesToolStripMenuItem"
        Me.UtilitiesToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.UtilitiesToolStripMenuItem.Text = "Utilities"
        '
        'NorvaTecPOSTToolStripMenuItem
        '
        Me.NorvaTecPOSTToolStripMenuItem.Name = "NorvaTecPOSTToolStripMenuItem"
        Me.NorvaTecPOSTToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NorvaTecPOSTToolStripMenuItem.Text = "norvaTecPost"
        '
        'NorvaTecMapToolStripMenuItem
        '
        Me.NorvaTecMapToolStripMenuItem.Name = "NorvaTecMapToolStripMenuItem"
        Me.NorvaTecMapToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NorvaTecMapToolStripMenuItem.Text = "norvaTecMap"
        '
        'NorvaTecWindRosesToolStripMenuItem
        '
        Me.NorvaTecWindRosesToolStripMenuItem.Name = "NorvaTecWindRosesToolStripMenuItem"
        Me.NorvaTecWindRosesToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NorvaTecWindRosesToolStripMenuItem.Text = "norvaTecWindRoses"
        '
        'PlotTerrainToolStripMenuItem
        '
        Me.PlotTerrainToolStripMenuItem.Name = "PlotTerrainToolStripMenuItem"
        Me.PlotTerrainToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PlotTerrainToolStripMenuItem.Text = "Plot Terrain"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.helpMenuItem, Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripSeparator8, Me.AboutToolStripMenuItem, Me.RegistrationToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'helpMenuItem
        '
        Me.helpMenuItem.Name = "helpMenuItem"
        Me.helpMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.helpMenuItem.Text = "Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Enabled = False
        Me.IndexToolStripMenuItem.Image = CType(resources.GetObject("IndexToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IndexToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.IndexToolStripMenuItem.Text = "&Index"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Enabled = False
        Me.SearchToolStripMenuItem.Image = CType(resources.GetObject("SearchToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SearchToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.SearchToolStripMenuItem.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(165, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'RegistrationToolStripMenuItem
        '
        Me.RegistrationToolStripMenuItem.Name = "RegistrationToolStripMenuItem"
        Me.RegistrationToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.RegistrationToolStripMenuItem.Text = "Registration"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewWindowToolStripMenuItem, Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'NewWindowToolStripMenuItem
        '
        Me.NewWindowToolStripMenuItem.Name = "NewWindowToolStripMenuItem"
        Me.NewWindowToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.NewWindowToolStripMenuItem.Text = "&New Window"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.startToolStripButton, Me.ToolStripSeparator3, Me.btnDomain, Me.modelControlToolStripButton, Me.metToolStripButton, Me.ToolStripSeparator1, Me.pointSourceToolStripButton, Me.areaSourceToolStripButton, Me.volumeSourceToolStripButton, Me.ToolStripButton3, Me.ToolStripButton2, Me.LineToolStripButton, Me.buildingToolStripButton, Me.SrcGroupsToolStripButton, Me.ToolStripSeparator2, Me.receptorsToolStripButton, Me.terrainToolStripButton, Me.outputToolStripButton, Me.runAermodToolStripButton, Me.ToolStripSeparator4, Me.plotOutputToolstripBtn, Me.ToolStripButton1, Me.viewReceptorsBtn})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip.Size = New System.Drawing.Size(1332, 37)
        Me.ToolStrip.Stretch = True
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'startToolStripButton
        '
        Me.startToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.startToolStripButton.Image = CType(resources.GetObject("startToolStripButton.Image"), System.Drawing.Image)
        Me.startToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.startToolStripButton.Name = "startToolStripButton"
        Me.startToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.startToolStripButton.Text = "Start"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 37)
        '
        'btnDomain
        '
        Me.btnDomain.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnDomain.Image = CType(resources.GetObject("btnDomain.Image"), System.Drawing.Image)
        Me.btnDomain.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDomain.Name = "btnDomain"
        Me.btnDomain.Size = New System.Drawing.Size(34, 34)
        Me.btnDomain.Text = "Computational Domain"
        '
        'modelControlToolStripButton
        '
        Me.modelControlToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.modelControlToolStripButton.Image = CType(resources.GetObject("modelControlToolStripButton.Image"), System.Drawing.Image)
        Me.modelControlToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.modelControlToolStripButton.Name = "modelControlToolStripButton"
        Me.modelControlToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.modelControlToolStripButton.Text = "Model Control"
        '
        'metToolStripButton
        '
        Me.metToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.metToolStripButton.Image = CType(resources.GetObject("metToolStripButton.Image"), System.Drawing.Image)
        Me.metToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.metToolStripButton.Name = "metToolStripButton"
        Me.metToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.metToolStripButton.Text = "Meteorology"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 37)
        '
        'pointSourceToolStripButton
        '
        Me.pointSourceToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.pointSourceToolStripButton.Image = CType(resources.GetObject("pointSourceToolStripButton.Image"), System.Drawing.Image)
        Me.pointSourceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.pointSourceToolStripButton.Name = "pointSourceToolStripButton"
        Me.pointSourceToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.pointSourceToolStripButton.Text = "Point Sources"
        '
        'areaSourceToolStripButton
        '
        Me.areaSourceToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.areaSourceToolStripButton.Image = CType(resources.GetObject("areaSourceToolStripButton.Image"), System.Drawing.Image)
        Me.areaSourceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.areaSourceToolStripButton.Name = "areaSourceToolStripButton"
        Me.areaSourceToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.areaSourceToolStripButton.Text = "Area Sources"
        '
        'volumeSourceToolStripButton
        '
        Me.volumeSourceToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.volumeSourceToolStripButton.Image = CType(resources.GetObject("volumeSourceToolStripButton.Image"), System.Drawing.Image)
        Me.volumeSourceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.volumeSourceToolStripButton.Name = "volumeSourceToolStripButton"
        Me.volumeSourceToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.volumeSourceToolStripButton.Text = "Volume Sources"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(34, 34)
        Me.ToolStripButton3.Text = "Open Pit"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(34, 34)
        Me.ToolStripButton2.Text = "Line"
        '
        'LineToolStripButton
        '
        Me.LineToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LineToolStripButton.Image = CType(resources.GetObject("LineToolStripButton.Image"), System.Drawing.Image)
        Me.LineToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LineToolStripButton.Name = "LineToolStripButton"
        Me.LineToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.LineToolStripButton.Text = "Line"
        '
        'buildingToolStripButton
        '
        Me.buildingToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.buildingToolStripButton.Image = CType(resources.GetObject("buildingToolStripButton.Image"), System.Drawing.Image)
        Me.buildingToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.buildingToolStripButton.Name = "buildingToolStripButton"
        Me.buildingToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.buildingToolStripButton.Text = "Building Info"
        '
        'SrcGroupsToolStripButton
        '
        Me.SrcGroupsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SrcGroupsToolStripButton.Image = Global.AUSMODApplication.My.Resources.Resources.Group_half_add
        Me.SrcGroupsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SrcGroupsToolStripButton.Name = "SrcGroupsToolStripButton"
        Me.SrcGroupsToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.SrcGroupsToolStripButton.Text = "Source Groups"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 37)
        '
        'receptorsToolStripButton
        '
        Me.receptorsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.receptorsToolStripButton.Image = CType(resources.GetObject("receptorsToolStripButton.Image"), System.Drawing.Image)
        Me.receptorsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.receptorsToolStripButton.Name = "receptorsToolStripButton"
        Me.receptorsToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.receptorsToolStripButton.Text = "Receptors"
        '
        'terrainToolStripButton
        '
        Me.terrainToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.terrainToolStripButton.Image = CType(resources.GetObject("terrainToolStripButton.Image"), System.Drawing.Image)
        Me.terrainToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.terrainToolStripButton.Name = "terrainToolStripButton"
        Me.terrainToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.terrainToolStripButton.Text = "Terrain"
        '
        'outputToolStripButton
        '
        Me.outputToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.outputToolStripButton.Image = CType(resources.GetObject("outputToolStripButton.Image"), System.Drawing.Image)
        Me.outputToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.outputToolStripButton.Name = "outputToolStripButton"
        Me.outputToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.outputToolStripButton.Text = "Output Options"
        '
        'runAermodToolStripButton
        '
        Me.runAermodToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.runAermodToolStripButton.Image = CType(resources.GetObject("runAermodToolStripButton.Image"), System.Drawing.Image)
        Me.runAermodToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.runAermodToolStripButton.Name = "runAermodToolStripButton"
        Me.runAermodToolStripButton.Size = New System.Drawing.Size(34, 34)
        Me.runAermodToolStripButton.Text = "Run AERMOD"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 37)
        '
        'plotOutputToolstripBtn
        '
        Me.plotOutputToolstripBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.plotOutputToolstripBtn.Image = CType(resources.GetObject("plotOutputToolstripBtn.Image"), System.Drawing.Image)
        Me.plotOutputToolstripBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.plotOutputToolstripBtn.Name = "plotOutputToolstripBtn"
        Me.plotOutputToolstripBtn.Size = New System.Drawing.Size(34, 34)
        Me.plotOutputToolstripBtn.Text = "ContourPlots"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(34, 34)
        Me.ToolStripButton1.Text = "View Text Output"
        '
        'viewReceptorsBtn
        '
        Me.viewReceptorsBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.viewReceptorsBtn.Image = CType(resources.GetObject("viewReceptorsBtn.Image"), System.Drawing.Image)
        Me.viewReceptorsBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.viewReceptorsBtn.Name = "viewReceptorsBtn"
        Me.viewReceptorsBtn.Size = New System.Drawing.Size(34, 34)
        Me.viewReceptorsBtn.Text = "Receptors"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.currentProjectLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 598)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.StatusStrip.Size = New System.Drawing.Size(1332, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'currentProjectLabel
        '
        Me.currentProjectLabel.Name = "currentProjectLabel"
        Me.currentProjectLabel.Size = New System.Drawing.Size(0, 17)
        '
        'LicenceText
        '
        Me.LicenceText.AutoSize = True
        Me.LicenceText.BackColor = System.Drawing.Color.White
        Me.LicenceText.Location = New System.Drawing.Point(147, 70)
        Me.LicenceText.Name = "LicenceText"
        Me.LicenceText.Size = New System.Drawing.Size(96, 16)
        Me.LicenceText.TabIndex = 9
        Me.LicenceText.Text = "Licenced to: "
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(163, 30)
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(163, 30)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'expiryText
        '
        Me.expiryText.AutoSize = True
        Me.expiryText.BackColor = System.Drawing.Color.White
        Me.expiryText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.expiryText.Location = New System.Drawing.Point(12, 70)
        Me.expiryText.Name = "expiryText"
        Me.expiryText.Size = New System.Drawing.Size(116, 15)
        Me.expiryText.TabIndex = 11
        Me.expiryText.Text = "Expires in XXX days"
        '
        'c_summaryPanel
        '
        Me.c_summaryPanel.BackColor = System.Drawing.Color.White
        Me.c_summaryPanel.Controls.Add(Me.GroupBox5)
        Me.c_summaryPanel.Controls.Add(Me.GroupBox4)
        Me.c_summaryPanel.Controls.Add(Me.GroupBox3)
        Me.c_summaryPanel.Controls.Add(Me.GroupBox2)
        Me.c_summaryPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.c_summaryPanel.Location = New System.Drawing.Point(0, 0)
        Me.c_summaryPanel.Name = "c_summaryPanel"
        Me.c_summaryPanel.Size = New System.Drawing.Size(365, 299)
        Me.c_summaryPanel.TabIndex = 13
        Me.c_summaryPanel.TabStop = False
        Me.c_summaryPanel.Text = "Simulation Summary"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(4, 234)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(353, 58)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Receptor Pathway"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.c_numDRsLabel, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label13, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.c_regCartGridIdLabel, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.c_regPolarGridIdLabel, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.c_irregCartGridIdLabel, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.c_irregPolarGridIdLabel, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.c_numRegCartLabel, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.c_numRegPolarLabel, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.c_numIrregCartLabel, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.c_numIrregPolarLabel, 3, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(347, 30)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'c_numDRsLabel
        '
        Me.c_numDRsLabel.AutoSize = True
        Me.c_numDRsLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numDRsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numDRsLabel.Location = New System.Drawing.Point(279, 15)
        Me.c_numDRsLabel.Name = "c_numDRsLabel"
        Me.c_numDRsLabel.Size = New System.Drawing.Size(65, 15)
        Me.c_numDRsLabel.TabIndex = 6
        Me.c_numDRsLabel.Text = "0"
        Me.c_numDRsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(279, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "DRs"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_regCartGridIdLabel
        '
        Me.c_regCartGridIdLabel.AutoSize = True
        Me.c_regCartGridIdLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_regCartGridIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_regCartGridIdLabel.Location = New System.Drawing.Point(3, 0)
        Me.c_regCartGridIdLabel.Name = "c_regCartGridIdLabel"
        Me.c_regCartGridIdLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_regCartGridIdLabel.TabIndex = 1
        Me.c_regCartGridIdLabel.Text = "ID"
        Me.c_regCartGridIdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_regPolarGridIdLabel
        '
        Me.c_regPolarGridIdLabel.AutoSize = True
        Me.c_regPolarGridIdLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_regPolarGridIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_regPolarGridIdLabel.Location = New System.Drawing.Point(72, 0)
        Me.c_regPolarGridIdLabel.Name = "c_regPolarGridIdLabel"
        Me.c_regPolarGridIdLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_regPolarGridIdLabel.TabIndex = 2
        Me.c_regPolarGridIdLabel.Text = "ID"
        Me.c_regPolarGridIdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_irregCartGridIdLabel
        '
        Me.c_irregCartGridIdLabel.AutoSize = True
        Me.c_irregCartGridIdLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_irregCartGridIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_irregCartGridIdLabel.Location = New System.Drawing.Point(141, 0)
        Me.c_irregCartGridIdLabel.Name = "c_irregCartGridIdLabel"
        Me.c_irregCartGridIdLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_irregCartGridIdLabel.TabIndex = 3
        Me.c_irregCartGridIdLabel.Text = "ID"
        Me.c_irregCartGridIdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_irregPolarGridIdLabel
        '
        Me.c_irregPolarGridIdLabel.AutoSize = True
        Me.c_irregPolarGridIdLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_irregPolarGridIdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_irregPolarGridIdLabel.Location = New System.Drawing.Point(210, 0)
        Me.c_irregPolarGridIdLabel.Name = "c_irregPolarGridIdLabel"
        Me.c_irregPolarGridIdLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_irregPolarGridIdLabel.TabIndex = 4
        Me.c_irregPolarGridIdLabel.Text = "ID"
        Me.c_irregPolarGridIdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numRegCartLabel
        '
        Me.c_numRegCartLabel.AutoSize = True
        Me.c_numRegCartLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numRegCartLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numRegCartLabel.Location = New System.Drawing.Point(3, 15)
        Me.c_numRegCartLabel.Name = "c_numRegCartLabel"
        Me.c_numRegCartLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_numRegCartLabel.TabIndex = 5
        Me.c_numRegCartLabel.Text = "0"
        Me.c_numRegCartLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numRegPolarLabel
        '
        Me.c_numRegPolarLabel.AutoSize = True
        Me.c_numRegPolarLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numRegPolarLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numRegPolarLabel.Location = New System.Drawing.Point(72, 15)
        Me.c_numRegPolarLabel.Name = "c_numRegPolarLabel"
        Me.c_numRegPolarLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_numRegPolarLabel.TabIndex = 6
        Me.c_numRegPolarLabel.Text = "0"
        Me.c_numRegPolarLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numIrregCartLabel
        '
        Me.c_numIrregCartLabel.AutoSize = True
        Me.c_numIrregCartLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numIrregCartLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numIrregCartLabel.Location = New System.Drawing.Point(141, 15)
        Me.c_numIrregCartLabel.Name = "c_numIrregCartLabel"
        Me.c_numIrregCartLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_numIrregCartLabel.TabIndex = 7
        Me.c_numIrregCartLabel.Text = "0"
        Me.c_numIrregCartLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numIrregPolarLabel
        '
        Me.c_numIrregPolarLabel.AutoSize = True
        Me.c_numIrregPolarLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numIrregPolarLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numIrregPolarLabel.Location = New System.Drawing.Point(210, 15)
        Me.c_numIrregPolarLabel.Name = "c_numIrregPolarLabel"
        Me.c_numIrregPolarLabel.Size = New System.Drawing.Size(63, 15)
        Me.c_numIrregPolarLabel.TabIndex = 8
        Me.c_numIrregPolarLabel.Text = "0"
        Me.c_numIrregPolarLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(4, 150)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(353, 80)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Source Pathway"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel1.Controls.Add(Me.c_numBLineLabel, 5, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label18, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.c_numLineLabel, 4, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label17, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.c_bldWakeLabel, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.c_numPointLabel, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.c_numAreaLabel, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.c_numVolumeLabel, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.c_numOpenPitLabel, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.c_psdLabel, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.c_numGroupsLabel, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(347, 56)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'c_numBLineLabel
        '
        Me.c_numBLineLabel.AutoSize = True
        Me.c_numBLineLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numBLineLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numBLineLabel.Location = New System.Drawing.Point(288, 14)
        Me.c_numBLineLabel.Name = "c_numBLineLabel"
        Me.c_numBLineLabel.Size = New System.Drawing.Size(56, 14)
        Me.c_numBLineLabel.TabIndex = 18
        Me.c_numBLineLabel.Text = "0"
        Me.c_numBLineLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(288, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(56, 14)
        Me.Label18.TabIndex = 17
        Me.Label18.Text = "B-Line"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numLineLabel
        '
        Me.c_numLineLabel.AutoSize = True
        Me.c_numLineLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numLineLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numLineLabel.Location = New System.Drawing.Point(231, 14)
        Me.c_numLineLabel.Name = "c_numLineLabel"
        Me.c_numLineLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_numLineLabel.TabIndex = 16
        Me.c_numLineLabel.Text = "0"
        Me.c_numLineLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(231, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(51, 14)
        Me.Label17.TabIndex = 15
        Me.Label17.Text = "Line"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_bldWakeLabel
        '
        Me.c_bldWakeLabel.AutoSize = True
        Me.c_bldWakeLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_bldWakeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_bldWakeLabel.Location = New System.Drawing.Point(3, 42)
        Me.c_bldWakeLabel.Name = "c_bldWakeLabel"
        Me.c_bldWakeLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_bldWakeLabel.TabIndex = 12
        Me.c_bldWakeLabel.Text = "Yes/No"
        Me.c_bldWakeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Point"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(60, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 14)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Area"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(117, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Volume"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(174, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 14)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Open Pit"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numPointLabel
        '
        Me.c_numPointLabel.AutoSize = True
        Me.c_numPointLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numPointLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numPointLabel.Location = New System.Drawing.Point(3, 14)
        Me.c_numPointLabel.Name = "c_numPointLabel"
        Me.c_numPointLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_numPointLabel.TabIndex = 5
        Me.c_numPointLabel.Text = "0"
        Me.c_numPointLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numAreaLabel
        '
        Me.c_numAreaLabel.AutoSize = True
        Me.c_numAreaLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numAreaLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numAreaLabel.Location = New System.Drawing.Point(60, 14)
        Me.c_numAreaLabel.Name = "c_numAreaLabel"
        Me.c_numAreaLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_numAreaLabel.TabIndex = 6
        Me.c_numAreaLabel.Text = "0"
        Me.c_numAreaLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numVolumeLabel
        '
        Me.c_numVolumeLabel.AutoSize = True
        Me.c_numVolumeLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numVolumeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numVolumeLabel.Location = New System.Drawing.Point(117, 14)
        Me.c_numVolumeLabel.Name = "c_numVolumeLabel"
        Me.c_numVolumeLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_numVolumeLabel.TabIndex = 7
        Me.c_numVolumeLabel.Text = "0"
        Me.c_numVolumeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numOpenPitLabel
        '
        Me.c_numOpenPitLabel.AutoSize = True
        Me.c_numOpenPitLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numOpenPitLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numOpenPitLabel.Location = New System.Drawing.Point(174, 14)
        Me.c_numOpenPitLabel.Name = "c_numOpenPitLabel"
        Me.c_numOpenPitLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_numOpenPitLabel.TabIndex = 8
        Me.c_numOpenPitLabel.Text = "0"
        Me.c_numOpenPitLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 14)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Bld Wake"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(117, 28)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "PSD"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(60, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 14)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Groups"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_psdLabel
        '
        Me.c_psdLabel.AutoSize = True
        Me.c_psdLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_psdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_psdLabel.Location = New System.Drawing.Point(117, 42)
        Me.c_psdLabel.Name = "c_psdLabel"
        Me.c_psdLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_psdLabel.TabIndex = 13
        Me.c_psdLabel.Text = "Yes/No"
        Me.c_psdLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'c_numGroupsLabel
        '
        Me.c_numGroupsLabel.AutoSize = True
        Me.c_numGroupsLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.c_numGroupsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_numGroupsLabel.Location = New System.Drawing.Point(60, 42)
        Me.c_numGroupsLabel.Name = "c_numGroupsLabel"
        Me.c_numGroupsLabel.Size = New System.Drawing.Size(51, 14)
        Me.c_numGroupsLabel.TabIndex = 14
        Me.c_numGroupsLabel.Text = "0"
        Me.c_numGroupsLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Panel3)
        Me.GroupBox3.Controls.Add(Me.Panel4)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(353, 54)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Meteorology Pathway"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.c_periodLabel)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.c_stationYearLabel)
        Me.Panel3.Controls.Add(Me.label20)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(3, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(347, 17)
        Me.Panel3.TabIndex = 3
        '
        'c_periodLabel
        '
        Me.c_periodLabel.AutoSize = True
        Me.c_periodLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_periodLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_periodLabel.Location = New System.Drawing.Point(115, 0)
        Me.c_periodLabel.Name = "c_periodLabel"
        Me.c_periodLabel.Size = New System.Drawing.Size(73, 13)
        Me.c_periodLabel.TabIndex = 4
        Me.c_periodLabel.Text = "All/[Start-End]"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(68, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Period:"
        '
        'c_stationYearLabel
        '
        Me.c_stationYearLabel.AutoSize = True
        Me.c_stationYearLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_stationYearLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_stationYearLabel.Location = New System.Drawing.Point(37, 0)
        Me.c_stationYearLabel.Name = "c_stationYearLabel"
        Me.c_stationYearLabel.Size = New System.Drawing.Size(31, 13)
        Me.c_stationYearLabel.TabIndex = 2
        Me.c_stationYearLabel.Text = "2014"
        '
        'label20
        '
        Me.label20.AutoSize = True
        Me.label20.Dock = System.Windows.Forms.DockStyle.Left
        Me.label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label20.Location = New System.Drawing.Point(0, 0)
        Me.label20.Name = "label20"
        Me.label20.Size = New System.Drawing.Size(37, 13)
        Me.label20.TabIndex = 0
        Me.label20.Text = "Year:"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.c_stationNameLabel)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 16)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(347, 14)
        Me.Panel4.TabIndex = 1
        '
        'c_stationNameLabel
        '
        Me.c_stationNameLabel.AutoSize = True
        Me.c_stationNameLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_stationNameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_stationNameLabel.Location = New System.Drawing.Point(51, 0)
        Me.c_stationNameLabel.Name = "c_stationNameLabel"
        Me.c_stationNameLabel.Size = New System.Drawing.Size(57, 13)
        Me.c_stationNameLabel.TabIndex = 2
        Me.c_stationNameLabel.Text = "PolutantID"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(0, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Station:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.Panel5)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(353, 69)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Control Pathway"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.c_avtTimeLabel)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(3, 47)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(347, 17)
        Me.Panel2.TabIndex = 3
        '
        'c_avtTimeLabel
        '
        Me.c_avtTimeLabel.AutoSize = True
        Me.c_avtTimeLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_avtTimeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_avtTimeLabel.Location = New System.Drawing.Point(64, 0)
        Me.c_avtTimeLabel.Name = "c_avtTimeLabel"
        Me.c_avtTimeLabel.Size = New System.Drawing.Size(40, 13)
        Me.c_avtTimeLabel.TabIndex = 2
        Me.c_avtTimeLabel.Text = "1hr,2hr"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Avg Time:"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.c_terrainLabel)
        Me.Panel5.Controls.Add(Me.label24)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(3, 30)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(347, 17)
        Me.Panel5.TabIndex = 4
        '
        'c_terrainLabel
        '
        Me.c_terrainLabel.AutoSize = True
        Me.c_terrainLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_terrainLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_terrainLabel.Location = New System.Drawing.Point(51, 0)
        Me.c_terrainLabel.Name = "c_terrainLabel"
        Me.c_terrainLabel.Size = New System.Drawing.Size(40, 13)
        Me.c_terrainLabel.TabIndex = 2
        Me.c_terrainLabel.Text = "1hr,2hr"
        '
        'label24
        '
        Me.label24.AutoSize = True
        Me.label24.Dock = System.Windows.Forms.DockStyle.Left
        Me.label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label24.Location = New System.Drawing.Point(0, 0)
        Me.label24.Name = "label24"
        Me.label24.Size = New System.Drawing.Size(51, 13)
        Me.label24.TabIndex = 0
        Me.label24.Text = "Terrain:"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.c_bgrLabel)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.c_pollutantIDLabel)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.c_concDepoLabel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(347, 14)
        Me.Panel1.TabIndex = 1
        '
        'c_bgrLabel
        '
        Me.c_bgrLabel.AutoSize = True
        Me.c_bgrLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_bgrLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_bgrLabel.Location = New System.Drawing.Point(198, 0)
        Me.c_bgrLabel.Name = "c_bgrLabel"
        Me.c_bgrLabel.Size = New System.Drawing.Size(92, 13)
        Me.c_bgrLabel.TabIndex = 4
        Me.c_bgrLabel.Text = "Constant/Variable"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "BGR:"
        '
        'c_pollutantIDLabel
        '
        Me.c_pollutantIDLabel.AutoSize = True
        Me.c_pollutantIDLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_pollutantIDLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_pollutantIDLabel.Location = New System.Drawing.Point(104, 0)
        Me.c_pollutantIDLabel.Name = "c_pollutantIDLabel"
        Me.c_pollutantIDLabel.Size = New System.Drawing.Size(57, 13)
        Me.c_pollutantIDLabel.TabIndex = 2
        Me.c_pollutantIDLabel.Text = "PolutantID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(72, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "PID:"
        '
        'c_concDepoLabel
        '
        Me.c_concDepoLabel.AutoSize = True
        Me.c_concDepoLabel.Dock = System.Windows.Forms.DockStyle.Left
        Me.c_concDepoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c_concDepoLabel.Location = New System.Drawing.Point(0, 0)
        Me.c_concDepoLabel.Name = "c_concDepoLabel"
        Me.c_concDepoLabel.Size = New System.Drawing.Size(72, 13)
        Me.c_concDepoLabel.TabIndex = 0
        Me.c_concDepoLabel.Text = "Conc/Depo"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 61)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(967, 537)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.PictureBox2)
        Me.Panel6.Controls.Add(Me.aermodVersionLabel)
        Me.Panel6.Controls.Add(Me.ausmodVersionLabel)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.c_summaryPanel)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(967, 61)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(365, 537)
        Me.Panel6.TabIndex = 5
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(61, 305)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(270, 104)
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'aermodVersionLabel
        '
        Me.aermodVersionLabel.Location = New System.Drawing.Point(60, 415)
        Me.aermodVersionLabel.Name = "aermodVersionLabel"
        Me.aermodVersionLabel.Size = New System.Drawing.Size(273, 16)
        Me.aermodVersionLabel.TabIndex = 5
        Me.aermodVersionLabel.Text = "AERMOD version 16216r"
        Me.aermodVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ausmodVersionLabel
        '
        Me.ausmodVersionLabel.Location = New System.Drawing.Point(60, 435)
        Me.ausmodVersionLabel.Name = "ausmodVersionLabel"
        Me.ausmodVersionLabel.Size = New System.Drawing.Size(273, 16)
        Me.ausmodVersionLabel.TabIndex = 16
        Me.ausmodVersionLabel.Text = "AUSMOD version 5"
        Me.ausmodVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.emailLink)
        Me.Panel7.Controls.Add(Me.Label16)
        Me.Panel7.Controls.Add(Me.websiteLink)
        Me.Panel7.Controls.Add(Me.Label15)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 368)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(365, 169)
        Me.Panel7.TabIndex = 14
        '
        'emailLink
        '
        Me.emailLink.AutoSize = True
        Me.emailLink.Location = New System.Drawing.Point(10, 146)
        Me.emailLink.Name = "emailLink"
        Me.emailLink.Size = New System.Drawing.Size(257, 16)
        Me.emailLink.TabIndex = 4
        Me.emailLink.TabStop = True
        Me.emailLink.Text = "support@contoso-modelling.example"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 119)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(134, 16)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Technical Support"
        '
        'websiteLink
        '
        Me.websiteLink.AutoSize = True
        Me.websiteLink.Location = New System.Drawing.Point(79, 75)
        Me.websiteLink.Name = "websiteLink"
        Me.websiteLink.Size = New System.Drawing.Size(204, 16)
        Me.websiteLink.TabIndex = 2
        Me.websiteLink.TabStop = True
        Me.websiteLink.Text = "www.contoso-modelling.example"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label15.Location = New System.Drawing.Point(44, 38)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(274, 37)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Contoso Modelling"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(200, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Marketed and Supported by"
        '
        'talriRel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1332, 620)
        Me.Controls.Add(Me.expiryText)
        Me.Controls.Add(Me.LicenceText)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "talriRel"
        Me.Text = "talriRel-A Modelling tool helping you at the model transition and beyond....."
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.c_summaryPanel.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
