Option Explicit On
Option Strict On

Imports SP_LINK.mGLOBALS
Imports SP_LINK.fclsMain
Imports SP_LINK.clsMessage
Imports SP_LINK.mFileAndFolderFunctions

Partial Module mConfig

#Region " Loading of Config Files after message from Selecting 'Open Config File' in File menu "
    Public Function LoadUserDefinedConfigSettings(ByVal ConfigFileNameAndPathToLoad As String, ByVal HighlightChanges As Boolean) As Boolean

        ' After a successful load, the settings match the file but are treated as not yet
        ' programmed into the inverter.
        If LoadConfigSettingsFromFile(ConfigFileNameAndPathToLoad, HighlightChanges) Then
            fclsMain.btnReloadConfig.Enabled = True
            ConfigSettingChangeHasNotBeenSavedToFile = False
            ConfigSettingChangeHasNotBeenSavedToInverter = True
            CurrentConfigFileNameAndLoc = ConfigFileNameAndPathToLoad
            fclsMain.tbConfigFilePathInConfig.Text = ConfigFileNameAndPathToLoad
            fclsMain.EnableOrDisableInverterDisconnect()
            fclsMain.EnableOrDisableSettingsAndReadingsByBatterylessMode()
            UserConfigFileLoadedOk = True
        Else
            UserConfigFileLoadedOk = False
        End If
        Return UserConfigFileLoadedOk
    End Function

#End Region

