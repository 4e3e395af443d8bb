' Copies a two-dimensional array of 16-bit parameter values into the controls of the main form,
' one stored value per control. Each value passes through a helper routine that takes the control,
' the raw value and a highlight flag. Row 0 feeds the main controls, and rows 1 to 3 feed only the
' _L2, _L3 and _L4 per-phase controls. Groups of settings are loaded only when the shared
' InverterConfigurationSettingsVersionNumber is high enough; otherwise their controls only have
' highlighting switched off. That version number and the MultiPhase_L2InUse to L4InUse flags are
' read from shared state, not from the parameters, so they must be set before this runs.
Imports SP_LINK.mGLOBALS

Partial Friend Module mConfig
#Region "Copy to/From Inverter"

    ''' <summary>
    ''' Fills the form from the array in a fixed order. The column index is the parameter's position
    ''' in the configuration, not its place on the form, so consecutive lines often read
    ''' non-consecutive columns. The array is only read here, even though it is passed ByRef.
    ''' HighLightChanges is passed through to every helper. When it is False, the last step also
    ''' clears the tab stars. ArraySource is used only to decide whether the L2 to L4 phase rows are
    ''' loaded. For every group that does load, the array must have at least as many columns as the
    ''' highest column that group reads, and four rows once the phase rows are loaded.
    ''' </summary>
    Sub subLoadArrayToSettings_AppType(ByRef ArrayOfAppTypeParameterValues(,) As UShort, ByVal HighLightChanges As Boolean, ByVal InvModel As String, ByVal ArraySource As enConfigSource)
        ' Holds the word from column 111 when the version is 39 or later. Bits 0 to 9 of that word
        ' are unpacked into separate mode controls further down.
        Dim UserSettingsByte As UShort
        With fclsMain
            'Update form controls.
            subUpdateLogicalSetting(.cbPeriodicEqualise, ArrayOfAppTypeParameterValues(0, 0), HighLightChanges)
            subUpdateLogicalSetting(.cbGeneratorControl, ArrayOfAppTypeParameterValues(0, 1), HighLightChanges)
            subUpdateLogicalSetting(.cbBattMidPointStartGenerator, ArrayOfAppTypeParameterValues(0, 2), HighLightChanges)
            subUpdateLogicalSetting(.cbGeneratorExercise, ArrayOfAppTypeParameterValues(0, 3), HighLightChanges)
            ' Output-selection columns go through their own helper rather than the logical one, so
            ' they can hold a choice of output rather than an on/off flag.
            subUpdateOutputSelectionSetting(.cbExternalRegulatorBypass, ArrayOfAppTypeParameterValues(0, 4), HighLightChanges)
            subUpdateOutputSelectionSetting(.cbExternalRegulatorControl, ArrayOfAppTypeParameterValues(0, 5), HighLightChanges)
            subUpdateOutputSelectionSetting(.cbExternalMaximumPowerPoint, ArrayOfAppTypeParameterValues(0, 6), HighLightChanges)
            subUpdateLogicalSetting(.cbMidpointMonitoringEnable, ArrayOfAppTypeParameterValues(0, 7), HighLightChanges)
            subUpdateLogicalSetting(.cbMidpointEqualiseRequest, ArrayOfAppTypeParameterValues(0, 8), HighLightChanges)
            ' Both shunt-name columns, 9 and 10, are read again from rows 1 to 3 for the per-phase
            ' shunt controls further down.
            subUpdateShuntNameSetting(.cbShunt1Name, ArrayOfAppTypeParameterValues(0, 9), HighLightChanges)
            subUpdateShuntNameSetting(.cbShunt2Name, ArrayOfAppTypeParameterValues(0, 10), HighLightChanges)
            ' Minimum limits such as AC voltage and frequency minimum go through the sign-changing
            ' variant, while the matching maximums use the plain numerical helper. The same
            ' pairing is used for the alternative limits at columns 60 to 63.
            subUpdateNumericalSettingAndChangeSign(.nudACVMin, ArrayOfAppTypeParameterValues(0, 12), HighLightChanges)
            subUpdateNumericalSetting(.nudACVMax, ArrayOfAppTypeParameterValues(0, 13), HighLightChanges)
            subUpdateNumericalSettingAndChangeSign(.nudACFreqMin, ArrayOfAppTypeParameterValues(0, 14), HighLightChanges)
            subUpdateNumericalSetting(.nudACFreqMax, ArrayOfAppTypeParameterValues(0, 15), HighLightChanges)
            subUpdateLogicalSetting(.cbUnitFaultRecovery, ArrayOfAppTypeParameterValues(0, 16), HighLightChanges)
            ' The model is taken from the text currently shown in the form's model combo box, so
            ' that combo box must already be set before this routine runs.
            If GetInvertersNominalBatteryVoltage(.cbInverterModel.Text) = BatteryVolts120 Then
                subUpdateLogicalSetting(.cbEcono, 0, HighLightChanges)  'Cannot restore a bit in bitwise shared value, as cleaned to zero in firmware if not applicable to model, and clean value not stored as read.
            Else
                ' Column 17 is read only when the model's nominal battery voltage differs from
                ' BatteryVolts120.
                subUpdateLogicalSetting(.cbEcono, ArrayOfAppTypeParameterValues(0, 17), HighLightChanges)
            End If
            InhibitNewFunctionsInApplicationArea()
            ' From version 14, columns 18 to 63 are loaded. Each AC input schedule uses five
            ' consecutive columns: enable, power, day, start and stop. Schedule n therefore starts
            ' at 40 + 5×(n−1); for example, schedule 3 starts at 50 and its stop time is at 54.
            If InverterConfigurationSettingsVersionNumber >= 14 Then
                subUpdateLogicalSetting(.cbAcInputSchedule1, ArrayOfAppTypeParameterValues(0, 40), HighLightChanges)
                subUpdateNumericalSetting(.nudAcInputSchedule1Power, ArrayOfAppTypeParameterValues(0, 41), HighLightChanges)
                subUpdateScheduleSetting(.cbAcInputSchedule1Day, ArrayOfAppTypeParameterValues(0, 42), HighLightChanges)
                subUpdateTimeSetting(.dtpAcInputSchedule1StartTime, ArrayOfAppTypeParameterValues(0, 43), HighLightChanges)
                ' Stop times use the StopTimeWithoutDisable variant, while start times use the
                ' plain time helper.
                subUpdateStopTimeWithoutDisableSetting(.dtpAcInputSchedule1StopTime, ArrayOfAppTypeParameterValues(0, 44), HighLightChanges)
                subUpdateLogicalSetting(.cbAcInputSchedule2, ArrayOfAppTypeParameterValues(0, 45), HighLightChanges)
                subUpdateNumericalSetting(.nudAcInputSchedule2Power, ArrayOfAppTypeParameterValues(0, 46), HighLightChanges)
                subUpdateScheduleSetting(.cbAcInputSchedule2Day, ArrayOfAppTypeParameterValues(0, 47), HighLightChanges)
                subUpdateTimeSetting(.dtpAcInputSchedule2StartTime, ArrayOfAppTypeParameterValues(0, 48), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcInputSchedule2StopTime, ArrayOfAppTypeParameterValues(0, 49), HighLightChanges)
                subUpdateLogicalSetting(.cbAcInputSchedule3, ArrayOfAppTypeParameterValues(0, 50), HighLightChanges)
                subUpdateNumericalSetting(.nudAcInputSchedule3Power, ArrayOfAppTypeParameterValues(0, 51), HighLightChanges)
                subUpdateScheduleSetting(.cbAcInputSchedule3Day, ArrayOfAppTypeParameterValues(0, 52), HighLightChanges)
                subUpdateTimeSetting(.dtpAcInputSchedule3StartTime, ArrayOfAppTypeParameterValues(0, 53), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcInputSchedule3StopTime, ArrayOfAppTypeParameterValues(0, 54), HighLightChanges)
                subUpdateLogicalSetting(.cbAcInputSchedule4, ArrayOfAppTypeParameterValues(0, 55), HighLightChanges)
                subUpdateNumericalSetting(.nudAcInputSchedule4Power, ArrayOfAppTypeParameterValues(0, 56), HighLightChanges)
                subUpdateScheduleSetting(.cbAcInputSchedule4Day, ArrayOfAppTypeParameterValues(0, 57), HighLightChanges)
                subUpdateTimeSetting(.dtpAcInputSchedule4StartTime, ArrayOfAppTypeParameterValues(0, 58), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcInputSchedule4StopTime, ArrayOfAppTypeParameterValues(0, 59), HighLightChanges)
                ' Each charger lockout schedule uses four consecutive columns (enable, day, start,
                ' stop), with no power value. Schedule n starts at 24 + 4×(n−1); for example,
                ' schedule 3 starts at 32 and its stop time is at 35.
                subUpdateLogicalSetting(.cbAcChargerLockoutSchedule1, ArrayOfAppTypeParameterValues(0, 24), HighLightChanges)
                subUpdateScheduleSetting(.cbAcChargerLockoutSchedule1Day, ArrayOfAppTypeParameterValues(0, 25), HighLightChanges)
                subUpdateTimeSetting(.dtpAcChargerLockoutSchedule1StartTime, ArrayOfAppTypeParameterValues(0, 26), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcChargerLockoutSchedule1StopTime, ArrayOfAppTypeParameterValues(0, 27), HighLightChanges)
                subUpdateLogicalSetting(.cbAcChargerLockoutSchedule2, ArrayOfAppTypeParameterValues(0, 28), HighLightChanges)
                subUpdateScheduleSetting(.cbAcChargerLockoutSchedule2Day, ArrayOfAppTypeParameterValues(0, 29), HighLightChanges)
                subUpdateTimeSetting(.dtpAcChargerLockoutSchedule2StartTime, ArrayOfAppTypeParameterValues(0, 30), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcChargerLockoutSchedule2StopTime, ArrayOfAppTypeParameterValues(0, 31), HighLightChanges)
                subUpdateLogicalSetting(.cbAcChargerLockoutSchedule3, ArrayOfAppTypeParameterValues(0, 32), HighLightChanges)
                subUpdateScheduleSetting(.cbAcChargerLockoutSchedule3Day, ArrayOfAppTypeParameterValues(0, 33), HighLightChanges)
                subUpdateTimeSetting(.dtpAcChargerLockoutSchedule3StartTime, ArrayOfAppTypeParameterValues(0, 34), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcChargerLockoutSchedule3StopTime, ArrayOfAppTypeParameterValues(0, 35), HighLightChanges)
                subUpdateLogicalSetting(.cbAcChargerLockoutSchedule4, ArrayOfAppTypeParameterValues(0, 36), HighLightChanges)
                subUpdateScheduleSetting(.cbAcChargerLockoutSchedule4Day, ArrayOfAppTypeParameterValues(0, 37), HighLightChanges)
                subUpdateTimeSetting(.dtpAcChargerLockoutSchedule4StartTime, ArrayOfAppTypeParameterValues(0, 38), HighLightChanges)
                subUpdateStopTimeWithoutDisableSetting(.dtpAcChargerLockoutSchedule4StopTime, ArrayOfAppTypeParameterValues(0, 39), HighLightChanges)
                ' The two edge columns, 19 and 21, are loaded before their digital-input columns,
                ' 18 and 20. The columns are therefore not read in index order here either.
                subUpdateEdgeSelectionSetting(.cbAllowExportInputEdge, ArrayOfAppTypeParameterValues(0, 19), HighLightChanges)
                subUpdateEdgeSelectionSetting(.cbGridAvailableInputEdge, ArrayOfAppTypeParameterValues(0, 21), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbAllowExportInput, ArrayOfAppTypeParameterValues(0, 18), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbGridAvailableInput, ArrayOfAppTypeParameterValues(0, 20), HighLightChanges)
                subUpdateOutputSelectionSetting(.cbBackupSelectOutput, ArrayOfAppTypeParameterValues(0, 22), HighLightChanges)
                subUpdateLogicalSetting(.cbGridFailBackupEnable, ArrayOfAppTypeParameterValues(0, 23), HighLightChanges)
                subUpdateNumericalSettingAndChangeSign(.nudAlternativeACVMin, ArrayOfAppTypeParameterValues(0, 60), HighLightChanges)
                subUpdateNumericalSetting(.nudAlternativeACVMax, ArrayOfAppTypeParameterValues(0, 61), HighLightChanges)
                subUpdateNumericalSettingAndChangeSign(.nudAlternativeACFreqMin, ArrayOfAppTypeParameterValues(0, 62), HighLightChanges)
                subUpdateNumericalSetting(.nudAlternativeACFreqMax, ArrayOfAppTypeParameterValues(0, 63), HighLightChanges)
            Else
                ' For configurations older than version 14, none of these controls receive a value
                ' from the array. They keep whatever they already show, and only their
                ' highlighting is turned off. Every Else branch below follows the same pattern.
                .DoChangeHighLighting(.cbAcInputSchedule1, False)
                .DoChangeHighLighting(.nudAcInputSchedule1Power, False)
                .DoChangeHighLighting(.cbAcInputSchedule1Day, False)
                .DoChangeHighLighting(.dtpAcInputSchedule1StartTime, False)
                .DoChangeHighLighting(.dtpAcInputSchedule1StopTime, False)
                .DoChangeHighLighting(.cbAcInputSchedule2, False)
                .DoChangeHighLighting(.nudAcInputSchedule2Power, False)
                .DoChangeHighLighting(.cbAcInputSchedule2Day, False)
                .DoChangeHighLighting(.dtpAcInputSchedule2StartTime, False)
                .DoChangeHighLighting(.dtpAcInputSchedule2StopTime, False)
                .DoChangeHighLighting(.cbAcInputSchedule3, False)
                .DoChangeHighLighting(.nudAcInputSchedule3Power, False)
                .DoChangeHighLighting(.cbAcInputSchedule3Day, False)
                .DoChangeHighLighting(.dtpAcInputSchedule3StartTime, False)
                .DoChangeHighLighting(.dtpAcInputSchedule3StopTime, False)
                .DoChangeHighLighting(.cbAcInputSchedule4, False)
                .DoChangeHighLighting(.nudAcInputSchedule4Power, False)
                .DoChangeHighLighting(.cbAcInputSchedule4Day, False)
                .DoChangeHighLighting(.dtpAcInputSchedule4StartTime, False)
                .DoChangeHighLighting(.dtpAcInputSchedule4StopTime, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule1, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule1Day, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule1StartTime, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule1StopTime, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule2, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule2Day, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule2StartTime, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule2StopTime, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule3, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule3Day, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule3StartTime, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule3StopTime, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule4, False)
                .DoChangeHighLighting(.cbAcChargerLockoutSchedule4Day, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule4StartTime, False)
                .DoChangeHighLighting(.dtpAcChargerLockoutSchedule4StopTime, False)
                .DoChangeHighLighting(.cbAllowExportInputEdge, False)
                .DoChangeHighLighting(.cbGridAvailableInputEdge, False)
                .DoChangeHighLighting(.cbAllowExportInput, False)
                .DoChangeHighLighting(.cbGridAvailableInput, False)
                .DoChangeHighLighting(.cbBackupSelectOutput, False)
                .DoChangeHighLighting(.cbGridFailBackupEnable, False)
                .DoChangeHighLighting(.nudAlternativeACVMin, False)
                .DoChangeHighLighting(.nudAlternativeACVMax, False)
                .DoChangeHighLighting(.nudAlternativeACFreqMin, False)
                .DoChangeHighLighting(.nudAlternativeACFreqMax, False)
            End If
            ' Version 15 adds the periodic recharge flag at column 64 and the grid fail beeper
            ' flag at column 65.
            If InverterConfigurationSettingsVersionNumber >= 15 Then
                subUpdateLogicalSetting(.cbPeriodicRecharge, ArrayOfAppTypeParameterValues(0, 64), HighLightChanges)
                subUpdateLogicalSetting(.cbGridFailBeeper, ArrayOfAppTypeParameterValues(0, 65), HighLightChanges)
            Else
                .DoChangeHighLighting(.cbPeriodicRecharge, False)
                .DoChangeHighLighting(.cbGridFailBeeper, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 16 Then
                ' Version 16 adds the power-up mode at column 67. Column 66, the port, is handled
                ' across two blocks, so that each version of 16 or later loads it exactly once.
                subUpdateModeSetting(.cbPowerUpMode, ArrayOfAppTypeParameterValues(0, 67), HighLightChanges)
                If InverterConfigurationSettingsVersionNumber < 18 Then
                    ' The port is loaded here only for versions 16 and 17; from version 18 it is
                    ' loaded in the version-18 block instead. The version number is passed in, so
                    ' the helper can interpret column 66 according to the configuration version.
                    subUpdatePortSetting(.cbKacoPort, ArrayOfAppTypeParameterValues(0, 66), HighLightChanges, InverterConfigurationSettingsVersionNumber)  'KacoPort recoded to TxRxPort with version 17.
                End If
            Else
                .DoChangeHighLighting(.cbPowerUpMode, False)
                ' Below version 16, the port control is only unhighlighted. This is the only Else
                ' branch that covers cbKacoPort, because from version 16 one of the two port loads
                ' always runs.
                .DoChangeHighLighting(.cbKacoPort, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 17 Then
                ' Version 17 adds the multiple chargers flag at column 68.
                subUpdateLogicalSetting(.cbMultipleChargers, ArrayOfAppTypeParameterValues(0, 68), HighLightChanges)
            Else
                .DoChangeHighLighting(.cbMultipleChargers, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 18 Then
                ' Version 18 adds the multiple phase setting at column 69 and the AC-coupled
                ' inverter control output at column 71. It also takes over loading the port from
                ' column 66.
                subUpdateMultiplePhaseSetting(.cbMultiplePhase, ArrayOfAppTypeParameterValues(0, 69), HighLightChanges)
                subUpdatePortSetting(.cbKacoPort, ArrayOfAppTypeParameterValues(0, 66), HighLightChanges, InverterConfigurationSettingsVersionNumber)      'KacoPort recoded to TxRxPort with version 17.
                subUpdateOutputSelectionSetting(.cbAcCoupledInverterControl, ArrayOfAppTypeParameterValues(0, 71), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,70)
            Else
                .DoChangeHighLighting(.cbMultiplePhase, False)
                .DoChangeHighLighting(.cbAcCoupledInverterControl, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 20 Then
                ' From version 20, the columns in this block are not in order on the form: enable
                ' is at 73, count at 72, power at 70, lockout schedule mode at 77, override input
                ' at 75 and its edge at 76.
                subUpdateLogicalSetting(.cbExportCapacityLimitEnable, ArrayOfAppTypeParameterValues(0, 73), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,72)
                subUpdateNumericalSetting(.nudNumberOfKacosConnected, ArrayOfAppTypeParameterValues(0, 72), HighLightChanges)  'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,71)
                ' One stored power value fills both a numeric control and its units combo box, so
                ' the helper must choose the units as well as the number.
                subUpdateInputPowerSetting(.nudExportCapacityLimitPower, .cbExportCapacityLimitPowerUnits, ArrayOfAppTypeParameterValues(0, 70), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,73)
                subUpdateLogicalSetting(.cbAcChargerLockoutScheduleMode, ArrayOfAppTypeParameterValues(0, 77), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,76))
                subUpdateDigitalInputSelectionSetting(.cbPowerOverrideInput, ArrayOfAppTypeParameterValues(0, 75), HighLightChanges)
                subUpdateEdgeSelectionSetting(.cbPowerOverrideInputEdge, ArrayOfAppTypeParameterValues(0, 76), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,78)
            Else
                .DoChangeHighLighting(.cbExportCapacityLimitEnable, False)
                .DoChangeHighLighting(.nudNumberOfKacosConnected, False)
                .DoChangeHighLighting(.nudExportCapacityLimitPower, False)
                .DoChangeHighLighting(.cbAcChargerLockoutScheduleMode, False)
                .DoChangeHighLighting(.cbPowerOverrideInput, False)
                .DoChangeHighLighting(.cbPowerOverrideInputEdge, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 22 Then
                ' Version 22 adds the generic AC coupling selection at column 79.
                subUpdateGenericAcCouplingSetting(.cbGenericAcCoupling, ArrayOfAppTypeParameterValues(0, 79), HighLightChanges) 'ArrayPosition used in change to universal parameter numbering (previously ArrayOfAppTypeParameterValues(0,77)
            Else
                .DoChangeHighLighting(.cbGenericAcCoupling, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 23 Then
                ' Version 23 adds the parallel connect mode at column 80.
                subUpdateParallelSetting(.cbParallelConnectMode, ArrayOfAppTypeParameterValues(0, 80), HighLightChanges) 'ArrayPosition used in change to universal parameter numbering (previously ArrayOfAppTypeParameterValues(0,78)
            Else
                .DoChangeHighLighting(.cbParallelConnectMode, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 26 Then
                ' Version 26 adds the disable source pre-trip flag at column 82.
                subUpdateLogicalSetting(.cbDisableSourcePreTrip, ArrayOfAppTypeParameterValues(0, 82), HighLightChanges)
            Else
                .DoChangeHighLighting(.cbDisableSourcePreTrip, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 27 Then
                ' Version 27 fills columns 83 to 88. As with the other numeric-plus-combo
                ' settings, each power factor helper takes both a numeric control and a combo box
                ' fed from one stored value.
                subUpdateNumericalSetting(.nudKacoExportPreTripTime, ArrayOfAppTypeParameterValues(0, 88), HighLightChanges)
                subUpdateInputPowerSetting(.nudKacoExportPreTripPowerLimit, .cbKacoExportPreTripPowerLimitUnits, ArrayOfAppTypeParameterValues(0, 87), HighLightChanges)
                subUpdatePowerFactorSetting(.nudSupportPowerFactor, ArrayOfAppTypeParameterValues(0, 83), .cbSupportPowerFactor, HighLightChanges)
                subUpdatePowerFactorSetting(.nudChargePowerFactor, ArrayOfAppTypeParameterValues(0, 84), .cbChargePowerFactor, HighLightChanges)
                ' Values stored in scaled units go through the DeciUnits helper, which receives
                ' the raw stored word rather than a converted number.
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSourceRmsVoltage10MinDisconnectTrip, ArrayOfAppTypeParameterValues(0, 85), HighLightChanges)
                ' The power factor correction mode is at column 86, read after the power factor
                ' and RMS-voltage values at 83 to 85.
                subUpdatePowerFactorModeSetting(.cbPowerFactorCorrectionMode, ArrayOfAppTypeParameterValues(0, 86), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudKacoExportPreTripTime, False)
                .DoChangeHighLighting(.nudKacoExportPreTripPowerLimit, False)
                .DoChangeHighLighting(.nudSupportPowerFactor, False)
                .DoChangeHighLighting(.nudChargePowerFactor, False)
                .DoChangeHighLighting(.nudSourceRmsVoltage10MinDisconnectTrip, False)
                .DoChangeHighLighting(.cbPowerFactorCorrectionMode, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 28 Then
                ' Version 28 adds only the frequency ramp limit at column 89. The neighbouring
                ' ramp rate at column 90 is not loaded until version 38.
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudAcCoupledFrequencyRampLimit, ArrayOfAppTypeParameterValues(0, 89), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudAcCoupledFrequencyRampLimit, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 29 Then
                ' Version 29 fills columns 91 to 93. The inverter lockout input's edge goes
                ' through the level-selection helper, unlike the other input edges, which use the
                ' edge-selection helper.
                subUpdateOutputSelectionSetting(.cbAcCoupledAlarmOutput, ArrayOfAppTypeParameterValues(0, 91), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbInverterLockoutInput, ArrayOfAppTypeParameterValues(0, 92), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbInverterLockoutInputEdge, ArrayOfAppTypeParameterValues(0, 93), HighLightChanges)
            Else
                .DoChangeHighLighting(.cbAcCoupledAlarmOutput, False)
                .DoChangeHighLighting(.cbInverterLockoutInput, False)
                .DoChangeHighLighting(.cbInverterLockoutInputEdge, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 30 Then
                ' Version 30 fills columns 94 to 98. The export ramp time uses the
                ' QuinquadeciUnits helper; the other scaled values in this block use the DeciUnits
                ' one.
                subUpdateNumericalSetting(.nudResyncDelay, ArrayOfAppTypeParameterValues(0, 94), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVacBatteryCharging0Percent, ArrayOfAppTypeParameterValues(0, 95), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVacBatteryCharging100Percent, ArrayOfAppTypeParameterValues(0, 96), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInQuinquadeciUnits(.nudExportRampTime, ArrayOfAppTypeParameterValues(0, 97), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudExportHighFrequencyRampEnd, ArrayOfAppTypeParameterValues(0, 98), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudResyncDelay, False)
                .DoChangeHighLighting(.nudVacBatteryCharging0Percent, False)
                .DoChangeHighLighting(.nudVacBatteryCharging100Percent, False)
                .DoChangeHighLighting(.nudExportRampTime, False)
                .DoChangeHighLighting(.nudExportHighFrequencyRampEnd, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 36 Then
                ' Version 36 adds the export/import direction for the pre-trip setting at column
                ' 99.
                subUpdateExportImportSetting(.cbKacoExportPreTripDirection, ArrayOfAppTypeParameterValues(0, 99), HighLightChanges)
            Else
                .DoChangeHighLighting(.cbKacoExportPreTripDirection, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 38 Then
                ' Column 90 is loaded only from version 38, although column 89 next to it has been
                ' loaded since version 28.
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudAcCoupledFrequencyRampRate, ArrayOfAppTypeParameterValues(0, 90), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudAcCoupledFrequencyRampRate, False)
            End If
            'Following line is to prevent multiphase settings being updated by Grid Point single phase files, as the Grid Point single phase doesn't expose these settings.
            'PLEASE ENSURE THE L1 CHECK HERE IS UPDATED IF ANOTHER DEVICE HAS SINGLE PHASE FRONT END WITH INDIVIDUALLY CONFIGURABLE BACK END PHASES.
            If InverterConfigurationSettingsVersionNumber >= 38 And (MultiPhase_L2InUse Or (ArraySource <> enConfigSource.Inverter)) Then
                ' The L2 phase row is loaded when the version is at least 38 and either
                ' MultiPhase_L2InUse is set or the array did not come from the inverter. For
                ' example, a configuration-file load at version 38 with L2 not in use still fills
                ' these controls, while a read from the inverter in the same state only
                ' unhighlights them. Row 1 reuses the same columns as row 0: 66, 72, 22, 91, 9 and
                ' 10.
                subUpdatePortSetting(.cbKacoPort_L2, ArrayOfAppTypeParameterValues(1, 66), HighLightChanges, InverterConfigurationSettingsVersionNumber)      'KacoPort recoded to TxRxPort with version 17.
                subUpdateNumericalSetting(.nudNumberOfKacosConnected_L2, ArrayOfAppTypeParameterValues(1, 72), HighLightChanges)  'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,71)
                subUpdateOutputSelectionSetting(.cbBackupSelectOutput_L2, ArrayOfAppTypeParameterValues(1, 22), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,20)
                subUpdateOutputSelectionSetting(.cbAcCoupledAlarmOutput_L2, ArrayOfAppTypeParameterValues(1, 91), HighLightChanges)
                subUpdateShuntNameSetting(.cbShunt1Name_L2, ArrayOfAppTypeParameterValues(1, 9), HighLightChanges)
                subUpdateShuntNameSetting(.cbShunt2Name_L2, ArrayOfAppTypeParameterValues(1, 10), HighLightChanges)
            Else
                ' When the L2 row is skipped, the L2 controls keep their current values and only
                ' lose highlighting.
                .DoChangeHighLighting(.cbKacoPort_L2, False)
                .DoChangeHighLighting(.nudNumberOfKacosConnected_L2, False)
                .DoChangeHighLighting(.cbBackupSelectOutput_L2, False)
                .DoChangeHighLighting(.cbAcCoupledAlarmOutput_L2, False)
                .DoChangeHighLighting(.cbShunt1Name_L2, False)
                .DoChangeHighLighting(.cbShunt2Name_L2, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 38 And (MultiPhase_L3InUse Or (ArraySource <> enConfigSource.Inverter)) Then
                ' The L3 row is index 2 and follows the same rule, using MultiPhase_L3InUse.
                subUpdatePortSetting(.cbKacoPort_L3, ArrayOfAppTypeParameterValues(2, 66), HighLightChanges, InverterConfigurationSettingsVersionNumber)      'KacoPort recoded to TxRxPort with version 17.
                subUpdateNumericalSetting(.nudNumberOfKacosConnected_L3, ArrayOfAppTypeParameterValues(2, 72), HighLightChanges)  'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,71)
                subUpdateOutputSelectionSetting(.cbBackupSelectOutput_L3, ArrayOfAppTypeParameterValues(2, 22), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,20)
                subUpdateOutputSelectionSetting(.cbAcCoupledAlarmOutput_L3, ArrayOfAppTypeParameterValues(2, 91), HighLightChanges)
                subUpdateShuntNameSetting(.cbShunt1Name_L3, ArrayOfAppTypeParameterValues(2, 9), HighLightChanges)
                subUpdateShuntNameSetting(.cbShunt2Name_L3, ArrayOfAppTypeParameterValues(2, 10), HighLightChanges)
            Else
                ' Skipped L3 controls keep their values and lose highlighting.
                .DoChangeHighLighting(.cbKacoPort_L3, False)
                .DoChangeHighLighting(.nudNumberOfKacosConnected_L3, False)
                .DoChangeHighLighting(.cbBackupSelectOutput_L3, False)
                .DoChangeHighLighting(.cbAcCoupledAlarmOutput_L3, False)
                .DoChangeHighLighting(.cbShunt1Name_L3, False)
                .DoChangeHighLighting(.cbShunt2Name_L3, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 38 And (MultiPhase_L4InUse Or (ArraySource <> enConfigSource.Inverter)) Then
                ' The L4 row is index 3 and follows the same rule, using MultiPhase_L4InUse. The
                ' array needs four rows whenever any phase row is read.
                subUpdatePortSetting(.cbKacoPort_L4, ArrayOfAppTypeParameterValues(3, 66), HighLightChanges, InverterConfigurationSettingsVersionNumber)      'KacoPort recoded to TxRxPort with version 17.
                subUpdateNumericalSetting(.nudNumberOfKacosConnected_L4, ArrayOfAppTypeParameterValues(3, 72), HighLightChanges)  'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,71)
                subUpdateOutputSelectionSetting(.cbBackupSelectOutput_L4, ArrayOfAppTypeParameterValues(3, 22), HighLightChanges) 'ArrayPosition used in change to universal output numbering (previously ArrayOfAppTypeParameterValues(0,20)
                subUpdateOutputSelectionSetting(.cbAcCoupledAlarmOutput_L4, ArrayOfAppTypeParameterValues(3, 91), HighLightChanges)
                subUpdateShuntNameSetting(.cbShunt1Name_L4, ArrayOfAppTypeParameterValues(3, 9), HighLightChanges)
                subUpdateShuntNameSetting(.cbShunt2Name_L4, ArrayOfAppTypeParameterValues(3, 10), HighLightChanges)
            Else
                ' Skipped L4 controls keep their values and lose highlighting.
                .DoChangeHighLighting(.cbKacoPort_L4, False)
                .DoChangeHighLighting(.nudNumberOfKacosConnected_L4, False)
                .DoChangeHighLighting(.cbBackupSelectOutput_L4, False)
                .DoChangeHighLighting(.cbAcCoupledAlarmOutput_L4, False)
                .DoChangeHighLighting(.cbShunt1Name_L4, False)
                .DoChangeHighLighting(.cbShunt2Name_L4, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 38 Then
                ' Version 38 also adds the MPPT model at column 100, through its own helper, and
                ' the MPPT number at column 101.
                UpdateMpptModelSetting(.cbMpptModel, ArrayOfAppTypeParameterValues(0, 100), HighLightChanges)
                subUpdateNumericalSetting(.nudMpptNumber, ArrayOfAppTypeParameterValues(0, 101), HighLightChanges)
            Else
                .DoChangeHighLighting(.cbMpptModel, False)
                .DoChangeHighLighting(.nudMpptNumber, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 39 Then
                ' Version 39 fills columns 102 to 119. Most of the voltage and VAR values are
                ' stored in scaled units and go through the DeciUnits helper.
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVoltWattVoltageStart, ArrayOfAppTypeParameterValues(0, 102), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVoltWattVoltageStop, ArrayOfAppTypeParameterValues(0, 103), HighLightChanges)
                ' The low-voltage pair is read in reverse of its neighbours: start comes from
                ' column 105 and stop from column 104, while the volt-watt and high-voltage pairs
                ' read start from the lower column.
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVoltVarLowVoltageStart, ArrayOfAppTypeParameterValues(0, 105), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVoltVarLowVoltageStop, ArrayOfAppTypeParameterValues(0, 104), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVoltVarHighVoltageStart, ArrayOfAppTypeParameterValues(0, 106), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudVoltVarHighVoltageStop, ArrayOfAppTypeParameterValues(0, 107), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudLeadingVarMax, ArrayOfAppTypeParameterValues(0, 108), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudLaggingVarMax, ArrayOfAppTypeParameterValues(0, 109), HighLightChanges)
                ' The cos power factor end value fills both a numeric control and a combo box from
                ' column 110.
                subUpdateCosPhiPowerFactorSetting(.nudCosPowerFactorEnd, ArrayOfAppTypeParameterValues(0, 110), .cbCosPowerFactorEnd, HighLightChanges)
                ' Column 111 is copied once and then unpacked by bit position. For example, a
                ' stored value of 5 (binary 101) has bits 0 and 2 set, which are the bits passed
                ' for cbVoltWattMode and cbCosMode.
                UserSettingsByte = ArrayOfAppTypeParameterValues(0, 111)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbVoltWattMode, UserSettingsByte, 0, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbVoltVarMode, UserSettingsByte, 1, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbCosMode, UserSettingsByte, 2, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbVoltageBalanceMode, UserSettingsByte, 3, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbGenerationManagementMode, UserSettingsByte, 4, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbDrmMode, UserSettingsByte, 5, HighLightChanges)
                ' Bit 6 goes through the DRM-source helper rather than the logical one, because
                ' this control is a source selection rather than an on/off flag.
                subUpdateDRMSourceSettingFromBitwiseSharedValue(.cbDrmSource, UserSettingsByte, 6, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbChargeReductionMode, UserSettingsByte, 7, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbExportReductionMode, UserSettingsByte, 8, HighLightChanges)
                subUpdateLogicalSettingFromBitwiseSharedValue(.cbVoltageReductionMode, UserSettingsByte, 9, HighLightChanges)
                ' The generation-management ramp values at columns 112 and 113 are plain numeric
                ' values, unlike the scaled values around them.
                subUpdateNumericalSetting(.nudGenerationManagementRampUp, ArrayOfAppTypeParameterValues(0, 112), HighLightChanges)
                subUpdateNumericalSetting(.nudGenerationManagementRampDown, ArrayOfAppTypeParameterValues(0, 113), HighLightChanges)
                ' The minimum state-of-charge value goes through the FitNud variant. It is the
                ' only setting in this routine loaded that way.
                subUpdateNumericalSettingAndFitNud(.nudGenerationManagementMinimumSoc, ArrayOfAppTypeParameterValues(0, 114), HighLightChanges)
                ' The maximum export power is the only value here that goes through the CentiUnits
                ' helper.
                subUpdateNumericalSettingWhichIsStoredInCentiUnits(.nudGenerationManagementMaximumExportPower, ArrayOfAppTypeParameterValues(0, 115), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudDrm3ReactivePower, ArrayOfAppTypeParameterValues(0, 116), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudDrm7ReactivePower, ArrayOfAppTypeParameterValues(0, 117), HighLightChanges)
                ' The constant VAR percentage fills both a numeric control and a combo box from
                ' column 118.
                subUpdateConstantVarSetting(.nudConstantVarPercent, ArrayOfAppTypeParameterValues(0, 118), .cbConstantVarPercent, HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudChargeLowFrequencyRampEnd, ArrayOfAppTypeParameterValues(0, 119), HighLightChanges)
            Else
                ' For configurations older than version 39, the volt-watt, volt-VAR, mode and
                ' generation-management controls are only unhighlighted and keep their current
                ' values.
                .DoChangeHighLighting(.nudVoltWattVoltageStart, False)
                .DoChangeHighLighting(.nudVoltWattVoltageStop, False)
                .DoChangeHighLighting(.nudVoltVarLowVoltageStart, False)
                .DoChangeHighLighting(.nudVoltVarLowVoltageStop, False)
                .DoChangeHighLighting(.nudVoltVarHighVoltageStart, False)
                .DoChangeHighLighting(.nudVoltVarHighVoltageStop, False)
                .DoChangeHighLighting(.nudLeadingVarMax, False)
                .DoChangeHighLighting(.nudLaggingVarMax, False)
                .DoChangeHighLighting(.cbVoltWattMode, False)
                .DoChangeHighLighting(.cbVoltVarMode, False)
                .DoChangeHighLighting(.cbCosMode, False)
                .DoChangeHighLighting(.cbVoltageBalanceMode, False)
                .DoChangeHighLighting(.cbGenerationManagementMode, False)
                .DoChangeHighLighting(.cbDrmMode, False)
                .DoChangeHighLighting(.cbDrmSource, False)
                .DoChangeHighLighting(.cbChargeReductionMode, False)
                .DoChangeHighLighting(.cbExportReductionMode, False)
                .DoChangeHighLighting(.cbVoltageReductionMode, False)
                .DoChangeHighLighting(.nudGenerationManagementRampUp, False)
                .DoChangeHighLighting(.nudGenerationManagementRampDown, False)
                .DoChangeHighLighting(.nudGenerationManagementMinimumSoc, False)
                .DoChangeHighLighting(.nudGenerationManagementMaximumExportPower, False)
                .DoChangeHighLighting(.nudDrm3ReactivePower, False)
                .DoChangeHighLighting(.nudDrm7ReactivePower, False)
                .DoChangeHighLighting(.nudConstantVarPercent, False)
                .DoChangeHighLighting(.nudChargeLowFrequencyRampEnd, False)
            End If
            ' With highlighting off, the stars are cleared from every tab after all controls have
            ' been updated. With highlighting on, the tab stars are left as the update helpers set
            ' them.
            If Not HighLightChanges Then
                subRemoveStarsFromAllTabs()
            End If
        End With
    End Sub
#End Region

#Region "Subroutines"
#End Region

#Region "Variables and Constants"
#End Region

End Module
