' Event handlers for the main form's configuration controls. Most of them simply pass the changed
' control to AdjustSystemForSettingChanging, and a few do more work. The phase selector first asks
' CheckIfTheProgrammedPhaseIsChanging for confirmation and restores the connected phase if the
' user declines. Otherwise it reconfigures the serial port and KACO controls and then calls
' EnableOrDisableInverterDisconnect, which locks the schedule and AC-coupling combos while
' multiple phase is selected. EnableOrDisableSettingsAndReadingsByBatterylessMode applies the
' factory batteryless and export-limit state to the battery type combo, then uses that combo's
' text to enable or hide dozens of settings and readings, and finishes with TweakKacoPortOptions.
Imports System.IO.Ports
Imports System.Text.RegularExpressions
Imports System.Math

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves the three fallback combos. The information box appears only when the
    ''' config allows user interaction, the sender's text is exactly "Enabled" and the software runs
    ''' as the full version. sender is typed Object, so sender.Text is resolved by late binding at
    ''' run time.
    ''' </summary>
    Private Sub cbKacoFallback_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKacoFallback.TextChanged, cbKacoFallback_L4.TextChanged, cbKacoFallback_L3.TextChanged

        ' The setting adjustment runs first and unconditionally, so it happens even when no
        ' message box is shown.
        AdjustSystemForSettingChanging(sender)

        If (mConfig.InteractWithUserRegardingConfigSettingChanges = True) Then
            If (sender.Text = "Enabled") Then
                If (SoftwareMode = enSoftwareMode.SPLink_FullVersion) Then
                    MessageBox.Show("Fallback Power must be set in all connected KACO Powador inverters.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If

    End Sub

    Private Sub nudIslandingPowerLimit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudIslandingPowerLimit.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudKAcoPretripPowerLimit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbMultipleChargers_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMultipleChargers.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' Changing the units combo converts the islanding power limit: it passes the value control,
    ''' its units combo and its range label, plus five positional flags whose meaning is defined by
    ''' DoACUnitsPowerConversion.
    ''' </summary>
    Private Sub cbIslandingPowerLimitUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbIslandingPowerLimitUnits.SelectedIndexChanged

        DoACUnitsPowerConversion(nudIslandingPowerLimit, cbIslandingPowerLimitUnits, lblIslandingPowerLimitRange, False, False, False, True, False)

    End Sub

    Private Sub cbKacoExportPreTripPowerLimitUnits_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKacoExportPreTripPowerLimitUnits.SelectedIndexChanged

        ' This call uses the same pattern with the KACO export pre-trip controls and a different
        ' set of flag values. Keep the flag order in step with DoACUnitsPowerConversion's
        ' signature.
        DoACUnitsPowerConversion(nudKacoExportPreTripPowerLimit, cbKacoExportPreTripPowerLimitUnits, lblKacoExportPreTripPowerLimitRange, True, False, True, False, False)

    End Sub

    Private Sub cbZeroPercentAcCoupledOutput_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroPercentAcCoupledOutput.SelectedIndexChanged

        ' The combo is paired with the config field for the L1 zero-percent AC-coupled output. The
        ' L2, L3 and L4 handlers below pass their own per-phase fields, and all four pass True as
        ' the third argument.
        DoOutputComboBoxValueChange(sender, mConfig.CurrentZeroPercentAcCoupledControl, True)

    End Sub

    Private Sub nudAcCoupledFrequencyRampLimit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudAcCoupledFrequencyRampLimit.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbKacoExportPreTripDirection_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbKacoExportPreTripDirection.SelectedIndexChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbZeroPercentAcCoupledOutput_L2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroPercentAcCoupledOutput_L2.SelectedIndexChanged

        ' This is the L2 variant, writing to the _L2 config field. It must stay paired with
        ' cbZeroPercentAcCoupledOutput_L2.
        DoOutputComboBoxValueChange(sender, mConfig.CurrentZeroPercentAcCoupledControl_L2, True)

    End Sub

    Private Sub cbZeroPercentAcCoupledOutput_L3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroPercentAcCoupledOutput_L3.SelectedIndexChanged

        ' This is the L3 variant, writing to the _L3 config field.
        DoOutputComboBoxValueChange(sender, mConfig.CurrentZeroPercentAcCoupledControl_L3, True)

    End Sub

    Private Sub cbZeroPercentAcCoupledOutput_L4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroPercentAcCoupledOutput_L4.SelectedIndexChanged

        ' This is the L4 variant, writing to the _L4 config field.
        DoOutputComboBoxValueChange(sender, mConfig.CurrentZeroPercentAcCoupledControl_L4, True)

    End Sub

    ''' <summary>
    ''' Despite its name, this method handles SelectedIndexChanged, not TextChanged, so it fires
    ''' only when the user picks a different list item.
    ''' </summary>
    Private Sub cbMpptModel_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMpptModel.SelectedIndexChanged

        '*******************************************************************************************************************************
        '* This code has been changed to cover the scenario where "Disabled" is selected                                               *
        '* In this scenario the nudMpptNumber is disabled and set to 0                                                                 *
        '* For any other value in the combobox, set the NUD up so that it can be enabled, and set its minimum value to 1               * 
        '*******************************************************************************************************************************

        If (cbMpptModel.Text = "Disabled") Then
            ' Minimum is lowered before Value is set to 0, because a NumericUpDown throws
            ' ArgumentOutOfRangeException when Value is set below Minimum.
            nudMpptNumber.Minimum = 0
            nudMpptNumber.Value = 0
            nudMpptNumber.Enabled = False
        Else
            nudMpptNumber.Enabled = True
            ' A Minimum of 0 can only be left over from the "Disabled" branch, so this test
            ' detects a switch out of Disabled. Switching between two real models keeps the
            ' current count; for example, 3 stays 3.
            If (nudMpptNumber.Minimum = 0) Then
                nudMpptNumber.Value = 1 'change value to 1st value after 0
            End If
            nudMpptNumber.Minimum = 1
        End If

    End Sub

    ''' <summary>
    ''' Returns False only when the warning is shown and the user answers No; every other path
    ''' returns True. The prompt needs four things together: the phase label is visible, the
    ''' multi-phase site structure is zero or less, the selected phase index differs from
    ''' ConnectedInverterPhase, and the software is the full version. For example, with
    ''' ConnectedInverterPhase = 1 and index 2 selected, the prompt appears; No returns False. In
    ''' the light version the prompt is skipped and the result is True.
    ''' </summary>
    Function CheckIfTheProgrammedPhaseIsChanging() As Boolean

        If (lblPhaseLabel.Visible = True) Then
            If ((mMultiPhase.CurrentMultiPhaseSiteStructure <= 0) And (cbMultiplePhase.SelectedIndex <> ConnectedInverterPhase)) Then
                If (SoftwareMode = enSoftwareMode.SPLink_FullVersion) Then
                    If (MessageBox.Show("Warning! The new configuration settings will change the phase that this SP PRO is already programmed to use." & vbCrLf & vbCrLf & _
                                        "Do you want to proceed with this change?", _
                                        "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes) Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            End If
        End If

        Return True

    End Function

    Private Sub cbMultiplePhase_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMultiplePhase.TextChanged

        ' When the user declines, the combo is put back to the connected phase index. That
        ' assignment raises TextChanged again, and on re-entry the index matches
        ' ConnectedInverterPhase, so the check passes and the Else branch runs for the restored
        ' value.
        If (CheckIfTheProgrammedPhaseIsChanging() = False) Then
            cbMultiplePhase.SelectedIndex = ConnectedInverterPhase
        Else
            AdjustSystemForSettingChanging(sender)

            ' Economy mode availability is re-evaluated before the port controls are changed, and
            ' on every accepted phase change.
            EnableOrDisableEconoMode()

            If (cbMultiplePhase.Text <> "Disabled") Then
                SP_PROComportForMultiPhase = 2 '5A revision units support 2 comports 

                ' This block applies only to units below hardware revision 20 that do not have the
                ' always-allow KACO box ticked. There, choosing any phase forces the KACO port to
                ' "Disabled" and greys out the KACO mode group. If a KACO port was selected, both
                ' ports' baud and DTR/DCD controls are re-enabled before the port text is cleared.
                If ((cbAlwaysAllowKaco.Checked = False) And (InverterHardwareRevision < 20)) Then
                    If (cbKacoPort.Text <> "Disabled") Then
                        lblPort1Baudrate.Enabled = True
                        cbPort1Baudrate.Enabled = True
                        lblPort1DTRDCD.Enabled = True
                        cbPort1DTRDCD.Enabled = True

                        lblPort2Baudrate.Enabled = True
                        cbPort2Baudrate.Enabled = True
                        lblPort2DTRDCD.Enabled = True
                        cbPort2DTRDCD.Enabled = True
                    End If

                    ' Setting the text here can raise cbKacoPort's own change events, so the KACO
                    ' port state changes inside this handler.
                    cbKacoPort.Text = "Disabled"

                    gbKacoMode.Enabled = False
                End If

                ' Below revision 20, port 2's controls end up disabled whatever the always-allow
                ' box says. For example, revision 15 with a KACO port selected enables port 2 in
                ' the block above and then disables it here.
                If (InverterHardwareRevision < 20) Then
                    lblPort2Baudrate.Enabled = False
                    cbPort2Baudrate.Enabled = False
                    lblPort2DTRDCD.Enabled = False
                    cbPort2DTRDCD.Enabled = False
                End If

            Else 'Disabled - may now be 1 or 3 phase, so enable KACO related items

                ' When multiple phase is "Disabled", the multi-phase comport value is 0 and port
                ' 2's baud and DTR/DCD controls are always re-enabled.
                SP_PROComportForMultiPhase = 0

                lblPort2Baudrate.Enabled = True
                cbPort2Baudrate.Enabled = True
                lblPort2DTRDCD.Enabled = True
                cbPort2DTRDCD.Enabled = True

                'Only allow user to change KacoMode if card supports it
                If (InverterConfigurationSettingsVersionNumber >= 16) Then
                    ' If the settings version is below 16, gbKacoMode keeps whatever Enabled state
                    ' it already had; it is not forced off here.
                    gbKacoMode.Enabled = True
                End If

            End If

            ' Runs for every accepted change, on both branches, so the schedule disconnect and
            ' lockout combos always follow the current phase index.
            EnableOrDisableInverterDisconnect()

        End If

    End Sub

    ''' <summary>
    ''' The test is SelectedIndex &gt; 1, so indexes 0 and 1 leave all controls enabled with empty
    ''' tooltips, and any higher index locks them. blnIsThereMultiPhase holds the Enabled value
    ''' applied below: it is False when the controls are locked.
    ''' </summary>
    Friend Sub EnableOrDisableInverterDisconnect()

        Dim blnIsThereMultiPhase As Boolean
        Dim strMultiPhaseControlLabel As String = ""

        blnIsThereMultiPhase = True

        If (cbMultiplePhase.SelectedIndex > 1) Then
            ' The tooltip is built from the current label texts, so renaming those labels changes
            ' the message automatically.
            strMultiPhaseControlLabel = "Multiple Phase is in effect. L1-Primary controls the " & lblSystemSchedule2AcSourceDisconnect.Text & ", " & _
                                         lblSystemSchedule1InverterLockout.Text & " and " & lblGenericAcCoupling.Text & " functions."

            blnIsThereMultiPhase = False
            ' Each combo is reset to its first item before it is disabled, so locked schedules
            ' keep a known value. Every combo must therefore have at least one item, or setting
            ' SelectedIndex to 0 throws ArgumentOutOfRangeException. Each reset may also raise
            ' that combo's TextChanged handler.
            cbSystemSchedule1AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule2AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule3AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule4AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule5AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule6AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule7AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule8AcSourceDisconnect.SelectedIndex = 0
            cbSystemSchedule1InverterLockout.SelectedIndex = 0
            cbSystemSchedule2InverterLockout.SelectedIndex = 0
            cbSystemSchedule3InverterLockout.SelectedIndex = 0
            cbSystemSchedule4InverterLockout.SelectedIndex = 0
            cbSystemSchedule5InverterLockout.SelectedIndex = 0
            cbSystemSchedule6InverterLockout.SelectedIndex = 0
            cbSystemSchedule7InverterLockout.SelectedIndex = 0
            cbSystemSchedule8InverterLockout.SelectedIndex = 0
            cbGenericAcCoupling.SelectedIndex = 0
        Else
            blnIsThereMultiPhase = True
            strMultiPhaseControlLabel = ""
        End If

        ' The same flag drives all eight schedules' disconnect and lockout combos and the generic
        ' AC-coupling combo. Adding a schedule means adding it to the reset list, this list and
        ' the tooltip list.
        cbSystemSchedule1AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule2AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule3AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule4AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule5AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule6AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule7AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule8AcSourceDisconnect.Enabled = blnIsThereMultiPhase
        cbSystemSchedule1InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule2InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule3InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule4InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule5InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule6InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule7InverterLockout.Enabled = blnIsThereMultiPhase
        cbSystemSchedule8InverterLockout.Enabled = blnIsThereMultiPhase

        cbGenericAcCoupling.Enabled = blnIsThereMultiPhase

        ' Assigning the empty string clears any tooltip set earlier, so switching back to index 0
        ' or 1 removes the explanation.
        ToolTip1.SetToolTip(lblSystemSchedule1AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule2AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule3AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule4AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule5AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule6AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule7AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule8AcSourceDisconnect, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule1InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule2InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule3InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule4InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule5InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule6InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule7InverterLockout, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblSystemSchedule8InverterLockout, strMultiPhaseControlLabel)

        ToolTip1.SetToolTip(gbGenericAcCoupling, strMultiPhaseControlLabel)
        ToolTip1.SetToolTip(lblGenericAcCoupling, strMultiPhaseControlLabel)

    End Sub

    ''' <summary>
    ''' Returns at once when the inverter's settings version is below 25, leaving every control as
    ''' it was. From there, the factory state decides which selectors are locked. The battery type
    ''' text then decides everything that is enabled or shown.
    ''' </summary>
    Friend Sub EnableOrDisableSettingsAndReadingsByBatterylessMode()

        Dim blnIsThereBatteryInTheSystem As Boolean
        Dim strBatteryLabel As String = ""

        'Only do this on later versions of software!
        If (InverterConfigurationSettingsVersionNumber < 25) Then
            Exit Sub
        End If

        blnIsThereBatteryInTheSystem = True

        ' A factory-batteryless unit locks the batteryless and battery type selectors. The battery
        ' type item list is adjusted before "Batteryless" is written to the combo's Text.
        If (ActualSP_PROFactoryBatterylessEnabled = TriBool.StateTrue) Then
            lblBatterylessMode.Enabled = False
            cbBatterylessMode.SelectedIndex = 1
            cbBatterylessMode.Enabled = False

            Call AdjustBatteryTypeItemListForBatterylessMode()

            lblBatteryType.Enabled = False
            cbBatteryType.Text = "Batteryless"
            cbBatteryType.Enabled = False
        End If

        ' A unit that is factory batteryless, or that has any non-empty factory export limit
        ' value, has its application type locked to "Solar Hybrid (On Grid)" and its SoC monitor
        ' text set to "Enabled".
        If ((ActualSP_PROFactoryBatterylessEnabled = TriBool.StateTrue) Or (ActualSP_PROFactoryExportLimitValue <> "")) Then
            lblApplicationType.Enabled = False
            cbApplicationType.Text = "Solar Hybrid (On Grid)"
            cbApplicationType.Enabled = False

            'Make sure batteryless disables SoC
            lblSoCMonitor.Enabled = False
            cbSoCMonitor.Text = "Enabled"
            cbSoCMonitor.Enabled = False

        End If

        ' This condition is the exact complement of the one above, so exactly one of the two
        ' blocks runs on each call. It re-enables the selectors that an earlier call may have
        ' locked.
        If ((ActualSP_PROFactoryBatterylessEnabled <> TriBool.StateTrue) And (ActualSP_PROFactoryExportLimitValue = "")) Then
            lblApplicationType.Enabled = True
            cbApplicationType.Enabled = True

            lblBatteryType.Enabled = True
            cbBatteryType.Enabled = True

            lblSoCMonitor.Enabled = True
            cbSoCMonitor.Enabled = True
        End If

        'Setup blnIsThereBatteryInTheSystem for the rest of the enable/disable logic to follow
        If (cbBatteryType.Text = "Batteryless") Then
            strBatteryLabel = "Batteryless Mode is in effect, which has disabled many Inverter configuration functions."
            blnIsThereBatteryInTheSystem = False
        Else
            blnIsThereBatteryInTheSystem = True
            strBatteryLabel = ""
        End If

        'Encapsulate batteryless mode disabled reason into a tooltip
        ToolTip1.SetToolTip(lblBatteryType, strBatteryLabel)

        ' The same explanation is attached to the battery type label, the application type label
        ' and the whole settings tab control, and it is cleared when a battery is present.
        ToolTip1.SetToolTip(lblApplicationType, strBatteryLabel)

        ToolTip1.SetToolTip(tabcontSettings, strBatteryLabel)

        lblPrimaryMaxPower.Enabled = blnIsThereBatteryInTheSystem
        lblPrimaryMaxPowerRange.Enabled = blnIsThereBatteryInTheSystem
        nudPrimaryMaxPower.Enabled = blnIsThereBatteryInTheSystem
        cbPrimaryMaxPowerUnits.Enabled = blnIsThereBatteryInTheSystem

        ' These assignments run after the factory blocks above, so the battery flag, not those
        ' blocks, sets the final Enabled state of the SoC monitor controls.
        lblSoCMonitor.Enabled = blnIsThereBatteryInTheSystem
        cbSoCMonitor.Enabled = blnIsThereBatteryInTheSystem

        lblBatterySize.Enabled = blnIsThereBatteryInTheSystem
        nudBatterySize.Enabled = blnIsThereBatteryInTheSystem

        gbEconoMode.Enabled = blnIsThereBatteryInTheSystem
        gbACOutput.Enabled = blnIsThereBatteryInTheSystem
        gbDCShutdown.Enabled = blnIsThereBatteryInTheSystem
        gbInverterLockout.Enabled = blnIsThereBatteryInTheSystem

        gbLimits.Enabled = blnIsThereBatteryInTheSystem
        gbAcCoupledInstantTrip.Enabled = blnIsThereBatteryInTheSystem

        gbBatteryBmsScaling.Enabled = blnIsThereBatteryInTheSystem
        gbBattEqualise.Enabled = blnIsThereBatteryInTheSystem

        gbMidPointMonitoring.Enabled = blnIsThereBatteryInTheSystem
        gbSOCSettings.Enabled = blnIsThereBatteryInTheSystem
        gbOverTempProtection.Enabled = blnIsThereBatteryInTheSystem

        'disable all charge setting group boxes that can be not be batteryless
        gbChargeSettings.Enabled = blnIsThereBatteryInTheSystem
        ' These charge stage groups follow the battery flag alone, with no battery-type exception.
        gbInitialStage.Enabled = blnIsThereBatteryInTheSystem
        gbBulkStage.Enabled = blnIsThereBatteryInTheSystem
        gbAbsorbptionStage.Enabled = blnIsThereBatteryInTheSystem
        gbAbsorpFloatTransition.Enabled = blnIsThereBatteryInTheSystem
        gbFloatStage.Enabled = blnIsThereBatteryInTheSystem
        gbEqualiseStage.Enabled = blnIsThereBatteryInTheSystem
        ' Temperature compensation needs both a battery and a type other than the two named
        ' lithium types. For example, "Lithium LiFePO4" with a battery still leaves this group
        ' disabled.
        gbChargeTempComp.Enabled = (blnIsThereBatteryInTheSystem And ((cbBatteryType.Text <> "Lithium LiFePO4") And (cbBatteryType.Text <> "Lithium genZ")))

        gbAcceptableRange.Enabled = blnIsThereBatteryInTheSystem

        gbPower.Enabled = blnIsThereBatteryInTheSystem
        gbAcSourceLogging.Enabled = blnIsThereBatteryInTheSystem
        gbGridCapacitySchedule.Enabled = blnIsThereBatteryInTheSystem
        gbAcChargerLockoutSchedule.Enabled = blnIsThereBatteryInTheSystem
        gbACInputLockout.Enabled = blnIsThereBatteryInTheSystem
        gbACExportPowerLimit.Enabled = blnIsThereBatteryInTheSystem

        panelGenAutoStart.Enabled = blnIsThereBatteryInTheSystem
        panelGenSchedStart.Enabled = blnIsThereBatteryInTheSystem
        panelGenControllerSettings.Enabled = blnIsThereBatteryInTheSystem

        tabcontrolSystemSchedule.Enabled = blnIsThereBatteryInTheSystem 'disable all schedule tabs at once
        cbGridFailBeeper.Enabled = blnIsThereBatteryInTheSystem
        gbTime.Enabled = blnIsThereBatteryInTheSystem
        gbAutoFaultRecovery.Enabled = blnIsThereBatteryInTheSystem

        ' Disabling these containers also makes their child controls unusable, whatever Enabled
        ' value EnableOrDisableInverterDisconnect gave those children.
        gbMultiplePhase.Enabled = blnIsThereBatteryInTheSystem
        gbMultipleChargers.Enabled = blnIsThereBatteryInTheSystem
        gbPowerUpMode.Enabled = blnIsThereBatteryInTheSystem
        gbParallelConnectMode.Enabled = blnIsThereBatteryInTheSystem
        gbGenericAcCoupling.Enabled = blnIsThereBatteryInTheSystem

        gbDigIn.Enabled = blnIsThereBatteryInTheSystem

        'Disable "Digital Control"
        gbDigitalControl.Enabled = blnIsThereBatteryInTheSystem

        gbAnalogControl.Enabled = blnIsThereBatteryInTheSystem

        'disable "Generator Inputs" and "Generator Outputs"
        gbGeneratorInputs.Enabled = blnIsThereBatteryInTheSystem
        gbGeneratorOutputs.Enabled = blnIsThereBatteryInTheSystem

        'disable "Alarm Settings"
        gbAlarmType.Enabled = blnIsThereBatteryInTheSystem

        gbACLoadOutputs.Enabled = blnIsThereBatteryInTheSystem
        gbExtRegulatorOutputs.Enabled = blnIsThereBatteryInTheSystem

        gbAcCoupledInverterControl.Enabled = blnIsThereBatteryInTheSystem
        gbRemoteAcInputContactor.Enabled = blnIsThereBatteryInTheSystem

        gbBatteryOutput.Enabled = blnIsThereBatteryInTheSystem
        gbBatteryChargerInputs.Enabled = blnIsThereBatteryInTheSystem
        gbBatteryChargerOutputs.Enabled = blnIsThereBatteryInTheSystem

        gbTimedAssertOutput.Enabled = blnIsThereBatteryInTheSystem

        gbGridFailGeneratorBackup.Enabled = blnIsThereBatteryInTheSystem
        gbBatterChargerInhibit.Enabled = blnIsThereBatteryInTheSystem

        gbShunt1.Enabled = blnIsThereBatteryInTheSystem
        gbShunt2.Enabled = blnIsThereBatteryInTheSystem

        'disable/enable the "Expansion Card" tab
        tabConfigExpansionCard.Enabled = blnIsThereBatteryInTheSystem

        'disable battery related readings on the DataView tab
        lblGeneratorStatusFromLed.Visible = blnIsThereBatteryInTheSystem
        ' From here on the data view readings are hidden with Visible rather than greyed out, so a
        ' batteryless layout simply omits them.
        tbGeneratorStatusFromLed.Visible = blnIsThereBatteryInTheSystem
        lblGeneratorStartReason.Visible = blnIsThereBatteryInTheSystem
        tbGeneratorStartReason.Visible = blnIsThereBatteryInTheSystem
        lblGeneratorRunningReason.Visible = blnIsThereBatteryInTheSystem
        tbGeneratorRunningReason.Visible = blnIsThereBatteryInTheSystem
        lblBattSocPercent.Visible = blnIsThereBatteryInTheSystem
        tbBattSocPercent.Visible = blnIsThereBatteryInTheSystem

        ' These labels are renamed rather than hidden, because the voltage and current readings
        ' stay visible and describe the DC supply when there is no battery.
        If (blnIsThereBatteryInTheSystem = True) Then
            lblBatteryVolts.Text = "Battery Voltage"
            lblDCBatteryCurrent.Text = "Battery Current"
        Else
            lblBatteryVolts.Text = "Supply Voltage"
            lblDCBatteryCurrent.Text = "Supply Current"
        End If

        ' The DC current, shunt, battery load and charge status readings are hidden as a set.
        ' Their label and text box are toggled together so no orphan caption remains.
        lblDCCurrent.Visible = blnIsThereBatteryInTheSystem
        tbDCCurrent.Visible = blnIsThereBatteryInTheSystem
        lblShunt1CurrentAndPower_InDataDispTab.Visible = blnIsThereBatteryInTheSystem
        tbShunt1Amps.Visible = blnIsThereBatteryInTheSystem
        tbShunt1Power.Visible = blnIsThereBatteryInTheSystem
        lblShunt2CurrentAndPower_InDataDispTab.Visible = blnIsThereBatteryInTheSystem
        tbShunt2Amps.Visible = blnIsThereBatteryInTheSystem
        tbShunt2Power.Visible = blnIsThereBatteryInTheSystem
        lbl5MinBattLoad.Visible = blnIsThereBatteryInTheSystem
        tb5MinBattLoad.Visible = blnIsThereBatteryInTheSystem
        lbl15MinBattLoad.Visible = blnIsThereBatteryInTheSystem
        tb15MinBattLoad.Visible = blnIsThereBatteryInTheSystem
        lblChargeStatusNow.Visible = blnIsThereBatteryInTheSystem
        tbChargeStatusNow.Visible = blnIsThereBatteryInTheSystem

        'Disable NOW Inverter AC Group Box
        gbNOW_InverterAC.Visible = blnIsThereBatteryInTheSystem

        'Disable NOW System Regulation Group Box
        gbNow_SystemRegulationStatus.Visible = blnIsThereBatteryInTheSystem

        'disable battery variables on the TODAY COPY DATA VIEW tab
        gbToday_DCTotals.Visible = blnIsThereBatteryInTheSystem
        gbToday_DCPeak.Visible = blnIsThereBatteryInTheSystem

        ' All the DC history energy groups, including both shunts' histories, share the battery
        ' flag.
        gbDCHistory_BatteryInputEnergy.Visible = blnIsThereBatteryInTheSystem
        gbDCHistory_BatteryOutputEnergy.Visible = blnIsThereBatteryInTheSystem
        gbDCHistory_DCEnergyTotals.Visible = blnIsThereBatteryInTheSystem
        gbDCHistory_HoursOfFloat.Visible = blnIsThereBatteryInTheSystem
        gbShunt1EnergyHistory_InDataDispTab.Visible = blnIsThereBatteryInTheSystem
        gbShunt2EnergyHistory_InDataDispTab.Visible = blnIsThereBatteryInTheSystem
        gbDCHistory_DCInverterEnergy.Visible = blnIsThereBatteryInTheSystem

        gbTechData_Power.Visible = blnIsThereBatteryInTheSystem

        'TECH COPY DATA VIEW tab
        gbTechData_Battery.Visible = blnIsThereBatteryInTheSystem

        ' The battery temperature reading on the tech data view follows the same flag.
        lblBatteryTemperature.Visible = blnIsThereBatteryInTheSystem
        tbBatteryTemperature.Visible = blnIsThereBatteryInTheSystem

        'Disable SOC related items on the ServiceCommand tab
        gbResetSoC.Visible = blnIsThereBatteryInTheSystem

        'Disable Shunt related items on the ServiceCommand tab
        gbServiceZeroShunts.Visible = blnIsThereBatteryInTheSystem

        'disable equalize start on Data View tab
        gbEqualiseRequest.Visible = blnIsThereBatteryInTheSystem

        'disable Charge Efficiency Index Percent in SOC STATUS tab
        gbChargeEfficiencyIndexSS.Visible = blnIsThereBatteryInTheSystem

        'disable wiring diagram
        pnlWiringDiagram.Visible = blnIsThereBatteryInTheSystem

        'This codes prevents an exception error during startup or if a critical config parameter is detected as lost
        If (cbMultiplePhase.Text = "") Then
            Exit Sub
        End If

        ' Reached only when the settings version is 25 or above and the multi-phase combo has
        ' text, so the KACO port options are updated last, after all battery-dependent state is
        ' set.
        TweakKacoPortOptions()

    End Sub

    Private Sub cbExportCapacityLimitEnable_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExportCapacityLimitEnable.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudExportCapacityLimitPower_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudExportCapacityLimitPower.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' Handles the L4 and L3 KACO count controls. While disconnected, it copies the value of
    ''' nudNumberOfKacosConnected into NumberOfKacosConnected and refreshes the KACO data view group
    ''' boxes with False. While connected, only the setting adjustment runs.
    ''' </summary>
    Private Sub nudNumberOfKacosConnected_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNumberOfKacosConnected_L4.ValueChanged, nudNumberOfKacosConnected_L3.ValueChanged

        AdjustSystemForSettingChanging(sender)

        If (ConnectionStatus = enConnectionStatus.Disconnected) Then
            NumberOfKacosConnected = nudNumberOfKacosConnected.Value
            ShowOrHideKacoDataviewGroupBoxes(False)
        End If

    End Sub

    ''' <summary>
    ''' The order is: record the change, let mConfig adjust its settings for generic AC coupling,
    ''' then re-evaluate economy mode from the updated state.
    ''' </summary>
    Private Sub cbGenericAcCoupling_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbGenericAcCoupling.TextChanged

        AdjustSystemForSettingChanging(sender)

        mConfig.AdjustSettingsForGenericAcCoupling()
        EnableOrDisableEconoMode()

    End Sub

    Private Sub cbPowerOverrideInputEdge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPowerOverrideInputEdge.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbPowerOverrideInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPowerOverrideInput.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbAcChargerLockoutScheduleMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutScheduleMode.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' Unlike the other handlers here this one is Friend, so other code in the assembly can call it
    ''' directly with its own sender.
    ''' </summary>
    Friend Sub cbAdvancedMultiPhaseThreePhaseACSourceBalanced_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAdvancedMultiPhaseThreePhaseACSourceBalanced.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

#Region "SystemSchedule1 Tab Item Control Code"

    ''' <summary>
    ''' Every handler in the schedule regions just forwards the changed control to
    ''' AdjustSystemForSettingChanging. Any per-schedule behaviour must come from that method, based
    ''' on the sender.
    ''' </summary>
    Private Sub cbSystemSchedule1Enable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1Enable.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1Day_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1Day.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule1StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule1StartTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule1StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule1StopTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1DigitalInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1DigitalInput.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1DigitalInputEdge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1DigitalInputEdge.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' One handler serves the L1 digital output combo and its L2, L3 and L4 counterparts for
    ''' schedule 1.
    ''' </summary>
    Private Sub cbSystemSchedule1DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1DigitalOutput.TextChanged, cbSystemSchedule1DigitalOutput_L4.TextChanged, cbSystemSchedule1DigitalOutput_L3.TextChanged, cbSystemSchedule1DigitalOutput_L2.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1AcInputCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1AcInputCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1AcExportCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1AcExportCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1InvDcChargeCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1InvDcChargeCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1InvDcSupportCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1InvDcSupportCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1MinSoCToSupportLoad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1MinSoCToSupportLoad.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1SoCStartCharging_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1SoCStartCharging.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1SoCStopCharging_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1SoCStopCharging.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1ChargerLockout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1ChargerLockout.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' The schedule lockout and disconnect combos are also reset by
    ''' EnableOrDisableInverterDisconnect, so these handlers run during that reset as well as on
    ''' user edits.
    ''' </summary>
    Private Sub cbSystemSchedule1InverterLockout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1InverterLockout.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1AcSourceDisconnect_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1AcSourceDisconnect.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1ExportOnDemand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1ExportOnDemand.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' The start and stop date pickers, like the time pickers, report every value change, including
    ''' changes made from code.
    ''' </summary>
    Private Sub dtpSystemSchedule1StartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule1StartDate.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule1StopDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule1StopDate.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule1InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule1InvDcChargeCapacityViaSoC.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1ChargerLockoutViaSoC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1ChargerLockoutViaSoC.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule1ChargeOverrideACSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1ChargeOverrideACSource.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

#End Region
#Region "SystemSchedule2 Tab Item Control Code"

    ''' <summary>
    ''' Schedule 2 mirrors schedule 1 control for control, and each handler again only forwards the
    ''' sender.
    ''' </summary>
    Private Sub cbSystemSchedule2Enable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2Enable.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2Day_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2Day.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule2StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule2StartTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule2StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule2StopTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2DigitalInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2DigitalInput.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2DigitalInputEdge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2DigitalInputEdge.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' One handler serves schedule 2's L1 digital output combo and its L2, L3 and L4 counterparts.
    ''' </summary>
    Private Sub cbSystemSchedule2DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2DigitalOutput.TextChanged, cbSystemSchedule2DigitalOutput_L4.TextChanged, cbSystemSchedule2DigitalOutput_L3.TextChanged, cbSystemSchedule2DigitalOutput_L2.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2AcInputCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2AcInputCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2AcExportCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2AcExportCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2InvDcChargeCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2InvDcChargeCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2InvDcSupportCapacity_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2InvDcSupportCapacity.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2MinSoCToSupportLoad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2MinSoCToSupportLoad.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2SoCStartCharging_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2SoCStartCharging.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2SoCStopCharging_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2SoCStopCharging.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2ChargerLockout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2ChargerLockout.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' This is one of the combos reset to index 0 when multiple phase locks the schedules, so it
    ''' runs during that reset too.
    ''' </summary>
    Private Sub cbSystemSchedule2InverterLockout_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2InverterLockout.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2AcSourceDisconnect_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2AcSourceDisconnect.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2ExportOnDemand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2ExportOnDemand.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule2StartDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule2StartDate.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule2StopDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule2StopDate.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudSystemSchedule2InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSystemSchedule2InvDcChargeCapacityViaSoC.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2ChargerLockoutViaSoC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2ChargerLockoutViaSoC.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule2ChargeOverrideACSource_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2ChargeOverrideACSource.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

#End Region
#Region "SystemSchedule3 Tab Item Control Code"

    ''' <summary>
    ''' Schedule 3 follows the same pattern as schedules 1 and 2.
    ''' </summary>
    Private Sub cbSystemSchedule3Enable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3Enable.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule3Day_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3Day.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule3StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule3StartTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpSystemSchedule3StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule3StopTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule3DigitalInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3DigitalInput.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSystemSchedule3DigitalInputEdge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3DigitalInputEdge.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' One handler serves schedule 3's L1 digital output combo and its L2, L3 and L4 counterparts.
    ''' </summary>
    Private Sub cbSystemSchedule3DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3DigitalOutput.TextChanged, cbSystemSchedule3DigitalOutput_L4.TextChanged, cbSystemSchedule3DigitalOutput_L3.TextChanged, cbSystemSchedule3DigitalOutput_L2.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

#End Region

End Class