#Region " Saving of Config Files after message from Selecting 'Save Config File' in File menu "

    ''' <summary>
    ''' Saves the current settings. ForceBlindSave skips the configuration check and never shows the
    ''' dialog. Without ForceSaveAsFunctionality, a known file name is overwritten directly.
    ''' </summary>
    Public Function fnSaveConfigOrSaveConfigAs(ByVal ForceSaveAsFunctionality As Boolean, ByVal ForceBlindSave As Boolean) As Boolean
        Dim SaveFileDialog As SaveFileDialog
        Dim ConfigSaveFileName As String
        'If the config is not Okay don't allow saving of the incomplete or incorrect configuration.
        If Not ForceBlindSave Then
            If fclsMain.CheckConfigurationIsOkBeforeSavingToArray() = False Then
                Return False
            End If
        End If

        'if the current directory is known
        If (CurrentConfigFileNameAndLoc <> "") And (ForceSaveAsFunctionality = False) Then
            'just save the document
            If subSaveConfigSettingsToFile(CurrentConfigFileNameAndLoc) = True Then
                Return True
            Else
                Return False
            End If
        End If

        'Setup the save dialog
        SaveFileDialog = New SaveFileDialog
        SaveFileDialog.Title = "Save Configuration As"
        SaveFileDialog.Filter = "SP LINK Configuration Files (*.SPLC)|*.SPLC"
        SaveFileDialog.FilterIndex = 1

        'if it is not known what directory the user has previuosly loaded, base the save filename on the current loaded config document's filename
        If CurrentConfigFileNameAndLoc <> "" Then
            SaveFileDialog.InitialDirectory = fnRemoveLastNameFromPath(CurrentConfigFileNameAndLoc)
            Dim ConfigFileName As String = fnLastNameOfPath(CurrentConfigFileNameAndLoc)
            'If ConfigFileName starts with "New Config" then determine what is the next sequential number available.
            Dim StartWithNewConfig As Boolean = False
            If ConfigFileName.StartsWith("New Config") Then
                ' The number of characters between "New Config" and ".SPLC". For "New
                ' Config12.SPLC" it is 17 - 10 - 1 - 4 = 2, so indices 10..11 are checked. "New
                ' Config.SPLC" gives 0, so nothing is checked.
                Dim lengthOfNumber As Integer = ConfigFileName.Length - "New Config".Length - ".".Length - mConfig.ConfigFileExtension.Length
                Dim OnlyDigitsBetweenNewConfigAndDotSP As Boolean = True
                For LoopNumberChars As Integer = "New Config".Length To "New Config".Length + lengthOfNumber - 1
                    ' One digit is enough to count as a numbered default name.
                    If Char.IsDigit(ConfigFileName(LoopNumberChars)) = True Then
                        StartWithNewConfig = True
                    End If
                Next
            End If
            If StartWithNewConfig = True Then
                ' A numbered default name is replaced by the next unused one in the same folder
                ' rather than being overwritten.
                SaveFileDialog.FileName = fclsMain.GenerateUsableConfigName(SaveFileDialog.InitialDirectory, "New Config1.SPLC")
            Else
                SaveFileDialog.FileName = fnLastNameOfPath(CurrentConfigFileNameAndLoc)
            End If
            'else base the save filename on the current loaded site's filename
        ElseIf CurrentSiteFileNameAndLoc <> "" Then
            SaveFileDialog.InitialDirectory = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc)
            SaveFileDialog.FileName = fclsMain.GenerateUsableConfigName(SaveFileDialog.InitialDirectory, "New Config1.SPLC")
            'else base the save filename on the current loaded site's foldername
        ElseIf CurrentSiteFolderRootDirectory <> "" Then
            SaveFileDialog.InitialDirectory = CurrentSiteFolderRootDirectory
            SaveFileDialog.FileName = fclsMain.GenerateUsableConfigName(SaveFileDialog.InitialDirectory, "New Config1.SPLC")
        Else
            SaveFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            SaveFileDialog.FileName = fclsMain.GenerateUsableConfigName(SaveFileDialog.InitialDirectory, "New Config1.SPLC")
        End If

        'if we are forcing a blind save then save without showing the dialog
        If ForceBlindSave = True Then
            ' A bare file name is joined to the initial directory so the blind save does not
            ' depend on the process's current directory.
            If SaveFileDialog.FileName.Contains("\") = False Then
                SaveFileDialog.FileName = SaveFileDialog.InitialDirectory + "\" + SaveFileDialog.FileName
            End If
            If subSaveConfigSettingsToFile(SaveFileDialog.FileName) = True Then
                Return True
            Else
                Return False
            End If
        End If

        'Bring up the save dialog
        If SaveFileDialog.ShowDialog <> DialogResult.Cancel Then
            If subSaveConfigSettingsToFile(SaveFileDialog.FileName) = True Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

#End Region

#Region " Configuration Object and Methods, move to own class later "

    ''' <summary>
    ''' Programs the current settings into the connected SP PRO, or into every master and replica of
    ''' a multiphase system. Returns False on the first unit that fails. The flags for unsaved
    ''' changes and the warning are cleared only when every unit succeeded, because every failure
    ''' returns before reaching them.
    ''' </summary>
    Public Function ConfigureInverter() As Boolean

        'Set a busy cursor and update the main window, wait one seccond for a response
        fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected_BusyDownloading)

        Dim SendOk As Boolean = False

        Dim ConfigureInverterSplash As splashShowProgress = New splashShowProgress
        ConfigureInverterSplash.pbProgressBar.Hide()
        ConfigureInverterSplash.tbPassword.Visible = False
        ConfigureInverterSplash.pbProgressBar.Visible = False
        ConfigureInverterSplash.chkbCheckbox.Visible = False
        ConfigureInverterSplash.Show(fclsMain)

        ' This stays True for the rest of the run once any unit has succeeded. Later units see it
        ' when their connection is lost.
        InverterPartiallyConfigured = False

        'Erase the Service Setting Sentinel Tag
        mServiceTab.fnWriteServiceSetting(51732, {0}, enFrom.Write_ConfigSentinel)

        'The Service Settings will be programed only to the Master SP PRO.
        If (InverterConfigurationSettingsVersionNumber >= 38) And (CurrentMultiPhaseSiteStructure > 0) Then
            'setting up the MultiPhase, upload the common to all SP PRO Master and Slave
            'setting upgrade of MultiPhase, upload all Masters and then all Slaves on all four Phases
            mMultiPhase.PreviousMultiPhaseSPlinkGatewayID = mMultiPhase.CurrentMultiPhaseSplinkGatewayID
            'Use DestinationAddr to upload individually to every SP PRO in the MultiPhase
            Dim NotFound As Boolean = False
            ' This reloads the replica defaults before the run. Each replica write changes index
            ' 206 of the shared array.
            LoadDefaultSlaveConfigSettings()
            ' Phases 0..3 are L1, L2, L3 and Split. For each phase the master (SlaveNum 0) is
            ' programmed first, then up to three replicas.
            For PhaseNum As UInt16 = 0 To 3
                For SlaveNum As Integer = 0 To 3

                    If PhaseNum = 0 Then
                        If SlaveNum = 0 Then
                            ' ListBoxMasterL1 must hold at least one item. Items(0) on an empty
                            ' list throws.
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL1.Items(0).ToString) = False Then NotFound = True
                            ' The L1 master must answer as gateway ID 0, otherwise the run stops
                            ' before anything is sent.
                            If mMultiPhase.CurrentMultiPhaseSplinkGatewayID <> 0 Then NotFound = True
                        Else
                            ' Replica n uses list item n - 1. Missing or blank entries are
                            ' skipped, not treated as failures.
                            If SlaveNum > fclsMain.ListBoxSlaveL1.Items.Count Then Continue For
                            If fclsMain.ListBoxSlaveL1.Items(SlaveNum - 1).ToString = "" Then Continue For
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxSlaveL1.Items(SlaveNum - 1).ToString) = False Then NotFound = True
                        End If
                    End If
                    If PhaseNum = 1 Then
                        If MultiPhase_L2InUse = False Then Continue For
                        If fclsMain.ListBoxMasterL2.Items.Count = 0 Then Continue For
                        If SlaveNum = 0 Then
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL2.Items(0).ToString) = False Then NotFound = True
                        Else
                            If SlaveNum > fclsMain.ListBoxSlaveL2.Items.Count Then Continue For
                            If fclsMain.ListBoxSlaveL2.Items(SlaveNum - 1).ToString = "" Then Continue For
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxSlaveL2.Items(SlaveNum - 1).ToString) = False Then NotFound = True
                        End If
                    End If
                    If PhaseNum = 2 Then
                        If MultiPhase_L3InUse = False Then Continue For
                        If fclsMain.ListBoxMasterL3.Items.Count = 0 Then Continue For
                        If SlaveNum = 0 Then
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL3.Items(0).ToString) = False Then NotFound = True
                        Else
                            If SlaveNum > fclsMain.ListBoxSlaveL3.Items.Count Then Continue For
                            If fclsMain.ListBoxSlaveL3.Items(SlaveNum - 1).ToString = "" Then Continue For
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxSlaveL3.Items(SlaveNum - 1).ToString) = False Then NotFound = True
                        End If
                    End If
                    If PhaseNum = 3 Then
                        If MultiPhase_L4InUse = False Then Continue For
                        If fclsMain.ListBoxMasterL4.Items.Count = 0 Then Continue For
                        If SlaveNum = 0 Then
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL4.Items(0).ToString) = False Then NotFound = True
                        Else
                            If SlaveNum > fclsMain.ListBoxSlaveL4.Items.Count Then Continue For
                            If fclsMain.ListBoxSlaveL4.Items(SlaveNum - 1).ToString = "" Then Continue For
                            If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxSlaveL4.Items(SlaveNum - 1).ToString) = False Then NotFound = True
                        End If
                    End If
                    If NotFound = True Then
                        ConfigureInverterSplash.ReportGenericFailure("Configuration failed", "Could not reach the intended SP PRO by its serial number.")
                        Return False
                    End If

                    CurrentMultiPhaseConfigPhase = PhaseNum
                    'Upload this SP PRO's Config, 
                    If UploadOneInvertersConfig(PhaseNum, SlaveNum, ConfigureInverterSplash) = False Then
                        TXBuffer.Open = True
                        fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected)
                        Return False
                    End If

                    ' This runs after the L1 master is programmed and before the later phases are
                    ' tested. The L2 to L4 in-use flags therefore come from the structure just
                    ' sent, not from the previous one.
                    If PhaseNum = 0 Then
                        ActualSP_PROMultiPhaseStructure = fnGetComboBoxValue(fclsMain.cbAdvancedMultiPhaseStructure)
                        'quickly update which phases are in use according to the structure of the SP PRO system
                        UpdateWhichPhasesAreInUse(ActualSP_PROMultiPhaseStructure)
                    End If

                Next SlaveNum
            Next PhaseNum

            'Leave destination SP PRO as the previous one that was selected to talk to
            mMultiPhase.ChangeDestinationSPProByID(mMultiPhase.PreviousMultiPhaseSPlinkGatewayID, False)

            'Enable the progress update
            TXBuffer.Open = True
            SendOk = True
        Else
            'in a single system, upload the single set of settings to the master.
            If UploadOneInvertersConfig(0, 0, ConfigureInverterSplash) = False Then
                fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected)
                Return False
            Else
                SendOk = True
            End If

        End If

        If SendOk = True Then
            'The Service Settings will be programed only to the Master SP PRO.
            'Set the Service Setting Sentinel Tag
            mServiceTab.fnWriteServiceSetting(51732, {65535}, enFrom.Write_ConfigSentinel)
        End If

        'We needed to wait until this point before returning in order for the transferring of the config controls 
        'obligations to complete.
        If SendOk = True Then
            ConfigureInverterSplash.Close()
        End If

        'This is still experimental, this was used to force the green light to turn on when configuring an inverter
        ShowWarningOnConfigOfInverter = False

        'Flag that the Config changes have been saved to the inverter
        ConfigSettingChangeHasNotBeenSavedToInverter = False

        'Set the cursor back to normal pointer
        fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected)

        Return SendOk
    End Function

    ''' <summary>
    ''' Queues every settings block for one unit and waits until they leave the transmit buffer.
    ''' Commissions the unit if it is not yet commissioned. Returns False on lost connection, on
    ''' settings rejected as out of range, or on failed commissioning.
    ''' </summary>
    Public Function UploadOneInvertersConfig(
                    ByVal Phase As Integer,
                    ByVal Slave As Integer,
                    ByRef ConfigureInverterSplash As splashShowProgress) As Boolean

        'Request Passcode if one has not been givin for this SP PRO serial number,
        'however we are in a SP LINK with the early version of Wi_fi dongle, don't request passcode
        If CurrentMultiPhaseSplinkGatewayID = 0 Then
            If fclsMain.fnAskForAndVerifyPasscode(ConfigureInverterSplash) = False Then
                Return False
            End If
        End If

        Dim SourceConfigurationSpace_Common As UInt16() = Nothing
        Dim SourceArrayPart As UInt16() = Nothing
        Dim ReportMsg As String = ""
        Dim ReportMsg2 As String = ""

        'Update the DestinationSlanID if necessary
        Dim SlanId_Slave As UInt16 = 0
        If Slave > 0 Then
            ' Replica address is Slave * 4 + Phase + 1. For example, replica 2 on L2 (Phase 1)
            ' gives 2 * 4 + 1 + 1 = 10. Masters keep 0. Slave 1..3 and Phase 0..3 give 5..16.
            SlanId_Slave = CUShort((Slave * 4) + Phase + 1)
        End If

        'Up[date the report message during the multiphase updates
        ReportMsg = ""
        ReportMsg2 = ""
        Dim FeatureUsedByThisSpProSlave As Boolean = False
        ' Units are labelled only when a multiphase structure is selected. Any non-zero Slave is
        ' then treated as a replica and gets the default replica settings.
        If (fclsMain.cbAdvancedMultiPhaseStructure.Text <> "Disabled") Then
            Select Case Phase
                Case 0
                    ReportMsg = "L1 "
                Case 1
                    ReportMsg = "L2 "
                Case 2
                    ReportMsg = "L3 "
                Case 3
                    ReportMsg = "Split "
            End Select
            Select Case Slave
                Case Is <> 0
                    ReportMsg = ReportMsg & "Replica " & Slave.ToString & " "
                    FeatureUsedByThisSpProSlave = True
            End Select
        End If

        Dim ConfiguringInverterText As String
        ConfiguringInverterText = "Programming Configuration Settings into the SP PRO"
        ConfigureInverterSplash.ReportConfigOrServiceSettingProgress(ConfiguringInverterText, ReportMsg, 20)

        Dim CommonSettingsPartAArray(196) As UInt16
        Dim CommonSettingsPartBArray(8) As UInt16
        Dim CommonSettingsPartCArray(0) As UInt16

        Dim InverterConfigurationSettingsTXMessage_PartA_Common As clsMessage = New clsMessage()
        Dim InverterConfigurationSettingsTXMessage_PartB_Common As clsMessage = New clsMessage()
        Dim InverterConfigurationSettingsTXMessage_PartC_Common As clsMessage = New clsMessage()

        Dim InverterConfigurationSettingsTXMessage_AppType As clsMessage = New clsMessage()
        Dim InverterConfigurationSettingsTXMessage_BattType As clsMessage = New clsMessage()
        Dim InverterConfigurationSettingsTXMessage_SystemScheduler As clsMessage = New clsMessage()

        'Get the user configured settings into an array for transmission
        Dim SourceConfig As UInt16(,) = fnLoadSettingsToArray_Common() 'This needs to return a true false for future versions that won't have this high time of day
        SourceConfigurationSpace_Common = Get1DimConfigArrayFrom2DimConfigArray(SourceConfig, Phase)

        'Override the Part A common feature settings if we are configuring the slave unit of a 1 Master + 1 Slave combination with a duty cycle feature active.
        If FeatureUsedByThisSpProSlave = True Then
            ' This assigns the module array itself, not a copy, so the write to index 206 below
            ' also changes DefaultSlaveConfig_Common.
            SourceConfigurationSpace_Common = DefaultSlaveConfig_Common
            SourceConfigurationSpace_Common(206) = SlanId_Slave 'destination slanid
        End If

        ' The source must hold at least 208 items, or Array.Copy throws. Part A takes indices
        ' 0..196, Part B takes 197..205 and Part C takes index 207.
        Array.Copy(SourceConfigurationSpace_Common, CommonSettingsPartAArray, 197)
        Array.Copy(SourceConfigurationSpace_Common, 197, CommonSettingsPartBArray, 0, 9)
        Array.Copy(SourceConfigurationSpace_Common, 207, CommonSettingsPartCArray, 0, 1)

        ' The register addresses do not follow the array indices. Part B starts at &HC0E5 and Part
        ' C at &HC0EF, not straight after Part A.
        InverterConfigurationSettingsTXMessage_PartA_Common.SetWithCreatedWriteRequest(&HC000, CommonSettingsPartAArray, enFrom.Write_ConfigTab_CommonConfigSettings_PartA)
        InverterConfigurationSettingsTXMessage_PartB_Common.SetWithCreatedWriteRequest(&HC0E5, CommonSettingsPartBArray, enFrom.Write_ConfigTab_CommonConfigSettings_PartB)
        InverterConfigurationSettingsTXMessage_PartC_Common.SetWithCreatedWriteRequest(&HC0EF, CommonSettingsPartCArray, enFrom.Write_ConfigTab_CommonConfigSettings_PartC)


        If FeatureUsedByThisSpProSlave = True Then
            SourceConfigurationSpace_Common = DefaultSlaveConfig_App
        Else
            Dim SourceConfig2 As UInt16(,) = fnLoadSettingsToArray_AppType(fclsMain.cbInverterModel.Text)
            SourceConfigurationSpace_Common = Get1DimConfigArrayFrom2DimConfigArray(SourceConfig2, Phase)
        End If
        'Force the size of this settings array to a specific size, if this is not done the Config will not be programmed onto the SP PRO
        ReDim Preserve SourceConfigurationSpace_Common(NumberOfApplicationConfigSettings - 1) 'Force this to be always 120 items.
        InverterConfigurationSettingsTXMessage_AppType.SetWithCreatedWriteRequest(&HC100, SourceConfigurationSpace_Common, enFrom.Write_ConfigTab_AppTypeConfigSettings)

        Dim SourceConfig3 As UInt16(,) = fnLoadSettingsToArray_BattType(fclsMain.cbInverterModel.Text)
        SourceArrayPart = Get1DimConfigArrayFrom2DimConfigArray(SourceConfig3, Phase)
        'Don't allow the length of Battery settings array to be shorter than what is normally expected
        ReDim Preserve SourceArrayPart(56) 'Force this to be always 57 items.
        InverterConfigurationSettingsTXMessage_BattType.SetWithCreatedWriteRequest(&HC180, SourceArrayPart, enFrom.Write_ConfigTab_BattTypeConfigSettings)

        Dim SourceConfig4 As UInt16(,) = fnLoadSettingsToArray_SystemScheduler()
        Dim SourceConfigurationSpace_SystemScheduler As UInt16() = Get1DimConfigArrayFrom2DimConfigArray(SourceConfig4, Phase)
        'Don't allow the length of the System Scheduler settings array to be shorter than what is normally expected
        ReDim Preserve SourceConfigurationSpace_SystemScheduler(192)
        InverterConfigurationSettingsTXMessage_SystemScheduler.SetWithCreatedWriteRequest(&HC800, SourceConfigurationSpace_SystemScheduler, enFrom.Write_ConfigTab_SystemSchedulerConfigSettings)


        ' Insert the write request command into the transmit buffer
        TXBuffer.AddRequestToEnd(InverterConfigurationSettingsTXMessage_PartA_Common)
        mGLOBALS.WaitAWhile(200, False)
        TXBuffer.AddRequestToEnd(InverterConfigurationSettingsTXMessage_PartB_Common)
        mGLOBALS.WaitAWhile(200, False)
        TXBuffer.AddRequestToEnd(InverterConfigurationSettingsTXMessage_PartC_Common)
        mGLOBALS.WaitAWhile(200, False)
        TXBuffer.AddRequestToEnd(InverterConfigurationSettingsTXMessage_AppType)
        mGLOBALS.WaitAWhile(200, False)

        'Only add the BattType and SystemScheduler ettings if we are not configuring the slave unit of a 1 Master + 1 Slave combination with a duty cycle feature active.
        If FeatureUsedByThisSpProSlave = False Then
            TXBuffer.AddRequestToEnd(InverterConfigurationSettingsTXMessage_BattType)
            mGLOBALS.WaitAWhile(200, False)
            ' The scheduler block is sent only when the settings version is 22 or higher. The wait
            ' loop below applies the same version check.
            If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 22 Then
                TXBuffer.AddRequestToEnd(InverterConfigurationSettingsTXMessage_SystemScheduler)
                mGLOBALS.WaitAWhile(200, False)
            End If
        End If

        ' Each "_sent" flag is True while its request is still waiting in TXBuffer. There is no
        ' timeout here. The wait ends only when every request has left the buffer or
        ' ConnectionStatus is no longer Connected_BusyDownloading.
        Do
            Dim PartA_Common_sent As Boolean = TXBuffer.IsInBuffer(InverterConfigurationSettingsTXMessage_PartA_Common.GetRequest)
            Dim PartB_Common_sent As Boolean = TXBuffer.IsInBuffer(InverterConfigurationSettingsTXMessage_PartB_Common.GetRequest)
            Dim PartC_Common_sent As Boolean = TXBuffer.IsInBuffer(InverterConfigurationSettingsTXMessage_PartC_Common.GetRequest)
            Dim AppType_sent As Boolean = TXBuffer.IsInBuffer(InverterConfigurationSettingsTXMessage_AppType.GetRequest)
            Dim BattType_sent As Boolean = TXBuffer.IsInBuffer(InverterConfigurationSettingsTXMessage_BattType.GetRequest)
            Dim SystemScheduler_sent As Boolean = TXBuffer.IsInBuffer(InverterConfigurationSettingsTXMessage_SystemScheduler.GetRequest)

            'Wait here until some one either cancels out of waiting for the download or all packets have been set
            'the state of the connection status will be reset by the incomming messaging handeler
            If ConnectionStatus <> mGLOBALS.enConnectionStatus.Connected_BusyDownloading Then
                If (InverterPartiallyConfigured = False) And
                    ((PartA_Common_sent = True) And
                    (PartB_Common_sent = True) And
                    (AppType_sent = True) And
                    (BattType_sent = True) And
                    ((SystemScheduler_sent = True) Or (InverterConfigurationSettingsVersionNumber < 22))) Then

                    ConfigureInverterSplash.ReportConfigOrServiceSettingFailure("The Connection has been lost", "None of the configuration settings were programed into the " & ReportMsg & "SP PRO")
                Else
                    If InverterPartiallyConfigured = True Then
                        ConfigureInverterSplash.ReportConfigOrServiceSettingFailure("The Connection has been lost", "WARNING: The " & ReportMsg & "SP PRO did not receive any configuration settings." & vbCrLf & vbCrLf & "It is important to reconnect and retransmit the configuration settings," & vbCrLf & "as the SP PRO system could now be in an unstable state.")
                    Else
                        ConfigureInverterSplash.ReportConfigOrServiceSettingFailure("The Connection has been lost", "WARNING: The " & ReportMsg & "SP PRO received only part of the configuration settings." & vbCrLf & "It is important to reconnect and retransmit the configuration settings," & vbCrLf & "as the SP PRO could now be in an unstable state.")
                    End If
                End If
                Return False
            ElseIf (PartA_Common_sent = False) And
                (PartB_Common_sent = False) And
                (PartC_Common_sent = False) And
                (AppType_sent = False) And
                (BattType_sent = False) And
                ((SystemScheduler_sent = False) Or (InverterConfigurationSettingsVersionNumber < 22)) Then

                ' The flag is cleared before returning so the next run does not report a rejection
                ' left over from this one.
                If OneOrMoreConfigSettingWasOutOfRange = True Then

                    ConfigureInverterSplash.ReportConfigOrServiceSettingFailure("Programming of Configuration Settings Failed", "WARNING:" & vbCrLf & ReportMsg & "SP PRO deemed one or more settings out of range." & vbCrLf & "Get SP PRO's Configuration to highlight rejected settings.")
                    OneOrMoreConfigSettingWasOutOfRange = False
                    Return False
                Else
                    ConfigureInverterSplash.ReportConfigOrServiceSettingProgress(ConfiguringInverterText, ReportMsg & "Success", 400)
                End If
                ' From here on, any later unit in this run that loses its connection is reported
                ' as part of a partially configured system.
                InverterPartiallyConfigured = True

                'Temporary Code to leave inverter enabled.
                If True Then
                    If (InverterConfigurationSettingsVersionNumber >= 29) Or True Then

                        Dim ThisPhaseHasNotBeenCommisioned As Boolean = False

                        ' And and AndAlso evaluate left to right. When the list is Nothing, the
                        ' AndAlso skips the index, so Nothing is never indexed. The gateway ID
                        ' must be a valid index into the list.
                        If ((fnGetComboBoxValue(fclsMain.cbAdvancedMultiPhaseStructure) > 0) And
                           (Not (MultiPhaseListOfInverterIsCommisioned Is Nothing)) AndAlso
                             (MultiPhaseListOfInverterIsCommisioned(CInt(CurrentMultiPhaseSplinkGatewayID)) <> mGLOBALS.TriBool.StateTrue)) Then
                            ThisPhaseHasNotBeenCommisioned = True
                        End If

                        ' Any state other than StateTrue, including unknown, leads to
                        ' commissioning.
                        If (ActualSP_PROIsCommissioned <> mGLOBALS.TriBool.StateTrue) Or (ThisPhaseHasNotBeenCommisioned = True) Then
                            If mServiceTab.fnCommissionInverter() = False Then
                                ConfigureInverterSplash.ReportConfigOrServiceSettingFailure("Commissioning the " & ReportMsg & "SP PRO failed", "The Connection has been lost")
                                Return False
                            Else
                                'Update the Progress bar
                                ConfigureInverterSplash.ReportConfigOrServiceSettingProgress(ConfiguringInverterText, ReportMsg & "Allowed to start", 400)
                                If Not (MultiPhaseListOfInverterIsCommisioned Is Nothing) Then
                                    MultiPhaseListOfInverterIsCommisioned(CInt(CurrentMultiPhaseSplinkGatewayID)) = mGLOBALS.TriBool.StateTrue
                                End If
                            End If
                        End If
                    End If
                End If

                'Exit the loop that waits for the acknowledgment to the write request from the inverter
                Exit Do
            End If
            ' DoEvents lets queued window messages, including the splash's buttons, run during the
            ' wait. Handlers can therefore re-enter this code before the loop ends.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
            Application.DoEvents()
        Loop
        'Temp code end.

        'Removing passcode allows messaging.
        If CurrentMultiPhaseSplinkGatewayID = 0 Then
            ' This matches the passcode request at the top of the method. Both happen only for
            ' gateway ID 0.
            TXBuffer.AddWriteRequestToEnd(&HA002, {0}, enFrom.PasscodeDeactivation)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the settings back from the inverter or multiphase system into the controls. On a lost
    ''' connection it disconnects. On a missing multiphase unit it keeps the connection and leaves
    ''' the failure report open.
    ''' </summary>
    Public Sub subgetInvertersconfiguration()
        Dim STPassword As Boolean = False

        fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected_BusyDownloading)

        Dim GetConfigSplash As splashShowProgress = New splashShowProgress
        GetConfigSplash.pbProgressBar.Hide()
        GetConfigSplash.btnCancel.Hide()
        GetConfigSplash.Show(fclsMain)


        If STPassword Then
            If fclsMain.fnAskForAndVerifyPasscode(GetConfigSplash) = False Then
                Exit Sub
            End If
        Else
            GetConfigSplash.tbPassword.Hide()
            GetConfigSplash.btnOk.Hide()
        End If

        GetConfigSplash.ReportConfigOrServiceSettingProgress("Please wait... downloading SP PRO's Configuration Settings", "", 1)

        Select Case fnDownloadConfigFromInverter()
            Case enGetConfigResult.OK
                GetConfigSplash.ReportConfigOrServiceSettingSuccess("Download succeeded", "", 1000)
                ' Kept False while downloaded values are pushed into the controls, and set True
                ' again once all blocks are loaded.
                InteractWithUserRegardingConfigSettingChanges = False
                FirmwareTempConfigSettings_IsStored = False

                subLoadArrayToSettings_Common(TempBufferCommonConfigSettings, True, fclsMain.cbInverterModel.Text, mConfig.enConfigSource.Inverter)

                subLoadArrayToSettings_AppType(TempBufferApplicationConfigSettings, True, fclsMain.cbInverterModel.Text, mConfig.enConfigSource.Inverter)

                subLoadArrayToSettings_Common(TempBufferCommonConfigSettings, True, fclsMain.cbInverterModel.Text, mConfig.enConfigSource.Inverter)

                subLoadArrayToSettings_BattType(TempBufferBatteryConfigSettings, True, fclsMain.cbInverterModel.Text, mConfig.enConfigSource.Inverter)

                subLoadArrayToSettings_SystemScheduler(TempBuffeSystemSchedulerSettings, True, fclsMain.cbInverterModel.Text, mConfig.enConfigSource.Inverter)


                InteractWithUserRegardingConfigSettingChanges = True

                fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected)

                'This is still experimental, this was used to force the green light to turn on when configuring an inverter
                ShowWarningOnConfigOfInverter = False

                'Flag that the Config changes have been saved to the inverter
                ConfigSettingChangeHasNotBeenSavedToInverter = False

                subUpdateDataFieldNames_QuickViewTAb(False)

                GetConfigSplash.Close()

            ' The status is reset only if it is still busy, because another handler may already
            ' have changed it.
            Case enGetConfigResult.INVERTER_MISSING
                If (ConnectionStatus = mGLOBALS.enConnectionStatus.Connected_BusyDownloading) Then
                    fclsMain.ChangeConnectionStatus(mGLOBALS.enConnectionStatus.Connected)
                End If
                GetConfigSplash.ReportConfigOrServiceSettingFailure("Download of Configuration Settings failed", "One of the Multiphase inverters could not be contacted")

            Case Else
                GetConfigSplash.ReportConfigOrServiceSettingFailure("Download of Configuration Settings failed", "The Connection has been lost")
                fclsMain.subDisConnect(False, False)
                GetConfigSplash.Close()

        End Select


    End Sub

    ''' <summary>
    ''' Reads settings from the L1 master and from each in-use phase master. Replicas are not read.
    ''' Any failure from a single unit is returned as LOST_CONNECTION.
    ''' </summary>
    Public Function fnDownloadConfigFromInverter() As enGetConfigResult

        'If the inverter is a multiphase unit that supports such a multiphase structure then upload the configs of every unit in that structure
        'by phase by slave.
        If (InverterConfigurationSettingsVersionNumber >= 38) And (ActualSP_PROMultiPhaseStructure > 0) Then

            ' set multiphase parameters according to the multiphase structure of the system being configured
            UpdateWhichPhasesAreInUse(ActualSP_PROMultiPhaseStructure)

            'Use DestinationAddr to upload individually to every SP PRO in the MultiPhase
            mMultiPhase.PreviousMultiPhaseSPlinkGatewayID = mMultiPhase.CurrentMultiPhaseSplinkGatewayID
            Dim NotFound As Boolean = False
            For PhaseNum As UInt16 = 0 To 3

                ' Try to change the SPLinkGatewayID of the SP PRO we are communicating with.
                If PhaseNum = 0 Then
                    If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL1.Items(0).ToString) = False Then NotFound = True
                    If mMultiPhase.CurrentMultiPhaseSplinkGatewayID < 0 Then NotFound = True
                End If
                If PhaseNum = 1 Then
                    If MultiPhase_L2InUse = False Then Continue For
                    If fclsMain.ListBoxMasterL2.Items.Count = 0 Then Continue For
                    If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL2.Items(0).ToString) = False Then NotFound = True
                End If
                If PhaseNum = 2 Then
                    If MultiPhase_L3InUse = False Then Continue For
                    If fclsMain.ListBoxMasterL3.Items.Count = 0 Then Continue For
                    If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL3.Items(0).ToString) = False Then NotFound = True
                End If
                If PhaseNum = 3 Then
                    If MultiPhase_L4InUse = False Then Continue For
                    If fclsMain.ListBoxMasterL4.Items.Count = 0 Then Continue For
                    If mMultiPhase.ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL4.Items(0).ToString) = False Then NotFound = True
                End If
                ' The previous destination is restored before returning, so later messages go to
                ' the unit that was selected before.
                If NotFound = True Then
                    mMultiPhase.ChangeDestinationSPProByID(mMultiPhase.PreviousMultiPhaseSPlinkGatewayID, False)
                    TXBuffer.Open = True
                    Return enGetConfigResult.INVERTER_MISSING
                End If

                ' Download one inverter Config for the phase indicated.  Inverter ID is set inside this method
                CurrentMultiPhaseConfigPhase = PhaseNum
                If DownloadOneInvertersConfig(PhaseNum) <> enGetConfigResult.OK Then
                    ' this has been modified as a temp fix to DownloadOneInvertersConfig,  The Config for replicas aren't downloaded and PhaseNum doesn't matter.
                    TXBuffer.Open = True
                    Return enGetConfigResult.LOST_CONNECTION
                End If
            Next

            'Leave destination SP PRO as the previous one that was selected to talk to
            mMultiPhase.ChangeDestinationSPProByID(mMultiPhase.PreviousMultiPhaseSPlinkGatewayID, False)

            TXBuffer.Open = True

            'Return with success
            Return enGetConfigResult.OK

            'Else  just download the config of a single inverter
        Else

            'In the single system, download the config of the single Master inverter
            CurrentMultiPhaseConfigPhase = 0
            Return DownloadOneInvertersConfig(0)

        End If
    End Function

#End Region


End Module
