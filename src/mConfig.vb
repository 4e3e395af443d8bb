Imports System.IO
Imports Microsoft.Win32

Partial Module mConfig
    Friend Const ConfigFileExtension As String = "SPLC"
    Friend Const DefaultFileNameForNewConfigFile As String = "NewConfigurationFile"
    Friend Const ACSourcePowerACVoltage As Integer = 240   ' We use 240V supplies throughout the SP PRO Site Pro installations.
    Friend Const BatteryVolts120 As Integer = 120   ' We use 120V banks in SP PRO Multi-phase installations.

    ' This general shift of values is to be used where applicable.....
    Friend Const GenerationManagementExportPowerFactor As Single = 1.2
    Friend Const ACSourceImportExportMinSeparationkW As Single = 0

    ' The following 4 items are used to indicate to the user where possible conflicts would occur if the inverter configuration were not
    ' initially set up when the first selections were made for the APPLICATION TYPE, BATTERY TYPE and GEN AUTO RUN LOGIC.
    ' If the application type (as stored in AE 3) was setup (now or prior) for "sub-hour solar shift" then the Gen Auto Run must be set to "Load Control" and
    ' the BATTERY TYPE stored in register 49154 must be set to "4 = Lithium custom".
    Friend CurrentApplicationType As String
    Friend CurrentMultiPhaseStructure As String
    Friend CurrentBatterylessMode As String
    Friend CurrentBatteryType As String

    Friend CurrentDigitalControlOutput As String
    Friend CurrentAnalogControlOutput As String
    Friend CurrentAnalogControlOutput_L2 As String
    Friend CurrentAnalogControlOutput_L3 As String
    Friend CurrentAnalogControlOutput_L4 As String

    Friend CurrentGeneratorRunOutput As String
    Friend CurrentGeneratorStartOutput As String
    Friend CurrentAlarmOutput As String
    Friend CurrentAcLoadKwhCtrlOutput As String
    Friend CurrentAcLoadKwhCtrlOutput_L2 As String
    Friend CurrentAcLoadKwhCtrlOutput_L3 As String
    Friend CurrentAcLoadKwhCtrlOutput_L4 As String
    Friend CurrentAcLoadKwCtrlOutput As String
    Friend CurrentAcLoadKwCtrlOutput_L2 As String
    Friend CurrentAcLoadKwCtrlOutput_L3 As String
    Friend CurrentAcLoadKwCtrlOutput_L4 As String

    Friend CurrentExternalRegulatorBypass As String
    Friend CurrentExternalRegulatorControl As String
    Friend CurrentAcCoupledInverterControl As String
    Friend CurrentZeroPercentAcCoupledControl As String
    Friend CurrentZeroPercentAcCoupledControl_L2 As String
    Friend CurrentZeroPercentAcCoupledControl_L3 As String
    Friend CurrentZeroPercentAcCoupledControl_L4 As String
    Friend CurrentExternalMaximumPowerPoint As String

    Friend CurrentRemoteAcInputContactor As String
    Friend CurrentRemoteAcInputContactor_L2 As String
    Friend CurrentRemoteAcInputContactor_L3 As String
    Friend CurrentRemoteAcInputContactor_L4 As String
    Friend CurrentAcSourceInToleranceOutput As String
    Friend CurrentAcSourceInToleranceOutput_L2 As String
    Friend CurrentAcSourceInToleranceOutput_L3 As String
    Friend CurrentAcSourceInToleranceOutput_L4 As String
    Friend CurrentHighBatteryAlert As String
    Friend CurrentHighBatteryAlert_L2 As String
    Friend CurrentHighBatteryAlert_L3 As String
    Friend CurrentHighBatteryAlert_L4 As String

    Friend CurrentInitialOutput As String
    Friend CurrentInitialOutput_L2 As String
    Friend CurrentInitialOutput_L3 As String
    Friend CurrentInitialOutput_L4 As String
    Friend CurrentBulkOutput As String
    Friend CurrentBulkOutput_L2 As String
    Friend CurrentBulkOutput_L3 As String
    Friend CurrentBulkOutput_L4 As String
    Friend CurrentAbsorbOutput As String
    Friend CurrentAbsorbOutput_L2 As String
    Friend CurrentAbsorbOutput_L3 As String
    Friend CurrentAbsorbOutput_L4 As String
    Friend CurrentFloatOutput As String
    Friend CurrentFloatOutput_L2 As String
    Friend CurrentFloatOutput_L3 As String
    Friend CurrentFloatOutput_L4 As String
    Friend CurrentEqualiseOutput As String
    Friend CurrentEqualiseOutput_L2 As String
    Friend CurrentEqualiseOutput_L3 As String
    Friend CurrentEqualiseOutput_L4 As String
    Friend CurrentSoCOutput As String
    Friend CurrentSoCOutput_L2 As String
    Friend CurrentSoCOutput_L3 As String
    Friend CurrentSoCOutput_L4 As String
    Friend CurrentBatteryVoltageOutput As String
    Friend CurrentBatteryVoltageOutput_L2 As String
    Friend CurrentBatteryVoltageOutput_L3 As String
    Friend CurrentBatteryVoltageOutput_L4 As String
    Friend CurrentTimedAssertOutput As String
    Friend CurrentTimedAssertOutput_L2 As String
    Friend CurrentTimedAssertOutput_L3 As String
    Friend CurrentTimedAssertOutput_L4 As String

    Friend CurrentBackupSelectOutput As String
    Friend CurrentBackupSelectOutput_L2 As String
    Friend CurrentBackupSelectOutput_L3 As String
    Friend CurrentBackupSelectOutput_L4 As String
    Friend CurrentAcCoupledAlarmOutput As String
    Friend CurrentAcCoupledAlarmOutput_L2 As String
    Friend CurrentAcCoupledAlarmOutput_L3 As String
    Friend CurrentAcCoupledAlarmOutput_L4 As String

    Friend OutputSelectionMethodIsRunning As Boolean
    Friend cbBatteryType_textChangedIsRunning As Boolean
    Friend cbApplicationType_textchangedIsRunning As Boolean
    Friend cbBatterylessMode_textChangedIsRunning As Boolean
    Friend cbAdvancedMultiPhaseStructure_textChangedIsRunning As Boolean
    Friend TextOfHeadingLabel As String
    Friend gConfigTabViewMode As enConfigTabViewMode
    Friend UserConfigFileLoadedOk As Boolean ' This is used for the CLI.

    Friend Const APPLICATION_TYPE_SETTINGS As String = "APPLICATION TYPE SETTINGS:"
    Friend Const BATTERY_TYPE_SETTINGS As String = "BATTERY TYPE SETTINGS:"
    Friend Const SYSTEM_SCHEDULER_SETTINGS As String = "SYSTEM SCHEDULER SETTINGS:"

    Friend ChangeHighlightingEnabled As Boolean = True

    Friend Const ACSourcePowerPowerFactor As Decimal = 0.8D
    Friend Const ACSourcePowerMaxKW As Decimal = 50D
    Friend Const ACSourcePowerMaxA As Decimal = 208.3D
    Friend Const ACSourcePowerMaxKVA As Decimal = 62.5D
    Friend Const ACSourcePowerMaxExtremeKW As Decimal = 250D
    ''' <summary>
    ''' Module fields are initialised once, in order, so the amps and kVA below are worked out from
    ''' the starting 50 kW and do not follow later changes to MaxTransferKW. Example: 50 × 1000 /
    ''' 240 = 208.33 A and 50 / 0.8 = 62.5 kVA, matching the constants above.
    ''' </summary>
    Friend MaxTransferKW As Decimal = ACSourcePowerMaxKW
    Friend MaxTransferA As Decimal = MaxTransferKW * 1000 / ACSourcePowerACVoltage
    Friend MaxTransferKVA As Decimal = MaxTransferKW / ACSourcePowerPowerFactor
    Friend ACSourcePowerExtensibleMaxKW As Decimal = ACSourcePowerMaxKW
    Friend ACSourcePowerExtensibleMaxA As Decimal = ACSourcePowerMaxA
    Friend ACSourcePowerExtensibleMaxKVA As Decimal = ACSourcePowerMaxKVA
    Friend MaxIslandingKW As Decimal = ACSourcePowerMaxKW
    ''' <summary>
    ''' Same sums as for transfer: 50 kW gives 208.33 A and 62.5 kVA, and later changes to
    ''' MaxIslandingKW do not update them.
    ''' </summary>
    Friend MaxIslandingA As Decimal = MaxIslandingKW * 1000 / ACSourcePowerACVoltage
    Friend MaxIslandingKVA As Decimal = MaxIslandingKW / ACSourcePowerPowerFactor
    Friend Const ACSourcePowerMinA As Decimal = 0.4D
    Friend Const ACSourcePowerMinKW As Decimal = 0.1D
    Friend Const ACSourcePowerMinKVA As Decimal = 0.1D

    Friend ShowWarningOnConfigOfInverter As Boolean = True

    Friend Const SafetyMargin_HiDCVolts As Decimal = 1.3333D
    Friend Const SafetyMargin_HiDCVoltsClear As Decimal = 1.32D
    Friend Const SafetyMargin_InitialReturnToFloat As Decimal = 0.995D
    Friend Const SafetyMargin_InitialReturnToFloat_LeadAcidWarning As Decimal = 0.95D
    Friend Const SafetyMargin_InitialReturnToFloat_LithiumCustomWarning As Decimal = 0.98D
    Friend Const SatefyMargin_ChargeOverrideMinSoCSeparationPercent As Decimal = 0D

    Friend InteractWithUserRegardingConfigSettingChanges As Boolean = True
    Friend GetTextOfLabelSucceeded As Boolean = False
    Friend ConfigSettingChangeHasNotBeenSavedToFile As Boolean = False
    Friend ConfigSettingChangeHasNotBeenSavedToInverter As Boolean = True
    Friend CurrentConfigFileNameAndLoc As String = ""

    Private InverterConfiguredWithCommonSettings As Boolean = False
    Private InverterConfiguredWithAppTypeSettings As Boolean = False
    Private InverterConfiguredWithBattTypeSettings As Boolean = False
    Private InverterPartiallyConfigured As Boolean = False

    Private HighlightsIntabInverter As Integer = 0
    Private HighlightsIntabBattery As Integer = 0
    Private HighlightsIntabCharger As Integer = 0
    Private HighlightsIntabAC_Source As Integer = 0
    Private HighlightsIntabACInput As Integer = 0
    Private HighlightsIntabGenControllerSettings As Integer = 0
    Private HighlightsIntabGenAutoRun As Integer = 0
    Private HighlightsIntabSystem As Integer = 0
    Private HighlightsIntabIO As Integer = 0
    Private HighlightsIntabShunts As Integer = 0
    Private HighlightsIntabUnExposedSettings As Integer = 0

    ' This routine is called at startup and when the inverter is to be setup-up/configured.
    Friend Sub SetState(ByVal state As Byte)
        ' State 3 enables the read and write controls; states 4 and 6 disable them; any other
        ' value leaves them as they are.
        If state = 3 Then
            fclsMain.btnGetInvertersConfig.Enabled = True
            fclsMain.btnConfigureInverter.Enabled = True
            fclsMain.GetConfigurationToolStripMenuItem.Enabled = True
            fclsMain.SetConfigurationToolStripMenuItem.Enabled = True
        ElseIf state = 6 Then
            fclsMain.btnGetInvertersConfig.Enabled = False
            fclsMain.btnConfigureInverter.Enabled = False
            fclsMain.GetConfigurationToolStripMenuItem.Enabled = False
            fclsMain.SetConfigurationToolStripMenuItem.Enabled = False
        ElseIf state = 4 Then
            fclsMain.btnGetInvertersConfig.Enabled = False
            fclsMain.btnConfigureInverter.Enabled = False
            fclsMain.GetConfigurationToolStripMenuItem.Enabled = False
            fclsMain.SetConfigurationToolStripMenuItem.Enabled = False
        End If
    End Sub

    Friend Sub InitConfig()
        fclsMain.tabInverter.Tag = 0
        fclsMain.tabBattery.Tag = 0
        fclsMain.tabCharger.Tag = 0
        fclsMain.tabAC_Source.Tag = 0
        fclsMain.tabACInput.Tag = 0
        fclsMain.tabGenControllerSettings.Tag = 0
        fclsMain.tabGenAutoStart.Tag = 0
        fclsMain.tabSystem.Tag = 0
        fclsMain.tabIO.Tag = 0
        fclsMain.TabShunts.Tag = 0
        fclsMain.tabUnExposedSettings.Tag = 0
        ChangeHighlightingEnabled = False ' Set initially to false to allow system to initialise before loading user of where to start CLI or GUI.

        Dim LoadDefaultSettings As Boolean = True
        If (Not NormalSpLinkStart) Or LoadLastSiteOnStartup Then
            If (Not fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = "") And File.Exists(fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text) Then
                ' It has found a site file on startup and it has set the box text to be the filename ( and path if possible).
                CurrentConfigFileNameAndLoc = fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text
                ' Storing the site's config path here means the registry read below picks it up,
                ' so a file named by the site wins over the one remembered from last time.
                subSaveCurrentConfigFileNameAndLocToRegistry()
            End If
            ' A site file with no config file of its own falls back to factory defaults.
            If (Not CurrentSiteFileNameAndLoc = "") And fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = "" Then
                LoadDefaultConfigSettings()
            Else ' load last config if it exists and user wants it to load
                ' --- This reads the last Config File name and path from the Registry. This is used at start-up
                CurrentConfigFileNameAndLoc = GetRegistryValueString("CurrentConfig", "", "")
                If Not CurrentConfigFileNameAndLoc = "" Then
                    If System.IO.File.Exists(CurrentConfigFileNameAndLoc) Then
                        ' Cleared before the load is tried, so a failed load gets its defaults on
                        ' the branch below and the defaults block at the end does not run as well.
                        LoadDefaultSettings = False
                        If LoadUserDefinedConfigSettings(CurrentConfigFileNameAndLoc, False) Then
                            fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = CurrentConfigFileNameAndLoc
                        Else
                            LoadDefaultConfigSettings() ' Config file name saved not the final config file used.
                        End If
                    End If
                End If
            End If
        End If
        If LoadDefaultSettings Then
            '  error... no config file found so start with factory defaults file Or the site file does not have an associated Configuration file in it
            CurrentConfigFileNameAndLoc = ""
            LoadDefaultConfigSettings()
        End If

        ChangeHighlightingEnabled = True ' Allow highlighting of content of view unit fields that have yet to be written to the inverter. 
    End Sub
    ' This routine is called from both Load... routines and prior to closing. 
    Friend Sub subSaveCurrentConfigFileNameAndLocToRegistry()
        ' Save the loaded config file path and name into the current user's registry key as CurrentConfig
        Try
            Dim mykey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(RegistryPathUser)
            If mykey Is Nothing Then ' Unable to create the sub key as no permission to write to user rights for this directory.
            Else
                If Not CurrentConfigFileNameAndLoc = "" Then
                    mykey.SetValue("CurrentConfig", CurrentConfigFileNameAndLoc, Microsoft.Win32.RegistryValueKind.String)
                Else
                    ' And binds tighter than Or, so this reads (site file set And normal start) Or
                    ' not a normal start. On a normal start with no site file the remembered path
                    ' is left as it was rather than blanked.
                    If Not CurrentSiteFileNameAndLoc = "" And NormalSpLinkStart Or (Not NormalSpLinkStart) Then
                        mykey.SetValue("CurrentConfig", "", Microsoft.Win32.RegistryValueKind.String) ' blank as we are using 'factory default' config file template.
                    End If
                End If
            End If
            ' Any failure in this block, including being unable to open the key, ends in the empty
            ' Catch, so the remembered path is simply not updated and no error reaches the user.
            mykey.Close()
        Catch
        End Try
    End Sub

    Friend Function fnWouldYouLikToSaveConfigChanges() As Boolean
        Dim DisplayMessageBox As Boolean = True
        ' This clears the unsaved flag for good, not just for this call, so a CLI site download
        ' never stops on the prompt.
        If FoundCLI_Download_SiteFile Then
            ConfigSettingChangeHasNotBeenSavedToFile = False ' Force this routine to think there are no changes to save for the CLI.
        End If

        ' Case DisplayMessageBox matches True, so the prompt is shown only when there are unsaved
        ' changes. A True result means the caller may go on: nothing to save, saved, or discarded.
        ' False means the user cancelled or the save failed.
        Select Case ConfigSettingChangeHasNotBeenSavedToFile
            Case False
                Return True
            Case DisplayMessageBox
                ' YesNoCancel can only return these three results, so every path through the
                ' prompt returns a value.
                Select Case MessageBox.Show("Do you want to save the changes to the current Unit Configuration?", "SP LINK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
                    ' Setup yes/no so it can called from the various buttons. 'Message appears prior to loading a new version of the config screen
                    Case DialogResult.Yes
                        If fnSaveConfigOrSaveConfigAs(False, False) Then
                            Return True
                        Else
                            Return False
                        End If
                    Case DialogResult.No
                        Return True
                    Case DialogResult.Cancel
                        Return False
                End Select
        End Select
    End Function

    Friend Function fnLoadNewConfigForUser() As Boolean
        ' This is used by CLI
        If fnWouldYouLikToSaveConfigChanges() = False Then
            Return False
        End If
        ' Reached only when the save prompt lets the caller go on; a False result above leaves the
        ' current settings untouched.
        LoadDefaultConfigSettings()
        Return True
    End Function

    Friend Function fnAllowUserToSelectConfigAndLoadIt() As Boolean
        ' Returns False only when the save prompt is cancelled or the save fails. Cancelling the
        ' file dialog, or a file that fails to load, still returns True.
        If fnWouldYouLikToSaveConfigChanges() = False Then
            Return False
        End If

        ' Seek the Location of config File
        Dim FileOpenDialogWindowForSettings As New OpenFileDialog
        ' The dialog opens in the site file's folder, then the site root folder, then the user's
        ' documents folder, whichever is first available.
        If Not CurrentSiteFileNameAndLoc = "" Then
            FileOpenDialogWindowForSettings.InitialDirectory = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc)
        ElseIf Not CurrentSiteFolderRootDirectory = "" Then
            FileOpenDialogWindowForSettings.InitialDirectory = CurrentSiteFolderRootDirectory
        Else
            FileOpenDialogWindowForSettings.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If

        FileOpenDialogWindowForSettings.Title = "Please Select A Configuration File To Load"
        FileOpenDialogWindowForSettings.Filter = "SP LINK Configuration Files (*.SPLC)|*.SPLC"
        FileOpenDialogWindowForSettings.FilterIndex = 1
        FileOpenDialogWindowForSettings.FileName = ""

        ' Get the config file from the user
        If Not (FileOpenDialogWindowForSettings.ShowDialog = System.Windows.Forms.DialogResult.Cancel) Then
            LoadUserDefinedConfigSettings(FileOpenDialogWindowForSettings.FileName, True)
        End If

        ' The dialog is disposed whether or not a file was chosen.
        FileOpenDialogWindowForSettings.Dispose()
        Return True
    End Function

    ''' <summary>
    ''' Sized for 224 common and 128 application entries; the loader grows them when the template
    ''' holds more.
    ''' </summary>
    Private DefaultSlaveConfig_Common(223) As UShort
    Private DefaultSlaveConfig_App(127) As UShort

    Friend Sub LoadDefaultSlaveConfigSettings()
        ' Load some of the defaults settings into the slave inverter holding buffers
        ' Currently only needed for GEN CONTROLS, Beeper lockout start / Stop times,
        ' Year to date roll over Day and Month and System Fault Recovery.
        Dim i As Integer
        Dim j As Integer

        i = 4
        j = 0
        ' Rows up to the APPLICATION TYPE SETTINGS header are copied in order; the header must be
        ' present or the loop runs past the end of the template. The array grows if the section
        ' holds more than 224 values.
        While Not DefaultSettingsTemplate.DefaultConfigurationFile(i, 0) = APPLICATION_TYPE_SETTINGS
            If j > UBound(DefaultSlaveConfig_Common) Then ReDim Preserve DefaultSlaveConfig_Common(j)
            DefaultSlaveConfig_Common(j) = Val(DefaultSettingsTemplate.DefaultConfigurationFile(i, 1))
            i = i + 1
            j = j + 1
        End While

        i = i + 1
        j = 0
        While Not DefaultSettingsTemplate.DefaultConfigurationFile(i, 0) = BATTERY_TYPE_SETTINGS
            If j > UBound(DefaultSlaveConfig_App) Then ReDim Preserve DefaultSlaveConfig_App(j)
            DefaultSlaveConfig_App(j) = Val(DefaultSettingsTemplate.DefaultConfigurationFile(i, 1))
            i = i + 1
            j = j + 1
        End While

        ' These parts of the config are set to default values.
        DefaultSlaveConfig_Common(70) = 0
        ' These zeroed entries, with entry 70 above, are set after the template copy so they
        ' replace whatever the template holds there.
        DefaultSlaveConfig_Common(71) = 0
        DefaultSlaveConfig_Common(100) = 0
        DefaultSlaveConfig_Common(105) = 0
        DefaultSlaveConfig_Common(106) = 0
        DefaultSlaveConfig_Common(109) = 0

        ' This array holds the current structure. We don't want to change the site structure in a slave inverter from the default unless the SPLC file requires it.
        DefaultSlaveConfig_Common(205) = CurrentMultiPhaseSiteStructure

        DefaultSlaveConfig_App(1) = 0
        DefaultSlaveConfig_App(5) = 0

        ' These values come from the form's current controls, so the slave defaults reflect what
        ' is on screen when this is called, not the template.
        With fclsMain
            DefaultSlaveConfig_Common(113) = fnGetNumericalValue(.nudStatOfChargeShutdownSoC)
            DefaultSlaveConfig_Common(133) = fnGetCTRatioValue(.nudExternalCTRatio)
            DefaultSlaveConfig_Common(2) = fnGetComboBoxValue(.cbBeeperControl)
            DefaultSlaveConfig_Common(3) = fnGetTimeValue(.dtpBeeperLockoutStartTime)
            DefaultSlaveConfig_Common(4) = fnGetTimeValue(.dtpBeeperLockoutStopTime)
            DefaultSlaveConfig_Common(155) = fnGetDayFromDayMonthDTPWBC(.dtpYearToDateRollOverDate)
            DefaultSlaveConfig_Common(156) = fnGetMonthFromDayMonthDTPWBC(.dtpYearToDateRollOverDate)
            DefaultSlaveConfig_Common(54) = fnGetDetailedDataLogInterval(.cbDetailedDataLogInterval)
            DefaultSlaveConfig_Common(128) = fnGetComboBoxValue(.cbSystemFaultRecovery)
            DefaultSlaveConfig_App(65) = fnGetComboBoxValue(.cbGridFailBeeper)
            DefaultSlaveConfig_App(16) = fnGetComboBoxValue(.cbUnitFaultRecovery)
        End With
    End Sub

    ' This routine enables other parts of the code to see the default configuration of an inverter to work with rather than it's current configuration
    Friend Function GetDefaultCommonConfigValue(ByVal Setting As UInteger) As UShort
        ' Setting is a holding-register number and must be at least 49152, because the subtraction
        ' is done in UInteger and cannot go below zero. Example: register 49152 gives index 0,
        ' which after the offset below reads template row 4.
        Dim IndexIntoDefaultConfigTable As UInteger = Setting - 49152 ' The Register Number is turned into an index into the default table.
        ' Indexes above 197 are moved down by 32 before the row offset is added. Example: register
        ' 49352 gives 200, then 168, then template row 172.
        If IndexIntoDefaultConfigTable > 197 Then
            IndexIntoDefaultConfigTable = IndexIntoDefaultConfigTable - 32 'Shift it down to allow for the gap between the register ranges.
        End If
        ' Row 4 is where the common section starts, the same starting row used by
        ' LoadDefaultConfigSettings and LoadDefaultSlaveConfigSettings, so the three must stay in
        ' step.
        IndexIntoDefaultConfigTable = IndexIntoDefaultConfigTable + 4
        ' There are extra values in the defaultdefaultsettingstemplate as it holds application, battery and system scheduler settings
        ' as well as common settings hence an additional offset.
        Return Val(DefaultSettingsTemplate.DefaultConfigurationFile(IndexIntoDefaultConfigTable, 1))

    End Function

    Friend Sub LoadDefaultConfigSettings()

        ' Define some temporary Arrays
        Dim i As Integer
        Dim j As Integer
        Dim TempDefaultsCommon(3, 223) As UShort
        Dim TempDefaultsApplicationType(3, 127) As UShort
        Dim TempDefaultsBatteryType(3, 127) As UShort
        Dim TempDefaultsSystemScheduler(3, 255) As UShort

        i = 4
        j = 0
        While Not DefaultSettingsTemplate.DefaultConfigurationFile(i, 0) = APPLICATION_TYPE_SETTINGS
            If j > UBound(TempDefaultsCommon, 2) Then ReDim Preserve TempDefaultsCommon(3, j)

            ' All four copies start equal to the default so no field is seen as differing from the
            ' file or the inverter after a reset.
            TempDefaultsCommon(Config_Default, j) = Val(DefaultSettingsTemplate.DefaultConfigurationFile(i, 1))
            TempDefaultsCommon(Config_View, j) = TempDefaultsCommon(Config_Default, j)
            TempDefaultsCommon(Config_SPLCFile, j) = TempDefaultsCommon(Config_Default, j)
            TempDefaultsCommon(Config_Inverter, j) = TempDefaultsCommon(Config_Default, j)
            i = i + 1 ' skip to next line in table and index of array
            j = j + 1
        End While

        ' Skips the section header row.
        i = i + 1   ' Skip to the next set of parameters.
        j = 0
        While Not DefaultSettingsTemplate.DefaultConfigurationFile(i, 0) = BATTERY_TYPE_SETTINGS
            If j > UBound(TempDefaultsApplicationType, 2) Then ReDim Preserve TempDefaultsApplicationType(3, j)
            TempDefaultsApplicationType(Config_Default, j) = Val(DefaultSettingsTemplate.DefaultConfigurationFile(i, 1))
            TempDefaultsApplicationType(Config_View, j) = TempDefaultsApplicationType(Config_Default, j)
            TempDefaultsApplicationType(Config_SPLCFile, j) = TempDefaultsApplicationType(Config_Default, j)
            TempDefaultsApplicationType(Config_Inverter, j) = TempDefaultsApplicationType(Config_Default, j)
            i = i + 1
            j = j + 1
        End While

        i = i + 1   ' Skip to the next set of parameters.
        j = 0
        While Not DefaultSettingsTemplate.DefaultConfigurationFile(i, 0) = SYSTEM_SCHEDULER_SETTINGS
            If j > UBound(TempDefaultsBatteryType, 2) Then ReDim Preserve TempDefaultsBatteryType(3, j)
            TempDefaultsBatteryType(Config_Default, j) = Val(DefaultSettingsTemplate.DefaultConfigurationFile(i, 1))
            TempDefaultsBatteryType(Config_View, j) = TempDefaultsBatteryType(Config_Default, j)
            TempDefaultsBatteryType(Config_SPLCFile, j) = TempDefaultsBatteryType(Config_Default, j)
            TempDefaultsBatteryType(Config_Inverter, j) = TempDefaultsBatteryType(Config_Default, j)
            i = i + 1
            j = j + 1
        End While

        i = i + 1   ' Skip to the next set of parameters.
        j = 0
        ' The scheduler section has no closing header, so it runs to the last row of the template.
        While i < DefaultSettingsTemplate.DefaultConfigurationFile.GetLength(0)
            If j > UBound(TempDefaultsSystemScheduler, 2) Then ReDim Preserve TempDefaultsSystemScheduler(3, j)
            TempDefaultsSystemScheduler(Config_Default, j) = Val(DefaultSettingsTemplate.DefaultConfigurationFile(i, 1))
            TempDefaultsSystemScheduler(Config_View, j) = TempDefaultsSystemScheduler(Config_Default, j)
            TempDefaultsSystemScheduler(Config_SPLCFile, j) = TempDefaultsSystemScheduler(Config_Default, j)
            TempDefaultsSystemScheduler(Config_Inverter, j) = TempDefaultsSystemScheduler(Config_Default, j)
            i = i + 1
            j = j + 1
        End While

        ' Load the tables into the settings. The user won't be asked about the changes being stored as InteractWithUserRegardingConfigSettingChanges = false
        InteractWithUserRegardingConfigSettingChanges = False
        ' The flag cleared just above must stay False through all four loaders so settings change
        ' without prompting; it is set back to True straight after.
        subLoadArrayToSettings_Common(TempDefaultsCommon, False, fclsMain.cbInverterModel.Text, enConfigSource.Defaults)
        subLoadArrayToSettings_AppType(TempDefaultsApplicationType, False, fclsMain.cbInverterModel.Text, enConfigSource.Defaults)
        subLoadArrayToSettings_BattType(TempDefaultsBatteryType, False, fclsMain.cbInverterModel.Text, enConfigSource.Defaults)
        subLoadArrayToSettings_SystemScheduler(TempDefaultsSystemScheduler, False, fclsMain.cbInverterModel.Text, enConfigSource.Defaults)
        InteractWithUserRegardingConfigSettingChanges = True

        ShowWarningOnConfigOfInverter = True ' Enable warning to user that settings in their inverter will be over written prior to warning.
        mDataDisplay.subDisplayData_PortDesignationSubTabFromSPLINKConfig()
        mQuickView.subUpdateDataFieldNames_QuickViewTAb(False)
        ' With no file behind these settings there is nothing to reload; the file name is cleared
        ' below as well.
        fclsMain.btnReloadConfig.Enabled = False
        ' Fresh defaults have nothing to save to a file, but they have not been written to any
        ' inverter yet.
        ConfigSettingChangeHasNotBeenSavedToFile = False
        ConfigSettingChangeHasNotBeenSavedToInverter = True
        CurrentConfigFileNameAndLoc = ""
        ' Clear name of the config file in the  box under the Config screen where we display the name of the config file
        fclsMain.tbConfigFilePathInConfig.Text = ""
    End Sub

End Module
