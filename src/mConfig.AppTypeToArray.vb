' Collects the application-type settings shown on the main window into a 4×128 table of UInt16
' values, which the function returns. Row 0 is filled control by control from fclsMain, using
' helper functions that turn combo boxes, numeric up-downs, time pickers and paired
' value-and-combo controls into single values. Ten mode combo boxes are packed into one bit-field
' element. Row 1 starts as a copy of row 0 with a fixed set of elements reset to default texts,
' and rows 2 and 3 are copies of that row. Each of rows 1–3 then takes its own port, count, backup
' output, alarm output and shunt name values from the _L2, _L3 and _L4 controls, so the order of
' the copy and override steps decides what each row holds.
Imports SP_LINK.clsConfiguration
Imports SP_LINK.clsLanguage
Imports System.IO.Ports
Partial Module mConfig

    ''' <summary>
    ''' Reads fclsMain's controls at call time, so the result reflects whatever the form shows when
    ''' it is called. The result is indexed as (row, setting index): row 0 holds the main values and
    ''' rows 1–3 hold the per-port instances built at the end.
    ''' </summary>
    Function fnLoadSettingsToArray_AppType(ByVal InvModel As String) As UInt16(,)

        'This array will later be sent to the KP.
        'Each element will be sent to the KP as follows:
        'One element for SD2-SD8:
        '  First byte is the array index
        '  Second byte is the element value.
        'Two elements for SD9-SD25:
        '  First byte is the array index
        '  Second byte is the element value, less significant byte.
        '  Third byte is the element value, more significant byte.
        Dim ConfigurationArrayForMainWindow As UInt16(,)

        ' Running accumulator for the ten mode combo boxes that end up packed into element 111.
        ' Each call to fnGetBitwiseValueFromSharedComboBoxes receives the current value and
        ' returns the updated one.
        Dim SharedMenu5_ComboBoxes As UInt16

        ' Unqualified members such as .cbPeriodicEqualise inside this block resolve to fclsMain.
        ' The per-port controls after End With name fclsMain explicitly for that reason.
        With fclsMain

            ' VB array bounds are inclusive, so this gives 4 rows of 128 elements (0–127), all
            ' starting at zero. Indices never assigned below (11, 74, 78, 81 and 120–127) stay
            ' zero in every row, because row 1 is copied from row 0 and rows 2–3 from row 1.
            ConfigurationArrayForMainWindow = New UInt16(3, 127) {}

            'SD2-7 and SD9:
            ConfigurationArrayForMainWindow(0, 0) = fnGetComboBoxValue(.cbPeriodicEqualise)
            ConfigurationArrayForMainWindow(0, 1) = fnGetComboBoxValue(.cbGeneratorControl)
            ConfigurationArrayForMainWindow(0, 2) = fnGetComboBoxValue(.cbBattMidPointStartGenerator)
            ConfigurationArrayForMainWindow(0, 3) = fnGetComboBoxValue(.cbGeneratorExercise)
            ConfigurationArrayForMainWindow(0, 4) = fnGetComboBoxValue(.cbExternalRegulatorBypass)
            ConfigurationArrayForMainWindow(0, 5) = fnGetComboBoxValue(.cbExternalRegulatorControl)
            ' Index 71 is written here, out of numeric order. The slot is fixed by the index and
            ' not by the line's position, so reordering lines changes nothing, but writing one
            ' index twice keeps only the later value.
            ConfigurationArrayForMainWindow(0, 71) = fnGetComboBoxValue(.cbAcCoupledInverterControl)
            ConfigurationArrayForMainWindow(0, 6) = fnGetComboBoxValue(.cbExternalMaximumPowerPoint)
            ConfigurationArrayForMainWindow(0, 7) = fnGetComboBoxValue(.cbMidpointMonitoringEnable)
            ConfigurationArrayForMainWindow(0, 8) = fnGetComboBoxValue(.cbMidpointEqualiseRequest)
            ConfigurationArrayForMainWindow(0, 9) = fnGetComboBoxValue(.cbShunt1Name)
            ConfigurationArrayForMainWindow(0, 10) = fnGetComboBoxValue(.cbShunt2Name)

            'SD10 and 11 no longer used. Used to contain battery rating and voltage ranges.

            'SD12-SD16:
            ConfigurationArrayForMainWindow(0, 12) = fnGetNumericalValueAndChangeSign(.nudACVMin)
            ' The maximum uses fnGetNumericalValue while its minimum at 12 went through
            ' fnGetNumericalValueAndChangeSign. The same split holds for 14/15 and for the
            ' alternative limits at 60–63, so a new min/max pair should follow it.
            ConfigurationArrayForMainWindow(0, 13) = fnGetNumericalValue(.nudACVMax)
            ConfigurationArrayForMainWindow(0, 14) = fnGetNumericalValueAndChangeSign(.nudACFreqMin)
            ConfigurationArrayForMainWindow(0, 15) = fnGetNumericalValue(.nudACFreqMax)
            ConfigurationArrayForMainWindow(0, 16) = fnGetComboBoxValue(.cbUnitFaultRecovery)
            ConfigurationArrayForMainWindow(0, 17) = fnGetComboBoxValue(.cbEcono)

            ConfigurationArrayForMainWindow(0, 60) = fnGetNumericalValueAndChangeSign(.nudAlternativeACVMin)
            ConfigurationArrayForMainWindow(0, 61) = fnGetNumericalValue(.nudAlternativeACVMax)
            ConfigurationArrayForMainWindow(0, 62) = fnGetNumericalValueAndChangeSign(.nudAlternativeACFreqMin)
            ConfigurationArrayForMainWindow(0, 63) = fnGetNumericalValue(.nudAlternativeACFreqMax)

            ' Each AC input schedule takes five consecutive indices in the order enable, power,
            ' day, start time, stop time. Schedule 1 uses 40–44, schedule 2 uses 45–49, schedule 3
            ' uses 50–54 and schedule 4 uses 55–59.
            ConfigurationArrayForMainWindow(0, 40) = fnGetComboBoxValue(.cbAcInputSchedule1)
            'The next line will handle the mocking of the current setting: 
            ConfigurationArrayForMainWindow(0, 41) = fnGetNumericalValue(.nudAcInputSchedule1Power)
            ConfigurationArrayForMainWindow(0, 42) = fnGetComboBoxValue(.cbAcInputSchedule1Day)
            ConfigurationArrayForMainWindow(0, 43) = fnGetTimeValue(.dtpAcInputSchedule1StartTime)
            ' Stop times go through fnGetStopTimeWithOutDisableValue, while start times use
            ' fnGetTimeValue, so the two pickers of a schedule are not converted by the same
            ' helper.
            ConfigurationArrayForMainWindow(0, 44) = fnGetStopTimeWithOutDisableValue(.dtpAcInputSchedule1StopTime)

            ConfigurationArrayForMainWindow(0, 45) = fnGetComboBoxValue(.cbAcInputSchedule2)
            'The next line will handle the mocking of the current setting: 
            ConfigurationArrayForMainWindow(0, 46) = fnGetNumericalValue(.nudAcInputSchedule2Power)
            ConfigurationArrayForMainWindow(0, 47) = fnGetComboBoxValue(.cbAcInputSchedule2Day)
            ConfigurationArrayForMainWindow(0, 48) = fnGetTimeValue(.dtpAcInputSchedule2StartTime)
            ConfigurationArrayForMainWindow(0, 49) = fnGetStopTimeWithOutDisableValue(.dtpAcInputSchedule2StopTime)

            ConfigurationArrayForMainWindow(0, 50) = fnGetComboBoxValue(.cbAcInputSchedule3)
            'The next line will handle the mocking of the current setting: 
            ConfigurationArrayForMainWindow(0, 51) = fnGetNumericalValue(.nudAcInputSchedule3Power)
            ConfigurationArrayForMainWindow(0, 52) = fnGetComboBoxValue(.cbAcInputSchedule3Day)
            ConfigurationArrayForMainWindow(0, 53) = fnGetTimeValue(.dtpAcInputSchedule3StartTime)
            ConfigurationArrayForMainWindow(0, 54) = fnGetStopTimeWithOutDisableValue(.dtpAcInputSchedule3StopTime)

            ConfigurationArrayForMainWindow(0, 55) = fnGetComboBoxValue(.cbAcInputSchedule4)
            'The next line will handle the mocking of the current setting: 
            ConfigurationArrayForMainWindow(0, 56) = fnGetNumericalValue(.nudAcInputSchedule4Power)
            ConfigurationArrayForMainWindow(0, 57) = fnGetComboBoxValue(.cbAcInputSchedule4Day)
            ConfigurationArrayForMainWindow(0, 58) = fnGetTimeValue(.dtpAcInputSchedule4StartTime)
            ConfigurationArrayForMainWindow(0, 59) = fnGetStopTimeWithOutDisableValue(.dtpAcInputSchedule4StopTime)

            'SD24-SD39
            ConfigurationArrayForMainWindow(0, 24) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule1)
            ' Charger lockout schedules take four indices each, in the order enable, day, start,
            ' stop, with no power field: 24–27, 28–31, 32–35 and 36–39.
            ConfigurationArrayForMainWindow(0, 25) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule1Day)
            ConfigurationArrayForMainWindow(0, 26) = fnGetTimeValue(.dtpAcChargerLockoutSchedule1StartTime)
            ConfigurationArrayForMainWindow(0, 27) = fnGetStopTimeWithOutDisableValue(.dtpAcChargerLockoutSchedule1StopTime)

            ConfigurationArrayForMainWindow(0, 28) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule2)
            ConfigurationArrayForMainWindow(0, 29) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule2Day)
            ConfigurationArrayForMainWindow(0, 30) = fnGetTimeValue(.dtpAcChargerLockoutSchedule2StartTime)
            ConfigurationArrayForMainWindow(0, 31) = fnGetStopTimeWithOutDisableValue(.dtpAcChargerLockoutSchedule2StopTime)

            ConfigurationArrayForMainWindow(0, 32) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule3)
            ConfigurationArrayForMainWindow(0, 33) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule3Day)
            ConfigurationArrayForMainWindow(0, 34) = fnGetTimeValue(.dtpAcChargerLockoutSchedule3StartTime)
            ConfigurationArrayForMainWindow(0, 35) = fnGetStopTimeWithOutDisableValue(.dtpAcChargerLockoutSchedule3StopTime)

            ConfigurationArrayForMainWindow(0, 36) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule4)
            ConfigurationArrayForMainWindow(0, 37) = fnGetComboBoxValue(.cbAcChargerLockoutSchedule4Day)

            'SD38 - 39
            ConfigurationArrayForMainWindow(0, 38) = fnGetTimeValue(.dtpAcChargerLockoutSchedule4StartTime)
            ConfigurationArrayForMainWindow(0, 39) = fnGetStopTimeWithOutDisableValue(.dtpAcChargerLockoutSchedule4StopTime)

            'SD19 onwards
            ConfigurationArrayForMainWindow(0, 19) = fnGetComboBoxValue(.cbAllowExportInputEdge)

            ' Input settings and their edge settings sit in adjacent indices: 18/19 for allow
            ' export and 20/21 for grid available. Further down, 75/76 (power override) and 92/93
            ' (inverter lockout) follow the same input-then-edge pairing.
            ConfigurationArrayForMainWindow(0, 21) = fnGetComboBoxValue(.cbGridAvailableInputEdge)

            ConfigurationArrayForMainWindow(0, 18) = fnGetComboBoxValue(.cbAllowExportInput)

            ConfigurationArrayForMainWindow(0, 20) = fnGetComboBoxValue(.cbGridAvailableInput)

            'The next line contains multiple selection combo-boxes. So different mask has to be done to the value of the combo box 
            ConfigurationArrayForMainWindow(0, 22) = fnGetComboBoxValue(.cbBackupSelectOutput)

            ConfigurationArrayForMainWindow(0, 23) = fnGetComboBoxValue(.cbGridFailBackupEnable)

            ConfigurationArrayForMainWindow(0, 64) = fnGetComboBoxValue(.cbPeriodicRecharge)

            ConfigurationArrayForMainWindow(0, 65) = fnGetComboBoxValue(.cbGridFailBeeper)

            ' For index 66, as for 72, 22, 91, 9 and 10, the unsuffixed control only decides row
            ' 0. Rows 1–3 replace these six indices with values from the _L2, _L3 and _L4 controls
            ' at the end.
            ConfigurationArrayForMainWindow(0, 66) = fnGetComboBoxValue(.cbKacoPort)

            ConfigurationArrayForMainWindow(0, 67) = fnGetComboBoxValue(.cbPowerUpMode)

            ConfigurationArrayForMainWindow(0, 68) = fnGetComboBoxValue(.cbMultipleChargers)

            ConfigurationArrayForMainWindow(0, 69) = fnGetComboBoxValue(.cbMultiplePhase)

            ConfigurationArrayForMainWindow(0, 72) = fnGetNumericalValue(.nudNumberOfKacosConnected)

            ConfigurationArrayForMainWindow(0, 73) = fnGetComboBoxValue(.cbExportCapacityLimitEnable)

            ' fnGetInputPowerSettingValue combines the numeric control and its units combo box
            ' into a single element. Nothing is passed as the third argument here and again at
            ' index 87.
            ConfigurationArrayForMainWindow(0, 70) = fnGetInputPowerSettingValue(.nudExportCapacityLimitPower, .cbExportCapacityLimitPowerUnits, Nothing)

            ConfigurationArrayForMainWindow(0, 77) = fnGetComboBoxValue(.cbAcChargerLockoutScheduleMode)

            ConfigurationArrayForMainWindow(0, 75) = fnGetComboBoxValue(.cbPowerOverrideInput)

            ConfigurationArrayForMainWindow(0, 76) = fnGetComboBoxValue(.cbPowerOverrideInputEdge)

            ConfigurationArrayForMainWindow(0, 79) = fnGetComboBoxValue(.cbGenericAcCoupling)

            ConfigurationArrayForMainWindow(0, 80) = fnGetComboBoxValue(.cbParallelConnectMode)

            ConfigurationArrayForMainWindow(0, 82) = fnGetComboBoxValue(.cbDisableSourcePreTrip)

            ConfigurationArrayForMainWindow(0, 87) = fnGetInputPowerSettingValue(.nudKacoExportPreTripPowerLimit, .cbKacoExportPreTripPowerLimitUnits, Nothing)

            ConfigurationArrayForMainWindow(0, 88) = fnGetNumericalValue(.nudKacoExportPreTripTime)

            ' Each power factor setting combines a numeric control with a combo box into one
            ' element: 83 and 84 through fnGetPowerFactorSettingValue. Index 110 and index 118 use
            ' their own helpers with the same value-plus-combo arguments.
            ConfigurationArrayForMainWindow(0, 83) = fnGetPowerFactorSettingValue(.nudSupportPowerFactor, .cbSupportPowerFactor)

            ConfigurationArrayForMainWindow(0, 84) = fnGetPowerFactorSettingValue(.nudChargePowerFactor, .cbChargePowerFactor)

            ConfigurationArrayForMainWindow(0, 86) = fnGetComboBoxValue(.cbPowerFactorCorrectionMode)

            ' The helper chosen for each index decides how the control's number is turned into the
            ' stored UInt16. Swapping a DeciUnits helper for fnGetNumericalValue, or the reverse,
            ' changes the value sent for that index.
            ConfigurationArrayForMainWindow(0, 85) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSourceRmsVoltage10MinDisconnectTrip)

            ConfigurationArrayForMainWindow(0, 89) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudAcCoupledFrequencyRampLimit)

            ConfigurationArrayForMainWindow(0, 91) = fnGetComboBoxValue(.cbAcCoupledAlarmOutput)

            ConfigurationArrayForMainWindow(0, 92) = fnGetComboBoxValue(.cbInverterLockoutInput)

            ConfigurationArrayForMainWindow(0, 93) = fnGetComboBoxValue(.cbInverterLockoutInputEdge)

            ConfigurationArrayForMainWindow(0, 94) = fnGetNumericalValue(.nudResyncDelay)

            ConfigurationArrayForMainWindow(0, 95) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVacBatteryCharging0Percent)

            ConfigurationArrayForMainWindow(0, 96) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVacBatteryCharging100Percent)

            ' Index 97 is the only element read through the QuinquadeciUnits helper, and 115 below
            ' is the only one read through the CentiUnits helper.
            ConfigurationArrayForMainWindow(0, 97) = fnGetNumericalValueWhichIsStoredInQuinquadeciUnits(.nudExportRampTime)

            ConfigurationArrayForMainWindow(0, 98) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudExportHighFrequencyRampEnd)

            ConfigurationArrayForMainWindow(0, 99) = fnGetComboBoxValue(.cbKacoExportPreTripDirection)

            ConfigurationArrayForMainWindow(0, 100) = fnGetComboBoxValue(.cbMpptModel)

            ConfigurationArrayForMainWindow(0, 101) = fnGetNumericalValue(.nudMpptNumber)

            ' Index 90 is filled after 101 even though its slot lies between 89 and 91; only the
            ' index decides where the value lands.
            ConfigurationArrayForMainWindow(0, 90) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudAcCoupledFrequencyRampRate)

            ConfigurationArrayForMainWindow(0, 102) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVoltWattVoltageStart)

            ConfigurationArrayForMainWindow(0, 103) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVoltWattVoltageStop)

            ConfigurationArrayForMainWindow(0, 104) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVoltVarLowVoltageStop)

            ConfigurationArrayForMainWindow(0, 105) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVoltVarLowVoltageStart)

            ConfigurationArrayForMainWindow(0, 106) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVoltVarHighVoltageStart)

            ConfigurationArrayForMainWindow(0, 107) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudVoltVarHighVoltageStop)

            ConfigurationArrayForMainWindow(0, 108) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudLeadingVarMax)

            ConfigurationArrayForMainWindow(0, 109) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudLaggingVarMax)

            ConfigurationArrayForMainWindow(0, 110) = fnGetCosPhiPowerFactorSettingValue(.nudCosPowerFactorEnd, .cbCosPowerFactorEnd)

            ' Starts the packed value at zero so element 111 holds nothing but the contributions
            ' of the ten calls below.
            SharedMenu5_ComboBoxes = 0

            ' The third argument runs 0 to 9, one per combo box, and each returned value is fed
            ' into the next call, so all ten selections are combined in one UInt16. Skipping one
            ' reassignment would lose that combo box's contribution, because the next call would
            ' start from the older value.
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbVoltWattMode, SharedMenu5_ComboBoxes, 0)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbVoltVarMode, SharedMenu5_ComboBoxes, 1)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbCosMode, SharedMenu5_ComboBoxes, 2)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbVoltageBalanceMode, SharedMenu5_ComboBoxes, 3)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbGenerationManagementMode, SharedMenu5_ComboBoxes, 4)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbDrmMode, SharedMenu5_ComboBoxes, 5)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbDrmSource, SharedMenu5_ComboBoxes, 6)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbChargeReductionMode, SharedMenu5_ComboBoxes, 7)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbExportReductionMode, SharedMenu5_ComboBoxes, 8)
            SharedMenu5_ComboBoxes = fnGetBitwiseValueFromSharedComboBoxes(.cbVoltageReductionMode, SharedMenu5_ComboBoxes, 9)

            ' The combined value of the ten mode combo boxes is stored as a single element rather
            ' than one element per combo box.
            ConfigurationArrayForMainWindow(0, 111) = SharedMenu5_ComboBoxes

            ConfigurationArrayForMainWindow(0, 112) = fnGetNumericalValue(.nudGenerationManagementRampUp)

            ConfigurationArrayForMainWindow(0, 113) = fnGetNumericalValue(.nudGenerationManagementRampDown)

            ConfigurationArrayForMainWindow(0, 114) = fnGetNumericalValue(.nudGenerationManagementMinimumSoc)

            ConfigurationArrayForMainWindow(0, 115) = fnGetNumericalValueWhichIsStoredInCentiUnits(.nudGenerationManagementMaximumExportPower)

            ConfigurationArrayForMainWindow(0, 116) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudDrm3ReactivePower)

            ConfigurationArrayForMainWindow(0, 117) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudDrm7ReactivePower)

            ConfigurationArrayForMainWindow(0, 118) = fnGetConstantVarSettingValue(.nudConstantVarPercent, .cbConstantVarPercent)

            ConfigurationArrayForMainWindow(0, 119) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudChargeLowFrequencyRampEnd)

        End With

        ' Row 1 starts as a full copy of row 0. The copy is taken after the With block, so it
        ' includes every main-window setting, and only the elements written below are then
        ' changed.
        Insert1DimConfigArrayInto2DimConfigArray(ConfigurationArrayForMainWindow, 1, Get1DimConfigArrayFrom2DimConfigArray(ConfigurationArrayForMainWindow, 0))
        'Default values for initialised settings:
        ConfigurationArrayForMainWindow(1, 0) = GetComboBoxTextValue("Disabled")
        ' These defaults are written by combo box text through GetComboBoxTextValue, into row 1
        ' only. Row 0 keeps the user's choices, while rows 1–3 get Disabled or None at 0, 1, 4, 5,
        ' 7, 8, 64, 71, 79 and 100, whatever the main window shows.
        ConfigurationArrayForMainWindow(1, 64) = GetComboBoxTextValue("Disabled")
        ConfigurationArrayForMainWindow(1, 7) = GetComboBoxTextValue("Disabled")
        ConfigurationArrayForMainWindow(1, 8) = GetComboBoxTextValue("Disabled")
        ConfigurationArrayForMainWindow(1, 1) = GetComboBoxTextValue("Disabled")
        ConfigurationArrayForMainWindow(1, 79) = GetComboBoxTextValue("Disabled")
        ConfigurationArrayForMainWindow(1, 4) = GetComboBoxTextValue("None")
        ConfigurationArrayForMainWindow(1, 5) = GetComboBoxTextValue("None")
        ConfigurationArrayForMainWindow(1, 71) = GetComboBoxTextValue("None")
        ConfigurationArrayForMainWindow(1, 100) = GetComboBoxTextValue("None")
        ' Element 101 comes from a numeric control (nudMpptNumber) rather than a combo box, so its
        ' default is written directly as zero.
        ConfigurationArrayForMainWindow(1, 101) = 0

        'Two configuration instances for 3 phase inverters always connected to the L2 port.
        'Special Function #1 will be used to re-connect these configurations (stored in the bridged memory)
        'back to their original "already connected" ports.
        Insert1DimConfigArrayInto2DimConfigArray(ConfigurationArrayForMainWindow, 2, Get1DimConfigArrayFrom2DimConfigArray(ConfigurationArrayForMainWindow, 1))
        ' Rows 2 and 3 are copied from row 1 after its defaults are set, so all three per-port
        ' rows share the same defaults. Moving these copies above the default assignments would
        ' leave rows 2 and 3 with row 0's values at those indices.
        Insert1DimConfigArrayInto2DimConfigArray(ConfigurationArrayForMainWindow, 3, Get1DimConfigArrayFrom2DimConfigArray(ConfigurationArrayForMainWindow, 1))

        ' Each of rows 1, 2 and 3 now takes its own value from the matching _L2, _L3 or _L4
        ' control. Indices 66, 72, 22, 91, 9 and 10 are the only elements where the three rows
        ' differ from one another.
        ConfigurationArrayForMainWindow(1, 66) = fnGetComboBoxValue(fclsMain.cbKacoPort_L2)
        ConfigurationArrayForMainWindow(2, 66) = fnGetComboBoxValue(fclsMain.cbKacoPort_L3)
        ConfigurationArrayForMainWindow(3, 66) = fnGetComboBoxValue(fclsMain.cbKacoPort_L4)

        ' Same row-to-suffix pattern for the count: row 1 reads the _L2 control, row 2 the _L3
        ' control and row 3 the _L4 control.
        ConfigurationArrayForMainWindow(1, 72) = fnGetNumericalValue(fclsMain.nudNumberOfKacosConnected_L2)
        ConfigurationArrayForMainWindow(2, 72) = fnGetNumericalValue(fclsMain.nudNumberOfKacosConnected_L3)
        ConfigurationArrayForMainWindow(3, 72) = fnGetNumericalValue(fclsMain.nudNumberOfKacosConnected_L4)

        ' Backup output and AC-coupled alarm output (index 91 below) are also set per row, so each
        ' port instance can select its own outputs.
        ConfigurationArrayForMainWindow(1, 22) = fnGetComboBoxValue(fclsMain.cbBackupSelectOutput_L2)
        ConfigurationArrayForMainWindow(2, 22) = fnGetComboBoxValue(fclsMain.cbBackupSelectOutput_L3)
        ConfigurationArrayForMainWindow(3, 22) = fnGetComboBoxValue(fclsMain.cbBackupSelectOutput_L4)

        ConfigurationArrayForMainWindow(1, 91) = fnGetComboBoxValue(fclsMain.cbAcCoupledAlarmOutput_L2)
        ConfigurationArrayForMainWindow(2, 91) = fnGetComboBoxValue(fclsMain.cbAcCoupledAlarmOutput_L3)
        ConfigurationArrayForMainWindow(3, 91) = fnGetComboBoxValue(fclsMain.cbAcCoupledAlarmOutput_L4)

        ' The shunt names at 9 and 10 are the last per-row values, and their order relative to the
        ' other per-row assignments does not matter because each targets a distinct (row, index)
        ' pair.
        ConfigurationArrayForMainWindow(1, 9) = fnGetComboBoxValue(fclsMain.cbShunt1Name_L2)
        ConfigurationArrayForMainWindow(2, 9) = fnGetComboBoxValue(fclsMain.cbShunt1Name_L3)
        ConfigurationArrayForMainWindow(3, 9) = fnGetComboBoxValue(fclsMain.cbShunt1Name_L4)

        ConfigurationArrayForMainWindow(1, 10) = fnGetComboBoxValue(fclsMain.cbShunt2Name_L2)
        ConfigurationArrayForMainWindow(2, 10) = fnGetComboBoxValue(fclsMain.cbShunt2Name_L3)
        ConfigurationArrayForMainWindow(3, 10) = fnGetComboBoxValue(fclsMain.cbShunt2Name_L4)

        ' Assigning to the function name sets the return value. The caller receives the whole
        ' 4×128 array: row 0 for the main settings and rows 1–3 for the L2, L3 and L4 instances.
        fnLoadSettingsToArray_AppType = ConfigurationArrayForMainWindow

    End Function

End Module
