Partial Module mConfig

    ''' <summary>
    ''' Loads one full set of common settings into the main form's controls. Row 0 of the array
    ''' holds the main unit's values and feeds the unsuffixed controls. Rows 1, 2 and 3 feed the
    ''' _L2, _L3 and _L4 controls. The column is the setting's index, and each value is a UInt16 (0
    ''' to 65535). Columns up to 171 are read at every settings version. The
    ''' version-gated blocks read up to column 207, so from version 38 the array must have at least
    ''' 208 columns. It also needs four rows whenever any per-phase block runs, or the read is out
    ''' of range. InvModel is only used when ArraySource is Defaults. HighLightChanges goes to every
    ''' updater and also decides the tab clean-up at the end.
    ''' </summary>
    Public Sub subLoadArrayToSettings_Common(ByRef ArrayOfCommonValues(,) As UInt16, ByVal HighLightChanges As Boolean, ByVal InvModel As String, ByVal ArraySource As enConfigSource)
        Dim lclsMain As fclsMain
        lclsMain = fclsMain

        ' The SoC monitor is written here only for a non-zero value. A zero value is written
        ' instead at the check near the end, after everything else has loaded. The two conditions
        ' are exact complements, so the control is written exactly once per load. If either test
        ' is edited on its own, the control is written twice or not at all.
        If ArrayOfCommonValues(0, 6) <> 0 Then subUpdateLogicalSetting(lclsMain.cbSoCMonitor, ArrayOfCommonValues(0, 6), HighLightChanges)
        subUpdateAppTypeSetting(lclsMain.cbApplicationType, ArrayOfCommonValues(0, 0), HighLightChanges) 'App Type
        'the application type sets visibility of items or not - make sure that happens BEFORE the battery type is set
        lclsMain.AdjustBatteryTypeItemListForBatterylessMode()
        ' Batteryless mode is loaded only from settings version 25, and only when the factory
        ' batteryless state is not StateTrue. Otherwise the checkbox keeps its current value and
        ' highlighting, because unlike the later gated settings there is no Else branch here. It
        ' is loaded after the battery type list has been adjusted and before the battery type
        ' itself.
        If InverterConfigurationSettingsVersionNumber >= 25 AndAlso ActualSP_PROFactoryBatterylessEnabled <> TriBool.StateTrue Then subUpdateLogicalSetting(lclsMain.cbBatterylessMode, ArrayOfCommonValues(0, 201), HighLightChanges)
        ' Must come after the battery type list adjustment above. The stored value is applied to
        ' whichever item list that call left in place.
        subUpdateBatteryTypeSetting(lclsMain.cbBatteryType, ArrayOfCommonValues(0, 1), HighLightChanges) 'Battery Type
        subUpdateBeepControlSetting(lclsMain.cbBeeperControl, ArrayOfCommonValues(0, 2), HighLightChanges) 'Beeper Control
        subUpdateTimeSetting(lclsMain.dtpBeeperLockoutStartTime, ArrayOfCommonValues(0, 3), HighLightChanges) 'Beeper Lockout Start Time
        subUpdateTimeSetting(lclsMain.dtpBeeperLockoutStopTime, ArrayOfCommonValues(0, 4), HighLightChanges) 'Beeper Lockout Stop Time
        subUpdateNumericalSetting(lclsMain.nudACInputChargeAlert, ArrayOfCommonValues(0, 5), HighLightChanges) 'AC Input Charge Alert
        subUpdateGeneratorAvailableSetting(lclsMain.cbGeneratorAvailable, ArrayOfCommonValues(0, 8), HighLightChanges) 'Generator Available
        subUpdateLogicalSetting(lclsMain.cbGeneratorSchedule1, ArrayOfCommonValues(0, 9), HighLightChanges) 'Generator Schedule 1
        subUpdateScheduleSetting(lclsMain.cbGeneratorSchedule1Day, ArrayOfCommonValues(0, 10), HighLightChanges) 'Generator Schedule 1 Day
        subUpdateTimeSetting(lclsMain.dtpGeneratorSchedule1StartTime, ArrayOfCommonValues(0, 11), HighLightChanges) 'Generator Schedule 1 Start Time
        ' Generator schedule stop times carry a second control that can disable the stop time. The
        ' shutdown schedules further down have no such control and use the WithoutDisable variant.
        subUpdateStopTimeWithDisableSetting(lclsMain.dtpGeneratorSchedule1StopTime, lclsMain.cbGeneratorSchedule1StopTime, ArrayOfCommonValues(0, 12), HighLightChanges) 'Generator Schedule 1 Stop Time
        subUpdateLogicalSetting(lclsMain.cbGeneratorSchedule2, ArrayOfCommonValues(0, 13), HighLightChanges) 'Generator Schedule 2
        subUpdateScheduleSetting(lclsMain.cbGeneratorSchedule2Day, ArrayOfCommonValues(0, 14), HighLightChanges) 'Generator Schedule 2 Day
        subUpdateTimeSetting(lclsMain.dtpGeneratorSchedule2StartTime, ArrayOfCommonValues(0, 15), HighLightChanges) 'Generator Schedule 2 Start Time
        subUpdateStopTimeWithDisableSetting(lclsMain.dtpGeneratorSchedule2StopTime, lclsMain.cbGeneratorSchedule2StopTime, ArrayOfCommonValues(0, 16), HighLightChanges) 'Generator Schedule 2 Stop Time
        subUpdateLogicalSetting(lclsMain.cbGeneratorSchedule3, ArrayOfCommonValues(0, 17), HighLightChanges) 'Generator Schedule 3
        subUpdateScheduleSetting(lclsMain.cbGeneratorSchedule3Day, ArrayOfCommonValues(0, 18), HighLightChanges) 'Generator Schedule 3 Day
        subUpdateTimeSetting(lclsMain.dtpGeneratorSchedule3StartTime, ArrayOfCommonValues(0, 19), HighLightChanges) 'Generator Schedule 3 Start Time
        subUpdateStopTimeWithDisableSetting(lclsMain.dtpGeneratorSchedule3StopTime, lclsMain.cbGeneratorSchedule3StopTime, ArrayOfCommonValues(0, 20), HighLightChanges) 'Generator Schedule 3 Stop Time
        subUpdateLogicalSetting(lclsMain.cbGeneratorSchedule4, ArrayOfCommonValues(0, 21), HighLightChanges) 'Generator Schedule 4
        subUpdateScheduleSetting(lclsMain.cbGeneratorSchedule4Day, ArrayOfCommonValues(0, 22), HighLightChanges) 'Generator Schedule 4 Day
        subUpdateTimeSetting(lclsMain.dtpGeneratorSchedule4StartTime, ArrayOfCommonValues(0, 23), HighLightChanges) 'Generator Schedule 4 Start Time
        subUpdateStopTimeWithDisableSetting(lclsMain.dtpGeneratorSchedule4StopTime, lclsMain.cbGeneratorSchedule4StopTime, ArrayOfCommonValues(0, 24), HighLightChanges) 'Generator Schedule 4 Stop Time
        subUpdateLogicalSetting(lclsMain.cbShutdownTimeSchedule1, ArrayOfCommonValues(0, 25), HighLightChanges) 'Shutdown Time Schedule 1
        subUpdateScheduleSetting(lclsMain.cbShutdownTimeSchedule1Day, ArrayOfCommonValues(0, 26), HighLightChanges) 'Shutdown Time Schedule 1 Day
        subUpdateTimeSetting(lclsMain.dtpShutdownTimeSchedule1StartTime, ArrayOfCommonValues(0, 27), HighLightChanges) 'Shutdown Time Schedule 1 Start Time
        ' Shutdown schedule stop times have no disable control, unlike the generator schedules
        ' above. This uses the variant that takes only the time picker.
        subUpdateStopTimeWithoutDisableSetting(lclsMain.dtpShutdownTimeSchedule1StopTime, ArrayOfCommonValues(0, 28), HighLightChanges) 'Shutdown Time Schedule 1 Stop Time
        subUpdateLogicalSetting(lclsMain.cbShutdownTimeSchedule2, ArrayOfCommonValues(0, 29), HighLightChanges) 'Shutdown Time Schedule 2
        subUpdateScheduleSetting(lclsMain.cbShutdownTimeSchedule2Day, ArrayOfCommonValues(0, 30), HighLightChanges) 'Shutdown Time Schedule 2 Day
        subUpdateTimeSetting(lclsMain.dtpShutdownTimeSchedule2StartTime, ArrayOfCommonValues(0, 31), HighLightChanges) 'Shutdown Time Schedule 2 Start Time
        subUpdateStopTimeWithoutDisableSetting(lclsMain.dtpShutdownTimeSchedule2StopTime, ArrayOfCommonValues(0, 32), HighLightChanges) 'Shutdown Time Schedule 2 Stop Time
        subUpdateLogicalSetting(lclsMain.cbShutdownTimeSchedule3, ArrayOfCommonValues(0, 33), HighLightChanges) 'Shutdown Time Schedule 3
        subUpdateScheduleSetting(lclsMain.cbShutdownTimeSchedule3Day, ArrayOfCommonValues(0, 34), HighLightChanges) 'Shutdown Time Schedule 3 Day
        subUpdateTimeSetting(lclsMain.dtpShutdownTimeSchedule3StartTime, ArrayOfCommonValues(0, 35), HighLightChanges) 'Shutdown Time Schedule 3 Start Time
        subUpdateStopTimeWithoutDisableSetting(lclsMain.dtpShutdownTimeSchedule3StopTime, ArrayOfCommonValues(0, 36), HighLightChanges) 'Shutdown Time Schedule 3 Stop Time
        subUpdateLogicalSetting(lclsMain.cbShutdownTimeSchedule4, ArrayOfCommonValues(0, 37), HighLightChanges) 'Shutdown Time Schedule 4
        subUpdateScheduleSetting(lclsMain.cbShutdownTimeSchedule4Day, ArrayOfCommonValues(0, 38), HighLightChanges) 'Shutdown Time Schedule 4 Day
        subUpdateTimeSetting(lclsMain.dtpShutdownTimeSchedule4StartTime, ArrayOfCommonValues(0, 39), HighLightChanges) 'Shutdown Time Schedule 4 Start Time
        subUpdateStopTimeWithoutDisableSetting(lclsMain.dtpShutdownTimeSchedule4StopTime, ArrayOfCommonValues(0, 40), HighLightChanges) 'Shutdown Time Schedule 4 Stop Time
        subUpdateNumericalSetting(lclsMain.nudGeneratorMinimumRunTime, ArrayOfCommonValues(0, 41), HighLightChanges) 'Generator Minimum Run Time
        subUpdateLogicalSetting(lclsMain.cbSoCNightAssistPeriod, ArrayOfCommonValues(0, 42), HighLightChanges) 'SoC Night Assist Period
        subUpdateTimeSetting(lclsMain.dtpSoCNightAssistPeriodStartTime, ArrayOfCommonValues(0, 43), HighLightChanges) 'SoC Night Assist Period Start Time
        subUpdateTimeSetting(lclsMain.dtpSoCNightAssistPeriodStopTime, ArrayOfCommonValues(0, 44), HighLightChanges) 'SoC Night Assist Period Stop Time
        subUpdateNumericalSetting(lclsMain.nudSoCNightAssistPeriodStartSoC, ArrayOfCommonValues(0, 45), HighLightChanges) 'SoC Night Assist Period Start SoC
        subUpdateNumericalSetting(lclsMain.nudSoCNightAssistPeriodStopSoC, ArrayOfCommonValues(0, 46), HighLightChanges) 'SoC Night Assist Period Stop SoC
        subUpdateNumericalSetting(lclsMain.nudNormalPeriodStartSoC, ArrayOfCommonValues(0, 47), HighLightChanges) 'Normal Period StartSoC
        subUpdateNumericalSetting(lclsMain.nudNormalPeriodStopSoC, ArrayOfCommonValues(0, 48), HighLightChanges) 'Normal Period StopSoC
        subUpdateLogicalSetting(lclsMain.cbSoCRenewAssistPeriod, ArrayOfCommonValues(0, 49), HighLightChanges) 'SoC Renew Assist Period
        subUpdateTimeSetting(lclsMain.dtpSoCRenewAssistPeriodStartTime, ArrayOfCommonValues(0, 50), HighLightChanges) 'SoC Renew Assist Period Start Time
        subUpdateTimeSetting(lclsMain.dtpSoCRenewAssistPeriodStopTime, ArrayOfCommonValues(0, 51), HighLightChanges) 'SoC Renew Assist Period Stop Time
        subUpdateNumericalSetting(lclsMain.nudSoCRenewAssistPeriodStartSoC, ArrayOfCommonValues(0, 52), HighLightChanges) 'SoC Renew Assist Period Start SoC
        subUpdateNumericalSetting(lclsMain.nudSoCRenewAssistPeriodStopSoC, ArrayOfCommonValues(0, 53), HighLightChanges) 'SoC Renew Assist Period Stop SoC
        subUpdateDataLogIntervalSetting(lclsMain.cbDetailedDataLogInterval, ArrayOfCommonValues(0, 54), HighLightChanges) 'Data Log Interval
        ' The raw array value is passed unscaled, and the conversion to display units is left to
        ' the helper. Do not pre-scale values passed to the MiliUnits or DeciUnits helpers.
        subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(lclsMain.nud5MinuteAverageBatteryToStartGenerator, ArrayOfCommonValues(0, 55), HighLightChanges) 'Five Minute Average Battery To Start Generator
        subUpdateLogicalSetting(lclsMain.cbPort2DTRDCD, ArrayOfCommonValues(0, 56), HighLightChanges) 'Port 2 DTR/ DCD Polarity
        subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(lclsMain.nud15MinuteAverageBatteryToStartGenerator, ArrayOfCommonValues(0, 57), HighLightChanges) 'Fifteen Minute Average Battery To Start Generator
        subUpdateNumericalSetting(lclsMain.nudGeneratorMaxDaysExercise, ArrayOfCommonValues(0, 58), HighLightChanges) 'Generator Max Days Without Exercise
        subUpdateTimeSetting(lclsMain.dtpGeneratorStartTimeExercise, ArrayOfCommonValues(0, 59), HighLightChanges) 'Generator Start Time Exercise
        subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(lclsMain.nudGeneratorStartDelay, ArrayOfCommonValues(0, 60), HighLightChanges) 'Generator Start Delay
        subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(lclsMain.nudGeneratorStartTime, ArrayOfCommonValues(0, 61), HighLightChanges) 'Generator Start Time
        ' Default battery size, as the code computes it. Take the 40 degree kW rating times 5000
        ' over the nominal battery voltage, divide by 5, round, then multiply by 5. Example: 5 kW
        ' at 48 V gives 5 × 104.17 = 520.83, then 104.17, rounded to 104, giving 520. Math.Round
        ' defaults to round-half-to-even, so a quotient of exactly 102.5 becomes 102, not 103. The
        ' outer Math.Round receives an already whole number.
        If ArraySource = enConfigSource.Defaults Then
            'default battery size = rounded to nearest 5Ah of this = ( rated 40degsC power(KW) of model x rating factor x  5000ADC=maxADC / model nominal battery voltage ) / 5 hour discharge rate
            subUpdateNumericalSetting(lclsMain.nudBatterySize, Math.Round(Math.Round(GetInverters40DegPowerRatingInKW(InvModel) * (5000 / GetInvertersNominalBatteryVoltage(InvModel)) / 5, 0) * 5), HighLightChanges)
        Else
            subUpdateNumericalSetting(lclsMain.nudBatterySize, ArrayOfCommonValues(0, 63), HighLightChanges) 'Battery Size of 1st shunt /battery bank
        End If
        ' The external contactor/CT flag and the CT ratio are written here, ahead of the primary
        ' maximum input power. They are written again further down from the same columns 132 and
        ' 133, so a change to either column has to be made in both places.
        subUpdateLogicalSetting(lclsMain.cbExternalContactorCT, ArrayOfCommonValues(0, 132), HighLightChanges) 'External contactor/CT
        subUpdateCTRatioSetting(lclsMain.nudExternalCTRatio, ArrayOfCommonValues(0, 133), HighLightChanges) 'External CT ratio
        ' Default primary maximum input power is 100 times the model's 40 degree kW rating; for a
        ' 5 kW model that is 500. Stored or device-read sets take column 64 instead. The
        ' value/units split is left to subUpdateInputPowerSetting.
        If ArraySource = enConfigSource.Defaults Then
            'Primary Maximum Input Power = 100 x models power rating (kw)
            subUpdateInputPowerSetting(lclsMain.nudPrimaryMaxPower, lclsMain.cbPrimaryMaxPowerUnits, 100 * GetInverters40DegPowerRatingInKW(InvModel), HighLightChanges)
        Else
            subUpdateInputPowerSetting(lclsMain.nudPrimaryMaxPower, lclsMain.cbPrimaryMaxPowerUnits, ArrayOfCommonValues(0, 64), HighLightChanges) 'Primary Maximum Input Power
        End If
        subUpdateInputPowerSetting(lclsMain.nudAlternateMaxPower, lclsMain.cbAlternateMaxPowerUnits, ArrayOfCommonValues(0, 65), HighLightChanges) 'Alternate Maximum Input Power
        subUpdateNumericalSetting(lclsMain.nudInverterAcVolts, ArrayOfCommonValues(0, 66), HighLightChanges) 'Inverter AC Volts
        subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(lclsMain.nudEconoPulseRate, ArrayOfCommonValues(0, 67), HighLightChanges) 'Econo Pulse Rate
        subUpdateNumericalSetting(lclsMain.nudEconoThreshold, ArrayOfCommonValues(0, 68), HighLightChanges) 'Econo Throshold
        subUpdateLogicalSetting(lclsMain.cbPort1DTRDCD, ArrayOfCommonValues(0, 69), HighLightChanges) 'Port 1 DTR/ DCD Polarity
        subUpdateOutputSelectionSetting(lclsMain.cbGeneratorRunOutput, ArrayOfCommonValues(0, 70), HighLightChanges) 'Generator Run Output
        subUpdateOutputSelectionSetting(lclsMain.cbGeneratorStartOutput, ArrayOfCommonValues(0, 71), HighLightChanges) 'Generator Start Output
        subUpdateOutputSelectionSetting(lclsMain.cbAbsorbOutput, ArrayOfCommonValues(0, 72), HighLightChanges) 'Absorb Output
        subUpdateOutputSelectionSetting(lclsMain.cbFloatOutput, ArrayOfCommonValues(0, 73), HighLightChanges) 'Float Output
        subUpdateOutputSelectionSetting(lclsMain.cbTimedAssertOutput, ArrayOfCommonValues(0, 74), HighLightChanges) 'Timed Assert Output 
        subUpdateLogicalSetting(lclsMain.cbTimeSchedule1, ArrayOfCommonValues(0, 75), HighLightChanges) 'Time Schedule 1
        subUpdateScheduleSetting(lclsMain.cbTimeSchedule1Day, ArrayOfCommonValues(0, 76), HighLightChanges) 'Time Schedule 1 Day
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule1AssertTime, ArrayOfCommonValues(0, 77), HighLightChanges) 'Time Schedule 1 Assert Time
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule1DeassertTime, ArrayOfCommonValues(0, 78), HighLightChanges) 'Time Schedule 1 Deassert Time
        subUpdateLogicalSetting(lclsMain.cbTimeSchedule2, ArrayOfCommonValues(0, 79), HighLightChanges) 'Time Schedule 2
        subUpdateScheduleSetting(lclsMain.cbTimeSchedule2Day, ArrayOfCommonValues(0, 80), HighLightChanges) 'Time Schedule 2 Day
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule2AssertTime, ArrayOfCommonValues(0, 81), HighLightChanges) 'Time Schedule 2 Assert Time
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule2DeassertTime, ArrayOfCommonValues(0, 82), HighLightChanges) 'Time Schedule 2 Deassert Time
        subUpdateLogicalSetting(lclsMain.cbTimeSchedule3, ArrayOfCommonValues(0, 83), HighLightChanges) 'Time Schedule 3
        subUpdateScheduleSetting(lclsMain.cbTimeSchedule3Day, ArrayOfCommonValues(0, 84), HighLightChanges) 'Time Schedule 3 Day
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule3AssertTime, ArrayOfCommonValues(0, 85), HighLightChanges) 'Time Schedule 3 Assert Time
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule3DeassertTime, ArrayOfCommonValues(0, 86), HighLightChanges) 'Time Schedule 3 Deassert Time
        subUpdateLogicalSetting(lclsMain.cbTimeSchedule4, ArrayOfCommonValues(0, 87), HighLightChanges) 'Time Schedule 4
        subUpdateScheduleSetting(lclsMain.cbTimeSchedule4Day, ArrayOfCommonValues(0, 88), HighLightChanges) 'Time Schedule 4 Day
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule4AssertTime, ArrayOfCommonValues(0, 89), HighLightChanges) 'Time Schedule 4 Assert Time
        subUpdateTimeSetting(lclsMain.dtpTimeSchedule4DeassertTime, ArrayOfCommonValues(0, 90), HighLightChanges) 'Time Schedule 4 Deassert Time
        subUpdateOutputSelectionSetting(lclsMain.cbBatteryVoltageOutput, ArrayOfCommonValues(0, 91), HighLightChanges) 'Battery Voltage Output
        subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageAssertLevel, ArrayOfCommonValues(0, 92), HighLightChanges) 'Battery Voltage Assert Level 
        subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageDeassertLevel, ArrayOfCommonValues(0, 93), HighLightChanges) 'Battery Voltage Deassert Level
        subUpdateOutputSelectionSetting(lclsMain.cbSoCOutput, ArrayOfCommonValues(0, 94), HighLightChanges) 'SoC Output
        subUpdateNumericalSetting(lclsMain.nudSocAssertLevel, ArrayOfCommonValues(0, 95), HighLightChanges) 'SoC Assert Level
        subUpdateNumericalSetting(lclsMain.nudSocDeassertLevel, ArrayOfCommonValues(0, 96), HighLightChanges) 'SoC Deassert Level
        subUpdateOutputSelectionSetting(lclsMain.cbDigitalControlOutput, ArrayOfCommonValues(0, 97), HighLightChanges) 'Digital Control Output 
        subUpdateOutputSelectionSetting(lclsMain.cbAnalogControlOutput, ArrayOfCommonValues(0, 98), HighLightChanges) 'Analog Control Output 
        subUpdateAlarmTypeSetting(lclsMain.cbAlarmType, ArrayOfCommonValues(0, 99), HighLightChanges) 'Alarm Type 
        subUpdateOutputSelectionSetting(lclsMain.cbAlarmOutput, ArrayOfCommonValues(0, 100), HighLightChanges) 'Alarm Output 
        subUpdateNumericalSetting(lclsMain.nudAcLoadKwhCtrlAssertThreshold, ArrayOfCommonValues(0, 101), HighLightChanges) 'AC Load (kWh) Control Assert Threshold
        subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwhCtrlOutput, ArrayOfCommonValues(0, 102), HighLightChanges) 'AC Load (kWh) Control Output 
        ' As with the milli-unit helpers, the raw stored value goes in and the helper handles the
        ' deci-unit scaling.
        subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAcLoadKwCtrlAssertThreshold, ArrayOfCommonValues(0, 103), HighLightChanges) 'AC Load (kW) Control Assert Threshold
        subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwCtrlOutput, ArrayOfCommonValues(0, 104), HighLightChanges) 'AC Load (kW) Control Output 
        subUpdateDigitalInputSelectionSetting(lclsMain.cbFloatReturnInput, ArrayOfCommonValues(0, 105), HighLightChanges) 'Float Return Input
        subUpdateDigitalInputSelectionSetting(lclsMain.cbGeneratorFaultInput, ArrayOfCommonValues(0, 106), HighLightChanges) 'Generator Fault Input
        subUpdateDigitalInputSelectionSetting(lclsMain.cbGeneratorLowFuelInput, ArrayOfCommonValues(0, 107), HighLightChanges) 'Generator Low Fuel Input
        subUpdateDigitalInputSelectionSetting(lclsMain.cbGeneratorNoFuelInput, ArrayOfCommonValues(0, 108), HighLightChanges) 'Generator No Fuel Input
        subUpdateDigitalInputSelectionSetting(lclsMain.cbGeneratorAvailableInput, ArrayOfCommonValues(0, 109), HighLightChanges) 'Generator Available Input
        subUpdateControlStateSetting(lclsMain.cbDigitalControlState, ArrayOfCommonValues(0, 110), HighLightChanges) 'Digital Control State
        subUpdateDigitalInputSelectionSetting(lclsMain.cbDigitalControlInput, ArrayOfCommonValues(0, 111), HighLightChanges) 'Digital Control Input
        subUpdateDigitalInputSelectionSetting(lclsMain.cbAcInputPowerLevelInput, ArrayOfCommonValues(0, 112), HighLightChanges) 'AC Input Power Level Input
        subUpdateNumericalSetting(lclsMain.nudStatOfChargeShutdownSoC, ArrayOfCommonValues(0, 113), HighLightChanges) 'State Of Charge Shutdown SoC
        subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlAssertLevel, ArrayOfCommonValues(0, 114), HighLightChanges) 'Analog Control Assert Level
        subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlDeassertLevel, ArrayOfCommonValues(0, 115), HighLightChanges) 'Analog Control Deassert Level
        subUpdateAnalogueInputSelectionSetting(lclsMain.cbAnalogControlInput, ArrayOfCommonValues(0, 116), HighLightChanges) 'Analog Control Input 
        subUpdateNumericalSetting(lclsMain.nudMidPointRange, ArrayOfCommonValues(0, 117), HighLightChanges) 'MidPoint Range (V)
        subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxCurrent, ArrayOfCommonValues(0, 118), HighLightChanges) 'Scaling Shunt 1 Max Current (ADC)
        subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxVoltage, ArrayOfCommonValues(0, 119), HighLightChanges) 'Scaling Shunt 1 Max Voltage (VDC)
        subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxCurrent, ArrayOfCommonValues(0, 120), HighLightChanges) 'Scaling Shunt 2 Max Current (ADC)
        subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxVoltage, ArrayOfCommonValues(0, 121), HighLightChanges) 'Scaling Shunt 2 Max Voltage (VDC)
        subUpdateLogicalSetting(lclsMain.cbACInputLockout, ArrayOfCommonValues(0, 122), HighLightChanges) 'AC Input Lockout
        subUpdateTimeSetting(lclsMain.dtpACInputStartTime, ArrayOfCommonValues(0, 123), HighLightChanges) 'AC Input Start Time
        subUpdateTimeSetting(lclsMain.dtpACInputStopTime, ArrayOfCommonValues(0, 124), HighLightChanges) 'AC Input Stop Time
        ' The schedule 1 enable is read at every settings version. Its day (column 174) and start
        ' and stop times (columns 126 and 127) are loaded only from version 14, inside the gated
        ' block below.
        subUpdateLogicalSetting(lclsMain.cbInverterLockOutSchedule1, ArrayOfCommonValues(0, 125), HighLightChanges) 'Inverter LockOut Schedule 1
        subUpdateLogicalSetting(lclsMain.cbSystemFaultRecovery, ArrayOfCommonValues(0, 128), HighLightChanges) 'System Fault Recovery
        subUpdateFrequencySetting(lclsMain.cbNominalFrequency, ArrayOfCommonValues(0, 129), HighLightChanges) 'Nominal frequency (50/60Hz)
        subUpdateLogicalSetting(lclsMain.cbStateOfChargeShutdown, ArrayOfCommonValues(0, 130), HighLightChanges) 'State Of Charge Shutdown
        subUpdateNumericalSetting(lclsMain.nudAcLoadHoldOn, ArrayOfCommonValues(0, 131), HighLightChanges) 'AC Load Hold On 
        subUpdateLogicalSetting(lclsMain.cbExternalContactorCT, ArrayOfCommonValues(0, 132), HighLightChanges) 'External contactor/CT
        subUpdateCTRatioSetting(lclsMain.nudExternalCTRatio, ArrayOfCommonValues(0, 133), HighLightChanges) 'External CT ratio
        subUpdateBaudRateSetting(lclsMain.cbPort1Baudrate, ArrayOfCommonValues(0, 134), HighLightChanges) 'Port 1 Baudrate 
        subUpdateOutputSelectionSetting(lclsMain.cbHighBatteryAlert, ArrayOfCommonValues(0, 136), HighLightChanges)  'High battery alert
        subUpdateOutputSelectionSetting(lclsMain.cbRemoteAcInputContactor, ArrayOfCommonValues(0, 137), HighLightChanges) 'Remote AC input contactor
        subUpdateNumericalSetting(lclsMain.nudGeneratorCoolDown, ArrayOfCommonValues(0, 138), HighLightChanges) 'Generator cooldown
        subUpdateNumericalSetting(lclsMain.nudGeneratorWarmUp, ArrayOfCommonValues(0, 139), HighLightChanges) 'Generator warmup
        subUpdateBaudRateSetting(lclsMain.cbPort2Baudrate, ArrayOfCommonValues(0, 140), HighLightChanges) 'Port 2 Baudrate 
        subUpdateEdgeSelectionSetting(lclsMain.cbFloatReturnInputEdge, ArrayOfCommonValues(0, 141), HighLightChanges) 'Float return input edge
        subUpdateDigitalInputSelectionSetting(lclsMain.cbLowBattShdwnOverrride, ArrayOfCommonValues(0, 142), HighLightChanges) 'Low BattShdwn Overrride
        'NEW NEW NEW - SoC renew assist 'Preferred' period
        subUpdateLogicalSetting(lclsMain.cbSoCRenewPrefferedPeriod, ArrayOfCommonValues(0, 144), HighLightChanges) 'SoC Renew 'Preferred' Period
        subUpdateTimeSetting(lclsMain.dtpSoCRenewPrefferedPeriodStartTime, ArrayOfCommonValues(0, 145), HighLightChanges) 'SoC Renew 'Preferred' Period Start Time
        subUpdateTimeSetting(lclsMain.dtpSoCRenewPrefferedPeriodStopTime, ArrayOfCommonValues(0, 146), HighLightChanges) 'SoC Renew 'Preferred' Period Stop Time
        subUpdateNumericalSetting(lclsMain.nudSoCRenewPrefferedPeriodStartSoC, ArrayOfCommonValues(0, 147), HighLightChanges) 'SoC Renew 'Preferred' Period StartSoC
        subUpdateNumericalSetting(lclsMain.nudSoCRenewPrefferedPeriodStopSoC, ArrayOfCommonValues(0, 148), HighLightChanges) 'SoC Renew 'Preferred' Period StopSoC
        subUpdateLogicalSetting(lclsMain.cbLowSoCToStartGen, ArrayOfCommonValues(0, 149), HighLightChanges) 'Low SoC To Start Gen Period
        subUpdateNumericalSetting(lclsMain.nudLowSoCToStartGenStartSoC, ArrayOfCommonValues(0, 150), HighLightChanges) 'Low SoC To Start Gen Period StartSoC
        subUpdateNumericalSetting(lclsMain.nudLowSoCToStartGenStopSoC, ArrayOfCommonValues(0, 151), HighLightChanges) 'Low SoC To Start Gen Period StopSoC
        subUpdateLogicalSetting(lclsMain.cbGenLockOut, ArrayOfCommonValues(0, 152), HighLightChanges) 'Generator LockOut
        subUpdateTimeSetting(lclsMain.dtpGenLockOutStartTime, ArrayOfCommonValues(0, 153), HighLightChanges) 'Generator LockOut Start Time
        subUpdateTimeSetting(lclsMain.dtpGenLockOutStopTime, ArrayOfCommonValues(0, 154), HighLightChanges) 'Generator LockOut Stop Time
        ' One date control takes two columns, 155 and 156, as separate day and month values.
        ' Column 157 is not read by this routine.
        subUpdateDayMonthSetting(lclsMain.dtpYearToDateRollOverDate, ArrayOfCommonValues(0, 155), ArrayOfCommonValues(0, 156), HighLightChanges) 'Year To Date Roll Over Date
        subUpdateNumericalSetting(lclsMain.nudMaxPeakACVoltage, ArrayOfCommonValues(0, 158), HighLightChanges) 'Max Peak AC Voltage 
        subUpdateLogicalSetting(lclsMain.cbOveridePartialSoCStop, ArrayOfCommonValues(0, 159), HighLightChanges) 'Override Partial State of Charge Stop 
        ' Must stay the exact complement of the non-zero check at the top of the routine. This is
        ' the only place a zero SoC monitor value reaches the control, and it runs after all the
        ' preceding settings.
        If ArrayOfCommonValues(0, 6) = 0 Then subUpdateLogicalSetting(lclsMain.cbSoCMonitor, ArrayOfCommonValues(0, 6), HighLightChanges) 'SoC Monitor Logic is set to 99 power value will be read
        subUpdateEdgeSelectionSetting(lclsMain.cbGeneratorFaultInputEdge, ArrayOfCommonValues(0, 160), HighLightChanges) 'Generator Fault input edge
        subUpdateEdgeSelectionSetting(lclsMain.cbGeneratorLowFuelInputEdge, ArrayOfCommonValues(0, 161), HighLightChanges) 'Generator Low Fuel input edge
        subUpdateEdgeSelectionSetting(lclsMain.cbGeneratorNoFuelInputEdge, ArrayOfCommonValues(0, 162), HighLightChanges) 'Generator No Fuel input edge
        subUpdateEdgeSelectionSetting(lclsMain.cbGeneratorAvailableInputEdge, ArrayOfCommonValues(0, 163), HighLightChanges) 'Generator Available input edge
        subUpdateEdgeSelectionSetting(lclsMain.cbDigitalControlInputEdge, ArrayOfCommonValues(0, 164), HighLightChanges) 'Digital Control input edge
        subUpdateEdgeSelectionSetting(lclsMain.cbAcInputPowerLevelInputEdge, ArrayOfCommonValues(0, 165), HighLightChanges) 'AC Input Power Level input edge
        subUpdateEdgeSelectionSetting(lclsMain.cbLowBattShdwnOverrrideEdge, ArrayOfCommonValues(0, 166), HighLightChanges) 'Low Batt Shutdown Override input edge
        subUpdateNumericalSetting(lclsMain.nudGeneratorWaitExternalACTime, ArrayOfCommonValues(0, 167), HighLightChanges) 'NEW 12.04.0
        subUpdateDigitalInputSelectionSetting(lclsMain.cbGeneratorRemoteStart, ArrayOfCommonValues(0, 168), HighLightChanges) 'Generator Remote Start input
        subUpdateEdgeSelectionSetting(lclsMain.cbGeneratorRemoteStartEdge, ArrayOfCommonValues(0, 169), HighLightChanges) 'Generator Remote Start edge
        subUpdateLogicalSetting(lclsMain.cb5MinAveBatteryPowerToStartGen, ArrayOfCommonValues(0, 170), HighLightChanges) 'Five Minute Average Battery Power To Start Generator
        subUpdateLogicalSetting(lclsMain.cb15MinAveBatteryPowerToStartGen, ArrayOfCommonValues(0, 171), HighLightChanges) 'Fifteen Minute Average Battery Power To Start Generator
        ' Sits between the settings loaded at every version and the version-gated blocks. Moving
        ' it changes which values are already on the controls when it enables or disables options.
        InhibitNewFunctionsInCommonArea() 'enable/disable options based on inverter behaviour
        ' Each version-gated block from here on follows one pattern. At or above the version where
        ' the settings first appear, their values are loaded. Below it, the Else branch only
        ' switches change highlighting off for the same controls and never writes a value. Those
        ' controls keep whatever they held before this load. When adding a gated setting, add its
        ' control to both branches.
        If InverterConfigurationSettingsVersionNumber >= 14 Then
            subUpdateDigitalInputSelectionSetting(lclsMain.cbInitialInput, ArrayOfCommonValues(0, 189), HighLightChanges) 'Initial Input
            subUpdateDigitalInputSelectionSetting(lclsMain.cbBulkInput, ArrayOfCommonValues(0, 191), HighLightChanges) 'Bulk Input
            subUpdateDigitalInputSelectionSetting(lclsMain.cbAbsorbInput, ArrayOfCommonValues(0, 193), HighLightChanges) 'Absorb Input
            subUpdateDigitalInputSelectionSetting(lclsMain.cbEqualiseInput, ArrayOfCommonValues(0, 195), HighLightChanges) 'Equalise Input
            subUpdateEdgeSelectionSetting(lclsMain.cbInitialInputEdge, ArrayOfCommonValues(0, 190), HighLightChanges) 'Initial Input Edge 
            subUpdateEdgeSelectionSetting(lclsMain.cbBulkInputEdge, ArrayOfCommonValues(0, 192), HighLightChanges) 'Bulk Input Edge 
            subUpdateEdgeSelectionSetting(lclsMain.cbAbsorbInputEdge, ArrayOfCommonValues(0, 194), HighLightChanges) 'Absorb Input Edge 
            subUpdateEdgeSelectionSetting(lclsMain.cbEqualiseInputEdge, ArrayOfCommonValues(0, 196), HighLightChanges) 'Equalise Input Edge 
            subUpdateOutputSelectionSetting(lclsMain.cbInitialOutput, ArrayOfCommonValues(0, 187), HighLightChanges) 'Initial Output 
            subUpdateOutputSelectionSetting(lclsMain.cbBulkOutput, ArrayOfCommonValues(0, 188), HighLightChanges) 'Bulk Output
            subUpdateOutputSelectionSetting(lclsMain.cbEqualiseOutput, ArrayOfCommonValues(0, 173), HighLightChanges) 'Equalise Output
            ' Schedule 1's day comes from column 174, but its start and stop times come from the
            ' much earlier columns 126 and 127. The other three schedules use consecutive columns
            ' from 175 to 186.
            subUpdateScheduleSetting(lclsMain.cbInverterLockOutSchedule1Day, ArrayOfCommonValues(0, 174), HighLightChanges) 'Inverter LockOut Schedule 1 Day
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule1StartTime, ArrayOfCommonValues(0, 126), HighLightChanges) 'Inverter LockOut Schedule 1Start Time
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule1StopTime, ArrayOfCommonValues(0, 127), HighLightChanges) 'Inverter LockOut Schedule 1Stop Time
            subUpdateLogicalSetting(lclsMain.cbInverterLockOutSchedule2, ArrayOfCommonValues(0, 175), HighLightChanges) 'Inverter LockOut Schedule 2
            subUpdateScheduleSetting(lclsMain.cbInverterLockOutSchedule2Day, ArrayOfCommonValues(0, 176), HighLightChanges) 'Inverter LockOut Schedule 2 Day
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule2StartTime, ArrayOfCommonValues(0, 177), HighLightChanges) 'Inverter LockOut Schedule 2Start Time
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule2StopTime, ArrayOfCommonValues(0, 178), HighLightChanges) 'Inverter LockOut Schedule 2Stop Time
            subUpdateLogicalSetting(lclsMain.cbInverterLockOutSchedule3, ArrayOfCommonValues(0, 179), HighLightChanges) 'Inverter LockOut Schedule 3
            subUpdateScheduleSetting(lclsMain.cbInverterLockOutSchedule3Day, ArrayOfCommonValues(0, 180), HighLightChanges) 'Inverter LockOut Schedule 3 Day
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule3StartTime, ArrayOfCommonValues(0, 181), HighLightChanges) 'Inverter LockOut Schedule 3Start Time
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule3StopTime, ArrayOfCommonValues(0, 182), HighLightChanges) 'Inverter LockOut Schedule 3Stop Time
            subUpdateLogicalSetting(lclsMain.cbInverterLockOutSchedule4, ArrayOfCommonValues(0, 183), HighLightChanges) 'Inverter LockOut Schedule 4
            subUpdateScheduleSetting(lclsMain.cbInverterLockOutSchedule4Day, ArrayOfCommonValues(0, 184), HighLightChanges) 'Inverter LockOut Schedule 4 Day
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule4StartTime, ArrayOfCommonValues(0, 185), HighLightChanges) 'Inverter LockOut Schedule 4Start Time
            subUpdateTimeSetting(lclsMain.dtpInverterLockoutSchedule4StopTime, ArrayOfCommonValues(0, 186), HighLightChanges) 'Inverter LockOut Schedule 4Stop Time
        Else
            ' Mirrors the controls written in the version 14 branch above.
            ' cbInverterLockOutSchedule1 is not listed because its enable flag is loaded at every
            ' version further up; only its day and times are version-gated.
            lclsMain.DoChangeHighLighting(lclsMain.cbInitialInput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBulkInput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAbsorbInput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbEqualiseInput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInitialInputEdge, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBulkInputEdge, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAbsorbInputEdge, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbEqualiseInputEdge, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInitialOutput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBulkOutput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbEqualiseOutput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule1Day, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule1StartTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule1StopTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule2Day, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule2StartTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule2StopTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule3Day, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule3StartTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule3StopTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInverterLockOutSchedule4Day, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule4StartTime, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpInverterLockoutSchedule4StopTime, False)
        End If
        ' Column 197 is read only from version 15. Below that, the control keeps its value and
        ' only loses its highlighting.
        If InverterConfigurationSettingsVersionNumber >= 15 Then
            subUpdateNumericalSetting(lclsMain.nudPreSynchGeneratorWarmUp, ArrayOfCommonValues(0, 197), HighLightChanges) 'Pre-Synch Generator Warm Up
        Else
            lclsMain.DoChangeHighLighting(lclsMain.nudPreSynchGeneratorWarmUp, False)
        End If
        If InverterConfigurationSettingsVersionNumber >= 21 Then
            subUpdateDigitalInputSelectionSetting(lclsMain.cbChargerLockoutInput, ArrayOfCommonValues(0, 198), HighLightChanges) 'Charger LockOut Input 
            subUpdateEdgeSelectionSetting(lclsMain.cbChargerLockoutInputEdge, ArrayOfCommonValues(0, 199), HighLightChanges) 'Charger LockOut Input Edge
            ' Adds a fifth phase option only from version 21. The count check stops repeated loads
            ' from adding the same entry again. This and the Else branch both rely on items 0 to 3
            ' being the base entries and index 4 being this added one.
            If lclsMain.cbMultiplePhase.Items.Count < 5 Then lclsMain.cbMultiplePhase.Items.Add("Split Phase-Secondary")
        Else
            lclsMain.DoChangeHighLighting(lclsMain.cbChargerLockoutInput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbChargerLockoutInputEdge, False)
            ' Falls back to the first entry before item 4 is removed, so the combo is never left
            ' selecting an item that no longer exists. The selection reset must come before the
            ' RemoveAt on the next line.
            If lclsMain.cbMultiplePhase.SelectedIndex = 4 Then lclsMain.cbMultiplePhase.SelectedIndex = 0
            ' Removes the version-21 entry when an older settings version is loaded after a newer
            ' one. The count test makes this a no-op when the entry was never added.
            If lclsMain.cbMultiplePhase.Items.Count > 4 Then lclsMain.cbMultiplePhase.Items.RemoveAt(4)
        End If
        ' Column 200 for the main unit is read only from version 25. Its per-phase copies in rows
        ' 1 to 3 are read only from version 38.
        If InverterConfigurationSettingsVersionNumber >= 25 Then
            subUpdateLogicalSetting(lclsMain.cbKacoFallback, ArrayOfCommonValues(0, 200), HighLightChanges) 'Kaco Fallback
        Else
            lclsMain.DoChangeHighLighting(lclsMain.cbKacoFallback, False)
        End If
        If InverterConfigurationSettingsVersionNumber >= 26 Then
            ' Version 26 adds the islanding power limit. It uses the same value-and-units pair
            ' handling as the input power settings. The Else branch clears highlighting on the
            ' numeric box only, and the units combo is left untouched.
            subUpdateInputPowerSetting(lclsMain.nudIslandingPowerLimit, lclsMain.cbIslandingPowerLimitUnits, ArrayOfCommonValues(0, 202), HighLightChanges) 'Islanding Power Limit
        Else
            lclsMain.DoChangeHighLighting(lclsMain.nudIslandingPowerLimit, False)
        End If
        ' Column 203 is read only from version 27. The per-phase copies of this output also depend
        ' on version 38.
        If InverterConfigurationSettingsVersionNumber >= 27 Then
            subUpdateOutputSelectionSetting(lclsMain.cbAcSourceInToleranceOutput, ArrayOfCommonValues(0, 203), HighLightChanges) 'AC Source  In Tolerance Output
        Else
            lclsMain.DoChangeHighLighting(lclsMain.cbAcSourceInToleranceOutput, False)
        End If
        'ver 28.  I included the AC solar output option HERE, because the WHOLE output option list was defined wrongly in 27 - so no idea how many functions the list in 27 lists
        If InverterConfigurationSettingsVersionNumber >= 28 Then
            ' Column 204 is read only from version 28, per the note above. Its per-phase copies in
            ' rows 1 to 3 need version 38 as well.
            subUpdateOutputSelectionSetting(lclsMain.cbZeroPercentAcCoupledOutput, ArrayOfCommonValues(0, 204), HighLightChanges) 'Zero Percent AC Solar Output 
        Else
            lclsMain.DoChangeHighLighting(lclsMain.cbZeroPercentAcCoupledOutput, False)
        End If
        If InverterConfigurationSettingsVersionNumber >= 38 Then
            ' The structure value in column 205 feeds both this control and the phase-in-use
            ' calculation on the next line. Both must read the same column.
            subUpdateAdvancedMultiplePhaseStructureSetting(lclsMain.cbAdvancedMultiPhaseStructure, ArrayOfCommonValues(0, 205), HighLightChanges) 'Multiphase Structure
            ' Sets the MultiPhase_L2InUse, MultiPhase_L3InUse and MultiPhase_L4InUse flags from
            ' the structure value in column 205. The per-phase blocks further down test these
            ' flags, so this call must stay ahead of them. Below version 38 it is not called and
            ' the flags keep earlier values. That cannot leak into a load, because each per-phase
            ' block also requires version 38.
            Call UpdateWhichPhasesAreInUse(ArrayOfCommonValues(0, 205))
            subUpdateAdvancedMultiplePhasePhaseSetting(lclsMain.cbAdvancedMultiPhasePhase_L1, ArrayOfCommonValues(0, 206), HighLightChanges) 'Multiphase-Phase
            ' The Port 1 ACC input comes from column 135. It is read only from version 38, even
            ' though its neighbouring columns are read at every version.
            subUpdateAccPortSetting(lclsMain.cbPort1AccInput, ArrayOfCommonValues(0, 135), HighLightChanges) 'Port 1 ACC input
            ' Column 207 is the highest column this routine reads. A settings array for version 38
            ' or later must extend at least this far.
            subUpdateThreePhaseAcSourceBalancedSetting(lclsMain.cbAdvancedMultiPhaseThreePhaseACSourceBalanced, ArrayOfCommonValues(0, 207), HighLightChanges) 'Multiphase ThreePhase-AcSource-Balanced
        Else
            lclsMain.DoChangeHighLighting(lclsMain.cbAdvancedMultiPhaseStructure, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAdvancedMultiPhasePhase_L1, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort1AccInput, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAdvancedMultiPhaseThreePhaseACSourceBalanced, False)
        End If
        'NOTICE: DO NOT ADD ANY COMMON SETTINGS AFTER THIS LINE
        If InverterConfigurationSettingsVersionNumber >= 38 And (MultiPhase_L2InUse Or ArraySource <> enConfigSource.Inverter) Then
            ' Inside this block rows 1, 2 and 3 feed the _L2, _L3 and _L4 controls. On a read from
            ' the inverter, a phase is loaded only when UpdateWhichPhasesAreInUse has marked it in
            ' use. For defaults or any other source, all three extra phases are loaded regardless.
            ' The parentheses in the condition matter. In VB, And binds tighter than Or, so
            ' without them a non-inverter source would load the phase even below version 38. And
            ' and Or do not short-circuit here, but every operand is a plain flag or comparison.
            subUpdateAdvancedMultiplePhasePhaseSetting(lclsMain.cbAdvancedMultiPhasePhase_L2, ArrayOfCommonValues(1, 206), HighLightChanges) 'Multiphase-Phase
            subUpdateLogicalSetting(lclsMain.cbKacoFallback_L2, ArrayOfCommonValues(1, 200), HighLightChanges) 'Kaco Fallback
            subUpdateBaudRateSetting(lclsMain.cbPort2Baudrate_L2, ArrayOfCommonValues(1, 140), HighLightChanges) 'Port 2 Baudrate 
            subUpdateLogicalSetting(lclsMain.cbPort2DTRDCD_L2, ArrayOfCommonValues(1, 56), HighLightChanges) 'Port 2 DTR/ DCD Polarity
            subUpdateAnalogueInputSelectionSetting(lclsMain.cbAnalogControlInput_L2, ArrayOfCommonValues(1, 116), HighLightChanges) 'Analog Control Input 
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlAssertLevel_L2, ArrayOfCommonValues(1, 114), HighLightChanges) 'Analog Control Assert Level
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlDeassertLevel_L2, ArrayOfCommonValues(1, 115), HighLightChanges) 'Analog Control Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbAnalogControlOutput_L2, ArrayOfCommonValues(1, 98), HighLightChanges) 'Analog Control Output 
            subUpdateNumericalSetting(lclsMain.nudAcLoadKwhCtrlAssertThreshold_L2, ArrayOfCommonValues(1, 101), HighLightChanges) 'AC Load (kWh) Control Assert Threshold
            subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwhCtrlOutput_L2, ArrayOfCommonValues(1, 102), HighLightChanges) 'AC Load (kWh) Control Output 
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAcLoadKwCtrlAssertThreshold_L2, ArrayOfCommonValues(1, 103), HighLightChanges) 'AC Load (kW) Control Assert Threshold
            subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwCtrlOutput_L2, ArrayOfCommonValues(1, 104), HighLightChanges) 'AC Load (kW) Control Output 
            subUpdateOutputSelectionSetting(lclsMain.cbZeroPercentAcCoupledOutput_L2, ArrayOfCommonValues(1, 204), HighLightChanges) 'Zero Percent AC Solar Output 
            subUpdateOutputSelectionSetting(lclsMain.cbRemoteAcInputContactor_L2, ArrayOfCommonValues(1, 137), HighLightChanges) 'Remote AC input contactor
            subUpdateOutputSelectionSetting(lclsMain.cbAcSourceInToleranceOutput_L2, ArrayOfCommonValues(1, 203), HighLightChanges) 'AC Source  In Tolerance Output
            subUpdateOutputSelectionSetting(lclsMain.cbHighBatteryAlert_L2, ArrayOfCommonValues(1, 136), HighLightChanges) 'High battery alert
            subUpdateOutputSelectionSetting(lclsMain.cbBatteryVoltageOutput_L2, ArrayOfCommonValues(1, 91), HighLightChanges) 'Battery Voltage Output
            subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageAssertLevel_L2, ArrayOfCommonValues(1, 92), HighLightChanges) 'Battery Voltage Assert Level 
            subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageDeassertLevel_L2, ArrayOfCommonValues(1, 93), HighLightChanges) 'Battery Voltage Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbSoCOutput_L2, ArrayOfCommonValues(1, 94), HighLightChanges) 'SoC Output
            subUpdateNumericalSetting(lclsMain.nudSocAssertLevel_L2, ArrayOfCommonValues(1, 95), HighLightChanges) 'SoC Assert Level
            subUpdateNumericalSetting(lclsMain.nudSocDeassertLevel_L2, ArrayOfCommonValues(1, 96), HighLightChanges) 'SoC Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbInitialOutput_L2, ArrayOfCommonValues(1, 187), HighLightChanges) 'Initial Output 
            subUpdateOutputSelectionSetting(lclsMain.cbBulkOutput_L2, ArrayOfCommonValues(1, 188), HighLightChanges) 'Bulk Output
            subUpdateOutputSelectionSetting(lclsMain.cbAbsorbOutput_L2, ArrayOfCommonValues(1, 72), HighLightChanges) 'Absorb Output
            subUpdateOutputSelectionSetting(lclsMain.cbFloatOutput_L2, ArrayOfCommonValues(1, 73), HighLightChanges) 'Float Output
            subUpdateOutputSelectionSetting(lclsMain.cbEqualiseOutput_L2, ArrayOfCommonValues(1, 173), HighLightChanges) 'Equalise Output
            subUpdateOutputSelectionSetting(lclsMain.cbTimedAssertOutput_L2, ArrayOfCommonValues(1, 74), HighLightChanges) 'Timed Assert Output 
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule1_L2, ArrayOfCommonValues(1, 75), HighLightChanges) 'Time Schedule 1
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule1Day_L2, ArrayOfCommonValues(1, 76), HighLightChanges) 'Time Schedule 1 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule1AssertTime_L2, ArrayOfCommonValues(1, 77), HighLightChanges) 'Time Schedule 1 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule1DeassertTime_L2, ArrayOfCommonValues(1, 78), HighLightChanges) 'Time Schedule 1 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule2_L2, ArrayOfCommonValues(1, 79), HighLightChanges) 'Time Schedule 2
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule2Day_L2, ArrayOfCommonValues(1, 80), HighLightChanges) 'Time Schedule 2 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule2AssertTime_L2, ArrayOfCommonValues(1, 81), HighLightChanges) 'Time Schedule 2 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule2DeassertTime_L2, ArrayOfCommonValues(1, 82), HighLightChanges) 'Time Schedule 2 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule3_L2, ArrayOfCommonValues(1, 83), HighLightChanges) 'Time Schedule 3
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule3Day_L2, ArrayOfCommonValues(1, 84), HighLightChanges) 'Time Schedule 3 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule3AssertTime_L2, ArrayOfCommonValues(1, 85), HighLightChanges) 'Time Schedule 3 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule3DeassertTime_L2, ArrayOfCommonValues(1, 86), HighLightChanges) 'Time Schedule 3 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule4_L2, ArrayOfCommonValues(1, 87), HighLightChanges) 'Time Schedule 4
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule4Day_L2, ArrayOfCommonValues(1, 88), HighLightChanges) 'Time Schedule 4 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule4AssertTime_L2, ArrayOfCommonValues(1, 89), HighLightChanges) 'Time Schedule 4 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule4DeassertTime_L2, ArrayOfCommonValues(1, 90), HighLightChanges) 'Time Schedule 4 Deassert Time
            subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxCurrent_L2, ArrayOfCommonValues(1, 118), HighLightChanges) 'Scaling Shunt 1 Max Current (ADC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxVoltage_L2, ArrayOfCommonValues(1, 119), HighLightChanges) 'Scaling Shunt 1 Max Voltage (VDC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxCurrent_L2, ArrayOfCommonValues(1, 120), HighLightChanges) 'Scaling Shunt 2 Max Current (ADC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxVoltage_L2, ArrayOfCommonValues(1, 121), HighLightChanges) 'Scaling Shunt 2 Max Voltage (VDC)
        Else
            ' Reached when the version is below 38, or when L2 was not marked in use on a read
            ' from the inverter. Only the highlighting is cleared, and the _L2 controls keep the
            ' values they already held. The list must match the controls loaded in the block
            ' above.
            lclsMain.DoChangeHighLighting(lclsMain.cbAdvancedMultiPhasePhase_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbKacoFallback_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort2Baudrate_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort2DTRDCD_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAnalogControlInput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAnalogControlAssertLevel_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAnalogControlDeassertLevel_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAnalogControlOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAcLoadKwhCtrlAssertThreshold_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcLoadKwhCtrlOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAcLoadKwCtrlAssertThreshold_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcLoadKwCtrlOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbZeroPercentAcCoupledOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbRemoteAcInputContactor_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcSourceInToleranceOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbHighBatteryAlert_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBatteryVoltageOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudBatteryVoltageAssertLevel_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudBatteryVoltageDeassertLevel_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbSoCOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudSocAssertLevel_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudSocDeassertLevel_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInitialOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBulkOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAbsorbOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbFloatOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbEqualiseOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimedAssertOutput_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule1_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule1Day_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule1AssertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule1DeassertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule2_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule2Day_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule2AssertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule2DeassertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule3_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule3Day_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule3AssertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule3DeassertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule4_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule4Day_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule4AssertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule4DeassertTime_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt1MaxCurrent_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt1MaxVoltage_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt2MaxCurrent_L2, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt2MaxVoltage_L2, False)
        End If
        'NOTICE: DO NOT ADD ANY COMMON SETTINGS AFTER THIS LINE
        If InverterConfigurationSettingsVersionNumber >= 38 And (MultiPhase_L3InUse Or ArraySource <> enConfigSource.Inverter) Then
            subUpdateAdvancedMultiplePhasePhaseSetting(lclsMain.cbAdvancedMultiPhasePhase_L3, ArrayOfCommonValues(2, 206), HighLightChanges) 'Multiphase-Phase
            subUpdateLogicalSetting(lclsMain.cbKacoFallback_L3, ArrayOfCommonValues(2, 200), HighLightChanges) 'Kaco Fallback
            subUpdateBaudRateSetting(lclsMain.cbPort2Baudrate_L3, ArrayOfCommonValues(2, 140), HighLightChanges) 'Port 2 Baudrate 
            subUpdateLogicalSetting(lclsMain.cbPort2DTRDCD_L3, ArrayOfCommonValues(2, 56), HighLightChanges) 'Port 2 DTR/ DCD Polarity
            subUpdateAnalogueInputSelectionSetting(lclsMain.cbAnalogControlInput_L3, ArrayOfCommonValues(2, 116), HighLightChanges) 'Analog Control Input 
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlAssertLevel_L3, ArrayOfCommonValues(2, 114), HighLightChanges) 'Analog Control Assert Level
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlDeassertLevel_L3, ArrayOfCommonValues(2, 115), HighLightChanges) 'Analog Control Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbAnalogControlOutput_L3, ArrayOfCommonValues(2, 98), HighLightChanges) 'Analog Control Output 
            subUpdateNumericalSetting(lclsMain.nudAcLoadKwhCtrlAssertThreshold_L3, ArrayOfCommonValues(2, 101), HighLightChanges) 'AC Load (kWh) Control Assert Threshold
            subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwhCtrlOutput_L3, ArrayOfCommonValues(2, 102), HighLightChanges) 'AC Load (kWh) Control Output 
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAcLoadKwCtrlAssertThreshold_L3, ArrayOfCommonValues(2, 103), HighLightChanges) 'AC Load (kW) Control Assert Threshold
            subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwCtrlOutput_L3, ArrayOfCommonValues(2, 104), HighLightChanges) 'AC Load (kW) Control Output 
            subUpdateOutputSelectionSetting(lclsMain.cbZeroPercentAcCoupledOutput_L3, ArrayOfCommonValues(2, 204), HighLightChanges) 'Zero Percent AC Solar Output 
            subUpdateOutputSelectionSetting(lclsMain.cbRemoteAcInputContactor_L3, ArrayOfCommonValues(2, 137), HighLightChanges) 'Remote AC input contactor
            subUpdateOutputSelectionSetting(lclsMain.cbAcSourceInToleranceOutput_L3, ArrayOfCommonValues(2, 203), HighLightChanges) 'AC Source  In Tolerance Output
            subUpdateOutputSelectionSetting(lclsMain.cbHighBatteryAlert_L3, ArrayOfCommonValues(2, 136), HighLightChanges) 'High battery alert
            subUpdateOutputSelectionSetting(lclsMain.cbBatteryVoltageOutput_L3, ArrayOfCommonValues(2, 91), HighLightChanges) 'Battery Voltage Output
            subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageAssertLevel_L3, ArrayOfCommonValues(2, 92), HighLightChanges) 'Battery Voltage Assert Level 
            subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageDeassertLevel_L3, ArrayOfCommonValues(2, 93), HighLightChanges) 'Battery Voltage Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbSoCOutput_L3, ArrayOfCommonValues(2, 94), HighLightChanges) 'SoC Output
            subUpdateNumericalSetting(lclsMain.nudSocAssertLevel_L3, ArrayOfCommonValues(2, 95), HighLightChanges) 'SoC Assert Level
            subUpdateNumericalSetting(lclsMain.nudSocDeassertLevel_L3, ArrayOfCommonValues(2, 96), HighLightChanges) 'SoC Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbInitialOutput_L3, ArrayOfCommonValues(2, 187), HighLightChanges) 'Initial Output 
            subUpdateOutputSelectionSetting(lclsMain.cbBulkOutput_L3, ArrayOfCommonValues(2, 188), HighLightChanges) 'Bulk Output
            subUpdateOutputSelectionSetting(lclsMain.cbAbsorbOutput_L3, ArrayOfCommonValues(2, 72), HighLightChanges) 'Absorb Output
            subUpdateOutputSelectionSetting(lclsMain.cbFloatOutput_L3, ArrayOfCommonValues(2, 73), HighLightChanges) 'Float Output
            subUpdateOutputSelectionSetting(lclsMain.cbEqualiseOutput_L3, ArrayOfCommonValues(2, 173), HighLightChanges) 'Equalise Output
            subUpdateOutputSelectionSetting(lclsMain.cbTimedAssertOutput_L3, ArrayOfCommonValues(2, 74), HighLightChanges) 'Timed Assert Output 
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule1_L3, ArrayOfCommonValues(2, 75), HighLightChanges) 'Time Schedule 1
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule1Day_L3, ArrayOfCommonValues(2, 76), HighLightChanges) 'Time Schedule 1 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule1AssertTime_L3, ArrayOfCommonValues(2, 77), HighLightChanges) 'Time Schedule 1 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule1DeassertTime_L3, ArrayOfCommonValues(2, 78), HighLightChanges) 'Time Schedule 1 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule2_L3, ArrayOfCommonValues(2, 79), HighLightChanges) 'Time Schedule 2
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule2Day_L3, ArrayOfCommonValues(2, 80), HighLightChanges) 'Time Schedule 2 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule2AssertTime_L3, ArrayOfCommonValues(2, 81), HighLightChanges) 'Time Schedule 2 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule2DeassertTime_L3, ArrayOfCommonValues(2, 82), HighLightChanges) 'Time Schedule 2 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule3_L3, ArrayOfCommonValues(2, 83), HighLightChanges) 'Time Schedule 3
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule3Day_L3, ArrayOfCommonValues(2, 84), HighLightChanges) 'Time Schedule 3 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule3AssertTime_L3, ArrayOfCommonValues(2, 85), HighLightChanges) 'Time Schedule 3 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule3DeassertTime_L3, ArrayOfCommonValues(2, 86), HighLightChanges) 'Time Schedule 3 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule4_L3, ArrayOfCommonValues(2, 87), HighLightChanges) 'Time Schedule 4
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule4Day_L3, ArrayOfCommonValues(2, 88), HighLightChanges) 'Time Schedule 4 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule4AssertTime_L3, ArrayOfCommonValues(2, 89), HighLightChanges) 'Time Schedule 4 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule4DeassertTime_L3, ArrayOfCommonValues(2, 90), HighLightChanges) 'Time Schedule 4 Deassert Time
            subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxCurrent_L3, ArrayOfCommonValues(2, 118), HighLightChanges) 'Scaling Shunt 1 Max Current (ADC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxVoltage_L3, ArrayOfCommonValues(2, 119), HighLightChanges) 'Scaling Shunt 1 Max Voltage (VDC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxCurrent_L3, ArrayOfCommonValues(2, 120), HighLightChanges) 'Scaling Shunt 2 Max Current (ADC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxVoltage_L3, ArrayOfCommonValues(2, 121), HighLightChanges) 'Scaling Shunt 2 Max Voltage (VDC)
        Else
            ' Same rule as for L2. Reached below version 38, or when L3 is not in use on a read
            ' from the inverter. Only highlighting is cleared and no values are written.
            lclsMain.DoChangeHighLighting(lclsMain.cbAdvancedMultiPhasePhase_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbKacoFallback_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort2Baudrate_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort2DTRDCD_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAnalogControlInput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAnalogControlAssertLevel_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAnalogControlDeassertLevel_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAnalogControlOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAcLoadKwhCtrlAssertThreshold_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcLoadKwhCtrlOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAcLoadKwCtrlAssertThreshold_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcLoadKwCtrlOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbZeroPercentAcCoupledOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbRemoteAcInputContactor_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcSourceInToleranceOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbHighBatteryAlert_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBatteryVoltageOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudBatteryVoltageAssertLevel_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudBatteryVoltageDeassertLevel_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbSoCOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudSocAssertLevel_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudSocDeassertLevel_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInitialOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBulkOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAbsorbOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbFloatOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbEqualiseOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimedAssertOutput_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule1_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule1Day_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule1AssertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule1DeassertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule2_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule2Day_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule2AssertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule2DeassertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule3_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule3Day_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule3AssertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule3DeassertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule4_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule4Day_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule4AssertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule4DeassertTime_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt1MaxCurrent_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt1MaxVoltage_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt2MaxCurrent_L3, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt2MaxVoltage_L3, False)
        End If
        'NOTICE: DO NOT ADD ANY COMMON SETTINGS AFTER THIS LINE
        If InverterConfigurationSettingsVersionNumber >= 38 And (MultiPhase_L4InUse Or ArraySource <> enConfigSource.Inverter) Then
            subUpdateAdvancedMultiplePhasePhaseSetting(lclsMain.cbAdvancedMultiPhasePhase_L4, ArrayOfCommonValues(3, 206), HighLightChanges) 'Multiphase-Phase
            subUpdateLogicalSetting(lclsMain.cbKacoFallback_L4, ArrayOfCommonValues(3, 200), HighLightChanges) 'Kaco Fallback
            subUpdateBaudRateSetting(lclsMain.cbPort2Baudrate_L4, ArrayOfCommonValues(3, 140), HighLightChanges) 'Port 2 Baudrate 
            subUpdateLogicalSetting(lclsMain.cbPort2DTRDCD_L4, ArrayOfCommonValues(3, 56), HighLightChanges) 'Port 2 DTR/ DCD Polarity
            subUpdateAnalogueInputSelectionSetting(lclsMain.cbAnalogControlInput_L4, ArrayOfCommonValues(3, 116), HighLightChanges) 'Analog Control Input 
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlAssertLevel_L4, ArrayOfCommonValues(3, 114), HighLightChanges) 'Analog Control Assert Level
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAnalogControlDeassertLevel_L4, ArrayOfCommonValues(3, 115), HighLightChanges) 'Analog Control Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbAnalogControlOutput_L4, ArrayOfCommonValues(3, 98), HighLightChanges) 'Analog Control Output 
            subUpdateNumericalSetting(lclsMain.nudAcLoadKwhCtrlAssertThreshold_L4, ArrayOfCommonValues(3, 101), HighLightChanges) 'AC Load (kWh) Control Assert Threshold
            subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwhCtrlOutput_L4, ArrayOfCommonValues(3, 102), HighLightChanges) 'AC Load (kWh) Control Output 
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(lclsMain.nudAcLoadKwCtrlAssertThreshold_L4, ArrayOfCommonValues(3, 103), HighLightChanges) 'AC Load (kW) Control Assert Threshold
            subUpdateOutputSelectionSetting(lclsMain.cbAcLoadKwCtrlOutput_L4, ArrayOfCommonValues(3, 104), HighLightChanges) 'AC Load (kW) Control Output 
            subUpdateOutputSelectionSetting(lclsMain.cbZeroPercentAcCoupledOutput_L4, ArrayOfCommonValues(3, 204), HighLightChanges) 'Zero Percent AC Solar Output 
            subUpdateOutputSelectionSetting(lclsMain.cbRemoteAcInputContactor_L4, ArrayOfCommonValues(3, 137), HighLightChanges) 'Remote AC input contactor
            subUpdateOutputSelectionSetting(lclsMain.cbAcSourceInToleranceOutput_L4, ArrayOfCommonValues(3, 203), HighLightChanges) 'AC Source  In Tolerance Output
            subUpdateOutputSelectionSetting(lclsMain.cbHighBatteryAlert_L4, ArrayOfCommonValues(3, 136), HighLightChanges) 'High battery alert
            subUpdateOutputSelectionSetting(lclsMain.cbBatteryVoltageOutput_L4, ArrayOfCommonValues(3, 91), HighLightChanges) 'Battery Voltage Output
            subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageAssertLevel_L4, ArrayOfCommonValues(3, 92), HighLightChanges) 'Battery Voltage Assert Level 
            subUpdateDCVoltageSetting(lclsMain.nudBatteryVoltageDeassertLevel_L4, ArrayOfCommonValues(3, 93), HighLightChanges) 'Battery Voltage Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbSoCOutput_L4, ArrayOfCommonValues(3, 94), HighLightChanges) 'SoC Output
            subUpdateNumericalSetting(lclsMain.nudSocAssertLevel_L4, ArrayOfCommonValues(3, 95), HighLightChanges) 'SoC Assert Level
            subUpdateNumericalSetting(lclsMain.nudSocDeassertLevel_L4, ArrayOfCommonValues(3, 96), HighLightChanges) 'SoC Deassert Level
            subUpdateOutputSelectionSetting(lclsMain.cbInitialOutput_L4, ArrayOfCommonValues(3, 187), HighLightChanges) 'Initial Output 
            subUpdateOutputSelectionSetting(lclsMain.cbBulkOutput_L4, ArrayOfCommonValues(3, 188), HighLightChanges) 'Bulk Output
            subUpdateOutputSelectionSetting(lclsMain.cbAbsorbOutput_L4, ArrayOfCommonValues(3, 72), HighLightChanges) 'Absorb Output
            subUpdateOutputSelectionSetting(lclsMain.cbFloatOutput_L4, ArrayOfCommonValues(3, 73), HighLightChanges) 'Float Output
            subUpdateOutputSelectionSetting(lclsMain.cbEqualiseOutput_L4, ArrayOfCommonValues(3, 173), HighLightChanges) 'Equalise Output
            subUpdateOutputSelectionSetting(lclsMain.cbTimedAssertOutput_L4, ArrayOfCommonValues(3, 74), HighLightChanges) 'Timed Assert Output 
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule1_L4, ArrayOfCommonValues(3, 75), HighLightChanges) 'Time Schedule 1
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule1Day_L4, ArrayOfCommonValues(3, 76), HighLightChanges) 'Time Schedule 1 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule1AssertTime_L4, ArrayOfCommonValues(3, 77), HighLightChanges) 'Time Schedule 1 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule1DeassertTime_L4, ArrayOfCommonValues(3, 78), HighLightChanges) 'Time Schedule 1 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule2_L4, ArrayOfCommonValues(3, 79), HighLightChanges) 'Time Schedule 2
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule2Day_L4, ArrayOfCommonValues(3, 80), HighLightChanges) 'Time Schedule 2 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule2AssertTime_L4, ArrayOfCommonValues(3, 81), HighLightChanges) 'Time Schedule 2 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule2DeassertTime_L4, ArrayOfCommonValues(3, 82), HighLightChanges) 'Time Schedule 2 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule3_L4, ArrayOfCommonValues(3, 83), HighLightChanges) 'Time Schedule 3
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule3Day_L4, ArrayOfCommonValues(3, 84), HighLightChanges) 'Time Schedule 3 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule3AssertTime_L4, ArrayOfCommonValues(3, 85), HighLightChanges) 'Time Schedule 3 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule3DeassertTime_L4, ArrayOfCommonValues(3, 86), HighLightChanges) 'Time Schedule 3 Deassert Time
            subUpdateLogicalSetting(lclsMain.cbTimeSchedule4_L4, ArrayOfCommonValues(3, 87), HighLightChanges) 'Time Schedule 4
            subUpdateScheduleSetting(lclsMain.cbTimeSchedule4Day_L4, ArrayOfCommonValues(3, 88), HighLightChanges) 'Time Schedule 4 Day
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule4AssertTime_L4, ArrayOfCommonValues(3, 89), HighLightChanges) 'Time Schedule 4 Assert Time
            subUpdateTimeSetting(lclsMain.dtpTimeSchedule4DeassertTime_L4, ArrayOfCommonValues(3, 90), HighLightChanges) 'Time Schedule 4 Deassert Time
            subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxCurrent_L4, ArrayOfCommonValues(3, 118), HighLightChanges) 'Scaling Shunt 1 Max Current (ADC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt1MaxVoltage_L4, ArrayOfCommonValues(3, 119), HighLightChanges) 'Scaling Shunt 1 Max Voltage (VDC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxCurrent_L4, ArrayOfCommonValues(3, 120), HighLightChanges) 'Scaling Shunt 2 Max Current (ADC)
            subUpdateNumericalSetting(lclsMain.nudScalingShunt2MaxVoltage_L4, ArrayOfCommonValues(3, 121), HighLightChanges) 'Scaling Shunt 2 Max Voltage (VDC)
        Else
            ' Same rule as for L2 and L3. Reached below version 38, or when L4 is not in use on a
            ' read from the inverter. Only highlighting is cleared and no values are written.
            lclsMain.DoChangeHighLighting(lclsMain.cbAdvancedMultiPhasePhase_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbKacoFallback_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort2Baudrate_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbPort2DTRDCD_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAnalogControlInput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAnalogControlAssertLevel_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAnalogControlDeassertLevel_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAnalogControlOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAcLoadKwhCtrlAssertThreshold_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcLoadKwhCtrlOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudAcLoadKwCtrlAssertThreshold_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcLoadKwCtrlOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbZeroPercentAcCoupledOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbRemoteAcInputContactor_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAcSourceInToleranceOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbHighBatteryAlert_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBatteryVoltageOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudBatteryVoltageAssertLevel_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudBatteryVoltageDeassertLevel_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbSoCOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudSocAssertLevel_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudSocDeassertLevel_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbInitialOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbBulkOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbAbsorbOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbFloatOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbEqualiseOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimedAssertOutput_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule1_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule1Day_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule1AssertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule1DeassertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule2_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule2Day_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule2AssertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule2DeassertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule3_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule3Day_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule3AssertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule3DeassertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule4_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.cbTimeSchedule4Day_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule4AssertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.dtpTimeSchedule4DeassertTime_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt1MaxCurrent_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt1MaxVoltage_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt2MaxCurrent_L4, False)
            lclsMain.DoChangeHighLighting(lclsMain.nudScalingShunt2MaxVoltage_L4, False)
        End If
        ' Runs after every update above, so with highlighting off the tab markers are cleared once
        ' for the whole load. Any setting added after this line would not be covered. The NOTICE
        ' comments above keep new common settings ahead of the per-phase blocks for the same
        ' reason.
        If HighLightChanges = False Then subRemoveStarsFromAllTabs()
        ' Clears only this local reference. The form instance and its controls are unaffected.
        lclsMain = Nothing
    End Sub

End Module
