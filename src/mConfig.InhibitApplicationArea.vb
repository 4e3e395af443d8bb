' Adjusts the main form's configuration controls to match the settings version number reported for
' the inverter. It greys out, hides or re-enables groups of controls and narrows or widens numeric
' ranges. The single routine walks through version thresholds in turn. Each threshold has a
' below-threshold branch that disables controls and usually resets them to a default, and an
' above-threshold branch that re-enables them without touching their values. Several blocks also
' depend on the application type combo, the R&D mode flag, the connection status and the hardware
' revision. Once the combo item lists are settled, it calls helpers that refresh dependent
' controls, then records the shunt names and the connected count in the module-level Offline
' variables.
Partial Module mConfig

    ''' <summary>
    ''' Reads module state and the form's current control values, and writes control state and the
    ''' Offline variables. Each block sets Enabled explicitly in both directions, so calling it
    ''' again after the version number or application type changes makes the screen follow the
    ''' latest values. Values reset in a below-threshold branch are not restored when a later call
    ''' takes the other branch.
    ''' </summary>
    Public Sub InhibitNewFunctionsInApplicationArea()

        ' Every dotted reference below resolves against fclsMain through this With block; the
        ' nested With blocks further down switch the target to a single shunt combo.
        With fclsMain

            ' Version below 14 disables both schedule groups and sets all four entries in each to
            ' Disabled, so their Text reads Disabled whatever was shown before. Labels here are
            ' greyed through ForeColor rather than Enabled, which is why each label colour is set
            ' by hand.
            If InverterConfigurationSettingsVersionNumber < 14 Then
                'Grid Capacity Schedule
                .gbGridCapacitySchedule.Enabled = False
                .cbAcInputSchedule1.Text = "Disabled"
                .cbAcInputSchedule2.Text = "Disabled"
                .cbAcInputSchedule3.Text = "Disabled"
                .cbAcInputSchedule4.Text = "Disabled"
                'AC Charger Lockout Schedule
                .gbAcChargerLockoutSchedule.Enabled = False
                .cbAcChargerLockoutSchedule1.Text = "Disabled"
                .cbAcChargerLockoutSchedule2.Text = "Disabled"
                .cbAcChargerLockoutSchedule3.Text = "Disabled"
                .cbAcChargerLockoutSchedule4.Text = "Disabled"

                'AC Charger Lockout
                .lblAllowExportInputEdge.ForeColor = SystemColors.GrayText
                .cbAllowExportInputEdge.Enabled = False
                .lblGridAvailableInputEdge.ForeColor = SystemColors.GrayText
                .cbGridAvailableInputEdge.Enabled = False
                .lblAllowExportInput.ForeColor = SystemColors.GrayText
                .cbAllowExportInput.Enabled = False
                ' Called after the three input combos have been switched, so it sees their final
                ' enabled state; the other branch makes the same call at the same point.
                .AllowGridBackupSettings()

                'Alternative Grid Connection
                .lblAlternativeACVMin.ForeColor = SystemColors.GrayText
                .lblAlternativeACVMinRange.ForeColor = SystemColors.GrayText
                .nudAlternativeACVMin.Enabled = False
                .tbAlternativeACVMin.Enabled = False
                .lblAlternativeACVMax.ForeColor = SystemColors.GrayText
                .lblAlternativeACVMaxRange.ForeColor = SystemColors.GrayText
                .nudAlternativeACVMax.Enabled = False
                .tbAlternativeACVMax.Enabled = False
                .lblAlternativeACFreqMin.ForeColor = SystemColors.GrayText
                .lblAlternativeACFreqMinRange.ForeColor = SystemColors.GrayText
                .nudAlternativeACFreqMin.Enabled = False
                .tbAlternativeACFreqMin.Enabled = False
                .lblAlternativeACFreqMax.ForeColor = SystemColors.GrayText
                .lblAlternativeACFreqMaxRange.ForeColor = SystemColors.GrayText
                .nudAlternativeACFreqMax.Enabled = False
                .tbAlternativeACFreqMax.Enabled = False
            Else
                'Grid Capacity Schedule
                .gbGridCapacitySchedule.Enabled = True
                'AC Charger Lockout Schedule
                .gbAcChargerLockoutSchedule.Enabled = True

                'AC Charger Lockout
                .lblAllowExportInputEdge.ForeColor = SystemColors.ControlText
                .cbAllowExportInputEdge.Enabled = True
                .lblGridAvailableInputEdge.ForeColor = SystemColors.ControlText
                .cbGridAvailableInputEdge.Enabled = True
                .lblAllowExportInput.ForeColor = SystemColors.ControlText
                .cbAllowExportInput.Enabled = True
                .AllowGridBackupSettings()

                'Alternative Grid Connection
                .lblAlternativeACVMin.ForeColor = SystemColors.ControlText
                .lblAlternativeACVMinRange.ForeColor = SystemColors.ControlText
                .nudAlternativeACVMin.Enabled = True
                .tbAlternativeACVMin.Enabled = True
                .lblAlternativeACVMax.ForeColor = SystemColors.ControlText
                .lblAlternativeACVMaxRange.ForeColor = SystemColors.ControlText
                .nudAlternativeACVMax.Enabled = True
                .tbAlternativeACVMax.Enabled = True
                .lblAlternativeACFreqMin.ForeColor = SystemColors.ControlText
                .lblAlternativeACFreqMinRange.ForeColor = SystemColors.ControlText
                .nudAlternativeACFreqMin.Enabled = True
                .tbAlternativeACFreqMin.Enabled = True
                .lblAlternativeACFreqMax.ForeColor = SystemColors.ControlText
                .lblAlternativeACFreqMaxRange.ForeColor = SystemColors.ControlText
                .nudAlternativeACFreqMax.Enabled = True
                .tbAlternativeACFreqMax.Enabled = True
            End If

            ' Version below 15 disables periodic recharge and the grid fail beeper and narrows the
            ' AC reconnection minimum. Each numeric minimum is paired with a literal range label,
            ' so changing a limit means changing its label text as well. For example, version 14
            ' allows down to -15 and shows [-1 - -15 %].
            If InverterConfigurationSettingsVersionNumber < 15 Then
                ' Periodic Recharge
                .cbPeriodicRecharge.Text = "Disabled"
                .cbPeriodicRecharge.Enabled = False
                .cbPeriodicRecharge.ForeColor = SystemColors.GrayText
                .lblPeriodicRecharge.Enabled = False
                .lblPeriodicRecharge.ForeColor = SystemColors.GrayText
                .lblMaxDaysBetweenPeriodicRecharge.Enabled = False
                .lblMaxDaysBetweenPeriodicRecharge.ForeColor = SystemColors.GrayText
                .lblMaxDaysBetweenPeriodicRechargeRange.Enabled = False
                .lblMaxDaysBetweenPeriodicRechargeRange.ForeColor = SystemColors.GrayText
                .nudMaxDaysBetweenPeriodicRecharge.Enabled = False
                .nudMaxDaysBetweenPeriodicRecharge.ForeColor = SystemColors.GrayText
                ' Grid Fail Beeper
                .cbGridFailBeeper.Text = "Disabled"
                .cbGridFailBeeper.Enabled = False
                .cbGridFailBeeper.ForeColor = SystemColors.GrayText
                .lblGridFailBeeper.Enabled = False
                .lblGridFailBeeper.ForeColor = SystemColors.GrayText
                ' AC Reconnection Voltage Range
                .nudACVMin.Minimum = -15
                .lblACVMinRange.Text = "[-1 - -15 %]"
                .nudAlternativeACVMin.Minimum = -15
                .lblAlternativeACVMinRange.Text = "[-1 - -15 %]"
            Else
                ' Periodic Recharge
                .cbPeriodicRecharge.Enabled = True
                .cbPeriodicRecharge.ForeColor = SystemColors.ControlText
                .lblPeriodicRecharge.Enabled = True
                .lblPeriodicRecharge.ForeColor = SystemColors.ControlText
                .lblMaxDaysBetweenPeriodicRecharge.Enabled = True
                .lblMaxDaysBetweenPeriodicRecharge.ForeColor = SystemColors.ControlText
                .lblMaxDaysBetweenPeriodicRechargeRange.Enabled = True
                .lblMaxDaysBetweenPeriodicRechargeRange.ForeColor = SystemColors.ControlText
                .nudMaxDaysBetweenPeriodicRecharge.Enabled = True
                .nudMaxDaysBetweenPeriodicRecharge.ForeColor = SystemColors.ControlText
                ' Grid Fail Beeper
                .cbGridFailBeeper.Enabled = True
                .cbGridFailBeeper.ForeColor = SystemColors.ControlText
                .lblGridFailBeeper.Enabled = True
                .lblGridFailBeeper.ForeColor = SystemColors.ControlText
                ' AC Reconnection Voltage Range
                .nudACVMin.Minimum = -25
                .lblACVMinRange.Text = "[-1 - -25 %]"
                .nudAlternativeACVMin.Minimum = -25
                .lblAlternativeACVMinRange.Text = "[-1 - -25 %]"
            End If

            ' Version below 16 forces the power-up mode to Idle and the port to Disabled and greys
            ' both groups. From 16 on, the power-up group is enabled, and the port group stays
            ' usable unless the inner test below blocks it.
            If InverterConfigurationSettingsVersionNumber < 16 Then
                .cbPowerUpMode.Text = "Idle"
                .gbPowerUpMode.Enabled = False
                .cbKacoPort.Text = "Disabled"
                .gbKacoMode.Enabled = False
            Else
                .gbPowerUpMode.Enabled = True

                ' All three conditions must hold to block the port group: multiple phase not set
                ' to Disabled, settings version 17 or higher, and hardware revision below 20. For
                ' example, version 18 with a multiple-phase selection and hardware revision 19
                ' disables the group and sets the port to Disabled, while the same setup with
                ' revision 20 leaves it enabled.
                If .cbMultiplePhase.Text <> "Disabled" And InverterConfigurationSettingsVersionNumber >= 17 And InverterHardwareRevision < 20 Then
                    .cbKacoPort.Text = "Disabled"
                    .gbKacoMode.Enabled = False
                Else
                    .gbKacoMode.Enabled = True
                End If
            End If


            If InverterConfigurationSettingsVersionNumber < 17 Then
                .gbMultipleChargers.Enabled = False
                .cbMultipleChargers.Text = "Disabled"
            Else
                .gbMultipleChargers.Enabled = True
            End If

            If InverterConfigurationSettingsVersionNumber < 18 Then
                .gbMultiplePhase.Enabled = False
                .cbMultiplePhase.Text = "Disabled"
                ' AllowAcCoupledInverterControlSettings is called in both branches after the
                ' multiple-phase group and its text are settled, so the dependent controls follow
                ' the final state.
                .AllowAcCoupledInverterControlSettings()
            Else
                .gbMultiplePhase.Enabled = True
                .AllowAcCoupledInverterControlSettings()
            End If

            ' Version below 20 disables the export power limit group, the connected-count spinner,
            ' the power override input and the lockout schedule mode. It resets their selections
            ' to Disabled or None.
            If InverterConfigurationSettingsVersionNumber < 20 Then
                .gbACExportPowerLimit.Enabled = False
                .cbExportCapacityLimitEnable.Text = "Disabled"

                .lblNumberOfKacosConnected.Enabled = False
                .lblNumberOfKacocsConnectedRange.Enabled = False
                .nudNumberOfKacosConnected.Enabled = False
                .nudNumberOfKacosConnected.ForeColor = SystemColors.GrayText

                .lblPowerOverrideInput.Enabled = False
                .cbPowerOverrideInput.Enabled = False
                .cbPowerOverrideInput.Text = "None"

                .lblAcChargerLockoutScheduleMode.Enabled = False
                .cbAcChargerLockoutScheduleMode.Enabled = False
                .cbAcChargerLockoutScheduleMode.Text = "Disabled"
            Else
                .gbACExportPowerLimit.Enabled = True
                .lblNumberOfKacosConnected.Enabled = True
                .lblNumberOfKacocsConnectedRange.Enabled = True
                .nudNumberOfKacosConnected.Enabled = True
                .lblPowerOverrideInput.Enabled = True
                .cbPowerOverrideInput.Enabled = True
                .lblAcChargerLockoutScheduleMode.Enabled = True
                .cbAcChargerLockoutScheduleMode.Enabled = True
            End If

            If InverterConfigurationSettingsVersionNumber < 22 Then
                .cbGenericAcCoupling.Text = "Disabled"
                .gbGenericAcCoupling.Enabled = False
                ' Below version 22 the system regulation status group and the charge status box
                ' are hidden rather than merely disabled, and they are shown again from 22 on.
                .gbNow_SystemRegulationStatus.Visible = False
                .lblChargeStatusNow.Visible = False
                .tbChargeStatusNow.Visible = False
            Else
                .gbGenericAcCoupling.Enabled = True
                .gbNow_SystemRegulationStatus.Visible = True
                .lblChargeStatusNow.Visible = True
                .tbChargeStatusNow.Visible = True
            End If

            If InverterConfigurationSettingsVersionNumber < 23 Then
                .gbParallelConnectMode.Enabled = False
                .cbParallelConnectMode.Text = "Disabled"
            Else
                .gbParallelConnectMode.Enabled = True
            End If
            ' Visibility follows R&D mode on every call regardless of version, while Enabled above
            ' follows the version. The group can therefore be hidden yet enabled, or visible yet
            ' disabled.
            .gbParallelConnectMode.Visible = RAndDModeEnabled

            If InverterConfigurationSettingsVersionNumber < 24 Then
                .gbSynchOverloadShutdownCountTrips.Enabled = False
                ' Below version 24 the trip counting selection is reset to Normal as the group is
                ' disabled.
                .cbSynchOverloadShutdownCountTrips.Text = "Normal"
            Else
                .gbSynchOverloadShutdownCountTrips.Enabled = True
            End If

            If InverterConfigurationSettingsVersionNumber < 25 Then
                .gbKacoLinkTest.Enabled = False
                .lblKacoFallback.Enabled = False
                .cbKacoFallback.Enabled = False
                .cbKacoFallback.Text = "Disabled"
            Else
                .gbKacoLinkTest.Enabled = True
                .lblKacoFallback.Enabled = True
                .cbKacoFallback.Enabled = True
            End If

            If InverterConfigurationSettingsVersionNumber < 26 Then
                .gbChargeEfficiencyIndexSS.Enabled = False
                .gbDisableSourcePretrip.Enabled = False
                .lblIslandingPowerLimit.Enabled = False
                .lblIslandingPowerLimitRange.Enabled = False
                .nudIslandingPowerLimit.Enabled = False
                .cbIslandingPowerLimitUnits.Enabled = False
            Else
                .gbChargeEfficiencyIndexSS.Enabled = True
                .gbDisableSourcePretrip.Enabled = True
                .lblIslandingPowerLimit.Enabled = True
                .lblIslandingPowerLimitRange.Enabled = True
                .nudIslandingPowerLimit.Enabled = True
                .cbIslandingPowerLimitUnits.Enabled = True
            End If

            ' Version below 29 resets the alarm output and lockout input to None and the edge to
            ' Active High. It also sets the pre-trip power limit maximum to 50, against 250 from
            ' version 29 on. That maximum is read straight after to build the range label and, for
            ' versions below 27, to set the value.
            If InverterConfigurationSettingsVersionNumber < 29 Then
                .cbAcCoupledAlarmOutput.Text = "None"
                .cbAcCoupledAlarmOutput.Enabled = False
                .lblAcCoupledAlarmOutput.Enabled = False

                .cbInverterLockoutInput.Text = "None"
                .cbInverterLockoutInput.Enabled = False
                .lblInverterLockoutInput.Enabled = False

                .cbInverterLockoutInputEdge.Text = "Active High"
                .cbInverterLockoutInputEdge.Enabled = False
                .lblInverterLockoutInputEdge.Enabled = False

                .nudKacoExportPreTripPowerLimit.Maximum = 50
            Else
                .cbAcCoupledAlarmOutput.Enabled = True
                .lblAcCoupledAlarmOutput.Enabled = True

                .cbInverterLockoutInput.Enabled = True
                .lblInverterLockoutInput.Enabled = True

                .cbInverterLockoutInputEdge.Enabled = True
                .lblInverterLockoutInputEdge.Enabled = True

                .nudKacoExportPreTripPowerLimit.Maximum = 250
            End If

            ' The range label is built from the spinner's current limits, so it must come after
            ' the Maximum is set above. Each limit is formatted with one decimal place and the
            ' units text is appended with no space; a maximum of 250 with units text % gives a
            ' label ending 250.0%].
            .lblKacoExportPreTripPowerLimitRange.Text = "[" & Format(.nudKacoExportPreTripPowerLimit.Minimum, "0.0") & " - " & Format(.nudKacoExportPreTripPowerLimit.Maximum, "0.0") & .cbKacoExportPreTripPowerLimitUnits.Text & "]"

            If InverterConfigurationSettingsVersionNumber < 27 Then
                .gbKacoExportPreTrip.Enabled = False
                ' The value is set to the maximum, which is 50 at this point because any version
                ' below 27 also took the below-29 branch. Both power factors become 1 Lagging and
                ' the correction mode becomes the fixed p.f. mode before
                ' EnableOrDisablePowerFactorSettings runs.
                .nudKacoExportPreTripPowerLimit.Value = .nudKacoExportPreTripPowerLimit.Maximum
                .nudSupportPowerFactor.Value = 1
                .nudChargePowerFactor.Value = 1

                .cbSupportPowerFactor.Text = "Lagging"
                .cbChargePowerFactor.Text = "Lagging"

                .lblSourceRmsVoltage10MinDisconnectTrip.Enabled = False
                .lblSourceRmsVoltage10MinDisconnectTripRange.Enabled = False
                .nudSourceRmsVoltage10MinDisconnectTrip.Enabled = False

                .lblPowerFactorCorrectionMode.Enabled = False
                .cbPowerFactorCorrectionMode.Enabled = False
                .cbPowerFactorCorrectionMode.Text = "Fixed AC Inverter p.f."
            Else

                .gbKacoExportPreTrip.Enabled = True
                .lblSourceRmsVoltage10MinDisconnectTrip.Enabled = True
                .lblSourceRmsVoltage10MinDisconnectTripRange.Enabled = True
                .nudSourceRmsVoltage10MinDisconnectTrip.Enabled = True

                .lblPowerFactorCorrectionMode.Enabled = True
                .cbPowerFactorCorrectionMode.Enabled = True
            End If

            ' Runs after the correction mode, power factor values and direction texts are settled
            ' by the block above, so the helper works from those final selections.
            .EnableOrDisablePowerFactorSettings()

            ' Below version 34 the ramp time may not be zero. A value below 1 is raised to 1
            ' before Minimum becomes 1, so the control holds a value inside the new range. From 34
            ' on, zero is allowed and the label shows [0 - 20 min].
            If InverterConfigurationSettingsVersionNumber < 34 Then
                If .nudExportRampTime.Value < 1 Then
                    .nudExportRampTime.Value = 1
                End If
                .nudExportRampTime.Minimum = 1
                .lblExportRampTimeRange.Text = "[1 - 20 min]"
            Else
                .nudExportRampTime.Minimum = 0
                .lblExportRampTimeRange.Text = "[0 - 20 min]"
            End If

            If InverterConfigurationSettingsVersionNumber < 30 Then
                ' This block resets the resync delay to 60 for old versions. Its Enabled settings
                ' are overridden straight away by the next block, which is what decides whether
                ' the resync delay controls are usable.
                .nudResyncDelay.Value = 60
                .nudResyncDelay.Enabled = False
                .lblResyncDelay.Enabled = False
                .lblResyncDelayRange.Enabled = False
            Else
                .nudResyncDelay.Enabled = True
                .lblResyncDelay.Enabled = True
                .lblResyncDelayRange.Enabled = True
            End If

            ' The ramp rate, minimum charge voltage and frequency groups and the resync delay
            ' controls are enabled only when the version is 30 or higher and the application type
            ' text is exactly Solar Hybrid (On Grid). Any other type or an older version disables
            ' them.
            If InverterConfigurationSettingsVersionNumber >= 30 And .cbApplicationType.Text = "Solar Hybrid (On Grid)" Then
                .gbPowerQualityRampRate.Enabled = True
                .gbPowerQualityMinChargeV.Enabled = True
                .gbPowerQualityFrequency.Enabled = True
                .nudResyncDelay.Enabled = True
                .lblResyncDelay.Enabled = True
                .lblResyncDelayRange.Enabled = True
            Else
                .gbPowerQualityRampRate.Enabled = False
                .gbPowerQualityMinChargeV.Enabled = False
                .gbPowerQualityFrequency.Enabled = False
                .nudResyncDelay.Enabled = False
                .lblResyncDelay.Enabled = False
                .lblResyncDelayRange.Enabled = False
            End If

            If InverterConfigurationSettingsVersionNumber >= 30 And .cbApplicationType.Text = "Solar Hybrid (On Grid)" Then
                ' Both flags start True, so for versions 30 to 38, where the mode combos are
                ' locked to Enabled, the voltage and export reduction controls stay editable. From
                ' version 39 on, each flag follows the user's combo selection instead.
                Dim voltageReductionEnabled As Boolean = True
                Dim exportReductionEnabled As Boolean = True

                If InverterConfigurationSettingsVersionNumber >= 39 Then
                    .lblVoltageReductionMode.Enabled = True
                    .cbVoltageReductionMode.Enabled = True
                    ' The comparison is against the exact text Enabled; any other selection,
                    ' including an empty one, makes the flag False and disables the dependent
                    ' controls below.
                    voltageReductionEnabled = (.cbVoltageReductionMode.Text = "Enabled")

                    .lblExportReductionMode.Enabled = True
                    .cbExportReductionMode.Enabled = True
                    exportReductionEnabled = (.cbExportReductionMode.Text = "Enabled")
                Else
                    .lblVoltageReductionMode.Enabled = False
                    .cbVoltageReductionMode.Enabled = False
                    .cbVoltageReductionMode.Text = "Enabled"

                    .lblExportReductionMode.Enabled = False
                    .cbExportReductionMode.Enabled = False
                    .cbExportReductionMode.Text = "Enabled"
                End If

                .nudVacBatteryCharging0Percent.Enabled = voltageReductionEnabled
                .lblVacBatteryCharging0Percent.Enabled = voltageReductionEnabled
                .lblVacBatteryCharging0PercentRange.Enabled = voltageReductionEnabled

                .nudVacBatteryCharging100Percent.Enabled = voltageReductionEnabled
                .lblVacBatteryCharging100Percent.Enabled = voltageReductionEnabled
                .lblVacBatteryCharging100PercentRange.Enabled = voltageReductionEnabled

                .nudExportHighFrequencyRampEnd.Enabled = exportReductionEnabled
                .lblExportHighFrequencyRampEnd.Enabled = exportReductionEnabled
                .lblExportHighFrequencyRampEndRange.Enabled = exportReductionEnabled
            Else
                ' Outside the supported combination, the mode text still reflects the application
                ' type. Solar Hybrid (On Grid) on a version below 30 shows Enabled, and any other
                ' type shows Disabled; in both cases the combos are locked.
                If .cbApplicationType.Text = "Solar Hybrid (On Grid)" Then
                    .cbVoltageReductionMode.Text = "Enabled"
                    .cbExportReductionMode.Text = "Enabled"
                Else
                    .cbVoltageReductionMode.Text = "Disabled"
                    .cbExportReductionMode.Text = "Disabled"
                End If

                .lblVoltageReductionMode.Enabled = False
                .cbVoltageReductionMode.Enabled = False
                .lblExportReductionMode.Enabled = False
                .cbExportReductionMode.Enabled = False

                ' The dependent values are reset to the fixed numbers 207, 220 and 52 before being
                ' disabled, so they always hold those numbers whenever this branch runs.
                .nudVacBatteryCharging0Percent.Value = 207
                .nudVacBatteryCharging0Percent.Enabled = False
                .lblVacBatteryCharging0Percent.Enabled = False
                .lblVacBatteryCharging0PercentRange.Enabled = False

                .nudVacBatteryCharging100Percent.Value = 220
                .nudVacBatteryCharging100Percent.Enabled = False
                .lblVacBatteryCharging100Percent.Enabled = False
                .lblVacBatteryCharging100PercentRange.Enabled = False

                .nudExportHighFrequencyRampEnd.Value = 52
                .nudExportHighFrequencyRampEnd.Enabled = False
                .lblExportHighFrequencyRampEnd.Enabled = False
                .lblExportHighFrequencyRampEndRange.Enabled = False
            End If

            ' Allow user to modify "Export Ramp Time" if we are not connected, or if we are a firmware build
            ' with voltage/export reduction functionality. This should be the only setting adjustable during an
            ' export condition in no-code firmware.
            '
            ' In old firmware, allow default setting of six minutes to be applied to inverter.
            If InverterConfigurationSettingsVersionNumber >= 30 And .cbApplicationType.Text = "Solar Hybrid (On Grid)" And
                (InverterConfigurationSettingsVersionNumber < 39 Or ConnectionStatus = enConnectionStatus.Disconnected) Then

                ' Enabled only for Solar Hybrid (On Grid) on version 30 or higher, and then only
                ' if the version is below 39 or the status is Disconnected. For that type, version
                ' 35 while connected enables it, version 40 while connected disables it, and
                ' version 40 while disconnected enables it again.
                .nudExportRampTime.Enabled = True
                .lblExportRampTime.Enabled = True
                .lblExportRampTimeRange.Enabled = True
            Else
                If InverterConfigurationSettingsVersionNumber < 30 Then
                    ' Only versions below 30 get the value forced to 6; a version of 30 or higher
                    ' that lands in this branch keeps its current value while disabled. The 6 lies
                    ' inside the 1 to 20 range set above for versions below 34.
                    .nudExportRampTime.Value = 6
                End If

                .nudExportRampTime.Enabled = False
                .lblExportRampTime.Enabled = False
                .lblExportRampTimeRange.Enabled = False
            End If

            If InverterConfigurationSettingsVersionNumber < 39 Then
                ' If Fixed Vars is currently selected, it is switched to the fixed p.f. mode
                ' before the item is removed, so the combo does not keep a selection that is gone
                ' from its list. From version 39 on, the item is inserted at index 2.
                If .cbPowerFactorCorrectionMode.Text = "Fixed Vars" Then
                    .cbPowerFactorCorrectionMode.Text = "Fixed AC Inverter p.f."
                End If
                .cbPowerFactorCorrectionMode.RemoveItem("Fixed Vars")
            Else
                .cbPowerFactorCorrectionMode.InsertItem("Fixed Vars", 2)
            End If
            ' Runs after both the item list and the selection of the correction mode combo are
            ' final.
            .EnableOrDisableConstantVarSettings()

            ' Inhibit (or allow) menu items based on the firmware version
            With .cbShunt1Name
                ' The first shunt list grows by threshold: version 18 adds an item at index 7,
                ' version 22 adds Log Only and System SoC at 8 and 9, and version 29 adds Direct
                ' SoC Input at 10. Insertions run in ascending index order, and older versions
                ' remove the same items by their text.
                If InverterConfigurationSettingsVersionNumber >= 18 Then
                    .InsertItem("Multiple SP PROs", 7)
                Else
                    .RemoveItem("Multiple SP PROs")
                End If

                If InverterConfigurationSettingsVersionNumber >= 22 Then
                    .InsertItem("Log Only", 8)
                    .InsertItem("System SoC", 9)
                Else
                    .RemoveItem("Log Only")
                    .RemoveItem("System SoC")
                End If

                If InverterConfigurationSettingsVersionNumber >= 29 Then
                    .InsertItem("Direct SoC Input", 10)
                Else
                    .RemoveItem("Direct SoC Input")
                End If
            End With

            With .cbShunt2Name
                ' The second shunt list follows the same version thresholds for indices 7 to 9
                ' only.
                If InverterConfigurationSettingsVersionNumber >= 18 Then
                    .InsertItem("Multiple SP PROs", 7)
                Else
                    .RemoveItem("Multiple SP PROs")
                End If

                If InverterConfigurationSettingsVersionNumber >= 22 Then
                    .InsertItem("Log Only", 8)
                    .InsertItem("System SoC", 9)
                Else
                    .RemoveItem("Log Only")
                    .RemoveItem("System SoC")
                End If

                If InverterConfigurationSettingsVersionNumber < 29 Then
                End If
            End With

            ' Always add these items, since they are defined in the base code advanced multiphase screen
            .cbShunt1Name_L2.InsertItem("Multiple SP PROs", 7)
            .cbShunt1Name_L2.InsertItem("Log Only", 8)
            .cbShunt1Name_L2.InsertItem("System SoC", 9)

            .cbShunt2Name_L2.InsertItem("Multiple SP PROs", 7)
            .cbShunt2Name_L2.InsertItem("Log Only", 8)
            .cbShunt2Name_L2.InsertItem("System SoC", 9)

            .cbShunt1Name_L3.InsertItem("Multiple SP PROs", 7)
            .cbShunt1Name_L3.InsertItem("Log Only", 8)
            .cbShunt1Name_L3.InsertItem("System SoC", 9)

            .cbShunt2Name_L3.InsertItem("Multiple SP PROs", 7)
            .cbShunt2Name_L3.InsertItem("Log Only", 8)
            .cbShunt2Name_L3.InsertItem("System SoC", 9)

            .cbShunt1Name_L4.InsertItem("Multiple SP PROs", 7)
            .cbShunt1Name_L4.InsertItem("Log Only", 8)
            .cbShunt1Name_L4.InsertItem("System SoC", 9)

            .cbShunt2Name_L4.InsertItem("Multiple SP PROs", 7)
            .cbShunt2Name_L4.InsertItem("Log Only", 8)
            .cbShunt2Name_L4.InsertItem("System SoC", 9)

            ' Both helpers run after every shunt list, including the L2 to L4 ones, has its final
            ' items, so they work from the completed lists.
            AdjustSettingsForAdvancedMultiPhase()
            subAdjustSettingsForShunt1()

            ' This line will force the screen to be updated based on the firmware version
            subAdjustKacoModeComboBox()

            ' Save the current value of the shunt config which does not allow Multiple SP PROs
            OfflineShunt1Name = .cbShunt1Name.Text
            ' Both shunt names are copied after the item lists have changed, so each saved text is
            ' whatever its combo shows once items unsupported by the version have been removed.
            OfflineShunt2Name = .cbShunt2Name.Text

            ' The saved count is 0 whenever the port reads Disabled, which includes the cases
            ' forced above for versions below 16 or by the multiple-phase hardware test. Otherwise
            ' it takes the spinner's current value.
            If .cbKacoPort.Text = "Disabled" Then
                OfflineNumberOfKacosConnected = 0
            Else
                OfflineNumberOfKacosConnected = .nudNumberOfKacosConnected.Value
            End If

            ' Below version 31 the resync delay is pinned to exactly 60 by setting both the value
            ' and the maximum, and the battery size minimum is 100 Ah. From 31 on, the maximum
            ' rises to 300 and the battery minimum drops to 20 Ah.
            If InverterConfigurationSettingsVersionNumber < 31 Then
                .nudResyncDelay.Value = 60
                .nudResyncDelay.Maximum = 60
                .lblResyncDelayRange.Text = "[60 - 60 s]"

                .nudBatterySize.Minimum = 100
                .lblBatterySizeRange.Text = "[100 - 10000 Ah]"
            Else
                .nudResyncDelay.Maximum = 300
                .lblResyncDelayRange.Text = "[60 - 300 s]"
                ' R&D mode widens the resync range further, to 1 to 600 s, and replaces the label
                ' text written just above it.
                If RAndDModeEnabled Then
                    .nudResyncDelay.Minimum = 1
                    .nudResyncDelay.Maximum = 600
                    .lblResyncDelayRange.Text = "[1 - 600 s]"
                End If

                .nudBatterySize.Minimum = 20
                .lblBatterySizeRange.Text = "[20 - 10000 Ah]"
            End If

            If InverterConfigurationSettingsVersionNumber < 36 Then
                .lblKacoExportPreTripDirection.Enabled = False
                .cbKacoExportPreTripDirection.Enabled = False
                ' Below version 36 the pre-trip direction is locked to Export.
                .cbKacoExportPreTripDirection.Text = "Export"
            Else
                .lblKacoExportPreTripDirection.Enabled = True
                .cbKacoExportPreTripDirection.Enabled = True
            End If

            ' Below version 38 DC coupling is disabled, the MPPT model is set to Disabled and the
            ' Microgrid option is removed; from 38 on it is inserted at index 2.
            ' AdjustSettingsForGenericAcCoupling then runs, so it sees the final item list.
            If InverterConfigurationSettingsVersionNumber < 38 Then
                .gbDcCoupling.Enabled = False
                .cbMpptModel.Text = "Disabled"
                .cbGenericAcCoupling.RemoveItem("Microgrid")
            Else
                .gbDcCoupling.Enabled = True
                .cbGenericAcCoupling.InsertItem("Microgrid", 2)
            End If
            AdjustSettingsForGenericAcCoupling()

            ' Any version below 39, or any application type other than Solar Hybrid (On Grid),
            ' disables the five power quality groups. It also resets every mode combo in them,
            ' plus charge reduction, to Disabled.
            If InverterConfigurationSettingsVersionNumber < 39 Or .cbApplicationType.Text <> "Solar Hybrid (On Grid)" Then
                .gbPowerQualityDrm.Enabled = False
                .gbPowerQualityVoltVar.Enabled = False
                .gbPowerQualityCos.Enabled = False
                .gbPowerQualityVoltageBalance.Enabled = False
                .gbPowerQualityGenerationManagement.Enabled = False

                .lblChargeLowFrequencyRampEnd.Enabled = False
                .lblChargeLowFrequencyRampEndRange.Enabled = False
                .nudChargeLowFrequencyRampEnd.Enabled = False

                .lblChargeReductionMode.Enabled = False
                .cbChargeReductionMode.Enabled = False

                .cbChargeReductionMode.Text = "Disabled"
                .cbVoltWattMode.Text = "Disabled"
                .cbVoltVarMode.Text = "Disabled"
                .cbCosMode.Text = "Disabled"
                .cbVoltageBalanceMode.Text = "Disabled"
                .cbGenerationManagementMode.Text = "Disabled"

                .lblGenerationManagementRampUp.Enabled = False
                .lblGenerationManagementRampUpRange.Enabled = False
                .nudGenerationManagementRampUp.Enabled = False

                .lblGenerationManagementRampDown.Enabled = False
                .lblGenerationManagementRampDownRange.Enabled = False
                .nudGenerationManagementRampDown.Enabled = False
            Else
                Dim chargeReductionEnabled As Boolean

                .gbPowerQualityDrm.Enabled = True
                .gbPowerQualityVoltVar.Enabled = True
                .gbPowerQualityCos.Enabled = True
                .gbPowerQualityVoltageBalance.Enabled = True
                .gbPowerQualityGenerationManagement.Enabled = True

                .lblChargeReductionMode.Enabled = True
                .cbChargeReductionMode.Enabled = True
                ' For version 39 and above with Solar Hybrid (On Grid), the charge low-frequency
                ' ramp controls follow the charge reduction combo and are enabled only when its
                ' text is exactly Enabled. The generation management ramps are always enabled in
                ' this branch.
                chargeReductionEnabled = (.cbChargeReductionMode.Text = "Enabled")

                .lblChargeLowFrequencyRampEnd.Enabled = chargeReductionEnabled
                .lblChargeLowFrequencyRampEndRange.Enabled = chargeReductionEnabled
                .nudChargeLowFrequencyRampEnd.Enabled = chargeReductionEnabled

                .lblGenerationManagementRampUp.Enabled = True
                .lblGenerationManagementRampUpRange.Enabled = True
                .nudGenerationManagementRampUp.Enabled = True

                .lblGenerationManagementRampDown.Enabled = True
                .lblGenerationManagementRampDownRange.Enabled = True
                .nudGenerationManagementRampDown.Enabled = True
            End If
        End With

    End Sub

End Module
