' Drives the service-settings tab of fclsMain and the register reads and writes behind it.
' SetState switches the tab's controls for a numeric state: 3 enables them subject to phase and
' firmware-version checks, 4 and 6 disable them, and 6 also blanks the readouts.
' showL1OnlySettings decides which settings may change when a multi-phase structure is in use. The
' write and read helpers each queue a clsMessage on the shared TXBuffer, then spin on
' Application.DoEvents until that request has left the buffer or the global ConnectionStatus
' changes. Several helpers require or set Connected_BusyDownloading and treat any other status as
' failure, so the order of status changes and calls matters.
Imports System.Math
Module mServiceTab
    Friend InstallerOnlySsExpiryDate As Date
    ' The installer code is a setting of SPLINK.exe.config (src/App.config), not part of the program.
    Friend ReadOnly InstallerOnlySS_Code As String = System.Configuration.ConfigurationManager.AppSettings("InstallerOnlySS_Code")
    Friend InverterRunHoursForInstallerOnlyServiceSettings As Single = 4
    ''' <summary>
    ''' Returns True when ActualSP_PROMultiPhaseStructure is 0 or CurrentMultiPhaseSplinkGatewayID
    ''' is 0, and False only when both are non-zero. SetState uses it for every control whose
    ''' tooltip says it needs the L1 phase. So with a multi-phase structure and a non-zero gateway
    ''' ID, those controls stay disabled even in state 3.
    ''' </summary>
    Function showL1OnlySettings() As Boolean
        If ActualSP_PROMultiPhaseStructure = 0 Then Return True
        If CurrentMultiPhaseSplinkGatewayID = 0 Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Applies one of three control layouts to the service tab. State 3 enables controls subject to
    ''' phase and version checks. State 4 disables inputs and buttons but keeps the last readings.
    ''' State 6 disables them and also blanks the readouts. Any other value only updates the L1
    ''' tooltips at the top; no Enabled flag changes. Controls not named in a branch keep whatever
    ''' state the previous call left.
    ''' </summary>
    Sub SetState(ByVal state As Byte)
        With fclsMain
            ' The L1-only tooltip is shown only in state 3 when showL1OnlySettings is False; every
            ' other case clears it, so moving to state 4 or 6 also removes the message.
            If state = 3 And showL1OnlySettings() = False Then
                .ToolTip1.SetToolTip(.gbSetDateTime, "This feature is only available when L1 phase is selected")
                .ToolTip1.SetToolTip(.gbResetSoC, "This feature is only available when L1 phase is selected")
                .ToolTip1.SetToolTip(.gbUserPassword, "This feature is only available when L1 phase is selected")
                .ToolTip1.SetToolTip(.gbSettingsPasscode, "This feature is only available when L1 phase is selected")
                .ToolTip1.SetToolTip(.gbEqualiseRequest, "This feature is only available when L1 phase is selected")
                .ToolTip1.SetToolTip(.gbChargeEfficiencyIndexSS, "This feature is only available when L1 phase is selected")
            Else
                .ToolTip1.SetToolTip(.gbSetDateTime, "")
                .ToolTip1.SetToolTip(.gbResetSoC, "")
                .ToolTip1.SetToolTip(.gbUserPassword, "")
                .ToolTip1.SetToolTip(.gbSettingsPasscode, "")
                .ToolTip1.SetToolTip(.gbEqualiseRequest, "")
                .ToolTip1.SetToolTip(.gbChargeEfficiencyIndexSS, "")
            End If
            ' In state 3, controls that edit values carrying the L1 tooltip take their Enabled
            ' value from showL1OnlySettings, while read-only boxes and the other buttons are
            ' enabled outright.
            If state = 3 Then
                .rbComputerTime.Enabled = showL1OnlySettings()
                .rbManualTime.Enabled = showL1OnlySettings()

                ' The offset combo and the manual date/time pickers are mutually exclusive.
                ' Computer time enables the offset combo and greys the pickers, and Manual time
                ' does the opposite. If neither radio button is checked, none of these controls
                ' change. The labels are enabled regardless of phase; only the editable control
                ' follows showL1OnlySettings.
                If .rbComputerTime.Checked = True Then
                    .lblOffset.Enabled = True
                    .lblOffsetRange.Enabled = True
                    .cbOffset.Enabled = showL1OnlySettings()

                    .lblInverterDate.Enabled = False
                    .lblInverterDateRange.Enabled = False
                    .dtpInverterDate.Enabled = False
                    .lblInverterTime.Enabled = False
                    .lblInverterTimeRange.Enabled = False
                    .dtpInverterTime.Enabled = False
                ElseIf .rbManualTime.Checked = True Then
                    .lblOffset.Enabled = False
                    .lblOffsetRange.Enabled = False
                    .cbOffset.Enabled = False

                    .lblInverterDate.Enabled = True
                    .lblInverterDateRange.Enabled = True
                    .dtpInverterDate.Enabled = showL1OnlySettings()

                    .lblInverterTime.Enabled = True
                    .lblInverterTimeRange.Enabled = True
                    .dtpInverterTime.Enabled = showL1OnlySettings()
                End If
                .btnSetInverterTime.Enabled = showL1OnlySettings()
                .btnSetInitialSoC.Enabled = showL1OnlySettings()
                .nudInitialSoC.Enabled = showL1OnlySettings()
                .tbNewPassword.Enabled = showL1OnlySettings()
                .btnSetLoginPassword.Enabled = showL1OnlySettings()
                .tbNewPasscode.Enabled = showL1OnlySettings()
                .tbNewPasscodeReTyped.Enabled = showL1OnlySettings()
                .btnSetPasscode.Enabled = showL1OnlySettings()

                ' These buttons and the read-only boxes below have no phase check and are enabled
                ' whenever state 3 is applied.
                .btnSetFanType.Enabled = True
                .btnResetFanLife.Enabled = True
                .btnZeroShunt1_InServiceTab.Enabled = True
                .btnZeroShunt2_InServiceTab.Enabled = True
                .btnSetACInputSafetyMonitorState.Enabled = True
                ' Getting the AC input safety monitor state is allowed only once
                ' MultiPhaseListOfACISMonitorSwitchStates exists; while it is Nothing the button
                ' is disabled.
                .btnACInputSafetyMonitorGetState.Enabled = (MultiPhaseListOfACISMonitorSwitchStates IsNot Nothing)
                .mscUnitModStatus.Enabled = True
                .mscControlBoardPcaModStatus.Enabled = True
                .mscPowerModule1PcaModStatus.Enabled = True
                .mscPowerModule2PcaModStatus.Enabled = True
                .btnSetExpansionState.Enabled = True
                .btnInstallerOnlySS.Enabled = True
                ' The equalise button is enabled only when the memory map version is above 10. For
                ' 10 or lower this line leaves the button in whatever state an earlier call set,
                ' for example disabled by state 4 or 6.
                If mGLOBALS.InvertermInverterMemoryMapVersionNumber > 10 Then .btnChangeEqualiseState_InServiceTab.Enabled = showL1OnlySettings()

                .cbNewExpansionCardEnabled.Enabled = True
                .nudFanType.Enabled = True
                .cbACInputDisconnection.Enabled = True
                .tbBattSocPercent_inServiceTab.Enabled = True
                .tbPresentExpansionCardEnabled.Enabled = True
                .tbInverterDate.Enabled = True
                .tbInverterTime.Enabled = True
                .tbIShunt1InServiceTab.Enabled = True
                .tbIShunt2InServiceTab.Enabled = True

                .tbCurrentFanType.Enabled = True
                .tbFanLifeInServiceTab.Enabled = True
                .tbPresentACInputDisconnection.Enabled = True
                .tbStateOfACInputSafetyMonitorSwitch.Enabled = True
                .tbPresentEqualiseStatus.Enabled = True
                .tbInstallerOnlySS.Enabled = True

                ' Runs after tbInstallerOnlySS and btnInstallerOnlySS are enabled above, so any
                ' Enabled values it sets on the installer-only controls take precedence over that
                ' blanket enable.
                .EnableOrDisableInstallerOnlyServiceSettings()


                'gbEmulatedInductancePercent
                If mGLOBALS.InverterServiceSettingsVersionNumber >= 6 Then
                    ' The four groups here (emulated inductance, anti-islanding sensitivity,
                    ' export limit and battery support limit) share one check: service settings
                    ' version 6 or later. Below that, each group box gets the firmware tooltip and
                    ' all of its controls are disabled.
                    .ToolTip1.SetToolTip(.gbEmulatedInductancePercent, "")
                    .lblEmulatedInductancePercentPresent.Enabled = True
                    .lblEmulatedInductancePercentNew.Enabled = True
                    .lblEmulatedInductancePercentNewRange.Enabled = True
                    .tbEmulatedInductancePercent.Enabled = True
                    .nudEmulatedInductancePercent.Enabled = True
                    .btnEmulatedInductancePercent.Enabled = True
                    .ToolTip1.SetToolTip(.gbActiveAntiIslandingSensitivityPercent, "")
                    .lblActiveAntiIslandingSensitivityPercentPresent.Enabled = True
                    .lblActiveAntiIslandingSensitivityPercentNew.Enabled = True
                    .lblActiveAntiIslandingSensitivityPercentNewRange.Enabled = True
                    .tbActiveAntiIslandingSensitivityPercent.Enabled = True
                    .nudActiveAntiIslandingSensitivityPercent.Enabled = True
                    .btnActiveAntiIslandingSensitivityPercent.Enabled = True
                    .ToolTip1.SetToolTip(.gbExportLimit, "")
                    .lblExportLimitPresent.Enabled = True
                    .lblExportLimitNew.Enabled = True
                    .lblExportLimitNewRange.Enabled = True
                    .tbExportLimit.Enabled = True
                    .nudExportLimit.Enabled = True
                    .btnExportLimit.Enabled = True
                    .ToolTip1.SetToolTip(.gbBatteryPlusKacoSupportLimit, "")
                    .lblBatteryPlusKacoSupportLimitPresent.Enabled = True
                    .lblBatteryPlusKacoSupportLimitNew.Enabled = True
                    .lblBatteryPlusKacoSupportLimitNewRange.Enabled = True
                    .tbBatteryPlusKacoSupportLimit.Enabled = True
                    .nudBatteryPlusKacoSupportLimit.Enabled = True
                    .btnBatteryPlusKacoSupportLimit.Enabled = True
                Else
                    ' Same four groups as above, disabled in full for older service settings
                    ' versions, with the explanation on each group box's tooltip.
                    .ToolTip1.SetToolTip(.gbEmulatedInductancePercent, "This feature requires the SP PRO have a later firmware")
                    .lblEmulatedInductancePercentPresent.Enabled = False
                    .lblEmulatedInductancePercentNew.Enabled = False
                    .lblEmulatedInductancePercentNewRange.Enabled = False
                    .tbEmulatedInductancePercent.Enabled = False
                    .nudEmulatedInductancePercent.Enabled = False
                    .btnEmulatedInductancePercent.Enabled = False
                    .ToolTip1.SetToolTip(.gbActiveAntiIslandingSensitivityPercent, "This feature requires the SP PRO have a later firmware")
                    .lblActiveAntiIslandingSensitivityPercentPresent.Enabled = False
                    .lblActiveAntiIslandingSensitivityPercentNew.Enabled = False
                    .lblActiveAntiIslandingSensitivityPercentNewRange.Enabled = False
                    .tbActiveAntiIslandingSensitivityPercent.Enabled = False
                    .nudActiveAntiIslandingSensitivityPercent.Enabled = False
                    .btnActiveAntiIslandingSensitivityPercent.Enabled = False
                    .ToolTip1.SetToolTip(.gbExportLimit, "This feature requires the SP PRO have a later firmware")
                    .lblExportLimitPresent.Enabled = False
                    .lblExportLimitNew.Enabled = False
                    .lblExportLimitNewRange.Enabled = False
                    .tbExportLimit.Enabled = False
                    .nudExportLimit.Enabled = False
                    .btnExportLimit.Enabled = False
                    .ToolTip1.SetToolTip(.gbBatteryPlusKacoSupportLimit, "This feature requires the SP PRO have a later firmware")
                    .lblBatteryPlusKacoSupportLimitPresent.Enabled = False
                    .lblBatteryPlusKacoSupportLimitNew.Enabled = False
                    .lblBatteryPlusKacoSupportLimitNewRange.Enabled = False
                    .tbBatteryPlusKacoSupportLimit.Enabled = False
                    .nudBatteryPlusKacoSupportLimit.Enabled = False
                    .btnBatteryPlusKacoSupportLimit.Enabled = False
                End If
                'gbSynchOverloadShutdownCountTrips
                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 24 Then
                    ' Needs configuration settings version 24 or later. Unlike the
                    ' service-settings groups, the older-firmware branch sets only the tooltip and
                    ' does not touch Enabled, so these controls keep the state left by the
                    ' previous SetState call.
                    .tbSynchOverloadShutdownCountTrips.Enabled = True
                    .cbSynchOverloadShutdownCountTrips.Enabled = True
                    .btnSynchOverloadShutdownCountTrips.Enabled = True
                Else
                    .ToolTip1.SetToolTip(.gbSynchOverloadShutdownCountTrips, "This feature requires the SP PRO have a later firmware")
                End If
                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 25 Then
                    ' The link reset button is enabled at configuration version 25 or later. There
                    ' is no else branch, so below 25 it keeps its previous Enabled state and gets
                    ' no tooltip.
                    .btnKacoLinkReset.Enabled = True
                End If

                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then
                    ' At version 26 or later the present-value box is always enabled, while the
                    ' editor and button follow showL1OnlySettings. Below 26, the tooltip in the
                    ' else branch replaces the L1-only tooltip set on the same group box at the
                    ' top of the method, because the later SetToolTip call wins.
                    .tbChargeEfficiencySS.Enabled = True
                    .nudChargeEfficiencySS.Enabled = showL1OnlySettings()
                    .btnSetChargeEfficiencyIndex.Enabled = showL1OnlySettings()
                Else
                    .ToolTip1.SetToolTip(.gbChargeEfficiencyIndexSS, "This feature requires the SP PRO have a later firmware")
                End If

                'gbMpptID
                If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 Then
                    ' MPPT ID editing needs both memory map version 20 or later and comms card
                    ' software version 200 or later. For example, memory map 21 with comms card
                    ' 150 falls to the tooltip branch. As with the trip count group, that branch
                    ' does not change Enabled.
                    .ToolTip1.SetToolTip(.gbMpptID, "")
                    .nudMpptID.Enabled = showL1OnlySettings()
                    .btnMpptID.Enabled = showL1OnlySettings()
                Else
                    .ToolTip1.SetToolTip(.gbMpptID, "This feature requires either the SP PRO or Comms Card have a later firmware")
                End If

                'gbAllowPowerOverride, gbIndependentGridDisconnect
                If mGLOBALS.InverterServiceSettingsVersionNumber >= 7 Then
                    ' Allow power override and independent grid disconnect share the service
                    ' settings version 7 check and are switched together.
                    .ToolTip1.SetToolTip(.gbAllowPowerOverride, "")
                    .lblAllowPowerOverridePresent.Enabled = True
                    .lblAllowPowerOverrideNew.Enabled = True
                    .lblAllowPowerOverrideNewRange.Enabled = True
                    .tbAllowPowerOverride.Enabled = True
                    .cbAllowPowerOverride.Enabled = True
                    .btnAllowPowerOverride.Enabled = True

                    .ToolTip1.SetToolTip(.gbIndependentGridDisconnect, "")
                    .lblIndependentGridDisconnectPresent.Enabled = True
                    .lblIndependentGridDisconnectNew.Enabled = True
                    .lblIndependentGridDisconnectNewRange.Enabled = True
                    .tbIndependentGridDisconnect.Enabled = True
                    .cbIndependentGridDisconnect.Enabled = True
                    .btnIndependentGridDisconnect.Enabled = True
                Else
                    .ToolTip1.SetToolTip(.gbAllowPowerOverride, "This feature requires the SP PRO have a later firmware")
                    .lblAllowPowerOverridePresent.Enabled = False
                    .lblAllowPowerOverrideNew.Enabled = False
                    .lblAllowPowerOverrideNewRange.Enabled = False
                    .tbAllowPowerOverride.Enabled = False
                    .cbAllowPowerOverride.Enabled = False
                    ' When the firmware is too old, the present-value box is filled with Disabled,
                    ' so the tab shows that rather than an earlier reading.
                    .tbAllowPowerOverride.Text = "Disabled"
                    .btnAllowPowerOverride.Enabled = False

                    .ToolTip1.SetToolTip(.gbIndependentGridDisconnect, "This feature requires the SP PRO have a later firmware")
                    .lblIndependentGridDisconnectPresent.Enabled = False
                    .lblIndependentGridDisconnectNew.Enabled = False
                    .lblIndependentGridDisconnectNewRange.Enabled = False
                    .tbIndependentGridDisconnect.Enabled = False
                    .cbIndependentGridDisconnect.Enabled = False
                    .tbIndependentGridDisconnect.Text = "Disabled"
                    .btnIndependentGridDisconnect.Enabled = False

                End If

                ' The reset schedule controls are enabled in state 3 with no version or phase
                ' check.
                .tbPresentResetSchedule.Enabled = True
                .btnResetSchedule.Enabled = True

                .dtpResetSchedule.Enabled = True
            ElseIf state = 6 Then   'DEBUG_6_HARDCODING_ALL_BUTTONS_TO_DISABLED
                .btnSetInverterTime.Enabled = False
                .btnSetInitialSoC.Enabled = False
                .btnSetFanType.Enabled = False
                .btnResetFanLife.Enabled = False
                .btnZeroShunt1_InServiceTab.Enabled = False
                .btnZeroShunt2_InServiceTab.Enabled = False
                .btnSetPasscode.Enabled = False
                .btnSetACInputSafetyMonitorState.Enabled = False
                .btnACInputSafetyMonitorGetState.Enabled = False
                .mscUnitModStatus.Enabled = False
                .mscControlBoardPcaModStatus.Enabled = False
                .mscPowerModule1PcaModStatus.Enabled = False
                .mscPowerModule2PcaModStatus.Enabled = False
                .btnSetExpansionState.Enabled = False
                .btnChangeEqualiseState_InServiceTab.Enabled = False

                .btnSetLoginPassword.Enabled = False
                .tbNewPassword.Enabled = False
                .nudInitialSoC.Enabled = False
                .cbNewExpansionCardEnabled.Enabled = False
                .tbNewPasscode.Enabled = False
                .tbNewPasscodeReTyped.Enabled = False
                .nudFanType.Enabled = False
                .cbACInputDisconnection.Enabled = False
                'gbSetDateAndTime
                .lblOffset.Enabled = False
                .lblOffsetRange.Enabled = False
                .cbOffset.Enabled = False
                .lblInverterDate.Enabled = False
                .lblInverterDateRange.Enabled = False
                .dtpInverterDate.Enabled = False
                .lblInverterTime.Enabled = False
                .lblInverterTimeRange.Enabled = False
                .dtpInverterTime.Enabled = False
                .rbComputerTime.Enabled = False
                .rbManualTime.Enabled = False


                .tbSynchOverloadShutdownCountTrips.Enabled = False
                .cbSynchOverloadShutdownCountTrips.Enabled = False
                .btnSynchOverloadShutdownCountTrips.Enabled = False

                .btnKacoLinkReset.Enabled = False

                .tbChargeEfficiencySS.Enabled = False
                .nudChargeEfficiencySS.Enabled = False
                .btnSetChargeEfficiencyIndex.Enabled = False

                .tbPresentResetSchedule.Enabled = False
                .btnResetSchedule.Enabled = False
                .dtpResetSchedule.Enabled = False

                ' A single space is written rather than an empty string. State 3 only re-enables
                ' these boxes and does not refill them.
                .tbInverterDate.Text = " "
                .tbInverterTime.Text = " "
                .tbBattSocPercent_inServiceTab.Text = " "
                .tbPresentExpansionCardEnabled.Text = " "
                .tbIShunt1InServiceTab.Text = " "
                .tbIShunt2InServiceTab.Text = " "
                .tbCurrentFanType.Text = " "
                .tbFanLifeInServiceTab.Text = " "
                .tbPresentACInputDisconnection.Text = " "
                .tbStateOfACInputSafetyMonitorSwitch.Text = " "
                .tbPresentEqualiseStatus.Text = " "
                .tbPresentUnitRevision.Text = " "
                .tbKacoLink1.Text = " "
                .tbKacoLink2.Text = " "
                .tbKacoLink3.Text = " "
                .tbKacoLink4.Text = " "
                .tbKacoLink5.Text = " "
                .tbSynchOverloadShutdownCountTrips.Text = " "
                .tbChargeEfficiencySS.Text = " "
                .tbPresentResetSchedule.Text = " "
                ' Clear is called on each msc status control, so no module status from before
                ' remains listed.
                .mscUnitModStatus.Clear()
                .mscControlBoardPcaModStatus.Clear()
                .mscPowerModule1PcaModStatus.Clear()
                .mscPowerModule2PcaModStatus.Clear()
                .tbBattSocPercent_inServiceTab.Enabled = False
                .tbPresentExpansionCardEnabled.Enabled = False
                .tbInverterDate.Enabled = False
                .tbInverterTime.Enabled = False
                .tbIShunt1InServiceTab.Enabled = False
                .tbIShunt2InServiceTab.Enabled = False
                .tbCurrentFanType.Enabled = False
                .tbFanLifeInServiceTab.Enabled = False
                .tbPresentACInputDisconnection.Enabled = False
                .tbStateOfACInputSafetyMonitorSwitch.Enabled = False
                .tbPresentEqualiseStatus.Enabled = False
                .tbPresentResetSchedule.Enabled = False
                .tbInstallerOnlySS.Enabled = False
                .btnInstallerOnlySS.Enabled = False
                ' These group boxes are disabled as a whole; in Windows Forms a disabled container
                ' also disables its children regardless of their own Enabled values.
                .gbActiveAntiIslandingSensitivityPercent.Enabled = False
                .gbExportLimit.Enabled = False
                .gbBatteryPlusKacoSupportLimit.Enabled = False
                .gbAllowPowerOverride.Enabled = False
                .gbIndependentGridDisconnect.Enabled = False
                .lblEmulatedInductancePercentPresent.Enabled = True
                .lblEmulatedInductancePercentNew.Enabled = True
                .lblEmulatedInductancePercentNewRange.Enabled = True
                .tbEmulatedInductancePercent.Enabled = False
                .tbEmulatedInductancePercent.Text = " "
                .nudEmulatedInductancePercent.Enabled = False
                .btnEmulatedInductancePercent.Enabled = False

                .lblActiveAntiIslandingSensitivityPercentPresent.Enabled = True
                .lblActiveAntiIslandingSensitivityPercentNew.Enabled = True
                .lblActiveAntiIslandingSensitivityPercentNewRange.Enabled = True
                .tbActiveAntiIslandingSensitivityPercent.Enabled = False
                .tbActiveAntiIslandingSensitivityPercent.Text = " "
                .nudActiveAntiIslandingSensitivityPercent.Enabled = False
                .btnActiveAntiIslandingSensitivityPercent.Enabled = False

                .lblExportLimitPresent.Enabled = True
                .lblExportLimitNew.Enabled = True
                .lblExportLimitNewRange.Enabled = True
                .tbExportLimit.Enabled = False
                .tbExportLimit.Text = " "
                .nudExportLimit.Enabled = False
                .btnExportLimit.Enabled = False

                .lblBatteryPlusKacoSupportLimitPresent.Enabled = True
                .lblBatteryPlusKacoSupportLimitNew.Enabled = True
                .lblBatteryPlusKacoSupportLimitNewRange.Enabled = True
                .tbBatteryPlusKacoSupportLimit.Enabled = False
                .tbBatteryPlusKacoSupportLimit.Text = " "
                .nudBatteryPlusKacoSupportLimit.Enabled = False
                .btnBatteryPlusKacoSupportLimit.Enabled = False

                .tbAllowPowerOverride.Enabled = False
                .cbAllowPowerOverride.Enabled = False
                .btnAllowPowerOverride.Enabled = False

                .tbIndependentGridDisconnect.Enabled = False
                .cbIndependentGridDisconnect.Enabled = False
                .btnIndependentGridDisconnect.Enabled = False
                .nudMpptID.Enabled = False
                .btnMpptID.Enabled = False


            ElseIf state = 4 Then  'Connecting
                ' State 4 disables the tab's inputs and buttons much as state 6 does, but leaves
                ' text, the msc status lists and the group boxes' own Enabled flags alone.
                ' Readings shown before therefore stay visible while greyed out.
                .btnSetInverterTime.Enabled = False
                .btnSetInitialSoC.Enabled = False
                .btnSetFanType.Enabled = False
                .btnResetFanLife.Enabled = False
                .btnZeroShunt1_InServiceTab.Enabled = False
                .btnZeroShunt2_InServiceTab.Enabled = False
                .btnSetPasscode.Enabled = False
                .btnSetACInputSafetyMonitorState.Enabled = False
                .btnACInputSafetyMonitorGetState.Enabled = False
                .mscUnitModStatus.Enabled = False
                .mscControlBoardPcaModStatus.Enabled = False
                .mscPowerModule1PcaModStatus.Enabled = False
                .mscPowerModule2PcaModStatus.Enabled = False
                .btnSetExpansionState.Enabled = False
                .btnChangeEqualiseState_InServiceTab.Enabled = False
                .btnSetLoginPassword.Enabled = False
                .tbNewPassword.Enabled = False
                .nudInitialSoC.Enabled = False
                .cbNewExpansionCardEnabled.Enabled = False
                .tbNewPasscode.Enabled = False
                .tbNewPasscodeReTyped.Enabled = False
                .nudFanType.Enabled = False
                .cbACInputDisconnection.Enabled = False
                'gbSetDateAndTime
                .lblOffset.Enabled = False
                .lblOffsetRange.Enabled = False
                .cbOffset.Enabled = False
                .lblInverterDate.Enabled = False
                .lblInverterDateRange.Enabled = False
                .dtpInverterDate.Enabled = False
                .lblInverterTime.Enabled = False
                .lblInverterTimeRange.Enabled = False
                .dtpInverterTime.Enabled = False
                .rbComputerTime.Enabled = False
                .rbManualTime.Enabled = False
                .tbBattSocPercent_inServiceTab.Enabled = False
                .tbPresentExpansionCardEnabled.Enabled = False
                .tbInverterDate.Enabled = False
                .tbInverterTime.Enabled = False
                .tbIShunt1InServiceTab.Enabled = False
                .tbIShunt2InServiceTab.Enabled = False
                .tbCurrentFanType.Enabled = False
                .tbFanLifeInServiceTab.Enabled = False
                .tbPresentACInputDisconnection.Enabled = False
                .tbStateOfACInputSafetyMonitorSwitch.Enabled = False
                .tbPresentEqualiseStatus.Enabled = False

                .tbSynchOverloadShutdownCountTrips.Enabled = False
                .cbSynchOverloadShutdownCountTrips.Enabled = False
                .btnSynchOverloadShutdownCountTrips.Enabled = False

                .tbChargeEfficiencySS.Enabled = False
                .nudChargeEfficiencySS.Enabled = False
                .btnSetChargeEfficiencyIndex.Enabled = False

                .tbPresentResetSchedule.Enabled = False
                .dtpResetSchedule.Enabled = False
                .btnResetSchedule.Enabled = False

                .tbInstallerOnlySS.Enabled = False
                .btnInstallerOnlySS.Enabled = False
                .tbEmulatedInductancePercent.Enabled = False
                .nudEmulatedInductancePercent.Enabled = False
                .btnEmulatedInductancePercent.Enabled = False

                .tbActiveAntiIslandingSensitivityPercent.Enabled = False
                .nudActiveAntiIslandingSensitivityPercent.Enabled = False
                .btnActiveAntiIslandingSensitivityPercent.Enabled = False

                .tbExportLimit.Enabled = False
                .nudExportLimit.Enabled = False
                .btnExportLimit.Enabled = False

                .tbBatteryPlusKacoSupportLimit.Enabled = False
                .nudBatteryPlusKacoSupportLimit.Enabled = False
                .btnBatteryPlusKacoSupportLimit.Enabled = False

                .tbAllowPowerOverride.Enabled = False
                .cbAllowPowerOverride.Enabled = False
                .btnAllowPowerOverride.Enabled = False

                .tbIndependentGridDisconnect.Enabled = False
                .cbIndependentGridDisconnect.Enabled = False
                .btnIndependentGridDisconnect.Enabled = False
                .nudMpptID.Enabled = False
                .btnMpptID.Enabled = False

            End If
        End With
    End Sub
    ''' <summary>
    ''' Puts default text into the tab's combo boxes: a zero offset, Disabled for AC input
    ''' disconnection, power override and grid disconnect, Enabled for the expansion card and Normal
    ''' for the trip count. It sets only Text and does not depend on the connection state.
    ''' </summary>
    Public Sub subInitServiceTab()
        fclsMain.cbOffset.Text = "00:00"
        fclsMain.cbACInputDisconnection.Text = "Disabled"
        fclsMain.cbNewExpansionCardEnabled.Text = "Enabled"
        fclsMain.cbSynchOverloadShutdownCountTrips.Text = "Normal"

        fclsMain.cbAllowPowerOverride.Text = "Disabled"
        fclsMain.cbIndependentGridDisconnect.Text = "Disabled"
    End Sub


    ''' <summary>
    ''' Compares the PC clock with InverterTime and, while connected, either prompts the user or
    ''' queues a time write directly. For example, an inverter 40 minutes behind triggers the
    ''' prompt, 5 minutes off is corrected without asking, and 1 minute off writes nothing. A
    ''' difference of more than 23 hours is also corrected without asking.
    ''' </summary>
    Public Sub CheckTime()
        ' Checked before anything else, so with automatic time setting turned off even a CLI time
        ' sync request is ignored.
        If fclsMain.cbDisableAutoTimeSetting.Checked = True Then
            Exit Sub
        End If
        Dim DiffHour, DiffMinutes As Int64
        ' Both differences are made absolute, so an inverter clock ahead or behind is treated
        ' alike. They are taken from whatever InverterTime holds at this moment, before the
        ' connection check.
        DiffMinutes = Math.Abs(DateDiff(DateInterval.Minute, Date.Now, InverterTime))
        DiffHour = Math.Abs(DateDiff(DateInterval.Hour, Date.Now, InverterTime))

        Dim TimeWasSet As Boolean = False

        ' Nothing is prompted or written unless ConnectionStatus is exactly Connected;
        ' Connected_BusyDownloading also exits here.
        If ConnectionStatus <> enConnectionStatus.Connected Then
            Exit Sub
        End If
        ' The prompt is skipped when a CLI time sync or site file download was requested. In the
        ' time sync case the write further down runs regardless of the difference.
        If FoundCLI_TimeSync = False And FoundCLI_Download_SiteFile = False Then
            fclsMain.GetRidOfSplashScreen()
            If DiffMinutes >= 15 And DiffHour <= 23 Then

                ' The progress form is reused as a yes/no dialog: everything except the heading,
                ' the text and the OK and Cancel buttons is hidden.
                Dim splash As New splashShowProgress
                splash.pbProgressBar.Hide()
                splash.btnOpenDwnldFolder.Hide()
                splash.btnLaunchPerformanceViewer.Hide()
                splash.btnCancel.Show()
                splash.btnOk.Show()
                splash.tbPassword.Hide()
                splash.chkbCheckbox.Hide()
                splash.lblHeadingText.Text = "SP PRO's time is different from the computer's time"
                splash.lblSmallText.Text = "Would you like to set the SP PRO's time?"
                ' In R&D mode the raw minute and hour differences and the inverter time are
                ' appended to the prompt text.
                If RAndDModeEnabled = True Then splash.lblSmallText.Text &= vbCrLf & "Debug: Diff in min = " & DiffMinutes & "  " & InverterTime.ToString & vbCrLf & "Diff in hours = " & DiffHour
                splash.Show(fclsMain)
                ' Modeless wait that polls every 50 ms and pumps messages so the dialog stays
                ' responsive. It ends when OK is pressed, when the form stops being visible, or
                ' when the connection drops. In the last case the form is closed and TimeWasSet
                ' stays False.
                While splash.OkButtonWasPushed = False And splash.Visible = True
                    Threading.Thread.Sleep(50)
                    Application.DoEvents()
                    If ConnectionStatus <> enConnectionStatus.Connected Then
                        splash.Close()
                        Exit While
                    End If
                End While
                ' Only an OK press sets TimeWasSet; any other way out of the dialog leaves it
                ' False.
                If splash.OkButtonWasPushed = True Then
                    TimeWasSet = True
                    splash.Close()
                End If
                fclsMain.PutBackSplashScreen()

            End If
        End If

        ' And binds tighter than Or, so the write runs for any of four cases: a difference of 2 to
        ' 14 minutes, more than 23 hours, an accepted prompt, or a CLI time sync. A difference of
        ' 15 minutes or more within a day is therefore written only if the user agreed.
        If DiffMinutes < 15 And DiffMinutes >= 2 Or DiffHour > 23 Or TimeWasSet = True Or FoundCLI_TimeSync = True Then
            ' The value written is the PC time at this moment, not the time at which the
            ' difference was measured.
            Dim DateAndTimeToSet As Date = Now()
            ' Fourteen bytes, indices 0 to 13. Only the odd indices are filled and the even ones
            ' stay 0, before the array is converted to UShort values for a single write.
            Dim DateAndTimeArray(13) As Byte

            Dim DaysTimeHoursMinuteSeconds_RegisterConcatByte As Byte
            Dim YearCenturies, YearDecades As Byte
            Dim DayOfMonth_One As Byte
            Dim DateAndTimeWriteRequestMessage As clsMessage


            Dim SecondsCharacterTens, SecondsCharacterOnes As Byte
            Dim MinuteCharacterTens, MinuteCharacterOnes As Byte
            Dim HoursCharacterTens, HoursCharacterOnes As Byte
            Dim DayOfWeek As Byte
            Dim DayOfMonthCharacterTens As Byte 'though stored in two registers this is the concatented Reg18 (DayOfMonth_One + DayTensOfMonth)
            Dim MonthOfYearCharacterTens, MonthOfYearCharacterOnes As Byte


            ' Each field is packed as BCD, with the tens digit in the high nibble and the ones
            ' digit in the low nibble. For example, 37 seconds gives 3 and 7, so the byte is (3 <<
            ' 4) Or 7 = &H37 = 55.
            SecondsCharacterTens = DateAndTimeToSet.Second \ 10 'integer divide by ten
            SecondsCharacterOnes = DateAndTimeToSet.Second Mod 10 ' get remainder of integer divide by ten
            DateAndTimeArray(1) = (SecondsCharacterTens << 4) Or SecondsCharacterOnes

            MinuteCharacterTens = DateAndTimeToSet.Minute \ 10 'integer divide by ten
            MinuteCharacterOnes = DateAndTimeToSet.Minute Mod 10 ' get remainder of integer divide by ten
            DateAndTimeArray(3) = (MinuteCharacterTens << 4) Or MinuteCharacterOnes

            HoursCharacterTens = DateAndTimeToSet.Hour \ 10 'integer divide by ten
            HoursCharacterOnes = DateAndTimeToSet.Hour Mod 10 ' get remainder of integer divide by ten
            DateAndTimeArray(5) = (HoursCharacterTens << 4) Or HoursCharacterOnes

            ' DayOfWeek comes from the .NET enum, Sunday = 0 through Saturday = 6, and is stored
            ' as a plain number, not BCD.
            DayOfWeek = DateAndTimeToSet.DayOfWeek
            DateAndTimeArray(7) = DayOfWeek

            DayOfMonthCharacterTens = DateAndTimeToSet.Day \ 10
            DayOfMonth_One = DateAndTimeToSet.Day Mod 10
            DateAndTimeArray(9) = (DayOfMonthCharacterTens << 4) Or DayOfMonth_One

            MonthOfYearCharacterTens = DateAndTimeToSet.Month \ 10
            MonthOfYearCharacterOnes = DateAndTimeToSet.Month Mod 10

            ' For the year 2024, YearCenturies = (2024 Mod 1000) \ 100 = 24 \ 100 = 0. Byte 11
            ' then carries only the BCD month; November gives &H11.
            YearCenturies = (DateAndTimeToSet.Year Mod 1000) \ 100
            If YearCenturies > 100 Then YearCenturies = 100
            DateAndTimeArray(11) = (YearCenturies << 7) Or (MonthOfYearCharacterTens << 4) Or MonthOfYearCharacterOnes

            ' The year's last two digits are BCD-packed into byte 13: 2024 gives YearDecades 2 and
            ' a ones digit of 4, so the byte is &H24.
            ' DaysTimeHoursMinuteSeconds_RegisterConcatByte holds that ones digit here.
            YearDecades = (DateAndTimeToSet.Year Mod 100) \ 10
            DaysTimeHoursMinuteSeconds_RegisterConcatByte = DateAndTimeToSet.Year Mod 10
            If YearCenturies = 100 AndAlso YearDecades > 20 Then YearDecades = 20
            DateAndTimeArray(13) = (YearDecades << 4) Or DaysTimeHoursMinuteSeconds_RegisterConcatByte


            DateAndTimeWriteRequestMessage = New clsMessage
            ' The whole date and time goes out as one write request at address 1900561 and is only
            ' queued. CheckTime returns without waiting for the request to leave TXBuffer.
            DateAndTimeWriteRequestMessage.SetWithCreatedWriteRequest(1900561, fnConvertByteArrayToUShortArray_LittleEndian(DateAndTimeArray), enFrom.Write_write_ServiceTab_Write)
            TXBuffer.AddRequestToEnd(DateAndTimeWriteRequestMessage)

        End If

    End Sub

    ''' <summary>
    ''' Writes the SoC chosen in nudInitialSoC, then a 1 to the following register. It shows a
    ''' progress dialog and blocks until both requests have left TXBuffer or the connection status
    ''' changes.
    ''' </summary>
    Public Sub SetInitialSOC()

        'const vars


        Dim TitleText As String
        TitleText = "Please wait ... setting SoC to new value"
        Const TextOnSuccess As String = "Setting SoC Succeeded"

        'const vars
        Dim SOCAddress, SOCTimeAddress As UInt32
        ' The percentage goes in the high byte of the register: 80 becomes 80 * 256 = 20480
        ' (&H5000).
        Dim SOCMSBArray() As UShort = {fclsMain.nudInitialSoC.Value * 256} 'CommsMemoryMap 41528
        Dim SocTimeLSBArray() As UShort = {1}      'CommsMemoryMap  41529

        Dim SetEqualiseRequestMsg As clsMessage
        Dim SetSOCRequestMsg As clsMessage

        Dim NeedToVerifyPasscode As Boolean = False
        SOCAddress = 41528
        SOCTimeAddress = 41529

        ' The status is switched to Connected_BusyDownloading before anything is queued, because
        ' the wait loop below treats any other status as a lost connection.
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)
        Dim splash As New splashShowProgress
        splash.pbProgressBar.Hide()
        splash.btnCancel.Hide()
        splash.btnOk.Hide()
        splash.tbPassword.Hide()
        If NeedToVerifyPasscode = True Then
            If fclsMain.fnAskForAndVerifyPasscode(splash) = False Then
                Exit Sub
            End If
        End If

        splash.ReportConfigOrServiceSettingProgress(TitleText, "", 20)
        splash.Show(fclsMain)
        ' The SoC write is added to TXBuffer ahead of the write of 1 to SOCTimeAddress.
        SetSOCRequestMsg = New clsMessage
        SetSOCRequestMsg.SetWithCreatedWriteRequest(SOCAddress, SOCMSBArray, enFrom.Write_write_ServiceTab_Write)
        TXBuffer.AddRequestToEnd(SetSOCRequestMsg)

        SetEqualiseRequestMsg = New clsMessage
        SetEqualiseRequestMsg.SetWithCreatedWriteRequest(SOCTimeAddress, SocTimeLSBArray, enFrom.Write_write_ServiceTab_Write)
        TXBuffer.AddRequestToEnd(SetEqualiseRequestMsg)

        ' Completion is judged only by both requests having left TXBuffer; no value is read back.
        ' On success the confirmation is shown with 1000, then the dialog closes and the status
        ' returns to Connected. On a status change the failure is reported and the method returns
        ' at once, before the closing steps after the loop.
        While 1 = 1                  'not yet got message back from Inverter
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splash.ReportConfigOrServiceSettingFailure("Setting the SoC failed", "The Connection has been lost")
                Exit Sub
            End If
            If (TXBuffer.IsInBuffer(SetSOCRequestMsg.GetRequest) = False) And (TXBuffer.IsInBuffer(SetEqualiseRequestMsg.GetRequest) = False) Then
                splash.ReportConfigOrServiceSettingSuccess(TextOnSuccess, "", 1000)
                Exit While
            End If
            ' DoEvents keeps the form responsive during the 10 ms waits between checks.
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        splash.Close()
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
    End Sub
    ''' <summary>
    ''' Queues a single write of 1 to register 41555 and waits the same way as SetInitialSOC. It has
    ''' the same busy-status requirement and returns early in the same way when the status changes.
    ''' </summary>
    Public Sub SetEqualisePending()
        Dim TitleText As String
        TitleText = "Please wait ... changing equalise state"
        Const TextOnSuccess As String = "Equalise state successfully changed"
        Dim CommsMemoryMapAddress As UInt32 = 41555
        Dim EqualiseArray() As UShort = {1}      'CommsMemoryMap  41555
        Dim EqualiseRequestMsg As clsMessage
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)
        Dim splash As New splashShowProgress
        splash.pbProgressBar.Hide()
        splash.btnCancel.Hide()
        splash.btnOk.Hide()
        splash.tbPassword.Hide()
        splash.Show(fclsMain)
        splash.ReportConfigOrServiceSettingProgress(TitleText, "", 20)
        EqualiseRequestMsg = New clsMessage
        EqualiseRequestMsg.SetWithCreatedWriteRequest(CommsMemoryMapAddress, EqualiseArray, enFrom.Write_write_ServiceTab_Write)
        TXBuffer.AddRequestToEnd(EqualiseRequestMsg)
        While 1 = 1                  'not yet got message back from Inverter
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splash.ReportConfigOrServiceSettingFailure("Changing equalise state failed", "The Connection has been lost")
                Exit Sub
            End If
            ' As in SetInitialSOC, success means only that the request is no longer in TXBuffer.
            If TXBuffer.IsInBuffer(EqualiseRequestMsg.GetRequest) = False Then
                splash.ReportConfigOrServiceSettingSuccess(TextOnSuccess, "", 1000)
                Exit While
            End If

            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        splash.Close()
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
    End Sub

    ''' <summary>
    ''' Writes 1 to 51720, then reads the same register back into
    ''' mGLOBALS.ActualSP_PROIsCommissioned. Returns True when the write has left TXBuffer and a
    ''' defined TriBool reply has arrived; the reply itself is left in that global. A change of
    ''' connection status in either step gives False.
    ''' </summary>
    Friend Function fnCommissionInverter() As Boolean
        'on entry check passcode has been entered correctly (if required)
        Const InverterCommissionedStatus As Int32 = 51720
        Dim ChangeInverterCommissionedStatusRequestArray() As UShort = {1}

        ' fnWriteServiceSetting leaves the status at Connected_BusyDownloading, which the TriBool
        ' read requires, so the write must come first. This function does not set the status back
        ' to Connected.
        If fnWriteServiceSetting(InverterCommissionedStatus, ChangeInverterCommissionedStatusRequestArray, enFrom.Write_InverterCommissionedState) = True Then
            'now enture it has gone Commissioned
            If fnVerifySingleServiceSettingTriBool(51720, enFrom.Read_InverterCommissionedState, mGLOBALS.ActualSP_PROIsCommissioned) = True Then
                Return True
            End If
        End If
        Return False
    End Function
    '
    ' In and out of Connection states
    '
    Friend Function fnWriteServiceSetting(ByVal Address As UInt32, ByVal ValueToWriteToInverter() As UShort, ByVal enFromByte As enFrom) As Boolean
        ' Generic write: sets Connected_BusyDownloading, queues the write, then polls every 10 ms.
        ' Returns True once the request is no longer in TXBuffer and False if the status changes
        ' first. It never restores Connected, which is left to the caller, and it does not confirm
        ' the value.
        Dim NoOfRegisters As Integer = ValueToWriteToInverter.Length
        ' Despite its name, this message carries whatever Address and values were passed in.
        Dim ChangeInverterCommissionedStatusMessage As New clsMessage
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)
        ChangeInverterCommissionedStatusMessage.SetWithCreatedWriteRequest(Address, ValueToWriteToInverter, enFromByte)
        TXBuffer.AddRequestToEnd((ChangeInverterCommissionedStatusMessage))

        While 1 = 1                  'not yet got message back from Inverter
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If
            If TXBuffer.IsInBuffer(ChangeInverterCommissionedStatusMessage.GetRequest) = False Then
                Application.DoEvents()
                Exit While
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While
        Return True
    End Function


    ''' <summary>
    ''' Reads one register and waits until the variable passed ByRef moves off the sentinel 65534
    ''' (UInt16.MaxValue - 1). Nothing in this method assigns it after that, so the new value has to
    ''' be stored elsewhere while Application.DoEvents runs. Each time the request leaves TXBuffer
    ''' with the sentinel still in place, the same read is queued again, with no retry limit. A
    ''' reply that is itself 65534 counts as no reply.
    ''' </summary>
    Friend Function fnVerifySingleServiceSettingUShort(ByVal Address As UInt32, ByVal enFromByte As enFrom, ByRef UShortValueAwaitingReturn As UShort) As Boolean
        Dim ReadInverterValueMessage As New clsMessage
        UShortValueAwaitingReturn = UInt16.MaxValue - 1
        ReadInverterValueMessage.SetWithCreatedReadRequest(Address, 0, enFromByte)
        TXBuffer.AddRequestToEnd((ReadInverterValueMessage))

        While 1 = 1                  'not yet got message back from Inverter
            ' Unlike the String and TriBool versions, this accepts both Connected and
            ' Connected_BusyDownloading and never changes the status, so it can run from either.
            If ConnectionStatus <> enConnectionStatus.Connected And ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If
            If TXBuffer.IsInBuffer(ReadInverterValueMessage.GetRequest) = False Then
                If UShortValueAwaitingReturn <> UInt16.MaxValue - 1 Then
                    Application.DoEvents()
                    Exit While
                Else
                    ' The same message object is reused: its read request is rebuilt and added to
                    ' the end of TXBuffer again.
                    ReadInverterValueMessage.SetWithCreatedReadRequest(Address, 0, enFromByte)
                    TXBuffer.AddRequestToEnd(ReadInverterValueMessage)
                End If
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        End While

        Return True
    End Function
    ''' <summary>
    ''' Same read-and-retry pattern with an empty string as the sentinel, so an empty reply is
    ''' re-requested like no reply. It sets Connected_BusyDownloading itself, after queuing the
    ''' first read. It polls every 50 ms and leaves the status busy on return.
    ''' </summary>
    Friend Function fnVerifySingleServiceSettingString(ByVal Address As UInt32, ByVal enFromByte As enFrom, ByRef StringValueAwaitingReturn As String) As Boolean


        Dim ReadInverterValueMessage As New clsMessage
        StringValueAwaitingReturn = ""
        ReadInverterValueMessage.SetWithCreatedReadRequest(Address, 0, enFromByte)
        TXBuffer.AddRequestToEnd((ReadInverterValueMessage))

        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

        While 1 = 1                  'not yet got message back from Inverter
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If
            If TXBuffer.IsInBuffer(ReadInverterValueMessage.GetRequest) = False Then
                If StringValueAwaitingReturn <> "" Then
                    Application.DoEvents()
                    Exit While
                Else
                    ReadInverterValueMessage.SetWithCreatedReadRequest(Address, 0, enFromByte)
                    TXBuffer.AddRequestToEnd(ReadInverterValueMessage)
                End If
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(50)
        End While

        Return True
    End Function
    ''' <summary>
    ''' Same read-and-retry pattern with TriBool.StateUndefined as the sentinel, polling every 50
    ''' ms. It requires Connected_BusyDownloading but does not set it, so if the caller has not
    ''' already switched the status, the first pass of the loop returns False.
    ''' </summary>
    Friend Function fnVerifySingleServiceSettingTriBool(ByVal Address As UInt32, ByVal enFromByte As enFrom, ByRef TriboolValueAwaitingReturn As TriBool) As Boolean
        Dim ReadInverterValueMessage As New clsMessage
        TriboolValueAwaitingReturn = TriBool.StateUndefined
        ReadInverterValueMessage.SetWithCreatedReadRequest(Address, 0, enFromByte)
        TXBuffer.AddRequestToEnd((ReadInverterValueMessage))

        While 1 = 1                  'not yet got message back from Inverter
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If
            If TXBuffer.IsInBuffer(ReadInverterValueMessage.GetRequest) = False Then
                If TriboolValueAwaitingReturn <> TriBool.StateUndefined Then
                    Application.DoEvents()
                    Exit While
                Else
                    ReadInverterValueMessage.SetWithCreatedReadRequest(Address, 0, enFromByte)
                    TXBuffer.AddRequestToEnd(ReadInverterValueMessage)
                End If
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(50)
        End While

        Return True
    End Function

    ''' <summary>
    ''' Queues two writes without waiting. The schedule time in minutes after midnight goes to
    ''' 41975, then an enable word goes to 41974: 45141 when ResetEnabled is True, 0 otherwise. For
    ''' example, 02:30 is passed as 150.
    ''' </summary>
    Friend Sub SetResetScheduleSS(ByVal ResetEnabled As Boolean, ByVal MinutesFromMidnight As UInt16)
        Dim DisenableResetArray() As UShort = {176}
        Dim EnableResetArray() As UShort = {45141}
        Dim DisableResetArray() As UShort = {0}
        Dim DisenableResetMsg As New clsMessage
        Dim EnableResetMsg As New clsMessage
        ' The initial 176 in the array is always replaced by MinutesFromMidnight before the write
        ' is built.
        DisenableResetArray(0) = MinutesFromMidnight
        DisenableResetMsg.SetWithCreatedWriteRequest(41975, DisenableResetArray, enFrom.Write_FirmwareUpdate_ResetScheduleTime)
        TXBuffer.AddRequestToEnd(DisenableResetMsg)
        ' The time is queued first, so it sits ahead of the enable or disable word in TXBuffer.
        If ResetEnabled = True Then
            EnableResetMsg.SetWithCreatedWriteRequest(41974, EnableResetArray, enFrom.Write_FirmwareUpdate_ResetEnableScheduleTime)
        Else
            EnableResetMsg.SetWithCreatedWriteRequest(41974, DisableResetArray, enFrom.Write_FirmwareUpdate_ResetEnableScheduleTime)
        End If
        TXBuffer.AddRequestToEnd(EnableResetMsg)
    End Sub
End Module
