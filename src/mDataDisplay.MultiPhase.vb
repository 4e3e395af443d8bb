' Fills the multi-phase controls on fclsMain with one block of register values, covering up to
' four phases plus totals. Each value is read from ValueArray at its register number minus 41652,
' combined per phase or summed into totals, then formatted by the module's conversion helpers; the
' filtered helpers also receive the control's current text and a filtering factor. Module-level
' flags steer the output: InstantFilterUpdate_DV_MultiPhase zeroes the factors for one call and is
' then cleared, MultiPhase_L2InUse to L4InUse and RAndDModeEnabled gate phases 2 to 4, and status
' bits in each phase's first register gate the solar fields. A debug flag instead writes each
' control's own name into its text.
Option Explicit On
Partial Module mDataDisplay


    ''' <summary>
    ''' In the normal path the highest index read is 105 (register 41757), so ValueArray needs at
    ''' least 106 elements or an IndexOutOfRangeException is raised partway through, after some
    ''' controls have already changed. When displaycontrolnamefordebug is True, no element of
    ''' ValueArray is read, so any array, even an empty one, is accepted.
    ''' </summary>
    Public Sub subDisplayDataMultiPhase1(ByVal ValueArray() As UInt16, ByVal displaycontrolnamefordebug As Boolean)
        ' Register number stored at ValueArray(0); every read subtracts it, so register 41721 is
        ' found at index 41721 - 41652 = 69, and register 41752 at index 100.
        Dim BaseRegisterNumber As UInt32
        ' Receives register 41717 as read, with no sign conversion, so it ranges 0 to 65535 and is
        ' only used to shift load power between L1, L2 and L3.
        Dim TempInteger As Integer
        Dim ACCoupledTotalPowerL1 As Decimal
        Dim ACCoupledTotalPowerL2 As Decimal
        Dim ACCoupledTotalPowerL3 As Decimal
        Dim ACCoupledTotalPowerL4 As Decimal
        Dim ACSolarPresence0 As Boolean
        Dim ACSolarPresence1 As Boolean
        Dim ACSolarPresence2 As Boolean
        Dim ACSolarPresence3 As Boolean
        Dim ACSolarPower0 As Boolean
        Dim ACSolarPower1 As Boolean
        Dim ACSolarPower2 As Boolean
        Dim ACSolarPower3 As Boolean
        ' Load power per phase; the total is summed from the raw phase reads before any
        ' redistribution or clamping is applied.
        Dim LoadPowerTotal As Integer
        Dim LoadPowerL1 As Integer
        Dim LoadPowerL2 As Integer
        Dim LoadPowerL3 As Integer
        Dim LoadPowerL4 As Integer
        ' These values are sent to the battery current boxes, not to the load power boxes; L1 is
        ' derived rather than read.
        Dim TotalLoadPowerTotal As Integer
        Dim TotalLoadPowerL1 As Integer
        Dim TotalLoadPowerL2 As Integer
        Dim TotalLoadPowerL3 As Integer
        Dim TotalLoadPowerL4 As Integer
        ' AC source power per phase; all four are shown without a lower clamp, so negative
        ' readings pass through to the formatter.
        Dim ACSourcePowerTotal As Integer
        Dim ACSourcePowerL1 As Integer
        Dim ACSourcePowerL2 As Integer
        Dim ACSourcePowerL3 As Integer
        Dim ACSourcePowerL4 As Integer
        ' These per-phase values feed the DC solar amps and DC solar power boxes, not any inverter
        ' box.
        Dim Phase1ACPowerInverterTotal As Integer
        Dim Phase1ACPowerInverterL1 As Integer
        Dim Phase1ACPowerInverterL2 As Integer
        Dim Phase1ACPowerInverterL3 As Integer
        Dim Phase1ACPowerInverterL4 As Integer
        ' Inverter power per phase, shown in the inverter power boxes with the R and D convention
        ' formatter.
        Dim PowerTotal As Integer
        Dim PowerL1 As Integer
        Dim PowerL2 As Integer
        Dim PowerL3 As Integer
        Dim PowerL4 As Integer
        ' Decimal sum of the four AC-coupled phase powers, shown only in the AC solar total group.
        Dim ACCoupledTotalPowerTotal As Decimal
        Dim ACCoupledPercentL1 As UInt16
        Dim ACCoupledPercentL2 As UInt16
        Dim ACCoupledPercentL3 As UInt16
        Dim ACCoupledPercentL4 As UInt16
        ' UInt16 sum of the four max power registers, shown as the AC-coupled total capacity.
        Dim ACCoupledTotalCapacityTotal As UInt16
        Dim MaxPowerL1 As UInt16
        Dim MaxPowerL2 As UInt16
        Dim MaxPowerL3 As UInt16
        Dim MaxPowerL4 As UInt16
        ' Target power per phase, derived from that phase's percent and max power registers.
        Dim ACCoupledTargetPowerL1 As Decimal
        Dim ACCoupledTargetPowerL2 As Decimal
        Dim ACCoupledTargetPowerL3 As Decimal
        Dim ACCoupledTargetPowerL4 As Decimal
        ' Despite its name this is used as a filtering factor, for AC source power and inverter
        ' power, just like the three below it.
        Dim OtherPowerScaleFactor As Single
        Dim PowerFilteringFactor As Single
        Dim DCCurrentFilteringFactor As Single
        Dim DCVoltageFilteringFactor As Single

        ' Default factors for a normal update: 6 for load power, 2 for the others; each is passed
        ' with the control's current text to the formatting helper.
        PowerFilteringFactor = 6
        OtherPowerScaleFactor = 2
        DCCurrentFilteringFactor = 2
        DCVoltageFilteringFactor = 2
        ' When the module flag is set, every factor becomes 0 for this one call, so the new values
        ' are applied with no time constant.
        If InstantFilterUpdate_DV_MultiPhase Then
            PowerFilteringFactor = 0
            OtherPowerScaleFactor = 0
            DCCurrentFilteringFactor = 0
            DCVoltageFilteringFactor = 0
        End If
        ' Cleared on every call, including the debug path, so a zero-factor update happens once
        ' per setting of the flag.
        InstantFilterUpdate_DV_MultiPhase = False

        BaseRegisterNumber = 41652UI
        ' All controls belong to fclsMain; InverterIsInSync is also read from it further down.
        With fclsMain
            ' The normal path reads registers and updates every control; the Else branch only
            ' labels controls with their names.
            If displaycontrolnamefordebug = False Then
                TotalLoadPowerTotal = fnConvertUintegerTointeger(fnConvert2UShortsInto1Uint(ValueArray(CUShort(41721UI - BaseRegisterNumber)), ValueArray(CUShort(41722UI - BaseRegisterNumber))))
                TotalLoadPowerL2 = fnConvertUintegerTointeger(fnConvert2UShortsInto1Uint(ValueArray(CUShort(41729UI - BaseRegisterNumber)), ValueArray(CUShort(41730UI - BaseRegisterNumber))))
                TotalLoadPowerL3 = fnConvertUintegerTointeger(fnConvert2UShortsInto1Uint(ValueArray(CUShort(41733UI - BaseRegisterNumber)), ValueArray(CUShort(41734UI - BaseRegisterNumber))))
                TotalLoadPowerL4 = fnConvertUintegerTointeger(fnConvert2UShortsInto1Uint(ValueArray(CUShort(41737UI - BaseRegisterNumber)), ValueArray(CUShort(41738UI - BaseRegisterNumber))))

                ' The battery current totals and phases 2 to 4 used below each come from one
                ' register converted with fnConvertUshortToShort, at registers 41721, 41729, 41733
                ' and 41737.
                TotalLoadPowerTotal = fnConvertUshortToShort(ValueArray(CUShort(41721UI - BaseRegisterNumber)))
                TotalLoadPowerL2 = fnConvertUshortToShort(ValueArray(CUShort(41729UI - BaseRegisterNumber)))
                TotalLoadPowerL3 = fnConvertUshortToShort(ValueArray(CUShort(41733UI - BaseRegisterNumber)))
                TotalLoadPowerL4 = fnConvertUshortToShort(ValueArray(CUShort(41737UI - BaseRegisterNumber)))
                ' L1 has no register of its own and is whatever remains of the total: total 120,
                ' L2 30, L3 40 and L4 10 give L1 = 120 - 30 - 40 - 10 = 40.
                TotalLoadPowerL1 = TotalLoadPowerTotal - TotalLoadPowerL2 - TotalLoadPowerL3 - TotalLoadPowerL4

                ' One register per phase at a stride of 4 (41669, 41673, 41677, 41681), that is
                ' indices 17, 21, 25 and 29.
                Phase1ACPowerInverterL1 = fnConvertUshortToShort(ValueArray(41669UI - BaseRegisterNumber))
                Phase1ACPowerInverterL2 = fnConvertUshortToShort(ValueArray(41673UI - BaseRegisterNumber))
                Phase1ACPowerInverterL3 = fnConvertUshortToShort(ValueArray(41677UI - BaseRegisterNumber))
                Phase1ACPowerInverterL4 = fnConvertUshortToShort(ValueArray(41681UI - BaseRegisterNumber))
                Phase1ACPowerInverterTotal = Phase1ACPowerInverterL1 + Phase1ACPowerInverterL2 + Phase1ACPowerInverterL3 + Phase1ACPowerInverterL4

                ' Load power registers are 41719 for L1, then 41727, 41731 and 41735 for L2 to L4.
                LoadPowerL1 = fnConvertUshortToShort(ValueArray(CUShort(41719UI - BaseRegisterNumber)))
                LoadPowerL2 = fnConvertUshortToShort(ValueArray(CUShort(41727UI - BaseRegisterNumber)))
                LoadPowerL3 = fnConvertUshortToShort(ValueArray(CUShort(41731UI - BaseRegisterNumber)))
                LoadPowerL4 = fnConvertUshortToShort(ValueArray(CUShort(41735UI - BaseRegisterNumber)))
                ' The total is summed here, before the redistribution and clamping below, so it
                ' can differ from the sum of the phase boxes shown later.
                LoadPowerTotal = LoadPowerL1 + LoadPowerL2 + LoadPowerL3 + LoadPowerL4

                ' A nonzero register 41718 switches on redistribution: two thirds of register
                ' 41717 is taken from L1 and one third is added to each of L2 and L3, while L4 and
                ' the total are untouched.
                If ValueArray(CUShort(41718UI - BaseRegisterNumber)) > 0 Then
                    TempInteger = ValueArray(CUShort(41717UI - BaseRegisterNumber))
                    ' The "/" operator divides in floating point and CInt rounds, with halves
                    ' going to even. TempInteger 300 with L1 1000, L2 200, L3 100 gives 800, 300
                    ' and 200. TempInteger 100 with L1 1000 and L2, L3 at 0 gives 933, 33 and 33,
                    ' so the phases sum to 999.
                    LoadPowerL1 = CInt(LoadPowerL1 - (TempInteger * 2 / 3))
                    LoadPowerL2 = CInt(LoadPowerL2 + (TempInteger / 3))
                    LoadPowerL3 = CInt(LoadPowerL3 + (TempInteger / 3))
                    ' Only the L1 caption changes with the mode, and it is set on every call, so
                    ' it returns to "Power L1" as soon as register 41718 reads 0.
                    .lblMultiAcCoupledTotalPowerL1.Text = "Three Phase Power L1"
                Else
                    .lblMultiAcCoupledTotalPowerL1.Text = "Power L1"
                End If
                '--------------------------------------------------------------------------
                'Filter Max Powers for display purpose only
                '--------------------------------------------------------------------------
                LoadPowerL1 = Math.Max(LoadPowerL1, 0)
                ' Together with the L1 line above, each phase is floored at 0 after
                ' redistribution, so redistribution can push L1 negative without a negative value
                ' being displayed.
                LoadPowerL2 = Math.Max(LoadPowerL2, 0)
                LoadPowerL3 = Math.Max(LoadPowerL3, 0)
                LoadPowerL4 = Math.Max(LoadPowerL4, 0)
                ' The total is clamped on its own: L1 -50 and L2 200 give a total of 150, while
                ' the boxes show L1 0 and L2 200.
                LoadPowerTotal = Math.Max(LoadPowerTotal, 0)
                ' The L1 source register is 41723; L2 to L4 come from 41739, 41743 and 41747, each
                ' four apart. The total is their plain sum.
                ACSourcePowerL1 = fnConvertUshortToShort(ValueArray(CUShort(41723UI - BaseRegisterNumber)))
                ACSourcePowerL2 = fnConvertUshortToShort(ValueArray(CUShort(41739UI - BaseRegisterNumber)))
                ACSourcePowerL3 = fnConvertUshortToShort(ValueArray(CUShort(41743UI - BaseRegisterNumber)))
                ACSourcePowerL4 = fnConvertUshortToShort(ValueArray(CUShort(41747UI - BaseRegisterNumber)))
                ACSourcePowerTotal = ACSourcePowerL1 + ACSourcePowerL2 + ACSourcePowerL3 + ACSourcePowerL4

                ' Inverter power registers: 41725 for L1, then 41741, 41745 and 41749 for L2 to
                ' L4; the total is their plain sum.
                PowerL1 = fnConvertUshortToShort(ValueArray(CUShort(41725UI - BaseRegisterNumber)))
                PowerL2 = fnConvertUshortToShort(ValueArray(CUShort(41741UI - BaseRegisterNumber)))
                PowerL3 = fnConvertUshortToShort(ValueArray(CUShort(41745UI - BaseRegisterNumber)))
                PowerL4 = fnConvertUshortToShort(ValueArray(CUShort(41749UI - BaseRegisterNumber)))
                PowerTotal = PowerL1 + PowerL2 + PowerL3 + PowerL4

                ' Per-phase AC-coupled power from registers 41668, 41672, 41676 and 41680, scaled
                ' by the common AC volt and current scales; the final argument is 2 for each
                ' phase.
                ACCoupledTotalPowerL1 = fnConvertSignedACPowerValueToDecimal(ValueArray(CUShort(41668UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, 2)
                ACCoupledTotalPowerL2 = fnConvertSignedACPowerValueToDecimal(ValueArray(CUShort(41672UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, 2)
                ACCoupledTotalPowerL3 = fnConvertSignedACPowerValueToDecimal(ValueArray(CUShort(41676UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, 2)
                ACCoupledTotalPowerL4 = fnConvertSignedACPowerValueToDecimal(ValueArray(CUShort(41680UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, 2)
                ACCoupledTotalPowerTotal = ACCoupledTotalPowerL1 + ACCoupledTotalPowerL2 + ACCoupledTotalPowerL3 + ACCoupledTotalPowerL4

                ' Max power registers are read unsigned at 41670, 41674, 41678 and 41682.
                MaxPowerL1 = ValueArray(CUShort(41670UI - BaseRegisterNumber))
                MaxPowerL2 = ValueArray(CUShort(41674UI - BaseRegisterNumber))
                MaxPowerL3 = ValueArray(CUShort(41678UI - BaseRegisterNumber))
                MaxPowerL4 = ValueArray(CUShort(41682UI - BaseRegisterNumber))
                ' This is UInt16 arithmetic, so with default overflow checking a sum above 65535
                ' raises an OverflowException before any control below is updated.
                ACCoupledTotalCapacityTotal = MaxPowerL1 + MaxPowerL2 + MaxPowerL3 + MaxPowerL4
                ' Percent registers 41671, 41675, 41679 and 41683 sit one above each max power
                ' register.
                ACCoupledPercentL1 = ValueArray(41671UI - BaseRegisterNumber)
                ACCoupledPercentL2 = ValueArray(41675UI - BaseRegisterNumber)
                ACCoupledPercentL3 = ValueArray(41679UI - BaseRegisterNumber)
                ACCoupledPercentL4 = ValueArray(41683UI - BaseRegisterNumber)
                ' Computed in Double, then converted to Decimal: percent 500 and max 4000 give 500
                ' / 100 * 4000 / 1000 = 20. A max power of 0 gives 0.
                ACCoupledTargetPowerL1 = CDec(ACCoupledPercentL1 / 100 * MaxPowerL1 / 1000)
                ACCoupledTargetPowerL2 = CDec(ACCoupledPercentL2 / 100 * MaxPowerL2 / 1000)
                ACCoupledTargetPowerL3 = CDec(ACCoupledPercentL3 / 100 * MaxPowerL3 / 1000)
                ACCoupledTargetPowerL4 = CDec(ACCoupledPercentL4 / 100 * MaxPowerL4 / 1000)

                ' Each phase's status register is the first of its block of four (41652, 41656,
                ' 41660, 41664). Bit &H40 gates that phase's DC solar fields.
                ACSolarPresence0 = ((ValueArray(41652UI - BaseRegisterNumber) And &H40) <> 0)
                ACSolarPresence1 = ((ValueArray(41656UI - BaseRegisterNumber) And &H40) <> 0)
                ACSolarPresence2 = ((ValueArray(41660UI - BaseRegisterNumber) And &H40) <> 0)
                ACSolarPresence3 = ((ValueArray(41664UI - BaseRegisterNumber) And &H40) <> 0)
                ' Bit &H80 of the same registers gates the AC solar group. A value of &HC0 sets
                ' both flags, while &H40 sets only the presence flag.
                ACSolarPower0 = ((ValueArray(41652UI - BaseRegisterNumber) And &H80) <> 0)
                ACSolarPower1 = ((ValueArray(41656UI - BaseRegisterNumber) And &H80) <> 0)
                ACSolarPower2 = ((ValueArray(41660UI - BaseRegisterNumber) And &H80) <> 0)
                ACSolarPower3 = ((ValueArray(41664UI - BaseRegisterNumber) And &H80) <> 0)

                ' Register 41752 is the battery voltage, and it is also the voltage used to
                ' compute every DC solar power box below.
                .tbMultiBatteryVoltage.Text = fnConvertSignedDCVoltageValueToStringWithOptionalTimeConstant(ValueArray(CUShort(41752UI - BaseRegisterNumber)), DispDataCommonScaleForDcVolts, True, 1, DCVoltageFilteringFactor, .tbMultiBatteryVoltage.Text)
                ' State of charge comes from register 41757 (index 105, the highest index read)
                ' and charger stage from 41755; neither is filtered.
                .tbMultiBatterySoC.Text = fnConvertUnSignedPercentageValueToString(ValueArray(CUShort(41757UI - BaseRegisterNumber)), True, 1)
                .tbMultiBatteryChargerStage.Text = fnConvertChargerStatusValueToString(ValueArray(CUShort(41755UI - BaseRegisterNumber)))
                ' The battery current total uses the single-register total from 41721, with the DC
                ' current factor.
                .tbMultiBatteryCurrentTotal.Text = fnConvertIntegerDCBatteryCurrentValueToStringWithOptionalTimeConstant(TotalLoadPowerTotal, DispDataCommonScaleForDcCurrent, True, 1, DCCurrentFilteringFactor, .tbMultiBatteryCurrentTotal.Text)

                ' The total DC solar row is active when any phase has bit &H40 set, or in R and D
                ' mode; the per-phase rows test only their own bit.
                If ACSolarPresence0 = True Or ACSolarPresence1 = True Or ACSolarPresence2 = True Or ACSolarPresence3 = True Or RAndDModeEnabled Then
                    .lblMultiDCSolarTotal.Enabled = True
                    .tbMultiDCSolarAmpsTotal.Enabled = True
                    .tbMultiDCSolarPowerTotal.Enabled = True
                    .tbMultiDCSolarAmpsTotal.Text = fnConvertIntegerMultiphaseDCSolarCurrentValueToString(Phase1ACPowerInverterTotal, DispDataCommonScaleForDcCurrent, True, 1)
                    ' Power is built from the battery voltage register and the summed solar
                    ' current, using both DC scales and the final argument 2.
                    .tbMultiDCSolarPowerTotal.Text = fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(41752UI - BaseRegisterNumber), Phase1ACPowerInverterTotal, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                Else
                    .lblMultiDCSolarTotal.Enabled = False
                    .tbMultiDCSolarAmpsTotal.Enabled = False
                    .tbMultiDCSolarPowerTotal.Enabled = False
                    ' A single space, not an empty string, is written whenever a field is blanked,
                    ' here and throughout this method.
                    .tbMultiDCSolarAmpsTotal.Text = " "
                    .tbMultiDCSolarPowerTotal.Text = " "
                End If

                ' Load power uses PowerFilteringFactor (6 by default), while AC source and
                ' inverter power use OtherPowerScaleFactor (2). Load and inverter use the R and D
                ' convention formatter, but AC source does not.
                .tbMultiLoadPowerTotal.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(LoadPowerTotal, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, PowerFilteringFactor, .tbMultiLoadPowerTotal.Text)
                .tbMultiACSourcePowerTotal.Text = fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(ACSourcePowerTotal, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiACSourcePowerTotal.Text)
                .tbMultiACInverterPowerTotal.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(PowerTotal, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiACInverterPowerTotal.Text)
                ' The AC solar total group is enabled if any phase has bit &H80 set, or in R and D
                ' mode; disabling the group leaves its boxes blank.
                If ACSolarPower0 = True Or ACSolarPower1 = True Or ACSolarPower2 = True Or ACSolarPower3 = True Or RAndDModeEnabled Then
                    .gbMultiPhaseACSolarTotal.Enabled = True
                    .tbMultiAcCoupledTotalPowerTotal.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTotalPowerTotal, True, 2, False)
                    ' Capacity is the UInt16 sum of the four max power registers, passed to the
                    ' decawatt formatter.
                    .tbMultiAcCoupledTotalCapacity.Text = fnConvertUnsignedACPowerOrCapacityValueInDecaWattsToString(ACCoupledTotalCapacityTotal, True, 2, False)
                Else
                    .gbMultiPhaseACSolarTotal.Enabled = False
                    .tbMultiAcCoupledTotalPowerTotal.Text = " "
                    .tbMultiAcCoupledTotalCapacity.Text = " "
                End If

                ' Phase 1 is always shown; there is no in-use flag for it, unlike phases 2 to 4.
                ' Its battery current is the derived L1 value.
                .tbMultiBatteryCurrentL1.Text = fnConvertIntegerDCBatteryCurrentValueToStringWithOptionalTimeConstant(TotalLoadPowerL1, DispDataCommonScaleForDcCurrent, True, 1, DCCurrentFilteringFactor, .tbMultiBatteryCurrentL1.Text)

                ' Uses only phase 1's presence bit (register 41652, &H40), with the same battery
                ' voltage register as the total row.
                If ACSolarPresence0 = True Or RAndDModeEnabled Then
                    .lblMultiDCSolarL1.Enabled = True
                    .tbMultiDCSolarAmpsL1.Enabled = True
                    .tbMultiDCSolarPowerL1.Enabled = True
                    .tbMultiDCSolarAmpsL1.Text = fnConvertIntegerMultiphaseDCSolarCurrentValueToString(Phase1ACPowerInverterL1, DispDataCommonScaleForDcCurrent, True, 1)
                    .tbMultiDCSolarPowerL1.Text = fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(41752UI - BaseRegisterNumber), Phase1ACPowerInverterL1, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                Else
                    .lblMultiDCSolarL1.Enabled = False
                    .tbMultiDCSolarAmpsL1.Enabled = False
                    .tbMultiDCSolarPowerL1.Enabled = False
                    .tbMultiDCSolarAmpsL1.Text = " "
                    .tbMultiDCSolarPowerL1.Text = " "
                End If

                ' The load power shown here is the redistributed and clamped L1 value, not the raw
                ' register 41719.
                .tbMultiLoadPowerL1.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(LoadPowerL1, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, PowerFilteringFactor, .tbMultiLoadPowerL1.Text)
                ' Each phase's block holds the load voltage at offset 2 and the source voltage at
                ' offset 3. The load voltage helper receives both registers of that phase plus
                ' fclsMain.InverterIsInSync.
                .tbMultiPhaseLoadAcVolts_L1.Text = fnConvertUnSignedACLoadVoltageValueClampedToSourceVoltageInSyncToString(ValueArray(CUShort(41654UI - BaseRegisterNumber)), ValueArray(CUShort(41655UI - BaseRegisterNumber)), fclsMain.InverterIsInSync, DispDataCommonScaleForAcVolts, True, 1)
                .tbMultiACSourcePowerL1.Text = fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(ACSourcePowerL1, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiACSourcePowerL1.Text)
                ' The source voltage is formatted from the offset 3 register alone, with no
                ' filtering factor.
                .tbMultiPhaseAcSourceVolts_L1.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(CUShort(41655UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, True, 1)
                .tbMultiACInverterPowerL1.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(PowerL1, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiACInverterPowerL1.Text)

                ' Uses phase 1's &H80 bit. The percent box shows the register through the
                ' deci-number formatter, with " %" appended.
                If ACSolarPower0 = True Or RAndDModeEnabled Then
                    .gbMultiPhaseAcSolarL1.Enabled = True
                    .tbMultiAcCoupledTotalPowerL1.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTotalPowerL1, True, 2, False)
                    ' ToString is applied to the helper's result before the suffix is appended.
                    .tbMultiAcCoupledPercentL1.Text = fnConvertUnitlessDeciNumberValueToString(ACCoupledPercentL1, 1).ToString & " %"
                    .tbMultiAcCoupledTargetPowerL1.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTargetPowerL1, True, 2, False)
                Else
                    .gbMultiPhaseAcSolarL1.Enabled = False
                    .tbMultiAcCoupledTotalPowerL1.Text = " "
                    .tbMultiAcCoupledPercentL1.Text = " "
                    .tbMultiAcCoupledTargetPowerL1.Text = " "
                End If
                ' Phase 2 is updated when its in-use flag is set, or always in R and D mode;
                ' otherwise every phase 2 box is blanked in the Else branch.
                If MultiPhase_L2InUse Or RAndDModeEnabled Then
                    .tbMultiBatteryCurrentL2.Text = fnConvertIntegerDCBatteryCurrentValueToStringWithOptionalTimeConstant(TotalLoadPowerL2, DispDataCommonScaleForDcCurrent, True, 1, DCCurrentFilteringFactor, .tbMultiBatteryCurrentL2.Text)
                    If ACSolarPresence1 = True Or RAndDModeEnabled Then
                        .lblMultiDCSolarL2.Enabled = True
                        .tbMultiDCSolarAmpsL2.Enabled = True
                        .tbMultiDCSolarPowerL2.Enabled = True
                        .tbMultiDCSolarAmpsL2.Text = fnConvertIntegerMultiphaseDCSolarCurrentValueToString(Phase1ACPowerInverterL2, DispDataCommonScaleForDcCurrent, True, 1)
                        .tbMultiDCSolarPowerL2.Text = fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(41752UI - BaseRegisterNumber), Phase1ACPowerInverterL2, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                    Else
                        .lblMultiDCSolarL2.Enabled = False
                        .tbMultiDCSolarAmpsL2.Enabled = False
                        .tbMultiDCSolarPowerL2.Enabled = False
                        .tbMultiDCSolarAmpsL2.Text = " "
                        .tbMultiDCSolarPowerL2.Text = " "
                    End If
                    .tbMultiLoadPowerL2.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(LoadPowerL2, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, PowerFilteringFactor, .tbMultiLoadPowerL2.Text)
                    .tbMultiPhaseLoadAcVolts_L2.Text = fnConvertUnSignedACLoadVoltageValueClampedToSourceVoltageInSyncToString(ValueArray(CUShort(41658UI - BaseRegisterNumber)), ValueArray(CUShort(41659UI - BaseRegisterNumber)), fclsMain.InverterIsInSync, DispDataCommonScaleForAcVolts, True, 1)
                    .tbMultiAcSourcePowerL2.Text = fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(ACSourcePowerL2, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiAcSourcePowerL2.Text)
                    .tbMultiPhaseAcSourceVolts_L2.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(CUShort(41659UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, True, 1)
                    .tbMultiAcInverterPowerL2.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(PowerL2, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiAcInverterPowerL2.Text)
                    If ACSolarPower1 = True Or RAndDModeEnabled Then
                        .gbMultiPhaseAcSolarL2.Enabled = True
                        .tbMultiAcCoupledTotalPowerL2.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTotalPowerL2, True, 2, False)
                        ' The percent is re-read from register 41675, which is the same value
                        ' already held in ACCoupledPercentL2.
                        .tbMultiAcCoupledPercentL2.Text = fnConvertUnitlessDeciNumberValueToString(ValueArray(CUShort(41675UI - BaseRegisterNumber)), 1).ToString & " %"
                        .tbMultiAcCoupledTargetPowerL2.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTargetPowerL2, True, 2, False)
                    Else
                        .gbMultiPhaseAcSolarL2.Enabled = False
                        .tbMultiAcCoupledTotalPowerL2.Text = " "
                        .tbMultiAcCoupledPercentL2.Text = " "
                        .tbMultiAcCoupledTargetPowerL2.Text = " "
                    End If
                Else
                    ' Only the text is blanked here. The Enabled state of the phase 2 DC solar
                    ' controls and AC solar group stays as last set by an earlier call.
                    .tbMultiBatteryCurrentL2.Text = " "
                    .tbMultiDCSolarAmpsL2.Text = " "
                    .tbMultiDCSolarPowerL2.Text = " "
                    .tbMultiLoadPowerL2.Text = " "
                    .tbMultiPhaseLoadAcVolts_L2.Text = " "
                    .tbMultiAcSourcePowerL2.Text = " "
                    .tbMultiPhaseAcSourceVolts_L2.Text = " "
                    .tbMultiAcInverterPowerL2.Text = " "
                    .tbMultiAcCoupledTotalPowerL2.Text = " "
                    .tbMultiAcCoupledPercentL2.Text = " "
                    .tbMultiAcCoupledTargetPowerL2.Text = " "
                End If
                '--------------------------------------------------------------------------
                'Phase 3
                '--------------------------------------------------------------------------
                If MultiPhase_L3InUse Or RAndDModeEnabled Then
                    ' Phase 3 mirrors phase 2, with every register four higher: its status
                    ' register is 41660 and its solar flags are ACSolarPresence2 and
                    ' ACSolarPower2.
                    .tbMultiBatteryCurrentL3.Text = fnConvertIntegerDCBatteryCurrentValueToStringWithOptionalTimeConstant(TotalLoadPowerL3, DispDataCommonScaleForDcCurrent, True, 1, DCCurrentFilteringFactor, .tbMultiBatteryCurrentL3.Text)
                    If ACSolarPresence2 = True Or RAndDModeEnabled Then
                        .lblMultiDCSolarL3.Enabled = True
                        .tbMultiDCSolarAmpsL3.Enabled = True
                        .tbMultiDCSolarPowerL3.Enabled = True
                        .tbMultiDCSolarAmpsL3.Text = fnConvertIntegerMultiphaseDCSolarCurrentValueToString(Phase1ACPowerInverterL3, DispDataCommonScaleForDcCurrent, True, 1)
                        .tbMultiDCSolarPowerL3.Text = fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(41752UI - BaseRegisterNumber), Phase1ACPowerInverterL3, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                    Else
                        .lblMultiDCSolarL3.Enabled = False
                        .tbMultiDCSolarAmpsL3.Enabled = False
                        .tbMultiDCSolarPowerL3.Enabled = False
                        .tbMultiDCSolarAmpsL3.Text = " "
                        .tbMultiDCSolarPowerL3.Text = " "
                    End If
                    .tbMultiLoadPowerL3.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(LoadPowerL3, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, PowerFilteringFactor, .tbMultiLoadPowerL3.Text)
                    ' Phase 3 load and source voltages are at registers 41662 and 41663, offsets 2
                    ' and 3 of its block.
                    .tbMultiPhaseLoadAcVolts_L3.Text = fnConvertUnSignedACLoadVoltageValueClampedToSourceVoltageInSyncToString(ValueArray(CUShort(41662UI - BaseRegisterNumber)), ValueArray(CUShort(41663UI - BaseRegisterNumber)), fclsMain.InverterIsInSync, DispDataCommonScaleForAcVolts, True, 1)
                    .tbMultiAcSourcePowerL3.Text = fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(ACSourcePowerL3, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiAcSourcePowerL3.Text)
                    .tbMultiPhaseAcSourceVolts_L3.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(CUShort(41663UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, True, 1)
                    .tbMultiAcInverterPowerL3.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(PowerL3, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiAcInverterPowerL3.Text)
                    If ACSolarPower2 = True Or RAndDModeEnabled Then
                        .gbMultiPhaseAcSolarL3.Enabled = True
                        .tbMultiAcCoupledTotalPowerL3.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTotalPowerL3, True, 2, False)
                        ' Same register as ACCoupledPercentL3 (41679), read again for display.
                        .tbMultiAcCoupledPercentL3.Text = fnConvertUnitlessDeciNumberValueToString(ValueArray(CUShort(41679UI - BaseRegisterNumber)), 1).ToString & " %"
                        .tbMultiAcCoupledTargetPowerL3.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTargetPowerL3, True, 2, False)
                    Else
                        .gbMultiPhaseAcSolarL3.Enabled = False
                        .tbMultiAcCoupledTotalPowerL3.Text = " "
                        .tbMultiAcCoupledPercentL3.Text = " "
                        .tbMultiAcCoupledTargetPowerL3.Text = " "
                    End If
                Else
                    ' As for phase 2, the Enabled states of the phase 3 controls are left
                    ' unchanged when the phase is not in use.
                    .tbMultiBatteryCurrentL3.Text = " "
                    .tbMultiDCSolarAmpsL3.Text = " "
                    .tbMultiDCSolarPowerL3.Text = " "
                    .tbMultiLoadPowerL3.Text = " "
                    .tbMultiPhaseLoadAcVolts_L3.Text = " "
                    .tbMultiAcSourcePowerL3.Text = " "
                    .tbMultiPhaseAcSourceVolts_L3.Text = " "
                    .tbMultiAcInverterPowerL3.Text = " "
                    .tbMultiAcCoupledTotalPowerL3.Text = " "
                    .tbMultiAcCoupledPercentL3.Text = " "
                    .tbMultiAcCoupledTargetPowerL3.Text = " "
                End If
                '--------------------------------------------------------------------------
                'Phase 4
                '--------------------------------------------------------------------------
                If MultiPhase_L4InUse Or RAndDModeEnabled Then
                    ' Phase 4 uses the last block, with status register 41664, and the flags
                    ' ACSolarPresence3 and ACSolarPower3.
                    .tbMultiBatteryCurrentL4.Text = fnConvertIntegerDCBatteryCurrentValueToStringWithOptionalTimeConstant(TotalLoadPowerL4, DispDataCommonScaleForDcCurrent, True, 1, DCCurrentFilteringFactor, .tbMultiBatteryCurrentL4.Text)
                    If ACSolarPresence3 = True Or RAndDModeEnabled Then
                        .lblMultiDCSolarL4.Enabled = True
                        .tbMultiDCSolarAmpsL4.Enabled = True
                        .tbMultiDCSolarPowerL4.Enabled = True
                        .tbMultiDCSolarAmpsL4.Text = fnConvertIntegerMultiphaseDCSolarCurrentValueToString(Phase1ACPowerInverterL4, DispDataCommonScaleForDcCurrent, True, 1)
                        .tbMultiDCSolarPowerL4.Text = fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(41752UI - BaseRegisterNumber), Phase1ACPowerInverterL4, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                    Else
                        .lblMultiDCSolarL4.Enabled = False
                        .tbMultiDCSolarAmpsL4.Enabled = False
                        .tbMultiDCSolarPowerL4.Enabled = False
                        .tbMultiDCSolarAmpsL4.Text = " "
                        .tbMultiDCSolarPowerL4.Text = " "
                    End If
                    .tbMultiLoadPowerL4.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(LoadPowerL4, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, PowerFilteringFactor, .tbMultiLoadPowerL4.Text)
                    ' Phase 4 load and source voltages are at registers 41666 and 41667.
                    .tbMultiPhaseLoadAcVolts_L4.Text = fnConvertUnSignedACLoadVoltageValueClampedToSourceVoltageInSyncToString(ValueArray(CUShort(41666UI - BaseRegisterNumber)), ValueArray(CUShort(41667UI - BaseRegisterNumber)), fclsMain.InverterIsInSync, DispDataCommonScaleForAcVolts, True, 1)
                    .tbMultiAcSourcePowerL4.Text = fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(ACSourcePowerL4, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiAcSourcePowerL4.Text)
                    .tbMultiPhaseAcSourceVolts_L4.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(CUShort(41667UI - BaseRegisterNumber)), DispDataCommonScaleForAcVolts, True, 1)
                    .tbMultiAcInverterPowerL4.Text = fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(PowerL4, DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, OtherPowerScaleFactor, .tbMultiAcInverterPowerL4.Text)
                    If ACSolarPower3 = True Or RAndDModeEnabled Then
                        .gbMultiPhaseAcSolarL4.Enabled = True
                        .tbMultiAcCoupledTotalPowerL4.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTotalPowerL4, True, 2, False)
                        ' Same register as ACCoupledPercentL4 (41683), read again for display.
                        .tbMultiAcCoupledPercentL4.Text = fnConvertUnitlessDeciNumberValueToString(ValueArray(CUShort(41683UI - BaseRegisterNumber)), 1).ToString & " %"
                        .tbMultiAcCoupledTargetPowerL4.Text = fnConvertDecimalACPowerValueToStringAndRemoveSign(ACCoupledTargetPowerL4, True, 2, False)
                    Else
                        .gbMultiPhaseAcSolarL4.Enabled = False
                        .tbMultiAcCoupledTotalPowerL4.Text = " "
                        .tbMultiAcCoupledPercentL4.Text = " "
                        .tbMultiAcCoupledTargetPowerL4.Text = " "
                    End If

                Else
                    ' The phase 4 controls keep whatever Enabled state they last had; only their
                    ' text is cleared.
                    .tbMultiBatteryCurrentL4.Text = " "
                    .tbMultiDCSolarAmpsL4.Text = " "
                    .tbMultiDCSolarPowerL4.Text = " "
                    .tbMultiLoadPowerL4.Text = " "
                    .tbMultiPhaseLoadAcVolts_L4.Text = " "
                    .tbMultiAcSourcePowerL4.Text = " "
                    .tbMultiPhaseAcSourceVolts_L4.Text = " "
                    .tbMultiAcInverterPowerL4.Text = " "
                    .tbMultiAcCoupledTotalPowerL4.Text = " "
                    .tbMultiAcCoupledPercentL4.Text = " "
                    .tbMultiAcCoupledTargetPowerL4.Text = " "
                End If
            Else
                'Debug section: show each control's name
                .tbMultiBatteryVoltage.Text = .tbMultiBatteryVoltage.Name
                .tbMultiBatterySoC.Text = .tbMultiBatterySoC.Name
                .tbMultiBatteryChargerStage.Text = .tbMultiBatteryChargerStage.Name
                .tbMultiAcCoupledTotalPowerTotal.Text = .tbMultiAcCoupledTotalPowerTotal.Name
                .tbMultiAcCoupledTotalCapacity.Text = .tbMultiAcCoupledTotalCapacity.Name
                .tbMultiBatteryCurrentTotal.Text = .tbMultiBatteryCurrentTotal.Name
                .tbMultiDCSolarAmpsTotal.Text = .tbMultiDCSolarAmpsTotal.Name
                .tbMultiDCSolarPowerTotal.Text = .tbMultiDCSolarPowerTotal.Name
                .tbMultiLoadPowerTotal.Text = .tbMultiLoadPowerTotal.Name
                .tbMultiACSourcePowerTotal.Text = .tbMultiACSourcePowerTotal.Name
                .tbMultiACInverterPowerTotal.Text = .tbMultiACInverterPowerTotal.Name
                ' The per-phase boxes for all four phases are labelled regardless of the in-use
                ' flags or RAndDModeEnabled.
                .tbMultiBatteryCurrentL1.Text = .tbMultiBatteryCurrentL1.Name
                .tbMultiBatteryCurrentL2.Text = .tbMultiBatteryCurrentL2.Name
                .tbMultiBatteryCurrentL3.Text = .tbMultiBatteryCurrentL3.Name
                .tbMultiBatteryCurrentL4.Text = .tbMultiBatteryCurrentL4.Name
                .tbMultiDCSolarAmpsL1.Text = .tbMultiDCSolarAmpsL1.Name
                .tbMultiDCSolarAmpsL2.Text = .tbMultiDCSolarAmpsL2.Name
                .tbMultiDCSolarAmpsL3.Text = .tbMultiDCSolarAmpsL3.Name
                .tbMultiDCSolarAmpsL4.Text = .tbMultiDCSolarAmpsL4.Name
                .tbMultiDCSolarPowerL1.Text = .tbMultiDCSolarPowerL1.Name
                .tbMultiDCSolarPowerL2.Text = .tbMultiDCSolarPowerL2.Name
                .tbMultiDCSolarPowerL3.Text = .tbMultiDCSolarPowerL3.Name
                .tbMultiDCSolarPowerL4.Text = .tbMultiDCSolarPowerL4.Name
                .tbMultiLoadPowerL1.Text = .tbMultiLoadPowerL1.Name
                .tbMultiLoadPowerL2.Text = .tbMultiLoadPowerL2.Name
                .tbMultiLoadPowerL3.Text = .tbMultiLoadPowerL3.Name
                .tbMultiLoadPowerL4.Text = .tbMultiLoadPowerL4.Name
                .tbMultiPhaseLoadAcVolts_L1.Text = .tbMultiPhaseLoadAcVolts_L1.Name
                .tbMultiPhaseLoadAcVolts_L2.Text = .tbMultiPhaseLoadAcVolts_L2.Name
                .tbMultiPhaseLoadAcVolts_L3.Text = .tbMultiPhaseLoadAcVolts_L3.Name
                .tbMultiPhaseLoadAcVolts_L4.Text = .tbMultiPhaseLoadAcVolts_L4.Name
                .tbMultiACSourcePowerL1.Text = .tbMultiACSourcePowerL1.Name
                .tbMultiAcSourcePowerL2.Text = .tbMultiAcSourcePowerL2.Name
                .tbMultiAcSourcePowerL3.Text = .tbMultiAcSourcePowerL3.Name
                .tbMultiAcSourcePowerL4.Text = .tbMultiAcSourcePowerL4.Name
                .tbMultiPhaseAcSourceVolts_L1.Text = .tbMultiPhaseAcSourceVolts_L1.Name
                .tbMultiPhaseAcSourceVolts_L2.Text = .tbMultiPhaseAcSourceVolts_L2.Name
                .tbMultiPhaseAcSourceVolts_L3.Text = .tbMultiPhaseAcSourceVolts_L3.Name
                .tbMultiPhaseAcSourceVolts_L4.Text = .tbMultiPhaseAcSourceVolts_L4.Name
                .tbMultiACInverterPowerL1.Text = .tbMultiACInverterPowerL1.Name
                .tbMultiAcInverterPowerL2.Text = .tbMultiAcInverterPowerL2.Name
                .tbMultiAcInverterPowerL3.Text = .tbMultiAcInverterPowerL3.Name
                .tbMultiAcInverterPowerL4.Text = .tbMultiAcInverterPowerL4.Name
                .tbMultiAcCoupledTotalPowerL1.Text = .tbMultiAcCoupledTotalPowerL1.Name
                .tbMultiAcCoupledTotalPowerL2.Text = .tbMultiAcCoupledTotalPowerL2.Name
                .tbMultiAcCoupledTotalPowerL3.Text = .tbMultiAcCoupledTotalPowerL3.Name
                .tbMultiAcCoupledTotalPowerL4.Text = .tbMultiAcCoupledTotalPowerL4.Name
                .tbMultiAcCoupledPercentL1.Text = .tbMultiAcCoupledPercentL1.Name
                .tbMultiAcCoupledPercentL2.Text = .tbMultiAcCoupledPercentL2.Name
                .tbMultiAcCoupledPercentL3.Text = .tbMultiAcCoupledPercentL3.Name
                .tbMultiAcCoupledPercentL4.Text = .tbMultiAcCoupledPercentL4.Name
                .tbMultiAcCoupledTargetPowerL1.Text = .tbMultiAcCoupledTargetPowerL1.Name
                .tbMultiAcCoupledTargetPowerL2.Text = .tbMultiAcCoupledTargetPowerL2.Name
                .tbMultiAcCoupledTargetPowerL3.Text = .tbMultiAcCoupledTargetPowerL3.Name
                .tbMultiAcCoupledTargetPowerL4.Text = .tbMultiAcCoupledTargetPowerL4.Name
            End If
        End With
    End Sub

End Module
