Partial Module mConfig
    ' this disables any new controls / "enhancements" in config / scheduler / logged data if they are not supported in the connected inverter
    ' this is also called on connect/disconnect to make sure everything is correct
    Public Sub InhibitNewFunctionsInBatteryArea()
        ' Every section sets both the disabled and the enabled state, so this can be rerun on each
        ' connect, disconnect or version change. Value resets only run on the lower-version side,
        ' and the higher-version side never restores them.
        With fclsMain

            ' *********************************Version 1.38************************************
            If InverterConfigurationSettingsVersionNumber < 38 Then
                ' highest max charging value at this version is 100% - note other code may increase this depending on other settings (protection for IH)
                If .nudMaximumChargeCapability.Value > 100 Then .nudMaximumChargeCapability.Value = 100
                ' Value is clamped first because NumericUpDown rejects a Value above Maximum. A
                ' stored 150 becomes 100, and raising the limit back to 200 later does not restore
                ' the 150.
                .nudMaximumChargeCapability.Maximum = 100
                ' This range text is hard-coded and must stay in step with the Maximum set above.
                ' For example, Maximum 100 shows "[1.0 - 100.0 %]", and the other range labels
                ' work the same way.
                .lblMaximumChargeCapabilityRange.Text = "[1.0 - 100.0 %]"
                .lblInitialReturnSoC.Enabled = False                ' controls disabled
                .lblInitialReturnSoCRange.Enabled = False
                .nudInitialReturnSoC.Enabled = False
                ' Assigning Value throws unless 95 lies within this control's Minimum and Maximum.
                ' The same holds for 2 on the trip delay and 85 on the temperature limit below.
                .nudInitialReturnSoC.Value = 95

                ' max equalise time is 10 hours at this version
                SafelySetNudMaximum(.nudEqualiseTime, 10)
                .lblEqualiseTimeRange.Text = "[1.0 - 10.0 hours]"
            Else        ' version 1.38 and up
                ' increase max charging capacity to 200% and renable options
                .nudMaximumChargeCapability.Maximum = 200
                .lblMaximumChargeCapabilityRange.Text = "[1.0 - 200.0 %]"
                ' remaining inital soc controls now available and stay enabled
                .lblInitialReturnSoC.Enabled = True
                .lblInitialReturnSoCRange.Enabled = True
                .nudInitialReturnSoC.Enabled = True
                ' increase max equalise time to 24 hours now
                .nudEqualiseTime.Maximum = 24
                .lblEqualiseTimeRange.Text = "[1.0 - 24.0 hours]"
            End If

            ' *********************************Version 1.35************************************
            If InverterConfigurationSettingsVersionNumber < 35 Then ' GT - battery options
                ' disable the controls
                .nudAcCoupledHighBatteryTripScaleVolt.Enabled = False
                .lblAcCoupledHighBatteryTripScaleVolt.Enabled = False
                .lblAcCoupledHighBatteryTripScaleVoltRange.Enabled = False
                .nudAcCoupledHighBatteryTripScaleCurrent.Enabled = False
                .lblAcCoupledHighBatteryTripScaleCurrent.Enabled = False
                .lblAcCoupledHighBatteryTripScaleCurrentRange.Enabled = False
                .nudBMSBatteryFloatVoltageScale.Enabled = False
                .lblBMSBatteryFloatVoltageScale.Enabled = False
                .lblBMSBatteryFloatVoltageScaleRange.Enabled = False
                .nudBMSBatteryCurrentTargetScale.Enabled = False
                .lblBMSBatteryCurrentTargetScale.Enabled = False
                .lblBMSBatteryCurrentTargetScaleRange.Enabled = False
            Else
                ' enable the controls
                .nudAcCoupledHighBatteryTripScaleVolt.Enabled = True
                .lblAcCoupledHighBatteryTripScaleVolt.Enabled = True
                .lblAcCoupledHighBatteryTripScaleVoltRange.Enabled = True
                .nudAcCoupledHighBatteryTripScaleCurrent.Enabled = True
                .lblAcCoupledHighBatteryTripScaleCurrent.Enabled = True
                .lblAcCoupledHighBatteryTripScaleCurrentRange.Enabled = True
                .nudBMSBatteryFloatVoltageScale.Enabled = True
                .lblBMSBatteryFloatVoltageScale.Enabled = True
                .lblBMSBatteryFloatVoltageScaleRange.Enabled = True
                .nudBMSBatteryCurrentTargetScale.Enabled = True
                .lblBMSBatteryCurrentTargetScale.Enabled = True
                .lblBMSBatteryCurrentTargetScaleRange.Enabled = True
            End If


            ' *********************************Version 1.29************************************
            '.nudAcCoupledHiBatteryInstantTripV - not visible up to version 29 (no point in setting a max value as it would never be shown) - only set to obviouslt wrong value above 29
            If (connectionstatus <> enConnectionStatus.Disconnected And InverterConfigurationSettingsVersionNumber >= 35)  Or InverterConfigurationSettingsVersionNumber < 29 Then
                ' a 1.35 trips the existing setting used for 1.29 -31 , and is no longer used.
                ' regardless of its value, any settings that are now not supported by the inverter are not written
                ' and the inverter sets the correct values on receipt of a valid command

                ' so if connected to a 1.35 or higher inverter, or below 1.29, disable the control entirely
                .lblAcCoupledHiBatteryInstantTripV.Enabled = False
                .lblAcCoupledHiBatteryInstantTripVRange.Enabled = False
                .nudAcCoupledHiBatteryInstantTripV.Enabled = False
            Else
                ' enable the control
                .lblAcCoupledHiBatteryInstantTripV.Enabled = True
                .lblAcCoupledHiBatteryInstantTripVRange.Enabled = True
                .nudAcCoupledHiBatteryInstantTripV.Enabled = True
            End If

            ' Only 1.29 and 1.30 get the "Instant" wording. Every other version, including those
            ' where the control is disabled, shows the shorter label.
            If InverterConfigurationSettingsVersionNumber >= 29 And InverterConfigurationSettingsVersionNumber < 31 Then          ' change wording if 1.29, 1.30
                .lblAcCoupledHiBatteryInstantTripV.Text = "AC Coupled Instant Trip"
            Else
                .lblAcCoupledHiBatteryInstantTripV.Text = "AC Coupled Trip"
            End If

            ' *********************************Version 1.31************************************
            If InverterConfigurationSettingsVersionNumber < 31 Then ' if less than 1.31, disable the controls
                .lblAcCoupledHighBatteryTripDelay.Enabled = False
                .lblAcCoupledHighBatteryTripDelayRange.Enabled = False
                .nudAcCoupledHighBatteryTripDelay.Enabled = False
                .nudAcCoupledHighBatteryTripDelay.Value = 2
            Else    ' only enable the controls if connected to a 1.31 or higher inverter
                .lblAcCoupledHighBatteryTripDelay.Enabled = True
                .lblAcCoupledHighBatteryTripDelayRange.Enabled = True
                .nudAcCoupledHighBatteryTripDelay.Enabled = True
            End If

            ' *********************************Version 1.29************************************
            ' if less than the specified version, set the maximum against this and disable control
            ' otherwise, enable again
            If InverterConfigurationSettingsVersionNumber < 29 Then
                .nudHighBatteryTempProtectionLimit.Value = 85       ' reset value to maximum and disble control.
                .nudHighBatteryTempProtectionLimit.Enabled = False
                .lblHighBatteryTempProtectionLimit.Enabled = False
                .lblHighBatteryTempProtectionLimitRange.Enabled = False

                ' Using the control's own Maximum always stays in range. It also matches the
                ' disabled state it gets for versions below 29 above.
                .nudAcCoupledHiBatteryInstantTripV.Value = .nudAcCoupledHiBatteryInstantTripV.Maximum       ' maximum

                .lblSoftBattery.Enabled = False                     ' disable soft battery direct
                .cbSoftBattery.Enabled = False                      ' this is also taken care of in cbBattery_SelectedIndexChanged
                .cbSoftBattery.Text = "Disabled"
            Else
                .nudHighBatteryTempProtectionLimit.Enabled = True
                .lblHighBatteryTempProtectionLimit.Enabled = True
                .lblHighBatteryTempProtectionLimitRange.Enabled = True
                ' for all versions >=29 enable soft battery control if needed
                If .cbBatteryType.Text = "Custom" Or .cbBatteryType.Text = "BMS - RedFlow ZBM2" Then
                    .cbSoftBattery.Enabled = True
                    .lblSoftBattery.Enabled = True
                Else
                    .cbSoftBattery.Text = "Disabled"
                    .cbSoftBattery.Enabled = False
                    .lblSoftBattery.Enabled = False
                End If
            End If


            ' *********************************Version 1.32************************************
            ' disable options in soft battery list if less than 1.32
            With .cbSoftBattery
                ' This runs on every call, so RemoveItem and InsertItem are repeated on each
                ' connect and disconnect. The indices 3 to 6 follow the number in each name and
                ' are inserted in ascending order.
                If InverterConfigurationSettingsVersionNumber < 32 Then
                    .RemoveItem("Softness 3")
                    .RemoveItem("Softness 4")
                    .RemoveItem("Softness 5")
                    .RemoveItem("Softness 6")
                Else
                    .InsertItem("Softness 3", 3)
                    .InsertItem("Softness 4", 4)
                    .InsertItem("Softness 5", 5)
                    .InsertItem("Softness 6", 6)
                End If
            End With

            ' *********************************Version 1.37************************************
            ' mid-point and managed bms are mutually exclusive
            If .fnBatteryTypeIsManagedBMS Then
                ' Disable mid-point monitoring for battery type BMS-RedFlow ZBM2
                .cbMidpointMonitoringEnable.Text = "Disabled"
                .cbMidpointEqualiseRequest.Text = "Disabled"
                .gbMidPointMonitoring.Enabled = False
            Else
                .gbMidPointMonitoring.Enabled = True
            End If

        End With
    End Sub

    ''' <summary>
    ''' This disables system schedule features by configuration settings version: the schedules
    ''' themselves below 1.22, and the charge override AC source below 1.29.
    ''' </summary>
    Public Sub InhibitNewFunctionsInSystemScheduler()
        With fclsMain
            ' in system scheduler we do not disallow sys scheds on an SPI-SP (only on SPX-AH/SPX-AI)

            ' if the schedules are disabled due to version or any other reason on an SPL, then disable all LHSs as well
            .DisallowSystemSchedulesForNonSolarHybrid()
            ' Every schedule's Enable, digital input and digital output are reset, not just
            ' disabled. This keeps a setting the version cannot use from staying selected in a
            ' hidden control.
            If InverterConfigurationSettingsVersionNumber < 22 Then
                ' the below  groupboxes are for the system schedules
                .gbActivationSysSched1.Enabled = False
                .gbACSourcePowerControlSysSched1.Enabled = False
                .gbSpProPowerControlSysSched1.Enabled = False
                .gbChargingControlSysSched1.Enabled = False
                .gbExportOnDemandSysSched1.Enabled = False
                .cbSystemSchedule1Enable.Text = "Disabled"           ' reset setting to Disabled for hidden control
                .cbSystemSchedule1DigitalInput.Text = "None"              ' something new at 1.22
                .cbSystemSchedule1DigitalOutput.Text = "None"              ' something new at 1.22
                .gbActivationSysSched2.Enabled = False
                .gbACSourcePowerControlSysSched2.Enabled = False
                .gbSpProPowerControlSysSched2.Enabled = False
                .gbChargingControlSysSched2.Enabled = False
                .gbExportOnDemandSysSched2.Enabled = False
                .cbSystemSchedule2Enable.Text = "Disabled"            ' reset setting
                .cbSystemSchedule2DigitalInput.Text = "None"              ' something new at 1.22
                .cbSystemSchedule2DigitalOutput.Text = "None"              ' something new at 1.22
                .gbActivationSysSched3.Enabled = False
                .gbACSourcePowerControlSysSched3.Enabled = False
                .gbSpProPowerControlSysSched3.Enabled = False
                .gbChargingControlSysSched3.Enabled = False
                .gbExportOnDemandSysSched3.Enabled = False
                .cbSystemSchedule3Enable.Text = "Disabled"            ' reset setting
                .cbSystemSchedule3DigitalInput.Text = "None"              ' something new at 1.22
                .cbSystemSchedule3DigitalOutput.Text = "None"              ' something new at 1.22

                .gbActivationSysSched4.Enabled = False
                .gbACSourcePowerControlSysSched4.Enabled = False
                .gbSpProPowerControlSysSched4.Enabled = False
                .gbChargingControlSysSched4.Enabled = False
                .gbExportOnDemandSysSched4.Enabled = False
                .cbSystemSchedule4Enable.Text = "Disabled"           ' reset setting to Disabled for hidden control
                .cbSystemSchedule4DigitalInput.Text = "None"              ' something new at 1.22
                .cbSystemSchedule4DigitalOutput.Text = "None"              ' something new at 1.22

                .gbActivationSysSched5.Enabled = False
                .gbACSourcePowerControlSysSched5.Enabled = False
                .gbSpProPowerControlSysSched5.Enabled = False
                .gbChargingControlSysSched5.Enabled = False
                .gbExportOnDemandSysSched5.Enabled = False
                .cbSystemSchedule5Enable.Text = "Disabled"           ' reset setting to Disabled for hidden control
                .cbSystemSchedule5DigitalInput.Text = "None"              ' something new at 1.22
                .cbSystemSchedule5DigitalOutput.Text = "None"              ' something new at 1.22

                .gbActivationSysSched6.Enabled = False
                .gbACSourcePowerControlSysSched6.Enabled = False
                .gbSpProPowerControlSysSched6.Enabled = False
                .gbChargingControlSysSched6.Enabled = False
                .gbExportOnDemandSysSched6.Enabled = False
                .cbSystemSchedule6Enable.Text = "Disabled"           ' reset setting to Disabled for hidden control
                .cbSystemSchedule6DigitalInput.Text = "None"              ' something new at 1.22
                .cbSystemSchedule6DigitalOutput.Text = "None"              ' something new at 1.22

                ' Only schedule 6 has its date-control group disabled in this branch.
                .gbDateControlSysSched6.Enabled = False

                .gbActivationSysSched7.Enabled = False
                .gbACSourcePowerControlSysSched7.Enabled = False
                .gbSpProPowerControlSysSched7.Enabled = False
                .gbChargingControlSysSched7.Enabled = False
                .gbExportOnDemandSysSched7.Enabled = False
                .cbSystemSchedule7Enable.Text = "Disabled"           ' reset setting to Disabled for hidden control
                .cbSystemSchedule7DigitalInput.Text = "None"
                .cbSystemSchedule7DigitalOutput.Text = "None"

                .gbActivationSysSched8.Enabled = False
                .gbACSourcePowerControlSysSched8.Enabled = False
                .gbSpProPowerControlSysSched8.Enabled = False
                .gbChargingControlSysSched8.Enabled = False
                .gbExportOnDemandSysSched8.Enabled = False
                .cbSystemSchedule8Enable.Text = "Disabled"           ' reset setting to Disabled for hidden control
                .cbSystemSchedule8DigitalInput.Text = "None"
                .cbSystemSchedule8DigitalOutput.Text = "None"
            Else
                ' this event (step)will enable / disable controls depending on actual positions
                ' selected, so it propagates the above disable setting as well
                .cbSystemSchedule1Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule2Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule3Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule4Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule5Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule6Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule7Enable_SelectedIndexChanged(Nothing, Nothing)
                .cbSystemSchedule8Enable_SelectedIndexChanged(Nothing, Nothing)
            End If

            ' ************************************* Version 1.29***************************************************************
            ' the controls exist from version 21 on but only work from version 29 on, otherwise dc solar charge code takes over the setting
            If InverterConfigurationSettingsVersionNumber < 29 Then
                .lblSystemSchedule1ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule2ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule3ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule4ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule5ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule6ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule7ChargeOverrideACSource.Enabled = False
                .lblSystemSchedule8ChargeOverrideACSource.Enabled = False
                ' The text is set before the combo is disabled, so each schedule holds "Grid Input
                ' Limit" whenever the version is below 29.
                .cbSystemSchedule1ChargeOverrideACSource.Text = "Grid Input Limit"   ' note sets the default text and desired value - if it is changed then we are connected to a higher versiob inverter.
                .cbSystemSchedule2ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule3ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule4ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule5ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule6ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule7ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule8ChargeOverrideACSource.Text = "Grid Input Limit"
                .cbSystemSchedule1ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule2ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule3ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule4ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule5ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule6ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule7ChargeOverrideACSource.Enabled = False
                .cbSystemSchedule8ChargeOverrideACSource.Enabled = False
            Else
                ' Enabling here leaves each combo's text as it is. It keeps "Grid Input Limit"
                ' until another value is selected or loaded.
                .cbSystemSchedule1ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule2ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule3ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule4ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule5ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule6ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule7ChargeOverrideACSource.Enabled = True
                .cbSystemSchedule8ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule1ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule2ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule3ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule4ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule5ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule6ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule7ChargeOverrideACSource.Enabled = True
                .lblSystemSchedule8ChargeOverrideACSource.Enabled = True

            End If

        End With

    End Sub

    ''' <summary>
    ''' This uses the service settings version number, which is separate from the configuration
    ''' settings version used above, so its thresholds are not comparable with those.
    ''' </summary>
    Public Sub InhibitNewFunctionsInServiceSettings()
        With fclsMain
            ' synch overload settings were modified silently in version (3,4,6,7); only display from version 5; disallow Unmonitored from version 5         - plus only bare minimum version disallowed is 4 for other reason (version check only here from version 5 on)
            If InverterServiceSettingsVersionNumber >= 6 Then
            End If

            If InverterServiceSettingsVersionNumber < 5 Then
                .cbSynchOverloadShutdownCountTrips.RemoveItem("Unmonitored")       ' Unmonitored is right  at bottom - reset value at top if it changes
                ' The range label text must list the same entries the combo holds after the
                ' removal above.
                .lblSynchOverloadShutdownCountTripNewRange.Text = "[Normal, Poor]"
            Else        ' >=5
                ' Index 2 places "Unmonitored" third, after the two entries listed in the range
                ' label, which is updated alongside.
                .cbSynchOverloadShutdownCountTrips.InsertItem("Unmonitored", 2)       ' Unmonitored is right  at bottom - reset value at top if it changes
                .lblSynchOverloadShutdownCountTripNewRange.Text = "[Normal, Poor, Unmonitored]"
            End If

        End With
    End Sub
End Module
