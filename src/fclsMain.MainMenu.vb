' Handles the main form's menus and a few input checks: most menu items open a help topic on a
' right mouse button and carry out their command on a click, handing the work to site,
' configuration, connection and download routines elsewhere in the class. Creating or opening a
' site is refused unless ConnectionStatus is Disconnected, and it first runs both the site and the
' configuration save prompts. State such as ConnectionStatus, CurrentSiteFileNameAndLoc,
' InverterTime, mSite and mConfig is read here but kept elsewhere in the class. Keystroke filters
' on the site name and modem number boxes block characters before they reach the text and show a
' tooltip that states the rule.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recent-files list behind the Site menu; its menu entries are rebuilt every time that menu
    ''' drops down, so the list reflects files opened since the menu was last shown.
    ''' </summary>
    Friend mruManager As MRUManager

#Region "GUI Dynamic Sizing and Positioning Subs"

    ''' <SUMMARY>
    ''' This Scales a control with it's container (usually a groupbox). The parameters are fractions of the
    ''' parent's width and height.
    ''' </SUMMARY>
    Public Sub Scale_Label_ControlWithItsContainer(ByRef lblControl As Label, _
                                        ByVal FontSizeOfLabelAsFracOfParentsHeight As Double, _
                                        ByVal XPosOfContAsFracOfParentsWidth As Double, _
                                        ByVal YPosOfContAsFracOfParentsHeight As Double)

        'Note if the font size passed is too small, then the program will bomb with, ArgumentException was unhandled. 
        'Parameter "Font Height" is less than or equal to zero.
        Dim intHeightOfFont As Integer
        ' Fix truncates toward zero, so the font height is the whole-number part of fraction times
        ' parent height; for example 0.05 of a 300 pixel tall parent gives 15, and 0.049 of 300
        ' (14.7) gives 14.
        intHeightOfFont = Fix(FontSizeOfLabelAsFracOfParentsHeight * lblControl.Parent.Size.Height)
        ' A new Font is built because a control's font size can't be changed in place; the family
        ' and style are kept and only the size changes.
        lblControl.Font = New Font(lblControl.Font.FontFamily, intHeightOfFont, lblControl.Font.Style)

        ' Each position is the fraction times the parent's size, passed to RealRound with 0 digits
        ' and then converted by CInt; for example 0.1 of a 400 pixel wide parent puts the label's
        ' left edge at x = 40.
        lblControl.Location = New Point(CInt(RealRound(XPosOfContAsFracOfParentsWidth * lblControl.Parent.Size.Width, 0)), CInt(RealRound(YPosOfContAsFracOfParentsHeight * lblControl.Parent.Size.Height, 0)))
    End Sub

#End Region

#Region "MAIN MENU CLICK ROUTINES"

