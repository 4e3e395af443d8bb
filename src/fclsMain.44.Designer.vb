Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    ''' <summary>
    ''' Creates the main window: menus, status strip, the main tab control and its pages (each page's
    ''' controls are created by the Initialize... routine of that page), the timers, serial ports and
    ''' tool tip.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSiteNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSiteNewEmaxx = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSiteOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSiteSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSiteSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEmaxxToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEmaxxSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUnitConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConfigSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisconnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAutoDisconect = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFirmwareUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuModemProgrammer = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformanceDataToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownloadAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownloadTodays = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomDownload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisconectOnDownloadCompletion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDisplayAmps = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSP_LINKUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSP_PROUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSP_PRO_GOUserManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMigratingLegacySettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHowToAccessHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowHelpOnStartUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSPLINKSupportWebPage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpCheckUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAboutSP_LINK = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPhaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.L1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL1Slave1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL1Slave2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL1Slave3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL1Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.L2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL2Slave1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL2Slave2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL2Slave3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL2Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.L3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL3Slave1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL3Slave2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL3Slave3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL3Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.L4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL4Slave1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL4Slave2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL4Slave3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuL4Master = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.statSiteName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.tabSite = New System.Windows.Forms.TabPage()
        Me.tabConfig = New System.Windows.Forms.TabPage()
        Me.tabServiceSettings = New System.Windows.Forms.TabPage()
        Me.tabQuickView = New System.Windows.Forms.TabPage()
        Me.tabDisplayData = New System.Windows.Forms.TabPage()
        Me.tabRAndDOnlyMode = New System.Windows.Forms.TabPage()
        Me.pnlPhaseDisplay = New System.Windows.Forms.Panel()
        Me.btnSelectL4 = New System.Windows.Forms.Button()
        Me.btnSelectL3 = New System.Windows.Forms.Button()
        Me.btnSelectL2 = New System.Windows.Forms.Button()
        Me.btnSelectL1 = New System.Windows.Forms.Button()
        Me.cbSelectSlave = New SP_LINK.AntiScrollComboBox()
        Me.PanelHelpReminder = New System.Windows.Forms.Panel()
        Me.lblHelpReminderClose = New System.Windows.Forms.Label()
        Me.cbHelpReminderDoNotShow = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label488 = New System.Windows.Forms.Label()
        Me.lblConectionStatusStatusBar = New System.Windows.Forms.Label()
        Me.lblConectionTimeStatusBar = New System.Windows.Forms.Label()
        Me.lblInverterDateAndTimeStatusBar = New System.Windows.Forms.Label()
        Me.picACScourceStatus = New System.Windows.Forms.PictureBox()
        Me.picOutputStatus = New System.Windows.Forms.PictureBox()
        Me.lblOutputModeStatusBar = New System.Windows.Forms.Label()
        Me.lblServiceRequiredStatusBar = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New SP_LINK.AntiScrollComboBox()
        Me.ComboBox5 = New SP_LINK.AntiScrollComboBox()
        Me.ComboBox6 = New SP_LINK.AntiScrollComboBox()
        Me.ComboBox10 = New SP_LINK.AntiScrollComboBox()
        Me.ComboBox11 = New SP_LINK.AntiScrollComboBox()
        Me.ToolStripMenuItemL1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemL2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemL3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemL4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SerialPort_ModMaxReboot = New System.IO.Ports.SerialPort(Me.components)
        Me.ContextMenuMultiPhaseSelection = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.RecieveTimeOutTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MainFormTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tmrRe_enableQvPanel = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MainTabControl.SuspendLayout()
        Me.tabSite.SuspendLayout()
        Me.tabConfig.SuspendLayout()
        Me.tabServiceSettings.SuspendLayout()
        Me.tabQuickView.SuspendLayout()
        Me.tabDisplayData.SuspendLayout()
        Me.tabRAndDOnlyMode.SuspendLayout()
        Me.pnlPhaseDisplay.SuspendLayout()
        Me.PanelHelpReminder.SuspendLayout()
        Me.SuspendLayout()
        Me.InitializeTabSite()
        Me.InitializeTabConfig()
        Me.InitializeTabServiceSettings()
        Me.InitializeTabQuickView()
        Me.InitializeTabDisplayData()
        Me.InitializeTabRAndDOnlyMode()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ConnectToolStripMenuItem, Me.PerformanceDataToolStripMenuItem1, Me.HelpToolStripMenuItem, Me.ToolStripMenuItem1, Me.SelectPhaseToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1000, 24)
        Me.MenuStrip1.TabIndex = 28
        'FileToolStripMenuItem
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSite, Me.mnuUnitConfig, Me.mnuSaveAll, Me.mnuExit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(45, 22)
        Me.FileToolStripMenuItem.Text = "&File"
        'mnuSite
        Me.mnuSite.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSiteNew, Me.mnuSiteNewEmaxx, Me.mnuSiteOpen, Me.mnuSiteSave, Me.mnuSiteSaveAs, Me.mnuEmaxxToolStripSeparator, Me.mnuEmaxxSettings})
        Me.mnuSite.Name = "mnuSite"
        Me.mnuSite.Size = New System.Drawing.Size(77, 22)
        Me.mnuSite.Text = "&Site"
        'mnuSiteNew
        Me.mnuSiteNew.Name = "mnuSiteNew"
        Me.mnuSiteNew.Size = New System.Drawing.Size(196, 22)
        Me.mnuSiteNew.Text = "&New (Easy Start Guide)"
        'mnuSiteNewEmaxx
        Me.mnuSiteNewEmaxx.Name = "mnuSiteNewEmaxx"
        Me.mnuSiteNewEmaxx.Size = New System.Drawing.Size(150, 22)
        Me.mnuSiteNewEmaxx.Text = "New &E-Maxx Site"
        'mnuSiteOpen
        Me.mnuSiteOpen.Name = "mnuSiteOpen"
        Me.mnuSiteOpen.Size = New System.Drawing.Size(97, 22)
        Me.mnuSiteOpen.Text = "&Open..."
        'mnuSiteSave
        Me.mnuSiteSave.Name = "mnuSiteSave"
        Me.mnuSiteSave.Size = New System.Drawing.Size(77, 22)
        Me.mnuSiteSave.Text = "&Save"
        'mnuSiteSaveAs
        Me.mnuSiteSaveAs.Name = "mnuSiteSaveAs"
        Me.mnuSiteSaveAs.Size = New System.Drawing.Size(117, 22)
        Me.mnuSiteSaveAs.Text = "Save &As..."
        'mnuEmaxxToolStripSeparator
        Me.mnuEmaxxToolStripSeparator.Name = "mnuEmaxxToolStripSeparator"
        'mnuEmaxxSettings
        Me.mnuEmaxxSettings.Name = "mnuEmaxxSettings"
        Me.mnuEmaxxSettings.Size = New System.Drawing.Size(150, 22)
        Me.mnuEmaxxSettings.Text = "E-Maxx Se&ttings"
        'mnuUnitConfig
        Me.mnuUnitConfig.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConfigNew, Me.mnuConfigOpen, Me.mnuConfigSave, Me.mnuConfigSaveAs})
        Me.mnuUnitConfig.Name = "mnuUnitConfig"
        Me.mnuUnitConfig.Size = New System.Drawing.Size(137, 22)
        Me.mnuUnitConfig.Text = "&Configuration"
        'mnuConfigNew
        Me.mnuConfigNew.Name = "mnuConfigNew"
        Me.mnuConfigNew.Size = New System.Drawing.Size(71, 22)
        Me.mnuConfigNew.Text = "&New"
        'mnuConfigOpen
        Me.mnuConfigOpen.Name = "mnuConfigOpen"
        Me.mnuConfigOpen.Size = New System.Drawing.Size(97, 22)
        Me.mnuConfigOpen.Text = "&Open..."
        'mnuConfigSave
        Me.mnuConfigSave.Name = "mnuConfigSave"
        Me.mnuConfigSave.Size = New System.Drawing.Size(77, 22)
        Me.mnuConfigSave.Text = "&Save"
        'mnuConfigSaveAs
        Me.mnuConfigSaveAs.Name = "mnuConfigSaveAs"
        Me.mnuConfigSaveAs.Size = New System.Drawing.Size(117, 22)
        Me.mnuConfigSaveAs.Text = "Save &As..."
        'mnuSaveAll
        Me.mnuSaveAll.Name = "mnuSaveAll"
        Me.mnuSaveAll.Size = New System.Drawing.Size(104, 22)
        Me.mnuSaveAll.Text = "Save A&ll"
        'mnuExit
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(77, 22)
        Me.mnuExit.Text = "E&xit"
        'ConnectToolStripMenuItem
        Me.ConnectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuConnect, Me.mnuDisconnect, Me.mnuAutoDisconect, Me.GetConfigurationToolStripMenuItem, Me.SetConfigurationToolStripMenuItem, Me.mnuFirmwareUpdate, Me.mnuModemProgrammer})
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(85, 22)
        Me.ConnectToolStripMenuItem.Text = "&Connection"
        'mnuConnect
        Me.mnuConnect.Name = "mnuConnect"
        Me.mnuConnect.Size = New System.Drawing.Size(97, 22)
        Me.mnuConnect.Text = "&Connect"
        'mnuDisconnect
        Me.mnuDisconnect.Name = "mnuDisconnect"
        Me.mnuDisconnect.Size = New System.Drawing.Size(117, 22)
        Me.mnuDisconnect.Text = "&Disconnect"
        'mnuAutoDisconect
        Me.mnuAutoDisconect.Name = "mnuAutoDisconect"
        Me.mnuAutoDisconect.Size = New System.Drawing.Size(150, 22)
        Me.mnuAutoDisconect.Text = "&Auto Disconnect"
        'GetConfigurationToolStripMenuItem
        Me.GetConfigurationToolStripMenuItem.Name = "GetConfigurationToolStripMenuItem"
        Me.GetConfigurationToolStripMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.GetConfigurationToolStripMenuItem.Text = "&Get Inverter's Configuration"
        'SetConfigurationToolStripMenuItem
        Me.SetConfigurationToolStripMenuItem.Name = "SetConfigurationToolStripMenuItem"
        Me.SetConfigurationToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SetConfigurationToolStripMenuItem.Text = "&Configure Inverter"
        'mnuFirmwareUpdate
        Me.mnuFirmwareUpdate.Name = "mnuFirmwareUpdate"
        Me.mnuFirmwareUpdate.Size = New System.Drawing.Size(170, 22)
        Me.mnuFirmwareUpdate.Text = "&Firmware Update..."
        'mnuModemProgrammer
        Me.mnuModemProgrammer.Name = "mnuModemProgrammer"
        Me.mnuModemProgrammer.Size = New System.Drawing.Size(203, 22)
        Me.mnuModemProgrammer.Text = "&Program Remote Modem..."
        'PerformanceDataToolStripMenuItem1
        Me.PerformanceDataToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDownloadAll, Me.mnuDownloadTodays, Me.mnuCustomDownload, Me.mnuDisconectOnDownloadCompletion, Me.mnuDisplayAmps})
        Me.PerformanceDataToolStripMenuItem1.Name = "PerformanceDataToolStripMenuItem1"
        Me.PerformanceDataToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.PerformanceDataToolStripMenuItem1.Text = "&Performance Data"
        'mnuDownloadAll
        Me.mnuDownloadAll.Name = "mnuDownloadAll"
        Me.mnuDownloadAll.Size = New System.Drawing.Size(130, 22)
        Me.mnuDownloadAll.Text = "Download &All"
        'mnuDownloadTodays
        Me.mnuDownloadTodays.Name = "mnuDownloadTodays"
        Me.mnuDownloadTodays.Size = New System.Drawing.Size(157, 22)
        Me.mnuDownloadTodays.Text = "Download &Today's"
        'mnuCustomDownload
        Me.mnuCustomDownload.Name = "mnuCustomDownload"
        Me.mnuCustomDownload.Size = New System.Drawing.Size(170, 22)
        Me.mnuCustomDownload.Text = "&Custom Download..."
        'mnuDisconectOnDownloadCompletion
        Me.mnuDisconectOnDownloadCompletion.Name = "mnuDisconectOnDownloadCompletion"
        Me.mnuDisconectOnDownloadCompletion.Size = New System.Drawing.Size(269, 22)
        Me.mnuDisconectOnDownloadCompletion.Text = "&Disconnect On Download Completion"
        'mnuDisplayAmps
        Me.mnuDisplayAmps.Name = "mnuDisplayAmps"
        Me.mnuDisplayAmps.Size = New System.Drawing.Size(130, 22)
        Me.mnuDisplayAmps.Text = "Display &Amps"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewSP_LINKUserManual, Me.mnuViewSP_PROUserManual, Me.mnuViewSP_PRO_GOUserManual, Me.mnuMigratingLegacySettings, Me.ToolStripSeparator1, Me.mnuHowToAccessHelp, Me.mnuShowHelpOnStartUp, Me.ToolStripSeparator2, Me.mnuSPLINKSupportWebPage, Me.mnuHelpCheckUpdates, Me.ToolStripSeparator3, Me.mnuAboutSP_LINK})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(45, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        'mnuViewSP_LINKUserManual
        Me.mnuViewSP_LINKUserManual.Name = "mnuViewSP_LINKUserManual"
        Me.mnuViewSP_LINKUserManual.Size = New System.Drawing.Size(157, 22)
        Me.mnuViewSP_LINKUserManual.Text = "View User &Manual"
        'mnuViewSP_PROUserManual
        Me.mnuViewSP_PROUserManual.Name = "mnuViewSP_PROUserManual"
        Me.mnuViewSP_PROUserManual.Size = New System.Drawing.Size(183, 22)
        Me.mnuViewSP_PROUserManual.Text = "&View Inverter Manual"
        'mnuViewSP_PRO_GOUserManual
        Me.mnuViewSP_PRO_GOUserManual.Name = "mnuViewSP_PRO_GOUserManual"
        Me.mnuViewSP_PRO_GOUserManual.Size = New System.Drawing.Size(203, 22)
        Me.mnuViewSP_PRO_GOUserManual.Text = "View Inverter &GO Manual"
        'mnuMigratingLegacySettings
        Me.mnuMigratingLegacySettings.Name = "mnuMigratingLegacySettings"
        Me.mnuMigratingLegacySettings.Size = New System.Drawing.Size(216, 22)
        Me.mnuMigratingLegacySettings.Text = "&Migrating Legacy Settings"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        'mnuHowToAccessHelp
        Me.mnuHowToAccessHelp.Name = "mnuHowToAccessHelp"
        Me.mnuHowToAccessHelp.Size = New System.Drawing.Size(170, 22)
        Me.mnuHowToAccessHelp.Text = "&How To Access Help"
        'mnuShowHelpOnStartUp
        Me.mnuShowHelpOnStartUp.Name = "mnuShowHelpOnStartUp"
        Me.mnuShowHelpOnStartUp.Size = New System.Drawing.Size(190, 22)
        Me.mnuShowHelpOnStartUp.Text = "&Show Help On Start Up"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        'mnuSPLINKSupportWebPage
        Me.mnuSPLINKSupportWebPage.Name = "mnuSPLINKSupportWebPage"
        Me.mnuSPLINKSupportWebPage.Size = New System.Drawing.Size(157, 22)
        Me.mnuSPLINKSupportWebPage.Text = "Support &Web Page"
        'mnuHelpCheckUpdates
        Me.mnuHelpCheckUpdates.Name = "mnuHelpCheckUpdates"
        Me.mnuHelpCheckUpdates.Size = New System.Drawing.Size(163, 22)
        Me.mnuHelpCheckUpdates.Text = "&Check For Updates"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        'mnuAboutSP_LINK
        Me.mnuAboutSP_LINK.Name = "mnuAboutSP_LINK"
        Me.mnuAboutSP_LINK.Size = New System.Drawing.Size(104, 22)
        Me.mnuAboutSP_LINK.Text = "&About..."
        'ToolStripMenuItem1
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 22)
        Me.ToolStripMenuItem1.Visible = False
        'SelectPhaseToolStripMenuItem
        Me.SelectPhaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.L1ToolStripMenuItem, Me.L2ToolStripMenuItem, Me.L3ToolStripMenuItem, Me.L4ToolStripMenuItem})
        Me.SelectPhaseToolStripMenuItem.Name = "SelectPhaseToolStripMenuItem"
        Me.SelectPhaseToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.SelectPhaseToolStripMenuItem.Text = "Select &Phase"
        'L1ToolStripMenuItem
        Me.L1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuL1Slave1, Me.mnuL1Slave2, Me.mnuL1Slave3, Me.mnuL1Master})
        Me.L1ToolStripMenuItem.Name = "L1ToolStripMenuItem"
        Me.L1ToolStripMenuItem.Size = New System.Drawing.Size(64, 22)
        Me.L1ToolStripMenuItem.Text = "L&1"
        'mnuL1Slave1
        Me.mnuL1Slave1.Name = "mnuL1Slave1"
        Me.mnuL1Slave1.Size = New System.Drawing.Size(110, 22)
        Me.mnuL1Slave1.Text = "Follower 1"
        Me.mnuL1Slave1.Visible = False
        'mnuL1Slave2
        Me.mnuL1Slave2.Name = "mnuL1Slave2"
        Me.mnuL1Slave2.Size = New System.Drawing.Size(110, 22)
        Me.mnuL1Slave2.Text = "Follower 2"
        Me.mnuL1Slave2.Visible = False
        'mnuL1Slave3
        Me.mnuL1Slave3.Name = "mnuL1Slave3"
        Me.mnuL1Slave3.Size = New System.Drawing.Size(110, 22)
        Me.mnuL1Slave3.Text = "Follower 3"
        Me.mnuL1Slave3.Visible = False
        'mnuL1Master
        Me.mnuL1Master.Name = "mnuL1Master"
        Me.mnuL1Master.Size = New System.Drawing.Size(110, 22)
        Me.mnuL1Master.Text = "Controller"
        Me.mnuL1Master.Visible = False
        'L2ToolStripMenuItem
        Me.L2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuL2Slave1, Me.mnuL2Slave2, Me.mnuL2Slave3, Me.mnuL2Master})
        Me.L2ToolStripMenuItem.Name = "L2ToolStripMenuItem"
        Me.L2ToolStripMenuItem.Size = New System.Drawing.Size(64, 22)
        Me.L2ToolStripMenuItem.Text = "L&2"
        'mnuL2Slave1
        Me.mnuL2Slave1.Name = "mnuL2Slave1"
        Me.mnuL2Slave1.Size = New System.Drawing.Size(110, 22)
        Me.mnuL2Slave1.Text = "Follower 1"
        Me.mnuL2Slave1.Visible = False
        'mnuL2Slave2
        Me.mnuL2Slave2.Name = "mnuL2Slave2"
        Me.mnuL2Slave2.Size = New System.Drawing.Size(110, 22)
        Me.mnuL2Slave2.Text = "Follower 2"
        Me.mnuL2Slave2.Visible = False
        'mnuL2Slave3
        Me.mnuL2Slave3.Name = "mnuL2Slave3"
        Me.mnuL2Slave3.Size = New System.Drawing.Size(110, 22)
        Me.mnuL2Slave3.Text = "Follower 3"
        Me.mnuL2Slave3.Visible = False
        'mnuL2Master
        Me.mnuL2Master.Name = "mnuL2Master"
        Me.mnuL2Master.Size = New System.Drawing.Size(110, 22)
        Me.mnuL2Master.Text = "Controller"
        Me.mnuL2Master.Visible = False
        'L3ToolStripMenuItem
        Me.L3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuL3Slave1, Me.mnuL3Slave2, Me.mnuL3Slave3, Me.mnuL3Master})
        Me.L3ToolStripMenuItem.Name = "L3ToolStripMenuItem"
        Me.L3ToolStripMenuItem.Size = New System.Drawing.Size(64, 22)
        Me.L3ToolStripMenuItem.Text = "L&3"
        'mnuL3Slave1
        Me.mnuL3Slave1.Name = "mnuL3Slave1"
        Me.mnuL3Slave1.Size = New System.Drawing.Size(110, 22)
        Me.mnuL3Slave1.Text = "Follower 1"
        Me.mnuL3Slave1.Visible = False
        'mnuL3Slave2
        Me.mnuL3Slave2.Name = "mnuL3Slave2"
        Me.mnuL3Slave2.Size = New System.Drawing.Size(110, 22)
        Me.mnuL3Slave2.Text = "Follower 2"
        Me.mnuL3Slave2.Visible = False
        'mnuL3Slave3
        Me.mnuL3Slave3.Name = "mnuL3Slave3"
        Me.mnuL3Slave3.Size = New System.Drawing.Size(110, 22)
        Me.mnuL3Slave3.Text = "Follower 3"
        Me.mnuL3Slave3.Visible = False
        'mnuL3Master
        Me.mnuL3Master.Name = "mnuL3Master"
        Me.mnuL3Master.Size = New System.Drawing.Size(110, 22)
        Me.mnuL3Master.Text = "Controller"
        Me.mnuL3Master.Visible = False
        'L4ToolStripMenuItem
        Me.L4ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuL4Slave1, Me.mnuL4Slave2, Me.mnuL4Slave3, Me.mnuL4Master})
        Me.L4ToolStripMenuItem.Name = "L4ToolStripMenuItem"
        Me.L4ToolStripMenuItem.Size = New System.Drawing.Size(64, 22)
        Me.L4ToolStripMenuItem.Text = "L&4"
        'mnuL4Slave1
        Me.mnuL4Slave1.Name = "mnuL4Slave1"
        Me.mnuL4Slave1.Size = New System.Drawing.Size(110, 22)
        Me.mnuL4Slave1.Text = "Follower 1"
        Me.mnuL4Slave1.Visible = False
        'mnuL4Slave2
        Me.mnuL4Slave2.Name = "mnuL4Slave2"
        Me.mnuL4Slave2.Size = New System.Drawing.Size(110, 22)
        Me.mnuL4Slave2.Text = "Follower 2"
        Me.mnuL4Slave2.Visible = False
        'mnuL4Slave3
        Me.mnuL4Slave3.Name = "mnuL4Slave3"
        Me.mnuL4Slave3.Size = New System.Drawing.Size(110, 22)
        Me.mnuL4Slave3.Text = "Follower 3"
        Me.mnuL4Slave3.Visible = False
        'mnuL4Master
        Me.mnuL4Master.Name = "mnuL4Master"
        Me.mnuL4Master.Size = New System.Drawing.Size(110, 22)
        Me.mnuL4Master.Text = "Controller"
        Me.mnuL4Master.Visible = False
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statSiteName, Me.statStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1000, 22)
        Me.StatusStrip1.TabIndex = 27
        'statSiteName
        Me.statSiteName.Name = "statSiteName"
        Me.statSiteName.Size = New System.Drawing.Size(8, 17)
        'statStatus
        Me.statStatus.Name = "statStatus"
        Me.statStatus.Size = New System.Drawing.Size(8, 17)
        'ContextMenuMultiPhaseSelection
        Me.ContextMenuMultiPhaseSelection.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemL1, Me.ToolStripMenuItemL2, Me.ToolStripMenuItemL3, Me.ToolStripMenuItemL4})
        Me.ContextMenuMultiPhaseSelection.Name = "ContextMenuMultiPhaseSelection"
        Me.ContextMenuMultiPhaseSelection.Size = New System.Drawing.Size(100, 114)
        'ToolStripMenuItemL1
        Me.ToolStripMenuItemL1.Name = "ToolStripMenuItemL1"
        Me.ToolStripMenuItemL1.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripMenuItemL1.Text = "L1"
        'ToolStripMenuItemL2
        Me.ToolStripMenuItemL2.Name = "ToolStripMenuItemL2"
        Me.ToolStripMenuItemL2.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripMenuItemL2.Text = "L2"
        'ToolStripMenuItemL3
        Me.ToolStripMenuItemL3.Name = "ToolStripMenuItemL3"
        Me.ToolStripMenuItemL3.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripMenuItemL3.Text = "L3"
        'ToolStripMenuItemL4
        Me.ToolStripMenuItemL4.Name = "ToolStripMenuItemL4"
        Me.ToolStripMenuItemL4.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripMenuItemL4.Text = "L4"
        'MainTabControl
        Me.MainTabControl.Controls.Add(Me.tabSite)
        Me.MainTabControl.Controls.Add(Me.tabConfig)
        Me.MainTabControl.Controls.Add(Me.tabServiceSettings)
        Me.MainTabControl.Controls.Add(Me.tabQuickView)
        Me.MainTabControl.Controls.Add(Me.tabDisplayData)
        Me.MainTabControl.Controls.Add(Me.tabRAndDOnlyMode)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.Location = New System.Drawing.Point(0, 24)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.Size = New System.Drawing.Size(1000, 654)
        Me.MainTabControl.TabIndex = 26
        'pnlPhaseDisplay
        Me.pnlPhaseDisplay.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.pnlPhaseDisplay.Controls.Add(Me.btnSelectL4)
        Me.pnlPhaseDisplay.Controls.Add(Me.btnSelectL3)
        Me.pnlPhaseDisplay.Controls.Add(Me.btnSelectL2)
        Me.pnlPhaseDisplay.Controls.Add(Me.btnSelectL1)
        Me.pnlPhaseDisplay.Controls.Add(Me.cbSelectSlave)
        Me.pnlPhaseDisplay.Location = New System.Drawing.Point(702, 24)
        Me.pnlPhaseDisplay.Name = "pnlPhaseDisplay"
        Me.pnlPhaseDisplay.Size = New System.Drawing.Size(294, 21)
        Me.pnlPhaseDisplay.TabIndex = 0
        'btnSelectL4
        Me.btnSelectL4.Location = New System.Drawing.Point(132, 0)
        Me.btnSelectL4.Name = "btnSelectL4"
        Me.btnSelectL4.Size = New System.Drawing.Size(44, 21)
        Me.btnSelectL4.TabIndex = 0
        Me.btnSelectL4.Text = "L4"
        'btnSelectL3
        Me.btnSelectL3.Location = New System.Drawing.Point(88, 0)
        Me.btnSelectL3.Name = "btnSelectL3"
        Me.btnSelectL3.Size = New System.Drawing.Size(44, 21)
        Me.btnSelectL3.TabIndex = 1
        Me.btnSelectL3.Text = "L3"
        'btnSelectL2
        Me.btnSelectL2.Location = New System.Drawing.Point(44, 0)
        Me.btnSelectL2.Name = "btnSelectL2"
        Me.btnSelectL2.Size = New System.Drawing.Size(44, 21)
        Me.btnSelectL2.TabIndex = 2
        Me.btnSelectL2.Text = "L2"
        'btnSelectL1
        Me.btnSelectL1.Location = New System.Drawing.Point(0, 0)
        Me.btnSelectL1.Name = "btnSelectL1"
        Me.btnSelectL1.Size = New System.Drawing.Size(44, 21)
        Me.btnSelectL1.TabIndex = 3
        Me.btnSelectL1.Text = "L1"
        'cbSelectSlave
        Me.cbSelectSlave.Location = New System.Drawing.Point(176, 0)
        Me.cbSelectSlave.Name = "cbSelectSlave"
        Me.cbSelectSlave.Size = New System.Drawing.Size(116, 21)
        Me.cbSelectSlave.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.cbSelectSlave, "Select Slave")
        'PanelHelpReminder
        Me.PanelHelpReminder.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.PanelHelpReminder.Controls.Add(Me.lblHelpReminderClose)
        Me.PanelHelpReminder.Controls.Add(Me.cbHelpReminderDoNotShow)
        Me.PanelHelpReminder.Controls.Add(Me.Label31)
        Me.PanelHelpReminder.Controls.Add(Me.Label488)
        Me.PanelHelpReminder.Location = New System.Drawing.Point(440, 24)
        Me.PanelHelpReminder.Name = "PanelHelpReminder"
        Me.PanelHelpReminder.Size = New System.Drawing.Size(355, 23)
        Me.PanelHelpReminder.TabIndex = 1
        'lblHelpReminderClose
        Me.lblHelpReminderClose.AutoSize = True
        Me.lblHelpReminderClose.Location = New System.Drawing.Point(341, 5)
        Me.lblHelpReminderClose.Name = "lblHelpReminderClose"
        Me.lblHelpReminderClose.Text = "X"
        'cbHelpReminderDoNotShow
        Me.cbHelpReminderDoNotShow.AutoSize = True
        Me.cbHelpReminderDoNotShow.Location = New System.Drawing.Point(198, 3)
        Me.cbHelpReminderDoNotShow.Name = "cbHelpReminderDoNotShow"
        Me.cbHelpReminderDoNotShow.TabIndex = 1
        Me.cbHelpReminderDoNotShow.Text = "Do not show again"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(3, 5)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "For help, see the Help menu."
        'Label488
        Me.Label488.AutoSize = True
        Me.Label488.Location = New System.Drawing.Point(3, 3)
        Me.Label488.Name = "Label488"
        Me.Label488.Visible = False
        'lblConectionStatusStatusBar
        Me.lblConectionStatusStatusBar.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblConectionStatusStatusBar.Location = New System.Drawing.Point(200, 683)
        Me.lblConectionStatusStatusBar.Name = "lblConectionStatusStatusBar"
        Me.lblConectionStatusStatusBar.Size = New System.Drawing.Size(150, 13)
        'lblConectionTimeStatusBar
        Me.lblConectionTimeStatusBar.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblConectionTimeStatusBar.Location = New System.Drawing.Point(362, 683)
        Me.lblConectionTimeStatusBar.Name = "lblConectionTimeStatusBar"
        Me.lblConectionTimeStatusBar.Size = New System.Drawing.Size(110, 13)
        'lblInverterDateAndTimeStatusBar
        Me.lblInverterDateAndTimeStatusBar.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblInverterDateAndTimeStatusBar.Location = New System.Drawing.Point(484, 683)
        Me.lblInverterDateAndTimeStatusBar.Name = "lblInverterDateAndTimeStatusBar"
        Me.lblInverterDateAndTimeStatusBar.Size = New System.Drawing.Size(150, 13)
        'picACScourceStatus
        Me.picACScourceStatus.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.picACScourceStatus.Location = New System.Drawing.Point(646, 681)
        Me.picACScourceStatus.Name = "picACScourceStatus"
        Me.picACScourceStatus.Size = New System.Drawing.Size(16, 16)
        'picOutputStatus
        Me.picOutputStatus.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.picOutputStatus.Location = New System.Drawing.Point(674, 681)
        Me.picOutputStatus.Name = "picOutputStatus"
        Me.picOutputStatus.Size = New System.Drawing.Size(16, 16)
        'lblOutputModeStatusBar
        Me.lblOutputModeStatusBar.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblOutputModeStatusBar.Location = New System.Drawing.Point(702, 683)
        Me.lblOutputModeStatusBar.Name = "lblOutputModeStatusBar"
        Me.lblOutputModeStatusBar.Size = New System.Drawing.Size(130, 13)
        'lblServiceRequiredStatusBar
        Me.lblServiceRequiredStatusBar.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lblServiceRequiredStatusBar.Location = New System.Drawing.Point(844, 683)
        Me.lblServiceRequiredStatusBar.Name = "lblServiceRequiredStatusBar"
        Me.lblServiceRequiredStatusBar.Size = New System.Drawing.Size(180, 13)
        'PictureBox8
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.Visible = False
        'PictureBox9
        Me.PictureBox9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox9.Visible = False
        'PictureBox10
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.Visible = False
        'PictureBox11
        Me.PictureBox11.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox11.Visible = False
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Visible = False
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Visible = False
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Visible = False
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Visible = False
        'PictureBox12
        Me.PictureBox12.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox12.Visible = False
        'PictureBox13
        Me.PictureBox13.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox13.Visible = False
        'PictureBox14
        Me.PictureBox14.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox14.Visible = False
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Visible = False
        'ComboBox4
        Me.ComboBox4.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(0, 0)
        Me.ComboBox4.TabIndex = 21
        Me.ComboBox4.Visible = False
        'ComboBox5
        Me.ComboBox5.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(0, 0)
        Me.ComboBox5.TabIndex = 22
        Me.ComboBox5.Visible = False
        'ComboBox6
        Me.ComboBox6.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(0, 0)
        Me.ComboBox6.TabIndex = 23
        Me.ComboBox6.Visible = False
        'ComboBox10
        Me.ComboBox10.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(0, 0)
        Me.ComboBox10.TabIndex = 24
        Me.ComboBox10.Visible = False
        'ComboBox11
        Me.ComboBox11.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(0, 0)
        Me.ComboBox11.TabIndex = 25
        Me.ComboBox11.Visible = False
        'RecieveTimeOutTimer
        Me.RecieveTimeOutTimer.Interval = 1000
        'MainFormTimer
        Me.MainFormTimer.Enabled = True
        Me.MainFormTimer.Interval = 125
        'tmrRe_enableQvPanel
        Me.tmrRe_enableQvPanel.Interval = 500
        'fclsMain
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.pnlPhaseDisplay)
        Me.Controls.Add(Me.PanelHelpReminder)
        Me.Controls.Add(Me.lblConectionStatusStatusBar)
        Me.Controls.Add(Me.lblConectionTimeStatusBar)
        Me.Controls.Add(Me.lblInverterDateAndTimeStatusBar)
        Me.Controls.Add(Me.picACScourceStatus)
        Me.Controls.Add(Me.picOutputStatus)
        Me.Controls.Add(Me.lblOutputModeStatusBar)
        Me.Controls.Add(Me.lblServiceRequiredStatusBar)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.ComboBox6)
        Me.Controls.Add(Me.ComboBox10)
        Me.Controls.Add(Me.ComboBox11)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "fclsMain"
        Me.PanelHelpReminder.ResumeLayout(False)
        Me.PanelHelpReminder.PerformLayout()
        Me.pnlPhaseDisplay.ResumeLayout(False)
        Me.pnlPhaseDisplay.PerformLayout()
        Me.tabRAndDOnlyMode.ResumeLayout(False)
        Me.tabRAndDOnlyMode.PerformLayout()
        Me.tabDisplayData.ResumeLayout(False)
        Me.tabDisplayData.PerformLayout()
        Me.tabQuickView.ResumeLayout(False)
        Me.tabQuickView.PerformLayout()
        Me.tabServiceSettings.ResumeLayout(False)
        Me.tabServiceSettings.PerformLayout()
        Me.tabConfig.ResumeLayout(False)
        Me.tabConfig.PerformLayout()
        Me.tabSite.ResumeLayout(False)
        Me.tabSite.PerformLayout()
        Me.MainTabControl.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSite page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSite()
        Me.SiteTabControl = New System.Windows.Forms.TabControl()
        Me.tabInverterInSIteTab = New System.Windows.Forms.TabPage()
        Me.btnAssociateNewConfig = New System.Windows.Forms.Button()
        Me.lblNoteAboutAssociatingConfigs = New System.Windows.Forms.Label()
        Me.cbInverterModel = New SP_LINK.AntiScrollComboBox()
        Me.btnConvertSiteToOldSpPro = New System.Windows.Forms.Button()
        Me.btnAssociateExistingConfig = New System.Windows.Forms.Button()
        Me.lblConfigFileWhichIsAssociatedToCurrentSite = New System.Windows.Forms.Label()
        Me.tbConfigFileWhichIsAssociatedToCurrentSite = New System.Windows.Forms.TextBox()
        Me.dtpInstallationDate = New System.Windows.Forms.DateTimePicker()
        Me.lblInstallationDate = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.tbSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblInveterModel = New System.Windows.Forms.Label()
        Me.tabConnection = New System.Windows.Forms.TabPage()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.tbIPAddress = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.tbIPPort = New System.Windows.Forms.MaskedTextBox()
        Me.lblPortAstrix = New System.Windows.Forms.Label()
        Me.lblIPAddressAstrix = New System.Windows.Forms.Label()
        Me.lblModemPhoneNumberAstrix = New System.Windows.Forms.Label()
        Me.tbUserAccessPassword = New System.Windows.Forms.TextBox()
        Me.lblUserAccessPasswordAstrix = New System.Windows.Forms.Label()
        Me.lblUserAccessPassword = New System.Windows.Forms.Label()
        Me.cbComPort = New SP_LINK.AntiScrollComboBox()
        Me.cbComRate = New SP_LINK.AntiScrollComboBox()
        Me.cbConnectionType = New SP_LINK.AntiScrollComboBox()
        Me.tbModemNumber = New System.Windows.Forms.TextBox()
        Me.lblModemInit = New System.Windows.Forms.Label()
        Me.lblConnectionType = New System.Windows.Forms.Label()
        Me.tbModemInit = New System.Windows.Forms.TextBox()
        Me.IPScanResults = New System.Windows.Forms.ListBox()
        Me.pbIPScan = New System.Windows.Forms.ProgressBar()
        Me.btnIPScan = New System.Windows.Forms.Button()
        Me.lbDetectedDevices = New System.Windows.Forms.Label()
        Me.chkAutoConnect = New System.Windows.Forms.CheckBox()
        Me.cbDisableAutoBaudRate = New System.Windows.Forms.CheckBox()
        Me.chkDoNotLogin = New System.Windows.Forms.CheckBox()
        Me.cbUsbDevices = New SP_LINK.AntiScrollComboBox()
        Me.cbStopUSBScanForFTDI = New System.Windows.Forms.CheckBox()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.lbSelectLiveSerials = New System.Windows.Forms.ListBox()
        Me.lblSelectLivePassword = New System.Windows.Forms.Label()
        Me.lblSelectLivePasswordAsterisk = New System.Windows.Forms.Label()
        Me.lblSelectLiveUsernameAsterisk = New System.Windows.Forms.Label()
        Me.lblSelectLiveUsername = New System.Windows.Forms.Label()
        Me.tbSelectLivePassword = New System.Windows.Forms.TextBox()
        Me.tbSelectLiveUsername = New System.Windows.Forms.TextBox()
        Me.btnFindDirectConnectedSPPRO = New System.Windows.Forms.Button()
        Me.lblComPortAstrix = New System.Windows.Forms.Label()
        Me.lblConnectionTypeAstrix = New System.Windows.Forms.Label()
        Me.lblModemPhoneNumber = New System.Windows.Forms.Label()
        Me.tabComponents = New System.Windows.Forms.TabPage()
        Me.gbSiteDetails = New System.Windows.Forms.GroupBox()
        Me.tbSystemIntegrator = New System.Windows.Forms.TextBox()
        Me.lblSiteIntegrator = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.lblSiteRequiredFields = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblSitePhone = New System.Windows.Forms.Label()
        Me.picbSiteImagePreview = New System.Windows.Forms.PictureBox()
        Me.lblSiteAddress = New System.Windows.Forms.Label()
        Me.tbAddress = New System.Windows.Forms.TextBox()
        Me.tbSitePhone = New System.Windows.Forms.TextBox()
        Me.lblSiteContact = New System.Windows.Forms.Label()
        Me.tbSiteContact = New System.Windows.Forms.TextBox()
        Me.lblSiteName = New System.Windows.Forms.Label()
        Me.tbSiteName = New System.Windows.Forms.TextBox()
        Me.tbDalsalioAcreditationNo = New System.Windows.Forms.TextBox()
        Me.lblAccreditationNumber = New System.Windows.Forms.Label()
        Me.gbShunt2Device = New System.Windows.Forms.GroupBox()
        Me.tbShunt2Info = New System.Windows.Forms.TextBox()
        Me.picbShunt2Preview = New System.Windows.Forms.PictureBox()
        Me.gbACInput = New System.Windows.Forms.GroupBox()
        Me.tbACInputInfo = New System.Windows.Forms.TextBox()
        Me.picbACInputPreview = New System.Windows.Forms.PictureBox()
        Me.gbShunt1Device = New System.Windows.Forms.GroupBox()
        Me.tbShunt1Info = New System.Windows.Forms.TextBox()
        Me.picbShunt1Preview = New System.Windows.Forms.PictureBox()
        Me.gbBattery = New System.Windows.Forms.GroupBox()
        Me.tbBatteryInfo = New System.Windows.Forms.TextBox()
        Me.picbBatteryPreview = New System.Windows.Forms.PictureBox()
        Me.TabMulti = New System.Windows.Forms.TabPage()
        Me.ListBoxMultiPhaseDetected = New System.Windows.Forms.ListBox()
        Me.ListBoxMasterL2 = New System.Windows.Forms.ListBox()
        Me.ListBoxMasterL4 = New System.Windows.Forms.ListBox()
        Me.ListBoxMasterL3 = New System.Windows.Forms.ListBox()
        Me.ListBoxMasterL1 = New System.Windows.Forms.ListBox()
        Me.lblMultiL4 = New System.Windows.Forms.Label()
        Me.lblMultiL3 = New System.Windows.Forms.Label()
        Me.lblMultiL2 = New System.Windows.Forms.Label()
        Me.lblMultiL1 = New System.Windows.Forms.Label()
        Me.lblMultiPhaseFollowers = New System.Windows.Forms.Label()
        Me.lblMultiPhaseControllers = New System.Windows.Forms.Label()
        Me.ListBoxSlaveL2 = New System.Windows.Forms.ListBox()
        Me.ListBoxSlaveL4 = New System.Windows.Forms.ListBox()
        Me.ListBoxSlaveL3 = New System.Windows.Forms.ListBox()
        Me.ListBoxSlaveL1 = New System.Windows.Forms.ListBox()
        Me.btnMultiPhaseScan = New System.Windows.Forms.Button()
        Me.lblMultiUnassigned = New System.Windows.Forms.Label()
        Me.lblMultiInverterPlan = New System.Windows.Forms.Label()
        Me.btnMultiPhaseSave = New System.Windows.Forms.Button()
        Me.lblMultiDragDrop = New System.Windows.Forms.Label()
        Me.lblMultiSave = New System.Windows.Forms.Label()
        Me.lblMultiPhaseError = New System.Windows.Forms.Label()
        Me.gbFactoryMulti = New System.Windows.Forms.GroupBox()
        Me.cbAdvancedMultiPhasePhase_L1 = New SP_LINK.AntiScrollComboBox()
        Me.cbAdvancedMultiPhasePhase_L4 = New SP_LINK.AntiScrollComboBox()
        Me.cbAdvancedMultiPhasePhase_L3 = New SP_LINK.AntiScrollComboBox()
        Me.cbAdvancedMultiPhasePhase_L2 = New SP_LINK.AntiScrollComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListBoxMultiPhaseNoResponse = New System.Windows.Forms.ListBox()
        Me.chkUnlockDragNDrop = New System.Windows.Forms.CheckBox()
        Me.pnlMultiLegend = New System.Windows.Forms.Panel()
        Me.lblMultiPhaseLegendCommissioned = New System.Windows.Forms.Label()
        Me.pnlMultiPhaseLegendUnassigned = New System.Windows.Forms.Panel()
        Me.lblMultiPhaseLegendAssigned = New System.Windows.Forms.Label()
        Me.pnlMultiPhaseLegendAssigned = New System.Windows.Forms.Panel()
        Me.lblMultiPhaseLegendUnassigned = New System.Windows.Forms.Label()
        Me.pnlMultiPhaseLegendCommissioned = New System.Windows.Forms.Panel()
        Me.tbSiteMultiPhase = New System.Windows.Forms.TextBox()
        Me.gbSiteMultiFactory = New System.Windows.Forms.GroupBox()
        Me.tabSite.SuspendLayout()
        Me.SiteTabControl.SuspendLayout()
        Me.tabInverterInSIteTab.SuspendLayout()
        Me.tabConnection.SuspendLayout()
        Me.tabComponents.SuspendLayout()
        Me.gbSiteDetails.SuspendLayout()
        Me.gbShunt2Device.SuspendLayout()
        Me.gbACInput.SuspendLayout()
        Me.gbShunt1Device.SuspendLayout()
        Me.gbBattery.SuspendLayout()
        Me.TabMulti.SuspendLayout()
        Me.gbFactoryMulti.SuspendLayout()
        Me.pnlMultiLegend.SuspendLayout()
        Me.pnlMultiPhaseLegendUnassigned.SuspendLayout()
        Me.pnlMultiPhaseLegendAssigned.SuspendLayout()
        Me.pnlMultiPhaseLegendCommissioned.SuspendLayout()
        Me.gbSiteMultiFactory.SuspendLayout()
        'tabSite
        Me.tabSite.Controls.Add(Me.SiteTabControl)
        Me.tabSite.Location = New System.Drawing.Point(4, 22)
        Me.tabSite.Name = "tabSite"
        Me.tabSite.Size = New System.Drawing.Size(992, 628)
        Me.tabSite.Text = "Site"
        'SiteTabControl
        Me.SiteTabControl.Controls.Add(Me.tabInverterInSIteTab)
        Me.SiteTabControl.Controls.Add(Me.tabConnection)
        Me.SiteTabControl.Controls.Add(Me.tabComponents)
        Me.SiteTabControl.Controls.Add(Me.TabMulti)
        Me.SiteTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SiteTabControl.Location = New System.Drawing.Point(0, 0)
        Me.SiteTabControl.Name = "SiteTabControl"
        Me.SiteTabControl.Size = New System.Drawing.Size(992, 628)
        Me.SiteTabControl.TabIndex = 0
        'tabInverterInSIteTab
        Me.tabInverterInSIteTab.AutoScroll = True
        Me.tabInverterInSIteTab.Controls.Add(Me.btnAssociateNewConfig)
        Me.tabInverterInSIteTab.Controls.Add(Me.lblNoteAboutAssociatingConfigs)
        Me.tabInverterInSIteTab.Controls.Add(Me.cbInverterModel)
        Me.tabInverterInSIteTab.Controls.Add(Me.btnConvertSiteToOldSpPro)
        Me.tabInverterInSIteTab.Controls.Add(Me.btnAssociateExistingConfig)
        Me.tabInverterInSIteTab.Controls.Add(Me.lblConfigFileWhichIsAssociatedToCurrentSite)
        Me.tabInverterInSIteTab.Controls.Add(Me.tbConfigFileWhichIsAssociatedToCurrentSite)
        Me.tabInverterInSIteTab.Controls.Add(Me.dtpInstallationDate)
        Me.tabInverterInSIteTab.Controls.Add(Me.lblInstallationDate)
        Me.tabInverterInSIteTab.Controls.Add(Me.lblSerialNumber)
        Me.tabInverterInSIteTab.Controls.Add(Me.tbSerialNumber)
        Me.tabInverterInSIteTab.Controls.Add(Me.lblInveterModel)
        Me.tabInverterInSIteTab.Location = New System.Drawing.Point(4, 22)
        Me.tabInverterInSIteTab.Name = "tabInverterInSIteTab"
        Me.tabInverterInSIteTab.Size = New System.Drawing.Size(984, 602)
        Me.tabInverterInSIteTab.TabIndex = 0
        Me.tabInverterInSIteTab.Text = "Inverter Details"
        'btnAssociateNewConfig
        Me.btnAssociateNewConfig.Location = New System.Drawing.Point(3, 3)
        Me.btnAssociateNewConfig.Name = "btnAssociateNewConfig"
        Me.btnAssociateNewConfig.Size = New System.Drawing.Size(150, 23)
        Me.btnAssociateNewConfig.TabIndex = 0
        Me.btnAssociateNewConfig.Text = "Associate New Config"
        'lblNoteAboutAssociatingConfigs
        Me.lblNoteAboutAssociatingConfigs.AutoSize = True
        Me.lblNoteAboutAssociatingConfigs.Location = New System.Drawing.Point(3, 31)
        Me.lblNoteAboutAssociatingConfigs.Name = "lblNoteAboutAssociatingConfigs"
        Me.lblNoteAboutAssociatingConfigs.Text = "Note About Associating Configs"
        'cbInverterModel
        Me.cbInverterModel.Location = New System.Drawing.Point(309, 49)
        Me.cbInverterModel.Name = "cbInverterModel"
        Me.cbInverterModel.Size = New System.Drawing.Size(90, 21)
        Me.cbInverterModel.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbInverterModel, "Inverter Model")
        'btnConvertSiteToOldSpPro
        Me.btnConvertSiteToOldSpPro.Location = New System.Drawing.Point(3, 75)
        Me.btnConvertSiteToOldSpPro.Name = "btnConvertSiteToOldSpPro"
        Me.btnConvertSiteToOldSpPro.Size = New System.Drawing.Size(203, 23)
        Me.btnConvertSiteToOldSpPro.TabIndex = 3
        Me.btnConvertSiteToOldSpPro.Text = "Convert Site To Old Inverter"
        'btnAssociateExistingConfig
        Me.btnAssociateExistingConfig.Location = New System.Drawing.Point(212, 75)
        Me.btnAssociateExistingConfig.Name = "btnAssociateExistingConfig"
        Me.btnAssociateExistingConfig.Size = New System.Drawing.Size(183, 23)
        Me.btnAssociateExistingConfig.TabIndex = 4
        Me.btnAssociateExistingConfig.Text = "Associate Existing Config"
        'lblConfigFileWhichIsAssociatedToCurrentSite
        Me.lblConfigFileWhichIsAssociatedToCurrentSite.AutoSize = True
        Me.lblConfigFileWhichIsAssociatedToCurrentSite.Location = New System.Drawing.Point(3, 106)
        Me.lblConfigFileWhichIsAssociatedToCurrentSite.Name = "lblConfigFileWhichIsAssociatedToCurrentSite"
        Me.lblConfigFileWhichIsAssociatedToCurrentSite.Text = "Config File Which Is Associated To Current Site"
        'tbConfigFileWhichIsAssociatedToCurrentSite
        Me.tbConfigFileWhichIsAssociatedToCurrentSite.Location = New System.Drawing.Point(309, 103)
        Me.tbConfigFileWhichIsAssociatedToCurrentSite.Name = "tbConfigFileWhichIsAssociatedToCurrentSite"
        Me.tbConfigFileWhichIsAssociatedToCurrentSite.Size = New System.Drawing.Size(200, 20)
        Me.tbConfigFileWhichIsAssociatedToCurrentSite.TabIndex = 6
        'dtpInstallationDate
        Me.dtpInstallationDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpInstallationDate.Location = New System.Drawing.Point(309, 128)
        Me.dtpInstallationDate.Name = "dtpInstallationDate"
        Me.dtpInstallationDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpInstallationDate.TabIndex = 7
        'lblInstallationDate
        Me.lblInstallationDate.AutoSize = True
        Me.lblInstallationDate.Location = New System.Drawing.Point(3, 131)
        Me.lblInstallationDate.Name = "lblInstallationDate"
        Me.lblInstallationDate.Text = "Installation Date"
        'lblSerialNumber
        Me.lblSerialNumber.AutoSize = True
        Me.lblSerialNumber.Location = New System.Drawing.Point(3, 156)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Text = "Serial Number"
        'tbSerialNumber
        Me.tbSerialNumber.Location = New System.Drawing.Point(309, 153)
        Me.tbSerialNumber.Name = "tbSerialNumber"
        Me.tbSerialNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbSerialNumber.TabIndex = 10
        'lblInveterModel
        Me.lblInveterModel.AutoSize = True
        Me.lblInveterModel.Location = New System.Drawing.Point(3, 53)
        Me.lblInveterModel.Name = "lblInveterModel"
        Me.lblInveterModel.Text = "Inverter Model"
        'tabConnection
        Me.tabConnection.AutoScroll = True
        Me.tabConnection.Controls.Add(Me.lblIPAddress)
        Me.tabConnection.Controls.Add(Me.tbIPAddress)
        Me.tabConnection.Controls.Add(Me.lblPort)
        Me.tabConnection.Controls.Add(Me.tbIPPort)
        Me.tabConnection.Controls.Add(Me.lblPortAstrix)
        Me.tabConnection.Controls.Add(Me.lblIPAddressAstrix)
        Me.tabConnection.Controls.Add(Me.lblModemPhoneNumberAstrix)
        Me.tabConnection.Controls.Add(Me.tbUserAccessPassword)
        Me.tabConnection.Controls.Add(Me.lblUserAccessPasswordAstrix)
        Me.tabConnection.Controls.Add(Me.lblUserAccessPassword)
        Me.tabConnection.Controls.Add(Me.cbComPort)
        Me.tabConnection.Controls.Add(Me.cbComRate)
        Me.tabConnection.Controls.Add(Me.cbConnectionType)
        Me.tabConnection.Controls.Add(Me.tbModemNumber)
        Me.tabConnection.Controls.Add(Me.lblModemInit)
        Me.tabConnection.Controls.Add(Me.lblConnectionType)
        Me.tabConnection.Controls.Add(Me.tbModemInit)
        Me.tabConnection.Controls.Add(Me.IPScanResults)
        Me.tabConnection.Controls.Add(Me.pbIPScan)
        Me.tabConnection.Controls.Add(Me.btnIPScan)
        Me.tabConnection.Controls.Add(Me.lbDetectedDevices)
        Me.tabConnection.Controls.Add(Me.chkAutoConnect)
        Me.tabConnection.Controls.Add(Me.cbDisableAutoBaudRate)
        Me.tabConnection.Controls.Add(Me.chkDoNotLogin)
        Me.tabConnection.Controls.Add(Me.cbUsbDevices)
        Me.tabConnection.Controls.Add(Me.cbStopUSBScanForFTDI)
        Me.tabConnection.Controls.Add(Me.btnConnect)
        Me.tabConnection.Controls.Add(Me.lbSelectLiveSerials)
        Me.tabConnection.Controls.Add(Me.lblSelectLivePassword)
        Me.tabConnection.Controls.Add(Me.lblSelectLivePasswordAsterisk)
        Me.tabConnection.Controls.Add(Me.lblSelectLiveUsernameAsterisk)
        Me.tabConnection.Controls.Add(Me.lblSelectLiveUsername)
        Me.tabConnection.Controls.Add(Me.tbSelectLivePassword)
        Me.tabConnection.Controls.Add(Me.tbSelectLiveUsername)
        Me.tabConnection.Controls.Add(Me.btnFindDirectConnectedSPPRO)
        Me.tabConnection.Controls.Add(Me.lblComPortAstrix)
        Me.tabConnection.Controls.Add(Me.lblConnectionTypeAstrix)
        Me.tabConnection.Controls.Add(Me.lblModemPhoneNumber)
        Me.tabConnection.Location = New System.Drawing.Point(4, 22)
        Me.tabConnection.Name = "tabConnection"
        Me.tabConnection.Size = New System.Drawing.Size(984, 602)
        Me.tabConnection.TabIndex = 1
        Me.tabConnection.Text = "Connection"
        'lblIPAddress
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Location = New System.Drawing.Point(3, 84)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Text = "IP Address"
        'tbIPAddress
        Me.tbIPAddress.Location = New System.Drawing.Point(162, 81)
        Me.tbIPAddress.Name = "tbIPAddress"
        Me.tbIPAddress.Size = New System.Drawing.Size(200, 20)
        Me.tbIPAddress.TabIndex = 1
        'lblPort
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(3, 109)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Text = "Port"
        'tbIPPort
        Me.tbIPPort.Location = New System.Drawing.Point(162, 106)
        Me.tbIPPort.Name = "tbIPPort"
        Me.tbIPPort.Size = New System.Drawing.Size(70, 20)
        Me.tbIPPort.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbIPPort, "IP Port")
        'lblPortAstrix
        Me.lblPortAstrix.AutoSize = True
        Me.lblPortAstrix.Location = New System.Drawing.Point(145, 109)
        Me.lblPortAstrix.Name = "lblPortAstrix"
        Me.lblPortAstrix.Text = "*"
        'lblIPAddressAstrix
        Me.lblIPAddressAstrix.AutoSize = True
        Me.lblIPAddressAstrix.Location = New System.Drawing.Point(145, 84)
        Me.lblIPAddressAstrix.Name = "lblIPAddressAstrix"
        Me.lblIPAddressAstrix.Text = "*"
        'lblModemPhoneNumberAstrix
        Me.lblModemPhoneNumberAstrix.AutoSize = True
        Me.lblModemPhoneNumberAstrix.Location = New System.Drawing.Point(145, 134)
        Me.lblModemPhoneNumberAstrix.Name = "lblModemPhoneNumberAstrix"
        Me.lblModemPhoneNumberAstrix.Text = "*"
        'tbUserAccessPassword
        Me.tbUserAccessPassword.Location = New System.Drawing.Point(162, 231)
        Me.tbUserAccessPassword.Name = "tbUserAccessPassword"
        Me.tbUserAccessPassword.Size = New System.Drawing.Size(90, 20)
        Me.tbUserAccessPassword.TabIndex = 7
        'lblUserAccessPasswordAstrix
        Me.lblUserAccessPasswordAstrix.AutoSize = True
        Me.lblUserAccessPasswordAstrix.Location = New System.Drawing.Point(145, 234)
        Me.lblUserAccessPasswordAstrix.Name = "lblUserAccessPasswordAstrix"
        Me.lblUserAccessPasswordAstrix.Text = "*"
        'lblUserAccessPassword
        Me.lblUserAccessPassword.AutoSize = True
        Me.lblUserAccessPassword.Location = New System.Drawing.Point(3, 234)
        Me.lblUserAccessPassword.Name = "lblUserAccessPassword"
        Me.lblUserAccessPassword.Text = "User Access Password"
        'cbComPort
        Me.cbComPort.Location = New System.Drawing.Point(145, 29)
        Me.cbComPort.Name = "cbComPort"
        Me.cbComPort.Size = New System.Drawing.Size(90, 21)
        Me.cbComPort.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.cbComPort, "Com Port")
        'cbComRate
        Me.cbComRate.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        Me.cbComRate.Location = New System.Drawing.Point(241, 29)
        Me.cbComRate.Name = "cbComRate"
        Me.cbComRate.Size = New System.Drawing.Size(90, 21)
        Me.cbComRate.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cbComRate, "Com Rate")
        'cbConnectionType
        Me.cbConnectionType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConnectionType.Items.AddRange(New Object() {"USB", "Serial", "Direct", "Modem", "Network", "Wireless", "Arvio E-Maxx", "Welrivik E-Maxx", "Select.live"})
        Me.cbConnectionType.Location = New System.Drawing.Point(162, 3)
        Me.cbConnectionType.Name = "cbConnectionType"
        Me.cbConnectionType.Size = New System.Drawing.Size(131, 21)
        Me.cbConnectionType.TabIndex = 12
        'tbModemNumber
        Me.tbModemNumber.Location = New System.Drawing.Point(162, 131)
        Me.tbModemNumber.Name = "tbModemNumber"
        Me.tbModemNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbModemNumber.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbModemNumber, "Modem Number")
        'lblModemInit
        Me.lblModemInit.AutoSize = True
        Me.lblModemInit.Location = New System.Drawing.Point(3, 159)
        Me.lblModemInit.Name = "lblModemInit"
        Me.lblModemInit.Text = "Modem Init"
        'lblConnectionType
        Me.lblConnectionType.AutoSize = True
        Me.lblConnectionType.Location = New System.Drawing.Point(3, 7)
        Me.lblConnectionType.Name = "lblConnectionType"
        Me.lblConnectionType.Text = "Connection Type"
        'tbModemInit
        Me.tbModemInit.Location = New System.Drawing.Point(145, 156)
        Me.tbModemInit.Name = "tbModemInit"
        Me.tbModemInit.Size = New System.Drawing.Size(90, 20)
        Me.tbModemInit.TabIndex = 16
        'IPScanResults
        Me.IPScanResults.Location = New System.Drawing.Point(3, 352)
        Me.IPScanResults.Name = "IPScanResults"
        Me.IPScanResults.Size = New System.Drawing.Size(130, 82)
        Me.IPScanResults.TabIndex = 17
        'pbIPScan
        Me.pbIPScan.Location = New System.Drawing.Point(84, 306)
        Me.pbIPScan.Name = "pbIPScan"
        Me.pbIPScan.Size = New System.Drawing.Size(200, 18)
        Me.pbIPScan.TabIndex = 18
        'btnIPScan
        Me.btnIPScan.Location = New System.Drawing.Point(3, 306)
        Me.btnIPScan.Name = "btnIPScan"
        Me.btnIPScan.Size = New System.Drawing.Size(75, 23)
        Me.btnIPScan.TabIndex = 19
        Me.btnIPScan.Text = "IP Scan"
        'lbDetectedDevices
        Me.lbDetectedDevices.AutoSize = True
        Me.lbDetectedDevices.Location = New System.Drawing.Point(3, 334)
        Me.lbDetectedDevices.Name = "lbDetectedDevices"
        Me.lbDetectedDevices.Text = "Detected Devices"
        'chkAutoConnect
        Me.chkAutoConnect.AutoSize = True
        Me.chkAutoConnect.Location = New System.Drawing.Point(3, 256)
        Me.chkAutoConnect.Name = "chkAutoConnect"
        Me.chkAutoConnect.TabIndex = 21
        Me.chkAutoConnect.Text = "Auto Connect"
        'cbDisableAutoBaudRate
        Me.cbDisableAutoBaudRate.AutoSize = True
        Me.cbDisableAutoBaudRate.Location = New System.Drawing.Point(337, 31)
        Me.cbDisableAutoBaudRate.Name = "cbDisableAutoBaudRate"
        Me.cbDisableAutoBaudRate.TabIndex = 22
        Me.cbDisableAutoBaudRate.Text = "Disable Auto Baud Rate"
        'chkDoNotLogin
        Me.chkDoNotLogin.AutoSize = True
        Me.chkDoNotLogin.Location = New System.Drawing.Point(113, 256)
        Me.chkDoNotLogin.Name = "chkDoNotLogin"
        Me.chkDoNotLogin.TabIndex = 23
        Me.chkDoNotLogin.Text = "Do Not Login"
        'cbUsbDevices
        Me.cbUsbDevices.Items.AddRange(New Object() {"<No devices detected>"})
        Me.cbUsbDevices.Location = New System.Drawing.Point(3, 55)
        Me.cbUsbDevices.Name = "cbUsbDevices"
        Me.cbUsbDevices.Size = New System.Drawing.Size(171, 21)
        Me.cbUsbDevices.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.cbUsbDevices, "USB Devices")
        'cbStopUSBScanForFTDI
        Me.cbStopUSBScanForFTDI.AutoSize = True
        Me.cbStopUSBScanForFTDI.Location = New System.Drawing.Point(180, 57)
        Me.cbStopUSBScanForFTDI.Name = "cbStopUSBScanForFTDI"
        Me.cbStopUSBScanForFTDI.TabIndex = 25
        Me.cbStopUSBScanForFTDI.Text = "Stop USB Scan For FTDI"
        'btnConnect
        Me.btnConnect.Location = New System.Drawing.Point(3, 278)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 23)
        Me.btnConnect.TabIndex = 26
        Me.btnConnect.Text = "Connect"
        'lbSelectLiveSerials
        Me.lbSelectLiveSerials.Location = New System.Drawing.Point(139, 352)
        Me.lbSelectLiveSerials.Name = "lbSelectLiveSerials"
        Me.lbSelectLiveSerials.Size = New System.Drawing.Size(130, 82)
        Me.lbSelectLiveSerials.TabIndex = 27
        'lblSelectLivePassword
        Me.lblSelectLivePassword.AutoSize = True
        Me.lblSelectLivePassword.Location = New System.Drawing.Point(3, 209)
        Me.lblSelectLivePassword.Name = "lblSelectLivePassword"
        Me.lblSelectLivePassword.Text = "Select Live Password"
        'lblSelectLivePasswordAsterisk
        Me.lblSelectLivePasswordAsterisk.AutoSize = True
        Me.lblSelectLivePasswordAsterisk.Location = New System.Drawing.Point(145, 209)
        Me.lblSelectLivePasswordAsterisk.Name = "lblSelectLivePasswordAsterisk"
        Me.lblSelectLivePasswordAsterisk.Text = "*"
        'lblSelectLiveUsernameAsterisk
        Me.lblSelectLiveUsernameAsterisk.AutoSize = True
        Me.lblSelectLiveUsernameAsterisk.Location = New System.Drawing.Point(145, 184)
        Me.lblSelectLiveUsernameAsterisk.Name = "lblSelectLiveUsernameAsterisk"
        Me.lblSelectLiveUsernameAsterisk.Text = "*"
        'lblSelectLiveUsername
        Me.lblSelectLiveUsername.AutoSize = True
        Me.lblSelectLiveUsername.Location = New System.Drawing.Point(3, 184)
        Me.lblSelectLiveUsername.Name = "lblSelectLiveUsername"
        Me.lblSelectLiveUsername.Text = "Select Live Username"
        'tbSelectLivePassword
        Me.tbSelectLivePassword.Location = New System.Drawing.Point(162, 206)
        Me.tbSelectLivePassword.Name = "tbSelectLivePassword"
        Me.tbSelectLivePassword.Size = New System.Drawing.Size(90, 20)
        Me.tbSelectLivePassword.TabIndex = 32
        'tbSelectLiveUsername
        Me.tbSelectLiveUsername.Location = New System.Drawing.Point(162, 181)
        Me.tbSelectLiveUsername.Name = "tbSelectLiveUsername"
        Me.tbSelectLiveUsername.Size = New System.Drawing.Size(90, 20)
        Me.tbSelectLiveUsername.TabIndex = 33
        'btnFindDirectConnectedSPPRO
        Me.btnFindDirectConnectedSPPRO.Location = New System.Drawing.Point(84, 278)
        Me.btnFindDirectConnectedSPPRO.Name = "btnFindDirectConnectedSPPRO"
        Me.btnFindDirectConnectedSPPRO.Size = New System.Drawing.Size(104, 23)
        Me.btnFindDirectConnectedSPPRO.TabIndex = 34
        Me.btnFindDirectConnectedSPPRO.Text = "Find inverter"
        'lblComPortAstrix
        Me.lblComPortAstrix.AutoSize = True
        Me.lblComPortAstrix.Location = New System.Drawing.Point(3, 33)
        Me.lblComPortAstrix.Name = "lblComPortAstrix"
        Me.lblComPortAstrix.Text = "*"
        'lblConnectionTypeAstrix
        Me.lblConnectionTypeAstrix.AutoSize = True
        Me.lblConnectionTypeAstrix.Location = New System.Drawing.Point(145, 7)
        Me.lblConnectionTypeAstrix.Name = "lblConnectionTypeAstrix"
        Me.lblConnectionTypeAstrix.Text = "*"
        'lblModemPhoneNumber
        Me.lblModemPhoneNumber.AutoSize = True
        Me.lblModemPhoneNumber.Location = New System.Drawing.Point(3, 134)
        Me.lblModemPhoneNumber.Name = "lblModemPhoneNumber"
        Me.lblModemPhoneNumber.Text = "Modem Phone Number"
        'tabComponents
        Me.tabComponents.AutoScroll = True
        Me.tabComponents.Controls.Add(Me.gbSiteDetails)
        Me.tabComponents.Controls.Add(Me.gbShunt2Device)
        Me.tabComponents.Controls.Add(Me.gbACInput)
        Me.tabComponents.Controls.Add(Me.gbShunt1Device)
        Me.tabComponents.Controls.Add(Me.gbBattery)
        Me.tabComponents.Location = New System.Drawing.Point(4, 22)
        Me.tabComponents.Name = "tabComponents"
        Me.tabComponents.Size = New System.Drawing.Size(984, 602)
        Me.tabComponents.TabIndex = 2
        Me.tabComponents.Text = "Components"
        'gbSiteDetails
        Me.gbSiteDetails.Controls.Add(Me.tbSystemIntegrator)
        Me.gbSiteDetails.Controls.Add(Me.lblSiteIntegrator)
        Me.gbSiteDetails.Controls.Add(Me.Label40)
        Me.gbSiteDetails.Controls.Add(Me.lblSiteRequiredFields)
        Me.gbSiteDetails.Controls.Add(Me.Label41)
        Me.gbSiteDetails.Controls.Add(Me.lblSitePhone)
        Me.gbSiteDetails.Controls.Add(Me.picbSiteImagePreview)
        Me.gbSiteDetails.Controls.Add(Me.lblSiteAddress)
        Me.gbSiteDetails.Controls.Add(Me.tbAddress)
        Me.gbSiteDetails.Controls.Add(Me.tbSitePhone)
        Me.gbSiteDetails.Controls.Add(Me.lblSiteContact)
        Me.gbSiteDetails.Controls.Add(Me.tbSiteContact)
        Me.gbSiteDetails.Controls.Add(Me.lblSiteName)
        Me.gbSiteDetails.Controls.Add(Me.tbSiteName)
        Me.gbSiteDetails.Controls.Add(Me.tbDalsalioAcreditationNo)
        Me.gbSiteDetails.Controls.Add(Me.lblAccreditationNumber)
        Me.gbSiteDetails.Location = New System.Drawing.Point(3, 3)
        Me.gbSiteDetails.Name = "gbSiteDetails"
        Me.gbSiteDetails.Size = New System.Drawing.Size(306, 282)
        Me.gbSiteDetails.TabIndex = 0
        Me.gbSiteDetails.Text = "Site Details"
        'tbSystemIntegrator
        Me.tbSystemIntegrator.Location = New System.Drawing.Point(8, 20)
        Me.tbSystemIntegrator.Name = "tbSystemIntegrator"
        Me.tbSystemIntegrator.Size = New System.Drawing.Size(200, 20)
        Me.tbSystemIntegrator.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbSystemIntegrator, "System Integrator")
        'lblSiteIntegrator
        Me.lblSiteIntegrator.AutoSize = True
        Me.lblSiteIntegrator.Location = New System.Drawing.Point(8, 45)
        Me.lblSiteIntegrator.Name = "lblSiteIntegrator"
        Me.lblSiteIntegrator.Text = "Site Integrator"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(3, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Visible = False
        'lblSiteRequiredFields
        Me.lblSiteRequiredFields.AutoSize = True
        Me.lblSiteRequiredFields.Location = New System.Drawing.Point(8, 63)
        Me.lblSiteRequiredFields.Name = "lblSiteRequiredFields"
        Me.lblSiteRequiredFields.Text = "Site Required Fields"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(3, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Visible = False
        'lblSitePhone
        Me.lblSitePhone.AutoSize = True
        Me.lblSitePhone.Location = New System.Drawing.Point(8, 84)
        Me.lblSitePhone.Name = "lblSitePhone"
        Me.lblSitePhone.Text = "Site Phone"
        'picbSiteImagePreview
        Me.picbSiteImagePreview.Location = New System.Drawing.Point(8, 106)
        Me.picbSiteImagePreview.Name = "picbSiteImagePreview"
        Me.picbSiteImagePreview.Size = New System.Drawing.Size(32, 32)
        'lblSiteAddress
        Me.lblSiteAddress.AutoSize = True
        Me.lblSiteAddress.Location = New System.Drawing.Point(8, 143)
        Me.lblSiteAddress.Name = "lblSiteAddress"
        Me.lblSiteAddress.Text = "Site Address"
        'tbAddress
        Me.tbAddress.Location = New System.Drawing.Point(8, 161)
        Me.tbAddress.Name = "tbAddress"
        Me.tbAddress.Size = New System.Drawing.Size(200, 20)
        Me.tbAddress.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbAddress, "Address")
        'tbSitePhone
        Me.tbSitePhone.Location = New System.Drawing.Point(98, 81)
        Me.tbSitePhone.Name = "tbSitePhone"
        Me.tbSitePhone.Size = New System.Drawing.Size(200, 20)
        Me.tbSitePhone.TabIndex = 9
        'lblSiteContact
        Me.lblSiteContact.AutoSize = True
        Me.lblSiteContact.Location = New System.Drawing.Point(8, 189)
        Me.lblSiteContact.Name = "lblSiteContact"
        Me.lblSiteContact.Text = "Site Contact"
        'tbSiteContact
        Me.tbSiteContact.Location = New System.Drawing.Point(98, 186)
        Me.tbSiteContact.Name = "tbSiteContact"
        Me.tbSiteContact.Size = New System.Drawing.Size(200, 20)
        Me.tbSiteContact.TabIndex = 11
        'lblSiteName
        Me.lblSiteName.AutoSize = True
        Me.lblSiteName.Location = New System.Drawing.Point(8, 214)
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Text = "Site Name"
        'tbSiteName
        Me.tbSiteName.Location = New System.Drawing.Point(98, 211)
        Me.tbSiteName.Name = "tbSiteName"
        Me.tbSiteName.Size = New System.Drawing.Size(200, 20)
        Me.tbSiteName.TabIndex = 13
        'tbDalsalioAcreditationNo
        Me.tbDalsalioAcreditationNo.Location = New System.Drawing.Point(8, 236)
        Me.tbDalsalioAcreditationNo.Name = "tbDalsalioAcreditationNo"
        Me.tbDalsalioAcreditationNo.Size = New System.Drawing.Size(90, 20)
        Me.tbDalsalioAcreditationNo.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbDalsalioAcreditationNo, "Dalsalio Acreditation No")
        'lblAccreditationNumber
        Me.lblAccreditationNumber.AutoSize = True
        Me.lblAccreditationNumber.Location = New System.Drawing.Point(8, 261)
        Me.lblAccreditationNumber.Name = "lblAccreditationNumber"
        Me.lblAccreditationNumber.Text = "Accreditation Number"
        'gbShunt2Device
        Me.gbShunt2Device.Controls.Add(Me.tbShunt2Info)
        Me.gbShunt2Device.Controls.Add(Me.picbShunt2Preview)
        Me.gbShunt2Device.Location = New System.Drawing.Point(309, 3)
        Me.gbShunt2Device.Name = "gbShunt2Device"
        Me.gbShunt2Device.Size = New System.Drawing.Size(216, 85)
        Me.gbShunt2Device.TabIndex = 1
        Me.gbShunt2Device.Text = "Shunt 2 Device"
        'tbShunt2Info
        Me.tbShunt2Info.Location = New System.Drawing.Point(8, 20)
        Me.tbShunt2Info.Name = "tbShunt2Info"
        Me.tbShunt2Info.Size = New System.Drawing.Size(200, 20)
        Me.tbShunt2Info.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbShunt2Info, "Shunt 2 Info")
        'picbShunt2Preview
        Me.picbShunt2Preview.Location = New System.Drawing.Point(8, 45)
        Me.picbShunt2Preview.Name = "picbShunt2Preview"
        Me.picbShunt2Preview.Size = New System.Drawing.Size(32, 32)
        'gbACInput
        Me.gbACInput.Controls.Add(Me.tbACInputInfo)
        Me.gbACInput.Controls.Add(Me.picbACInputPreview)
        Me.gbACInput.Location = New System.Drawing.Point(525, 3)
        Me.gbACInput.Name = "gbACInput"
        Me.gbACInput.Size = New System.Drawing.Size(216, 85)
        Me.gbACInput.TabIndex = 2
        Me.gbACInput.Text = "AC Input"
        'tbACInputInfo
        Me.tbACInputInfo.Location = New System.Drawing.Point(8, 20)
        Me.tbACInputInfo.Name = "tbACInputInfo"
        Me.tbACInputInfo.Size = New System.Drawing.Size(200, 20)
        Me.tbACInputInfo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbACInputInfo, "AC Input Info")
        'picbACInputPreview
        Me.picbACInputPreview.Location = New System.Drawing.Point(8, 45)
        Me.picbACInputPreview.Name = "picbACInputPreview"
        Me.picbACInputPreview.Size = New System.Drawing.Size(32, 32)
        'gbShunt1Device
        Me.gbShunt1Device.Controls.Add(Me.tbShunt1Info)
        Me.gbShunt1Device.Controls.Add(Me.picbShunt1Preview)
        Me.gbShunt1Device.Location = New System.Drawing.Point(741, 3)
        Me.gbShunt1Device.Name = "gbShunt1Device"
        Me.gbShunt1Device.Size = New System.Drawing.Size(216, 85)
        Me.gbShunt1Device.TabIndex = 3
        Me.gbShunt1Device.Text = "Shunt 1 Device"
        'tbShunt1Info
        Me.tbShunt1Info.Location = New System.Drawing.Point(8, 20)
        Me.tbShunt1Info.Name = "tbShunt1Info"
        Me.tbShunt1Info.Size = New System.Drawing.Size(200, 20)
        Me.tbShunt1Info.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbShunt1Info, "Shunt 1 Info")
        'picbShunt1Preview
        Me.picbShunt1Preview.Location = New System.Drawing.Point(8, 45)
        Me.picbShunt1Preview.Name = "picbShunt1Preview"
        Me.picbShunt1Preview.Size = New System.Drawing.Size(32, 32)
        'gbBattery
        Me.gbBattery.Controls.Add(Me.tbBatteryInfo)
        Me.gbBattery.Controls.Add(Me.picbBatteryPreview)
        Me.gbBattery.Location = New System.Drawing.Point(309, 94)
        Me.gbBattery.Name = "gbBattery"
        Me.gbBattery.Size = New System.Drawing.Size(216, 85)
        Me.gbBattery.TabIndex = 4
        Me.gbBattery.Text = "Battery"
        'tbBatteryInfo
        Me.tbBatteryInfo.Location = New System.Drawing.Point(8, 20)
        Me.tbBatteryInfo.Name = "tbBatteryInfo"
        Me.tbBatteryInfo.Size = New System.Drawing.Size(200, 20)
        Me.tbBatteryInfo.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbBatteryInfo, "Battery Info")
        'picbBatteryPreview
        Me.picbBatteryPreview.Location = New System.Drawing.Point(8, 45)
        Me.picbBatteryPreview.Name = "picbBatteryPreview"
        Me.picbBatteryPreview.Size = New System.Drawing.Size(32, 32)
        'TabMulti
        Me.TabMulti.AutoScroll = True
        Me.TabMulti.Controls.Add(Me.ListBoxMultiPhaseDetected)
        Me.TabMulti.Controls.Add(Me.ListBoxMasterL2)
        Me.TabMulti.Controls.Add(Me.ListBoxMasterL4)
        Me.TabMulti.Controls.Add(Me.ListBoxMasterL3)
        Me.TabMulti.Controls.Add(Me.ListBoxMasterL1)
        Me.TabMulti.Controls.Add(Me.lblMultiL4)
        Me.TabMulti.Controls.Add(Me.lblMultiL3)
        Me.TabMulti.Controls.Add(Me.lblMultiL2)
        Me.TabMulti.Controls.Add(Me.lblMultiL1)
        Me.TabMulti.Controls.Add(Me.lblMultiPhaseFollowers)
        Me.TabMulti.Controls.Add(Me.lblMultiPhaseControllers)
        Me.TabMulti.Controls.Add(Me.ListBoxSlaveL2)
        Me.TabMulti.Controls.Add(Me.ListBoxSlaveL4)
        Me.TabMulti.Controls.Add(Me.ListBoxSlaveL3)
        Me.TabMulti.Controls.Add(Me.ListBoxSlaveL1)
        Me.TabMulti.Controls.Add(Me.btnMultiPhaseScan)
        Me.TabMulti.Controls.Add(Me.lblMultiUnassigned)
        Me.TabMulti.Controls.Add(Me.lblMultiInverterPlan)
        Me.TabMulti.Controls.Add(Me.btnMultiPhaseSave)
        Me.TabMulti.Controls.Add(Me.lblMultiDragDrop)
        Me.TabMulti.Controls.Add(Me.lblMultiSave)
        Me.TabMulti.Controls.Add(Me.lblMultiPhaseError)
        Me.TabMulti.Controls.Add(Me.gbFactoryMulti)
        Me.TabMulti.Controls.Add(Me.chkUnlockDragNDrop)
        Me.TabMulti.Controls.Add(Me.pnlMultiLegend)
        Me.TabMulti.Controls.Add(Me.tbSiteMultiPhase)
        Me.TabMulti.Controls.Add(Me.gbSiteMultiFactory)
        Me.TabMulti.Location = New System.Drawing.Point(4, 22)
        Me.TabMulti.Name = "TabMulti"
        Me.TabMulti.Size = New System.Drawing.Size(984, 602)
        Me.TabMulti.TabIndex = 3
        Me.TabMulti.Text = "Multi Phase"
        'ListBoxMultiPhaseDetected
        Me.ListBoxMultiPhaseDetected.Location = New System.Drawing.Point(8, 26)
        Me.ListBoxMultiPhaseDetected.Name = "ListBoxMultiPhaseDetected"
        Me.ListBoxMultiPhaseDetected.Size = New System.Drawing.Size(150, 212)
        Me.ListBoxMultiPhaseDetected.TabIndex = 0
        'ListBoxMasterL2
        Me.ListBoxMasterL2.Location = New System.Drawing.Point(435, 26)
        Me.ListBoxMasterL2.Name = "ListBoxMasterL2"
        Me.ListBoxMasterL2.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxMasterL2.TabIndex = 1
        'ListBoxMasterL4
        Me.ListBoxMasterL4.Location = New System.Drawing.Point(705, 26)
        Me.ListBoxMasterL4.Name = "ListBoxMasterL4"
        Me.ListBoxMasterL4.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxMasterL4.TabIndex = 2
        'ListBoxMasterL3
        Me.ListBoxMasterL3.Location = New System.Drawing.Point(570, 26)
        Me.ListBoxMasterL3.Name = "ListBoxMasterL3"
        Me.ListBoxMasterL3.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxMasterL3.TabIndex = 3
        'ListBoxMasterL1
        Me.ListBoxMasterL1.Location = New System.Drawing.Point(300, 26)
        Me.ListBoxMasterL1.Name = "ListBoxMasterL1"
        Me.ListBoxMasterL1.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxMasterL1.TabIndex = 4
        'lblMultiL4
        Me.lblMultiL4.AutoSize = True
        Me.lblMultiL4.Location = New System.Drawing.Point(705, 8)
        Me.lblMultiL4.Name = "lblMultiL4"
        Me.lblMultiL4.Text = "L4"
        'lblMultiL3
        Me.lblMultiL3.AutoSize = True
        Me.lblMultiL3.Location = New System.Drawing.Point(570, 8)
        Me.lblMultiL3.Name = "lblMultiL3"
        Me.lblMultiL3.Text = "L3"
        'lblMultiL2
        Me.lblMultiL2.AutoSize = True
        Me.lblMultiL2.Location = New System.Drawing.Point(435, 8)
        Me.lblMultiL2.Name = "lblMultiL2"
        Me.lblMultiL2.Text = "L2"
        'lblMultiL1
        Me.lblMultiL1.AutoSize = True
        Me.lblMultiL1.Location = New System.Drawing.Point(300, 8)
        Me.lblMultiL1.Name = "lblMultiL1"
        Me.lblMultiL1.Text = "L1"
        'lblMultiPhaseFollowers
        Me.lblMultiPhaseFollowers.AutoSize = True
        Me.lblMultiPhaseFollowers.Location = New System.Drawing.Point(170, 88)
        Me.lblMultiPhaseFollowers.Name = "lblMultiPhaseFollowers"
        Me.lblMultiPhaseFollowers.Text = "Followers"
        'lblMultiPhaseControllers
        Me.lblMultiPhaseControllers.AutoSize = True
        Me.lblMultiPhaseControllers.Location = New System.Drawing.Point(170, 30)
        Me.lblMultiPhaseControllers.Name = "lblMultiPhaseControllers"
        Me.lblMultiPhaseControllers.Text = "Controllers"
        'ListBoxSlaveL2
        Me.ListBoxSlaveL2.Location = New System.Drawing.Point(435, 84)
        Me.ListBoxSlaveL2.Name = "ListBoxSlaveL2"
        Me.ListBoxSlaveL2.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxSlaveL2.TabIndex = 11
        'ListBoxSlaveL4
        Me.ListBoxSlaveL4.Location = New System.Drawing.Point(705, 84)
        Me.ListBoxSlaveL4.Name = "ListBoxSlaveL4"
        Me.ListBoxSlaveL4.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxSlaveL4.TabIndex = 12
        'ListBoxSlaveL3
        Me.ListBoxSlaveL3.Location = New System.Drawing.Point(570, 84)
        Me.ListBoxSlaveL3.Name = "ListBoxSlaveL3"
        Me.ListBoxSlaveL3.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxSlaveL3.TabIndex = 13
        'ListBoxSlaveL1
        Me.ListBoxSlaveL1.Location = New System.Drawing.Point(300, 84)
        Me.ListBoxSlaveL1.Name = "ListBoxSlaveL1"
        Me.ListBoxSlaveL1.Size = New System.Drawing.Size(128, 56)
        Me.ListBoxSlaveL1.TabIndex = 14
        'btnMultiPhaseScan
        Me.btnMultiPhaseScan.Location = New System.Drawing.Point(8, 244)
        Me.btnMultiPhaseScan.Name = "btnMultiPhaseScan"
        Me.btnMultiPhaseScan.Size = New System.Drawing.Size(124, 23)
        Me.btnMultiPhaseScan.TabIndex = 15
        Me.btnMultiPhaseScan.Text = "Multi Phase Scan"
        'lblMultiUnassigned
        Me.lblMultiUnassigned.AutoSize = True
        Me.lblMultiUnassigned.Location = New System.Drawing.Point(8, 8)
        Me.lblMultiUnassigned.Name = "lblMultiUnassigned"
        Me.lblMultiUnassigned.Text = "Unassigned"
        'lblMultiInverterPlan
        Me.lblMultiInverterPlan.AutoSize = True
        Me.lblMultiInverterPlan.Location = New System.Drawing.Point(170, 234)
        Me.lblMultiInverterPlan.Name = "lblMultiInverterPlan"
        Me.lblMultiInverterPlan.Text = "Multi Inverter Plan"
        'btnMultiPhaseSave
        Me.btnMultiPhaseSave.Location = New System.Drawing.Point(170, 252)
        Me.btnMultiPhaseSave.Name = "btnMultiPhaseSave"
        Me.btnMultiPhaseSave.Size = New System.Drawing.Size(124, 23)
        Me.btnMultiPhaseSave.TabIndex = 18
        Me.btnMultiPhaseSave.Text = "Multi Phase Save"
        'lblMultiDragDrop
        Me.lblMultiDragDrop.AutoSize = True
        Me.lblMultiDragDrop.Location = New System.Drawing.Point(170, 280)
        Me.lblMultiDragDrop.Name = "lblMultiDragDrop"
        Me.lblMultiDragDrop.Text = "Multi Drag Drop"
        'lblMultiSave
        Me.lblMultiSave.AutoSize = True
        Me.lblMultiSave.Location = New System.Drawing.Point(170, 298)
        Me.lblMultiSave.Name = "lblMultiSave"
        Me.lblMultiSave.Text = "Multi Save"
        'lblMultiPhaseError
        Me.lblMultiPhaseError.AutoSize = True
        Me.lblMultiPhaseError.Location = New System.Drawing.Point(309, 188)
        Me.lblMultiPhaseError.Name = "lblMultiPhaseError"
        Me.lblMultiPhaseError.Text = "Multi Phase Error"
        'gbFactoryMulti
        Me.gbFactoryMulti.Controls.Add(Me.cbAdvancedMultiPhasePhase_L1)
        Me.gbFactoryMulti.Controls.Add(Me.cbAdvancedMultiPhasePhase_L4)
        Me.gbFactoryMulti.Controls.Add(Me.cbAdvancedMultiPhasePhase_L3)
        Me.gbFactoryMulti.Controls.Add(Me.cbAdvancedMultiPhasePhase_L2)
        Me.gbFactoryMulti.Controls.Add(Me.Label4)
        Me.gbFactoryMulti.Controls.Add(Me.ListBoxMultiPhaseNoResponse)
        Me.gbFactoryMulti.Location = New System.Drawing.Point(313, 234)
        Me.gbFactoryMulti.Name = "gbFactoryMulti"
        Me.gbFactoryMulti.Size = New System.Drawing.Size(146, 214)
        Me.gbFactoryMulti.TabIndex = 22
        Me.gbFactoryMulti.Text = "Factory Multi"
        'cbAdvancedMultiPhasePhase_L1
        Me.cbAdvancedMultiPhasePhase_L1.Items.AddRange(New Object() {"Disabled", "L1", "L2 (120°)", "L3 (240°)", "Split (180°)", "Replica L1", "Replica L2", "Replica L3", "Replica Split"})
        Me.cbAdvancedMultiPhasePhase_L1.Location = New System.Drawing.Point(8, 20)
        Me.cbAdvancedMultiPhasePhase_L1.Name = "cbAdvancedMultiPhasePhase_L1"
        Me.cbAdvancedMultiPhasePhase_L1.Size = New System.Drawing.Size(118, 21)
        Me.cbAdvancedMultiPhasePhase_L1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbAdvancedMultiPhasePhase_L1, "Advanced Multi Phase Phase L1")
        'cbAdvancedMultiPhasePhase_L4
        Me.cbAdvancedMultiPhasePhase_L4.Items.AddRange(New Object() {"Disabled", "L1", "L2 (120°)", "L3 (240°)", "Split (180°)", "Replica L1", "Replica L2", "Replica L3", "Replica Split"})
        Me.cbAdvancedMultiPhasePhase_L4.Location = New System.Drawing.Point(8, 46)
        Me.cbAdvancedMultiPhasePhase_L4.Name = "cbAdvancedMultiPhasePhase_L4"
        Me.cbAdvancedMultiPhasePhase_L4.Size = New System.Drawing.Size(118, 21)
        Me.cbAdvancedMultiPhasePhase_L4.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cbAdvancedMultiPhasePhase_L4, "Advanced Multi Phase Phase L4")
        'cbAdvancedMultiPhasePhase_L3
        Me.cbAdvancedMultiPhasePhase_L3.Items.AddRange(New Object() {"Disabled", "L1", "L2 (120°)", "L3 (240°)", "Split (180°)", "Replica L1", "Replica L2", "Replica L3", "Replica Split"})
        Me.cbAdvancedMultiPhasePhase_L3.Location = New System.Drawing.Point(8, 72)
        Me.cbAdvancedMultiPhasePhase_L3.Name = "cbAdvancedMultiPhasePhase_L3"
        Me.cbAdvancedMultiPhasePhase_L3.Size = New System.Drawing.Size(118, 21)
        Me.cbAdvancedMultiPhasePhase_L3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cbAdvancedMultiPhasePhase_L3, "Advanced Multi Phase Phase L3")
        'cbAdvancedMultiPhasePhase_L2
        Me.cbAdvancedMultiPhasePhase_L2.Items.AddRange(New Object() {"Disabled", "L1", "L2 (120°)", "L3 (240°)", "Split (180°)", "Replica L1", "Replica L2", "Replica L3", "Replica Split"})
        Me.cbAdvancedMultiPhasePhase_L2.Location = New System.Drawing.Point(8, 98)
        Me.cbAdvancedMultiPhasePhase_L2.Name = "cbAdvancedMultiPhasePhase_L2"
        Me.cbAdvancedMultiPhasePhase_L2.Size = New System.Drawing.Size(118, 21)
        Me.cbAdvancedMultiPhasePhase_L2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cbAdvancedMultiPhasePhase_L2, "Advanced Multi Phase Phase L2")
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Visible = False
        'ListBoxMultiPhaseNoResponse
        Me.ListBoxMultiPhaseNoResponse.Location = New System.Drawing.Point(8, 124)
        Me.ListBoxMultiPhaseNoResponse.Name = "ListBoxMultiPhaseNoResponse"
        Me.ListBoxMultiPhaseNoResponse.Size = New System.Drawing.Size(130, 82)
        Me.ListBoxMultiPhaseNoResponse.TabIndex = 5
        'chkUnlockDragNDrop
        Me.chkUnlockDragNDrop.AutoSize = True
        Me.chkUnlockDragNDrop.Location = New System.Drawing.Point(170, 316)
        Me.chkUnlockDragNDrop.Name = "chkUnlockDragNDrop"
        Me.chkUnlockDragNDrop.TabIndex = 23
        Me.chkUnlockDragNDrop.Text = "Unlock Drag N Drop"
        'pnlMultiLegend
        Me.pnlMultiLegend.Controls.Add(Me.lblMultiPhaseLegendCommissioned)
        Me.pnlMultiLegend.Controls.Add(Me.pnlMultiPhaseLegendUnassigned)
        Me.pnlMultiLegend.Controls.Add(Me.pnlMultiPhaseLegendAssigned)
        Me.pnlMultiLegend.Controls.Add(Me.pnlMultiPhaseLegendCommissioned)
        Me.pnlMultiLegend.Location = New System.Drawing.Point(312, 154)
        Me.pnlMultiLegend.Name = "pnlMultiLegend"
        Me.pnlMultiLegend.Size = New System.Drawing.Size(263, 25)
        Me.pnlMultiLegend.TabIndex = 24
        'lblMultiPhaseLegendCommissioned
        Me.lblMultiPhaseLegendCommissioned.AutoSize = True
        Me.lblMultiPhaseLegendCommissioned.Location = New System.Drawing.Point(176, 6)
        Me.lblMultiPhaseLegendCommissioned.Name = "lblMultiPhaseLegendCommissioned"
        Me.lblMultiPhaseLegendCommissioned.Text = "Commissioned"
        'pnlMultiPhaseLegendUnassigned
        Me.pnlMultiPhaseLegendUnassigned.Controls.Add(Me.lblMultiPhaseLegendAssigned)
        Me.pnlMultiPhaseLegendUnassigned.Location = New System.Drawing.Point(3, 3)
        Me.pnlMultiPhaseLegendUnassigned.Name = "pnlMultiPhaseLegendUnassigned"
        Me.pnlMultiPhaseLegendUnassigned.Size = New System.Drawing.Size(63, 19)
        Me.pnlMultiPhaseLegendUnassigned.TabIndex = 1
        'lblMultiPhaseLegendAssigned
        Me.lblMultiPhaseLegendAssigned.AutoSize = True
        Me.lblMultiPhaseLegendAssigned.Location = New System.Drawing.Point(3, 3)
        Me.lblMultiPhaseLegendAssigned.Name = "lblMultiPhaseLegendAssigned"
        Me.lblMultiPhaseLegendAssigned.Text = "Assigned"
        'pnlMultiPhaseLegendAssigned
        Me.pnlMultiPhaseLegendAssigned.Controls.Add(Me.lblMultiPhaseLegendUnassigned)
        Me.pnlMultiPhaseLegendAssigned.Location = New System.Drawing.Point(72, 3)
        Me.pnlMultiPhaseLegendAssigned.Name = "pnlMultiPhaseLegendAssigned"
        Me.pnlMultiPhaseLegendAssigned.Size = New System.Drawing.Size(76, 19)
        Me.pnlMultiPhaseLegendAssigned.TabIndex = 2
        'lblMultiPhaseLegendUnassigned
        Me.lblMultiPhaseLegendUnassigned.AutoSize = True
        Me.lblMultiPhaseLegendUnassigned.Location = New System.Drawing.Point(3, 3)
        Me.lblMultiPhaseLegendUnassigned.Name = "lblMultiPhaseLegendUnassigned"
        Me.lblMultiPhaseLegendUnassigned.Text = "Unassigned"
        'pnlMultiPhaseLegendCommissioned
        Me.pnlMultiPhaseLegendCommissioned.Location = New System.Drawing.Point(154, 3)
        Me.pnlMultiPhaseLegendCommissioned.Name = "pnlMultiPhaseLegendCommissioned"
        Me.pnlMultiPhaseLegendCommissioned.Size = New System.Drawing.Size(16, 16)
        Me.pnlMultiPhaseLegendCommissioned.TabIndex = 3
        'tbSiteMultiPhase
        Me.tbSiteMultiPhase.Location = New System.Drawing.Point(170, 338)
        Me.tbSiteMultiPhase.Name = "tbSiteMultiPhase"
        Me.tbSiteMultiPhase.Size = New System.Drawing.Size(90, 20)
        Me.tbSiteMultiPhase.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.tbSiteMultiPhase, "Site Multi Phase")
        'gbSiteMultiFactory
        Me.gbSiteMultiFactory.Location = New System.Drawing.Point(459, 234)
        Me.gbSiteMultiFactory.Name = "gbSiteMultiFactory"
        Me.gbSiteMultiFactory.Size = New System.Drawing.Size(151, 28)
        Me.gbSiteMultiFactory.TabIndex = 26
        Me.gbSiteMultiFactory.Text = "Site Multi Factory"
        Me.gbSiteMultiFactory.ResumeLayout(False)
        Me.gbSiteMultiFactory.PerformLayout()
        Me.pnlMultiPhaseLegendCommissioned.ResumeLayout(False)
        Me.pnlMultiPhaseLegendCommissioned.PerformLayout()
        Me.pnlMultiPhaseLegendAssigned.ResumeLayout(False)
        Me.pnlMultiPhaseLegendAssigned.PerformLayout()
        Me.pnlMultiPhaseLegendUnassigned.ResumeLayout(False)
        Me.pnlMultiPhaseLegendUnassigned.PerformLayout()
        Me.pnlMultiLegend.ResumeLayout(False)
        Me.pnlMultiLegend.PerformLayout()
        Me.gbFactoryMulti.ResumeLayout(False)
        Me.gbFactoryMulti.PerformLayout()
        Me.TabMulti.ResumeLayout(False)
        Me.TabMulti.PerformLayout()
        Me.gbBattery.ResumeLayout(False)
        Me.gbBattery.PerformLayout()
        Me.gbShunt1Device.ResumeLayout(False)
        Me.gbShunt1Device.PerformLayout()
        Me.gbACInput.ResumeLayout(False)
        Me.gbACInput.PerformLayout()
        Me.gbShunt2Device.ResumeLayout(False)
        Me.gbShunt2Device.PerformLayout()
        Me.gbSiteDetails.ResumeLayout(False)
        Me.gbSiteDetails.PerformLayout()
        Me.tabComponents.ResumeLayout(False)
        Me.tabComponents.PerformLayout()
        Me.tabConnection.ResumeLayout(False)
        Me.tabConnection.PerformLayout()
        Me.tabInverterInSIteTab.ResumeLayout(False)
        Me.tabInverterInSIteTab.PerformLayout()
        Me.SiteTabControl.ResumeLayout(False)
        Me.tabSite.ResumeLayout(False)
        Me.tabSite.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabConfig page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabConfig()
        Me.tabcontSettings = New System.Windows.Forms.TabControl()
        Me.tabInverter = New System.Windows.Forms.TabPage()
        Me.tabBattery = New System.Windows.Forms.TabPage()
        Me.tabCharger = New System.Windows.Forms.TabPage()
        Me.tabAC_Source = New System.Windows.Forms.TabPage()
        Me.tabSystemSchedule = New System.Windows.Forms.TabPage()
        Me.tabSystem = New System.Windows.Forms.TabPage()
        Me.tabIO = New System.Windows.Forms.TabPage()
        Me.tabConfigExpansionCard = New System.Windows.Forms.TabPage()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.pnlWiringDiagramConfig = New System.Windows.Forms.Panel()
        Me.TextBox300 = New System.Windows.Forms.TextBox()
        Me.TextBox301 = New System.Windows.Forms.TextBox()
        Me.TextBox302 = New System.Windows.Forms.TextBox()
        Me.TextBox303 = New System.Windows.Forms.TextBox()
        Me.tbRelay2OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto2InputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto1InputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto3InputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto4InputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbRelay1OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbRelay3OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbRelay4OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto2OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto3OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbOpto1OutputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbAnalog2InputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbBatteryTempSensorConfDiag = New System.Windows.Forms.TextBox()
        Me.tbAnalog1InputConfDiag = New System.Windows.Forms.TextBox()
        Me.tbShunt2ConfDiag = New System.Windows.Forms.TextBox()
        Me.tbShunt1ConfDiag = New System.Windows.Forms.TextBox()
        Me.pnlWiringDiagramPictureConfig = New System.Windows.Forms.Panel()
        Me.btnPrintWiringDiagramConfig = New System.Windows.Forms.Button()
        Me.btnChangeCardType = New System.Windows.Forms.Button()
        Me.lblExpansionCardType = New System.Windows.Forms.Label()
        Me.cbExpansionCardType = New SP_LINK.AntiScrollComboBox()
        Me.tabUnExposedSettings = New System.Windows.Forms.TabPage()
        Me.lblDCOverVoltageMpptInputClipping = New System.Windows.Forms.Label()
        Me.lblDCUnderVoltageShutDown = New System.Windows.Forms.Label()
        Me.lblDCVoltageNominal = New System.Windows.Forms.Label()
        Me.lblL1ACVoltageMax3Ph = New System.Windows.Forms.Label()
        Me.lblL1ACVoltageMid3Ph = New System.Windows.Forms.Label()
        Me.lblL1VoltageIsSoC = New System.Windows.Forms.Label()
        Me.lblL2ACVoltageMax3Ph = New System.Windows.Forms.Label()
        Me.lblL2ACVoltageMid3Ph = New System.Windows.Forms.Label()
        Me.lblL2VoltageIsSoC = New System.Windows.Forms.Label()
        Me.nudDCOverVoltageMpptInputClipping = New System.Windows.Forms.NumericUpDown()
        Me.nudDCUnderVoltageShutDown = New System.Windows.Forms.NumericUpDown()
        Me.nudDCVoltageNominal = New System.Windows.Forms.NumericUpDown()
        Me.nudL1ACVoltageMax3Ph = New System.Windows.Forms.NumericUpDown()
        Me.nudL1ACVoltageMid3Ph = New System.Windows.Forms.NumericUpDown()
        Me.nudL1VoltageIsSoC = New System.Windows.Forms.NumericUpDown()
        Me.nudL2ACVoltageMax3Ph = New System.Windows.Forms.NumericUpDown()
        Me.nudL2ACVoltageMid3Ph = New System.Windows.Forms.NumericUpDown()
        Me.nudL2VoltageIsSoC = New System.Windows.Forms.NumericUpDown()
        Me.gbInverterConfig = New System.Windows.Forms.GroupBox()
        Me.btnConfigureInverter = New System.Windows.Forms.Button()
        Me.btnGetInvertersConfig = New System.Windows.Forms.Button()
        Me.gbConfigFile = New System.Windows.Forms.GroupBox()
        Me.lblConfigFileInConfig = New System.Windows.Forms.Label()
        Me.tbConfigFilePathInConfig = New System.Windows.Forms.TextBox()
        Me.btnReloadConfig = New System.Windows.Forms.Button()
        Me.gbQuickStart = New System.Windows.Forms.GroupBox()
        Me.lblSoCMonitor = New System.Windows.Forms.Label()
        Me.cbApplicationType = New SP_LINK.AntiScrollComboBox()
        Me.cbBatteryType = New SP_LINK.AntiScrollComboBox()
        Me.cbPrimaryMaxPowerUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSoCMonitor = New SP_LINK.AntiScrollComboBox()
        Me.lblBatterySize = New System.Windows.Forms.Label()
        Me.lblBatteryType = New System.Windows.Forms.Label()
        Me.lblApplicationType = New System.Windows.Forms.Label()
        Me.nudBatterySize = New System.Windows.Forms.NumericUpDown()
        Me.lblBatterySizeRange = New System.Windows.Forms.Label()
        Me.lblBatteryCellCount = New System.Windows.Forms.Label()
        Me.cbAdvancedMultiPhaseStructure = New SP_LINK.AntiScrollComboBox()
        Me.nudPrimaryMaxPower = New System.Windows.Forms.NumericUpDown()
        Me.lblPrimaryMaxPowerRange = New System.Windows.Forms.Label()
        Me.lblPrimaryMaxPower = New System.Windows.Forms.Label()
        Me.tbBatterySize = New System.Windows.Forms.TextBox()
        Me.lblAdvancedMultiPhaseStructure = New System.Windows.Forms.Label()
        Me.cbShowLegacySettings = New System.Windows.Forms.CheckBox()
        Me.cbBatterylessMode = New SP_LINK.AntiScrollComboBox()
        Me.lblBatterylessMode = New System.Windows.Forms.Label()
        Me.tabConfig.SuspendLayout()
        Me.tabcontSettings.SuspendLayout()
        Me.tabInverter.SuspendLayout()
        Me.tabBattery.SuspendLayout()
        Me.tabCharger.SuspendLayout()
        Me.tabAC_Source.SuspendLayout()
        Me.tabSystemSchedule.SuspendLayout()
        Me.tabSystem.SuspendLayout()
        Me.tabIO.SuspendLayout()
        Me.tabConfigExpansionCard.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.pnlWiringDiagramConfig.SuspendLayout()
        Me.pnlWiringDiagramPictureConfig.SuspendLayout()
        Me.tabUnExposedSettings.SuspendLayout()
        Me.gbInverterConfig.SuspendLayout()
        Me.gbConfigFile.SuspendLayout()
        Me.gbQuickStart.SuspendLayout()
        Me.InitializeTabInverter()
        Me.InitializeTabBattery()
        Me.InitializeTabCharger()
        Me.InitializeTabAC_Source()
        Me.InitializeTabSystemSchedule()
        Me.InitializeTabSystem()
        Me.InitializeTabIO()
        'tabConfig
        Me.tabConfig.Controls.Add(Me.tabcontSettings)
        Me.tabConfig.Controls.Add(Me.gbInverterConfig)
        Me.tabConfig.Controls.Add(Me.gbConfigFile)
        Me.tabConfig.Controls.Add(Me.gbQuickStart)
        Me.tabConfig.Controls.Add(Me.cbShowLegacySettings)
        Me.tabConfig.Controls.Add(Me.cbBatterylessMode)
        Me.tabConfig.Controls.Add(Me.lblBatterylessMode)
        Me.tabConfig.Location = New System.Drawing.Point(4, 22)
        Me.tabConfig.Name = "tabConfig"
        Me.tabConfig.Size = New System.Drawing.Size(992, 628)
        Me.tabConfig.Text = "Configuration"
        'tabcontSettings
        Me.tabcontSettings.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tabcontSettings.Controls.Add(Me.tabInverter)
        Me.tabcontSettings.Controls.Add(Me.tabBattery)
        Me.tabcontSettings.Controls.Add(Me.tabCharger)
        Me.tabcontSettings.Controls.Add(Me.tabAC_Source)
        Me.tabcontSettings.Controls.Add(Me.tabSystemSchedule)
        Me.tabcontSettings.Controls.Add(Me.tabSystem)
        Me.tabcontSettings.Controls.Add(Me.tabIO)
        Me.tabcontSettings.Controls.Add(Me.tabConfigExpansionCard)
        Me.tabcontSettings.Controls.Add(Me.tabUnExposedSettings)
        Me.tabcontSettings.Location = New System.Drawing.Point(3, 157)
        Me.tabcontSettings.Name = "tabcontSettings"
        Me.tabcontSettings.Size = New System.Drawing.Size(986, 468)
        Me.tabcontSettings.TabIndex = 0
        'tabConfigExpansionCard
        Me.tabConfigExpansionCard.AutoScroll = True
        Me.tabConfigExpansionCard.Controls.Add(Me.Panel22)
        Me.tabConfigExpansionCard.Controls.Add(Me.pnlWiringDiagramConfig)
        Me.tabConfigExpansionCard.Controls.Add(Me.lblExpansionCardType)
        Me.tabConfigExpansionCard.Controls.Add(Me.cbExpansionCardType)
        Me.tabConfigExpansionCard.Location = New System.Drawing.Point(4, 22)
        Me.tabConfigExpansionCard.Name = "tabConfigExpansionCard"
        Me.tabConfigExpansionCard.Size = New System.Drawing.Size(978, 442)
        Me.tabConfigExpansionCard.TabIndex = 7
        Me.tabConfigExpansionCard.Text = "Expansion Card"
        'Panel22
        Me.Panel22.Location = New System.Drawing.Point(229, 3)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(16, 16)
        Me.Panel22.TabIndex = 0
        'pnlWiringDiagramConfig
        Me.pnlWiringDiagramConfig.Controls.Add(Me.TextBox300)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.TextBox301)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.TextBox302)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.TextBox303)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbRelay2OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto2InputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto1InputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto3InputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto4InputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbRelay1OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbRelay3OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbRelay4OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto2OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto3OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbOpto1OutputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbAnalog2InputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbBatteryTempSensorConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbAnalog1InputConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbShunt2ConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.tbShunt1ConfDiag)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.pnlWiringDiagramPictureConfig)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.btnPrintWiringDiagramConfig)
        Me.pnlWiringDiagramConfig.Controls.Add(Me.btnChangeCardType)
        Me.pnlWiringDiagramConfig.Location = New System.Drawing.Point(245, 3)
        Me.pnlWiringDiagramConfig.Name = "pnlWiringDiagramConfig"
        Me.pnlWiringDiagramConfig.Size = New System.Drawing.Size(349, 429)
        Me.pnlWiringDiagramConfig.TabIndex = 1
        'TextBox300
        Me.TextBox300.Location = New System.Drawing.Point(3, 3)
        Me.TextBox300.Name = "TextBox300"
        Me.TextBox300.Size = New System.Drawing.Size(90, 20)
        Me.TextBox300.TabIndex = 0
        Me.TextBox300.Visible = False
        'TextBox301
        Me.TextBox301.Location = New System.Drawing.Point(3, 3)
        Me.TextBox301.Name = "TextBox301"
        Me.TextBox301.Size = New System.Drawing.Size(90, 20)
        Me.TextBox301.TabIndex = 1
        Me.TextBox301.Visible = False
        'TextBox302
        Me.TextBox302.Location = New System.Drawing.Point(3, 3)
        Me.TextBox302.Name = "TextBox302"
        Me.TextBox302.Size = New System.Drawing.Size(90, 20)
        Me.TextBox302.TabIndex = 2
        Me.TextBox302.Visible = False
        'TextBox303
        Me.TextBox303.Location = New System.Drawing.Point(3, 3)
        Me.TextBox303.Name = "TextBox303"
        Me.TextBox303.Size = New System.Drawing.Size(90, 20)
        Me.TextBox303.TabIndex = 3
        Me.TextBox303.Visible = False
        'tbRelay2OutputConfDiag
        Me.tbRelay2OutputConfDiag.Location = New System.Drawing.Point(3, 3)
        Me.tbRelay2OutputConfDiag.Name = "tbRelay2OutputConfDiag"
        Me.tbRelay2OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay2OutputConfDiag.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbRelay2OutputConfDiag, "Relay 2 Output")
        'tbOpto2InputConfDiag
        Me.tbOpto2InputConfDiag.Location = New System.Drawing.Point(3, 28)
        Me.tbOpto2InputConfDiag.Name = "tbOpto2InputConfDiag"
        Me.tbOpto2InputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto2InputConfDiag.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbOpto2InputConfDiag, "Opto 2 Input")
        'tbOpto1InputConfDiag
        Me.tbOpto1InputConfDiag.Location = New System.Drawing.Point(3, 53)
        Me.tbOpto1InputConfDiag.Name = "tbOpto1InputConfDiag"
        Me.tbOpto1InputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto1InputConfDiag.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbOpto1InputConfDiag, "Opto 1 Input")
        'tbOpto3InputConfDiag
        Me.tbOpto3InputConfDiag.Location = New System.Drawing.Point(3, 78)
        Me.tbOpto3InputConfDiag.Name = "tbOpto3InputConfDiag"
        Me.tbOpto3InputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto3InputConfDiag.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbOpto3InputConfDiag, "Opto 3 Input")
        'tbOpto4InputConfDiag
        Me.tbOpto4InputConfDiag.Location = New System.Drawing.Point(3, 103)
        Me.tbOpto4InputConfDiag.Name = "tbOpto4InputConfDiag"
        Me.tbOpto4InputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto4InputConfDiag.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbOpto4InputConfDiag, "Opto 4 Input")
        'tbRelay1OutputConfDiag
        Me.tbRelay1OutputConfDiag.Location = New System.Drawing.Point(3, 128)
        Me.tbRelay1OutputConfDiag.Name = "tbRelay1OutputConfDiag"
        Me.tbRelay1OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay1OutputConfDiag.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbRelay1OutputConfDiag, "Relay 1 Output")
        'tbRelay3OutputConfDiag
        Me.tbRelay3OutputConfDiag.Location = New System.Drawing.Point(3, 153)
        Me.tbRelay3OutputConfDiag.Name = "tbRelay3OutputConfDiag"
        Me.tbRelay3OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay3OutputConfDiag.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbRelay3OutputConfDiag, "Relay 3 Output")
        'tbRelay4OutputConfDiag
        Me.tbRelay4OutputConfDiag.Location = New System.Drawing.Point(3, 178)
        Me.tbRelay4OutputConfDiag.Name = "tbRelay4OutputConfDiag"
        Me.tbRelay4OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay4OutputConfDiag.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbRelay4OutputConfDiag, "Relay 4 Output")
        'tbOpto2OutputConfDiag
        Me.tbOpto2OutputConfDiag.Location = New System.Drawing.Point(3, 203)
        Me.tbOpto2OutputConfDiag.Name = "tbOpto2OutputConfDiag"
        Me.tbOpto2OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto2OutputConfDiag.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbOpto2OutputConfDiag, "Opto 2 Output")
        'tbOpto3OutputConfDiag
        Me.tbOpto3OutputConfDiag.Location = New System.Drawing.Point(3, 228)
        Me.tbOpto3OutputConfDiag.Name = "tbOpto3OutputConfDiag"
        Me.tbOpto3OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto3OutputConfDiag.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbOpto3OutputConfDiag, "Opto 3 Output")
        'tbOpto1OutputConfDiag
        Me.tbOpto1OutputConfDiag.Location = New System.Drawing.Point(3, 253)
        Me.tbOpto1OutputConfDiag.Name = "tbOpto1OutputConfDiag"
        Me.tbOpto1OutputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto1OutputConfDiag.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbOpto1OutputConfDiag, "Opto 1 Output")
        'tbAnalog2InputConfDiag
        Me.tbAnalog2InputConfDiag.Location = New System.Drawing.Point(3, 278)
        Me.tbAnalog2InputConfDiag.Name = "tbAnalog2InputConfDiag"
        Me.tbAnalog2InputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbAnalog2InputConfDiag.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbAnalog2InputConfDiag, "Analog 2 Input")
        'tbBatteryTempSensorConfDiag
        Me.tbBatteryTempSensorConfDiag.Location = New System.Drawing.Point(3, 303)
        Me.tbBatteryTempSensorConfDiag.Name = "tbBatteryTempSensorConfDiag"
        Me.tbBatteryTempSensorConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryTempSensorConfDiag.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.tbBatteryTempSensorConfDiag, "Battery Temperature Sensor")
        'tbAnalog1InputConfDiag
        Me.tbAnalog1InputConfDiag.Location = New System.Drawing.Point(3, 328)
        Me.tbAnalog1InputConfDiag.Name = "tbAnalog1InputConfDiag"
        Me.tbAnalog1InputConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbAnalog1InputConfDiag.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.tbAnalog1InputConfDiag, "Analog 1 Input")
        'tbShunt2ConfDiag
        Me.tbShunt2ConfDiag.Location = New System.Drawing.Point(3, 353)
        Me.tbShunt2ConfDiag.Name = "tbShunt2ConfDiag"
        Me.tbShunt2ConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2ConfDiag.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.tbShunt2ConfDiag, "Shunt 2")
        'tbShunt1ConfDiag
        Me.tbShunt1ConfDiag.Location = New System.Drawing.Point(3, 378)
        Me.tbShunt1ConfDiag.Name = "tbShunt1ConfDiag"
        Me.tbShunt1ConfDiag.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1ConfDiag.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.tbShunt1ConfDiag, "Shunt 1")
        'pnlWiringDiagramPictureConfig
        Me.pnlWiringDiagramPictureConfig.Location = New System.Drawing.Point(330, 3)
        Me.pnlWiringDiagramPictureConfig.Name = "pnlWiringDiagramPictureConfig"
        Me.pnlWiringDiagramPictureConfig.Size = New System.Drawing.Size(16, 16)
        Me.pnlWiringDiagramPictureConfig.TabIndex = 20
        'btnPrintWiringDiagramConfig
        Me.btnPrintWiringDiagramConfig.Location = New System.Drawing.Point(3, 403)
        Me.btnPrintWiringDiagramConfig.Name = "btnPrintWiringDiagramConfig"
        Me.btnPrintWiringDiagramConfig.Size = New System.Drawing.Size(197, 23)
        Me.btnPrintWiringDiagramConfig.TabIndex = 21
        Me.btnPrintWiringDiagramConfig.Text = "Print Wiring Diagram Config"
        'btnChangeCardType
        Me.btnChangeCardType.Location = New System.Drawing.Point(206, 403)
        Me.btnChangeCardType.Name = "btnChangeCardType"
        Me.btnChangeCardType.Size = New System.Drawing.Size(124, 23)
        Me.btnChangeCardType.TabIndex = 22
        Me.btnChangeCardType.Text = "Change Card Type"
        'lblExpansionCardType
        Me.lblExpansionCardType.AutoSize = True
        Me.lblExpansionCardType.Location = New System.Drawing.Point(3, 7)
        Me.lblExpansionCardType.Name = "lblExpansionCardType"
        Me.lblExpansionCardType.Text = "Expansion Card Type"
        'cbExpansionCardType
        Me.cbExpansionCardType.Location = New System.Drawing.Point(139, 3)
        Me.cbExpansionCardType.Name = "cbExpansionCardType"
        Me.cbExpansionCardType.Size = New System.Drawing.Size(90, 21)
        Me.cbExpansionCardType.TabIndex = 3
        'tabUnExposedSettings
        Me.tabUnExposedSettings.AutoScroll = True
        Me.tabUnExposedSettings.Controls.Add(Me.lblDCOverVoltageMpptInputClipping)
        Me.tabUnExposedSettings.Controls.Add(Me.lblDCUnderVoltageShutDown)
        Me.tabUnExposedSettings.Controls.Add(Me.lblDCVoltageNominal)
        Me.tabUnExposedSettings.Controls.Add(Me.lblL1ACVoltageMax3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.lblL1ACVoltageMid3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.lblL1VoltageIsSoC)
        Me.tabUnExposedSettings.Controls.Add(Me.lblL2ACVoltageMax3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.lblL2ACVoltageMid3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.lblL2VoltageIsSoC)
        Me.tabUnExposedSettings.Controls.Add(Me.nudDCOverVoltageMpptInputClipping)
        Me.tabUnExposedSettings.Controls.Add(Me.nudDCUnderVoltageShutDown)
        Me.tabUnExposedSettings.Controls.Add(Me.nudDCVoltageNominal)
        Me.tabUnExposedSettings.Controls.Add(Me.nudL1ACVoltageMax3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.nudL1ACVoltageMid3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.nudL1VoltageIsSoC)
        Me.tabUnExposedSettings.Controls.Add(Me.nudL2ACVoltageMax3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.nudL2ACVoltageMid3Ph)
        Me.tabUnExposedSettings.Controls.Add(Me.nudL2VoltageIsSoC)
        Me.tabUnExposedSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabUnExposedSettings.Name = "tabUnExposedSettings"
        Me.tabUnExposedSettings.Size = New System.Drawing.Size(978, 442)
        Me.tabUnExposedSettings.TabIndex = 8
        Me.tabUnExposedSettings.Text = "Unexposed Settings"
        'lblDCOverVoltageMpptInputClipping
        Me.lblDCOverVoltageMpptInputClipping.AutoSize = True
        Me.lblDCOverVoltageMpptInputClipping.Location = New System.Drawing.Point(3, 6)
        Me.lblDCOverVoltageMpptInputClipping.Name = "lblDCOverVoltageMpptInputClipping"
        Me.lblDCOverVoltageMpptInputClipping.Text = "DC Over Voltage MPPT Input Clipping"
        'lblDCUnderVoltageShutDown
        Me.lblDCUnderVoltageShutDown.AutoSize = True
        Me.lblDCUnderVoltageShutDown.Location = New System.Drawing.Point(3, 31)
        Me.lblDCUnderVoltageShutDown.Name = "lblDCUnderVoltageShutDown"
        Me.lblDCUnderVoltageShutDown.Text = "DC Under Voltage Shut Down"
        'lblDCVoltageNominal
        Me.lblDCVoltageNominal.AutoSize = True
        Me.lblDCVoltageNominal.Location = New System.Drawing.Point(3, 56)
        Me.lblDCVoltageNominal.Name = "lblDCVoltageNominal"
        Me.lblDCVoltageNominal.Text = "DC Voltage Nominal"
        'lblL1ACVoltageMax3Ph
        Me.lblL1ACVoltageMax3Ph.AutoSize = True
        Me.lblL1ACVoltageMax3Ph.Location = New System.Drawing.Point(3, 81)
        Me.lblL1ACVoltageMax3Ph.Name = "lblL1ACVoltageMax3Ph"
        Me.lblL1ACVoltageMax3Ph.Text = "L1 AC Voltage Max 3 Phase"
        'lblL1ACVoltageMid3Ph
        Me.lblL1ACVoltageMid3Ph.AutoSize = True
        Me.lblL1ACVoltageMid3Ph.Location = New System.Drawing.Point(3, 106)
        Me.lblL1ACVoltageMid3Ph.Name = "lblL1ACVoltageMid3Ph"
        Me.lblL1ACVoltageMid3Ph.Text = "L1 AC Voltage Mid 3 Phase"
        'lblL1VoltageIsSoC
        Me.lblL1VoltageIsSoC.AutoSize = True
        Me.lblL1VoltageIsSoC.Location = New System.Drawing.Point(3, 131)
        Me.lblL1VoltageIsSoC.Name = "lblL1VoltageIsSoC"
        Me.lblL1VoltageIsSoC.Text = "L1 Voltage Is SoC"
        'lblL2ACVoltageMax3Ph
        Me.lblL2ACVoltageMax3Ph.AutoSize = True
        Me.lblL2ACVoltageMax3Ph.Location = New System.Drawing.Point(3, 156)
        Me.lblL2ACVoltageMax3Ph.Name = "lblL2ACVoltageMax3Ph"
        Me.lblL2ACVoltageMax3Ph.Text = "L2 AC Voltage Max 3 Phase"
        'lblL2ACVoltageMid3Ph
        Me.lblL2ACVoltageMid3Ph.AutoSize = True
        Me.lblL2ACVoltageMid3Ph.Location = New System.Drawing.Point(3, 181)
        Me.lblL2ACVoltageMid3Ph.Name = "lblL2ACVoltageMid3Ph"
        Me.lblL2ACVoltageMid3Ph.Text = "L2 AC Voltage Mid 3 Phase"
        'lblL2VoltageIsSoC
        Me.lblL2VoltageIsSoC.AutoSize = True
        Me.lblL2VoltageIsSoC.Location = New System.Drawing.Point(3, 206)
        Me.lblL2VoltageIsSoC.Name = "lblL2VoltageIsSoC"
        Me.lblL2VoltageIsSoC.Text = "L2 Voltage Is SoC"
        'nudDCOverVoltageMpptInputClipping
        Me.nudDCOverVoltageMpptInputClipping.DecimalPlaces = 3
        Me.nudDCOverVoltageMpptInputClipping.Increment = 0.001D
        Me.nudDCOverVoltageMpptInputClipping.Location = New System.Drawing.Point(244, 3)
        Me.nudDCOverVoltageMpptInputClipping.Maximum = 1000D
        Me.nudDCOverVoltageMpptInputClipping.Minimum = -1000D
        Me.nudDCOverVoltageMpptInputClipping.Name = "nudDCOverVoltageMpptInputClipping"
        Me.nudDCOverVoltageMpptInputClipping.Size = New System.Drawing.Size(75, 20)
        Me.nudDCOverVoltageMpptInputClipping.TabIndex = 9
        'nudDCUnderVoltageShutDown
        Me.nudDCUnderVoltageShutDown.DecimalPlaces = 3
        Me.nudDCUnderVoltageShutDown.Increment = 0.001D
        Me.nudDCUnderVoltageShutDown.Location = New System.Drawing.Point(244, 28)
        Me.nudDCUnderVoltageShutDown.Maximum = 1000D
        Me.nudDCUnderVoltageShutDown.Minimum = -1000D
        Me.nudDCUnderVoltageShutDown.Name = "nudDCUnderVoltageShutDown"
        Me.nudDCUnderVoltageShutDown.Size = New System.Drawing.Size(75, 20)
        Me.nudDCUnderVoltageShutDown.TabIndex = 10
        'nudDCVoltageNominal
        Me.nudDCVoltageNominal.DecimalPlaces = 3
        Me.nudDCVoltageNominal.Increment = 0.001D
        Me.nudDCVoltageNominal.Location = New System.Drawing.Point(244, 53)
        Me.nudDCVoltageNominal.Maximum = 1000D
        Me.nudDCVoltageNominal.Minimum = -1000D
        Me.nudDCVoltageNominal.Name = "nudDCVoltageNominal"
        Me.nudDCVoltageNominal.Size = New System.Drawing.Size(75, 20)
        Me.nudDCVoltageNominal.TabIndex = 11
        'nudL1ACVoltageMax3Ph
        Me.nudL1ACVoltageMax3Ph.DecimalPlaces = 3
        Me.nudL1ACVoltageMax3Ph.Increment = 0.001D
        Me.nudL1ACVoltageMax3Ph.Location = New System.Drawing.Point(244, 78)
        Me.nudL1ACVoltageMax3Ph.Maximum = 1000D
        Me.nudL1ACVoltageMax3Ph.Minimum = -1000D
        Me.nudL1ACVoltageMax3Ph.Name = "nudL1ACVoltageMax3Ph"
        Me.nudL1ACVoltageMax3Ph.Size = New System.Drawing.Size(75, 20)
        Me.nudL1ACVoltageMax3Ph.TabIndex = 12
        'nudL1ACVoltageMid3Ph
        Me.nudL1ACVoltageMid3Ph.DecimalPlaces = 3
        Me.nudL1ACVoltageMid3Ph.Increment = 0.001D
        Me.nudL1ACVoltageMid3Ph.Location = New System.Drawing.Point(244, 103)
        Me.nudL1ACVoltageMid3Ph.Maximum = 1000D
        Me.nudL1ACVoltageMid3Ph.Minimum = -1000D
        Me.nudL1ACVoltageMid3Ph.Name = "nudL1ACVoltageMid3Ph"
        Me.nudL1ACVoltageMid3Ph.Size = New System.Drawing.Size(75, 20)
        Me.nudL1ACVoltageMid3Ph.TabIndex = 13
        'nudL1VoltageIsSoC
        Me.nudL1VoltageIsSoC.DecimalPlaces = 3
        Me.nudL1VoltageIsSoC.Increment = 0.001D
        Me.nudL1VoltageIsSoC.Location = New System.Drawing.Point(244, 128)
        Me.nudL1VoltageIsSoC.Maximum = 1000D
        Me.nudL1VoltageIsSoC.Minimum = -1000D
        Me.nudL1VoltageIsSoC.Name = "nudL1VoltageIsSoC"
        Me.nudL1VoltageIsSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudL1VoltageIsSoC.TabIndex = 14
        'nudL2ACVoltageMax3Ph
        Me.nudL2ACVoltageMax3Ph.DecimalPlaces = 3
        Me.nudL2ACVoltageMax3Ph.Increment = 0.001D
        Me.nudL2ACVoltageMax3Ph.Location = New System.Drawing.Point(244, 153)
        Me.nudL2ACVoltageMax3Ph.Maximum = 1000D
        Me.nudL2ACVoltageMax3Ph.Minimum = -1000D
        Me.nudL2ACVoltageMax3Ph.Name = "nudL2ACVoltageMax3Ph"
        Me.nudL2ACVoltageMax3Ph.Size = New System.Drawing.Size(75, 20)
        Me.nudL2ACVoltageMax3Ph.TabIndex = 15
        'nudL2ACVoltageMid3Ph
        Me.nudL2ACVoltageMid3Ph.DecimalPlaces = 3
        Me.nudL2ACVoltageMid3Ph.Increment = 0.001D
        Me.nudL2ACVoltageMid3Ph.Location = New System.Drawing.Point(244, 178)
        Me.nudL2ACVoltageMid3Ph.Maximum = 1000D
        Me.nudL2ACVoltageMid3Ph.Minimum = -1000D
        Me.nudL2ACVoltageMid3Ph.Name = "nudL2ACVoltageMid3Ph"
        Me.nudL2ACVoltageMid3Ph.Size = New System.Drawing.Size(75, 20)
        Me.nudL2ACVoltageMid3Ph.TabIndex = 16
        'nudL2VoltageIsSoC
        Me.nudL2VoltageIsSoC.DecimalPlaces = 3
        Me.nudL2VoltageIsSoC.Increment = 0.001D
        Me.nudL2VoltageIsSoC.Location = New System.Drawing.Point(244, 203)
        Me.nudL2VoltageIsSoC.Maximum = 1000D
        Me.nudL2VoltageIsSoC.Minimum = -1000D
        Me.nudL2VoltageIsSoC.Name = "nudL2VoltageIsSoC"
        Me.nudL2VoltageIsSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudL2VoltageIsSoC.TabIndex = 17
        'gbInverterConfig
        Me.gbInverterConfig.Controls.Add(Me.btnConfigureInverter)
        Me.gbInverterConfig.Controls.Add(Me.btnGetInvertersConfig)
        Me.gbInverterConfig.Location = New System.Drawing.Point(689, 3)
        Me.gbInverterConfig.Name = "gbInverterConfig"
        Me.gbInverterConfig.Size = New System.Drawing.Size(300, 79)
        Me.gbInverterConfig.TabIndex = 1
        Me.gbInverterConfig.Text = "Inverter Config"
        'btnConfigureInverter
        Me.btnConfigureInverter.Location = New System.Drawing.Point(8, 20)
        Me.btnConfigureInverter.Name = "btnConfigureInverter"
        Me.btnConfigureInverter.Size = New System.Drawing.Size(137, 23)
        Me.btnConfigureInverter.TabIndex = 0
        Me.btnConfigureInverter.Text = "Configure Inverter"
        'btnGetInvertersConfig
        Me.btnGetInvertersConfig.Location = New System.Drawing.Point(8, 48)
        Me.btnGetInvertersConfig.Name = "btnGetInvertersConfig"
        Me.btnGetInvertersConfig.Size = New System.Drawing.Size(150, 23)
        Me.btnGetInvertersConfig.TabIndex = 1
        Me.btnGetInvertersConfig.Text = "Get Inverters Config"
        'gbConfigFile
        Me.gbConfigFile.Controls.Add(Me.lblConfigFileInConfig)
        Me.gbConfigFile.Controls.Add(Me.tbConfigFilePathInConfig)
        Me.gbConfigFile.Controls.Add(Me.btnReloadConfig)
        Me.gbConfigFile.Location = New System.Drawing.Point(689, 85)
        Me.gbConfigFile.Name = "gbConfigFile"
        Me.gbConfigFile.Size = New System.Drawing.Size(300, 69)
        Me.gbConfigFile.TabIndex = 2
        Me.gbConfigFile.Text = "Config File"
        'lblConfigFileInConfig
        Me.lblConfigFileInConfig.AutoSize = True
        Me.lblConfigFileInConfig.Location = New System.Drawing.Point(8, 20)
        Me.lblConfigFileInConfig.Name = "lblConfigFileInConfig"
        Me.lblConfigFileInConfig.Text = "Config File"
        'tbConfigFilePathInConfig
        Me.tbConfigFilePathInConfig.Location = New System.Drawing.Point(8, 38)
        Me.tbConfigFilePathInConfig.Name = "tbConfigFilePathInConfig"
        Me.tbConfigFilePathInConfig.Size = New System.Drawing.Size(174, 20)
        Me.tbConfigFilePathInConfig.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbConfigFilePathInConfig, "Config File Path")
        'btnReloadConfig
        Me.btnReloadConfig.Location = New System.Drawing.Point(188, 38)
        Me.btnReloadConfig.Name = "btnReloadConfig"
        Me.btnReloadConfig.Size = New System.Drawing.Size(104, 23)
        Me.btnReloadConfig.TabIndex = 2
        Me.btnReloadConfig.Text = "Reload Config"
        'gbQuickStart
        Me.gbQuickStart.Controls.Add(Me.lblSoCMonitor)
        Me.gbQuickStart.Controls.Add(Me.cbApplicationType)
        Me.gbQuickStart.Controls.Add(Me.cbBatteryType)
        Me.gbQuickStart.Controls.Add(Me.cbPrimaryMaxPowerUnits)
        Me.gbQuickStart.Controls.Add(Me.cbSoCMonitor)
        Me.gbQuickStart.Controls.Add(Me.lblBatterySize)
        Me.gbQuickStart.Controls.Add(Me.lblBatteryType)
        Me.gbQuickStart.Controls.Add(Me.lblApplicationType)
        Me.gbQuickStart.Controls.Add(Me.nudBatterySize)
        Me.gbQuickStart.Controls.Add(Me.lblBatterySizeRange)
        Me.gbQuickStart.Controls.Add(Me.lblBatteryCellCount)
        Me.gbQuickStart.Controls.Add(Me.cbAdvancedMultiPhaseStructure)
        Me.gbQuickStart.Controls.Add(Me.nudPrimaryMaxPower)
        Me.gbQuickStart.Controls.Add(Me.lblPrimaryMaxPowerRange)
        Me.gbQuickStart.Controls.Add(Me.lblPrimaryMaxPower)
        Me.gbQuickStart.Controls.Add(Me.tbBatterySize)
        Me.gbQuickStart.Controls.Add(Me.lblAdvancedMultiPhaseStructure)
        Me.gbQuickStart.Location = New System.Drawing.Point(3, 3)
        Me.gbQuickStart.Name = "gbQuickStart"
        Me.gbQuickStart.Size = New System.Drawing.Size(680, 72)
        Me.gbQuickStart.TabIndex = 3
        Me.gbQuickStart.Text = "Quick Start"
        'lblSoCMonitor
        Me.lblSoCMonitor.AutoSize = True
        Me.lblSoCMonitor.Location = New System.Drawing.Point(462, 14)
        Me.lblSoCMonitor.Name = "lblSoCMonitor"
        Me.lblSoCMonitor.Text = "SoC Monitor"
        'cbApplicationType
        Me.cbApplicationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbApplicationType.Items.AddRange(New Object() {"Off Grid", "Mobile", "Solar Hybrid (On Grid)"})
        Me.cbApplicationType.Location = New System.Drawing.Point(10, 45)
        Me.cbApplicationType.Name = "cbApplicationType"
        Me.cbApplicationType.Size = New System.Drawing.Size(99, 21)
        Me.cbApplicationType.TabIndex = 1
        'cbBatteryType
        Me.cbBatteryType.Items.AddRange(New Object() {"Lead Acid Sealed", "Lead Acid Flooded"})
        Me.cbBatteryType.Location = New System.Drawing.Point(218, 45)
        Me.cbBatteryType.Name = "cbBatteryType"
        Me.cbBatteryType.Size = New System.Drawing.Size(97, 21)
        Me.cbBatteryType.TabIndex = 2
        'cbPrimaryMaxPowerUnits
        Me.cbPrimaryMaxPowerUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPrimaryMaxPowerUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbPrimaryMaxPowerUnits.Location = New System.Drawing.Point(411, 45)
        Me.cbPrimaryMaxPowerUnits.Name = "cbPrimaryMaxPowerUnits"
        Me.cbPrimaryMaxPowerUnits.Size = New System.Drawing.Size(41, 21)
        Me.cbPrimaryMaxPowerUnits.TabIndex = 3
        'cbSoCMonitor
        Me.cbSoCMonitor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCMonitor.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSoCMonitor.Location = New System.Drawing.Point(462, 45)
        Me.cbSoCMonitor.Name = "cbSoCMonitor"
        Me.cbSoCMonitor.Size = New System.Drawing.Size(90, 21)
        Me.cbSoCMonitor.TabIndex = 4
        'lblBatterySize
        Me.lblBatterySize.AutoSize = True
        Me.lblBatterySize.Location = New System.Drawing.Point(561, 14)
        Me.lblBatterySize.Name = "lblBatterySize"
        Me.lblBatterySize.Text = "Battery Size"
        'lblBatteryType
        Me.lblBatteryType.AutoSize = True
        Me.lblBatteryType.Location = New System.Drawing.Point(218, 14)
        Me.lblBatteryType.Name = "lblBatteryType"
        Me.lblBatteryType.Text = "Battery Type"
        'lblApplicationType
        Me.lblApplicationType.AutoSize = True
        Me.lblApplicationType.Location = New System.Drawing.Point(10, 14)
        Me.lblApplicationType.Name = "lblApplicationType"
        Me.lblApplicationType.Text = "Application Type"
        'nudBatterySize
        Me.nudBatterySize.Location = New System.Drawing.Point(561, 45)
        Me.nudBatterySize.Maximum = 10000D
        Me.nudBatterySize.Minimum = 20D
        Me.nudBatterySize.Name = "nudBatterySize"
        Me.nudBatterySize.Size = New System.Drawing.Size(48, 21)
        Me.nudBatterySize.TabIndex = 8
        'lblBatterySizeRange
        Me.lblBatterySizeRange.AutoSize = True
        Me.lblBatterySizeRange.Location = New System.Drawing.Point(561, 30)
        Me.lblBatterySizeRange.Name = "lblBatterySizeRange"
        Me.lblBatterySizeRange.Text = "[20 - 10000 Ah]"
        'lblBatteryCellCount
        Me.lblBatteryCellCount.AutoSize = True
        Me.lblBatteryCellCount.Location = New System.Drawing.Point(316, 49)
        Me.lblBatteryCellCount.Name = "lblBatteryCellCount"
        Me.lblBatteryCellCount.Text = "Battery Cell Count"
        'cbAdvancedMultiPhaseStructure
        Me.cbAdvancedMultiPhaseStructure.Items.AddRange(New Object() {"Disabled", "Two Phase (120°)", "Three Phase", "Split Phase (180°)"})
        Me.cbAdvancedMultiPhaseStructure.Location = New System.Drawing.Point(116, 45)
        Me.cbAdvancedMultiPhaseStructure.Name = "cbAdvancedMultiPhaseStructure"
        Me.cbAdvancedMultiPhaseStructure.Size = New System.Drawing.Size(93, 21)
        Me.cbAdvancedMultiPhaseStructure.TabIndex = 11
        'nudPrimaryMaxPower
        Me.nudPrimaryMaxPower.DecimalPlaces = 1
        Me.nudPrimaryMaxPower.Increment = 0.1D
        Me.nudPrimaryMaxPower.Location = New System.Drawing.Point(360, 45)
        Me.nudPrimaryMaxPower.Maximum = 50D
        Me.nudPrimaryMaxPower.Minimum = 0.1D
        Me.nudPrimaryMaxPower.Name = "nudPrimaryMaxPower"
        Me.nudPrimaryMaxPower.Size = New System.Drawing.Size(47, 21)
        Me.nudPrimaryMaxPower.TabIndex = 12
        'lblPrimaryMaxPowerRange
        Me.lblPrimaryMaxPowerRange.AutoSize = True
        Me.lblPrimaryMaxPowerRange.Location = New System.Drawing.Point(360, 30)
        Me.lblPrimaryMaxPowerRange.Name = "lblPrimaryMaxPowerRange"
        Me.lblPrimaryMaxPowerRange.Text = "[0.1 - 50.0 kW]"
        'lblPrimaryMaxPower
        Me.lblPrimaryMaxPower.AutoSize = True
        Me.lblPrimaryMaxPower.Location = New System.Drawing.Point(360, 14)
        Me.lblPrimaryMaxPower.Name = "lblPrimaryMaxPower"
        Me.lblPrimaryMaxPower.Text = "Primary Max Power"
        'tbBatterySize
        Me.tbBatterySize.Location = New System.Drawing.Point(613, 45)
        Me.tbBatterySize.Name = "tbBatterySize"
        Me.tbBatterySize.Size = New System.Drawing.Size(58, 21)
        Me.tbBatterySize.TabIndex = 15
        'lblAdvancedMultiPhaseStructure
        Me.lblAdvancedMultiPhaseStructure.AutoSize = True
        Me.lblAdvancedMultiPhaseStructure.Location = New System.Drawing.Point(116, 14)
        Me.lblAdvancedMultiPhaseStructure.Name = "lblAdvancedMultiPhaseStructure"
        Me.lblAdvancedMultiPhaseStructure.Text = "Advanced Multi Phase Structure"
        'cbShowLegacySettings
        Me.cbShowLegacySettings.AutoSize = True
        Me.cbShowLegacySettings.Location = New System.Drawing.Point(232, 83)
        Me.cbShowLegacySettings.Name = "cbShowLegacySettings"
        Me.cbShowLegacySettings.TabIndex = 4
        Me.cbShowLegacySettings.Text = "Show Legacy Settings"
        'cbBatterylessMode
        Me.cbBatterylessMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBatterylessMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbBatterylessMode.Location = New System.Drawing.Point(124, 81)
        Me.cbBatterylessMode.Name = "cbBatterylessMode"
        Me.cbBatterylessMode.Size = New System.Drawing.Size(90, 21)
        Me.cbBatterylessMode.TabIndex = 5
        'lblBatterylessMode
        Me.lblBatterylessMode.AutoSize = True
        Me.lblBatterylessMode.Location = New System.Drawing.Point(8, 85)
        Me.lblBatterylessMode.Name = "lblBatterylessMode"
        Me.lblBatterylessMode.Text = "Batteryless Mode"
        Me.gbQuickStart.ResumeLayout(False)
        Me.gbQuickStart.PerformLayout()
        Me.gbConfigFile.ResumeLayout(False)
        Me.gbConfigFile.PerformLayout()
        Me.gbInverterConfig.ResumeLayout(False)
        Me.gbInverterConfig.PerformLayout()
        Me.tabUnExposedSettings.ResumeLayout(False)
        Me.tabUnExposedSettings.PerformLayout()
        Me.pnlWiringDiagramPictureConfig.ResumeLayout(False)
        Me.pnlWiringDiagramPictureConfig.PerformLayout()
        Me.pnlWiringDiagramConfig.ResumeLayout(False)
        Me.pnlWiringDiagramConfig.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.tabConfigExpansionCard.ResumeLayout(False)
        Me.tabConfigExpansionCard.PerformLayout()
        Me.tabIO.ResumeLayout(False)
        Me.tabIO.PerformLayout()
        Me.tabSystem.ResumeLayout(False)
        Me.tabSystem.PerformLayout()
        Me.tabSystemSchedule.ResumeLayout(False)
        Me.tabSystemSchedule.PerformLayout()
        Me.tabAC_Source.ResumeLayout(False)
        Me.tabAC_Source.PerformLayout()
        Me.tabCharger.ResumeLayout(False)
        Me.tabCharger.PerformLayout()
        Me.tabBattery.ResumeLayout(False)
        Me.tabBattery.PerformLayout()
        Me.tabInverter.ResumeLayout(False)
        Me.tabInverter.PerformLayout()
        Me.tabcontSettings.ResumeLayout(False)
        Me.tabConfig.ResumeLayout(False)
        Me.tabConfig.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabInverter page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabInverter()
        Me.PnlInverterTab = New System.Windows.Forms.Panel()
        Me.gbDCShutdown = New System.Windows.Forms.GroupBox()
        Me.lblStateOfChargeShutdown = New System.Windows.Forms.Label()
        Me.nudLowDcShutDownRecovery = New System.Windows.Forms.NumericUpDown()
        Me.lblLowDcShutDownRecovery = New System.Windows.Forms.Label()
        Me.nudStatOfChargeShutdownSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblStatOfChargeShutdownSoC = New System.Windows.Forms.Label()
        Me.nudLowDcShutDown0PercentLoad = New System.Windows.Forms.NumericUpDown()
        Me.lblLowDcShutDown0PercentLoad = New System.Windows.Forms.Label()
        Me.nudLowDcShutDown100PercentLoad = New System.Windows.Forms.NumericUpDown()
        Me.lblLowDcShutDown100PercentLoad = New System.Windows.Forms.Label()
        Me.lblLowDcShutDownRecoveryRange = New System.Windows.Forms.Label()
        Me.lblStatOfChargeShutdownSoCRange = New System.Windows.Forms.Label()
        Me.lblLowDcShutDown0PercentLoadRange = New System.Windows.Forms.Label()
        Me.lblLowDcShutDown100PercentLoadRange = New System.Windows.Forms.Label()
        Me.cbStateOfChargeShutdown = New SP_LINK.AntiScrollComboBox()
        Me.gbACOutput = New System.Windows.Forms.GroupBox()
        Me.nudInverterAcVolts = New System.Windows.Forms.NumericUpDown()
        Me.lblInverterAcVolts = New System.Windows.Forms.Label()
        Me.lblNominalFrequency = New System.Windows.Forms.Label()
        Me.lblNominalACVoltageRange = New System.Windows.Forms.Label()
        Me.cbNominalFrequency = New SP_LINK.AntiScrollComboBox()
        Me.gbEconoMode = New System.Windows.Forms.GroupBox()
        Me.lblEcono = New System.Windows.Forms.Label()
        Me.nudEconoThreshold = New System.Windows.Forms.NumericUpDown()
        Me.lblEconoThreshold = New System.Windows.Forms.Label()
        Me.lblEconoThresholdRange = New System.Windows.Forms.Label()
        Me.cbEcono = New SP_LINK.AntiScrollComboBox()
        Me.lblEconoPulseRate = New System.Windows.Forms.Label()
        Me.nudEconoPulseRate = New System.Windows.Forms.NumericUpDown()
        Me.gbInverterLockout = New System.Windows.Forms.GroupBox()
        Me.lblInverterLockOutSchedule1 = New System.Windows.Forms.Label()
        Me.lblInverterLockoutSchedule1StopTime = New System.Windows.Forms.Label()
        Me.lblInverterLockoutSchedule1StartTime = New System.Windows.Forms.Label()
        Me.lblInverterLockoutSchedule1StartTimeRange = New System.Windows.Forms.Label()
        Me.lblInverterLockoutSchedule1StopTimeRange = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule1 = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule1Day = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule1Day = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule2 = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule2 = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule2Day = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule2Day = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule3 = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule3 = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule3Day = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule3Day = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule4 = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule4 = New SP_LINK.AntiScrollComboBox()
        Me.lblInverterLockOutSchedule4Day = New System.Windows.Forms.Label()
        Me.cbInverterLockOutSchedule4Day = New SP_LINK.AntiScrollComboBox()
        Me.dtpInverterLockoutSchedule1StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpInverterLockoutSchedule1StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblInverterLockoutSchedule2StartTime = New System.Windows.Forms.Label()
        Me.dtpInverterLockoutSchedule2StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblInverterLockoutSchedule2StopTime = New System.Windows.Forms.Label()
        Me.dtpInverterLockoutSchedule2StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblInverterLockoutSchedule3StartTime = New System.Windows.Forms.Label()
        Me.dtpInverterLockoutSchedule3StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblInverterLockoutSchedule3StopTime = New System.Windows.Forms.Label()
        Me.dtpInverterLockoutSchedule3StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblInverterLockoutSchedule4StartTime = New System.Windows.Forms.Label()
        Me.dtpInverterLockoutSchedule4StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblInverterLockoutSchedule4StopTime = New System.Windows.Forms.Label()
        Me.dtpInverterLockoutSchedule4StopTime = New System.Windows.Forms.DateTimePicker()
        Me.tabInverter.SuspendLayout()
        Me.PnlInverterTab.SuspendLayout()
        Me.gbDCShutdown.SuspendLayout()
        Me.gbACOutput.SuspendLayout()
        Me.gbEconoMode.SuspendLayout()
        Me.gbInverterLockout.SuspendLayout()
        'tabInverter
        Me.tabInverter.Controls.Add(Me.PnlInverterTab)
        Me.tabInverter.Location = New System.Drawing.Point(4, 22)
        Me.tabInverter.Name = "tabInverter"
        Me.tabInverter.Size = New System.Drawing.Size(978, 442)
        Me.tabInverter.Text = "Inverter"
        'PnlInverterTab
        Me.PnlInverterTab.AutoScroll = True
        Me.PnlInverterTab.Controls.Add(Me.gbDCShutdown)
        Me.PnlInverterTab.Controls.Add(Me.gbACOutput)
        Me.PnlInverterTab.Controls.Add(Me.gbEconoMode)
        Me.PnlInverterTab.Controls.Add(Me.gbInverterLockout)
        Me.PnlInverterTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInverterTab.Location = New System.Drawing.Point(0, 0)
        Me.PnlInverterTab.Name = "PnlInverterTab"
        Me.PnlInverterTab.Size = New System.Drawing.Size(978, 442)
        Me.PnlInverterTab.TabIndex = 0
        'gbDCShutdown
        Me.gbDCShutdown.Controls.Add(Me.lblStateOfChargeShutdown)
        Me.gbDCShutdown.Controls.Add(Me.nudLowDcShutDownRecovery)
        Me.gbDCShutdown.Controls.Add(Me.lblLowDcShutDownRecovery)
        Me.gbDCShutdown.Controls.Add(Me.nudStatOfChargeShutdownSoC)
        Me.gbDCShutdown.Controls.Add(Me.lblStatOfChargeShutdownSoC)
        Me.gbDCShutdown.Controls.Add(Me.nudLowDcShutDown0PercentLoad)
        Me.gbDCShutdown.Controls.Add(Me.lblLowDcShutDown0PercentLoad)
        Me.gbDCShutdown.Controls.Add(Me.nudLowDcShutDown100PercentLoad)
        Me.gbDCShutdown.Controls.Add(Me.lblLowDcShutDown100PercentLoad)
        Me.gbDCShutdown.Controls.Add(Me.lblLowDcShutDownRecoveryRange)
        Me.gbDCShutdown.Controls.Add(Me.lblStatOfChargeShutdownSoCRange)
        Me.gbDCShutdown.Controls.Add(Me.lblLowDcShutDown0PercentLoadRange)
        Me.gbDCShutdown.Controls.Add(Me.lblLowDcShutDown100PercentLoadRange)
        Me.gbDCShutdown.Controls.Add(Me.cbStateOfChargeShutdown)
        Me.gbDCShutdown.Location = New System.Drawing.Point(3, 3)
        Me.gbDCShutdown.Name = "gbDCShutdown"
        Me.gbDCShutdown.Size = New System.Drawing.Size(395, 149)
        Me.gbDCShutdown.TabIndex = 0
        Me.gbDCShutdown.Text = "DC Shutdown"
        'lblStateOfChargeShutdown
        Me.lblStateOfChargeShutdown.AutoSize = True
        Me.lblStateOfChargeShutdown.Location = New System.Drawing.Point(8, 24)
        Me.lblStateOfChargeShutdown.Name = "lblStateOfChargeShutdown"
        Me.lblStateOfChargeShutdown.Text = "State Of Charge Shutdown"
        'nudLowDcShutDownRecovery
        Me.nudLowDcShutDownRecovery.DecimalPlaces = 1
        Me.nudLowDcShutDownRecovery.Increment = 0.1D
        Me.nudLowDcShutDownRecovery.Location = New System.Drawing.Point(203, 46)
        Me.nudLowDcShutDownRecovery.Maximum = 58.8D
        Me.nudLowDcShutDownRecovery.Minimum = 39.6D
        Me.nudLowDcShutDownRecovery.Name = "nudLowDcShutDownRecovery"
        Me.nudLowDcShutDownRecovery.Size = New System.Drawing.Size(75, 20)
        Me.nudLowDcShutDownRecovery.TabIndex = 1
        'lblLowDcShutDownRecovery
        Me.lblLowDcShutDownRecovery.AutoSize = True
        Me.lblLowDcShutDownRecovery.Location = New System.Drawing.Point(8, 49)
        Me.lblLowDcShutDownRecovery.Name = "lblLowDcShutDownRecovery"
        Me.lblLowDcShutDownRecovery.Text = "Low DC Shut Down Recovery"
        'nudStatOfChargeShutdownSoC
        Me.nudStatOfChargeShutdownSoC.Location = New System.Drawing.Point(203, 71)
        Me.nudStatOfChargeShutdownSoC.Name = "nudStatOfChargeShutdownSoC"
        Me.nudStatOfChargeShutdownSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudStatOfChargeShutdownSoC.TabIndex = 3
        'lblStatOfChargeShutdownSoC
        Me.lblStatOfChargeShutdownSoC.AutoSize = True
        Me.lblStatOfChargeShutdownSoC.Location = New System.Drawing.Point(8, 74)
        Me.lblStatOfChargeShutdownSoC.Name = "lblStatOfChargeShutdownSoC"
        Me.lblStatOfChargeShutdownSoC.Text = "State Of Charge Shutdown SoC"
        'nudLowDcShutDown0PercentLoad
        Me.nudLowDcShutDown0PercentLoad.DecimalPlaces = 1
        Me.nudLowDcShutDown0PercentLoad.Increment = 0.1D
        Me.nudLowDcShutDown0PercentLoad.Location = New System.Drawing.Point(203, 96)
        Me.nudLowDcShutDown0PercentLoad.Maximum = 52.8D
        Me.nudLowDcShutDown0PercentLoad.Minimum = 39.6D
        Me.nudLowDcShutDown0PercentLoad.Name = "nudLowDcShutDown0PercentLoad"
        Me.nudLowDcShutDown0PercentLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudLowDcShutDown0PercentLoad.TabIndex = 5
        'lblLowDcShutDown0PercentLoad
        Me.lblLowDcShutDown0PercentLoad.AutoSize = True
        Me.lblLowDcShutDown0PercentLoad.Location = New System.Drawing.Point(8, 99)
        Me.lblLowDcShutDown0PercentLoad.Name = "lblLowDcShutDown0PercentLoad"
        Me.lblLowDcShutDown0PercentLoad.Text = "Low DC Shut Down 0% Load"
        'nudLowDcShutDown100PercentLoad
        Me.nudLowDcShutDown100PercentLoad.DecimalPlaces = 1
        Me.nudLowDcShutDown100PercentLoad.Increment = 0.1D
        Me.nudLowDcShutDown100PercentLoad.Location = New System.Drawing.Point(203, 121)
        Me.nudLowDcShutDown100PercentLoad.Maximum = 52.8D
        Me.nudLowDcShutDown100PercentLoad.Minimum = 39.6D
        Me.nudLowDcShutDown100PercentLoad.Name = "nudLowDcShutDown100PercentLoad"
        Me.nudLowDcShutDown100PercentLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudLowDcShutDown100PercentLoad.TabIndex = 7
        'lblLowDcShutDown100PercentLoad
        Me.lblLowDcShutDown100PercentLoad.AutoSize = True
        Me.lblLowDcShutDown100PercentLoad.Location = New System.Drawing.Point(8, 124)
        Me.lblLowDcShutDown100PercentLoad.Name = "lblLowDcShutDown100PercentLoad"
        Me.lblLowDcShutDown100PercentLoad.Text = "Low DC Shut Down 100% Load"
        'lblLowDcShutDownRecoveryRange
        Me.lblLowDcShutDownRecoveryRange.AutoSize = True
        Me.lblLowDcShutDownRecoveryRange.Location = New System.Drawing.Point(284, 49)
        Me.lblLowDcShutDownRecoveryRange.Name = "lblLowDcShutDownRecoveryRange"
        Me.lblLowDcShutDownRecoveryRange.Text = "[39.6 - 58.8 V]"
        'lblStatOfChargeShutdownSoCRange
        Me.lblStatOfChargeShutdownSoCRange.AutoSize = True
        Me.lblStatOfChargeShutdownSoCRange.Location = New System.Drawing.Point(284, 74)
        Me.lblStatOfChargeShutdownSoCRange.Name = "lblStatOfChargeShutdownSoCRange"
        Me.lblStatOfChargeShutdownSoCRange.Text = "[0 - 100 %]"
        'lblLowDcShutDown0PercentLoadRange
        Me.lblLowDcShutDown0PercentLoadRange.AutoSize = True
        Me.lblLowDcShutDown0PercentLoadRange.Location = New System.Drawing.Point(284, 99)
        Me.lblLowDcShutDown0PercentLoadRange.Name = "lblLowDcShutDown0PercentLoadRange"
        Me.lblLowDcShutDown0PercentLoadRange.Text = "[39.6 - 52.8 V]"
        'lblLowDcShutDown100PercentLoadRange
        Me.lblLowDcShutDown100PercentLoadRange.AutoSize = True
        Me.lblLowDcShutDown100PercentLoadRange.Location = New System.Drawing.Point(284, 124)
        Me.lblLowDcShutDown100PercentLoadRange.Name = "lblLowDcShutDown100PercentLoadRange"
        Me.lblLowDcShutDown100PercentLoadRange.Text = "[39.6 - 52.8 V]"
        'cbStateOfChargeShutdown
        Me.cbStateOfChargeShutdown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStateOfChargeShutdown.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbStateOfChargeShutdown.Location = New System.Drawing.Point(203, 20)
        Me.cbStateOfChargeShutdown.Name = "cbStateOfChargeShutdown"
        Me.cbStateOfChargeShutdown.Size = New System.Drawing.Size(90, 21)
        Me.cbStateOfChargeShutdown.TabIndex = 13
        'gbACOutput
        Me.gbACOutput.Controls.Add(Me.nudInverterAcVolts)
        Me.gbACOutput.Controls.Add(Me.lblInverterAcVolts)
        Me.gbACOutput.Controls.Add(Me.lblNominalFrequency)
        Me.gbACOutput.Controls.Add(Me.lblNominalACVoltageRange)
        Me.gbACOutput.Controls.Add(Me.cbNominalFrequency)
        Me.gbACOutput.Location = New System.Drawing.Point(398, 3)
        Me.gbACOutput.Name = "gbACOutput"
        Me.gbACOutput.Size = New System.Drawing.Size(310, 74)
        Me.gbACOutput.TabIndex = 1
        Me.gbACOutput.Text = "AC Output"
        'nudInverterAcVolts
        Me.nudInverterAcVolts.Location = New System.Drawing.Point(131, 20)
        Me.nudInverterAcVolts.Maximum = 260D
        Me.nudInverterAcVolts.Minimum = 100D
        Me.nudInverterAcVolts.Name = "nudInverterAcVolts"
        Me.nudInverterAcVolts.Size = New System.Drawing.Size(75, 20)
        Me.nudInverterAcVolts.TabIndex = 0
        'lblInverterAcVolts
        Me.lblInverterAcVolts.AutoSize = True
        Me.lblInverterAcVolts.Location = New System.Drawing.Point(8, 23)
        Me.lblInverterAcVolts.Name = "lblInverterAcVolts"
        Me.lblInverterAcVolts.Text = "Inverter AC Volts"
        'lblNominalFrequency
        Me.lblNominalFrequency.AutoSize = True
        Me.lblNominalFrequency.Location = New System.Drawing.Point(8, 49)
        Me.lblNominalFrequency.Name = "lblNominalFrequency"
        Me.lblNominalFrequency.Text = "Nominal Frequency"
        'lblNominalACVoltageRange
        Me.lblNominalACVoltageRange.AutoSize = True
        Me.lblNominalACVoltageRange.Location = New System.Drawing.Point(212, 23)
        Me.lblNominalACVoltageRange.Name = "lblNominalACVoltageRange"
        Me.lblNominalACVoltageRange.Text = "[100 - 260 V]"
        'cbNominalFrequency
        Me.cbNominalFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNominalFrequency.Items.AddRange(New Object() {"50 Hz", "60 Hz"})
        Me.cbNominalFrequency.Location = New System.Drawing.Point(131, 45)
        Me.cbNominalFrequency.Name = "cbNominalFrequency"
        Me.cbNominalFrequency.Size = New System.Drawing.Size(90, 21)
        Me.cbNominalFrequency.TabIndex = 4
        'gbEconoMode
        Me.gbEconoMode.Controls.Add(Me.lblEcono)
        Me.gbEconoMode.Controls.Add(Me.nudEconoThreshold)
        Me.gbEconoMode.Controls.Add(Me.lblEconoThreshold)
        Me.gbEconoMode.Controls.Add(Me.lblEconoThresholdRange)
        Me.gbEconoMode.Controls.Add(Me.cbEcono)
        Me.gbEconoMode.Controls.Add(Me.lblEconoPulseRate)
        Me.gbEconoMode.Controls.Add(Me.nudEconoPulseRate)
        Me.gbEconoMode.Location = New System.Drawing.Point(398, 83)
        Me.gbEconoMode.Name = "gbEconoMode"
        Me.gbEconoMode.Size = New System.Drawing.Size(303, 99)
        Me.gbEconoMode.TabIndex = 2
        Me.gbEconoMode.Text = "Econo Mode"
        'lblEcono
        Me.lblEcono.AutoSize = True
        Me.lblEcono.Location = New System.Drawing.Point(8, 24)
        Me.lblEcono.Name = "lblEcono"
        Me.lblEcono.Text = "Econo"
        'nudEconoThreshold
        Me.nudEconoThreshold.Location = New System.Drawing.Point(124, 46)
        Me.nudEconoThreshold.Maximum = 10000D
        Me.nudEconoThreshold.Name = "nudEconoThreshold"
        Me.nudEconoThreshold.Size = New System.Drawing.Size(75, 20)
        Me.nudEconoThreshold.TabIndex = 1
        'lblEconoThreshold
        Me.lblEconoThreshold.AutoSize = True
        Me.lblEconoThreshold.Location = New System.Drawing.Point(8, 49)
        Me.lblEconoThreshold.Name = "lblEconoThreshold"
        Me.lblEconoThreshold.Text = "Econo Threshold"
        'lblEconoThresholdRange
        Me.lblEconoThresholdRange.AutoSize = True
        Me.lblEconoThresholdRange.Location = New System.Drawing.Point(205, 49)
        Me.lblEconoThresholdRange.Name = "lblEconoThresholdRange"
        Me.lblEconoThresholdRange.Text = "[0 - 10000 W]"
        'cbEcono
        Me.cbEcono.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEcono.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbEcono.Location = New System.Drawing.Point(124, 20)
        Me.cbEcono.Name = "cbEcono"
        Me.cbEcono.Size = New System.Drawing.Size(90, 21)
        Me.cbEcono.TabIndex = 4
        'lblEconoPulseRate
        Me.lblEconoPulseRate.AutoSize = True
        Me.lblEconoPulseRate.Location = New System.Drawing.Point(8, 74)
        Me.lblEconoPulseRate.Name = "lblEconoPulseRate"
        Me.lblEconoPulseRate.Text = "Econo Pulse Rate"
        'nudEconoPulseRate
        Me.nudEconoPulseRate.DecimalPlaces = 2
        Me.nudEconoPulseRate.Increment = 0.01D
        Me.nudEconoPulseRate.Location = New System.Drawing.Point(124, 71)
        Me.nudEconoPulseRate.Maximum = 65.53D
        Me.nudEconoPulseRate.Name = "nudEconoPulseRate"
        Me.nudEconoPulseRate.Size = New System.Drawing.Size(75, 20)
        Me.nudEconoPulseRate.TabIndex = 6
        'gbInverterLockout
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule1)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule1StopTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule1StartTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule1StartTimeRange)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule1StopTimeRange)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule1)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule1Day)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule1Day)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule2)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule2)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule2Day)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule2Day)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule3)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule3)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule3Day)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule3Day)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule4)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule4)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockOutSchedule4Day)
        Me.gbInverterLockout.Controls.Add(Me.cbInverterLockOutSchedule4Day)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule1StartTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule1StopTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule2StartTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule2StartTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule2StopTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule2StopTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule3StartTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule3StartTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule3StopTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule3StopTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule4StartTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule4StartTime)
        Me.gbInverterLockout.Controls.Add(Me.lblInverterLockoutSchedule4StopTime)
        Me.gbInverterLockout.Controls.Add(Me.dtpInverterLockoutSchedule4StopTime)
        Me.gbInverterLockout.Location = New System.Drawing.Point(3, 188)
        Me.gbInverterLockout.Name = "gbInverterLockout"
        Me.gbInverterLockout.Size = New System.Drawing.Size(456, 431)
        Me.gbInverterLockout.TabIndex = 3
        Me.gbInverterLockout.Text = "Inverter Lockout"
        'lblInverterLockOutSchedule1
        Me.lblInverterLockOutSchedule1.AutoSize = True
        Me.lblInverterLockOutSchedule1.Location = New System.Drawing.Point(8, 24)
        Me.lblInverterLockOutSchedule1.Name = "lblInverterLockOutSchedule1"
        Me.lblInverterLockOutSchedule1.Text = "Inverter Lock Out Schedule 1"
        'lblInverterLockoutSchedule1StopTime
        Me.lblInverterLockoutSchedule1StopTime.AutoSize = True
        Me.lblInverterLockoutSchedule1StopTime.Location = New System.Drawing.Point(8, 100)
        Me.lblInverterLockoutSchedule1StopTime.Name = "lblInverterLockoutSchedule1StopTime"
        Me.lblInverterLockoutSchedule1StopTime.Text = "Inverter Lockout Schedule 1 Stop Time"
        'lblInverterLockoutSchedule1StartTime
        Me.lblInverterLockoutSchedule1StartTime.AutoSize = True
        Me.lblInverterLockoutSchedule1StartTime.Location = New System.Drawing.Point(8, 75)
        Me.lblInverterLockoutSchedule1StartTime.Name = "lblInverterLockoutSchedule1StartTime"
        Me.lblInverterLockoutSchedule1StartTime.Text = "Inverter Lockout Schedule 1 Start Time"
        'lblInverterLockoutSchedule1StartTimeRange
        Me.lblInverterLockoutSchedule1StartTimeRange.AutoSize = True
        Me.lblInverterLockoutSchedule1StartTimeRange.Location = New System.Drawing.Point(345, 75)
        Me.lblInverterLockoutSchedule1StartTimeRange.Name = "lblInverterLockoutSchedule1StartTimeRange"
        Me.lblInverterLockoutSchedule1StartTimeRange.Text = "[00:00 - 23:59]"
        'lblInverterLockoutSchedule1StopTimeRange
        Me.lblInverterLockoutSchedule1StopTimeRange.AutoSize = True
        Me.lblInverterLockoutSchedule1StopTimeRange.Location = New System.Drawing.Point(345, 100)
        Me.lblInverterLockoutSchedule1StopTimeRange.Name = "lblInverterLockoutSchedule1StopTimeRange"
        Me.lblInverterLockoutSchedule1StopTimeRange.Text = "[00:00 - 23:59]"
        'cbInverterLockOutSchedule1
        Me.cbInverterLockOutSchedule1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule1.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbInverterLockOutSchedule1.Location = New System.Drawing.Point(269, 20)
        Me.cbInverterLockOutSchedule1.Name = "cbInverterLockOutSchedule1"
        Me.cbInverterLockOutSchedule1.Size = New System.Drawing.Size(90, 21)
        Me.cbInverterLockOutSchedule1.TabIndex = 5
        'lblInverterLockOutSchedule1Day
        Me.lblInverterLockOutSchedule1Day.AutoSize = True
        Me.lblInverterLockOutSchedule1Day.Location = New System.Drawing.Point(8, 50)
        Me.lblInverterLockOutSchedule1Day.Name = "lblInverterLockOutSchedule1Day"
        Me.lblInverterLockOutSchedule1Day.Text = "Inverter Lock Out Schedule 1 Day"
        'cbInverterLockOutSchedule1Day
        Me.cbInverterLockOutSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbInverterLockOutSchedule1Day.Location = New System.Drawing.Point(269, 46)
        Me.cbInverterLockOutSchedule1Day.Name = "cbInverterLockOutSchedule1Day"
        Me.cbInverterLockOutSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbInverterLockOutSchedule1Day.TabIndex = 7
        'lblInverterLockOutSchedule2
        Me.lblInverterLockOutSchedule2.AutoSize = True
        Me.lblInverterLockOutSchedule2.Location = New System.Drawing.Point(8, 126)
        Me.lblInverterLockOutSchedule2.Name = "lblInverterLockOutSchedule2"
        Me.lblInverterLockOutSchedule2.Text = "Inverter Lock Out Schedule 2"
        'cbInverterLockOutSchedule2
        Me.cbInverterLockOutSchedule2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbInverterLockOutSchedule2.Location = New System.Drawing.Point(269, 122)
        Me.cbInverterLockOutSchedule2.Name = "cbInverterLockOutSchedule2"
        Me.cbInverterLockOutSchedule2.Size = New System.Drawing.Size(90, 21)
        Me.cbInverterLockOutSchedule2.TabIndex = 9
        'lblInverterLockOutSchedule2Day
        Me.lblInverterLockOutSchedule2Day.AutoSize = True
        Me.lblInverterLockOutSchedule2Day.Location = New System.Drawing.Point(8, 152)
        Me.lblInverterLockOutSchedule2Day.Name = "lblInverterLockOutSchedule2Day"
        Me.lblInverterLockOutSchedule2Day.Text = "Inverter Lock Out Schedule 2 Day"
        'cbInverterLockOutSchedule2Day
        Me.cbInverterLockOutSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbInverterLockOutSchedule2Day.Location = New System.Drawing.Point(269, 148)
        Me.cbInverterLockOutSchedule2Day.Name = "cbInverterLockOutSchedule2Day"
        Me.cbInverterLockOutSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbInverterLockOutSchedule2Day.TabIndex = 11
        'lblInverterLockOutSchedule3
        Me.lblInverterLockOutSchedule3.AutoSize = True
        Me.lblInverterLockOutSchedule3.Location = New System.Drawing.Point(8, 228)
        Me.lblInverterLockOutSchedule3.Name = "lblInverterLockOutSchedule3"
        Me.lblInverterLockOutSchedule3.Text = "Inverter Lock Out Schedule 3"
        'cbInverterLockOutSchedule3
        Me.cbInverterLockOutSchedule3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbInverterLockOutSchedule3.Location = New System.Drawing.Point(269, 224)
        Me.cbInverterLockOutSchedule3.Name = "cbInverterLockOutSchedule3"
        Me.cbInverterLockOutSchedule3.Size = New System.Drawing.Size(90, 21)
        Me.cbInverterLockOutSchedule3.TabIndex = 13
        'lblInverterLockOutSchedule3Day
        Me.lblInverterLockOutSchedule3Day.AutoSize = True
        Me.lblInverterLockOutSchedule3Day.Location = New System.Drawing.Point(8, 254)
        Me.lblInverterLockOutSchedule3Day.Name = "lblInverterLockOutSchedule3Day"
        Me.lblInverterLockOutSchedule3Day.Text = "Inverter Lock Out Schedule 3 Day"
        'cbInverterLockOutSchedule3Day
        Me.cbInverterLockOutSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbInverterLockOutSchedule3Day.Location = New System.Drawing.Point(269, 250)
        Me.cbInverterLockOutSchedule3Day.Name = "cbInverterLockOutSchedule3Day"
        Me.cbInverterLockOutSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbInverterLockOutSchedule3Day.TabIndex = 15
        'lblInverterLockOutSchedule4
        Me.lblInverterLockOutSchedule4.AutoSize = True
        Me.lblInverterLockOutSchedule4.Location = New System.Drawing.Point(8, 330)
        Me.lblInverterLockOutSchedule4.Name = "lblInverterLockOutSchedule4"
        Me.lblInverterLockOutSchedule4.Text = "Inverter Lock Out Schedule 4"
        'cbInverterLockOutSchedule4
        Me.cbInverterLockOutSchedule4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbInverterLockOutSchedule4.Location = New System.Drawing.Point(269, 326)
        Me.cbInverterLockOutSchedule4.Name = "cbInverterLockOutSchedule4"
        Me.cbInverterLockOutSchedule4.Size = New System.Drawing.Size(90, 21)
        Me.cbInverterLockOutSchedule4.TabIndex = 17
        'lblInverterLockOutSchedule4Day
        Me.lblInverterLockOutSchedule4Day.AutoSize = True
        Me.lblInverterLockOutSchedule4Day.Location = New System.Drawing.Point(8, 356)
        Me.lblInverterLockOutSchedule4Day.Name = "lblInverterLockOutSchedule4Day"
        Me.lblInverterLockOutSchedule4Day.Text = "Inverter Lock Out Schedule 4 Day"
        'cbInverterLockOutSchedule4Day
        Me.cbInverterLockOutSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockOutSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbInverterLockOutSchedule4Day.Location = New System.Drawing.Point(269, 352)
        Me.cbInverterLockOutSchedule4Day.Name = "cbInverterLockOutSchedule4Day"
        Me.cbInverterLockOutSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbInverterLockOutSchedule4Day.TabIndex = 19
        'dtpInverterLockoutSchedule1StartTime
        Me.dtpInverterLockoutSchedule1StartTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule1StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule1StartTime.Location = New System.Drawing.Point(269, 72)
        Me.dtpInverterLockoutSchedule1StartTime.Name = "dtpInverterLockoutSchedule1StartTime"
        Me.dtpInverterLockoutSchedule1StartTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule1StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule1StartTime.TabIndex = 20
        'dtpInverterLockoutSchedule1StopTime
        Me.dtpInverterLockoutSchedule1StopTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule1StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule1StopTime.Location = New System.Drawing.Point(269, 97)
        Me.dtpInverterLockoutSchedule1StopTime.Name = "dtpInverterLockoutSchedule1StopTime"
        Me.dtpInverterLockoutSchedule1StopTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule1StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule1StopTime.TabIndex = 21
        'lblInverterLockoutSchedule2StartTime
        Me.lblInverterLockoutSchedule2StartTime.AutoSize = True
        Me.lblInverterLockoutSchedule2StartTime.Location = New System.Drawing.Point(8, 177)
        Me.lblInverterLockoutSchedule2StartTime.Name = "lblInverterLockoutSchedule2StartTime"
        Me.lblInverterLockoutSchedule2StartTime.Text = "Inverter Lockout Schedule 2 Start Time"
        'dtpInverterLockoutSchedule2StartTime
        Me.dtpInverterLockoutSchedule2StartTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule2StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule2StartTime.Location = New System.Drawing.Point(269, 174)
        Me.dtpInverterLockoutSchedule2StartTime.Name = "dtpInverterLockoutSchedule2StartTime"
        Me.dtpInverterLockoutSchedule2StartTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule2StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule2StartTime.TabIndex = 23
        'lblInverterLockoutSchedule2StopTime
        Me.lblInverterLockoutSchedule2StopTime.AutoSize = True
        Me.lblInverterLockoutSchedule2StopTime.Location = New System.Drawing.Point(8, 202)
        Me.lblInverterLockoutSchedule2StopTime.Name = "lblInverterLockoutSchedule2StopTime"
        Me.lblInverterLockoutSchedule2StopTime.Text = "Inverter Lockout Schedule 2 Stop Time"
        'dtpInverterLockoutSchedule2StopTime
        Me.dtpInverterLockoutSchedule2StopTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule2StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule2StopTime.Location = New System.Drawing.Point(269, 199)
        Me.dtpInverterLockoutSchedule2StopTime.Name = "dtpInverterLockoutSchedule2StopTime"
        Me.dtpInverterLockoutSchedule2StopTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule2StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule2StopTime.TabIndex = 25
        'lblInverterLockoutSchedule3StartTime
        Me.lblInverterLockoutSchedule3StartTime.AutoSize = True
        Me.lblInverterLockoutSchedule3StartTime.Location = New System.Drawing.Point(8, 279)
        Me.lblInverterLockoutSchedule3StartTime.Name = "lblInverterLockoutSchedule3StartTime"
        Me.lblInverterLockoutSchedule3StartTime.Text = "Inverter Lockout Schedule 3 Start Time"
        'dtpInverterLockoutSchedule3StartTime
        Me.dtpInverterLockoutSchedule3StartTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule3StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule3StartTime.Location = New System.Drawing.Point(269, 276)
        Me.dtpInverterLockoutSchedule3StartTime.Name = "dtpInverterLockoutSchedule3StartTime"
        Me.dtpInverterLockoutSchedule3StartTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule3StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule3StartTime.TabIndex = 27
        'lblInverterLockoutSchedule3StopTime
        Me.lblInverterLockoutSchedule3StopTime.AutoSize = True
        Me.lblInverterLockoutSchedule3StopTime.Location = New System.Drawing.Point(8, 304)
        Me.lblInverterLockoutSchedule3StopTime.Name = "lblInverterLockoutSchedule3StopTime"
        Me.lblInverterLockoutSchedule3StopTime.Text = "Inverter Lockout Schedule 3 Stop Time"
        'dtpInverterLockoutSchedule3StopTime
        Me.dtpInverterLockoutSchedule3StopTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule3StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule3StopTime.Location = New System.Drawing.Point(269, 301)
        Me.dtpInverterLockoutSchedule3StopTime.Name = "dtpInverterLockoutSchedule3StopTime"
        Me.dtpInverterLockoutSchedule3StopTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule3StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule3StopTime.TabIndex = 29
        'lblInverterLockoutSchedule4StartTime
        Me.lblInverterLockoutSchedule4StartTime.AutoSize = True
        Me.lblInverterLockoutSchedule4StartTime.Location = New System.Drawing.Point(8, 381)
        Me.lblInverterLockoutSchedule4StartTime.Name = "lblInverterLockoutSchedule4StartTime"
        Me.lblInverterLockoutSchedule4StartTime.Text = "Inverter Lockout Schedule 4 Start Time"
        'dtpInverterLockoutSchedule4StartTime
        Me.dtpInverterLockoutSchedule4StartTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule4StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule4StartTime.Location = New System.Drawing.Point(269, 378)
        Me.dtpInverterLockoutSchedule4StartTime.Name = "dtpInverterLockoutSchedule4StartTime"
        Me.dtpInverterLockoutSchedule4StartTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule4StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule4StartTime.TabIndex = 31
        'lblInverterLockoutSchedule4StopTime
        Me.lblInverterLockoutSchedule4StopTime.AutoSize = True
        Me.lblInverterLockoutSchedule4StopTime.Location = New System.Drawing.Point(8, 406)
        Me.lblInverterLockoutSchedule4StopTime.Name = "lblInverterLockoutSchedule4StopTime"
        Me.lblInverterLockoutSchedule4StopTime.Text = "Inverter Lockout Schedule 4 Stop Time"
        'dtpInverterLockoutSchedule4StopTime
        Me.dtpInverterLockoutSchedule4StopTime.CustomFormat = "HH:mm"
        Me.dtpInverterLockoutSchedule4StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterLockoutSchedule4StopTime.Location = New System.Drawing.Point(269, 403)
        Me.dtpInverterLockoutSchedule4StopTime.Name = "dtpInverterLockoutSchedule4StopTime"
        Me.dtpInverterLockoutSchedule4StopTime.ShowUpDown = True
        Me.dtpInverterLockoutSchedule4StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterLockoutSchedule4StopTime.TabIndex = 33
        Me.gbInverterLockout.ResumeLayout(False)
        Me.gbInverterLockout.PerformLayout()
        Me.gbEconoMode.ResumeLayout(False)
        Me.gbEconoMode.PerformLayout()
        Me.gbACOutput.ResumeLayout(False)
        Me.gbACOutput.PerformLayout()
        Me.gbDCShutdown.ResumeLayout(False)
        Me.gbDCShutdown.PerformLayout()
        Me.PnlInverterTab.ResumeLayout(False)
        Me.PnlInverterTab.PerformLayout()
        Me.tabInverter.ResumeLayout(False)
        Me.tabInverter.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabBattery page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabBattery()
        Me.PnlBatteryTab = New System.Windows.Forms.Panel()
        Me.gbSOCSettings = New System.Windows.Forms.GroupBox()
        Me.lblInitialReturnSoC = New System.Windows.Forms.Label()
        Me.lblInitialReturnSoCRange = New System.Windows.Forms.Label()
        Me.lblAbsorbBatteryChargeEfficiency = New System.Windows.Forms.Label()
        Me.nudAbsorbBatteryChargeEfficiency = New System.Windows.Forms.NumericUpDown()
        Me.lblBulkBatteryChargeEfficiency = New System.Windows.Forms.Label()
        Me.nudBulkBatteryChargeEfficiency = New System.Windows.Forms.NumericUpDown()
        Me.lblInitialBatteryChargeEfficiency = New System.Windows.Forms.Label()
        Me.nudInitialBatteryChargeEfficiency = New System.Windows.Forms.NumericUpDown()
        Me.nudInitialReturnSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblPeukertsExponent = New System.Windows.Forms.Label()
        Me.nudPeukertsExponent = New System.Windows.Forms.NumericUpDown()
        Me.lblSocKOne = New System.Windows.Forms.Label()
        Me.nudSocKOne = New System.Windows.Forms.NumericUpDown()
        Me.lblSocKThree = New System.Windows.Forms.Label()
        Me.nudSocKThree = New System.Windows.Forms.NumericUpDown()
        Me.lblSocKTwo = New System.Windows.Forms.Label()
        Me.nudSocKTwo = New System.Windows.Forms.NumericUpDown()
        Me.gbMidPointMonitoring = New System.Windows.Forms.GroupBox()
        Me.cbMidpointMonitoringEnable = New SP_LINK.AntiScrollComboBox()
        Me.cbMidpointEqualiseRequest = New SP_LINK.AntiScrollComboBox()
        Me.lblMidpointEqualiseRequest = New System.Windows.Forms.Label()
        Me.lblMidPointRangeRange = New System.Windows.Forms.Label()
        Me.lblMidPointRange = New System.Windows.Forms.Label()
        Me.lblMidpointMonitoringEnable = New System.Windows.Forms.Label()
        Me.nudMidPointRange = New System.Windows.Forms.NumericUpDown()
        Me.lblBatteryMidpointError = New System.Windows.Forms.Label()
        Me.tbBatteryMidpointError = New System.Windows.Forms.TextBox()
        Me.gbLimits = New System.Windows.Forms.GroupBox()
        Me.lblAbsoluteVoltageLimit = New System.Windows.Forms.Label()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown()
        Me.Label122 = New System.Windows.Forms.Label()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.Label124 = New System.Windows.Forms.Label()
        Me.Label125 = New System.Windows.Forms.Label()
        Me.Label126 = New System.Windows.Forms.Label()
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.NumericUpDown63 = New System.Windows.Forms.NumericUpDown()
        Me.Label199 = New System.Windows.Forms.Label()
        Me.Label200 = New System.Windows.Forms.Label()
        Me.NumericUpDown64 = New System.Windows.Forms.NumericUpDown()
        Me.Label221 = New System.Windows.Forms.Label()
        Me.Label222 = New System.Windows.Forms.Label()
        Me.nudAbsoluteVoltageLimit = New System.Windows.Forms.NumericUpDown()
        Me.lblAbsoluteVoltageLimitRange = New System.Windows.Forms.Label()
        Me.cbSoftBattery = New SP_LINK.AntiScrollComboBox()
        Me.lblSoftBattery = New System.Windows.Forms.Label()
        Me.gbAcCoupledInstantTrip = New System.Windows.Forms.GroupBox()
        Me.lblAcCoupledHighBatteryTripDelay = New System.Windows.Forms.Label()
        Me.lblAcCoupledHighBatteryTripDelayRange = New System.Windows.Forms.Label()
        Me.lblAcCoupledHighBatteryTripScaleCurrent = New System.Windows.Forms.Label()
        Me.lblAcCoupledHighBatteryTripScaleCurrentRange = New System.Windows.Forms.Label()
        Me.lblAcCoupledHighBatteryTripScaleVolt = New System.Windows.Forms.Label()
        Me.lblAcCoupledHighBatteryTripScaleVoltRange = New System.Windows.Forms.Label()
        Me.nudAcCoupledHighBatteryTripDelay = New System.Windows.Forms.NumericUpDown()
        Me.nudAcCoupledHighBatteryTripScaleCurrent = New System.Windows.Forms.NumericUpDown()
        Me.nudAcCoupledHighBatteryTripScaleVolt = New System.Windows.Forms.NumericUpDown()
        Me.nudAcCoupledHiBatteryInstantTripV = New System.Windows.Forms.NumericUpDown()
        Me.lblAcCoupledHiBatteryInstantTripVRange = New System.Windows.Forms.Label()
        Me.lblAcCoupledHiBatteryInstantTripV = New System.Windows.Forms.Label()
        Me.gbBattEqualise = New System.Windows.Forms.GroupBox()
        Me.nudMaxDaysBetweenPeriodicRecharge = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxDaysBetweenPeriodicRecharge = New System.Windows.Forms.Label()
        Me.lblPeriodicRecharge = New System.Windows.Forms.Label()
        Me.lblMaxDaysBetweenPeriodicRechargeRange = New System.Windows.Forms.Label()
        Me.tbDaysSinceRecharge = New System.Windows.Forms.TextBox()
        Me.lblDaysSinceRecharge = New System.Windows.Forms.Label()
        Me.tbDaystoRecharge = New System.Windows.Forms.TextBox()
        Me.lblDaystoRecharge = New System.Windows.Forms.Label()
        Me.lblPeriodicEqualise = New System.Windows.Forms.Label()
        Me.cbPeriodicEqualise = New SP_LINK.AntiScrollComboBox()
        Me.cbPeriodicRecharge = New SP_LINK.AntiScrollComboBox()
        Me.lblMaxDaysBetweenPeriodicEqualise = New System.Windows.Forms.Label()
        Me.nudMaxDaysBetweenPeriodicEqualise = New System.Windows.Forms.NumericUpDown()
        Me.gbBatteryBmsScaling = New System.Windows.Forms.GroupBox()
        Me.lblBMSBatteryCurrentTargetScale = New System.Windows.Forms.Label()
        Me.lblBMSBatteryCurrentTargetScaleRange = New System.Windows.Forms.Label()
        Me.lblBMSBatteryFloatVoltageScale = New System.Windows.Forms.Label()
        Me.lblBMSBatteryFloatVoltageScaleRange = New System.Windows.Forms.Label()
        Me.nudBMSBatteryCurrentTargetScale = New System.Windows.Forms.NumericUpDown()
        Me.nudBMSBatteryFloatVoltageScale = New System.Windows.Forms.NumericUpDown()
        Me.gbOverTempProtection = New System.Windows.Forms.GroupBox()
        Me.nudBackOffTemperature = New System.Windows.Forms.NumericUpDown()
        Me.lblBackOffRateRange = New System.Windows.Forms.Label()
        Me.lblBackOffRate = New System.Windows.Forms.Label()
        Me.lblBackOffTemperatureRange = New System.Windows.Forms.Label()
        Me.lblBackOffTemperature = New System.Windows.Forms.Label()
        Me.nudBackOffRate = New System.Windows.Forms.NumericUpDown()
        Me.nudHighDcAlertClear = New System.Windows.Forms.NumericUpDown()
        Me.lblHighDcAlertClear = New System.Windows.Forms.Label()
        Me.nudHighDcAlert = New System.Windows.Forms.NumericUpDown()
        Me.lblHighDcAlert = New System.Windows.Forms.Label()
        Me.lblHighDcAlertClearRange = New System.Windows.Forms.Label()
        Me.lblHighDcAlertRange = New System.Windows.Forms.Label()
        Me.lblHighBatteryTempProtectionLimit = New System.Windows.Forms.Label()
        Me.lblHighBatteryTempProtectionLimitRange = New System.Windows.Forms.Label()
        Me.nudHighBatteryTempProtectionLimit = New System.Windows.Forms.NumericUpDown()
        Me.tabBattery.SuspendLayout()
        Me.PnlBatteryTab.SuspendLayout()
        Me.gbSOCSettings.SuspendLayout()
        Me.gbMidPointMonitoring.SuspendLayout()
        Me.gbLimits.SuspendLayout()
        Me.gbAcCoupledInstantTrip.SuspendLayout()
        Me.gbBattEqualise.SuspendLayout()
        Me.gbBatteryBmsScaling.SuspendLayout()
        Me.gbOverTempProtection.SuspendLayout()
        'tabBattery
        Me.tabBattery.Controls.Add(Me.PnlBatteryTab)
        Me.tabBattery.Location = New System.Drawing.Point(4, 22)
        Me.tabBattery.Name = "tabBattery"
        Me.tabBattery.Size = New System.Drawing.Size(978, 442)
        Me.tabBattery.Text = "Battery"
        'PnlBatteryTab
        Me.PnlBatteryTab.AutoScroll = True
        Me.PnlBatteryTab.Controls.Add(Me.gbSOCSettings)
        Me.PnlBatteryTab.Controls.Add(Me.gbMidPointMonitoring)
        Me.PnlBatteryTab.Controls.Add(Me.gbLimits)
        Me.PnlBatteryTab.Controls.Add(Me.cbSoftBattery)
        Me.PnlBatteryTab.Controls.Add(Me.lblSoftBattery)
        Me.PnlBatteryTab.Controls.Add(Me.gbAcCoupledInstantTrip)
        Me.PnlBatteryTab.Controls.Add(Me.gbBattEqualise)
        Me.PnlBatteryTab.Controls.Add(Me.gbBatteryBmsScaling)
        Me.PnlBatteryTab.Controls.Add(Me.gbOverTempProtection)
        Me.PnlBatteryTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlBatteryTab.Location = New System.Drawing.Point(0, 0)
        Me.PnlBatteryTab.Name = "PnlBatteryTab"
        Me.PnlBatteryTab.Size = New System.Drawing.Size(978, 442)
        Me.PnlBatteryTab.TabIndex = 0
        'gbSOCSettings
        Me.gbSOCSettings.Controls.Add(Me.lblInitialReturnSoC)
        Me.gbSOCSettings.Controls.Add(Me.lblInitialReturnSoCRange)
        Me.gbSOCSettings.Controls.Add(Me.lblAbsorbBatteryChargeEfficiency)
        Me.gbSOCSettings.Controls.Add(Me.nudAbsorbBatteryChargeEfficiency)
        Me.gbSOCSettings.Controls.Add(Me.lblBulkBatteryChargeEfficiency)
        Me.gbSOCSettings.Controls.Add(Me.nudBulkBatteryChargeEfficiency)
        Me.gbSOCSettings.Controls.Add(Me.lblInitialBatteryChargeEfficiency)
        Me.gbSOCSettings.Controls.Add(Me.nudInitialBatteryChargeEfficiency)
        Me.gbSOCSettings.Controls.Add(Me.nudInitialReturnSoC)
        Me.gbSOCSettings.Controls.Add(Me.lblPeukertsExponent)
        Me.gbSOCSettings.Controls.Add(Me.nudPeukertsExponent)
        Me.gbSOCSettings.Controls.Add(Me.lblSocKOne)
        Me.gbSOCSettings.Controls.Add(Me.nudSocKOne)
        Me.gbSOCSettings.Controls.Add(Me.lblSocKThree)
        Me.gbSOCSettings.Controls.Add(Me.nudSocKThree)
        Me.gbSOCSettings.Controls.Add(Me.lblSocKTwo)
        Me.gbSOCSettings.Controls.Add(Me.nudSocKTwo)
        Me.gbSOCSettings.Location = New System.Drawing.Point(191, 3)
        Me.gbSOCSettings.Name = "gbSOCSettings"
        Me.gbSOCSettings.Size = New System.Drawing.Size(402, 223)
        Me.gbSOCSettings.TabIndex = 0
        Me.gbSOCSettings.Text = "SOC Settings"
        'lblInitialReturnSoC
        Me.lblInitialReturnSoC.AutoSize = True
        Me.lblInitialReturnSoC.Location = New System.Drawing.Point(8, 23)
        Me.lblInitialReturnSoC.Name = "lblInitialReturnSoC"
        Me.lblInitialReturnSoC.Text = "Initial Return SoC"
        'lblInitialReturnSoCRange
        Me.lblInitialReturnSoCRange.AutoSize = True
        Me.lblInitialReturnSoCRange.Location = New System.Drawing.Point(317, 23)
        Me.lblInitialReturnSoCRange.Name = "lblInitialReturnSoCRange"
        Me.lblInitialReturnSoCRange.Text = "[0 - 100 %]"
        'lblAbsorbBatteryChargeEfficiency
        Me.lblAbsorbBatteryChargeEfficiency.AutoSize = True
        Me.lblAbsorbBatteryChargeEfficiency.Location = New System.Drawing.Point(8, 48)
        Me.lblAbsorbBatteryChargeEfficiency.Name = "lblAbsorbBatteryChargeEfficiency"
        Me.lblAbsorbBatteryChargeEfficiency.Text = "Absorb Battery Charge Efficiency"
        'nudAbsorbBatteryChargeEfficiency
        Me.nudAbsorbBatteryChargeEfficiency.Location = New System.Drawing.Point(236, 45)
        Me.nudAbsorbBatteryChargeEfficiency.Name = "nudAbsorbBatteryChargeEfficiency"
        Me.nudAbsorbBatteryChargeEfficiency.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsorbBatteryChargeEfficiency.TabIndex = 3
        'lblBulkBatteryChargeEfficiency
        Me.lblBulkBatteryChargeEfficiency.AutoSize = True
        Me.lblBulkBatteryChargeEfficiency.Location = New System.Drawing.Point(8, 73)
        Me.lblBulkBatteryChargeEfficiency.Name = "lblBulkBatteryChargeEfficiency"
        Me.lblBulkBatteryChargeEfficiency.Text = "Bulk Battery Charge Efficiency"
        'nudBulkBatteryChargeEfficiency
        Me.nudBulkBatteryChargeEfficiency.Location = New System.Drawing.Point(236, 70)
        Me.nudBulkBatteryChargeEfficiency.Name = "nudBulkBatteryChargeEfficiency"
        Me.nudBulkBatteryChargeEfficiency.Size = New System.Drawing.Size(75, 20)
        Me.nudBulkBatteryChargeEfficiency.TabIndex = 5
        'lblInitialBatteryChargeEfficiency
        Me.lblInitialBatteryChargeEfficiency.AutoSize = True
        Me.lblInitialBatteryChargeEfficiency.Location = New System.Drawing.Point(8, 98)
        Me.lblInitialBatteryChargeEfficiency.Name = "lblInitialBatteryChargeEfficiency"
        Me.lblInitialBatteryChargeEfficiency.Text = "Initial Battery Charge Efficiency"
        'nudInitialBatteryChargeEfficiency
        Me.nudInitialBatteryChargeEfficiency.Location = New System.Drawing.Point(236, 95)
        Me.nudInitialBatteryChargeEfficiency.Name = "nudInitialBatteryChargeEfficiency"
        Me.nudInitialBatteryChargeEfficiency.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialBatteryChargeEfficiency.TabIndex = 7
        'nudInitialReturnSoC
        Me.nudInitialReturnSoC.Location = New System.Drawing.Point(236, 20)
        Me.nudInitialReturnSoC.Name = "nudInitialReturnSoC"
        Me.nudInitialReturnSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialReturnSoC.TabIndex = 8
        'lblPeukertsExponent
        Me.lblPeukertsExponent.AutoSize = True
        Me.lblPeukertsExponent.Location = New System.Drawing.Point(8, 123)
        Me.lblPeukertsExponent.Name = "lblPeukertsExponent"
        Me.lblPeukertsExponent.Text = "Peukerts Exponent"
        'nudPeukertsExponent
        Me.nudPeukertsExponent.DecimalPlaces = 2
        Me.nudPeukertsExponent.Increment = 0.01D
        Me.nudPeukertsExponent.Location = New System.Drawing.Point(236, 120)
        Me.nudPeukertsExponent.Maximum = 2D
        Me.nudPeukertsExponent.Minimum = 1D
        Me.nudPeukertsExponent.Name = "nudPeukertsExponent"
        Me.nudPeukertsExponent.Size = New System.Drawing.Size(75, 20)
        Me.nudPeukertsExponent.TabIndex = 10
        'lblSocKOne
        Me.lblSocKOne.AutoSize = True
        Me.lblSocKOne.Location = New System.Drawing.Point(8, 148)
        Me.lblSocKOne.Name = "lblSocKOne"
        Me.lblSocKOne.Text = "SoC K One"
        'nudSocKOne
        Me.nudSocKOne.DecimalPlaces = 2
        Me.nudSocKOne.Increment = 0.01D
        Me.nudSocKOne.Location = New System.Drawing.Point(236, 145)
        Me.nudSocKOne.Maximum = 65.53D
        Me.nudSocKOne.Name = "nudSocKOne"
        Me.nudSocKOne.Size = New System.Drawing.Size(75, 20)
        Me.nudSocKOne.TabIndex = 12
        'lblSocKThree
        Me.lblSocKThree.AutoSize = True
        Me.lblSocKThree.Location = New System.Drawing.Point(8, 173)
        Me.lblSocKThree.Name = "lblSocKThree"
        Me.lblSocKThree.Text = "SoC K Three"
        'nudSocKThree
        Me.nudSocKThree.Location = New System.Drawing.Point(236, 170)
        Me.nudSocKThree.Maximum = 65535D
        Me.nudSocKThree.Name = "nudSocKThree"
        Me.nudSocKThree.Size = New System.Drawing.Size(75, 20)
        Me.nudSocKThree.TabIndex = 14
        'lblSocKTwo
        Me.lblSocKTwo.AutoSize = True
        Me.lblSocKTwo.Location = New System.Drawing.Point(8, 198)
        Me.lblSocKTwo.Name = "lblSocKTwo"
        Me.lblSocKTwo.Text = "SoC K Two"
        'nudSocKTwo
        Me.nudSocKTwo.DecimalPlaces = 2
        Me.nudSocKTwo.Increment = 0.01D
        Me.nudSocKTwo.Location = New System.Drawing.Point(236, 195)
        Me.nudSocKTwo.Maximum = 65.53D
        Me.nudSocKTwo.Name = "nudSocKTwo"
        Me.nudSocKTwo.Size = New System.Drawing.Size(75, 20)
        Me.nudSocKTwo.TabIndex = 16
        'gbMidPointMonitoring
        Me.gbMidPointMonitoring.Controls.Add(Me.cbMidpointMonitoringEnable)
        Me.gbMidPointMonitoring.Controls.Add(Me.cbMidpointEqualiseRequest)
        Me.gbMidPointMonitoring.Controls.Add(Me.lblMidpointEqualiseRequest)
        Me.gbMidPointMonitoring.Controls.Add(Me.lblMidPointRangeRange)
        Me.gbMidPointMonitoring.Controls.Add(Me.lblMidPointRange)
        Me.gbMidPointMonitoring.Controls.Add(Me.lblMidpointMonitoringEnable)
        Me.gbMidPointMonitoring.Controls.Add(Me.nudMidPointRange)
        Me.gbMidPointMonitoring.Controls.Add(Me.lblBatteryMidpointError)
        Me.gbMidPointMonitoring.Controls.Add(Me.tbBatteryMidpointError)
        Me.gbMidPointMonitoring.Location = New System.Drawing.Point(593, 3)
        Me.gbMidPointMonitoring.Name = "gbMidPointMonitoring"
        Me.gbMidPointMonitoring.Size = New System.Drawing.Size(349, 125)
        Me.gbMidPointMonitoring.TabIndex = 1
        Me.gbMidPointMonitoring.Text = "Mid Point Monitoring"
        'cbMidpointMonitoringEnable
        Me.cbMidpointMonitoringEnable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMidpointMonitoringEnable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbMidpointMonitoringEnable.Location = New System.Drawing.Point(190, 20)
        Me.cbMidpointMonitoringEnable.Name = "cbMidpointMonitoringEnable"
        Me.cbMidpointMonitoringEnable.Size = New System.Drawing.Size(90, 21)
        Me.cbMidpointMonitoringEnable.TabIndex = 0
        'cbMidpointEqualiseRequest
        Me.cbMidpointEqualiseRequest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMidpointEqualiseRequest.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbMidpointEqualiseRequest.Location = New System.Drawing.Point(190, 46)
        Me.cbMidpointEqualiseRequest.Name = "cbMidpointEqualiseRequest"
        Me.cbMidpointEqualiseRequest.Size = New System.Drawing.Size(90, 21)
        Me.cbMidpointEqualiseRequest.TabIndex = 1
        'lblMidpointEqualiseRequest
        Me.lblMidpointEqualiseRequest.AutoSize = True
        Me.lblMidpointEqualiseRequest.Location = New System.Drawing.Point(8, 50)
        Me.lblMidpointEqualiseRequest.Name = "lblMidpointEqualiseRequest"
        Me.lblMidpointEqualiseRequest.Text = "Midpoint Equalise Request"
        'lblMidPointRangeRange
        Me.lblMidPointRangeRange.AutoSize = True
        Me.lblMidPointRangeRange.Location = New System.Drawing.Point(271, 75)
        Me.lblMidPointRangeRange.Name = "lblMidPointRangeRange"
        Me.lblMidPointRangeRange.Text = "[0 - 50 V]"
        'lblMidPointRange
        Me.lblMidPointRange.AutoSize = True
        Me.lblMidPointRange.Location = New System.Drawing.Point(8, 75)
        Me.lblMidPointRange.Name = "lblMidPointRange"
        Me.lblMidPointRange.Text = "Mid Point Range"
        'lblMidpointMonitoringEnable
        Me.lblMidpointMonitoringEnable.AutoSize = True
        Me.lblMidpointMonitoringEnable.Location = New System.Drawing.Point(8, 24)
        Me.lblMidpointMonitoringEnable.Name = "lblMidpointMonitoringEnable"
        Me.lblMidpointMonitoringEnable.Text = "Midpoint Monitoring Enable"
        'nudMidPointRange
        Me.nudMidPointRange.Location = New System.Drawing.Point(190, 72)
        Me.nudMidPointRange.Maximum = 50D
        Me.nudMidPointRange.Name = "nudMidPointRange"
        Me.nudMidPointRange.Size = New System.Drawing.Size(75, 20)
        Me.nudMidPointRange.TabIndex = 6
        'lblBatteryMidpointError
        Me.lblBatteryMidpointError.AutoSize = True
        Me.lblBatteryMidpointError.Location = New System.Drawing.Point(8, 100)
        Me.lblBatteryMidpointError.Name = "lblBatteryMidpointError"
        Me.lblBatteryMidpointError.Text = "Battery Midpoint Error"
        'tbBatteryMidpointError
        Me.tbBatteryMidpointError.Location = New System.Drawing.Point(190, 97)
        Me.tbBatteryMidpointError.Name = "tbBatteryMidpointError"
        Me.tbBatteryMidpointError.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryMidpointError.TabIndex = 8
        'gbLimits
        Me.gbLimits.Controls.Add(Me.lblAbsoluteVoltageLimit)
        Me.gbLimits.Controls.Add(Me.NumericUpDown21)
        Me.gbLimits.Controls.Add(Me.Label118)
        Me.gbLimits.Controls.Add(Me.Label119)
        Me.gbLimits.Controls.Add(Me.NumericUpDown22)
        Me.gbLimits.Controls.Add(Me.Label120)
        Me.gbLimits.Controls.Add(Me.NumericUpDown23)
        Me.gbLimits.Controls.Add(Me.Label121)
        Me.gbLimits.Controls.Add(Me.NumericUpDown24)
        Me.gbLimits.Controls.Add(Me.Label122)
        Me.gbLimits.Controls.Add(Me.Label123)
        Me.gbLimits.Controls.Add(Me.Label124)
        Me.gbLimits.Controls.Add(Me.Label125)
        Me.gbLimits.Controls.Add(Me.Label126)
        Me.gbLimits.Controls.Add(Me.NumericUpDown25)
        Me.gbLimits.Controls.Add(Me.Label127)
        Me.gbLimits.Controls.Add(Me.Label128)
        Me.gbLimits.Controls.Add(Me.Label129)
        Me.gbLimits.Controls.Add(Me.Label130)
        Me.gbLimits.Controls.Add(Me.Label131)
        Me.gbLimits.Controls.Add(Me.NumericUpDown26)
        Me.gbLimits.Controls.Add(Me.NumericUpDown27)
        Me.gbLimits.Controls.Add(Me.Label132)
        Me.gbLimits.Controls.Add(Me.Label133)
        Me.gbLimits.Controls.Add(Me.NumericUpDown28)
        Me.gbLimits.Controls.Add(Me.Label134)
        Me.gbLimits.Controls.Add(Me.Label135)
        Me.gbLimits.Controls.Add(Me.Label136)
        Me.gbLimits.Controls.Add(Me.Label137)
        Me.gbLimits.Controls.Add(Me.NumericUpDown63)
        Me.gbLimits.Controls.Add(Me.Label199)
        Me.gbLimits.Controls.Add(Me.Label200)
        Me.gbLimits.Controls.Add(Me.NumericUpDown64)
        Me.gbLimits.Controls.Add(Me.Label221)
        Me.gbLimits.Controls.Add(Me.Label222)
        Me.gbLimits.Controls.Add(Me.nudAbsoluteVoltageLimit)
        Me.gbLimits.Controls.Add(Me.lblAbsoluteVoltageLimitRange)
        Me.gbLimits.Location = New System.Drawing.Point(593, 134)
        Me.gbLimits.Name = "gbLimits"
        Me.gbLimits.Size = New System.Drawing.Size(356, 48)
        Me.gbLimits.TabIndex = 2
        Me.gbLimits.Text = "Limits"
        'lblAbsoluteVoltageLimit
        Me.lblAbsoluteVoltageLimit.AutoSize = True
        Me.lblAbsoluteVoltageLimit.Location = New System.Drawing.Point(8, 23)
        Me.lblAbsoluteVoltageLimit.Name = "lblAbsoluteVoltageLimit"
        Me.lblAbsoluteVoltageLimit.Text = "Absolute Voltage Limit"
        'NumericUpDown21
        Me.NumericUpDown21.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown21.TabIndex = 1
        Me.NumericUpDown21.Visible = False
        'Label118
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(3, 3)
        Me.Label118.Name = "Label118"
        Me.Label118.Visible = False
        'Label119
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(3, 3)
        Me.Label119.Name = "Label119"
        Me.Label119.Visible = False
        'NumericUpDown22
        Me.NumericUpDown22.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown22.TabIndex = 4
        Me.NumericUpDown22.Visible = False
        'Label120
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(3, 3)
        Me.Label120.Name = "Label120"
        Me.Label120.Visible = False
        'NumericUpDown23
        Me.NumericUpDown23.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown23.TabIndex = 6
        Me.NumericUpDown23.Visible = False
        'Label121
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(3, 3)
        Me.Label121.Name = "Label121"
        Me.Label121.Visible = False
        'NumericUpDown24
        Me.NumericUpDown24.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown24.TabIndex = 8
        Me.NumericUpDown24.Visible = False
        'Label122
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(3, 3)
        Me.Label122.Name = "Label122"
        Me.Label122.Visible = False
        'Label123
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(3, 3)
        Me.Label123.Name = "Label123"
        Me.Label123.Visible = False
        'Label124
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(3, 3)
        Me.Label124.Name = "Label124"
        Me.Label124.Visible = False
        'Label125
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(3, 3)
        Me.Label125.Name = "Label125"
        Me.Label125.Visible = False
        'Label126
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(3, 3)
        Me.Label126.Name = "Label126"
        Me.Label126.Visible = False
        'NumericUpDown25
        Me.NumericUpDown25.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown25.TabIndex = 14
        Me.NumericUpDown25.Visible = False
        'Label127
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(3, 3)
        Me.Label127.Name = "Label127"
        Me.Label127.Visible = False
        'Label128
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(3, 3)
        Me.Label128.Name = "Label128"
        Me.Label128.Visible = False
        'Label129
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(3, 3)
        Me.Label129.Name = "Label129"
        Me.Label129.Visible = False
        'Label130
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(3, 3)
        Me.Label130.Name = "Label130"
        Me.Label130.Visible = False
        'Label131
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(3, 3)
        Me.Label131.Name = "Label131"
        Me.Label131.Visible = False
        'NumericUpDown26
        Me.NumericUpDown26.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown26.TabIndex = 20
        Me.NumericUpDown26.Visible = False
        'NumericUpDown27
        Me.NumericUpDown27.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown27.TabIndex = 21
        Me.NumericUpDown27.Visible = False
        'Label132
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(3, 3)
        Me.Label132.Name = "Label132"
        Me.Label132.Visible = False
        'Label133
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(3, 3)
        Me.Label133.Name = "Label133"
        Me.Label133.Visible = False
        'NumericUpDown28
        Me.NumericUpDown28.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown28.TabIndex = 24
        Me.NumericUpDown28.Visible = False
        'Label134
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(3, 3)
        Me.Label134.Name = "Label134"
        Me.Label134.Visible = False
        'Label135
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(3, 3)
        Me.Label135.Name = "Label135"
        Me.Label135.Visible = False
        'Label136
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(3, 3)
        Me.Label136.Name = "Label136"
        Me.Label136.Visible = False
        'Label137
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(3, 3)
        Me.Label137.Name = "Label137"
        Me.Label137.Visible = False
        'NumericUpDown63
        Me.NumericUpDown63.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown63.Name = "NumericUpDown63"
        Me.NumericUpDown63.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown63.TabIndex = 29
        Me.NumericUpDown63.Visible = False
        'Label199
        Me.Label199.AutoSize = True
        Me.Label199.Location = New System.Drawing.Point(3, 3)
        Me.Label199.Name = "Label199"
        Me.Label199.Visible = False
        'Label200
        Me.Label200.AutoSize = True
        Me.Label200.Location = New System.Drawing.Point(3, 3)
        Me.Label200.Name = "Label200"
        Me.Label200.Visible = False
        'NumericUpDown64
        Me.NumericUpDown64.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown64.Name = "NumericUpDown64"
        Me.NumericUpDown64.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown64.TabIndex = 32
        Me.NumericUpDown64.Visible = False
        'Label221
        Me.Label221.AutoSize = True
        Me.Label221.Location = New System.Drawing.Point(3, 3)
        Me.Label221.Name = "Label221"
        Me.Label221.Visible = False
        'Label222
        Me.Label222.AutoSize = True
        Me.Label222.Location = New System.Drawing.Point(3, 3)
        Me.Label222.Name = "Label222"
        Me.Label222.Visible = False
        'nudAbsoluteVoltageLimit
        Me.nudAbsoluteVoltageLimit.DecimalPlaces = 1
        Me.nudAbsoluteVoltageLimit.Increment = 0.1D
        Me.nudAbsoluteVoltageLimit.Location = New System.Drawing.Point(164, 20)
        Me.nudAbsoluteVoltageLimit.Maximum = 68.4D
        Me.nudAbsoluteVoltageLimit.Minimum = 48D
        Me.nudAbsoluteVoltageLimit.Name = "nudAbsoluteVoltageLimit"
        Me.nudAbsoluteVoltageLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsoluteVoltageLimit.TabIndex = 35
        'lblAbsoluteVoltageLimitRange
        Me.lblAbsoluteVoltageLimitRange.AutoSize = True
        Me.lblAbsoluteVoltageLimitRange.Location = New System.Drawing.Point(245, 23)
        Me.lblAbsoluteVoltageLimitRange.Name = "lblAbsoluteVoltageLimitRange"
        Me.lblAbsoluteVoltageLimitRange.Text = "[48.0 - 68.4 V]"
        'cbSoftBattery
        Me.cbSoftBattery.Items.AddRange(New Object() {"Disabled", "Softness 1", "Softness 2", "Softness 3", "Softness 4", "Softness 5", "Softness 6"})
        Me.cbSoftBattery.Location = New System.Drawing.Point(93, 3)
        Me.cbSoftBattery.Name = "cbSoftBattery"
        Me.cbSoftBattery.Size = New System.Drawing.Size(98, 21)
        Me.cbSoftBattery.TabIndex = 3
        'lblSoftBattery
        Me.lblSoftBattery.AutoSize = True
        Me.lblSoftBattery.Location = New System.Drawing.Point(3, 7)
        Me.lblSoftBattery.Name = "lblSoftBattery"
        Me.lblSoftBattery.Text = "Soft Battery"
        'gbAcCoupledInstantTrip
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHighBatteryTripDelay)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHighBatteryTripDelayRange)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHighBatteryTripScaleCurrent)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHighBatteryTripScaleCurrentRange)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHighBatteryTripScaleVolt)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHighBatteryTripScaleVoltRange)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.nudAcCoupledHighBatteryTripDelay)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.nudAcCoupledHighBatteryTripScaleCurrent)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.nudAcCoupledHighBatteryTripScaleVolt)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.nudAcCoupledHiBatteryInstantTripV)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHiBatteryInstantTripVRange)
        Me.gbAcCoupledInstantTrip.Controls.Add(Me.lblAcCoupledHiBatteryInstantTripV)
        Me.gbAcCoupledInstantTrip.Location = New System.Drawing.Point(3, 232)
        Me.gbAcCoupledInstantTrip.Name = "gbAcCoupledInstantTrip"
        Me.gbAcCoupledInstantTrip.Size = New System.Drawing.Size(508, 123)
        Me.gbAcCoupledInstantTrip.TabIndex = 5
        Me.gbAcCoupledInstantTrip.Text = "AC Coupled Instant Trip"
        'lblAcCoupledHighBatteryTripDelay
        Me.lblAcCoupledHighBatteryTripDelay.AutoSize = True
        Me.lblAcCoupledHighBatteryTripDelay.Location = New System.Drawing.Point(8, 23)
        Me.lblAcCoupledHighBatteryTripDelay.Name = "lblAcCoupledHighBatteryTripDelay"
        Me.lblAcCoupledHighBatteryTripDelay.Text = "AC Coupled High Battery Trip Delay"
        'lblAcCoupledHighBatteryTripDelayRange
        Me.lblAcCoupledHighBatteryTripDelayRange.AutoSize = True
        Me.lblAcCoupledHighBatteryTripDelayRange.Location = New System.Drawing.Point(377, 23)
        Me.lblAcCoupledHighBatteryTripDelayRange.Name = "lblAcCoupledHighBatteryTripDelayRange"
        Me.lblAcCoupledHighBatteryTripDelayRange.Text = "[0.0 - 60.0 s]"
        'lblAcCoupledHighBatteryTripScaleCurrent
        Me.lblAcCoupledHighBatteryTripScaleCurrent.AutoSize = True
        Me.lblAcCoupledHighBatteryTripScaleCurrent.Location = New System.Drawing.Point(8, 48)
        Me.lblAcCoupledHighBatteryTripScaleCurrent.Name = "lblAcCoupledHighBatteryTripScaleCurrent"
        Me.lblAcCoupledHighBatteryTripScaleCurrent.Text = "AC Coupled High Battery Trip Scale Current"
        'lblAcCoupledHighBatteryTripScaleCurrentRange
        Me.lblAcCoupledHighBatteryTripScaleCurrentRange.AutoSize = True
        Me.lblAcCoupledHighBatteryTripScaleCurrentRange.Location = New System.Drawing.Point(377, 48)
        Me.lblAcCoupledHighBatteryTripScaleCurrentRange.Name = "lblAcCoupledHighBatteryTripScaleCurrentRange"
        Me.lblAcCoupledHighBatteryTripScaleCurrentRange.Text = "[-100.0 - 100.0 %]"
        'lblAcCoupledHighBatteryTripScaleVolt
        Me.lblAcCoupledHighBatteryTripScaleVolt.AutoSize = True
        Me.lblAcCoupledHighBatteryTripScaleVolt.Location = New System.Drawing.Point(8, 73)
        Me.lblAcCoupledHighBatteryTripScaleVolt.Name = "lblAcCoupledHighBatteryTripScaleVolt"
        Me.lblAcCoupledHighBatteryTripScaleVolt.Text = "AC Coupled High Battery Trip Scale Volt"
        'lblAcCoupledHighBatteryTripScaleVoltRange
        Me.lblAcCoupledHighBatteryTripScaleVoltRange.AutoSize = True
        Me.lblAcCoupledHighBatteryTripScaleVoltRange.Location = New System.Drawing.Point(377, 73)
        Me.lblAcCoupledHighBatteryTripScaleVoltRange.Name = "lblAcCoupledHighBatteryTripScaleVoltRange"
        Me.lblAcCoupledHighBatteryTripScaleVoltRange.Text = "[-100.0 - 100.0 %]"
        'nudAcCoupledHighBatteryTripDelay
        Me.nudAcCoupledHighBatteryTripDelay.DecimalPlaces = 1
        Me.nudAcCoupledHighBatteryTripDelay.Increment = 0.1D
        Me.nudAcCoupledHighBatteryTripDelay.Location = New System.Drawing.Point(296, 20)
        Me.nudAcCoupledHighBatteryTripDelay.Maximum = 60D
        Me.nudAcCoupledHighBatteryTripDelay.Name = "nudAcCoupledHighBatteryTripDelay"
        Me.nudAcCoupledHighBatteryTripDelay.Size = New System.Drawing.Size(75, 20)
        Me.nudAcCoupledHighBatteryTripDelay.TabIndex = 6
        'nudAcCoupledHighBatteryTripScaleCurrent
        Me.nudAcCoupledHighBatteryTripScaleCurrent.DecimalPlaces = 1
        Me.nudAcCoupledHighBatteryTripScaleCurrent.Increment = 0.1D
        Me.nudAcCoupledHighBatteryTripScaleCurrent.Location = New System.Drawing.Point(296, 45)
        Me.nudAcCoupledHighBatteryTripScaleCurrent.Minimum = -100D
        Me.nudAcCoupledHighBatteryTripScaleCurrent.Name = "nudAcCoupledHighBatteryTripScaleCurrent"
        Me.nudAcCoupledHighBatteryTripScaleCurrent.Size = New System.Drawing.Size(75, 20)
        Me.nudAcCoupledHighBatteryTripScaleCurrent.TabIndex = 7
        'nudAcCoupledHighBatteryTripScaleVolt
        Me.nudAcCoupledHighBatteryTripScaleVolt.DecimalPlaces = 1
        Me.nudAcCoupledHighBatteryTripScaleVolt.Increment = 0.1D
        Me.nudAcCoupledHighBatteryTripScaleVolt.Location = New System.Drawing.Point(296, 70)
        Me.nudAcCoupledHighBatteryTripScaleVolt.Minimum = -100D
        Me.nudAcCoupledHighBatteryTripScaleVolt.Name = "nudAcCoupledHighBatteryTripScaleVolt"
        Me.nudAcCoupledHighBatteryTripScaleVolt.Size = New System.Drawing.Size(75, 20)
        Me.nudAcCoupledHighBatteryTripScaleVolt.TabIndex = 8
        'nudAcCoupledHiBatteryInstantTripV
        Me.nudAcCoupledHiBatteryInstantTripV.DecimalPlaces = 1
        Me.nudAcCoupledHiBatteryInstantTripV.Increment = 0.1D
        Me.nudAcCoupledHiBatteryInstantTripV.Location = New System.Drawing.Point(296, 95)
        Me.nudAcCoupledHiBatteryInstantTripV.Maximum = 72D
        Me.nudAcCoupledHiBatteryInstantTripV.Minimum = 48D
        Me.nudAcCoupledHiBatteryInstantTripV.Name = "nudAcCoupledHiBatteryInstantTripV"
        Me.nudAcCoupledHiBatteryInstantTripV.Size = New System.Drawing.Size(75, 20)
        Me.nudAcCoupledHiBatteryInstantTripV.TabIndex = 9
        'lblAcCoupledHiBatteryInstantTripVRange
        Me.lblAcCoupledHiBatteryInstantTripVRange.AutoSize = True
        Me.lblAcCoupledHiBatteryInstantTripVRange.Location = New System.Drawing.Point(377, 98)
        Me.lblAcCoupledHiBatteryInstantTripVRange.Name = "lblAcCoupledHiBatteryInstantTripVRange"
        Me.lblAcCoupledHiBatteryInstantTripVRange.Text = "[48.0 - 72.0 V]"
        'lblAcCoupledHiBatteryInstantTripV
        Me.lblAcCoupledHiBatteryInstantTripV.AutoSize = True
        Me.lblAcCoupledHiBatteryInstantTripV.Location = New System.Drawing.Point(8, 98)
        Me.lblAcCoupledHiBatteryInstantTripV.Name = "lblAcCoupledHiBatteryInstantTripV"
        Me.lblAcCoupledHiBatteryInstantTripV.Text = "AC Coupled Hi Battery Instant Trip Voltage"
        'gbBattEqualise
        Me.gbBattEqualise.Controls.Add(Me.nudMaxDaysBetweenPeriodicRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblMaxDaysBetweenPeriodicRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblPeriodicRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblMaxDaysBetweenPeriodicRechargeRange)
        Me.gbBattEqualise.Controls.Add(Me.tbDaysSinceRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblDaysSinceRecharge)
        Me.gbBattEqualise.Controls.Add(Me.tbDaystoRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblDaystoRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblPeriodicEqualise)
        Me.gbBattEqualise.Controls.Add(Me.cbPeriodicEqualise)
        Me.gbBattEqualise.Controls.Add(Me.cbPeriodicRecharge)
        Me.gbBattEqualise.Controls.Add(Me.lblMaxDaysBetweenPeriodicEqualise)
        Me.gbBattEqualise.Controls.Add(Me.nudMaxDaysBetweenPeriodicEqualise)
        Me.gbBattEqualise.Location = New System.Drawing.Point(511, 232)
        Me.gbBattEqualise.Name = "gbBattEqualise"
        Me.gbBattEqualise.Size = New System.Drawing.Size(429, 175)
        Me.gbBattEqualise.TabIndex = 6
        Me.gbBattEqualise.Text = "Battery Equalise"
        'nudMaxDaysBetweenPeriodicRecharge
        Me.nudMaxDaysBetweenPeriodicRecharge.Location = New System.Drawing.Point(243, 20)
        Me.nudMaxDaysBetweenPeriodicRecharge.Maximum = 365D
        Me.nudMaxDaysBetweenPeriodicRecharge.Name = "nudMaxDaysBetweenPeriodicRecharge"
        Me.nudMaxDaysBetweenPeriodicRecharge.Size = New System.Drawing.Size(75, 20)
        Me.nudMaxDaysBetweenPeriodicRecharge.TabIndex = 0
        'lblMaxDaysBetweenPeriodicRecharge
        Me.lblMaxDaysBetweenPeriodicRecharge.AutoSize = True
        Me.lblMaxDaysBetweenPeriodicRecharge.Location = New System.Drawing.Point(8, 23)
        Me.lblMaxDaysBetweenPeriodicRecharge.Name = "lblMaxDaysBetweenPeriodicRecharge"
        Me.lblMaxDaysBetweenPeriodicRecharge.Text = "Max Days Between Periodic Recharge"
        'lblPeriodicRecharge
        Me.lblPeriodicRecharge.AutoSize = True
        Me.lblPeriodicRecharge.Location = New System.Drawing.Point(8, 49)
        Me.lblPeriodicRecharge.Name = "lblPeriodicRecharge"
        Me.lblPeriodicRecharge.Text = "Periodic Recharge"
        'lblMaxDaysBetweenPeriodicRechargeRange
        Me.lblMaxDaysBetweenPeriodicRechargeRange.AutoSize = True
        Me.lblMaxDaysBetweenPeriodicRechargeRange.Location = New System.Drawing.Point(324, 23)
        Me.lblMaxDaysBetweenPeriodicRechargeRange.Name = "lblMaxDaysBetweenPeriodicRechargeRange"
        Me.lblMaxDaysBetweenPeriodicRechargeRange.Text = "[0 - 365 days]"
        'tbDaysSinceRecharge
        Me.tbDaysSinceRecharge.Location = New System.Drawing.Point(243, 71)
        Me.tbDaysSinceRecharge.Name = "tbDaysSinceRecharge"
        Me.tbDaysSinceRecharge.Size = New System.Drawing.Size(90, 20)
        Me.tbDaysSinceRecharge.TabIndex = 4
        'lblDaysSinceRecharge
        Me.lblDaysSinceRecharge.AutoSize = True
        Me.lblDaysSinceRecharge.Location = New System.Drawing.Point(8, 74)
        Me.lblDaysSinceRecharge.Name = "lblDaysSinceRecharge"
        Me.lblDaysSinceRecharge.Text = "Days Since Recharge"
        'tbDaystoRecharge
        Me.tbDaystoRecharge.Location = New System.Drawing.Point(243, 96)
        Me.tbDaystoRecharge.Name = "tbDaystoRecharge"
        Me.tbDaystoRecharge.Size = New System.Drawing.Size(90, 20)
        Me.tbDaystoRecharge.TabIndex = 6
        'lblDaystoRecharge
        Me.lblDaystoRecharge.AutoSize = True
        Me.lblDaystoRecharge.Location = New System.Drawing.Point(8, 99)
        Me.lblDaystoRecharge.Name = "lblDaystoRecharge"
        Me.lblDaystoRecharge.Text = "Daysto Recharge"
        'lblPeriodicEqualise
        Me.lblPeriodicEqualise.AutoSize = True
        Me.lblPeriodicEqualise.Location = New System.Drawing.Point(8, 125)
        Me.lblPeriodicEqualise.Name = "lblPeriodicEqualise"
        Me.lblPeriodicEqualise.Text = "Periodic Equalise"
        'cbPeriodicEqualise
        Me.cbPeriodicEqualise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriodicEqualise.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPeriodicEqualise.Location = New System.Drawing.Point(243, 121)
        Me.cbPeriodicEqualise.Name = "cbPeriodicEqualise"
        Me.cbPeriodicEqualise.Size = New System.Drawing.Size(90, 21)
        Me.cbPeriodicEqualise.TabIndex = 9
        'cbPeriodicRecharge
        Me.cbPeriodicRecharge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPeriodicRecharge.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPeriodicRecharge.Location = New System.Drawing.Point(243, 45)
        Me.cbPeriodicRecharge.Name = "cbPeriodicRecharge"
        Me.cbPeriodicRecharge.Size = New System.Drawing.Size(90, 21)
        Me.cbPeriodicRecharge.TabIndex = 10
        'lblMaxDaysBetweenPeriodicEqualise
        Me.lblMaxDaysBetweenPeriodicEqualise.AutoSize = True
        Me.lblMaxDaysBetweenPeriodicEqualise.Location = New System.Drawing.Point(8, 150)
        Me.lblMaxDaysBetweenPeriodicEqualise.Name = "lblMaxDaysBetweenPeriodicEqualise"
        Me.lblMaxDaysBetweenPeriodicEqualise.Text = "Max Days Between Periodic Equalise"
        'nudMaxDaysBetweenPeriodicEqualise
        Me.nudMaxDaysBetweenPeriodicEqualise.Location = New System.Drawing.Point(243, 147)
        Me.nudMaxDaysBetweenPeriodicEqualise.Maximum = 365D
        Me.nudMaxDaysBetweenPeriodicEqualise.Name = "nudMaxDaysBetweenPeriodicEqualise"
        Me.nudMaxDaysBetweenPeriodicEqualise.Size = New System.Drawing.Size(75, 20)
        Me.nudMaxDaysBetweenPeriodicEqualise.TabIndex = 12
        'gbBatteryBmsScaling
        Me.gbBatteryBmsScaling.Controls.Add(Me.lblBMSBatteryCurrentTargetScale)
        Me.gbBatteryBmsScaling.Controls.Add(Me.lblBMSBatteryCurrentTargetScaleRange)
        Me.gbBatteryBmsScaling.Controls.Add(Me.lblBMSBatteryFloatVoltageScale)
        Me.gbBatteryBmsScaling.Controls.Add(Me.lblBMSBatteryFloatVoltageScaleRange)
        Me.gbBatteryBmsScaling.Controls.Add(Me.nudBMSBatteryCurrentTargetScale)
        Me.gbBatteryBmsScaling.Controls.Add(Me.nudBMSBatteryFloatVoltageScale)
        Me.gbBatteryBmsScaling.Location = New System.Drawing.Point(3, 361)
        Me.gbBatteryBmsScaling.Name = "gbBatteryBmsScaling"
        Me.gbBatteryBmsScaling.Size = New System.Drawing.Size(442, 73)
        Me.gbBatteryBmsScaling.TabIndex = 7
        Me.gbBatteryBmsScaling.Text = "Battery BMS Scaling"
        'lblBMSBatteryCurrentTargetScale
        Me.lblBMSBatteryCurrentTargetScale.AutoSize = True
        Me.lblBMSBatteryCurrentTargetScale.Location = New System.Drawing.Point(8, 23)
        Me.lblBMSBatteryCurrentTargetScale.Name = "lblBMSBatteryCurrentTargetScale"
        Me.lblBMSBatteryCurrentTargetScale.Text = "BMS Battery Current Target Scale"
        'lblBMSBatteryCurrentTargetScaleRange
        Me.lblBMSBatteryCurrentTargetScaleRange.AutoSize = True
        Me.lblBMSBatteryCurrentTargetScaleRange.Location = New System.Drawing.Point(311, 23)
        Me.lblBMSBatteryCurrentTargetScaleRange.Name = "lblBMSBatteryCurrentTargetScaleRange"
        Me.lblBMSBatteryCurrentTargetScaleRange.Text = "[0.0 - 200.0 %]"
        'lblBMSBatteryFloatVoltageScale
        Me.lblBMSBatteryFloatVoltageScale.AutoSize = True
        Me.lblBMSBatteryFloatVoltageScale.Location = New System.Drawing.Point(8, 48)
        Me.lblBMSBatteryFloatVoltageScale.Name = "lblBMSBatteryFloatVoltageScale"
        Me.lblBMSBatteryFloatVoltageScale.Text = "BMS Battery Float Voltage Scale"
        'lblBMSBatteryFloatVoltageScaleRange
        Me.lblBMSBatteryFloatVoltageScaleRange.AutoSize = True
        Me.lblBMSBatteryFloatVoltageScaleRange.Location = New System.Drawing.Point(311, 48)
        Me.lblBMSBatteryFloatVoltageScaleRange.Name = "lblBMSBatteryFloatVoltageScaleRange"
        Me.lblBMSBatteryFloatVoltageScaleRange.Text = "[-100.0 - 100.0 %]"
        'nudBMSBatteryCurrentTargetScale
        Me.nudBMSBatteryCurrentTargetScale.DecimalPlaces = 1
        Me.nudBMSBatteryCurrentTargetScale.Increment = 0.1D
        Me.nudBMSBatteryCurrentTargetScale.Location = New System.Drawing.Point(230, 20)
        Me.nudBMSBatteryCurrentTargetScale.Maximum = 200D
        Me.nudBMSBatteryCurrentTargetScale.Name = "nudBMSBatteryCurrentTargetScale"
        Me.nudBMSBatteryCurrentTargetScale.Size = New System.Drawing.Size(75, 20)
        Me.nudBMSBatteryCurrentTargetScale.TabIndex = 4
        'nudBMSBatteryFloatVoltageScale
        Me.nudBMSBatteryFloatVoltageScale.DecimalPlaces = 1
        Me.nudBMSBatteryFloatVoltageScale.Increment = 0.1D
        Me.nudBMSBatteryFloatVoltageScale.Location = New System.Drawing.Point(230, 45)
        Me.nudBMSBatteryFloatVoltageScale.Minimum = -100D
        Me.nudBMSBatteryFloatVoltageScale.Name = "nudBMSBatteryFloatVoltageScale"
        Me.nudBMSBatteryFloatVoltageScale.Size = New System.Drawing.Size(75, 20)
        Me.nudBMSBatteryFloatVoltageScale.TabIndex = 5
        'gbOverTempProtection
        Me.gbOverTempProtection.Controls.Add(Me.nudBackOffTemperature)
        Me.gbOverTempProtection.Controls.Add(Me.lblBackOffRateRange)
        Me.gbOverTempProtection.Controls.Add(Me.lblBackOffRate)
        Me.gbOverTempProtection.Controls.Add(Me.lblBackOffTemperatureRange)
        Me.gbOverTempProtection.Controls.Add(Me.lblBackOffTemperature)
        Me.gbOverTempProtection.Controls.Add(Me.nudBackOffRate)
        Me.gbOverTempProtection.Controls.Add(Me.nudHighDcAlertClear)
        Me.gbOverTempProtection.Controls.Add(Me.lblHighDcAlertClear)
        Me.gbOverTempProtection.Controls.Add(Me.nudHighDcAlert)
        Me.gbOverTempProtection.Controls.Add(Me.lblHighDcAlert)
        Me.gbOverTempProtection.Controls.Add(Me.lblHighDcAlertClearRange)
        Me.gbOverTempProtection.Controls.Add(Me.lblHighDcAlertRange)
        Me.gbOverTempProtection.Controls.Add(Me.lblHighBatteryTempProtectionLimit)
        Me.gbOverTempProtection.Controls.Add(Me.lblHighBatteryTempProtectionLimitRange)
        Me.gbOverTempProtection.Controls.Add(Me.nudHighBatteryTempProtectionLimit)
        Me.gbOverTempProtection.Location = New System.Drawing.Point(445, 413)
        Me.gbOverTempProtection.Name = "gbOverTempProtection"
        Me.gbOverTempProtection.Size = New System.Drawing.Size(481, 148)
        Me.gbOverTempProtection.TabIndex = 8
        Me.gbOverTempProtection.Text = "Over Temperature Protection"
        'nudBackOffTemperature
        Me.nudBackOffTemperature.Location = New System.Drawing.Point(289, 20)
        Me.nudBackOffTemperature.Name = "nudBackOffTemperature"
        Me.nudBackOffTemperature.Size = New System.Drawing.Size(75, 20)
        Me.nudBackOffTemperature.TabIndex = 0
        'lblBackOffRateRange
        Me.lblBackOffRateRange.AutoSize = True
        Me.lblBackOffRateRange.Location = New System.Drawing.Point(370, 48)
        Me.lblBackOffRateRange.Name = "lblBackOffRateRange"
        Me.lblBackOffRateRange.Text = "[0 - 100 %]"
        'lblBackOffRate
        Me.lblBackOffRate.AutoSize = True
        Me.lblBackOffRate.Location = New System.Drawing.Point(8, 48)
        Me.lblBackOffRate.Name = "lblBackOffRate"
        Me.lblBackOffRate.Text = "Back Off Rate"
        'lblBackOffTemperatureRange
        Me.lblBackOffTemperatureRange.AutoSize = True
        Me.lblBackOffTemperatureRange.Location = New System.Drawing.Point(370, 23)
        Me.lblBackOffTemperatureRange.Name = "lblBackOffTemperatureRange"
        Me.lblBackOffTemperatureRange.Text = "[0 - 100 °C]"
        'lblBackOffTemperature
        Me.lblBackOffTemperature.AutoSize = True
        Me.lblBackOffTemperature.Location = New System.Drawing.Point(8, 23)
        Me.lblBackOffTemperature.Name = "lblBackOffTemperature"
        Me.lblBackOffTemperature.Text = "Back Off Temperature"
        'nudBackOffRate
        Me.nudBackOffRate.Location = New System.Drawing.Point(289, 45)
        Me.nudBackOffRate.Name = "nudBackOffRate"
        Me.nudBackOffRate.Size = New System.Drawing.Size(75, 20)
        Me.nudBackOffRate.TabIndex = 5
        'nudHighDcAlertClear
        Me.nudHighDcAlertClear.DecimalPlaces = 1
        Me.nudHighDcAlertClear.Increment = 0.1D
        Me.nudHighDcAlertClear.Location = New System.Drawing.Point(289, 70)
        Me.nudHighDcAlertClear.Maximum = 68.4D
        Me.nudHighDcAlertClear.Minimum = 54D
        Me.nudHighDcAlertClear.Name = "nudHighDcAlertClear"
        Me.nudHighDcAlertClear.Size = New System.Drawing.Size(75, 20)
        Me.nudHighDcAlertClear.TabIndex = 6
        'lblHighDcAlertClear
        Me.lblHighDcAlertClear.AutoSize = True
        Me.lblHighDcAlertClear.Location = New System.Drawing.Point(8, 73)
        Me.lblHighDcAlertClear.Name = "lblHighDcAlertClear"
        Me.lblHighDcAlertClear.Text = "High DC Alert Clear"
        'nudHighDcAlert
        Me.nudHighDcAlert.DecimalPlaces = 1
        Me.nudHighDcAlert.Increment = 0.1D
        Me.nudHighDcAlert.Location = New System.Drawing.Point(289, 95)
        Me.nudHighDcAlert.Maximum = 68.4D
        Me.nudHighDcAlert.Minimum = 54D
        Me.nudHighDcAlert.Name = "nudHighDcAlert"
        Me.nudHighDcAlert.Size = New System.Drawing.Size(75, 20)
        Me.nudHighDcAlert.TabIndex = 8
        'lblHighDcAlert
        Me.lblHighDcAlert.AutoSize = True
        Me.lblHighDcAlert.Location = New System.Drawing.Point(8, 98)
        Me.lblHighDcAlert.Name = "lblHighDcAlert"
        Me.lblHighDcAlert.Text = "High DC Alert"
        'lblHighDcAlertClearRange
        Me.lblHighDcAlertClearRange.AutoSize = True
        Me.lblHighDcAlertClearRange.Location = New System.Drawing.Point(370, 73)
        Me.lblHighDcAlertClearRange.Name = "lblHighDcAlertClearRange"
        Me.lblHighDcAlertClearRange.Text = "[54.0 - 68.4 V]"
        'lblHighDcAlertRange
        Me.lblHighDcAlertRange.AutoSize = True
        Me.lblHighDcAlertRange.Location = New System.Drawing.Point(370, 98)
        Me.lblHighDcAlertRange.Name = "lblHighDcAlertRange"
        Me.lblHighDcAlertRange.Text = "[54.0 - 68.4 V]"
        'lblHighBatteryTempProtectionLimit
        Me.lblHighBatteryTempProtectionLimit.AutoSize = True
        Me.lblHighBatteryTempProtectionLimit.Location = New System.Drawing.Point(8, 123)
        Me.lblHighBatteryTempProtectionLimit.Name = "lblHighBatteryTempProtectionLimit"
        Me.lblHighBatteryTempProtectionLimit.Text = "High Battery Temperature Protection Limit"
        'lblHighBatteryTempProtectionLimitRange
        Me.lblHighBatteryTempProtectionLimitRange.AutoSize = True
        Me.lblHighBatteryTempProtectionLimitRange.Location = New System.Drawing.Point(370, 123)
        Me.lblHighBatteryTempProtectionLimitRange.Name = "lblHighBatteryTempProtectionLimitRange"
        Me.lblHighBatteryTempProtectionLimitRange.Text = "[0 - 100 °C]"
        'nudHighBatteryTempProtectionLimit
        Me.nudHighBatteryTempProtectionLimit.Location = New System.Drawing.Point(289, 120)
        Me.nudHighBatteryTempProtectionLimit.Name = "nudHighBatteryTempProtectionLimit"
        Me.nudHighBatteryTempProtectionLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudHighBatteryTempProtectionLimit.TabIndex = 14
        Me.gbOverTempProtection.ResumeLayout(False)
        Me.gbOverTempProtection.PerformLayout()
        Me.gbBatteryBmsScaling.ResumeLayout(False)
        Me.gbBatteryBmsScaling.PerformLayout()
        Me.gbBattEqualise.ResumeLayout(False)
        Me.gbBattEqualise.PerformLayout()
        Me.gbAcCoupledInstantTrip.ResumeLayout(False)
        Me.gbAcCoupledInstantTrip.PerformLayout()
        Me.gbLimits.ResumeLayout(False)
        Me.gbLimits.PerformLayout()
        Me.gbMidPointMonitoring.ResumeLayout(False)
        Me.gbMidPointMonitoring.PerformLayout()
        Me.gbSOCSettings.ResumeLayout(False)
        Me.gbSOCSettings.PerformLayout()
        Me.PnlBatteryTab.ResumeLayout(False)
        Me.PnlBatteryTab.PerformLayout()
        Me.tabBattery.ResumeLayout(False)
        Me.tabBattery.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabCharger page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabCharger()
        Me.PnlChargerTab = New System.Windows.Forms.Panel()
        Me.gbAbsorpFloatTransition = New System.Windows.Forms.GroupBox()
        Me.gb100PercentCharge = New System.Windows.Forms.GroupBox()
        Me.lblOveridePartialSoCStop = New System.Windows.Forms.Label()
        Me.lblStopSoCOverridePeriodicFloat = New System.Windows.Forms.Label()
        Me.nudStopSoCOverridePeriodicFloat = New System.Windows.Forms.NumericUpDown()
        Me.lblStopSoCOverridePeriodicFloatRange = New System.Windows.Forms.Label()
        Me.cbOveridePartialSoCStop = New SP_LINK.AntiScrollComboBox()
        Me.lblChargeSettingsWarning = New System.Windows.Forms.Label()
        Me.gbFloatStage = New System.Windows.Forms.GroupBox()
        Me.lblFloatIExp = New System.Windows.Forms.Label()
        Me.lblFloatReturn = New System.Windows.Forms.Label()
        Me.nudFloatReturn = New System.Windows.Forms.NumericUpDown()
        Me.lblFloatReturnRange = New System.Windows.Forms.Label()
        Me.nudFloatI = New System.Windows.Forms.NumericUpDown()
        Me.lblFloatI = New System.Windows.Forms.Label()
        Me.lblFloatV = New System.Windows.Forms.Label()
        Me.nudFloatV = New System.Windows.Forms.NumericUpDown()
        Me.lblFloatIRange = New System.Windows.Forms.Label()
        Me.lblFloatVRange = New System.Windows.Forms.Label()
        Me.tbFloatI = New System.Windows.Forms.TextBox()
        Me.gbChargeTempComp = New System.Windows.Forms.GroupBox()
        Me.tbReferenceBTemperatureCoefficent = New System.Windows.Forms.TextBox()
        Me.tbReferenceATemperatureCoefficent = New System.Windows.Forms.TextBox()
        Me.nudReferenceATemperatureCoefficent = New System.Windows.Forms.NumericUpDown()
        Me.lblReferenceBTemperatureCoefficent = New System.Windows.Forms.Label()
        Me.nudReferenceBTemperatureCoefficent = New System.Windows.Forms.NumericUpDown()
        Me.lblReferenceATemperatureCoefficent = New System.Windows.Forms.Label()
        Me.lblReferenceTemperatureB = New System.Windows.Forms.Label()
        Me.nudReferenceTemperatureB = New System.Windows.Forms.NumericUpDown()
        Me.nudMaximumCompensationTemperature = New System.Windows.Forms.NumericUpDown()
        Me.lblMaximumCompensationTemperature = New System.Windows.Forms.Label()
        Me.lblReferenceTemperatureA = New System.Windows.Forms.Label()
        Me.nudReferenceTemperatureA = New System.Windows.Forms.NumericUpDown()
        Me.lblMinimumCompensationTemperature = New System.Windows.Forms.Label()
        Me.nudMinimumCompensationTemperature = New System.Windows.Forms.NumericUpDown()
        Me.Label173 = New System.Windows.Forms.Label()
        Me.Label186 = New System.Windows.Forms.Label()
        Me.Label184 = New System.Windows.Forms.Label()
        Me.Label178 = New System.Windows.Forms.Label()
        Me.Label180 = New System.Windows.Forms.Label()
        Me.Label182 = New System.Windows.Forms.Label()
        Me.gbChargeSettings = New System.Windows.Forms.GroupBox()
        Me.nudMaximumChargeCapability = New System.Windows.Forms.NumericUpDown()
        Me.Label415 = New System.Windows.Forms.Label()
        Me.nudInitialReturnVoltage = New System.Windows.Forms.NumericUpDown()
        Me.lblInitialReturnVoltage = New System.Windows.Forms.Label()
        Me.lblMaximumChargeCapability = New System.Windows.Forms.Label()
        Me.lblInitialReturnVoltageRange = New System.Windows.Forms.Label()
        Me.lblMaximumChargeCapabilityRange = New System.Windows.Forms.Label()
        Me.tbMaximumChargeCapability = New System.Windows.Forms.TextBox()
        Me.gbAbsorbptionStage = New System.Windows.Forms.GroupBox()
        Me.lblAbsorbChargeIExp = New System.Windows.Forms.Label()
        Me.lblAbsorbChangeTime = New System.Windows.Forms.Label()
        Me.nudAbsorbChangeTime = New System.Windows.Forms.NumericUpDown()
        Me.lblAbsorbIChange = New System.Windows.Forms.Label()
        Me.nudAbsorbIChange = New System.Windows.Forms.NumericUpDown()
        Me.nudAbsorbChargeI = New System.Windows.Forms.NumericUpDown()
        Me.lblAbsorbChargeI = New System.Windows.Forms.Label()
        Me.lblAbsorbMaxTime = New System.Windows.Forms.Label()
        Me.nudAbsorbMaxTime = New System.Windows.Forms.NumericUpDown()
        Me.lblAbsorbChargeV = New System.Windows.Forms.Label()
        Me.nudAbsorbChargeV = New System.Windows.Forms.NumericUpDown()
        Me.lblAbsorbChangeTimeRange = New System.Windows.Forms.Label()
        Me.lblAbsorbIChangeRange = New System.Windows.Forms.Label()
        Me.lblAbsorbChargeIRange = New System.Windows.Forms.Label()
        Me.Label158 = New System.Windows.Forms.Label()
        Me.lblAbsorbChargeVRange = New System.Windows.Forms.Label()
        Me.tbAbsorbChargeI = New System.Windows.Forms.TextBox()
        Me.gbEqualiseStage = New System.Windows.Forms.GroupBox()
        Me.lblEqualiseIExp = New System.Windows.Forms.Label()
        Me.nudEqualiseI = New System.Windows.Forms.NumericUpDown()
        Me.lblEqualiseI = New System.Windows.Forms.Label()
        Me.lblEqualiseTime = New System.Windows.Forms.Label()
        Me.nudEqualiseTime = New System.Windows.Forms.NumericUpDown()
        Me.lblEqualiseV = New System.Windows.Forms.Label()
        Me.nudEqualiseV = New System.Windows.Forms.NumericUpDown()
        Me.lblEqualiseIRange = New System.Windows.Forms.Label()
        Me.lblEqualiseTimeRange = New System.Windows.Forms.Label()
        Me.lblEqualiseVRange = New System.Windows.Forms.Label()
        Me.tbEqualiseI = New System.Windows.Forms.TextBox()
        Me.gbBulkStage = New System.Windows.Forms.GroupBox()
        Me.lblBulkChargeIExp = New System.Windows.Forms.Label()
        Me.nudBulkChargeI = New System.Windows.Forms.NumericUpDown()
        Me.lblBulkChargeI = New System.Windows.Forms.Label()
        Me.lblBulkChargeTime = New System.Windows.Forms.Label()
        Me.nudBulkChargeTime = New System.Windows.Forms.NumericUpDown()
        Me.lblBulkChargeV = New System.Windows.Forms.Label()
        Me.nudBulkChargeV = New System.Windows.Forms.NumericUpDown()
        Me.lblBulkChargeIRange = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.lblBulkChargeVRange = New System.Windows.Forms.Label()
        Me.tbBulkChargeI = New System.Windows.Forms.TextBox()
        Me.gbInitialStage = New System.Windows.Forms.GroupBox()
        Me.lblInitialChargeIExp = New System.Windows.Forms.Label()
        Me.nudInitialChargeI = New System.Windows.Forms.NumericUpDown()
        Me.lblInitialChargeI = New System.Windows.Forms.Label()
        Me.lblInitialChargeTime = New System.Windows.Forms.Label()
        Me.nudInitialChargeTime = New System.Windows.Forms.NumericUpDown()
        Me.lblInitialChargeV = New System.Windows.Forms.Label()
        Me.nudInitialChargeV = New System.Windows.Forms.NumericUpDown()
        Me.lblInitialChargeIRange = New System.Windows.Forms.Label()
        Me.Label149 = New System.Windows.Forms.Label()
        Me.lblInitialChargeVRange = New System.Windows.Forms.Label()
        Me.tbInitialChargeI = New System.Windows.Forms.TextBox()
        Me.tabCharger.SuspendLayout()
        Me.PnlChargerTab.SuspendLayout()
        Me.gbAbsorpFloatTransition.SuspendLayout()
        Me.gb100PercentCharge.SuspendLayout()
        Me.gbFloatStage.SuspendLayout()
        Me.gbChargeTempComp.SuspendLayout()
        Me.gbChargeSettings.SuspendLayout()
        Me.gbAbsorbptionStage.SuspendLayout()
        Me.gbEqualiseStage.SuspendLayout()
        Me.gbBulkStage.SuspendLayout()
        Me.gbInitialStage.SuspendLayout()
        'tabCharger
        Me.tabCharger.Controls.Add(Me.PnlChargerTab)
        Me.tabCharger.Location = New System.Drawing.Point(4, 22)
        Me.tabCharger.Name = "tabCharger"
        Me.tabCharger.Size = New System.Drawing.Size(978, 442)
        Me.tabCharger.Text = "Charger"
        'PnlChargerTab
        Me.PnlChargerTab.AutoScroll = True
        Me.PnlChargerTab.Controls.Add(Me.gbAbsorpFloatTransition)
        Me.PnlChargerTab.Controls.Add(Me.gb100PercentCharge)
        Me.PnlChargerTab.Controls.Add(Me.lblChargeSettingsWarning)
        Me.PnlChargerTab.Controls.Add(Me.gbFloatStage)
        Me.PnlChargerTab.Controls.Add(Me.gbChargeTempComp)
        Me.PnlChargerTab.Controls.Add(Me.gbChargeSettings)
        Me.PnlChargerTab.Controls.Add(Me.gbAbsorbptionStage)
        Me.PnlChargerTab.Controls.Add(Me.gbEqualiseStage)
        Me.PnlChargerTab.Controls.Add(Me.gbBulkStage)
        Me.PnlChargerTab.Controls.Add(Me.gbInitialStage)
        Me.PnlChargerTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlChargerTab.Location = New System.Drawing.Point(0, 0)
        Me.PnlChargerTab.Name = "PnlChargerTab"
        Me.PnlChargerTab.Size = New System.Drawing.Size(978, 442)
        Me.PnlChargerTab.TabIndex = 0
        'gbAbsorpFloatTransition
        Me.gbAbsorpFloatTransition.Location = New System.Drawing.Point(159, 3)
        Me.gbAbsorpFloatTransition.Name = "gbAbsorpFloatTransition"
        Me.gbAbsorpFloatTransition.Size = New System.Drawing.Size(184, 28)
        Me.gbAbsorpFloatTransition.TabIndex = 0
        Me.gbAbsorpFloatTransition.Text = "Absorp Float Transition"
        'gb100PercentCharge
        Me.gb100PercentCharge.Controls.Add(Me.lblOveridePartialSoCStop)
        Me.gb100PercentCharge.Controls.Add(Me.lblStopSoCOverridePeriodicFloat)
        Me.gb100PercentCharge.Controls.Add(Me.nudStopSoCOverridePeriodicFloat)
        Me.gb100PercentCharge.Controls.Add(Me.lblStopSoCOverridePeriodicFloatRange)
        Me.gb100PercentCharge.Controls.Add(Me.cbOveridePartialSoCStop)
        Me.gb100PercentCharge.Location = New System.Drawing.Point(343, 3)
        Me.gb100PercentCharge.Name = "gb100PercentCharge"
        Me.gb100PercentCharge.Size = New System.Drawing.Size(396, 74)
        Me.gb100PercentCharge.TabIndex = 1
        Me.gb100PercentCharge.Text = "100% Charge"
        'lblOveridePartialSoCStop
        Me.lblOveridePartialSoCStop.AutoSize = True
        Me.lblOveridePartialSoCStop.Location = New System.Drawing.Point(8, 24)
        Me.lblOveridePartialSoCStop.Name = "lblOveridePartialSoCStop"
        Me.lblOveridePartialSoCStop.Text = "Overide Partial SoC Stop"
        'lblStopSoCOverridePeriodicFloat
        Me.lblStopSoCOverridePeriodicFloat.AutoSize = True
        Me.lblStopSoCOverridePeriodicFloat.Location = New System.Drawing.Point(8, 49)
        Me.lblStopSoCOverridePeriodicFloat.Name = "lblStopSoCOverridePeriodicFloat"
        Me.lblStopSoCOverridePeriodicFloat.Text = "Stop SoC Override Periodic Float"
        'nudStopSoCOverridePeriodicFloat
        Me.nudStopSoCOverridePeriodicFloat.Location = New System.Drawing.Point(230, 46)
        Me.nudStopSoCOverridePeriodicFloat.Name = "nudStopSoCOverridePeriodicFloat"
        Me.nudStopSoCOverridePeriodicFloat.Size = New System.Drawing.Size(75, 20)
        Me.nudStopSoCOverridePeriodicFloat.TabIndex = 2
        'lblStopSoCOverridePeriodicFloatRange
        Me.lblStopSoCOverridePeriodicFloatRange.AutoSize = True
        Me.lblStopSoCOverridePeriodicFloatRange.Location = New System.Drawing.Point(311, 49)
        Me.lblStopSoCOverridePeriodicFloatRange.Name = "lblStopSoCOverridePeriodicFloatRange"
        Me.lblStopSoCOverridePeriodicFloatRange.Text = "[0 - 100 %]"
        'cbOveridePartialSoCStop
        Me.cbOveridePartialSoCStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOveridePartialSoCStop.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbOveridePartialSoCStop.Location = New System.Drawing.Point(230, 20)
        Me.cbOveridePartialSoCStop.Name = "cbOveridePartialSoCStop"
        Me.cbOveridePartialSoCStop.Size = New System.Drawing.Size(90, 21)
        Me.cbOveridePartialSoCStop.TabIndex = 4
        'lblChargeSettingsWarning
        Me.lblChargeSettingsWarning.AutoSize = True
        Me.lblChargeSettingsWarning.Location = New System.Drawing.Point(3, 3)
        Me.lblChargeSettingsWarning.Name = "lblChargeSettingsWarning"
        Me.lblChargeSettingsWarning.Text = "Charge Settings Warning"
        'gbFloatStage
        Me.gbFloatStage.Controls.Add(Me.lblFloatIExp)
        Me.gbFloatStage.Controls.Add(Me.lblFloatReturn)
        Me.gbFloatStage.Controls.Add(Me.nudFloatReturn)
        Me.gbFloatStage.Controls.Add(Me.lblFloatReturnRange)
        Me.gbFloatStage.Controls.Add(Me.nudFloatI)
        Me.gbFloatStage.Controls.Add(Me.lblFloatI)
        Me.gbFloatStage.Controls.Add(Me.lblFloatV)
        Me.gbFloatStage.Controls.Add(Me.nudFloatV)
        Me.gbFloatStage.Controls.Add(Me.lblFloatIRange)
        Me.gbFloatStage.Controls.Add(Me.lblFloatVRange)
        Me.gbFloatStage.Controls.Add(Me.tbFloatI)
        Me.gbFloatStage.Location = New System.Drawing.Point(3, 83)
        Me.gbFloatStage.Name = "gbFloatStage"
        Me.gbFloatStage.Size = New System.Drawing.Size(383, 98)
        Me.gbFloatStage.TabIndex = 3
        Me.gbFloatStage.Text = "Float Stage"
        'lblFloatIExp
        Me.lblFloatIExp.AutoSize = True
        Me.lblFloatIExp.Location = New System.Drawing.Point(185, 23)
        Me.lblFloatIExp.Name = "lblFloatIExp"
        Me.lblFloatIExp.Text = "%"
        'lblFloatReturn
        Me.lblFloatReturn.AutoSize = True
        Me.lblFloatReturn.Location = New System.Drawing.Point(8, 48)
        Me.lblFloatReturn.Name = "lblFloatReturn"
        Me.lblFloatReturn.Text = "Float Return"
        'nudFloatReturn
        Me.nudFloatReturn.DecimalPlaces = 1
        Me.nudFloatReturn.Increment = 0.1D
        Me.nudFloatReturn.Location = New System.Drawing.Point(104, 45)
        Me.nudFloatReturn.Maximum = 68.4D
        Me.nudFloatReturn.Minimum = 48D
        Me.nudFloatReturn.Name = "nudFloatReturn"
        Me.nudFloatReturn.Size = New System.Drawing.Size(75, 20)
        Me.nudFloatReturn.TabIndex = 2
        'lblFloatReturnRange
        Me.lblFloatReturnRange.AutoSize = True
        Me.lblFloatReturnRange.Location = New System.Drawing.Point(185, 48)
        Me.lblFloatReturnRange.Name = "lblFloatReturnRange"
        Me.lblFloatReturnRange.Text = "[48.0 - 68.4 V]"
        'nudFloatI
        Me.nudFloatI.Location = New System.Drawing.Point(104, 20)
        Me.nudFloatI.Name = "nudFloatI"
        Me.nudFloatI.Size = New System.Drawing.Size(75, 20)
        Me.nudFloatI.TabIndex = 4
        'lblFloatI
        Me.lblFloatI.AutoSize = True
        Me.lblFloatI.Location = New System.Drawing.Point(8, 23)
        Me.lblFloatI.Name = "lblFloatI"
        Me.lblFloatI.Text = "Float Current"
        'lblFloatV
        Me.lblFloatV.AutoSize = True
        Me.lblFloatV.Location = New System.Drawing.Point(8, 73)
        Me.lblFloatV.Name = "lblFloatV"
        Me.lblFloatV.Text = "Float Voltage"
        'nudFloatV
        Me.nudFloatV.DecimalPlaces = 1
        Me.nudFloatV.Increment = 0.1D
        Me.nudFloatV.Location = New System.Drawing.Point(104, 70)
        Me.nudFloatV.Maximum = 68.4D
        Me.nudFloatV.Minimum = 48D
        Me.nudFloatV.Name = "nudFloatV"
        Me.nudFloatV.Size = New System.Drawing.Size(75, 20)
        Me.nudFloatV.TabIndex = 7
        'lblFloatIRange
        Me.lblFloatIRange.AutoSize = True
        Me.lblFloatIRange.Location = New System.Drawing.Point(298, 23)
        Me.lblFloatIRange.Name = "lblFloatIRange"
        Me.lblFloatIRange.Text = "[0 - 100 %]"
        'lblFloatVRange
        Me.lblFloatVRange.AutoSize = True
        Me.lblFloatVRange.Location = New System.Drawing.Point(185, 73)
        Me.lblFloatVRange.Name = "lblFloatVRange"
        Me.lblFloatVRange.Text = "[48.0 - 68.4 V]"
        'tbFloatI
        Me.tbFloatI.Location = New System.Drawing.Point(202, 20)
        Me.tbFloatI.Name = "tbFloatI"
        Me.tbFloatI.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatI.TabIndex = 10
        'gbChargeTempComp
        Me.gbChargeTempComp.Controls.Add(Me.tbReferenceBTemperatureCoefficent)
        Me.gbChargeTempComp.Controls.Add(Me.tbReferenceATemperatureCoefficent)
        Me.gbChargeTempComp.Controls.Add(Me.nudReferenceATemperatureCoefficent)
        Me.gbChargeTempComp.Controls.Add(Me.lblReferenceBTemperatureCoefficent)
        Me.gbChargeTempComp.Controls.Add(Me.nudReferenceBTemperatureCoefficent)
        Me.gbChargeTempComp.Controls.Add(Me.lblReferenceATemperatureCoefficent)
        Me.gbChargeTempComp.Controls.Add(Me.lblReferenceTemperatureB)
        Me.gbChargeTempComp.Controls.Add(Me.nudReferenceTemperatureB)
        Me.gbChargeTempComp.Controls.Add(Me.nudMaximumCompensationTemperature)
        Me.gbChargeTempComp.Controls.Add(Me.lblMaximumCompensationTemperature)
        Me.gbChargeTempComp.Controls.Add(Me.lblReferenceTemperatureA)
        Me.gbChargeTempComp.Controls.Add(Me.nudReferenceTemperatureA)
        Me.gbChargeTempComp.Controls.Add(Me.lblMinimumCompensationTemperature)
        Me.gbChargeTempComp.Controls.Add(Me.nudMinimumCompensationTemperature)
        Me.gbChargeTempComp.Controls.Add(Me.Label173)
        Me.gbChargeTempComp.Controls.Add(Me.Label186)
        Me.gbChargeTempComp.Controls.Add(Me.Label184)
        Me.gbChargeTempComp.Controls.Add(Me.Label178)
        Me.gbChargeTempComp.Controls.Add(Me.Label180)
        Me.gbChargeTempComp.Controls.Add(Me.Label182)
        Me.gbChargeTempComp.Location = New System.Drawing.Point(386, 83)
        Me.gbChargeTempComp.Name = "gbChargeTempComp"
        Me.gbChargeTempComp.Size = New System.Drawing.Size(428, 173)
        Me.gbChargeTempComp.TabIndex = 4
        Me.gbChargeTempComp.Text = "Charge Temperature Comp"
        'tbReferenceBTemperatureCoefficent
        Me.tbReferenceBTemperatureCoefficent.Location = New System.Drawing.Point(330, 20)
        Me.tbReferenceBTemperatureCoefficent.Name = "tbReferenceBTemperatureCoefficent"
        Me.tbReferenceBTemperatureCoefficent.Size = New System.Drawing.Size(90, 20)
        Me.tbReferenceBTemperatureCoefficent.TabIndex = 0
        'tbReferenceATemperatureCoefficent
        Me.tbReferenceATemperatureCoefficent.Location = New System.Drawing.Point(330, 45)
        Me.tbReferenceATemperatureCoefficent.Name = "tbReferenceATemperatureCoefficent"
        Me.tbReferenceATemperatureCoefficent.Size = New System.Drawing.Size(90, 20)
        Me.tbReferenceATemperatureCoefficent.TabIndex = 1
        'nudReferenceATemperatureCoefficent
        Me.nudReferenceATemperatureCoefficent.DecimalPlaces = 3
        Me.nudReferenceATemperatureCoefficent.Increment = 0.001D
        Me.nudReferenceATemperatureCoefficent.Location = New System.Drawing.Point(249, 45)
        Me.nudReferenceATemperatureCoefficent.Maximum = 10D
        Me.nudReferenceATemperatureCoefficent.Minimum = -10D
        Me.nudReferenceATemperatureCoefficent.Name = "nudReferenceATemperatureCoefficent"
        Me.nudReferenceATemperatureCoefficent.Size = New System.Drawing.Size(75, 20)
        Me.nudReferenceATemperatureCoefficent.TabIndex = 2
        'lblReferenceBTemperatureCoefficent
        Me.lblReferenceBTemperatureCoefficent.AutoSize = True
        Me.lblReferenceBTemperatureCoefficent.Location = New System.Drawing.Point(8, 23)
        Me.lblReferenceBTemperatureCoefficent.Name = "lblReferenceBTemperatureCoefficent"
        Me.lblReferenceBTemperatureCoefficent.Text = "Reference B Temperature Coefficient"
        'nudReferenceBTemperatureCoefficent
        Me.nudReferenceBTemperatureCoefficent.DecimalPlaces = 3
        Me.nudReferenceBTemperatureCoefficent.Increment = 0.001D
        Me.nudReferenceBTemperatureCoefficent.Location = New System.Drawing.Point(249, 20)
        Me.nudReferenceBTemperatureCoefficent.Maximum = 10D
        Me.nudReferenceBTemperatureCoefficent.Minimum = -10D
        Me.nudReferenceBTemperatureCoefficent.Name = "nudReferenceBTemperatureCoefficent"
        Me.nudReferenceBTemperatureCoefficent.Size = New System.Drawing.Size(75, 20)
        Me.nudReferenceBTemperatureCoefficent.TabIndex = 4
        'lblReferenceATemperatureCoefficent
        Me.lblReferenceATemperatureCoefficent.AutoSize = True
        Me.lblReferenceATemperatureCoefficent.Location = New System.Drawing.Point(8, 48)
        Me.lblReferenceATemperatureCoefficent.Name = "lblReferenceATemperatureCoefficent"
        Me.lblReferenceATemperatureCoefficent.Text = "Reference A Temperature Coefficient"
        'lblReferenceTemperatureB
        Me.lblReferenceTemperatureB.AutoSize = True
        Me.lblReferenceTemperatureB.Location = New System.Drawing.Point(8, 73)
        Me.lblReferenceTemperatureB.Name = "lblReferenceTemperatureB"
        Me.lblReferenceTemperatureB.Text = "Reference Temperature B"
        'nudReferenceTemperatureB
        Me.nudReferenceTemperatureB.Location = New System.Drawing.Point(249, 70)
        Me.nudReferenceTemperatureB.Minimum = -40D
        Me.nudReferenceTemperatureB.Name = "nudReferenceTemperatureB"
        Me.nudReferenceTemperatureB.Size = New System.Drawing.Size(75, 20)
        Me.nudReferenceTemperatureB.TabIndex = 7
        'nudMaximumCompensationTemperature
        Me.nudMaximumCompensationTemperature.Location = New System.Drawing.Point(249, 95)
        Me.nudMaximumCompensationTemperature.Minimum = -40D
        Me.nudMaximumCompensationTemperature.Name = "nudMaximumCompensationTemperature"
        Me.nudMaximumCompensationTemperature.Size = New System.Drawing.Size(75, 20)
        Me.nudMaximumCompensationTemperature.TabIndex = 8
        'lblMaximumCompensationTemperature
        Me.lblMaximumCompensationTemperature.AutoSize = True
        Me.lblMaximumCompensationTemperature.Location = New System.Drawing.Point(8, 98)
        Me.lblMaximumCompensationTemperature.Name = "lblMaximumCompensationTemperature"
        Me.lblMaximumCompensationTemperature.Text = "Maximum Compensation Temperature"
        'lblReferenceTemperatureA
        Me.lblReferenceTemperatureA.AutoSize = True
        Me.lblReferenceTemperatureA.Location = New System.Drawing.Point(8, 123)
        Me.lblReferenceTemperatureA.Name = "lblReferenceTemperatureA"
        Me.lblReferenceTemperatureA.Text = "Reference Temperature A"
        'nudReferenceTemperatureA
        Me.nudReferenceTemperatureA.Location = New System.Drawing.Point(249, 120)
        Me.nudReferenceTemperatureA.Minimum = -40D
        Me.nudReferenceTemperatureA.Name = "nudReferenceTemperatureA"
        Me.nudReferenceTemperatureA.Size = New System.Drawing.Size(75, 20)
        Me.nudReferenceTemperatureA.TabIndex = 11
        'lblMinimumCompensationTemperature
        Me.lblMinimumCompensationTemperature.AutoSize = True
        Me.lblMinimumCompensationTemperature.Location = New System.Drawing.Point(8, 148)
        Me.lblMinimumCompensationTemperature.Name = "lblMinimumCompensationTemperature"
        Me.lblMinimumCompensationTemperature.Text = "Minimum Compensation Temperature"
        'nudMinimumCompensationTemperature
        Me.nudMinimumCompensationTemperature.Location = New System.Drawing.Point(249, 145)
        Me.nudMinimumCompensationTemperature.Minimum = -40D
        Me.nudMinimumCompensationTemperature.Name = "nudMinimumCompensationTemperature"
        Me.nudMinimumCompensationTemperature.Size = New System.Drawing.Size(75, 20)
        Me.nudMinimumCompensationTemperature.TabIndex = 13
        'Label173
        Me.Label173.AutoSize = True
        Me.Label173.Location = New System.Drawing.Point(3, 3)
        Me.Label173.Name = "Label173"
        Me.Label173.Visible = False
        'Label186
        Me.Label186.AutoSize = True
        Me.Label186.Location = New System.Drawing.Point(3, 3)
        Me.Label186.Name = "Label186"
        Me.Label186.Visible = False
        'Label184
        Me.Label184.AutoSize = True
        Me.Label184.Location = New System.Drawing.Point(3, 3)
        Me.Label184.Name = "Label184"
        Me.Label184.Visible = False
        'Label178
        Me.Label178.AutoSize = True
        Me.Label178.Location = New System.Drawing.Point(3, 3)
        Me.Label178.Name = "Label178"
        Me.Label178.Visible = False
        'Label180
        Me.Label180.AutoSize = True
        Me.Label180.Location = New System.Drawing.Point(3, 3)
        Me.Label180.Name = "Label180"
        Me.Label180.Visible = False
        'Label182
        Me.Label182.AutoSize = True
        Me.Label182.Location = New System.Drawing.Point(3, 3)
        Me.Label182.Name = "Label182"
        Me.Label182.Visible = False
        'gbChargeSettings
        Me.gbChargeSettings.Controls.Add(Me.nudMaximumChargeCapability)
        Me.gbChargeSettings.Controls.Add(Me.Label415)
        Me.gbChargeSettings.Controls.Add(Me.nudInitialReturnVoltage)
        Me.gbChargeSettings.Controls.Add(Me.lblInitialReturnVoltage)
        Me.gbChargeSettings.Controls.Add(Me.lblMaximumChargeCapability)
        Me.gbChargeSettings.Controls.Add(Me.lblInitialReturnVoltageRange)
        Me.gbChargeSettings.Controls.Add(Me.lblMaximumChargeCapabilityRange)
        Me.gbChargeSettings.Controls.Add(Me.tbMaximumChargeCapability)
        Me.gbChargeSettings.Location = New System.Drawing.Point(3, 262)
        Me.gbChargeSettings.Name = "gbChargeSettings"
        Me.gbChargeSettings.Size = New System.Drawing.Size(471, 73)
        Me.gbChargeSettings.TabIndex = 5
        Me.gbChargeSettings.Text = "Charge Settings"
        'nudMaximumChargeCapability
        Me.nudMaximumChargeCapability.DecimalPlaces = 1
        Me.nudMaximumChargeCapability.Increment = 0.1D
        Me.nudMaximumChargeCapability.Location = New System.Drawing.Point(183, 20)
        Me.nudMaximumChargeCapability.Maximum = 200D
        Me.nudMaximumChargeCapability.Minimum = 1D
        Me.nudMaximumChargeCapability.Name = "nudMaximumChargeCapability"
        Me.nudMaximumChargeCapability.Size = New System.Drawing.Size(75, 20)
        Me.nudMaximumChargeCapability.TabIndex = 0
        'Label415
        Me.Label415.AutoSize = True
        Me.Label415.Location = New System.Drawing.Point(3, 3)
        Me.Label415.Name = "Label415"
        Me.Label415.Visible = False
        'nudInitialReturnVoltage
        Me.nudInitialReturnVoltage.DecimalPlaces = 1
        Me.nudInitialReturnVoltage.Increment = 0.1D
        Me.nudInitialReturnVoltage.Location = New System.Drawing.Point(183, 45)
        Me.nudInitialReturnVoltage.Maximum = 68.4D
        Me.nudInitialReturnVoltage.Minimum = 45.6D
        Me.nudInitialReturnVoltage.Name = "nudInitialReturnVoltage"
        Me.nudInitialReturnVoltage.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialReturnVoltage.TabIndex = 2
        'lblInitialReturnVoltage
        Me.lblInitialReturnVoltage.AutoSize = True
        Me.lblInitialReturnVoltage.Location = New System.Drawing.Point(8, 48)
        Me.lblInitialReturnVoltage.Name = "lblInitialReturnVoltage"
        Me.lblInitialReturnVoltage.Text = "Initial Return Voltage"
        'lblMaximumChargeCapability
        Me.lblMaximumChargeCapability.AutoSize = True
        Me.lblMaximumChargeCapability.Location = New System.Drawing.Point(8, 23)
        Me.lblMaximumChargeCapability.Name = "lblMaximumChargeCapability"
        Me.lblMaximumChargeCapability.Text = "Maximum Charge Capability"
        'lblInitialReturnVoltageRange
        Me.lblInitialReturnVoltageRange.AutoSize = True
        Me.lblInitialReturnVoltageRange.Location = New System.Drawing.Point(264, 48)
        Me.lblInitialReturnVoltageRange.Name = "lblInitialReturnVoltageRange"
        Me.lblInitialReturnVoltageRange.Text = "[45.6 - 68.4 V]"
        'lblMaximumChargeCapabilityRange
        Me.lblMaximumChargeCapabilityRange.AutoSize = True
        Me.lblMaximumChargeCapabilityRange.Location = New System.Drawing.Point(360, 23)
        Me.lblMaximumChargeCapabilityRange.Name = "lblMaximumChargeCapabilityRange"
        Me.lblMaximumChargeCapabilityRange.Text = "[1.0 - 200.0 %]"
        'tbMaximumChargeCapability
        Me.tbMaximumChargeCapability.Location = New System.Drawing.Point(264, 20)
        Me.tbMaximumChargeCapability.Name = "tbMaximumChargeCapability"
        Me.tbMaximumChargeCapability.Size = New System.Drawing.Size(90, 20)
        Me.tbMaximumChargeCapability.TabIndex = 7
        'gbAbsorbptionStage
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChargeIExp)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChangeTime)
        Me.gbAbsorbptionStage.Controls.Add(Me.nudAbsorbChangeTime)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbIChange)
        Me.gbAbsorbptionStage.Controls.Add(Me.nudAbsorbIChange)
        Me.gbAbsorbptionStage.Controls.Add(Me.nudAbsorbChargeI)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChargeI)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbMaxTime)
        Me.gbAbsorbptionStage.Controls.Add(Me.nudAbsorbMaxTime)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChargeV)
        Me.gbAbsorbptionStage.Controls.Add(Me.nudAbsorbChargeV)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChangeTimeRange)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbIChangeRange)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChargeIRange)
        Me.gbAbsorbptionStage.Controls.Add(Me.Label158)
        Me.gbAbsorbptionStage.Controls.Add(Me.lblAbsorbChargeVRange)
        Me.gbAbsorbptionStage.Controls.Add(Me.tbAbsorbChargeI)
        Me.gbAbsorbptionStage.Location = New System.Drawing.Point(474, 262)
        Me.gbAbsorbptionStage.Name = "gbAbsorbptionStage"
        Me.gbAbsorbptionStage.Size = New System.Drawing.Size(436, 148)
        Me.gbAbsorbptionStage.TabIndex = 6
        Me.gbAbsorbptionStage.Text = "Absorption Stage"
        'lblAbsorbChargeIExp
        Me.lblAbsorbChargeIExp.AutoSize = True
        Me.lblAbsorbChargeIExp.Location = New System.Drawing.Point(238, 23)
        Me.lblAbsorbChargeIExp.Name = "lblAbsorbChargeIExp"
        Me.lblAbsorbChargeIExp.Text = "%"
        'lblAbsorbChangeTime
        Me.lblAbsorbChangeTime.AutoSize = True
        Me.lblAbsorbChangeTime.Location = New System.Drawing.Point(8, 48)
        Me.lblAbsorbChangeTime.Name = "lblAbsorbChangeTime"
        Me.lblAbsorbChangeTime.Text = "Absorb Change Time"
        'nudAbsorbChangeTime
        Me.nudAbsorbChangeTime.Location = New System.Drawing.Point(157, 45)
        Me.nudAbsorbChangeTime.Maximum = 1440D
        Me.nudAbsorbChangeTime.Name = "nudAbsorbChangeTime"
        Me.nudAbsorbChangeTime.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsorbChangeTime.TabIndex = 2
        'lblAbsorbIChange
        Me.lblAbsorbIChange.AutoSize = True
        Me.lblAbsorbIChange.Location = New System.Drawing.Point(8, 73)
        Me.lblAbsorbIChange.Name = "lblAbsorbIChange"
        Me.lblAbsorbIChange.Text = "Absorb Current Change"
        'nudAbsorbIChange
        Me.nudAbsorbIChange.DecimalPlaces = 1
        Me.nudAbsorbIChange.Increment = 0.1D
        Me.nudAbsorbIChange.Location = New System.Drawing.Point(157, 70)
        Me.nudAbsorbIChange.Name = "nudAbsorbIChange"
        Me.nudAbsorbIChange.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsorbIChange.TabIndex = 4
        'nudAbsorbChargeI
        Me.nudAbsorbChargeI.Location = New System.Drawing.Point(157, 20)
        Me.nudAbsorbChargeI.Name = "nudAbsorbChargeI"
        Me.nudAbsorbChargeI.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsorbChargeI.TabIndex = 5
        'lblAbsorbChargeI
        Me.lblAbsorbChargeI.AutoSize = True
        Me.lblAbsorbChargeI.Location = New System.Drawing.Point(8, 23)
        Me.lblAbsorbChargeI.Name = "lblAbsorbChargeI"
        Me.lblAbsorbChargeI.Text = "Absorb Charge Current"
        'lblAbsorbMaxTime
        Me.lblAbsorbMaxTime.AutoSize = True
        Me.lblAbsorbMaxTime.Location = New System.Drawing.Point(8, 98)
        Me.lblAbsorbMaxTime.Name = "lblAbsorbMaxTime"
        Me.lblAbsorbMaxTime.Text = "Absorb Max Time"
        'nudAbsorbMaxTime
        Me.nudAbsorbMaxTime.Location = New System.Drawing.Point(157, 95)
        Me.nudAbsorbMaxTime.Maximum = 1440D
        Me.nudAbsorbMaxTime.Name = "nudAbsorbMaxTime"
        Me.nudAbsorbMaxTime.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsorbMaxTime.TabIndex = 8
        'lblAbsorbChargeV
        Me.lblAbsorbChargeV.AutoSize = True
        Me.lblAbsorbChargeV.Location = New System.Drawing.Point(8, 123)
        Me.lblAbsorbChargeV.Name = "lblAbsorbChargeV"
        Me.lblAbsorbChargeV.Text = "Absorb Charge Voltage"
        'nudAbsorbChargeV
        Me.nudAbsorbChargeV.DecimalPlaces = 1
        Me.nudAbsorbChargeV.Increment = 0.1D
        Me.nudAbsorbChargeV.Location = New System.Drawing.Point(157, 120)
        Me.nudAbsorbChargeV.Maximum = 68.4D
        Me.nudAbsorbChargeV.Minimum = 48D
        Me.nudAbsorbChargeV.Name = "nudAbsorbChargeV"
        Me.nudAbsorbChargeV.Size = New System.Drawing.Size(75, 20)
        Me.nudAbsorbChargeV.TabIndex = 10
        'lblAbsorbChangeTimeRange
        Me.lblAbsorbChangeTimeRange.AutoSize = True
        Me.lblAbsorbChangeTimeRange.Location = New System.Drawing.Point(238, 48)
        Me.lblAbsorbChangeTimeRange.Name = "lblAbsorbChangeTimeRange"
        Me.lblAbsorbChangeTimeRange.Text = "[0 - 1440 min]"
        'lblAbsorbIChangeRange
        Me.lblAbsorbIChangeRange.AutoSize = True
        Me.lblAbsorbIChangeRange.Location = New System.Drawing.Point(238, 73)
        Me.lblAbsorbIChangeRange.Name = "lblAbsorbIChangeRange"
        Me.lblAbsorbIChangeRange.Text = "[0.0 - 100.0 %]"
        'lblAbsorbChargeIRange
        Me.lblAbsorbChargeIRange.AutoSize = True
        Me.lblAbsorbChargeIRange.Location = New System.Drawing.Point(351, 23)
        Me.lblAbsorbChargeIRange.Name = "lblAbsorbChargeIRange"
        Me.lblAbsorbChargeIRange.Text = "[0 - 100 %]"
        'Label158
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(3, 3)
        Me.Label158.Name = "Label158"
        Me.Label158.Visible = False
        'lblAbsorbChargeVRange
        Me.lblAbsorbChargeVRange.AutoSize = True
        Me.lblAbsorbChargeVRange.Location = New System.Drawing.Point(238, 123)
        Me.lblAbsorbChargeVRange.Name = "lblAbsorbChargeVRange"
        Me.lblAbsorbChargeVRange.Text = "[48.0 - 68.4 V]"
        'tbAbsorbChargeI
        Me.tbAbsorbChargeI.Location = New System.Drawing.Point(255, 20)
        Me.tbAbsorbChargeI.Name = "tbAbsorbChargeI"
        Me.tbAbsorbChargeI.Size = New System.Drawing.Size(90, 20)
        Me.tbAbsorbChargeI.TabIndex = 16
        'gbEqualiseStage
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseIExp)
        Me.gbEqualiseStage.Controls.Add(Me.nudEqualiseI)
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseI)
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseTime)
        Me.gbEqualiseStage.Controls.Add(Me.nudEqualiseTime)
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseV)
        Me.gbEqualiseStage.Controls.Add(Me.nudEqualiseV)
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseIRange)
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseTimeRange)
        Me.gbEqualiseStage.Controls.Add(Me.lblEqualiseVRange)
        Me.gbEqualiseStage.Controls.Add(Me.tbEqualiseI)
        Me.gbEqualiseStage.Location = New System.Drawing.Point(3, 341)
        Me.gbEqualiseStage.Name = "gbEqualiseStage"
        Me.gbEqualiseStage.Size = New System.Drawing.Size(403, 98)
        Me.gbEqualiseStage.TabIndex = 7
        Me.gbEqualiseStage.Text = "Equalise Stage"
        'lblEqualiseIExp
        Me.lblEqualiseIExp.AutoSize = True
        Me.lblEqualiseIExp.Location = New System.Drawing.Point(205, 23)
        Me.lblEqualiseIExp.Name = "lblEqualiseIExp"
        Me.lblEqualiseIExp.Text = "%"
        'nudEqualiseI
        Me.nudEqualiseI.Location = New System.Drawing.Point(124, 20)
        Me.nudEqualiseI.Name = "nudEqualiseI"
        Me.nudEqualiseI.Size = New System.Drawing.Size(75, 20)
        Me.nudEqualiseI.TabIndex = 1
        'lblEqualiseI
        Me.lblEqualiseI.AutoSize = True
        Me.lblEqualiseI.Location = New System.Drawing.Point(8, 23)
        Me.lblEqualiseI.Name = "lblEqualiseI"
        Me.lblEqualiseI.Text = "Equalise Current"
        'lblEqualiseTime
        Me.lblEqualiseTime.AutoSize = True
        Me.lblEqualiseTime.Location = New System.Drawing.Point(8, 48)
        Me.lblEqualiseTime.Name = "lblEqualiseTime"
        Me.lblEqualiseTime.Text = "Equalise Time"
        'nudEqualiseTime
        Me.nudEqualiseTime.DecimalPlaces = 1
        Me.nudEqualiseTime.Increment = 0.1D
        Me.nudEqualiseTime.Location = New System.Drawing.Point(124, 45)
        Me.nudEqualiseTime.Maximum = 24D
        Me.nudEqualiseTime.Name = "nudEqualiseTime"
        Me.nudEqualiseTime.Size = New System.Drawing.Size(75, 20)
        Me.nudEqualiseTime.TabIndex = 4
        'lblEqualiseV
        Me.lblEqualiseV.AutoSize = True
        Me.lblEqualiseV.Location = New System.Drawing.Point(8, 73)
        Me.lblEqualiseV.Name = "lblEqualiseV"
        Me.lblEqualiseV.Text = "Equalise Voltage"
        'nudEqualiseV
        Me.nudEqualiseV.DecimalPlaces = 1
        Me.nudEqualiseV.Increment = 0.1D
        Me.nudEqualiseV.Location = New System.Drawing.Point(124, 70)
        Me.nudEqualiseV.Maximum = 68.4D
        Me.nudEqualiseV.Minimum = 48D
        Me.nudEqualiseV.Name = "nudEqualiseV"
        Me.nudEqualiseV.Size = New System.Drawing.Size(75, 20)
        Me.nudEqualiseV.TabIndex = 6
        'lblEqualiseIRange
        Me.lblEqualiseIRange.AutoSize = True
        Me.lblEqualiseIRange.Location = New System.Drawing.Point(318, 23)
        Me.lblEqualiseIRange.Name = "lblEqualiseIRange"
        Me.lblEqualiseIRange.Text = "[0 - 100 %]"
        'lblEqualiseTimeRange
        Me.lblEqualiseTimeRange.AutoSize = True
        Me.lblEqualiseTimeRange.Location = New System.Drawing.Point(205, 48)
        Me.lblEqualiseTimeRange.Name = "lblEqualiseTimeRange"
        Me.lblEqualiseTimeRange.Text = "[0.0 - 24.0 hours]"
        'lblEqualiseVRange
        Me.lblEqualiseVRange.AutoSize = True
        Me.lblEqualiseVRange.Location = New System.Drawing.Point(205, 73)
        Me.lblEqualiseVRange.Name = "lblEqualiseVRange"
        Me.lblEqualiseVRange.Text = "[48.0 - 68.4 V]"
        'tbEqualiseI
        Me.tbEqualiseI.Location = New System.Drawing.Point(222, 20)
        Me.tbEqualiseI.Name = "tbEqualiseI"
        Me.tbEqualiseI.Size = New System.Drawing.Size(90, 20)
        Me.tbEqualiseI.TabIndex = 10
        'gbBulkStage
        Me.gbBulkStage.Controls.Add(Me.lblBulkChargeIExp)
        Me.gbBulkStage.Controls.Add(Me.nudBulkChargeI)
        Me.gbBulkStage.Controls.Add(Me.lblBulkChargeI)
        Me.gbBulkStage.Controls.Add(Me.lblBulkChargeTime)
        Me.gbBulkStage.Controls.Add(Me.nudBulkChargeTime)
        Me.gbBulkStage.Controls.Add(Me.lblBulkChargeV)
        Me.gbBulkStage.Controls.Add(Me.nudBulkChargeV)
        Me.gbBulkStage.Controls.Add(Me.lblBulkChargeIRange)
        Me.gbBulkStage.Controls.Add(Me.Label143)
        Me.gbBulkStage.Controls.Add(Me.lblBulkChargeVRange)
        Me.gbBulkStage.Controls.Add(Me.tbBulkChargeI)
        Me.gbBulkStage.Location = New System.Drawing.Point(406, 416)
        Me.gbBulkStage.Name = "gbBulkStage"
        Me.gbBulkStage.Size = New System.Drawing.Size(423, 98)
        Me.gbBulkStage.TabIndex = 8
        Me.gbBulkStage.Text = "Bulk Stage"
        'lblBulkChargeIExp
        Me.lblBulkChargeIExp.AutoSize = True
        Me.lblBulkChargeIExp.Location = New System.Drawing.Point(225, 23)
        Me.lblBulkChargeIExp.Name = "lblBulkChargeIExp"
        Me.lblBulkChargeIExp.Text = "%"
        'nudBulkChargeI
        Me.nudBulkChargeI.Location = New System.Drawing.Point(144, 20)
        Me.nudBulkChargeI.Name = "nudBulkChargeI"
        Me.nudBulkChargeI.Size = New System.Drawing.Size(75, 20)
        Me.nudBulkChargeI.TabIndex = 1
        'lblBulkChargeI
        Me.lblBulkChargeI.AutoSize = True
        Me.lblBulkChargeI.Location = New System.Drawing.Point(8, 23)
        Me.lblBulkChargeI.Name = "lblBulkChargeI"
        Me.lblBulkChargeI.Text = "Bulk Charge Current"
        'lblBulkChargeTime
        Me.lblBulkChargeTime.AutoSize = True
        Me.lblBulkChargeTime.Location = New System.Drawing.Point(8, 48)
        Me.lblBulkChargeTime.Name = "lblBulkChargeTime"
        Me.lblBulkChargeTime.Text = "Bulk Charge Time"
        'nudBulkChargeTime
        Me.nudBulkChargeTime.Location = New System.Drawing.Point(144, 45)
        Me.nudBulkChargeTime.Maximum = 1440D
        Me.nudBulkChargeTime.Name = "nudBulkChargeTime"
        Me.nudBulkChargeTime.Size = New System.Drawing.Size(75, 20)
        Me.nudBulkChargeTime.TabIndex = 4
        'lblBulkChargeV
        Me.lblBulkChargeV.AutoSize = True
        Me.lblBulkChargeV.Location = New System.Drawing.Point(8, 73)
        Me.lblBulkChargeV.Name = "lblBulkChargeV"
        Me.lblBulkChargeV.Text = "Bulk Charge Voltage"
        'nudBulkChargeV
        Me.nudBulkChargeV.DecimalPlaces = 1
        Me.nudBulkChargeV.Increment = 0.1D
        Me.nudBulkChargeV.Location = New System.Drawing.Point(144, 70)
        Me.nudBulkChargeV.Maximum = 68.4D
        Me.nudBulkChargeV.Minimum = 48D
        Me.nudBulkChargeV.Name = "nudBulkChargeV"
        Me.nudBulkChargeV.Size = New System.Drawing.Size(75, 20)
        Me.nudBulkChargeV.TabIndex = 6
        'lblBulkChargeIRange
        Me.lblBulkChargeIRange.AutoSize = True
        Me.lblBulkChargeIRange.Location = New System.Drawing.Point(338, 23)
        Me.lblBulkChargeIRange.Name = "lblBulkChargeIRange"
        Me.lblBulkChargeIRange.Text = "[0 - 100 %]"
        'Label143
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(3, 3)
        Me.Label143.Name = "Label143"
        Me.Label143.Visible = False
        'lblBulkChargeVRange
        Me.lblBulkChargeVRange.AutoSize = True
        Me.lblBulkChargeVRange.Location = New System.Drawing.Point(225, 73)
        Me.lblBulkChargeVRange.Name = "lblBulkChargeVRange"
        Me.lblBulkChargeVRange.Text = "[48.0 - 68.4 V]"
        'tbBulkChargeI
        Me.tbBulkChargeI.Location = New System.Drawing.Point(242, 20)
        Me.tbBulkChargeI.Name = "tbBulkChargeI"
        Me.tbBulkChargeI.Size = New System.Drawing.Size(90, 20)
        Me.tbBulkChargeI.TabIndex = 10
        'gbInitialStage
        Me.gbInitialStage.Controls.Add(Me.lblInitialChargeIExp)
        Me.gbInitialStage.Controls.Add(Me.nudInitialChargeI)
        Me.gbInitialStage.Controls.Add(Me.lblInitialChargeI)
        Me.gbInitialStage.Controls.Add(Me.lblInitialChargeTime)
        Me.gbInitialStage.Controls.Add(Me.nudInitialChargeTime)
        Me.gbInitialStage.Controls.Add(Me.lblInitialChargeV)
        Me.gbInitialStage.Controls.Add(Me.nudInitialChargeV)
        Me.gbInitialStage.Controls.Add(Me.lblInitialChargeIRange)
        Me.gbInitialStage.Controls.Add(Me.Label149)
        Me.gbInitialStage.Controls.Add(Me.lblInitialChargeVRange)
        Me.gbInitialStage.Controls.Add(Me.tbInitialChargeI)
        Me.gbInitialStage.Location = New System.Drawing.Point(3, 520)
        Me.gbInitialStage.Name = "gbInitialStage"
        Me.gbInitialStage.Size = New System.Drawing.Size(443, 98)
        Me.gbInitialStage.TabIndex = 9
        Me.gbInitialStage.Text = "Initial Stage"
        'lblInitialChargeIExp
        Me.lblInitialChargeIExp.AutoSize = True
        Me.lblInitialChargeIExp.Location = New System.Drawing.Point(245, 23)
        Me.lblInitialChargeIExp.Name = "lblInitialChargeIExp"
        Me.lblInitialChargeIExp.Text = "%"
        'nudInitialChargeI
        Me.nudInitialChargeI.Location = New System.Drawing.Point(164, 20)
        Me.nudInitialChargeI.Name = "nudInitialChargeI"
        Me.nudInitialChargeI.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialChargeI.TabIndex = 1
        'lblInitialChargeI
        Me.lblInitialChargeI.AutoSize = True
        Me.lblInitialChargeI.Location = New System.Drawing.Point(8, 23)
        Me.lblInitialChargeI.Name = "lblInitialChargeI"
        Me.lblInitialChargeI.Text = "Initial Charge Current"
        'lblInitialChargeTime
        Me.lblInitialChargeTime.AutoSize = True
        Me.lblInitialChargeTime.Location = New System.Drawing.Point(8, 48)
        Me.lblInitialChargeTime.Name = "lblInitialChargeTime"
        Me.lblInitialChargeTime.Text = "Initial Charge Time"
        'nudInitialChargeTime
        Me.nudInitialChargeTime.Location = New System.Drawing.Point(164, 45)
        Me.nudInitialChargeTime.Maximum = 1440D
        Me.nudInitialChargeTime.Name = "nudInitialChargeTime"
        Me.nudInitialChargeTime.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialChargeTime.TabIndex = 4
        'lblInitialChargeV
        Me.lblInitialChargeV.AutoSize = True
        Me.lblInitialChargeV.Location = New System.Drawing.Point(8, 73)
        Me.lblInitialChargeV.Name = "lblInitialChargeV"
        Me.lblInitialChargeV.Text = "Initial Charge Voltage"
        'nudInitialChargeV
        Me.nudInitialChargeV.DecimalPlaces = 1
        Me.nudInitialChargeV.Increment = 0.1D
        Me.nudInitialChargeV.Location = New System.Drawing.Point(164, 70)
        Me.nudInitialChargeV.Maximum = 68.4D
        Me.nudInitialChargeV.Minimum = 48D
        Me.nudInitialChargeV.Name = "nudInitialChargeV"
        Me.nudInitialChargeV.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialChargeV.TabIndex = 6
        'lblInitialChargeIRange
        Me.lblInitialChargeIRange.AutoSize = True
        Me.lblInitialChargeIRange.Location = New System.Drawing.Point(358, 23)
        Me.lblInitialChargeIRange.Name = "lblInitialChargeIRange"
        Me.lblInitialChargeIRange.Text = "[0 - 100 %]"
        'Label149
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(3, 3)
        Me.Label149.Name = "Label149"
        Me.Label149.Visible = False
        'lblInitialChargeVRange
        Me.lblInitialChargeVRange.AutoSize = True
        Me.lblInitialChargeVRange.Location = New System.Drawing.Point(245, 73)
        Me.lblInitialChargeVRange.Name = "lblInitialChargeVRange"
        Me.lblInitialChargeVRange.Text = "[48.0 - 68.4 V]"
        'tbInitialChargeI
        Me.tbInitialChargeI.Location = New System.Drawing.Point(262, 20)
        Me.tbInitialChargeI.Name = "tbInitialChargeI"
        Me.tbInitialChargeI.Size = New System.Drawing.Size(90, 20)
        Me.tbInitialChargeI.TabIndex = 10
        Me.gbInitialStage.ResumeLayout(False)
        Me.gbInitialStage.PerformLayout()
        Me.gbBulkStage.ResumeLayout(False)
        Me.gbBulkStage.PerformLayout()
        Me.gbEqualiseStage.ResumeLayout(False)
        Me.gbEqualiseStage.PerformLayout()
        Me.gbAbsorbptionStage.ResumeLayout(False)
        Me.gbAbsorbptionStage.PerformLayout()
        Me.gbChargeSettings.ResumeLayout(False)
        Me.gbChargeSettings.PerformLayout()
        Me.gbChargeTempComp.ResumeLayout(False)
        Me.gbChargeTempComp.PerformLayout()
        Me.gbFloatStage.ResumeLayout(False)
        Me.gbFloatStage.PerformLayout()
        Me.gb100PercentCharge.ResumeLayout(False)
        Me.gb100PercentCharge.PerformLayout()
        Me.gbAbsorpFloatTransition.ResumeLayout(False)
        Me.gbAbsorpFloatTransition.PerformLayout()
        Me.PnlChargerTab.ResumeLayout(False)
        Me.PnlChargerTab.PerformLayout()
        Me.tabCharger.ResumeLayout(False)
        Me.tabCharger.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabAC_Source page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabAC_Source()
        Me.tabcontrolACSource = New System.Windows.Forms.TabControl()
        Me.tabACInput = New System.Windows.Forms.TabPage()
        Me.tabGenControllerSettings = New System.Windows.Forms.TabPage()
        Me.panelGenControllerSettings = New System.Windows.Forms.Panel()
        Me.gbGeneratorSignalTiming = New System.Windows.Forms.GroupBox()
        Me.nudPreSynchGeneratorWarmUp = New System.Windows.Forms.NumericUpDown()
        Me.lblPreSynchGeneratorWarmUp = New System.Windows.Forms.Label()
        Me.lblPreSyncGeneratorWarmUpRange = New System.Windows.Forms.Label()
        Me.nudGeneratorStartTime = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratorStartTime = New System.Windows.Forms.Label()
        Me.Label302 = New System.Windows.Forms.Label()
        Me.lblGeneratorStartDelay = New System.Windows.Forms.Label()
        Me.nudGeneratorStartDelay = New System.Windows.Forms.NumericUpDown()
        Me.Label306 = New System.Windows.Forms.Label()
        Me.lblGeneratorCoolDown = New System.Windows.Forms.Label()
        Me.nudGeneratorCoolDown = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratorMinimumRunTime = New System.Windows.Forms.Label()
        Me.nudGeneratorMinimumRunTime = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratorWaitExternalACTime = New System.Windows.Forms.Label()
        Me.nudGeneratorWaitExternalACTime = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratorWarmUp = New System.Windows.Forms.Label()
        Me.nudGeneratorWarmUp = New System.Windows.Forms.NumericUpDown()
        Me.gbGeneratorControl = New System.Windows.Forms.GroupBox()
        Me.cbGeneratorControl = New SP_LINK.AntiScrollComboBox()
        Me.cbGeneratorAvailable = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorAvailable = New System.Windows.Forms.Label()
        Me.lblGeneratorControl = New System.Windows.Forms.Label()
        Me.gbGridFailGeneratorBackup = New System.Windows.Forms.GroupBox()
        Me.lblGridFailBackupEnable = New System.Windows.Forms.Label()
        Me.cbBackupSelectOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.cbBackupSelectOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.cbBackupSelectOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblBackupSelectOutput_L3 = New System.Windows.Forms.Label()
        Me.lblBackupSelectOutput_L2 = New System.Windows.Forms.Label()
        Me.lblBackupSelectOutput_L4 = New System.Windows.Forms.Label()
        Me.lblBackupSelectOutput = New System.Windows.Forms.Label()
        Me.cbBackupSelectOutput = New SP_LINK.AntiScrollComboBox()
        Me.cbGridFailBackupEnable = New SP_LINK.AntiScrollComboBox()
        Me.tabGenAutoStart = New System.Windows.Forms.TabPage()
        Me.tabGenScheduleStart = New System.Windows.Forms.TabPage()
        Me.tabPowerQuality = New System.Windows.Forms.TabPage()
        Me.tabAC_Source.SuspendLayout()
        Me.tabcontrolACSource.SuspendLayout()
        Me.tabACInput.SuspendLayout()
        Me.tabGenControllerSettings.SuspendLayout()
        Me.panelGenControllerSettings.SuspendLayout()
        Me.gbGeneratorSignalTiming.SuspendLayout()
        Me.gbGeneratorControl.SuspendLayout()
        Me.gbGridFailGeneratorBackup.SuspendLayout()
        Me.tabGenAutoStart.SuspendLayout()
        Me.tabGenScheduleStart.SuspendLayout()
        Me.tabPowerQuality.SuspendLayout()
        Me.InitializeTabACInput()
        Me.InitializeTabGenAutoStart()
        Me.InitializeTabGenScheduleStart()
        Me.InitializeTabPowerQuality()
        'tabAC_Source
        Me.tabAC_Source.Controls.Add(Me.tabcontrolACSource)
        Me.tabAC_Source.Location = New System.Drawing.Point(4, 22)
        Me.tabAC_Source.Name = "tabAC_Source"
        Me.tabAC_Source.Size = New System.Drawing.Size(978, 442)
        Me.tabAC_Source.Text = "AC Source"
        'tabcontrolACSource
        Me.tabcontrolACSource.Controls.Add(Me.tabACInput)
        Me.tabcontrolACSource.Controls.Add(Me.tabGenControllerSettings)
        Me.tabcontrolACSource.Controls.Add(Me.tabGenAutoStart)
        Me.tabcontrolACSource.Controls.Add(Me.tabGenScheduleStart)
        Me.tabcontrolACSource.Controls.Add(Me.tabPowerQuality)
        Me.tabcontrolACSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontrolACSource.Location = New System.Drawing.Point(0, 0)
        Me.tabcontrolACSource.Name = "tabcontrolACSource"
        Me.tabcontrolACSource.Size = New System.Drawing.Size(978, 442)
        Me.tabcontrolACSource.TabIndex = 0
        'tabGenControllerSettings
        Me.tabGenControllerSettings.Controls.Add(Me.panelGenControllerSettings)
        Me.tabGenControllerSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabGenControllerSettings.Name = "tabGenControllerSettings"
        Me.tabGenControllerSettings.Size = New System.Drawing.Size(970, 416)
        Me.tabGenControllerSettings.TabIndex = 1
        Me.tabGenControllerSettings.Text = "Generator Control"
        'panelGenControllerSettings
        Me.panelGenControllerSettings.AutoScroll = True
        Me.panelGenControllerSettings.Controls.Add(Me.gbGeneratorSignalTiming)
        Me.panelGenControllerSettings.Controls.Add(Me.gbGeneratorControl)
        Me.panelGenControllerSettings.Controls.Add(Me.gbGridFailGeneratorBackup)
        Me.panelGenControllerSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelGenControllerSettings.Location = New System.Drawing.Point(0, 0)
        Me.panelGenControllerSettings.Name = "panelGenControllerSettings"
        Me.panelGenControllerSettings.Size = New System.Drawing.Size(970, 416)
        Me.panelGenControllerSettings.TabIndex = 0
        'gbGeneratorSignalTiming
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudPreSynchGeneratorWarmUp)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblPreSynchGeneratorWarmUp)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblPreSyncGeneratorWarmUpRange)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudGeneratorStartTime)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblGeneratorStartTime)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.Label302)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblGeneratorStartDelay)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudGeneratorStartDelay)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.Label306)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblGeneratorCoolDown)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudGeneratorCoolDown)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblGeneratorMinimumRunTime)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudGeneratorMinimumRunTime)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblGeneratorWaitExternalACTime)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudGeneratorWaitExternalACTime)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.lblGeneratorWarmUp)
        Me.gbGeneratorSignalTiming.Controls.Add(Me.nudGeneratorWarmUp)
        Me.gbGeneratorSignalTiming.Location = New System.Drawing.Point(3, 3)
        Me.gbGeneratorSignalTiming.Name = "gbGeneratorSignalTiming"
        Me.gbGeneratorSignalTiming.Size = New System.Drawing.Size(396, 198)
        Me.gbGeneratorSignalTiming.TabIndex = 0
        Me.gbGeneratorSignalTiming.Text = "Generator Signal Timing"
        'nudPreSynchGeneratorWarmUp
        Me.nudPreSynchGeneratorWarmUp.Location = New System.Drawing.Point(223, 20)
        Me.nudPreSynchGeneratorWarmUp.Maximum = 3600D
        Me.nudPreSynchGeneratorWarmUp.Name = "nudPreSynchGeneratorWarmUp"
        Me.nudPreSynchGeneratorWarmUp.Size = New System.Drawing.Size(75, 20)
        Me.nudPreSynchGeneratorWarmUp.TabIndex = 0
        'lblPreSynchGeneratorWarmUp
        Me.lblPreSynchGeneratorWarmUp.AutoSize = True
        Me.lblPreSynchGeneratorWarmUp.Location = New System.Drawing.Point(8, 23)
        Me.lblPreSynchGeneratorWarmUp.Name = "lblPreSynchGeneratorWarmUp"
        Me.lblPreSynchGeneratorWarmUp.Text = "Pre Synch Generator Warm Up"
        'lblPreSyncGeneratorWarmUpRange
        Me.lblPreSyncGeneratorWarmUpRange.AutoSize = True
        Me.lblPreSyncGeneratorWarmUpRange.Location = New System.Drawing.Point(304, 23)
        Me.lblPreSyncGeneratorWarmUpRange.Name = "lblPreSyncGeneratorWarmUpRange"
        Me.lblPreSyncGeneratorWarmUpRange.Text = "[0 - 3600 s]"
        'nudGeneratorStartTime
        Me.nudGeneratorStartTime.DecimalPlaces = 2
        Me.nudGeneratorStartTime.Increment = 0.01D
        Me.nudGeneratorStartTime.Location = New System.Drawing.Point(223, 45)
        Me.nudGeneratorStartTime.Maximum = 65.53D
        Me.nudGeneratorStartTime.Name = "nudGeneratorStartTime"
        Me.nudGeneratorStartTime.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorStartTime.TabIndex = 3
        'lblGeneratorStartTime
        Me.lblGeneratorStartTime.AutoSize = True
        Me.lblGeneratorStartTime.Location = New System.Drawing.Point(8, 48)
        Me.lblGeneratorStartTime.Name = "lblGeneratorStartTime"
        Me.lblGeneratorStartTime.Text = "Generator Start Time"
        'Label302
        Me.Label302.AutoSize = True
        Me.Label302.Location = New System.Drawing.Point(3, 3)
        Me.Label302.Name = "Label302"
        Me.Label302.Visible = False
        'lblGeneratorStartDelay
        Me.lblGeneratorStartDelay.AutoSize = True
        Me.lblGeneratorStartDelay.Location = New System.Drawing.Point(8, 73)
        Me.lblGeneratorStartDelay.Name = "lblGeneratorStartDelay"
        Me.lblGeneratorStartDelay.Text = "Generator Start Delay"
        'nudGeneratorStartDelay
        Me.nudGeneratorStartDelay.DecimalPlaces = 2
        Me.nudGeneratorStartDelay.Increment = 0.01D
        Me.nudGeneratorStartDelay.Location = New System.Drawing.Point(223, 70)
        Me.nudGeneratorStartDelay.Maximum = 65.53D
        Me.nudGeneratorStartDelay.Name = "nudGeneratorStartDelay"
        Me.nudGeneratorStartDelay.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorStartDelay.TabIndex = 7
        'Label306
        Me.Label306.AutoSize = True
        Me.Label306.Location = New System.Drawing.Point(3, 3)
        Me.Label306.Name = "Label306"
        Me.Label306.Visible = False
        'lblGeneratorCoolDown
        Me.lblGeneratorCoolDown.AutoSize = True
        Me.lblGeneratorCoolDown.Location = New System.Drawing.Point(8, 98)
        Me.lblGeneratorCoolDown.Name = "lblGeneratorCoolDown"
        Me.lblGeneratorCoolDown.Text = "Generator Cool Down"
        'nudGeneratorCoolDown
        Me.nudGeneratorCoolDown.Location = New System.Drawing.Point(223, 95)
        Me.nudGeneratorCoolDown.Maximum = 3600D
        Me.nudGeneratorCoolDown.Name = "nudGeneratorCoolDown"
        Me.nudGeneratorCoolDown.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorCoolDown.TabIndex = 10
        'lblGeneratorMinimumRunTime
        Me.lblGeneratorMinimumRunTime.AutoSize = True
        Me.lblGeneratorMinimumRunTime.Location = New System.Drawing.Point(8, 123)
        Me.lblGeneratorMinimumRunTime.Name = "lblGeneratorMinimumRunTime"
        Me.lblGeneratorMinimumRunTime.Text = "Generator Minimum Run Time"
        'nudGeneratorMinimumRunTime
        Me.nudGeneratorMinimumRunTime.Location = New System.Drawing.Point(223, 120)
        Me.nudGeneratorMinimumRunTime.Maximum = 1440D
        Me.nudGeneratorMinimumRunTime.Name = "nudGeneratorMinimumRunTime"
        Me.nudGeneratorMinimumRunTime.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorMinimumRunTime.TabIndex = 12
        'lblGeneratorWaitExternalACTime
        Me.lblGeneratorWaitExternalACTime.AutoSize = True
        Me.lblGeneratorWaitExternalACTime.Location = New System.Drawing.Point(8, 148)
        Me.lblGeneratorWaitExternalACTime.Name = "lblGeneratorWaitExternalACTime"
        Me.lblGeneratorWaitExternalACTime.Text = "Generator Wait External AC Time"
        'nudGeneratorWaitExternalACTime
        Me.nudGeneratorWaitExternalACTime.Location = New System.Drawing.Point(223, 145)
        Me.nudGeneratorWaitExternalACTime.Maximum = 3600D
        Me.nudGeneratorWaitExternalACTime.Name = "nudGeneratorWaitExternalACTime"
        Me.nudGeneratorWaitExternalACTime.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorWaitExternalACTime.TabIndex = 14
        'lblGeneratorWarmUp
        Me.lblGeneratorWarmUp.AutoSize = True
        Me.lblGeneratorWarmUp.Location = New System.Drawing.Point(8, 173)
        Me.lblGeneratorWarmUp.Name = "lblGeneratorWarmUp"
        Me.lblGeneratorWarmUp.Text = "Generator Warm Up"
        'nudGeneratorWarmUp
        Me.nudGeneratorWarmUp.Location = New System.Drawing.Point(223, 170)
        Me.nudGeneratorWarmUp.Maximum = 3600D
        Me.nudGeneratorWarmUp.Name = "nudGeneratorWarmUp"
        Me.nudGeneratorWarmUp.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorWarmUp.TabIndex = 16
        'gbGeneratorControl
        Me.gbGeneratorControl.Controls.Add(Me.cbGeneratorControl)
        Me.gbGeneratorControl.Controls.Add(Me.cbGeneratorAvailable)
        Me.gbGeneratorControl.Controls.Add(Me.lblGeneratorAvailable)
        Me.gbGeneratorControl.Controls.Add(Me.lblGeneratorControl)
        Me.gbGeneratorControl.Location = New System.Drawing.Point(399, 3)
        Me.gbGeneratorControl.Name = "gbGeneratorControl"
        Me.gbGeneratorControl.Size = New System.Drawing.Size(270, 75)
        Me.gbGeneratorControl.TabIndex = 1
        Me.gbGeneratorControl.Text = "Generator Control"
        'cbGeneratorControl
        Me.cbGeneratorControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorControl.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorControl.Location = New System.Drawing.Point(144, 20)
        Me.cbGeneratorControl.Name = "cbGeneratorControl"
        Me.cbGeneratorControl.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorControl.TabIndex = 0
        'cbGeneratorAvailable
        Me.cbGeneratorAvailable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorAvailable.Items.AddRange(New Object() {"Assume Always", "Follow Input", "Follow Grid"})
        Me.cbGeneratorAvailable.Location = New System.Drawing.Point(144, 46)
        Me.cbGeneratorAvailable.Name = "cbGeneratorAvailable"
        Me.cbGeneratorAvailable.Size = New System.Drawing.Size(118, 21)
        Me.cbGeneratorAvailable.TabIndex = 1
        'lblGeneratorAvailable
        Me.lblGeneratorAvailable.AutoSize = True
        Me.lblGeneratorAvailable.Location = New System.Drawing.Point(8, 50)
        Me.lblGeneratorAvailable.Name = "lblGeneratorAvailable"
        Me.lblGeneratorAvailable.Text = "Generator Available"
        'lblGeneratorControl
        Me.lblGeneratorControl.AutoSize = True
        Me.lblGeneratorControl.Location = New System.Drawing.Point(8, 24)
        Me.lblGeneratorControl.Name = "lblGeneratorControl"
        Me.lblGeneratorControl.Text = "Generator Control"
        'gbGridFailGeneratorBackup
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.lblGridFailBackupEnable)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.cbBackupSelectOutput_L3)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.cbBackupSelectOutput_L2)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.cbBackupSelectOutput_L4)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.lblBackupSelectOutput_L3)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.lblBackupSelectOutput_L2)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.lblBackupSelectOutput_L4)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.lblBackupSelectOutput)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.cbBackupSelectOutput)
        Me.gbGridFailGeneratorBackup.Controls.Add(Me.cbGridFailBackupEnable)
        Me.gbGridFailGeneratorBackup.Location = New System.Drawing.Point(399, 84)
        Me.gbGridFailGeneratorBackup.Name = "gbGridFailGeneratorBackup"
        Me.gbGridFailGeneratorBackup.Size = New System.Drawing.Size(369, 153)
        Me.gbGridFailGeneratorBackup.TabIndex = 2
        Me.gbGridFailGeneratorBackup.Text = "Grid Fail Generator Backup"
        'lblGridFailBackupEnable
        Me.lblGridFailBackupEnable.AutoSize = True
        Me.lblGridFailBackupEnable.Location = New System.Drawing.Point(8, 24)
        Me.lblGridFailBackupEnable.Name = "lblGridFailBackupEnable"
        Me.lblGridFailBackupEnable.Text = "Grid Fail Backup Enable"
        'cbBackupSelectOutput_L3
        Me.cbBackupSelectOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBackupSelectOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBackupSelectOutput_L3.Location = New System.Drawing.Point(170, 46)
        Me.cbBackupSelectOutput_L3.Name = "cbBackupSelectOutput_L3"
        Me.cbBackupSelectOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbBackupSelectOutput_L3.TabIndex = 1
        'cbBackupSelectOutput_L2
        Me.cbBackupSelectOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBackupSelectOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBackupSelectOutput_L2.Location = New System.Drawing.Point(170, 72)
        Me.cbBackupSelectOutput_L2.Name = "cbBackupSelectOutput_L2"
        Me.cbBackupSelectOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbBackupSelectOutput_L2.TabIndex = 2
        'cbBackupSelectOutput_L4
        Me.cbBackupSelectOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBackupSelectOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBackupSelectOutput_L4.Location = New System.Drawing.Point(170, 98)
        Me.cbBackupSelectOutput_L4.Name = "cbBackupSelectOutput_L4"
        Me.cbBackupSelectOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbBackupSelectOutput_L4.TabIndex = 3
        'lblBackupSelectOutput_L3
        Me.lblBackupSelectOutput_L3.AutoSize = True
        Me.lblBackupSelectOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblBackupSelectOutput_L3.Name = "lblBackupSelectOutput_L3"
        Me.lblBackupSelectOutput_L3.Text = "Backup Select Output L3"
        'lblBackupSelectOutput_L2
        Me.lblBackupSelectOutput_L2.AutoSize = True
        Me.lblBackupSelectOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblBackupSelectOutput_L2.Name = "lblBackupSelectOutput_L2"
        Me.lblBackupSelectOutput_L2.Text = "Backup Select Output L2"
        'lblBackupSelectOutput_L4
        Me.lblBackupSelectOutput_L4.AutoSize = True
        Me.lblBackupSelectOutput_L4.Location = New System.Drawing.Point(8, 102)
        Me.lblBackupSelectOutput_L4.Name = "lblBackupSelectOutput_L4"
        Me.lblBackupSelectOutput_L4.Text = "Backup Select Output L4"
        'lblBackupSelectOutput
        Me.lblBackupSelectOutput.AutoSize = True
        Me.lblBackupSelectOutput.Location = New System.Drawing.Point(8, 128)
        Me.lblBackupSelectOutput.Name = "lblBackupSelectOutput"
        Me.lblBackupSelectOutput.Text = "Backup Select Output"
        'cbBackupSelectOutput
        Me.cbBackupSelectOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBackupSelectOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBackupSelectOutput.Location = New System.Drawing.Point(170, 124)
        Me.cbBackupSelectOutput.Name = "cbBackupSelectOutput"
        Me.cbBackupSelectOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbBackupSelectOutput.TabIndex = 8
        'cbGridFailBackupEnable
        Me.cbGridFailBackupEnable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGridFailBackupEnable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGridFailBackupEnable.Location = New System.Drawing.Point(170, 20)
        Me.cbGridFailBackupEnable.Name = "cbGridFailBackupEnable"
        Me.cbGridFailBackupEnable.Size = New System.Drawing.Size(90, 21)
        Me.cbGridFailBackupEnable.TabIndex = 9
        Me.tabPowerQuality.ResumeLayout(False)
        Me.tabPowerQuality.PerformLayout()
        Me.tabGenScheduleStart.ResumeLayout(False)
        Me.tabGenScheduleStart.PerformLayout()
        Me.tabGenAutoStart.ResumeLayout(False)
        Me.tabGenAutoStart.PerformLayout()
        Me.gbGridFailGeneratorBackup.ResumeLayout(False)
        Me.gbGridFailGeneratorBackup.PerformLayout()
        Me.gbGeneratorControl.ResumeLayout(False)
        Me.gbGeneratorControl.PerformLayout()
        Me.gbGeneratorSignalTiming.ResumeLayout(False)
        Me.gbGeneratorSignalTiming.PerformLayout()
        Me.panelGenControllerSettings.ResumeLayout(False)
        Me.panelGenControllerSettings.PerformLayout()
        Me.tabGenControllerSettings.ResumeLayout(False)
        Me.tabGenControllerSettings.PerformLayout()
        Me.tabACInput.ResumeLayout(False)
        Me.tabACInput.PerformLayout()
        Me.tabcontrolACSource.ResumeLayout(False)
        Me.tabAC_Source.ResumeLayout(False)
        Me.tabAC_Source.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabACInput page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabACInput()
        Me.panelACInput = New System.Windows.Forms.Panel()
        Me.gbAcSourceLogging = New System.Windows.Forms.GroupBox()
        Me.tbMaxPeakACVoltage = New System.Windows.Forms.TextBox()
        Me.lblMaxPeakACVoltage = New System.Windows.Forms.Label()
        Me.nudMaxPeakACVoltage = New System.Windows.Forms.NumericUpDown()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.gbGridCapacitySchedule = New System.Windows.Forms.GroupBox()
        Me.lblAcInputSchedule1Power = New System.Windows.Forms.Label()
        Me.nudAcInputSchedule1Power = New System.Windows.Forms.NumericUpDown()
        Me.lblAcInputSchedule2Power = New System.Windows.Forms.Label()
        Me.nudAcInputSchedule2Power = New System.Windows.Forms.NumericUpDown()
        Me.lblAcInputSchedule3Power = New System.Windows.Forms.Label()
        Me.nudAcInputSchedule3Power = New System.Windows.Forms.NumericUpDown()
        Me.lblAcInputSchedule4Power = New System.Windows.Forms.Label()
        Me.nudAcInputSchedule4Power = New System.Windows.Forms.NumericUpDown()
        Me.tbAcInputSchedule4Power = New System.Windows.Forms.TextBox()
        Me.tbAcInputSchedule3Power = New System.Windows.Forms.TextBox()
        Me.tbAcInputSchedule2Power = New System.Windows.Forms.TextBox()
        Me.tbAcInputSchedule1Power = New System.Windows.Forms.TextBox()
        Me.lblAcInputSchedule1 = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule1 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule1Day = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule1Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule2 = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule2 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule2Day = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule2Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule3 = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule3 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule3Day = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule3Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule4 = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule4 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule4Day = New System.Windows.Forms.Label()
        Me.cbAcInputSchedule4Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcInputSchedule1StartTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule1StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule1StopTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule1StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule2StartTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule2StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule2StopTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule2StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule3StartTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule3StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule3StopTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule3StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule4StartTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule4StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcInputSchedule4StopTime = New System.Windows.Forms.Label()
        Me.dtpAcInputSchedule4StopTime = New System.Windows.Forms.DateTimePicker()
        Me.gbAcChargerLockoutSchedule = New System.Windows.Forms.GroupBox()
        Me.lblAcChargerLockoutScheduleMode = New System.Windows.Forms.Label()
        Me.lblAcChargerLockoutSchedule1 = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule1 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule1Day = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule1Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule2 = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule2 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule2Day = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule2Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule3 = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule3 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule3Day = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule3Day = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule4 = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule4 = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule4Day = New System.Windows.Forms.Label()
        Me.cbAcChargerLockoutSchedule4Day = New SP_LINK.AntiScrollComboBox()
        Me.cbAcChargerLockoutScheduleMode = New SP_LINK.AntiScrollComboBox()
        Me.lblAcChargerLockoutSchedule1StartTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule1StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule1StopTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule1StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule2StartTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule2StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule2StopTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule2StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule3StartTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule3StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule3StopTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule3StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule4StartTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule4StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblAcChargerLockoutSchedule4StopTime = New System.Windows.Forms.Label()
        Me.dtpAcChargerLockoutSchedule4StopTime = New System.Windows.Forms.DateTimePicker()
        Me.gbACExportPowerLimit = New System.Windows.Forms.GroupBox()
        Me.lblExportCapacityLimitEnable = New System.Windows.Forms.Label()
        Me.cbExportCapacityLimitEnable = New SP_LINK.AntiScrollComboBox()
        Me.cbExportCapacityLimitPowerUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblExportCapacityLimitPowerRange = New System.Windows.Forms.Label()
        Me.lblExportCapacityLimitPower = New System.Windows.Forms.Label()
        Me.nudExportCapacityLimitPower = New System.Windows.Forms.NumericUpDown()
        Me.gbAcceptableRange = New System.Windows.Forms.GroupBox()
        Me.tbAlternativeACFreqMax = New System.Windows.Forms.TextBox()
        Me.tbAlternativeACFreqMin = New System.Windows.Forms.TextBox()
        Me.nudAlternativeACFreqMax = New System.Windows.Forms.NumericUpDown()
        Me.nudAlternativeACFreqMin = New System.Windows.Forms.NumericUpDown()
        Me.lblAlternativeACFreqMax = New System.Windows.Forms.Label()
        Me.lblAlternativeACFreqMin = New System.Windows.Forms.Label()
        Me.lblAlternativeACFreqMaxRange = New System.Windows.Forms.Label()
        Me.lblAlternativeACFreqMinRange = New System.Windows.Forms.Label()
        Me.tbAlternativeACVMax = New System.Windows.Forms.TextBox()
        Me.tbAlternativeACVMin = New System.Windows.Forms.TextBox()
        Me.nudAlternativeACVMax = New System.Windows.Forms.NumericUpDown()
        Me.lblAlternativeACVMax = New System.Windows.Forms.Label()
        Me.lblAlternativeACVMin = New System.Windows.Forms.Label()
        Me.nudAlternativeACVMin = New System.Windows.Forms.NumericUpDown()
        Me.lblAlternativeACVMaxRange = New System.Windows.Forms.Label()
        Me.lblAlternativeACVMinRange = New System.Windows.Forms.Label()
        Me.tbACVMin = New System.Windows.Forms.TextBox()
        Me.nudResyncDelay = New System.Windows.Forms.NumericUpDown()
        Me.lblResyncDelay = New System.Windows.Forms.Label()
        Me.lblResyncDelayRange = New System.Windows.Forms.Label()
        Me.lblSourceRmsVoltage10MinDisconnectTrip = New System.Windows.Forms.Label()
        Me.lblSourceRmsVoltage10MinDisconnectTripRange = New System.Windows.Forms.Label()
        Me.nudSourceRmsVoltage10MinDisconnectTrip = New System.Windows.Forms.NumericUpDown()
        Me.nudACFreqMax = New System.Windows.Forms.NumericUpDown()
        Me.nudACFreqMin = New System.Windows.Forms.NumericUpDown()
        Me.nudACVMax = New System.Windows.Forms.NumericUpDown()
        Me.lblACFreqMax = New System.Windows.Forms.Label()
        Me.lblACVMax = New System.Windows.Forms.Label()
        Me.lblACFreqMin = New System.Windows.Forms.Label()
        Me.lblACVMin = New System.Windows.Forms.Label()
        Me.nudACVMin = New System.Windows.Forms.NumericUpDown()
        Me.Label326 = New System.Windows.Forms.Label()
        Me.Label328 = New System.Windows.Forms.Label()
        Me.Label330 = New System.Windows.Forms.Label()
        Me.lblACVMinRange = New System.Windows.Forms.Label()
        Me.tbACFreqMax = New System.Windows.Forms.TextBox()
        Me.tbACFreqMin = New System.Windows.Forms.TextBox()
        Me.tbACVMax = New System.Windows.Forms.TextBox()
        Me.gbDisableSourcePretrip = New System.Windows.Forms.GroupBox()
        Me.lblDisableSourcePreTrip = New System.Windows.Forms.Label()
        Me.cbDisableSourcePreTrip = New SP_LINK.AntiScrollComboBox()
        Me.lblACInputChargeAlert = New System.Windows.Forms.Label()
        Me.nudACInputChargeAlert = New System.Windows.Forms.NumericUpDown()
        Me.gbPower = New System.Windows.Forms.GroupBox()
        Me.cbAlternateMaxPowerUnits = New SP_LINK.AntiScrollComboBox()
        Me.nudAlternateMaxPower = New System.Windows.Forms.NumericUpDown()
        Me.lblAlternateMaxPower = New System.Windows.Forms.Label()
        Me.lblAlternateMaxPowerRange = New System.Windows.Forms.Label()
        Me.gbACInputLockout = New System.Windows.Forms.GroupBox()
        Me.cbACInputLockout = New SP_LINK.AntiScrollComboBox()
        Me.dtpACInputStartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpACInputStopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblACInputLockout = New System.Windows.Forms.Label()
        Me.lblACInputStopTime = New System.Windows.Forms.Label()
        Me.lblACInputStartTime = New System.Windows.Forms.Label()
        Me.Label321 = New System.Windows.Forms.Label()
        Me.Label322 = New System.Windows.Forms.Label()
        Me.tabACInput.SuspendLayout()
        Me.panelACInput.SuspendLayout()
        Me.gbAcSourceLogging.SuspendLayout()
        Me.gbGridCapacitySchedule.SuspendLayout()
        Me.gbAcChargerLockoutSchedule.SuspendLayout()
        Me.gbACExportPowerLimit.SuspendLayout()
        Me.gbAcceptableRange.SuspendLayout()
        Me.gbDisableSourcePretrip.SuspendLayout()
        Me.gbPower.SuspendLayout()
        Me.gbACInputLockout.SuspendLayout()
        'tabACInput
        Me.tabACInput.Controls.Add(Me.panelACInput)
        Me.tabACInput.Location = New System.Drawing.Point(4, 22)
        Me.tabACInput.Name = "tabACInput"
        Me.tabACInput.Size = New System.Drawing.Size(970, 416)
        Me.tabACInput.Text = "AC Input"
        'panelACInput
        Me.panelACInput.AutoScroll = True
        Me.panelACInput.Controls.Add(Me.gbAcSourceLogging)
        Me.panelACInput.Controls.Add(Me.gbGridCapacitySchedule)
        Me.panelACInput.Controls.Add(Me.gbAcChargerLockoutSchedule)
        Me.panelACInput.Controls.Add(Me.gbACExportPowerLimit)
        Me.panelACInput.Controls.Add(Me.gbAcceptableRange)
        Me.panelACInput.Controls.Add(Me.gbDisableSourcePretrip)
        Me.panelACInput.Controls.Add(Me.lblACInputChargeAlert)
        Me.panelACInput.Controls.Add(Me.nudACInputChargeAlert)
        Me.panelACInput.Controls.Add(Me.gbPower)
        Me.panelACInput.Controls.Add(Me.gbACInputLockout)
        Me.panelACInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelACInput.Location = New System.Drawing.Point(0, 0)
        Me.panelACInput.Name = "panelACInput"
        Me.panelACInput.Size = New System.Drawing.Size(970, 416)
        Me.panelACInput.TabIndex = 0
        'gbAcSourceLogging
        Me.gbAcSourceLogging.Controls.Add(Me.tbMaxPeakACVoltage)
        Me.gbAcSourceLogging.Controls.Add(Me.lblMaxPeakACVoltage)
        Me.gbAcSourceLogging.Controls.Add(Me.nudMaxPeakACVoltage)
        Me.gbAcSourceLogging.Controls.Add(Me.Label98)
        Me.gbAcSourceLogging.Location = New System.Drawing.Point(227, 3)
        Me.gbAcSourceLogging.Name = "gbAcSourceLogging"
        Me.gbAcSourceLogging.Size = New System.Drawing.Size(323, 48)
        Me.gbAcSourceLogging.TabIndex = 0
        Me.gbAcSourceLogging.Text = "AC Source Logging"
        'tbMaxPeakACVoltage
        Me.tbMaxPeakACVoltage.Location = New System.Drawing.Point(225, 20)
        Me.tbMaxPeakACVoltage.Name = "tbMaxPeakACVoltage"
        Me.tbMaxPeakACVoltage.Size = New System.Drawing.Size(90, 20)
        Me.tbMaxPeakACVoltage.TabIndex = 0
        'lblMaxPeakACVoltage
        Me.lblMaxPeakACVoltage.AutoSize = True
        Me.lblMaxPeakACVoltage.Location = New System.Drawing.Point(8, 23)
        Me.lblMaxPeakACVoltage.Name = "lblMaxPeakACVoltage"
        Me.lblMaxPeakACVoltage.Text = "Max Peak AC Voltage"
        'nudMaxPeakACVoltage
        Me.nudMaxPeakACVoltage.Location = New System.Drawing.Point(144, 20)
        Me.nudMaxPeakACVoltage.Maximum = 200D
        Me.nudMaxPeakACVoltage.Minimum = 100D
        Me.nudMaxPeakACVoltage.Name = "nudMaxPeakACVoltage"
        Me.nudMaxPeakACVoltage.Size = New System.Drawing.Size(75, 20)
        Me.nudMaxPeakACVoltage.TabIndex = 2
        'Label98
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(3, 3)
        Me.Label98.Name = "Label98"
        Me.Label98.Visible = False
        'gbGridCapacitySchedule
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule1Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.nudAcInputSchedule1Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule2Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.nudAcInputSchedule2Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule3Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.nudAcInputSchedule3Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule4Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.nudAcInputSchedule4Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.tbAcInputSchedule4Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.tbAcInputSchedule3Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.tbAcInputSchedule2Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.tbAcInputSchedule1Power)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule1)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule1)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule1Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule1Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule2)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule2)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule2Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule2Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule3)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule3)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule3Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule3Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule4)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule4)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule4Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.cbAcInputSchedule4Day)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule1StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule1StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule1StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule1StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule2StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule2StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule2StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule2StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule3StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule3StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule3StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule3StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule4StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule4StartTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.lblAcInputSchedule4StopTime)
        Me.gbGridCapacitySchedule.Controls.Add(Me.dtpAcInputSchedule4StopTime)
        Me.gbGridCapacitySchedule.Location = New System.Drawing.Point(3, 57)
        Me.gbGridCapacitySchedule.Name = "gbGridCapacitySchedule"
        Me.gbGridCapacitySchedule.Size = New System.Drawing.Size(774, 277)
        Me.gbGridCapacitySchedule.TabIndex = 1
        Me.gbGridCapacitySchedule.Text = "Grid Capacity Schedule"
        'lblAcInputSchedule1Power
        Me.lblAcInputSchedule1Power.AutoSize = True
        Me.lblAcInputSchedule1Power.Location = New System.Drawing.Point(8, 125)
        Me.lblAcInputSchedule1Power.Name = "lblAcInputSchedule1Power"
        Me.lblAcInputSchedule1Power.Text = "AC Input Schedule 1 Power"
        'nudAcInputSchedule1Power
        Me.nudAcInputSchedule1Power.Location = New System.Drawing.Point(216, 122)
        Me.nudAcInputSchedule1Power.Maximum = 1000D
        Me.nudAcInputSchedule1Power.Name = "nudAcInputSchedule1Power"
        Me.nudAcInputSchedule1Power.Size = New System.Drawing.Size(75, 20)
        Me.nudAcInputSchedule1Power.TabIndex = 1
        'lblAcInputSchedule2Power
        Me.lblAcInputSchedule2Power.AutoSize = True
        Me.lblAcInputSchedule2Power.Location = New System.Drawing.Point(8, 252)
        Me.lblAcInputSchedule2Power.Name = "lblAcInputSchedule2Power"
        Me.lblAcInputSchedule2Power.Text = "AC Input Schedule 2 Power"
        'nudAcInputSchedule2Power
        Me.nudAcInputSchedule2Power.Location = New System.Drawing.Point(216, 249)
        Me.nudAcInputSchedule2Power.Maximum = 1000D
        Me.nudAcInputSchedule2Power.Name = "nudAcInputSchedule2Power"
        Me.nudAcInputSchedule2Power.Size = New System.Drawing.Size(75, 20)
        Me.nudAcInputSchedule2Power.TabIndex = 3
        'lblAcInputSchedule3Power
        Me.lblAcInputSchedule3Power.AutoSize = True
        Me.lblAcInputSchedule3Power.Location = New System.Drawing.Point(387, 125)
        Me.lblAcInputSchedule3Power.Name = "lblAcInputSchedule3Power"
        Me.lblAcInputSchedule3Power.Text = "AC Input Schedule 3 Power"
        'nudAcInputSchedule3Power
        Me.nudAcInputSchedule3Power.Location = New System.Drawing.Point(595, 122)
        Me.nudAcInputSchedule3Power.Maximum = 1000D
        Me.nudAcInputSchedule3Power.Name = "nudAcInputSchedule3Power"
        Me.nudAcInputSchedule3Power.Size = New System.Drawing.Size(75, 20)
        Me.nudAcInputSchedule3Power.TabIndex = 5
        'lblAcInputSchedule4Power
        Me.lblAcInputSchedule4Power.AutoSize = True
        Me.lblAcInputSchedule4Power.Location = New System.Drawing.Point(387, 252)
        Me.lblAcInputSchedule4Power.Name = "lblAcInputSchedule4Power"
        Me.lblAcInputSchedule4Power.Text = "AC Input Schedule 4 Power"
        'nudAcInputSchedule4Power
        Me.nudAcInputSchedule4Power.Location = New System.Drawing.Point(595, 249)
        Me.nudAcInputSchedule4Power.Maximum = 1000D
        Me.nudAcInputSchedule4Power.Name = "nudAcInputSchedule4Power"
        Me.nudAcInputSchedule4Power.Size = New System.Drawing.Size(75, 20)
        Me.nudAcInputSchedule4Power.TabIndex = 7
        'tbAcInputSchedule4Power
        Me.tbAcInputSchedule4Power.Location = New System.Drawing.Point(676, 249)
        Me.tbAcInputSchedule4Power.Name = "tbAcInputSchedule4Power"
        Me.tbAcInputSchedule4Power.Size = New System.Drawing.Size(90, 20)
        Me.tbAcInputSchedule4Power.TabIndex = 8
        'tbAcInputSchedule3Power
        Me.tbAcInputSchedule3Power.Location = New System.Drawing.Point(676, 122)
        Me.tbAcInputSchedule3Power.Name = "tbAcInputSchedule3Power"
        Me.tbAcInputSchedule3Power.Size = New System.Drawing.Size(90, 20)
        Me.tbAcInputSchedule3Power.TabIndex = 9
        'tbAcInputSchedule2Power
        Me.tbAcInputSchedule2Power.Location = New System.Drawing.Point(297, 249)
        Me.tbAcInputSchedule2Power.Name = "tbAcInputSchedule2Power"
        Me.tbAcInputSchedule2Power.Size = New System.Drawing.Size(90, 20)
        Me.tbAcInputSchedule2Power.TabIndex = 10
        'tbAcInputSchedule1Power
        Me.tbAcInputSchedule1Power.Location = New System.Drawing.Point(297, 122)
        Me.tbAcInputSchedule1Power.Name = "tbAcInputSchedule1Power"
        Me.tbAcInputSchedule1Power.Size = New System.Drawing.Size(90, 20)
        Me.tbAcInputSchedule1Power.TabIndex = 11
        'lblAcInputSchedule1
        Me.lblAcInputSchedule1.AutoSize = True
        Me.lblAcInputSchedule1.Location = New System.Drawing.Point(8, 24)
        Me.lblAcInputSchedule1.Name = "lblAcInputSchedule1"
        Me.lblAcInputSchedule1.Text = "AC Input Schedule 1"
        'cbAcInputSchedule1
        Me.cbAcInputSchedule1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule1.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcInputSchedule1.Location = New System.Drawing.Point(216, 20)
        Me.cbAcInputSchedule1.Name = "cbAcInputSchedule1"
        Me.cbAcInputSchedule1.Size = New System.Drawing.Size(90, 21)
        Me.cbAcInputSchedule1.TabIndex = 13
        'lblAcInputSchedule1Day
        Me.lblAcInputSchedule1Day.AutoSize = True
        Me.lblAcInputSchedule1Day.Location = New System.Drawing.Point(8, 50)
        Me.lblAcInputSchedule1Day.Name = "lblAcInputSchedule1Day"
        Me.lblAcInputSchedule1Day.Text = "AC Input Schedule 1 Day"
        'cbAcInputSchedule1Day
        Me.cbAcInputSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcInputSchedule1Day.Location = New System.Drawing.Point(216, 46)
        Me.cbAcInputSchedule1Day.Name = "cbAcInputSchedule1Day"
        Me.cbAcInputSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcInputSchedule1Day.TabIndex = 15
        'lblAcInputSchedule2
        Me.lblAcInputSchedule2.AutoSize = True
        Me.lblAcInputSchedule2.Location = New System.Drawing.Point(8, 151)
        Me.lblAcInputSchedule2.Name = "lblAcInputSchedule2"
        Me.lblAcInputSchedule2.Text = "AC Input Schedule 2"
        'cbAcInputSchedule2
        Me.cbAcInputSchedule2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcInputSchedule2.Location = New System.Drawing.Point(216, 147)
        Me.cbAcInputSchedule2.Name = "cbAcInputSchedule2"
        Me.cbAcInputSchedule2.Size = New System.Drawing.Size(90, 21)
        Me.cbAcInputSchedule2.TabIndex = 17
        'lblAcInputSchedule2Day
        Me.lblAcInputSchedule2Day.AutoSize = True
        Me.lblAcInputSchedule2Day.Location = New System.Drawing.Point(8, 177)
        Me.lblAcInputSchedule2Day.Name = "lblAcInputSchedule2Day"
        Me.lblAcInputSchedule2Day.Text = "AC Input Schedule 2 Day"
        'cbAcInputSchedule2Day
        Me.cbAcInputSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcInputSchedule2Day.Location = New System.Drawing.Point(216, 173)
        Me.cbAcInputSchedule2Day.Name = "cbAcInputSchedule2Day"
        Me.cbAcInputSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcInputSchedule2Day.TabIndex = 19
        'lblAcInputSchedule3
        Me.lblAcInputSchedule3.AutoSize = True
        Me.lblAcInputSchedule3.Location = New System.Drawing.Point(387, 24)
        Me.lblAcInputSchedule3.Name = "lblAcInputSchedule3"
        Me.lblAcInputSchedule3.Text = "AC Input Schedule 3"
        'cbAcInputSchedule3
        Me.cbAcInputSchedule3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcInputSchedule3.Location = New System.Drawing.Point(595, 20)
        Me.cbAcInputSchedule3.Name = "cbAcInputSchedule3"
        Me.cbAcInputSchedule3.Size = New System.Drawing.Size(90, 21)
        Me.cbAcInputSchedule3.TabIndex = 21
        'lblAcInputSchedule3Day
        Me.lblAcInputSchedule3Day.AutoSize = True
        Me.lblAcInputSchedule3Day.Location = New System.Drawing.Point(387, 50)
        Me.lblAcInputSchedule3Day.Name = "lblAcInputSchedule3Day"
        Me.lblAcInputSchedule3Day.Text = "AC Input Schedule 3 Day"
        'cbAcInputSchedule3Day
        Me.cbAcInputSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcInputSchedule3Day.Location = New System.Drawing.Point(595, 46)
        Me.cbAcInputSchedule3Day.Name = "cbAcInputSchedule3Day"
        Me.cbAcInputSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcInputSchedule3Day.TabIndex = 23
        'lblAcInputSchedule4
        Me.lblAcInputSchedule4.AutoSize = True
        Me.lblAcInputSchedule4.Location = New System.Drawing.Point(387, 151)
        Me.lblAcInputSchedule4.Name = "lblAcInputSchedule4"
        Me.lblAcInputSchedule4.Text = "AC Input Schedule 4"
        'cbAcInputSchedule4
        Me.cbAcInputSchedule4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcInputSchedule4.Location = New System.Drawing.Point(595, 147)
        Me.cbAcInputSchedule4.Name = "cbAcInputSchedule4"
        Me.cbAcInputSchedule4.Size = New System.Drawing.Size(90, 21)
        Me.cbAcInputSchedule4.TabIndex = 25
        'lblAcInputSchedule4Day
        Me.lblAcInputSchedule4Day.AutoSize = True
        Me.lblAcInputSchedule4Day.Location = New System.Drawing.Point(387, 177)
        Me.lblAcInputSchedule4Day.Name = "lblAcInputSchedule4Day"
        Me.lblAcInputSchedule4Day.Text = "AC Input Schedule 4 Day"
        'cbAcInputSchedule4Day
        Me.cbAcInputSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcInputSchedule4Day.Location = New System.Drawing.Point(595, 173)
        Me.cbAcInputSchedule4Day.Name = "cbAcInputSchedule4Day"
        Me.cbAcInputSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcInputSchedule4Day.TabIndex = 27
        'lblAcInputSchedule1StartTime
        Me.lblAcInputSchedule1StartTime.AutoSize = True
        Me.lblAcInputSchedule1StartTime.Location = New System.Drawing.Point(8, 75)
        Me.lblAcInputSchedule1StartTime.Name = "lblAcInputSchedule1StartTime"
        Me.lblAcInputSchedule1StartTime.Text = "AC Input Schedule 1 Start Time"
        'dtpAcInputSchedule1StartTime
        Me.dtpAcInputSchedule1StartTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule1StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule1StartTime.Location = New System.Drawing.Point(216, 72)
        Me.dtpAcInputSchedule1StartTime.Name = "dtpAcInputSchedule1StartTime"
        Me.dtpAcInputSchedule1StartTime.ShowUpDown = True
        Me.dtpAcInputSchedule1StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule1StartTime.TabIndex = 29
        'lblAcInputSchedule1StopTime
        Me.lblAcInputSchedule1StopTime.AutoSize = True
        Me.lblAcInputSchedule1StopTime.Location = New System.Drawing.Point(8, 100)
        Me.lblAcInputSchedule1StopTime.Name = "lblAcInputSchedule1StopTime"
        Me.lblAcInputSchedule1StopTime.Text = "AC Input Schedule 1 Stop Time"
        'dtpAcInputSchedule1StopTime
        Me.dtpAcInputSchedule1StopTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule1StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule1StopTime.Location = New System.Drawing.Point(216, 97)
        Me.dtpAcInputSchedule1StopTime.Name = "dtpAcInputSchedule1StopTime"
        Me.dtpAcInputSchedule1StopTime.ShowUpDown = True
        Me.dtpAcInputSchedule1StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule1StopTime.TabIndex = 31
        'lblAcInputSchedule2StartTime
        Me.lblAcInputSchedule2StartTime.AutoSize = True
        Me.lblAcInputSchedule2StartTime.Location = New System.Drawing.Point(8, 202)
        Me.lblAcInputSchedule2StartTime.Name = "lblAcInputSchedule2StartTime"
        Me.lblAcInputSchedule2StartTime.Text = "AC Input Schedule 2 Start Time"
        'dtpAcInputSchedule2StartTime
        Me.dtpAcInputSchedule2StartTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule2StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule2StartTime.Location = New System.Drawing.Point(216, 199)
        Me.dtpAcInputSchedule2StartTime.Name = "dtpAcInputSchedule2StartTime"
        Me.dtpAcInputSchedule2StartTime.ShowUpDown = True
        Me.dtpAcInputSchedule2StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule2StartTime.TabIndex = 33
        'lblAcInputSchedule2StopTime
        Me.lblAcInputSchedule2StopTime.AutoSize = True
        Me.lblAcInputSchedule2StopTime.Location = New System.Drawing.Point(8, 227)
        Me.lblAcInputSchedule2StopTime.Name = "lblAcInputSchedule2StopTime"
        Me.lblAcInputSchedule2StopTime.Text = "AC Input Schedule 2 Stop Time"
        'dtpAcInputSchedule2StopTime
        Me.dtpAcInputSchedule2StopTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule2StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule2StopTime.Location = New System.Drawing.Point(216, 224)
        Me.dtpAcInputSchedule2StopTime.Name = "dtpAcInputSchedule2StopTime"
        Me.dtpAcInputSchedule2StopTime.ShowUpDown = True
        Me.dtpAcInputSchedule2StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule2StopTime.TabIndex = 35
        'lblAcInputSchedule3StartTime
        Me.lblAcInputSchedule3StartTime.AutoSize = True
        Me.lblAcInputSchedule3StartTime.Location = New System.Drawing.Point(387, 75)
        Me.lblAcInputSchedule3StartTime.Name = "lblAcInputSchedule3StartTime"
        Me.lblAcInputSchedule3StartTime.Text = "AC Input Schedule 3 Start Time"
        'dtpAcInputSchedule3StartTime
        Me.dtpAcInputSchedule3StartTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule3StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule3StartTime.Location = New System.Drawing.Point(595, 72)
        Me.dtpAcInputSchedule3StartTime.Name = "dtpAcInputSchedule3StartTime"
        Me.dtpAcInputSchedule3StartTime.ShowUpDown = True
        Me.dtpAcInputSchedule3StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule3StartTime.TabIndex = 37
        'lblAcInputSchedule3StopTime
        Me.lblAcInputSchedule3StopTime.AutoSize = True
        Me.lblAcInputSchedule3StopTime.Location = New System.Drawing.Point(387, 100)
        Me.lblAcInputSchedule3StopTime.Name = "lblAcInputSchedule3StopTime"
        Me.lblAcInputSchedule3StopTime.Text = "AC Input Schedule 3 Stop Time"
        'dtpAcInputSchedule3StopTime
        Me.dtpAcInputSchedule3StopTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule3StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule3StopTime.Location = New System.Drawing.Point(595, 97)
        Me.dtpAcInputSchedule3StopTime.Name = "dtpAcInputSchedule3StopTime"
        Me.dtpAcInputSchedule3StopTime.ShowUpDown = True
        Me.dtpAcInputSchedule3StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule3StopTime.TabIndex = 39
        'lblAcInputSchedule4StartTime
        Me.lblAcInputSchedule4StartTime.AutoSize = True
        Me.lblAcInputSchedule4StartTime.Location = New System.Drawing.Point(387, 202)
        Me.lblAcInputSchedule4StartTime.Name = "lblAcInputSchedule4StartTime"
        Me.lblAcInputSchedule4StartTime.Text = "AC Input Schedule 4 Start Time"
        'dtpAcInputSchedule4StartTime
        Me.dtpAcInputSchedule4StartTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule4StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule4StartTime.Location = New System.Drawing.Point(595, 199)
        Me.dtpAcInputSchedule4StartTime.Name = "dtpAcInputSchedule4StartTime"
        Me.dtpAcInputSchedule4StartTime.ShowUpDown = True
        Me.dtpAcInputSchedule4StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule4StartTime.TabIndex = 41
        'lblAcInputSchedule4StopTime
        Me.lblAcInputSchedule4StopTime.AutoSize = True
        Me.lblAcInputSchedule4StopTime.Location = New System.Drawing.Point(387, 227)
        Me.lblAcInputSchedule4StopTime.Name = "lblAcInputSchedule4StopTime"
        Me.lblAcInputSchedule4StopTime.Text = "AC Input Schedule 4 Stop Time"
        'dtpAcInputSchedule4StopTime
        Me.dtpAcInputSchedule4StopTime.CustomFormat = "HH:mm"
        Me.dtpAcInputSchedule4StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcInputSchedule4StopTime.Location = New System.Drawing.Point(595, 224)
        Me.dtpAcInputSchedule4StopTime.Name = "dtpAcInputSchedule4StopTime"
        Me.dtpAcInputSchedule4StopTime.ShowUpDown = True
        Me.dtpAcInputSchedule4StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcInputSchedule4StopTime.TabIndex = 43
        'gbAcChargerLockoutSchedule
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutScheduleMode)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule1)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule1)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule1Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule1Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule2)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule2)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule2Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule2Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule3)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule3)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule3Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule3Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule4)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule4)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule4Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutSchedule4Day)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.cbAcChargerLockoutScheduleMode)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule1StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule1StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule1StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule1StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule2StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule2StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule2StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule2StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule3StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule3StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule3StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule3StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule4StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule4StartTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.lblAcChargerLockoutSchedule4StopTime)
        Me.gbAcChargerLockoutSchedule.Controls.Add(Me.dtpAcChargerLockoutSchedule4StopTime)
        Me.gbAcChargerLockoutSchedule.Location = New System.Drawing.Point(3, 340)
        Me.gbAcChargerLockoutSchedule.Name = "gbAcChargerLockoutSchedule"
        Me.gbAcChargerLockoutSchedule.Size = New System.Drawing.Size(441, 457)
        Me.gbAcChargerLockoutSchedule.TabIndex = 2
        Me.gbAcChargerLockoutSchedule.Text = "AC Charger Lockout Schedule"
        'lblAcChargerLockoutScheduleMode
        Me.lblAcChargerLockoutScheduleMode.AutoSize = True
        Me.lblAcChargerLockoutScheduleMode.Location = New System.Drawing.Point(8, 24)
        Me.lblAcChargerLockoutScheduleMode.Name = "lblAcChargerLockoutScheduleMode"
        Me.lblAcChargerLockoutScheduleMode.Text = "AC Charger Lockout Schedule Mode"
        'lblAcChargerLockoutSchedule1
        Me.lblAcChargerLockoutSchedule1.AutoSize = True
        Me.lblAcChargerLockoutSchedule1.Location = New System.Drawing.Point(8, 50)
        Me.lblAcChargerLockoutSchedule1.Name = "lblAcChargerLockoutSchedule1"
        Me.lblAcChargerLockoutSchedule1.Text = "AC Charger Lockout Schedule 1"
        'cbAcChargerLockoutSchedule1
        Me.cbAcChargerLockoutSchedule1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule1.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcChargerLockoutSchedule1.Location = New System.Drawing.Point(282, 46)
        Me.cbAcChargerLockoutSchedule1.Name = "cbAcChargerLockoutSchedule1"
        Me.cbAcChargerLockoutSchedule1.Size = New System.Drawing.Size(90, 21)
        Me.cbAcChargerLockoutSchedule1.TabIndex = 2
        'lblAcChargerLockoutSchedule1Day
        Me.lblAcChargerLockoutSchedule1Day.AutoSize = True
        Me.lblAcChargerLockoutSchedule1Day.Location = New System.Drawing.Point(8, 76)
        Me.lblAcChargerLockoutSchedule1Day.Name = "lblAcChargerLockoutSchedule1Day"
        Me.lblAcChargerLockoutSchedule1Day.Text = "AC Charger Lockout Schedule 1 Day"
        'cbAcChargerLockoutSchedule1Day
        Me.cbAcChargerLockoutSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcChargerLockoutSchedule1Day.Location = New System.Drawing.Point(282, 72)
        Me.cbAcChargerLockoutSchedule1Day.Name = "cbAcChargerLockoutSchedule1Day"
        Me.cbAcChargerLockoutSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcChargerLockoutSchedule1Day.TabIndex = 4
        'lblAcChargerLockoutSchedule2
        Me.lblAcChargerLockoutSchedule2.AutoSize = True
        Me.lblAcChargerLockoutSchedule2.Location = New System.Drawing.Point(8, 152)
        Me.lblAcChargerLockoutSchedule2.Name = "lblAcChargerLockoutSchedule2"
        Me.lblAcChargerLockoutSchedule2.Text = "AC Charger Lockout Schedule 2"
        'cbAcChargerLockoutSchedule2
        Me.cbAcChargerLockoutSchedule2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcChargerLockoutSchedule2.Location = New System.Drawing.Point(282, 148)
        Me.cbAcChargerLockoutSchedule2.Name = "cbAcChargerLockoutSchedule2"
        Me.cbAcChargerLockoutSchedule2.Size = New System.Drawing.Size(90, 21)
        Me.cbAcChargerLockoutSchedule2.TabIndex = 6
        'lblAcChargerLockoutSchedule2Day
        Me.lblAcChargerLockoutSchedule2Day.AutoSize = True
        Me.lblAcChargerLockoutSchedule2Day.Location = New System.Drawing.Point(8, 178)
        Me.lblAcChargerLockoutSchedule2Day.Name = "lblAcChargerLockoutSchedule2Day"
        Me.lblAcChargerLockoutSchedule2Day.Text = "AC Charger Lockout Schedule 2 Day"
        'cbAcChargerLockoutSchedule2Day
        Me.cbAcChargerLockoutSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcChargerLockoutSchedule2Day.Location = New System.Drawing.Point(282, 174)
        Me.cbAcChargerLockoutSchedule2Day.Name = "cbAcChargerLockoutSchedule2Day"
        Me.cbAcChargerLockoutSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcChargerLockoutSchedule2Day.TabIndex = 8
        'lblAcChargerLockoutSchedule3
        Me.lblAcChargerLockoutSchedule3.AutoSize = True
        Me.lblAcChargerLockoutSchedule3.Location = New System.Drawing.Point(8, 254)
        Me.lblAcChargerLockoutSchedule3.Name = "lblAcChargerLockoutSchedule3"
        Me.lblAcChargerLockoutSchedule3.Text = "AC Charger Lockout Schedule 3"
        'cbAcChargerLockoutSchedule3
        Me.cbAcChargerLockoutSchedule3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcChargerLockoutSchedule3.Location = New System.Drawing.Point(282, 250)
        Me.cbAcChargerLockoutSchedule3.Name = "cbAcChargerLockoutSchedule3"
        Me.cbAcChargerLockoutSchedule3.Size = New System.Drawing.Size(90, 21)
        Me.cbAcChargerLockoutSchedule3.TabIndex = 10
        'lblAcChargerLockoutSchedule3Day
        Me.lblAcChargerLockoutSchedule3Day.AutoSize = True
        Me.lblAcChargerLockoutSchedule3Day.Location = New System.Drawing.Point(8, 280)
        Me.lblAcChargerLockoutSchedule3Day.Name = "lblAcChargerLockoutSchedule3Day"
        Me.lblAcChargerLockoutSchedule3Day.Text = "AC Charger Lockout Schedule 3 Day"
        'cbAcChargerLockoutSchedule3Day
        Me.cbAcChargerLockoutSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcChargerLockoutSchedule3Day.Location = New System.Drawing.Point(282, 276)
        Me.cbAcChargerLockoutSchedule3Day.Name = "cbAcChargerLockoutSchedule3Day"
        Me.cbAcChargerLockoutSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcChargerLockoutSchedule3Day.TabIndex = 12
        'lblAcChargerLockoutSchedule4
        Me.lblAcChargerLockoutSchedule4.AutoSize = True
        Me.lblAcChargerLockoutSchedule4.Location = New System.Drawing.Point(8, 356)
        Me.lblAcChargerLockoutSchedule4.Name = "lblAcChargerLockoutSchedule4"
        Me.lblAcChargerLockoutSchedule4.Text = "AC Charger Lockout Schedule 4"
        'cbAcChargerLockoutSchedule4
        Me.cbAcChargerLockoutSchedule4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcChargerLockoutSchedule4.Location = New System.Drawing.Point(282, 352)
        Me.cbAcChargerLockoutSchedule4.Name = "cbAcChargerLockoutSchedule4"
        Me.cbAcChargerLockoutSchedule4.Size = New System.Drawing.Size(90, 21)
        Me.cbAcChargerLockoutSchedule4.TabIndex = 14
        'lblAcChargerLockoutSchedule4Day
        Me.lblAcChargerLockoutSchedule4Day.AutoSize = True
        Me.lblAcChargerLockoutSchedule4Day.Location = New System.Drawing.Point(8, 382)
        Me.lblAcChargerLockoutSchedule4Day.Name = "lblAcChargerLockoutSchedule4Day"
        Me.lblAcChargerLockoutSchedule4Day.Text = "AC Charger Lockout Schedule 4 Day"
        'cbAcChargerLockoutSchedule4Day
        Me.cbAcChargerLockoutSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbAcChargerLockoutSchedule4Day.Location = New System.Drawing.Point(282, 378)
        Me.cbAcChargerLockoutSchedule4Day.Name = "cbAcChargerLockoutSchedule4Day"
        Me.cbAcChargerLockoutSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbAcChargerLockoutSchedule4Day.TabIndex = 16
        'cbAcChargerLockoutScheduleMode
        Me.cbAcChargerLockoutScheduleMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcChargerLockoutScheduleMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAcChargerLockoutScheduleMode.Location = New System.Drawing.Point(282, 20)
        Me.cbAcChargerLockoutScheduleMode.Name = "cbAcChargerLockoutScheduleMode"
        Me.cbAcChargerLockoutScheduleMode.Size = New System.Drawing.Size(90, 21)
        Me.cbAcChargerLockoutScheduleMode.TabIndex = 17
        'lblAcChargerLockoutSchedule1StartTime
        Me.lblAcChargerLockoutSchedule1StartTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule1StartTime.Location = New System.Drawing.Point(8, 101)
        Me.lblAcChargerLockoutSchedule1StartTime.Name = "lblAcChargerLockoutSchedule1StartTime"
        Me.lblAcChargerLockoutSchedule1StartTime.Text = "AC Charger Lockout Schedule 1 Start Time"
        'dtpAcChargerLockoutSchedule1StartTime
        Me.dtpAcChargerLockoutSchedule1StartTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule1StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule1StartTime.Location = New System.Drawing.Point(282, 98)
        Me.dtpAcChargerLockoutSchedule1StartTime.Name = "dtpAcChargerLockoutSchedule1StartTime"
        Me.dtpAcChargerLockoutSchedule1StartTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule1StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule1StartTime.TabIndex = 19
        'lblAcChargerLockoutSchedule1StopTime
        Me.lblAcChargerLockoutSchedule1StopTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule1StopTime.Location = New System.Drawing.Point(8, 126)
        Me.lblAcChargerLockoutSchedule1StopTime.Name = "lblAcChargerLockoutSchedule1StopTime"
        Me.lblAcChargerLockoutSchedule1StopTime.Text = "AC Charger Lockout Schedule 1 Stop Time"
        'dtpAcChargerLockoutSchedule1StopTime
        Me.dtpAcChargerLockoutSchedule1StopTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule1StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule1StopTime.Location = New System.Drawing.Point(282, 123)
        Me.dtpAcChargerLockoutSchedule1StopTime.Name = "dtpAcChargerLockoutSchedule1StopTime"
        Me.dtpAcChargerLockoutSchedule1StopTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule1StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule1StopTime.TabIndex = 21
        'lblAcChargerLockoutSchedule2StartTime
        Me.lblAcChargerLockoutSchedule2StartTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule2StartTime.Location = New System.Drawing.Point(8, 203)
        Me.lblAcChargerLockoutSchedule2StartTime.Name = "lblAcChargerLockoutSchedule2StartTime"
        Me.lblAcChargerLockoutSchedule2StartTime.Text = "AC Charger Lockout Schedule 2 Start Time"
        'dtpAcChargerLockoutSchedule2StartTime
        Me.dtpAcChargerLockoutSchedule2StartTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule2StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule2StartTime.Location = New System.Drawing.Point(282, 200)
        Me.dtpAcChargerLockoutSchedule2StartTime.Name = "dtpAcChargerLockoutSchedule2StartTime"
        Me.dtpAcChargerLockoutSchedule2StartTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule2StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule2StartTime.TabIndex = 23
        'lblAcChargerLockoutSchedule2StopTime
        Me.lblAcChargerLockoutSchedule2StopTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule2StopTime.Location = New System.Drawing.Point(8, 228)
        Me.lblAcChargerLockoutSchedule2StopTime.Name = "lblAcChargerLockoutSchedule2StopTime"
        Me.lblAcChargerLockoutSchedule2StopTime.Text = "AC Charger Lockout Schedule 2 Stop Time"
        'dtpAcChargerLockoutSchedule2StopTime
        Me.dtpAcChargerLockoutSchedule2StopTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule2StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule2StopTime.Location = New System.Drawing.Point(282, 225)
        Me.dtpAcChargerLockoutSchedule2StopTime.Name = "dtpAcChargerLockoutSchedule2StopTime"
        Me.dtpAcChargerLockoutSchedule2StopTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule2StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule2StopTime.TabIndex = 25
        'lblAcChargerLockoutSchedule3StartTime
        Me.lblAcChargerLockoutSchedule3StartTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule3StartTime.Location = New System.Drawing.Point(8, 305)
        Me.lblAcChargerLockoutSchedule3StartTime.Name = "lblAcChargerLockoutSchedule3StartTime"
        Me.lblAcChargerLockoutSchedule3StartTime.Text = "AC Charger Lockout Schedule 3 Start Time"
        'dtpAcChargerLockoutSchedule3StartTime
        Me.dtpAcChargerLockoutSchedule3StartTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule3StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule3StartTime.Location = New System.Drawing.Point(282, 302)
        Me.dtpAcChargerLockoutSchedule3StartTime.Name = "dtpAcChargerLockoutSchedule3StartTime"
        Me.dtpAcChargerLockoutSchedule3StartTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule3StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule3StartTime.TabIndex = 27
        'lblAcChargerLockoutSchedule3StopTime
        Me.lblAcChargerLockoutSchedule3StopTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule3StopTime.Location = New System.Drawing.Point(8, 330)
        Me.lblAcChargerLockoutSchedule3StopTime.Name = "lblAcChargerLockoutSchedule3StopTime"
        Me.lblAcChargerLockoutSchedule3StopTime.Text = "AC Charger Lockout Schedule 3 Stop Time"
        'dtpAcChargerLockoutSchedule3StopTime
        Me.dtpAcChargerLockoutSchedule3StopTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule3StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule3StopTime.Location = New System.Drawing.Point(282, 327)
        Me.dtpAcChargerLockoutSchedule3StopTime.Name = "dtpAcChargerLockoutSchedule3StopTime"
        Me.dtpAcChargerLockoutSchedule3StopTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule3StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule3StopTime.TabIndex = 29
        'lblAcChargerLockoutSchedule4StartTime
        Me.lblAcChargerLockoutSchedule4StartTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule4StartTime.Location = New System.Drawing.Point(8, 407)
        Me.lblAcChargerLockoutSchedule4StartTime.Name = "lblAcChargerLockoutSchedule4StartTime"
        Me.lblAcChargerLockoutSchedule4StartTime.Text = "AC Charger Lockout Schedule 4 Start Time"
        'dtpAcChargerLockoutSchedule4StartTime
        Me.dtpAcChargerLockoutSchedule4StartTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule4StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule4StartTime.Location = New System.Drawing.Point(282, 404)
        Me.dtpAcChargerLockoutSchedule4StartTime.Name = "dtpAcChargerLockoutSchedule4StartTime"
        Me.dtpAcChargerLockoutSchedule4StartTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule4StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule4StartTime.TabIndex = 31
        'lblAcChargerLockoutSchedule4StopTime
        Me.lblAcChargerLockoutSchedule4StopTime.AutoSize = True
        Me.lblAcChargerLockoutSchedule4StopTime.Location = New System.Drawing.Point(8, 432)
        Me.lblAcChargerLockoutSchedule4StopTime.Name = "lblAcChargerLockoutSchedule4StopTime"
        Me.lblAcChargerLockoutSchedule4StopTime.Text = "AC Charger Lockout Schedule 4 Stop Time"
        'dtpAcChargerLockoutSchedule4StopTime
        Me.dtpAcChargerLockoutSchedule4StopTime.CustomFormat = "HH:mm"
        Me.dtpAcChargerLockoutSchedule4StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAcChargerLockoutSchedule4StopTime.Location = New System.Drawing.Point(282, 429)
        Me.dtpAcChargerLockoutSchedule4StopTime.Name = "dtpAcChargerLockoutSchedule4StopTime"
        Me.dtpAcChargerLockoutSchedule4StopTime.ShowUpDown = True
        Me.dtpAcChargerLockoutSchedule4StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpAcChargerLockoutSchedule4StopTime.TabIndex = 33
        'gbACExportPowerLimit
        Me.gbACExportPowerLimit.Controls.Add(Me.lblExportCapacityLimitEnable)
        Me.gbACExportPowerLimit.Controls.Add(Me.cbExportCapacityLimitEnable)
        Me.gbACExportPowerLimit.Controls.Add(Me.cbExportCapacityLimitPowerUnits)
        Me.gbACExportPowerLimit.Controls.Add(Me.lblExportCapacityLimitPowerRange)
        Me.gbACExportPowerLimit.Controls.Add(Me.lblExportCapacityLimitPower)
        Me.gbACExportPowerLimit.Controls.Add(Me.nudExportCapacityLimitPower)
        Me.gbACExportPowerLimit.Location = New System.Drawing.Point(444, 340)
        Me.gbACExportPowerLimit.Name = "gbACExportPowerLimit"
        Me.gbACExportPowerLimit.Size = New System.Drawing.Size(505, 75)
        Me.gbACExportPowerLimit.TabIndex = 3
        Me.gbACExportPowerLimit.Text = "AC Export Power Limit"
        'lblExportCapacityLimitEnable
        Me.lblExportCapacityLimitEnable.AutoSize = True
        Me.lblExportCapacityLimitEnable.Location = New System.Drawing.Point(8, 24)
        Me.lblExportCapacityLimitEnable.Name = "lblExportCapacityLimitEnable"
        Me.lblExportCapacityLimitEnable.Text = "Export Capacity Limit Enable"
        'cbExportCapacityLimitEnable
        Me.cbExportCapacityLimitEnable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExportCapacityLimitEnable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbExportCapacityLimitEnable.Location = New System.Drawing.Point(203, 20)
        Me.cbExportCapacityLimitEnable.Name = "cbExportCapacityLimitEnable"
        Me.cbExportCapacityLimitEnable.Size = New System.Drawing.Size(90, 21)
        Me.cbExportCapacityLimitEnable.TabIndex = 1
        'cbExportCapacityLimitPowerUnits
        Me.cbExportCapacityLimitPowerUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExportCapacityLimitPowerUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbExportCapacityLimitPowerUnits.Location = New System.Drawing.Point(284, 46)
        Me.cbExportCapacityLimitPowerUnits.Name = "cbExportCapacityLimitPowerUnits"
        Me.cbExportCapacityLimitPowerUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbExportCapacityLimitPowerUnits.TabIndex = 2
        'lblExportCapacityLimitPowerRange
        Me.lblExportCapacityLimitPowerRange.AutoSize = True
        Me.lblExportCapacityLimitPowerRange.Location = New System.Drawing.Point(380, 50)
        Me.lblExportCapacityLimitPowerRange.Name = "lblExportCapacityLimitPowerRange"
        Me.lblExportCapacityLimitPowerRange.Text = "[0.0 - 1000.0 kW]"
        'lblExportCapacityLimitPower
        Me.lblExportCapacityLimitPower.AutoSize = True
        Me.lblExportCapacityLimitPower.Location = New System.Drawing.Point(8, 50)
        Me.lblExportCapacityLimitPower.Name = "lblExportCapacityLimitPower"
        Me.lblExportCapacityLimitPower.Text = "Export Capacity Limit Power"
        'nudExportCapacityLimitPower
        Me.nudExportCapacityLimitPower.DecimalPlaces = 1
        Me.nudExportCapacityLimitPower.Increment = 0.1D
        Me.nudExportCapacityLimitPower.Location = New System.Drawing.Point(203, 46)
        Me.nudExportCapacityLimitPower.Maximum = 1000D
        Me.nudExportCapacityLimitPower.Name = "nudExportCapacityLimitPower"
        Me.nudExportCapacityLimitPower.Size = New System.Drawing.Size(75, 20)
        Me.nudExportCapacityLimitPower.TabIndex = 5
        'gbAcceptableRange
        Me.gbAcceptableRange.Controls.Add(Me.tbAlternativeACFreqMax)
        Me.gbAcceptableRange.Controls.Add(Me.tbAlternativeACFreqMin)
        Me.gbAcceptableRange.Controls.Add(Me.nudAlternativeACFreqMax)
        Me.gbAcceptableRange.Controls.Add(Me.nudAlternativeACFreqMin)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACFreqMax)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACFreqMin)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACFreqMaxRange)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACFreqMinRange)
        Me.gbAcceptableRange.Controls.Add(Me.tbAlternativeACVMax)
        Me.gbAcceptableRange.Controls.Add(Me.tbAlternativeACVMin)
        Me.gbAcceptableRange.Controls.Add(Me.nudAlternativeACVMax)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACVMax)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACVMin)
        Me.gbAcceptableRange.Controls.Add(Me.nudAlternativeACVMin)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACVMaxRange)
        Me.gbAcceptableRange.Controls.Add(Me.lblAlternativeACVMinRange)
        Me.gbAcceptableRange.Controls.Add(Me.tbACVMin)
        Me.gbAcceptableRange.Controls.Add(Me.nudResyncDelay)
        Me.gbAcceptableRange.Controls.Add(Me.lblResyncDelay)
        Me.gbAcceptableRange.Controls.Add(Me.lblResyncDelayRange)
        Me.gbAcceptableRange.Controls.Add(Me.lblSourceRmsVoltage10MinDisconnectTrip)
        Me.gbAcceptableRange.Controls.Add(Me.lblSourceRmsVoltage10MinDisconnectTripRange)
        Me.gbAcceptableRange.Controls.Add(Me.nudSourceRmsVoltage10MinDisconnectTrip)
        Me.gbAcceptableRange.Controls.Add(Me.nudACFreqMax)
        Me.gbAcceptableRange.Controls.Add(Me.nudACFreqMin)
        Me.gbAcceptableRange.Controls.Add(Me.nudACVMax)
        Me.gbAcceptableRange.Controls.Add(Me.lblACFreqMax)
        Me.gbAcceptableRange.Controls.Add(Me.lblACVMax)
        Me.gbAcceptableRange.Controls.Add(Me.lblACFreqMin)
        Me.gbAcceptableRange.Controls.Add(Me.lblACVMin)
        Me.gbAcceptableRange.Controls.Add(Me.nudACVMin)
        Me.gbAcceptableRange.Controls.Add(Me.Label326)
        Me.gbAcceptableRange.Controls.Add(Me.Label328)
        Me.gbAcceptableRange.Controls.Add(Me.Label330)
        Me.gbAcceptableRange.Controls.Add(Me.lblACVMinRange)
        Me.gbAcceptableRange.Controls.Add(Me.tbACFreqMax)
        Me.gbAcceptableRange.Controls.Add(Me.tbACFreqMin)
        Me.gbAcceptableRange.Controls.Add(Me.tbACVMax)
        Me.gbAcceptableRange.Location = New System.Drawing.Point(3, 803)
        Me.gbAcceptableRange.Name = "gbAcceptableRange"
        Me.gbAcceptableRange.Size = New System.Drawing.Size(558, 273)
        Me.gbAcceptableRange.TabIndex = 4
        Me.gbAcceptableRange.Text = "Acceptable Range"
        'tbAlternativeACFreqMax
        Me.tbAlternativeACFreqMax.Location = New System.Drawing.Point(370, 20)
        Me.tbAlternativeACFreqMax.Name = "tbAlternativeACFreqMax"
        Me.tbAlternativeACFreqMax.Size = New System.Drawing.Size(90, 20)
        Me.tbAlternativeACFreqMax.TabIndex = 0
        'tbAlternativeACFreqMin
        Me.tbAlternativeACFreqMin.Location = New System.Drawing.Point(370, 45)
        Me.tbAlternativeACFreqMin.Name = "tbAlternativeACFreqMin"
        Me.tbAlternativeACFreqMin.Size = New System.Drawing.Size(90, 20)
        Me.tbAlternativeACFreqMin.TabIndex = 1
        'nudAlternativeACFreqMax
        Me.nudAlternativeACFreqMax.Location = New System.Drawing.Point(289, 20)
        Me.nudAlternativeACFreqMax.Maximum = 20D
        Me.nudAlternativeACFreqMax.Name = "nudAlternativeACFreqMax"
        Me.nudAlternativeACFreqMax.Size = New System.Drawing.Size(75, 20)
        Me.nudAlternativeACFreqMax.TabIndex = 2
        'nudAlternativeACFreqMin
        Me.nudAlternativeACFreqMin.Location = New System.Drawing.Point(289, 45)
        Me.nudAlternativeACFreqMin.Maximum = 0D
        Me.nudAlternativeACFreqMin.Minimum = -20D
        Me.nudAlternativeACFreqMin.Name = "nudAlternativeACFreqMin"
        Me.nudAlternativeACFreqMin.Size = New System.Drawing.Size(75, 20)
        Me.nudAlternativeACFreqMin.TabIndex = 3
        'lblAlternativeACFreqMax
        Me.lblAlternativeACFreqMax.AutoSize = True
        Me.lblAlternativeACFreqMax.Location = New System.Drawing.Point(8, 23)
        Me.lblAlternativeACFreqMax.Name = "lblAlternativeACFreqMax"
        Me.lblAlternativeACFreqMax.Text = "Alternative AC Freq Max"
        'lblAlternativeACFreqMin
        Me.lblAlternativeACFreqMin.AutoSize = True
        Me.lblAlternativeACFreqMin.Location = New System.Drawing.Point(8, 48)
        Me.lblAlternativeACFreqMin.Name = "lblAlternativeACFreqMin"
        Me.lblAlternativeACFreqMin.Text = "Alternative AC Freq Min"
        'lblAlternativeACFreqMaxRange
        Me.lblAlternativeACFreqMaxRange.AutoSize = True
        Me.lblAlternativeACFreqMaxRange.Location = New System.Drawing.Point(466, 23)
        Me.lblAlternativeACFreqMaxRange.Name = "lblAlternativeACFreqMaxRange"
        Me.lblAlternativeACFreqMaxRange.Text = "[0 - 20 %]"
        'lblAlternativeACFreqMinRange
        Me.lblAlternativeACFreqMinRange.AutoSize = True
        Me.lblAlternativeACFreqMinRange.Location = New System.Drawing.Point(466, 48)
        Me.lblAlternativeACFreqMinRange.Name = "lblAlternativeACFreqMinRange"
        Me.lblAlternativeACFreqMinRange.Text = "[-20 - 0 %]"
        'tbAlternativeACVMax
        Me.tbAlternativeACVMax.Location = New System.Drawing.Point(370, 70)
        Me.tbAlternativeACVMax.Name = "tbAlternativeACVMax"
        Me.tbAlternativeACVMax.Size = New System.Drawing.Size(90, 20)
        Me.tbAlternativeACVMax.TabIndex = 8
        'tbAlternativeACVMin
        Me.tbAlternativeACVMin.Location = New System.Drawing.Point(370, 95)
        Me.tbAlternativeACVMin.Name = "tbAlternativeACVMin"
        Me.tbAlternativeACVMin.Size = New System.Drawing.Size(90, 20)
        Me.tbAlternativeACVMin.TabIndex = 9
        'nudAlternativeACVMax
        Me.nudAlternativeACVMax.Location = New System.Drawing.Point(289, 70)
        Me.nudAlternativeACVMax.Maximum = 50D
        Me.nudAlternativeACVMax.Name = "nudAlternativeACVMax"
        Me.nudAlternativeACVMax.Size = New System.Drawing.Size(75, 20)
        Me.nudAlternativeACVMax.TabIndex = 10
        'lblAlternativeACVMax
        Me.lblAlternativeACVMax.AutoSize = True
        Me.lblAlternativeACVMax.Location = New System.Drawing.Point(8, 73)
        Me.lblAlternativeACVMax.Name = "lblAlternativeACVMax"
        Me.lblAlternativeACVMax.Text = "Alternative ACV Max"
        'lblAlternativeACVMin
        Me.lblAlternativeACVMin.AutoSize = True
        Me.lblAlternativeACVMin.Location = New System.Drawing.Point(8, 98)
        Me.lblAlternativeACVMin.Name = "lblAlternativeACVMin"
        Me.lblAlternativeACVMin.Text = "Alternative ACV Min"
        'nudAlternativeACVMin
        Me.nudAlternativeACVMin.Location = New System.Drawing.Point(289, 95)
        Me.nudAlternativeACVMin.Maximum = -1D
        Me.nudAlternativeACVMin.Minimum = -25D
        Me.nudAlternativeACVMin.Name = "nudAlternativeACVMin"
        Me.nudAlternativeACVMin.Size = New System.Drawing.Size(75, 20)
        Me.nudAlternativeACVMin.TabIndex = 13
        'lblAlternativeACVMaxRange
        Me.lblAlternativeACVMaxRange.AutoSize = True
        Me.lblAlternativeACVMaxRange.Location = New System.Drawing.Point(466, 73)
        Me.lblAlternativeACVMaxRange.Name = "lblAlternativeACVMaxRange"
        Me.lblAlternativeACVMaxRange.Text = "[0 - 50 %]"
        'lblAlternativeACVMinRange
        Me.lblAlternativeACVMinRange.AutoSize = True
        Me.lblAlternativeACVMinRange.Location = New System.Drawing.Point(466, 98)
        Me.lblAlternativeACVMinRange.Name = "lblAlternativeACVMinRange"
        Me.lblAlternativeACVMinRange.Text = "[-25 - -1 %]"
        'tbACVMin
        Me.tbACVMin.Location = New System.Drawing.Point(370, 120)
        Me.tbACVMin.Name = "tbACVMin"
        Me.tbACVMin.Size = New System.Drawing.Size(90, 20)
        Me.tbACVMin.TabIndex = 16
        'nudResyncDelay
        Me.nudResyncDelay.Location = New System.Drawing.Point(289, 145)
        Me.nudResyncDelay.Maximum = 600D
        Me.nudResyncDelay.Minimum = 1D
        Me.nudResyncDelay.Name = "nudResyncDelay"
        Me.nudResyncDelay.Size = New System.Drawing.Size(75, 20)
        Me.nudResyncDelay.TabIndex = 17
        'lblResyncDelay
        Me.lblResyncDelay.AutoSize = True
        Me.lblResyncDelay.Location = New System.Drawing.Point(8, 148)
        Me.lblResyncDelay.Name = "lblResyncDelay"
        Me.lblResyncDelay.Text = "Resync Delay"
        'lblResyncDelayRange
        Me.lblResyncDelayRange.AutoSize = True
        Me.lblResyncDelayRange.Location = New System.Drawing.Point(370, 148)
        Me.lblResyncDelayRange.Name = "lblResyncDelayRange"
        Me.lblResyncDelayRange.Text = "[1 - 600 s]"
        'lblSourceRmsVoltage10MinDisconnectTrip
        Me.lblSourceRmsVoltage10MinDisconnectTrip.AutoSize = True
        Me.lblSourceRmsVoltage10MinDisconnectTrip.Location = New System.Drawing.Point(8, 173)
        Me.lblSourceRmsVoltage10MinDisconnectTrip.Name = "lblSourceRmsVoltage10MinDisconnectTrip"
        Me.lblSourceRmsVoltage10MinDisconnectTrip.Text = "Source RMS Voltage 10 Min Disconnect Trip"
        'lblSourceRmsVoltage10MinDisconnectTripRange
        Me.lblSourceRmsVoltage10MinDisconnectTripRange.AutoSize = True
        Me.lblSourceRmsVoltage10MinDisconnectTripRange.Location = New System.Drawing.Point(370, 173)
        Me.lblSourceRmsVoltage10MinDisconnectTripRange.Name = "lblSourceRmsVoltage10MinDisconnectTripRange"
        Me.lblSourceRmsVoltage10MinDisconnectTripRange.Text = "[0.0 - 300.0 V]"
        'nudSourceRmsVoltage10MinDisconnectTrip
        Me.nudSourceRmsVoltage10MinDisconnectTrip.DecimalPlaces = 1
        Me.nudSourceRmsVoltage10MinDisconnectTrip.Increment = 0.1D
        Me.nudSourceRmsVoltage10MinDisconnectTrip.Location = New System.Drawing.Point(289, 170)
        Me.nudSourceRmsVoltage10MinDisconnectTrip.Maximum = 300D
        Me.nudSourceRmsVoltage10MinDisconnectTrip.Name = "nudSourceRmsVoltage10MinDisconnectTrip"
        Me.nudSourceRmsVoltage10MinDisconnectTrip.Size = New System.Drawing.Size(75, 20)
        Me.nudSourceRmsVoltage10MinDisconnectTrip.TabIndex = 22
        'nudACFreqMax
        Me.nudACFreqMax.Location = New System.Drawing.Point(289, 195)
        Me.nudACFreqMax.Maximum = 20D
        Me.nudACFreqMax.Name = "nudACFreqMax"
        Me.nudACFreqMax.Size = New System.Drawing.Size(75, 20)
        Me.nudACFreqMax.TabIndex = 23
        'nudACFreqMin
        Me.nudACFreqMin.Location = New System.Drawing.Point(289, 220)
        Me.nudACFreqMin.Maximum = 0D
        Me.nudACFreqMin.Minimum = -20D
        Me.nudACFreqMin.Name = "nudACFreqMin"
        Me.nudACFreqMin.Size = New System.Drawing.Size(75, 20)
        Me.nudACFreqMin.TabIndex = 24
        'nudACVMax
        Me.nudACVMax.Location = New System.Drawing.Point(289, 245)
        Me.nudACVMax.Maximum = 50D
        Me.nudACVMax.Name = "nudACVMax"
        Me.nudACVMax.Size = New System.Drawing.Size(75, 20)
        Me.nudACVMax.TabIndex = 25
        'lblACFreqMax
        Me.lblACFreqMax.AutoSize = True
        Me.lblACFreqMax.Location = New System.Drawing.Point(8, 198)
        Me.lblACFreqMax.Name = "lblACFreqMax"
        Me.lblACFreqMax.Text = "AC Freq Max"
        'lblACVMax
        Me.lblACVMax.AutoSize = True
        Me.lblACVMax.Location = New System.Drawing.Point(8, 248)
        Me.lblACVMax.Name = "lblACVMax"
        Me.lblACVMax.Text = "ACV Max"
        'lblACFreqMin
        Me.lblACFreqMin.AutoSize = True
        Me.lblACFreqMin.Location = New System.Drawing.Point(8, 223)
        Me.lblACFreqMin.Name = "lblACFreqMin"
        Me.lblACFreqMin.Text = "AC Freq Min"
        'lblACVMin
        Me.lblACVMin.AutoSize = True
        Me.lblACVMin.Location = New System.Drawing.Point(8, 123)
        Me.lblACVMin.Name = "lblACVMin"
        Me.lblACVMin.Text = "ACV Min"
        'nudACVMin
        Me.nudACVMin.Location = New System.Drawing.Point(289, 120)
        Me.nudACVMin.Maximum = -1D
        Me.nudACVMin.Minimum = -25D
        Me.nudACVMin.Name = "nudACVMin"
        Me.nudACVMin.Size = New System.Drawing.Size(75, 20)
        Me.nudACVMin.TabIndex = 30
        'Label326
        Me.Label326.AutoSize = True
        Me.Label326.Location = New System.Drawing.Point(3, 3)
        Me.Label326.Name = "Label326"
        Me.Label326.Visible = False
        'Label328
        Me.Label328.AutoSize = True
        Me.Label328.Location = New System.Drawing.Point(3, 3)
        Me.Label328.Name = "Label328"
        Me.Label328.Visible = False
        'Label330
        Me.Label330.AutoSize = True
        Me.Label330.Location = New System.Drawing.Point(3, 3)
        Me.Label330.Name = "Label330"
        Me.Label330.Visible = False
        'lblACVMinRange
        Me.lblACVMinRange.AutoSize = True
        Me.lblACVMinRange.Location = New System.Drawing.Point(466, 123)
        Me.lblACVMinRange.Name = "lblACVMinRange"
        Me.lblACVMinRange.Text = "[-25 - -1 %]"
        'tbACFreqMax
        Me.tbACFreqMax.Location = New System.Drawing.Point(370, 195)
        Me.tbACFreqMax.Name = "tbACFreqMax"
        Me.tbACFreqMax.Size = New System.Drawing.Size(90, 20)
        Me.tbACFreqMax.TabIndex = 35
        'tbACFreqMin
        Me.tbACFreqMin.Location = New System.Drawing.Point(370, 220)
        Me.tbACFreqMin.Name = "tbACFreqMin"
        Me.tbACFreqMin.Size = New System.Drawing.Size(90, 20)
        Me.tbACFreqMin.TabIndex = 36
        'tbACVMax
        Me.tbACVMax.Location = New System.Drawing.Point(370, 245)
        Me.tbACVMax.Name = "tbACVMax"
        Me.tbACVMax.Size = New System.Drawing.Size(90, 20)
        Me.tbACVMax.TabIndex = 37
        'gbDisableSourcePretrip
        Me.gbDisableSourcePretrip.Controls.Add(Me.lblDisableSourcePreTrip)
        Me.gbDisableSourcePretrip.Controls.Add(Me.cbDisableSourcePreTrip)
        Me.gbDisableSourcePretrip.Location = New System.Drawing.Point(561, 421)
        Me.gbDisableSourcePretrip.Name = "gbDisableSourcePretrip"
        Me.gbDisableSourcePretrip.Size = New System.Drawing.Size(268, 49)
        Me.gbDisableSourcePretrip.TabIndex = 5
        Me.gbDisableSourcePretrip.Text = "Disable Source Pretrip"
        'lblDisableSourcePreTrip
        Me.lblDisableSourcePreTrip.AutoSize = True
        Me.lblDisableSourcePreTrip.Location = New System.Drawing.Point(8, 24)
        Me.lblDisableSourcePreTrip.Name = "lblDisableSourcePreTrip"
        Me.lblDisableSourcePreTrip.Text = "Disable Source Pre Trip"
        'cbDisableSourcePreTrip
        Me.cbDisableSourcePreTrip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDisableSourcePreTrip.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbDisableSourcePreTrip.Location = New System.Drawing.Point(170, 20)
        Me.cbDisableSourcePreTrip.Name = "cbDisableSourcePreTrip"
        Me.cbDisableSourcePreTrip.Size = New System.Drawing.Size(90, 21)
        Me.cbDisableSourcePreTrip.TabIndex = 1
        'lblACInputChargeAlert
        Me.lblACInputChargeAlert.AutoSize = True
        Me.lblACInputChargeAlert.Location = New System.Drawing.Point(3, 6)
        Me.lblACInputChargeAlert.Name = "lblACInputChargeAlert"
        Me.lblACInputChargeAlert.Text = "AC Input Charge Alert"
        'nudACInputChargeAlert
        Me.nudACInputChargeAlert.Location = New System.Drawing.Point(152, 3)
        Me.nudACInputChargeAlert.Maximum = 1000D
        Me.nudACInputChargeAlert.Name = "nudACInputChargeAlert"
        Me.nudACInputChargeAlert.Size = New System.Drawing.Size(75, 20)
        Me.nudACInputChargeAlert.TabIndex = 7
        'gbPower
        Me.gbPower.Controls.Add(Me.cbAlternateMaxPowerUnits)
        Me.gbPower.Controls.Add(Me.nudAlternateMaxPower)
        Me.gbPower.Controls.Add(Me.lblAlternateMaxPower)
        Me.gbPower.Controls.Add(Me.lblAlternateMaxPowerRange)
        Me.gbPower.Location = New System.Drawing.Point(3, 1082)
        Me.gbPower.Name = "gbPower"
        Me.gbPower.Size = New System.Drawing.Size(446, 49)
        Me.gbPower.TabIndex = 8
        Me.gbPower.Text = "Power"
        'cbAlternateMaxPowerUnits
        Me.cbAlternateMaxPowerUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAlternateMaxPowerUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbAlternateMaxPowerUnits.Location = New System.Drawing.Point(225, 20)
        Me.cbAlternateMaxPowerUnits.Name = "cbAlternateMaxPowerUnits"
        Me.cbAlternateMaxPowerUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbAlternateMaxPowerUnits.TabIndex = 0
        'nudAlternateMaxPower
        Me.nudAlternateMaxPower.DecimalPlaces = 1
        Me.nudAlternateMaxPower.Increment = 0.1D
        Me.nudAlternateMaxPower.Location = New System.Drawing.Point(144, 20)
        Me.nudAlternateMaxPower.Maximum = 1000D
        Me.nudAlternateMaxPower.Name = "nudAlternateMaxPower"
        Me.nudAlternateMaxPower.Size = New System.Drawing.Size(75, 20)
        Me.nudAlternateMaxPower.TabIndex = 1
        'lblAlternateMaxPower
        Me.lblAlternateMaxPower.AutoSize = True
        Me.lblAlternateMaxPower.Location = New System.Drawing.Point(8, 24)
        Me.lblAlternateMaxPower.Name = "lblAlternateMaxPower"
        Me.lblAlternateMaxPower.Text = "Alternate Max Power"
        'lblAlternateMaxPowerRange
        Me.lblAlternateMaxPowerRange.AutoSize = True
        Me.lblAlternateMaxPowerRange.Location = New System.Drawing.Point(321, 24)
        Me.lblAlternateMaxPowerRange.Name = "lblAlternateMaxPowerRange"
        Me.lblAlternateMaxPowerRange.Text = "[0.0 - 1000.0 kW]"
        'gbACInputLockout
        Me.gbACInputLockout.Controls.Add(Me.cbACInputLockout)
        Me.gbACInputLockout.Controls.Add(Me.dtpACInputStartTime)
        Me.gbACInputLockout.Controls.Add(Me.dtpACInputStopTime)
        Me.gbACInputLockout.Controls.Add(Me.lblACInputLockout)
        Me.gbACInputLockout.Controls.Add(Me.lblACInputStopTime)
        Me.gbACInputLockout.Controls.Add(Me.lblACInputStartTime)
        Me.gbACInputLockout.Controls.Add(Me.Label321)
        Me.gbACInputLockout.Controls.Add(Me.Label322)
        Me.gbACInputLockout.Location = New System.Drawing.Point(561, 476)
        Me.gbACInputLockout.Name = "gbACInputLockout"
        Me.gbACInputLockout.Size = New System.Drawing.Size(242, 99)
        Me.gbACInputLockout.TabIndex = 9
        Me.gbACInputLockout.Text = "AC Input Lockout"
        'cbACInputLockout
        Me.cbACInputLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbACInputLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbACInputLockout.Location = New System.Drawing.Point(144, 20)
        Me.cbACInputLockout.Name = "cbACInputLockout"
        Me.cbACInputLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbACInputLockout.TabIndex = 0
        'dtpACInputStartTime
        Me.dtpACInputStartTime.CustomFormat = "HH:mm"
        Me.dtpACInputStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpACInputStartTime.Location = New System.Drawing.Point(144, 46)
        Me.dtpACInputStartTime.Name = "dtpACInputStartTime"
        Me.dtpACInputStartTime.ShowUpDown = True
        Me.dtpACInputStartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpACInputStartTime.TabIndex = 1
        'dtpACInputStopTime
        Me.dtpACInputStopTime.CustomFormat = "HH:mm"
        Me.dtpACInputStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpACInputStopTime.Location = New System.Drawing.Point(144, 71)
        Me.dtpACInputStopTime.Name = "dtpACInputStopTime"
        Me.dtpACInputStopTime.ShowUpDown = True
        Me.dtpACInputStopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpACInputStopTime.TabIndex = 2
        'lblACInputLockout
        Me.lblACInputLockout.AutoSize = True
        Me.lblACInputLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblACInputLockout.Name = "lblACInputLockout"
        Me.lblACInputLockout.Text = "AC Input Lockout"
        'lblACInputStopTime
        Me.lblACInputStopTime.AutoSize = True
        Me.lblACInputStopTime.Location = New System.Drawing.Point(8, 74)
        Me.lblACInputStopTime.Name = "lblACInputStopTime"
        Me.lblACInputStopTime.Text = "AC Input Stop Time"
        'lblACInputStartTime
        Me.lblACInputStartTime.AutoSize = True
        Me.lblACInputStartTime.Location = New System.Drawing.Point(8, 49)
        Me.lblACInputStartTime.Name = "lblACInputStartTime"
        Me.lblACInputStartTime.Text = "AC Input Start Time"
        'Label321
        Me.Label321.AutoSize = True
        Me.Label321.Location = New System.Drawing.Point(3, 3)
        Me.Label321.Name = "Label321"
        Me.Label321.Visible = False
        'Label322
        Me.Label322.AutoSize = True
        Me.Label322.Location = New System.Drawing.Point(3, 3)
        Me.Label322.Name = "Label322"
        Me.Label322.Visible = False
        Me.gbACInputLockout.ResumeLayout(False)
        Me.gbACInputLockout.PerformLayout()
        Me.gbPower.ResumeLayout(False)
        Me.gbPower.PerformLayout()
        Me.gbDisableSourcePretrip.ResumeLayout(False)
        Me.gbDisableSourcePretrip.PerformLayout()
        Me.gbAcceptableRange.ResumeLayout(False)
        Me.gbAcceptableRange.PerformLayout()
        Me.gbACExportPowerLimit.ResumeLayout(False)
        Me.gbACExportPowerLimit.PerformLayout()
        Me.gbAcChargerLockoutSchedule.ResumeLayout(False)
        Me.gbAcChargerLockoutSchedule.PerformLayout()
        Me.gbGridCapacitySchedule.ResumeLayout(False)
        Me.gbGridCapacitySchedule.PerformLayout()
        Me.gbAcSourceLogging.ResumeLayout(False)
        Me.gbAcSourceLogging.PerformLayout()
        Me.panelACInput.ResumeLayout(False)
        Me.panelACInput.PerformLayout()
        Me.tabACInput.ResumeLayout(False)
        Me.tabACInput.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabGenAutoStart page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabGenAutoStart()
        Me.panelGenAutoStart = New System.Windows.Forms.Panel()
        Me.gbOnSOCRenewableAssist = New System.Windows.Forms.GroupBox()
        Me.lblSoCRenewAssistPeriod = New System.Windows.Forms.Label()
        Me.cbSoCRenewAssistPeriod = New SP_LINK.AntiScrollComboBox()
        Me.lblSoCRenewAssistPeriodStartTime = New System.Windows.Forms.Label()
        Me.dtpSoCRenewAssistPeriodStartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSoCRenewAssistPeriodStopTime = New System.Windows.Forms.Label()
        Me.dtpSoCRenewAssistPeriodStopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSoCRenewAssistPeriodStartSoC = New System.Windows.Forms.Label()
        Me.nudSoCRenewAssistPeriodStartSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSoCRenewAssistPeriodStopSoC = New System.Windows.Forms.Label()
        Me.nudSoCRenewAssistPeriodStopSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblLowSoCToStartGen = New System.Windows.Forms.Label()
        Me.nudLowSoCToStartGenStartSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblLowSoCToStartGenStopSoCRange = New System.Windows.Forms.Label()
        Me.lblLowSoCToStartGenStartSoCRange = New System.Windows.Forms.Label()
        Me.lblLowSoCToStartGenStopSoC = New System.Windows.Forms.Label()
        Me.lblLowSoCToStartGenStartSoC = New System.Windows.Forms.Label()
        Me.nudLowSoCToStartGenStopSoC = New System.Windows.Forms.NumericUpDown()
        Me.cbLowSoCToStartGen = New SP_LINK.AntiScrollComboBox()
        Me.lblLowBatteryToStartGenFullLoadRange = New System.Windows.Forms.Label()
        Me.lblLowBatteryToStartGenNoLoadRange = New System.Windows.Forms.Label()
        Me.lblLowBatteryToStartGenFullLoad = New System.Windows.Forms.Label()
        Me.nudLowBatteryToStartGenFullLoad = New System.Windows.Forms.NumericUpDown()
        Me.lblLowBatteryToStartGenNoLoad = New System.Windows.Forms.Label()
        Me.nudLowBatteryToStartGenNoLoad = New System.Windows.Forms.NumericUpDown()
        Me.gbOnSoCRenewablePreffered = New System.Windows.Forms.GroupBox()
        Me.cbSoCRenewPrefferedPeriod = New SP_LINK.AntiScrollComboBox()
        Me.dtpSoCRenewPrefferedPeriodStartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSoCRenewPrefferedPeriodStopTime = New System.Windows.Forms.DateTimePicker()
        Me.nudSoCRenewPrefferedPeriodStopSoC = New System.Windows.Forms.NumericUpDown()
        Me.nudSoCRenewPrefferedPeriodStartSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSoCRenewPrefferedPeriodStartSoCRange = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriodStartTimeRange = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriodStopTimeRange = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriodStopSoC = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriodStartSoC = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriod = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriodStopTime = New System.Windows.Forms.Label()
        Me.lblSoCRenewPrefferedPeriodStartTime = New System.Windows.Forms.Label()
        Me.gbOnSoCNightAssist = New System.Windows.Forms.GroupBox()
        Me.cbSoCNightAssistPeriod = New SP_LINK.AntiScrollComboBox()
        Me.dtpSoCNightAssistPeriodStartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSoCNightAssistPeriodStopTime = New System.Windows.Forms.DateTimePicker()
        Me.nudSoCNightAssistPeriodStartSoC = New System.Windows.Forms.NumericUpDown()
        Me.nudSoCNightAssistPeriodStopSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSoCNightAssistPeriodStartSoCRange = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStopSoCRange = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStartTimeRange = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStopTimeRange = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStartSoC = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStopSoC = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriod = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStopTime = New System.Windows.Forms.Label()
        Me.lblSoCNightAssistPeriodStartTime = New System.Windows.Forms.Label()
        Me.gbOnSoCNormal = New System.Windows.Forms.GroupBox()
        Me.nudNormalPeriodStopSoC = New System.Windows.Forms.NumericUpDown()
        Me.nudNormalPeriodStartSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblNormalPeriodStopSoCRange = New System.Windows.Forms.Label()
        Me.lblNormalPeriodStartSoCRange = New System.Windows.Forms.Label()
        Me.lblNormalPeriodStopSoC = New System.Windows.Forms.Label()
        Me.lblNormalPeriodStartSoC = New System.Windows.Forms.Label()
        Me.gbOnMidPoint = New System.Windows.Forms.GroupBox()
        Me.cbBattMidPointStartGenerator = New SP_LINK.AntiScrollComboBox()
        Me.lblBattMidPointStartGenerator = New System.Windows.Forms.Label()
        Me.gbOn15Min = New System.Windows.Forms.GroupBox()
        Me.lbl15MinAveBatteryPowerToStartGen = New System.Windows.Forms.Label()
        Me.cb15MinAveBatteryPowerToStartGen = New SP_LINK.AntiScrollComboBox()
        Me.nud15MinuteAverageBatteryToStartGenerator = New System.Windows.Forms.NumericUpDown()
        Me.Label235 = New System.Windows.Forms.Label()
        Me.lbl15MinuteAverageBatteryToStartGenerator = New System.Windows.Forms.Label()
        Me.gbOn5Min = New System.Windows.Forms.GroupBox()
        Me.lbl5MinAveBatteryPowerToStartGen = New System.Windows.Forms.Label()
        Me.cb5MinAveBatteryPowerToStartGen = New SP_LINK.AntiScrollComboBox()
        Me.nud5MinuteAverageBatteryToStartGenerator = New System.Windows.Forms.NumericUpDown()
        Me.Label224 = New System.Windows.Forms.Label()
        Me.lbl5MinuteAverageBatteryToStartGenerator = New System.Windows.Forms.Label()
        Me.NumericUpDown52 = New System.Windows.Forms.NumericUpDown()
        Me.tabGenAutoStart.SuspendLayout()
        Me.panelGenAutoStart.SuspendLayout()
        Me.gbOnSOCRenewableAssist.SuspendLayout()
        Me.gbOnSoCRenewablePreffered.SuspendLayout()
        Me.gbOnSoCNightAssist.SuspendLayout()
        Me.gbOnSoCNormal.SuspendLayout()
        Me.gbOnMidPoint.SuspendLayout()
        Me.gbOn15Min.SuspendLayout()
        Me.gbOn5Min.SuspendLayout()
        'tabGenAutoStart
        Me.tabGenAutoStart.Controls.Add(Me.panelGenAutoStart)
        Me.tabGenAutoStart.Location = New System.Drawing.Point(4, 22)
        Me.tabGenAutoStart.Name = "tabGenAutoStart"
        Me.tabGenAutoStart.Size = New System.Drawing.Size(970, 416)
        Me.tabGenAutoStart.Text = "Generator Auto Start"
        'panelGenAutoStart
        Me.panelGenAutoStart.AutoScroll = True
        Me.panelGenAutoStart.Controls.Add(Me.gbOnSOCRenewableAssist)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowSoCToStartGen)
        Me.panelGenAutoStart.Controls.Add(Me.nudLowSoCToStartGenStartSoC)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowSoCToStartGenStopSoCRange)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowSoCToStartGenStartSoCRange)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowSoCToStartGenStopSoC)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowSoCToStartGenStartSoC)
        Me.panelGenAutoStart.Controls.Add(Me.nudLowSoCToStartGenStopSoC)
        Me.panelGenAutoStart.Controls.Add(Me.cbLowSoCToStartGen)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowBatteryToStartGenFullLoadRange)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowBatteryToStartGenNoLoadRange)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowBatteryToStartGenFullLoad)
        Me.panelGenAutoStart.Controls.Add(Me.nudLowBatteryToStartGenFullLoad)
        Me.panelGenAutoStart.Controls.Add(Me.lblLowBatteryToStartGenNoLoad)
        Me.panelGenAutoStart.Controls.Add(Me.nudLowBatteryToStartGenNoLoad)
        Me.panelGenAutoStart.Controls.Add(Me.gbOnSoCRenewablePreffered)
        Me.panelGenAutoStart.Controls.Add(Me.gbOnSoCNightAssist)
        Me.panelGenAutoStart.Controls.Add(Me.gbOnSoCNormal)
        Me.panelGenAutoStart.Controls.Add(Me.gbOnMidPoint)
        Me.panelGenAutoStart.Controls.Add(Me.gbOn15Min)
        Me.panelGenAutoStart.Controls.Add(Me.gbOn5Min)
        Me.panelGenAutoStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelGenAutoStart.Location = New System.Drawing.Point(0, 0)
        Me.panelGenAutoStart.Name = "panelGenAutoStart"
        Me.panelGenAutoStart.Size = New System.Drawing.Size(970, 416)
        Me.panelGenAutoStart.TabIndex = 0
        'gbOnSOCRenewableAssist
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.lblSoCRenewAssistPeriod)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.cbSoCRenewAssistPeriod)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.lblSoCRenewAssistPeriodStartTime)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.dtpSoCRenewAssistPeriodStartTime)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.lblSoCRenewAssistPeriodStopTime)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.dtpSoCRenewAssistPeriodStopTime)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.lblSoCRenewAssistPeriodStartSoC)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.nudSoCRenewAssistPeriodStartSoC)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.lblSoCRenewAssistPeriodStopSoC)
        Me.gbOnSOCRenewableAssist.Controls.Add(Me.nudSoCRenewAssistPeriodStopSoC)
        Me.gbOnSOCRenewableAssist.Location = New System.Drawing.Point(422, 3)
        Me.gbOnSOCRenewableAssist.Name = "gbOnSOCRenewableAssist"
        Me.gbOnSOCRenewableAssist.Size = New System.Drawing.Size(341, 149)
        Me.gbOnSOCRenewableAssist.TabIndex = 0
        Me.gbOnSOCRenewableAssist.Text = "On SOC Renewable Assist"
        'lblSoCRenewAssistPeriod
        Me.lblSoCRenewAssistPeriod.AutoSize = True
        Me.lblSoCRenewAssistPeriod.Location = New System.Drawing.Point(8, 24)
        Me.lblSoCRenewAssistPeriod.Name = "lblSoCRenewAssistPeriod"
        Me.lblSoCRenewAssistPeriod.Text = "SoC Renew Assist Period"
        'cbSoCRenewAssistPeriod
        Me.cbSoCRenewAssistPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCRenewAssistPeriod.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSoCRenewAssistPeriod.Location = New System.Drawing.Point(243, 20)
        Me.cbSoCRenewAssistPeriod.Name = "cbSoCRenewAssistPeriod"
        Me.cbSoCRenewAssistPeriod.Size = New System.Drawing.Size(90, 21)
        Me.cbSoCRenewAssistPeriod.TabIndex = 1
        'lblSoCRenewAssistPeriodStartTime
        Me.lblSoCRenewAssistPeriodStartTime.AutoSize = True
        Me.lblSoCRenewAssistPeriodStartTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSoCRenewAssistPeriodStartTime.Name = "lblSoCRenewAssistPeriodStartTime"
        Me.lblSoCRenewAssistPeriodStartTime.Text = "SoC Renew Assist Period Start Time"
        'dtpSoCRenewAssistPeriodStartTime
        Me.dtpSoCRenewAssistPeriodStartTime.CustomFormat = "HH:mm"
        Me.dtpSoCRenewAssistPeriodStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSoCRenewAssistPeriodStartTime.Location = New System.Drawing.Point(243, 46)
        Me.dtpSoCRenewAssistPeriodStartTime.Name = "dtpSoCRenewAssistPeriodStartTime"
        Me.dtpSoCRenewAssistPeriodStartTime.ShowUpDown = True
        Me.dtpSoCRenewAssistPeriodStartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSoCRenewAssistPeriodStartTime.TabIndex = 3
        'lblSoCRenewAssistPeriodStopTime
        Me.lblSoCRenewAssistPeriodStopTime.AutoSize = True
        Me.lblSoCRenewAssistPeriodStopTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSoCRenewAssistPeriodStopTime.Name = "lblSoCRenewAssistPeriodStopTime"
        Me.lblSoCRenewAssistPeriodStopTime.Text = "SoC Renew Assist Period Stop Time"
        'dtpSoCRenewAssistPeriodStopTime
        Me.dtpSoCRenewAssistPeriodStopTime.CustomFormat = "HH:mm"
        Me.dtpSoCRenewAssistPeriodStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSoCRenewAssistPeriodStopTime.Location = New System.Drawing.Point(243, 71)
        Me.dtpSoCRenewAssistPeriodStopTime.Name = "dtpSoCRenewAssistPeriodStopTime"
        Me.dtpSoCRenewAssistPeriodStopTime.ShowUpDown = True
        Me.dtpSoCRenewAssistPeriodStopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSoCRenewAssistPeriodStopTime.TabIndex = 5
        'lblSoCRenewAssistPeriodStartSoC
        Me.lblSoCRenewAssistPeriodStartSoC.AutoSize = True
        Me.lblSoCRenewAssistPeriodStartSoC.Location = New System.Drawing.Point(8, 99)
        Me.lblSoCRenewAssistPeriodStartSoC.Name = "lblSoCRenewAssistPeriodStartSoC"
        Me.lblSoCRenewAssistPeriodStartSoC.Text = "SoC Renew Assist Period Start SoC"
        'nudSoCRenewAssistPeriodStartSoC
        Me.nudSoCRenewAssistPeriodStartSoC.Location = New System.Drawing.Point(243, 96)
        Me.nudSoCRenewAssistPeriodStartSoC.Name = "nudSoCRenewAssistPeriodStartSoC"
        Me.nudSoCRenewAssistPeriodStartSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSoCRenewAssistPeriodStartSoC.TabIndex = 7
        'lblSoCRenewAssistPeriodStopSoC
        Me.lblSoCRenewAssistPeriodStopSoC.AutoSize = True
        Me.lblSoCRenewAssistPeriodStopSoC.Location = New System.Drawing.Point(8, 124)
        Me.lblSoCRenewAssistPeriodStopSoC.Name = "lblSoCRenewAssistPeriodStopSoC"
        Me.lblSoCRenewAssistPeriodStopSoC.Text = "SoC Renew Assist Period Stop SoC"
        'nudSoCRenewAssistPeriodStopSoC
        Me.nudSoCRenewAssistPeriodStopSoC.Location = New System.Drawing.Point(243, 121)
        Me.nudSoCRenewAssistPeriodStopSoC.Name = "nudSoCRenewAssistPeriodStopSoC"
        Me.nudSoCRenewAssistPeriodStopSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSoCRenewAssistPeriodStopSoC.TabIndex = 9
        'lblLowSoCToStartGen
        Me.lblLowSoCToStartGen.AutoSize = True
        Me.lblLowSoCToStartGen.Location = New System.Drawing.Point(3, 7)
        Me.lblLowSoCToStartGen.Name = "lblLowSoCToStartGen"
        Me.lblLowSoCToStartGen.Text = "Low SoC To Start Gen"
        'nudLowSoCToStartGenStartSoC
        Me.nudLowSoCToStartGenStartSoC.Location = New System.Drawing.Point(238, 29)
        Me.nudLowSoCToStartGenStartSoC.Name = "nudLowSoCToStartGenStartSoC"
        Me.nudLowSoCToStartGenStartSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudLowSoCToStartGenStartSoC.TabIndex = 2
        'lblLowSoCToStartGenStopSoCRange
        Me.lblLowSoCToStartGenStopSoCRange.AutoSize = True
        Me.lblLowSoCToStartGenStopSoCRange.Location = New System.Drawing.Point(319, 57)
        Me.lblLowSoCToStartGenStopSoCRange.Name = "lblLowSoCToStartGenStopSoCRange"
        Me.lblLowSoCToStartGenStopSoCRange.Text = "[0 - 100 %]"
        'lblLowSoCToStartGenStartSoCRange
        Me.lblLowSoCToStartGenStartSoCRange.AutoSize = True
        Me.lblLowSoCToStartGenStartSoCRange.Location = New System.Drawing.Point(319, 32)
        Me.lblLowSoCToStartGenStartSoCRange.Name = "lblLowSoCToStartGenStartSoCRange"
        Me.lblLowSoCToStartGenStartSoCRange.Text = "[0 - 100 %]"
        'lblLowSoCToStartGenStopSoC
        Me.lblLowSoCToStartGenStopSoC.AutoSize = True
        Me.lblLowSoCToStartGenStopSoC.Location = New System.Drawing.Point(3, 57)
        Me.lblLowSoCToStartGenStopSoC.Name = "lblLowSoCToStartGenStopSoC"
        Me.lblLowSoCToStartGenStopSoC.Text = "Low SoC To Start Gen Stop SoC"
        'lblLowSoCToStartGenStartSoC
        Me.lblLowSoCToStartGenStartSoC.AutoSize = True
        Me.lblLowSoCToStartGenStartSoC.Location = New System.Drawing.Point(3, 32)
        Me.lblLowSoCToStartGenStartSoC.Name = "lblLowSoCToStartGenStartSoC"
        Me.lblLowSoCToStartGenStartSoC.Text = "Low SoC To Start Gen Start SoC"
        'nudLowSoCToStartGenStopSoC
        Me.nudLowSoCToStartGenStopSoC.Location = New System.Drawing.Point(238, 54)
        Me.nudLowSoCToStartGenStopSoC.Name = "nudLowSoCToStartGenStopSoC"
        Me.nudLowSoCToStartGenStopSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudLowSoCToStartGenStopSoC.TabIndex = 7
        'cbLowSoCToStartGen
        Me.cbLowSoCToStartGen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLowSoCToStartGen.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbLowSoCToStartGen.Location = New System.Drawing.Point(238, 3)
        Me.cbLowSoCToStartGen.Name = "cbLowSoCToStartGen"
        Me.cbLowSoCToStartGen.Size = New System.Drawing.Size(90, 21)
        Me.cbLowSoCToStartGen.TabIndex = 8
        'lblLowBatteryToStartGenFullLoadRange
        Me.lblLowBatteryToStartGenFullLoadRange.AutoSize = True
        Me.lblLowBatteryToStartGenFullLoadRange.Location = New System.Drawing.Point(319, 82)
        Me.lblLowBatteryToStartGenFullLoadRange.Name = "lblLowBatteryToStartGenFullLoadRange"
        Me.lblLowBatteryToStartGenFullLoadRange.Text = "[39.6 - 55.2 V]"
        'lblLowBatteryToStartGenNoLoadRange
        Me.lblLowBatteryToStartGenNoLoadRange.AutoSize = True
        Me.lblLowBatteryToStartGenNoLoadRange.Location = New System.Drawing.Point(319, 107)
        Me.lblLowBatteryToStartGenNoLoadRange.Name = "lblLowBatteryToStartGenNoLoadRange"
        Me.lblLowBatteryToStartGenNoLoadRange.Text = "[39.6 - 55.2 V]"
        'lblLowBatteryToStartGenFullLoad
        Me.lblLowBatteryToStartGenFullLoad.AutoSize = True
        Me.lblLowBatteryToStartGenFullLoad.Location = New System.Drawing.Point(3, 82)
        Me.lblLowBatteryToStartGenFullLoad.Name = "lblLowBatteryToStartGenFullLoad"
        Me.lblLowBatteryToStartGenFullLoad.Text = "Low Battery To Start Gen Full Load"
        'nudLowBatteryToStartGenFullLoad
        Me.nudLowBatteryToStartGenFullLoad.DecimalPlaces = 1
        Me.nudLowBatteryToStartGenFullLoad.Increment = 0.1D
        Me.nudLowBatteryToStartGenFullLoad.Location = New System.Drawing.Point(238, 79)
        Me.nudLowBatteryToStartGenFullLoad.Maximum = 55.2D
        Me.nudLowBatteryToStartGenFullLoad.Minimum = 39.6D
        Me.nudLowBatteryToStartGenFullLoad.Name = "nudLowBatteryToStartGenFullLoad"
        Me.nudLowBatteryToStartGenFullLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudLowBatteryToStartGenFullLoad.TabIndex = 12
        'lblLowBatteryToStartGenNoLoad
        Me.lblLowBatteryToStartGenNoLoad.AutoSize = True
        Me.lblLowBatteryToStartGenNoLoad.Location = New System.Drawing.Point(3, 107)
        Me.lblLowBatteryToStartGenNoLoad.Name = "lblLowBatteryToStartGenNoLoad"
        Me.lblLowBatteryToStartGenNoLoad.Text = "Low Battery To Start Gen No Load"
        'nudLowBatteryToStartGenNoLoad
        Me.nudLowBatteryToStartGenNoLoad.DecimalPlaces = 1
        Me.nudLowBatteryToStartGenNoLoad.Increment = 0.1D
        Me.nudLowBatteryToStartGenNoLoad.Location = New System.Drawing.Point(238, 104)
        Me.nudLowBatteryToStartGenNoLoad.Maximum = 55.2D
        Me.nudLowBatteryToStartGenNoLoad.Minimum = 39.6D
        Me.nudLowBatteryToStartGenNoLoad.Name = "nudLowBatteryToStartGenNoLoad"
        Me.nudLowBatteryToStartGenNoLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudLowBatteryToStartGenNoLoad.TabIndex = 14
        'gbOnSoCRenewablePreffered
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.cbSoCRenewPrefferedPeriod)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.dtpSoCRenewPrefferedPeriodStartTime)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.dtpSoCRenewPrefferedPeriodStopTime)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.nudSoCRenewPrefferedPeriodStopSoC)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.nudSoCRenewPrefferedPeriodStartSoC)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStartSoCRange)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStartTimeRange)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStopTimeRange)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStopSoC)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStartSoC)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriod)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStopTime)
        Me.gbOnSoCRenewablePreffered.Controls.Add(Me.lblSoCRenewPrefferedPeriodStartTime)
        Me.gbOnSoCRenewablePreffered.Location = New System.Drawing.Point(3, 158)
        Me.gbOnSoCRenewablePreffered.Name = "gbOnSoCRenewablePreffered"
        Me.gbOnSoCRenewablePreffered.Size = New System.Drawing.Size(450, 149)
        Me.gbOnSoCRenewablePreffered.TabIndex = 15
        Me.gbOnSoCRenewablePreffered.Text = "On SoC (Renewable Preferred)"
        'cbSoCRenewPrefferedPeriod
        Me.cbSoCRenewPrefferedPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCRenewPrefferedPeriod.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSoCRenewPrefferedPeriod.Location = New System.Drawing.Point(263, 20)
        Me.cbSoCRenewPrefferedPeriod.Name = "cbSoCRenewPrefferedPeriod"
        Me.cbSoCRenewPrefferedPeriod.Size = New System.Drawing.Size(90, 21)
        Me.cbSoCRenewPrefferedPeriod.TabIndex = 0
        'dtpSoCRenewPrefferedPeriodStartTime
        Me.dtpSoCRenewPrefferedPeriodStartTime.CustomFormat = "HH:mm"
        Me.dtpSoCRenewPrefferedPeriodStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSoCRenewPrefferedPeriodStartTime.Location = New System.Drawing.Point(263, 46)
        Me.dtpSoCRenewPrefferedPeriodStartTime.Name = "dtpSoCRenewPrefferedPeriodStartTime"
        Me.dtpSoCRenewPrefferedPeriodStartTime.ShowUpDown = True
        Me.dtpSoCRenewPrefferedPeriodStartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSoCRenewPrefferedPeriodStartTime.TabIndex = 1
        'dtpSoCRenewPrefferedPeriodStopTime
        Me.dtpSoCRenewPrefferedPeriodStopTime.CustomFormat = "HH:mm"
        Me.dtpSoCRenewPrefferedPeriodStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSoCRenewPrefferedPeriodStopTime.Location = New System.Drawing.Point(263, 71)
        Me.dtpSoCRenewPrefferedPeriodStopTime.Name = "dtpSoCRenewPrefferedPeriodStopTime"
        Me.dtpSoCRenewPrefferedPeriodStopTime.ShowUpDown = True
        Me.dtpSoCRenewPrefferedPeriodStopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSoCRenewPrefferedPeriodStopTime.TabIndex = 2
        'nudSoCRenewPrefferedPeriodStopSoC
        Me.nudSoCRenewPrefferedPeriodStopSoC.Location = New System.Drawing.Point(263, 96)
        Me.nudSoCRenewPrefferedPeriodStopSoC.Name = "nudSoCRenewPrefferedPeriodStopSoC"
        Me.nudSoCRenewPrefferedPeriodStopSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSoCRenewPrefferedPeriodStopSoC.TabIndex = 3
        'nudSoCRenewPrefferedPeriodStartSoC
        Me.nudSoCRenewPrefferedPeriodStartSoC.Location = New System.Drawing.Point(263, 121)
        Me.nudSoCRenewPrefferedPeriodStartSoC.Name = "nudSoCRenewPrefferedPeriodStartSoC"
        Me.nudSoCRenewPrefferedPeriodStartSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSoCRenewPrefferedPeriodStartSoC.TabIndex = 4
        'lblSoCRenewPrefferedPeriodStartSoCRange
        Me.lblSoCRenewPrefferedPeriodStartSoCRange.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStartSoCRange.Location = New System.Drawing.Point(344, 124)
        Me.lblSoCRenewPrefferedPeriodStartSoCRange.Name = "lblSoCRenewPrefferedPeriodStartSoCRange"
        Me.lblSoCRenewPrefferedPeriodStartSoCRange.Text = "[0 - 100 %]"
        'lblSoCRenewPrefferedPeriodStartTimeRange
        Me.lblSoCRenewPrefferedPeriodStartTimeRange.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStartTimeRange.Location = New System.Drawing.Point(339, 49)
        Me.lblSoCRenewPrefferedPeriodStartTimeRange.Name = "lblSoCRenewPrefferedPeriodStartTimeRange"
        Me.lblSoCRenewPrefferedPeriodStartTimeRange.Text = "[00:00 - 23:59]"
        'lblSoCRenewPrefferedPeriodStopTimeRange
        Me.lblSoCRenewPrefferedPeriodStopTimeRange.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStopTimeRange.Location = New System.Drawing.Point(339, 74)
        Me.lblSoCRenewPrefferedPeriodStopTimeRange.Name = "lblSoCRenewPrefferedPeriodStopTimeRange"
        Me.lblSoCRenewPrefferedPeriodStopTimeRange.Text = "[00:00 - 23:59]"
        'lblSoCRenewPrefferedPeriodStopSoC
        Me.lblSoCRenewPrefferedPeriodStopSoC.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStopSoC.Location = New System.Drawing.Point(8, 99)
        Me.lblSoCRenewPrefferedPeriodStopSoC.Name = "lblSoCRenewPrefferedPeriodStopSoC"
        Me.lblSoCRenewPrefferedPeriodStopSoC.Text = "SoC Renew Preferred Period Stop SoC"
        'lblSoCRenewPrefferedPeriodStartSoC
        Me.lblSoCRenewPrefferedPeriodStartSoC.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStartSoC.Location = New System.Drawing.Point(8, 124)
        Me.lblSoCRenewPrefferedPeriodStartSoC.Name = "lblSoCRenewPrefferedPeriodStartSoC"
        Me.lblSoCRenewPrefferedPeriodStartSoC.Text = "SoC Renew Preferred Period Start SoC"
        'lblSoCRenewPrefferedPeriod
        Me.lblSoCRenewPrefferedPeriod.AutoSize = True
        Me.lblSoCRenewPrefferedPeriod.Location = New System.Drawing.Point(8, 24)
        Me.lblSoCRenewPrefferedPeriod.Name = "lblSoCRenewPrefferedPeriod"
        Me.lblSoCRenewPrefferedPeriod.Text = "SoC Renew Preferred Period"
        'lblSoCRenewPrefferedPeriodStopTime
        Me.lblSoCRenewPrefferedPeriodStopTime.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStopTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSoCRenewPrefferedPeriodStopTime.Name = "lblSoCRenewPrefferedPeriodStopTime"
        Me.lblSoCRenewPrefferedPeriodStopTime.Text = "SoC Renew Preferred Period Stop Time"
        'lblSoCRenewPrefferedPeriodStartTime
        Me.lblSoCRenewPrefferedPeriodStartTime.AutoSize = True
        Me.lblSoCRenewPrefferedPeriodStartTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSoCRenewPrefferedPeriodStartTime.Name = "lblSoCRenewPrefferedPeriodStartTime"
        Me.lblSoCRenewPrefferedPeriodStartTime.Text = "SoC Renew Preferred Period Start Time"
        'gbOnSoCNightAssist
        Me.gbOnSoCNightAssist.Controls.Add(Me.cbSoCNightAssistPeriod)
        Me.gbOnSoCNightAssist.Controls.Add(Me.dtpSoCNightAssistPeriodStartTime)
        Me.gbOnSoCNightAssist.Controls.Add(Me.dtpSoCNightAssistPeriodStopTime)
        Me.gbOnSoCNightAssist.Controls.Add(Me.nudSoCNightAssistPeriodStartSoC)
        Me.gbOnSoCNightAssist.Controls.Add(Me.nudSoCNightAssistPeriodStopSoC)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStartSoCRange)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStopSoCRange)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStartTimeRange)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStopTimeRange)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStartSoC)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStopSoC)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriod)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStopTime)
        Me.gbOnSoCNightAssist.Controls.Add(Me.lblSoCNightAssistPeriodStartTime)
        Me.gbOnSoCNightAssist.Location = New System.Drawing.Point(453, 158)
        Me.gbOnSoCNightAssist.Name = "gbOnSoCNightAssist"
        Me.gbOnSoCNightAssist.Size = New System.Drawing.Size(430, 149)
        Me.gbOnSoCNightAssist.TabIndex = 16
        Me.gbOnSoCNightAssist.Text = "On SoC Night Assist"
        'cbSoCNightAssistPeriod
        Me.cbSoCNightAssistPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCNightAssistPeriod.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSoCNightAssistPeriod.Location = New System.Drawing.Point(243, 20)
        Me.cbSoCNightAssistPeriod.Name = "cbSoCNightAssistPeriod"
        Me.cbSoCNightAssistPeriod.Size = New System.Drawing.Size(90, 21)
        Me.cbSoCNightAssistPeriod.TabIndex = 0
        'dtpSoCNightAssistPeriodStartTime
        Me.dtpSoCNightAssistPeriodStartTime.CustomFormat = "HH:mm"
        Me.dtpSoCNightAssistPeriodStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSoCNightAssistPeriodStartTime.Location = New System.Drawing.Point(243, 46)
        Me.dtpSoCNightAssistPeriodStartTime.Name = "dtpSoCNightAssistPeriodStartTime"
        Me.dtpSoCNightAssistPeriodStartTime.ShowUpDown = True
        Me.dtpSoCNightAssistPeriodStartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSoCNightAssistPeriodStartTime.TabIndex = 1
        'dtpSoCNightAssistPeriodStopTime
        Me.dtpSoCNightAssistPeriodStopTime.CustomFormat = "HH:mm"
        Me.dtpSoCNightAssistPeriodStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSoCNightAssistPeriodStopTime.Location = New System.Drawing.Point(243, 71)
        Me.dtpSoCNightAssistPeriodStopTime.Name = "dtpSoCNightAssistPeriodStopTime"
        Me.dtpSoCNightAssistPeriodStopTime.ShowUpDown = True
        Me.dtpSoCNightAssistPeriodStopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSoCNightAssistPeriodStopTime.TabIndex = 2
        'nudSoCNightAssistPeriodStartSoC
        Me.nudSoCNightAssistPeriodStartSoC.Location = New System.Drawing.Point(243, 96)
        Me.nudSoCNightAssistPeriodStartSoC.Name = "nudSoCNightAssistPeriodStartSoC"
        Me.nudSoCNightAssistPeriodStartSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSoCNightAssistPeriodStartSoC.TabIndex = 3
        'nudSoCNightAssistPeriodStopSoC
        Me.nudSoCNightAssistPeriodStopSoC.Location = New System.Drawing.Point(243, 121)
        Me.nudSoCNightAssistPeriodStopSoC.Name = "nudSoCNightAssistPeriodStopSoC"
        Me.nudSoCNightAssistPeriodStopSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSoCNightAssistPeriodStopSoC.TabIndex = 4
        'lblSoCNightAssistPeriodStartSoCRange
        Me.lblSoCNightAssistPeriodStartSoCRange.AutoSize = True
        Me.lblSoCNightAssistPeriodStartSoCRange.Location = New System.Drawing.Point(324, 99)
        Me.lblSoCNightAssistPeriodStartSoCRange.Name = "lblSoCNightAssistPeriodStartSoCRange"
        Me.lblSoCNightAssistPeriodStartSoCRange.Text = "[0 - 100 %]"
        'lblSoCNightAssistPeriodStopSoCRange
        Me.lblSoCNightAssistPeriodStopSoCRange.AutoSize = True
        Me.lblSoCNightAssistPeriodStopSoCRange.Location = New System.Drawing.Point(324, 124)
        Me.lblSoCNightAssistPeriodStopSoCRange.Name = "lblSoCNightAssistPeriodStopSoCRange"
        Me.lblSoCNightAssistPeriodStopSoCRange.Text = "[0 - 100 %]"
        'lblSoCNightAssistPeriodStartTimeRange
        Me.lblSoCNightAssistPeriodStartTimeRange.AutoSize = True
        Me.lblSoCNightAssistPeriodStartTimeRange.Location = New System.Drawing.Point(319, 49)
        Me.lblSoCNightAssistPeriodStartTimeRange.Name = "lblSoCNightAssistPeriodStartTimeRange"
        Me.lblSoCNightAssistPeriodStartTimeRange.Text = "[00:00 - 23:59]"
        'lblSoCNightAssistPeriodStopTimeRange
        Me.lblSoCNightAssistPeriodStopTimeRange.AutoSize = True
        Me.lblSoCNightAssistPeriodStopTimeRange.Location = New System.Drawing.Point(319, 74)
        Me.lblSoCNightAssistPeriodStopTimeRange.Name = "lblSoCNightAssistPeriodStopTimeRange"
        Me.lblSoCNightAssistPeriodStopTimeRange.Text = "[00:00 - 23:59]"
        'lblSoCNightAssistPeriodStartSoC
        Me.lblSoCNightAssistPeriodStartSoC.AutoSize = True
        Me.lblSoCNightAssistPeriodStartSoC.Location = New System.Drawing.Point(8, 99)
        Me.lblSoCNightAssistPeriodStartSoC.Name = "lblSoCNightAssistPeriodStartSoC"
        Me.lblSoCNightAssistPeriodStartSoC.Text = "SoC Night Assist Period Start SoC"
        'lblSoCNightAssistPeriodStopSoC
        Me.lblSoCNightAssistPeriodStopSoC.AutoSize = True
        Me.lblSoCNightAssistPeriodStopSoC.Location = New System.Drawing.Point(8, 124)
        Me.lblSoCNightAssistPeriodStopSoC.Name = "lblSoCNightAssistPeriodStopSoC"
        Me.lblSoCNightAssistPeriodStopSoC.Text = "SoC Night Assist Period Stop SoC"
        'lblSoCNightAssistPeriod
        Me.lblSoCNightAssistPeriod.AutoSize = True
        Me.lblSoCNightAssistPeriod.Location = New System.Drawing.Point(8, 24)
        Me.lblSoCNightAssistPeriod.Name = "lblSoCNightAssistPeriod"
        Me.lblSoCNightAssistPeriod.Text = "SoC Night Assist Period"
        'lblSoCNightAssistPeriodStopTime
        Me.lblSoCNightAssistPeriodStopTime.AutoSize = True
        Me.lblSoCNightAssistPeriodStopTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSoCNightAssistPeriodStopTime.Name = "lblSoCNightAssistPeriodStopTime"
        Me.lblSoCNightAssistPeriodStopTime.Text = "SoC Night Assist Period Stop Time"
        'lblSoCNightAssistPeriodStartTime
        Me.lblSoCNightAssistPeriodStartTime.AutoSize = True
        Me.lblSoCNightAssistPeriodStartTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSoCNightAssistPeriodStartTime.Name = "lblSoCNightAssistPeriodStartTime"
        Me.lblSoCNightAssistPeriodStartTime.Text = "SoC Night Assist Period Start Time"
        'gbOnSoCNormal
        Me.gbOnSoCNormal.Controls.Add(Me.nudNormalPeriodStopSoC)
        Me.gbOnSoCNormal.Controls.Add(Me.nudNormalPeriodStartSoC)
        Me.gbOnSoCNormal.Controls.Add(Me.lblNormalPeriodStopSoCRange)
        Me.gbOnSoCNormal.Controls.Add(Me.lblNormalPeriodStartSoCRange)
        Me.gbOnSoCNormal.Controls.Add(Me.lblNormalPeriodStopSoC)
        Me.gbOnSoCNormal.Controls.Add(Me.lblNormalPeriodStartSoC)
        Me.gbOnSoCNormal.Location = New System.Drawing.Point(3, 313)
        Me.gbOnSoCNormal.Name = "gbOnSoCNormal"
        Me.gbOnSoCNormal.Size = New System.Drawing.Size(336, 73)
        Me.gbOnSoCNormal.TabIndex = 17
        Me.gbOnSoCNormal.Text = "On SoC Normal"
        'nudNormalPeriodStopSoC
        Me.nudNormalPeriodStopSoC.Location = New System.Drawing.Point(170, 20)
        Me.nudNormalPeriodStopSoC.Name = "nudNormalPeriodStopSoC"
        Me.nudNormalPeriodStopSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudNormalPeriodStopSoC.TabIndex = 0
        'nudNormalPeriodStartSoC
        Me.nudNormalPeriodStartSoC.Location = New System.Drawing.Point(170, 45)
        Me.nudNormalPeriodStartSoC.Name = "nudNormalPeriodStartSoC"
        Me.nudNormalPeriodStartSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudNormalPeriodStartSoC.TabIndex = 1
        'lblNormalPeriodStopSoCRange
        Me.lblNormalPeriodStopSoCRange.AutoSize = True
        Me.lblNormalPeriodStopSoCRange.Location = New System.Drawing.Point(251, 23)
        Me.lblNormalPeriodStopSoCRange.Name = "lblNormalPeriodStopSoCRange"
        Me.lblNormalPeriodStopSoCRange.Text = "[0 - 100 %]"
        'lblNormalPeriodStartSoCRange
        Me.lblNormalPeriodStartSoCRange.AutoSize = True
        Me.lblNormalPeriodStartSoCRange.Location = New System.Drawing.Point(251, 48)
        Me.lblNormalPeriodStartSoCRange.Name = "lblNormalPeriodStartSoCRange"
        Me.lblNormalPeriodStartSoCRange.Text = "[0 - 100 %]"
        'lblNormalPeriodStopSoC
        Me.lblNormalPeriodStopSoC.AutoSize = True
        Me.lblNormalPeriodStopSoC.Location = New System.Drawing.Point(8, 23)
        Me.lblNormalPeriodStopSoC.Name = "lblNormalPeriodStopSoC"
        Me.lblNormalPeriodStopSoC.Text = "Normal Period Stop SoC"
        'lblNormalPeriodStartSoC
        Me.lblNormalPeriodStartSoC.AutoSize = True
        Me.lblNormalPeriodStartSoC.Location = New System.Drawing.Point(8, 48)
        Me.lblNormalPeriodStartSoC.Name = "lblNormalPeriodStartSoC"
        Me.lblNormalPeriodStartSoC.Text = "Normal Period Start SoC"
        'gbOnMidPoint
        Me.gbOnMidPoint.Controls.Add(Me.cbBattMidPointStartGenerator)
        Me.gbOnMidPoint.Controls.Add(Me.lblBattMidPointStartGenerator)
        Me.gbOnMidPoint.Location = New System.Drawing.Point(339, 313)
        Me.gbOnMidPoint.Name = "gbOnMidPoint"
        Me.gbOnMidPoint.Size = New System.Drawing.Size(334, 49)
        Me.gbOnMidPoint.TabIndex = 18
        Me.gbOnMidPoint.Text = "On Mid Point"
        'cbBattMidPointStartGenerator
        Me.cbBattMidPointStartGenerator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBattMidPointStartGenerator.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbBattMidPointStartGenerator.Location = New System.Drawing.Point(236, 20)
        Me.cbBattMidPointStartGenerator.Name = "cbBattMidPointStartGenerator"
        Me.cbBattMidPointStartGenerator.Size = New System.Drawing.Size(90, 21)
        Me.cbBattMidPointStartGenerator.TabIndex = 0
        'lblBattMidPointStartGenerator
        Me.lblBattMidPointStartGenerator.AutoSize = True
        Me.lblBattMidPointStartGenerator.Location = New System.Drawing.Point(8, 24)
        Me.lblBattMidPointStartGenerator.Name = "lblBattMidPointStartGenerator"
        Me.lblBattMidPointStartGenerator.Text = "Battery Mid Point Start Generator"
        'gbOn15Min
        Me.gbOn15Min.Controls.Add(Me.lbl15MinAveBatteryPowerToStartGen)
        Me.gbOn15Min.Controls.Add(Me.cb15MinAveBatteryPowerToStartGen)
        Me.gbOn15Min.Controls.Add(Me.nud15MinuteAverageBatteryToStartGenerator)
        Me.gbOn15Min.Controls.Add(Me.Label235)
        Me.gbOn15Min.Controls.Add(Me.lbl15MinuteAverageBatteryToStartGenerator)
        Me.gbOn15Min.Location = New System.Drawing.Point(339, 368)
        Me.gbOn15Min.Name = "gbOn15Min"
        Me.gbOn15Min.Size = New System.Drawing.Size(407, 74)
        Me.gbOn15Min.TabIndex = 19
        Me.gbOn15Min.Text = "On 15 Min"
        'lbl15MinAveBatteryPowerToStartGen
        Me.lbl15MinAveBatteryPowerToStartGen.AutoSize = True
        Me.lbl15MinAveBatteryPowerToStartGen.Location = New System.Drawing.Point(8, 24)
        Me.lbl15MinAveBatteryPowerToStartGen.Name = "lbl15MinAveBatteryPowerToStartGen"
        Me.lbl15MinAveBatteryPowerToStartGen.Text = "15 Min Ave Battery Power To Start Gen"
        'cb15MinAveBatteryPowerToStartGen
        Me.cb15MinAveBatteryPowerToStartGen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb15MinAveBatteryPowerToStartGen.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cb15MinAveBatteryPowerToStartGen.Location = New System.Drawing.Point(309, 20)
        Me.cb15MinAveBatteryPowerToStartGen.Name = "cb15MinAveBatteryPowerToStartGen"
        Me.cb15MinAveBatteryPowerToStartGen.Size = New System.Drawing.Size(90, 21)
        Me.cb15MinAveBatteryPowerToStartGen.TabIndex = 1
        'nud15MinuteAverageBatteryToStartGenerator
        Me.nud15MinuteAverageBatteryToStartGenerator.DecimalPlaces = 2
        Me.nud15MinuteAverageBatteryToStartGenerator.Increment = 0.01D
        Me.nud15MinuteAverageBatteryToStartGenerator.Location = New System.Drawing.Point(309, 46)
        Me.nud15MinuteAverageBatteryToStartGenerator.Maximum = 65.53D
        Me.nud15MinuteAverageBatteryToStartGenerator.Name = "nud15MinuteAverageBatteryToStartGenerator"
        Me.nud15MinuteAverageBatteryToStartGenerator.Size = New System.Drawing.Size(75, 20)
        Me.nud15MinuteAverageBatteryToStartGenerator.TabIndex = 2
        'Label235
        Me.Label235.AutoSize = True
        Me.Label235.Location = New System.Drawing.Point(3, 3)
        Me.Label235.Name = "Label235"
        Me.Label235.Visible = False
        'lbl15MinuteAverageBatteryToStartGenerator
        Me.lbl15MinuteAverageBatteryToStartGenerator.AutoSize = True
        Me.lbl15MinuteAverageBatteryToStartGenerator.Location = New System.Drawing.Point(8, 49)
        Me.lbl15MinuteAverageBatteryToStartGenerator.Name = "lbl15MinuteAverageBatteryToStartGenerator"
        Me.lbl15MinuteAverageBatteryToStartGenerator.Text = "15 Minute Average Battery To Start Generator"
        'gbOn5Min
        Me.gbOn5Min.Controls.Add(Me.lbl5MinAveBatteryPowerToStartGen)
        Me.gbOn5Min.Controls.Add(Me.cb5MinAveBatteryPowerToStartGen)
        Me.gbOn5Min.Controls.Add(Me.nud5MinuteAverageBatteryToStartGenerator)
        Me.gbOn5Min.Controls.Add(Me.Label224)
        Me.gbOn5Min.Controls.Add(Me.lbl5MinuteAverageBatteryToStartGenerator)
        Me.gbOn5Min.Controls.Add(Me.NumericUpDown52)
        Me.gbOn5Min.Location = New System.Drawing.Point(3, 448)
        Me.gbOn5Min.Name = "gbOn5Min"
        Me.gbOn5Min.Size = New System.Drawing.Size(400, 74)
        Me.gbOn5Min.TabIndex = 20
        Me.gbOn5Min.Text = "On 5 Min"
        'lbl5MinAveBatteryPowerToStartGen
        Me.lbl5MinAveBatteryPowerToStartGen.AutoSize = True
        Me.lbl5MinAveBatteryPowerToStartGen.Location = New System.Drawing.Point(8, 24)
        Me.lbl5MinAveBatteryPowerToStartGen.Name = "lbl5MinAveBatteryPowerToStartGen"
        Me.lbl5MinAveBatteryPowerToStartGen.Text = "5 Min Ave Battery Power To Start Gen"
        'cb5MinAveBatteryPowerToStartGen
        Me.cb5MinAveBatteryPowerToStartGen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb5MinAveBatteryPowerToStartGen.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cb5MinAveBatteryPowerToStartGen.Location = New System.Drawing.Point(302, 20)
        Me.cb5MinAveBatteryPowerToStartGen.Name = "cb5MinAveBatteryPowerToStartGen"
        Me.cb5MinAveBatteryPowerToStartGen.Size = New System.Drawing.Size(90, 21)
        Me.cb5MinAveBatteryPowerToStartGen.TabIndex = 1
        'nud5MinuteAverageBatteryToStartGenerator
        Me.nud5MinuteAverageBatteryToStartGenerator.DecimalPlaces = 2
        Me.nud5MinuteAverageBatteryToStartGenerator.Increment = 0.01D
        Me.nud5MinuteAverageBatteryToStartGenerator.Location = New System.Drawing.Point(302, 46)
        Me.nud5MinuteAverageBatteryToStartGenerator.Maximum = 65.53D
        Me.nud5MinuteAverageBatteryToStartGenerator.Name = "nud5MinuteAverageBatteryToStartGenerator"
        Me.nud5MinuteAverageBatteryToStartGenerator.Size = New System.Drawing.Size(75, 20)
        Me.nud5MinuteAverageBatteryToStartGenerator.TabIndex = 2
        'Label224
        Me.Label224.AutoSize = True
        Me.Label224.Location = New System.Drawing.Point(3, 3)
        Me.Label224.Name = "Label224"
        Me.Label224.Visible = False
        'lbl5MinuteAverageBatteryToStartGenerator
        Me.lbl5MinuteAverageBatteryToStartGenerator.AutoSize = True
        Me.lbl5MinuteAverageBatteryToStartGenerator.Location = New System.Drawing.Point(8, 49)
        Me.lbl5MinuteAverageBatteryToStartGenerator.Name = "lbl5MinuteAverageBatteryToStartGenerator"
        Me.lbl5MinuteAverageBatteryToStartGenerator.Text = "5 Minute Average Battery To Start Generator"
        'NumericUpDown52
        Me.NumericUpDown52.Location = New System.Drawing.Point(3, 3)
        Me.NumericUpDown52.Name = "NumericUpDown52"
        Me.NumericUpDown52.Size = New System.Drawing.Size(75, 20)
        Me.NumericUpDown52.TabIndex = 5
        Me.NumericUpDown52.Visible = False
        Me.gbOn5Min.ResumeLayout(False)
        Me.gbOn5Min.PerformLayout()
        Me.gbOn15Min.ResumeLayout(False)
        Me.gbOn15Min.PerformLayout()
        Me.gbOnMidPoint.ResumeLayout(False)
        Me.gbOnMidPoint.PerformLayout()
        Me.gbOnSoCNormal.ResumeLayout(False)
        Me.gbOnSoCNormal.PerformLayout()
        Me.gbOnSoCNightAssist.ResumeLayout(False)
        Me.gbOnSoCNightAssist.PerformLayout()
        Me.gbOnSoCRenewablePreffered.ResumeLayout(False)
        Me.gbOnSoCRenewablePreffered.PerformLayout()
        Me.gbOnSOCRenewableAssist.ResumeLayout(False)
        Me.gbOnSOCRenewableAssist.PerformLayout()
        Me.panelGenAutoStart.ResumeLayout(False)
        Me.panelGenAutoStart.PerformLayout()
        Me.tabGenAutoStart.ResumeLayout(False)
        Me.tabGenAutoStart.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabGenScheduleStart page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabGenScheduleStart()
        Me.panelGenSchedStart = New System.Windows.Forms.Panel()
        Me.lblGenLockOut = New System.Windows.Forms.Label()
        Me.cbGenLockOut = New SP_LINK.AntiScrollComboBox()
        Me.lblGenLockOutStartTime = New System.Windows.Forms.Label()
        Me.dtpGenLockOutStartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblGenLockOutStopTime = New System.Windows.Forms.Label()
        Me.dtpGenLockOutStopTime = New System.Windows.Forms.DateTimePicker()
        Me.gbFallBackSchedule = New System.Windows.Forms.GroupBox()
        Me.cbShutdownTimeSchedule4Day = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule4 = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule3Day = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule3 = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule2Day = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule2 = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule1Day = New SP_LINK.AntiScrollComboBox()
        Me.cbShutdownTimeSchedule1 = New SP_LINK.AntiScrollComboBox()
        Me.dtpShutdownTimeSchedule4StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule4StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule3StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule3StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule2StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule2StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule1StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpShutdownTimeSchedule1StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblShutdownTimeSchedule4Day = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule4 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule4StopTime = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule4StartTime = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule4StopTimeRange = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule3Day = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule3 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule3StopTime = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule3StartTime = New System.Windows.Forms.Label()
        Me.Label414 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule3StopTimeRange = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule2Day = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule2 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule2StopTime = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule2StartTime = New System.Windows.Forms.Label()
        Me.Label814 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule2StopTimeRange = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule1Day = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule1 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule1StopTime = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule1StartTime = New System.Windows.Forms.Label()
        Me.Label822 = New System.Windows.Forms.Label()
        Me.lblShutdownTimeSchedule1StopTimeRange = New System.Windows.Forms.Label()
        Me.gbRunSchedule = New System.Windows.Forms.GroupBox()
        Me.lblGeneratorSchedule4StopTime = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule4StopTime = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule3StopTime = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule3StopTime = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorExercise = New System.Windows.Forms.Label()
        Me.cbGeneratorExercise = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule1 = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule1 = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule1Day = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule1Day = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule1StopTime = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule1StopTime = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule2 = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule2 = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule2Day = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule2Day = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule2StopTime = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule2StopTime = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule3 = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule3 = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule3Day = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule3Day = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule4 = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule4 = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule4Day = New System.Windows.Forms.Label()
        Me.cbGeneratorSchedule4Day = New SP_LINK.AntiScrollComboBox()
        Me.lblGeneratorSchedule1StartTime = New System.Windows.Forms.Label()
        Me.dtpGeneratorSchedule1StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpGeneratorSchedule1StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblGeneratorSchedule2StartTime = New System.Windows.Forms.Label()
        Me.dtpGeneratorSchedule2StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblGeneratorSchedule3StartTime = New System.Windows.Forms.Label()
        Me.dtpGeneratorSchedule3StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpGeneratorSchedule3StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblGeneratorSchedule4StartTime = New System.Windows.Forms.Label()
        Me.dtpGeneratorSchedule4StartTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpGeneratorSchedule4StopTime = New System.Windows.Forms.DateTimePicker()
        Me.lblGeneratorStartTimeExercise = New System.Windows.Forms.Label()
        Me.dtpGeneratorStartTimeExercise = New System.Windows.Forms.DateTimePicker()
        Me.lblFactoryIOSS_Run_Hours = New System.Windows.Forms.Label()
        Me.nudFactoryIOSS_Run_Hours = New System.Windows.Forms.NumericUpDown()
        Me.lblGeneratorMaxDaysExercise = New System.Windows.Forms.Label()
        Me.nudGeneratorMaxDaysExercise = New System.Windows.Forms.NumericUpDown()
        Me.dtpGeneratorSchedule2StopTime = New System.Windows.Forms.DateTimePicker()
        Me.tabGenScheduleStart.SuspendLayout()
        Me.panelGenSchedStart.SuspendLayout()
        Me.gbFallBackSchedule.SuspendLayout()
        Me.gbRunSchedule.SuspendLayout()
        'tabGenScheduleStart
        Me.tabGenScheduleStart.Controls.Add(Me.panelGenSchedStart)
        Me.tabGenScheduleStart.Location = New System.Drawing.Point(4, 22)
        Me.tabGenScheduleStart.Name = "tabGenScheduleStart"
        Me.tabGenScheduleStart.Size = New System.Drawing.Size(970, 416)
        Me.tabGenScheduleStart.Text = "Generator Schedule"
        'panelGenSchedStart
        Me.panelGenSchedStart.AutoScroll = True
        Me.panelGenSchedStart.Controls.Add(Me.lblGenLockOut)
        Me.panelGenSchedStart.Controls.Add(Me.cbGenLockOut)
        Me.panelGenSchedStart.Controls.Add(Me.lblGenLockOutStartTime)
        Me.panelGenSchedStart.Controls.Add(Me.dtpGenLockOutStartTime)
        Me.panelGenSchedStart.Controls.Add(Me.lblGenLockOutStopTime)
        Me.panelGenSchedStart.Controls.Add(Me.dtpGenLockOutStopTime)
        Me.panelGenSchedStart.Controls.Add(Me.gbFallBackSchedule)
        Me.panelGenSchedStart.Controls.Add(Me.gbRunSchedule)
        Me.panelGenSchedStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelGenSchedStart.Location = New System.Drawing.Point(0, 0)
        Me.panelGenSchedStart.Name = "panelGenSchedStart"
        Me.panelGenSchedStart.Size = New System.Drawing.Size(970, 416)
        Me.panelGenSchedStart.TabIndex = 0
        'lblGenLockOut
        Me.lblGenLockOut.AutoSize = True
        Me.lblGenLockOut.Location = New System.Drawing.Point(3, 7)
        Me.lblGenLockOut.Name = "lblGenLockOut"
        Me.lblGenLockOut.Text = "Gen Lock Out"
        'cbGenLockOut
        Me.cbGenLockOut.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenLockOut.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGenLockOut.Location = New System.Drawing.Point(165, 3)
        Me.cbGenLockOut.Name = "cbGenLockOut"
        Me.cbGenLockOut.Size = New System.Drawing.Size(90, 21)
        Me.cbGenLockOut.TabIndex = 1
        'lblGenLockOutStartTime
        Me.lblGenLockOutStartTime.AutoSize = True
        Me.lblGenLockOutStartTime.Location = New System.Drawing.Point(3, 32)
        Me.lblGenLockOutStartTime.Name = "lblGenLockOutStartTime"
        Me.lblGenLockOutStartTime.Text = "Gen Lock Out Start Time"
        'dtpGenLockOutStartTime
        Me.dtpGenLockOutStartTime.CustomFormat = "HH:mm"
        Me.dtpGenLockOutStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGenLockOutStartTime.Location = New System.Drawing.Point(165, 29)
        Me.dtpGenLockOutStartTime.Name = "dtpGenLockOutStartTime"
        Me.dtpGenLockOutStartTime.ShowUpDown = True
        Me.dtpGenLockOutStartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGenLockOutStartTime.TabIndex = 3
        'lblGenLockOutStopTime
        Me.lblGenLockOutStopTime.AutoSize = True
        Me.lblGenLockOutStopTime.Location = New System.Drawing.Point(3, 57)
        Me.lblGenLockOutStopTime.Name = "lblGenLockOutStopTime"
        Me.lblGenLockOutStopTime.Text = "Gen Lock Out Stop Time"
        'dtpGenLockOutStopTime
        Me.dtpGenLockOutStopTime.CustomFormat = "HH:mm"
        Me.dtpGenLockOutStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGenLockOutStopTime.Location = New System.Drawing.Point(165, 54)
        Me.dtpGenLockOutStopTime.Name = "dtpGenLockOutStopTime"
        Me.dtpGenLockOutStopTime.ShowUpDown = True
        Me.dtpGenLockOutStopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGenLockOutStopTime.TabIndex = 5
        'gbFallBackSchedule
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule4Day)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule4)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule3Day)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule3)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule2Day)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule2)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule1Day)
        Me.gbFallBackSchedule.Controls.Add(Me.cbShutdownTimeSchedule1)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule4StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule4StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule3StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule3StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule2StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule2StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule1StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.dtpShutdownTimeSchedule1StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule4Day)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule4)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule4StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule4StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.Label68)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule4StopTimeRange)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule3Day)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule3)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule3StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule3StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.Label414)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule3StopTimeRange)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule2Day)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule2)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule2StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule2StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.Label814)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule2StopTimeRange)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule1Day)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule1)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule1StopTime)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule1StartTime)
        Me.gbFallBackSchedule.Controls.Add(Me.Label822)
        Me.gbFallBackSchedule.Controls.Add(Me.lblShutdownTimeSchedule1StopTimeRange)
        Me.gbFallBackSchedule.Location = New System.Drawing.Point(255, 3)
        Me.gbFallBackSchedule.Name = "gbFallBackSchedule"
        Me.gbFallBackSchedule.Size = New System.Drawing.Size(436, 431)
        Me.gbFallBackSchedule.TabIndex = 6
        Me.gbFallBackSchedule.Text = "Fall Back Schedule"
        'cbShutdownTimeSchedule4Day
        Me.cbShutdownTimeSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbShutdownTimeSchedule4Day.Location = New System.Drawing.Point(249, 352)
        Me.cbShutdownTimeSchedule4Day.Name = "cbShutdownTimeSchedule4Day"
        Me.cbShutdownTimeSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbShutdownTimeSchedule4Day.TabIndex = 0
        'cbShutdownTimeSchedule4
        Me.cbShutdownTimeSchedule4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbShutdownTimeSchedule4.Location = New System.Drawing.Point(249, 326)
        Me.cbShutdownTimeSchedule4.Name = "cbShutdownTimeSchedule4"
        Me.cbShutdownTimeSchedule4.Size = New System.Drawing.Size(90, 21)
        Me.cbShutdownTimeSchedule4.TabIndex = 1
        'cbShutdownTimeSchedule3Day
        Me.cbShutdownTimeSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbShutdownTimeSchedule3Day.Location = New System.Drawing.Point(249, 250)
        Me.cbShutdownTimeSchedule3Day.Name = "cbShutdownTimeSchedule3Day"
        Me.cbShutdownTimeSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbShutdownTimeSchedule3Day.TabIndex = 2
        'cbShutdownTimeSchedule3
        Me.cbShutdownTimeSchedule3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbShutdownTimeSchedule3.Location = New System.Drawing.Point(249, 224)
        Me.cbShutdownTimeSchedule3.Name = "cbShutdownTimeSchedule3"
        Me.cbShutdownTimeSchedule3.Size = New System.Drawing.Size(90, 21)
        Me.cbShutdownTimeSchedule3.TabIndex = 3
        'cbShutdownTimeSchedule2Day
        Me.cbShutdownTimeSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbShutdownTimeSchedule2Day.Location = New System.Drawing.Point(249, 148)
        Me.cbShutdownTimeSchedule2Day.Name = "cbShutdownTimeSchedule2Day"
        Me.cbShutdownTimeSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbShutdownTimeSchedule2Day.TabIndex = 4
        'cbShutdownTimeSchedule2
        Me.cbShutdownTimeSchedule2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbShutdownTimeSchedule2.Location = New System.Drawing.Point(249, 122)
        Me.cbShutdownTimeSchedule2.Name = "cbShutdownTimeSchedule2"
        Me.cbShutdownTimeSchedule2.Size = New System.Drawing.Size(90, 21)
        Me.cbShutdownTimeSchedule2.TabIndex = 5
        'cbShutdownTimeSchedule1Day
        Me.cbShutdownTimeSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbShutdownTimeSchedule1Day.Location = New System.Drawing.Point(249, 46)
        Me.cbShutdownTimeSchedule1Day.Name = "cbShutdownTimeSchedule1Day"
        Me.cbShutdownTimeSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbShutdownTimeSchedule1Day.TabIndex = 6
        'cbShutdownTimeSchedule1
        Me.cbShutdownTimeSchedule1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShutdownTimeSchedule1.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbShutdownTimeSchedule1.Location = New System.Drawing.Point(249, 20)
        Me.cbShutdownTimeSchedule1.Name = "cbShutdownTimeSchedule1"
        Me.cbShutdownTimeSchedule1.Size = New System.Drawing.Size(90, 21)
        Me.cbShutdownTimeSchedule1.TabIndex = 7
        'dtpShutdownTimeSchedule4StopTime
        Me.dtpShutdownTimeSchedule4StopTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule4StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule4StopTime.Location = New System.Drawing.Point(249, 403)
        Me.dtpShutdownTimeSchedule4StopTime.Name = "dtpShutdownTimeSchedule4StopTime"
        Me.dtpShutdownTimeSchedule4StopTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule4StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule4StopTime.TabIndex = 8
        'dtpShutdownTimeSchedule4StartTime
        Me.dtpShutdownTimeSchedule4StartTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule4StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule4StartTime.Location = New System.Drawing.Point(249, 378)
        Me.dtpShutdownTimeSchedule4StartTime.Name = "dtpShutdownTimeSchedule4StartTime"
        Me.dtpShutdownTimeSchedule4StartTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule4StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule4StartTime.TabIndex = 9
        'dtpShutdownTimeSchedule3StopTime
        Me.dtpShutdownTimeSchedule3StopTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule3StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule3StopTime.Location = New System.Drawing.Point(249, 301)
        Me.dtpShutdownTimeSchedule3StopTime.Name = "dtpShutdownTimeSchedule3StopTime"
        Me.dtpShutdownTimeSchedule3StopTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule3StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule3StopTime.TabIndex = 10
        'dtpShutdownTimeSchedule3StartTime
        Me.dtpShutdownTimeSchedule3StartTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule3StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule3StartTime.Location = New System.Drawing.Point(249, 276)
        Me.dtpShutdownTimeSchedule3StartTime.Name = "dtpShutdownTimeSchedule3StartTime"
        Me.dtpShutdownTimeSchedule3StartTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule3StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule3StartTime.TabIndex = 11
        'dtpShutdownTimeSchedule2StopTime
        Me.dtpShutdownTimeSchedule2StopTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule2StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule2StopTime.Location = New System.Drawing.Point(249, 199)
        Me.dtpShutdownTimeSchedule2StopTime.Name = "dtpShutdownTimeSchedule2StopTime"
        Me.dtpShutdownTimeSchedule2StopTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule2StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule2StopTime.TabIndex = 12
        'dtpShutdownTimeSchedule2StartTime
        Me.dtpShutdownTimeSchedule2StartTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule2StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule2StartTime.Location = New System.Drawing.Point(249, 174)
        Me.dtpShutdownTimeSchedule2StartTime.Name = "dtpShutdownTimeSchedule2StartTime"
        Me.dtpShutdownTimeSchedule2StartTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule2StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule2StartTime.TabIndex = 13
        'dtpShutdownTimeSchedule1StopTime
        Me.dtpShutdownTimeSchedule1StopTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule1StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule1StopTime.Location = New System.Drawing.Point(249, 97)
        Me.dtpShutdownTimeSchedule1StopTime.Name = "dtpShutdownTimeSchedule1StopTime"
        Me.dtpShutdownTimeSchedule1StopTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule1StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule1StopTime.TabIndex = 14
        'dtpShutdownTimeSchedule1StartTime
        Me.dtpShutdownTimeSchedule1StartTime.CustomFormat = "HH:mm"
        Me.dtpShutdownTimeSchedule1StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShutdownTimeSchedule1StartTime.Location = New System.Drawing.Point(249, 72)
        Me.dtpShutdownTimeSchedule1StartTime.Name = "dtpShutdownTimeSchedule1StartTime"
        Me.dtpShutdownTimeSchedule1StartTime.ShowUpDown = True
        Me.dtpShutdownTimeSchedule1StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpShutdownTimeSchedule1StartTime.TabIndex = 15
        'lblShutdownTimeSchedule4Day
        Me.lblShutdownTimeSchedule4Day.AutoSize = True
        Me.lblShutdownTimeSchedule4Day.Location = New System.Drawing.Point(8, 356)
        Me.lblShutdownTimeSchedule4Day.Name = "lblShutdownTimeSchedule4Day"
        Me.lblShutdownTimeSchedule4Day.Text = "Shutdown Time Schedule 4 Day"
        'lblShutdownTimeSchedule4
        Me.lblShutdownTimeSchedule4.AutoSize = True
        Me.lblShutdownTimeSchedule4.Location = New System.Drawing.Point(8, 330)
        Me.lblShutdownTimeSchedule4.Name = "lblShutdownTimeSchedule4"
        Me.lblShutdownTimeSchedule4.Text = "Shutdown Time Schedule 4"
        'lblShutdownTimeSchedule4StopTime
        Me.lblShutdownTimeSchedule4StopTime.AutoSize = True
        Me.lblShutdownTimeSchedule4StopTime.Location = New System.Drawing.Point(8, 406)
        Me.lblShutdownTimeSchedule4StopTime.Name = "lblShutdownTimeSchedule4StopTime"
        Me.lblShutdownTimeSchedule4StopTime.Text = "Shutdown Time Schedule 4 Stop Time"
        'lblShutdownTimeSchedule4StartTime
        Me.lblShutdownTimeSchedule4StartTime.AutoSize = True
        Me.lblShutdownTimeSchedule4StartTime.Location = New System.Drawing.Point(8, 381)
        Me.lblShutdownTimeSchedule4StartTime.Name = "lblShutdownTimeSchedule4StartTime"
        Me.lblShutdownTimeSchedule4StartTime.Text = "Shutdown Time Schedule 4 Start Time"
        'Label68
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(3, 3)
        Me.Label68.Name = "Label68"
        Me.Label68.Visible = False
        'lblShutdownTimeSchedule4StopTimeRange
        Me.lblShutdownTimeSchedule4StopTimeRange.AutoSize = True
        Me.lblShutdownTimeSchedule4StopTimeRange.Location = New System.Drawing.Point(325, 406)
        Me.lblShutdownTimeSchedule4StopTimeRange.Name = "lblShutdownTimeSchedule4StopTimeRange"
        Me.lblShutdownTimeSchedule4StopTimeRange.Text = "[00:00 - 23:59]"
        'lblShutdownTimeSchedule3Day
        Me.lblShutdownTimeSchedule3Day.AutoSize = True
        Me.lblShutdownTimeSchedule3Day.Location = New System.Drawing.Point(8, 254)
        Me.lblShutdownTimeSchedule3Day.Name = "lblShutdownTimeSchedule3Day"
        Me.lblShutdownTimeSchedule3Day.Text = "Shutdown Time Schedule 3 Day"
        'lblShutdownTimeSchedule3
        Me.lblShutdownTimeSchedule3.AutoSize = True
        Me.lblShutdownTimeSchedule3.Location = New System.Drawing.Point(8, 228)
        Me.lblShutdownTimeSchedule3.Name = "lblShutdownTimeSchedule3"
        Me.lblShutdownTimeSchedule3.Text = "Shutdown Time Schedule 3"
        'lblShutdownTimeSchedule3StopTime
        Me.lblShutdownTimeSchedule3StopTime.AutoSize = True
        Me.lblShutdownTimeSchedule3StopTime.Location = New System.Drawing.Point(8, 304)
        Me.lblShutdownTimeSchedule3StopTime.Name = "lblShutdownTimeSchedule3StopTime"
        Me.lblShutdownTimeSchedule3StopTime.Text = "Shutdown Time Schedule 3 Stop Time"
        'lblShutdownTimeSchedule3StartTime
        Me.lblShutdownTimeSchedule3StartTime.AutoSize = True
        Me.lblShutdownTimeSchedule3StartTime.Location = New System.Drawing.Point(8, 279)
        Me.lblShutdownTimeSchedule3StartTime.Name = "lblShutdownTimeSchedule3StartTime"
        Me.lblShutdownTimeSchedule3StartTime.Text = "Shutdown Time Schedule 3 Start Time"
        'Label414
        Me.Label414.AutoSize = True
        Me.Label414.Location = New System.Drawing.Point(3, 3)
        Me.Label414.Name = "Label414"
        Me.Label414.Visible = False
        'lblShutdownTimeSchedule3StopTimeRange
        Me.lblShutdownTimeSchedule3StopTimeRange.AutoSize = True
        Me.lblShutdownTimeSchedule3StopTimeRange.Location = New System.Drawing.Point(325, 304)
        Me.lblShutdownTimeSchedule3StopTimeRange.Name = "lblShutdownTimeSchedule3StopTimeRange"
        Me.lblShutdownTimeSchedule3StopTimeRange.Text = "[00:00 - 23:59]"
        'lblShutdownTimeSchedule2Day
        Me.lblShutdownTimeSchedule2Day.AutoSize = True
        Me.lblShutdownTimeSchedule2Day.Location = New System.Drawing.Point(8, 152)
        Me.lblShutdownTimeSchedule2Day.Name = "lblShutdownTimeSchedule2Day"
        Me.lblShutdownTimeSchedule2Day.Text = "Shutdown Time Schedule 2 Day"
        'lblShutdownTimeSchedule2
        Me.lblShutdownTimeSchedule2.AutoSize = True
        Me.lblShutdownTimeSchedule2.Location = New System.Drawing.Point(8, 126)
        Me.lblShutdownTimeSchedule2.Name = "lblShutdownTimeSchedule2"
        Me.lblShutdownTimeSchedule2.Text = "Shutdown Time Schedule 2"
        'lblShutdownTimeSchedule2StopTime
        Me.lblShutdownTimeSchedule2StopTime.AutoSize = True
        Me.lblShutdownTimeSchedule2StopTime.Location = New System.Drawing.Point(8, 202)
        Me.lblShutdownTimeSchedule2StopTime.Name = "lblShutdownTimeSchedule2StopTime"
        Me.lblShutdownTimeSchedule2StopTime.Text = "Shutdown Time Schedule 2 Stop Time"
        'lblShutdownTimeSchedule2StartTime
        Me.lblShutdownTimeSchedule2StartTime.AutoSize = True
        Me.lblShutdownTimeSchedule2StartTime.Location = New System.Drawing.Point(8, 177)
        Me.lblShutdownTimeSchedule2StartTime.Name = "lblShutdownTimeSchedule2StartTime"
        Me.lblShutdownTimeSchedule2StartTime.Text = "Shutdown Time Schedule 2 Start Time"
        'Label814
        Me.Label814.AutoSize = True
        Me.Label814.Location = New System.Drawing.Point(3, 3)
        Me.Label814.Name = "Label814"
        Me.Label814.Visible = False
        'lblShutdownTimeSchedule2StopTimeRange
        Me.lblShutdownTimeSchedule2StopTimeRange.AutoSize = True
        Me.lblShutdownTimeSchedule2StopTimeRange.Location = New System.Drawing.Point(325, 202)
        Me.lblShutdownTimeSchedule2StopTimeRange.Name = "lblShutdownTimeSchedule2StopTimeRange"
        Me.lblShutdownTimeSchedule2StopTimeRange.Text = "[00:00 - 23:59]"
        'lblShutdownTimeSchedule1Day
        Me.lblShutdownTimeSchedule1Day.AutoSize = True
        Me.lblShutdownTimeSchedule1Day.Location = New System.Drawing.Point(8, 50)
        Me.lblShutdownTimeSchedule1Day.Name = "lblShutdownTimeSchedule1Day"
        Me.lblShutdownTimeSchedule1Day.Text = "Shutdown Time Schedule 1 Day"
        'lblShutdownTimeSchedule1
        Me.lblShutdownTimeSchedule1.AutoSize = True
        Me.lblShutdownTimeSchedule1.Location = New System.Drawing.Point(8, 24)
        Me.lblShutdownTimeSchedule1.Name = "lblShutdownTimeSchedule1"
        Me.lblShutdownTimeSchedule1.Text = "Shutdown Time Schedule 1"
        'lblShutdownTimeSchedule1StopTime
        Me.lblShutdownTimeSchedule1StopTime.AutoSize = True
        Me.lblShutdownTimeSchedule1StopTime.Location = New System.Drawing.Point(8, 100)
        Me.lblShutdownTimeSchedule1StopTime.Name = "lblShutdownTimeSchedule1StopTime"
        Me.lblShutdownTimeSchedule1StopTime.Text = "Shutdown Time Schedule 1 Stop Time"
        'lblShutdownTimeSchedule1StartTime
        Me.lblShutdownTimeSchedule1StartTime.AutoSize = True
        Me.lblShutdownTimeSchedule1StartTime.Location = New System.Drawing.Point(8, 75)
        Me.lblShutdownTimeSchedule1StartTime.Name = "lblShutdownTimeSchedule1StartTime"
        Me.lblShutdownTimeSchedule1StartTime.Text = "Shutdown Time Schedule 1 Start Time"
        'Label822
        Me.Label822.AutoSize = True
        Me.Label822.Location = New System.Drawing.Point(3, 3)
        Me.Label822.Name = "Label822"
        Me.Label822.Visible = False
        'lblShutdownTimeSchedule1StopTimeRange
        Me.lblShutdownTimeSchedule1StopTimeRange.AutoSize = True
        Me.lblShutdownTimeSchedule1StopTimeRange.Location = New System.Drawing.Point(325, 100)
        Me.lblShutdownTimeSchedule1StopTimeRange.Name = "lblShutdownTimeSchedule1StopTimeRange"
        Me.lblShutdownTimeSchedule1StopTimeRange.Text = "[00:00 - 23:59]"
        'gbRunSchedule
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule4StopTime)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule4StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule3StopTime)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule3StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorExercise)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorExercise)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule1)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule1)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule1Day)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule1Day)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule1StopTime)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule1StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule2)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule2)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule2Day)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule2Day)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule2StopTime)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule2StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule3)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule3)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule3Day)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule3Day)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule4)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule4)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule4Day)
        Me.gbRunSchedule.Controls.Add(Me.cbGeneratorSchedule4Day)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule1StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule1StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule1StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule2StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule2StartTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule3StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule3StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule3StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorSchedule4StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule4StartTime)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule4StopTime)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorStartTimeExercise)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorStartTimeExercise)
        Me.gbRunSchedule.Controls.Add(Me.lblFactoryIOSS_Run_Hours)
        Me.gbRunSchedule.Controls.Add(Me.nudFactoryIOSS_Run_Hours)
        Me.gbRunSchedule.Controls.Add(Me.lblGeneratorMaxDaysExercise)
        Me.gbRunSchedule.Controls.Add(Me.nudGeneratorMaxDaysExercise)
        Me.gbRunSchedule.Controls.Add(Me.dtpGeneratorSchedule2StopTime)
        Me.gbRunSchedule.Location = New System.Drawing.Point(3, 440)
        Me.gbRunSchedule.Name = "gbRunSchedule"
        Me.gbRunSchedule.Size = New System.Drawing.Size(778, 280)
        Me.gbRunSchedule.TabIndex = 7
        Me.gbRunSchedule.Text = "Run Schedule"
        'lblGeneratorSchedule4StopTime
        Me.lblGeneratorSchedule4StopTime.AutoSize = True
        Me.lblGeneratorSchedule4StopTime.Location = New System.Drawing.Point(389, 255)
        Me.lblGeneratorSchedule4StopTime.Name = "lblGeneratorSchedule4StopTime"
        Me.lblGeneratorSchedule4StopTime.Text = "Generator Schedule 4 Stop Time"
        'cbGeneratorSchedule4StopTime
        Me.cbGeneratorSchedule4StopTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule4StopTime.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule4StopTime.Location = New System.Drawing.Point(604, 251)
        Me.cbGeneratorSchedule4StopTime.Name = "cbGeneratorSchedule4StopTime"
        Me.cbGeneratorSchedule4StopTime.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule4StopTime.TabIndex = 1
        'lblGeneratorSchedule3StopTime
        Me.lblGeneratorSchedule3StopTime.AutoSize = True
        Me.lblGeneratorSchedule3StopTime.Location = New System.Drawing.Point(389, 152)
        Me.lblGeneratorSchedule3StopTime.Name = "lblGeneratorSchedule3StopTime"
        Me.lblGeneratorSchedule3StopTime.Text = "Generator Schedule 3 Stop Time"
        'cbGeneratorSchedule3StopTime
        Me.cbGeneratorSchedule3StopTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule3StopTime.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule3StopTime.Location = New System.Drawing.Point(604, 148)
        Me.cbGeneratorSchedule3StopTime.Name = "cbGeneratorSchedule3StopTime"
        Me.cbGeneratorSchedule3StopTime.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule3StopTime.TabIndex = 3
        'lblGeneratorExercise
        Me.lblGeneratorExercise.AutoSize = True
        Me.lblGeneratorExercise.Location = New System.Drawing.Point(8, 24)
        Me.lblGeneratorExercise.Name = "lblGeneratorExercise"
        Me.lblGeneratorExercise.Text = "Generator Exercise"
        'cbGeneratorExercise
        Me.cbGeneratorExercise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorExercise.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorExercise.Location = New System.Drawing.Point(223, 20)
        Me.cbGeneratorExercise.Name = "cbGeneratorExercise"
        Me.cbGeneratorExercise.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorExercise.TabIndex = 5
        'lblGeneratorSchedule1
        Me.lblGeneratorSchedule1.AutoSize = True
        Me.lblGeneratorSchedule1.Location = New System.Drawing.Point(8, 125)
        Me.lblGeneratorSchedule1.Name = "lblGeneratorSchedule1"
        Me.lblGeneratorSchedule1.Text = "Generator Schedule 1"
        'cbGeneratorSchedule1
        Me.cbGeneratorSchedule1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule1.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule1.Location = New System.Drawing.Point(223, 121)
        Me.cbGeneratorSchedule1.Name = "cbGeneratorSchedule1"
        Me.cbGeneratorSchedule1.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule1.TabIndex = 7
        'lblGeneratorSchedule1Day
        Me.lblGeneratorSchedule1Day.AutoSize = True
        Me.lblGeneratorSchedule1Day.Location = New System.Drawing.Point(8, 151)
        Me.lblGeneratorSchedule1Day.Name = "lblGeneratorSchedule1Day"
        Me.lblGeneratorSchedule1Day.Text = "Generator Schedule 1 Day"
        'cbGeneratorSchedule1Day
        Me.cbGeneratorSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbGeneratorSchedule1Day.Location = New System.Drawing.Point(223, 147)
        Me.cbGeneratorSchedule1Day.Name = "cbGeneratorSchedule1Day"
        Me.cbGeneratorSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbGeneratorSchedule1Day.TabIndex = 9
        'lblGeneratorSchedule1StopTime
        Me.lblGeneratorSchedule1StopTime.AutoSize = True
        Me.lblGeneratorSchedule1StopTime.Location = New System.Drawing.Point(8, 202)
        Me.lblGeneratorSchedule1StopTime.Name = "lblGeneratorSchedule1StopTime"
        Me.lblGeneratorSchedule1StopTime.Text = "Generator Schedule 1 Stop Time"
        'cbGeneratorSchedule1StopTime
        Me.cbGeneratorSchedule1StopTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule1StopTime.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule1StopTime.Location = New System.Drawing.Point(223, 198)
        Me.cbGeneratorSchedule1StopTime.Name = "cbGeneratorSchedule1StopTime"
        Me.cbGeneratorSchedule1StopTime.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule1StopTime.TabIndex = 11
        'lblGeneratorSchedule2
        Me.lblGeneratorSchedule2.AutoSize = True
        Me.lblGeneratorSchedule2.Location = New System.Drawing.Point(8, 228)
        Me.lblGeneratorSchedule2.Name = "lblGeneratorSchedule2"
        Me.lblGeneratorSchedule2.Text = "Generator Schedule 2"
        'cbGeneratorSchedule2
        Me.cbGeneratorSchedule2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule2.Location = New System.Drawing.Point(223, 224)
        Me.cbGeneratorSchedule2.Name = "cbGeneratorSchedule2"
        Me.cbGeneratorSchedule2.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule2.TabIndex = 13
        'lblGeneratorSchedule2Day
        Me.lblGeneratorSchedule2Day.AutoSize = True
        Me.lblGeneratorSchedule2Day.Location = New System.Drawing.Point(8, 254)
        Me.lblGeneratorSchedule2Day.Name = "lblGeneratorSchedule2Day"
        Me.lblGeneratorSchedule2Day.Text = "Generator Schedule 2 Day"
        'cbGeneratorSchedule2Day
        Me.cbGeneratorSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbGeneratorSchedule2Day.Location = New System.Drawing.Point(223, 250)
        Me.cbGeneratorSchedule2Day.Name = "cbGeneratorSchedule2Day"
        Me.cbGeneratorSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbGeneratorSchedule2Day.TabIndex = 15
        'lblGeneratorSchedule2StopTime
        Me.lblGeneratorSchedule2StopTime.AutoSize = True
        Me.lblGeneratorSchedule2StopTime.Location = New System.Drawing.Point(389, 49)
        Me.lblGeneratorSchedule2StopTime.Name = "lblGeneratorSchedule2StopTime"
        Me.lblGeneratorSchedule2StopTime.Text = "Generator Schedule 2 Stop Time"
        'cbGeneratorSchedule2StopTime
        Me.cbGeneratorSchedule2StopTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule2StopTime.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule2StopTime.Location = New System.Drawing.Point(604, 45)
        Me.cbGeneratorSchedule2StopTime.Name = "cbGeneratorSchedule2StopTime"
        Me.cbGeneratorSchedule2StopTime.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule2StopTime.TabIndex = 17
        'lblGeneratorSchedule3
        Me.lblGeneratorSchedule3.AutoSize = True
        Me.lblGeneratorSchedule3.Location = New System.Drawing.Point(389, 75)
        Me.lblGeneratorSchedule3.Name = "lblGeneratorSchedule3"
        Me.lblGeneratorSchedule3.Text = "Generator Schedule 3"
        'cbGeneratorSchedule3
        Me.cbGeneratorSchedule3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule3.Location = New System.Drawing.Point(604, 71)
        Me.cbGeneratorSchedule3.Name = "cbGeneratorSchedule3"
        Me.cbGeneratorSchedule3.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule3.TabIndex = 19
        'lblGeneratorSchedule3Day
        Me.lblGeneratorSchedule3Day.AutoSize = True
        Me.lblGeneratorSchedule3Day.Location = New System.Drawing.Point(389, 101)
        Me.lblGeneratorSchedule3Day.Name = "lblGeneratorSchedule3Day"
        Me.lblGeneratorSchedule3Day.Text = "Generator Schedule 3 Day"
        'cbGeneratorSchedule3Day
        Me.cbGeneratorSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbGeneratorSchedule3Day.Location = New System.Drawing.Point(604, 97)
        Me.cbGeneratorSchedule3Day.Name = "cbGeneratorSchedule3Day"
        Me.cbGeneratorSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbGeneratorSchedule3Day.TabIndex = 21
        'lblGeneratorSchedule4
        Me.lblGeneratorSchedule4.AutoSize = True
        Me.lblGeneratorSchedule4.Location = New System.Drawing.Point(389, 178)
        Me.lblGeneratorSchedule4.Name = "lblGeneratorSchedule4"
        Me.lblGeneratorSchedule4.Text = "Generator Schedule 4"
        'cbGeneratorSchedule4
        Me.cbGeneratorSchedule4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGeneratorSchedule4.Location = New System.Drawing.Point(604, 174)
        Me.cbGeneratorSchedule4.Name = "cbGeneratorSchedule4"
        Me.cbGeneratorSchedule4.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorSchedule4.TabIndex = 23
        'lblGeneratorSchedule4Day
        Me.lblGeneratorSchedule4Day.AutoSize = True
        Me.lblGeneratorSchedule4Day.Location = New System.Drawing.Point(389, 204)
        Me.lblGeneratorSchedule4Day.Name = "lblGeneratorSchedule4Day"
        Me.lblGeneratorSchedule4Day.Text = "Generator Schedule 4 Day"
        'cbGeneratorSchedule4Day
        Me.cbGeneratorSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbGeneratorSchedule4Day.Location = New System.Drawing.Point(604, 200)
        Me.cbGeneratorSchedule4Day.Name = "cbGeneratorSchedule4Day"
        Me.cbGeneratorSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbGeneratorSchedule4Day.TabIndex = 25
        'lblGeneratorSchedule1StartTime
        Me.lblGeneratorSchedule1StartTime.AutoSize = True
        Me.lblGeneratorSchedule1StartTime.Location = New System.Drawing.Point(8, 176)
        Me.lblGeneratorSchedule1StartTime.Name = "lblGeneratorSchedule1StartTime"
        Me.lblGeneratorSchedule1StartTime.Text = "Generator Schedule 1 Start Time"
        'dtpGeneratorSchedule1StartTime
        Me.dtpGeneratorSchedule1StartTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule1StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule1StartTime.Location = New System.Drawing.Point(223, 173)
        Me.dtpGeneratorSchedule1StartTime.Name = "dtpGeneratorSchedule1StartTime"
        Me.dtpGeneratorSchedule1StartTime.ShowUpDown = True
        Me.dtpGeneratorSchedule1StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule1StartTime.TabIndex = 27
        'dtpGeneratorSchedule1StopTime
        Me.dtpGeneratorSchedule1StopTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule1StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule1StopTime.Location = New System.Drawing.Point(319, 198)
        Me.dtpGeneratorSchedule1StopTime.Name = "dtpGeneratorSchedule1StopTime"
        Me.dtpGeneratorSchedule1StopTime.ShowUpDown = True
        Me.dtpGeneratorSchedule1StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule1StopTime.TabIndex = 28
        'lblGeneratorSchedule2StartTime
        Me.lblGeneratorSchedule2StartTime.AutoSize = True
        Me.lblGeneratorSchedule2StartTime.Location = New System.Drawing.Point(389, 23)
        Me.lblGeneratorSchedule2StartTime.Name = "lblGeneratorSchedule2StartTime"
        Me.lblGeneratorSchedule2StartTime.Text = "Generator Schedule 2 Start Time"
        'dtpGeneratorSchedule2StartTime
        Me.dtpGeneratorSchedule2StartTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule2StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule2StartTime.Location = New System.Drawing.Point(604, 20)
        Me.dtpGeneratorSchedule2StartTime.Name = "dtpGeneratorSchedule2StartTime"
        Me.dtpGeneratorSchedule2StartTime.ShowUpDown = True
        Me.dtpGeneratorSchedule2StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule2StartTime.TabIndex = 30
        'lblGeneratorSchedule3StartTime
        Me.lblGeneratorSchedule3StartTime.AutoSize = True
        Me.lblGeneratorSchedule3StartTime.Location = New System.Drawing.Point(389, 126)
        Me.lblGeneratorSchedule3StartTime.Name = "lblGeneratorSchedule3StartTime"
        Me.lblGeneratorSchedule3StartTime.Text = "Generator Schedule 3 Start Time"
        'dtpGeneratorSchedule3StartTime
        Me.dtpGeneratorSchedule3StartTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule3StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule3StartTime.Location = New System.Drawing.Point(604, 123)
        Me.dtpGeneratorSchedule3StartTime.Name = "dtpGeneratorSchedule3StartTime"
        Me.dtpGeneratorSchedule3StartTime.ShowUpDown = True
        Me.dtpGeneratorSchedule3StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule3StartTime.TabIndex = 32
        'dtpGeneratorSchedule3StopTime
        Me.dtpGeneratorSchedule3StopTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule3StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule3StopTime.Location = New System.Drawing.Point(700, 148)
        Me.dtpGeneratorSchedule3StopTime.Name = "dtpGeneratorSchedule3StopTime"
        Me.dtpGeneratorSchedule3StopTime.ShowUpDown = True
        Me.dtpGeneratorSchedule3StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule3StopTime.TabIndex = 33
        'lblGeneratorSchedule4StartTime
        Me.lblGeneratorSchedule4StartTime.AutoSize = True
        Me.lblGeneratorSchedule4StartTime.Location = New System.Drawing.Point(389, 229)
        Me.lblGeneratorSchedule4StartTime.Name = "lblGeneratorSchedule4StartTime"
        Me.lblGeneratorSchedule4StartTime.Text = "Generator Schedule 4 Start Time"
        'dtpGeneratorSchedule4StartTime
        Me.dtpGeneratorSchedule4StartTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule4StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule4StartTime.Location = New System.Drawing.Point(604, 226)
        Me.dtpGeneratorSchedule4StartTime.Name = "dtpGeneratorSchedule4StartTime"
        Me.dtpGeneratorSchedule4StartTime.ShowUpDown = True
        Me.dtpGeneratorSchedule4StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule4StartTime.TabIndex = 35
        'dtpGeneratorSchedule4StopTime
        Me.dtpGeneratorSchedule4StopTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule4StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule4StopTime.Location = New System.Drawing.Point(700, 251)
        Me.dtpGeneratorSchedule4StopTime.Name = "dtpGeneratorSchedule4StopTime"
        Me.dtpGeneratorSchedule4StopTime.ShowUpDown = True
        Me.dtpGeneratorSchedule4StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule4StopTime.TabIndex = 36
        'lblGeneratorStartTimeExercise
        Me.lblGeneratorStartTimeExercise.AutoSize = True
        Me.lblGeneratorStartTimeExercise.Location = New System.Drawing.Point(8, 49)
        Me.lblGeneratorStartTimeExercise.Name = "lblGeneratorStartTimeExercise"
        Me.lblGeneratorStartTimeExercise.Text = "Generator Start Time Exercise"
        'dtpGeneratorStartTimeExercise
        Me.dtpGeneratorStartTimeExercise.CustomFormat = "HH:mm"
        Me.dtpGeneratorStartTimeExercise.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorStartTimeExercise.Location = New System.Drawing.Point(223, 46)
        Me.dtpGeneratorStartTimeExercise.Name = "dtpGeneratorStartTimeExercise"
        Me.dtpGeneratorStartTimeExercise.ShowUpDown = True
        Me.dtpGeneratorStartTimeExercise.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorStartTimeExercise.TabIndex = 38
        'lblFactoryIOSS_Run_Hours
        Me.lblFactoryIOSS_Run_Hours.AutoSize = True
        Me.lblFactoryIOSS_Run_Hours.Location = New System.Drawing.Point(8, 74)
        Me.lblFactoryIOSS_Run_Hours.Name = "lblFactoryIOSS_Run_Hours"
        Me.lblFactoryIOSS_Run_Hours.Text = "Factory IOSS Run Hours"
        'nudFactoryIOSS_Run_Hours
        Me.nudFactoryIOSS_Run_Hours.Location = New System.Drawing.Point(223, 71)
        Me.nudFactoryIOSS_Run_Hours.Maximum = 65535D
        Me.nudFactoryIOSS_Run_Hours.Name = "nudFactoryIOSS_Run_Hours"
        Me.nudFactoryIOSS_Run_Hours.Size = New System.Drawing.Size(75, 20)
        Me.nudFactoryIOSS_Run_Hours.TabIndex = 40
        'lblGeneratorMaxDaysExercise
        Me.lblGeneratorMaxDaysExercise.AutoSize = True
        Me.lblGeneratorMaxDaysExercise.Location = New System.Drawing.Point(8, 99)
        Me.lblGeneratorMaxDaysExercise.Name = "lblGeneratorMaxDaysExercise"
        Me.lblGeneratorMaxDaysExercise.Text = "Generator Max Days Exercise"
        'nudGeneratorMaxDaysExercise
        Me.nudGeneratorMaxDaysExercise.Location = New System.Drawing.Point(223, 96)
        Me.nudGeneratorMaxDaysExercise.Maximum = 365D
        Me.nudGeneratorMaxDaysExercise.Name = "nudGeneratorMaxDaysExercise"
        Me.nudGeneratorMaxDaysExercise.Size = New System.Drawing.Size(75, 20)
        Me.nudGeneratorMaxDaysExercise.TabIndex = 42
        'dtpGeneratorSchedule2StopTime
        Me.dtpGeneratorSchedule2StopTime.CustomFormat = "HH:mm"
        Me.dtpGeneratorSchedule2StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpGeneratorSchedule2StopTime.Location = New System.Drawing.Point(700, 45)
        Me.dtpGeneratorSchedule2StopTime.Name = "dtpGeneratorSchedule2StopTime"
        Me.dtpGeneratorSchedule2StopTime.ShowUpDown = True
        Me.dtpGeneratorSchedule2StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpGeneratorSchedule2StopTime.TabIndex = 43
        Me.gbRunSchedule.ResumeLayout(False)
        Me.gbRunSchedule.PerformLayout()
        Me.gbFallBackSchedule.ResumeLayout(False)
        Me.gbFallBackSchedule.PerformLayout()
        Me.panelGenSchedStart.ResumeLayout(False)
        Me.panelGenSchedStart.PerformLayout()
        Me.tabGenScheduleStart.ResumeLayout(False)
        Me.tabGenScheduleStart.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabPowerQuality page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabPowerQuality()
        Me.panelPowerQuality = New System.Windows.Forms.Panel()
        Me.gbPowerQualityFrequency = New System.Windows.Forms.GroupBox()
        Me.lblChargeLowFrequencyRampEnd = New System.Windows.Forms.Label()
        Me.lblChargeLowFrequencyRampEndRange = New System.Windows.Forms.Label()
        Me.nudChargeLowFrequencyRampEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblChargeReductionMode = New System.Windows.Forms.Label()
        Me.cbChargeReductionMode = New SP_LINK.AntiScrollComboBox()
        Me.lblExportReductionMode = New System.Windows.Forms.Label()
        Me.cbExportReductionMode = New SP_LINK.AntiScrollComboBox()
        Me.lblVoltageReductionMode = New System.Windows.Forms.Label()
        Me.cbVoltageReductionMode = New SP_LINK.AntiScrollComboBox()
        Me.lblAcCoupledFrequencyRampLimit = New System.Windows.Forms.Label()
        Me.lblAcCoupledFrequencyRampLimitRange = New System.Windows.Forms.Label()
        Me.lblAcCoupledFrequencyRampRate = New System.Windows.Forms.Label()
        Me.lblAcCoupledFrequencyRampRateRange = New System.Windows.Forms.Label()
        Me.lblExportHighFrequencyRampEnd = New System.Windows.Forms.Label()
        Me.lblExportHighFrequencyRampEndRange = New System.Windows.Forms.Label()
        Me.nudAcCoupledFrequencyRampLimit = New System.Windows.Forms.NumericUpDown()
        Me.nudAcCoupledFrequencyRampRate = New System.Windows.Forms.NumericUpDown()
        Me.nudExportHighFrequencyRampEnd = New System.Windows.Forms.NumericUpDown()
        Me.gbPowerQualityMinChargeV = New System.Windows.Forms.GroupBox()
        Me.nudVacBatteryCharging100Percent = New System.Windows.Forms.NumericUpDown()
        Me.nudVacBatteryCharging0Percent = New System.Windows.Forms.NumericUpDown()
        Me.lblVacBatteryCharging100Percent = New System.Windows.Forms.Label()
        Me.lblVacBatteryCharging0Percent = New System.Windows.Forms.Label()
        Me.lblVacBatteryCharging100PercentRange = New System.Windows.Forms.Label()
        Me.lblVacBatteryCharging0PercentRange = New System.Windows.Forms.Label()
        Me.gbPowerQualityRampRate = New System.Windows.Forms.GroupBox()
        Me.nudExportRampTime = New System.Windows.Forms.NumericUpDown()
        Me.lblExportRampTime = New System.Windows.Forms.Label()
        Me.lblGenerationManagementRampUp = New System.Windows.Forms.Label()
        Me.nudGenerationManagementRampUp = New System.Windows.Forms.NumericUpDown()
        Me.lblGenerationManagementRampDownRange = New System.Windows.Forms.Label()
        Me.lblGenerationManagementRampUpRange = New System.Windows.Forms.Label()
        Me.nudGenerationManagementRampDown = New System.Windows.Forms.NumericUpDown()
        Me.lblGenerationManagementRampDown = New System.Windows.Forms.Label()
        Me.lblExportRampTimeRange = New System.Windows.Forms.Label()
        Me.gbPowerQualityGenerationManagement = New System.Windows.Forms.GroupBox()
        Me.lblGenerationManagementMode = New System.Windows.Forms.Label()
        Me.cbGenerationManagementMode = New SP_LINK.AntiScrollComboBox()
        Me.nudGenerationManagementMaximumExportPower = New System.Windows.Forms.NumericUpDown()
        Me.nudGenerationManagementMinimumSoc = New System.Windows.Forms.NumericUpDown()
        Me.lblGenerationManagementMaximumExportPower = New System.Windows.Forms.Label()
        Me.lblGenerationManagementMaximumExportPowerRange = New System.Windows.Forms.Label()
        Me.lblGenerationManagementMinimumSoc = New System.Windows.Forms.Label()
        Me.lblGenerationManagementMinimumSocRange = New System.Windows.Forms.Label()
        Me.gbPowerQualityVoltVar = New System.Windows.Forms.GroupBox()
        Me.lblVoltVarMode = New System.Windows.Forms.Label()
        Me.cbVoltVarMode = New SP_LINK.AntiScrollComboBox()
        Me.nudVoltVarHighVoltageStop = New System.Windows.Forms.NumericUpDown()
        Me.nudLaggingVarMax = New System.Windows.Forms.NumericUpDown()
        Me.nudLeadingVarMax = New System.Windows.Forms.NumericUpDown()
        Me.nudVoltVarLowVoltageStart = New System.Windows.Forms.NumericUpDown()
        Me.lblVoltVarHighVoltageStart = New System.Windows.Forms.Label()
        Me.nudVoltVarHighVoltageStart = New System.Windows.Forms.NumericUpDown()
        Me.lblVoltVarLowVoltageStop = New System.Windows.Forms.Label()
        Me.lblVoltVarHighVoltageStartRange = New System.Windows.Forms.Label()
        Me.nudVoltVarLowVoltageStop = New System.Windows.Forms.NumericUpDown()
        Me.lblVoltVarHighVoltageStop = New System.Windows.Forms.Label()
        Me.lblVoltVarLowVoltageStopRange = New System.Windows.Forms.Label()
        Me.lblVoltVarHighVoltageStopRange = New System.Windows.Forms.Label()
        Me.lblLaggingVarMax = New System.Windows.Forms.Label()
        Me.lblLaggingVarMaxRange = New System.Windows.Forms.Label()
        Me.lblLeadingVarMax = New System.Windows.Forms.Label()
        Me.lblLeadingVarMaxRange = New System.Windows.Forms.Label()
        Me.lblVoltVarLowVoltageStart = New System.Windows.Forms.Label()
        Me.lblVoltVarLowVoltageStartRange = New System.Windows.Forms.Label()
        Me.gbPowerQualityPowerFactor = New System.Windows.Forms.GroupBox()
        Me.nudConstantVarPercent = New System.Windows.Forms.NumericUpDown()
        Me.lblConstantVarPercent = New System.Windows.Forms.Label()
        Me.lblConstantVarPercentRange = New System.Windows.Forms.Label()
        Me.cbConstantVarPercent = New SP_LINK.AntiScrollComboBox()
        Me.cbChargePowerFactor = New SP_LINK.AntiScrollComboBox()
        Me.cbPowerFactorCorrectionMode = New SP_LINK.AntiScrollComboBox()
        Me.cbSupportPowerFactor = New SP_LINK.AntiScrollComboBox()
        Me.lblChargePowerFactor = New System.Windows.Forms.Label()
        Me.lblChargePowerFactorRange = New System.Windows.Forms.Label()
        Me.lblPowerFactorCorrectionMode = New System.Windows.Forms.Label()
        Me.lblSupportPowerFactor = New System.Windows.Forms.Label()
        Me.lblSupportPowerFactorRange = New System.Windows.Forms.Label()
        Me.nudChargePowerFactor = New System.Windows.Forms.NumericUpDown()
        Me.nudSupportPowerFactor = New System.Windows.Forms.NumericUpDown()
        Me.gbPowerQualityDrm = New System.Windows.Forms.GroupBox()
        Me.lblDrmSource = New System.Windows.Forms.Label()
        Me.cbDrmSource = New SP_LINK.AntiScrollComboBox()
        Me.lblDrmMode = New System.Windows.Forms.Label()
        Me.cbDrmMode = New SP_LINK.AntiScrollComboBox()
        Me.lblDrm3ReactivePower = New System.Windows.Forms.Label()
        Me.nudDrm3ReactivePower = New System.Windows.Forms.NumericUpDown()
        Me.lblDrm7ReactivePower = New System.Windows.Forms.Label()
        Me.lblDrm3ReactivePowerRange = New System.Windows.Forms.Label()
        Me.nudDrm7ReactivePower = New System.Windows.Forms.NumericUpDown()
        Me.lblDrm7ReactivePowerRange = New System.Windows.Forms.Label()
        Me.gbPowerQualityVoltageBalance = New System.Windows.Forms.GroupBox()
        Me.lblVoltageBalanceMode = New System.Windows.Forms.Label()
        Me.cbVoltageBalanceMode = New SP_LINK.AntiScrollComboBox()
        Me.gbPowerQualityCos = New System.Windows.Forms.GroupBox()
        Me.nudVoltWattVoltageStart = New System.Windows.Forms.NumericUpDown()
        Me.lblVoltWattVoltageStop = New System.Windows.Forms.Label()
        Me.lblVoltWattVoltageStopRange = New System.Windows.Forms.Label()
        Me.lblVoltWattVoltageStart = New System.Windows.Forms.Label()
        Me.lblVoltWattVoltageStartRange = New System.Windows.Forms.Label()
        Me.cbCosPowerFactorEnd = New SP_LINK.AntiScrollComboBox()
        Me.lblCosPowerFactorEnd = New System.Windows.Forms.Label()
        Me.nudCosPowerFactorEnd = New System.Windows.Forms.NumericUpDown()
        Me.lblCosPowerFactorEndRange = New System.Windows.Forms.Label()
        Me.lblCosMode = New System.Windows.Forms.Label()
        Me.cbCosMode = New SP_LINK.AntiScrollComboBox()
        Me.lblVoltWattMode = New System.Windows.Forms.Label()
        Me.cbVoltWattMode = New SP_LINK.AntiScrollComboBox()
        Me.nudVoltWattVoltageStop = New System.Windows.Forms.NumericUpDown()
        Me.tabPowerQuality.SuspendLayout()
        Me.panelPowerQuality.SuspendLayout()
        Me.gbPowerQualityFrequency.SuspendLayout()
        Me.gbPowerQualityMinChargeV.SuspendLayout()
        Me.gbPowerQualityRampRate.SuspendLayout()
        Me.gbPowerQualityGenerationManagement.SuspendLayout()
        Me.gbPowerQualityVoltVar.SuspendLayout()
        Me.gbPowerQualityPowerFactor.SuspendLayout()
        Me.gbPowerQualityDrm.SuspendLayout()
        Me.gbPowerQualityVoltageBalance.SuspendLayout()
        Me.gbPowerQualityCos.SuspendLayout()
        'tabPowerQuality
        Me.tabPowerQuality.Controls.Add(Me.panelPowerQuality)
        Me.tabPowerQuality.Location = New System.Drawing.Point(4, 22)
        Me.tabPowerQuality.Name = "tabPowerQuality"
        Me.tabPowerQuality.Size = New System.Drawing.Size(970, 416)
        Me.tabPowerQuality.Text = "Power Quality"
        'panelPowerQuality
        Me.panelPowerQuality.AutoScroll = True
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityFrequency)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityMinChargeV)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityRampRate)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityGenerationManagement)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityVoltVar)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityPowerFactor)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityDrm)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityVoltageBalance)
        Me.panelPowerQuality.Controls.Add(Me.gbPowerQualityCos)
        Me.panelPowerQuality.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelPowerQuality.Location = New System.Drawing.Point(0, 0)
        Me.panelPowerQuality.Name = "panelPowerQuality"
        Me.panelPowerQuality.Size = New System.Drawing.Size(970, 416)
        Me.panelPowerQuality.TabIndex = 0
        'gbPowerQualityFrequency
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblChargeLowFrequencyRampEnd)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblChargeLowFrequencyRampEndRange)
        Me.gbPowerQualityFrequency.Controls.Add(Me.nudChargeLowFrequencyRampEnd)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblChargeReductionMode)
        Me.gbPowerQualityFrequency.Controls.Add(Me.cbChargeReductionMode)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblExportReductionMode)
        Me.gbPowerQualityFrequency.Controls.Add(Me.cbExportReductionMode)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblVoltageReductionMode)
        Me.gbPowerQualityFrequency.Controls.Add(Me.cbVoltageReductionMode)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblAcCoupledFrequencyRampLimit)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblAcCoupledFrequencyRampLimitRange)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblAcCoupledFrequencyRampRate)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblAcCoupledFrequencyRampRateRange)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblExportHighFrequencyRampEnd)
        Me.gbPowerQualityFrequency.Controls.Add(Me.lblExportHighFrequencyRampEndRange)
        Me.gbPowerQualityFrequency.Controls.Add(Me.nudAcCoupledFrequencyRampLimit)
        Me.gbPowerQualityFrequency.Controls.Add(Me.nudAcCoupledFrequencyRampRate)
        Me.gbPowerQualityFrequency.Controls.Add(Me.nudExportHighFrequencyRampEnd)
        Me.gbPowerQualityFrequency.Location = New System.Drawing.Point(3, 3)
        Me.gbPowerQualityFrequency.Name = "gbPowerQualityFrequency"
        Me.gbPowerQualityFrequency.Size = New System.Drawing.Size(435, 201)
        Me.gbPowerQualityFrequency.TabIndex = 0
        Me.gbPowerQualityFrequency.Text = "Power Quality Frequency"
        'lblChargeLowFrequencyRampEnd
        Me.lblChargeLowFrequencyRampEnd.AutoSize = True
        Me.lblChargeLowFrequencyRampEnd.Location = New System.Drawing.Point(8, 23)
        Me.lblChargeLowFrequencyRampEnd.Name = "lblChargeLowFrequencyRampEnd"
        Me.lblChargeLowFrequencyRampEnd.Text = "Charge Low Frequency Ramp End"
        'lblChargeLowFrequencyRampEndRange
        Me.lblChargeLowFrequencyRampEndRange.AutoSize = True
        Me.lblChargeLowFrequencyRampEndRange.Location = New System.Drawing.Point(304, 23)
        Me.lblChargeLowFrequencyRampEndRange.Name = "lblChargeLowFrequencyRampEndRange"
        Me.lblChargeLowFrequencyRampEndRange.Text = "[40.0 - 70.0 Hz]"
        'nudChargeLowFrequencyRampEnd
        Me.nudChargeLowFrequencyRampEnd.DecimalPlaces = 1
        Me.nudChargeLowFrequencyRampEnd.Increment = 0.1D
        Me.nudChargeLowFrequencyRampEnd.Location = New System.Drawing.Point(223, 20)
        Me.nudChargeLowFrequencyRampEnd.Maximum = 70D
        Me.nudChargeLowFrequencyRampEnd.Minimum = 40D
        Me.nudChargeLowFrequencyRampEnd.Name = "nudChargeLowFrequencyRampEnd"
        Me.nudChargeLowFrequencyRampEnd.Size = New System.Drawing.Size(75, 20)
        Me.nudChargeLowFrequencyRampEnd.TabIndex = 2
        'lblChargeReductionMode
        Me.lblChargeReductionMode.AutoSize = True
        Me.lblChargeReductionMode.Location = New System.Drawing.Point(8, 49)
        Me.lblChargeReductionMode.Name = "lblChargeReductionMode"
        Me.lblChargeReductionMode.Text = "Charge Reduction Mode"
        'cbChargeReductionMode
        Me.cbChargeReductionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChargeReductionMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbChargeReductionMode.Location = New System.Drawing.Point(223, 45)
        Me.cbChargeReductionMode.Name = "cbChargeReductionMode"
        Me.cbChargeReductionMode.Size = New System.Drawing.Size(90, 21)
        Me.cbChargeReductionMode.TabIndex = 4
        'lblExportReductionMode
        Me.lblExportReductionMode.AutoSize = True
        Me.lblExportReductionMode.Location = New System.Drawing.Point(8, 75)
        Me.lblExportReductionMode.Name = "lblExportReductionMode"
        Me.lblExportReductionMode.Text = "Export Reduction Mode"
        'cbExportReductionMode
        Me.cbExportReductionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExportReductionMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbExportReductionMode.Location = New System.Drawing.Point(223, 71)
        Me.cbExportReductionMode.Name = "cbExportReductionMode"
        Me.cbExportReductionMode.Size = New System.Drawing.Size(90, 21)
        Me.cbExportReductionMode.TabIndex = 6
        'lblVoltageReductionMode
        Me.lblVoltageReductionMode.AutoSize = True
        Me.lblVoltageReductionMode.Location = New System.Drawing.Point(8, 101)
        Me.lblVoltageReductionMode.Name = "lblVoltageReductionMode"
        Me.lblVoltageReductionMode.Text = "Voltage Reduction Mode"
        'cbVoltageReductionMode
        Me.cbVoltageReductionMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVoltageReductionMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbVoltageReductionMode.Location = New System.Drawing.Point(223, 97)
        Me.cbVoltageReductionMode.Name = "cbVoltageReductionMode"
        Me.cbVoltageReductionMode.Size = New System.Drawing.Size(90, 21)
        Me.cbVoltageReductionMode.TabIndex = 8
        'lblAcCoupledFrequencyRampLimit
        Me.lblAcCoupledFrequencyRampLimit.AutoSize = True
        Me.lblAcCoupledFrequencyRampLimit.Location = New System.Drawing.Point(8, 126)
        Me.lblAcCoupledFrequencyRampLimit.Name = "lblAcCoupledFrequencyRampLimit"
        Me.lblAcCoupledFrequencyRampLimit.Text = "AC Coupled Frequency Ramp Limit"
        'lblAcCoupledFrequencyRampLimitRange
        Me.lblAcCoupledFrequencyRampLimitRange.AutoSize = True
        Me.lblAcCoupledFrequencyRampLimitRange.Location = New System.Drawing.Point(304, 126)
        Me.lblAcCoupledFrequencyRampLimitRange.Name = "lblAcCoupledFrequencyRampLimitRange"
        Me.lblAcCoupledFrequencyRampLimitRange.Text = "[0.0 - 20.0 Hz]"
        'lblAcCoupledFrequencyRampRate
        Me.lblAcCoupledFrequencyRampRate.AutoSize = True
        Me.lblAcCoupledFrequencyRampRate.Location = New System.Drawing.Point(8, 151)
        Me.lblAcCoupledFrequencyRampRate.Name = "lblAcCoupledFrequencyRampRate"
        Me.lblAcCoupledFrequencyRampRate.Text = "AC Coupled Frequency Ramp Rate"
        'lblAcCoupledFrequencyRampRateRange
        Me.lblAcCoupledFrequencyRampRateRange.AutoSize = True
        Me.lblAcCoupledFrequencyRampRateRange.Location = New System.Drawing.Point(304, 151)
        Me.lblAcCoupledFrequencyRampRateRange.Name = "lblAcCoupledFrequencyRampRateRange"
        Me.lblAcCoupledFrequencyRampRateRange.Text = "[0.0 - 100.0 %/Hz]"
        'lblExportHighFrequencyRampEnd
        Me.lblExportHighFrequencyRampEnd.AutoSize = True
        Me.lblExportHighFrequencyRampEnd.Location = New System.Drawing.Point(8, 176)
        Me.lblExportHighFrequencyRampEnd.Name = "lblExportHighFrequencyRampEnd"
        Me.lblExportHighFrequencyRampEnd.Text = "Export High Frequency Ramp End"
        'lblExportHighFrequencyRampEndRange
        Me.lblExportHighFrequencyRampEndRange.AutoSize = True
        Me.lblExportHighFrequencyRampEndRange.Location = New System.Drawing.Point(304, 176)
        Me.lblExportHighFrequencyRampEndRange.Name = "lblExportHighFrequencyRampEndRange"
        Me.lblExportHighFrequencyRampEndRange.Text = "[40.0 - 70.0 Hz]"
        'nudAcCoupledFrequencyRampLimit
        Me.nudAcCoupledFrequencyRampLimit.DecimalPlaces = 1
        Me.nudAcCoupledFrequencyRampLimit.Increment = 0.1D
        Me.nudAcCoupledFrequencyRampLimit.Location = New System.Drawing.Point(223, 123)
        Me.nudAcCoupledFrequencyRampLimit.Maximum = 20D
        Me.nudAcCoupledFrequencyRampLimit.Name = "nudAcCoupledFrequencyRampLimit"
        Me.nudAcCoupledFrequencyRampLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudAcCoupledFrequencyRampLimit.TabIndex = 15
        'nudAcCoupledFrequencyRampRate
        Me.nudAcCoupledFrequencyRampRate.DecimalPlaces = 1
        Me.nudAcCoupledFrequencyRampRate.Increment = 0.1D
        Me.nudAcCoupledFrequencyRampRate.Location = New System.Drawing.Point(223, 148)
        Me.nudAcCoupledFrequencyRampRate.Name = "nudAcCoupledFrequencyRampRate"
        Me.nudAcCoupledFrequencyRampRate.Size = New System.Drawing.Size(75, 20)
        Me.nudAcCoupledFrequencyRampRate.TabIndex = 16
        'nudExportHighFrequencyRampEnd
        Me.nudExportHighFrequencyRampEnd.DecimalPlaces = 1
        Me.nudExportHighFrequencyRampEnd.Increment = 0.1D
        Me.nudExportHighFrequencyRampEnd.Location = New System.Drawing.Point(223, 173)
        Me.nudExportHighFrequencyRampEnd.Maximum = 70D
        Me.nudExportHighFrequencyRampEnd.Minimum = 40D
        Me.nudExportHighFrequencyRampEnd.Name = "nudExportHighFrequencyRampEnd"
        Me.nudExportHighFrequencyRampEnd.Size = New System.Drawing.Size(75, 20)
        Me.nudExportHighFrequencyRampEnd.TabIndex = 17
        'gbPowerQualityMinChargeV
        Me.gbPowerQualityMinChargeV.Controls.Add(Me.nudVacBatteryCharging100Percent)
        Me.gbPowerQualityMinChargeV.Controls.Add(Me.nudVacBatteryCharging0Percent)
        Me.gbPowerQualityMinChargeV.Controls.Add(Me.lblVacBatteryCharging100Percent)
        Me.gbPowerQualityMinChargeV.Controls.Add(Me.lblVacBatteryCharging0Percent)
        Me.gbPowerQualityMinChargeV.Controls.Add(Me.lblVacBatteryCharging100PercentRange)
        Me.gbPowerQualityMinChargeV.Controls.Add(Me.lblVacBatteryCharging0PercentRange)
        Me.gbPowerQualityMinChargeV.Location = New System.Drawing.Point(438, 3)
        Me.gbPowerQualityMinChargeV.Name = "gbPowerQualityMinChargeV"
        Me.gbPowerQualityMinChargeV.Size = New System.Drawing.Size(389, 73)
        Me.gbPowerQualityMinChargeV.TabIndex = 1
        Me.gbPowerQualityMinChargeV.Text = "Power Quality Min Charge Voltage"
        'nudVacBatteryCharging100Percent
        Me.nudVacBatteryCharging100Percent.DecimalPlaces = 1
        Me.nudVacBatteryCharging100Percent.Increment = 0.1D
        Me.nudVacBatteryCharging100Percent.Location = New System.Drawing.Point(183, 20)
        Me.nudVacBatteryCharging100Percent.Maximum = 260D
        Me.nudVacBatteryCharging100Percent.Minimum = 180D
        Me.nudVacBatteryCharging100Percent.Name = "nudVacBatteryCharging100Percent"
        Me.nudVacBatteryCharging100Percent.Size = New System.Drawing.Size(75, 20)
        Me.nudVacBatteryCharging100Percent.TabIndex = 0
        'nudVacBatteryCharging0Percent
        Me.nudVacBatteryCharging0Percent.DecimalPlaces = 1
        Me.nudVacBatteryCharging0Percent.Increment = 0.1D
        Me.nudVacBatteryCharging0Percent.Location = New System.Drawing.Point(183, 45)
        Me.nudVacBatteryCharging0Percent.Maximum = 260D
        Me.nudVacBatteryCharging0Percent.Minimum = 180D
        Me.nudVacBatteryCharging0Percent.Name = "nudVacBatteryCharging0Percent"
        Me.nudVacBatteryCharging0Percent.Size = New System.Drawing.Size(75, 20)
        Me.nudVacBatteryCharging0Percent.TabIndex = 1
        'lblVacBatteryCharging100Percent
        Me.lblVacBatteryCharging100Percent.AutoSize = True
        Me.lblVacBatteryCharging100Percent.Location = New System.Drawing.Point(8, 23)
        Me.lblVacBatteryCharging100Percent.Name = "lblVacBatteryCharging100Percent"
        Me.lblVacBatteryCharging100Percent.Text = "Vac Battery Charging 100%"
        'lblVacBatteryCharging0Percent
        Me.lblVacBatteryCharging0Percent.AutoSize = True
        Me.lblVacBatteryCharging0Percent.Location = New System.Drawing.Point(8, 48)
        Me.lblVacBatteryCharging0Percent.Name = "lblVacBatteryCharging0Percent"
        Me.lblVacBatteryCharging0Percent.Text = "Vac Battery Charging 0%"
        'lblVacBatteryCharging100PercentRange
        Me.lblVacBatteryCharging100PercentRange.AutoSize = True
        Me.lblVacBatteryCharging100PercentRange.Location = New System.Drawing.Point(264, 23)
        Me.lblVacBatteryCharging100PercentRange.Name = "lblVacBatteryCharging100PercentRange"
        Me.lblVacBatteryCharging100PercentRange.Text = "[180.0 - 260.0 V]"
        'lblVacBatteryCharging0PercentRange
        Me.lblVacBatteryCharging0PercentRange.AutoSize = True
        Me.lblVacBatteryCharging0PercentRange.Location = New System.Drawing.Point(264, 48)
        Me.lblVacBatteryCharging0PercentRange.Name = "lblVacBatteryCharging0PercentRange"
        Me.lblVacBatteryCharging0PercentRange.Text = "[180.0 - 260.0 V]"
        'gbPowerQualityRampRate
        Me.gbPowerQualityRampRate.Controls.Add(Me.nudExportRampTime)
        Me.gbPowerQualityRampRate.Controls.Add(Me.lblExportRampTime)
        Me.gbPowerQualityRampRate.Controls.Add(Me.lblGenerationManagementRampUp)
        Me.gbPowerQualityRampRate.Controls.Add(Me.nudGenerationManagementRampUp)
        Me.gbPowerQualityRampRate.Controls.Add(Me.lblGenerationManagementRampDownRange)
        Me.gbPowerQualityRampRate.Controls.Add(Me.lblGenerationManagementRampUpRange)
        Me.gbPowerQualityRampRate.Controls.Add(Me.nudGenerationManagementRampDown)
        Me.gbPowerQualityRampRate.Controls.Add(Me.lblGenerationManagementRampDown)
        Me.gbPowerQualityRampRate.Controls.Add(Me.lblExportRampTimeRange)
        Me.gbPowerQualityRampRate.Location = New System.Drawing.Point(438, 82)
        Me.gbPowerQualityRampRate.Name = "gbPowerQualityRampRate"
        Me.gbPowerQualityRampRate.Size = New System.Drawing.Size(422, 98)
        Me.gbPowerQualityRampRate.TabIndex = 2
        Me.gbPowerQualityRampRate.Text = "Power Quality Ramp Rate"
        'nudExportRampTime
        Me.nudExportRampTime.DecimalPlaces = 1
        Me.nudExportRampTime.Increment = 0.1D
        Me.nudExportRampTime.Location = New System.Drawing.Point(223, 20)
        Me.nudExportRampTime.Maximum = 20D
        Me.nudExportRampTime.Name = "nudExportRampTime"
        Me.nudExportRampTime.Size = New System.Drawing.Size(75, 20)
        Me.nudExportRampTime.TabIndex = 0
        'lblExportRampTime
        Me.lblExportRampTime.AutoSize = True
        Me.lblExportRampTime.Location = New System.Drawing.Point(8, 23)
        Me.lblExportRampTime.Name = "lblExportRampTime"
        Me.lblExportRampTime.Text = "Export Ramp Time"
        'lblGenerationManagementRampUp
        Me.lblGenerationManagementRampUp.AutoSize = True
        Me.lblGenerationManagementRampUp.Location = New System.Drawing.Point(8, 48)
        Me.lblGenerationManagementRampUp.Name = "lblGenerationManagementRampUp"
        Me.lblGenerationManagementRampUp.Text = "Generation Management Ramp Up"
        'nudGenerationManagementRampUp
        Me.nudGenerationManagementRampUp.Location = New System.Drawing.Point(223, 45)
        Me.nudGenerationManagementRampUp.Maximum = 1000D
        Me.nudGenerationManagementRampUp.Name = "nudGenerationManagementRampUp"
        Me.nudGenerationManagementRampUp.Size = New System.Drawing.Size(75, 20)
        Me.nudGenerationManagementRampUp.TabIndex = 3
        'lblGenerationManagementRampDownRange
        Me.lblGenerationManagementRampDownRange.AutoSize = True
        Me.lblGenerationManagementRampDownRange.Location = New System.Drawing.Point(304, 73)
        Me.lblGenerationManagementRampDownRange.Name = "lblGenerationManagementRampDownRange"
        Me.lblGenerationManagementRampDownRange.Text = "[0 - 1000 %/min]"
        'lblGenerationManagementRampUpRange
        Me.lblGenerationManagementRampUpRange.AutoSize = True
        Me.lblGenerationManagementRampUpRange.Location = New System.Drawing.Point(304, 48)
        Me.lblGenerationManagementRampUpRange.Name = "lblGenerationManagementRampUpRange"
        Me.lblGenerationManagementRampUpRange.Text = "[0 - 1000 %/min]"
        'nudGenerationManagementRampDown
        Me.nudGenerationManagementRampDown.Location = New System.Drawing.Point(223, 70)
        Me.nudGenerationManagementRampDown.Maximum = 1000D
        Me.nudGenerationManagementRampDown.Name = "nudGenerationManagementRampDown"
        Me.nudGenerationManagementRampDown.Size = New System.Drawing.Size(75, 20)
        Me.nudGenerationManagementRampDown.TabIndex = 6
        'lblGenerationManagementRampDown
        Me.lblGenerationManagementRampDown.AutoSize = True
        Me.lblGenerationManagementRampDown.Location = New System.Drawing.Point(8, 73)
        Me.lblGenerationManagementRampDown.Name = "lblGenerationManagementRampDown"
        Me.lblGenerationManagementRampDown.Text = "Generation Management Ramp Down"
        'lblExportRampTimeRange
        Me.lblExportRampTimeRange.AutoSize = True
        Me.lblExportRampTimeRange.Location = New System.Drawing.Point(304, 23)
        Me.lblExportRampTimeRange.Name = "lblExportRampTimeRange"
        Me.lblExportRampTimeRange.Text = "[0.0 - 20.0 min]"
        'gbPowerQualityGenerationManagement
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.lblGenerationManagementMode)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.cbGenerationManagementMode)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.nudGenerationManagementMaximumExportPower)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.nudGenerationManagementMinimumSoc)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.lblGenerationManagementMaximumExportPower)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.lblGenerationManagementMaximumExportPowerRange)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.lblGenerationManagementMinimumSoc)
        Me.gbPowerQualityGenerationManagement.Controls.Add(Me.lblGenerationManagementMinimumSocRange)
        Me.gbPowerQualityGenerationManagement.Location = New System.Drawing.Point(438, 186)
        Me.gbPowerQualityGenerationManagement.Name = "gbPowerQualityGenerationManagement"
        Me.gbPowerQualityGenerationManagement.Size = New System.Drawing.Size(495, 99)
        Me.gbPowerQualityGenerationManagement.TabIndex = 3
        Me.gbPowerQualityGenerationManagement.Text = "Power Quality Generation Management"
        'lblGenerationManagementMode
        Me.lblGenerationManagementMode.AutoSize = True
        Me.lblGenerationManagementMode.Location = New System.Drawing.Point(8, 24)
        Me.lblGenerationManagementMode.Name = "lblGenerationManagementMode"
        Me.lblGenerationManagementMode.Text = "Generation Management Mode"
        'cbGenerationManagementMode
        Me.cbGenerationManagementMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGenerationManagementMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGenerationManagementMode.Location = New System.Drawing.Point(296, 20)
        Me.cbGenerationManagementMode.Name = "cbGenerationManagementMode"
        Me.cbGenerationManagementMode.Size = New System.Drawing.Size(90, 21)
        Me.cbGenerationManagementMode.TabIndex = 1
        'nudGenerationManagementMaximumExportPower
        Me.nudGenerationManagementMaximumExportPower.DecimalPlaces = 1
        Me.nudGenerationManagementMaximumExportPower.Increment = 0.1D
        Me.nudGenerationManagementMaximumExportPower.Location = New System.Drawing.Point(296, 46)
        Me.nudGenerationManagementMaximumExportPower.Maximum = 250D
        Me.nudGenerationManagementMaximumExportPower.Name = "nudGenerationManagementMaximumExportPower"
        Me.nudGenerationManagementMaximumExportPower.Size = New System.Drawing.Size(75, 20)
        Me.nudGenerationManagementMaximumExportPower.TabIndex = 2
        'nudGenerationManagementMinimumSoc
        Me.nudGenerationManagementMinimumSoc.Location = New System.Drawing.Point(296, 71)
        Me.nudGenerationManagementMinimumSoc.Maximum = 99D
        Me.nudGenerationManagementMinimumSoc.Name = "nudGenerationManagementMinimumSoc"
        Me.nudGenerationManagementMinimumSoc.Size = New System.Drawing.Size(75, 20)
        Me.nudGenerationManagementMinimumSoc.TabIndex = 3
        'lblGenerationManagementMaximumExportPower
        Me.lblGenerationManagementMaximumExportPower.AutoSize = True
        Me.lblGenerationManagementMaximumExportPower.Location = New System.Drawing.Point(8, 49)
        Me.lblGenerationManagementMaximumExportPower.Name = "lblGenerationManagementMaximumExportPower"
        Me.lblGenerationManagementMaximumExportPower.Text = "Generation Management Maximum Export Power"
        'lblGenerationManagementMaximumExportPowerRange
        Me.lblGenerationManagementMaximumExportPowerRange.AutoSize = True
        Me.lblGenerationManagementMaximumExportPowerRange.Location = New System.Drawing.Point(377, 49)
        Me.lblGenerationManagementMaximumExportPowerRange.Name = "lblGenerationManagementMaximumExportPowerRange"
        Me.lblGenerationManagementMaximumExportPowerRange.Text = "[0.0 - 250.0 kW]"
        'lblGenerationManagementMinimumSoc
        Me.lblGenerationManagementMinimumSoc.AutoSize = True
        Me.lblGenerationManagementMinimumSoc.Location = New System.Drawing.Point(8, 74)
        Me.lblGenerationManagementMinimumSoc.Name = "lblGenerationManagementMinimumSoc"
        Me.lblGenerationManagementMinimumSoc.Text = "Generation Management Minimum SoC"
        'lblGenerationManagementMinimumSocRange
        Me.lblGenerationManagementMinimumSocRange.AutoSize = True
        Me.lblGenerationManagementMinimumSocRange.Location = New System.Drawing.Point(377, 74)
        Me.lblGenerationManagementMinimumSocRange.Name = "lblGenerationManagementMinimumSocRange"
        Me.lblGenerationManagementMinimumSocRange.Text = "[0 - 99 %]"
        'gbPowerQualityVoltVar
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarMode)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.cbVoltVarMode)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.nudVoltVarHighVoltageStop)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.nudLaggingVarMax)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.nudLeadingVarMax)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.nudVoltVarLowVoltageStart)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarHighVoltageStart)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.nudVoltVarHighVoltageStart)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarLowVoltageStop)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarHighVoltageStartRange)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.nudVoltVarLowVoltageStop)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarHighVoltageStop)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarLowVoltageStopRange)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarHighVoltageStopRange)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblLaggingVarMax)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblLaggingVarMaxRange)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblLeadingVarMax)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblLeadingVarMaxRange)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarLowVoltageStart)
        Me.gbPowerQualityVoltVar.Controls.Add(Me.lblVoltVarLowVoltageStartRange)
        Me.gbPowerQualityVoltVar.Location = New System.Drawing.Point(3, 210)
        Me.gbPowerQualityVoltVar.Name = "gbPowerQualityVoltVar"
        Me.gbPowerQualityVoltVar.Size = New System.Drawing.Size(403, 199)
        Me.gbPowerQualityVoltVar.TabIndex = 4
        Me.gbPowerQualityVoltVar.Text = "Power Quality Volt Var"
        'lblVoltVarMode
        Me.lblVoltVarMode.AutoSize = True
        Me.lblVoltVarMode.Location = New System.Drawing.Point(8, 24)
        Me.lblVoltVarMode.Name = "lblVoltVarMode"
        Me.lblVoltVarMode.Text = "Volt Var Mode"
        'cbVoltVarMode
        Me.cbVoltVarMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVoltVarMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbVoltVarMode.Location = New System.Drawing.Point(197, 20)
        Me.cbVoltVarMode.Name = "cbVoltVarMode"
        Me.cbVoltVarMode.Size = New System.Drawing.Size(90, 21)
        Me.cbVoltVarMode.TabIndex = 1
        'nudVoltVarHighVoltageStop
        Me.nudVoltVarHighVoltageStop.DecimalPlaces = 1
        Me.nudVoltVarHighVoltageStop.Increment = 0.1D
        Me.nudVoltVarHighVoltageStop.Location = New System.Drawing.Point(197, 46)
        Me.nudVoltVarHighVoltageStop.Maximum = 300D
        Me.nudVoltVarHighVoltageStop.Minimum = 180D
        Me.nudVoltVarHighVoltageStop.Name = "nudVoltVarHighVoltageStop"
        Me.nudVoltVarHighVoltageStop.Size = New System.Drawing.Size(75, 20)
        Me.nudVoltVarHighVoltageStop.TabIndex = 2
        'nudLaggingVarMax
        Me.nudLaggingVarMax.DecimalPlaces = 1
        Me.nudLaggingVarMax.Increment = 0.1D
        Me.nudLaggingVarMax.Location = New System.Drawing.Point(197, 71)
        Me.nudLaggingVarMax.Name = "nudLaggingVarMax"
        Me.nudLaggingVarMax.Size = New System.Drawing.Size(75, 20)
        Me.nudLaggingVarMax.TabIndex = 3
        'nudLeadingVarMax
        Me.nudLeadingVarMax.DecimalPlaces = 1
        Me.nudLeadingVarMax.Increment = 0.1D
        Me.nudLeadingVarMax.Location = New System.Drawing.Point(197, 96)
        Me.nudLeadingVarMax.Name = "nudLeadingVarMax"
        Me.nudLeadingVarMax.Size = New System.Drawing.Size(75, 20)
        Me.nudLeadingVarMax.TabIndex = 4
        'nudVoltVarLowVoltageStart
        Me.nudVoltVarLowVoltageStart.DecimalPlaces = 1
        Me.nudVoltVarLowVoltageStart.Increment = 0.1D
        Me.nudVoltVarLowVoltageStart.Location = New System.Drawing.Point(197, 121)
        Me.nudVoltVarLowVoltageStart.Maximum = 260D
        Me.nudVoltVarLowVoltageStart.Minimum = 150D
        Me.nudVoltVarLowVoltageStart.Name = "nudVoltVarLowVoltageStart"
        Me.nudVoltVarLowVoltageStart.Size = New System.Drawing.Size(75, 20)
        Me.nudVoltVarLowVoltageStart.TabIndex = 5
        'lblVoltVarHighVoltageStart
        Me.lblVoltVarHighVoltageStart.AutoSize = True
        Me.lblVoltVarHighVoltageStart.Location = New System.Drawing.Point(8, 149)
        Me.lblVoltVarHighVoltageStart.Name = "lblVoltVarHighVoltageStart"
        Me.lblVoltVarHighVoltageStart.Text = "Volt Var High Voltage Start"
        'nudVoltVarHighVoltageStart
        Me.nudVoltVarHighVoltageStart.DecimalPlaces = 1
        Me.nudVoltVarHighVoltageStart.Increment = 0.1D
        Me.nudVoltVarHighVoltageStart.Location = New System.Drawing.Point(197, 146)
        Me.nudVoltVarHighVoltageStart.Maximum = 300D
        Me.nudVoltVarHighVoltageStart.Minimum = 180D
        Me.nudVoltVarHighVoltageStart.Name = "nudVoltVarHighVoltageStart"
        Me.nudVoltVarHighVoltageStart.Size = New System.Drawing.Size(75, 20)
        Me.nudVoltVarHighVoltageStart.TabIndex = 7
        'lblVoltVarLowVoltageStop
        Me.lblVoltVarLowVoltageStop.AutoSize = True
        Me.lblVoltVarLowVoltageStop.Location = New System.Drawing.Point(8, 174)
        Me.lblVoltVarLowVoltageStop.Name = "lblVoltVarLowVoltageStop"
        Me.lblVoltVarLowVoltageStop.Text = "Volt Var Low Voltage Stop"
        'lblVoltVarHighVoltageStartRange
        Me.lblVoltVarHighVoltageStartRange.AutoSize = True
        Me.lblVoltVarHighVoltageStartRange.Location = New System.Drawing.Point(278, 149)
        Me.lblVoltVarHighVoltageStartRange.Name = "lblVoltVarHighVoltageStartRange"
        Me.lblVoltVarHighVoltageStartRange.Text = "[180.0 - 300.0 V]"
        'nudVoltVarLowVoltageStop
        Me.nudVoltVarLowVoltageStop.DecimalPlaces = 1
        Me.nudVoltVarLowVoltageStop.Increment = 0.1D
        Me.nudVoltVarLowVoltageStop.Location = New System.Drawing.Point(197, 171)
        Me.nudVoltVarLowVoltageStop.Maximum = 260D
        Me.nudVoltVarLowVoltageStop.Minimum = 150D
        Me.nudVoltVarLowVoltageStop.Name = "nudVoltVarLowVoltageStop"
        Me.nudVoltVarLowVoltageStop.Size = New System.Drawing.Size(75, 20)
        Me.nudVoltVarLowVoltageStop.TabIndex = 10
        'lblVoltVarHighVoltageStop
        Me.lblVoltVarHighVoltageStop.AutoSize = True
        Me.lblVoltVarHighVoltageStop.Location = New System.Drawing.Point(8, 49)
        Me.lblVoltVarHighVoltageStop.Name = "lblVoltVarHighVoltageStop"
        Me.lblVoltVarHighVoltageStop.Text = "Volt Var High Voltage Stop"
        'lblVoltVarLowVoltageStopRange
        Me.lblVoltVarLowVoltageStopRange.AutoSize = True
        Me.lblVoltVarLowVoltageStopRange.Location = New System.Drawing.Point(278, 174)
        Me.lblVoltVarLowVoltageStopRange.Name = "lblVoltVarLowVoltageStopRange"
        Me.lblVoltVarLowVoltageStopRange.Text = "[150.0 - 260.0 V]"
        'lblVoltVarHighVoltageStopRange
        Me.lblVoltVarHighVoltageStopRange.AutoSize = True
        Me.lblVoltVarHighVoltageStopRange.Location = New System.Drawing.Point(278, 49)
        Me.lblVoltVarHighVoltageStopRange.Name = "lblVoltVarHighVoltageStopRange"
        Me.lblVoltVarHighVoltageStopRange.Text = "[180.0 - 300.0 V]"
        'lblLaggingVarMax
        Me.lblLaggingVarMax.AutoSize = True
        Me.lblLaggingVarMax.Location = New System.Drawing.Point(8, 74)
        Me.lblLaggingVarMax.Name = "lblLaggingVarMax"
        Me.lblLaggingVarMax.Text = "Lagging Var Max"
        'lblLaggingVarMaxRange
        Me.lblLaggingVarMaxRange.AutoSize = True
        Me.lblLaggingVarMaxRange.Location = New System.Drawing.Point(278, 74)
        Me.lblLaggingVarMaxRange.Name = "lblLaggingVarMaxRange"
        Me.lblLaggingVarMaxRange.Text = "[0.0 - 100.0 %]"
        'lblLeadingVarMax
        Me.lblLeadingVarMax.AutoSize = True
        Me.lblLeadingVarMax.Location = New System.Drawing.Point(8, 99)
        Me.lblLeadingVarMax.Name = "lblLeadingVarMax"
        Me.lblLeadingVarMax.Text = "Leading Var Max"
        'lblLeadingVarMaxRange
        Me.lblLeadingVarMaxRange.AutoSize = True
        Me.lblLeadingVarMaxRange.Location = New System.Drawing.Point(278, 99)
        Me.lblLeadingVarMaxRange.Name = "lblLeadingVarMaxRange"
        Me.lblLeadingVarMaxRange.Text = "[0.0 - 100.0 %]"
        'lblVoltVarLowVoltageStart
        Me.lblVoltVarLowVoltageStart.AutoSize = True
        Me.lblVoltVarLowVoltageStart.Location = New System.Drawing.Point(8, 124)
        Me.lblVoltVarLowVoltageStart.Name = "lblVoltVarLowVoltageStart"
        Me.lblVoltVarLowVoltageStart.Text = "Volt Var Low Voltage Start"
        'lblVoltVarLowVoltageStartRange
        Me.lblVoltVarLowVoltageStartRange.AutoSize = True
        Me.lblVoltVarLowVoltageStartRange.Location = New System.Drawing.Point(278, 124)
        Me.lblVoltVarLowVoltageStartRange.Name = "lblVoltVarLowVoltageStartRange"
        Me.lblVoltVarLowVoltageStartRange.Text = "[150.0 - 260.0 V]"
        'gbPowerQualityPowerFactor
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.nudConstantVarPercent)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblConstantVarPercent)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblConstantVarPercentRange)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.cbConstantVarPercent)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.cbChargePowerFactor)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.cbPowerFactorCorrectionMode)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.cbSupportPowerFactor)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblChargePowerFactor)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblChargePowerFactorRange)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblPowerFactorCorrectionMode)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblSupportPowerFactor)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.lblSupportPowerFactorRange)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.nudChargePowerFactor)
        Me.gbPowerQualityPowerFactor.Controls.Add(Me.nudSupportPowerFactor)
        Me.gbPowerQualityPowerFactor.Location = New System.Drawing.Point(406, 291)
        Me.gbPowerQualityPowerFactor.Name = "gbPowerQualityPowerFactor"
        Me.gbPowerQualityPowerFactor.Size = New System.Drawing.Size(491, 127)
        Me.gbPowerQualityPowerFactor.TabIndex = 5
        Me.gbPowerQualityPowerFactor.Text = "Power Quality Power Factor"
        'nudConstantVarPercent
        Me.nudConstantVarPercent.DecimalPlaces = 1
        Me.nudConstantVarPercent.Increment = 0.1D
        Me.nudConstantVarPercent.Location = New System.Drawing.Point(203, 20)
        Me.nudConstantVarPercent.Name = "nudConstantVarPercent"
        Me.nudConstantVarPercent.Size = New System.Drawing.Size(75, 20)
        Me.nudConstantVarPercent.TabIndex = 0
        'lblConstantVarPercent
        Me.lblConstantVarPercent.AutoSize = True
        Me.lblConstantVarPercent.Location = New System.Drawing.Point(8, 24)
        Me.lblConstantVarPercent.Name = "lblConstantVarPercent"
        Me.lblConstantVarPercent.Text = "Constant Var %"
        'lblConstantVarPercentRange
        Me.lblConstantVarPercentRange.AutoSize = True
        Me.lblConstantVarPercentRange.Location = New System.Drawing.Point(380, 24)
        Me.lblConstantVarPercentRange.Name = "lblConstantVarPercentRange"
        Me.lblConstantVarPercentRange.Text = "[0.0 - 100.0 %]"
        'cbConstantVarPercent
        Me.cbConstantVarPercent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbConstantVarPercent.Items.AddRange(New Object() {"Leading", "Lagging"})
        Me.cbConstantVarPercent.Location = New System.Drawing.Point(284, 20)
        Me.cbConstantVarPercent.Name = "cbConstantVarPercent"
        Me.cbConstantVarPercent.Size = New System.Drawing.Size(90, 21)
        Me.cbConstantVarPercent.TabIndex = 3
        'cbChargePowerFactor
        Me.cbChargePowerFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChargePowerFactor.Items.AddRange(New Object() {"Leading", "Lagging"})
        Me.cbChargePowerFactor.Location = New System.Drawing.Point(203, 46)
        Me.cbChargePowerFactor.Name = "cbChargePowerFactor"
        Me.cbChargePowerFactor.Size = New System.Drawing.Size(90, 21)
        Me.cbChargePowerFactor.TabIndex = 4
        'cbPowerFactorCorrectionMode
        Me.cbPowerFactorCorrectionMode.Items.AddRange(New Object() {"Fixed AC Inverter p.f.", "Fixed AC Source p.f."})
        Me.cbPowerFactorCorrectionMode.Location = New System.Drawing.Point(203, 72)
        Me.cbPowerFactorCorrectionMode.Name = "cbPowerFactorCorrectionMode"
        Me.cbPowerFactorCorrectionMode.Size = New System.Drawing.Size(178, 21)
        Me.cbPowerFactorCorrectionMode.TabIndex = 5
        'cbSupportPowerFactor
        Me.cbSupportPowerFactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSupportPowerFactor.Items.AddRange(New Object() {"Leading", "Lagging"})
        Me.cbSupportPowerFactor.Location = New System.Drawing.Point(203, 98)
        Me.cbSupportPowerFactor.Name = "cbSupportPowerFactor"
        Me.cbSupportPowerFactor.Size = New System.Drawing.Size(90, 21)
        Me.cbSupportPowerFactor.TabIndex = 6
        'lblChargePowerFactor
        Me.lblChargePowerFactor.AutoSize = True
        Me.lblChargePowerFactor.Location = New System.Drawing.Point(8, 50)
        Me.lblChargePowerFactor.Name = "lblChargePowerFactor"
        Me.lblChargePowerFactor.Text = "Charge Power Factor"
        'lblChargePowerFactorRange
        Me.lblChargePowerFactorRange.AutoSize = True
        Me.lblChargePowerFactorRange.Location = New System.Drawing.Point(380, 50)
        Me.lblChargePowerFactorRange.Name = "lblChargePowerFactorRange"
        Me.lblChargePowerFactorRange.Text = "[0.00 - 1.00]"
        'lblPowerFactorCorrectionMode
        Me.lblPowerFactorCorrectionMode.AutoSize = True
        Me.lblPowerFactorCorrectionMode.Location = New System.Drawing.Point(8, 76)
        Me.lblPowerFactorCorrectionMode.Name = "lblPowerFactorCorrectionMode"
        Me.lblPowerFactorCorrectionMode.Text = "Power Factor Correction Mode"
        'lblSupportPowerFactor
        Me.lblSupportPowerFactor.AutoSize = True
        Me.lblSupportPowerFactor.Location = New System.Drawing.Point(8, 102)
        Me.lblSupportPowerFactor.Name = "lblSupportPowerFactor"
        Me.lblSupportPowerFactor.Text = "Support Power Factor"
        'lblSupportPowerFactorRange
        Me.lblSupportPowerFactorRange.AutoSize = True
        Me.lblSupportPowerFactorRange.Location = New System.Drawing.Point(380, 102)
        Me.lblSupportPowerFactorRange.Name = "lblSupportPowerFactorRange"
        Me.lblSupportPowerFactorRange.Text = "[0.00 - 1.00]"
        'nudChargePowerFactor
        Me.nudChargePowerFactor.DecimalPlaces = 2
        Me.nudChargePowerFactor.Increment = 0.01D
        Me.nudChargePowerFactor.Location = New System.Drawing.Point(299, 46)
        Me.nudChargePowerFactor.Maximum = 1D
        Me.nudChargePowerFactor.Name = "nudChargePowerFactor"
        Me.nudChargePowerFactor.Size = New System.Drawing.Size(75, 20)
        Me.nudChargePowerFactor.TabIndex = 12
        'nudSupportPowerFactor
        Me.nudSupportPowerFactor.DecimalPlaces = 2
        Me.nudSupportPowerFactor.Increment = 0.01D
        Me.nudSupportPowerFactor.Location = New System.Drawing.Point(299, 98)
        Me.nudSupportPowerFactor.Maximum = 1D
        Me.nudSupportPowerFactor.Name = "nudSupportPowerFactor"
        Me.nudSupportPowerFactor.Size = New System.Drawing.Size(75, 20)
        Me.nudSupportPowerFactor.TabIndex = 13
        'gbPowerQualityDrm
        Me.gbPowerQualityDrm.Controls.Add(Me.lblDrmSource)
        Me.gbPowerQualityDrm.Controls.Add(Me.cbDrmSource)
        Me.gbPowerQualityDrm.Controls.Add(Me.lblDrmMode)
        Me.gbPowerQualityDrm.Controls.Add(Me.cbDrmMode)
        Me.gbPowerQualityDrm.Controls.Add(Me.lblDrm3ReactivePower)
        Me.gbPowerQualityDrm.Controls.Add(Me.nudDrm3ReactivePower)
        Me.gbPowerQualityDrm.Controls.Add(Me.lblDrm7ReactivePower)
        Me.gbPowerQualityDrm.Controls.Add(Me.lblDrm3ReactivePowerRange)
        Me.gbPowerQualityDrm.Controls.Add(Me.nudDrm7ReactivePower)
        Me.gbPowerQualityDrm.Controls.Add(Me.lblDrm7ReactivePowerRange)
        Me.gbPowerQualityDrm.Location = New System.Drawing.Point(3, 415)
        Me.gbPowerQualityDrm.Name = "gbPowerQualityDrm"
        Me.gbPowerQualityDrm.Size = New System.Drawing.Size(342, 125)
        Me.gbPowerQualityDrm.TabIndex = 6
        Me.gbPowerQualityDrm.Text = "Power Quality DRM"
        'lblDrmSource
        Me.lblDrmSource.AutoSize = True
        Me.lblDrmSource.Location = New System.Drawing.Point(8, 24)
        Me.lblDrmSource.Name = "lblDrmSource"
        Me.lblDrmSource.Text = "DRM Source"
        'cbDrmSource
        Me.cbDrmSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDrmSource.Items.AddRange(New Object() {"DRM Hardware", "DRM Memory"})
        Me.cbDrmSource.Location = New System.Drawing.Point(150, 20)
        Me.cbDrmSource.Name = "cbDrmSource"
        Me.cbDrmSource.Size = New System.Drawing.Size(112, 21)
        Me.cbDrmSource.TabIndex = 1
        'lblDrmMode
        Me.lblDrmMode.AutoSize = True
        Me.lblDrmMode.Location = New System.Drawing.Point(8, 50)
        Me.lblDrmMode.Name = "lblDrmMode"
        Me.lblDrmMode.Text = "DRM Mode"
        'cbDrmMode
        Me.cbDrmMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDrmMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbDrmMode.Location = New System.Drawing.Point(150, 46)
        Me.cbDrmMode.Name = "cbDrmMode"
        Me.cbDrmMode.Size = New System.Drawing.Size(90, 21)
        Me.cbDrmMode.TabIndex = 3
        'lblDrm3ReactivePower
        Me.lblDrm3ReactivePower.AutoSize = True
        Me.lblDrm3ReactivePower.Location = New System.Drawing.Point(8, 75)
        Me.lblDrm3ReactivePower.Name = "lblDrm3ReactivePower"
        Me.lblDrm3ReactivePower.Text = "DRM 3 Reactive Power"
        'nudDrm3ReactivePower
        Me.nudDrm3ReactivePower.DecimalPlaces = 1
        Me.nudDrm3ReactivePower.Increment = 0.1D
        Me.nudDrm3ReactivePower.Location = New System.Drawing.Point(150, 72)
        Me.nudDrm3ReactivePower.Name = "nudDrm3ReactivePower"
        Me.nudDrm3ReactivePower.Size = New System.Drawing.Size(75, 20)
        Me.nudDrm3ReactivePower.TabIndex = 5
        'lblDrm7ReactivePower
        Me.lblDrm7ReactivePower.AutoSize = True
        Me.lblDrm7ReactivePower.Location = New System.Drawing.Point(8, 100)
        Me.lblDrm7ReactivePower.Name = "lblDrm7ReactivePower"
        Me.lblDrm7ReactivePower.Text = "DRM 7 Reactive Power"
        'lblDrm3ReactivePowerRange
        Me.lblDrm3ReactivePowerRange.AutoSize = True
        Me.lblDrm3ReactivePowerRange.Location = New System.Drawing.Point(231, 75)
        Me.lblDrm3ReactivePowerRange.Name = "lblDrm3ReactivePowerRange"
        Me.lblDrm3ReactivePowerRange.Text = "[0.0 - 100.0 %]"
        'nudDrm7ReactivePower
        Me.nudDrm7ReactivePower.DecimalPlaces = 1
        Me.nudDrm7ReactivePower.Increment = 0.1D
        Me.nudDrm7ReactivePower.Location = New System.Drawing.Point(150, 97)
        Me.nudDrm7ReactivePower.Name = "nudDrm7ReactivePower"
        Me.nudDrm7ReactivePower.Size = New System.Drawing.Size(75, 20)
        Me.nudDrm7ReactivePower.TabIndex = 8
        'lblDrm7ReactivePowerRange
        Me.lblDrm7ReactivePowerRange.AutoSize = True
        Me.lblDrm7ReactivePowerRange.Location = New System.Drawing.Point(231, 100)
        Me.lblDrm7ReactivePowerRange.Name = "lblDrm7ReactivePowerRange"
        Me.lblDrm7ReactivePowerRange.Text = "[0.0 - 100.0 %]"
        'gbPowerQualityVoltageBalance
        Me.gbPowerQualityVoltageBalance.Controls.Add(Me.lblVoltageBalanceMode)
        Me.gbPowerQualityVoltageBalance.Controls.Add(Me.cbVoltageBalanceMode)
        Me.gbPowerQualityVoltageBalance.Location = New System.Drawing.Point(345, 424)
        Me.gbPowerQualityVoltageBalance.Name = "gbPowerQualityVoltageBalance"
        Me.gbPowerQualityVoltageBalance.Size = New System.Drawing.Size(248, 49)
        Me.gbPowerQualityVoltageBalance.TabIndex = 7
        Me.gbPowerQualityVoltageBalance.Text = "Power Quality Voltage Balance"
        'lblVoltageBalanceMode
        Me.lblVoltageBalanceMode.AutoSize = True
        Me.lblVoltageBalanceMode.Location = New System.Drawing.Point(8, 24)
        Me.lblVoltageBalanceMode.Name = "lblVoltageBalanceMode"
        Me.lblVoltageBalanceMode.Text = "Voltage Balance Mode"
        'cbVoltageBalanceMode
        Me.cbVoltageBalanceMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVoltageBalanceMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbVoltageBalanceMode.Location = New System.Drawing.Point(150, 20)
        Me.cbVoltageBalanceMode.Name = "cbVoltageBalanceMode"
        Me.cbVoltageBalanceMode.Size = New System.Drawing.Size(90, 21)
        Me.cbVoltageBalanceMode.TabIndex = 1
        'gbPowerQualityCos
        Me.gbPowerQualityCos.Controls.Add(Me.nudVoltWattVoltageStart)
        Me.gbPowerQualityCos.Controls.Add(Me.lblVoltWattVoltageStop)
        Me.gbPowerQualityCos.Controls.Add(Me.lblVoltWattVoltageStopRange)
        Me.gbPowerQualityCos.Controls.Add(Me.lblVoltWattVoltageStart)
        Me.gbPowerQualityCos.Controls.Add(Me.lblVoltWattVoltageStartRange)
        Me.gbPowerQualityCos.Controls.Add(Me.cbCosPowerFactorEnd)
        Me.gbPowerQualityCos.Controls.Add(Me.lblCosPowerFactorEnd)
        Me.gbPowerQualityCos.Controls.Add(Me.nudCosPowerFactorEnd)
        Me.gbPowerQualityCos.Controls.Add(Me.lblCosPowerFactorEndRange)
        Me.gbPowerQualityCos.Controls.Add(Me.lblCosMode)
        Me.gbPowerQualityCos.Controls.Add(Me.cbCosMode)
        Me.gbPowerQualityCos.Controls.Add(Me.lblVoltWattMode)
        Me.gbPowerQualityCos.Controls.Add(Me.cbVoltWattMode)
        Me.gbPowerQualityCos.Controls.Add(Me.nudVoltWattVoltageStop)
        Me.gbPowerQualityCos.Location = New System.Drawing.Point(345, 479)
        Me.gbPowerQualityCos.Name = "gbPowerQualityCos"
        Me.gbPowerQualityCos.Size = New System.Drawing.Size(458, 151)
        Me.gbPowerQualityCos.TabIndex = 8
        Me.gbPowerQualityCos.Text = "Power Quality Cos"
        'nudVoltWattVoltageStart
        Me.nudVoltWattVoltageStart.DecimalPlaces = 1
        Me.nudVoltWattVoltageStart.Increment = 0.1D
        Me.nudVoltWattVoltageStart.Location = New System.Drawing.Point(170, 20)
        Me.nudVoltWattVoltageStart.Maximum = 300D
        Me.nudVoltWattVoltageStart.Minimum = 180D
        Me.nudVoltWattVoltageStart.Name = "nudVoltWattVoltageStart"
        Me.nudVoltWattVoltageStart.Size = New System.Drawing.Size(75, 20)
        Me.nudVoltWattVoltageStart.TabIndex = 0
        'lblVoltWattVoltageStop
        Me.lblVoltWattVoltageStop.AutoSize = True
        Me.lblVoltWattVoltageStop.Location = New System.Drawing.Point(8, 48)
        Me.lblVoltWattVoltageStop.Name = "lblVoltWattVoltageStop"
        Me.lblVoltWattVoltageStop.Text = "Volt Watt Voltage Stop"
        'lblVoltWattVoltageStopRange
        Me.lblVoltWattVoltageStopRange.AutoSize = True
        Me.lblVoltWattVoltageStopRange.Location = New System.Drawing.Point(251, 48)
        Me.lblVoltWattVoltageStopRange.Name = "lblVoltWattVoltageStopRange"
        Me.lblVoltWattVoltageStopRange.Text = "[180.0 - 300.0 V]"
        'lblVoltWattVoltageStart
        Me.lblVoltWattVoltageStart.AutoSize = True
        Me.lblVoltWattVoltageStart.Location = New System.Drawing.Point(8, 23)
        Me.lblVoltWattVoltageStart.Name = "lblVoltWattVoltageStart"
        Me.lblVoltWattVoltageStart.Text = "Volt Watt Voltage Start"
        'lblVoltWattVoltageStartRange
        Me.lblVoltWattVoltageStartRange.AutoSize = True
        Me.lblVoltWattVoltageStartRange.Location = New System.Drawing.Point(251, 23)
        Me.lblVoltWattVoltageStartRange.Name = "lblVoltWattVoltageStartRange"
        Me.lblVoltWattVoltageStartRange.Text = "[180.0 - 300.0 V]"
        'cbCosPowerFactorEnd
        Me.cbCosPowerFactorEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCosPowerFactorEnd.Items.AddRange(New Object() {"Leading", "Lagging"})
        Me.cbCosPowerFactorEnd.Location = New System.Drawing.Point(170, 70)
        Me.cbCosPowerFactorEnd.Name = "cbCosPowerFactorEnd"
        Me.cbCosPowerFactorEnd.Size = New System.Drawing.Size(90, 21)
        Me.cbCosPowerFactorEnd.TabIndex = 5
        'lblCosPowerFactorEnd
        Me.lblCosPowerFactorEnd.AutoSize = True
        Me.lblCosPowerFactorEnd.Location = New System.Drawing.Point(8, 74)
        Me.lblCosPowerFactorEnd.Name = "lblCosPowerFactorEnd"
        Me.lblCosPowerFactorEnd.Text = "Cos Power Factor End"
        'nudCosPowerFactorEnd
        Me.nudCosPowerFactorEnd.DecimalPlaces = 3
        Me.nudCosPowerFactorEnd.Increment = 0.001D
        Me.nudCosPowerFactorEnd.Location = New System.Drawing.Point(266, 70)
        Me.nudCosPowerFactorEnd.Maximum = 1D
        Me.nudCosPowerFactorEnd.Name = "nudCosPowerFactorEnd"
        Me.nudCosPowerFactorEnd.Size = New System.Drawing.Size(75, 20)
        Me.nudCosPowerFactorEnd.TabIndex = 7
        'lblCosPowerFactorEndRange
        Me.lblCosPowerFactorEndRange.AutoSize = True
        Me.lblCosPowerFactorEndRange.Location = New System.Drawing.Point(347, 74)
        Me.lblCosPowerFactorEndRange.Name = "lblCosPowerFactorEndRange"
        Me.lblCosPowerFactorEndRange.Text = "[0.000 - 1.000]"
        'lblCosMode
        Me.lblCosMode.AutoSize = True
        Me.lblCosMode.Location = New System.Drawing.Point(8, 100)
        Me.lblCosMode.Name = "lblCosMode"
        Me.lblCosMode.Text = "Cos Mode"
        'cbCosMode
        Me.cbCosMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCosMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbCosMode.Location = New System.Drawing.Point(170, 96)
        Me.cbCosMode.Name = "cbCosMode"
        Me.cbCosMode.Size = New System.Drawing.Size(90, 21)
        Me.cbCosMode.TabIndex = 10
        'lblVoltWattMode
        Me.lblVoltWattMode.AutoSize = True
        Me.lblVoltWattMode.Location = New System.Drawing.Point(8, 126)
        Me.lblVoltWattMode.Name = "lblVoltWattMode"
        Me.lblVoltWattMode.Text = "Volt Watt Mode"
        'cbVoltWattMode
        Me.cbVoltWattMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbVoltWattMode.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbVoltWattMode.Location = New System.Drawing.Point(170, 122)
        Me.cbVoltWattMode.Name = "cbVoltWattMode"
        Me.cbVoltWattMode.Size = New System.Drawing.Size(90, 21)
        Me.cbVoltWattMode.TabIndex = 12
        'nudVoltWattVoltageStop
        Me.nudVoltWattVoltageStop.DecimalPlaces = 1
        Me.nudVoltWattVoltageStop.Increment = 0.1D
        Me.nudVoltWattVoltageStop.Location = New System.Drawing.Point(170, 45)
        Me.nudVoltWattVoltageStop.Maximum = 300D
        Me.nudVoltWattVoltageStop.Minimum = 180D
        Me.nudVoltWattVoltageStop.Name = "nudVoltWattVoltageStop"
        Me.nudVoltWattVoltageStop.Size = New System.Drawing.Size(75, 20)
        Me.nudVoltWattVoltageStop.TabIndex = 13
        Me.gbPowerQualityCos.ResumeLayout(False)
        Me.gbPowerQualityCos.PerformLayout()
        Me.gbPowerQualityVoltageBalance.ResumeLayout(False)
        Me.gbPowerQualityVoltageBalance.PerformLayout()
        Me.gbPowerQualityDrm.ResumeLayout(False)
        Me.gbPowerQualityDrm.PerformLayout()
        Me.gbPowerQualityPowerFactor.ResumeLayout(False)
        Me.gbPowerQualityPowerFactor.PerformLayout()
        Me.gbPowerQualityVoltVar.ResumeLayout(False)
        Me.gbPowerQualityVoltVar.PerformLayout()
        Me.gbPowerQualityGenerationManagement.ResumeLayout(False)
        Me.gbPowerQualityGenerationManagement.PerformLayout()
        Me.gbPowerQualityRampRate.ResumeLayout(False)
        Me.gbPowerQualityRampRate.PerformLayout()
        Me.gbPowerQualityMinChargeV.ResumeLayout(False)
        Me.gbPowerQualityMinChargeV.PerformLayout()
        Me.gbPowerQualityFrequency.ResumeLayout(False)
        Me.gbPowerQualityFrequency.PerformLayout()
        Me.panelPowerQuality.ResumeLayout(False)
        Me.panelPowerQuality.PerformLayout()
        Me.tabPowerQuality.ResumeLayout(False)
        Me.tabPowerQuality.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSystemSchedule page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSystemSchedule()
        Me.tabcontrolSystemSchedule = New System.Windows.Forms.TabControl()
        Me.tabSysSched1 = New System.Windows.Forms.TabPage()
        Me.tabSysSched2 = New System.Windows.Forms.TabPage()
        Me.tabSysSched3 = New System.Windows.Forms.TabPage()
        Me.tabSysSched4 = New System.Windows.Forms.TabPage()
        Me.tabSysSched5 = New System.Windows.Forms.TabPage()
        Me.tabSysSched6 = New System.Windows.Forms.TabPage()
        Me.tabSysSched7 = New System.Windows.Forms.TabPage()
        Me.tabSysSched8 = New System.Windows.Forms.TabPage()
        Me.tabSystemSchedule.SuspendLayout()
        Me.tabcontrolSystemSchedule.SuspendLayout()
        Me.tabSysSched1.SuspendLayout()
        Me.tabSysSched2.SuspendLayout()
        Me.tabSysSched3.SuspendLayout()
        Me.tabSysSched4.SuspendLayout()
        Me.tabSysSched5.SuspendLayout()
        Me.tabSysSched6.SuspendLayout()
        Me.tabSysSched7.SuspendLayout()
        Me.tabSysSched8.SuspendLayout()
        Me.InitializeTabSysSched1()
        Me.InitializeTabSysSched2()
        Me.InitializeTabSysSched3()
        Me.InitializeTabSysSched4()
        Me.InitializeTabSysSched5()
        Me.InitializeTabSysSched6()
        Me.InitializeTabSysSched7()
        Me.InitializeTabSysSched8()
        'tabSystemSchedule
        Me.tabSystemSchedule.Controls.Add(Me.tabcontrolSystemSchedule)
        Me.tabSystemSchedule.Location = New System.Drawing.Point(4, 22)
        Me.tabSystemSchedule.Name = "tabSystemSchedule"
        Me.tabSystemSchedule.Size = New System.Drawing.Size(978, 442)
        Me.tabSystemSchedule.Text = "System Schedule"
        'tabcontrolSystemSchedule
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched1)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched2)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched3)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched4)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched5)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched6)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched7)
        Me.tabcontrolSystemSchedule.Controls.Add(Me.tabSysSched8)
        Me.tabcontrolSystemSchedule.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontrolSystemSchedule.Location = New System.Drawing.Point(0, 0)
        Me.tabcontrolSystemSchedule.Name = "tabcontrolSystemSchedule"
        Me.tabcontrolSystemSchedule.Size = New System.Drawing.Size(978, 442)
        Me.tabcontrolSystemSchedule.TabIndex = 0
        Me.tabSysSched8.ResumeLayout(False)
        Me.tabSysSched8.PerformLayout()
        Me.tabSysSched7.ResumeLayout(False)
        Me.tabSysSched7.PerformLayout()
        Me.tabSysSched6.ResumeLayout(False)
        Me.tabSysSched6.PerformLayout()
        Me.tabSysSched5.ResumeLayout(False)
        Me.tabSysSched5.PerformLayout()
        Me.tabSysSched4.ResumeLayout(False)
        Me.tabSysSched4.PerformLayout()
        Me.tabSysSched3.ResumeLayout(False)
        Me.tabSysSched3.PerformLayout()
        Me.tabSysSched2.ResumeLayout(False)
        Me.tabSysSched2.PerformLayout()
        Me.tabSysSched1.ResumeLayout(False)
        Me.tabSysSched1.PerformLayout()
        Me.tabcontrolSystemSchedule.ResumeLayout(False)
        Me.tabSystemSchedule.ResumeLayout(False)
        Me.tabSystemSchedule.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched1 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched1()
        Me.PanelSysSched1 = New System.Windows.Forms.Panel()
        Me.gbActivationSysSched1 = New System.Windows.Forms.GroupBox()
        Me.gbDigitalControlSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.gbDateControlSysSched1 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule1StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule1StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule1StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StartDate = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule1StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule1StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule1Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbDigitalOutputSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule1AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1AcExportCapacity = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1AcInputCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.nudSystemSchedule1AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.gbChargingControlSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1ChargerLockout = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingOverrideSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule1ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1SoCStartCharging = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1SoCStopCharging = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule1SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.gbExportOnDemandSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1ExportOnDemand = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.gbSpProPowerControlSysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule1InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule1InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule1InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule1InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule1InverterLockout = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule1MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule1MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.nudSystemSchedule1MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.gbMovePrioritySysSched1 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched1 = New System.Windows.Forms.Label()
        Me.btnSysSched1MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched1MoveLower = New System.Windows.Forms.Button()
        Me.tabSysSched1.SuspendLayout()
        Me.PanelSysSched1.SuspendLayout()
        Me.gbActivationSysSched1.SuspendLayout()
        Me.gbDigitalControlSysSched1.SuspendLayout()
        Me.gbDateControlSysSched1.SuspendLayout()
        Me.gbDigitalOutputSysSched1.SuspendLayout()
        Me.gbACSourcePowerControlSysSched1.SuspendLayout()
        Me.gbChargingControlSysSched1.SuspendLayout()
        Me.gbChargingOverrideSysSched1.SuspendLayout()
        Me.gbExportOnDemandSysSched1.SuspendLayout()
        Me.gbSpProPowerControlSysSched1.SuspendLayout()
        Me.gbMovePrioritySysSched1.SuspendLayout()
        'tabSysSched1
        Me.tabSysSched1.Controls.Add(Me.PanelSysSched1)
        Me.tabSysSched1.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched1.Name = "tabSysSched1"
        Me.tabSysSched1.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched1.Text = "Schedule 1"
        'PanelSysSched1
        Me.PanelSysSched1.AutoScroll = True
        Me.PanelSysSched1.Controls.Add(Me.gbActivationSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbDigitalOutputSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbACSourcePowerControlSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbChargingControlSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbChargingOverrideSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbExportOnDemandSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbSpProPowerControlSysSched1)
        Me.PanelSysSched1.Controls.Add(Me.gbMovePrioritySysSched1)
        Me.PanelSysSched1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched1.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched1.Name = "PanelSysSched1"
        Me.PanelSysSched1.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched1.TabIndex = 0
        'gbActivationSysSched1
        Me.gbActivationSysSched1.Controls.Add(Me.gbDigitalControlSysSched1)
        Me.gbActivationSysSched1.Controls.Add(Me.gbDateControlSysSched1)
        Me.gbActivationSysSched1.Controls.Add(Me.cbSystemSchedule1Day)
        Me.gbActivationSysSched1.Controls.Add(Me.lblSystemSchedule1Day)
        Me.gbActivationSysSched1.Controls.Add(Me.dtpSystemSchedule1StopTime)
        Me.gbActivationSysSched1.Controls.Add(Me.dtpSystemSchedule1StartTime)
        Me.gbActivationSysSched1.Controls.Add(Me.lblSystemSchedule1Enable)
        Me.gbActivationSysSched1.Controls.Add(Me.lblSystemSchedule1StartTimeRange)
        Me.gbActivationSysSched1.Controls.Add(Me.lblSystemSchedule1StopTimeRange)
        Me.gbActivationSysSched1.Controls.Add(Me.lblSystemSchedule1StopTime)
        Me.gbActivationSysSched1.Controls.Add(Me.lblSystemSchedule1StartTime)
        Me.gbActivationSysSched1.Controls.Add(Me.cbSystemSchedule1Enable)
        Me.gbActivationSysSched1.Location = New System.Drawing.Point(3, 3)
        Me.gbActivationSysSched1.Name = "gbActivationSysSched1"
        Me.gbActivationSysSched1.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched1.TabIndex = 0
        Me.gbActivationSysSched1.Text = "Activation"
        'gbDigitalControlSysSched1
        Me.gbDigitalControlSysSched1.Controls.Add(Me.lblSystemSchedule1DigitalInputEdge)
        Me.gbDigitalControlSysSched1.Controls.Add(Me.cbSystemSchedule1DigitalInputEdge)
        Me.gbDigitalControlSysSched1.Controls.Add(Me.lblSystemSchedule1DigitalOutput)
        Me.gbDigitalControlSysSched1.Controls.Add(Me.cbSystemSchedule1DigitalOutput)
        Me.gbDigitalControlSysSched1.Controls.Add(Me.lblSystemSchedule1DigitalInput)
        Me.gbDigitalControlSysSched1.Controls.Add(Me.cbSystemSchedule1DigitalInput)
        Me.gbDigitalControlSysSched1.Location = New System.Drawing.Point(263, 20)
        Me.gbDigitalControlSysSched1.Name = "gbDigitalControlSysSched1"
        Me.gbDigitalControlSysSched1.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched1.TabIndex = 0
        Me.gbDigitalControlSysSched1.Text = "Digital Control"
        'lblSystemSchedule1DigitalInputEdge
        Me.lblSystemSchedule1DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule1DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1DigitalInputEdge.Name = "lblSystemSchedule1DigitalInputEdge"
        Me.lblSystemSchedule1DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule1DigitalInputEdge
        Me.cbSystemSchedule1DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule1DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule1DigitalInputEdge.Name = "cbSystemSchedule1DigitalInputEdge"
        Me.cbSystemSchedule1DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule1DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule1DigitalOutput
        Me.lblSystemSchedule1DigitalOutput.AutoSize = True
        Me.lblSystemSchedule1DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule1DigitalOutput.Name = "lblSystemSchedule1DigitalOutput"
        Me.lblSystemSchedule1DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule1DigitalOutput
        Me.cbSystemSchedule1DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule1DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule1DigitalOutput.Name = "cbSystemSchedule1DigitalOutput"
        Me.cbSystemSchedule1DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule1DigitalOutput.TabIndex = 3
        'lblSystemSchedule1DigitalInput
        Me.lblSystemSchedule1DigitalInput.AutoSize = True
        Me.lblSystemSchedule1DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule1DigitalInput.Name = "lblSystemSchedule1DigitalInput"
        Me.lblSystemSchedule1DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule1DigitalInput
        Me.cbSystemSchedule1DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule1DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule1DigitalInput.Name = "cbSystemSchedule1DigitalInput"
        Me.cbSystemSchedule1DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule1DigitalInput.TabIndex = 5
        'gbDateControlSysSched1
        Me.gbDateControlSysSched1.Controls.Add(Me.dtpSystemSchedule1StopDate)
        Me.gbDateControlSysSched1.Controls.Add(Me.dtpSystemSchedule1StartDate)
        Me.gbDateControlSysSched1.Controls.Add(Me.lblSystemSchedule1StartDateRange)
        Me.gbDateControlSysSched1.Controls.Add(Me.lblSystemSchedule1StopDateRange)
        Me.gbDateControlSysSched1.Controls.Add(Me.lblSystemSchedule1StopDate)
        Me.gbDateControlSysSched1.Controls.Add(Me.lblSystemSchedule1StartDate)
        Me.gbDateControlSysSched1.Location = New System.Drawing.Point(599, 20)
        Me.gbDateControlSysSched1.Name = "gbDateControlSysSched1"
        Me.gbDateControlSysSched1.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched1.TabIndex = 1
        Me.gbDateControlSysSched1.Text = "Date Control"
        'dtpSystemSchedule1StopDate
        Me.dtpSystemSchedule1StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule1StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule1StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule1StopDate.Name = "dtpSystemSchedule1StopDate"
        Me.dtpSystemSchedule1StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule1StopDate.TabIndex = 0
        'dtpSystemSchedule1StartDate
        Me.dtpSystemSchedule1StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule1StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule1StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule1StartDate.Name = "dtpSystemSchedule1StartDate"
        Me.dtpSystemSchedule1StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule1StartDate.TabIndex = 1
        'lblSystemSchedule1StartDateRange
        Me.lblSystemSchedule1StartDateRange.AutoSize = True
        Me.lblSystemSchedule1StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule1StartDateRange.Name = "lblSystemSchedule1StartDateRange"
        'lblSystemSchedule1StopDateRange
        Me.lblSystemSchedule1StopDateRange.AutoSize = True
        Me.lblSystemSchedule1StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule1StopDateRange.Name = "lblSystemSchedule1StopDateRange"
        'lblSystemSchedule1StopDate
        Me.lblSystemSchedule1StopDate.AutoSize = True
        Me.lblSystemSchedule1StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule1StopDate.Name = "lblSystemSchedule1StopDate"
        Me.lblSystemSchedule1StopDate.Text = "Stop Date"
        'lblSystemSchedule1StartDate
        Me.lblSystemSchedule1StartDate.AutoSize = True
        Me.lblSystemSchedule1StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule1StartDate.Name = "lblSystemSchedule1StartDate"
        Me.lblSystemSchedule1StartDate.Text = "Start Date"
        'cbSystemSchedule1Day
        Me.cbSystemSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule1Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule1Day.Name = "cbSystemSchedule1Day"
        Me.cbSystemSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule1Day.TabIndex = 2
        'lblSystemSchedule1Day
        Me.lblSystemSchedule1Day.AutoSize = True
        Me.lblSystemSchedule1Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1Day.Name = "lblSystemSchedule1Day"
        Me.lblSystemSchedule1Day.Text = "Day"
        'dtpSystemSchedule1StopTime
        Me.dtpSystemSchedule1StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule1StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule1StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule1StopTime.Name = "dtpSystemSchedule1StopTime"
        Me.dtpSystemSchedule1StopTime.ShowUpDown = True
        Me.dtpSystemSchedule1StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule1StopTime.TabIndex = 4
        'dtpSystemSchedule1StartTime
        Me.dtpSystemSchedule1StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule1StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule1StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule1StartTime.Name = "dtpSystemSchedule1StartTime"
        Me.dtpSystemSchedule1StartTime.ShowUpDown = True
        Me.dtpSystemSchedule1StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule1StartTime.TabIndex = 5
        'lblSystemSchedule1Enable
        Me.lblSystemSchedule1Enable.AutoSize = True
        Me.lblSystemSchedule1Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule1Enable.Name = "lblSystemSchedule1Enable"
        Me.lblSystemSchedule1Enable.Text = "Enable"
        'lblSystemSchedule1StartTimeRange
        Me.lblSystemSchedule1StartTimeRange.AutoSize = True
        Me.lblSystemSchedule1StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule1StartTimeRange.Name = "lblSystemSchedule1StartTimeRange"
        Me.lblSystemSchedule1StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule1StopTimeRange
        Me.lblSystemSchedule1StopTimeRange.AutoSize = True
        Me.lblSystemSchedule1StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule1StopTimeRange.Name = "lblSystemSchedule1StopTimeRange"
        Me.lblSystemSchedule1StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule1StopTime
        Me.lblSystemSchedule1StopTime.AutoSize = True
        Me.lblSystemSchedule1StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule1StopTime.Name = "lblSystemSchedule1StopTime"
        Me.lblSystemSchedule1StopTime.Text = "Stop Time"
        'lblSystemSchedule1StartTime
        Me.lblSystemSchedule1StartTime.AutoSize = True
        Me.lblSystemSchedule1StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule1StartTime.Name = "lblSystemSchedule1StartTime"
        Me.lblSystemSchedule1StartTime.Text = "Start Time"
        'cbSystemSchedule1Enable
        Me.cbSystemSchedule1Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule1Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule1Enable.Name = "cbSystemSchedule1Enable"
        Me.cbSystemSchedule1Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1Enable.TabIndex = 11
        'gbDigitalOutputSysSched1
        Me.gbDigitalOutputSysSched1.Controls.Add(Me.lblSystemSchedule1DigitalOutput_L4)
        Me.gbDigitalOutputSysSched1.Controls.Add(Me.cbSystemSchedule1DigitalOutput_L4)
        Me.gbDigitalOutputSysSched1.Controls.Add(Me.lblSystemSchedule1DigitalOutput_L3)
        Me.gbDigitalOutputSysSched1.Controls.Add(Me.cbSystemSchedule1DigitalOutput_L3)
        Me.gbDigitalOutputSysSched1.Controls.Add(Me.lblSystemSchedule1DigitalOutput_L2)
        Me.gbDigitalOutputSysSched1.Controls.Add(Me.cbSystemSchedule1DigitalOutput_L2)
        Me.gbDigitalOutputSysSched1.Location = New System.Drawing.Point(3, 138)
        Me.gbDigitalOutputSysSched1.Name = "gbDigitalOutputSysSched1"
        Me.gbDigitalOutputSysSched1.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched1.TabIndex = 1
        Me.gbDigitalOutputSysSched1.Text = "Digital Output"
        'lblSystemSchedule1DigitalOutput_L4
        Me.lblSystemSchedule1DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule1DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1DigitalOutput_L4.Name = "lblSystemSchedule1DigitalOutput_L4"
        Me.lblSystemSchedule1DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule1DigitalOutput_L4
        Me.cbSystemSchedule1DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule1DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule1DigitalOutput_L4.Name = "cbSystemSchedule1DigitalOutput_L4"
        Me.cbSystemSchedule1DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule1DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule1DigitalOutput_L3
        Me.lblSystemSchedule1DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule1DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule1DigitalOutput_L3.Name = "lblSystemSchedule1DigitalOutput_L3"
        Me.lblSystemSchedule1DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule1DigitalOutput_L3
        Me.cbSystemSchedule1DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule1DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule1DigitalOutput_L3.Name = "cbSystemSchedule1DigitalOutput_L3"
        Me.cbSystemSchedule1DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule1DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule1DigitalOutput_L2
        Me.lblSystemSchedule1DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule1DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule1DigitalOutput_L2.Name = "lblSystemSchedule1DigitalOutput_L2"
        Me.lblSystemSchedule1DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule1DigitalOutput_L2
        Me.cbSystemSchedule1DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule1DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule1DigitalOutput_L2.Name = "cbSystemSchedule1DigitalOutput_L2"
        Me.cbSystemSchedule1DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule1DigitalOutput_L2.TabIndex = 5
        'gbACSourcePowerControlSysSched1
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.cbSystemSchedule1AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.cbSystemSchedule1AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.cbSystemSchedule1AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1AcExportCapacity)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1AcInputCapacity)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.nudSystemSchedule1AcExportCapacity)
        Me.gbACSourcePowerControlSysSched1.Controls.Add(Me.nudSystemSchedule1AcInputCapacity)
        Me.gbACSourcePowerControlSysSched1.Location = New System.Drawing.Point(333, 138)
        Me.gbACSourcePowerControlSysSched1.Name = "gbACSourcePowerControlSysSched1"
        Me.gbACSourcePowerControlSysSched1.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched1.TabIndex = 2
        Me.gbACSourcePowerControlSysSched1.Text = "AC Source Power Control"
        'lblSystemSchedule1AcExportCapacityRange
        Me.lblSystemSchedule1AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule1AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule1AcExportCapacityRange.Name = "lblSystemSchedule1AcExportCapacityRange"
        Me.lblSystemSchedule1AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule1AcExportCapacityUnits
        Me.cbSystemSchedule1AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule1AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule1AcExportCapacityUnits.Name = "cbSystemSchedule1AcExportCapacityUnits"
        Me.cbSystemSchedule1AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1AcExportCapacityUnits.TabIndex = 1
        'lblSystemSchedule1AcInputCapacityRange
        Me.lblSystemSchedule1AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule1AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule1AcInputCapacityRange.Name = "lblSystemSchedule1AcInputCapacityRange"
        Me.lblSystemSchedule1AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule1AcInputCapacityUnits
        Me.cbSystemSchedule1AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule1AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule1AcInputCapacityUnits.Name = "cbSystemSchedule1AcInputCapacityUnits"
        Me.cbSystemSchedule1AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1AcInputCapacityUnits.TabIndex = 3
        'cbSystemSchedule1AcSourceDisconnect
        Me.cbSystemSchedule1AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule1AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule1AcSourceDisconnect.Name = "cbSystemSchedule1AcSourceDisconnect"
        Me.cbSystemSchedule1AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1AcSourceDisconnect.TabIndex = 4
        'lblSystemSchedule1AcSourceDisconnect
        Me.lblSystemSchedule1AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule1AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule1AcSourceDisconnect.Name = "lblSystemSchedule1AcSourceDisconnect"
        Me.lblSystemSchedule1AcSourceDisconnect.Text = "AC Source Disconnect"
        'lblSystemSchedule1AcExportCapacity
        Me.lblSystemSchedule1AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule1AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1AcExportCapacity.Name = "lblSystemSchedule1AcExportCapacity"
        Me.lblSystemSchedule1AcExportCapacity.Text = "AC Export Capacity"
        'lblSystemSchedule1AcInputCapacity
        Me.lblSystemSchedule1AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule1AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule1AcInputCapacity.Name = "lblSystemSchedule1AcInputCapacity"
        Me.lblSystemSchedule1AcInputCapacity.Text = "AC Input Capacity"
        'nudSystemSchedule1AcExportCapacity
        Me.nudSystemSchedule1AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule1AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule1AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule1AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule1AcExportCapacity.Name = "nudSystemSchedule1AcExportCapacity"
        Me.nudSystemSchedule1AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1AcExportCapacity.TabIndex = 8
        'nudSystemSchedule1AcInputCapacity
        Me.nudSystemSchedule1AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule1AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule1AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule1AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule1AcInputCapacity.Name = "nudSystemSchedule1AcInputCapacity"
        Me.nudSystemSchedule1AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1AcInputCapacity.TabIndex = 9
        'gbChargingControlSysSched1
        Me.gbChargingControlSysSched1.Controls.Add(Me.lblSystemSchedule1ChargerLockout)
        Me.gbChargingControlSysSched1.Controls.Add(Me.cbSystemSchedule1ChargerLockout)
        Me.gbChargingControlSysSched1.Location = New System.Drawing.Point(3, 245)
        Me.gbChargingControlSysSched1.Name = "gbChargingControlSysSched1"
        Me.gbChargingControlSysSched1.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched1.TabIndex = 3
        Me.gbChargingControlSysSched1.Text = "Charging Control"
        'lblSystemSchedule1ChargerLockout
        Me.lblSystemSchedule1ChargerLockout.AutoSize = True
        Me.lblSystemSchedule1ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1ChargerLockout.Name = "lblSystemSchedule1ChargerLockout"
        Me.lblSystemSchedule1ChargerLockout.Text = "Charger Lockout"
        'cbSystemSchedule1ChargerLockout
        Me.cbSystemSchedule1ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule1ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule1ChargerLockout.Name = "cbSystemSchedule1ChargerLockout"
        Me.cbSystemSchedule1ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule1ChargerLockout.TabIndex = 1
        'gbChargingOverrideSysSched1
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.nudSystemSchedule1InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.cbSystemSchedule1ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.cbSystemSchedule1ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1SoCStartCharging)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1SoCStopCharging)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1SoCStartChargingRange)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.nudSystemSchedule1SoCStartCharging)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.lblSystemSchedule1SoCStopChargingRange)
        Me.gbChargingOverrideSysSched1.Controls.Add(Me.nudSystemSchedule1SoCStopCharging)
        Me.gbChargingOverrideSysSched1.Location = New System.Drawing.Point(253, 245)
        Me.gbChargingOverrideSysSched1.Name = "gbChargingOverrideSysSched1"
        Me.gbChargingOverrideSysSched1.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched1.TabIndex = 4
        Me.gbChargingOverrideSysSched1.Text = "Charging Override"
        'lblSystemSchedule1InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule1InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule1InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule1InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1InvDcChargeCapacityViaSoC.TabIndex = 1
        'lblSystemSchedule1InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule1InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule1InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'cbSystemSchedule1InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule1InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.TabIndex = 3
        'cbSystemSchedule1ChargeOverrideACSource
        Me.cbSystemSchedule1ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule1ChargeOverrideACSource.Location = New System.Drawing.Point(216, 46)
        Me.cbSystemSchedule1ChargeOverrideACSource.Name = "cbSystemSchedule1ChargeOverrideACSource"
        Me.cbSystemSchedule1ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule1ChargeOverrideACSource.TabIndex = 4
        'lblSystemSchedule1ChargeOverrideACSource
        Me.lblSystemSchedule1ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule1ChargeOverrideACSource.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule1ChargeOverrideACSource.Name = "lblSystemSchedule1ChargeOverrideACSource"
        Me.lblSystemSchedule1ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule1ChargerLockoutViaSoC
        Me.lblSystemSchedule1ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule1ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule1ChargerLockoutViaSoC.Name = "lblSystemSchedule1ChargerLockoutViaSoC"
        Me.lblSystemSchedule1ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule1ChargerLockoutViaSoC
        Me.cbSystemSchedule1ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule1ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 72)
        Me.cbSystemSchedule1ChargerLockoutViaSoC.Name = "cbSystemSchedule1ChargerLockoutViaSoC"
        Me.cbSystemSchedule1ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule1ChargerLockoutViaSoC.TabIndex = 7
        'lblSystemSchedule1SoCStartCharging
        Me.lblSystemSchedule1SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule1SoCStartCharging.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule1SoCStartCharging.Name = "lblSystemSchedule1SoCStartCharging"
        Me.lblSystemSchedule1SoCStartCharging.Text = "SoC Start Charging"
        'lblSystemSchedule1SoCStopCharging
        Me.lblSystemSchedule1SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule1SoCStopCharging.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule1SoCStopCharging.Name = "lblSystemSchedule1SoCStopCharging"
        Me.lblSystemSchedule1SoCStopCharging.Text = "SoC Stop Charging"
        'lblSystemSchedule1SoCStartChargingRange
        Me.lblSystemSchedule1SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule1SoCStartChargingRange.Location = New System.Drawing.Point(297, 101)
        Me.lblSystemSchedule1SoCStartChargingRange.Name = "lblSystemSchedule1SoCStartChargingRange"
        Me.lblSystemSchedule1SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'nudSystemSchedule1SoCStartCharging
        Me.nudSystemSchedule1SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule1SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule1SoCStartCharging.Location = New System.Drawing.Point(216, 98)
        Me.nudSystemSchedule1SoCStartCharging.Name = "nudSystemSchedule1SoCStartCharging"
        Me.nudSystemSchedule1SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1SoCStartCharging.TabIndex = 11
        'lblSystemSchedule1SoCStopChargingRange
        Me.lblSystemSchedule1SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule1SoCStopChargingRange.Location = New System.Drawing.Point(297, 126)
        Me.lblSystemSchedule1SoCStopChargingRange.Name = "lblSystemSchedule1SoCStopChargingRange"
        Me.lblSystemSchedule1SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'nudSystemSchedule1SoCStopCharging
        Me.nudSystemSchedule1SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule1SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule1SoCStopCharging.Location = New System.Drawing.Point(216, 123)
        Me.nudSystemSchedule1SoCStopCharging.Name = "nudSystemSchedule1SoCStopCharging"
        Me.nudSystemSchedule1SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1SoCStopCharging.TabIndex = 13
        'gbExportOnDemandSysSched1
        Me.gbExportOnDemandSysSched1.Controls.Add(Me.lblSystemSchedule1ExportOnDemandRange)
        Me.gbExportOnDemandSysSched1.Controls.Add(Me.cbSystemSchedule1ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched1.Controls.Add(Me.lblSystemSchedule1ExportOnDemand)
        Me.gbExportOnDemandSysSched1.Controls.Add(Me.nudSystemSchedule1ExportOnDemand)
        Me.gbExportOnDemandSysSched1.Location = New System.Drawing.Point(3, 402)
        Me.gbExportOnDemandSysSched1.Name = "gbExportOnDemandSysSched1"
        Me.gbExportOnDemandSysSched1.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched1.TabIndex = 5
        Me.gbExportOnDemandSysSched1.Text = "Export On Demand"
        'lblSystemSchedule1ExportOnDemandRange
        Me.lblSystemSchedule1ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule1ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule1ExportOnDemandRange.Name = "lblSystemSchedule1ExportOnDemandRange"
        Me.lblSystemSchedule1ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule1ExportOnDemandUnits
        Me.cbSystemSchedule1ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule1ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule1ExportOnDemandUnits.Name = "cbSystemSchedule1ExportOnDemandUnits"
        Me.cbSystemSchedule1ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1ExportOnDemandUnits.TabIndex = 1
        'lblSystemSchedule1ExportOnDemand
        Me.lblSystemSchedule1ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule1ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1ExportOnDemand.Name = "lblSystemSchedule1ExportOnDemand"
        Me.lblSystemSchedule1ExportOnDemand.Text = "Export On Demand"
        'nudSystemSchedule1ExportOnDemand
        Me.nudSystemSchedule1ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule1ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule1ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule1ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule1ExportOnDemand.Name = "nudSystemSchedule1ExportOnDemand"
        Me.nudSystemSchedule1ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1ExportOnDemand.TabIndex = 3
        'gbSpProPowerControlSysSched1
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.cbSystemSchedule1InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.nudSystemSchedule1InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.cbSystemSchedule1InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.cbSystemSchedule1InverterLockout)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1InverterLockout)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.nudSystemSchedule1InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.lblSystemSchedule1MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched1.Controls.Add(Me.nudSystemSchedule1MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched1.Location = New System.Drawing.Point(429, 402)
        Me.gbSpProPowerControlSysSched1.Name = "gbSpProPowerControlSysSched1"
        Me.gbSpProPowerControlSysSched1.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched1.TabIndex = 6
        Me.gbSpProPowerControlSysSched1.Text = "Inverter Power Control"
        'lblSystemSchedule1InvDcSupportCapacityRange
        Me.lblSystemSchedule1InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule1InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 24)
        Me.lblSystemSchedule1InvDcSupportCapacityRange.Name = "lblSystemSchedule1InvDcSupportCapacityRange"
        Me.lblSystemSchedule1InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule1InvDcSupportCapacityUnits
        Me.cbSystemSchedule1InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule1InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 20)
        Me.cbSystemSchedule1InvDcSupportCapacityUnits.Name = "cbSystemSchedule1InvDcSupportCapacityUnits"
        Me.cbSystemSchedule1InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1InvDcSupportCapacityUnits.TabIndex = 1
        'lblSystemSchedule1InvDcChargeCapacityRange
        Me.lblSystemSchedule1InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule1InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 50)
        Me.lblSystemSchedule1InvDcChargeCapacityRange.Name = "lblSystemSchedule1InvDcChargeCapacityRange"
        Me.lblSystemSchedule1InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule1InvDcChargeCapacity
        Me.nudSystemSchedule1InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule1InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule1InvDcChargeCapacity.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule1InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule1InvDcChargeCapacity.Name = "nudSystemSchedule1InvDcChargeCapacity"
        Me.nudSystemSchedule1InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1InvDcChargeCapacity.TabIndex = 3
        'lblSystemSchedule1InvDcChargeCapacity
        Me.lblSystemSchedule1InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule1InvDcChargeCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule1InvDcChargeCapacity.Name = "lblSystemSchedule1InvDcChargeCapacity"
        Me.lblSystemSchedule1InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'cbSystemSchedule1InvDcChargeCapacityUnits
        Me.cbSystemSchedule1InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule1InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 46)
        Me.cbSystemSchedule1InvDcChargeCapacityUnits.Name = "cbSystemSchedule1InvDcChargeCapacityUnits"
        Me.cbSystemSchedule1InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1InvDcChargeCapacityUnits.TabIndex = 5
        'cbSystemSchedule1InverterLockout
        Me.cbSystemSchedule1InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule1InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule1InverterLockout.Location = New System.Drawing.Point(170, 72)
        Me.cbSystemSchedule1InverterLockout.Name = "cbSystemSchedule1InverterLockout"
        Me.cbSystemSchedule1InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule1InverterLockout.TabIndex = 6
        'lblSystemSchedule1InverterLockout
        Me.lblSystemSchedule1InverterLockout.AutoSize = True
        Me.lblSystemSchedule1InverterLockout.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule1InverterLockout.Name = "lblSystemSchedule1InverterLockout"
        Me.lblSystemSchedule1InverterLockout.Text = "Inverter Lockout"
        'lblSystemSchedule1InvDcSupportCapacity
        Me.lblSystemSchedule1InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule1InvDcSupportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule1InvDcSupportCapacity.Name = "lblSystemSchedule1InvDcSupportCapacity"
        Me.lblSystemSchedule1InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'nudSystemSchedule1InvDcSupportCapacity
        Me.nudSystemSchedule1InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule1InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule1InvDcSupportCapacity.Location = New System.Drawing.Point(170, 20)
        Me.nudSystemSchedule1InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule1InvDcSupportCapacity.Name = "nudSystemSchedule1InvDcSupportCapacity"
        Me.nudSystemSchedule1InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1InvDcSupportCapacity.TabIndex = 9
        'lblSystemSchedule1MinSoCToSupportLoadRange
        Me.lblSystemSchedule1MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule1MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 101)
        Me.lblSystemSchedule1MinSoCToSupportLoadRange.Name = "lblSystemSchedule1MinSoCToSupportLoadRange"
        Me.lblSystemSchedule1MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule1MinSoCToSupportLoad
        Me.lblSystemSchedule1MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule1MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule1MinSoCToSupportLoad.Name = "lblSystemSchedule1MinSoCToSupportLoad"
        Me.lblSystemSchedule1MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'nudSystemSchedule1MinSoCToSupportLoad
        Me.nudSystemSchedule1MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule1MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule1MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 98)
        Me.nudSystemSchedule1MinSoCToSupportLoad.Name = "nudSystemSchedule1MinSoCToSupportLoad"
        Me.nudSystemSchedule1MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule1MinSoCToSupportLoad.TabIndex = 12
        'gbMovePrioritySysSched1
        Me.gbMovePrioritySysSched1.Controls.Add(Me.lblMovePrioritySysSched1)
        Me.gbMovePrioritySysSched1.Controls.Add(Me.btnSysSched1MoveHigher)
        Me.gbMovePrioritySysSched1.Controls.Add(Me.btnSysSched1MoveLower)
        Me.gbMovePrioritySysSched1.Location = New System.Drawing.Point(3, 457)
        Me.gbMovePrioritySysSched1.Name = "gbMovePrioritySysSched1"
        Me.gbMovePrioritySysSched1.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched1.TabIndex = 7
        Me.gbMovePrioritySysSched1.Text = "Move Priority"
        'lblMovePrioritySysSched1
        Me.lblMovePrioritySysSched1.AutoSize = True
        Me.lblMovePrioritySysSched1.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched1.Name = "lblMovePrioritySysSched1"
        Me.lblMovePrioritySysSched1.Text = "Priority"
        'btnSysSched1MoveHigher
        Me.btnSysSched1MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched1MoveHigher.Name = "btnSysSched1MoveHigher"
        Me.btnSysSched1MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched1MoveHigher.TabIndex = 1
        Me.btnSysSched1MoveHigher.Text = "Move Higher"
        'btnSysSched1MoveLower
        Me.btnSysSched1MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched1MoveLower.Name = "btnSysSched1MoveLower"
        Me.btnSysSched1MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched1MoveLower.TabIndex = 2
        Me.btnSysSched1MoveLower.Text = "Move Lower"
        Me.gbMovePrioritySysSched1.ResumeLayout(False)
        Me.gbMovePrioritySysSched1.PerformLayout()
        Me.gbSpProPowerControlSysSched1.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched1.PerformLayout()
        Me.gbExportOnDemandSysSched1.ResumeLayout(False)
        Me.gbExportOnDemandSysSched1.PerformLayout()
        Me.gbChargingOverrideSysSched1.ResumeLayout(False)
        Me.gbChargingOverrideSysSched1.PerformLayout()
        Me.gbChargingControlSysSched1.ResumeLayout(False)
        Me.gbChargingControlSysSched1.PerformLayout()
        Me.gbACSourcePowerControlSysSched1.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched1.PerformLayout()
        Me.gbDigitalOutputSysSched1.ResumeLayout(False)
        Me.gbDigitalOutputSysSched1.PerformLayout()
        Me.gbDateControlSysSched1.ResumeLayout(False)
        Me.gbDateControlSysSched1.PerformLayout()
        Me.gbDigitalControlSysSched1.ResumeLayout(False)
        Me.gbDigitalControlSysSched1.PerformLayout()
        Me.gbActivationSysSched1.ResumeLayout(False)
        Me.gbActivationSysSched1.PerformLayout()
        Me.PanelSysSched1.ResumeLayout(False)
        Me.PanelSysSched1.PerformLayout()
        Me.tabSysSched1.ResumeLayout(False)
        Me.tabSysSched1.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched2 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched2()
        Me.PanelSysSched2 = New System.Windows.Forms.Panel()
        Me.gbActivationSysSched2 = New System.Windows.Forms.GroupBox()
        Me.gbDigitalControlSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule2Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule2StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule2StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule2Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbDateControlSysSched2 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule2StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule2StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule2StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2StartDate = New System.Windows.Forms.Label()
        Me.gbDigitalOutputSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule2AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2AcExportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule2AcInputCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.gbChargingControlSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2ChargerLockout = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingOverrideSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule2ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule2SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2SoCStartCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule2SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.gbExportOnDemandSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2ExportOnDemand = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.gbSpProPowerControlSysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule2InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule2InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule2InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule2InverterLockout = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule2InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule2MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule2MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.nudSystemSchedule2MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.gbMovePrioritySysSched2 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched2 = New System.Windows.Forms.Label()
        Me.btnSysSched2MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched2MoveLower = New System.Windows.Forms.Button()
        Me.tabSysSched2.SuspendLayout()
        Me.PanelSysSched2.SuspendLayout()
        Me.gbActivationSysSched2.SuspendLayout()
        Me.gbDigitalControlSysSched2.SuspendLayout()
        Me.gbDateControlSysSched2.SuspendLayout()
        Me.gbDigitalOutputSysSched2.SuspendLayout()
        Me.gbACSourcePowerControlSysSched2.SuspendLayout()
        Me.gbChargingControlSysSched2.SuspendLayout()
        Me.gbChargingOverrideSysSched2.SuspendLayout()
        Me.gbExportOnDemandSysSched2.SuspendLayout()
        Me.gbSpProPowerControlSysSched2.SuspendLayout()
        Me.gbMovePrioritySysSched2.SuspendLayout()
        'tabSysSched2
        Me.tabSysSched2.Controls.Add(Me.PanelSysSched2)
        Me.tabSysSched2.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched2.Name = "tabSysSched2"
        Me.tabSysSched2.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched2.Text = "Schedule 2"
        'PanelSysSched2
        Me.PanelSysSched2.AutoScroll = True
        Me.PanelSysSched2.Controls.Add(Me.gbActivationSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbDigitalOutputSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbACSourcePowerControlSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbChargingControlSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbChargingOverrideSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbExportOnDemandSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbSpProPowerControlSysSched2)
        Me.PanelSysSched2.Controls.Add(Me.gbMovePrioritySysSched2)
        Me.PanelSysSched2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched2.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched2.Name = "PanelSysSched2"
        Me.PanelSysSched2.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched2.TabIndex = 0
        'gbActivationSysSched2
        Me.gbActivationSysSched2.Controls.Add(Me.gbDigitalControlSysSched2)
        Me.gbActivationSysSched2.Controls.Add(Me.cbSystemSchedule2Day)
        Me.gbActivationSysSched2.Controls.Add(Me.lblSystemSchedule2Day)
        Me.gbActivationSysSched2.Controls.Add(Me.dtpSystemSchedule2StopTime)
        Me.gbActivationSysSched2.Controls.Add(Me.dtpSystemSchedule2StartTime)
        Me.gbActivationSysSched2.Controls.Add(Me.lblSystemSchedule2Enable)
        Me.gbActivationSysSched2.Controls.Add(Me.lblSystemSchedule2StartTimeRange)
        Me.gbActivationSysSched2.Controls.Add(Me.lblSystemSchedule2StopTimeRange)
        Me.gbActivationSysSched2.Controls.Add(Me.lblSystemSchedule2StopTime)
        Me.gbActivationSysSched2.Controls.Add(Me.lblSystemSchedule2StartTime)
        Me.gbActivationSysSched2.Controls.Add(Me.cbSystemSchedule2Enable)
        Me.gbActivationSysSched2.Controls.Add(Me.gbDateControlSysSched2)
        Me.gbActivationSysSched2.Location = New System.Drawing.Point(3, 3)
        Me.gbActivationSysSched2.Name = "gbActivationSysSched2"
        Me.gbActivationSysSched2.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched2.TabIndex = 0
        Me.gbActivationSysSched2.Text = "Activation"
        'gbDigitalControlSysSched2
        Me.gbDigitalControlSysSched2.Controls.Add(Me.lblSystemSchedule2DigitalInputEdge)
        Me.gbDigitalControlSysSched2.Controls.Add(Me.cbSystemSchedule2DigitalInputEdge)
        Me.gbDigitalControlSysSched2.Controls.Add(Me.lblSystemSchedule2DigitalOutput)
        Me.gbDigitalControlSysSched2.Controls.Add(Me.cbSystemSchedule2DigitalOutput)
        Me.gbDigitalControlSysSched2.Controls.Add(Me.lblSystemSchedule2DigitalInput)
        Me.gbDigitalControlSysSched2.Controls.Add(Me.cbSystemSchedule2DigitalInput)
        Me.gbDigitalControlSysSched2.Location = New System.Drawing.Point(263, 20)
        Me.gbDigitalControlSysSched2.Name = "gbDigitalControlSysSched2"
        Me.gbDigitalControlSysSched2.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched2.TabIndex = 0
        Me.gbDigitalControlSysSched2.Text = "Digital Control"
        'lblSystemSchedule2DigitalInputEdge
        Me.lblSystemSchedule2DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule2DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2DigitalInputEdge.Name = "lblSystemSchedule2DigitalInputEdge"
        Me.lblSystemSchedule2DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule2DigitalInputEdge
        Me.cbSystemSchedule2DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule2DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule2DigitalInputEdge.Name = "cbSystemSchedule2DigitalInputEdge"
        Me.cbSystemSchedule2DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule2DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule2DigitalOutput
        Me.lblSystemSchedule2DigitalOutput.AutoSize = True
        Me.lblSystemSchedule2DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule2DigitalOutput.Name = "lblSystemSchedule2DigitalOutput"
        Me.lblSystemSchedule2DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule2DigitalOutput
        Me.cbSystemSchedule2DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule2DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule2DigitalOutput.Name = "cbSystemSchedule2DigitalOutput"
        Me.cbSystemSchedule2DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule2DigitalOutput.TabIndex = 3
        'lblSystemSchedule2DigitalInput
        Me.lblSystemSchedule2DigitalInput.AutoSize = True
        Me.lblSystemSchedule2DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule2DigitalInput.Name = "lblSystemSchedule2DigitalInput"
        Me.lblSystemSchedule2DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule2DigitalInput
        Me.cbSystemSchedule2DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule2DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule2DigitalInput.Name = "cbSystemSchedule2DigitalInput"
        Me.cbSystemSchedule2DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule2DigitalInput.TabIndex = 5
        'cbSystemSchedule2Day
        Me.cbSystemSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule2Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule2Day.Name = "cbSystemSchedule2Day"
        Me.cbSystemSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule2Day.TabIndex = 1
        'lblSystemSchedule2Day
        Me.lblSystemSchedule2Day.AutoSize = True
        Me.lblSystemSchedule2Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2Day.Name = "lblSystemSchedule2Day"
        Me.lblSystemSchedule2Day.Text = "Day"
        'dtpSystemSchedule2StopTime
        Me.dtpSystemSchedule2StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule2StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule2StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule2StopTime.Name = "dtpSystemSchedule2StopTime"
        Me.dtpSystemSchedule2StopTime.ShowUpDown = True
        Me.dtpSystemSchedule2StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule2StopTime.TabIndex = 3
        'dtpSystemSchedule2StartTime
        Me.dtpSystemSchedule2StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule2StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule2StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule2StartTime.Name = "dtpSystemSchedule2StartTime"
        Me.dtpSystemSchedule2StartTime.ShowUpDown = True
        Me.dtpSystemSchedule2StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule2StartTime.TabIndex = 4
        'lblSystemSchedule2Enable
        Me.lblSystemSchedule2Enable.AutoSize = True
        Me.lblSystemSchedule2Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule2Enable.Name = "lblSystemSchedule2Enable"
        Me.lblSystemSchedule2Enable.Text = "Enable"
        'lblSystemSchedule2StartTimeRange
        Me.lblSystemSchedule2StartTimeRange.AutoSize = True
        Me.lblSystemSchedule2StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule2StartTimeRange.Name = "lblSystemSchedule2StartTimeRange"
        Me.lblSystemSchedule2StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule2StopTimeRange
        Me.lblSystemSchedule2StopTimeRange.AutoSize = True
        Me.lblSystemSchedule2StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule2StopTimeRange.Name = "lblSystemSchedule2StopTimeRange"
        Me.lblSystemSchedule2StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule2StopTime
        Me.lblSystemSchedule2StopTime.AutoSize = True
        Me.lblSystemSchedule2StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule2StopTime.Name = "lblSystemSchedule2StopTime"
        Me.lblSystemSchedule2StopTime.Text = "Stop Time"
        'lblSystemSchedule2StartTime
        Me.lblSystemSchedule2StartTime.AutoSize = True
        Me.lblSystemSchedule2StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule2StartTime.Name = "lblSystemSchedule2StartTime"
        Me.lblSystemSchedule2StartTime.Text = "Start Time"
        'cbSystemSchedule2Enable
        Me.cbSystemSchedule2Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule2Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule2Enable.Name = "cbSystemSchedule2Enable"
        Me.cbSystemSchedule2Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2Enable.TabIndex = 10
        'gbDateControlSysSched2
        Me.gbDateControlSysSched2.Controls.Add(Me.dtpSystemSchedule2StopDate)
        Me.gbDateControlSysSched2.Controls.Add(Me.dtpSystemSchedule2StartDate)
        Me.gbDateControlSysSched2.Controls.Add(Me.lblSystemSchedule2StartDateRange)
        Me.gbDateControlSysSched2.Controls.Add(Me.lblSystemSchedule2StopDateRange)
        Me.gbDateControlSysSched2.Controls.Add(Me.lblSystemSchedule2StopDate)
        Me.gbDateControlSysSched2.Controls.Add(Me.lblSystemSchedule2StartDate)
        Me.gbDateControlSysSched2.Location = New System.Drawing.Point(599, 20)
        Me.gbDateControlSysSched2.Name = "gbDateControlSysSched2"
        Me.gbDateControlSysSched2.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched2.TabIndex = 11
        Me.gbDateControlSysSched2.Text = "Date Control"
        'dtpSystemSchedule2StopDate
        Me.dtpSystemSchedule2StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule2StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule2StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule2StopDate.Name = "dtpSystemSchedule2StopDate"
        Me.dtpSystemSchedule2StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule2StopDate.TabIndex = 0
        'dtpSystemSchedule2StartDate
        Me.dtpSystemSchedule2StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule2StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule2StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule2StartDate.Name = "dtpSystemSchedule2StartDate"
        Me.dtpSystemSchedule2StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule2StartDate.TabIndex = 1
        'lblSystemSchedule2StartDateRange
        Me.lblSystemSchedule2StartDateRange.AutoSize = True
        Me.lblSystemSchedule2StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule2StartDateRange.Name = "lblSystemSchedule2StartDateRange"
        'lblSystemSchedule2StopDateRange
        Me.lblSystemSchedule2StopDateRange.AutoSize = True
        Me.lblSystemSchedule2StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule2StopDateRange.Name = "lblSystemSchedule2StopDateRange"
        'lblSystemSchedule2StopDate
        Me.lblSystemSchedule2StopDate.AutoSize = True
        Me.lblSystemSchedule2StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule2StopDate.Name = "lblSystemSchedule2StopDate"
        Me.lblSystemSchedule2StopDate.Text = "Stop Date"
        'lblSystemSchedule2StartDate
        Me.lblSystemSchedule2StartDate.AutoSize = True
        Me.lblSystemSchedule2StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule2StartDate.Name = "lblSystemSchedule2StartDate"
        Me.lblSystemSchedule2StartDate.Text = "Start Date"
        'gbDigitalOutputSysSched2
        Me.gbDigitalOutputSysSched2.Controls.Add(Me.lblSystemSchedule2DigitalOutput_L4)
        Me.gbDigitalOutputSysSched2.Controls.Add(Me.cbSystemSchedule2DigitalOutput_L4)
        Me.gbDigitalOutputSysSched2.Controls.Add(Me.lblSystemSchedule2DigitalOutput_L3)
        Me.gbDigitalOutputSysSched2.Controls.Add(Me.cbSystemSchedule2DigitalOutput_L3)
        Me.gbDigitalOutputSysSched2.Controls.Add(Me.lblSystemSchedule2DigitalOutput_L2)
        Me.gbDigitalOutputSysSched2.Controls.Add(Me.cbSystemSchedule2DigitalOutput_L2)
        Me.gbDigitalOutputSysSched2.Location = New System.Drawing.Point(3, 138)
        Me.gbDigitalOutputSysSched2.Name = "gbDigitalOutputSysSched2"
        Me.gbDigitalOutputSysSched2.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched2.TabIndex = 1
        Me.gbDigitalOutputSysSched2.Text = "Digital Output"
        'lblSystemSchedule2DigitalOutput_L4
        Me.lblSystemSchedule2DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule2DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2DigitalOutput_L4.Name = "lblSystemSchedule2DigitalOutput_L4"
        Me.lblSystemSchedule2DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule2DigitalOutput_L4
        Me.cbSystemSchedule2DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule2DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule2DigitalOutput_L4.Name = "cbSystemSchedule2DigitalOutput_L4"
        Me.cbSystemSchedule2DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule2DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule2DigitalOutput_L3
        Me.lblSystemSchedule2DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule2DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule2DigitalOutput_L3.Name = "lblSystemSchedule2DigitalOutput_L3"
        Me.lblSystemSchedule2DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule2DigitalOutput_L3
        Me.cbSystemSchedule2DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule2DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule2DigitalOutput_L3.Name = "cbSystemSchedule2DigitalOutput_L3"
        Me.cbSystemSchedule2DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule2DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule2DigitalOutput_L2
        Me.lblSystemSchedule2DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule2DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule2DigitalOutput_L2.Name = "lblSystemSchedule2DigitalOutput_L2"
        Me.lblSystemSchedule2DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule2DigitalOutput_L2
        Me.cbSystemSchedule2DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule2DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule2DigitalOutput_L2.Name = "cbSystemSchedule2DigitalOutput_L2"
        Me.cbSystemSchedule2DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule2DigitalOutput_L2.TabIndex = 5
        'gbACSourcePowerControlSysSched2
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.cbSystemSchedule2AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.cbSystemSchedule2AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.cbSystemSchedule2AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2AcExportCapacity)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.nudSystemSchedule2AcExportCapacity)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2AcInputCapacity)
        Me.gbACSourcePowerControlSysSched2.Controls.Add(Me.nudSystemSchedule2AcInputCapacity)
        Me.gbACSourcePowerControlSysSched2.Location = New System.Drawing.Point(333, 138)
        Me.gbACSourcePowerControlSysSched2.Name = "gbACSourcePowerControlSysSched2"
        Me.gbACSourcePowerControlSysSched2.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched2.TabIndex = 2
        Me.gbACSourcePowerControlSysSched2.Text = "AC Source Power Control"
        'lblSystemSchedule2AcExportCapacityRange
        Me.lblSystemSchedule2AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule2AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule2AcExportCapacityRange.Name = "lblSystemSchedule2AcExportCapacityRange"
        Me.lblSystemSchedule2AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule2AcExportCapacityUnits
        Me.cbSystemSchedule2AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule2AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule2AcExportCapacityUnits.Name = "cbSystemSchedule2AcExportCapacityUnits"
        Me.cbSystemSchedule2AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2AcExportCapacityUnits.TabIndex = 1
        'lblSystemSchedule2AcInputCapacityRange
        Me.lblSystemSchedule2AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule2AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule2AcInputCapacityRange.Name = "lblSystemSchedule2AcInputCapacityRange"
        Me.lblSystemSchedule2AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule2AcInputCapacityUnits
        Me.cbSystemSchedule2AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule2AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule2AcInputCapacityUnits.Name = "cbSystemSchedule2AcInputCapacityUnits"
        Me.cbSystemSchedule2AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2AcInputCapacityUnits.TabIndex = 3
        'cbSystemSchedule2AcSourceDisconnect
        Me.cbSystemSchedule2AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule2AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule2AcSourceDisconnect.Name = "cbSystemSchedule2AcSourceDisconnect"
        Me.cbSystemSchedule2AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2AcSourceDisconnect.TabIndex = 4
        'lblSystemSchedule2AcSourceDisconnect
        Me.lblSystemSchedule2AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule2AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule2AcSourceDisconnect.Name = "lblSystemSchedule2AcSourceDisconnect"
        Me.lblSystemSchedule2AcSourceDisconnect.Text = "AC Source Disconnect"
        'lblSystemSchedule2AcExportCapacity
        Me.lblSystemSchedule2AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule2AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2AcExportCapacity.Name = "lblSystemSchedule2AcExportCapacity"
        Me.lblSystemSchedule2AcExportCapacity.Text = "AC Export Capacity"
        'nudSystemSchedule2AcExportCapacity
        Me.nudSystemSchedule2AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule2AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule2AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule2AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule2AcExportCapacity.Name = "nudSystemSchedule2AcExportCapacity"
        Me.nudSystemSchedule2AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2AcExportCapacity.TabIndex = 7
        'lblSystemSchedule2AcInputCapacity
        Me.lblSystemSchedule2AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule2AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule2AcInputCapacity.Name = "lblSystemSchedule2AcInputCapacity"
        Me.lblSystemSchedule2AcInputCapacity.Text = "AC Input Capacity"
        'nudSystemSchedule2AcInputCapacity
        Me.nudSystemSchedule2AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule2AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule2AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule2AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule2AcInputCapacity.Name = "nudSystemSchedule2AcInputCapacity"
        Me.nudSystemSchedule2AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2AcInputCapacity.TabIndex = 9
        'gbChargingControlSysSched2
        Me.gbChargingControlSysSched2.Controls.Add(Me.lblSystemSchedule2ChargerLockout)
        Me.gbChargingControlSysSched2.Controls.Add(Me.cbSystemSchedule2ChargerLockout)
        Me.gbChargingControlSysSched2.Location = New System.Drawing.Point(3, 245)
        Me.gbChargingControlSysSched2.Name = "gbChargingControlSysSched2"
        Me.gbChargingControlSysSched2.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched2.TabIndex = 3
        Me.gbChargingControlSysSched2.Text = "Charging Control"
        'lblSystemSchedule2ChargerLockout
        Me.lblSystemSchedule2ChargerLockout.AutoSize = True
        Me.lblSystemSchedule2ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2ChargerLockout.Name = "lblSystemSchedule2ChargerLockout"
        Me.lblSystemSchedule2ChargerLockout.Text = "Charger Lockout"
        'cbSystemSchedule2ChargerLockout
        Me.cbSystemSchedule2ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule2ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule2ChargerLockout.Name = "cbSystemSchedule2ChargerLockout"
        Me.cbSystemSchedule2ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule2ChargerLockout.TabIndex = 1
        'gbChargingOverrideSysSched2
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.cbSystemSchedule2ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.cbSystemSchedule2ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.nudSystemSchedule2InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2SoCStartChargingRange)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2SoCStartCharging)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.nudSystemSchedule2SoCStartCharging)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2SoCStopChargingRange)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.lblSystemSchedule2SoCStopCharging)
        Me.gbChargingOverrideSysSched2.Controls.Add(Me.nudSystemSchedule2SoCStopCharging)
        Me.gbChargingOverrideSysSched2.Location = New System.Drawing.Point(253, 245)
        Me.gbChargingOverrideSysSched2.Name = "gbChargingOverrideSysSched2"
        Me.gbChargingOverrideSysSched2.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched2.TabIndex = 4
        Me.gbChargingOverrideSysSched2.Text = "Charging Override"
        'lblSystemSchedule2InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule2InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule2InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule2InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'cbSystemSchedule2ChargeOverrideACSource
        Me.cbSystemSchedule2ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule2ChargeOverrideACSource.Location = New System.Drawing.Point(216, 46)
        Me.cbSystemSchedule2ChargeOverrideACSource.Name = "cbSystemSchedule2ChargeOverrideACSource"
        Me.cbSystemSchedule2ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule2ChargeOverrideACSource.TabIndex = 2
        'lblSystemSchedule2ChargeOverrideACSource
        Me.lblSystemSchedule2ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule2ChargeOverrideACSource.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule2ChargeOverrideACSource.Name = "lblSystemSchedule2ChargeOverrideACSource"
        Me.lblSystemSchedule2ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule2ChargerLockoutViaSoC
        Me.lblSystemSchedule2ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule2ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule2ChargerLockoutViaSoC.Name = "lblSystemSchedule2ChargerLockoutViaSoC"
        Me.lblSystemSchedule2ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule2ChargerLockoutViaSoC
        Me.cbSystemSchedule2ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule2ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 72)
        Me.cbSystemSchedule2ChargerLockoutViaSoC.Name = "cbSystemSchedule2ChargerLockoutViaSoC"
        Me.cbSystemSchedule2ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule2ChargerLockoutViaSoC.TabIndex = 5
        'lblSystemSchedule2InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule2InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule2InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule2InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule2InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2InvDcChargeCapacityViaSoC.TabIndex = 7
        'lblSystemSchedule2SoCStartChargingRange
        Me.lblSystemSchedule2SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule2SoCStartChargingRange.Location = New System.Drawing.Point(297, 101)
        Me.lblSystemSchedule2SoCStartChargingRange.Name = "lblSystemSchedule2SoCStartChargingRange"
        Me.lblSystemSchedule2SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule2SoCStartCharging
        Me.lblSystemSchedule2SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule2SoCStartCharging.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule2SoCStartCharging.Name = "lblSystemSchedule2SoCStartCharging"
        Me.lblSystemSchedule2SoCStartCharging.Text = "SoC Start Charging"
        'nudSystemSchedule2SoCStartCharging
        Me.nudSystemSchedule2SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule2SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule2SoCStartCharging.Location = New System.Drawing.Point(216, 98)
        Me.nudSystemSchedule2SoCStartCharging.Name = "nudSystemSchedule2SoCStartCharging"
        Me.nudSystemSchedule2SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2SoCStartCharging.TabIndex = 10
        'lblSystemSchedule2SoCStopChargingRange
        Me.lblSystemSchedule2SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule2SoCStopChargingRange.Location = New System.Drawing.Point(297, 126)
        Me.lblSystemSchedule2SoCStopChargingRange.Name = "lblSystemSchedule2SoCStopChargingRange"
        Me.lblSystemSchedule2SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule2SoCStopCharging
        Me.lblSystemSchedule2SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule2SoCStopCharging.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule2SoCStopCharging.Name = "lblSystemSchedule2SoCStopCharging"
        Me.lblSystemSchedule2SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule2SoCStopCharging
        Me.nudSystemSchedule2SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule2SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule2SoCStopCharging.Location = New System.Drawing.Point(216, 123)
        Me.nudSystemSchedule2SoCStopCharging.Name = "nudSystemSchedule2SoCStopCharging"
        Me.nudSystemSchedule2SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2SoCStopCharging.TabIndex = 13
        'gbExportOnDemandSysSched2
        Me.gbExportOnDemandSysSched2.Controls.Add(Me.lblSystemSchedule2ExportOnDemandRange)
        Me.gbExportOnDemandSysSched2.Controls.Add(Me.cbSystemSchedule2ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched2.Controls.Add(Me.lblSystemSchedule2ExportOnDemand)
        Me.gbExportOnDemandSysSched2.Controls.Add(Me.nudSystemSchedule2ExportOnDemand)
        Me.gbExportOnDemandSysSched2.Location = New System.Drawing.Point(3, 402)
        Me.gbExportOnDemandSysSched2.Name = "gbExportOnDemandSysSched2"
        Me.gbExportOnDemandSysSched2.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched2.TabIndex = 5
        Me.gbExportOnDemandSysSched2.Text = "Export On Demand"
        'lblSystemSchedule2ExportOnDemandRange
        Me.lblSystemSchedule2ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule2ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule2ExportOnDemandRange.Name = "lblSystemSchedule2ExportOnDemandRange"
        Me.lblSystemSchedule2ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule2ExportOnDemandUnits
        Me.cbSystemSchedule2ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule2ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule2ExportOnDemandUnits.Name = "cbSystemSchedule2ExportOnDemandUnits"
        Me.cbSystemSchedule2ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2ExportOnDemandUnits.TabIndex = 1
        'lblSystemSchedule2ExportOnDemand
        Me.lblSystemSchedule2ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule2ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2ExportOnDemand.Name = "lblSystemSchedule2ExportOnDemand"
        Me.lblSystemSchedule2ExportOnDemand.Text = "Export On Demand"
        'nudSystemSchedule2ExportOnDemand
        Me.nudSystemSchedule2ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule2ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule2ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule2ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule2ExportOnDemand.Name = "nudSystemSchedule2ExportOnDemand"
        Me.nudSystemSchedule2ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2ExportOnDemand.TabIndex = 3
        'gbSpProPowerControlSysSched2
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.cbSystemSchedule2InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.cbSystemSchedule2InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.cbSystemSchedule2InverterLockout)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2InverterLockout)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.nudSystemSchedule2InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.nudSystemSchedule2InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.lblSystemSchedule2MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched2.Controls.Add(Me.nudSystemSchedule2MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched2.Location = New System.Drawing.Point(429, 402)
        Me.gbSpProPowerControlSysSched2.Name = "gbSpProPowerControlSysSched2"
        Me.gbSpProPowerControlSysSched2.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched2.TabIndex = 6
        Me.gbSpProPowerControlSysSched2.Text = "Inverter Power Control"
        'lblSystemSchedule2InvDcSupportCapacityRange
        Me.lblSystemSchedule2InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule2InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 24)
        Me.lblSystemSchedule2InvDcSupportCapacityRange.Name = "lblSystemSchedule2InvDcSupportCapacityRange"
        Me.lblSystemSchedule2InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule2InvDcSupportCapacityUnits
        Me.cbSystemSchedule2InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule2InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 20)
        Me.cbSystemSchedule2InvDcSupportCapacityUnits.Name = "cbSystemSchedule2InvDcSupportCapacityUnits"
        Me.cbSystemSchedule2InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2InvDcSupportCapacityUnits.TabIndex = 1
        'lblSystemSchedule2InvDcChargeCapacityRange
        Me.lblSystemSchedule2InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule2InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 50)
        Me.lblSystemSchedule2InvDcChargeCapacityRange.Name = "lblSystemSchedule2InvDcChargeCapacityRange"
        Me.lblSystemSchedule2InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule2InvDcChargeCapacityUnits
        Me.cbSystemSchedule2InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule2InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 46)
        Me.cbSystemSchedule2InvDcChargeCapacityUnits.Name = "cbSystemSchedule2InvDcChargeCapacityUnits"
        Me.cbSystemSchedule2InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2InvDcChargeCapacityUnits.TabIndex = 3
        'cbSystemSchedule2InverterLockout
        Me.cbSystemSchedule2InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule2InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule2InverterLockout.Location = New System.Drawing.Point(170, 72)
        Me.cbSystemSchedule2InverterLockout.Name = "cbSystemSchedule2InverterLockout"
        Me.cbSystemSchedule2InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule2InverterLockout.TabIndex = 4
        'lblSystemSchedule2InverterLockout
        Me.lblSystemSchedule2InverterLockout.AutoSize = True
        Me.lblSystemSchedule2InverterLockout.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule2InverterLockout.Name = "lblSystemSchedule2InverterLockout"
        Me.lblSystemSchedule2InverterLockout.Text = "Inverter Lockout"
        'lblSystemSchedule2InvDcChargeCapacity
        Me.lblSystemSchedule2InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule2InvDcChargeCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule2InvDcChargeCapacity.Name = "lblSystemSchedule2InvDcChargeCapacity"
        Me.lblSystemSchedule2InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'nudSystemSchedule2InvDcChargeCapacity
        Me.nudSystemSchedule2InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule2InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule2InvDcChargeCapacity.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule2InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule2InvDcChargeCapacity.Name = "nudSystemSchedule2InvDcChargeCapacity"
        Me.nudSystemSchedule2InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2InvDcChargeCapacity.TabIndex = 7
        'lblSystemSchedule2InvDcSupportCapacity
        Me.lblSystemSchedule2InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule2InvDcSupportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule2InvDcSupportCapacity.Name = "lblSystemSchedule2InvDcSupportCapacity"
        Me.lblSystemSchedule2InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'nudSystemSchedule2InvDcSupportCapacity
        Me.nudSystemSchedule2InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule2InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule2InvDcSupportCapacity.Location = New System.Drawing.Point(170, 20)
        Me.nudSystemSchedule2InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule2InvDcSupportCapacity.Name = "nudSystemSchedule2InvDcSupportCapacity"
        Me.nudSystemSchedule2InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2InvDcSupportCapacity.TabIndex = 9
        'lblSystemSchedule2MinSoCToSupportLoadRange
        Me.lblSystemSchedule2MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule2MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 101)
        Me.lblSystemSchedule2MinSoCToSupportLoadRange.Name = "lblSystemSchedule2MinSoCToSupportLoadRange"
        Me.lblSystemSchedule2MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule2MinSoCToSupportLoad
        Me.lblSystemSchedule2MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule2MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule2MinSoCToSupportLoad.Name = "lblSystemSchedule2MinSoCToSupportLoad"
        Me.lblSystemSchedule2MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'nudSystemSchedule2MinSoCToSupportLoad
        Me.nudSystemSchedule2MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule2MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule2MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 98)
        Me.nudSystemSchedule2MinSoCToSupportLoad.Name = "nudSystemSchedule2MinSoCToSupportLoad"
        Me.nudSystemSchedule2MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule2MinSoCToSupportLoad.TabIndex = 12
        'gbMovePrioritySysSched2
        Me.gbMovePrioritySysSched2.Controls.Add(Me.lblMovePrioritySysSched2)
        Me.gbMovePrioritySysSched2.Controls.Add(Me.btnSysSched2MoveHigher)
        Me.gbMovePrioritySysSched2.Controls.Add(Me.btnSysSched2MoveLower)
        Me.gbMovePrioritySysSched2.Location = New System.Drawing.Point(3, 457)
        Me.gbMovePrioritySysSched2.Name = "gbMovePrioritySysSched2"
        Me.gbMovePrioritySysSched2.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched2.TabIndex = 7
        Me.gbMovePrioritySysSched2.Text = "Move Priority"
        'lblMovePrioritySysSched2
        Me.lblMovePrioritySysSched2.AutoSize = True
        Me.lblMovePrioritySysSched2.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched2.Name = "lblMovePrioritySysSched2"
        Me.lblMovePrioritySysSched2.Text = "Priority"
        'btnSysSched2MoveHigher
        Me.btnSysSched2MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched2MoveHigher.Name = "btnSysSched2MoveHigher"
        Me.btnSysSched2MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched2MoveHigher.TabIndex = 1
        Me.btnSysSched2MoveHigher.Text = "Move Higher"
        'btnSysSched2MoveLower
        Me.btnSysSched2MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched2MoveLower.Name = "btnSysSched2MoveLower"
        Me.btnSysSched2MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched2MoveLower.TabIndex = 2
        Me.btnSysSched2MoveLower.Text = "Move Lower"
        Me.gbMovePrioritySysSched2.ResumeLayout(False)
        Me.gbMovePrioritySysSched2.PerformLayout()
        Me.gbSpProPowerControlSysSched2.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched2.PerformLayout()
        Me.gbExportOnDemandSysSched2.ResumeLayout(False)
        Me.gbExportOnDemandSysSched2.PerformLayout()
        Me.gbChargingOverrideSysSched2.ResumeLayout(False)
        Me.gbChargingOverrideSysSched2.PerformLayout()
        Me.gbChargingControlSysSched2.ResumeLayout(False)
        Me.gbChargingControlSysSched2.PerformLayout()
        Me.gbACSourcePowerControlSysSched2.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched2.PerformLayout()
        Me.gbDigitalOutputSysSched2.ResumeLayout(False)
        Me.gbDigitalOutputSysSched2.PerformLayout()
        Me.gbDateControlSysSched2.ResumeLayout(False)
        Me.gbDateControlSysSched2.PerformLayout()
        Me.gbDigitalControlSysSched2.ResumeLayout(False)
        Me.gbDigitalControlSysSched2.PerformLayout()
        Me.gbActivationSysSched2.ResumeLayout(False)
        Me.gbActivationSysSched2.PerformLayout()
        Me.PanelSysSched2.ResumeLayout(False)
        Me.PanelSysSched2.PerformLayout()
        Me.tabSysSched2.ResumeLayout(False)
        Me.tabSysSched2.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched3 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched3()
        Me.PanelSysSched3 = New System.Windows.Forms.Panel()
        Me.gbActivationSysSched3 = New System.Windows.Forms.GroupBox()
        Me.gbDateControlSysSched3 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule3StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule3StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule3StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StartDate = New System.Windows.Forms.Label()
        Me.gbDigitalControlSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule3Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule3StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule3StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule3Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbMovePrioritySysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched3 = New System.Windows.Forms.Label()
        Me.btnSysSched3MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched3MoveLower = New System.Windows.Forms.Button()
        Me.gbDigitalOutputSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule3AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3AcExportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule3AcInputCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.gbChargingControlSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3ChargerLockout = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingOverrideSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule3ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule3SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3SoCStartCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule3SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.gbExportOnDemandSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3ExportOnDemand = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.gbSpProPowerControlSysSched3 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule3InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule3InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule3InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule3InverterLockout = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule3InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule3MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule3MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.nudSystemSchedule3MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.tabSysSched3.SuspendLayout()
        Me.PanelSysSched3.SuspendLayout()
        Me.gbActivationSysSched3.SuspendLayout()
        Me.gbDateControlSysSched3.SuspendLayout()
        Me.gbDigitalControlSysSched3.SuspendLayout()
        Me.gbMovePrioritySysSched3.SuspendLayout()
        Me.gbDigitalOutputSysSched3.SuspendLayout()
        Me.gbACSourcePowerControlSysSched3.SuspendLayout()
        Me.gbChargingControlSysSched3.SuspendLayout()
        Me.gbChargingOverrideSysSched3.SuspendLayout()
        Me.gbExportOnDemandSysSched3.SuspendLayout()
        Me.gbSpProPowerControlSysSched3.SuspendLayout()
        'tabSysSched3
        Me.tabSysSched3.Controls.Add(Me.PanelSysSched3)
        Me.tabSysSched3.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched3.Name = "tabSysSched3"
        Me.tabSysSched3.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched3.Text = "Schedule 3"
        'PanelSysSched3
        Me.PanelSysSched3.AutoScroll = True
        Me.PanelSysSched3.Controls.Add(Me.gbActivationSysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbMovePrioritySysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbDigitalOutputSysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbACSourcePowerControlSysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbChargingControlSysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbChargingOverrideSysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbExportOnDemandSysSched3)
        Me.PanelSysSched3.Controls.Add(Me.gbSpProPowerControlSysSched3)
        Me.PanelSysSched3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched3.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched3.Name = "PanelSysSched3"
        Me.PanelSysSched3.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched3.TabIndex = 0
        'gbActivationSysSched3
        Me.gbActivationSysSched3.Controls.Add(Me.gbDateControlSysSched3)
        Me.gbActivationSysSched3.Controls.Add(Me.gbDigitalControlSysSched3)
        Me.gbActivationSysSched3.Controls.Add(Me.cbSystemSchedule3Day)
        Me.gbActivationSysSched3.Controls.Add(Me.lblSystemSchedule3Day)
        Me.gbActivationSysSched3.Controls.Add(Me.dtpSystemSchedule3StopTime)
        Me.gbActivationSysSched3.Controls.Add(Me.dtpSystemSchedule3StartTime)
        Me.gbActivationSysSched3.Controls.Add(Me.lblSystemSchedule3Enable)
        Me.gbActivationSysSched3.Controls.Add(Me.lblSystemSchedule3StartTimeRange)
        Me.gbActivationSysSched3.Controls.Add(Me.lblSystemSchedule3StopTimeRange)
        Me.gbActivationSysSched3.Controls.Add(Me.lblSystemSchedule3StopTime)
        Me.gbActivationSysSched3.Controls.Add(Me.lblSystemSchedule3StartTime)
        Me.gbActivationSysSched3.Controls.Add(Me.cbSystemSchedule3Enable)
        Me.gbActivationSysSched3.Location = New System.Drawing.Point(3, 3)
        Me.gbActivationSysSched3.Name = "gbActivationSysSched3"
        Me.gbActivationSysSched3.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched3.TabIndex = 0
        Me.gbActivationSysSched3.Text = "Activation"
        'gbDateControlSysSched3
        Me.gbDateControlSysSched3.Controls.Add(Me.dtpSystemSchedule3StopDate)
        Me.gbDateControlSysSched3.Controls.Add(Me.dtpSystemSchedule3StartDate)
        Me.gbDateControlSysSched3.Controls.Add(Me.lblSystemSchedule3StartDateRange)
        Me.gbDateControlSysSched3.Controls.Add(Me.lblSystemSchedule3StopDateRange)
        Me.gbDateControlSysSched3.Controls.Add(Me.lblSystemSchedule3StopDate)
        Me.gbDateControlSysSched3.Controls.Add(Me.lblSystemSchedule3StartDate)
        Me.gbDateControlSysSched3.Location = New System.Drawing.Point(263, 20)
        Me.gbDateControlSysSched3.Name = "gbDateControlSysSched3"
        Me.gbDateControlSysSched3.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched3.TabIndex = 0
        Me.gbDateControlSysSched3.Text = "Date Control"
        'dtpSystemSchedule3StopDate
        Me.dtpSystemSchedule3StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule3StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule3StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule3StopDate.Name = "dtpSystemSchedule3StopDate"
        Me.dtpSystemSchedule3StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule3StopDate.TabIndex = 0
        'dtpSystemSchedule3StartDate
        Me.dtpSystemSchedule3StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule3StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule3StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule3StartDate.Name = "dtpSystemSchedule3StartDate"
        Me.dtpSystemSchedule3StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule3StartDate.TabIndex = 1
        'lblSystemSchedule3StartDateRange
        Me.lblSystemSchedule3StartDateRange.AutoSize = True
        Me.lblSystemSchedule3StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule3StartDateRange.Name = "lblSystemSchedule3StartDateRange"
        'lblSystemSchedule3StopDateRange
        Me.lblSystemSchedule3StopDateRange.AutoSize = True
        Me.lblSystemSchedule3StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule3StopDateRange.Name = "lblSystemSchedule3StopDateRange"
        'lblSystemSchedule3StopDate
        Me.lblSystemSchedule3StopDate.AutoSize = True
        Me.lblSystemSchedule3StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule3StopDate.Name = "lblSystemSchedule3StopDate"
        Me.lblSystemSchedule3StopDate.Text = "Stop Date"
        'lblSystemSchedule3StartDate
        Me.lblSystemSchedule3StartDate.AutoSize = True
        Me.lblSystemSchedule3StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule3StartDate.Name = "lblSystemSchedule3StartDate"
        Me.lblSystemSchedule3StartDate.Text = "Start Date"
        'gbDigitalControlSysSched3
        Me.gbDigitalControlSysSched3.Controls.Add(Me.lblSystemSchedule3DigitalInputEdge)
        Me.gbDigitalControlSysSched3.Controls.Add(Me.cbSystemSchedule3DigitalInputEdge)
        Me.gbDigitalControlSysSched3.Controls.Add(Me.lblSystemSchedule3DigitalOutput)
        Me.gbDigitalControlSysSched3.Controls.Add(Me.cbSystemSchedule3DigitalOutput)
        Me.gbDigitalControlSysSched3.Controls.Add(Me.lblSystemSchedule3DigitalInput)
        Me.gbDigitalControlSysSched3.Controls.Add(Me.cbSystemSchedule3DigitalInput)
        Me.gbDigitalControlSysSched3.Location = New System.Drawing.Point(465, 20)
        Me.gbDigitalControlSysSched3.Name = "gbDigitalControlSysSched3"
        Me.gbDigitalControlSysSched3.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched3.TabIndex = 1
        Me.gbDigitalControlSysSched3.Text = "Digital Control"
        'lblSystemSchedule3DigitalInputEdge
        Me.lblSystemSchedule3DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule3DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3DigitalInputEdge.Name = "lblSystemSchedule3DigitalInputEdge"
        Me.lblSystemSchedule3DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule3DigitalInputEdge
        Me.cbSystemSchedule3DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule3DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule3DigitalInputEdge.Name = "cbSystemSchedule3DigitalInputEdge"
        Me.cbSystemSchedule3DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule3DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule3DigitalOutput
        Me.lblSystemSchedule3DigitalOutput.AutoSize = True
        Me.lblSystemSchedule3DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule3DigitalOutput.Name = "lblSystemSchedule3DigitalOutput"
        Me.lblSystemSchedule3DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule3DigitalOutput
        Me.cbSystemSchedule3DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule3DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule3DigitalOutput.Name = "cbSystemSchedule3DigitalOutput"
        Me.cbSystemSchedule3DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule3DigitalOutput.TabIndex = 3
        'lblSystemSchedule3DigitalInput
        Me.lblSystemSchedule3DigitalInput.AutoSize = True
        Me.lblSystemSchedule3DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule3DigitalInput.Name = "lblSystemSchedule3DigitalInput"
        Me.lblSystemSchedule3DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule3DigitalInput
        Me.cbSystemSchedule3DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule3DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule3DigitalInput.Name = "cbSystemSchedule3DigitalInput"
        Me.cbSystemSchedule3DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule3DigitalInput.TabIndex = 5
        'cbSystemSchedule3Day
        Me.cbSystemSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule3Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule3Day.Name = "cbSystemSchedule3Day"
        Me.cbSystemSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule3Day.TabIndex = 2
        'lblSystemSchedule3Day
        Me.lblSystemSchedule3Day.AutoSize = True
        Me.lblSystemSchedule3Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3Day.Name = "lblSystemSchedule3Day"
        Me.lblSystemSchedule3Day.Text = "Day"
        'dtpSystemSchedule3StopTime
        Me.dtpSystemSchedule3StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule3StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule3StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule3StopTime.Name = "dtpSystemSchedule3StopTime"
        Me.dtpSystemSchedule3StopTime.ShowUpDown = True
        Me.dtpSystemSchedule3StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule3StopTime.TabIndex = 4
        'dtpSystemSchedule3StartTime
        Me.dtpSystemSchedule3StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule3StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule3StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule3StartTime.Name = "dtpSystemSchedule3StartTime"
        Me.dtpSystemSchedule3StartTime.ShowUpDown = True
        Me.dtpSystemSchedule3StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule3StartTime.TabIndex = 5
        'lblSystemSchedule3Enable
        Me.lblSystemSchedule3Enable.AutoSize = True
        Me.lblSystemSchedule3Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule3Enable.Name = "lblSystemSchedule3Enable"
        Me.lblSystemSchedule3Enable.Text = "Enable"
        'lblSystemSchedule3StartTimeRange
        Me.lblSystemSchedule3StartTimeRange.AutoSize = True
        Me.lblSystemSchedule3StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule3StartTimeRange.Name = "lblSystemSchedule3StartTimeRange"
        Me.lblSystemSchedule3StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule3StopTimeRange
        Me.lblSystemSchedule3StopTimeRange.AutoSize = True
        Me.lblSystemSchedule3StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule3StopTimeRange.Name = "lblSystemSchedule3StopTimeRange"
        Me.lblSystemSchedule3StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule3StopTime
        Me.lblSystemSchedule3StopTime.AutoSize = True
        Me.lblSystemSchedule3StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule3StopTime.Name = "lblSystemSchedule3StopTime"
        Me.lblSystemSchedule3StopTime.Text = "Stop Time"
        'lblSystemSchedule3StartTime
        Me.lblSystemSchedule3StartTime.AutoSize = True
        Me.lblSystemSchedule3StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule3StartTime.Name = "lblSystemSchedule3StartTime"
        Me.lblSystemSchedule3StartTime.Text = "Start Time"
        'cbSystemSchedule3Enable
        Me.cbSystemSchedule3Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule3Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule3Enable.Name = "cbSystemSchedule3Enable"
        Me.cbSystemSchedule3Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3Enable.TabIndex = 11
        'gbMovePrioritySysSched3
        Me.gbMovePrioritySysSched3.Controls.Add(Me.lblMovePrioritySysSched3)
        Me.gbMovePrioritySysSched3.Controls.Add(Me.btnSysSched3MoveHigher)
        Me.gbMovePrioritySysSched3.Controls.Add(Me.btnSysSched3MoveLower)
        Me.gbMovePrioritySysSched3.Location = New System.Drawing.Point(812, 3)
        Me.gbMovePrioritySysSched3.Name = "gbMovePrioritySysSched3"
        Me.gbMovePrioritySysSched3.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched3.TabIndex = 1
        Me.gbMovePrioritySysSched3.Text = "Move Priority"
        'lblMovePrioritySysSched3
        Me.lblMovePrioritySysSched3.AutoSize = True
        Me.lblMovePrioritySysSched3.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched3.Name = "lblMovePrioritySysSched3"
        Me.lblMovePrioritySysSched3.Text = "Priority"
        'btnSysSched3MoveHigher
        Me.btnSysSched3MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched3MoveHigher.Name = "btnSysSched3MoveHigher"
        Me.btnSysSched3MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched3MoveHigher.TabIndex = 1
        Me.btnSysSched3MoveHigher.Text = "Move Higher"
        'btnSysSched3MoveLower
        Me.btnSysSched3MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched3MoveLower.Name = "btnSysSched3MoveLower"
        Me.btnSysSched3MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched3MoveLower.TabIndex = 2
        Me.btnSysSched3MoveLower.Text = "Move Lower"
        'gbDigitalOutputSysSched3
        Me.gbDigitalOutputSysSched3.Controls.Add(Me.lblSystemSchedule3DigitalOutput_L4)
        Me.gbDigitalOutputSysSched3.Controls.Add(Me.cbSystemSchedule3DigitalOutput_L4)
        Me.gbDigitalOutputSysSched3.Controls.Add(Me.lblSystemSchedule3DigitalOutput_L3)
        Me.gbDigitalOutputSysSched3.Controls.Add(Me.cbSystemSchedule3DigitalOutput_L3)
        Me.gbDigitalOutputSysSched3.Controls.Add(Me.lblSystemSchedule3DigitalOutput_L2)
        Me.gbDigitalOutputSysSched3.Controls.Add(Me.cbSystemSchedule3DigitalOutput_L2)
        Me.gbDigitalOutputSysSched3.Location = New System.Drawing.Point(3, 138)
        Me.gbDigitalOutputSysSched3.Name = "gbDigitalOutputSysSched3"
        Me.gbDigitalOutputSysSched3.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched3.TabIndex = 2
        Me.gbDigitalOutputSysSched3.Text = "Digital Output"
        'lblSystemSchedule3DigitalOutput_L4
        Me.lblSystemSchedule3DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule3DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3DigitalOutput_L4.Name = "lblSystemSchedule3DigitalOutput_L4"
        Me.lblSystemSchedule3DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule3DigitalOutput_L4
        Me.cbSystemSchedule3DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule3DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule3DigitalOutput_L4.Name = "cbSystemSchedule3DigitalOutput_L4"
        Me.cbSystemSchedule3DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule3DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule3DigitalOutput_L3
        Me.lblSystemSchedule3DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule3DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule3DigitalOutput_L3.Name = "lblSystemSchedule3DigitalOutput_L3"
        Me.lblSystemSchedule3DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule3DigitalOutput_L3
        Me.cbSystemSchedule3DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule3DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule3DigitalOutput_L3.Name = "cbSystemSchedule3DigitalOutput_L3"
        Me.cbSystemSchedule3DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule3DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule3DigitalOutput_L2
        Me.lblSystemSchedule3DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule3DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule3DigitalOutput_L2.Name = "lblSystemSchedule3DigitalOutput_L2"
        Me.lblSystemSchedule3DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule3DigitalOutput_L2
        Me.cbSystemSchedule3DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule3DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule3DigitalOutput_L2.Name = "cbSystemSchedule3DigitalOutput_L2"
        Me.cbSystemSchedule3DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule3DigitalOutput_L2.TabIndex = 5
        'gbACSourcePowerControlSysSched3
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.cbSystemSchedule3AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.cbSystemSchedule3AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.cbSystemSchedule3AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3AcExportCapacity)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.nudSystemSchedule3AcExportCapacity)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3AcInputCapacity)
        Me.gbACSourcePowerControlSysSched3.Controls.Add(Me.nudSystemSchedule3AcInputCapacity)
        Me.gbACSourcePowerControlSysSched3.Location = New System.Drawing.Point(333, 138)
        Me.gbACSourcePowerControlSysSched3.Name = "gbACSourcePowerControlSysSched3"
        Me.gbACSourcePowerControlSysSched3.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched3.TabIndex = 3
        Me.gbACSourcePowerControlSysSched3.Text = "AC Source Power Control"
        'lblSystemSchedule3AcExportCapacityRange
        Me.lblSystemSchedule3AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule3AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule3AcExportCapacityRange.Name = "lblSystemSchedule3AcExportCapacityRange"
        Me.lblSystemSchedule3AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule3AcExportCapacityUnits
        Me.cbSystemSchedule3AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule3AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule3AcExportCapacityUnits.Name = "cbSystemSchedule3AcExportCapacityUnits"
        Me.cbSystemSchedule3AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3AcExportCapacityUnits.TabIndex = 1
        'lblSystemSchedule3AcInputCapacityRange
        Me.lblSystemSchedule3AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule3AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule3AcInputCapacityRange.Name = "lblSystemSchedule3AcInputCapacityRange"
        Me.lblSystemSchedule3AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule3AcInputCapacityUnits
        Me.cbSystemSchedule3AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule3AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule3AcInputCapacityUnits.Name = "cbSystemSchedule3AcInputCapacityUnits"
        Me.cbSystemSchedule3AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3AcInputCapacityUnits.TabIndex = 3
        'cbSystemSchedule3AcSourceDisconnect
        Me.cbSystemSchedule3AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule3AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule3AcSourceDisconnect.Name = "cbSystemSchedule3AcSourceDisconnect"
        Me.cbSystemSchedule3AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3AcSourceDisconnect.TabIndex = 4
        'lblSystemSchedule3AcSourceDisconnect
        Me.lblSystemSchedule3AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule3AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule3AcSourceDisconnect.Name = "lblSystemSchedule3AcSourceDisconnect"
        Me.lblSystemSchedule3AcSourceDisconnect.Text = "AC Source Disconnect"
        'lblSystemSchedule3AcExportCapacity
        Me.lblSystemSchedule3AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule3AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3AcExportCapacity.Name = "lblSystemSchedule3AcExportCapacity"
        Me.lblSystemSchedule3AcExportCapacity.Text = "AC Export Capacity"
        'nudSystemSchedule3AcExportCapacity
        Me.nudSystemSchedule3AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule3AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule3AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule3AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule3AcExportCapacity.Name = "nudSystemSchedule3AcExportCapacity"
        Me.nudSystemSchedule3AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3AcExportCapacity.TabIndex = 7
        'lblSystemSchedule3AcInputCapacity
        Me.lblSystemSchedule3AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule3AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule3AcInputCapacity.Name = "lblSystemSchedule3AcInputCapacity"
        Me.lblSystemSchedule3AcInputCapacity.Text = "AC Input Capacity"
        'nudSystemSchedule3AcInputCapacity
        Me.nudSystemSchedule3AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule3AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule3AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule3AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule3AcInputCapacity.Name = "nudSystemSchedule3AcInputCapacity"
        Me.nudSystemSchedule3AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3AcInputCapacity.TabIndex = 9
        'gbChargingControlSysSched3
        Me.gbChargingControlSysSched3.Controls.Add(Me.lblSystemSchedule3ChargerLockout)
        Me.gbChargingControlSysSched3.Controls.Add(Me.cbSystemSchedule3ChargerLockout)
        Me.gbChargingControlSysSched3.Location = New System.Drawing.Point(3, 245)
        Me.gbChargingControlSysSched3.Name = "gbChargingControlSysSched3"
        Me.gbChargingControlSysSched3.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched3.TabIndex = 4
        Me.gbChargingControlSysSched3.Text = "Charging Control"
        'lblSystemSchedule3ChargerLockout
        Me.lblSystemSchedule3ChargerLockout.AutoSize = True
        Me.lblSystemSchedule3ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3ChargerLockout.Name = "lblSystemSchedule3ChargerLockout"
        Me.lblSystemSchedule3ChargerLockout.Text = "Charger Lockout"
        'cbSystemSchedule3ChargerLockout
        Me.cbSystemSchedule3ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule3ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule3ChargerLockout.Name = "cbSystemSchedule3ChargerLockout"
        Me.cbSystemSchedule3ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule3ChargerLockout.TabIndex = 1
        'gbChargingOverrideSysSched3
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.cbSystemSchedule3ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.cbSystemSchedule3ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.nudSystemSchedule3InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3SoCStartChargingRange)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3SoCStartCharging)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.nudSystemSchedule3SoCStartCharging)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3SoCStopChargingRange)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.lblSystemSchedule3SoCStopCharging)
        Me.gbChargingOverrideSysSched3.Controls.Add(Me.nudSystemSchedule3SoCStopCharging)
        Me.gbChargingOverrideSysSched3.Location = New System.Drawing.Point(253, 245)
        Me.gbChargingOverrideSysSched3.Name = "gbChargingOverrideSysSched3"
        Me.gbChargingOverrideSysSched3.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched3.TabIndex = 5
        Me.gbChargingOverrideSysSched3.Text = "Charging Override"
        'lblSystemSchedule3InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule3InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule3InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule3InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'cbSystemSchedule3ChargeOverrideACSource
        Me.cbSystemSchedule3ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule3ChargeOverrideACSource.Location = New System.Drawing.Point(216, 46)
        Me.cbSystemSchedule3ChargeOverrideACSource.Name = "cbSystemSchedule3ChargeOverrideACSource"
        Me.cbSystemSchedule3ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule3ChargeOverrideACSource.TabIndex = 2
        'lblSystemSchedule3ChargeOverrideACSource
        Me.lblSystemSchedule3ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule3ChargeOverrideACSource.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule3ChargeOverrideACSource.Name = "lblSystemSchedule3ChargeOverrideACSource"
        Me.lblSystemSchedule3ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule3ChargerLockoutViaSoC
        Me.lblSystemSchedule3ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule3ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule3ChargerLockoutViaSoC.Name = "lblSystemSchedule3ChargerLockoutViaSoC"
        Me.lblSystemSchedule3ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule3ChargerLockoutViaSoC
        Me.cbSystemSchedule3ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule3ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 72)
        Me.cbSystemSchedule3ChargerLockoutViaSoC.Name = "cbSystemSchedule3ChargerLockoutViaSoC"
        Me.cbSystemSchedule3ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule3ChargerLockoutViaSoC.TabIndex = 5
        'lblSystemSchedule3InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule3InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule3InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule3InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule3InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3InvDcChargeCapacityViaSoC.TabIndex = 7
        'lblSystemSchedule3SoCStartChargingRange
        Me.lblSystemSchedule3SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule3SoCStartChargingRange.Location = New System.Drawing.Point(297, 101)
        Me.lblSystemSchedule3SoCStartChargingRange.Name = "lblSystemSchedule3SoCStartChargingRange"
        Me.lblSystemSchedule3SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule3SoCStartCharging
        Me.lblSystemSchedule3SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule3SoCStartCharging.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule3SoCStartCharging.Name = "lblSystemSchedule3SoCStartCharging"
        Me.lblSystemSchedule3SoCStartCharging.Text = "SoC Start Charging"
        'nudSystemSchedule3SoCStartCharging
        Me.nudSystemSchedule3SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule3SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule3SoCStartCharging.Location = New System.Drawing.Point(216, 98)
        Me.nudSystemSchedule3SoCStartCharging.Name = "nudSystemSchedule3SoCStartCharging"
        Me.nudSystemSchedule3SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3SoCStartCharging.TabIndex = 10
        'lblSystemSchedule3SoCStopChargingRange
        Me.lblSystemSchedule3SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule3SoCStopChargingRange.Location = New System.Drawing.Point(297, 126)
        Me.lblSystemSchedule3SoCStopChargingRange.Name = "lblSystemSchedule3SoCStopChargingRange"
        Me.lblSystemSchedule3SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule3SoCStopCharging
        Me.lblSystemSchedule3SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule3SoCStopCharging.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule3SoCStopCharging.Name = "lblSystemSchedule3SoCStopCharging"
        Me.lblSystemSchedule3SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule3SoCStopCharging
        Me.nudSystemSchedule3SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule3SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule3SoCStopCharging.Location = New System.Drawing.Point(216, 123)
        Me.nudSystemSchedule3SoCStopCharging.Name = "nudSystemSchedule3SoCStopCharging"
        Me.nudSystemSchedule3SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3SoCStopCharging.TabIndex = 13
        'gbExportOnDemandSysSched3
        Me.gbExportOnDemandSysSched3.Controls.Add(Me.lblSystemSchedule3ExportOnDemandRange)
        Me.gbExportOnDemandSysSched3.Controls.Add(Me.cbSystemSchedule3ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched3.Controls.Add(Me.lblSystemSchedule3ExportOnDemand)
        Me.gbExportOnDemandSysSched3.Controls.Add(Me.nudSystemSchedule3ExportOnDemand)
        Me.gbExportOnDemandSysSched3.Location = New System.Drawing.Point(3, 402)
        Me.gbExportOnDemandSysSched3.Name = "gbExportOnDemandSysSched3"
        Me.gbExportOnDemandSysSched3.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched3.TabIndex = 6
        Me.gbExportOnDemandSysSched3.Text = "Export On Demand"
        'lblSystemSchedule3ExportOnDemandRange
        Me.lblSystemSchedule3ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule3ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule3ExportOnDemandRange.Name = "lblSystemSchedule3ExportOnDemandRange"
        Me.lblSystemSchedule3ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule3ExportOnDemandUnits
        Me.cbSystemSchedule3ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule3ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule3ExportOnDemandUnits.Name = "cbSystemSchedule3ExportOnDemandUnits"
        Me.cbSystemSchedule3ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3ExportOnDemandUnits.TabIndex = 1
        'lblSystemSchedule3ExportOnDemand
        Me.lblSystemSchedule3ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule3ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3ExportOnDemand.Name = "lblSystemSchedule3ExportOnDemand"
        Me.lblSystemSchedule3ExportOnDemand.Text = "Export On Demand"
        'nudSystemSchedule3ExportOnDemand
        Me.nudSystemSchedule3ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule3ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule3ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule3ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule3ExportOnDemand.Name = "nudSystemSchedule3ExportOnDemand"
        Me.nudSystemSchedule3ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3ExportOnDemand.TabIndex = 3
        'gbSpProPowerControlSysSched3
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.cbSystemSchedule3InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.cbSystemSchedule3InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.cbSystemSchedule3InverterLockout)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3InverterLockout)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.nudSystemSchedule3InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.nudSystemSchedule3InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.lblSystemSchedule3MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched3.Controls.Add(Me.nudSystemSchedule3MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched3.Location = New System.Drawing.Point(429, 402)
        Me.gbSpProPowerControlSysSched3.Name = "gbSpProPowerControlSysSched3"
        Me.gbSpProPowerControlSysSched3.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched3.TabIndex = 7
        Me.gbSpProPowerControlSysSched3.Text = "Inverter Power Control"
        'lblSystemSchedule3InvDcSupportCapacityRange
        Me.lblSystemSchedule3InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule3InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 24)
        Me.lblSystemSchedule3InvDcSupportCapacityRange.Name = "lblSystemSchedule3InvDcSupportCapacityRange"
        Me.lblSystemSchedule3InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule3InvDcSupportCapacityUnits
        Me.cbSystemSchedule3InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule3InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 20)
        Me.cbSystemSchedule3InvDcSupportCapacityUnits.Name = "cbSystemSchedule3InvDcSupportCapacityUnits"
        Me.cbSystemSchedule3InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3InvDcSupportCapacityUnits.TabIndex = 1
        'lblSystemSchedule3InvDcChargeCapacityRange
        Me.lblSystemSchedule3InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule3InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 50)
        Me.lblSystemSchedule3InvDcChargeCapacityRange.Name = "lblSystemSchedule3InvDcChargeCapacityRange"
        Me.lblSystemSchedule3InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule3InvDcChargeCapacityUnits
        Me.cbSystemSchedule3InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule3InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 46)
        Me.cbSystemSchedule3InvDcChargeCapacityUnits.Name = "cbSystemSchedule3InvDcChargeCapacityUnits"
        Me.cbSystemSchedule3InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3InvDcChargeCapacityUnits.TabIndex = 3
        'cbSystemSchedule3InverterLockout
        Me.cbSystemSchedule3InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule3InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule3InverterLockout.Location = New System.Drawing.Point(170, 72)
        Me.cbSystemSchedule3InverterLockout.Name = "cbSystemSchedule3InverterLockout"
        Me.cbSystemSchedule3InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule3InverterLockout.TabIndex = 4
        'lblSystemSchedule3InverterLockout
        Me.lblSystemSchedule3InverterLockout.AutoSize = True
        Me.lblSystemSchedule3InverterLockout.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule3InverterLockout.Name = "lblSystemSchedule3InverterLockout"
        Me.lblSystemSchedule3InverterLockout.Text = "Inverter Lockout"
        'lblSystemSchedule3InvDcChargeCapacity
        Me.lblSystemSchedule3InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule3InvDcChargeCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule3InvDcChargeCapacity.Name = "lblSystemSchedule3InvDcChargeCapacity"
        Me.lblSystemSchedule3InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'nudSystemSchedule3InvDcChargeCapacity
        Me.nudSystemSchedule3InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule3InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule3InvDcChargeCapacity.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule3InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule3InvDcChargeCapacity.Name = "nudSystemSchedule3InvDcChargeCapacity"
        Me.nudSystemSchedule3InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3InvDcChargeCapacity.TabIndex = 7
        'lblSystemSchedule3InvDcSupportCapacity
        Me.lblSystemSchedule3InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule3InvDcSupportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule3InvDcSupportCapacity.Name = "lblSystemSchedule3InvDcSupportCapacity"
        Me.lblSystemSchedule3InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'nudSystemSchedule3InvDcSupportCapacity
        Me.nudSystemSchedule3InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule3InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule3InvDcSupportCapacity.Location = New System.Drawing.Point(170, 20)
        Me.nudSystemSchedule3InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule3InvDcSupportCapacity.Name = "nudSystemSchedule3InvDcSupportCapacity"
        Me.nudSystemSchedule3InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3InvDcSupportCapacity.TabIndex = 9
        'lblSystemSchedule3MinSoCToSupportLoadRange
        Me.lblSystemSchedule3MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule3MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 101)
        Me.lblSystemSchedule3MinSoCToSupportLoadRange.Name = "lblSystemSchedule3MinSoCToSupportLoadRange"
        Me.lblSystemSchedule3MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule3MinSoCToSupportLoad
        Me.lblSystemSchedule3MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule3MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule3MinSoCToSupportLoad.Name = "lblSystemSchedule3MinSoCToSupportLoad"
        Me.lblSystemSchedule3MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'nudSystemSchedule3MinSoCToSupportLoad
        Me.nudSystemSchedule3MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule3MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule3MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 98)
        Me.nudSystemSchedule3MinSoCToSupportLoad.Name = "nudSystemSchedule3MinSoCToSupportLoad"
        Me.nudSystemSchedule3MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule3MinSoCToSupportLoad.TabIndex = 12
        Me.gbSpProPowerControlSysSched3.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched3.PerformLayout()
        Me.gbExportOnDemandSysSched3.ResumeLayout(False)
        Me.gbExportOnDemandSysSched3.PerformLayout()
        Me.gbChargingOverrideSysSched3.ResumeLayout(False)
        Me.gbChargingOverrideSysSched3.PerformLayout()
        Me.gbChargingControlSysSched3.ResumeLayout(False)
        Me.gbChargingControlSysSched3.PerformLayout()
        Me.gbACSourcePowerControlSysSched3.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched3.PerformLayout()
        Me.gbDigitalOutputSysSched3.ResumeLayout(False)
        Me.gbDigitalOutputSysSched3.PerformLayout()
        Me.gbMovePrioritySysSched3.ResumeLayout(False)
        Me.gbMovePrioritySysSched3.PerformLayout()
        Me.gbDigitalControlSysSched3.ResumeLayout(False)
        Me.gbDigitalControlSysSched3.PerformLayout()
        Me.gbDateControlSysSched3.ResumeLayout(False)
        Me.gbDateControlSysSched3.PerformLayout()
        Me.gbActivationSysSched3.ResumeLayout(False)
        Me.gbActivationSysSched3.PerformLayout()
        Me.PanelSysSched3.ResumeLayout(False)
        Me.PanelSysSched3.PerformLayout()
        Me.tabSysSched3.ResumeLayout(False)
        Me.tabSysSched3.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched4 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched4()
        Me.PanelSysSched4 = New System.Windows.Forms.Panel()
        Me.gbActivationSysSched4 = New System.Windows.Forms.GroupBox()
        Me.gbDateControlSysSched4 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule4StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule4StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule4StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StartDate = New System.Windows.Forms.Label()
        Me.gbDigitalControlSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule4Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule4StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule4StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule4Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbDigitalOutputSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule4AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4AcExportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule4AcInputCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.gbChargingControlSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4ChargerLockout = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingOverrideSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule4ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule4SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4SoCStartCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule4SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.gbExportOnDemandSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4ExportOnDemand = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.gbSpProPowerControlSysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule4InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule4InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule4InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule4InverterLockout = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule4InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule4MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule4MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.nudSystemSchedule4MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.gbMovePrioritySysSched4 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched4 = New System.Windows.Forms.Label()
        Me.btnSysSched4MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched4MoveLower = New System.Windows.Forms.Button()
        Me.tabSysSched4.SuspendLayout()
        Me.PanelSysSched4.SuspendLayout()
        Me.gbActivationSysSched4.SuspendLayout()
        Me.gbDateControlSysSched4.SuspendLayout()
        Me.gbDigitalControlSysSched4.SuspendLayout()
        Me.gbDigitalOutputSysSched4.SuspendLayout()
        Me.gbACSourcePowerControlSysSched4.SuspendLayout()
        Me.gbChargingControlSysSched4.SuspendLayout()
        Me.gbChargingOverrideSysSched4.SuspendLayout()
        Me.gbExportOnDemandSysSched4.SuspendLayout()
        Me.gbSpProPowerControlSysSched4.SuspendLayout()
        Me.gbMovePrioritySysSched4.SuspendLayout()
        'tabSysSched4
        Me.tabSysSched4.Controls.Add(Me.PanelSysSched4)
        Me.tabSysSched4.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched4.Name = "tabSysSched4"
        Me.tabSysSched4.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched4.Text = "Schedule 4"
        'PanelSysSched4
        Me.PanelSysSched4.AutoScroll = True
        Me.PanelSysSched4.Controls.Add(Me.gbActivationSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbDigitalOutputSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbACSourcePowerControlSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbChargingControlSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbChargingOverrideSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbExportOnDemandSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbSpProPowerControlSysSched4)
        Me.PanelSysSched4.Controls.Add(Me.gbMovePrioritySysSched4)
        Me.PanelSysSched4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched4.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched4.Name = "PanelSysSched4"
        Me.PanelSysSched4.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched4.TabIndex = 0
        'gbActivationSysSched4
        Me.gbActivationSysSched4.Controls.Add(Me.gbDateControlSysSched4)
        Me.gbActivationSysSched4.Controls.Add(Me.gbDigitalControlSysSched4)
        Me.gbActivationSysSched4.Controls.Add(Me.cbSystemSchedule4Day)
        Me.gbActivationSysSched4.Controls.Add(Me.lblSystemSchedule4Day)
        Me.gbActivationSysSched4.Controls.Add(Me.dtpSystemSchedule4StopTime)
        Me.gbActivationSysSched4.Controls.Add(Me.dtpSystemSchedule4StartTime)
        Me.gbActivationSysSched4.Controls.Add(Me.lblSystemSchedule4Enable)
        Me.gbActivationSysSched4.Controls.Add(Me.lblSystemSchedule4StartTimeRange)
        Me.gbActivationSysSched4.Controls.Add(Me.lblSystemSchedule4StopTimeRange)
        Me.gbActivationSysSched4.Controls.Add(Me.lblSystemSchedule4StopTime)
        Me.gbActivationSysSched4.Controls.Add(Me.lblSystemSchedule4StartTime)
        Me.gbActivationSysSched4.Controls.Add(Me.cbSystemSchedule4Enable)
        Me.gbActivationSysSched4.Location = New System.Drawing.Point(3, 3)
        Me.gbActivationSysSched4.Name = "gbActivationSysSched4"
        Me.gbActivationSysSched4.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched4.TabIndex = 0
        Me.gbActivationSysSched4.Text = "Activation"
        'gbDateControlSysSched4
        Me.gbDateControlSysSched4.Controls.Add(Me.dtpSystemSchedule4StopDate)
        Me.gbDateControlSysSched4.Controls.Add(Me.dtpSystemSchedule4StartDate)
        Me.gbDateControlSysSched4.Controls.Add(Me.lblSystemSchedule4StartDateRange)
        Me.gbDateControlSysSched4.Controls.Add(Me.lblSystemSchedule4StopDateRange)
        Me.gbDateControlSysSched4.Controls.Add(Me.lblSystemSchedule4StopDate)
        Me.gbDateControlSysSched4.Controls.Add(Me.lblSystemSchedule4StartDate)
        Me.gbDateControlSysSched4.Location = New System.Drawing.Point(263, 20)
        Me.gbDateControlSysSched4.Name = "gbDateControlSysSched4"
        Me.gbDateControlSysSched4.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched4.TabIndex = 0
        Me.gbDateControlSysSched4.Text = "Date Control"
        'dtpSystemSchedule4StopDate
        Me.dtpSystemSchedule4StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule4StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule4StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule4StopDate.Name = "dtpSystemSchedule4StopDate"
        Me.dtpSystemSchedule4StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule4StopDate.TabIndex = 0
        'dtpSystemSchedule4StartDate
        Me.dtpSystemSchedule4StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule4StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule4StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule4StartDate.Name = "dtpSystemSchedule4StartDate"
        Me.dtpSystemSchedule4StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule4StartDate.TabIndex = 1
        'lblSystemSchedule4StartDateRange
        Me.lblSystemSchedule4StartDateRange.AutoSize = True
        Me.lblSystemSchedule4StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule4StartDateRange.Name = "lblSystemSchedule4StartDateRange"
        'lblSystemSchedule4StopDateRange
        Me.lblSystemSchedule4StopDateRange.AutoSize = True
        Me.lblSystemSchedule4StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule4StopDateRange.Name = "lblSystemSchedule4StopDateRange"
        'lblSystemSchedule4StopDate
        Me.lblSystemSchedule4StopDate.AutoSize = True
        Me.lblSystemSchedule4StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule4StopDate.Name = "lblSystemSchedule4StopDate"
        Me.lblSystemSchedule4StopDate.Text = "Stop Date"
        'lblSystemSchedule4StartDate
        Me.lblSystemSchedule4StartDate.AutoSize = True
        Me.lblSystemSchedule4StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule4StartDate.Name = "lblSystemSchedule4StartDate"
        Me.lblSystemSchedule4StartDate.Text = "Start Date"
        'gbDigitalControlSysSched4
        Me.gbDigitalControlSysSched4.Controls.Add(Me.lblSystemSchedule4DigitalInputEdge)
        Me.gbDigitalControlSysSched4.Controls.Add(Me.cbSystemSchedule4DigitalInputEdge)
        Me.gbDigitalControlSysSched4.Controls.Add(Me.lblSystemSchedule4DigitalOutput)
        Me.gbDigitalControlSysSched4.Controls.Add(Me.cbSystemSchedule4DigitalOutput)
        Me.gbDigitalControlSysSched4.Controls.Add(Me.lblSystemSchedule4DigitalInput)
        Me.gbDigitalControlSysSched4.Controls.Add(Me.cbSystemSchedule4DigitalInput)
        Me.gbDigitalControlSysSched4.Location = New System.Drawing.Point(465, 20)
        Me.gbDigitalControlSysSched4.Name = "gbDigitalControlSysSched4"
        Me.gbDigitalControlSysSched4.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched4.TabIndex = 1
        Me.gbDigitalControlSysSched4.Text = "Digital Control"
        'lblSystemSchedule4DigitalInputEdge
        Me.lblSystemSchedule4DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule4DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4DigitalInputEdge.Name = "lblSystemSchedule4DigitalInputEdge"
        Me.lblSystemSchedule4DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule4DigitalInputEdge
        Me.cbSystemSchedule4DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule4DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule4DigitalInputEdge.Name = "cbSystemSchedule4DigitalInputEdge"
        Me.cbSystemSchedule4DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule4DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule4DigitalOutput
        Me.lblSystemSchedule4DigitalOutput.AutoSize = True
        Me.lblSystemSchedule4DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule4DigitalOutput.Name = "lblSystemSchedule4DigitalOutput"
        Me.lblSystemSchedule4DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule4DigitalOutput
        Me.cbSystemSchedule4DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule4DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule4DigitalOutput.Name = "cbSystemSchedule4DigitalOutput"
        Me.cbSystemSchedule4DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule4DigitalOutput.TabIndex = 3
        'lblSystemSchedule4DigitalInput
        Me.lblSystemSchedule4DigitalInput.AutoSize = True
        Me.lblSystemSchedule4DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule4DigitalInput.Name = "lblSystemSchedule4DigitalInput"
        Me.lblSystemSchedule4DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule4DigitalInput
        Me.cbSystemSchedule4DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule4DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule4DigitalInput.Name = "cbSystemSchedule4DigitalInput"
        Me.cbSystemSchedule4DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule4DigitalInput.TabIndex = 5
        'cbSystemSchedule4Day
        Me.cbSystemSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule4Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule4Day.Name = "cbSystemSchedule4Day"
        Me.cbSystemSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule4Day.TabIndex = 2
        'lblSystemSchedule4Day
        Me.lblSystemSchedule4Day.AutoSize = True
        Me.lblSystemSchedule4Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4Day.Name = "lblSystemSchedule4Day"
        Me.lblSystemSchedule4Day.Text = "Day"
        'dtpSystemSchedule4StopTime
        Me.dtpSystemSchedule4StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule4StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule4StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule4StopTime.Name = "dtpSystemSchedule4StopTime"
        Me.dtpSystemSchedule4StopTime.ShowUpDown = True
        Me.dtpSystemSchedule4StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule4StopTime.TabIndex = 4
        'dtpSystemSchedule4StartTime
        Me.dtpSystemSchedule4StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule4StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule4StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule4StartTime.Name = "dtpSystemSchedule4StartTime"
        Me.dtpSystemSchedule4StartTime.ShowUpDown = True
        Me.dtpSystemSchedule4StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule4StartTime.TabIndex = 5
        'lblSystemSchedule4Enable
        Me.lblSystemSchedule4Enable.AutoSize = True
        Me.lblSystemSchedule4Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule4Enable.Name = "lblSystemSchedule4Enable"
        Me.lblSystemSchedule4Enable.Text = "Enable"
        'lblSystemSchedule4StartTimeRange
        Me.lblSystemSchedule4StartTimeRange.AutoSize = True
        Me.lblSystemSchedule4StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule4StartTimeRange.Name = "lblSystemSchedule4StartTimeRange"
        Me.lblSystemSchedule4StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule4StopTimeRange
        Me.lblSystemSchedule4StopTimeRange.AutoSize = True
        Me.lblSystemSchedule4StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule4StopTimeRange.Name = "lblSystemSchedule4StopTimeRange"
        Me.lblSystemSchedule4StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule4StopTime
        Me.lblSystemSchedule4StopTime.AutoSize = True
        Me.lblSystemSchedule4StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule4StopTime.Name = "lblSystemSchedule4StopTime"
        Me.lblSystemSchedule4StopTime.Text = "Stop Time"
        'lblSystemSchedule4StartTime
        Me.lblSystemSchedule4StartTime.AutoSize = True
        Me.lblSystemSchedule4StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule4StartTime.Name = "lblSystemSchedule4StartTime"
        Me.lblSystemSchedule4StartTime.Text = "Start Time"
        'cbSystemSchedule4Enable
        Me.cbSystemSchedule4Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule4Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule4Enable.Name = "cbSystemSchedule4Enable"
        Me.cbSystemSchedule4Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4Enable.TabIndex = 11
        'gbDigitalOutputSysSched4
        Me.gbDigitalOutputSysSched4.Controls.Add(Me.lblSystemSchedule4DigitalOutput_L4)
        Me.gbDigitalOutputSysSched4.Controls.Add(Me.cbSystemSchedule4DigitalOutput_L4)
        Me.gbDigitalOutputSysSched4.Controls.Add(Me.lblSystemSchedule4DigitalOutput_L3)
        Me.gbDigitalOutputSysSched4.Controls.Add(Me.cbSystemSchedule4DigitalOutput_L3)
        Me.gbDigitalOutputSysSched4.Controls.Add(Me.lblSystemSchedule4DigitalOutput_L2)
        Me.gbDigitalOutputSysSched4.Controls.Add(Me.cbSystemSchedule4DigitalOutput_L2)
        Me.gbDigitalOutputSysSched4.Location = New System.Drawing.Point(3, 138)
        Me.gbDigitalOutputSysSched4.Name = "gbDigitalOutputSysSched4"
        Me.gbDigitalOutputSysSched4.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched4.TabIndex = 1
        Me.gbDigitalOutputSysSched4.Text = "Digital Output"
        'lblSystemSchedule4DigitalOutput_L4
        Me.lblSystemSchedule4DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule4DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4DigitalOutput_L4.Name = "lblSystemSchedule4DigitalOutput_L4"
        Me.lblSystemSchedule4DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule4DigitalOutput_L4
        Me.cbSystemSchedule4DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule4DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule4DigitalOutput_L4.Name = "cbSystemSchedule4DigitalOutput_L4"
        Me.cbSystemSchedule4DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule4DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule4DigitalOutput_L3
        Me.lblSystemSchedule4DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule4DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule4DigitalOutput_L3.Name = "lblSystemSchedule4DigitalOutput_L3"
        Me.lblSystemSchedule4DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule4DigitalOutput_L3
        Me.cbSystemSchedule4DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule4DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule4DigitalOutput_L3.Name = "cbSystemSchedule4DigitalOutput_L3"
        Me.cbSystemSchedule4DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule4DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule4DigitalOutput_L2
        Me.lblSystemSchedule4DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule4DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule4DigitalOutput_L2.Name = "lblSystemSchedule4DigitalOutput_L2"
        Me.lblSystemSchedule4DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule4DigitalOutput_L2
        Me.cbSystemSchedule4DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule4DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule4DigitalOutput_L2.Name = "cbSystemSchedule4DigitalOutput_L2"
        Me.cbSystemSchedule4DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule4DigitalOutput_L2.TabIndex = 5
        'gbACSourcePowerControlSysSched4
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.cbSystemSchedule4AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.cbSystemSchedule4AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.cbSystemSchedule4AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4AcExportCapacity)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.nudSystemSchedule4AcExportCapacity)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4AcInputCapacity)
        Me.gbACSourcePowerControlSysSched4.Controls.Add(Me.nudSystemSchedule4AcInputCapacity)
        Me.gbACSourcePowerControlSysSched4.Location = New System.Drawing.Point(333, 138)
        Me.gbACSourcePowerControlSysSched4.Name = "gbACSourcePowerControlSysSched4"
        Me.gbACSourcePowerControlSysSched4.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched4.TabIndex = 2
        Me.gbACSourcePowerControlSysSched4.Text = "AC Source Power Control"
        'lblSystemSchedule4AcExportCapacityRange
        Me.lblSystemSchedule4AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule4AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule4AcExportCapacityRange.Name = "lblSystemSchedule4AcExportCapacityRange"
        Me.lblSystemSchedule4AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule4AcExportCapacityUnits
        Me.cbSystemSchedule4AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule4AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule4AcExportCapacityUnits.Name = "cbSystemSchedule4AcExportCapacityUnits"
        Me.cbSystemSchedule4AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4AcExportCapacityUnits.TabIndex = 1
        'lblSystemSchedule4AcInputCapacityRange
        Me.lblSystemSchedule4AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule4AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule4AcInputCapacityRange.Name = "lblSystemSchedule4AcInputCapacityRange"
        Me.lblSystemSchedule4AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule4AcInputCapacityUnits
        Me.cbSystemSchedule4AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule4AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule4AcInputCapacityUnits.Name = "cbSystemSchedule4AcInputCapacityUnits"
        Me.cbSystemSchedule4AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4AcInputCapacityUnits.TabIndex = 3
        'cbSystemSchedule4AcSourceDisconnect
        Me.cbSystemSchedule4AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule4AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule4AcSourceDisconnect.Name = "cbSystemSchedule4AcSourceDisconnect"
        Me.cbSystemSchedule4AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4AcSourceDisconnect.TabIndex = 4
        'lblSystemSchedule4AcSourceDisconnect
        Me.lblSystemSchedule4AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule4AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule4AcSourceDisconnect.Name = "lblSystemSchedule4AcSourceDisconnect"
        Me.lblSystemSchedule4AcSourceDisconnect.Text = "AC Source Disconnect"
        'lblSystemSchedule4AcExportCapacity
        Me.lblSystemSchedule4AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule4AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4AcExportCapacity.Name = "lblSystemSchedule4AcExportCapacity"
        Me.lblSystemSchedule4AcExportCapacity.Text = "AC Export Capacity"
        'nudSystemSchedule4AcExportCapacity
        Me.nudSystemSchedule4AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule4AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule4AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule4AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule4AcExportCapacity.Name = "nudSystemSchedule4AcExportCapacity"
        Me.nudSystemSchedule4AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4AcExportCapacity.TabIndex = 7
        'lblSystemSchedule4AcInputCapacity
        Me.lblSystemSchedule4AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule4AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule4AcInputCapacity.Name = "lblSystemSchedule4AcInputCapacity"
        Me.lblSystemSchedule4AcInputCapacity.Text = "AC Input Capacity"
        'nudSystemSchedule4AcInputCapacity
        Me.nudSystemSchedule4AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule4AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule4AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule4AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule4AcInputCapacity.Name = "nudSystemSchedule4AcInputCapacity"
        Me.nudSystemSchedule4AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4AcInputCapacity.TabIndex = 9
        'gbChargingControlSysSched4
        Me.gbChargingControlSysSched4.Controls.Add(Me.lblSystemSchedule4ChargerLockout)
        Me.gbChargingControlSysSched4.Controls.Add(Me.cbSystemSchedule4ChargerLockout)
        Me.gbChargingControlSysSched4.Location = New System.Drawing.Point(3, 245)
        Me.gbChargingControlSysSched4.Name = "gbChargingControlSysSched4"
        Me.gbChargingControlSysSched4.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched4.TabIndex = 3
        Me.gbChargingControlSysSched4.Text = "Charging Control"
        'lblSystemSchedule4ChargerLockout
        Me.lblSystemSchedule4ChargerLockout.AutoSize = True
        Me.lblSystemSchedule4ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4ChargerLockout.Name = "lblSystemSchedule4ChargerLockout"
        Me.lblSystemSchedule4ChargerLockout.Text = "Charger Lockout"
        'cbSystemSchedule4ChargerLockout
        Me.cbSystemSchedule4ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule4ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule4ChargerLockout.Name = "cbSystemSchedule4ChargerLockout"
        Me.cbSystemSchedule4ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule4ChargerLockout.TabIndex = 1
        'gbChargingOverrideSysSched4
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.cbSystemSchedule4ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.cbSystemSchedule4ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.nudSystemSchedule4InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4SoCStartChargingRange)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4SoCStartCharging)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.nudSystemSchedule4SoCStartCharging)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4SoCStopChargingRange)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.lblSystemSchedule4SoCStopCharging)
        Me.gbChargingOverrideSysSched4.Controls.Add(Me.nudSystemSchedule4SoCStopCharging)
        Me.gbChargingOverrideSysSched4.Location = New System.Drawing.Point(253, 245)
        Me.gbChargingOverrideSysSched4.Name = "gbChargingOverrideSysSched4"
        Me.gbChargingOverrideSysSched4.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched4.TabIndex = 4
        Me.gbChargingOverrideSysSched4.Text = "Charging Override"
        'lblSystemSchedule4InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule4InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule4InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule4InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'cbSystemSchedule4ChargeOverrideACSource
        Me.cbSystemSchedule4ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule4ChargeOverrideACSource.Location = New System.Drawing.Point(216, 46)
        Me.cbSystemSchedule4ChargeOverrideACSource.Name = "cbSystemSchedule4ChargeOverrideACSource"
        Me.cbSystemSchedule4ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule4ChargeOverrideACSource.TabIndex = 2
        'lblSystemSchedule4ChargeOverrideACSource
        Me.lblSystemSchedule4ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule4ChargeOverrideACSource.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule4ChargeOverrideACSource.Name = "lblSystemSchedule4ChargeOverrideACSource"
        Me.lblSystemSchedule4ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule4ChargerLockoutViaSoC
        Me.lblSystemSchedule4ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule4ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule4ChargerLockoutViaSoC.Name = "lblSystemSchedule4ChargerLockoutViaSoC"
        Me.lblSystemSchedule4ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule4ChargerLockoutViaSoC
        Me.cbSystemSchedule4ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule4ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 72)
        Me.cbSystemSchedule4ChargerLockoutViaSoC.Name = "cbSystemSchedule4ChargerLockoutViaSoC"
        Me.cbSystemSchedule4ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule4ChargerLockoutViaSoC.TabIndex = 5
        'lblSystemSchedule4InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule4InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule4InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule4InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule4InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4InvDcChargeCapacityViaSoC.TabIndex = 7
        'lblSystemSchedule4SoCStartChargingRange
        Me.lblSystemSchedule4SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule4SoCStartChargingRange.Location = New System.Drawing.Point(297, 101)
        Me.lblSystemSchedule4SoCStartChargingRange.Name = "lblSystemSchedule4SoCStartChargingRange"
        Me.lblSystemSchedule4SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule4SoCStartCharging
        Me.lblSystemSchedule4SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule4SoCStartCharging.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule4SoCStartCharging.Name = "lblSystemSchedule4SoCStartCharging"
        Me.lblSystemSchedule4SoCStartCharging.Text = "SoC Start Charging"
        'nudSystemSchedule4SoCStartCharging
        Me.nudSystemSchedule4SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule4SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule4SoCStartCharging.Location = New System.Drawing.Point(216, 98)
        Me.nudSystemSchedule4SoCStartCharging.Name = "nudSystemSchedule4SoCStartCharging"
        Me.nudSystemSchedule4SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4SoCStartCharging.TabIndex = 10
        'lblSystemSchedule4SoCStopChargingRange
        Me.lblSystemSchedule4SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule4SoCStopChargingRange.Location = New System.Drawing.Point(297, 126)
        Me.lblSystemSchedule4SoCStopChargingRange.Name = "lblSystemSchedule4SoCStopChargingRange"
        Me.lblSystemSchedule4SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule4SoCStopCharging
        Me.lblSystemSchedule4SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule4SoCStopCharging.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule4SoCStopCharging.Name = "lblSystemSchedule4SoCStopCharging"
        Me.lblSystemSchedule4SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule4SoCStopCharging
        Me.nudSystemSchedule4SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule4SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule4SoCStopCharging.Location = New System.Drawing.Point(216, 123)
        Me.nudSystemSchedule4SoCStopCharging.Name = "nudSystemSchedule4SoCStopCharging"
        Me.nudSystemSchedule4SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4SoCStopCharging.TabIndex = 13
        'gbExportOnDemandSysSched4
        Me.gbExportOnDemandSysSched4.Controls.Add(Me.lblSystemSchedule4ExportOnDemandRange)
        Me.gbExportOnDemandSysSched4.Controls.Add(Me.cbSystemSchedule4ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched4.Controls.Add(Me.lblSystemSchedule4ExportOnDemand)
        Me.gbExportOnDemandSysSched4.Controls.Add(Me.nudSystemSchedule4ExportOnDemand)
        Me.gbExportOnDemandSysSched4.Location = New System.Drawing.Point(3, 402)
        Me.gbExportOnDemandSysSched4.Name = "gbExportOnDemandSysSched4"
        Me.gbExportOnDemandSysSched4.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched4.TabIndex = 5
        Me.gbExportOnDemandSysSched4.Text = "Export On Demand"
        'lblSystemSchedule4ExportOnDemandRange
        Me.lblSystemSchedule4ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule4ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule4ExportOnDemandRange.Name = "lblSystemSchedule4ExportOnDemandRange"
        Me.lblSystemSchedule4ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule4ExportOnDemandUnits
        Me.cbSystemSchedule4ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule4ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule4ExportOnDemandUnits.Name = "cbSystemSchedule4ExportOnDemandUnits"
        Me.cbSystemSchedule4ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4ExportOnDemandUnits.TabIndex = 1
        'lblSystemSchedule4ExportOnDemand
        Me.lblSystemSchedule4ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule4ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4ExportOnDemand.Name = "lblSystemSchedule4ExportOnDemand"
        Me.lblSystemSchedule4ExportOnDemand.Text = "Export On Demand"
        'nudSystemSchedule4ExportOnDemand
        Me.nudSystemSchedule4ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule4ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule4ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule4ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule4ExportOnDemand.Name = "nudSystemSchedule4ExportOnDemand"
        Me.nudSystemSchedule4ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4ExportOnDemand.TabIndex = 3
        'gbSpProPowerControlSysSched4
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.cbSystemSchedule4InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.cbSystemSchedule4InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.cbSystemSchedule4InverterLockout)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4InverterLockout)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.nudSystemSchedule4InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.nudSystemSchedule4InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.lblSystemSchedule4MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched4.Controls.Add(Me.nudSystemSchedule4MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched4.Location = New System.Drawing.Point(429, 402)
        Me.gbSpProPowerControlSysSched4.Name = "gbSpProPowerControlSysSched4"
        Me.gbSpProPowerControlSysSched4.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched4.TabIndex = 6
        Me.gbSpProPowerControlSysSched4.Text = "Inverter Power Control"
        'lblSystemSchedule4InvDcSupportCapacityRange
        Me.lblSystemSchedule4InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule4InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 24)
        Me.lblSystemSchedule4InvDcSupportCapacityRange.Name = "lblSystemSchedule4InvDcSupportCapacityRange"
        Me.lblSystemSchedule4InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule4InvDcSupportCapacityUnits
        Me.cbSystemSchedule4InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule4InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 20)
        Me.cbSystemSchedule4InvDcSupportCapacityUnits.Name = "cbSystemSchedule4InvDcSupportCapacityUnits"
        Me.cbSystemSchedule4InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4InvDcSupportCapacityUnits.TabIndex = 1
        'lblSystemSchedule4InvDcChargeCapacityRange
        Me.lblSystemSchedule4InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule4InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 50)
        Me.lblSystemSchedule4InvDcChargeCapacityRange.Name = "lblSystemSchedule4InvDcChargeCapacityRange"
        Me.lblSystemSchedule4InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule4InvDcChargeCapacityUnits
        Me.cbSystemSchedule4InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule4InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 46)
        Me.cbSystemSchedule4InvDcChargeCapacityUnits.Name = "cbSystemSchedule4InvDcChargeCapacityUnits"
        Me.cbSystemSchedule4InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4InvDcChargeCapacityUnits.TabIndex = 3
        'cbSystemSchedule4InverterLockout
        Me.cbSystemSchedule4InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule4InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule4InverterLockout.Location = New System.Drawing.Point(170, 72)
        Me.cbSystemSchedule4InverterLockout.Name = "cbSystemSchedule4InverterLockout"
        Me.cbSystemSchedule4InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule4InverterLockout.TabIndex = 4
        'lblSystemSchedule4InverterLockout
        Me.lblSystemSchedule4InverterLockout.AutoSize = True
        Me.lblSystemSchedule4InverterLockout.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule4InverterLockout.Name = "lblSystemSchedule4InverterLockout"
        Me.lblSystemSchedule4InverterLockout.Text = "Inverter Lockout"
        'lblSystemSchedule4InvDcChargeCapacity
        Me.lblSystemSchedule4InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule4InvDcChargeCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule4InvDcChargeCapacity.Name = "lblSystemSchedule4InvDcChargeCapacity"
        Me.lblSystemSchedule4InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'nudSystemSchedule4InvDcChargeCapacity
        Me.nudSystemSchedule4InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule4InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule4InvDcChargeCapacity.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule4InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule4InvDcChargeCapacity.Name = "nudSystemSchedule4InvDcChargeCapacity"
        Me.nudSystemSchedule4InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4InvDcChargeCapacity.TabIndex = 7
        'lblSystemSchedule4InvDcSupportCapacity
        Me.lblSystemSchedule4InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule4InvDcSupportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule4InvDcSupportCapacity.Name = "lblSystemSchedule4InvDcSupportCapacity"
        Me.lblSystemSchedule4InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'nudSystemSchedule4InvDcSupportCapacity
        Me.nudSystemSchedule4InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule4InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule4InvDcSupportCapacity.Location = New System.Drawing.Point(170, 20)
        Me.nudSystemSchedule4InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule4InvDcSupportCapacity.Name = "nudSystemSchedule4InvDcSupportCapacity"
        Me.nudSystemSchedule4InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4InvDcSupportCapacity.TabIndex = 9
        'lblSystemSchedule4MinSoCToSupportLoadRange
        Me.lblSystemSchedule4MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule4MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 101)
        Me.lblSystemSchedule4MinSoCToSupportLoadRange.Name = "lblSystemSchedule4MinSoCToSupportLoadRange"
        Me.lblSystemSchedule4MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule4MinSoCToSupportLoad
        Me.lblSystemSchedule4MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule4MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule4MinSoCToSupportLoad.Name = "lblSystemSchedule4MinSoCToSupportLoad"
        Me.lblSystemSchedule4MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'nudSystemSchedule4MinSoCToSupportLoad
        Me.nudSystemSchedule4MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule4MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule4MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 98)
        Me.nudSystemSchedule4MinSoCToSupportLoad.Name = "nudSystemSchedule4MinSoCToSupportLoad"
        Me.nudSystemSchedule4MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule4MinSoCToSupportLoad.TabIndex = 12
        'gbMovePrioritySysSched4
        Me.gbMovePrioritySysSched4.Controls.Add(Me.lblMovePrioritySysSched4)
        Me.gbMovePrioritySysSched4.Controls.Add(Me.btnSysSched4MoveHigher)
        Me.gbMovePrioritySysSched4.Controls.Add(Me.btnSysSched4MoveLower)
        Me.gbMovePrioritySysSched4.Location = New System.Drawing.Point(3, 457)
        Me.gbMovePrioritySysSched4.Name = "gbMovePrioritySysSched4"
        Me.gbMovePrioritySysSched4.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched4.TabIndex = 7
        Me.gbMovePrioritySysSched4.Text = "Move Priority"
        'lblMovePrioritySysSched4
        Me.lblMovePrioritySysSched4.AutoSize = True
        Me.lblMovePrioritySysSched4.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched4.Name = "lblMovePrioritySysSched4"
        Me.lblMovePrioritySysSched4.Text = "Priority"
        'btnSysSched4MoveHigher
        Me.btnSysSched4MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched4MoveHigher.Name = "btnSysSched4MoveHigher"
        Me.btnSysSched4MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched4MoveHigher.TabIndex = 1
        Me.btnSysSched4MoveHigher.Text = "Move Higher"
        'btnSysSched4MoveLower
        Me.btnSysSched4MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched4MoveLower.Name = "btnSysSched4MoveLower"
        Me.btnSysSched4MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched4MoveLower.TabIndex = 2
        Me.btnSysSched4MoveLower.Text = "Move Lower"
        Me.gbMovePrioritySysSched4.ResumeLayout(False)
        Me.gbMovePrioritySysSched4.PerformLayout()
        Me.gbSpProPowerControlSysSched4.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched4.PerformLayout()
        Me.gbExportOnDemandSysSched4.ResumeLayout(False)
        Me.gbExportOnDemandSysSched4.PerformLayout()
        Me.gbChargingOverrideSysSched4.ResumeLayout(False)
        Me.gbChargingOverrideSysSched4.PerformLayout()
        Me.gbChargingControlSysSched4.ResumeLayout(False)
        Me.gbChargingControlSysSched4.PerformLayout()
        Me.gbACSourcePowerControlSysSched4.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched4.PerformLayout()
        Me.gbDigitalOutputSysSched4.ResumeLayout(False)
        Me.gbDigitalOutputSysSched4.PerformLayout()
        Me.gbDigitalControlSysSched4.ResumeLayout(False)
        Me.gbDigitalControlSysSched4.PerformLayout()
        Me.gbDateControlSysSched4.ResumeLayout(False)
        Me.gbDateControlSysSched4.PerformLayout()
        Me.gbActivationSysSched4.ResumeLayout(False)
        Me.gbActivationSysSched4.PerformLayout()
        Me.PanelSysSched4.ResumeLayout(False)
        Me.PanelSysSched4.PerformLayout()
        Me.tabSysSched4.ResumeLayout(False)
        Me.tabSysSched4.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched5 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched5()
        Me.PanelSysSched5 = New System.Windows.Forms.Panel()
        Me.gbActivationSysSched5 = New System.Windows.Forms.GroupBox()
        Me.gbDateControlSysSched5 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule5StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule5StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule5StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StartDate = New System.Windows.Forms.Label()
        Me.gbDigitalControlSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule5Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule5StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule5StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule5Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbMovePrioritySysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched5 = New System.Windows.Forms.Label()
        Me.btnSysSched5MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched5MoveLower = New System.Windows.Forms.Button()
        Me.gbDigitalOutputSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule5AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5AcExportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule5AcInputCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.gbChargingControlSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5ChargerLockout = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingOverrideSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule5SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5SoCStartCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule5SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.gbExportOnDemandSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5ExportOnDemand = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.gbSpProPowerControlSysSched5 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule5InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule5InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule5InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule5InverterLockout = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule5InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule5MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule5MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.nudSystemSchedule5MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.tabSysSched5.SuspendLayout()
        Me.PanelSysSched5.SuspendLayout()
        Me.gbActivationSysSched5.SuspendLayout()
        Me.gbDateControlSysSched5.SuspendLayout()
        Me.gbDigitalControlSysSched5.SuspendLayout()
        Me.gbMovePrioritySysSched5.SuspendLayout()
        Me.gbDigitalOutputSysSched5.SuspendLayout()
        Me.gbACSourcePowerControlSysSched5.SuspendLayout()
        Me.gbChargingControlSysSched5.SuspendLayout()
        Me.gbChargingOverrideSysSched5.SuspendLayout()
        Me.gbExportOnDemandSysSched5.SuspendLayout()
        Me.gbSpProPowerControlSysSched5.SuspendLayout()
        'tabSysSched5
        Me.tabSysSched5.Controls.Add(Me.PanelSysSched5)
        Me.tabSysSched5.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched5.Name = "tabSysSched5"
        Me.tabSysSched5.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched5.Text = "Schedule 5"
        'PanelSysSched5
        Me.PanelSysSched5.AutoScroll = True
        Me.PanelSysSched5.Controls.Add(Me.gbActivationSysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbMovePrioritySysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbDigitalOutputSysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbACSourcePowerControlSysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbChargingControlSysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbChargingOverrideSysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbExportOnDemandSysSched5)
        Me.PanelSysSched5.Controls.Add(Me.gbSpProPowerControlSysSched5)
        Me.PanelSysSched5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched5.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched5.Name = "PanelSysSched5"
        Me.PanelSysSched5.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched5.TabIndex = 0
        'gbActivationSysSched5
        Me.gbActivationSysSched5.Controls.Add(Me.gbDateControlSysSched5)
        Me.gbActivationSysSched5.Controls.Add(Me.gbDigitalControlSysSched5)
        Me.gbActivationSysSched5.Controls.Add(Me.cbSystemSchedule5Day)
        Me.gbActivationSysSched5.Controls.Add(Me.lblSystemSchedule5Day)
        Me.gbActivationSysSched5.Controls.Add(Me.dtpSystemSchedule5StopTime)
        Me.gbActivationSysSched5.Controls.Add(Me.dtpSystemSchedule5StartTime)
        Me.gbActivationSysSched5.Controls.Add(Me.lblSystemSchedule5Enable)
        Me.gbActivationSysSched5.Controls.Add(Me.lblSystemSchedule5StartTimeRange)
        Me.gbActivationSysSched5.Controls.Add(Me.lblSystemSchedule5StopTimeRange)
        Me.gbActivationSysSched5.Controls.Add(Me.lblSystemSchedule5StopTime)
        Me.gbActivationSysSched5.Controls.Add(Me.lblSystemSchedule5StartTime)
        Me.gbActivationSysSched5.Controls.Add(Me.cbSystemSchedule5Enable)
        Me.gbActivationSysSched5.Location = New System.Drawing.Point(3, 3)
        Me.gbActivationSysSched5.Name = "gbActivationSysSched5"
        Me.gbActivationSysSched5.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched5.TabIndex = 0
        Me.gbActivationSysSched5.Text = "Activation"
        'gbDateControlSysSched5
        Me.gbDateControlSysSched5.Controls.Add(Me.dtpSystemSchedule5StopDate)
        Me.gbDateControlSysSched5.Controls.Add(Me.dtpSystemSchedule5StartDate)
        Me.gbDateControlSysSched5.Controls.Add(Me.lblSystemSchedule5StartDateRange)
        Me.gbDateControlSysSched5.Controls.Add(Me.lblSystemSchedule5StopDateRange)
        Me.gbDateControlSysSched5.Controls.Add(Me.lblSystemSchedule5StopDate)
        Me.gbDateControlSysSched5.Controls.Add(Me.lblSystemSchedule5StartDate)
        Me.gbDateControlSysSched5.Location = New System.Drawing.Point(263, 20)
        Me.gbDateControlSysSched5.Name = "gbDateControlSysSched5"
        Me.gbDateControlSysSched5.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched5.TabIndex = 0
        Me.gbDateControlSysSched5.Text = "Date Control"
        'dtpSystemSchedule5StopDate
        Me.dtpSystemSchedule5StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule5StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule5StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule5StopDate.Name = "dtpSystemSchedule5StopDate"
        Me.dtpSystemSchedule5StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule5StopDate.TabIndex = 0
        'dtpSystemSchedule5StartDate
        Me.dtpSystemSchedule5StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule5StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule5StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule5StartDate.Name = "dtpSystemSchedule5StartDate"
        Me.dtpSystemSchedule5StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule5StartDate.TabIndex = 1
        'lblSystemSchedule5StartDateRange
        Me.lblSystemSchedule5StartDateRange.AutoSize = True
        Me.lblSystemSchedule5StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule5StartDateRange.Name = "lblSystemSchedule5StartDateRange"
        'lblSystemSchedule5StopDateRange
        Me.lblSystemSchedule5StopDateRange.AutoSize = True
        Me.lblSystemSchedule5StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule5StopDateRange.Name = "lblSystemSchedule5StopDateRange"
        'lblSystemSchedule5StopDate
        Me.lblSystemSchedule5StopDate.AutoSize = True
        Me.lblSystemSchedule5StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule5StopDate.Name = "lblSystemSchedule5StopDate"
        Me.lblSystemSchedule5StopDate.Text = "Stop Date"
        'lblSystemSchedule5StartDate
        Me.lblSystemSchedule5StartDate.AutoSize = True
        Me.lblSystemSchedule5StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule5StartDate.Name = "lblSystemSchedule5StartDate"
        Me.lblSystemSchedule5StartDate.Text = "Start Date"
        'gbDigitalControlSysSched5
        Me.gbDigitalControlSysSched5.Controls.Add(Me.lblSystemSchedule5DigitalInputEdge)
        Me.gbDigitalControlSysSched5.Controls.Add(Me.cbSystemSchedule5DigitalInputEdge)
        Me.gbDigitalControlSysSched5.Controls.Add(Me.lblSystemSchedule5DigitalOutput)
        Me.gbDigitalControlSysSched5.Controls.Add(Me.cbSystemSchedule5DigitalOutput)
        Me.gbDigitalControlSysSched5.Controls.Add(Me.lblSystemSchedule5DigitalInput)
        Me.gbDigitalControlSysSched5.Controls.Add(Me.cbSystemSchedule5DigitalInput)
        Me.gbDigitalControlSysSched5.Location = New System.Drawing.Point(465, 20)
        Me.gbDigitalControlSysSched5.Name = "gbDigitalControlSysSched5"
        Me.gbDigitalControlSysSched5.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched5.TabIndex = 1
        Me.gbDigitalControlSysSched5.Text = "Digital Control"
        'lblSystemSchedule5DigitalInputEdge
        Me.lblSystemSchedule5DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule5DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5DigitalInputEdge.Name = "lblSystemSchedule5DigitalInputEdge"
        Me.lblSystemSchedule5DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule5DigitalInputEdge
        Me.cbSystemSchedule5DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule5DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule5DigitalInputEdge.Name = "cbSystemSchedule5DigitalInputEdge"
        Me.cbSystemSchedule5DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule5DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule5DigitalOutput
        Me.lblSystemSchedule5DigitalOutput.AutoSize = True
        Me.lblSystemSchedule5DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule5DigitalOutput.Name = "lblSystemSchedule5DigitalOutput"
        Me.lblSystemSchedule5DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule5DigitalOutput
        Me.cbSystemSchedule5DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule5DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule5DigitalOutput.Name = "cbSystemSchedule5DigitalOutput"
        Me.cbSystemSchedule5DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule5DigitalOutput.TabIndex = 3
        'lblSystemSchedule5DigitalInput
        Me.lblSystemSchedule5DigitalInput.AutoSize = True
        Me.lblSystemSchedule5DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule5DigitalInput.Name = "lblSystemSchedule5DigitalInput"
        Me.lblSystemSchedule5DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule5DigitalInput
        Me.cbSystemSchedule5DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule5DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule5DigitalInput.Name = "cbSystemSchedule5DigitalInput"
        Me.cbSystemSchedule5DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule5DigitalInput.TabIndex = 5
        'cbSystemSchedule5Day
        Me.cbSystemSchedule5Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule5Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule5Day.Name = "cbSystemSchedule5Day"
        Me.cbSystemSchedule5Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule5Day.TabIndex = 2
        'lblSystemSchedule5Day
        Me.lblSystemSchedule5Day.AutoSize = True
        Me.lblSystemSchedule5Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5Day.Name = "lblSystemSchedule5Day"
        Me.lblSystemSchedule5Day.Text = "Day"
        'dtpSystemSchedule5StopTime
        Me.dtpSystemSchedule5StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule5StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule5StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule5StopTime.Name = "dtpSystemSchedule5StopTime"
        Me.dtpSystemSchedule5StopTime.ShowUpDown = True
        Me.dtpSystemSchedule5StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule5StopTime.TabIndex = 4
        'dtpSystemSchedule5StartTime
        Me.dtpSystemSchedule5StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule5StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule5StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule5StartTime.Name = "dtpSystemSchedule5StartTime"
        Me.dtpSystemSchedule5StartTime.ShowUpDown = True
        Me.dtpSystemSchedule5StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule5StartTime.TabIndex = 5
        'lblSystemSchedule5Enable
        Me.lblSystemSchedule5Enable.AutoSize = True
        Me.lblSystemSchedule5Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule5Enable.Name = "lblSystemSchedule5Enable"
        Me.lblSystemSchedule5Enable.Text = "Enable"
        'lblSystemSchedule5StartTimeRange
        Me.lblSystemSchedule5StartTimeRange.AutoSize = True
        Me.lblSystemSchedule5StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule5StartTimeRange.Name = "lblSystemSchedule5StartTimeRange"
        Me.lblSystemSchedule5StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule5StopTimeRange
        Me.lblSystemSchedule5StopTimeRange.AutoSize = True
        Me.lblSystemSchedule5StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule5StopTimeRange.Name = "lblSystemSchedule5StopTimeRange"
        Me.lblSystemSchedule5StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule5StopTime
        Me.lblSystemSchedule5StopTime.AutoSize = True
        Me.lblSystemSchedule5StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule5StopTime.Name = "lblSystemSchedule5StopTime"
        Me.lblSystemSchedule5StopTime.Text = "Stop Time"
        'lblSystemSchedule5StartTime
        Me.lblSystemSchedule5StartTime.AutoSize = True
        Me.lblSystemSchedule5StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule5StartTime.Name = "lblSystemSchedule5StartTime"
        Me.lblSystemSchedule5StartTime.Text = "Start Time"
        'cbSystemSchedule5Enable
        Me.cbSystemSchedule5Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule5Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule5Enable.Name = "cbSystemSchedule5Enable"
        Me.cbSystemSchedule5Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5Enable.TabIndex = 11
        'gbMovePrioritySysSched5
        Me.gbMovePrioritySysSched5.Controls.Add(Me.lblMovePrioritySysSched5)
        Me.gbMovePrioritySysSched5.Controls.Add(Me.btnSysSched5MoveHigher)
        Me.gbMovePrioritySysSched5.Controls.Add(Me.btnSysSched5MoveLower)
        Me.gbMovePrioritySysSched5.Location = New System.Drawing.Point(812, 3)
        Me.gbMovePrioritySysSched5.Name = "gbMovePrioritySysSched5"
        Me.gbMovePrioritySysSched5.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched5.TabIndex = 1
        Me.gbMovePrioritySysSched5.Text = "Move Priority"
        'lblMovePrioritySysSched5
        Me.lblMovePrioritySysSched5.AutoSize = True
        Me.lblMovePrioritySysSched5.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched5.Name = "lblMovePrioritySysSched5"
        Me.lblMovePrioritySysSched5.Text = "Priority"
        'btnSysSched5MoveHigher
        Me.btnSysSched5MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched5MoveHigher.Name = "btnSysSched5MoveHigher"
        Me.btnSysSched5MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched5MoveHigher.TabIndex = 1
        Me.btnSysSched5MoveHigher.Text = "Move Higher"
        'btnSysSched5MoveLower
        Me.btnSysSched5MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched5MoveLower.Name = "btnSysSched5MoveLower"
        Me.btnSysSched5MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched5MoveLower.TabIndex = 2
        Me.btnSysSched5MoveLower.Text = "Move Lower"
        'gbDigitalOutputSysSched5
        Me.gbDigitalOutputSysSched5.Controls.Add(Me.lblSystemSchedule5DigitalOutput_L4)
        Me.gbDigitalOutputSysSched5.Controls.Add(Me.cbSystemSchedule5DigitalOutput_L4)
        Me.gbDigitalOutputSysSched5.Controls.Add(Me.lblSystemSchedule5DigitalOutput_L3)
        Me.gbDigitalOutputSysSched5.Controls.Add(Me.cbSystemSchedule5DigitalOutput_L3)
        Me.gbDigitalOutputSysSched5.Controls.Add(Me.lblSystemSchedule5DigitalOutput_L2)
        Me.gbDigitalOutputSysSched5.Controls.Add(Me.cbSystemSchedule5DigitalOutput_L2)
        Me.gbDigitalOutputSysSched5.Location = New System.Drawing.Point(3, 138)
        Me.gbDigitalOutputSysSched5.Name = "gbDigitalOutputSysSched5"
        Me.gbDigitalOutputSysSched5.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched5.TabIndex = 2
        Me.gbDigitalOutputSysSched5.Text = "Digital Output"
        'lblSystemSchedule5DigitalOutput_L4
        Me.lblSystemSchedule5DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule5DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5DigitalOutput_L4.Name = "lblSystemSchedule5DigitalOutput_L4"
        Me.lblSystemSchedule5DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule5DigitalOutput_L4
        Me.cbSystemSchedule5DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule5DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule5DigitalOutput_L4.Name = "cbSystemSchedule5DigitalOutput_L4"
        Me.cbSystemSchedule5DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule5DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule5DigitalOutput_L3
        Me.lblSystemSchedule5DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule5DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule5DigitalOutput_L3.Name = "lblSystemSchedule5DigitalOutput_L3"
        Me.lblSystemSchedule5DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule5DigitalOutput_L3
        Me.cbSystemSchedule5DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule5DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule5DigitalOutput_L3.Name = "cbSystemSchedule5DigitalOutput_L3"
        Me.cbSystemSchedule5DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule5DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule5DigitalOutput_L2
        Me.lblSystemSchedule5DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule5DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule5DigitalOutput_L2.Name = "lblSystemSchedule5DigitalOutput_L2"
        Me.lblSystemSchedule5DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule5DigitalOutput_L2
        Me.cbSystemSchedule5DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule5DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule5DigitalOutput_L2.Name = "cbSystemSchedule5DigitalOutput_L2"
        Me.cbSystemSchedule5DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule5DigitalOutput_L2.TabIndex = 5
        'gbACSourcePowerControlSysSched5
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.cbSystemSchedule5AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.cbSystemSchedule5AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.cbSystemSchedule5AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5AcExportCapacity)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.nudSystemSchedule5AcExportCapacity)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5AcInputCapacity)
        Me.gbACSourcePowerControlSysSched5.Controls.Add(Me.nudSystemSchedule5AcInputCapacity)
        Me.gbACSourcePowerControlSysSched5.Location = New System.Drawing.Point(333, 138)
        Me.gbACSourcePowerControlSysSched5.Name = "gbACSourcePowerControlSysSched5"
        Me.gbACSourcePowerControlSysSched5.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched5.TabIndex = 3
        Me.gbACSourcePowerControlSysSched5.Text = "AC Source Power Control"
        'lblSystemSchedule5AcExportCapacityRange
        Me.lblSystemSchedule5AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule5AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule5AcExportCapacityRange.Name = "lblSystemSchedule5AcExportCapacityRange"
        Me.lblSystemSchedule5AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule5AcExportCapacityUnits
        Me.cbSystemSchedule5AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule5AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule5AcExportCapacityUnits.Name = "cbSystemSchedule5AcExportCapacityUnits"
        Me.cbSystemSchedule5AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5AcExportCapacityUnits.TabIndex = 1
        'lblSystemSchedule5AcInputCapacityRange
        Me.lblSystemSchedule5AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule5AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule5AcInputCapacityRange.Name = "lblSystemSchedule5AcInputCapacityRange"
        Me.lblSystemSchedule5AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule5AcInputCapacityUnits
        Me.cbSystemSchedule5AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule5AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule5AcInputCapacityUnits.Name = "cbSystemSchedule5AcInputCapacityUnits"
        Me.cbSystemSchedule5AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5AcInputCapacityUnits.TabIndex = 3
        'cbSystemSchedule5AcSourceDisconnect
        Me.cbSystemSchedule5AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule5AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule5AcSourceDisconnect.Name = "cbSystemSchedule5AcSourceDisconnect"
        Me.cbSystemSchedule5AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5AcSourceDisconnect.TabIndex = 4
        'lblSystemSchedule5AcSourceDisconnect
        Me.lblSystemSchedule5AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule5AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule5AcSourceDisconnect.Name = "lblSystemSchedule5AcSourceDisconnect"
        Me.lblSystemSchedule5AcSourceDisconnect.Text = "AC Source Disconnect"
        'lblSystemSchedule5AcExportCapacity
        Me.lblSystemSchedule5AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule5AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5AcExportCapacity.Name = "lblSystemSchedule5AcExportCapacity"
        Me.lblSystemSchedule5AcExportCapacity.Text = "AC Export Capacity"
        'nudSystemSchedule5AcExportCapacity
        Me.nudSystemSchedule5AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule5AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule5AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule5AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule5AcExportCapacity.Name = "nudSystemSchedule5AcExportCapacity"
        Me.nudSystemSchedule5AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5AcExportCapacity.TabIndex = 7
        'lblSystemSchedule5AcInputCapacity
        Me.lblSystemSchedule5AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule5AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule5AcInputCapacity.Name = "lblSystemSchedule5AcInputCapacity"
        Me.lblSystemSchedule5AcInputCapacity.Text = "AC Input Capacity"
        'nudSystemSchedule5AcInputCapacity
        Me.nudSystemSchedule5AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule5AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule5AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule5AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule5AcInputCapacity.Name = "nudSystemSchedule5AcInputCapacity"
        Me.nudSystemSchedule5AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5AcInputCapacity.TabIndex = 9
        'gbChargingControlSysSched5
        Me.gbChargingControlSysSched5.Controls.Add(Me.lblSystemSchedule5ChargerLockout)
        Me.gbChargingControlSysSched5.Controls.Add(Me.cbSystemSchedule5ChargerLockout)
        Me.gbChargingControlSysSched5.Location = New System.Drawing.Point(3, 245)
        Me.gbChargingControlSysSched5.Name = "gbChargingControlSysSched5"
        Me.gbChargingControlSysSched5.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched5.TabIndex = 4
        Me.gbChargingControlSysSched5.Text = "Charging Control"
        'lblSystemSchedule5ChargerLockout
        Me.lblSystemSchedule5ChargerLockout.AutoSize = True
        Me.lblSystemSchedule5ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5ChargerLockout.Name = "lblSystemSchedule5ChargerLockout"
        Me.lblSystemSchedule5ChargerLockout.Text = "Charger Lockout"
        'cbSystemSchedule5ChargerLockout
        Me.cbSystemSchedule5ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule5ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule5ChargerLockout.Name = "cbSystemSchedule5ChargerLockout"
        Me.cbSystemSchedule5ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule5ChargerLockout.TabIndex = 1
        'gbChargingOverrideSysSched5
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.cbSystemSchedule5ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.cbSystemSchedule5ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.nudSystemSchedule5InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5SoCStartChargingRange)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5SoCStartCharging)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.nudSystemSchedule5SoCStartCharging)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5SoCStopChargingRange)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.lblSystemSchedule5SoCStopCharging)
        Me.gbChargingOverrideSysSched5.Controls.Add(Me.nudSystemSchedule5SoCStopCharging)
        Me.gbChargingOverrideSysSched5.Location = New System.Drawing.Point(253, 245)
        Me.gbChargingOverrideSysSched5.Name = "gbChargingOverrideSysSched5"
        Me.gbChargingOverrideSysSched5.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched5.TabIndex = 5
        Me.gbChargingOverrideSysSched5.Text = "Charging Override"
        'lblSystemSchedule5InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule5InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule5InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule5InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'lblSystemSchedule5ChargerLockoutViaSoC
        Me.lblSystemSchedule5ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule5ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule5ChargerLockoutViaSoC.Name = "lblSystemSchedule5ChargerLockoutViaSoC"
        Me.lblSystemSchedule5ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule5ChargeOverrideACSource
        Me.cbSystemSchedule5ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule5ChargeOverrideACSource.Location = New System.Drawing.Point(216, 72)
        Me.cbSystemSchedule5ChargeOverrideACSource.Name = "cbSystemSchedule5ChargeOverrideACSource"
        Me.cbSystemSchedule5ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule5ChargeOverrideACSource.TabIndex = 3
        'lblSystemSchedule5ChargeOverrideACSource
        Me.lblSystemSchedule5ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule5ChargeOverrideACSource.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule5ChargeOverrideACSource.Name = "lblSystemSchedule5ChargeOverrideACSource"
        Me.lblSystemSchedule5ChargeOverrideACSource.Text = "Charge Override AC Source"
        'cbSystemSchedule5ChargerLockoutViaSoC
        Me.cbSystemSchedule5ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule5ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 46)
        Me.cbSystemSchedule5ChargerLockoutViaSoC.Name = "cbSystemSchedule5ChargerLockoutViaSoC"
        Me.cbSystemSchedule5ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule5ChargerLockoutViaSoC.TabIndex = 5
        'lblSystemSchedule5InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule5InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule5InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule5InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule5InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5InvDcChargeCapacityViaSoC.TabIndex = 7
        'lblSystemSchedule5SoCStartChargingRange
        Me.lblSystemSchedule5SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule5SoCStartChargingRange.Location = New System.Drawing.Point(297, 101)
        Me.lblSystemSchedule5SoCStartChargingRange.Name = "lblSystemSchedule5SoCStartChargingRange"
        Me.lblSystemSchedule5SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule5SoCStartCharging
        Me.lblSystemSchedule5SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule5SoCStartCharging.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule5SoCStartCharging.Name = "lblSystemSchedule5SoCStartCharging"
        Me.lblSystemSchedule5SoCStartCharging.Text = "SoC Start Charging"
        'nudSystemSchedule5SoCStartCharging
        Me.nudSystemSchedule5SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule5SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule5SoCStartCharging.Location = New System.Drawing.Point(216, 98)
        Me.nudSystemSchedule5SoCStartCharging.Name = "nudSystemSchedule5SoCStartCharging"
        Me.nudSystemSchedule5SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5SoCStartCharging.TabIndex = 10
        'lblSystemSchedule5SoCStopChargingRange
        Me.lblSystemSchedule5SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule5SoCStopChargingRange.Location = New System.Drawing.Point(297, 126)
        Me.lblSystemSchedule5SoCStopChargingRange.Name = "lblSystemSchedule5SoCStopChargingRange"
        Me.lblSystemSchedule5SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule5SoCStopCharging
        Me.lblSystemSchedule5SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule5SoCStopCharging.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule5SoCStopCharging.Name = "lblSystemSchedule5SoCStopCharging"
        Me.lblSystemSchedule5SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule5SoCStopCharging
        Me.nudSystemSchedule5SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule5SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule5SoCStopCharging.Location = New System.Drawing.Point(216, 123)
        Me.nudSystemSchedule5SoCStopCharging.Name = "nudSystemSchedule5SoCStopCharging"
        Me.nudSystemSchedule5SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5SoCStopCharging.TabIndex = 13
        'gbExportOnDemandSysSched5
        Me.gbExportOnDemandSysSched5.Controls.Add(Me.lblSystemSchedule5ExportOnDemandRange)
        Me.gbExportOnDemandSysSched5.Controls.Add(Me.cbSystemSchedule5ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched5.Controls.Add(Me.lblSystemSchedule5ExportOnDemand)
        Me.gbExportOnDemandSysSched5.Controls.Add(Me.nudSystemSchedule5ExportOnDemand)
        Me.gbExportOnDemandSysSched5.Location = New System.Drawing.Point(3, 402)
        Me.gbExportOnDemandSysSched5.Name = "gbExportOnDemandSysSched5"
        Me.gbExportOnDemandSysSched5.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched5.TabIndex = 6
        Me.gbExportOnDemandSysSched5.Text = "Export On Demand"
        'lblSystemSchedule5ExportOnDemandRange
        Me.lblSystemSchedule5ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule5ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule5ExportOnDemandRange.Name = "lblSystemSchedule5ExportOnDemandRange"
        Me.lblSystemSchedule5ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule5ExportOnDemandUnits
        Me.cbSystemSchedule5ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule5ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule5ExportOnDemandUnits.Name = "cbSystemSchedule5ExportOnDemandUnits"
        Me.cbSystemSchedule5ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5ExportOnDemandUnits.TabIndex = 1
        'lblSystemSchedule5ExportOnDemand
        Me.lblSystemSchedule5ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule5ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5ExportOnDemand.Name = "lblSystemSchedule5ExportOnDemand"
        Me.lblSystemSchedule5ExportOnDemand.Text = "Export On Demand"
        'nudSystemSchedule5ExportOnDemand
        Me.nudSystemSchedule5ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule5ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule5ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule5ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule5ExportOnDemand.Name = "nudSystemSchedule5ExportOnDemand"
        Me.nudSystemSchedule5ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5ExportOnDemand.TabIndex = 3
        'gbSpProPowerControlSysSched5
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.cbSystemSchedule5InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.cbSystemSchedule5InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.cbSystemSchedule5InverterLockout)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5InverterLockout)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.nudSystemSchedule5InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.nudSystemSchedule5InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.lblSystemSchedule5MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched5.Controls.Add(Me.nudSystemSchedule5MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched5.Location = New System.Drawing.Point(429, 402)
        Me.gbSpProPowerControlSysSched5.Name = "gbSpProPowerControlSysSched5"
        Me.gbSpProPowerControlSysSched5.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched5.TabIndex = 7
        Me.gbSpProPowerControlSysSched5.Text = "Inverter Power Control"
        'lblSystemSchedule5InvDcSupportCapacityRange
        Me.lblSystemSchedule5InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule5InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 24)
        Me.lblSystemSchedule5InvDcSupportCapacityRange.Name = "lblSystemSchedule5InvDcSupportCapacityRange"
        Me.lblSystemSchedule5InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule5InvDcSupportCapacityUnits
        Me.cbSystemSchedule5InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule5InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 20)
        Me.cbSystemSchedule5InvDcSupportCapacityUnits.Name = "cbSystemSchedule5InvDcSupportCapacityUnits"
        Me.cbSystemSchedule5InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5InvDcSupportCapacityUnits.TabIndex = 1
        'lblSystemSchedule5InvDcChargeCapacityRange
        Me.lblSystemSchedule5InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule5InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 50)
        Me.lblSystemSchedule5InvDcChargeCapacityRange.Name = "lblSystemSchedule5InvDcChargeCapacityRange"
        Me.lblSystemSchedule5InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule5InvDcChargeCapacityUnits
        Me.cbSystemSchedule5InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule5InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 46)
        Me.cbSystemSchedule5InvDcChargeCapacityUnits.Name = "cbSystemSchedule5InvDcChargeCapacityUnits"
        Me.cbSystemSchedule5InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5InvDcChargeCapacityUnits.TabIndex = 3
        'cbSystemSchedule5InverterLockout
        Me.cbSystemSchedule5InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule5InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule5InverterLockout.Location = New System.Drawing.Point(170, 72)
        Me.cbSystemSchedule5InverterLockout.Name = "cbSystemSchedule5InverterLockout"
        Me.cbSystemSchedule5InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule5InverterLockout.TabIndex = 4
        'lblSystemSchedule5InverterLockout
        Me.lblSystemSchedule5InverterLockout.AutoSize = True
        Me.lblSystemSchedule5InverterLockout.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule5InverterLockout.Name = "lblSystemSchedule5InverterLockout"
        Me.lblSystemSchedule5InverterLockout.Text = "Inverter Lockout"
        'lblSystemSchedule5InvDcChargeCapacity
        Me.lblSystemSchedule5InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule5InvDcChargeCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule5InvDcChargeCapacity.Name = "lblSystemSchedule5InvDcChargeCapacity"
        Me.lblSystemSchedule5InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'nudSystemSchedule5InvDcChargeCapacity
        Me.nudSystemSchedule5InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule5InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule5InvDcChargeCapacity.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule5InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule5InvDcChargeCapacity.Name = "nudSystemSchedule5InvDcChargeCapacity"
        Me.nudSystemSchedule5InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5InvDcChargeCapacity.TabIndex = 7
        'lblSystemSchedule5InvDcSupportCapacity
        Me.lblSystemSchedule5InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule5InvDcSupportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule5InvDcSupportCapacity.Name = "lblSystemSchedule5InvDcSupportCapacity"
        Me.lblSystemSchedule5InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'nudSystemSchedule5InvDcSupportCapacity
        Me.nudSystemSchedule5InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule5InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule5InvDcSupportCapacity.Location = New System.Drawing.Point(170, 20)
        Me.nudSystemSchedule5InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule5InvDcSupportCapacity.Name = "nudSystemSchedule5InvDcSupportCapacity"
        Me.nudSystemSchedule5InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5InvDcSupportCapacity.TabIndex = 9
        'lblSystemSchedule5MinSoCToSupportLoadRange
        Me.lblSystemSchedule5MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule5MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 101)
        Me.lblSystemSchedule5MinSoCToSupportLoadRange.Name = "lblSystemSchedule5MinSoCToSupportLoadRange"
        Me.lblSystemSchedule5MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule5MinSoCToSupportLoad
        Me.lblSystemSchedule5MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule5MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule5MinSoCToSupportLoad.Name = "lblSystemSchedule5MinSoCToSupportLoad"
        Me.lblSystemSchedule5MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'nudSystemSchedule5MinSoCToSupportLoad
        Me.nudSystemSchedule5MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule5MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule5MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 98)
        Me.nudSystemSchedule5MinSoCToSupportLoad.Name = "nudSystemSchedule5MinSoCToSupportLoad"
        Me.nudSystemSchedule5MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule5MinSoCToSupportLoad.TabIndex = 12
        Me.gbSpProPowerControlSysSched5.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched5.PerformLayout()
        Me.gbExportOnDemandSysSched5.ResumeLayout(False)
        Me.gbExportOnDemandSysSched5.PerformLayout()
        Me.gbChargingOverrideSysSched5.ResumeLayout(False)
        Me.gbChargingOverrideSysSched5.PerformLayout()
        Me.gbChargingControlSysSched5.ResumeLayout(False)
        Me.gbChargingControlSysSched5.PerformLayout()
        Me.gbACSourcePowerControlSysSched5.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched5.PerformLayout()
        Me.gbDigitalOutputSysSched5.ResumeLayout(False)
        Me.gbDigitalOutputSysSched5.PerformLayout()
        Me.gbMovePrioritySysSched5.ResumeLayout(False)
        Me.gbMovePrioritySysSched5.PerformLayout()
        Me.gbDigitalControlSysSched5.ResumeLayout(False)
        Me.gbDigitalControlSysSched5.PerformLayout()
        Me.gbDateControlSysSched5.ResumeLayout(False)
        Me.gbDateControlSysSched5.PerformLayout()
        Me.gbActivationSysSched5.ResumeLayout(False)
        Me.gbActivationSysSched5.PerformLayout()
        Me.PanelSysSched5.ResumeLayout(False)
        Me.PanelSysSched5.PerformLayout()
        Me.tabSysSched5.ResumeLayout(False)
        Me.tabSysSched5.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched6 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched6()
        Me.PanelSysSched6 = New System.Windows.Forms.Panel()
        Me.gbActivationSysSched6 = New System.Windows.Forms.GroupBox()
        Me.gbDateControlSysSched6 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule6StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule6StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule6StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StartDate = New System.Windows.Forms.Label()
        Me.gbDigitalControlSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule6Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule6StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule6StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule6Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbDigitalOutputSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule6AcInputCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule6AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6AcExportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.gbChargingControlSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6ChargerLockout = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingOverrideSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule6ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule6SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6SoCStartCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule6SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.gbExportOnDemandSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6ExportOnDemand = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.gbSpProPowerControlSysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule6InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule6InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule6InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule6InverterLockout = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule6InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule6MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule6MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.nudSystemSchedule6MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.gbMovePrioritySysSched6 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched6 = New System.Windows.Forms.Label()
        Me.btnSysSched6MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched6MoveLower = New System.Windows.Forms.Button()
        Me.tabSysSched6.SuspendLayout()
        Me.PanelSysSched6.SuspendLayout()
        Me.gbActivationSysSched6.SuspendLayout()
        Me.gbDateControlSysSched6.SuspendLayout()
        Me.gbDigitalControlSysSched6.SuspendLayout()
        Me.gbDigitalOutputSysSched6.SuspendLayout()
        Me.gbACSourcePowerControlSysSched6.SuspendLayout()
        Me.gbChargingControlSysSched6.SuspendLayout()
        Me.gbChargingOverrideSysSched6.SuspendLayout()
        Me.gbExportOnDemandSysSched6.SuspendLayout()
        Me.gbSpProPowerControlSysSched6.SuspendLayout()
        Me.gbMovePrioritySysSched6.SuspendLayout()
        'tabSysSched6
        Me.tabSysSched6.Controls.Add(Me.PanelSysSched6)
        Me.tabSysSched6.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched6.Name = "tabSysSched6"
        Me.tabSysSched6.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched6.Text = "Schedule 6"
        'PanelSysSched6
        Me.PanelSysSched6.AutoScroll = True
        Me.PanelSysSched6.Controls.Add(Me.gbActivationSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbDigitalOutputSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbACSourcePowerControlSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbChargingControlSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbChargingOverrideSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbExportOnDemandSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbSpProPowerControlSysSched6)
        Me.PanelSysSched6.Controls.Add(Me.gbMovePrioritySysSched6)
        Me.PanelSysSched6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched6.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched6.Name = "PanelSysSched6"
        Me.PanelSysSched6.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched6.TabIndex = 0
        'gbActivationSysSched6
        Me.gbActivationSysSched6.Controls.Add(Me.gbDateControlSysSched6)
        Me.gbActivationSysSched6.Controls.Add(Me.gbDigitalControlSysSched6)
        Me.gbActivationSysSched6.Controls.Add(Me.cbSystemSchedule6Day)
        Me.gbActivationSysSched6.Controls.Add(Me.lblSystemSchedule6Day)
        Me.gbActivationSysSched6.Controls.Add(Me.dtpSystemSchedule6StopTime)
        Me.gbActivationSysSched6.Controls.Add(Me.dtpSystemSchedule6StartTime)
        Me.gbActivationSysSched6.Controls.Add(Me.lblSystemSchedule6Enable)
        Me.gbActivationSysSched6.Controls.Add(Me.lblSystemSchedule6StartTimeRange)
        Me.gbActivationSysSched6.Controls.Add(Me.lblSystemSchedule6StopTimeRange)
        Me.gbActivationSysSched6.Controls.Add(Me.lblSystemSchedule6StopTime)
        Me.gbActivationSysSched6.Controls.Add(Me.lblSystemSchedule6StartTime)
        Me.gbActivationSysSched6.Controls.Add(Me.cbSystemSchedule6Enable)
        Me.gbActivationSysSched6.Location = New System.Drawing.Point(3, 3)
        Me.gbActivationSysSched6.Name = "gbActivationSysSched6"
        Me.gbActivationSysSched6.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched6.TabIndex = 0
        Me.gbActivationSysSched6.Text = "Activation"
        'gbDateControlSysSched6
        Me.gbDateControlSysSched6.Controls.Add(Me.dtpSystemSchedule6StopDate)
        Me.gbDateControlSysSched6.Controls.Add(Me.dtpSystemSchedule6StartDate)
        Me.gbDateControlSysSched6.Controls.Add(Me.lblSystemSchedule6StartDateRange)
        Me.gbDateControlSysSched6.Controls.Add(Me.lblSystemSchedule6StopDateRange)
        Me.gbDateControlSysSched6.Controls.Add(Me.lblSystemSchedule6StopDate)
        Me.gbDateControlSysSched6.Controls.Add(Me.lblSystemSchedule6StartDate)
        Me.gbDateControlSysSched6.Location = New System.Drawing.Point(263, 20)
        Me.gbDateControlSysSched6.Name = "gbDateControlSysSched6"
        Me.gbDateControlSysSched6.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched6.TabIndex = 0
        Me.gbDateControlSysSched6.Text = "Date Control"
        'dtpSystemSchedule6StopDate
        Me.dtpSystemSchedule6StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule6StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule6StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule6StopDate.Name = "dtpSystemSchedule6StopDate"
        Me.dtpSystemSchedule6StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule6StopDate.TabIndex = 0
        'dtpSystemSchedule6StartDate
        Me.dtpSystemSchedule6StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule6StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule6StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule6StartDate.Name = "dtpSystemSchedule6StartDate"
        Me.dtpSystemSchedule6StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule6StartDate.TabIndex = 1
        'lblSystemSchedule6StartDateRange
        Me.lblSystemSchedule6StartDateRange.AutoSize = True
        Me.lblSystemSchedule6StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule6StartDateRange.Name = "lblSystemSchedule6StartDateRange"
        'lblSystemSchedule6StopDateRange
        Me.lblSystemSchedule6StopDateRange.AutoSize = True
        Me.lblSystemSchedule6StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule6StopDateRange.Name = "lblSystemSchedule6StopDateRange"
        'lblSystemSchedule6StopDate
        Me.lblSystemSchedule6StopDate.AutoSize = True
        Me.lblSystemSchedule6StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule6StopDate.Name = "lblSystemSchedule6StopDate"
        Me.lblSystemSchedule6StopDate.Text = "Stop Date"
        'lblSystemSchedule6StartDate
        Me.lblSystemSchedule6StartDate.AutoSize = True
        Me.lblSystemSchedule6StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule6StartDate.Name = "lblSystemSchedule6StartDate"
        Me.lblSystemSchedule6StartDate.Text = "Start Date"
        'gbDigitalControlSysSched6
        Me.gbDigitalControlSysSched6.Controls.Add(Me.lblSystemSchedule6DigitalInputEdge)
        Me.gbDigitalControlSysSched6.Controls.Add(Me.cbSystemSchedule6DigitalInputEdge)
        Me.gbDigitalControlSysSched6.Controls.Add(Me.lblSystemSchedule6DigitalOutput)
        Me.gbDigitalControlSysSched6.Controls.Add(Me.cbSystemSchedule6DigitalOutput)
        Me.gbDigitalControlSysSched6.Controls.Add(Me.lblSystemSchedule6DigitalInput)
        Me.gbDigitalControlSysSched6.Controls.Add(Me.cbSystemSchedule6DigitalInput)
        Me.gbDigitalControlSysSched6.Location = New System.Drawing.Point(465, 20)
        Me.gbDigitalControlSysSched6.Name = "gbDigitalControlSysSched6"
        Me.gbDigitalControlSysSched6.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched6.TabIndex = 1
        Me.gbDigitalControlSysSched6.Text = "Digital Control"
        'lblSystemSchedule6DigitalInputEdge
        Me.lblSystemSchedule6DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule6DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6DigitalInputEdge.Name = "lblSystemSchedule6DigitalInputEdge"
        Me.lblSystemSchedule6DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule6DigitalInputEdge
        Me.cbSystemSchedule6DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule6DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule6DigitalInputEdge.Name = "cbSystemSchedule6DigitalInputEdge"
        Me.cbSystemSchedule6DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule6DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule6DigitalOutput
        Me.lblSystemSchedule6DigitalOutput.AutoSize = True
        Me.lblSystemSchedule6DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule6DigitalOutput.Name = "lblSystemSchedule6DigitalOutput"
        Me.lblSystemSchedule6DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule6DigitalOutput
        Me.cbSystemSchedule6DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule6DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule6DigitalOutput.Name = "cbSystemSchedule6DigitalOutput"
        Me.cbSystemSchedule6DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule6DigitalOutput.TabIndex = 3
        'lblSystemSchedule6DigitalInput
        Me.lblSystemSchedule6DigitalInput.AutoSize = True
        Me.lblSystemSchedule6DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule6DigitalInput.Name = "lblSystemSchedule6DigitalInput"
        Me.lblSystemSchedule6DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule6DigitalInput
        Me.cbSystemSchedule6DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule6DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule6DigitalInput.Name = "cbSystemSchedule6DigitalInput"
        Me.cbSystemSchedule6DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule6DigitalInput.TabIndex = 5
        'cbSystemSchedule6Day
        Me.cbSystemSchedule6Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule6Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule6Day.Name = "cbSystemSchedule6Day"
        Me.cbSystemSchedule6Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule6Day.TabIndex = 2
        'lblSystemSchedule6Day
        Me.lblSystemSchedule6Day.AutoSize = True
        Me.lblSystemSchedule6Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6Day.Name = "lblSystemSchedule6Day"
        Me.lblSystemSchedule6Day.Text = "Day"
        'dtpSystemSchedule6StopTime
        Me.dtpSystemSchedule6StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule6StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule6StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule6StopTime.Name = "dtpSystemSchedule6StopTime"
        Me.dtpSystemSchedule6StopTime.ShowUpDown = True
        Me.dtpSystemSchedule6StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule6StopTime.TabIndex = 4
        'dtpSystemSchedule6StartTime
        Me.dtpSystemSchedule6StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule6StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule6StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule6StartTime.Name = "dtpSystemSchedule6StartTime"
        Me.dtpSystemSchedule6StartTime.ShowUpDown = True
        Me.dtpSystemSchedule6StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule6StartTime.TabIndex = 5
        'lblSystemSchedule6Enable
        Me.lblSystemSchedule6Enable.AutoSize = True
        Me.lblSystemSchedule6Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule6Enable.Name = "lblSystemSchedule6Enable"
        Me.lblSystemSchedule6Enable.Text = "Enable"
        'lblSystemSchedule6StartTimeRange
        Me.lblSystemSchedule6StartTimeRange.AutoSize = True
        Me.lblSystemSchedule6StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule6StartTimeRange.Name = "lblSystemSchedule6StartTimeRange"
        Me.lblSystemSchedule6StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule6StopTimeRange
        Me.lblSystemSchedule6StopTimeRange.AutoSize = True
        Me.lblSystemSchedule6StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule6StopTimeRange.Name = "lblSystemSchedule6StopTimeRange"
        Me.lblSystemSchedule6StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule6StopTime
        Me.lblSystemSchedule6StopTime.AutoSize = True
        Me.lblSystemSchedule6StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule6StopTime.Name = "lblSystemSchedule6StopTime"
        Me.lblSystemSchedule6StopTime.Text = "Stop Time"
        'lblSystemSchedule6StartTime
        Me.lblSystemSchedule6StartTime.AutoSize = True
        Me.lblSystemSchedule6StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule6StartTime.Name = "lblSystemSchedule6StartTime"
        Me.lblSystemSchedule6StartTime.Text = "Start Time"
        'cbSystemSchedule6Enable
        Me.cbSystemSchedule6Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule6Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule6Enable.Name = "cbSystemSchedule6Enable"
        Me.cbSystemSchedule6Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6Enable.TabIndex = 11
        'gbDigitalOutputSysSched6
        Me.gbDigitalOutputSysSched6.Controls.Add(Me.lblSystemSchedule6DigitalOutput_L4)
        Me.gbDigitalOutputSysSched6.Controls.Add(Me.cbSystemSchedule6DigitalOutput_L4)
        Me.gbDigitalOutputSysSched6.Controls.Add(Me.lblSystemSchedule6DigitalOutput_L3)
        Me.gbDigitalOutputSysSched6.Controls.Add(Me.cbSystemSchedule6DigitalOutput_L3)
        Me.gbDigitalOutputSysSched6.Controls.Add(Me.lblSystemSchedule6DigitalOutput_L2)
        Me.gbDigitalOutputSysSched6.Controls.Add(Me.cbSystemSchedule6DigitalOutput_L2)
        Me.gbDigitalOutputSysSched6.Location = New System.Drawing.Point(3, 138)
        Me.gbDigitalOutputSysSched6.Name = "gbDigitalOutputSysSched6"
        Me.gbDigitalOutputSysSched6.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched6.TabIndex = 1
        Me.gbDigitalOutputSysSched6.Text = "Digital Output"
        'lblSystemSchedule6DigitalOutput_L4
        Me.lblSystemSchedule6DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule6DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6DigitalOutput_L4.Name = "lblSystemSchedule6DigitalOutput_L4"
        Me.lblSystemSchedule6DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule6DigitalOutput_L4
        Me.cbSystemSchedule6DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule6DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule6DigitalOutput_L4.Name = "cbSystemSchedule6DigitalOutput_L4"
        Me.cbSystemSchedule6DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule6DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule6DigitalOutput_L3
        Me.lblSystemSchedule6DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule6DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule6DigitalOutput_L3.Name = "lblSystemSchedule6DigitalOutput_L3"
        Me.lblSystemSchedule6DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule6DigitalOutput_L3
        Me.cbSystemSchedule6DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule6DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule6DigitalOutput_L3.Name = "cbSystemSchedule6DigitalOutput_L3"
        Me.cbSystemSchedule6DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule6DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule6DigitalOutput_L2
        Me.lblSystemSchedule6DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule6DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule6DigitalOutput_L2.Name = "lblSystemSchedule6DigitalOutput_L2"
        Me.lblSystemSchedule6DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule6DigitalOutput_L2
        Me.cbSystemSchedule6DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule6DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule6DigitalOutput_L2.Name = "cbSystemSchedule6DigitalOutput_L2"
        Me.cbSystemSchedule6DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule6DigitalOutput_L2.TabIndex = 5
        'gbACSourcePowerControlSysSched6
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.cbSystemSchedule6AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.nudSystemSchedule6AcInputCapacity)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6AcInputCapacity)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.cbSystemSchedule6AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.cbSystemSchedule6AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6AcExportCapacity)
        Me.gbACSourcePowerControlSysSched6.Controls.Add(Me.nudSystemSchedule6AcExportCapacity)
        Me.gbACSourcePowerControlSysSched6.Location = New System.Drawing.Point(333, 138)
        Me.gbACSourcePowerControlSysSched6.Name = "gbACSourcePowerControlSysSched6"
        Me.gbACSourcePowerControlSysSched6.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched6.TabIndex = 2
        Me.gbACSourcePowerControlSysSched6.Text = "AC Source Power Control"
        'lblSystemSchedule6AcExportCapacityRange
        Me.lblSystemSchedule6AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule6AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule6AcExportCapacityRange.Name = "lblSystemSchedule6AcExportCapacityRange"
        Me.lblSystemSchedule6AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule6AcExportCapacityUnits
        Me.cbSystemSchedule6AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule6AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule6AcExportCapacityUnits.Name = "cbSystemSchedule6AcExportCapacityUnits"
        Me.cbSystemSchedule6AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6AcExportCapacityUnits.TabIndex = 1
        'lblSystemSchedule6AcInputCapacityRange
        Me.lblSystemSchedule6AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule6AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule6AcInputCapacityRange.Name = "lblSystemSchedule6AcInputCapacityRange"
        Me.lblSystemSchedule6AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule6AcInputCapacity
        Me.nudSystemSchedule6AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule6AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule6AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule6AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule6AcInputCapacity.Name = "nudSystemSchedule6AcInputCapacity"
        Me.nudSystemSchedule6AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6AcInputCapacity.TabIndex = 3
        'lblSystemSchedule6AcInputCapacity
        Me.lblSystemSchedule6AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule6AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule6AcInputCapacity.Name = "lblSystemSchedule6AcInputCapacity"
        Me.lblSystemSchedule6AcInputCapacity.Text = "AC Input Capacity"
        'cbSystemSchedule6AcInputCapacityUnits
        Me.cbSystemSchedule6AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule6AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule6AcInputCapacityUnits.Name = "cbSystemSchedule6AcInputCapacityUnits"
        Me.cbSystemSchedule6AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6AcInputCapacityUnits.TabIndex = 5
        'cbSystemSchedule6AcSourceDisconnect
        Me.cbSystemSchedule6AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule6AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule6AcSourceDisconnect.Name = "cbSystemSchedule6AcSourceDisconnect"
        Me.cbSystemSchedule6AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6AcSourceDisconnect.TabIndex = 6
        'lblSystemSchedule6AcSourceDisconnect
        Me.lblSystemSchedule6AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule6AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule6AcSourceDisconnect.Name = "lblSystemSchedule6AcSourceDisconnect"
        Me.lblSystemSchedule6AcSourceDisconnect.Text = "AC Source Disconnect"
        'lblSystemSchedule6AcExportCapacity
        Me.lblSystemSchedule6AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule6AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6AcExportCapacity.Name = "lblSystemSchedule6AcExportCapacity"
        Me.lblSystemSchedule6AcExportCapacity.Text = "AC Export Capacity"
        'nudSystemSchedule6AcExportCapacity
        Me.nudSystemSchedule6AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule6AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule6AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule6AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule6AcExportCapacity.Name = "nudSystemSchedule6AcExportCapacity"
        Me.nudSystemSchedule6AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6AcExportCapacity.TabIndex = 9
        'gbChargingControlSysSched6
        Me.gbChargingControlSysSched6.Controls.Add(Me.lblSystemSchedule6ChargerLockout)
        Me.gbChargingControlSysSched6.Controls.Add(Me.cbSystemSchedule6ChargerLockout)
        Me.gbChargingControlSysSched6.Location = New System.Drawing.Point(3, 245)
        Me.gbChargingControlSysSched6.Name = "gbChargingControlSysSched6"
        Me.gbChargingControlSysSched6.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched6.TabIndex = 3
        Me.gbChargingControlSysSched6.Text = "Charging Control"
        'lblSystemSchedule6ChargerLockout
        Me.lblSystemSchedule6ChargerLockout.AutoSize = True
        Me.lblSystemSchedule6ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6ChargerLockout.Name = "lblSystemSchedule6ChargerLockout"
        Me.lblSystemSchedule6ChargerLockout.Text = "Charger Lockout"
        'cbSystemSchedule6ChargerLockout
        Me.cbSystemSchedule6ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule6ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule6ChargerLockout.Name = "cbSystemSchedule6ChargerLockout"
        Me.cbSystemSchedule6ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule6ChargerLockout.TabIndex = 1
        'gbChargingOverrideSysSched6
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.cbSystemSchedule6ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.cbSystemSchedule6ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.nudSystemSchedule6InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6SoCStartChargingRange)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6SoCStartCharging)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.nudSystemSchedule6SoCStartCharging)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6SoCStopChargingRange)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.lblSystemSchedule6SoCStopCharging)
        Me.gbChargingOverrideSysSched6.Controls.Add(Me.nudSystemSchedule6SoCStopCharging)
        Me.gbChargingOverrideSysSched6.Location = New System.Drawing.Point(253, 245)
        Me.gbChargingOverrideSysSched6.Name = "gbChargingOverrideSysSched6"
        Me.gbChargingOverrideSysSched6.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched6.TabIndex = 4
        Me.gbChargingOverrideSysSched6.Text = "Charging Override"
        'lblSystemSchedule6InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule6InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule6InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule6InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'cbSystemSchedule6ChargerLockoutViaSoC
        Me.cbSystemSchedule6ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule6ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 46)
        Me.cbSystemSchedule6ChargerLockoutViaSoC.Name = "cbSystemSchedule6ChargerLockoutViaSoC"
        Me.cbSystemSchedule6ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule6ChargerLockoutViaSoC.TabIndex = 2
        'lblSystemSchedule6ChargerLockoutViaSoC
        Me.lblSystemSchedule6ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule6ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule6ChargerLockoutViaSoC.Name = "lblSystemSchedule6ChargerLockoutViaSoC"
        Me.lblSystemSchedule6ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule6ChargeOverrideACSource
        Me.cbSystemSchedule6ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule6ChargeOverrideACSource.Location = New System.Drawing.Point(216, 72)
        Me.cbSystemSchedule6ChargeOverrideACSource.Name = "cbSystemSchedule6ChargeOverrideACSource"
        Me.cbSystemSchedule6ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule6ChargeOverrideACSource.TabIndex = 4
        'lblSystemSchedule6ChargeOverrideACSource
        Me.lblSystemSchedule6ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule6ChargeOverrideACSource.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule6ChargeOverrideACSource.Name = "lblSystemSchedule6ChargeOverrideACSource"
        Me.lblSystemSchedule6ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule6InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule6InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule6InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule6InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule6InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6InvDcChargeCapacityViaSoC.TabIndex = 7
        'lblSystemSchedule6SoCStartChargingRange
        Me.lblSystemSchedule6SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule6SoCStartChargingRange.Location = New System.Drawing.Point(297, 101)
        Me.lblSystemSchedule6SoCStartChargingRange.Name = "lblSystemSchedule6SoCStartChargingRange"
        Me.lblSystemSchedule6SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule6SoCStartCharging
        Me.lblSystemSchedule6SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule6SoCStartCharging.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule6SoCStartCharging.Name = "lblSystemSchedule6SoCStartCharging"
        Me.lblSystemSchedule6SoCStartCharging.Text = "SoC Start Charging"
        'nudSystemSchedule6SoCStartCharging
        Me.nudSystemSchedule6SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule6SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule6SoCStartCharging.Location = New System.Drawing.Point(216, 98)
        Me.nudSystemSchedule6SoCStartCharging.Name = "nudSystemSchedule6SoCStartCharging"
        Me.nudSystemSchedule6SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6SoCStartCharging.TabIndex = 10
        'lblSystemSchedule6SoCStopChargingRange
        Me.lblSystemSchedule6SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule6SoCStopChargingRange.Location = New System.Drawing.Point(297, 126)
        Me.lblSystemSchedule6SoCStopChargingRange.Name = "lblSystemSchedule6SoCStopChargingRange"
        Me.lblSystemSchedule6SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule6SoCStopCharging
        Me.lblSystemSchedule6SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule6SoCStopCharging.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule6SoCStopCharging.Name = "lblSystemSchedule6SoCStopCharging"
        Me.lblSystemSchedule6SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule6SoCStopCharging
        Me.nudSystemSchedule6SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule6SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule6SoCStopCharging.Location = New System.Drawing.Point(216, 123)
        Me.nudSystemSchedule6SoCStopCharging.Name = "nudSystemSchedule6SoCStopCharging"
        Me.nudSystemSchedule6SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6SoCStopCharging.TabIndex = 13
        'gbExportOnDemandSysSched6
        Me.gbExportOnDemandSysSched6.Controls.Add(Me.lblSystemSchedule6ExportOnDemandRange)
        Me.gbExportOnDemandSysSched6.Controls.Add(Me.cbSystemSchedule6ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched6.Controls.Add(Me.lblSystemSchedule6ExportOnDemand)
        Me.gbExportOnDemandSysSched6.Controls.Add(Me.nudSystemSchedule6ExportOnDemand)
        Me.gbExportOnDemandSysSched6.Location = New System.Drawing.Point(3, 402)
        Me.gbExportOnDemandSysSched6.Name = "gbExportOnDemandSysSched6"
        Me.gbExportOnDemandSysSched6.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched6.TabIndex = 5
        Me.gbExportOnDemandSysSched6.Text = "Export On Demand"
        'lblSystemSchedule6ExportOnDemandRange
        Me.lblSystemSchedule6ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule6ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule6ExportOnDemandRange.Name = "lblSystemSchedule6ExportOnDemandRange"
        Me.lblSystemSchedule6ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule6ExportOnDemandUnits
        Me.cbSystemSchedule6ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule6ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule6ExportOnDemandUnits.Name = "cbSystemSchedule6ExportOnDemandUnits"
        Me.cbSystemSchedule6ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6ExportOnDemandUnits.TabIndex = 1
        'lblSystemSchedule6ExportOnDemand
        Me.lblSystemSchedule6ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule6ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6ExportOnDemand.Name = "lblSystemSchedule6ExportOnDemand"
        Me.lblSystemSchedule6ExportOnDemand.Text = "Export On Demand"
        'nudSystemSchedule6ExportOnDemand
        Me.nudSystemSchedule6ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule6ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule6ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule6ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule6ExportOnDemand.Name = "nudSystemSchedule6ExportOnDemand"
        Me.nudSystemSchedule6ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6ExportOnDemand.TabIndex = 3
        'gbSpProPowerControlSysSched6
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.cbSystemSchedule6InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.cbSystemSchedule6InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.cbSystemSchedule6InverterLockout)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6InverterLockout)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.nudSystemSchedule6InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.nudSystemSchedule6InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.lblSystemSchedule6MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched6.Controls.Add(Me.nudSystemSchedule6MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched6.Location = New System.Drawing.Point(429, 402)
        Me.gbSpProPowerControlSysSched6.Name = "gbSpProPowerControlSysSched6"
        Me.gbSpProPowerControlSysSched6.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched6.TabIndex = 6
        Me.gbSpProPowerControlSysSched6.Text = "Inverter Power Control"
        'lblSystemSchedule6InvDcSupportCapacityRange
        Me.lblSystemSchedule6InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule6InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 24)
        Me.lblSystemSchedule6InvDcSupportCapacityRange.Name = "lblSystemSchedule6InvDcSupportCapacityRange"
        Me.lblSystemSchedule6InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule6InvDcSupportCapacityUnits
        Me.cbSystemSchedule6InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule6InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 20)
        Me.cbSystemSchedule6InvDcSupportCapacityUnits.Name = "cbSystemSchedule6InvDcSupportCapacityUnits"
        Me.cbSystemSchedule6InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6InvDcSupportCapacityUnits.TabIndex = 1
        'lblSystemSchedule6InvDcChargeCapacityRange
        Me.lblSystemSchedule6InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule6InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 50)
        Me.lblSystemSchedule6InvDcChargeCapacityRange.Name = "lblSystemSchedule6InvDcChargeCapacityRange"
        Me.lblSystemSchedule6InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule6InvDcChargeCapacityUnits
        Me.cbSystemSchedule6InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule6InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 46)
        Me.cbSystemSchedule6InvDcChargeCapacityUnits.Name = "cbSystemSchedule6InvDcChargeCapacityUnits"
        Me.cbSystemSchedule6InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6InvDcChargeCapacityUnits.TabIndex = 3
        'cbSystemSchedule6InverterLockout
        Me.cbSystemSchedule6InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule6InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule6InverterLockout.Location = New System.Drawing.Point(170, 72)
        Me.cbSystemSchedule6InverterLockout.Name = "cbSystemSchedule6InverterLockout"
        Me.cbSystemSchedule6InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule6InverterLockout.TabIndex = 4
        'lblSystemSchedule6InverterLockout
        Me.lblSystemSchedule6InverterLockout.AutoSize = True
        Me.lblSystemSchedule6InverterLockout.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule6InverterLockout.Name = "lblSystemSchedule6InverterLockout"
        Me.lblSystemSchedule6InverterLockout.Text = "Inverter Lockout"
        'lblSystemSchedule6InvDcChargeCapacity
        Me.lblSystemSchedule6InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule6InvDcChargeCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule6InvDcChargeCapacity.Name = "lblSystemSchedule6InvDcChargeCapacity"
        Me.lblSystemSchedule6InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'nudSystemSchedule6InvDcChargeCapacity
        Me.nudSystemSchedule6InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule6InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule6InvDcChargeCapacity.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule6InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule6InvDcChargeCapacity.Name = "nudSystemSchedule6InvDcChargeCapacity"
        Me.nudSystemSchedule6InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6InvDcChargeCapacity.TabIndex = 7
        'lblSystemSchedule6InvDcSupportCapacity
        Me.lblSystemSchedule6InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule6InvDcSupportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule6InvDcSupportCapacity.Name = "lblSystemSchedule6InvDcSupportCapacity"
        Me.lblSystemSchedule6InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'nudSystemSchedule6InvDcSupportCapacity
        Me.nudSystemSchedule6InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule6InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule6InvDcSupportCapacity.Location = New System.Drawing.Point(170, 20)
        Me.nudSystemSchedule6InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule6InvDcSupportCapacity.Name = "nudSystemSchedule6InvDcSupportCapacity"
        Me.nudSystemSchedule6InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6InvDcSupportCapacity.TabIndex = 9
        'lblSystemSchedule6MinSoCToSupportLoadRange
        Me.lblSystemSchedule6MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule6MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 101)
        Me.lblSystemSchedule6MinSoCToSupportLoadRange.Name = "lblSystemSchedule6MinSoCToSupportLoadRange"
        Me.lblSystemSchedule6MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule6MinSoCToSupportLoad
        Me.lblSystemSchedule6MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule6MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule6MinSoCToSupportLoad.Name = "lblSystemSchedule6MinSoCToSupportLoad"
        Me.lblSystemSchedule6MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'nudSystemSchedule6MinSoCToSupportLoad
        Me.nudSystemSchedule6MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule6MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule6MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 98)
        Me.nudSystemSchedule6MinSoCToSupportLoad.Name = "nudSystemSchedule6MinSoCToSupportLoad"
        Me.nudSystemSchedule6MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule6MinSoCToSupportLoad.TabIndex = 12
        'gbMovePrioritySysSched6
        Me.gbMovePrioritySysSched6.Controls.Add(Me.lblMovePrioritySysSched6)
        Me.gbMovePrioritySysSched6.Controls.Add(Me.btnSysSched6MoveHigher)
        Me.gbMovePrioritySysSched6.Controls.Add(Me.btnSysSched6MoveLower)
        Me.gbMovePrioritySysSched6.Location = New System.Drawing.Point(3, 457)
        Me.gbMovePrioritySysSched6.Name = "gbMovePrioritySysSched6"
        Me.gbMovePrioritySysSched6.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched6.TabIndex = 7
        Me.gbMovePrioritySysSched6.Text = "Move Priority"
        'lblMovePrioritySysSched6
        Me.lblMovePrioritySysSched6.AutoSize = True
        Me.lblMovePrioritySysSched6.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched6.Name = "lblMovePrioritySysSched6"
        Me.lblMovePrioritySysSched6.Text = "Priority"
        'btnSysSched6MoveHigher
        Me.btnSysSched6MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched6MoveHigher.Name = "btnSysSched6MoveHigher"
        Me.btnSysSched6MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched6MoveHigher.TabIndex = 1
        Me.btnSysSched6MoveHigher.Text = "Move Higher"
        'btnSysSched6MoveLower
        Me.btnSysSched6MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched6MoveLower.Name = "btnSysSched6MoveLower"
        Me.btnSysSched6MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched6MoveLower.TabIndex = 2
        Me.btnSysSched6MoveLower.Text = "Move Lower"
        Me.gbMovePrioritySysSched6.ResumeLayout(False)
        Me.gbMovePrioritySysSched6.PerformLayout()
        Me.gbSpProPowerControlSysSched6.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched6.PerformLayout()
        Me.gbExportOnDemandSysSched6.ResumeLayout(False)
        Me.gbExportOnDemandSysSched6.PerformLayout()
        Me.gbChargingOverrideSysSched6.ResumeLayout(False)
        Me.gbChargingOverrideSysSched6.PerformLayout()
        Me.gbChargingControlSysSched6.ResumeLayout(False)
        Me.gbChargingControlSysSched6.PerformLayout()
        Me.gbACSourcePowerControlSysSched6.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched6.PerformLayout()
        Me.gbDigitalOutputSysSched6.ResumeLayout(False)
        Me.gbDigitalOutputSysSched6.PerformLayout()
        Me.gbDigitalControlSysSched6.ResumeLayout(False)
        Me.gbDigitalControlSysSched6.PerformLayout()
        Me.gbDateControlSysSched6.ResumeLayout(False)
        Me.gbDateControlSysSched6.PerformLayout()
        Me.gbActivationSysSched6.ResumeLayout(False)
        Me.gbActivationSysSched6.PerformLayout()
        Me.PanelSysSched6.ResumeLayout(False)
        Me.PanelSysSched6.PerformLayout()
        Me.tabSysSched6.ResumeLayout(False)
        Me.tabSysSched6.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched7 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched7()
        Me.PanelSysSched7 = New System.Windows.Forms.Panel()
        Me.gbExportOnDemandSysSched7 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule7ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7ExportOnDemand = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingControlSysSched7 = New System.Windows.Forms.GroupBox()
        Me.cbSystemSchedule7ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7ChargerLockout = New System.Windows.Forms.Label()
        Me.gbSpProPowerControlSysSched7 = New System.Windows.Forms.GroupBox()
        Me.cbSystemSchedule7InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7InverterLockout = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched7 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule7AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7AcExportCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7AcInputCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule7AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.gbDigitalOutputSysSched7 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule7DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.gbActivationSysSched7 = New System.Windows.Forms.GroupBox()
        Me.gbDigitalControlSysSched7 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule7DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule7Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule7StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule7StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule7Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbDateControlSysSched7 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule7StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule7StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule7StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7StartDate = New System.Windows.Forms.Label()
        Me.gbChargingOverrideSysSched7 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.nudSystemSchedule7SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule7SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7SoCStartCharging = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule7ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule7ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.gbMovePrioritySysSched7 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched7 = New System.Windows.Forms.Label()
        Me.btnSysSched7MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched7MoveLower = New System.Windows.Forms.Button()
        Me.tabSysSched7.SuspendLayout()
        Me.PanelSysSched7.SuspendLayout()
        Me.gbExportOnDemandSysSched7.SuspendLayout()
        Me.gbChargingControlSysSched7.SuspendLayout()
        Me.gbSpProPowerControlSysSched7.SuspendLayout()
        Me.gbACSourcePowerControlSysSched7.SuspendLayout()
        Me.gbDigitalOutputSysSched7.SuspendLayout()
        Me.gbActivationSysSched7.SuspendLayout()
        Me.gbDigitalControlSysSched7.SuspendLayout()
        Me.gbDateControlSysSched7.SuspendLayout()
        Me.gbChargingOverrideSysSched7.SuspendLayout()
        Me.gbMovePrioritySysSched7.SuspendLayout()
        'tabSysSched7
        Me.tabSysSched7.Controls.Add(Me.PanelSysSched7)
        Me.tabSysSched7.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched7.Name = "tabSysSched7"
        Me.tabSysSched7.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched7.Text = "Schedule 7"
        'PanelSysSched7
        Me.PanelSysSched7.AutoScroll = True
        Me.PanelSysSched7.Controls.Add(Me.gbExportOnDemandSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbChargingControlSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbSpProPowerControlSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbACSourcePowerControlSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbDigitalOutputSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbActivationSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbChargingOverrideSysSched7)
        Me.PanelSysSched7.Controls.Add(Me.gbMovePrioritySysSched7)
        Me.PanelSysSched7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched7.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched7.Name = "PanelSysSched7"
        Me.PanelSysSched7.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched7.TabIndex = 0
        'gbExportOnDemandSysSched7
        Me.gbExportOnDemandSysSched7.Controls.Add(Me.lblSystemSchedule7ExportOnDemandRange)
        Me.gbExportOnDemandSysSched7.Controls.Add(Me.nudSystemSchedule7ExportOnDemand)
        Me.gbExportOnDemandSysSched7.Controls.Add(Me.lblSystemSchedule7ExportOnDemand)
        Me.gbExportOnDemandSysSched7.Controls.Add(Me.cbSystemSchedule7ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched7.Location = New System.Drawing.Point(3, 3)
        Me.gbExportOnDemandSysSched7.Name = "gbExportOnDemandSysSched7"
        Me.gbExportOnDemandSysSched7.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched7.TabIndex = 0
        Me.gbExportOnDemandSysSched7.Text = "Export On Demand"
        'lblSystemSchedule7ExportOnDemandRange
        Me.lblSystemSchedule7ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule7ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule7ExportOnDemandRange.Name = "lblSystemSchedule7ExportOnDemandRange"
        Me.lblSystemSchedule7ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule7ExportOnDemand
        Me.nudSystemSchedule7ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule7ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule7ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule7ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule7ExportOnDemand.Name = "nudSystemSchedule7ExportOnDemand"
        Me.nudSystemSchedule7ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7ExportOnDemand.TabIndex = 1
        'lblSystemSchedule7ExportOnDemand
        Me.lblSystemSchedule7ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule7ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7ExportOnDemand.Name = "lblSystemSchedule7ExportOnDemand"
        Me.lblSystemSchedule7ExportOnDemand.Text = "Export On Demand"
        'cbSystemSchedule7ExportOnDemandUnits
        Me.cbSystemSchedule7ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule7ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule7ExportOnDemandUnits.Name = "cbSystemSchedule7ExportOnDemandUnits"
        Me.cbSystemSchedule7ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7ExportOnDemandUnits.TabIndex = 3
        'gbChargingControlSysSched7
        Me.gbChargingControlSysSched7.Controls.Add(Me.cbSystemSchedule7ChargerLockout)
        Me.gbChargingControlSysSched7.Controls.Add(Me.lblSystemSchedule7ChargerLockout)
        Me.gbChargingControlSysSched7.Location = New System.Drawing.Point(429, 3)
        Me.gbChargingControlSysSched7.Name = "gbChargingControlSysSched7"
        Me.gbChargingControlSysSched7.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched7.TabIndex = 1
        Me.gbChargingControlSysSched7.Text = "Charging Control"
        'cbSystemSchedule7ChargerLockout
        Me.cbSystemSchedule7ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule7ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule7ChargerLockout.Name = "cbSystemSchedule7ChargerLockout"
        Me.cbSystemSchedule7ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule7ChargerLockout.TabIndex = 0
        'lblSystemSchedule7ChargerLockout
        Me.lblSystemSchedule7ChargerLockout.AutoSize = True
        Me.lblSystemSchedule7ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7ChargerLockout.Name = "lblSystemSchedule7ChargerLockout"
        Me.lblSystemSchedule7ChargerLockout.Text = "Charger Lockout"
        'gbSpProPowerControlSysSched7
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.cbSystemSchedule7InverterLockout)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7InverterLockout)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.nudSystemSchedule7MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.nudSystemSchedule7InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.cbSystemSchedule7InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.nudSystemSchedule7InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched7.Controls.Add(Me.cbSystemSchedule7InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched7.Location = New System.Drawing.Point(3, 58)
        Me.gbSpProPowerControlSysSched7.Name = "gbSpProPowerControlSysSched7"
        Me.gbSpProPowerControlSysSched7.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched7.TabIndex = 2
        Me.gbSpProPowerControlSysSched7.Text = "Inverter Power Control"
        'cbSystemSchedule7InverterLockout
        Me.cbSystemSchedule7InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule7InverterLockout.Location = New System.Drawing.Point(170, 20)
        Me.cbSystemSchedule7InverterLockout.Name = "cbSystemSchedule7InverterLockout"
        Me.cbSystemSchedule7InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7InverterLockout.TabIndex = 0
        'lblSystemSchedule7InverterLockout
        Me.lblSystemSchedule7InverterLockout.AutoSize = True
        Me.lblSystemSchedule7InverterLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7InverterLockout.Name = "lblSystemSchedule7InverterLockout"
        Me.lblSystemSchedule7InverterLockout.Text = "Inverter Lockout"
        'nudSystemSchedule7MinSoCToSupportLoad
        Me.nudSystemSchedule7MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule7MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule7MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule7MinSoCToSupportLoad.Name = "nudSystemSchedule7MinSoCToSupportLoad"
        Me.nudSystemSchedule7MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7MinSoCToSupportLoad.TabIndex = 2
        'lblSystemSchedule7MinSoCToSupportLoadRange
        Me.lblSystemSchedule7MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule7MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 49)
        Me.lblSystemSchedule7MinSoCToSupportLoadRange.Name = "lblSystemSchedule7MinSoCToSupportLoadRange"
        Me.lblSystemSchedule7MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule7MinSoCToSupportLoad
        Me.lblSystemSchedule7MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule7MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule7MinSoCToSupportLoad.Name = "lblSystemSchedule7MinSoCToSupportLoad"
        Me.lblSystemSchedule7MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'lblSystemSchedule7InvDcSupportCapacityRange
        Me.lblSystemSchedule7InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule7InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 75)
        Me.lblSystemSchedule7InvDcSupportCapacityRange.Name = "lblSystemSchedule7InvDcSupportCapacityRange"
        Me.lblSystemSchedule7InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule7InvDcSupportCapacity
        Me.nudSystemSchedule7InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule7InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule7InvDcSupportCapacity.Location = New System.Drawing.Point(170, 71)
        Me.nudSystemSchedule7InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule7InvDcSupportCapacity.Name = "nudSystemSchedule7InvDcSupportCapacity"
        Me.nudSystemSchedule7InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7InvDcSupportCapacity.TabIndex = 6
        'lblSystemSchedule7InvDcSupportCapacity
        Me.lblSystemSchedule7InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule7InvDcSupportCapacity.Location = New System.Drawing.Point(8, 75)
        Me.lblSystemSchedule7InvDcSupportCapacity.Name = "lblSystemSchedule7InvDcSupportCapacity"
        Me.lblSystemSchedule7InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'cbSystemSchedule7InvDcSupportCapacityUnits
        Me.cbSystemSchedule7InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule7InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 71)
        Me.cbSystemSchedule7InvDcSupportCapacityUnits.Name = "cbSystemSchedule7InvDcSupportCapacityUnits"
        Me.cbSystemSchedule7InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7InvDcSupportCapacityUnits.TabIndex = 8
        'lblSystemSchedule7InvDcChargeCapacityRange
        Me.lblSystemSchedule7InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule7InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 101)
        Me.lblSystemSchedule7InvDcChargeCapacityRange.Name = "lblSystemSchedule7InvDcChargeCapacityRange"
        Me.lblSystemSchedule7InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule7InvDcChargeCapacity
        Me.nudSystemSchedule7InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule7InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule7InvDcChargeCapacity.Location = New System.Drawing.Point(170, 97)
        Me.nudSystemSchedule7InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule7InvDcChargeCapacity.Name = "nudSystemSchedule7InvDcChargeCapacity"
        Me.nudSystemSchedule7InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7InvDcChargeCapacity.TabIndex = 10
        'lblSystemSchedule7InvDcChargeCapacity
        Me.lblSystemSchedule7InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule7InvDcChargeCapacity.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule7InvDcChargeCapacity.Name = "lblSystemSchedule7InvDcChargeCapacity"
        Me.lblSystemSchedule7InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'cbSystemSchedule7InvDcChargeCapacityUnits
        Me.cbSystemSchedule7InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule7InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 97)
        Me.cbSystemSchedule7InvDcChargeCapacityUnits.Name = "cbSystemSchedule7InvDcChargeCapacityUnits"
        Me.cbSystemSchedule7InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7InvDcChargeCapacityUnits.TabIndex = 12
        'gbACSourcePowerControlSysSched7
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.nudSystemSchedule7AcExportCapacity)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7AcExportCapacity)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.cbSystemSchedule7AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.nudSystemSchedule7AcInputCapacity)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7AcInputCapacity)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.cbSystemSchedule7AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.cbSystemSchedule7AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched7.Controls.Add(Me.lblSystemSchedule7AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched7.Location = New System.Drawing.Point(475, 58)
        Me.gbACSourcePowerControlSysSched7.Name = "gbACSourcePowerControlSysSched7"
        Me.gbACSourcePowerControlSysSched7.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched7.TabIndex = 3
        Me.gbACSourcePowerControlSysSched7.Text = "AC Source Power Control"
        'lblSystemSchedule7AcExportCapacityRange
        Me.lblSystemSchedule7AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule7AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule7AcExportCapacityRange.Name = "lblSystemSchedule7AcExportCapacityRange"
        Me.lblSystemSchedule7AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule7AcExportCapacity
        Me.nudSystemSchedule7AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule7AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule7AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule7AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule7AcExportCapacity.Name = "nudSystemSchedule7AcExportCapacity"
        Me.nudSystemSchedule7AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7AcExportCapacity.TabIndex = 1
        'lblSystemSchedule7AcExportCapacity
        Me.lblSystemSchedule7AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule7AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7AcExportCapacity.Name = "lblSystemSchedule7AcExportCapacity"
        Me.lblSystemSchedule7AcExportCapacity.Text = "AC Export Capacity"
        'cbSystemSchedule7AcExportCapacityUnits
        Me.cbSystemSchedule7AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule7AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule7AcExportCapacityUnits.Name = "cbSystemSchedule7AcExportCapacityUnits"
        Me.cbSystemSchedule7AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7AcExportCapacityUnits.TabIndex = 3
        'lblSystemSchedule7AcInputCapacityRange
        Me.lblSystemSchedule7AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule7AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule7AcInputCapacityRange.Name = "lblSystemSchedule7AcInputCapacityRange"
        Me.lblSystemSchedule7AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule7AcInputCapacity
        Me.nudSystemSchedule7AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule7AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule7AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule7AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule7AcInputCapacity.Name = "nudSystemSchedule7AcInputCapacity"
        Me.nudSystemSchedule7AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7AcInputCapacity.TabIndex = 5
        'lblSystemSchedule7AcInputCapacity
        Me.lblSystemSchedule7AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule7AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule7AcInputCapacity.Name = "lblSystemSchedule7AcInputCapacity"
        Me.lblSystemSchedule7AcInputCapacity.Text = "AC Input Capacity"
        'cbSystemSchedule7AcInputCapacityUnits
        Me.cbSystemSchedule7AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule7AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule7AcInputCapacityUnits.Name = "cbSystemSchedule7AcInputCapacityUnits"
        Me.cbSystemSchedule7AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7AcInputCapacityUnits.TabIndex = 7
        'cbSystemSchedule7AcSourceDisconnect
        Me.cbSystemSchedule7AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule7AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule7AcSourceDisconnect.Name = "cbSystemSchedule7AcSourceDisconnect"
        Me.cbSystemSchedule7AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7AcSourceDisconnect.TabIndex = 8
        'lblSystemSchedule7AcSourceDisconnect
        Me.lblSystemSchedule7AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule7AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule7AcSourceDisconnect.Name = "lblSystemSchedule7AcSourceDisconnect"
        Me.lblSystemSchedule7AcSourceDisconnect.Text = "AC Source Disconnect"
        'gbDigitalOutputSysSched7
        Me.gbDigitalOutputSysSched7.Controls.Add(Me.lblSystemSchedule7DigitalOutput_L4)
        Me.gbDigitalOutputSysSched7.Controls.Add(Me.cbSystemSchedule7DigitalOutput_L4)
        Me.gbDigitalOutputSysSched7.Controls.Add(Me.lblSystemSchedule7DigitalOutput_L3)
        Me.gbDigitalOutputSysSched7.Controls.Add(Me.cbSystemSchedule7DigitalOutput_L3)
        Me.gbDigitalOutputSysSched7.Controls.Add(Me.lblSystemSchedule7DigitalOutput_L2)
        Me.gbDigitalOutputSysSched7.Controls.Add(Me.cbSystemSchedule7DigitalOutput_L2)
        Me.gbDigitalOutputSysSched7.Location = New System.Drawing.Point(475, 165)
        Me.gbDigitalOutputSysSched7.Name = "gbDigitalOutputSysSched7"
        Me.gbDigitalOutputSysSched7.Size = New System.Drawing.Size(330, 101)
        Me.gbDigitalOutputSysSched7.TabIndex = 4
        Me.gbDigitalOutputSysSched7.Text = "Digital Output"
        'lblSystemSchedule7DigitalOutput_L4
        Me.lblSystemSchedule7DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule7DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7DigitalOutput_L4.Name = "lblSystemSchedule7DigitalOutput_L4"
        Me.lblSystemSchedule7DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule7DigitalOutput_L4
        Me.cbSystemSchedule7DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule7DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule7DigitalOutput_L4.Name = "cbSystemSchedule7DigitalOutput_L4"
        Me.cbSystemSchedule7DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule7DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule7DigitalOutput_L3
        Me.lblSystemSchedule7DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule7DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule7DigitalOutput_L3.Name = "lblSystemSchedule7DigitalOutput_L3"
        Me.lblSystemSchedule7DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule7DigitalOutput_L3
        Me.cbSystemSchedule7DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule7DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule7DigitalOutput_L3.Name = "cbSystemSchedule7DigitalOutput_L3"
        Me.cbSystemSchedule7DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule7DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule7DigitalOutput_L2
        Me.lblSystemSchedule7DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule7DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule7DigitalOutput_L2.Name = "lblSystemSchedule7DigitalOutput_L2"
        Me.lblSystemSchedule7DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule7DigitalOutput_L2
        Me.cbSystemSchedule7DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule7DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule7DigitalOutput_L2.Name = "cbSystemSchedule7DigitalOutput_L2"
        Me.cbSystemSchedule7DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule7DigitalOutput_L2.TabIndex = 5
        'gbActivationSysSched7
        Me.gbActivationSysSched7.Controls.Add(Me.gbDigitalControlSysSched7)
        Me.gbActivationSysSched7.Controls.Add(Me.cbSystemSchedule7Day)
        Me.gbActivationSysSched7.Controls.Add(Me.lblSystemSchedule7Day)
        Me.gbActivationSysSched7.Controls.Add(Me.dtpSystemSchedule7StopTime)
        Me.gbActivationSysSched7.Controls.Add(Me.dtpSystemSchedule7StartTime)
        Me.gbActivationSysSched7.Controls.Add(Me.lblSystemSchedule7Enable)
        Me.gbActivationSysSched7.Controls.Add(Me.lblSystemSchedule7StartTimeRange)
        Me.gbActivationSysSched7.Controls.Add(Me.lblSystemSchedule7StopTimeRange)
        Me.gbActivationSysSched7.Controls.Add(Me.lblSystemSchedule7StopTime)
        Me.gbActivationSysSched7.Controls.Add(Me.lblSystemSchedule7StartTime)
        Me.gbActivationSysSched7.Controls.Add(Me.cbSystemSchedule7Enable)
        Me.gbActivationSysSched7.Controls.Add(Me.gbDateControlSysSched7)
        Me.gbActivationSysSched7.Location = New System.Drawing.Point(3, 272)
        Me.gbActivationSysSched7.Name = "gbActivationSysSched7"
        Me.gbActivationSysSched7.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched7.TabIndex = 5
        Me.gbActivationSysSched7.Text = "Activation"
        'gbDigitalControlSysSched7
        Me.gbDigitalControlSysSched7.Controls.Add(Me.lblSystemSchedule7DigitalInputEdge)
        Me.gbDigitalControlSysSched7.Controls.Add(Me.cbSystemSchedule7DigitalInputEdge)
        Me.gbDigitalControlSysSched7.Controls.Add(Me.lblSystemSchedule7DigitalOutput)
        Me.gbDigitalControlSysSched7.Controls.Add(Me.cbSystemSchedule7DigitalOutput)
        Me.gbDigitalControlSysSched7.Controls.Add(Me.lblSystemSchedule7DigitalInput)
        Me.gbDigitalControlSysSched7.Controls.Add(Me.cbSystemSchedule7DigitalInput)
        Me.gbDigitalControlSysSched7.Location = New System.Drawing.Point(263, 20)
        Me.gbDigitalControlSysSched7.Name = "gbDigitalControlSysSched7"
        Me.gbDigitalControlSysSched7.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched7.TabIndex = 0
        Me.gbDigitalControlSysSched7.Text = "Digital Control"
        'lblSystemSchedule7DigitalInputEdge
        Me.lblSystemSchedule7DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule7DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7DigitalInputEdge.Name = "lblSystemSchedule7DigitalInputEdge"
        Me.lblSystemSchedule7DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule7DigitalInputEdge
        Me.cbSystemSchedule7DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule7DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule7DigitalInputEdge.Name = "cbSystemSchedule7DigitalInputEdge"
        Me.cbSystemSchedule7DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule7DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule7DigitalOutput
        Me.lblSystemSchedule7DigitalOutput.AutoSize = True
        Me.lblSystemSchedule7DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule7DigitalOutput.Name = "lblSystemSchedule7DigitalOutput"
        Me.lblSystemSchedule7DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule7DigitalOutput
        Me.cbSystemSchedule7DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule7DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule7DigitalOutput.Name = "cbSystemSchedule7DigitalOutput"
        Me.cbSystemSchedule7DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule7DigitalOutput.TabIndex = 3
        'lblSystemSchedule7DigitalInput
        Me.lblSystemSchedule7DigitalInput.AutoSize = True
        Me.lblSystemSchedule7DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule7DigitalInput.Name = "lblSystemSchedule7DigitalInput"
        Me.lblSystemSchedule7DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule7DigitalInput
        Me.cbSystemSchedule7DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule7DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule7DigitalInput.Name = "cbSystemSchedule7DigitalInput"
        Me.cbSystemSchedule7DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule7DigitalInput.TabIndex = 5
        'cbSystemSchedule7Day
        Me.cbSystemSchedule7Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule7Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule7Day.Name = "cbSystemSchedule7Day"
        Me.cbSystemSchedule7Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule7Day.TabIndex = 1
        'lblSystemSchedule7Day
        Me.lblSystemSchedule7Day.AutoSize = True
        Me.lblSystemSchedule7Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7Day.Name = "lblSystemSchedule7Day"
        Me.lblSystemSchedule7Day.Text = "Day"
        'dtpSystemSchedule7StopTime
        Me.dtpSystemSchedule7StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule7StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule7StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule7StopTime.Name = "dtpSystemSchedule7StopTime"
        Me.dtpSystemSchedule7StopTime.ShowUpDown = True
        Me.dtpSystemSchedule7StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule7StopTime.TabIndex = 3
        'dtpSystemSchedule7StartTime
        Me.dtpSystemSchedule7StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule7StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule7StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule7StartTime.Name = "dtpSystemSchedule7StartTime"
        Me.dtpSystemSchedule7StartTime.ShowUpDown = True
        Me.dtpSystemSchedule7StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule7StartTime.TabIndex = 4
        'lblSystemSchedule7Enable
        Me.lblSystemSchedule7Enable.AutoSize = True
        Me.lblSystemSchedule7Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule7Enable.Name = "lblSystemSchedule7Enable"
        Me.lblSystemSchedule7Enable.Text = "Enable"
        'lblSystemSchedule7StartTimeRange
        Me.lblSystemSchedule7StartTimeRange.AutoSize = True
        Me.lblSystemSchedule7StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule7StartTimeRange.Name = "lblSystemSchedule7StartTimeRange"
        Me.lblSystemSchedule7StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule7StopTimeRange
        Me.lblSystemSchedule7StopTimeRange.AutoSize = True
        Me.lblSystemSchedule7StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule7StopTimeRange.Name = "lblSystemSchedule7StopTimeRange"
        Me.lblSystemSchedule7StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule7StopTime
        Me.lblSystemSchedule7StopTime.AutoSize = True
        Me.lblSystemSchedule7StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule7StopTime.Name = "lblSystemSchedule7StopTime"
        Me.lblSystemSchedule7StopTime.Text = "Stop Time"
        'lblSystemSchedule7StartTime
        Me.lblSystemSchedule7StartTime.AutoSize = True
        Me.lblSystemSchedule7StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule7StartTime.Name = "lblSystemSchedule7StartTime"
        Me.lblSystemSchedule7StartTime.Text = "Start Time"
        'cbSystemSchedule7Enable
        Me.cbSystemSchedule7Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule7Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule7Enable.Name = "cbSystemSchedule7Enable"
        Me.cbSystemSchedule7Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7Enable.TabIndex = 10
        'gbDateControlSysSched7
        Me.gbDateControlSysSched7.Controls.Add(Me.dtpSystemSchedule7StopDate)
        Me.gbDateControlSysSched7.Controls.Add(Me.dtpSystemSchedule7StartDate)
        Me.gbDateControlSysSched7.Controls.Add(Me.lblSystemSchedule7StartDateRange)
        Me.gbDateControlSysSched7.Controls.Add(Me.lblSystemSchedule7StopDateRange)
        Me.gbDateControlSysSched7.Controls.Add(Me.lblSystemSchedule7StopDate)
        Me.gbDateControlSysSched7.Controls.Add(Me.lblSystemSchedule7StartDate)
        Me.gbDateControlSysSched7.Location = New System.Drawing.Point(599, 20)
        Me.gbDateControlSysSched7.Name = "gbDateControlSysSched7"
        Me.gbDateControlSysSched7.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched7.TabIndex = 11
        Me.gbDateControlSysSched7.Text = "Date Control"
        'dtpSystemSchedule7StopDate
        Me.dtpSystemSchedule7StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule7StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule7StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule7StopDate.Name = "dtpSystemSchedule7StopDate"
        Me.dtpSystemSchedule7StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule7StopDate.TabIndex = 0
        'dtpSystemSchedule7StartDate
        Me.dtpSystemSchedule7StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule7StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule7StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule7StartDate.Name = "dtpSystemSchedule7StartDate"
        Me.dtpSystemSchedule7StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule7StartDate.TabIndex = 1
        'lblSystemSchedule7StartDateRange
        Me.lblSystemSchedule7StartDateRange.AutoSize = True
        Me.lblSystemSchedule7StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule7StartDateRange.Name = "lblSystemSchedule7StartDateRange"
        'lblSystemSchedule7StopDateRange
        Me.lblSystemSchedule7StopDateRange.AutoSize = True
        Me.lblSystemSchedule7StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule7StopDateRange.Name = "lblSystemSchedule7StopDateRange"
        'lblSystemSchedule7StopDate
        Me.lblSystemSchedule7StopDate.AutoSize = True
        Me.lblSystemSchedule7StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule7StopDate.Name = "lblSystemSchedule7StopDate"
        Me.lblSystemSchedule7StopDate.Text = "Stop Date"
        'lblSystemSchedule7StartDate
        Me.lblSystemSchedule7StartDate.AutoSize = True
        Me.lblSystemSchedule7StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule7StartDate.Name = "lblSystemSchedule7StartDate"
        Me.lblSystemSchedule7StartDate.Text = "Start Date"
        'gbChargingOverrideSysSched7
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.nudSystemSchedule7SoCStopCharging)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7SoCStopChargingRange)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7SoCStopCharging)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.nudSystemSchedule7SoCStartCharging)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7SoCStartChargingRange)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7SoCStartCharging)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.cbSystemSchedule7ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.cbSystemSchedule7ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.lblSystemSchedule7InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched7.Controls.Add(Me.nudSystemSchedule7InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched7.Location = New System.Drawing.Point(3, 407)
        Me.gbChargingOverrideSysSched7.Name = "gbChargingOverrideSysSched7"
        Me.gbChargingOverrideSysSched7.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched7.TabIndex = 6
        Me.gbChargingOverrideSysSched7.Text = "Charging Override"
        'lblSystemSchedule7InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule7InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule7InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule7InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'nudSystemSchedule7SoCStopCharging
        Me.nudSystemSchedule7SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule7SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule7SoCStopCharging.Location = New System.Drawing.Point(216, 46)
        Me.nudSystemSchedule7SoCStopCharging.Name = "nudSystemSchedule7SoCStopCharging"
        Me.nudSystemSchedule7SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7SoCStopCharging.TabIndex = 2
        'lblSystemSchedule7SoCStopChargingRange
        Me.lblSystemSchedule7SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule7SoCStopChargingRange.Location = New System.Drawing.Point(297, 49)
        Me.lblSystemSchedule7SoCStopChargingRange.Name = "lblSystemSchedule7SoCStopChargingRange"
        Me.lblSystemSchedule7SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule7SoCStopCharging
        Me.lblSystemSchedule7SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule7SoCStopCharging.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule7SoCStopCharging.Name = "lblSystemSchedule7SoCStopCharging"
        Me.lblSystemSchedule7SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule7SoCStartCharging
        Me.nudSystemSchedule7SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule7SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule7SoCStartCharging.Location = New System.Drawing.Point(216, 71)
        Me.nudSystemSchedule7SoCStartCharging.Name = "nudSystemSchedule7SoCStartCharging"
        Me.nudSystemSchedule7SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7SoCStartCharging.TabIndex = 5
        'lblSystemSchedule7SoCStartChargingRange
        Me.lblSystemSchedule7SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule7SoCStartChargingRange.Location = New System.Drawing.Point(297, 74)
        Me.lblSystemSchedule7SoCStartChargingRange.Name = "lblSystemSchedule7SoCStartChargingRange"
        Me.lblSystemSchedule7SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule7SoCStartCharging
        Me.lblSystemSchedule7SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule7SoCStartCharging.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule7SoCStartCharging.Name = "lblSystemSchedule7SoCStartCharging"
        Me.lblSystemSchedule7SoCStartCharging.Text = "SoC Start Charging"
        'cbSystemSchedule7ChargerLockoutViaSoC
        Me.cbSystemSchedule7ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule7ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 96)
        Me.cbSystemSchedule7ChargerLockoutViaSoC.Name = "cbSystemSchedule7ChargerLockoutViaSoC"
        Me.cbSystemSchedule7ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule7ChargerLockoutViaSoC.TabIndex = 8
        'lblSystemSchedule7ChargerLockoutViaSoC
        Me.lblSystemSchedule7ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule7ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule7ChargerLockoutViaSoC.Name = "lblSystemSchedule7ChargerLockoutViaSoC"
        Me.lblSystemSchedule7ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule7ChargeOverrideACSource
        Me.cbSystemSchedule7ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule7ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule7ChargeOverrideACSource.Location = New System.Drawing.Point(216, 122)
        Me.cbSystemSchedule7ChargeOverrideACSource.Name = "cbSystemSchedule7ChargeOverrideACSource"
        Me.cbSystemSchedule7ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule7ChargeOverrideACSource.TabIndex = 10
        'lblSystemSchedule7ChargeOverrideACSource
        Me.lblSystemSchedule7ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule7ChargeOverrideACSource.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule7ChargeOverrideACSource.Name = "lblSystemSchedule7ChargeOverrideACSource"
        Me.lblSystemSchedule7ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule7InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule7InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule7InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule7InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule7InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule7InvDcChargeCapacityViaSoC.TabIndex = 13
        'gbMovePrioritySysSched7
        Me.gbMovePrioritySysSched7.Controls.Add(Me.lblMovePrioritySysSched7)
        Me.gbMovePrioritySysSched7.Controls.Add(Me.btnSysSched7MoveHigher)
        Me.gbMovePrioritySysSched7.Controls.Add(Me.btnSysSched7MoveLower)
        Me.gbMovePrioritySysSched7.Location = New System.Drawing.Point(812, 165)
        Me.gbMovePrioritySysSched7.Name = "gbMovePrioritySysSched7"
        Me.gbMovePrioritySysSched7.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched7.TabIndex = 7
        Me.gbMovePrioritySysSched7.Text = "Move Priority"
        'lblMovePrioritySysSched7
        Me.lblMovePrioritySysSched7.AutoSize = True
        Me.lblMovePrioritySysSched7.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched7.Name = "lblMovePrioritySysSched7"
        Me.lblMovePrioritySysSched7.Text = "Priority"
        'btnSysSched7MoveHigher
        Me.btnSysSched7MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched7MoveHigher.Name = "btnSysSched7MoveHigher"
        Me.btnSysSched7MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched7MoveHigher.TabIndex = 1
        Me.btnSysSched7MoveHigher.Text = "Move Higher"
        'btnSysSched7MoveLower
        Me.btnSysSched7MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched7MoveLower.Name = "btnSysSched7MoveLower"
        Me.btnSysSched7MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched7MoveLower.TabIndex = 2
        Me.btnSysSched7MoveLower.Text = "Move Lower"
        Me.gbMovePrioritySysSched7.ResumeLayout(False)
        Me.gbMovePrioritySysSched7.PerformLayout()
        Me.gbChargingOverrideSysSched7.ResumeLayout(False)
        Me.gbChargingOverrideSysSched7.PerformLayout()
        Me.gbDateControlSysSched7.ResumeLayout(False)
        Me.gbDateControlSysSched7.PerformLayout()
        Me.gbDigitalControlSysSched7.ResumeLayout(False)
        Me.gbDigitalControlSysSched7.PerformLayout()
        Me.gbActivationSysSched7.ResumeLayout(False)
        Me.gbActivationSysSched7.PerformLayout()
        Me.gbDigitalOutputSysSched7.ResumeLayout(False)
        Me.gbDigitalOutputSysSched7.PerformLayout()
        Me.gbACSourcePowerControlSysSched7.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched7.PerformLayout()
        Me.gbSpProPowerControlSysSched7.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched7.PerformLayout()
        Me.gbChargingControlSysSched7.ResumeLayout(False)
        Me.gbChargingControlSysSched7.PerformLayout()
        Me.gbExportOnDemandSysSched7.ResumeLayout(False)
        Me.gbExportOnDemandSysSched7.PerformLayout()
        Me.PanelSysSched7.ResumeLayout(False)
        Me.PanelSysSched7.PerformLayout()
        Me.tabSysSched7.ResumeLayout(False)
        Me.tabSysSched7.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabSysSched8 page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSysSched8()
        Me.PanelSysSched8 = New System.Windows.Forms.Panel()
        Me.gbExportOnDemandSysSched8 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule8ExportOnDemandRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8ExportOnDemand = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8ExportOnDemand = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8ExportOnDemandUnits = New SP_LINK.AntiScrollComboBox()
        Me.gbChargingControlSysSched8 = New System.Windows.Forms.GroupBox()
        Me.cbSystemSchedule8ChargerLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8ChargerLockout = New System.Windows.Forms.Label()
        Me.gbSpProPowerControlSysSched8 = New System.Windows.Forms.GroupBox()
        Me.cbSystemSchedule8InverterLockout = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8InverterLockout = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8MinSoCToSupportLoad = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8MinSoCToSupportLoadRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8MinSoCToSupportLoad = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8InvDcSupportCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8InvDcSupportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8InvDcSupportCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8InvDcSupportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8InvDcChargeCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8InvDcChargeCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8InvDcChargeCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8InvDcChargeCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.gbACSourcePowerControlSysSched8 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule8AcExportCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8AcExportCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8AcExportCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8AcExportCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8AcInputCapacityRange = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8AcInputCapacity = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8AcInputCapacity = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8AcInputCapacityUnits = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule8AcSourceDisconnect = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8AcSourceDisconnect = New System.Windows.Forms.Label()
        Me.gbDigitalOutputSysSched8 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule8DigitalOutput_L4 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8DigitalOutput_L4 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8DigitalOutput_L3 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8DigitalOutput_L3 = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8DigitalOutput_L2 = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8DigitalOutput_L2 = New SP_LINK.AntiScrollComboBox()
        Me.lblMpptSSNotice = New System.Windows.Forms.Label()
        Me.gbActivationSysSched8 = New System.Windows.Forms.GroupBox()
        Me.gbDigitalControlSysSched8 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule8DigitalInputEdge = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8DigitalInputEdge = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8DigitalOutput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8DigitalOutput = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8DigitalInput = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8DigitalInput = New SP_LINK.AntiScrollComboBox()
        Me.cbSystemSchedule8Day = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8Day = New System.Windows.Forms.Label()
        Me.dtpSystemSchedule8StopTime = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule8StartTime = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule8Enable = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StartTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StopTimeRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StopTime = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StartTime = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8Enable = New SP_LINK.AntiScrollComboBox()
        Me.gbDateControlSysSched8 = New System.Windows.Forms.GroupBox()
        Me.dtpSystemSchedule8StopDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpSystemSchedule8StartDate = New System.Windows.Forms.DateTimePicker()
        Me.lblSystemSchedule8StartDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StopDateRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StopDate = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8StartDate = New System.Windows.Forms.Label()
        Me.gbChargingOverrideSysSched8 = New System.Windows.Forms.GroupBox()
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoCRange = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits = New SP_LINK.AntiScrollComboBox()
        Me.nudSystemSchedule8SoCStopCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8SoCStopChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8SoCStopCharging = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8SoCStartCharging = New System.Windows.Forms.NumericUpDown()
        Me.lblSystemSchedule8SoCStartChargingRange = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8SoCStartCharging = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8ChargerLockoutViaSoC = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8ChargerLockoutViaSoC = New System.Windows.Forms.Label()
        Me.cbSystemSchedule8ChargeOverrideACSource = New SP_LINK.AntiScrollComboBox()
        Me.lblSystemSchedule8ChargeOverrideACSource = New System.Windows.Forms.Label()
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoC = New System.Windows.Forms.Label()
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC = New System.Windows.Forms.NumericUpDown()
        Me.gbMovePrioritySysSched8 = New System.Windows.Forms.GroupBox()
        Me.lblMovePrioritySysSched8 = New System.Windows.Forms.Label()
        Me.btnSysSched8MoveHigher = New System.Windows.Forms.Button()
        Me.btnSysSched8MoveLower = New System.Windows.Forms.Button()
        Me.tabSysSched8.SuspendLayout()
        Me.PanelSysSched8.SuspendLayout()
        Me.gbExportOnDemandSysSched8.SuspendLayout()
        Me.gbChargingControlSysSched8.SuspendLayout()
        Me.gbSpProPowerControlSysSched8.SuspendLayout()
        Me.gbACSourcePowerControlSysSched8.SuspendLayout()
        Me.gbDigitalOutputSysSched8.SuspendLayout()
        Me.gbActivationSysSched8.SuspendLayout()
        Me.gbDigitalControlSysSched8.SuspendLayout()
        Me.gbDateControlSysSched8.SuspendLayout()
        Me.gbChargingOverrideSysSched8.SuspendLayout()
        Me.gbMovePrioritySysSched8.SuspendLayout()
        'tabSysSched8
        Me.tabSysSched8.Controls.Add(Me.PanelSysSched8)
        Me.tabSysSched8.Location = New System.Drawing.Point(4, 22)
        Me.tabSysSched8.Name = "tabSysSched8"
        Me.tabSysSched8.Size = New System.Drawing.Size(970, 416)
        Me.tabSysSched8.Text = "Schedule 8"
        'PanelSysSched8
        Me.PanelSysSched8.AutoScroll = True
        Me.PanelSysSched8.Controls.Add(Me.gbExportOnDemandSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbChargingControlSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbSpProPowerControlSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbACSourcePowerControlSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbDigitalOutputSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbActivationSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbChargingOverrideSysSched8)
        Me.PanelSysSched8.Controls.Add(Me.gbMovePrioritySysSched8)
        Me.PanelSysSched8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSysSched8.Location = New System.Drawing.Point(0, 0)
        Me.PanelSysSched8.Name = "PanelSysSched8"
        Me.PanelSysSched8.Size = New System.Drawing.Size(970, 416)
        Me.PanelSysSched8.TabIndex = 0
        'gbExportOnDemandSysSched8
        Me.gbExportOnDemandSysSched8.Controls.Add(Me.lblSystemSchedule8ExportOnDemandRange)
        Me.gbExportOnDemandSysSched8.Controls.Add(Me.nudSystemSchedule8ExportOnDemand)
        Me.gbExportOnDemandSysSched8.Controls.Add(Me.lblSystemSchedule8ExportOnDemand)
        Me.gbExportOnDemandSysSched8.Controls.Add(Me.cbSystemSchedule8ExportOnDemandUnits)
        Me.gbExportOnDemandSysSched8.Location = New System.Drawing.Point(3, 3)
        Me.gbExportOnDemandSysSched8.Name = "gbExportOnDemandSysSched8"
        Me.gbExportOnDemandSysSched8.Size = New System.Drawing.Size(426, 49)
        Me.gbExportOnDemandSysSched8.TabIndex = 0
        Me.gbExportOnDemandSysSched8.Text = "Export On Demand"
        'lblSystemSchedule8ExportOnDemandRange
        Me.lblSystemSchedule8ExportOnDemandRange.AutoSize = True
        Me.lblSystemSchedule8ExportOnDemandRange.Location = New System.Drawing.Point(301, 24)
        Me.lblSystemSchedule8ExportOnDemandRange.Name = "lblSystemSchedule8ExportOnDemandRange"
        Me.lblSystemSchedule8ExportOnDemandRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule8ExportOnDemand
        Me.nudSystemSchedule8ExportOnDemand.DecimalPlaces = 1
        Me.nudSystemSchedule8ExportOnDemand.Increment = 0.1D
        Me.nudSystemSchedule8ExportOnDemand.Location = New System.Drawing.Point(124, 20)
        Me.nudSystemSchedule8ExportOnDemand.Maximum = 1000D
        Me.nudSystemSchedule8ExportOnDemand.Name = "nudSystemSchedule8ExportOnDemand"
        Me.nudSystemSchedule8ExportOnDemand.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8ExportOnDemand.TabIndex = 1
        'lblSystemSchedule8ExportOnDemand
        Me.lblSystemSchedule8ExportOnDemand.AutoSize = True
        Me.lblSystemSchedule8ExportOnDemand.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8ExportOnDemand.Name = "lblSystemSchedule8ExportOnDemand"
        Me.lblSystemSchedule8ExportOnDemand.Text = "Export On Demand"
        'cbSystemSchedule8ExportOnDemandUnits
        Me.cbSystemSchedule8ExportOnDemandUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8ExportOnDemandUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule8ExportOnDemandUnits.Location = New System.Drawing.Point(205, 20)
        Me.cbSystemSchedule8ExportOnDemandUnits.Name = "cbSystemSchedule8ExportOnDemandUnits"
        Me.cbSystemSchedule8ExportOnDemandUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8ExportOnDemandUnits.TabIndex = 3
        'gbChargingControlSysSched8
        Me.gbChargingControlSysSched8.Controls.Add(Me.cbSystemSchedule8ChargerLockout)
        Me.gbChargingControlSysSched8.Controls.Add(Me.lblSystemSchedule8ChargerLockout)
        Me.gbChargingControlSysSched8.Location = New System.Drawing.Point(429, 3)
        Me.gbChargingControlSysSched8.Name = "gbChargingControlSysSched8"
        Me.gbChargingControlSysSched8.Size = New System.Drawing.Size(250, 49)
        Me.gbChargingControlSysSched8.TabIndex = 1
        Me.gbChargingControlSysSched8.Text = "Charging Control"
        'cbSystemSchedule8ChargerLockout
        Me.cbSystemSchedule8ChargerLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8ChargerLockout.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule8ChargerLockout.Location = New System.Drawing.Point(117, 20)
        Me.cbSystemSchedule8ChargerLockout.Name = "cbSystemSchedule8ChargerLockout"
        Me.cbSystemSchedule8ChargerLockout.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule8ChargerLockout.TabIndex = 0
        'lblSystemSchedule8ChargerLockout
        Me.lblSystemSchedule8ChargerLockout.AutoSize = True
        Me.lblSystemSchedule8ChargerLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8ChargerLockout.Name = "lblSystemSchedule8ChargerLockout"
        Me.lblSystemSchedule8ChargerLockout.Text = "Charger Lockout"
        'gbSpProPowerControlSysSched8
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.cbSystemSchedule8InverterLockout)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8InverterLockout)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.nudSystemSchedule8MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8MinSoCToSupportLoadRange)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8MinSoCToSupportLoad)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8InvDcSupportCapacityRange)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.nudSystemSchedule8InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8InvDcSupportCapacity)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.cbSystemSchedule8InvDcSupportCapacityUnits)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8InvDcChargeCapacityRange)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.nudSystemSchedule8InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8InvDcChargeCapacity)
        Me.gbSpProPowerControlSysSched8.Controls.Add(Me.cbSystemSchedule8InvDcChargeCapacityUnits)
        Me.gbSpProPowerControlSysSched8.Location = New System.Drawing.Point(3, 58)
        Me.gbSpProPowerControlSysSched8.Name = "gbSpProPowerControlSysSched8"
        Me.gbSpProPowerControlSysSched8.Size = New System.Drawing.Size(472, 126)
        Me.gbSpProPowerControlSysSched8.TabIndex = 2
        Me.gbSpProPowerControlSysSched8.Text = "Inverter Power Control"
        'cbSystemSchedule8InverterLockout
        Me.cbSystemSchedule8InverterLockout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8InverterLockout.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule8InverterLockout.Location = New System.Drawing.Point(170, 20)
        Me.cbSystemSchedule8InverterLockout.Name = "cbSystemSchedule8InverterLockout"
        Me.cbSystemSchedule8InverterLockout.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8InverterLockout.TabIndex = 0
        'lblSystemSchedule8InverterLockout
        Me.lblSystemSchedule8InverterLockout.AutoSize = True
        Me.lblSystemSchedule8InverterLockout.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8InverterLockout.Name = "lblSystemSchedule8InverterLockout"
        Me.lblSystemSchedule8InverterLockout.Text = "Inverter Lockout"
        'nudSystemSchedule8MinSoCToSupportLoad
        Me.nudSystemSchedule8MinSoCToSupportLoad.DecimalPlaces = 1
        Me.nudSystemSchedule8MinSoCToSupportLoad.Increment = 0.1D
        Me.nudSystemSchedule8MinSoCToSupportLoad.Location = New System.Drawing.Point(170, 46)
        Me.nudSystemSchedule8MinSoCToSupportLoad.Name = "nudSystemSchedule8MinSoCToSupportLoad"
        Me.nudSystemSchedule8MinSoCToSupportLoad.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8MinSoCToSupportLoad.TabIndex = 2
        'lblSystemSchedule8MinSoCToSupportLoadRange
        Me.lblSystemSchedule8MinSoCToSupportLoadRange.AutoSize = True
        Me.lblSystemSchedule8MinSoCToSupportLoadRange.Location = New System.Drawing.Point(251, 49)
        Me.lblSystemSchedule8MinSoCToSupportLoadRange.Name = "lblSystemSchedule8MinSoCToSupportLoadRange"
        Me.lblSystemSchedule8MinSoCToSupportLoadRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule8MinSoCToSupportLoad
        Me.lblSystemSchedule8MinSoCToSupportLoad.AutoSize = True
        Me.lblSystemSchedule8MinSoCToSupportLoad.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule8MinSoCToSupportLoad.Name = "lblSystemSchedule8MinSoCToSupportLoad"
        Me.lblSystemSchedule8MinSoCToSupportLoad.Text = "Min SoC To Support Load"
        'lblSystemSchedule8InvDcSupportCapacityRange
        Me.lblSystemSchedule8InvDcSupportCapacityRange.AutoSize = True
        Me.lblSystemSchedule8InvDcSupportCapacityRange.Location = New System.Drawing.Point(347, 75)
        Me.lblSystemSchedule8InvDcSupportCapacityRange.Name = "lblSystemSchedule8InvDcSupportCapacityRange"
        Me.lblSystemSchedule8InvDcSupportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule8InvDcSupportCapacity
        Me.nudSystemSchedule8InvDcSupportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule8InvDcSupportCapacity.Increment = 0.1D
        Me.nudSystemSchedule8InvDcSupportCapacity.Location = New System.Drawing.Point(170, 71)
        Me.nudSystemSchedule8InvDcSupportCapacity.Maximum = 1000D
        Me.nudSystemSchedule8InvDcSupportCapacity.Name = "nudSystemSchedule8InvDcSupportCapacity"
        Me.nudSystemSchedule8InvDcSupportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8InvDcSupportCapacity.TabIndex = 6
        'lblSystemSchedule8InvDcSupportCapacity
        Me.lblSystemSchedule8InvDcSupportCapacity.AutoSize = True
        Me.lblSystemSchedule8InvDcSupportCapacity.Location = New System.Drawing.Point(8, 75)
        Me.lblSystemSchedule8InvDcSupportCapacity.Name = "lblSystemSchedule8InvDcSupportCapacity"
        Me.lblSystemSchedule8InvDcSupportCapacity.Text = "Inv DC Support Capacity"
        'cbSystemSchedule8InvDcSupportCapacityUnits
        Me.cbSystemSchedule8InvDcSupportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8InvDcSupportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule8InvDcSupportCapacityUnits.Location = New System.Drawing.Point(251, 71)
        Me.cbSystemSchedule8InvDcSupportCapacityUnits.Name = "cbSystemSchedule8InvDcSupportCapacityUnits"
        Me.cbSystemSchedule8InvDcSupportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8InvDcSupportCapacityUnits.TabIndex = 8
        'lblSystemSchedule8InvDcChargeCapacityRange
        Me.lblSystemSchedule8InvDcChargeCapacityRange.AutoSize = True
        Me.lblSystemSchedule8InvDcChargeCapacityRange.Location = New System.Drawing.Point(347, 101)
        Me.lblSystemSchedule8InvDcChargeCapacityRange.Name = "lblSystemSchedule8InvDcChargeCapacityRange"
        Me.lblSystemSchedule8InvDcChargeCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule8InvDcChargeCapacity
        Me.nudSystemSchedule8InvDcChargeCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule8InvDcChargeCapacity.Increment = 0.1D
        Me.nudSystemSchedule8InvDcChargeCapacity.Location = New System.Drawing.Point(170, 97)
        Me.nudSystemSchedule8InvDcChargeCapacity.Maximum = 1000D
        Me.nudSystemSchedule8InvDcChargeCapacity.Name = "nudSystemSchedule8InvDcChargeCapacity"
        Me.nudSystemSchedule8InvDcChargeCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8InvDcChargeCapacity.TabIndex = 10
        'lblSystemSchedule8InvDcChargeCapacity
        Me.lblSystemSchedule8InvDcChargeCapacity.AutoSize = True
        Me.lblSystemSchedule8InvDcChargeCapacity.Location = New System.Drawing.Point(8, 101)
        Me.lblSystemSchedule8InvDcChargeCapacity.Name = "lblSystemSchedule8InvDcChargeCapacity"
        Me.lblSystemSchedule8InvDcChargeCapacity.Text = "Inv DC Charge Capacity"
        'cbSystemSchedule8InvDcChargeCapacityUnits
        Me.cbSystemSchedule8InvDcChargeCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8InvDcChargeCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule8InvDcChargeCapacityUnits.Location = New System.Drawing.Point(251, 97)
        Me.cbSystemSchedule8InvDcChargeCapacityUnits.Name = "cbSystemSchedule8InvDcChargeCapacityUnits"
        Me.cbSystemSchedule8InvDcChargeCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8InvDcChargeCapacityUnits.TabIndex = 12
        'gbACSourcePowerControlSysSched8
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8AcExportCapacityRange)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.nudSystemSchedule8AcExportCapacity)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8AcExportCapacity)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.cbSystemSchedule8AcExportCapacityUnits)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8AcInputCapacityRange)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.nudSystemSchedule8AcInputCapacity)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8AcInputCapacity)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.cbSystemSchedule8AcInputCapacityUnits)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.cbSystemSchedule8AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched8.Controls.Add(Me.lblSystemSchedule8AcSourceDisconnect)
        Me.gbACSourcePowerControlSysSched8.Location = New System.Drawing.Point(475, 58)
        Me.gbACSourcePowerControlSysSched8.Name = "gbACSourcePowerControlSysSched8"
        Me.gbACSourcePowerControlSysSched8.Size = New System.Drawing.Size(452, 101)
        Me.gbACSourcePowerControlSysSched8.TabIndex = 3
        Me.gbACSourcePowerControlSysSched8.Text = "AC Source Power Control"
        'lblSystemSchedule8AcExportCapacityRange
        Me.lblSystemSchedule8AcExportCapacityRange.AutoSize = True
        Me.lblSystemSchedule8AcExportCapacityRange.Location = New System.Drawing.Point(327, 24)
        Me.lblSystemSchedule8AcExportCapacityRange.Name = "lblSystemSchedule8AcExportCapacityRange"
        Me.lblSystemSchedule8AcExportCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule8AcExportCapacity
        Me.nudSystemSchedule8AcExportCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule8AcExportCapacity.Increment = 0.1D
        Me.nudSystemSchedule8AcExportCapacity.Location = New System.Drawing.Point(150, 20)
        Me.nudSystemSchedule8AcExportCapacity.Maximum = 1000D
        Me.nudSystemSchedule8AcExportCapacity.Name = "nudSystemSchedule8AcExportCapacity"
        Me.nudSystemSchedule8AcExportCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8AcExportCapacity.TabIndex = 1
        'lblSystemSchedule8AcExportCapacity
        Me.lblSystemSchedule8AcExportCapacity.AutoSize = True
        Me.lblSystemSchedule8AcExportCapacity.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8AcExportCapacity.Name = "lblSystemSchedule8AcExportCapacity"
        Me.lblSystemSchedule8AcExportCapacity.Text = "AC Export Capacity"
        'cbSystemSchedule8AcExportCapacityUnits
        Me.cbSystemSchedule8AcExportCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8AcExportCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule8AcExportCapacityUnits.Location = New System.Drawing.Point(231, 20)
        Me.cbSystemSchedule8AcExportCapacityUnits.Name = "cbSystemSchedule8AcExportCapacityUnits"
        Me.cbSystemSchedule8AcExportCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8AcExportCapacityUnits.TabIndex = 3
        'lblSystemSchedule8AcInputCapacityRange
        Me.lblSystemSchedule8AcInputCapacityRange.AutoSize = True
        Me.lblSystemSchedule8AcInputCapacityRange.Location = New System.Drawing.Point(327, 50)
        Me.lblSystemSchedule8AcInputCapacityRange.Name = "lblSystemSchedule8AcInputCapacityRange"
        Me.lblSystemSchedule8AcInputCapacityRange.Text = "[0.0 - 1000.0 kW]"
        'nudSystemSchedule8AcInputCapacity
        Me.nudSystemSchedule8AcInputCapacity.DecimalPlaces = 1
        Me.nudSystemSchedule8AcInputCapacity.Increment = 0.1D
        Me.nudSystemSchedule8AcInputCapacity.Location = New System.Drawing.Point(150, 46)
        Me.nudSystemSchedule8AcInputCapacity.Maximum = 1000D
        Me.nudSystemSchedule8AcInputCapacity.Name = "nudSystemSchedule8AcInputCapacity"
        Me.nudSystemSchedule8AcInputCapacity.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8AcInputCapacity.TabIndex = 5
        'lblSystemSchedule8AcInputCapacity
        Me.lblSystemSchedule8AcInputCapacity.AutoSize = True
        Me.lblSystemSchedule8AcInputCapacity.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule8AcInputCapacity.Name = "lblSystemSchedule8AcInputCapacity"
        Me.lblSystemSchedule8AcInputCapacity.Text = "AC Input Capacity"
        'cbSystemSchedule8AcInputCapacityUnits
        Me.cbSystemSchedule8AcInputCapacityUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8AcInputCapacityUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule8AcInputCapacityUnits.Location = New System.Drawing.Point(231, 46)
        Me.cbSystemSchedule8AcInputCapacityUnits.Name = "cbSystemSchedule8AcInputCapacityUnits"
        Me.cbSystemSchedule8AcInputCapacityUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8AcInputCapacityUnits.TabIndex = 7
        'cbSystemSchedule8AcSourceDisconnect
        Me.cbSystemSchedule8AcSourceDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8AcSourceDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule8AcSourceDisconnect.Location = New System.Drawing.Point(150, 72)
        Me.cbSystemSchedule8AcSourceDisconnect.Name = "cbSystemSchedule8AcSourceDisconnect"
        Me.cbSystemSchedule8AcSourceDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8AcSourceDisconnect.TabIndex = 8
        'lblSystemSchedule8AcSourceDisconnect
        Me.lblSystemSchedule8AcSourceDisconnect.AutoSize = True
        Me.lblSystemSchedule8AcSourceDisconnect.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule8AcSourceDisconnect.Name = "lblSystemSchedule8AcSourceDisconnect"
        Me.lblSystemSchedule8AcSourceDisconnect.Text = "AC Source Disconnect"
        'gbDigitalOutputSysSched8
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.lblSystemSchedule8DigitalOutput_L4)
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.cbSystemSchedule8DigitalOutput_L4)
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.lblSystemSchedule8DigitalOutput_L3)
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.cbSystemSchedule8DigitalOutput_L3)
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.lblSystemSchedule8DigitalOutput_L2)
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.cbSystemSchedule8DigitalOutput_L2)
        Me.gbDigitalOutputSysSched8.Controls.Add(Me.lblMpptSSNotice)
        Me.gbDigitalOutputSysSched8.Location = New System.Drawing.Point(475, 165)
        Me.gbDigitalOutputSysSched8.Name = "gbDigitalOutputSysSched8"
        Me.gbDigitalOutputSysSched8.Size = New System.Drawing.Size(330, 119)
        Me.gbDigitalOutputSysSched8.TabIndex = 4
        Me.gbDigitalOutputSysSched8.Text = "Digital Output"
        'lblSystemSchedule8DigitalOutput_L4
        Me.lblSystemSchedule8DigitalOutput_L4.AutoSize = True
        Me.lblSystemSchedule8DigitalOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8DigitalOutput_L4.Name = "lblSystemSchedule8DigitalOutput_L4"
        Me.lblSystemSchedule8DigitalOutput_L4.Text = "Digital Output L4"
        'cbSystemSchedule8DigitalOutput_L4
        Me.cbSystemSchedule8DigitalOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8DigitalOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule8DigitalOutput_L4.Location = New System.Drawing.Point(131, 20)
        Me.cbSystemSchedule8DigitalOutput_L4.Name = "cbSystemSchedule8DigitalOutput_L4"
        Me.cbSystemSchedule8DigitalOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule8DigitalOutput_L4.TabIndex = 1
        'lblSystemSchedule8DigitalOutput_L3
        Me.lblSystemSchedule8DigitalOutput_L3.AutoSize = True
        Me.lblSystemSchedule8DigitalOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule8DigitalOutput_L3.Name = "lblSystemSchedule8DigitalOutput_L3"
        Me.lblSystemSchedule8DigitalOutput_L3.Text = "Digital Output L3"
        'cbSystemSchedule8DigitalOutput_L3
        Me.cbSystemSchedule8DigitalOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8DigitalOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule8DigitalOutput_L3.Location = New System.Drawing.Point(131, 46)
        Me.cbSystemSchedule8DigitalOutput_L3.Name = "cbSystemSchedule8DigitalOutput_L3"
        Me.cbSystemSchedule8DigitalOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule8DigitalOutput_L3.TabIndex = 3
        'lblSystemSchedule8DigitalOutput_L2
        Me.lblSystemSchedule8DigitalOutput_L2.AutoSize = True
        Me.lblSystemSchedule8DigitalOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule8DigitalOutput_L2.Name = "lblSystemSchedule8DigitalOutput_L2"
        Me.lblSystemSchedule8DigitalOutput_L2.Text = "Digital Output L2"
        'cbSystemSchedule8DigitalOutput_L2
        Me.cbSystemSchedule8DigitalOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8DigitalOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule8DigitalOutput_L2.Location = New System.Drawing.Point(131, 72)
        Me.cbSystemSchedule8DigitalOutput_L2.Name = "cbSystemSchedule8DigitalOutput_L2"
        Me.cbSystemSchedule8DigitalOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule8DigitalOutput_L2.TabIndex = 5
        'lblMpptSSNotice
        Me.lblMpptSSNotice.AutoSize = True
        Me.lblMpptSSNotice.Location = New System.Drawing.Point(8, 98)
        Me.lblMpptSSNotice.Name = "lblMpptSSNotice"
        Me.lblMpptSSNotice.Text = "MPPT Notice"
        'gbActivationSysSched8
        Me.gbActivationSysSched8.Controls.Add(Me.gbDigitalControlSysSched8)
        Me.gbActivationSysSched8.Controls.Add(Me.cbSystemSchedule8Day)
        Me.gbActivationSysSched8.Controls.Add(Me.lblSystemSchedule8Day)
        Me.gbActivationSysSched8.Controls.Add(Me.dtpSystemSchedule8StopTime)
        Me.gbActivationSysSched8.Controls.Add(Me.dtpSystemSchedule8StartTime)
        Me.gbActivationSysSched8.Controls.Add(Me.lblSystemSchedule8Enable)
        Me.gbActivationSysSched8.Controls.Add(Me.lblSystemSchedule8StartTimeRange)
        Me.gbActivationSysSched8.Controls.Add(Me.lblSystemSchedule8StopTimeRange)
        Me.gbActivationSysSched8.Controls.Add(Me.lblSystemSchedule8StopTime)
        Me.gbActivationSysSched8.Controls.Add(Me.lblSystemSchedule8StartTime)
        Me.gbActivationSysSched8.Controls.Add(Me.cbSystemSchedule8Enable)
        Me.gbActivationSysSched8.Controls.Add(Me.gbDateControlSysSched8)
        Me.gbActivationSysSched8.Location = New System.Drawing.Point(3, 290)
        Me.gbActivationSysSched8.Name = "gbActivationSysSched8"
        Me.gbActivationSysSched8.Size = New System.Drawing.Size(809, 129)
        Me.gbActivationSysSched8.TabIndex = 5
        Me.gbActivationSysSched8.Text = "Activation"
        'gbDigitalControlSysSched8
        Me.gbDigitalControlSysSched8.Controls.Add(Me.lblSystemSchedule8DigitalInputEdge)
        Me.gbDigitalControlSysSched8.Controls.Add(Me.cbSystemSchedule8DigitalInputEdge)
        Me.gbDigitalControlSysSched8.Controls.Add(Me.lblSystemSchedule8DigitalOutput)
        Me.gbDigitalControlSysSched8.Controls.Add(Me.cbSystemSchedule8DigitalOutput)
        Me.gbDigitalControlSysSched8.Controls.Add(Me.lblSystemSchedule8DigitalInput)
        Me.gbDigitalControlSysSched8.Controls.Add(Me.cbSystemSchedule8DigitalInput)
        Me.gbDigitalControlSysSched8.Location = New System.Drawing.Point(263, 20)
        Me.gbDigitalControlSysSched8.Name = "gbDigitalControlSysSched8"
        Me.gbDigitalControlSysSched8.Size = New System.Drawing.Size(336, 101)
        Me.gbDigitalControlSysSched8.TabIndex = 0
        Me.gbDigitalControlSysSched8.Text = "Digital Control"
        'lblSystemSchedule8DigitalInputEdge
        Me.lblSystemSchedule8DigitalInputEdge.AutoSize = True
        Me.lblSystemSchedule8DigitalInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8DigitalInputEdge.Name = "lblSystemSchedule8DigitalInputEdge"
        Me.lblSystemSchedule8DigitalInputEdge.Text = "Digital Input Edge"
        'cbSystemSchedule8DigitalInputEdge
        Me.cbSystemSchedule8DigitalInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8DigitalInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbSystemSchedule8DigitalInputEdge.Location = New System.Drawing.Point(137, 20)
        Me.cbSystemSchedule8DigitalInputEdge.Name = "cbSystemSchedule8DigitalInputEdge"
        Me.cbSystemSchedule8DigitalInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbSystemSchedule8DigitalInputEdge.TabIndex = 1
        'lblSystemSchedule8DigitalOutput
        Me.lblSystemSchedule8DigitalOutput.AutoSize = True
        Me.lblSystemSchedule8DigitalOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemSchedule8DigitalOutput.Name = "lblSystemSchedule8DigitalOutput"
        Me.lblSystemSchedule8DigitalOutput.Text = "Digital Output"
        'cbSystemSchedule8DigitalOutput
        Me.cbSystemSchedule8DigitalOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8DigitalOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSystemSchedule8DigitalOutput.Location = New System.Drawing.Point(137, 46)
        Me.cbSystemSchedule8DigitalOutput.Name = "cbSystemSchedule8DigitalOutput"
        Me.cbSystemSchedule8DigitalOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSystemSchedule8DigitalOutput.TabIndex = 3
        'lblSystemSchedule8DigitalInput
        Me.lblSystemSchedule8DigitalInput.AutoSize = True
        Me.lblSystemSchedule8DigitalInput.Location = New System.Drawing.Point(8, 76)
        Me.lblSystemSchedule8DigitalInput.Name = "lblSystemSchedule8DigitalInput"
        Me.lblSystemSchedule8DigitalInput.Text = "Digital Input:"
        'cbSystemSchedule8DigitalInput
        Me.cbSystemSchedule8DigitalInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8DigitalInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbSystemSchedule8DigitalInput.Location = New System.Drawing.Point(137, 72)
        Me.cbSystemSchedule8DigitalInput.Name = "cbSystemSchedule8DigitalInput"
        Me.cbSystemSchedule8DigitalInput.Size = New System.Drawing.Size(184, 21)
        Me.cbSystemSchedule8DigitalInput.TabIndex = 5
        'cbSystemSchedule8Day
        Me.cbSystemSchedule8Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbSystemSchedule8Day.Location = New System.Drawing.Point(84, 20)
        Me.cbSystemSchedule8Day.Name = "cbSystemSchedule8Day"
        Me.cbSystemSchedule8Day.Size = New System.Drawing.Size(151, 21)
        Me.cbSystemSchedule8Day.TabIndex = 1
        'lblSystemSchedule8Day
        Me.lblSystemSchedule8Day.AutoSize = True
        Me.lblSystemSchedule8Day.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8Day.Name = "lblSystemSchedule8Day"
        Me.lblSystemSchedule8Day.Text = "Day"
        'dtpSystemSchedule8StopTime
        Me.dtpSystemSchedule8StopTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule8StopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule8StopTime.Location = New System.Drawing.Point(84, 46)
        Me.dtpSystemSchedule8StopTime.Name = "dtpSystemSchedule8StopTime"
        Me.dtpSystemSchedule8StopTime.ShowUpDown = True
        Me.dtpSystemSchedule8StopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule8StopTime.TabIndex = 3
        'dtpSystemSchedule8StartTime
        Me.dtpSystemSchedule8StartTime.CustomFormat = "HH:mm"
        Me.dtpSystemSchedule8StartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule8StartTime.Location = New System.Drawing.Point(84, 71)
        Me.dtpSystemSchedule8StartTime.Name = "dtpSystemSchedule8StartTime"
        Me.dtpSystemSchedule8StartTime.ShowUpDown = True
        Me.dtpSystemSchedule8StartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpSystemSchedule8StartTime.TabIndex = 4
        'lblSystemSchedule8Enable
        Me.lblSystemSchedule8Enable.AutoSize = True
        Me.lblSystemSchedule8Enable.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule8Enable.Name = "lblSystemSchedule8Enable"
        Me.lblSystemSchedule8Enable.Text = "Enable"
        'lblSystemSchedule8StartTimeRange
        Me.lblSystemSchedule8StartTimeRange.AutoSize = True
        Me.lblSystemSchedule8StartTimeRange.Location = New System.Drawing.Point(160, 74)
        Me.lblSystemSchedule8StartTimeRange.Name = "lblSystemSchedule8StartTimeRange"
        Me.lblSystemSchedule8StartTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule8StopTimeRange
        Me.lblSystemSchedule8StopTimeRange.AutoSize = True
        Me.lblSystemSchedule8StopTimeRange.Location = New System.Drawing.Point(160, 49)
        Me.lblSystemSchedule8StopTimeRange.Name = "lblSystemSchedule8StopTimeRange"
        Me.lblSystemSchedule8StopTimeRange.Text = "[00:00 - 23:59]"
        'lblSystemSchedule8StopTime
        Me.lblSystemSchedule8StopTime.AutoSize = True
        Me.lblSystemSchedule8StopTime.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule8StopTime.Name = "lblSystemSchedule8StopTime"
        Me.lblSystemSchedule8StopTime.Text = "Stop Time"
        'lblSystemSchedule8StartTime
        Me.lblSystemSchedule8StartTime.AutoSize = True
        Me.lblSystemSchedule8StartTime.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule8StartTime.Name = "lblSystemSchedule8StartTime"
        Me.lblSystemSchedule8StartTime.Text = "Start Time"
        'cbSystemSchedule8Enable
        Me.cbSystemSchedule8Enable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8Enable.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemSchedule8Enable.Location = New System.Drawing.Point(84, 96)
        Me.cbSystemSchedule8Enable.Name = "cbSystemSchedule8Enable"
        Me.cbSystemSchedule8Enable.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8Enable.TabIndex = 10
        'gbDateControlSysSched8
        Me.gbDateControlSysSched8.Controls.Add(Me.dtpSystemSchedule8StopDate)
        Me.gbDateControlSysSched8.Controls.Add(Me.dtpSystemSchedule8StartDate)
        Me.gbDateControlSysSched8.Controls.Add(Me.lblSystemSchedule8StartDateRange)
        Me.gbDateControlSysSched8.Controls.Add(Me.lblSystemSchedule8StopDateRange)
        Me.gbDateControlSysSched8.Controls.Add(Me.lblSystemSchedule8StopDate)
        Me.gbDateControlSysSched8.Controls.Add(Me.lblSystemSchedule8StartDate)
        Me.gbDateControlSysSched8.Location = New System.Drawing.Point(599, 20)
        Me.gbDateControlSysSched8.Name = "gbDateControlSysSched8"
        Me.gbDateControlSysSched8.Size = New System.Drawing.Size(202, 73)
        Me.gbDateControlSysSched8.TabIndex = 11
        Me.gbDateControlSysSched8.Text = "Date Control"
        'dtpSystemSchedule8StopDate
        Me.dtpSystemSchedule8StopDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule8StopDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule8StopDate.Location = New System.Drawing.Point(84, 20)
        Me.dtpSystemSchedule8StopDate.Name = "dtpSystemSchedule8StopDate"
        Me.dtpSystemSchedule8StopDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule8StopDate.TabIndex = 0
        'dtpSystemSchedule8StartDate
        Me.dtpSystemSchedule8StartDate.CustomFormat = "dd MMMM"
        Me.dtpSystemSchedule8StartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpSystemSchedule8StartDate.Location = New System.Drawing.Point(84, 45)
        Me.dtpSystemSchedule8StartDate.Name = "dtpSystemSchedule8StartDate"
        Me.dtpSystemSchedule8StartDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpSystemSchedule8StartDate.TabIndex = 1
        'lblSystemSchedule8StartDateRange
        Me.lblSystemSchedule8StartDateRange.AutoSize = True
        Me.lblSystemSchedule8StartDateRange.Location = New System.Drawing.Point(190, 48)
        Me.lblSystemSchedule8StartDateRange.Name = "lblSystemSchedule8StartDateRange"
        'lblSystemSchedule8StopDateRange
        Me.lblSystemSchedule8StopDateRange.AutoSize = True
        Me.lblSystemSchedule8StopDateRange.Location = New System.Drawing.Point(190, 23)
        Me.lblSystemSchedule8StopDateRange.Name = "lblSystemSchedule8StopDateRange"
        'lblSystemSchedule8StopDate
        Me.lblSystemSchedule8StopDate.AutoSize = True
        Me.lblSystemSchedule8StopDate.Location = New System.Drawing.Point(8, 23)
        Me.lblSystemSchedule8StopDate.Name = "lblSystemSchedule8StopDate"
        Me.lblSystemSchedule8StopDate.Text = "Stop Date"
        'lblSystemSchedule8StartDate
        Me.lblSystemSchedule8StartDate.AutoSize = True
        Me.lblSystemSchedule8StartDate.Location = New System.Drawing.Point(8, 48)
        Me.lblSystemSchedule8StartDate.Name = "lblSystemSchedule8StartDate"
        Me.lblSystemSchedule8StartDate.Text = "Start Date"
        'gbChargingOverrideSysSched8
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8InvDcChargeCapacityViaSoCRange)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.nudSystemSchedule8SoCStopCharging)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8SoCStopChargingRange)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8SoCStopCharging)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.nudSystemSchedule8SoCStartCharging)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8SoCStartChargingRange)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8SoCStartCharging)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.cbSystemSchedule8ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8ChargerLockoutViaSoC)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.cbSystemSchedule8ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8ChargeOverrideACSource)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.lblSystemSchedule8InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched8.Controls.Add(Me.nudSystemSchedule8InvDcChargeCapacityViaSoC)
        Me.gbChargingOverrideSysSched8.Location = New System.Drawing.Point(3, 425)
        Me.gbChargingOverrideSysSched8.Name = "gbChargingOverrideSysSched8"
        Me.gbChargingOverrideSysSched8.Size = New System.Drawing.Size(518, 151)
        Me.gbChargingOverrideSysSched8.TabIndex = 6
        Me.gbChargingOverrideSysSched8.Text = "Charging Override"
        'lblSystemSchedule8InvDcChargeCapacityViaSoCRange
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoCRange.AutoSize = True
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoCRange.Location = New System.Drawing.Point(393, 24)
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoCRange.Name = "lblSystemSchedule8InvDcChargeCapacityViaSoCRange"
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoCRange.Text = "[0.0 - 1000.0 kW]"
        'cbSystemSchedule8InvDcChargeCapacityViaSoCUnits
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Location = New System.Drawing.Point(297, 20)
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Name = "cbSystemSchedule8InvDcChargeCapacityViaSoCUnits"
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.TabIndex = 1
        'nudSystemSchedule8SoCStopCharging
        Me.nudSystemSchedule8SoCStopCharging.DecimalPlaces = 1
        Me.nudSystemSchedule8SoCStopCharging.Increment = 0.1D
        Me.nudSystemSchedule8SoCStopCharging.Location = New System.Drawing.Point(216, 46)
        Me.nudSystemSchedule8SoCStopCharging.Name = "nudSystemSchedule8SoCStopCharging"
        Me.nudSystemSchedule8SoCStopCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8SoCStopCharging.TabIndex = 2
        'lblSystemSchedule8SoCStopChargingRange
        Me.lblSystemSchedule8SoCStopChargingRange.AutoSize = True
        Me.lblSystemSchedule8SoCStopChargingRange.Location = New System.Drawing.Point(297, 49)
        Me.lblSystemSchedule8SoCStopChargingRange.Name = "lblSystemSchedule8SoCStopChargingRange"
        Me.lblSystemSchedule8SoCStopChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule8SoCStopCharging
        Me.lblSystemSchedule8SoCStopCharging.AutoSize = True
        Me.lblSystemSchedule8SoCStopCharging.Location = New System.Drawing.Point(8, 49)
        Me.lblSystemSchedule8SoCStopCharging.Name = "lblSystemSchedule8SoCStopCharging"
        Me.lblSystemSchedule8SoCStopCharging.Text = "SoC Stop Charging"
        'nudSystemSchedule8SoCStartCharging
        Me.nudSystemSchedule8SoCStartCharging.DecimalPlaces = 1
        Me.nudSystemSchedule8SoCStartCharging.Increment = 0.1D
        Me.nudSystemSchedule8SoCStartCharging.Location = New System.Drawing.Point(216, 71)
        Me.nudSystemSchedule8SoCStartCharging.Name = "nudSystemSchedule8SoCStartCharging"
        Me.nudSystemSchedule8SoCStartCharging.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8SoCStartCharging.TabIndex = 5
        'lblSystemSchedule8SoCStartChargingRange
        Me.lblSystemSchedule8SoCStartChargingRange.AutoSize = True
        Me.lblSystemSchedule8SoCStartChargingRange.Location = New System.Drawing.Point(297, 74)
        Me.lblSystemSchedule8SoCStartChargingRange.Name = "lblSystemSchedule8SoCStartChargingRange"
        Me.lblSystemSchedule8SoCStartChargingRange.Text = "[0.0 - 100.0 %]"
        'lblSystemSchedule8SoCStartCharging
        Me.lblSystemSchedule8SoCStartCharging.AutoSize = True
        Me.lblSystemSchedule8SoCStartCharging.Location = New System.Drawing.Point(8, 74)
        Me.lblSystemSchedule8SoCStartCharging.Name = "lblSystemSchedule8SoCStartCharging"
        Me.lblSystemSchedule8SoCStartCharging.Text = "SoC Start Charging"
        'cbSystemSchedule8ChargerLockoutViaSoC
        Me.cbSystemSchedule8ChargerLockoutViaSoC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8ChargerLockoutViaSoC.Items.AddRange(New Object() {"Charging On", "Renewable Only", "Charging Off"})
        Me.cbSystemSchedule8ChargerLockoutViaSoC.Location = New System.Drawing.Point(216, 96)
        Me.cbSystemSchedule8ChargerLockoutViaSoC.Name = "cbSystemSchedule8ChargerLockoutViaSoC"
        Me.cbSystemSchedule8ChargerLockoutViaSoC.Size = New System.Drawing.Size(125, 21)
        Me.cbSystemSchedule8ChargerLockoutViaSoC.TabIndex = 8
        'lblSystemSchedule8ChargerLockoutViaSoC
        Me.lblSystemSchedule8ChargerLockoutViaSoC.AutoSize = True
        Me.lblSystemSchedule8ChargerLockoutViaSoC.Location = New System.Drawing.Point(8, 100)
        Me.lblSystemSchedule8ChargerLockoutViaSoC.Name = "lblSystemSchedule8ChargerLockoutViaSoC"
        Me.lblSystemSchedule8ChargerLockoutViaSoC.Text = "Charger Lockout Via SoC"
        'cbSystemSchedule8ChargeOverrideACSource
        Me.cbSystemSchedule8ChargeOverrideACSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemSchedule8ChargeOverrideACSource.Items.AddRange(New Object() {"Grid Input Limit", "AC Source Power"})
        Me.cbSystemSchedule8ChargeOverrideACSource.Location = New System.Drawing.Point(216, 122)
        Me.cbSystemSchedule8ChargeOverrideACSource.Name = "cbSystemSchedule8ChargeOverrideACSource"
        Me.cbSystemSchedule8ChargeOverrideACSource.Size = New System.Drawing.Size(138, 21)
        Me.cbSystemSchedule8ChargeOverrideACSource.TabIndex = 10
        'lblSystemSchedule8ChargeOverrideACSource
        Me.lblSystemSchedule8ChargeOverrideACSource.AutoSize = True
        Me.lblSystemSchedule8ChargeOverrideACSource.Location = New System.Drawing.Point(8, 126)
        Me.lblSystemSchedule8ChargeOverrideACSource.Name = "lblSystemSchedule8ChargeOverrideACSource"
        Me.lblSystemSchedule8ChargeOverrideACSource.Text = "Charge Override AC Source"
        'lblSystemSchedule8InvDcChargeCapacityViaSoC
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoC.AutoSize = True
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(8, 24)
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoC.Name = "lblSystemSchedule8InvDcChargeCapacityViaSoC"
        Me.lblSystemSchedule8InvDcChargeCapacityViaSoC.Text = "Inv DC Charge Capacity Via SoC"
        'nudSystemSchedule8InvDcChargeCapacityViaSoC
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.DecimalPlaces = 1
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.Increment = 0.1D
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.Location = New System.Drawing.Point(216, 20)
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.Maximum = 1000D
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.Name = "nudSystemSchedule8InvDcChargeCapacityViaSoC"
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudSystemSchedule8InvDcChargeCapacityViaSoC.TabIndex = 13
        'gbMovePrioritySysSched8
        Me.gbMovePrioritySysSched8.Controls.Add(Me.lblMovePrioritySysSched8)
        Me.gbMovePrioritySysSched8.Controls.Add(Me.btnSysSched8MoveHigher)
        Me.gbMovePrioritySysSched8.Controls.Add(Me.btnSysSched8MoveLower)
        Me.gbMovePrioritySysSched8.Location = New System.Drawing.Point(812, 165)
        Me.gbMovePrioritySysSched8.Name = "gbMovePrioritySysSched8"
        Me.gbMovePrioritySysSched8.Size = New System.Drawing.Size(118, 97)
        Me.gbMovePrioritySysSched8.TabIndex = 7
        Me.gbMovePrioritySysSched8.Text = "Move Priority"
        'lblMovePrioritySysSched8
        Me.lblMovePrioritySysSched8.AutoSize = True
        Me.lblMovePrioritySysSched8.Location = New System.Drawing.Point(8, 20)
        Me.lblMovePrioritySysSched8.Name = "lblMovePrioritySysSched8"
        Me.lblMovePrioritySysSched8.Text = "Priority"
        'btnSysSched8MoveHigher
        Me.btnSysSched8MoveHigher.Location = New System.Drawing.Point(8, 38)
        Me.btnSysSched8MoveHigher.Name = "btnSysSched8MoveHigher"
        Me.btnSysSched8MoveHigher.Size = New System.Drawing.Size(91, 23)
        Me.btnSysSched8MoveHigher.TabIndex = 1
        Me.btnSysSched8MoveHigher.Text = "Move Higher"
        'btnSysSched8MoveLower
        Me.btnSysSched8MoveLower.Location = New System.Drawing.Point(8, 66)
        Me.btnSysSched8MoveLower.Name = "btnSysSched8MoveLower"
        Me.btnSysSched8MoveLower.Size = New System.Drawing.Size(84, 23)
        Me.btnSysSched8MoveLower.TabIndex = 2
        Me.btnSysSched8MoveLower.Text = "Move Lower"
        Me.gbMovePrioritySysSched8.ResumeLayout(False)
        Me.gbMovePrioritySysSched8.PerformLayout()
        Me.gbChargingOverrideSysSched8.ResumeLayout(False)
        Me.gbChargingOverrideSysSched8.PerformLayout()
        Me.gbDateControlSysSched8.ResumeLayout(False)
        Me.gbDateControlSysSched8.PerformLayout()
        Me.gbDigitalControlSysSched8.ResumeLayout(False)
        Me.gbDigitalControlSysSched8.PerformLayout()
        Me.gbActivationSysSched8.ResumeLayout(False)
        Me.gbActivationSysSched8.PerformLayout()
        Me.gbDigitalOutputSysSched8.ResumeLayout(False)
        Me.gbDigitalOutputSysSched8.PerformLayout()
        Me.gbACSourcePowerControlSysSched8.ResumeLayout(False)
        Me.gbACSourcePowerControlSysSched8.PerformLayout()
        Me.gbSpProPowerControlSysSched8.ResumeLayout(False)
        Me.gbSpProPowerControlSysSched8.PerformLayout()
        Me.gbChargingControlSysSched8.ResumeLayout(False)
        Me.gbChargingControlSysSched8.PerformLayout()
        Me.gbExportOnDemandSysSched8.ResumeLayout(False)
        Me.gbExportOnDemandSysSched8.PerformLayout()
        Me.PanelSysSched8.ResumeLayout(False)
        Me.PanelSysSched8.PerformLayout()
        Me.tabSysSched8.ResumeLayout(False)
        Me.tabSysSched8.PerformLayout()
    End Sub
End Class
