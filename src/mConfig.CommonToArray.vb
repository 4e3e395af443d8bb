' Collects the settings shown on the main form into a 4 by 224 table of UInt16 values, one row per
' phase, and returns that table to the caller. Row 0 is filled column by column from the form's
' controls through reader helpers for each control type. Row 1 is then seeded from row 0 and given
' fixed codes in twelve columns, and rows 2 and 3 are seeded from row 1. Last, 48 columns in each
' of rows 1 to 3 are read from that phase's own _L2, _L3 or _L4 controls. These steps must stay in
' this order, because each later step overwrites what the earlier ones wrote.
Option Strict On
Option Explicit On

Partial Module mConfig

    ''' <summary>
    ''' Builds a new table on every call and keeps no state of its own, so two calls give two
    ''' separate arrays. A column index is the position of one setting, and the same column means
    ''' the same setting in every row. Row r holds the values for the controls with suffix _L(r+1):
    ''' row 0 uses the unsuffixed controls (plus cbAdvancedMultiPhasePhase_L1), and row 3 uses the
    ''' _L4 controls.
    ''' </summary>
    Public Function fnLoadSettingsToArray_Common() As UInt16(,)
        ' Every read below goes through this one local reference, so all 4 rows are taken from the
        ' same form object.
        Dim fclsSelectedForm = fclsMain ' If I dont do this, the code seems to construct a new form?? And set all the values to blank!
        ' The bounds (3, 223) give 4 rows of 224 columns, 896 cells in all, each starting at 0.
        ' Columns 7, 62, 143, 157, 172 and 208 to 223 are never written in any row, so they are
        ' returned as 0. A new setting has to be written into one of these free columns, or the
        ' upper bound has to be raised.
        Dim u16arrValueArray(3, 223) As UInt16

        ' Runs before any control is read, so whatever it changes on the tabs is already in place
        ' when the values below are collected.
        subRemoveStarsFromAllTabs()
        ' Row 0 section. Option Strict On rejects implicit narrowing, so each helper assigned here
        ' without a cast must return a type that widens to UInt16. The CUShort and CType wrappers
        ' used for rows 1 to 3 further down therefore do not change the value stored. Statement
        ' order does not matter within this section: each line writes its own fixed column, and
        ' nothing in it reads the table back.
        u16arrValueArray(0, 0) = fnGetComboBoxValue(fclsSelectedForm.cbApplicationType)
        u16arrValueArray(0, 1) = fnGetComboBoxValue(fclsSelectedForm.cbBatteryType)
        u16arrValueArray(0, 2) = fnGetComboBoxValue(fclsSelectedForm.cbBeeperControl)
        ' Times of day all go through fnGetTimeValue. A start/stop pair therefore fills two
        ' adjacent columns, here 3 and 4, and its encoding is decided in that helper alone.
        u16arrValueArray(0, 3) = fnGetTimeValue(fclsSelectedForm.dtpBeeperLockoutStartTime)
        u16arrValueArray(0, 4) = fnGetTimeValue(fclsSelectedForm.dtpBeeperLockoutStopTime)
        u16arrValueArray(0, 5) = fnGetNumericalValue(fclsSelectedForm.nudACInputChargeAlert)
        u16arrValueArray(0, 6) = fnGetComboBoxValue(fclsSelectedForm.cbSoCMonitor)
        u16arrValueArray(0, 8) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorAvailable)
        u16arrValueArray(0, 9) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule1)
        u16arrValueArray(0, 10) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule1Day)
        u16arrValueArray(0, 11) = fnGetTimeValue(fclsSelectedForm.dtpGeneratorSchedule1StartTime)
        ' The generator schedule stop times (columns 12, 16, 20, 24) pass a companion combo box as
        ' well as the time picker, so the stored value depends on both controls. The shutdown
        ' schedule stop times below use the single-argument reader instead.
        u16arrValueArray(0, 12) = fnGetStopTimeWithDisableValue(fclsSelectedForm.dtpGeneratorSchedule1StopTime, fclsSelectedForm.cbGeneratorSchedule1StopTime)
        u16arrValueArray(0, 13) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule2)
        u16arrValueArray(0, 14) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule2Day)
        u16arrValueArray(0, 15) = fnGetTimeValue(fclsSelectedForm.dtpGeneratorSchedule2StartTime)
        u16arrValueArray(0, 16) = fnGetStopTimeWithDisableValue(fclsSelectedForm.dtpGeneratorSchedule2StopTime, fclsSelectedForm.cbGeneratorSchedule2StopTime)
        u16arrValueArray(0, 17) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule3)
        u16arrValueArray(0, 18) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule3Day)
        u16arrValueArray(0, 19) = fnGetTimeValue(fclsSelectedForm.dtpGeneratorSchedule3StartTime)
        u16arrValueArray(0, 20) = fnGetStopTimeWithDisableValue(fclsSelectedForm.dtpGeneratorSchedule3StopTime, fclsSelectedForm.cbGeneratorSchedule3StopTime)
        u16arrValueArray(0, 21) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule4)
        u16arrValueArray(0, 22) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorSchedule4Day)
        u16arrValueArray(0, 23) = fnGetTimeValue(fclsSelectedForm.dtpGeneratorSchedule4StartTime)
        u16arrValueArray(0, 24) = fnGetStopTimeWithDisableValue(fclsSelectedForm.dtpGeneratorSchedule4StopTime, fclsSelectedForm.cbGeneratorSchedule4StopTime)
        ' Shutdown schedules 1 to 4 use four columns each, from 25 to 40, in the order enable,
        ' day, start, stop. Schedule n therefore starts at column 25 + 4(n-1); for example,
        ' schedule 3 occupies columns 33 to 36.
        u16arrValueArray(0, 25) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule1)
        u16arrValueArray(0, 26) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule1Day)
        u16arrValueArray(0, 27) = fnGetTimeValue(fclsSelectedForm.dtpShutdownTimeSchedule1StartTime)
        ' The stop time is read from the picker alone, with no companion combo box, unlike the
        ' generator schedules above.
        u16arrValueArray(0, 28) = fnGetStopTimeWithOutDisableValue(fclsSelectedForm.dtpShutdownTimeSchedule1StopTime)
        u16arrValueArray(0, 29) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule2)
        u16arrValueArray(0, 30) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule2Day)
        u16arrValueArray(0, 31) = fnGetTimeValue(fclsSelectedForm.dtpShutdownTimeSchedule2StartTime)
        u16arrValueArray(0, 32) = fnGetStopTimeWithOutDisableValue(fclsSelectedForm.dtpShutdownTimeSchedule2StopTime)
        u16arrValueArray(0, 33) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule3)
        u16arrValueArray(0, 34) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule3Day)
        u16arrValueArray(0, 35) = fnGetTimeValue(fclsSelectedForm.dtpShutdownTimeSchedule3StartTime)
        u16arrValueArray(0, 36) = fnGetStopTimeWithOutDisableValue(fclsSelectedForm.dtpShutdownTimeSchedule3StopTime)
        u16arrValueArray(0, 37) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule4)
        u16arrValueArray(0, 38) = fnGetComboBoxValue(fclsSelectedForm.cbShutdownTimeSchedule4Day)
        u16arrValueArray(0, 39) = fnGetTimeValue(fclsSelectedForm.dtpShutdownTimeSchedule4StartTime)
        u16arrValueArray(0, 40) = fnGetStopTimeWithOutDisableValue(fclsSelectedForm.dtpShutdownTimeSchedule4StopTime)
        u16arrValueArray(0, 41) = fnGetNumericalValue(fclsSelectedForm.nudGeneratorMinimumRunTime)
        u16arrValueArray(0, 42) = fnGetComboBoxValue(fclsSelectedForm.cbSoCNightAssistPeriod)
        u16arrValueArray(0, 43) = fnGetTimeValue(fclsSelectedForm.dtpSoCNightAssistPeriodStartTime)
        u16arrValueArray(0, 44) = fnGetTimeValue(fclsSelectedForm.dtpSoCNightAssistPeriodStopTime)
        u16arrValueArray(0, 45) = fnGetNumericalValue(fclsSelectedForm.nudSoCNightAssistPeriodStartSoC)
        u16arrValueArray(0, 46) = fnGetNumericalValue(fclsSelectedForm.nudSoCNightAssistPeriodStopSoC)
        u16arrValueArray(0, 47) = fnGetNumericalValue(fclsSelectedForm.nudNormalPeriodStartSoC)
        u16arrValueArray(0, 48) = fnGetNumericalValue(fclsSelectedForm.nudNormalPeriodStopSoC)
        u16arrValueArray(0, 49) = fnGetComboBoxValue(fclsSelectedForm.cbSoCRenewAssistPeriod)
        u16arrValueArray(0, 50) = fnGetTimeValue(fclsSelectedForm.dtpSoCRenewAssistPeriodStartTime)
        u16arrValueArray(0, 51) = fnGetTimeValue(fclsSelectedForm.dtpSoCRenewAssistPeriodStopTime)
        u16arrValueArray(0, 52) = fnGetNumericalValue(fclsSelectedForm.nudSoCRenewAssistPeriodStartSoC)
        u16arrValueArray(0, 53) = fnGetNumericalValue(fclsSelectedForm.nudSoCRenewAssistPeriodStopSoC)
        ' The log interval has its own reader rather than fnGetComboBoxValue, even though its
        ' source is a combo box. A change to how this setting is coded belongs in that helper.
        u16arrValueArray(0, 54) = fnGetDetailedDataLogInterval(fclsSelectedForm.cbDetailedDataLogInterval)
        u16arrValueArray(0, 55) = fnGetNumericalValueInMiliUnits(fclsSelectedForm.nud5MinuteAverageBatteryToStartGenerator)
        ' Columns 55, 57, 60, 61 and 67 are read through fnGetNumericalValueInMiliUnits. Any
        ' scaling to the stored unit happens inside that helper and nowhere in this function.
        u16arrValueArray(0, 56) = fnGetComboBoxValue(fclsSelectedForm.cbPort2DTRDCD)
        u16arrValueArray(0, 57) = fnGetNumericalValueInMiliUnits(fclsSelectedForm.nud15MinuteAverageBatteryToStartGenerator)
        u16arrValueArray(0, 58) = fnGetNumericalValue(fclsSelectedForm.nudGeneratorMaxDaysExercise)
        u16arrValueArray(0, 59) = fnGetTimeValue(fclsSelectedForm.dtpGeneratorStartTimeExercise)
        u16arrValueArray(0, 60) = fnGetNumericalValueInMiliUnits(fclsSelectedForm.nudGeneratorStartDelay)
        u16arrValueArray(0, 61) = fnGetNumericalValueInMiliUnits(fclsSelectedForm.nudGeneratorStartTime)
        u16arrValueArray(0, 63) = fnGetNumericalValue(fclsSelectedForm.nudBatterySize)
        ' Columns 64 and 65 combine a numeric control with a units combo box and pass 0.1D as the
        ' third argument. Column 202 further down passes 0D, so the same helper is called with a
        ' different third argument for that setting.
        u16arrValueArray(0, 64) = fnGetInputPowerSettingValue(fclsSelectedForm.nudPrimaryMaxPower, fclsSelectedForm.cbPrimaryMaxPowerUnits, 0.1D)
        u16arrValueArray(0, 65) = fnGetInputPowerSettingValue(fclsSelectedForm.nudAlternateMaxPower, fclsSelectedForm.cbAlternateMaxPowerUnits, 0.1D)
        u16arrValueArray(0, 66) = fnGetNumericalValue(fclsSelectedForm.nudInverterAcVolts)
        u16arrValueArray(0, 67) = fnGetNumericalValueInMiliUnits(fclsSelectedForm.nudEconoPulseRate)
        u16arrValueArray(0, 68) = fnGetNumericalValue(fclsSelectedForm.nudEconoThreshold)
        u16arrValueArray(0, 69) = fnGetComboBoxValue(fclsSelectedForm.cbPort1DTRDCD)
        u16arrValueArray(0, 70) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorRunOutput)
        u16arrValueArray(0, 71) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorStartOutput)
        u16arrValueArray(0, 72) = fnGetComboBoxValue(fclsSelectedForm.cbAbsorbOutput)
        u16arrValueArray(0, 73) = fnGetComboBoxValue(fclsSelectedForm.cbFloatOutput)
        ' Column 173 is written out of numeric order, between 73 and 74. It still follows the same
        ' rules as the other columns: rows 1 to 3 are later read from cbEqualiseOutput_L2 to _L4.
        u16arrValueArray(0, 173) = fnGetComboBoxValue(fclsSelectedForm.cbEqualiseOutput)
        u16arrValueArray(0, 74) = fnGetComboBoxValue(fclsSelectedForm.cbTimedAssertOutput)
        u16arrValueArray(0, 75) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1)
        u16arrValueArray(0, 76) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1Day)
        u16arrValueArray(0, 77) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1AssertTime)
        u16arrValueArray(0, 78) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1DeassertTime)
        u16arrValueArray(0, 79) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2)
        u16arrValueArray(0, 80) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2Day)
        u16arrValueArray(0, 81) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2AssertTime)
        u16arrValueArray(0, 82) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2DeassertTime)
        u16arrValueArray(0, 83) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3)
        u16arrValueArray(0, 84) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3Day)
        u16arrValueArray(0, 85) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3AssertTime)
        u16arrValueArray(0, 86) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3DeassertTime)
        u16arrValueArray(0, 87) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4)
        u16arrValueArray(0, 88) = fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4Day)
        u16arrValueArray(0, 89) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4AssertTime)
        u16arrValueArray(0, 90) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4DeassertTime)
        u16arrValueArray(0, 91) = fnGetComboBoxValue(fclsSelectedForm.cbBatteryVoltageOutput)
        ' The battery voltage assert and deassert levels (columns 92 and 93) use
        ' fnGetDCVoltNumericalValue in every row. Per-phase copies of these columns must use the
        ' same reader, or the rows would hold different encodings.
        u16arrValueArray(0, 92) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageAssertLevel)
        u16arrValueArray(0, 93) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageDeassertLevel)
        u16arrValueArray(0, 94) = fnGetComboBoxValue(fclsSelectedForm.cbSoCOutput)
        u16arrValueArray(0, 95) = fnGetNumericalValue(fclsSelectedForm.nudSocAssertLevel)
        u16arrValueArray(0, 96) = fnGetNumericalValue(fclsSelectedForm.nudSocDeassertLevel)
        u16arrValueArray(0, 97) = fnGetComboBoxValue(fclsSelectedForm.cbDigitalControlOutput)
        u16arrValueArray(0, 98) = fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlOutput)
        u16arrValueArray(0, 99) = fnGetComboBoxValue(fclsSelectedForm.cbAlarmType)
        u16arrValueArray(0, 100) = fnGetComboBoxValue(fclsSelectedForm.cbAlarmOutput)
        u16arrValueArray(0, 101) = fnGetNumericalValue(fclsSelectedForm.nudAcLoadKwhCtrlAssertThreshold)
        u16arrValueArray(0, 102) = fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwhCtrlOutput)
        ' Columns 103, 114 and 115 go through fnGetNumericalValueWhichIsStoredInDeciUnits. Rows 1
        ' to 3 use the same reader for their _L2 to _L4 controls.
        u16arrValueArray(0, 103) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAcLoadKwCtrlAssertThreshold)
        u16arrValueArray(0, 104) = fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwCtrlOutput)
        u16arrValueArray(0, 105) = fnGetComboBoxValue(fclsSelectedForm.cbFloatReturnInput)
        u16arrValueArray(0, 106) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorFaultInput)
        u16arrValueArray(0, 107) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorLowFuelInput)
        u16arrValueArray(0, 108) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorNoFuelInput)
        u16arrValueArray(0, 109) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorAvailableInput)
        u16arrValueArray(0, 110) = fnGetComboBoxValue(fclsSelectedForm.cbDigitalControlState)
        u16arrValueArray(0, 111) = fnGetComboBoxValue(fclsSelectedForm.cbDigitalControlInput)
        u16arrValueArray(0, 112) = fnGetComboBoxValue(fclsSelectedForm.cbAcInputPowerLevelInput)
        u16arrValueArray(0, 113) = fnGetNumericalValue(fclsSelectedForm.nudStatOfChargeShutdownSoC)
        u16arrValueArray(0, 114) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlAssertLevel)
        u16arrValueArray(0, 115) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlDeassertLevel)
        u16arrValueArray(0, 116) = fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlInput)
        u16arrValueArray(0, 117) = fnGetNumericalValue(fclsSelectedForm.nudMidPointRange)
        u16arrValueArray(0, 118) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxCurrent)
        u16arrValueArray(0, 119) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxVoltage)
        u16arrValueArray(0, 120) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxCurrent)
        u16arrValueArray(0, 121) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxVoltage)
        ' The CT ratio has its own reader, fnGetCTRatioValue. Column 133 is never overwritten in
        ' rows 1 to 3, so all four rows carry this one value.
        u16arrValueArray(0, 122) = fnGetComboBoxValue(fclsSelectedForm.cbACInputLockout)
        u16arrValueArray(0, 123) = fnGetTimeValue(fclsSelectedForm.dtpACInputStartTime)
        u16arrValueArray(0, 124) = fnGetTimeValue(fclsSelectedForm.dtpACInputStopTime)
        u16arrValueArray(0, 125) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule1)
        ' Inverter lockout schedule 1 is split up: enable in column 125, day in 174, start and
        ' stop in 126 and 127. Schedules 2 to 4 sit together in columns 175 to 186, four each, in
        ' the order enable, day, start, stop.
        u16arrValueArray(0, 174) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule1Day)
        u16arrValueArray(0, 126) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule1StartTime)
        u16arrValueArray(0, 127) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule1StopTime)
        u16arrValueArray(0, 175) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule2)
        u16arrValueArray(0, 176) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule2Day)
        u16arrValueArray(0, 177) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule2StartTime)
        u16arrValueArray(0, 178) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule2StopTime)
        u16arrValueArray(0, 179) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule3)
        u16arrValueArray(0, 180) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule3Day)
        u16arrValueArray(0, 181) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule3StartTime)
        u16arrValueArray(0, 182) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule3StopTime)
        u16arrValueArray(0, 183) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule4)
        u16arrValueArray(0, 184) = fnGetComboBoxValue(fclsSelectedForm.cbInverterLockOutSchedule4Day)
        u16arrValueArray(0, 185) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule4StartTime)
        u16arrValueArray(0, 186) = fnGetTimeValue(fclsSelectedForm.dtpInverterLockoutSchedule4StopTime)
        ' Column 130 read here keeps the form value only in row 0, because rows 1 to 3 are later
        ' given the fixed "Disabled" code.
        u16arrValueArray(0, 128) = fnGetComboBoxValue(fclsSelectedForm.cbSystemFaultRecovery)
        u16arrValueArray(0, 129) = fnGetComboBoxValue(fclsSelectedForm.cbNominalFrequency)
        u16arrValueArray(0, 130) = fnGetComboBoxValue(fclsSelectedForm.cbStateOfChargeShutdown)
        u16arrValueArray(0, 131) = fnGetNumericalValue(fclsSelectedForm.nudAcLoadHoldOn)
        u16arrValueArray(0, 132) = fnGetComboBoxValue(fclsSelectedForm.cbExternalContactorCT)
        u16arrValueArray(0, 133) = fnGetCTRatioValue(fclsSelectedForm.nudExternalCTRatio)
        u16arrValueArray(0, 134) = fnGetComboBoxValue(fclsSelectedForm.cbPort1Baudrate)
        u16arrValueArray(0, 136) = fnGetComboBoxValue(fclsSelectedForm.cbHighBatteryAlert)
        u16arrValueArray(0, 137) = fnGetComboBoxValue(fclsSelectedForm.cbRemoteAcInputContactor)
        u16arrValueArray(0, 138) = fnGetNumericalValue(fclsSelectedForm.nudGeneratorCoolDown)
        u16arrValueArray(0, 139) = fnGetNumericalValue(fclsSelectedForm.nudGeneratorWarmUp)
        u16arrValueArray(0, 140) = fnGetComboBoxValue(fclsSelectedForm.cbPort2Baudrate)
        u16arrValueArray(0, 141) = fnGetComboBoxValue(fclsSelectedForm.cbFloatReturnInputEdge)
        u16arrValueArray(0, 142) = fnGetComboBoxValue(fclsSelectedForm.cbLowBattShdwnOverrride)
        u16arrValueArray(0, 144) = fnGetComboBoxValue(fclsSelectedForm.cbSoCRenewPrefferedPeriod)
        u16arrValueArray(0, 145) = fnGetTimeValue(fclsSelectedForm.dtpSoCRenewPrefferedPeriodStartTime)
        u16arrValueArray(0, 146) = fnGetTimeValue(fclsSelectedForm.dtpSoCRenewPrefferedPeriodStopTime)
        u16arrValueArray(0, 147) = fnGetNumericalValue(fclsSelectedForm.nudSoCRenewPrefferedPeriodStartSoC)
        u16arrValueArray(0, 148) = fnGetNumericalValue(fclsSelectedForm.nudSoCRenewPrefferedPeriodStopSoC)
        u16arrValueArray(0, 149) = fnGetComboBoxValue(fclsSelectedForm.cbLowSoCToStartGen)
        u16arrValueArray(0, 150) = fnGetNumericalValue(fclsSelectedForm.nudLowSoCToStartGenStartSoC)
        u16arrValueArray(0, 151) = fnGetNumericalValue(fclsSelectedForm.nudLowSoCToStartGenStopSoC)
        u16arrValueArray(0, 152) = fnGetComboBoxValue(fclsSelectedForm.cbGenLockOut)
        u16arrValueArray(0, 153) = fnGetTimeValue(fclsSelectedForm.dtpGenLockOutStartTime)
        u16arrValueArray(0, 154) = fnGetTimeValue(fclsSelectedForm.dtpGenLockOutStopTime)
        ' One date picker fills two columns, the day in 155 and the month in 156. The year is not
        ' stored.
        u16arrValueArray(0, 155) = fnGetDayFromDayMonthDTPWBC(fclsSelectedForm.dtpYearToDateRollOverDate)
        u16arrValueArray(0, 156) = fnGetMonthFromDayMonthDTPWBC(fclsSelectedForm.dtpYearToDateRollOverDate)

        u16arrValueArray(0, 158) = fnGetNumericalValue(fclsSelectedForm.nudMaxPeakACVoltage)
        u16arrValueArray(0, 159) = fnGetComboBoxValue(fclsSelectedForm.cbOveridePartialSoCStop)

        ' Columns 189 to 196 are input/edge pairs: each input combo box is followed by its edge
        ' combo box in the next column.
        u16arrValueArray(0, 189) = fnGetComboBoxValue(fclsSelectedForm.cbInitialInput)
        u16arrValueArray(0, 190) = fnGetComboBoxValue(fclsSelectedForm.cbInitialInputEdge)
        u16arrValueArray(0, 191) = fnGetComboBoxValue(fclsSelectedForm.cbBulkInput)
        u16arrValueArray(0, 192) = fnGetComboBoxValue(fclsSelectedForm.cbBulkInputEdge)
        u16arrValueArray(0, 193) = fnGetComboBoxValue(fclsSelectedForm.cbAbsorbInput)
        u16arrValueArray(0, 194) = fnGetComboBoxValue(fclsSelectedForm.cbAbsorbInputEdge)
        u16arrValueArray(0, 195) = fnGetComboBoxValue(fclsSelectedForm.cbEqualiseInput)
        u16arrValueArray(0, 196) = fnGetComboBoxValue(fclsSelectedForm.cbEqualiseInputEdge)

        ' Columns 187 and 188 are later read per phase from the _L2 to _L4 controls, like the
        ' other charge-stage outputs in 72, 73 and 173.
        u16arrValueArray(0, 187) = fnGetComboBoxValue(fclsSelectedForm.cbInitialOutput)
        u16arrValueArray(0, 188) = fnGetComboBoxValue(fclsSelectedForm.cbBulkOutput)

        ' Edge settings for the generator and control inputs fill columns 160 to 171. None of
        ' these columns are read per phase, so rows 1 to 3 keep the row 0 values, except columns
        ' 106 to 109, 111 and 168, whose inputs are set to "None" there.
        u16arrValueArray(0, 160) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorFaultInputEdge)
        u16arrValueArray(0, 161) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorLowFuelInputEdge)
        u16arrValueArray(0, 162) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorNoFuelInputEdge)
        u16arrValueArray(0, 163) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorAvailableInputEdge)
        u16arrValueArray(0, 164) = fnGetComboBoxValue(fclsSelectedForm.cbDigitalControlInputEdge)
        u16arrValueArray(0, 165) = fnGetComboBoxValue(fclsSelectedForm.cbAcInputPowerLevelInputEdge)
        u16arrValueArray(0, 166) = fnGetComboBoxValue(fclsSelectedForm.cbLowBattShdwnOverrrideEdge)
        u16arrValueArray(0, 167) = fnGetNumericalValue(fclsSelectedForm.nudGeneratorWaitExternalACTime)
        u16arrValueArray(0, 168) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorRemoteStart)
        u16arrValueArray(0, 169) = fnGetComboBoxValue(fclsSelectedForm.cbGeneratorRemoteStartEdge)
        u16arrValueArray(0, 170) = fnGetComboBoxValue(fclsSelectedForm.cb5MinAveBatteryPowerToStartGen)
        u16arrValueArray(0, 171) = fnGetComboBoxValue(fclsSelectedForm.cb15MinAveBatteryPowerToStartGen)

        u16arrValueArray(0, 197) = fnGetNumericalValue(fclsSelectedForm.nudPreSynchGeneratorWarmUp)
        u16arrValueArray(0, 198) = fnGetComboBoxValue(fclsSelectedForm.cbChargerLockoutInput)
        u16arrValueArray(0, 199) = fnGetComboBoxValue(fclsSelectedForm.cbChargerLockoutInputEdge)
        u16arrValueArray(0, 200) = fnGetComboBoxValue(fclsSelectedForm.cbKacoFallback)
        u16arrValueArray(0, 201) = fnGetComboBoxValue(fclsSelectedForm.cbBatterylessMode)
        ' The islanding power limit passes 0D as the third argument, while columns 64 and 65 pass
        ' 0.1D.
        u16arrValueArray(0, 202) = fnGetInputPowerSettingValue(fclsSelectedForm.nudIslandingPowerLimit, fclsSelectedForm.cbIslandingPowerLimitUnits, 0D)

        u16arrValueArray(0, 203) = fnGetComboBoxValue(fclsSelectedForm.cbAcSourceInToleranceOutput)
        u16arrValueArray(0, 204) = fnGetComboBoxValue(fclsSelectedForm.cbZeroPercentAcCoupledOutput)
        u16arrValueArray(0, 205) = fnGetComboBoxValue(fclsSelectedForm.cbAdvancedMultiPhaseStructure)
        ' Column 206 in row 0 comes from the _L1 control. Rows 1, 2 and 3 read the _L2, _L3 and
        ' _L4 controls into the same column.
        u16arrValueArray(0, 206) = fnGetComboBoxValue(fclsSelectedForm.cbAdvancedMultiPhasePhase_L1)

        ' Column 135 is written last in row 0, but only row 0 keeps this form value: row 1 is
        ' overwritten with "External (DB9)", and rows 2 and 3 inherit that code.
        u16arrValueArray(0, 135) = fnGetComboBoxValue(fclsSelectedForm.cbPort1AccInput)

        u16arrValueArray(0, 207) = fnGetComboBoxValue(fclsSelectedForm.cbAdvancedMultiPhaseThreePhaseACSourceBalanced)

        ' Gets row 0 and inserts it as row 1, so row 1 starts as an exact copy. This must come
        ' after every row 0 write and before the row 1 overrides, or either the copy or the
        ' overrides would be lost.
        Insert1DimConfigArrayInto2DimConfigArray(u16arrValueArray, 1, Get1DimConfigArrayFrom2DimConfigArray(u16arrValueArray, 0))
        ' Twelve columns of row 1 are replaced with fixed codes: 130 with "Disabled", 70, 71, 97,
        ' 100, 106 to 109, 111 and 168 with "None", and 135 with "External (DB9)". Each code is
        ' whatever GetComboBoxTextValue returns for that text. No per-phase read below writes any
        ' of these twelve columns, so rows 1 to 3 all end up with these codes.
        u16arrValueArray(1, 130) = GetComboBoxTextValue("Disabled")

        u16arrValueArray(1, 111) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 97) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 168) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 109) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 107) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 108) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 106) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 70) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 71) = GetComboBoxTextValue("None")
        u16arrValueArray(1, 100) = GetComboBoxTextValue("None")
        ' Row 0 keeps the cbPort1AccInput value in column 135, while the later rows carry this
        ' fixed code.
        u16arrValueArray(1, 135) = GetComboBoxTextValue("External (DB9)")

        ' Rows 2 and 3 are seeded from row 1, not from row 0, so they also take the twelve fixed
        ' codes. Both copies must come before the per-phase reads below, which would otherwise be
        ' overwritten by the copy.
        Insert1DimConfigArrayInto2DimConfigArray(u16arrValueArray, 2, Get1DimConfigArrayFrom2DimConfigArray(u16arrValueArray, 1))
        Insert1DimConfigArrayInto2DimConfigArray(u16arrValueArray, 3, Get1DimConfigArrayFrom2DimConfigArray(u16arrValueArray, 1))
        ' From here on, rows 1 to 3 are given their own values in 48 columns: 27 single settings
        ' plus the 17 timed-output columns 74 to 90 and the 4 shunt columns 118 to 121. Every
        ' other column stays as it was copied. For example, column 0 holds the same application
        ' type in all four rows.
        u16arrValueArray(1, 206) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAdvancedMultiPhasePhase_L2))
        u16arrValueArray(2, 206) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAdvancedMultiPhasePhase_L3))
        u16arrValueArray(3, 206) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAdvancedMultiPhasePhase_L4))

        ' Column 200 is per phase. Row 0 was read from cbKacoFallback, and rows 1 to 3 are read
        ' from the _L2 to _L4 controls.
        u16arrValueArray(1, 200) = fnGetComboBoxValue(fclsSelectedForm.cbKacoFallback_L2)
        u16arrValueArray(2, 200) = fnGetComboBoxValue(fclsSelectedForm.cbKacoFallback_L3)
        u16arrValueArray(3, 200) = fnGetComboBoxValue(fclsSelectedForm.cbKacoFallback_L4)

        ' PORT 2 BAUDRATE

        u16arrValueArray(1, 140) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbPort2Baudrate_L2))
        u16arrValueArray(2, 140) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbPort2Baudrate_L3))
        u16arrValueArray(3, 140) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbPort2Baudrate_L4))

        ' DtrDcd

        u16arrValueArray(1, 56) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbPort2DTRDCD_L2))
        u16arrValueArray(2, 56) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbPort2DTRDCD_L3))
        u16arrValueArray(3, 56) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbPort2DTRDCD_L4))


        ' ANALOG CONTROL INPUT
        u16arrValueArray(1, 116) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlInput_L2))
        u16arrValueArray(2, 116) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlInput_L3))
        u16arrValueArray(3, 116) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlInput_L4))

        ' ANALOG CONTROL ASSERT
        u16arrValueArray(1, 114) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlAssertLevel_L2)
        u16arrValueArray(2, 114) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlAssertLevel_L3)
        u16arrValueArray(3, 114) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlAssertLevel_L4)

        ' ANALOG CONTROL DEASSERT
        u16arrValueArray(1, 115) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlDeassertLevel_L2)
        u16arrValueArray(2, 115) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlDeassertLevel_L3)
        u16arrValueArray(3, 115) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAnalogControlDeassertLevel_L4)

        ' ANALOG CONTROL OUTPUT
        u16arrValueArray(1, 98) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlOutput_L2))
        u16arrValueArray(2, 98) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlOutput_L3))
        u16arrValueArray(3, 98) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAnalogControlOutput_L4))

        ' AC LOAD kWh CTRL ASSERT THRESHOLD
        u16arrValueArray(1, 101) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudAcLoadKwhCtrlAssertThreshold_L2))
        u16arrValueArray(2, 101) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudAcLoadKwhCtrlAssertThreshold_L3))
        u16arrValueArray(3, 101) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudAcLoadKwhCtrlAssertThreshold_L4))

        ' AC LOAD kWh CTRL OUTPUT
        u16arrValueArray(1, 102) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwhCtrlOutput_L2))
        u16arrValueArray(2, 102) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwhCtrlOutput_L3))
        u16arrValueArray(3, 102) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwhCtrlOutput_L4))

        ' AC LOAD kW CTRL ASSERT THRESHOLD
        u16arrValueArray(1, 103) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAcLoadKwCtrlAssertThreshold_L2)
        u16arrValueArray(2, 103) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAcLoadKwCtrlAssertThreshold_L3)
        u16arrValueArray(3, 103) = fnGetNumericalValueWhichIsStoredInDeciUnits(fclsSelectedForm.nudAcLoadKwCtrlAssertThreshold_L4)

        ' AC LOAD kW CTRL OUTPUT
        u16arrValueArray(1, 104) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwCtrlOutput_L2))
        u16arrValueArray(2, 104) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwCtrlOutput_L3))
        u16arrValueArray(3, 104) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcLoadKwCtrlOutput_L4))


        ' CType(…, UInt16) here does the same conversion as CUShort on the two lines below it.
        u16arrValueArray(1, 204) = CType(fnGetComboBoxValue(fclsSelectedForm.cbZeroPercentAcCoupledOutput_L2), UInt16)
        u16arrValueArray(2, 204) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbZeroPercentAcCoupledOutput_L3))
        u16arrValueArray(3, 204) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbZeroPercentAcCoupledOutput_L4))

        ' Column 137, the remote AC input contactor, is set per phase. Its row 0 value comes from
        ' cbRemoteAcInputContactor.
        u16arrValueArray(1, 137) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbRemoteAcInputContactor_L2))
        u16arrValueArray(2, 137) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbRemoteAcInputContactor_L3))
        u16arrValueArray(3, 137) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbRemoteAcInputContactor_L4))

        u16arrValueArray(1, 203) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcSourceInToleranceOutput_L2))
        u16arrValueArray(2, 203) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcSourceInToleranceOutput_L3))
        u16arrValueArray(3, 203) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAcSourceInToleranceOutput_L4))

        ' Column 136, the high battery alert, is read per phase from the _L2 to _L4 controls.
        u16arrValueArray(1, 136) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbHighBatteryAlert_L2))
        u16arrValueArray(2, 136) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbHighBatteryAlert_L3))
        u16arrValueArray(3, 136) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbHighBatteryAlert_L4))

        ' Columns 94 to 96 hold the state-of-charge output, its assert level and its deassert
        ' level, each read per phase. The two levels use the plain numeric reader, as in row 0.
        u16arrValueArray(1, 94) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbSoCOutput_L2))
        u16arrValueArray(2, 94) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbSoCOutput_L3))
        u16arrValueArray(3, 94) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbSoCOutput_L4))

        u16arrValueArray(1, 95) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudSocAssertLevel_L2))
        u16arrValueArray(2, 95) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudSocAssertLevel_L3))
        u16arrValueArray(3, 95) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudSocAssertLevel_L4))

        u16arrValueArray(1, 96) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudSocDeassertLevel_L2))
        u16arrValueArray(2, 96) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudSocDeassertLevel_L3))
        u16arrValueArray(3, 96) = CUShort(fnGetNumericalValue(fclsSelectedForm.nudSocDeassertLevel_L4))

        u16arrValueArray(1, 91) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbBatteryVoltageOutput_L2))
        u16arrValueArray(2, 91) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbBatteryVoltageOutput_L3))
        u16arrValueArray(3, 91) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbBatteryVoltageOutput_L4))

        u16arrValueArray(1, 92) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageAssertLevel_L2)
        u16arrValueArray(2, 92) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageAssertLevel_L3)
        u16arrValueArray(3, 92) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageAssertLevel_L4)

        u16arrValueArray(1, 93) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageDeassertLevel_L2)
        u16arrValueArray(2, 93) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageDeassertLevel_L3)
        u16arrValueArray(3, 93) = fnGetDCVoltNumericalValue(fclsSelectedForm.nudBatteryVoltageDeassertLevel_L4)


        ' INITIAL OUTPUT
        u16arrValueArray(1, 187) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbInitialOutput_L2))
        u16arrValueArray(2, 187) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbInitialOutput_L3))
        u16arrValueArray(3, 187) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbInitialOutput_L4))

        ' BULK OUTPUT
        u16arrValueArray(1, 188) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbBulkOutput_L2))
        u16arrValueArray(2, 188) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbBulkOutput_L3))
        u16arrValueArray(3, 188) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbBulkOutput_L4))

        ' ABSORB OUTPUT
        u16arrValueArray(1, 72) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAbsorbOutput_L2))
        u16arrValueArray(2, 72) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAbsorbOutput_L3))
        u16arrValueArray(3, 72) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbAbsorbOutput_L4))

        ' FLOAT OUTPUT
        u16arrValueArray(1, 73) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbFloatOutput_L2))
        u16arrValueArray(2, 73) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbFloatOutput_L3))
        u16arrValueArray(3, 73) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbFloatOutput_L4))

        ' EQUALISE OUTPUT
        u16arrValueArray(1, 173) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbEqualiseOutput_L2))
        u16arrValueArray(2, 173) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbEqualiseOutput_L3))
        u16arrValueArray(3, 173) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbEqualiseOutput_L4))

        ' TIMED ASSERT OUTPUT
        u16arrValueArray(1, 74) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimedAssertOutput_L2))


        ' TIME SCHEDULES

        ' TIME SCHEDULE 1 GROUP
        u16arrValueArray(1, 75) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1_L2))
        u16arrValueArray(1, 76) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1Day_L2))
        u16arrValueArray(1, 77) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1AssertTime_L2)
        u16arrValueArray(1, 78) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1DeassertTime_L2)

        ' TIME SCHEDULE 2 GROUP
        u16arrValueArray(1, 79) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2_L2))
        u16arrValueArray(1, 80) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2Day_L2))
        u16arrValueArray(1, 81) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2AssertTime_L2)
        u16arrValueArray(1, 82) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2DeassertTime_L2)

        ' TIME SCHEDULE 3 GROUP
        u16arrValueArray(1, 83) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3_L2))
        u16arrValueArray(1, 84) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3Day_L2))
        u16arrValueArray(1, 85) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3AssertTime_L2)
        u16arrValueArray(1, 86) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3DeassertTime_L2)

        ' TIME SCHEDULE 4 GROUP
        u16arrValueArray(1, 87) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4_L2))
        u16arrValueArray(1, 88) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4Day_L2))
        u16arrValueArray(1, 89) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4AssertTime_L2)
        u16arrValueArray(1, 90) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4DeassertTime_L2)



        ' Row 2 block: columns 74 to 90 come from the _L3 controls, in the same layout as row 1
        ' above.
        u16arrValueArray(2, 74) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimedAssertOutput_L3))

        u16arrValueArray(2, 75) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1_L3))
        u16arrValueArray(2, 76) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1Day_L3))
        u16arrValueArray(2, 77) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1AssertTime_L3)
        u16arrValueArray(2, 78) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1DeassertTime_L3)

        u16arrValueArray(2, 79) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2_L3))
        u16arrValueArray(2, 80) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2Day_L3))
        u16arrValueArray(2, 81) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2AssertTime_L3)
        u16arrValueArray(2, 82) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2DeassertTime_L3)

        u16arrValueArray(2, 83) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3_L3))
        u16arrValueArray(2, 84) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3Day_L3))
        u16arrValueArray(2, 85) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3AssertTime_L3)
        u16arrValueArray(2, 86) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3DeassertTime_L3)

        u16arrValueArray(2, 87) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4_L3))
        u16arrValueArray(2, 88) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4Day_L3))
        u16arrValueArray(2, 89) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4AssertTime_L3)
        u16arrValueArray(2, 90) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4DeassertTime_L3)

        ' Row 3 block: columns 74 to 90 come from the _L4 controls. This completes the 17
        ' per-phase timed-output columns in each of rows 1 to 3.
        u16arrValueArray(3, 74) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimedAssertOutput_L4))

        u16arrValueArray(3, 75) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1_L4))
        u16arrValueArray(3, 76) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule1Day_L4))
        u16arrValueArray(3, 77) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1AssertTime_L4)
        u16arrValueArray(3, 78) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule1DeassertTime_L4)

        u16arrValueArray(3, 79) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2_L4))
        u16arrValueArray(3, 80) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule2Day_L4))
        u16arrValueArray(3, 81) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2AssertTime_L4)
        u16arrValueArray(3, 82) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule2DeassertTime_L4)

        u16arrValueArray(3, 83) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3_L4))
        u16arrValueArray(3, 84) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule3Day_L4))
        u16arrValueArray(3, 85) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3AssertTime_L4)
        u16arrValueArray(3, 86) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule3DeassertTime_L4)

        u16arrValueArray(3, 87) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4_L4))
        u16arrValueArray(3, 88) = CUShort(fnGetComboBoxValue(fclsSelectedForm.cbTimeSchedule4Day_L4))
        u16arrValueArray(3, 89) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4AssertTime_L4)
        u16arrValueArray(3, 90) = fnGetTimeValue(fclsSelectedForm.dtpTimeSchedule4DeassertTime_L4)


        ' SHUNT 1 CURRENT SCALING
        u16arrValueArray(1, 118) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxCurrent_L2)
        ' Shunt scaling (118, 119, 120, 121) is per phase and uses the plain numeric
        ' reader in every layer, matching the layer 0 lines.
        u16arrValueArray(2, 118) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxCurrent_L3)
        u16arrValueArray(3, 118) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxCurrent_L4)

        ' SHUNT 1 VOLTAGE SCALING
        u16arrValueArray(1, 119) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxVoltage_L2)
        u16arrValueArray(2, 119) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxVoltage_L3)
        u16arrValueArray(3, 119) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt1MaxVoltage_L4)

        ' SHUNT 2 CURRENT SCALING
        u16arrValueArray(1, 120) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxCurrent_L2)
        u16arrValueArray(2, 120) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxCurrent_L3)
        u16arrValueArray(3, 120) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxCurrent_L4)

        ' SHUNT 2 VOLTAGE SCALING
        u16arrValueArray(1, 121) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxVoltage_L2)
        u16arrValueArray(2, 121) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxVoltage_L3)
        u16arrValueArray(3, 121) = fnGetNumericalValue(fclsSelectedForm.nudScalingShunt2MaxVoltage_L4)

        ' Returns the local array. The form is only read, and no other table is changed.
        Return u16arrValueArray
    End Function

End Module
