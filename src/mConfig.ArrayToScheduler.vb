' Copies a System Scheduler configuration, held as a two-dimensional UShort array, onto the eight
' schedule pages of the main form, one control at a time through shared setting-update helpers.
' Row 0 carries every per-schedule value in eight blocks of 23 words, plus one charge-override
' word per schedule starting at column 184. Rows 1 to 3 only supply the extra digital output
' selections at each block's offset 17. The shared configuration version number and multi-phase
' flag decide which groups are loaded and which only have their change highlighting cleared.
Partial Module mConfig

#Region "System Scheduler"

    ''' <summary>
    ''' Fills every System Scheduler control on fclsMain from ArrayOfSystemSchedulerValues and
    ''' passes HighLightChanges on to each helper. The array is only read here, never reassigned or
    ''' written, even though it is taken ByRef. Before the call,
    ''' InverterConfigurationSettingsVersionNumber and MultiPhase_L2InUse must already describe the
    ''' data being loaded, because both are read several times as the routine runs. The array needs
    ''' at least 183 columns in row 0 for version 22 or later and 192 for version 29 or later. For
    ''' version 38 or later it also needs rows 1 to 3 when the multi-phase condition holds. Smaller
    ''' arrays raise IndexOutOfRangeException partway through, after some controls have already been
    ''' changed.
    ''' </summary>
    Public Sub subLoadArrayToSettings_SystemScheduler(ByRef ArrayOfSystemSchedulerValues As UShort(,), ByVal HighLightChanges As Boolean, _
                                                      ByVal InvModel As String, _
                                                      ByVal ArraySource As enConfigSource)


        ' Scratch value that holds the low byte of each packed date word. It is reused for all
        ' sixteen start and stop dates, so each value is consumed by the very next call before it
        ' is overwritten.
        Dim tempDate As UShort

        ' Called first, before any control is written, so that whatever it does to the scheduler
        ' controls is already in effect while the values below are applied.
        InhibitNewFunctionsInSystemScheduler()

        ' Every dotted member inside this block refers to fclsMain. The later version-29 and
        ' version-38 sections name fclsMain explicitly, but they sit inside the same With and
        ' therefore address the same form instance.
        With fclsMain
            ' From version 22 on, row 0 is laid out as eight consecutive 23-word blocks, one per
            ' schedule, and schedule n starts at column 23*(n-1). Each block lists enable at
            ' offset 0, day at 1, start and stop time at 2 and 3, five power values at 4 to 8,
            ' three SoC values at 9 to 11, and lockouts and I/O at 12 to 18. The packed start and
            ' stop dates sit at 19 and 20, and charger lockout via SoC sits at 21. Below version
            ' 22 nothing is read from the array at all.
            If InverterConfigurationSettingsVersionNumber >= 22 Then
                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 19) And &HFF
                ' The word is split into its two bytes: the low byte goes in as the first value
                ' and the high byte as the second. For example, &H0C1F (3103) gives a low byte of
                ' &H1F, which is 31, and a high byte of &H0C00/256, which is 12. The "/" operator
                ' produces a Double, but the masked value is always a multiple of 256, so the
                ' quotient is a whole number from 0 to 255 and CUShort converts it without any
                ' rounding.
                subUpdateDayMonthSetting(.dtpSystemSchedule1StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 19) And &HFF00) / 256)), HighLightChanges)
                ' The stop date uses the same packing, one word later at offset 20 of schedule 1's
                ' block, which is column 20.
                tempDate = ArrayOfSystemSchedulerValues(0, 20) And &HFF
                ' The high byte is isolated the same way as for the start date, so both date
                ' pickers receive their two values in the same low-then-high order.
                subUpdateDayMonthSetting(.dtpSystemSchedule1StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 20) And &HFF00) / 256)), HighLightChanges)
                ' Column 0 of row 0 is the first word of schedule 1's block. The same
                ' logical-setting helper handles the enable flag, the inverter lockout at offset
                ' 12 and the AC source disconnect at offset 18.
                subUpdateLogicalSetting(.cbSystemSchedule1Enable, ArrayOfSystemSchedulerValues(0, 0), HighLightChanges)
                ' The day selection word sits at offset 1. It goes to its own schedule-specific
                ' helper rather than a plain numeric update.
                subUpdateScheduleSetting(.cbSystemSchedule1Day, ArrayOfSystemSchedulerValues(0, 1), HighLightChanges)
                ' Start and stop times are single words at offsets 2 and 3, and each is converted
                ' into a time picker value by subUpdateTimeSetting.
                subUpdateTimeSetting(.dtpSystemSchedule1StartTime, ArrayOfSystemSchedulerValues(0, 2), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule1StopTime, ArrayOfSystemSchedulerValues(0, 3), HighLightChanges)
                ' Each power value is one stored word that updates a pair of controls, the numeric
                ' box and its units combo box. Offsets 4 to 8 and offset 14 all follow this
                ' pattern.
                subUpdateInputPowerSetting(.nudSystemSchedule1AcInputCapacity, .cbSystemSchedule1AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 4), HighLightChanges)
                ' The AC export capacity sits at offset 5, directly after the AC input capacity.
                subUpdateInputPowerSetting(.nudSystemSchedule1AcExportCapacity, .cbSystemSchedule1AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 5), HighLightChanges)
                ' Offsets 6, 7 and 8 hold the three inverter DC capacities in the order support,
                ' charge, then charge via SoC.
                subUpdateInputPowerSetting(.nudSystemSchedule1InvDcSupportCapacity, .cbSystemSchedule1InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 6), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule1InvDcChargeCapacity, .cbSystemSchedule1InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 7), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule1InvDcChargeCapacityViaSoC, .cbSystemSchedule1InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 8), HighLightChanges)
                ' Offsets 9 to 11 hold the three SoC thresholds, and all three go through the same
                ' deci-unit helper, so any change to their scaling applies to all three at once.
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule1MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 9), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule1SoCStartCharging, ArrayOfSystemSchedulerValues(0, 10), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule1SoCStopCharging, ArrayOfSystemSchedulerValues(0, 11), HighLightChanges)
                ' Offset 12 is read as a logical setting, unlike the charger lockout at offset 13,
                ' which has its own helper.
                subUpdateLogicalSetting(.cbSystemSchedule1InverterLockout, ArrayOfSystemSchedulerValues(0, 12), HighLightChanges)
                ' The charger lockout helper is also used for offset 21 (charger lockout via SoC),
                ' so both lockout combo boxes are interpreted the same way.
                subUpdateChargerLockoutSetting(.cbSystemSchedule1ChargerLockout, ArrayOfSystemSchedulerValues(0, 13), HighLightChanges)
                ' Export on demand, at offset 14, is the sixth power word and uses the same
                ' numeric-plus-units pairing as offsets 4 to 8.
                subUpdateInputPowerSetting(.nudSystemSchedule1ExportOnDemand, .cbSystemSchedule1ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 14), HighLightChanges)
                ' Offsets 15 to 17 are the digital input, its edge or level, and the digital
                ' output. Only offset 17 is repeated in rows 1 to 3, in the version-38 sections
                ' near the end of the routine.
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule1DigitalInput, ArrayOfSystemSchedulerValues(0, 15), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule1DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 16), HighLightChanges)
                ' Column 17 in row 0 is this schedule's first output selection. Columns 17 in rows
                ' 1, 2 and 3 feed the _L2, _L3 and _L4 output combo boxes further down.
                subUpdateOutputSelectionSetting(.cbSystemSchedule1DigitalOutput, ArrayOfSystemSchedulerValues(0, 17), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule1AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 18), HighLightChanges)
                ' Offset 21 comes after the two date words in the stored layout, so it is read
                ' last here even though its control sits beside the other lockout settings.
                subUpdateChargerLockoutSetting(.cbSystemSchedule1ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 21), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 42) And &HFF
                ' Schedule 2's block starts at column 23, so its start date word is at 23+19,
                ' which is 42, and its stop date word is at 43.
                subUpdateDayMonthSetting(.dtpSystemSchedule2StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 42) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 43) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule2StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 43) And &HFF00) / 256)), HighLightChanges)
                ' Enable is at the base of block 2, column 23, and the remaining offsets follow
                ' the same order as schedule 1.
                subUpdateLogicalSetting(.cbSystemSchedule2Enable, ArrayOfSystemSchedulerValues(0, 23), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule2Day, ArrayOfSystemSchedulerValues(0, 24), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule2StartTime, ArrayOfSystemSchedulerValues(0, 25), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule2StopTime, ArrayOfSystemSchedulerValues(0, 26), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule2AcInputCapacity, .cbSystemSchedule2AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 27), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule2AcExportCapacity, .cbSystemSchedule2AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 28), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule2InvDcSupportCapacity, .cbSystemSchedule2InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 29), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule2InvDcChargeCapacity, .cbSystemSchedule2InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 30), HighLightChanges)
                ' 23+8 gives column 31, the charge-via-SoC capacity of schedule 2.
                subUpdateInputPowerSetting(.nudSystemSchedule2InvDcChargeCapacityViaSoC, .cbSystemSchedule2InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 31), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule2MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 32), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule2SoCStartCharging, ArrayOfSystemSchedulerValues(0, 33), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule2SoCStopCharging, ArrayOfSystemSchedulerValues(0, 34), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule2InverterLockout, ArrayOfSystemSchedulerValues(0, 35), HighLightChanges)
                ' 23+13 gives column 36, schedule 2's charger lockout.
                subUpdateChargerLockoutSetting(.cbSystemSchedule2ChargerLockout, ArrayOfSystemSchedulerValues(0, 36), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule2ExportOnDemand, .cbSystemSchedule2ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 37), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule2DigitalInput, ArrayOfSystemSchedulerValues(0, 38), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule2DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 39), HighLightChanges)
                ' 23+17 gives column 40, the same column that rows 1 to 3 use for schedule 2's L2,
                ' L3 and L4 outputs.
                subUpdateOutputSelectionSetting(.cbSystemSchedule2DigitalOutput, ArrayOfSystemSchedulerValues(0, 40), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule2AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 41), HighLightChanges)
                ' 23+21 gives column 44, the last word of block 2 read here.
                subUpdateChargerLockoutSetting(.cbSystemSchedule2ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 44), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 65) And &HFF
                ' Schedule 3's block starts at 2*23, which is 46, so the date words are at 46+19 =
                ' 65 and 46+20 = 66.
                subUpdateDayMonthSetting(.dtpSystemSchedule3StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 65) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 66) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule3StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 66) And &HFF00) / 256)), HighLightChanges)
                ' Column 46 is schedule 3's enable flag, at offset 0 of block 3.
                subUpdateLogicalSetting(.cbSystemSchedule3Enable, ArrayOfSystemSchedulerValues(0, 46), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule3Day, ArrayOfSystemSchedulerValues(0, 47), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule3StartTime, ArrayOfSystemSchedulerValues(0, 48), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule3StopTime, ArrayOfSystemSchedulerValues(0, 49), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule3AcInputCapacity, .cbSystemSchedule3AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 50), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule3AcExportCapacity, .cbSystemSchedule3AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 51), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule3InvDcSupportCapacity, .cbSystemSchedule3InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 52), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule3InvDcChargeCapacity, .cbSystemSchedule3InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 53), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule3InvDcChargeCapacityViaSoC, .cbSystemSchedule3InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 54), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule3MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 55), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule3SoCStartCharging, ArrayOfSystemSchedulerValues(0, 56), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule3SoCStopCharging, ArrayOfSystemSchedulerValues(0, 57), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule3InverterLockout, ArrayOfSystemSchedulerValues(0, 58), HighLightChanges)
                subUpdateChargerLockoutSetting(.cbSystemSchedule3ChargerLockout, ArrayOfSystemSchedulerValues(0, 59), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule3ExportOnDemand, .cbSystemSchedule3ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 60), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule3DigitalInput, ArrayOfSystemSchedulerValues(0, 61), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule3DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 62), HighLightChanges)
                ' 46+17 gives column 63, which is repeated in rows 1 to 3 for schedule 3's extra
                ' outputs.
                subUpdateOutputSelectionSetting(.cbSystemSchedule3DigitalOutput, ArrayOfSystemSchedulerValues(0, 63), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule3AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 64), HighLightChanges)
                ' 46+21 gives column 67 for schedule 3's charger lockout via SoC.
                subUpdateChargerLockoutSetting(.cbSystemSchedule3ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 67), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 88) And &HFF
                ' Schedule 4 starts at 3*23, which is 69, so its date words are at 88 and 89.
                subUpdateDayMonthSetting(.dtpSystemSchedule4StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 88) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 89) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule4StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 89) And &HFF00) / 256)), HighLightChanges)
                ' Column 69 holds schedule 4's enable, and the time words follow at 71 and 72.
                subUpdateLogicalSetting(.cbSystemSchedule4Enable, ArrayOfSystemSchedulerValues(0, 69), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule4Day, ArrayOfSystemSchedulerValues(0, 70), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule4StartTime, ArrayOfSystemSchedulerValues(0, 71), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule4StopTime, ArrayOfSystemSchedulerValues(0, 72), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule4AcInputCapacity, .cbSystemSchedule4AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 73), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule4AcExportCapacity, .cbSystemSchedule4AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 74), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule4InvDcSupportCapacity, .cbSystemSchedule4InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 75), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule4InvDcChargeCapacity, .cbSystemSchedule4InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 76), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule4InvDcChargeCapacityViaSoC, .cbSystemSchedule4InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 77), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule4MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 78), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule4SoCStartCharging, ArrayOfSystemSchedulerValues(0, 79), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule4SoCStopCharging, ArrayOfSystemSchedulerValues(0, 80), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule4InverterLockout, ArrayOfSystemSchedulerValues(0, 81), HighLightChanges)
                subUpdateChargerLockoutSetting(.cbSystemSchedule4ChargerLockout, ArrayOfSystemSchedulerValues(0, 82), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule4ExportOnDemand, .cbSystemSchedule4ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 83), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule4DigitalInput, ArrayOfSystemSchedulerValues(0, 84), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule4DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 85), HighLightChanges)
                ' 69+17 gives column 86 for schedule 4's row-0 digital output.
                subUpdateOutputSelectionSetting(.cbSystemSchedule4DigitalOutput, ArrayOfSystemSchedulerValues(0, 86), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule4AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 87), HighLightChanges)
                ' 69+21 gives column 90 for schedule 4's charger lockout via SoC.
                subUpdateChargerLockoutSetting(.cbSystemSchedule4ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 90), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 111) And &HFF
                ' Schedule 5 starts at 4*23, which is 92, so its date words are at 92+19 = 111 and
                ' 112.
                subUpdateDayMonthSetting(.dtpSystemSchedule5StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 111) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 112) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule5StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 112) And &HFF00) / 256)), HighLightChanges)
                ' Column 92 holds schedule 5's enable. A change to the block width would move
                ' every index from here onward.
                subUpdateLogicalSetting(.cbSystemSchedule5Enable, ArrayOfSystemSchedulerValues(0, 92), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule5Day, ArrayOfSystemSchedulerValues(0, 93), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule5StartTime, ArrayOfSystemSchedulerValues(0, 94), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule5StopTime, ArrayOfSystemSchedulerValues(0, 95), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule5AcInputCapacity, .cbSystemSchedule5AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 96), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule5AcExportCapacity, .cbSystemSchedule5AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 97), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule5InvDcSupportCapacity, .cbSystemSchedule5InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 98), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule5InvDcChargeCapacity, .cbSystemSchedule5InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 99), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule5InvDcChargeCapacityViaSoC, .cbSystemSchedule5InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 100), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule5MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 101), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule5SoCStartCharging, ArrayOfSystemSchedulerValues(0, 102), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule5SoCStopCharging, ArrayOfSystemSchedulerValues(0, 103), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule5InverterLockout, ArrayOfSystemSchedulerValues(0, 104), HighLightChanges)
                subUpdateChargerLockoutSetting(.cbSystemSchedule5ChargerLockout, ArrayOfSystemSchedulerValues(0, 105), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule5ExportOnDemand, .cbSystemSchedule5ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 106), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule5DigitalInput, ArrayOfSystemSchedulerValues(0, 107), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule5DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 108), HighLightChanges)
                ' 92+17 gives column 109, also read from rows 1 to 3 for schedule 5.
                subUpdateOutputSelectionSetting(.cbSystemSchedule5DigitalOutput, ArrayOfSystemSchedulerValues(0, 109), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule5AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 110), HighLightChanges)
                ' 92+21 gives column 113 for schedule 5's charger lockout via SoC.
                subUpdateChargerLockoutSetting(.cbSystemSchedule5ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 113), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 134) And &HFF
                ' Schedule 6 starts at 5*23, which is 115, so its dates are at 134 and 135.
                subUpdateDayMonthSetting(.dtpSystemSchedule6StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 134) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 135) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule6StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 135) And &HFF00) / 256)), HighLightChanges)
                ' Column 115 holds schedule 6's enable flag.
                subUpdateLogicalSetting(.cbSystemSchedule6Enable, ArrayOfSystemSchedulerValues(0, 115), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule6Day, ArrayOfSystemSchedulerValues(0, 116), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule6StartTime, ArrayOfSystemSchedulerValues(0, 117), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule6StopTime, ArrayOfSystemSchedulerValues(0, 118), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule6AcInputCapacity, .cbSystemSchedule6AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 119), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule6AcExportCapacity, .cbSystemSchedule6AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 120), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule6InvDcSupportCapacity, .cbSystemSchedule6InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 121), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule6InvDcChargeCapacity, .cbSystemSchedule6InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 122), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule6InvDcChargeCapacityViaSoC, .cbSystemSchedule6InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 123), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule6MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 124), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule6SoCStartCharging, ArrayOfSystemSchedulerValues(0, 125), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule6SoCStopCharging, ArrayOfSystemSchedulerValues(0, 126), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule6InverterLockout, ArrayOfSystemSchedulerValues(0, 127), HighLightChanges)
                subUpdateChargerLockoutSetting(.cbSystemSchedule6ChargerLockout, ArrayOfSystemSchedulerValues(0, 128), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule6ExportOnDemand, .cbSystemSchedule6ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 129), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule6DigitalInput, ArrayOfSystemSchedulerValues(0, 130), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule6DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 131), HighLightChanges)
                ' 115+17 gives column 132, the digital output column reused in rows 1 to 3.
                subUpdateOutputSelectionSetting(.cbSystemSchedule6DigitalOutput, ArrayOfSystemSchedulerValues(0, 132), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule6AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 133), HighLightChanges)
                ' 115+21 gives column 136 for schedule 6's charger lockout via SoC.
                subUpdateChargerLockoutSetting(.cbSystemSchedule6ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 136), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 157) And &HFF
                ' Schedule 7 starts at 6*23, which is 138, so its dates are at 157 and 158.
                subUpdateDayMonthSetting(.dtpSystemSchedule7StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 157) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 158) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule7StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 158) And &HFF00) / 256)), HighLightChanges)
                ' Column 138 holds schedule 7's enable flag.
                subUpdateLogicalSetting(.cbSystemSchedule7Enable, ArrayOfSystemSchedulerValues(0, 138), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule7Day, ArrayOfSystemSchedulerValues(0, 139), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule7StartTime, ArrayOfSystemSchedulerValues(0, 140), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule7StopTime, ArrayOfSystemSchedulerValues(0, 141), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule7AcInputCapacity, .cbSystemSchedule7AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 142), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule7AcExportCapacity, .cbSystemSchedule7AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 143), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule7InvDcSupportCapacity, .cbSystemSchedule7InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 144), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule7InvDcChargeCapacity, .cbSystemSchedule7InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 145), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule7InvDcChargeCapacityViaSoC, .cbSystemSchedule7InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 146), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule7MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 147), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule7SoCStartCharging, ArrayOfSystemSchedulerValues(0, 148), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule7SoCStopCharging, ArrayOfSystemSchedulerValues(0, 149), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule7InverterLockout, ArrayOfSystemSchedulerValues(0, 150), HighLightChanges)
                subUpdateChargerLockoutSetting(.cbSystemSchedule7ChargerLockout, ArrayOfSystemSchedulerValues(0, 151), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule7ExportOnDemand, .cbSystemSchedule7ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 152), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule7DigitalInput, ArrayOfSystemSchedulerValues(0, 153), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule7DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 154), HighLightChanges)
                ' 138+17 gives column 155 for schedule 7's output selection.
                subUpdateOutputSelectionSetting(.cbSystemSchedule7DigitalOutput, ArrayOfSystemSchedulerValues(0, 155), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule7AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 156), HighLightChanges)
                ' 138+21 gives column 159 for schedule 7's charger lockout via SoC.
                subUpdateChargerLockoutSetting(.cbSystemSchedule7ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 159), HighLightChanges)

                'Start & Stop Dates have been added, so add support for these parameters here ......
                'Note that Start+Stop date are packed into 16 bits, each of them limited to values f 1..31
                tempDate = ArrayOfSystemSchedulerValues(0, 180) And &HFF
                ' Schedule 8 starts at 7*23, which is 161, so its dates are at 180 and 181.
                subUpdateDayMonthSetting(.dtpSystemSchedule8StartDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 180) And &HFF00) / 256)), HighLightChanges)
                tempDate = ArrayOfSystemSchedulerValues(0, 181) And &HFF
                subUpdateDayMonthSetting(.dtpSystemSchedule8StopDate, tempDate, CUShort(((ArrayOfSystemSchedulerValues(0, 181) And &HFF00) / 256)), HighLightChanges)
                ' Column 161 holds schedule 8's enable, the base of the final 23-word block.
                subUpdateLogicalSetting(.cbSystemSchedule8Enable, ArrayOfSystemSchedulerValues(0, 161), HighLightChanges)
                subUpdateScheduleSetting(.cbSystemSchedule8Day, ArrayOfSystemSchedulerValues(0, 162), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule8StartTime, ArrayOfSystemSchedulerValues(0, 163), HighLightChanges)
                subUpdateTimeSetting(.dtpSystemSchedule8StopTime, ArrayOfSystemSchedulerValues(0, 164), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule8AcInputCapacity, .cbSystemSchedule8AcInputCapacityUnits, ArrayOfSystemSchedulerValues(0, 165), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule8AcExportCapacity, .cbSystemSchedule8AcExportCapacityUnits, ArrayOfSystemSchedulerValues(0, 166), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule8InvDcSupportCapacity, .cbSystemSchedule8InvDcSupportCapacityUnits, ArrayOfSystemSchedulerValues(0, 167), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule8InvDcChargeCapacity, .cbSystemSchedule8InvDcChargeCapacityUnits, ArrayOfSystemSchedulerValues(0, 168), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule8InvDcChargeCapacityViaSoC, .cbSystemSchedule8InvDcChargeCapacityViaSoCUnits, ArrayOfSystemSchedulerValues(0, 169), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule8MinSoCToSupportLoad, ArrayOfSystemSchedulerValues(0, 170), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule8SoCStartCharging, ArrayOfSystemSchedulerValues(0, 171), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudSystemSchedule8SoCStopCharging, ArrayOfSystemSchedulerValues(0, 172), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule8InverterLockout, ArrayOfSystemSchedulerValues(0, 173), HighLightChanges)
                subUpdateChargerLockoutSetting(.cbSystemSchedule8ChargerLockout, ArrayOfSystemSchedulerValues(0, 174), HighLightChanges)
                subUpdateInputPowerSetting(.nudSystemSchedule8ExportOnDemand, .cbSystemSchedule8ExportOnDemandUnits, ArrayOfSystemSchedulerValues(0, 175), HighLightChanges)
                subUpdateDigitalInputSelectionSetting(.cbSystemSchedule8DigitalInput, ArrayOfSystemSchedulerValues(0, 176), HighLightChanges)
                subUpdateLevelSelectionSetting(.cbSystemSchedule8DigitalInputEdge, ArrayOfSystemSchedulerValues(0, 177), HighLightChanges)
                ' 161+17 gives column 178, the last column that rows 1 to 3 supply.
                subUpdateOutputSelectionSetting(.cbSystemSchedule8DigitalOutput, ArrayOfSystemSchedulerValues(0, 178), HighLightChanges)
                subUpdateLogicalSetting(.cbSystemSchedule8AcSourceDisconnect, ArrayOfSystemSchedulerValues(0, 179), HighLightChanges)
                ' 161+21 gives column 182, the highest row-0 index needed for a version-22 array.
                subUpdateChargerLockoutSetting(.cbSystemSchedule8ChargerLockoutViaSoC, ArrayOfSystemSchedulerValues(0, 182), HighLightChanges)
            Else
                ' For configurations older than version 22, no scheduler values are read, so each
                ' control keeps whatever value it already had. Only its change highlighting is
                ' turned off, so that a previous load does not leave it marked as changed.
                .DoChangeHighLighting(.cbSystemSchedule1Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule1Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule1StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule1StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule1AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule1AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule1InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule1InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule1InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule1MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule1SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule1SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule1InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule1ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule1ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule1DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule1DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule1DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule1AcSourceDisconnect, False)
                ' The two date pickers and the charger-lockout-via-SoC box are listed after the
                ' other controls of each schedule, but they are cleared just like the rest.
                .DoChangeHighLighting(.dtpSystemSchedule1StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule1StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule1ChargerLockoutViaSoC, False)
                ' Schedule 2's controls are cleared in the same order as schedule 1's.
                .DoChangeHighLighting(.cbSystemSchedule2Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule2Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule2StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule2StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule2AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule2AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule2InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule2InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule2InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule2MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule2SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule2SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule2InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule2ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule2ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule2DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule2DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule2DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule2AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule2StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule2StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule2ChargerLockoutViaSoC, False)
                ' Schedule 3 is cleared with the same control list.
                .DoChangeHighLighting(.cbSystemSchedule3Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule3Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule3StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule3StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule3AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule3AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule3InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule3InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule3InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule3MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule3SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule3SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule3InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule3ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule3ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule3DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule3DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule3DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule3AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule3StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule3StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule3ChargerLockoutViaSoC, False)
                ' Schedule 4 is cleared with the same control list.
                .DoChangeHighLighting(.cbSystemSchedule4Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule4Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule4StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule4StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule4AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule4AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule4InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule4InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule4InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule4MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule4SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule4SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule4InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule4ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule4ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule4DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule4DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule4DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule4AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule4StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule4StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule4ChargerLockoutViaSoC, False)
                ' Schedule 5 is cleared with the same control list.
                .DoChangeHighLighting(.cbSystemSchedule5Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule5Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule5StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule5StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule5AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule5AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule5InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule5InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule5InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule5MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule5SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule5SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule5InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule5ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule5ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule5DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule5DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule5DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule5AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule5StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule5StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule5ChargerLockoutViaSoC, False)
                ' Schedule 6 is cleared with the same control list.
                .DoChangeHighLighting(.cbSystemSchedule6Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule6Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule6StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule6StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule6AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule6AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule6InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule6InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule6InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule6MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule6SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule6SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule6InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule6ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule6ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule6DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule6DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule6DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule6AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule6StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule6StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule6ChargerLockoutViaSoC, False)
                ' Schedule 7 is cleared with the same control list.
                .DoChangeHighLighting(.cbSystemSchedule7Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule7Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule7StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule7StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule7AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule7AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule7InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule7InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule7InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule7MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule7SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule7SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule7InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule7ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule7ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule7DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule7DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule7DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule7AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule7StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule7StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule7ChargerLockoutViaSoC, False)

                ' Schedule 8 closes the list: every schedule control that the version-22 branch
                ' fills is un-highlighted here, one call per control.
                .DoChangeHighLighting(.cbSystemSchedule8Enable, False)
                .DoChangeHighLighting(.cbSystemSchedule8Day, False)
                .DoChangeHighLighting(.dtpSystemSchedule8StartTime, False)
                .DoChangeHighLighting(.dtpSystemSchedule8StopTime, False)
                .DoChangeHighLighting(.nudSystemSchedule8AcInputCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule8AcExportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule8InvDcSupportCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule8InvDcChargeCapacity, False)
                .DoChangeHighLighting(.nudSystemSchedule8InvDcChargeCapacityViaSoC, False)
                .DoChangeHighLighting(.nudSystemSchedule8MinSoCToSupportLoad, False)
                .DoChangeHighLighting(.nudSystemSchedule8SoCStartCharging, False)
                .DoChangeHighLighting(.nudSystemSchedule8SoCStopCharging, False)
                .DoChangeHighLighting(.cbSystemSchedule8InverterLockout, False)
                .DoChangeHighLighting(.cbSystemSchedule8ChargerLockout, False)
                .DoChangeHighLighting(.nudSystemSchedule8ExportOnDemand, False)
                .DoChangeHighLighting(.cbSystemSchedule8DigitalInput, False)
                .DoChangeHighLighting(.cbSystemSchedule8DigitalInputEdge, False)
                .DoChangeHighLighting(.cbSystemSchedule8DigitalOutput, False)
                .DoChangeHighLighting(.cbSystemSchedule8AcSourceDisconnect, False)
                .DoChangeHighLighting(.dtpSystemSchedule8StartDate, False)
                .DoChangeHighLighting(.dtpSystemSchedule8StopDate, False)
                .DoChangeHighLighting(.cbSystemSchedule8ChargerLockoutViaSoC, False)
            End If

            ' Version 29 adds one charge-override word per schedule. It is stored after the eight
            ' blocks, whose 8*23 = 184 words fill columns 0 to 183, so the override words take
            ' columns 184 to 191 contiguously instead of following the 23-word stride.
            If InverterConfigurationSettingsVersionNumber >= 29 Then
                ' Schedule n reads column 183+n, so schedule 1 reads 184 and schedule 8 reads 191.
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule1ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 184), HighLightChanges)
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule2ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 185), HighLightChanges)
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule3ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 186), HighLightChanges)
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule4ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 187), HighLightChanges)
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule5ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 188), HighLightChanges)
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule6ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 189), HighLightChanges)
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule7ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 190), HighLightChanges)
                ' Column 191 is the highest index this routine reads in row 0, so version-29 data
                ' needs at least 192 columns.
                subUpdateChargerOverrideACSourceLimitSetting(fclsMain.cbSystemSchedule8ChargeOverrideACSource, ArrayOfSystemSchedulerValues(0, 191), HighLightChanges)
            Else
                ' Older configurations leave the override boxes unchanged and only turn off their
                ' highlighting.
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule1ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule2ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule3ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule4ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule5ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule6ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule7ChargeOverrideACSource, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule8ChargeOverrideACSource, False)
            End If

            ' The extra L2 outputs load only from version 38 on, and only when MultiPhase_L2InUse
            ' is set or the array did not come from the inverter. For example, version 40 from the
            ' inverter with the flag False gives True And (False Or False), which is False, so the
            ' boxes are only cleared. The same data from another source gives True And (False Or
            ' True), which is True, so they are loaded.
            If (InverterConfigurationSettingsVersionNumber >= 38) And (MultiPhase_L2InUse = True Or ArraySource <> enConfigSource.Inverter) Then
                ' Row 1 reuses the digital output columns of row 0, 23*(n-1)+17 for schedule n, so
                ' schedule 1 reads column 17 and schedule 8 reads column 178.
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule1DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 17), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule2DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 40), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule3DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 63), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule4DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 86), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule5DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 109), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule6DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 132), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule7DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 155), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule8DigitalOutput_L2, ArrayOfSystemSchedulerValues(1, 178), HighLightChanges)
            Else
                ' When the condition fails, the L2 output boxes keep their previous selections and
                ' only lose their highlighting.
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule1DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule2DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule3DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule4DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule5DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule6DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule7DigitalOutput_L2, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule8DigitalOutput_L2, False)
            End If

            ' The condition is identical to the L2 section's and depends on the same two inputs,
            ' so the L2, L3 and L4 boxes are always either loaded together or cleared together.
            If (InverterConfigurationSettingsVersionNumber >= 38) And (MultiPhase_L2InUse = True Or ArraySource <> enConfigSource.Inverter) Then
                ' Row 2 supplies the L3 outputs from the same columns 17, 40, 63, and so on up to
                ' 178.
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule1DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 17), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule2DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 40), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule3DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 63), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule4DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 86), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule5DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 109), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule6DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 132), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule7DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 155), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule8DigitalOutput_L3, ArrayOfSystemSchedulerValues(2, 178), HighLightChanges)
            Else
                ' The L3 boxes keep their current values and only have their highlighting removed.
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule1DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule2DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule3DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule4DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule5DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule6DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule7DigitalOutput_L3, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule8DigitalOutput_L3, False)
            End If

            ' This is the same test a third time, now for row 3. The array therefore needs a first
            ' dimension of at least 4 whenever this branch runs.
            If (InverterConfigurationSettingsVersionNumber >= 38) And (MultiPhase_L2InUse = True Or ArraySource <> enConfigSource.Inverter) Then
                ' Row 3 supplies the L4 outputs from the same eight digital output columns.
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule1DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 17), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule2DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 40), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule3DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 63), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule4DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 86), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule5DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 109), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule6DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 132), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule7DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 155), HighLightChanges)
                subUpdateOutputSelectionSetting(fclsMain.cbSystemSchedule8DigitalOutput_L4, ArrayOfSystemSchedulerValues(3, 178), HighLightChanges)
            Else
                ' The L4 boxes keep their values and only have their highlighting turned off,
                ' which completes the version-gated sections.
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule1DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule2DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule3DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule4DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule5DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule6DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule7DigitalOutput_L4, False)
                fclsMain.DoChangeHighLighting(fclsMain.cbSystemSchedule8DigitalOutput_L4, False)
            End If

            ' This check runs once, after every control in this routine has been updated or
            ' cleared, so it sees the final state of the whole scheduler page.
            If HighLightChanges = False Then
                ' Called only when the load was requested without change highlighting. When
                ' highlighting is on, this step is skipped and the tabs are left as the update
                ' helpers set them.
                subRemoveStarsFromAllTabs()
            End If
        End With

    End Sub

#End Region

End Module
