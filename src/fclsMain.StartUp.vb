Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Start-up"

    ''' <summary>
    ''' Starts the program. The steps run in this order because each one reads what the ones before
    ''' it set: the names and file places first, then the registry key and the command line (which
    ''' writes the site and config to open into the registry and decides R&amp;D mode), then the
    ''' objects that loading a site uses, and last subChangeSoftwareMode, which loads the site and
    ''' config and lays out the form. The timer that runs the program starts at the end.
    ''' </summary>
    Private Sub fclsMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetNamesAndFilePlaces()

        ' Only the command line makes this a start that is not normal.
        NormalSpLinkStart = True
        CheckIfNewRegKeyIsRequired()
        ParseCommandLineArgs()
        CheckRAndDModeRegKey()

        LoadLastSiteOnStartup = (GetRegistryValueDWord(RegLoadLastSiteOnStartup, 0, "") = 1)
        DisplayUnreleasedBatteries = (GetRegistryValueDWord(RegDisplayUnreleasedBatteries, 0, "") = 1)
        AlwaysAllowSystemScheduler = (GetRegistryValueDWord(RegAlwaysAllowSystemScheduler, 0, "") = 1)
        ' A correct passcode is reused for a minute, or for the number of seconds the registry holds.
        LastPasscodeTimeout = TimeSpan.FromSeconds(GetRegistryValueDWord(RegLastPasscodeTimeout, 60, ""))
        ' GetLastWindowPostion and subChangeSoftwareMode clear this for /Max, /Min and R&D mode.
        ShowEasyStartGuideOnStartup = True

        ' Loading a site queues requests, adds it to the recent files and may set up the E-Maxx
        ' link, so these exist before subChangeSoftwareMode.
        TXBuffer = New clsSendBuffer
        msgboxOnNewThread = New clsMessageBoxOnNewThread
        MyArvioEntry = New mMyArvio.MyArvio
        ' Built after mnuSite's own items exist: every item added later counts as a recent file.
        mruManager = New MRUManager(mnuSite, RegistryPathUser, AddressOf RecentFileGotClicked_handler)

        ' ShowOrHidePortSettings swaps these two controls between their designer places, so the
        ' places are kept before anything moves them.
        OriginalbtnFindDirectConnectedSPPROLocation = btnFindDirectConnectedSPPRO.Location
        OriginalcbComRateLocation = cbComRate.Location

        RenameOEMControls()
        If Not RAndDModeEnabled Then RemoveNonEndUserFunctions()
        ' R&D mode lists every model; otherwise a site's model outside production reloads the list.
        LoadInverterModelsToInverterModelCombobox(RAndDModeEnabled)
        CheckDisplayAmpsRegKey()
        AddLabelsToConfigSettingsLabelArray(tabConfig)
        ' Setting the box writes the same value back through its CheckedChanged handler.
        cbHelpReminderDoNotShow.Checked = (GetRegistryValueDWord(RegDoNotDisplayHelpReminder, 0, "") = 1)
        PanelHelpReminder.Visible = Not cbHelpReminderDoNotShow.Checked
        nudLiveReadingsRefreshRate.Value = GetRegistryValueDWord(RegRefreshRate, CInt(nudLiveReadingsRefreshRate.Value), "")

        ' Offline, the program works to the latest settings versions, so the default
        ' configuration loads every setting.
        prResetAllVersionToLatest()

        GetLastWindowPostion()
        subChangeSoftwareMode(enSoftwareMode.SPLink_FullVersion)

        TimeProgramStarted = Now
        ' The timer compares this with the running version once. Command-line downloads and quick
        ' views skip the comparison, so they skip the fetch too.
        If AllowWebUpdateChecking And AllowedToCheckForUpdates And Not FoundCLI_Download_SiteFile And Not FoundCLI_QuickView Then
            GetLatestBuildFromWeb()
            NeedToCompareWebUpdates = True
        End If

        MainFormTimer.Start()
        ProgramHasStarted = True
    End Sub

    ''' <summary>
    ''' Sets the program's title, versions and the places of its help and manual files. For version
    ''' 5.1.2.3 the title is "SP LINK V5.1.2" and the web comparison sends "5.1.2.3". The help file
    ''' and the manuals are PDFs named by their document IDs in the Resources folder beside the
    ''' program; ResourceFolderPath ends in a backslash because callers append file names to it.
    ''' </summary>
    Private Sub SetNamesAndFilePlaces()
        With My.Application.Info.Version
            FullSoftwareVersion = "V" & .Major & "." & .Minor & "." & .Build
            WebCompareSoftwareVersion = .ToString
        End With
        SoftwareTitle = SoftwareName & " " & FullSoftwareVersion

        ResourceFolderPath = Application.StartupPath & "\Resources\"
        HelpFile_NameAndPath = ResourceFolderPath & SPLINKManual_DocID & ".pdf"
        SPPROManualFile_NameAndPath = ResourceFolderPath & SPPROManual_DocID & ".pdf"
        SPPROGOManualFile_NameAndPath = ResourceFolderPath & SPPROGOManual_DocID & ".pdf"
        MigratingLegacySettingsManualFile_NameAndPath = ResourceFolderPath & MigratingLegacySettingsManual_DocID & ".pdf"
    End Sub

    ''' <summary>
    ''' Runs once the window is on screen, so the connection and download dialogs have their owner:
    ''' the help shown at start-up on a normal start, then what the command line asked for.
    ''' </summary>
    Private Sub fclsMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If NormalSpLinkStart And mnuShowHelpOnStartUp.Checked Then fclsHelpOnHelp.display(fclsHelpOnHelp.enViewMode.FromSPLINK)
        ' Mono applies a new window state only once Shown has run, so the command-line actions,
        ' which maximise or minimise the window, run just after it.
        BeginInvoke(New MethodInvoker(AddressOf RunCommandLineActions))
    End Sub

#End Region

#Region "Command line"

    ''' <summary>
    ''' Acts on the flags ParseCommandLineArgs set. A download connects to the site it named,
    ''' downloads and closes the program, whatever the result. /QuickView shows the Quick View tab
    ''' maximised and connects to the site; /Connect connects to a site named on the command line.
    ''' Only a loaded site is connected, since an unsaved one would ask to be saved first. /TimeSync
    ''' acts during the connection (CheckTime), and /Max and /Min in GetLastWindowPostion.
    ''' </summary>
    Private Sub RunCommandLineActions()
        ' Mono shows a window that Load minimised as a normal one, so /Min is applied again.
        If FoundCLI_Minimise Then WindowState = FormWindowState.Minimized
        If FoundCLI_Download_SiteFile Then
            If CurrentSiteFileNameAndLoc <> "" Then
                subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)
                If ConnectionStatus = enConnectionStatus.Connected Then
                    ' No dates means all dates. Today runs from midnight to the inverter's time, as
                    ' the Download Today's menu does; a date range includes both whole days.
                    Dim StartDate As Date = Nothing
                    Dim EndDate As Date = Nothing
                    If FoundCLI_Download_Dates_Today Then
                        StartDate = InverterTime.Date
                        EndDate = InverterTime
                    ElseIf FoundCLI_Download_Dates_StartAndEnd Then
                        StartDate = FoundCLI_Download_Dates_StartDate.Date
                        EndDate = FoundCLI_Download_Dates_EndDate.Date.AddDays(1).AddSeconds(-1)
                    End If
                    Dim Phases As enDownloadPhase = enDownloadPhase.All
                    If FoundCLI_Download_Phase Then Phases = PerformancePhases
                    subDownloadRawDataOfType(Me, CommandLineDownloadType(), StartDate, EndDate, Phases, FoundCLI_Download_Slaves)
                End If
            End If
            Close()
        ElseIf FoundCLI_QuickView Then
            WindowState = FormWindowState.Maximized
            If CurrentSiteFileNameAndLoc <> "" Then subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)
            MainTabControl.SelectTab(tabQuickView)
        ElseIf FoundCLI_Connect And FoundCLI_SiteFile And CurrentSiteFileNameAndLoc <> "" Then
            subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)
        End If
    End Sub

    ''' <summary>
    ''' The data sets /Data: named, as a download type. None named means all of them.
    ''' </summary>
    Private Function CommandLineDownloadType() As enDownloadType
        Dim Events As Boolean = FoundCLI_Download_Data_Events
        Dim Detailed As Boolean = FoundCLI_Download_Data_Detail
        Dim Daily As Boolean = FoundCLI_Download_Data_Daily

        If (Events And Detailed And Daily) Or Not (Events Or Detailed Or Daily) Then Return enDownloadType.All
        If Events And Detailed Then Return enDownloadType.EventsAndShortTerm
        If Events And Daily Then Return enDownloadType.EventsAndLongTerm
        If Detailed And Daily Then Return enDownloadType.ShortTermAndLongTerm
        If Events Then Return enDownloadType.Events
        If Detailed Then Return enDownloadType.ShortTerm
        Return enDownloadType.LongTerm
    End Function

#End Region

#Region "File menu"

    ''' <summary>
    ''' File › Save All: the site as Site › Save does it, then its configuration as Configuration ›
    ''' Save does, whose file is named after the site's folder. A site not saved (Save As cancelled)
    ''' stops it.
    ''' </summary>
    Private Sub mnuSaveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAll.Click
        If fnSaveSiteOrSaveSiteAs(False) Then mConfig.fnSaveConfigOrSaveConfigAs(False, False)
    End Sub

#End Region

#Region "Live readings refresh rate"

    ''' <summary>
    ''' The box holds the milliseconds between live reading requests. Once the program has started,
    ''' the choice is kept in the registry, and Load reads it back.
    ''' </summary>
    Private Sub nudLiveReadingsRefreshRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLiveReadingsRefreshRate.ValueChanged
        RefreshRateForLiveReadings = TimeSpan.FromMilliseconds(nudLiveReadingsRefreshRate.Value)
        If ProgramHasStarted Then SetRegistryDWORD(RegRefreshRate, CInt(nudLiveReadingsRefreshRate.Value), "")
    End Sub

#End Region

End Class
