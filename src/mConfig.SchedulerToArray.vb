' Builds the system scheduler settings as a 4 x 256 UInt16 table by reading eight identical groups
' of controls on fclsMain and converting each value through the module's helpers. Row 0 is filled
' first, with 23 columns per schedule plus one charge-override column per schedule in columns 184
' to 191. Row 1 is then duplicated from row 0, and its inverter-lockout and AC-source-disconnect
' fields are forced to the "Disabled" value. Rows 2 and 3 are duplicated from that edited row 1.
' Finally, rows 1 to 3 each receive their own digital-output choice from the controls suffixed
' _L2, _L3 and _L4.
Partial Module mConfig

    'current system scheduler value settings
    '------------------------------------------------------------------------------------------------------------------
    Function fnLoadSettingsToArray_SystemScheduler() As UInt16(,)

        ' Every control read in this function comes from fclsMain through this With block, so the
        ' form and its controls must exist when the function is called. The Return sits inside the
        ' block, which VB allows, and it leaves the block normally.
        With fclsMain

            ' Rows are indexed 0 to 3 and columns 0 to 255. Columns above 191 are never assigned
            ' here, so in row 0 they keep the zero default.
            Dim tSettings_SystemScheduler_L1(,) As UInt16

            ' ReDim allocates a new zero-filled array, so any slot not assigned below reads as 0,
            ' and each call starts from an all-zero table instead of reusing an earlier result.
            ReDim tSettings_SystemScheduler_L1(3, 255)

            ' Schedule n occupies columns (n-1)*23 to (n-1)*23+22 of row 0, and every block uses
            ' the same offsets: 0 enable, 1 day, 2 and 3 start and stop time, 4 to 8 capacities, 9
            ' to 11 deci-unit values, 12 inverter lockout, 13 charger lockout, 14 export on
            ' demand, 15 to 17 digital input, edge and output, 18 AC source disconnect, 19 and 20
            ' packed dates, 21 charger lockout via SoC, and 22 a constant. For example, schedule 4
            ' has base 3*23 = 69, so its day lands in column 70.
            tSettings_SystemScheduler_L1(0, 0) = fnGetComboBoxValue(.cbSystemSchedule1Enable)
            tSettings_SystemScheduler_L1(0, 1) = fnGetComboBoxValue(.cbSystemSchedule1Day)
            ' Start and stop times both go through fnGetTimeValue, so the two slots share one
            ' encoding, and any change to that helper changes the time slots of all eight
            ' schedules together.
            tSettings_SystemScheduler_L1(0, 2) = fnGetTimeValue(.dtpSystemSchedule1StartTime)
            tSettings_SystemScheduler_L1(0, 3) = fnGetTimeValue(.dtpSystemSchedule1StopTime)

            ' Each capacity pairs a numeric up-down with its own units combo box. Every such call
            ' in this function passes 0 as the third argument, and offsets 4 to 8 and 14 are the
            ' only ones read this way.
            tSettings_SystemScheduler_L1(0, 4) = fnGetInputPowerSettingValue(.nudSystemSchedule1AcInputCapacity, .cbSystemSchedule1AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 5) = fnGetInputPowerSettingValue(.nudSystemSchedule1AcExportCapacity, .cbSystemSchedule1AcExportCapacityUnits, 0)

            ' Offsets 6, 7 and 8 each read their own pair of controls; offset 8 comes from the
            ' ViaSoC controls and is kept separate from the plain charge capacity at offset 7.
            tSettings_SystemScheduler_L1(0, 6) = fnGetInputPowerSettingValue(.nudSystemSchedule1InvDcSupportCapacity, .cbSystemSchedule1InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 7) = fnGetInputPowerSettingValue(.nudSystemSchedule1InvDcChargeCapacity, .cbSystemSchedule1InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 8) = fnGetInputPowerSettingValue(.nudSystemSchedule1InvDcChargeCapacityViaSoC, .cbSystemSchedule1InvDcChargeCapacityViaSoCUnits, 0)

            ' Offsets 9 to 11 all go through fnGetNumericalValueWhichIsStoredInDeciUnits, and this
            ' is the only helper used for these three fields in every block.
            tSettings_SystemScheduler_L1(0, 9) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule1MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 10) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule1SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 11) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule1SoCStopCharging)
            ' Offset 12 keeps the form's inverter-lockout choice only in row 0. Row 1 later
            ' overwrites it with the Disabled value, and rows 2 and 3 inherit that override when
            ' they are copied from row 1.
            tSettings_SystemScheduler_L1(0, 12) = fnGetComboBoxValue(.cbSystemSchedule1InverterLockout)
            tSettings_SystemScheduler_L1(0, 13) = fnGetComboBoxValue(.cbSystemSchedule1ChargerLockout)
            ' Offset 14 reuses the capacity helper with a numeric value and a units box, like
            ' offsets 4 to 8, and again passes 0 as the third argument.
            tSettings_SystemScheduler_L1(0, 14) = fnGetInputPowerSettingValue(.nudSystemSchedule1ExportOnDemand, .cbSystemSchedule1ExportOnDemandUnits, 0)

            ' Offset 17, the digital output, is the only field that differs between rows 1 to 3 at
            ' the end. Row 0 keeps this value from the unsuffixed control, while rows 1 to 3 take
            ' theirs from the _L2, _L3 and _L4 controls.
            tSettings_SystemScheduler_L1(0, 15) = fnGetComboBoxValue(.cbSystemSchedule1DigitalInput)
            tSettings_SystemScheduler_L1(0, 16) = fnGetComboBoxValue(.cbSystemSchedule1DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 17) = fnGetComboBoxValue(.cbSystemSchedule1DigitalOutput)
            ' Offset 18 is the second field forced to Disabled in rows 1 to 3, so this form value
            ' survives only in row 0.
            tSettings_SystemScheduler_L1(0, 18) = fnGetComboBoxValue(.cbSystemSchedule1AcSourceDisconnect)

            ' The start date is packed into one word, with the month value in the high byte and
            ' the day value in the low byte. For example, month 3 and day 15 give 3*256 + 15 =
            ' 783, which is hex 030F. Both helpers read the same picker, and the sum fits the
            ' UInt16 slot only while it stays at or below 65535.
            tSettings_SystemScheduler_L1(0, 19) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule1StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule1StartDate)
            ' The stop date uses the same packing, so month 4 and day 20 give 4*256 + 20 = 1044.
            tSettings_SystemScheduler_L1(0, 20) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule1StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule1StopDate)
            ' Offset 21 reads the charger-lockout-via-SoC combo, which is separate from the plain
            ' charger lockout at offset 13. Neither field is changed in rows 1 to 3.
            tSettings_SystemScheduler_L1(0, 21) = fnGetComboBoxValue(.cbSystemSchedule1ChargerLockoutViaSoC)
            ' The last slot of every block is set to the constant 65535, with all sixteen bits
            ' set, without reading any control, so all eight blocks end on the same word.
            tSettings_SystemScheduler_L1(0, 22) = &HFFFF
            ' The charge-override AC source choice is not stored in the 23-slot block. It goes
            ' after all eight blocks at column 184 + (n-1), so schedule 1 uses 184 and schedule 8
            ' uses 191, the highest columns written in row 0.
            tSettings_SystemScheduler_L1(0, 184) = fnGetComboBoxValue(.cbSystemSchedule1ChargeOverrideACSource)

            ' Schedule 2 starts at 1*23 = 23 and repeats schedule 1's offsets exactly. A field
            ' added to one block must be added at the same offset in all eight, because the
            ' fixed-column edits on rows 1 to 3 below assume this spacing of 23.
            tSettings_SystemScheduler_L1(0, 23) = fnGetComboBoxValue(.cbSystemSchedule2Enable)
            tSettings_SystemScheduler_L1(0, 24) = fnGetComboBoxValue(.cbSystemSchedule2Day)
            tSettings_SystemScheduler_L1(0, 25) = fnGetTimeValue(.dtpSystemSchedule2StartTime)
            tSettings_SystemScheduler_L1(0, 26) = fnGetTimeValue(.dtpSystemSchedule2StopTime)

            tSettings_SystemScheduler_L1(0, 27) = fnGetInputPowerSettingValue(.nudSystemSchedule2AcInputCapacity, .cbSystemSchedule2AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 28) = fnGetInputPowerSettingValue(.nudSystemSchedule2AcExportCapacity, .cbSystemSchedule2AcExportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 29) = fnGetInputPowerSettingValue(.nudSystemSchedule2InvDcSupportCapacity, .cbSystemSchedule2InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 30) = fnGetInputPowerSettingValue(.nudSystemSchedule2InvDcChargeCapacity, .cbSystemSchedule2InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 31) = fnGetInputPowerSettingValue(.nudSystemSchedule2InvDcChargeCapacityViaSoC, .cbSystemSchedule2InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 32) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule2MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 33) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule2SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 34) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule2SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 35) = fnGetComboBoxValue(.cbSystemSchedule2InverterLockout)
            tSettings_SystemScheduler_L1(0, 36) = fnGetComboBoxValue(.cbSystemSchedule2ChargerLockout)
            tSettings_SystemScheduler_L1(0, 37) = fnGetInputPowerSettingValue(.nudSystemSchedule2ExportOnDemand, .cbSystemSchedule2ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 38) = fnGetComboBoxValue(.cbSystemSchedule2DigitalInput)
            tSettings_SystemScheduler_L1(0, 39) = fnGetComboBoxValue(.cbSystemSchedule2DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 40) = fnGetComboBoxValue(.cbSystemSchedule2DigitalOutput)
            tSettings_SystemScheduler_L1(0, 41) = fnGetComboBoxValue(.cbSystemSchedule2AcSourceDisconnect)

            ' Schedule 2's packed dates land in columns 42 and 43, which are 23 + 19 and 23 + 20.
            tSettings_SystemScheduler_L1(0, 42) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule2StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule2StartDate)
            tSettings_SystemScheduler_L1(0, 43) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule2StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule2StopDate)
            tSettings_SystemScheduler_L1(0, 44) = fnGetComboBoxValue(.cbSystemSchedule2ChargerLockoutViaSoC)
            ' Column 45, which is 23 + 22, closes schedule 2 with the same 65535 constant.
            tSettings_SystemScheduler_L1(0, 45) = &HFFFF
            ' Schedule 2's charge override sits at 184 + 1 = 185, outside its block of columns 23
            ' to 45.
            tSettings_SystemScheduler_L1(0, 185) = fnGetComboBoxValue(.cbSystemSchedule2ChargeOverrideACSource)

            ' Schedule 3 starts at 2*23 = 46. Its AC source disconnect at 46 + 18 = 64 and its
            ' inverter lockout at 46 + 12 = 58 are the columns later forced to Disabled in row 1.
            tSettings_SystemScheduler_L1(0, 46) = fnGetComboBoxValue(.cbSystemSchedule3Enable)
            tSettings_SystemScheduler_L1(0, 47) = fnGetComboBoxValue(.cbSystemSchedule3Day)
            tSettings_SystemScheduler_L1(0, 48) = fnGetTimeValue(.dtpSystemSchedule3StartTime)
            tSettings_SystemScheduler_L1(0, 49) = fnGetTimeValue(.dtpSystemSchedule3StopTime)

            tSettings_SystemScheduler_L1(0, 50) = fnGetInputPowerSettingValue(.nudSystemSchedule3AcInputCapacity, .cbSystemSchedule3AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 51) = fnGetInputPowerSettingValue(.nudSystemSchedule3AcExportCapacity, .cbSystemSchedule3AcExportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 52) = fnGetInputPowerSettingValue(.nudSystemSchedule3InvDcSupportCapacity, .cbSystemSchedule3InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 53) = fnGetInputPowerSettingValue(.nudSystemSchedule3InvDcChargeCapacity, .cbSystemSchedule3InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 54) = fnGetInputPowerSettingValue(.nudSystemSchedule3InvDcChargeCapacityViaSoC, .cbSystemSchedule3InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 55) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule3MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 56) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule3SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 57) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule3SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 58) = fnGetComboBoxValue(.cbSystemSchedule3InverterLockout)
            tSettings_SystemScheduler_L1(0, 59) = fnGetComboBoxValue(.cbSystemSchedule3ChargerLockout)
            tSettings_SystemScheduler_L1(0, 60) = fnGetInputPowerSettingValue(.nudSystemSchedule3ExportOnDemand, .cbSystemSchedule3ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 61) = fnGetComboBoxValue(.cbSystemSchedule3DigitalInput)
            tSettings_SystemScheduler_L1(0, 62) = fnGetComboBoxValue(.cbSystemSchedule3DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 63) = fnGetComboBoxValue(.cbSystemSchedule3DigitalOutput)
            tSettings_SystemScheduler_L1(0, 64) = fnGetComboBoxValue(.cbSystemSchedule3AcSourceDisconnect)

            tSettings_SystemScheduler_L1(0, 65) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule3StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule3StartDate)
            tSettings_SystemScheduler_L1(0, 66) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule3StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule3StopDate)
            tSettings_SystemScheduler_L1(0, 67) = fnGetComboBoxValue(.cbSystemSchedule3ChargerLockoutViaSoC)
            tSettings_SystemScheduler_L1(0, 68) = &HFFFF
            ' Column 186, which is 184 + 2, holds schedule 3's charge override.
            tSettings_SystemScheduler_L1(0, 186) = fnGetComboBoxValue(.cbSystemSchedule3ChargeOverrideACSource)

            ' Schedule 4 starts at 3*23 = 69, so its digital output is at 69 + 17 = 86, the column
            ' that rows 1 to 3 later overwrite from the _L2 to _L4 controls.
            tSettings_SystemScheduler_L1(0, 69) = fnGetComboBoxValue(.cbSystemSchedule4Enable)
            tSettings_SystemScheduler_L1(0, 70) = fnGetComboBoxValue(.cbSystemSchedule4Day)
            tSettings_SystemScheduler_L1(0, 71) = fnGetTimeValue(.dtpSystemSchedule4StartTime)
            tSettings_SystemScheduler_L1(0, 72) = fnGetTimeValue(.dtpSystemSchedule4StopTime)

            tSettings_SystemScheduler_L1(0, 73) = fnGetInputPowerSettingValue(.nudSystemSchedule4AcInputCapacity, .cbSystemSchedule4AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 74) = fnGetInputPowerSettingValue(.nudSystemSchedule4AcExportCapacity, .cbSystemSchedule4AcExportCapacityUnits, 0)

            tSettings_SystemScheduler_L1(0, 75) = fnGetInputPowerSettingValue(.nudSystemSchedule4InvDcSupportCapacity, .cbSystemSchedule4InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 76) = fnGetInputPowerSettingValue(.nudSystemSchedule4InvDcChargeCapacity, .cbSystemSchedule4InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 77) = fnGetInputPowerSettingValue(.nudSystemSchedule4InvDcChargeCapacityViaSoC, .cbSystemSchedule4InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 78) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule4MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 79) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule4SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 80) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule4SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 81) = fnGetComboBoxValue(.cbSystemSchedule4InverterLockout)
            tSettings_SystemScheduler_L1(0, 82) = fnGetComboBoxValue(.cbSystemSchedule4ChargerLockout)
            tSettings_SystemScheduler_L1(0, 83) = fnGetInputPowerSettingValue(.nudSystemSchedule4ExportOnDemand, .cbSystemSchedule4ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 84) = fnGetComboBoxValue(.cbSystemSchedule4DigitalInput)
            tSettings_SystemScheduler_L1(0, 85) = fnGetComboBoxValue(.cbSystemSchedule4DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 86) = fnGetComboBoxValue(.cbSystemSchedule4DigitalOutput)
            tSettings_SystemScheduler_L1(0, 87) = fnGetComboBoxValue(.cbSystemSchedule4AcSourceDisconnect)

            tSettings_SystemScheduler_L1(0, 88) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule4StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule4StartDate)
            tSettings_SystemScheduler_L1(0, 89) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule4StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule4StopDate)
            tSettings_SystemScheduler_L1(0, 90) = fnGetComboBoxValue(.cbSystemSchedule4ChargerLockoutViaSoC)
            tSettings_SystemScheduler_L1(0, 91) = &HFFFF
            tSettings_SystemScheduler_L1(0, 187) = fnGetComboBoxValue(.cbSystemSchedule4ChargeOverrideACSource)

            ' Schedule 5 starts at 4*23 = 92 and ends with the constant at 92 + 22 = 114.
            tSettings_SystemScheduler_L1(0, 92) = fnGetComboBoxValue(.cbSystemSchedule5Enable)
            tSettings_SystemScheduler_L1(0, 93) = fnGetComboBoxValue(.cbSystemSchedule5Day)
            tSettings_SystemScheduler_L1(0, 94) = fnGetTimeValue(.dtpSystemSchedule5StartTime)
            tSettings_SystemScheduler_L1(0, 95) = fnGetTimeValue(.dtpSystemSchedule5StopTime)

            tSettings_SystemScheduler_L1(0, 96) = fnGetInputPowerSettingValue(.nudSystemSchedule5AcInputCapacity, .cbSystemSchedule5AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 97) = fnGetInputPowerSettingValue(.nudSystemSchedule5AcExportCapacity, .cbSystemSchedule5AcExportCapacityUnits, 0)

            tSettings_SystemScheduler_L1(0, 98) = fnGetInputPowerSettingValue(.nudSystemSchedule5InvDcSupportCapacity, .cbSystemSchedule5InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 99) = fnGetInputPowerSettingValue(.nudSystemSchedule5InvDcChargeCapacity, .cbSystemSchedule5InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 100) = fnGetInputPowerSettingValue(.nudSystemSchedule5InvDcChargeCapacityViaSoC, .cbSystemSchedule5InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 101) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule5MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 102) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule5SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 103) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule5SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 104) = fnGetComboBoxValue(.cbSystemSchedule5InverterLockout)
            tSettings_SystemScheduler_L1(0, 105) = fnGetComboBoxValue(.cbSystemSchedule5ChargerLockout)
            tSettings_SystemScheduler_L1(0, 106) = fnGetInputPowerSettingValue(.nudSystemSchedule5ExportOnDemand, .cbSystemSchedule5ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 107) = fnGetComboBoxValue(.cbSystemSchedule5DigitalInput)
            tSettings_SystemScheduler_L1(0, 108) = fnGetComboBoxValue(.cbSystemSchedule5DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 109) = fnGetComboBoxValue(.cbSystemSchedule5DigitalOutput)
            tSettings_SystemScheduler_L1(0, 110) = fnGetComboBoxValue(.cbSystemSchedule5AcSourceDisconnect)

            tSettings_SystemScheduler_L1(0, 111) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule5StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule5StartDate)
            tSettings_SystemScheduler_L1(0, 112) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule5StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule5StopDate)
            tSettings_SystemScheduler_L1(0, 113) = fnGetComboBoxValue(.cbSystemSchedule5ChargerLockoutViaSoC)
            tSettings_SystemScheduler_L1(0, 114) = &HFFFF
            tSettings_SystemScheduler_L1(0, 188) = fnGetComboBoxValue(.cbSystemSchedule5ChargeOverrideACSource)

            ' Schedule 6 starts at 5*23 = 115, and its charge override goes to 184 + 5 = 189.
            tSettings_SystemScheduler_L1(0, 115) = fnGetComboBoxValue(.cbSystemSchedule6Enable)
            tSettings_SystemScheduler_L1(0, 116) = fnGetComboBoxValue(.cbSystemSchedule6Day)
            tSettings_SystemScheduler_L1(0, 117) = fnGetTimeValue(.dtpSystemSchedule6StartTime)
            tSettings_SystemScheduler_L1(0, 118) = fnGetTimeValue(.dtpSystemSchedule6StopTime)

            tSettings_SystemScheduler_L1(0, 119) = fnGetInputPowerSettingValue(.nudSystemSchedule6AcInputCapacity, .cbSystemSchedule6AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 120) = fnGetInputPowerSettingValue(.nudSystemSchedule6AcExportCapacity, .cbSystemSchedule6AcExportCapacityUnits, 0)

            tSettings_SystemScheduler_L1(0, 121) = fnGetInputPowerSettingValue(.nudSystemSchedule6InvDcSupportCapacity, .cbSystemSchedule6InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 122) = fnGetInputPowerSettingValue(.nudSystemSchedule6InvDcChargeCapacity, .cbSystemSchedule6InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 123) = fnGetInputPowerSettingValue(.nudSystemSchedule6InvDcChargeCapacityViaSoC, .cbSystemSchedule6InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 124) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule6MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 125) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule6SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 126) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule6SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 127) = fnGetComboBoxValue(.cbSystemSchedule6InverterLockout)
            tSettings_SystemScheduler_L1(0, 128) = fnGetComboBoxValue(.cbSystemSchedule6ChargerLockout)
            tSettings_SystemScheduler_L1(0, 129) = fnGetInputPowerSettingValue(.nudSystemSchedule6ExportOnDemand, .cbSystemSchedule6ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 130) = fnGetComboBoxValue(.cbSystemSchedule6DigitalInput)
            tSettings_SystemScheduler_L1(0, 131) = fnGetComboBoxValue(.cbSystemSchedule6DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 132) = fnGetComboBoxValue(.cbSystemSchedule6DigitalOutput)
            tSettings_SystemScheduler_L1(0, 133) = fnGetComboBoxValue(.cbSystemSchedule6AcSourceDisconnect)

            tSettings_SystemScheduler_L1(0, 134) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule6StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule6StartDate)
            tSettings_SystemScheduler_L1(0, 135) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule6StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule6StopDate)
            tSettings_SystemScheduler_L1(0, 136) = fnGetComboBoxValue(.cbSystemSchedule6ChargerLockoutViaSoC)
            tSettings_SystemScheduler_L1(0, 137) = &HFFFF
            tSettings_SystemScheduler_L1(0, 189) = fnGetComboBoxValue(.cbSystemSchedule6ChargeOverrideACSource)

            ' Schedule 7 starts at 6*23 = 138, and its block ends at 138 + 22 = 160.
            tSettings_SystemScheduler_L1(0, 138) = fnGetComboBoxValue(.cbSystemSchedule7Enable)
            tSettings_SystemScheduler_L1(0, 139) = fnGetComboBoxValue(.cbSystemSchedule7Day)
            tSettings_SystemScheduler_L1(0, 140) = fnGetTimeValue(.dtpSystemSchedule7StartTime)
            tSettings_SystemScheduler_L1(0, 141) = fnGetTimeValue(.dtpSystemSchedule7StopTime)

            tSettings_SystemScheduler_L1(0, 142) = fnGetInputPowerSettingValue(.nudSystemSchedule7AcInputCapacity, .cbSystemSchedule7AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 143) = fnGetInputPowerSettingValue(.nudSystemSchedule7AcExportCapacity, .cbSystemSchedule7AcExportCapacityUnits, 0)

            tSettings_SystemScheduler_L1(0, 144) = fnGetInputPowerSettingValue(.nudSystemSchedule7InvDcSupportCapacity, .cbSystemSchedule7InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 145) = fnGetInputPowerSettingValue(.nudSystemSchedule7InvDcChargeCapacity, .cbSystemSchedule7InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 146) = fnGetInputPowerSettingValue(.nudSystemSchedule7InvDcChargeCapacityViaSoC, .cbSystemSchedule7InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 147) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule7MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 148) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule7SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 149) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule7SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 150) = fnGetComboBoxValue(.cbSystemSchedule7InverterLockout)
            tSettings_SystemScheduler_L1(0, 151) = fnGetComboBoxValue(.cbSystemSchedule7ChargerLockout)
            tSettings_SystemScheduler_L1(0, 152) = fnGetInputPowerSettingValue(.nudSystemSchedule7ExportOnDemand, .cbSystemSchedule7ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 153) = fnGetComboBoxValue(.cbSystemSchedule7DigitalInput)
            tSettings_SystemScheduler_L1(0, 154) = fnGetComboBoxValue(.cbSystemSchedule7DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 155) = fnGetComboBoxValue(.cbSystemSchedule7DigitalOutput)
            tSettings_SystemScheduler_L1(0, 156) = fnGetComboBoxValue(.cbSystemSchedule7AcSourceDisconnect)

            tSettings_SystemScheduler_L1(0, 157) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule7StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule7StartDate)
            tSettings_SystemScheduler_L1(0, 158) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule7StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule7StopDate)
            tSettings_SystemScheduler_L1(0, 159) = fnGetComboBoxValue(.cbSystemSchedule7ChargerLockoutViaSoC)
            tSettings_SystemScheduler_L1(0, 160) = &HFFFF
            tSettings_SystemScheduler_L1(0, 190) = fnGetComboBoxValue(.cbSystemSchedule7ChargeOverrideACSource)

            ' Schedule 8 starts at 7*23 = 161 and ends at 183. The eight blocks therefore cover
            ' columns 0 to 183 with no gaps, and the charge-override columns begin right after at
            ' 184.
            tSettings_SystemScheduler_L1(0, 161) = fnGetComboBoxValue(.cbSystemSchedule8Enable)
            tSettings_SystemScheduler_L1(0, 162) = fnGetComboBoxValue(.cbSystemSchedule8Day)
            tSettings_SystemScheduler_L1(0, 163) = fnGetTimeValue(.dtpSystemSchedule8StartTime)
            tSettings_SystemScheduler_L1(0, 164) = fnGetTimeValue(.dtpSystemSchedule8StopTime)

            tSettings_SystemScheduler_L1(0, 165) = fnGetInputPowerSettingValue(.nudSystemSchedule8AcInputCapacity, .cbSystemSchedule8AcInputCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 166) = fnGetInputPowerSettingValue(.nudSystemSchedule8AcExportCapacity, .cbSystemSchedule8AcExportCapacityUnits, 0)

            tSettings_SystemScheduler_L1(0, 167) = fnGetInputPowerSettingValue(.nudSystemSchedule8InvDcSupportCapacity, .cbSystemSchedule8InvDcSupportCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 168) = fnGetInputPowerSettingValue(.nudSystemSchedule8InvDcChargeCapacity, .cbSystemSchedule8InvDcChargeCapacityUnits, 0)
            tSettings_SystemScheduler_L1(0, 169) = fnGetInputPowerSettingValue(.nudSystemSchedule8InvDcChargeCapacityViaSoC, .cbSystemSchedule8InvDcChargeCapacityViaSoCUnits, 0)

            tSettings_SystemScheduler_L1(0, 170) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule8MinSoCToSupportLoad)
            tSettings_SystemScheduler_L1(0, 171) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule8SoCStartCharging)
            tSettings_SystemScheduler_L1(0, 172) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudSystemSchedule8SoCStopCharging)
            tSettings_SystemScheduler_L1(0, 173) = fnGetComboBoxValue(.cbSystemSchedule8InverterLockout)
            tSettings_SystemScheduler_L1(0, 174) = fnGetComboBoxValue(.cbSystemSchedule8ChargerLockout)
            tSettings_SystemScheduler_L1(0, 175) = fnGetInputPowerSettingValue(.nudSystemSchedule8ExportOnDemand, .cbSystemSchedule8ExportOnDemandUnits, 0)

            tSettings_SystemScheduler_L1(0, 176) = fnGetComboBoxValue(.cbSystemSchedule8DigitalInput)
            tSettings_SystemScheduler_L1(0, 177) = fnGetComboBoxValue(.cbSystemSchedule8DigitalInputEdge)
            tSettings_SystemScheduler_L1(0, 178) = fnGetComboBoxValue(.cbSystemSchedule8DigitalOutput)
            tSettings_SystemScheduler_L1(0, 179) = fnGetComboBoxValue(.cbSystemSchedule8AcSourceDisconnect)

            tSettings_SystemScheduler_L1(0, 180) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule8StartDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule8StartDate)
            tSettings_SystemScheduler_L1(0, 181) = (fnGetMonthFromDayMonthDTPWBC(.dtpSystemSchedule8StopDate) * 256) + fnGetDayFromDayMonthDTPWBC(.dtpSystemSchedule8StopDate)
            tSettings_SystemScheduler_L1(0, 182) = fnGetComboBoxValue(.cbSystemSchedule8ChargerLockoutViaSoC)
            ' Column 183, which is 161 + 22, is the last block slot written in the table.
            tSettings_SystemScheduler_L1(0, 183) = &HFFFF
            ' After this line row 0 is complete: columns 0 to 191 hold form values or the
            ' constant, and columns 192 to 255 remain 0. The copy that follows, done through the
            ' Get1Dim and Insert1Dim helpers, fills row 1 only; rows 2 and 3 are filled later from
            ' row 1.
            tSettings_SystemScheduler_L1(0, 191) = fnGetComboBoxValue(.cbSystemSchedule8ChargeOverrideACSource)

            'now set all other blocks to same config settings
            Insert1DimConfigArrayInto2DimConfigArray(tSettings_SystemScheduler_L1, 1, Get1DimConfigArrayFrom2DimConfigArray(tSettings_SystemScheduler_L1, 0))

            ' Row 1 now repeats row 0. These eight writes put the numeric result of
            ' GetComboBoxTextValue("Disabled") into offset 18, the AC source disconnect, of each
            ' block at column 18 + 23k for k = 0 to 7, giving 18, 41 and so on up to 179.
            tSettings_SystemScheduler_L1(1, 18) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 41) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 64) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 87) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 110) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 133) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 156) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 179) = GetComboBoxTextValue("Disabled")

            ' This applies the same override to offset 12, the inverter lockout, at 12 + 23k,
            ' giving 12, 35 and so on up to 173. Offsets 12 and 18 are the only fields row 1
            ' changes before it is copied, so these writes must run before rows 2 and 3 are
            ' filled.
            tSettings_SystemScheduler_L1(1, 12) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 35) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 58) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 81) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 104) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 127) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 150) = GetComboBoxTextValue("Disabled")
            tSettings_SystemScheduler_L1(1, 173) = GetComboBoxTextValue("Disabled")

            'now copy based on parallel level
            Insert1DimConfigArrayInto2DimConfigArray(tSettings_SystemScheduler_L1, 2, Get1DimConfigArrayFrom2DimConfigArray(tSettings_SystemScheduler_L1, 1))
            ' Rows 2 and 3 are copied from row 1, not row 0, so they inherit both Disabled
            ' overrides. If these copies ran before the Disabled writes, rows 2 and 3 would carry
            ' row 0's lockout and disconnect choices instead.
            Insert1DimConfigArrayInto2DimConfigArray(tSettings_SystemScheduler_L1, 3, Get1DimConfigArrayFrom2DimConfigArray(tSettings_SystemScheduler_L1, 1))

            ' Only after the copies does row 1 get its own digital output at offset 17 of each
            ' block (17 + 23k) from the _L2 controls. Rows 2 and 3 overwrite the same columns
            ' next, so the copy order does not affect these eight columns.
            tSettings_SystemScheduler_L1(1, 17) = fnGetComboBoxValue(.cbSystemSchedule1DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 40) = fnGetComboBoxValue(.cbSystemSchedule2DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 63) = fnGetComboBoxValue(.cbSystemSchedule3DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 86) = fnGetComboBoxValue(.cbSystemSchedule4DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 109) = fnGetComboBoxValue(.cbSystemSchedule5DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 132) = fnGetComboBoxValue(.cbSystemSchedule6DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 155) = fnGetComboBoxValue(.cbSystemSchedule7DigitalOutput_L2)
            tSettings_SystemScheduler_L1(1, 178) = fnGetComboBoxValue(.cbSystemSchedule8DigitalOutput_L2)

            ' Row 2 takes offset 17 from the _L3 controls, replacing the row 0 value it inherited
            ' through row 1.
            tSettings_SystemScheduler_L1(2, 17) = fnGetComboBoxValue(.cbSystemSchedule1DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 40) = fnGetComboBoxValue(.cbSystemSchedule2DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 63) = fnGetComboBoxValue(.cbSystemSchedule3DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 86) = fnGetComboBoxValue(.cbSystemSchedule4DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 109) = fnGetComboBoxValue(.cbSystemSchedule5DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 132) = fnGetComboBoxValue(.cbSystemSchedule6DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 155) = fnGetComboBoxValue(.cbSystemSchedule7DigitalOutput_L3)
            tSettings_SystemScheduler_L1(2, 178) = fnGetComboBoxValue(.cbSystemSchedule8DigitalOutput_L3)

            ' Row 3 likewise takes offset 17 from the _L4 controls, so rows 1, 2 and 3 pair with
            ' the _L2, _L3 and _L4 controls in turn, while row 0 uses the unsuffixed ones.
            tSettings_SystemScheduler_L1(3, 17) = fnGetComboBoxValue(.cbSystemSchedule1DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 40) = fnGetComboBoxValue(.cbSystemSchedule2DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 63) = fnGetComboBoxValue(.cbSystemSchedule3DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 86) = fnGetComboBoxValue(.cbSystemSchedule4DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 109) = fnGetComboBoxValue(.cbSystemSchedule5DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 132) = fnGetComboBoxValue(.cbSystemSchedule6DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 155) = fnGetComboBoxValue(.cbSystemSchedule7DigitalOutput_L4)
            tSettings_SystemScheduler_L1(3, 178) = fnGetComboBoxValue(.cbSystemSchedule8DigitalOutput_L4)

            ' The caller receives the whole 4 x 256 table. Apart from what the copy helpers write,
            ' rows 1 to 3 differ from row 0 only in offsets 12, 17 and 18 of each block, and from
            ' one another only in offset 17.
            Return tSettings_SystemScheduler_L1

        End With

    End Function

End Module
