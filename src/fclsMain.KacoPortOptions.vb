' Applies the chosen solar-inverter port settings on the main form to the related settings
' controls, and keeps the shared port globals in step with them. TweakKacoPortOptions first
' recomputes SP_PROComportForMultiPhase and SP_PROComportForKaco from the multiphase choice and
' the main port selection. It then runs a chain of Select blocks over the main port and the L2–L4
' ports: unit counts, fallback, alarm output, islanding limit, export pre-trip, baud rates, port
' locks, nominal frequency and lead-acid DC alerts. Later blocks overwrite enable states and
' values set by earlier ones, so their order decides the final form state. Several blocks also
' depend on InverterConfigurationSettingsVersionNumber, InverterHardwareRevision and the
' comms-card connection state, and the last step copies the unit count to NumberOfKacosConnected.
Imports SP_LINK.mCommands
Imports SP_LINK.mCRC
Imports SP_LINK.mConfig
Imports SP_LINK.mGLOBALS
Imports SP_LINK.mHEX
Imports SP_LINK.mMathFunctions
Imports SP_LINK.mCommsCards

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and reads everything from the form's controls and globals. Each call
    ''' recomputes the result from the current selections, so calling it again after a related
    ''' control changes reapplies every rule below.
    ''' </summary>
    Public Sub TweakKacoPortOptions()
        ' Read once at the start, so the numeric value stays that of the selection on entry even
        ' if cbKacoPort.Text is changed to "Disabled" near the end.
        Dim Kaco_combobox_value As UInt16 = GetComboBoxValueOnly(cbKacoPort)
        ' Both port globals are reset so that a value from an earlier call cannot survive when
        ' none of the branches below assigns one.
        SP_PROComportForMultiPhase = 0
        SP_PROComportForKaco = 0

        ' The text-based Port 1 / Port 2 checks run only when multiphase is Disabled. The Select
        ' just below assigns SP_PROComportForKaco in every case, so the value left after this
        ' method comes from the numeric combo value.
        If cbMultiplePhase.Text <> "Disabled" Then 'and we have a multiphase unit
            SP_PROComportForMultiPhase = 2
            lblPort1Baudrate.Enabled = True
            cbPort1Baudrate.Enabled = True
            ' On hardware revisions below 20 the Port 2 baud rate is locked here. The port-lock
            ' block further down can re-enable it, and the multiphase check after that block locks
            ' it again.
            If InverterHardwareRevision < 20 Then
                lblPort2Baudrate.Enabled = False
                cbPort2Baudrate.Enabled = False
            End If
        ElseIf cbKacoPort.Text.Contains("Port 1") Then 'Solar Pro (model 121102) only has 2 physical ports.
            SP_PROComportForKaco = 1
        ElseIf cbKacoPort.Text.Contains("Port 2") Then 'Solar Pro (model 121102) only has 2 physical ports.
            SP_PROComportForKaco = 2
        End If

        ' Example: a value of 5 gives port 2, 6 gives port 1, and 0 or anything above 10 gives 0.
        Select Case Kaco_combobox_value
            Case 1, 3, 6
                SP_PROComportForKaco = 1
            Case 2, 4, 5, 7, 8, 9, 10
                SP_PROComportForKaco = 2
            Case Else
                SP_PROComportForKaco = 0
        End Select

        ' Runs after both port globals have been set for this pass.
        EnableOrDisableEconoMode()

        ' "Disabled" is left empty here because the check on cbKacoPort.Text = "Disabled" further
        ' down zeroes and locks the count controls. "External Comms" and any unlisted text leave
        ' the count controls as they were.
        Select Case cbKacoPort.Text
            Case "Disabled"

            Case "RS232 Port 1 Powador", "RS232 Port 2 Powador", "Port 1", "Port 2"
                lblNumberOfKacosConnected.Enabled = False
                lblNumberOfKacocsConnectedRange.Enabled = False
                nudNumberOfKacosConnected.Enabled = False
                ' Single-unit connections fix the count at 1. The value is valid whether Minimum
                ' is currently 0 or 1.
                nudNumberOfKacosConnected.Value = 1
            Case "RS485 Port 1 Powador", "RS485 Port 2 Powador", "RS485", "Powador", "ABB Solar on Port 1", "ABB Solar", "Fronius Primo", "RS485 Port 2 Fronius", "SelectSun", "Fronius Symo"
                lblNumberOfKacosConnected.Enabled = True
                lblNumberOfKacocsConnectedRange.Enabled = True
                nudNumberOfKacosConnected.Enabled = True
                ' A count of 0 left over from a Disabled state is raised to 1 before Minimum
                ' becomes 1, so the control never shows an empty count for an active port.
                If nudNumberOfKacosConnected.Value = 0 Then nudNumberOfKacosConnected.Value = 1
                nudNumberOfKacosConnected.Minimum = 1
            Case "External Comms"
        End Select

        Select Case cbKacoPort_L2.Text
            Case "Disabled"
                lblNumberOfKacosConnected_L2.Enabled = False
                lblNumberOfKacocsConnectedRange_L2.Enabled = False
                nudNumberOfKacosConnected_L2.Enabled = False
                ' Minimum is lowered before Value is set to 0, because NumericUpDown throws
                ' ArgumentOutOfRangeException for a value below its Minimum.
                nudNumberOfKacosConnected_L2.Minimum = 0
                nudNumberOfKacosConnected_L2.Value = 0
            ' An active L2 port also forces its Port 2 DTR/DCD setting to "Enabled". Text not
            ' listed here leaves the L2 controls unchanged.
            Case "Powador", "ABB Solar", "Fronius Primo", "SelectSun", "Fronius Symo"
                lblNumberOfKacosConnected_L2.Enabled = True
                lblNumberOfKacocsConnectedRange_L2.Enabled = True
                nudNumberOfKacosConnected_L2.Enabled = True
                If nudNumberOfKacosConnected_L2.Value = 0 Then nudNumberOfKacosConnected_L2.Value = 1
                nudNumberOfKacosConnected_L2.Minimum = 1
                cbPort2DTRDCD_L2.Text = "Enabled"
        End Select

        ' Fallback applies only to Powador. Any other type, including Disabled, locks the fallback
        ' combo and resets it to "Disabled".
        Select Case cbKacoPort_L2.Text
            Case "Powador"
                lblKacoFallback_L2.Enabled = True
                cbKacoFallback_L2.Enabled = True
            Case Else
                lblKacoFallback_L2.Enabled = False
                cbKacoFallback_L2.Enabled = False
                cbKacoFallback_L2.Text = "Disabled"
        End Select

        Select Case cbKacoPort_L3.Text
            Case "Disabled"
                lblNumberOfKacosConnected_L3.Enabled = False
                lblNumberOfKacocsConnectedRange_L3.Enabled = False
                nudNumberOfKacosConnected_L3.Enabled = False
                nudNumberOfKacosConnected_L3.Minimum = 0
                nudNumberOfKacosConnected_L3.Value = 0
            ' Same pattern as L2: Minimum goes to 0 before Value on disable, and the count goes to
            ' at least 1 before Minimum 1 on enable.
            Case "Powador", "ABB Solar", "Fronius Primo", "SelectSun", "Fronius Symo"
                lblNumberOfKacosConnected_L3.Enabled = True
                lblNumberOfKacocsConnectedRange_L3.Enabled = True
                nudNumberOfKacosConnected_L3.Enabled = True
                If nudNumberOfKacosConnected_L3.Value = 0 Then nudNumberOfKacosConnected_L3.Value = 1
                nudNumberOfKacosConnected_L3.Minimum = 1
                cbPort2DTRDCD_L3.Text = "Enabled"
        End Select

        Select Case cbKacoPort_L3.Text
            Case "Powador"
                lblKacoFallback_L3.Enabled = True
                cbKacoFallback_L3.Enabled = True
            Case Else
                lblKacoFallback_L3.Enabled = False
                cbKacoFallback_L3.Enabled = False
                cbKacoFallback_L3.Text = "Disabled"
        End Select

        Select Case cbKacoPort_L4.Text
            Case "Disabled"
                lblNumberOfKacosConnected_L4.Enabled = False
                lblNumberOfKacocsConnectedRange_L4.Enabled = False
                nudNumberOfKacosConnected_L4.Enabled = False
                nudNumberOfKacosConnected_L4.Minimum = 0
                nudNumberOfKacosConnected_L4.Value = 0
            ' L4 accepts only these three types here. With any other non-Disabled text, the L4
            ' count and DTR/DCD controls keep their previous state.
            Case "Powador", "ABB Solar", "Fronius Primo"
                lblNumberOfKacosConnected_L4.Enabled = True
                lblNumberOfKacocsConnectedRange_L4.Enabled = True
                nudNumberOfKacosConnected_L4.Enabled = True
                If nudNumberOfKacosConnected_L4.Value = 0 Then nudNumberOfKacosConnected_L4.Value = 1
                nudNumberOfKacosConnected_L4.Minimum = 1
                cbPort2DTRDCD_L4.Text = "Enabled"
        End Select

        Select Case cbKacoPort_L4.Text
            Case "Powador"
                lblKacoFallback_L4.Enabled = True
                cbKacoFallback_L4.Enabled = True
            Case Else
                lblKacoFallback_L4.Enabled = False
                cbKacoFallback_L4.Enabled = False
                cbKacoFallback_L4.Text = "Disabled"
        End Select

        ' The main port has no alarm-output label to toggle here, only the combo. Any type other
        ' than ABB Solar or SelectSun resets the alarm output to "None".
        Select Case cbKacoPort.Text
            Case "ABB Solar", "SelectSun"
                cbAcCoupledAlarmOutput.Enabled = True
            Case Else
                cbAcCoupledAlarmOutput.Enabled = False
                cbAcCoupledAlarmOutput.Text = "None"
        End Select

        Select Case cbKacoPort_L2.Text
            Case "ABB Solar", "SelectSun"
                lblAcCoupledAlarmOutput_L2.Enabled = True
                cbAcCoupledAlarmOutput_L2.Enabled = True
            Case Else
                lblAcCoupledAlarmOutput_L2.Enabled = False
                cbAcCoupledAlarmOutput_L2.Enabled = False
                cbAcCoupledAlarmOutput_L2.Text = "None"
        End Select

        Select Case cbKacoPort_L3.Text
            Case "ABB Solar", "SelectSun"
                lblAcCoupledAlarmOutput_L3.Enabled = True
                cbAcCoupledAlarmOutput_L3.Enabled = True
            Case Else
                lblAcCoupledAlarmOutput_L3.Enabled = False
                cbAcCoupledAlarmOutput_L3.Enabled = False
                cbAcCoupledAlarmOutput_L3.Text = "None"
        End Select

        Select Case cbKacoPort_L4.Text
            Case "ABB Solar", "SelectSun"
                lblAcCoupledAlarmOutput_L4.Enabled = True
                cbAcCoupledAlarmOutput_L4.Enabled = True
            Case Else
                lblAcCoupledAlarmOutput_L4.Enabled = False
                cbAcCoupledAlarmOutput_L4.Enabled = False
                cbAcCoupledAlarmOutput_L4.Text = "None"
        End Select

        ' Below settings version 25, fallback is always locked and reset to the first item. From
        ' 25 up, it is offered only for the RS485/Powador main-port types.
        If InverterConfigurationSettingsVersionNumber >= 25 Then
            Select Case cbKacoPort.Text
                Case "RS485 Port 1 Powador", "RS485 Port 2 Powador", "RS485", "Powador"
                    lblKacoFallback.Enabled = True
                    cbKacoFallback.Enabled = True
                Case Else
                    lblKacoFallback.Enabled = False
                    cbKacoFallback.Enabled = False
                    cbKacoFallback.SelectedIndex = 0
            End Select
        Else
            lblKacoFallback.Enabled = False
            cbKacoFallback.Enabled = False
            cbKacoFallback.SelectedIndex = 0
        End If

        ' And binds tighter than Or, so this branch is taken when the version is at least 38 with
        ' the main port set, or when any of L2–L4 is not Disabled, whatever the version.
        If InverterConfigurationSettingsVersionNumber >= 38 And cbKacoPort.Text <> "Disabled" Or cbKacoPort_L2.Text <> "Disabled" Or cbKacoPort_L3.Text <> "Disabled" Or cbKacoPort_L4.Text <> "Disabled" Then
            lblIslandingPowerLimit.Enabled = True
            lblIslandingPowerLimitRange.Enabled = True
            nudIslandingPowerLimit.Enabled = True
            cbIslandingPowerLimitUnits.Enabled = True
        ElseIf InverterConfigurationSettingsVersionNumber >= 26 Then
            Select Case cbKacoPort.Text
                Case "RS485 Port 1 Powador", "RS485 Port 2 Powador", "RS485", "Powador", "ABB Solar on Port 1", "ABB Solar", "Fronius Primo", "RS485 Port 2 Fronius", "SelectSun", "Fronius Symo"
                    lblIslandingPowerLimit.Enabled = True
                    lblIslandingPowerLimitRange.Enabled = True
                    nudIslandingPowerLimit.Enabled = True
                    cbIslandingPowerLimitUnits.Enabled = True
                Case Else
                    lblIslandingPowerLimit.Enabled = False
                    lblIslandingPowerLimitRange.Enabled = False
                    nudIslandingPowerLimit.Enabled = False
                    cbIslandingPowerLimitUnits.Enabled = False
            End Select
        Else
            lblIslandingPowerLimit.Enabled = False
            lblIslandingPowerLimitRange.Enabled = False
            nudIslandingPowerLimit.Enabled = False
            cbIslandingPowerLimitUnits.Enabled = False
        End If

        ' Same precedence and structure as the islanding block, with version 27 as the lower
        ' threshold for the type-based branch.
        If InverterConfigurationSettingsVersionNumber >= 38 And cbKacoPort.Text <> "Disabled" Or cbKacoPort_L2.Text <> "Disabled" Or cbKacoPort_L3.Text <> "Disabled" Or cbKacoPort_L4.Text <> "Disabled" Then
            gbKacoExportPreTrip.Enabled = True
        ElseIf InverterConfigurationSettingsVersionNumber >= 27 Then
            Select Case cbKacoPort.Text
                Case "RS485 Port 1 Powador", "RS485 Port 2 Powador", "RS485", "Powador", "ABB Solar on Port 1", "ABB Solar", "Fronius Primo", "RS485 Port 2 Fronius", "SelectSun", "Fronius Symo"
                    gbKacoExportPreTrip.Enabled = True
                Case Else
                    gbKacoExportPreTrip.Enabled = False
            End Select
        Else
            gbKacoExportPreTrip.Enabled = False
        End If

        ' Runs after the fallback block, so a Disabled main port always ends with the count and
        ' fallback locked. Minimum is cleared to 0 before Value is set to 0.
        If cbKacoPort.Text = "Disabled" Then
            lblNumberOfKacosConnected.Enabled = False
            lblNumberOfKacocsConnectedRange.Enabled = False
            nudNumberOfKacosConnected.Enabled = False
            lblKacoFallback.Enabled = False
            cbKacoFallback.Enabled = False
            nudNumberOfKacosConnected.Minimum = 0
            nudNumberOfKacosConnected.Value = 0
        End If

        ' Sets the default baud rate only on the port the chosen type uses and leaves the other
        ' port's rate untouched. Example: "SelectSun" sets Port 2 to 57600. "Disabled" and
        ' "External Comms" change neither port.
        Select Case cbKacoPort.Text
            Case "Port 1", "RS232 Port 1 Powador", "RS485 Port 1 Powador"
                cbPort1Baudrate.Text = "9600"
            Case "ABB Solar on Port 1"
                cbPort1Baudrate.Text = "19200"
            Case "Port 2", "RS232 Port 2 Powador", "RS485 Port 2 Powador", "RS485", "Powador", "Fronius Primo", "RS485 Port 2 Fronius", "Fronius Symo" '-RS485 Port 2 ensures compatibility with all door-face menu software
                cbPort2Baudrate.Text = "9600"
            Case "ABB Solar"
                cbPort2Baudrate.Text = "19200"
            Case "SelectSun"
                cbPort2Baudrate.Text = "57600"
        End Select

        ' Each L2–L4 port has its own Port 2 baud combo. The L4 list covers fewer types, so
        ' SelectSun on L4 keeps its previous rate.
        Select Case cbKacoPort_L2.Text
            Case "Powador", "Fronius Primo", "Fronius Symo"
                cbPort2Baudrate_L2.Text = "9600"
            Case "ABB Solar"
                cbPort2Baudrate_L2.Text = "19200"
            Case "SelectSun"
                cbPort2Baudrate_L2.Text = "57600"
        End Select

        Select Case cbKacoPort_L3.Text
            Case "Powador", "Fronius Primo", "Fronius Symo"
                cbPort2Baudrate_L3.Text = "9600"
            Case "ABB Solar"
                cbPort2Baudrate_L3.Text = "19200"
            Case "SelectSun"
                cbPort2Baudrate_L3.Text = "57600"
        End Select

        Select Case cbKacoPort_L4.Text
            Case "Powador", "Fronius Primo"
                cbPort2Baudrate_L4.Text = "9600"
            Case "ABB Solar"
                cbPort2Baudrate_L4.Text = "19200"
        End Select

        ' This block runs after the multiphase settings at the top, so its enable states for
        ' the port controls win, but for the Port 2 lock that multiphase needs below it. The
        ' port taken by the solar inverter has its baud rate and DTR/DCD locked, with DTR/DCD
        ' forced to Enabled.
        Select Case cbKacoPort.Text
            Case "RS232 Port 1 Powador", "RS485 Port 1 Powador", "ABB Solar on Port 1", "Port 1"
                lblPort1Baudrate.Enabled = False
                cbPort1Baudrate.Enabled = False

                lblPort1DTRDCD.Enabled = False
                cbPort1DTRDCD.Enabled = False
                cbPort1DTRDCD.Text = "Enabled"

                lblPort2Baudrate.Enabled = True
                cbPort2Baudrate.Enabled = True

                lblPort2DTRDCD.Enabled = True
                cbPort2DTRDCD.Enabled = True

            Case "RS485", "Powador", "RS232 Port 2 Powador", "RS485 Port 2 Powador", "ABB Solar", "Port 2", "Fronius Primo", "RS485 Port 2 Fronius", "SelectSun", "Fronius Symo"
                lblPort1Baudrate.Enabled = True
                cbPort1Baudrate.Enabled = True

                lblPort1DTRDCD.Enabled = True
                cbPort1DTRDCD.Enabled = True

                lblPort2Baudrate.Enabled = False
                cbPort2Baudrate.Enabled = False

                lblPort2DTRDCD.Enabled = False
                cbPort2DTRDCD.Enabled = False
                cbPort2DTRDCD.Text = "Enabled"

            ' "Disabled", "External Comms" and any other text unlock both ports' baud rate and
            ' DTR/DCD controls.
            Case Else
                lblPort1Baudrate.Enabled = True
                cbPort1Baudrate.Enabled = True

                lblPort1DTRDCD.Enabled = True
                cbPort1DTRDCD.Enabled = True

                lblPort2Baudrate.Enabled = True
                cbPort2Baudrate.Enabled = True

                lblPort2DTRDCD.Enabled = True
                cbPort2DTRDCD.Enabled = True
        End Select

        ' Multiphase takes Port 2 on hardware revisions below 20, so its settings stay locked.
        If SP_PROComportForMultiPhase = 2 AndAlso InverterHardwareRevision < 20 Then
            lblPort2Baudrate.Enabled = False
            cbPort2Baudrate.Enabled = False
            lblPort2DTRDCD.Enabled = False
            cbPort2DTRDCD.Enabled = False
        End If

        If InverterConfigurationSettingsVersionNumber >= 33 Then
            ' Runs after the port-lock block. With a comms card attached and connected, Port 1 is
            ' locked at 57600, replacing any 9600 default set above.
            If InverterCommsCardAttached > 0 Then
                If ConnectionStatus = mGLOBALS.enConnectionStatus.Connected Then
                    lblPort1Baudrate.Enabled = False
                    cbPort1Baudrate.Enabled = False
                    cbPort1Baudrate.Text = "57600"

                    ' Selections that map to Port 1 (values 1, 3 and 6) are switched to
                    ' "Disabled". SP_PROComportForKaco and the earlier blocks of this pass keep
                    ' the results computed from the previous selection.
                    Select Case Kaco_combobox_value
                        Case 1, 3, 6
                            cbKacoPort.Text = "Disabled"
                    End Select
                Else
                    ' When not connected, only the combo is re-enabled, even if the port-lock
                    ' block above had locked Port 1 for the inverter. The label is left as that
                    ' block set it.
                    cbPort1Baudrate.Enabled = True
                End If
            End If

        End If

        ' Reads cbKacoPort.Text after the possible switch to "Disabled" above. Types not listed
        ' here force 50 Hz and lock the frequency.
        Select Case cbKacoPort.Text
            Case "Disabled", "ABB Solar on Port 1", "ABB Solar", "Fronius Primo", "RS485 Port 2 Fronius", "SelectSun", "Fronius Symo"
                lblNominalFrequency.Enabled = True
                cbNominalFrequency.Enabled = True
            Case Else
                lblNominalFrequency.Enabled = False
                cbNominalFrequency.Text = "50 Hz"
                cbNominalFrequency.Enabled = False
        End Select

        ' Skipped for the first item and for no selection (index -1).
        If (cbKacoPort.SelectedIndex > 0) Then
            If cbBatteryType.Text = "Lead Acid Sealed" Or cbBatteryType.Text = "Lead Acid Flooded" Then
                ' Example: a nominal 48 V gives an alert of 48 × 1.3333 = 63.9984 and a clear of
                ' 48 × 1.32 = 63.36.
                Dim HighDCAlert As Decimal = GetInvertersNominalBatteryVoltage(cbInverterModel.Text) * 1.3333D
                ' The alert and clear values are only ever raised to these floors. A setting
                ' already at or above its floor is left alone.
                Dim HighDCClear As Decimal = GetInvertersNominalBatteryVoltage(cbInverterModel.Text) * 1.32D
                ' The per-cell value is the threshold / cell count × 1000. With 24 cells,
                ' 63.9984 gives 2666.6, and Convert.ToUInt16 rounds it to 2667. A cell count
                ' of 0 throws DivideByZeroException, and a result above 65535 throws
                ' OverflowException.
                If nudHighDcAlert.Value < HighDCAlert Then subUpdateDCVoltageSetting(nudHighDcAlert, Convert.ToUInt16((HighDCAlert / GetInvertersBatteryCellCount(cbInverterModel.Text)) * 1000D), True)
                ' The clear value uses the same per-cell conversion. Example: 63.36 V over 24
                ' cells × 1000 gives 2640.
                If nudHighDcAlertClear.Value < HighDCClear Then subUpdateDCVoltageSetting(nudHighDcAlertClear, Convert.ToUInt16((HighDCClear / GetInvertersBatteryCellCount(cbInverterModel.Text)) * 1000D), True)
            End If
        End If

        ' Done last, so the global receives the count after every adjustment above. For example, a
        ' Disabled main port yields 0. The Decimal value is converted implicitly on assignment.
        NumberOfKacosConnected = nudNumberOfKacosConnected.Value

    End Sub
End Class