#Region "Site Menu"

    Private Sub mnuSite_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuSite.MouseDown
        ' A right press on a menu item opens the matching help topic instead of running a command;
        ' the handlers below follow the same pattern with their own topic anchors.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpSite")
    End Sub

    Private Sub mnuSite_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSite.DropDownOpened
        ' Rebuilds the recent-files entries just before the drop-down appears, so files opened or
        ' saved since the last time are included.
        mruManager._refreshRecentFilesMenu()
    End Sub

    Private Sub mnuSiteNew_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuSiteNew.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpSite")
    End Sub

    Private Sub mnuSiteNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSiteNew.Click
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Exit Sub 'this can occur if the F11 key is pressed and this is not yet disabled.

        ' VB's Or evaluates both operands, so the configuration save prompt runs even when the
        ' site prompt has already returned False; the method stops if either prompt returns False.
        If fnWouldYouLikeToSaveSiteChanges() = False Or mConfig.fnWouldYouLikToSaveConfigChanges() = False Then Exit Sub

        ' Loads the default site and configuration; the guide shown next opens only after both
        ' loads have finished.
        CreateNewSite()

        '-look to show the hidden 'EasyStart Guide' dialog if this has not been suppressed by the user
        OpenEastStartSGuide()

    End Sub
    Private Sub CreateNewSite()
        ' The flag is set and acted on before the defaults load, so the form switches to the site
        ' details tab first.
        ForceTabSelectionToSiteDetails = True
        CheckIfForceTabSelectionToSiteDetails()

        Dim splashController As splashShowProgress

        'indicate loading progress (seen when the computer is slow and was having difficulty with this step)
        splashController = New splashShowProgress
        ' The window is used only as a message display here, so its progress bar is hidden and the
        ' step value passed below is 1.
        splashController.pbProgressBar.Hide()
        splashController.ReportConfigOrServiceSettingProgress("Please wait", "Loading default site values...", 1)
        ' Passing Me makes the form its owner, so the progress window stays above the main form
        ' while the defaults load.
        splashController.Show(Me)

        ' DoEvents lets the progress window paint its text before LoadDefaultSite blocks the UI
        ' thread; the same is done before the configuration step.
        Application.DoEvents()
        LoadDefaultSite() 'does not report or ask whether the currentsite should be saved
        splashController.ReportConfigOrServiceSettingProgress("Please wait", "Loading default configuration values...", 1)
        Application.DoEvents()
        mConfig.LoadDefaultConfigSettings()
        ' The progress window is closed after both loads have returned; any exception from either
        ' load leaves before this line and the window stays open.
        splashController.Close()
        ' Set again after the loads so the flag is True when this method returns.
        ForceTabSelectionToSiteDetails = True
    End Sub


    ''' <SUMMARY>
    ''' Prevents fclsEasyStart from crashing if someone cuts and pastes the easy start dll without the images
    ''' </SUMMARY>
    Public Sub OpenEastStartSGuide()
        '-look to show the hidden 'EasyStart Guide' dialog if this has not been suppressed by the user
        Dim er As EasyStart = New EasyStart

        ' With RAndDModeEnabled any exception from the guide dialog reaches the caller; otherwise
        ' the exception is caught and discarded and the caller goes on.
        If RAndDModeEnabled Then
            er.ShowDialog()
        Else
            Try
                er.ShowDialog()
            Catch ex As Exception
                'EasyStart is crashing on some computers
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Also reached from the mnuSiteNewEmaxx menu item; it makes the same checks and default load
    ''' as mnuSiteNew_Click but doesn't show the guide dialog.
    ''' </summary>
    Friend Sub CreateNewEmaxxSite() Handles mnuSiteNewEmaxx.Click
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Exit Sub 'this can occur if the F11 key is pressed and this is not yet disabled.

        ' Both prompts always run, because Or evaluates both sides; the method exits if either one
        ' returns False.
        If fnWouldYouLikeToSaveSiteChanges() = False Or mConfig.fnWouldYouLikToSaveConfigChanges() = False Then Exit Sub

        CreateNewSite()
    End Sub

    Private Sub mnuSiteOpen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuSiteOpen.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpSite")
    End Sub

    Friend Sub mnuSiteOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSiteOpen.Click
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Exit Sub 'this can occur if the F11 key is pressed and this is not yet disabled.

        If fnWouldYouLikeToSaveSiteChanges() = False Or mConfig.fnWouldYouLikToSaveConfigChanges() = False Then Exit Sub 'Do not create a new Site.

        Dim odlgSiteFileToOpen As New OpenFileDialog

        ' And evaluates both sides; Directory.Exists returns False for an empty path, so an unset
        ' or missing site root falls back to the user's Documents folder.
        If CurrentSiteFolderRootDirectory <> "" And System.IO.Directory.Exists(CurrentSiteFolderRootDirectory) Then
            odlgSiteFileToOpen.InitialDirectory = CurrentSiteFolderRootDirectory
        Else
            odlgSiteFileToOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If
        odlgSiteFileToOpen.Title = "Please Select A Site File To Load"
        odlgSiteFileToOpen.Filter = "SP LINK Site Files (*.SPLS)|*.SPLS"
        odlgSiteFileToOpen.FilterIndex = 1
        ' Cleared so the dialog starts without a preselected file name.
        odlgSiteFileToOpen.FileName = ""

        '-Check whether user hit cancel or not
        If odlgSiteFileToOpen.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
            ' Auto-connect runs only when the load reports True; a failed or cancelled load leaves
            ' the connection state as it is.
            If mSite.LoadUserDefinedSite(odlgSiteFileToOpen.FileName) = True Then 'or it could have been cancelled.
                AutoConnectToInverter()
            End If
        End If

        ' The dialog is disposed on every path, whether the user cancelled or a site was loaded.
        odlgSiteFileToOpen.Dispose()

    End Sub

    Private Sub mnuSiteSave_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuSiteSave.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpSite")
    End Sub

    Private Sub mnuSiteSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSiteSave.Click
        ' False selects a plain save; the Save As handler below passes True to the same routine.
        fnSaveSiteOrSaveSiteAs(False)
    End Sub

    Private Sub mnuSiteSaveAs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuSiteSaveAs.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpSite")
    End Sub

    Private Sub mnuSiteSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSiteSaveAs.Click
        fnSaveSiteOrSaveSiteAs(True)
    End Sub

    Private Sub mnuOpenSiteFolder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuOpenSiteFolder.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpSite")
    End Sub

    Private Sub mnuOpenSiteFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSiteFolder.Click
        ' Folders are tried in priority order: the folder holding the current site file, then the
        ' site root directory, then My Documents; Process.Start on a folder path opens it in the
        ' shell, and any exception is caught and dropped.
        Try
            'Open current site folder
            If CurrentSiteFileNameAndLoc <> "" Then
                System.Diagnostics.Process.Start(fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc))
            ElseIf CurrentSiteFolderRootDirectory <> "" Then
                System.Diagnostics.Process.Start(CurrentSiteFolderRootDirectory)
            Else
                System.Diagnostics.Process.Start(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Config Menu"

    Private Sub mnuUnitConfig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuUnitConfig.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:tpConfig")
    End Sub

    Private Sub mnuConfigNew_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuConfigNew.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnConfiguration")
    End Sub

    Private Sub mnuConfigNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigNew.Click
        ' The same call is used by AssociateNewConfigAction, which also checks its Boolean result;
        ' this handler doesn't look at the result.
        mConfig.fnLoadNewConfigForUser()
    End Sub

    Private Sub mnuConfigOpen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuConfigOpen.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnConfiguration")
    End Sub

    Private Sub mnuConfigOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigOpen.Click
        mConfig.fnAllowUserToSelectConfigAndLoadIt()

    End Sub

    Private Sub mnuConfigSave_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuConfigSave.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnConfiguration")
    End Sub

    Private Sub mnuConfigSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigSave.Click
        ' The first argument picks Save (False) or Save As (True), matching the site save
        ' handlers; the second argument is False in both handlers here.
        mConfig.fnSaveConfigOrSaveConfigAs(False, False)
    End Sub

    Private Sub mnuConfigSaveAs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuConfigSaveAs.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnConfiguration")
    End Sub


    Private Sub mnuConfigSaveAsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConfigSaveAs.Click
        mConfig.fnSaveConfigOrSaveConfigAs(True, False)
    End Sub
    Private Sub mnuModemProgrammer_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuModemProgrammer.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnModemInit")
    End Sub

    Private Sub mnuModemProgrammer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuModemProgrammer.Click
        Dim oModemSetting As fclsProgramRemoteModem
        oModemSetting = New fclsProgramRemoteModem
        ' Shown modally, so the main form is blocked until the modem programming dialog closes.
        oModemSetting.ShowDialog()

    End Sub

    Private Sub mnuFirmwareUpdate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuFirmwareUpdate.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
        End If
    End Sub

    Private Sub mnuFirmwareUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFirmwareUpdate.Click
        Dim ofrmFirmwareUpdate As fclsFirmwareUpdate
        ofrmFirmwareUpdate = New fclsFirmwareUpdate

        ' IsNot Nothing AndAlso short-circuits, so Length is read only when the array exists; a
        ' single serial counts as one phase and skips the version scan.
        If MultiPhaseListOfSerials IsNot Nothing AndAlso MultiPhaseListOfSerials.Length > 1 Then 'there is more than one phase
            ' The scan has to run before the two mismatch flags are read on the next line; either
            ' flag being True triggers the warning.
            ScanAllInverterFirmwareVersions()
            If MultiPhaseAllFirmwareNotSame_SPPRO = True Or MultiPhaseAllFirmwareNotSame_ACC = True Then MsgBox("ATTENTION: Not all firmware versions are the same." & vbCrLf & vbCrLf & "An update is recommended.")
        End If


        ' The firmware dialog opens in every case; the mismatch warning is only advice shown
        ' beforehand.
        ofrmFirmwareUpdate.ShowDialog()
    End Sub

    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "Exit"
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()

        'Do NOT put anything here, it should go in Me_formclosing or Me_formclosed. Otherwise you can prevent the form from closing by clicking cancel.
    End Sub
#End Region

#Region "Connection Menu"

    Private Sub mnuConnect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuConnect.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:Connect")
    End Sub

    Private Sub mnuConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnect.Click
        ' Normal purpose; other enConnectionPurpose values are handled by the same routine.
        subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)
    End Sub

    Private Sub mnuDisconnect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDisconnect.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:Disconnect")
    End Sub

    Private Sub mnuDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisconnect.Click
        mnuDisconnect.Enabled = False 'this lets the user know that the program is carrying out their command (disconnecting). It also prevents them from clicking on it twice which can throw the program into an unstable state.
        subDisConnect(True, True)
    End Sub

    Private Sub mnuAutoDisconect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuAutoDisconect.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:AutoDisconect")
    End Sub

    Private Sub mnuAutoDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoDisconect.Click
        subAutoDisconect()
    End Sub

    Private Sub StatusBarDoubleClick() Handles lblConectionStatusStatusBar.DoubleClick
        ' Double-clicking the status bar text toggles the connection by calling the same click
        ' handlers as the menu; connecting and disconnecting states fall through and do nothing.
        Select Case ConnectionStatus
            Case enConnectionStatus.Connected
                ' Going through the click handler also disables the Disconnect menu item, just as
                ' a menu click does.
                mnuDisconnect_Click(Nothing, Nothing)
            Case enConnectionStatus.Disconnected
                mnuConnect_Click(Nothing, Nothing)
            Case Else
                'do nothing, the user is connecting or disconnecting
        End Select
    End Sub
#End Region

#Region "Inverter Data Menu"

    Private Sub mnuDownloadAll_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDownloadAll.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuDownloadAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadAll.Click
        ' Downloads every record type for all phases with no date bounds (both dates are Nothing)
        ' and without slaves; the handlers below differ only in the enDownloadType they pass.
        subDownloadRawDataOfType(Me, enDownloadType.All, Nothing, Nothing, enDownloadPhase.All, False)
    End Sub

    Private Sub mnuDownloadAllEventData_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDownloadAllEventData.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuDownloadAllEventData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadAllEventData.Click
        subDownloadRawDataOfType(Me, enDownloadType.Events, Nothing, Nothing, enDownloadPhase.All, False)
    End Sub

    Private Sub mnuDownloadAllDetailedData_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDownloadAllDetailedData.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuDownloadAllDetailedData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadAllDetailedData.Click
        subDownloadRawDataOfType(Me, enDownloadType.ShortTerm, Nothing, Nothing, enDownloadPhase.All, False)
    End Sub

    Private Sub mnuDownloadAllDailySummaryData_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDownloadAllDailySummaryData.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuDownloadAllDailySummaryData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadAllDailySummaryData.Click
        subDownloadRawDataOfType(Me, enDownloadType.LongTerm, Nothing, Nothing, enDownloadPhase.All, False)
    End Sub

    Private Sub mnuDownloadTodays_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDownloadTodays.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuDownloadTodays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadTodays.Click
        ' The range runs from midnight on the inverter's current date up to the inverter's current
        ' time; for example an InverterTime of 14:35:10 gives 00:00:00 to 14:35:10 of that same
        ' day, based on the inverter clock rather than the PC clock.
        subDownloadRawDataOfType(Me, enDownloadType.Today, New Date(InverterTime.Year, InverterTime.Month, InverterTime.Day, 0, 0, 0), _
        InverterTime, enDownloadPhase.All, False)
    End Sub

    Private Sub mnuCustomDownload_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuCustomDownload.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuCustomDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCustomDownload.Click
        Dim oCustomDownloadGUI As diaCustomDownloadConfig

        oCustomDownloadGUI = New diaCustomDownloadConfig

        ' Nothing is downloaded unless the dialog returns OK; the dialog is disposed afterwards
        ' either way.
        If oCustomDownloadGUI.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim dtStartDate As Date
            Dim dtEndDate As Date
            Dim intDownloadPhase As enDownloadPhase
            Dim chkIncludeSlaves As Boolean
            ' The start is moved to 00:00:00 and the end to 23:59:59, so both chosen days are
            ' fully included; picking day 3 at 10:00 through day 5 at 08:00 gives day 3 00:00:00
            ' to day 5 23:59:59.
            dtStartDate = New Date(oCustomDownloadGUI.dtpStartDate.Value.Year, oCustomDownloadGUI.dtpStartDate.Value.Month, oCustomDownloadGUI.dtpStartDate.Value.Day, 0, 0, 0)
            dtEndDate = New Date(oCustomDownloadGUI.dtpEndDate.Value.Year, oCustomDownloadGUI.dtpEndDate.Value.Month, oCustomDownloadGUI.dtpEndDate.Value.Day, 23, 59, 59)
            intDownloadPhase = oCustomDownloadGUI.GetDownloadPhasesFromGUI
            If oCustomDownloadGUI.rbDateAll.Checked = True Then
                ' Selecting all dates replaces both bounds with Nothing, which for Date is its
                ' default value, the same as the unbounded downloads above.
                dtStartDate = Nothing
                dtEndDate = Nothing
            End If
            chkIncludeSlaves = oCustomDownloadGUI.chkIncludeSlaves.Checked


            ' The download type comes from the dialog itself, while dates, phases and the slave
            ' option are read from its controls above.
            subDownloadRawDataOfType(Me, oCustomDownloadGUI.DownloadType, dtStartDate, dtEndDate, intDownloadPhase, chkIncludeSlaves)
        End If

        oCustomDownloadGUI.Dispose()

    End Sub

    Private Sub mnuDisconectOnDownloadCompletion_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDisconectOnDownloadCompletion.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then DisplayHelpDoc(".indd:mnPerformanceData")
    End Sub

    Private Sub mnuDisconectOnDownloadCompletion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisconectOnDownloadCompletion.Click
    End Sub

#End Region

#Region "Help Click"

    ''' <summary>
    ''' Also wired to the form's HelpRequested event, so pressing F1 on the form opens the same
    ''' help-on-help window.
    ''' </summary>
    Private Sub mnuHowToAccessHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.HelpRequested, mnuHowToAccessHelp.Click
        fclsHelpOnHelp.display(fclsHelpOnHelp.enViewMode.FromSPLINK)
    End Sub

#Region "HelpCheckBoxes"
    Private Sub mnuShowHelpOnStartUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowHelpOnStartUp.Click
        ' The Checked value has already changed when Click fires, so the stored registry value (1
        ' or 0) matches the menu's new state.
        If mnuShowHelpOnStartUp.Checked = True Then
            SetRegistryValue("DisplayHelpOnStartUp", 1, "")
        Else
            SetRegistryValue("DisplayHelpOnStartUp", 0, "")
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for changes made by code as well as by the user, so setting this check
    ''' box from code also writes the registry value.
    ''' </summary>
    Private Sub DontShowHelpReminder(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHelpReminderDoNotShow.CheckedChanged


        If cbHelpReminderDoNotShow.Checked = True Then
            SetRegistryValue("DoNotDisplayHelpReminder", 1, "")
        Else
            SetRegistryValue("DoNotDisplayHelpReminder", 0, "")
        End If
    End Sub

#End Region
    Private Sub mnuSPLINKSupportWebPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSPLINKSupportWebPage.Click
        ' The page opens in the default browser, with the software version from
        ' WebCompareSoftwareVersion appended after a V in the query string.
        System.Diagnostics.Process.Start("http://www.dalsalio.example/splink?Help" & "&SPLINK=V" & WebCompareSoftwareVersion)
    End Sub
    Private Sub mnuViewSP_LINKUserManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSP_LINKUserManual.Click
        Dim strLocOfFle As String = HelpFile_NameAndPath

        strLocOfFle = strLocOfFle.Replace(" ", "%20")
        strLocOfFle = "file:///" & strLocOfFle

        '-check whether Acrobat Reader is installed, (maybe this will work if Acrobat is installed)
        If My.Computer.Registry.LocalMachine.OpenSubKey _
        ("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\AcroRd32.exe", False) Is Nothing Then
            'There is no software registered with Windows to open Acrobat Reader
            'sometimes the reader is not registered, but acrobat is on the machine
            If My.Computer.Registry.LocalMachine.OpenSubKey _
            ("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\Acrobat.exe", False) Is Nothing Then
                'There is no software registered with Windows to open Acrobat

                'If no version of acrobat is registered, running this code can pop up a dialog window asking which program
                'should open the file. The user can then press cancel, which throws an exception:
                Try
                    ' Reached only when neither of the two App Paths registry keys exists;
                    ' Process.Start hands the URI to whatever program the shell has for the file
                    ' type.
                    System.Diagnostics.Process.Start(strLocOfFle)
                Catch ex As Exception
                    MessageBox.Show("The SP LINK user manual can not be displayed!" & vbCrLf & vbCrLf & "Please install Adobe Acrobat or Reader, version 7 or higher, for the context sensitive help system to work." & vbCrLf & _
                    "or" & vbCrLf & _
                    "You could install another PDF viewer which will enable you to view the help document but the context sensitive help will not work.", _
                    "SP LINK", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Information)
                End Try
                ' Exits even when the fallback open succeeded, so DisplayHelpDoc is only used when
                ' one of the registry keys was found.
                Exit Sub
            End If
        End If

        ' With a registered reader the manual is opened at its start through the same help routine
        ' as the right-click topics.
        DisplayHelpDoc(".indd:StartOfDoc")
    End Sub
    Private Sub mnuViewSP_PROUserManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSP_PROUserManual.Click

        Try
            ' Process.Start hands the path to the shell's default program for the file; any
            ' failure, including no program for the file type, shows the message below instead.
            System.Diagnostics.Process.Start(SPPROManualFile_NameAndPath)

        Catch ex As Exception
            MessageBox.Show("The SP PRO user manual can not be displayed!" & vbCrLf & vbCrLf & "Please install Adobe Acrobat or Reader, version 7 or higher, for the context sensitive help system to work." & vbCrLf & _
            "or" & vbCrLf & _
            "You could install another PDF viewer which will enable you to view the help document but the context sensitive help will not work.", _
            "SP LINK", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub mnuViewSP_PRO_GOUserManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSP_PRO_GOUserManual.Click
        Try
            ' Same pattern as the handler above, with a different manual path; a failure shows the
            ' same message text.
            System.Diagnostics.Process.Start(SPPROGOManualFile_NameAndPath)

        Catch ex As Exception
            MessageBox.Show("The SP PRO user manual can not be displayed!" & vbCrLf & vbCrLf & "Please install Adobe Acrobat or Reader, version 7 or higher, for the context sensitive help system to work." & vbCrLf & _
            "or" & vbCrLf & _
            "You could install another PDF viewer which will enable you to view the help document but the context sensitive help will not work.", _
            "SP LINK", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
        End Try
    End Sub
    Private Sub mnuMigratingLegacySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMigratingLegacySettings.Click
        Try
            ' Same open-or-message pattern for the migration guide, showing the same message text
            ' on failure.
            System.Diagnostics.Process.Start(MigratingLegacySettingsManualFile_NameAndPath)

        Catch ex As Exception
            MessageBox.Show("The SP PRO user manual can not be displayed!" & vbCrLf & vbCrLf & "Please install Adobe Acrobat or Reader, version 7 or higher, for the context sensitive help system to work." & vbCrLf & _
            "or" & vbCrLf & _
            "You could install another PDF viewer which will enable you to view the help document but the context sensitive help will not work.", _
            "SP LINK", _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)
        End Try
    End Sub

#End Region

#Region "About"
    Private Sub mnuAboutSP_LINK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAboutSP_LINK.Click

        ' Calls ShowDialog on the form's default instance, so it opens modally over the main form.
        fclsAbout.ShowDialog()
    End Sub
#End Region

#End Region

#Region "Error Checking"

    '-TEXT CHANGED

    Private Sub tbSiteName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSiteName.KeyPress
        ' Each rejected character is compared on its own; e.Handled = True stops it from being
        ' inserted, and KeyPress doesn't fire for pasted text, so this filter covers typing only.
        If CStr(e.KeyChar) = "\" Or CStr(e.KeyChar) = "/" Or CStr(e.KeyChar) = ":" Or _
         CStr(e.KeyChar) = "*" Or CStr(e.KeyChar) = "?" Or e.KeyChar = Chr(34) Or _
      CStr(e.KeyChar) = "<" Or CStr(e.KeyChar) = ">" Or CStr(e.KeyChar) = "|" Or _
       CStr(e.KeyChar) = "." Or CStr(e.KeyChar) = "," Or CStr(e.KeyChar) = ";" Or _
        CStr(e.KeyChar) = "[" Or CStr(e.KeyChar) = "]" Or CStr(e.KeyChar) = "=" Then
            e.Handled = True
            ' The tooltip is shown on the group box, so the text box Location (which is relative
            ' to that group box) plus its height places the tip just below the box for 5000 ms.
            ToolTip1.Show("The Site Name cannot contain any of the following characters:" & vbLf & vbCr & " \ / : * ? " & Chr(34) & " < > | . , ; [ ] =", gbSiteDetails, tbSiteName.Location + New Point(0, tbSiteName.Height), 5000)
        ElseIf CStr(e.KeyChar) = " " And tbSiteName.Text.Length = 0 Then
            e.Handled = True
            ToolTip1.Show("The Site Name cannot start with a space:", gbSiteDetails, tbSiteName.Location + New Point(0, tbSiteName.Height), 5000)
        Else
            ' Any accepted key hides a tooltip still showing from an earlier rejection.
            ToolTip1.Hide(gbSiteDetails)
        End If
    End Sub

    Private Sub tbModemNumber_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbModemNumber.KeyPress
        ' Backspace must be on the allowed list because it also arrives through KeyPress; without
        ' it the user couldn't delete characters.
        If e.KeyChar = " " Or e.KeyChar = "," Or e.KeyChar = ControlChars.Back Or CStr(e.KeyChar) = "0" Or CStr(e.KeyChar) = "1" Or _
        CStr(e.KeyChar) = "2" Or CStr(e.KeyChar) = "3" Or CStr(e.KeyChar) = "4" Or CStr(e.KeyChar) = "5" Or CStr(e.KeyChar) = "6" Or _
        CStr(e.KeyChar) = "7" Or CStr(e.KeyChar) = "8" Or CStr(e.KeyChar) = "9" Then
            ToolTip1.Hide(tbModemNumber)
        Else
            ToolTip1.Show("The ""Modem Number"" may only contain numbers, spaces and commas.", tabConnection, tbModemNumber.Location + New Point(0, tbModemNumber.Height), 5000)
            ' Handled = True drops the character, so letters and other symbols never reach the
            ' text.
            e.Handled = True
        End If
    End Sub

    '-MOUSE DOWN CLICK

    Private Sub btnFindDirectConnectedSPPRO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnFindDirectConnectedSPPRO.MouseDown


        ' Works on MouseDown, so any button other than right, including the middle button, starts
        ' the search.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:FindDirectConnectedSPPRO")
        Else
            FindDirectConnectedSPPRO()
        End If
    End Sub

    Private Sub btnAssociateNewConfig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAssociateNewConfig.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:tpSPPRODetails")
        Else
            ' Left or other non-right presses run the same action as the menu entry below.
            AssociateNewConfigAction()
        End If

    End Sub
    Private Sub mnuAssociateNewConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AssociateNewConfigAction()
    End Sub
    ''' <summary>
    ''' Creates a new configuration and saves it next to the current site file, then records its
    ''' full path on the form; the text box changes only when the save reports success.
    ''' </summary>
    Public Sub AssociateNewConfigAction()
        Dim strConfigFilename As String
        Dim strConfigFileNameFullPath As String

        ' Exits if the new configuration isn't loaded (the call returns False), so nothing is
        ' saved or associated.
        If mConfig.fnLoadNewConfigForUser() = False Then Exit Sub

        ' The candidate name joins the site file's last path part, without its extension, with "
        ' Config1.SPLC"; for a site file Farm.SPLS the candidate is "Farm Config1.SPLC".
        strConfigFilename = fnRemoveFileExtension(fnLastNameOfPath(CurrentSiteFileNameAndLoc)) & " Config1.SPLC"
        ' GenerateUsableConfigName receives the site's folder along with the candidate, and its
        ' result replaces the candidate name.
        strConfigFilename = GenerateUsableConfigName(fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc), strConfigFilename)
        ' The full path is the site file's folder, a backslash and the chosen name, so the
        ' configuration is written in the same folder as the site file.
        strConfigFileNameFullPath = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc) & "\" & strConfigFilename

        If mConfig.subSaveConfigSettingsToFile(strConfigFileNameFullPath) Then
            ' The site's associated-configuration field points at the new file only after
            ' subSaveConfigSettingsToFile returns True.
            tbConfigFileWhichIsAssociatedToCurrentSite.Text = strConfigFileNameFullPath
        End If


    End Sub

#End Region

End Class
