Partial Module mConfig

    '-------------------------------
    '   DownloadOneInvertersConfig
    '-------------------------------
    '   Purpose:    download one inverters config
    '
    '   Called By: 
    '       fnGetConfig
    '   Inputs:
    '       ArrayPosition
    '   Outputs:
    '       Returns enGetConfigResult
    '   Warnings: 
    '
    '-------------------------------
    Public Function DownloadOneInvertersConfig(ByVal ArrayPosition As UShort) As enGetConfigResult
        'this function loads TempConfig Array with the config settings from one inverter.
        'fill TempBuffer with a read request for common config
        Dim MessageForCommonConfigSettingsPart1 As New clsMessage
        ' Queues five section reads and waits for them. Returns OK when all five have left
        ' TXBuffer, or LOST_CONNECTION if the status leaves Connected_BusyDownloading first.
        Dim MessageForCommonConfigSettingsPart2 As New clsMessage
        Dim MessageForApplicationSettings As New clsMessage
        Dim MessageForBatterySettings As New clsMessage
        Dim MessageForSystemSchedulerSettings As New clsMessage

        '********************************************
        MessageForCommonConfigSettingsPart1.SetWithCreatedReadRequest(49152, 196, enFrom.Read_ConfigTab_CommonConfigSettingsPart1)
        MessageForCommonConfigSettingsPart2.SetWithCreatedReadRequest(49381, 10, enFrom.Read_ConfigTab_CommonConfigSettingsPart2)
        MessageForApplicationSettings.SetWithCreatedReadRequest(49408, 119, enFrom.Read_ConfigTab_AppTypeConfigSettings)
        MessageForBatterySettings.SetWithCreatedReadRequest(49536, 56, enFrom.Read_ConfigTab_BattTypeConfigSettings)
        MessageForSystemSchedulerSettings.SetWithCreatedReadRequest(51200, 192, enFrom.Read_ConfigTab_SystemSchedulerConfigSettings)
        TXBuffer.AddRequestToEnd(MessageForCommonConfigSettingsPart1)
        TXBuffer.AddRequestToEnd(MessageForCommonConfigSettingsPart2)
        TXBuffer.AddRequestToEnd(MessageForApplicationSettings)
        TXBuffer.AddRequestToEnd(MessageForBatterySettings)
        TXBuffer.AddRequestToEnd(MessageForSystemSchedulerSettings)
        '********************************************
        While ConnectionStatus = enConnectionStatus.Connected_BusyDownloading
            ' Completion is judged only by none of the five requests still being found in
            ' TXBuffer. The results are then taken from the temporary buffers for the current
            ' phase only.
            If Not (TXBuffer.IsInBuffer(MessageForCommonConfigSettingsPart1.GetRequest) Or
                    TXBuffer.IsInBuffer(MessageForCommonConfigSettingsPart2.GetRequest) Or
                    TXBuffer.IsInBuffer(MessageForApplicationSettings.GetRequest) Or
                    TXBuffer.IsInBuffer(MessageForBatterySettings.GetRequest) Or
                    TXBuffer.IsInBuffer(MessageForSystemSchedulerSettings.GetRequest)) Then
                Dim CommonConfigSettings1Dim As UShort() = Get1DimConfigArrayFrom2DimConfigArray(TempBufferCommonConfigSettings, CurrentMultiPhaseConfigPhase)
                Dim CommonConfigSettingsPart2_1Dim As UShort() = Get1DimConfigArrayFrom2DimConfigArray(TempBufferCommonConfigSettingsPart2, CurrentMultiPhaseConfigPhase)
                'fix up hole in reference list
                ReDim Preserve CommonConfigSettings1Dim(0 To 207)
                ' Part 1 values are kept and the array is grown to 208 entries, so the eleven
                ' values copied from part 2 land at indices 197 to 207.
                Array.Copy(CommonConfigSettingsPart2_1Dim, 0, CommonConfigSettings1Dim, 197, 11)
                ' The second grow to 224 entries fills indices 208 to 223 with zero. This matches
                ' the 224-row common array built when loading from a file.
                ReDim Preserve CommonConfigSettings1Dim(0 To 223) 'to support new Multiphase sync settings
                Insert1DimConfigArrayInto2DimConfigArray(TempBufferCommonConfigSettings, CurrentMultiPhaseConfigPhase, CommonConfigSettings1Dim)
                Return enGetConfigResult.OK
            End If
            ' The wait runs on the calling thread. DoEvents keeps the form responsive and lets the
            ' connection status change, which ends the loop with LOST_CONNECTION.
            System.Threading.Thread.Sleep(10)
            Application.DoEvents()
        End While
        Return enGetConfigResult.LOST_CONNECTION
    End Function

    '-------------------------------
    '   ConfigureUserPassword()
    '-------------------------------
    '   Purpose:    programs a new login password into the inverter
    '
    '   Called By: 
    '       Forms buttons
    '   Inputs:
    '       tbNewPassword
    '   Outputs:
    '       none
    '-------------------------------
    Public Sub ConfigureUserPassword()
        Dim SplashForm As splashShowProgress
        ' The status is set to busy before the passcode is asked for. The wait loop below treats
        ' any other status as a lost connection.
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

        SplashForm = New splashShowProgress
        SplashForm.pbProgressBar.Hide()
        SplashForm.Show(fclsMain)
        If fclsMain.fnAskForAndVerifyPasscode(SplashForm) = False Then
            Exit Sub
        End If
        'ok, Passcode  verified
        'user has selected to "lock the site" by setting a login password.
        SplashForm.ReportConfigOrServiceSettingProgress("Programming new Password into the SP PRO", "", 1)

        Dim TempMessageAsAsciiEncoding As New System.Text.ASCIIEncoding
        Dim MsgBodyUShort(31) As UShort
        Dim MsgBodyByte() As Byte = New Byte(31) {}
        ' The password is padded with spaces to 32 characters and ASCII-encoded, so any character
        ' outside ASCII becomes '?'. Only the first 32 bytes are used, so a longer password is cut
        ' to 32.
        MsgBodyByte = TempMessageAsAsciiEncoding.GetBytes(fclsMain.tbNewPassword.Text.PadRight(32, " "c))
        ' Each byte is widened into its own UShort, so 32 registers are written starting at 49349,
        ' one character per register.
        For I As Integer = 0 To 31
            MsgBodyUShort(I) = MsgBodyByte(I)
        Next
        Dim MessageToSend As New clsMessage
        MessageToSend.SetWithCreatedWriteRequest(49349, MsgBodyUShort, enFrom.Write_ServiceTab_SetLoginPassword)
        TXBuffer.AddRequestToEnd(MessageToSend)
        While True
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                SplashForm.ReportConfigOrServiceSettingFailure("The Connection has been lost", "Programming of new Login Password failed")
                Exit Sub
            End If
            'wait until write of new login password is complete
            If Not TXBuffer.IsInBuffer(MessageToSend.GetRequest) Then
                SplashForm.ReportConfigOrServiceSettingSuccess("Programming of new Login Password succeeded", "", 1000)
                SplashForm.Close()
                fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
                ' Keeps the access password field matching what the unit now holds, then flags the
                ' site settings as changed so the user is offered a save.
                fclsMain.tbUserAccessPassword.Text = fclsMain.tbNewPassword.Text
                SiteSettingHasChanged = True
                fnWouldYouLikeToSaveSiteChanges()
                Exit While
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(100)
        End While
        ' This is reached only through Exit While on success. The lost-connection path leaves with
        ' Exit Sub before this write.
        TXBuffer.AddWriteRequestToEnd(40962, New UShort() {0}, enFrom.PasscodeDeactivation)
    End Sub

    '-------------------------------
    '   AppendStringWithStar
    '-------------------------------
    '   Purpose:    add an asterisk onto the end of a string if it is not already there.
    '
    '   Calls to: 
    '   Called By: 
    '       subSaveSettings
    '       subInvertersFilenameChange (form c, instantiated as fclsCommandSender
    '   Inputs:
    '       StringToAppend
    '   Outputs:
    '       StringToAppend
    '   Warnings: 
    '
    '-------------------------------
    Public Sub AppendStringWithStar(ByRef StringToAppend As String)
        ' An empty string stays empty rather than becoming "*", and a trailing star is never
        ' doubled.
        If StringToAppend = "" Then Exit Sub
        If Right(StringToAppend, 1) <> "*" Then
            StringToAppend = StringToAppend + "*"
        End If
    End Sub
    '-------------------------------
    '   fnAppendStringWithStar
    '-------------------------------
    '   Purpose:    add an asterisk onto the end of a string if it is not already there.
    '
    '   Calls to: 
    '   Called By: 
    '
    '       subInvertersFilenameChange (form c, instantiated as fclsCommandSender
    '   Inputs:
    '       StringToAppend
    '   Outputs:
    '       StringToAppend
    '   Warnings: 
    '
    '-------------------------------
    Public Function fnAppendStringWithStar(ByVal StringToAppend As String) As String
        ' The empty check comes first, so Chars on the last index is never reached with a length
        ' of 0.
        If StringToAppend = "" Then Return ""
        If StringToAppend.Chars(StringToAppend.Length - 1) = "*" Then Return StringToAppend
        Return StringToAppend & "*"
    End Function

    '-------------------------------
    '   fnRemoveStarFromTabName
    '-------------------------------
    '   Purpose:    removes an asterisk from tab name if it is at the end
    '
    '   Calls to: 
    '       none
    '   Called By: 
    '       subRemoveStarsFromAllTabs
    '       
    '   Inputs:
    '       tabName as String
    '   Outputs:
    '       tabName as string
    '   Warnings: 
    '
    '-------------------------------  
    Public Function fnRemoveStarFromTabName(ByVal tabName As String) As String
        ' Expects a non-empty name, since an empty string fails on Chars(-1). Only one trailing
        ' star is removed.
        If tabName.Chars(tabName.Length - 1) = "*" Then
            tabName = tabName.Remove(tabName.Length - 1)
            Return tabName
        Else
            Return tabName
        End If
    End Function

    '-------------------------------
    '   subRemoveStarsFromAllTabs()
    '-------------------------------
    '   Purpose:    take * out of the tab names
    '
    '   Calls to: 
    '       fnRemoveStarFromTabName
    '   Called By: 
    '       subLoadSettings
    '       subSaveSettings
    '   Inputs:
    '       none
    '   Outputs:
    '       tabName stripped of *
    '   Warnings: 
    '
    '-------------------------------  
    Public Sub subRemoveStarsFromAllTabs()
        With fclsMain
            .tabInverter.Text = fnRemoveStarFromTabName(.tabInverter.Text)
            .tabBattery.Text = fnRemoveStarFromTabName(.tabBattery.Text)
            .tabCharger.Text = fnRemoveStarFromTabName(.tabCharger.Text)
            .tabAC_Source.Text = fnRemoveStarFromTabName(.tabAC_Source.Text)
            .tabACInput.Text = fnRemoveStarFromTabName(.tabACInput.Text)
            .tabGenControllerSettings.Text = fnRemoveStarFromTabName(.tabGenControllerSettings.Text)
            .tabGenAutoStart.Text = fnRemoveStarFromTabName(.tabGenAutoStart.Text)
            .tabSystem.Text = fnRemoveStarFromTabName(.tabSystem.Text)
            .tabIO.Text = fnRemoveStarFromTabName(.tabIO.Text)
            .tabIoControl.Text = fnRemoveStarFromTabName(.tabIoControl.Text)
            .tabIoBattery.Text = fnRemoveStarFromTabName(.tabIoBattery.Text)
            .tabIoSchedule.Text = fnRemoveStarFromTabName(.tabIoSchedule.Text)
            .TabShunts.Text = fnRemoveStarFromTabName(.TabShunts.Text)
            .tabUnExposedSettings.Text = fnRemoveStarFromTabName(.tabUnExposedSettings.Text)
            .tabSystemSchedule.Text = fnRemoveStarFromTabName(.tabSystemSchedule.Text)
            .tabSysSched1.Text = fnRemoveStarFromTabName(.tabSysSched1.Text)
            .tabSysSched2.Text = fnRemoveStarFromTabName(.tabSysSched2.Text)
            .tabSysSched3.Text = fnRemoveStarFromTabName(.tabSysSched3.Text)
            .tabSysSched4.Text = fnRemoveStarFromTabName(.tabSysSched4.Text)
            .tabSysSched5.Text = fnRemoveStarFromTabName(.tabSysSched5.Text)
            .tabSysSched6.Text = fnRemoveStarFromTabName(.tabSysSched6.Text)
            .tabSysSched7.Text = fnRemoveStarFromTabName(.tabSysSched7.Text)
            .tabSysSched8.Text = fnRemoveStarFromTabName(.tabSysSched8.Text)
            ' A Tag of 0 is written for each tab listed here, alongside the star removal.
            .tabInverter.Tag = 0
            .tabBattery.Tag = 0
            .tabCharger.Tag = 0
            .tabAC_Source.Tag = 0
            .tabACInput.Tag = 0
            .tabGenControllerSettings.Tag = 0
            .tabGenAutoStart.Tag = 0
            .tabSystem.Tag = 0
            .tabIO.Tag = 0
            .TabShunts.Tag = 0
            .tabUnExposedSettings.Tag = 0
            .tabSystemSchedule.Tag = 0
            .tabSysSched1.Tag = 0
            .tabSysSched2.Tag = 0
            .tabSysSched3.Tag = 0
            .tabSysSched4.Tag = 0
            .tabSysSched5.Tag = 0
            .tabSysSched6.Tag = 0
            .tabSysSched7.Tag = 0
            .tabSysSched8.Tag = 0
        End With
    End Sub


    '   Inverter configuration

    '-------------------------------
    '   ConfirmLoadOfConfigSettingsToInverter
    '-------------------------------
    '   Purpose:    
    '       once the common, application type and battery type settings have all been
    '       configured, clears the flags for the next configuration
    '   Called By: 
    '       subProcessReadMessage
    '   Inputs:
    '       CalledBy - references the Enum enFrom
    '   Outputs:
    '       none
    '-------------------------------
    Public Sub subConfirmLoadOfConfigSettingsToInverter(ByVal CalledBy As enFrom)
        ' The flags are cleared only when all three are set. Until then, each set flag carries
        ' over to later calls.
        If InverterConfiguredWithCommonSettings And InverterConfiguredWithAppTypeSettings And InverterConfiguredWithBattTypeSettings Then
            InverterConfiguredWithCommonSettings = False
            InverterConfiguredWithAppTypeSettings = False
            InverterConfiguredWithBattTypeSettings = False
        End If
    End Sub

    '-------------------------------
    '   LoadConfigSettingsFromFile
    '-------------------------------
    '   Purpose:    
    '       load all config settings from a file into SP LINK.
    '       A file from an older version is converted if the user agrees, and then saved.
    '
    '   Calls to: 
    '       fnReadCSVFile
    '       subCheckConfigArrayAgainstDefaults
    '       MergeDefaultConfigSettingsFromFileToArray
    '       subSaveConfigSettingsToFile
    '   Called By: 
    '       subLoadSettings
    '       subInverterFileNameChange
    '   Inputs:
    '       ConfigFileNameAndPath
    '       HighlightChanges
    '   Outputs:
    '       True if the file was loaded
    '   Warnings: 
    '       Reports an error if the file appears to be corrupt.
    ''''  expects dates saved as local dates, just like they are displayed.  Then has to convert to UTC before saving in inverter.
    '-------------------------------
    Public Function LoadConfigSettingsFromFile(ByVal ConfigFileNameAndPath As String, _
                                                    ByVal HighlightChanges As Boolean) As Boolean
        'this sub reads all settings from the config 
        Dim TempConfigArrayRead(,) As String            'this array contains the entire CSV config file
        Dim CirTempConfigArray(,) As String
        Dim TempPortDesignationArray(,) As UShort      ' common settings
        Dim TempCirSetpointArray(,) As UShort      ' application type settings
        Dim TempControlAssignmentArray(,) As UShort      ' battery type settings
        Dim TempCircuitAssignmentArray(,) As UShort      ' system scheduler settings
        Dim SaveAsDisplayedConfigSettings As Boolean = False
        Dim I, J As Integer
        Dim IDR_Result As DialogResult

        'open config file, returning config array
        TempConfigArrayRead = fnReadCSVFile(ConfigFileNameAndPath)
        If TempConfigArrayRead Is Nothing Then
            Return False 'if error on open, return false
        End If

        Try
            ' Builds a default array with five columns and as many rows as the default template.
            ' Column 0 holds the field names and columns 1 to 4 all get the same default values.
            CirTempConfigArray = New String(DefaultSettingsTemplate.DefaultConfigurationFile.GetLength(0) - 1, 4) {}
            Dim TempCirConfigArrayRow() As String = Get1DimFileArrayFrom2DimColumn(DefaultSettingsTemplate.DefaultConfigurationFile, 0)
            Insert1DimFileArrayTo2DimColumn(CirTempConfigArray, 0, TempCirConfigArrayRow)
            TempCirConfigArrayRow = Get1DimFileArrayFrom2DimColumn(DefaultSettingsTemplate.DefaultConfigurationFile, 1)

            'in file array, find config option selection #

            'copy over config option values for application type
            Dim InverterConfigOptionSelected As UShort = CType(Val(TempConfigArrayRead(4, 1)), UShort)
            For I = 0 To DefaultSettingsTemplate.ApplicationSettingDefaults.GetLength(0) - 1
                ' Application defaults overwrite the default column from row 229, and battery
                ' defaults overwrite it from row 358.
                TempCirConfigArrayRow(229 + I) = Val(DefaultSettingsTemplate.ApplicationSettingDefaults(I, 1 + InverterConfigOptionSelected)).ToString
            Next

            'repeat for battery type
            Dim BatteryConfigOptionSelected As UShort = CType(Val(TempConfigArrayRead(5, 1)), UShort)
            ' Sealed (type 0) lies in column 2 and Flooded (type 1) in column 1, as
            ' subLoadBatteryTypeDefaultsFromFile picks them; the other types in column 1 + type.
            If BatteryConfigOptionSelected < 2 Then BatteryConfigOptionSelected = CUShort(1 - BatteryConfigOptionSelected)
            For I = 0 To DefaultSettingsTemplate.BatterySettingDefaults.GetLength(0) - 1
                TempCirConfigArrayRow(358 + I) = Val(DefaultSettingsTemplate.BatterySettingDefaults(I, 1 + BatteryConfigOptionSelected)).ToString
            Next

            'output result to CircTempConfigArray

            Insert1DimFileArrayTo2DimColumn(CirTempConfigArray, 1, TempCirConfigArrayRow)
            Insert1DimFileArrayTo2DimColumn(CirTempConfigArray, 2, TempCirConfigArrayRow)
            Insert1DimFileArrayTo2DimColumn(CirTempConfigArray, 3, TempCirConfigArrayRow)
            Insert1DimFileArrayTo2DimColumn(CirTempConfigArray, 4, TempCirConfigArrayRow)

            ' False here means the file is smaller than the defaults, or a field name from row 4
            ' on differs.
            Dim NewfileArrayToBeChecked As Boolean = subCheckConfigArrayAgainstDefaults(CirTempConfigArray, TempConfigArrayRead)

            ' The file's version sits in row 1, column 1. With the checks below, versions 13 to 38
            ' are always offered conversion. Any version up to 39 whose field names differ from
            ' the defaults is also offered conversion, so version 12 with mismatched names is
            ' converted but version 12 with matching names is refused as older. Versions above 39
            ' are offered conversion only when the ConvertConfigBackwards registry value is 1, and
            ' are otherwise refused as newer. Only version 39 with matching names loads without
            ' conversion.
            Dim FileSPProVersion As UShort = CType(Val(TempConfigArrayRead(1, 1)), UShort)
            'check config arrays against defaults
            If (13 <= FileSPProVersion And 39 > FileSPProVersion) Or (NewfileArrayToBeChecked = False And 39 >= FileSPProVersion) Or (GetRegistryValueDWord("ConvertConfigBackwards", 0, "") = 1 And 39 < FileSPProVersion) Then
                'if  config version in file OK, but arrays bad, then need a patch
                fclsMain.GetRidOfSplashScreen()
                IDR_Result = MessageBox.Show("The Configuration File named: " & ConfigFileNameAndPath & _
                                                         Chr(13) & Chr(10) & _
                                                         "must be converted for use with this version of SP LINK." & _
                                                         Chr(13) & Chr(10) & _
                                                         "Would you like this file converted now?", _
                                                         "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                fclsMain.PutBackSplashScreen()

                If IDR_Result = DialogResult.Yes Then    'fix it?
                    ' The merged array replaces the file's contents and is saved back to the same
                    ' path once loaded.
                    TempConfigArrayRead = MergeDefaultConfigSettingsFromFileToArray(CirTempConfigArray, TempConfigArrayRead)
                    SaveAsDisplayedConfigSettings = True
                    If TempConfigArrayRead Is Nothing Then
                        Return False
                    End If
                Else
                    Return False  'if config version OK but arrays bad, end.
                End If
            ElseIf 39 > FileSPProVersion Then
                fclsMain.GetRidOfSplashScreen()
                MessageBox.Show("The Configuration File Named: " & ConfigFileNameAndPath & _
                                                         Chr(13) & Chr(10) & _
                                                         "cannot be opened using this version of SP LINK." & _
                                                         Chr(13) & Chr(10) & _
                                                         "The file is compatible with an older version of SP LINK.", _
                                                         "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                fclsMain.PutBackSplashScreen()
                Return False        'if config version not OK, end.
            ElseIf 39 <> FileSPProVersion Then
                fclsMain.GetRidOfSplashScreen()
                MessageBox.Show("The Configuration File Named: " & ConfigFileNameAndPath & _
                                                         Chr(13) & Chr(10) & _
                                                         "cannot be opened using this version of SP LINK." & _
                                                         Chr(13) & Chr(10) & _
                                                         "Please use a newer version of SP LINK to open this file.", _
                                                         "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                fclsMain.PutBackSplashScreen()
                Return False       'if config version not OK, end.
            End If
            ' Arrays are indexed (column, row), with columns 1 to 4 of the file mapped to 0 to 3.
            ' Rows are the last dimension because ReDim Preserve can only grow that one. A section
            ' longer than 224, 128, 128 or 256 rows grows one row at a time.
            ReDim TempPortDesignationArray(0 To 3, 0 To 223)
            ReDim TempCirSetpointArray(0 To 3, 0 To 127)
            ReDim TempControlAssignmentArray(0 To 3, 0 To 127)
            ReDim TempCircuitAssignmentArray(0 To 3, 0 To 255)
            ' Rows 0 to 3 are header rows. Each section runs until its label row, which I += 1
            ' then skips. A missing label runs off the end of the array and is reported as
            ' corrupt. The scheduler section runs to the end of the file.
            I = 4
            J = 0           'final array run pointer
            Do While TempConfigArrayRead(I, 0) <> APPLICATION_TYPE_SETTINGS           'fill common config array
                If J > UBound(TempPortDesignationArray, 2) Then
                    ReDim Preserve TempPortDesignationArray(0 To 3, 0 To J)
                End If
                ' A value below 0 or above 65535 fails CType to UShort, and the file is reported
                ' as corrupt.
                TempPortDesignationArray(0, J) = CType(Val(TempConfigArrayRead(I, 1)), UShort)
                TempPortDesignationArray(1, J) = CType(Val(TempConfigArrayRead(I, 2)), UShort)
                TempPortDesignationArray(2, J) = CType(Val(TempConfigArrayRead(I, 3)), UShort)
                TempPortDesignationArray(3, J) = CType(Val(TempConfigArrayRead(I, 4)), UShort)
                I += 1
                J += 1
            Loop
            I += 1
            J = 0           'final array run pointer
            Do While TempConfigArrayRead(I, 0) <> BATTERY_TYPE_SETTINGS           'fill app type array
                If J > UBound(TempCirSetpointArray, 2) Then
                    ReDim Preserve TempCirSetpointArray(0 To 3, 0 To J)
                End If
                TempCirSetpointArray(0, J) = CType(Val(TempConfigArrayRead(I, 1)), UShort)
                TempCirSetpointArray(1, J) = CType(Val(TempConfigArrayRead(I, 2)), UShort)
                TempCirSetpointArray(2, J) = CType(Val(TempConfigArrayRead(I, 3)), UShort)
                TempCirSetpointArray(3, J) = CType(Val(TempConfigArrayRead(I, 4)), UShort)
                I += 1
                J += 1
            Loop
            I += 1
            J = 0           'final array run pointer
            Do While TempConfigArrayRead(I, 0) <> SYSTEM_SCHEDULER_SETTINGS           'fill batt type array
                If J > UBound(TempControlAssignmentArray, 2) Then
                    ReDim Preserve TempControlAssignmentArray(0 To 3, 0 To J)
                End If
                TempControlAssignmentArray(0, J) = CType(Val(TempConfigArrayRead(I, 1)), UShort)
                TempControlAssignmentArray(1, J) = CType(Val(TempConfigArrayRead(I, 2)), UShort)
                TempControlAssignmentArray(2, J) = CType(Val(TempConfigArrayRead(I, 3)), UShort)
                TempControlAssignmentArray(3, J) = CType(Val(TempConfigArrayRead(I, 4)), UShort)
                I += 1
                J += 1
            Loop
            I += 1
            J = 0           'final array run pointer
            Do While I < TempConfigArrayRead.GetLength(0)           'fill system scheduler array
                If J > UBound(TempCircuitAssignmentArray, 2) Then
                    ReDim Preserve TempCircuitAssignmentArray(0 To 3, 0 To J)
                End If
                TempCircuitAssignmentArray(0, J) = CType(Val(TempConfigArrayRead(I, 1)), UShort)
                TempCircuitAssignmentArray(1, J) = CType(Val(TempConfigArrayRead(I, 2)), UShort)
                TempCircuitAssignmentArray(2, J) = CType(Val(TempConfigArrayRead(I, 3)), UShort)
                TempCircuitAssignmentArray(3, J) = CType(Val(TempConfigArrayRead(I, 4)), UShort)
                I += 1
                J += 1
            Loop
            ' Turned off while the loaded values are pushed to the controls, so loading does not
            ' prompt the user about each change.
            InteractWithUserRegardingConfigSettingChanges = False
            subLoadArrayToSettings_Common(TempPortDesignationArray, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.File)
            subLoadArrayToSettings_AppType(TempCirSetpointArray, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.File)
            subLoadArrayToSettings_Common(TempPortDesignationArray, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.File)
            subLoadArrayToSettings_BattType(TempControlAssignmentArray, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.File)
            subLoadArrayToSettings_SystemScheduler(TempCircuitAssignmentArray, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.File)
            InteractWithUserRegardingConfigSettingChanges = True

            'to insure that a warning is got when the config of the inverter is updated to empty
            ShowWarningOnConfigOfInverter = True

            subDisplayData_PortDesignationSubTabFromSPLINKConfig()

            If SaveAsDisplayedConfigSettings = True Then    'if this is an update of a down rev file to a latest file
                subSaveConfigSettingsToFile(ConfigFileNameAndPath)
            End If
            subUpdateDataFieldNames_QuickViewTAb(False)
            Return True
        Catch ex As Exception
            ' Any exception while parsing or loading is shown as a corrupt file, and the load
            ' returns False.
            fclsMain.GetRidOfSplashScreen()
            MessageBox.Show("The Configuration File Named: " & ConfigFileNameAndPath & _
                                                     Chr(13) & Chr(10) & _
                                                     "appears to be corrupt and cannot be opened.", _
                                                     "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
            fclsMain.PutBackSplashScreen()
            Return False
        End Try
    End Function

    '-------------------------------
    '   MergeDefaultConfigSettingsFromFileToArray
    '-------------------------------
    '   Purpose:    Applies config settings from a file to a 5-column config file array to
    '               convert a 4-column file into a 5-column file before saving.
    '               Updates the inverter and battery type triggered settings
    '
    '   Called By: 
    '       LoadConfigSettingsFromFile 
    '   Inputs:
    '       NewConfigArray
    '       OldConfigArray
    '   Outputs:
    '       NewConfigArray
    '   Warnings: 
    '-------------------------------
    Public Function MergeDefaultConfigSettingsFromFileToArray(ByVal NewConfigArray(,) As String, ByVal OldConfigArray(,) As String) As String(,)
        'this subroutine adds a 5th settings column to a 4 column array read from file
        'it is expected that the default array will have same labels in same column sets of the two config field name settings columns
        Dim OldColumns As Integer = OldConfigArray.GetLength(1)
        ' NewConfigArray is changed in place and the same array is returned, so the caller's array
        ' also holds the merged values.
        Dim NewRow As Integer = 4           'intialize loop
        Dim OldRow As Integer = 4           'initialize loop
        ' Both arrays are walked in step from row 4. Rows with an empty name and a value of " 0"
        ' are skipped without copying. Each section stops at whichever array reaches its label
        ' first.
        Do Until OldConfigArray(OldRow, 0) = APPLICATION_TYPE_SETTINGS Or NewConfigArray(NewRow, 0) = APPLICATION_TYPE_SETTINGS
            If OldConfigArray(OldRow, 0) = "" And OldConfigArray(OldRow, 1) = " 0" Then
                'can end up with any field names blank which are not listed in the .xls file and in the old file version.
                NewRow += 1
                OldRow += 1
                Continue Do
            End If
            NewConfigArray(NewRow, 1) = Val(OldConfigArray(OldRow, 1)).ToString
            ' Only the common section copies columns 2 to 4, and only when the file has at least
            ' five columns. The other sections copy column 1 and keep the defaults in columns 2 to
            ' 4.
            If OldColumns >= 5 Then
                NewConfigArray(NewRow, 2) = Val(OldConfigArray(OldRow, 2)).ToString
                NewConfigArray(NewRow, 3) = Val(OldConfigArray(OldRow, 3)).ToString
                NewConfigArray(NewRow, 4) = Val(OldConfigArray(OldRow, 4)).ToString
            End If
            NewRow += 1
            OldRow += 1
        Loop
        ' Each pointer is moved on to its own label separately, so sections of different length
        ' line up again at the next label. Rows beyond the shorter section keep their defaults.
        Do While NewConfigArray(NewRow, 0) <> APPLICATION_TYPE_SETTINGS
            NewRow += 1
        Loop
        Do While OldConfigArray(OldRow, 0) <> APPLICATION_TYPE_SETTINGS
            OldRow += 1
        Loop
        NewRow += 1
        OldRow += 1
        Do Until OldConfigArray(OldRow, 0) = BATTERY_TYPE_SETTINGS Or NewConfigArray(NewRow, 0) = BATTERY_TYPE_SETTINGS
            If OldConfigArray(OldRow, 0) = "" And OldConfigArray(OldRow, 1) = " 0" Then
                'can end up with any field names blank which are not listed in the .xls file and in the old file version.
                NewRow += 1
                OldRow += 1
                Continue Do
            End If
            NewConfigArray(NewRow, 1) = Val(OldConfigArray(OldRow, 1)).ToString
            NewRow += 1
            OldRow += 1
        Loop

        Do While NewConfigArray(NewRow, 0) <> BATTERY_TYPE_SETTINGS
            NewRow += 1
        Loop
        Do While OldConfigArray(OldRow, 0) <> BATTERY_TYPE_SETTINGS
            OldRow += 1
        Loop
        NewRow += 1
        OldRow += 1
        ' The battery and scheduler sections stop at the end of the shorter array. Where one
        ' reaches the scheduler label first, the other is moved on to its own, as above.
        Do While (OldRow < OldConfigArray.GetLength(0) And NewRow < NewConfigArray.GetLength(0))
            If OldConfigArray(OldRow, 0) = SYSTEM_SCHEDULER_SETTINGS Xor NewConfigArray(NewRow, 0) = SYSTEM_SCHEDULER_SETTINGS Then
                Do Until OldRow = OldConfigArray.GetLength(0) OrElse OldConfigArray(OldRow, 0) = SYSTEM_SCHEDULER_SETTINGS
                    OldRow += 1
                Loop
                Do Until NewConfigArray(NewRow, 0) = SYSTEM_SCHEDULER_SETTINGS
                    NewRow += 1
                Loop
                Continue Do
            End If
            If OldConfigArray(OldRow, 0) = "" And OldConfigArray(OldRow, 1) = " 0" Then
                'can end up with any field names blank which are not listed in the .xls file and in the old file version.
                NewRow += 1
                OldRow += 1
                Continue Do
            End If
            NewConfigArray(NewRow, 1) = Val(OldConfigArray(OldRow, 1)).ToString
            NewRow += 1
            OldRow += 1
        Loop
        Return NewConfigArray

    End Function

    Public Function subCheckConfigArrayAgainstDefaults(ByVal DefaultConfigArray(,) As String, ByVal ConfigArrayToBeChecked(,) As String) As Boolean
        'this functions checks if default config array and the array to be checked are compatible
        'this function returns TRUE if config array is OK
        Dim I As Integer
        ' Returns False when the file has fewer rows or columns than the defaults. Extra rows or
        ' columns in the file are accepted.
        If DefaultConfigArray.GetLength(0) > ConfigArrayToBeChecked.GetLength(0) Then
            Return False
        End If
        If DefaultConfigArray.GetLength(1) > ConfigArrayToBeChecked.GetLength(1) Then
            Return False
        End If
        'next loop checks for unmatched field names
        For I = 4 To DefaultConfigArray.GetLength(0) - 1
            ' The compare is case-sensitive and starts at row 4, so the header rows are never
            ' compared.
            If String.Compare(DefaultConfigArray(I, 0), ConfigArrayToBeChecked(I, 0), False) <> 0 Then
                'if they don't match, break out of the loop
                Return False
            End If
        Next
        Return True
    End Function

    Public Function subSaveConfigSettingsToFile(ByVal FilenameAndPathOfFileToCreate As String) As Boolean
        'this sub saves all settings in the config form to a file with a name set by
        'visual basic's save file functions

        Dim CurrentInverterModel As String
        Dim CommonSettings(,) As UShort
        Dim AppTypeConfigSettings(,) As UShort
        Dim BattTypeConfigSettings(,) As UShort
        Dim SystemSchedulerConfigSettings(,) As UShort

        CurrentInverterModel = fclsMain.cbInverterModel.Text
        CommonSettings = fnLoadSettingsToArray_Common()
        AppTypeConfigSettings = fnLoadSettingsToArray_AppType(CurrentInverterModel)
        BattTypeConfigSettings = fnLoadSettingsToArray_BattType(CurrentInverterModel)
        SystemSchedulerConfigSettings = fnLoadSettingsToArray_SystemScheduler()

        ' On failure, returns False with the saved flag, the file path and the reload button left
        ' unchanged.
        If saveConfigSettingArraysToFile(CommonSettings, AppTypeConfigSettings, BattTypeConfigSettings, SystemSchedulerConfigSettings, FilenameAndPathOfFileToCreate) Then
        Else
            Return False
        End If
        fclsMain.btnReloadConfig.Enabled = True
        ' Cleared only after a successful write, so a failed save leaves the change still marked
        ' as unsaved.
        ConfigSettingChangeHasNotBeenSavedToFile = False     'config settings have been saved to file
        CurrentConfigFileNameAndLoc = FilenameAndPathOfFileToCreate
        fclsMain.tbConfigFilePathInConfig.Text = FilenameAndPathOfFileToCreate
        subUpdateDataFieldNames_QuickViewTAb(False)
        Return True

    End Function

End Module
