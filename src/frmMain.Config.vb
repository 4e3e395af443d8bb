' Validates the configuration on the form before it goes to the SP PRO, converts AC power entries
' to kW, and runs the send and download of configuration settings. SetConfiguration runs its
' checks in a fixed order: the old SP LINK block, the array check, then
' CheckConfigurationIsOkBeforeSendingToInverter. Only after they all pass does it take the comms
' token, configure, queue a phase label read, return the token and save. MustUpdateFirmware is
' shared state: the inverter check can set it, and SetConfiguration either acts on it or clears
' it. Every early exit re-enables the form, and the token is always returned after being taken.
Imports SP_LINK.mGLOBALS
Imports SP_LINK.fclsMain
Imports SP_LINK.FirmwareGlobals
Imports SP_LINK.mConfig
Imports SP_LINK.mMultiPhase
Imports SP_LINK.mFTDIInterface
Imports SP_LINK.mDataConvert

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hard failures show a message and return False at once, and most of them first switch to the
    ''' Config tab. Softer issues are collected in ErrString and shown together in a single Yes/No
    ''' prompt at the end. The function can set MustUpdateFirmware as a side effect, and it clears
    ''' it again if the user declines.
    ''' </summary>
    Friend Function CheckConfigurationIsOkBeforeSendingToInverter() As Boolean

        ' Only used for the R&D mode override prompt in the multi-phase structure check.
        Dim MsgToAppend As String = vbCrLf & vbCrLf & "Continue with this crazy idea of yours?"

        'Check AC Source vs AC Export capacity

        If cbApplicationType.Text = "On Grid" Or cbApplicationType.Text = "Solar Hybrid (On Grid)" Then

            'For On Grid and Solar Hybrid products the Kaco Pre Trip Power Limit must exceed the export limit.

            If ActualSP_PROFactoryExportLimitValue <> "" Then
                'Existence of FactoryExportLimit in array means the SP PRO can Support Export Limiting
                Dim kWValue As Decimal = Val(ActualSP_PROFactoryExportLimitValue)
                ' The pre-trip limit must be strictly greater than the factory export limit, and
                ' only while its control is enabled. Example: a factory limit of "5" gives kWValue
                ' 5, so a pre-trip value of 5 fails and 5.1 passes. Val reads the leading numeric
                ' part of the text.
                If (nudKacoExportPreTripPowerLimit.Enabled = True) And (nudKacoExportPreTripPowerLimit.Value <= kWValue) Then
                    MainTabControl.SelectTab("tabConfig")
                    tabcontSettings.SelectedIndex = 5
                    MsgBox("There is a problem with the configuration in " & Replace(tabSystem.Text, "*", "") & ", " & gbKacoMode.Text & ", " & Replace(lblKacoExportPreTripPowerLimit.Text, "*", "") & vbCrLf & vbCrLf & _
                           "This inverter is Export Limited to " & CType(kWValue, String) & " kW, and the " & Replace(lblKacoExportPreTripPowerLimit.Text, "*", "") & " must be set to a value greater than this.", MsgBoxStyle.Exclamation, "Error in Configuration")
                    ' The first hard failure ends validation, so later checks are not shown.
                    Return False
                End If
            Else
                'Check for the export limit defined in the system schedules

                If cbKacoExportPreTripDirection.Text = "Export" Then
                    ' Becomes the highest AC export capacity among the eight schedules that count.
                    ' Example: schedule 1 enabled at 3 kW, schedule 2 disabled but on a digital
                    ' input at 6 kW, schedule 3 disabled with input None at 10 kW gives kWValue 6.
                    Dim kWValue As Decimal = 0

                    ' A schedule counts if it is enabled or if it has a digital input, so a
                    ' disabled but input-triggered schedule still raises the limit.
                    If cbSystemSchedule1Enable.Text = "Enabled" Or cbSystemSchedule1DigitalInput.Text <> "None" Then
                        If nudSystemSchedule1AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule1AcExportCapacity.Value
                    End If

                    If cbSystemSchedule2Enable.Text = "Enabled" Or cbSystemSchedule2DigitalInput.Text <> "None" Then
                        If nudSystemSchedule2AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule2AcExportCapacity.Value
                    End If

                    If cbSystemSchedule3Enable.Text = "Enabled" Or cbSystemSchedule3DigitalInput.Text <> "None" Then
                        If nudSystemSchedule3AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule3AcExportCapacity.Value
                    End If

                    If cbSystemSchedule4Enable.Text = "Enabled" Or cbSystemSchedule4DigitalInput.Text <> "None" Then
                        If nudSystemSchedule4AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule4AcExportCapacity.Value
                    End If

                    If cbSystemSchedule5Enable.Text = "Enabled" Or cbSystemSchedule5DigitalInput.Text <> "None" Then
                        If nudSystemSchedule5AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule5AcExportCapacity.Value
                    End If

                    If cbSystemSchedule6Enable.Text = "Enabled" Or cbSystemSchedule6DigitalInput.Text <> "None" Then
                        If nudSystemSchedule6AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule6AcExportCapacity.Value
                    End If

                    If cbSystemSchedule7Enable.Text = "Enabled" Or cbSystemSchedule7DigitalInput.Text <> "None" Then
                        If nudSystemSchedule7AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule7AcExportCapacity.Value
                    End If

                    If cbSystemSchedule8Enable.Text = "Enabled" Or cbSystemSchedule8DigitalInput.Text <> "None" Then
                        If nudSystemSchedule8AcExportCapacity.Value > kWValue Then kWValue = nudSystemSchedule8AcExportCapacity.Value
                    End If

                    ' Unlike the factory-limit branch, a pre-trip value sitting at the control's
                    ' Maximum is accepted even when it is not above kWValue. Example: Maximum 10
                    ' and kWValue 12 give no error at 10, but an error at 9.
                    If (nudKacoExportPreTripPowerLimit.Enabled = True) And (nudKacoExportPreTripPowerLimit.Value <= kWValue) And (nudKacoExportPreTripPowerLimit.Value < nudKacoExportPreTripPowerLimit.Maximum) Then
                        MainTabControl.SelectTab("tabConfig")
                        tabcontSettings.SelectedIndex = 5
                        MsgBox("There is a problem with the configuration in " & Replace(tabSystem.Text, "*", "") & ", " & gbKacoMode.Text & ", " & Replace(lblKacoExportPreTripPowerLimit.Text, "*", "") & vbCrLf & vbCrLf & _
                               "The highest value of all " & Replace(tabSystemSchedule.Text, "*", "") & " Priorities has an Export Limit of " & CType(kWValue, String) & " kW, and the " & Replace(lblKacoExportPreTripPowerLimit.Text, "*", "") & " must be set to a value greater than this.", MsgBoxStyle.Exclamation, "Error in Configuration")
                        Return False
                    End If

                End If

            End If
        End If

        'If firmware does not support UART3 speed above 57600 then cbPort1Baudrate.Text will be no higher than 57600.
        If ActualSP_PROHardwareRevision < 20 And RAndDModeEnabled = False Then

            'Firmware that does not support 230400 baud on UART 3
            If CType(cbPort1Baudrate.Text, Integer) > 57600 Or _
               CType(cbPort2Baudrate.Text, Integer) > 57600 Then
                'Note: UART1 and UART 2 comply with EN50530 speeds
                MainTabControl.SelectTab("tabConfig")
                tabcontSettings.SelectedIndex = 5
                ' Applies only to hardware revisions below 20 outside R&D mode. Either port set
                ' above 57600 is rejected.
                MsgBox("There is a problem with the configuration in " & Replace(tabSystem.Text, "*", "") & ", " & gbCommunication.Text & "." & vbCrLf & vbCrLf & "This inverter cannot communicate at rates higher than 57600 baud.", MsgBoxStyle.Exclamation, "Error in Configuration")
                Return False
            End If

        End If

        ' From settings version 27, the two Powador RS232 choices are rejected. Unlike the other
        ' checks, this one does not switch tabs.
        If InverterConfigurationSettingsVersionNumber >= 27 AndAlso (cbKacoPort.Text = "RS232 Port 1 Powador" Or cbKacoPort.Text = "RS232 Port 2 Powador") Then
            MsgBox("There is a problem with the configuration in " & Replace(tabSystem.Text, "*", "") & ", " & gbKacoMode.Text & "." & vbCrLf & vbCrLf & "The firmware in the SP PRO no longer supports RS232 mode.", MsgBoxStyle.Exclamation, "Error in Configuration")
            Return False
        End If

        ' Managed BMS battery types need a comms card revision of 1 or higher. A revision of 0
        ' fails here.
        If InverterCommsCardRevision < 1 And fnBatteryTypeIsManagedBMS() Then
            MainTabControl.SelectTab("tabConfig")
            MsgBox("The inverter does not have the ""Comms Card 2017"" installed, which is required to operate Battery Type """ & cbBatteryType.Text & """.")
            Return False
        End If

        ' Set True if any entry in the assignment list is False. A Nothing list counts as fully
        ' assigned.
        Dim AnyNotAssignedForExtraInverters As Boolean = False
        If MultiPhaseListOfInverterIsAssigned IsNot Nothing Then
            For Each _IsAssigned As Boolean In MultiPhaseListOfInverterIsAssigned
                If _IsAssigned = False Then AnyNotAssignedForExtraInverters = True
            Next
        End If

        ' Inverters still in the detected list, or any unassigned entry, block sending. The form
        ' is re-enabled because the caller may have disabled it.
        If ListBoxMultiPhaseDetected.Items.Count > 0 Or AnyNotAssignedForExtraInverters = True Then
            MessageBox.Show("There are attached, unassigned inverters detected." & vbCrLf & vbCrLf & "See the """ & tabSite.Text & " > " & tabMultiPhase.Text & """ tab to drag and drop inverters to their correct assignments.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Enabled = True
            Return False
        End If

        'Advanced
        If InverterConfigurationSettingsVersionNumber >= 38 AndAlso GetComboBoxValueOnly(cbAdvancedMultiPhaseStructure) <> CurrentMultiPhaseSiteStructure Then
            ' From settings version 38, the advanced structure value must equal
            ' CurrentMultiPhaseSiteStructure. R&D mode lets the user continue by answering Yes;
            ' otherwise it is a hard failure.
            Dim TempErrorString As String = "The setting for """ & lblAdvancedMultiPhaseStructure.Text & """ does not match the structure assigned in the ""Site Information > Multi Inverter Plan"" tab."
            If RAndDModeEnabled = True Then
                If MsgBox(TempErrorString & MsgToAppend, MsgBoxStyle.YesNo) = vbNo Then
                    Return False
                End If
            Else
                MsgBox(TempErrorString)
                Return False
            End If
        End If

        ' Collects the soft warnings, each ending in a blank line, for the single confirmation
        ' prompt near the end.
        Dim ErrString As String = ""
        Dim tempKacoPort As UInt16 = GetComboBoxValueOnly(cbKacoPort)
        ' Warns when the selected Kaco port would take the port now in use. Values 1 and 3 clash
        ' with connection port 1. Value 2 clashes with port 2, and so do values of 4 or more when
        ' no comms card is attached. Example: value 3 while connected on port 1 adds the warning.
        If (tempKacoPort = 1 And SP_PROComportWeAreTalkingTo = 1) _
        Or (tempKacoPort = 2 And SP_PROComportWeAreTalkingTo = 2) _
        Or (tempKacoPort = 3 And SP_PROComportWeAreTalkingTo = 1) _
        Or (tempKacoPort >= 4 And SP_PROComportWeAreTalkingTo = 2 And InverterCommsCardAttached = 0) Then
            ErrString += "The SP PRO port to which you are currently connected will be reassigned by this configuration. Loss of communication may result if you continue." & vbCrLf & vbCrLf
        End If

        If (InverterCommsCardAttached >= 1 And InverterCommsCardSoftwareVersion >= 200) _
        AndAlso ((cbPort1AccInput.Text = "External (DB9)" And SP_PROComportWeAreTalkingTo = 1 _
            And (AllPortsLoggedIn And 4)) Or (cbPort1AccInput.Text = "Internal (RJ45)" And SP_PROComportWeAreTalkingTo = 1 _
            And (AllPortsLoggedIn And 1))) Then
            ' Needs comms card software 200 or later and a connection on port 1. AllPortsLoggedIn
            ' is tested as a bit mask: the 4 bit for External (DB9) and the 1 bit for Internal
            ' (RJ45). Any nonzero result counts as True.
            ErrString += "The Comms Card port to which you are currently connected will be reassigned on log out. Loss of communication may result if you continue." & vbCrLf & vbCrLf
        End If

        ' Stays True unless some phase's selected string inverter needs a support bit its firmware
        ' lacks.
        Dim IsStringInverterOk As Boolean = True

        ' For each of L1 to L4 with a master listed, the first serial maps to an id and that id's
        ' support mask. The mask is ANDed with the bits required by that phase's Kaco port
        ' selection. A zero result means unsupported, and a port value of 0 skips the test.
        If ActualSP_PROMultiPhaseStructure > 0 Then
            If ListBoxMasterL1.Items.Count > 0 Then
                ' Only the first item of each master list is checked.
                Dim Phase1Id As UInt16 = GetMultiPhaseIdFromAccListOfSerials(ListBoxMasterL1.Items(0).ToString)
                Dim StringInverterSupported As UInt16 = MultiPhaseListOfStringInverterSupported(Phase1Id)
                Dim KacoPort As UInt16 = GetComboBoxValueOnly(cbKacoPort)

                If KacoPort > 0 And (fnConvertStringInverterConfigToStringInverterSupportRequired(KacoPort) And StringInverterSupported) = 0 Then
                    IsStringInverterOk = False
                End If

            End If
            If ListBoxMasterL2.Items.Count > 0 Then
                Dim Phase2Id As UInt16 = GetMultiPhaseIdFromAccListOfSerials(ListBoxMasterL2.Items(0).ToString)
                Dim StringInverterSupported As UInt16 = MultiPhaseListOfStringInverterSupported(Phase2Id)
                Dim KacoPort As UInt16 = GetComboBoxValueOnly(cbKacoPort_L2)
                If KacoPort > 0 And (fnConvertStringInverterConfigToStringInverterSupportRequired(KacoPort) And StringInverterSupported) = 0 Then
                    IsStringInverterOk = False
                End If
            End If
            If ListBoxMasterL3.Items.Count > 0 Then
                Dim Phase3Id As UInt16 = GetMultiPhaseIdFromAccListOfSerials(ListBoxMasterL3.Items(0).ToString)
                Dim StringInverterSupported As UInt16 = MultiPhaseListOfStringInverterSupported(Phase3Id)
                Dim KacoPort As UInt16 = GetComboBoxValueOnly(cbKacoPort_L3)
                If KacoPort > 0 And (fnConvertStringInverterConfigToStringInverterSupportRequired(KacoPort) And StringInverterSupported) = 0 Then
                    IsStringInverterOk = False
                End If
            End If
            If ListBoxMasterL4.Items.Count > 0 Then
                Dim Phase4Id As UInt16 = GetMultiPhaseIdFromAccListOfSerials(ListBoxMasterL4.Items(0).ToString)
                Dim StringInverterSupported As UInt16 = MultiPhaseListOfStringInverterSupported(Phase4Id)
                Dim KacoPort As UInt16 = GetComboBoxValueOnly(cbKacoPort_L4)
                If KacoPort > 0 And (fnConvertStringInverterConfigToStringInverterSupportRequired(KacoPort) And StringInverterSupported) = 0 Then
                    IsStringInverterOk = False
                End If
            End If
        Else
            'Single phase
            If InverterStringInverterSupportNumber > 0 Then
                ' Single phase uses the inverter's own support number. When that number is 0, the
                ' whole test is skipped and the selection is accepted.
                Dim KacoPort As Int32 = GetComboBoxValueOnly(cbKacoPort)
                If KacoPort > 0 And (fnConvertStringInverterConfigToStringInverterSupportRequired(KacoPort) And InverterStringInverterSupportNumber) = 0 Then
                    IsStringInverterOk = False
                End If
            End If
        End If
        ' An unsupported string inverter is only a soft warning. The selection can still be sent,
        ' with a firmware update flagged for afterwards.
        If IsStringInverterOk = False Then
            'Firmware update procedure is needed before string inverter can be used
            MustUpdateFirmware = True
            ' Appended to any port warnings, so all of them appear in the same prompt.
            ErrString += "The SP PRO contains a firmware that does not support Managed AC Coupling with the String Inverter selected." & vbCrLf & _
            "The selection can be accepted, but you will need to replace the firmware using the Firmware Update procedure before it will operate correctly." & vbCrLf & vbCrLf
        End If

        If ErrString <> "" Then
            Dim InvResult As MsgBoxResult = _
                MsgBox("One or more configuration values are outside their recommended range:" & vbCrLf & vbCrLf & ErrString & vbCrLf _
                   & "Do you want to continue with this configuration?", MsgBoxStyle.YesNo)

            ' Declining clears MustUpdateFirmware so a rejected configuration cannot trigger the
            ' update later.
            If InvResult = MsgBoxResult.No Then
                MustUpdateFirmware = False
                Return False
            End If
        End If

        ' Reached when there were no warnings or the user accepted them.
        Return True

    End Function

    ''' <summary>
    ''' Settings versions below 25 cannot take "Batteryless". Every other case returns True.
    ''' </summary>
    Public Function CheckBatterylessModeMatchesInverterFirmware() As Boolean
        If InverterConfigurationSettingsVersionNumber < 25 Then
            If cbBatterylessMode.Text = "Batteryless" Then
                MsgBox("Batteryless mode cannot be enabled on this version of the inverter." & vbCrLf & vbCrLf & "To enable Batteryless mode, please update the inverter to the latest firmware.", MsgBoxStyle.Exclamation, "Error in configuration settings")
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' "A" assumes 240 V, so 10 A gives 2.4 kW. "kVA" uses a factor of 0.8, so 5 kVA gives 4 kW.
    ''' Unit text matching no case leaves the Select without a Return, so the result is the Decimal
    ''' default of 0.
    ''' </summary>
    Public Function getACPowerUnitsInkW(ByVal Input As System.Windows.Forms.NumericUpDown, ByVal InputUnits As AntiScrollComboBox) As Decimal

        Select Case InputUnits.Text

            Case "kW"
                Return Input.Value
            Case "A"
                Return (Input.Value * 240) / 1000
            Case "kVA"
                Return (Input.Value * 0.8D)
        End Select

    End Function

    ''' <summary>
    ''' Converts source and export with the same rules as getACPowerUnitsInkW. Unmatched unit text
    ''' leaves that side at 0.
    ''' </summary>
    Private Function GetACSourceDifferenceInkW(ByVal Input As System.Windows.Forms.NumericUpDown, ByVal InputUnits As AntiScrollComboBox, ByVal Export As System.Windows.Forms.NumericUpDown, ByVal ExportUnits As AntiScrollComboBox) As Decimal
        'First work out the value of the source
        Dim SourceKW As Decimal

        Select Case InputUnits.Text
            Case "kW"
                SourceKW = Input.Value
            Case "A"
                SourceKW = (Input.Value * 240) / 1000
            Case "kVA"
                SourceKW = (Input.Value * 0.8D)
        End Select
        'Now convert the Export like for the other AC items
        Dim ExportkW As Decimal
        Select Case ExportUnits.Text
            Case "kW"
                ExportkW = Export.Value
            Case "A"
                ExportkW = (Export.Value * 240) / 1000
            Case "kVA"
                ExportkW = (Export.Value * 0.8D)
        End Select

        ' Subtracting the negated export adds the two values. Example: a source of 20 A (4.8 kW)
        ' and an export of 2 kW give 6.8.
        Dim Output As Decimal = (SourceKW) - (0 - ExportkW)

        Return Output

    End Function

    Friend Sub SetConfiguration()

        'Entry point for user clicking on "Set Configuration" button on Configuration tab.

        If CheckIfConfigurationIsBlockDueToOldSpLink() Then Exit Sub

        ' The array check runs before the inverter check, so form-level errors are reported first.
        If Not CheckConfigurationIsOkBeforeSavingToArray() Then Exit Sub

        If Not CheckConfigurationIsOkBeforeSendingToInverter() Then Exit Sub

        ' A pending multi-phase scan aborts the send. MustUpdateFirmware is cleared here because
        ' the check just above may have set it.
        If MultiPhase_SerialScanResultsPending Then
            MessageBox.Show("Please wait until the Multi-Phase data collection has finished", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Enabled = True
            MustUpdateFirmware = False
            Exit Sub
        End If

        ' The prompts and the send only happen when this returns True. Otherwise only the flag
        ' reset at the end runs.
        If CheckIfTheProgrammedPhaseIsChanging() Then

            'Some settings cannot be changed unless the device is decommissioned,
            'so prompt user first.

            Me.Enabled = False
            ' The overwrite warning shows when enabled and the commissioned state is anything
            ' other than StateFalse, which includes an unknown state.
            If ShowWarningOnConfigOfInverter = True And ActualSP_PROIsCommissioned <> TriBool.StateFalse Then

                If MessageBox.Show("Warning:" & vbCrLf & _
                    "Proceeding will overwrite all Configuration Settings in the SP PRO." & _
                    vbCrLf & vbCrLf & _
                    "If uncertain, select Cancel, then get SP PRO's Configuration, then change setting(s) and Configure SP PRO.", _
                 "SP LINK", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then
                    Me.Enabled = True
                    MustUpdateFirmware = False
                    Exit Sub
                End If
            End If

            ' Configuring the Kaco function onto the port in use without a comms card drops the
            ' connection, so the user must confirm.
            If (SP_PROComportWeAreTalkingTo = SP_PROComportForKaco) Then
                If mGLOBALS.InverterCommsCardAttached = 0 Then
                    If MessageBox.Show("WARNING:" & vbCrLf & _
                             "CONNECTION WILL BE LOST IF YOU PROCEED." & _
                             vbCrLf & vbCrLf & _
                             "SP LINK cannot use SP PRO Port " & CStr(SP_PROComportWeAreTalkingTo) & " with this configuration" & vbCrLf & vbCrLf & _
                             "If uncertain, select Cancel and review the SP PRO's Configuration, then change setting(s) and Configure SP PRO.", _
                          "SP LINK", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then
                        Me.Enabled = True
                        MustUpdateFirmware = False
                        Exit Sub
                    End If
                End If
            End If

            ' The token must be held around ConfigureInverter and the queued read. If it cannot be
            ' taken, the send is abandoned.
            If fnTakeToken("SP PRO Programming cancelled") = False Then
                Me.Enabled = True
                MustUpdateFirmware = False
                Exit Sub
            End If

            ' The result decides whether the configuration is saved and whether a firmware update
            ' follows.
            Dim RtnOk As Boolean = ConfigureInverter()

            ' After configuring, a phase label read is queued. Multi-phase sites use one address
            ' and single sites another.
            If CurrentMultiPhaseSiteStructure > 0 Then
                'Get Labels only
                TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
            Else
                TXBuffer.AddReadRequestToEnd(49477, 0, enFrom.Read_PhaseLabel)
            End If

            ' Returned whether or not ConfigureInverter succeeded.
            fnReturnToken()

            ' Saving only on success keeps the history event in line with what the inverter
            ' actually received.
            If RtnOk Then fnSaveConfigOrSaveConfigAs(False, True) 'Will put EVENT in history

            Me.Enabled = True

            If RtnOk Then
                FirmwareTempConfigSettings_IsStored = False
                ' The update is started by a menu click only after the form is re-enabled and the
                ' token returned.
                If MustUpdateFirmware Then
                    mnuFirmwareUpdate.PerformClick()
                End If
            End If
        End If
        ' Cleared on every path that reaches here, so the flag never carries over to the next
        ' attempt.
        MustUpdateFirmware = False

    End Sub
#Region " Get New Configuration "
    ''' <summary>
    ''' A right click opens help. Any other mouse button reloads, and it acts on MouseDown rather
    ''' than Click.
    ''' </summary>
    Private Sub btnReloadConfig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnReloadConfig.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:RevertConfig")
        Else
            ReloadConfig()
        End If
    End Sub

    ''' <summary>
    ''' The tooltip is cleared while the button is disabled.
    ''' </summary>
    Private Sub btnReloadConfig_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReloadConfig.EnabledChanged
        If btnReloadConfig.Enabled = True Then
            ToolTip1.SetToolTip(btnReloadConfig, "Undo all changes and revert configuration to last saved")
        Else
            ToolTip1.SetToolTip(btnReloadConfig, "")
        End If
    End Sub

    Private Sub ReloadConfig()
        ' Disabling the button and calling DoEvents lets the UI repaint before the load runs.
        btnReloadConfig.Enabled = False
        Application.DoEvents()

        ' With an empty path nothing is loaded and the button stays disabled.
        If tbConfigFilePathInConfig.Text <> "" Then
            Call LoadUserDefinedConfigSettings(tbConfigFilePathInConfig.Text, True) 'True for demand dialog box 
            btnReloadConfig.Enabled = True
        End If

    End Sub
#End Region
    ''' <summary>
    ''' Same right-click help pattern as the reload button.
    ''' </summary>
    Private Sub btnGetInvertersConfig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGetInvertersConfig.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:GetInvertersConfig")
        Else
            GetInvertersConfig()
        End If
    End Sub
    'Separate menu and button routine.
    Private Sub GetConfigurationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetConfigurationToolStripMenuItem.Click
        GetInvertersConfig()
    End Sub
    ''' <summary>
    ''' Follows the send path's token pattern: take the token, download, queue the label read,
    ''' return the token. Callers can skip the tab switch.
    ''' </summary>
    Private Sub GetInvertersConfig(Optional ByVal NavigateToConfigTab As Boolean = True)
        If CheckIfConfigurationIsBlockDueToOldSpLink() Then Exit Sub
        If NavigateToConfigTab = True Then
            MainTabControl.SelectTab("tabConfig")
        End If

        Me.Enabled = False
        If fnTakeToken("Download of SP PRO's Configuration Settings cancelled") = False Then
            Me.Enabled = True
            Exit Sub
        End If

        ' Runs only while the token is held.
        subgetInvertersconfiguration()

        If CurrentMultiPhaseSiteStructure > 0 Then
            'Get Labels only
            TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
        Else
            TXBuffer.AddReadRequestToEnd(49477, 0, enFrom.Read_PhaseLabel)
        End If
        fnReturnToken()

        ' Re-enabled only after the token is returned.
        Me.Enabled = True

    End Sub

End Class
