' Turns the process command line into startup flags and registry settings, and handles the main
' form's shutdown: saving, persisting state and closing communications. It also restores and saves
' the window position, migrates registry settings from an earlier install, and resets
' version-dependent inverter settings and the controls that depend on them. ParseCommandLineArgs
' only sets shared FoundCLI_* flags and registry values; GetLastWindowPostion and
' SaveLastWindowPosition later read those flags to decide whether a window state is forced or
' remembered. The FoundCLI_* flags, NormalSpLinkStart and the Inverter*VersionNumber fields are
' shared state used by the partial class.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Security.Permissions

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Friend WithEvents lblACInverterRmsVolts_Tech As System.Windows.Forms.Label
    Friend WithEvents lblLoadVoltsHighFrequencyRipple As System.Windows.Forms.Label
    Friend WithEvents tbACInverterRmsVolts_Tech As System.Windows.Forms.TextBox
    Friend WithEvents tbLoadVoltsHighFrequencyRipple As System.Windows.Forms.TextBox
    Friend WithEvents lblCpuLoad As System.Windows.Forms.Label
    Friend WithEvents tbCpuLoad As System.Windows.Forms.TextBox
#End Region
    ''' <summary>
    ''' Records whether the splash screen was showing, but only before ProgramHasStarted is set, so
    ''' later calls keep the first value. The splash is sent behind other windows instead of closed,
    ''' so it stays available.
    ''' </summary>
    Friend Sub GetRidOfSplashScreen()
        If ProgramHasStarted = False Then
            SplashWasVisible = My.Application.SplashScreen.Visible
            If My.Application.SplashScreen.Visible = True Then
                My.Application.SplashScreen.SendToBack()
            End If
        End If
    End Sub

    Friend Sub PutBackSplashScreen()
    End Sub

    ''' <summary>
    ''' Every argument is tested against the branches in order and the first match wins. The
    ''' executable path, which GetCommandLineArgs returns first, goes through the same tests. Prefix
    ''' options compare a fixed-length lower-cased Left() and take the value with 1-based Mid. For
    ''' example, "/site:" is 6 characters, so Mid(CLA, 7) returns everything after the colon.
    ''' Options that pick a site, data, dates, phases or replicas also clear NormalSpLinkStart.
    ''' </summary>
    Public Sub ParseCommandLineArgs()
        For Each CLA As String In System.Environment.GetCommandLineArgs()
            If CLA.ToLower = "/quickview" Or CLA.ToLower = "/qv" Then
                FoundCLI_QuickView = True
                NormalSpLinkStart = False
            ElseIf Strings.Left(CLA, 6).ToLower = "/site:" Then
                Dim SiteFileName As String
                SiteFileName = Mid(CLA.ToString, 7)
                ' Loading a site file stores the site path and the fnRemove2LastNamesFromPath
                ' result of it as the root, and blanks the stored config, so a site and a config
                ' are never both current after this branch.
                SetRegistryValue("CurrentSite", SiteFileName, "")
                SetRegistryValue("CurrentRoot", fnRemove2LastNamesFromPath(SiteFileName), "")
                SetRegistryValue("CurrentConfig", "", "")

                FoundCLI_SiteFile = True
                NormalSpLinkStart = False
            ElseIf CLA.ToLower = "/connect" Or CLA.ToLower = "/c" Then
                FoundCLI_Connect = True
            ElseIf CLA.ToLower = "/download" Or CLA.ToLower = "/d" Then
                FoundCLI_Download = True
            ElseIf CLA.ToLower = "/timesync" Then
                FoundCLI_TimeSync = True
            ElseIf Strings.Left(CLA, 17).ToLower = "/performancesite:" Then
                Dim SiteFileName As String
                SiteFileName = Mid(CLA.ToString, 18)
                SetRegistryValue("CurrentSite", SiteFileName, "")
                SetRegistryValue("CurrentRoot", fnRemove2LastNamesFromPath(SiteFileName), "")
                SetRegistryValue("CurrentConfig", "", "")

                FoundCLI_Download_SiteFile = True
                NormalSpLinkStart = False
            ElseIf Strings.Left(CLA, 17).ToLower = "/performancedata:" Or Strings.Left(CLA, 6).ToLower = "/data:" Then
                Dim PerformanceData As String
                If Strings.Left(CLA, 17).ToLower = "/performancedata:" Then
                    PerformanceData = Mid(CLA.ToString, 18)
                Else
                    PerformanceData = Mid(CLA.ToString, 7)
                End If
                FoundCLI_Download_Data = True
                FoundCLI_Download = True
                NormalSpLinkStart = False
                If PerformanceData.ToLower.Contains("event") Then FoundCLI_Download_Data_Events = True
                If PerformanceData.ToLower.Contains("detail") Then FoundCLI_Download_Data_Detail = True
                If PerformanceData.ToLower.Contains("daily") Then FoundCLI_Download_Data_Daily = True
            ElseIf Strings.Left(CLA, 18).ToLower = "/performancedates:" Or Strings.Left(CLA, 6).ToLower = "/date:" Then
                Dim PerformanceDates As String
                If Strings.Left(CLA, 18).ToLower = "/performancedates:" Then
                    PerformanceDates = Mid(CLA.ToString, 19)
                Else
                    PerformanceDates = Mid(CLA.ToString, 7)
                End If
                FoundCLI_Download_Dates = True
                FoundCLI_Download = True
                NormalSpLinkStart = False
                ' "all" is checked before "today", so a value containing both counts as All.
                ' Anything else is parsed as one date or as a start,end pair split at the first
                ' comma. A single date becomes both start and end, giving a one-day range.
                If PerformanceDates.ToLower.Contains("all") Then
                    FoundCLI_Download_Dates_All = True
                ElseIf PerformanceDates.ToLower.Contains("today") Then
                    FoundCLI_Download_Dates_Today = True
                Else
                    Dim comma As Integer = PerformanceDates.IndexOf(",")
                    Try
                        If comma < 0 Then
                            FoundCLI_Download_Dates_StartDate = Date.Parse(PerformanceDates)
                            FoundCLI_Download_Dates_EndDate = Date.Parse(PerformanceDates)
                        Else
                            Dim SD As String = PerformanceDates.Substring(0, comma)
                            FoundCLI_Download_Dates_StartDate = Date.Parse(SD)
                            Dim ED As String = PerformanceDates.Substring(comma + 1)
                            FoundCLI_Download_Dates_EndDate = Date.Parse(ED)
                        End If
                        FoundCLI_Download_Dates_StartAndEnd = True
                        FoundCLI_Download = True
                    Catch ex As Exception
                        FoundCLI_Download_Dates = False
                        FoundCLI_Download_Dates_StartAndEnd = False
                    End Try
                End If
            ElseIf Strings.Left(CLA, 7).ToLower = "/phase:" Then
                Dim Phases As String
                Phases = Mid(CLA.ToString, 8)
                FoundCLI_Download_Phase = True
                FoundCLI_Download = True
                NormalSpLinkStart = False
                ' Phases are rebuilt from None as a bit set, so only the phases named in this
                ' argument remain. For example, "/phase:L1,Split" gives L1 Or L4, because "split"
                ' and "l4" both map to L4.
                PerformancePhases = enDownloadPhase.None
                If Phases.ToLower.Contains("l1") Then PerformancePhases = PerformancePhases Or enDownloadPhase.L1
                If Phases.ToLower.Contains("l2") Then PerformancePhases = PerformancePhases Or enDownloadPhase.L2
                If Phases.ToLower.Contains("l3") Then PerformancePhases = PerformancePhases Or enDownloadPhase.L3
                If Phases.ToLower.Contains("split") Then PerformancePhases = PerformancePhases Or enDownloadPhase.L4
                If Phases.ToLower.Contains("l4") Then PerformancePhases = PerformancePhases Or enDownloadPhase.L4
            ElseIf Strings.Left(CLA, 9).ToLower = "/replicas" Then
                FoundCLI_Download_Slaves = True
                FoundCLI_Download = True
                NormalSpLinkStart = False
            ElseIf CLA.ToUpper.Contains(".SPLS") Then
                SetRegistryValue("CurrentSite", CLA.ToString(), "")
                SetRegistryValue("CurrentRoot", fnRemove2LastNamesFromPath(CLA.ToString()), "")
                SetRegistryValue("CurrentConfig", "", "")

                FoundCLI_SiteFile = True
                NormalSpLinkStart = False
            ElseIf CLA.ToUpper.Contains(".SPLC") Then
                SetRegistryValue("CurrentSite", "", "")
                SetRegistryValue("CurrentRoot", fnRemove2LastNamesFromPath(CLA.ToString()), "")
                SetRegistryValue("CurrentConfig", CLA.ToString(), "")

                FoundCLI_ConfigFile = True
                NormalSpLinkStart = False
            ElseIf CLA.ToLower = "/max" Then
                FoundCLI_Maximise = True
            ElseIf CLA.ToLower = "/min" Then
                FoundCLI_Minimise = True
            ElseIf CLA.Contains("/?") Then
                ' Cross-thread call checking is turned off before the splash screen is closed from
                ' this thread. The help text is then shown, and End stops the process, so no
                ' further arguments or startup run.
                Control.CheckForIllegalCrossThreadCalls = False
                My.Application.SplashScreen.Close()

                MsgBox("/Site:<sitefile>" & vbCrLf & _
                "Loads the specified site file. Does not connect to the site." & vbCrLf & vbCrLf & _
                "[/Connect]" & vbCrLf & _
                "Automatically connects to the site specified by /Site:<sitefile>." & vbCrLf & _
                "Not required with /Download or /Quickview. Ignored if no site specified." & vbCrLf & vbCrLf & _
                "[/Download]" & vbCrLf & _
                "Loads then connects to the specified site, downloads Performance Data from the SP PRO and then terminates SP LINK." & vbCrLf & _
                "If no other command arguments are included, then all possible data will be downloaded. " & vbCrLf & vbCrLf & _
                "[/Data:[Detailed,Events,Daily]]" & vbCrLf & _
                "Restricts the Performance Data download to the types specified." & vbCrLf & _
                "Any combination is permitted, separated by commas. If no options are included or entire command option omitted, then all data types will be downloaded." & vbCrLf & _
                "Implies /Download." & vbCrLf & vbCrLf & _
                "[/Date:{All | Today | <Date> | <StartDate>,<EndDate>}]" & vbCrLf & _
                "Select the duration of data to be downloaded. Only one option is permitted. If no options are detected or entire command option omitted then the entire duration is downloaded. Dates are taken as at midnight and accepted in the format according to your user locale. Dates beyond stored data range revert to earliest or latest stored date." & vbCrLf & _
                "Implies /Download." & vbCrLf & vbCrLf & _
                "[/Phase:[L1,L2,L3,Split]]" & vbCrLf & _
                "On Multi Phase systems, restricts downloads to the phases specified. Option ignored on single inverter systems." & vbCrLf & _
                "If this command option is used, only the phases included will be downloaded. Any combination is permitted, separated by commas. If entire command option omitted, then data for all phases present will be downloaded." & vbCrLf & _
                "Implies /Download." & vbCrLf & vbCrLf & _
                "[/QuickView]" & vbCrLf & _
                "Connects to the specified site and displays a regularly maximised QuickView screen. If no site specified, the last site opened will be used." & vbCrLf & _
                "Ignored if /Download selected." & vbCrLf & vbCrLf & _
                "[/TimeSync]" & vbCrLf & _
                "Synchronises the time in the SP PRO with the local time on the computer." & vbCrLf & vbCrLf & _
                "[/Min]" & vbCrLf & _
                "Minimises SP LINK." & vbCrLf & vbCrLf & _
                "[/Max]" & vbCrLf & _
                "Maximises SP LINK, removing application boundary for a full screen experience." & vbCrLf _
                 , MsgBoxStyle.Information, "Command Line Options for SP LINK")
                End
            End If
        Next

        ' Runs after every argument has been read, so argument order does not matter. A site file
        ' together with any download option, or an explicit performance site, becomes the
        ' download-site case, and plain-site, connect and QuickView are dropped.
        If (FoundCLI_SiteFile And FoundCLI_Download) Or (FoundCLI_Download_SiteFile) Then
            FoundCLI_Download_SiteFile = True
            FoundCLI_SiteFile = False
            FoundCLI_Connect = False
            FoundCLI_QuickView = False
        End If
        If FoundCLI_Download_SiteFile Then FoundCLI_QuickView = False
    End Sub

    ''' <summary>
    ''' Only two modes do anything on close. In Splash mode it just tears down MyArvioEntry. In
    ''' full-version mode ShutDownSPLinkFullVersion decides whether to cancel, and the timer stop,
    ''' teardown and one-time mode cleanup run only when the close goes ahead. Other modes close
    ''' with no extra work.
    ''' </summary>
    Private Sub fclsMain_FormClosing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
        Select Case SoftwareMode
            Case enSoftwareMode.Splash
                MyArvioEntry.TearDown()
            Case enSoftwareMode.SPLink_FullVersion
                e.Cancel = ShutDownSPLinkFullVersion()
                If e.Cancel = False Then
                    MainFormTimer.Stop()
                    MyArvioEntry.TearDown()
                    If DoNotDeleteOneTimeRAndDMode = False Then DisbleOneTimeRandDMode()
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Returns True to cancel the close. SaveConfig or SaveSite ends up True when the matching
    ''' prompt function returns False, which blocks shutdown. With a current site file name the site
    ''' is saved without a prompt and never blocks. Only when neither blocks are the site, config,
    ''' tab and window position written to the registry and downloads and comms closed, in that
    ''' order.
    ''' </summary>
    Public Function ShutDownSPLinkFullVersion() As Boolean
        Dim SaveSite As Boolean = True
        Dim SaveConfig As Boolean = True

        ' Save Config Changes
        If fnWouldYouLikToSaveConfigChanges() = False Then
            SaveConfig = True
        Else
            SaveConfig = False
        End If

        ' Save Site Changes
        If CurrentSiteFileNameAndLoc = "" Then
            If fnWouldYouLikeToSaveSiteChanges() = False Then
                SaveSite = True
            Else
                SaveSite = False
            End If
        Else
            fnSaveSiteOrSaveSiteAs(False)
            SaveSite = False
        End If

        If SaveSite Or SaveConfig Then
            Return True
        Else
            subSaveCurrentSiteToRegistry()
            subSaveCurrentConfigFileNameAndLocToRegistry()
            SaveLastOpenTabToRegistry()
            SaveLastWindowPosition()
            subCloseRawDataDownload()
            subCloseComs()
            Return False
        End If
    End Function

    Public Sub ShutDownSPLinkQuickStart()
        subDisConnect(True, True)
    End Sub

    ''' <summary>
    ''' Forced /max or /min states are applied first and turn off the startup guide. Otherwise the
    ''' stored state is used, where 2 is FormWindowState.Maximized as written by
    ''' SaveLastWindowPosition. Bounds are restored separately, and True is returned only when they
    ''' were applied.
    ''' </summary>
    Public Function GetLastWindowPostion() As Boolean
        If FoundCLI_Maximise Then
            ShowEasyStartGuideOnStartup = False
            With Me
                .MaximizeBox = False
                .MinimizeBox = False
                .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                .WindowState = FormWindowState.Maximized
            End With
        ElseIf FoundCLI_Minimise Then
            ShowEasyStartGuideOnStartup = False
            With Me
                .WindowState = FormWindowState.Minimized
            End With
        Else
            Dim lastWindowState As Integer = GetRegistryValueDWord("WindowState", 0, "WindowState")
            If lastWindowState = 2 Then
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.WindowState = FormWindowState.Normal
            End If
        End If

        ' 9999 is the default returned for a missing value, so bounds are used only when all four
        ' were stored. They are also used only if the rectangle is visible on a screen, which
        ' avoids opening off-screen after a monitor change.
        Dim regLeft As Integer = GetRegistryValueDWord("Left", 9999, "WindowState")
        Dim regTop As Integer = GetRegistryValueDWord("Top", 9999, "WindowState")
        Dim regWidth As Integer = GetRegistryValueDWord("Width", 9999, "WindowState")
        Dim regHeight As Integer = GetRegistryValueDWord("Height", 9999, "WindowState")
        If regLeft <> 9999 And regTop <> 9999 And regWidth <> 9999 And regHeight <> 9999 Then
            Dim lastWindowRectangle As New Drawing.Rectangle(regLeft, regTop, regWidth, regHeight)
            If IsVisibleOnAnyScreen(lastWindowRectangle) Then
                Me.Left = regLeft
                Me.Top = regTop
                Me.Width = regWidth
                Me.Height = regHeight
                Return True
            End If
        End If

        Return False
    End Function
    ''' <summary>
    ''' When the form is minimised or maximised, RestoreBounds is saved so the next start gets the
    ''' normal-size rectangle and not the full-screen one.
    ''' </summary>
    Public Sub SaveLastWindowPosition()
        Select Case Me.WindowState
            Case FormWindowState.Normal
                SetRegistryDWORD("Left", Me.Left, "WindowState")
                SetRegistryDWORD("Top", Me.Top, "WindowState")
                SetRegistryDWORD("Height", Me.Height, "WindowState")
                SetRegistryDWORD("Width", Me.Width, "WindowState")
            Case Else
                SetRegistryDWORD("Left", Me.RestoreBounds.Left, "WindowState")
                SetRegistryDWORD("Top", Me.RestoreBounds.Top, "WindowState")
                SetRegistryDWORD("Height", Me.RestoreBounds.Height, "WindowState")
                SetRegistryDWORD("Width", Me.RestoreBounds.Width, "WindowState")
        End Select
        ' The state is not stored when it was forced by /qv, /max or /min, so a one-off launch
        ' mode does not become the remembered state.
        If Not FoundCLI_QuickView And Not FoundCLI_Maximise And Not FoundCLI_Minimise Then
            SetRegistryDWORD("WindowState", Me.WindowState, "WindowState")
        End If
    End Sub

    ''' <summary>
    ''' Runs migration only when the user key is missing or has no DisplayHelpOnStartUp value. It
    ''' then walks SP_LINK_Previous_Versions in order and copies the first earlier-version key found
    ''' with CopyKey, and Exit For stops after that one. Any exception is swallowed, so startup goes
    ''' on with defaults.
    ''' </summary>
    Private Sub CheckIfNewRegKeyIsRequired()
        Try

            'Assume that if the SP_LINK Registry Key doesnt exist that the program has never been run before
            'or has been moved from another computer
            'Else we just haev to let the sofrware use default values thats will be written to the registry


            Dim m_RegKey As Microsoft.Win32.RegistryKey
            m_RegKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser, True)
            Dim MyVal As Integer = -1
            If m_RegKey IsNot Nothing Then
                MyVal = m_RegKey.GetValue("DisplayHelpOnStartUp", -1)
                m_RegKey.Close()
            End If
            ' The Or is not short-circuit, but MyVal stays -1 when the key was Nothing, so both
            ' tests agree. A key that exists but lacks the value also triggers migration.
            If m_RegKey Is Nothing Or MyVal = -1 Then
                For i As Integer = 0 To SP_LINK_Previous_Versions.Length - 1
                    m_RegKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathDalsalio & SP_LINK_Previous_Versions(i), True)
                    If m_RegKey IsNot Nothing Then
                        m_RegKey.Close()
                        m_RegKey = Nothing
                        m_RegKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathDalsalio, True)
                        CopyKey(m_RegKey, SP_LINK_Previous_Versions(i), "")
                        If m_RegKey IsNot Nothing Then m_RegKey.Close()
                        m_RegKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser, True)
                        If m_RegKey IsNot Nothing Then m_RegKey.Close()
                        m_RegKey = Nothing
                        Exit For
                    End If
                Next
            End If
            m_RegKey = Nothing
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' The version fields must be set before the Adjust calls below, because those calls branch on
    ''' them. With configuration version 39, every threshold in
    ''' AdjustBatteryTypeItemListForBatterylessMode (25, 29, 33, 36, 39) passes. With the comms card
    ''' values set here, the card conditions pass as well.
    ''' </summary>
    Public Sub prResetAllVersionToLatest()
        InverterConfigurationSettingsVersionNumber = 39
        InverterServiceSettingsVersionNumber = 7
        InvertermInverterMemoryMapVersionNumber = 23
        InverterEventLoggedDataFormatVersionNumber = 3
        InverterDetailedLoggedDataFormatVersionNumber = 3
        InverterDailySummaryLoggedDataFormatVersionNumber = 5
        InverterHardwareRevision = InverterHardwareRevisionFromSiteFile
        InverterStringInverterSupportNumber = 0
        InverterCommsCardAttached = 1
        InverterCommsCardRevision = 65534
        InverterCommsCardSoftwareVersion = 65534
        InverterBmsIsAttached = TriBool.StateUndefined
        InverterRunHours = 9999.0#

        ' Uses the hardware revision just copied from the site file, so the front panel type
        ' follows the site file and not a connected unit.
        SelectFrontPanelType(InverterHardwareRevision)

        ' Kaco Program and Factory Settings
        OldModelRevision = 99
        OldFactoryExportLimit = ""
        subAdjustKacoModeComboBox()

        ResetKacoModelsToBlank(False)

        ' Battery Charge Mode Reset
        mDataDisplay.ResetInitialSoCGroupBoxByBmsState()

        ' SP PRO System Schedule
        AdjustConfigSettingsForSystemScheduleBasedOnSettingsVersion()

        ' Batteryless Mode
        AdjustBatteryTypeItemListForBatterylessMode()

        InverterDoesNotSupportConfig = False
    End Sub

    ''' <summary>
    ''' Legacy schedule settings stay visible for configuration versions below 22 and are hidden
    ''' from 22 on.
    ''' </summary>
    Public Sub AdjustConfigSettingsForSystemScheduleBasedOnSettingsVersion()
        If (InverterConfigurationSettingsVersionNumber >= 22) Then
            cbShowLegacySettings.Checked = False
        Else
            cbShowLegacySettings.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Each battery option is inserted at or above its minimum configuration version and removed
    ''' below it, so calling again after a version change rebuilds the list both ways. For example,
    ''' version 30 with a card attached gets Batteryless, LiFePO4 and Custom, while the LG Chem
    ''' (33), BYD group (36) and genZ (39) entries are removed. Inserts run in this order, so each
    ''' index applies to the list as already changed.
    ''' </summary>
    Public Sub AdjustBatteryTypeItemListForBatterylessMode()
        If InverterConfigurationSettingsVersionNumber >= 25 Then
            cbBatteryType.InsertItem("Batteryless", 2)
        Else
            cbBatteryType.RemoveItem("Batteryless")
        End If
        If InverterConfigurationSettingsVersionNumber >= 29 Then
            cbBatteryType.InsertItem("Lithium LiFePO4", 2)
            cbBatteryType.InsertItem("Custom", 3)
        Else
            cbBatteryType.RemoveItem("Lithium LiFePO4")
            cbBatteryType.RemoveItem("Custom")
        End If
        If (InverterConfigurationSettingsVersionNumber >= 33) And (InverterCommsCardAttached >= 1) Then
            cbBatteryType.InsertItem("BMS - LG Chem", 4)
        Else
            cbBatteryType.RemoveItem("BMS - LG Chem")
        End If
        ' The BMS group needs both configuration version 36 and comms card software 102 or higher.
        ' The RedFlow entry also needs DisplayUnreleasedBatteries. Below either threshold all four
        ' are removed.
        If InverterConfigurationSettingsVersionNumber >= 36 And InverterCommsCardSoftwareVersion >= 102 Then
            cbBatteryType.InsertItem("BMS - BYD", 5)
            cbBatteryType.InsertItem("BMS - Sonnenschein", 6)
            cbBatteryType.InsertItem("BMS - Pylontech", 7)
            If DisplayUnreleasedBatteries Then
                cbBatteryType.InsertItem("BMS - RedFlow ZBM2", 8)
            Else
                cbBatteryType.RemoveItem("BMS - RedFlow ZBM2")
            End If
        Else
            cbBatteryType.RemoveItem("BMS - BYD")
            cbBatteryType.RemoveItem("BMS - Sonnenschein")
            cbBatteryType.RemoveItem("BMS - RedFlow ZBM2")
            cbBatteryType.RemoveItem("BMS - Pylontech")
        End If
        If InverterConfigurationSettingsVersionNumber >= 39 Then
            cbBatteryType.InsertItem("Lithium genZ", 3)
        Else
            cbBatteryType.RemoveItem("Lithium genZ")
        End If
    End Sub
    Public Sub InsertItemToComboBox(ByRef ComboBox As AntiScrollComboBox, ByVal Text As String, ByVal Index As Integer)
        ComboBox.InsertItem(Text, Index)
    End Sub
End Class
