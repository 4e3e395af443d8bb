' Fills the DC history sub-tab of the main form from one block of unsigned 16-bit words. Each
' word, or pair of consecutive words, is turned into display text by the module's conversion
' helpers. The block is read in a fixed order: main DC energy, inverter, shunt 1, shunt 2, battery
' charge in and out, then float time. Energy and power conversions also read the module-level DC
' volt and current scales, and the shunt fields read the shunt names and the expansion card flag,
' so all of these must be set before the call. A debug flag replaces every value with the name of
' the control it would fill.
Option Strict Off
Option Explicit On

Partial Module mDataDisplay
	
	''' <summary>
	''' ValueArray must hold at least 140 words, because the highest index read is 139. A shorter
	''' array raises IndexOutOfRangeException partway through, leaving the controls before the
	''' failing field updated and the rest showing old text. Each control is written independently
	''' and nothing is returned. Every index below is a fixed position in the block, so moving a
	''' field means changing both the index and any pair partner it has.
	''' </summary>
	Public Sub subDisplayData_DCHistorySubTab(ByVal ValueArray() As UShort, ByVal DisplayControlNameForDebug As Boolean)
		
		' Every control written here belongs to the main form, and the With block resolves the
		' form once for the whole routine.
		With fclsMain
			
			'DC Energy
			With .tbDCkWhIn
				' Every field below uses the same branch. False formats the data word, and True
				' writes the control's own name so a tester can see which control receives which
				' slot.
				If DisplayControlNameForDebug = False Then
					' Words 0 and 1 travel as one 32-bit unsigned quantity, lower index first, and
					' the helper combines them. The DC volt and current scales go along with every
					' energy conversion.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(0), ValueArray(1), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbDCkWhOut
				If DisplayControlNameForDebug = False Then
					' Energy out uses the next pair, words 2 and 3, through the same unsigned
					' helper as energy in.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(2), ValueArray(3), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbDCkWhNET
				If DisplayControlNameForDebug = False Then
					' Net energy in words 4 and 5 is the only field in this group passed to the
					' signed helper with the sign flip. Energy in and out use the unsigned one.
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToStringAndFlipSign(ValueArray(4), ValueArray(5), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .lblDCkWhDateofReset
				If DisplayControlNameForDebug = False Then
					' The reset date takes two words, 6 and 7. Word 8 is not read here, so the
					' inverter group starts at word 9.
					.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(6), ValueArray(7), True)
				Else
					.Text = .Name
				End If
			End With
			
			'DC Energy - Inverter
			With .tbInverterDCkWhPreviousAcc
				If DisplayControlNameForDebug = False Then
					' The inverter group spans words 9 to 29. The previous value and each average
					' are single signed words, while each accumulation is a signed pair. For
					' example, 7-day is 10 and 11 with its average at 12, and 30-day is 13 and 14
					' with its average at 15.
					.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(9), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWh7DayAcc
				If DisplayControlNameForDebug = False Then
					' The final argument is passed straight through and differs from field to
					' field (0, 1 or 2). When adding a field, copy the value used by the matching
					' field in the same group rather than assuming a default.
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToString(ValueArray(10), ValueArray(11), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWh7DayAccAvg
				If DisplayControlNameForDebug = False Then
					' Averages go through the single-word signed helper rather than the 32-bit
					' one, so each average occupies only one slot between the pairs around it.
					.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(12), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWh30DayAcc
				If DisplayControlNameForDebug = False Then
					' The 30-day, 365-day, year and total accumulations pass 0 as the final
					' argument. The 7-day and resettable accumulations in this group pass 1.
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToString(ValueArray(13), ValueArray(14), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWh30DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(15), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWh365DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToString(ValueArray(16), ValueArray(17), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWh365DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(18), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWhYearAcc
				If DisplayControlNameForDebug = False Then
					' The year accumulation is words 19 and 20, and its average is word 21. The
					' resettable pair follows at 22 and 23.
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToString(ValueArray(19), ValueArray(20), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWhYearAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(21), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWhResetableAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToString(ValueArray(22), ValueArray(23), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWhResetableAccAvg
				If DisplayControlNameForDebug = False Then
					' The resettable average is word 24, directly before the two-word reset date
					' at 25 and 26.
					.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(24), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .lblInverterDCkWhResetableDateofReset
				If DisplayControlNameForDebug = False Then
					' This reset date uses words 25 and 26. Word 27 is skipped, so the lifetime
					' total that follows reads words 28 and 29.
					.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(25), ValueArray(26), True)
				Else
					.Text = .Name
				End If
			End With
			With .tbInverterDCkWhTotalAcc
				If DisplayControlNameForDebug = False Then
					' Words 28 and 29 are the last inverter slots, and shunt 1 starts at word 30.
					.Text = fnConvert32bitSignedDCEnergyValueInKwhToString(ValueArray(28), ValueArray(29), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			
			'DC Energy - Shunt1
			With .tbShunt1kWhPreviousAcc
				If DisplayControlNameForDebug = False Then
					' The shunt helpers also receive the shunt's name and the expansion card flag,
					' both read from module state at the moment of each call. Changing either one
					' only shows up here on the next call to this routine.
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(30), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			
			With .tbDCShunt1PeakPowerPrevious
				If DisplayControlNameForDebug = False Then
					' Peak power for shunt 1 is the single word 31, placed between the previous
					' accumulation at 30 and the 7-day pair at 32 and 33.
					.Text = fnConvertSignedDCPeakShuntPowerValueToString(ValueArray(31), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			
			With .tbShunt1kWh7DayAcc
				If DisplayControlNameForDebug = False Then
					' Shunt 1 follows the inverter's pattern of a pair for each accumulation and a
					' single word for its average, from word 32 up to the total at 50 and 51.
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(32), ValueArray(33), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWh7DayAccAvg
				If DisplayControlNameForDebug = False Then
					' This 7-day average passes 1 as the final argument, while the 30-day,
					' 365-day, year and resettable averages of the shunt groups pass 2.
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(34), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWh30DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(35), ValueArray(36), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWh30DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(37), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWh365DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(38), ValueArray(39), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWh365DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(40), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWhYearAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(41), ValueArray(42), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWhYearAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(43), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWhResetableAcc
				If DisplayControlNameForDebug = False Then
					' Unlike the inverter group, the shunt resettable accumulation passes 0 as the
					' final argument.
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(44), ValueArray(45), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWhResetableAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(46), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .lblShunt1kWhDateofReset
				If DisplayControlNameForDebug = False Then
					' The shunt 1 reset date uses words 47 and 48. Word 49 is skipped, and the
					' total reads 50 and 51.
					.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(47), ValueArray(48), True)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt1kWhTotalAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(50), ValueArray(51), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			
			'DC Energy - Shunt2
			With .tbShunt2kWhPreviousAcc
				If DisplayControlNameForDebug = False Then
					' Shunt 2 spans words 52 to 73 and reads its previous accumulation from 53 and
					' its peak power from 52. From the 7-day pair onward, each index is the shunt
					' 1 index plus 22. For example, the 7-day pair moves from 32 to 54, the date
					' from 47 to 69, and the total from 50 to 72.
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(53), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			
			With .tbDCShunt2PeakPowerPrevious
				If DisplayControlNameForDebug = False Then
					' Peak power for shunt 2 is word 52, the first slot of this group.
					.Text = fnConvertSignedDCPeakShuntPowerValueToString(ValueArray(52), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			
			With .tbShunt2kWh7DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(54), ValueArray(55), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWh7DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(56), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWh30DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(57), ValueArray(58), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWh30DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(59), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWh365DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(60), ValueArray(61), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWh365DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(62), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWhYearAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(63), ValueArray(64), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWhYearAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(65), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWhResetableAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(66), ValueArray(67), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWhResetableAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(68), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .lblShunt2kWhDateofReset
				If DisplayControlNameForDebug = False Then
					' The shunt 2 reset date uses words 69 and 70. Word 71 is skipped before the
					' total at 72 and 73.
					.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(69), ValueArray(70), True)
				Else
					.Text = .Name
				End If
			End With
			With .tbShunt2kWhTotalAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ValueArray(72), ValueArray(73), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			
			'Battery Charger
			With .tbBattInKWHPreviousAcc
				If DisplayControlNameForDebug = False Then
					' The battery charge-in group spans words 74 to 100, and every value in it is
					' an unsigned 32-bit pair, averages included. Each average therefore takes two
					' slots here, unlike the single-word averages of the inverter and shunt
					' groups.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(74), ValueArray(75), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWH7DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(76), ValueArray(77), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWH7DayAccAvg
				If DisplayControlNameForDebug = False Then
					' The 7-day average pair is words 78 and 79. Each later period follows the
					' same pattern: an accumulation pair, then an average pair.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(78), ValueArray(79), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWH30DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(80), ValueArray(81), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWH30DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(82), ValueArray(83), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWH365DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(84), ValueArray(85), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWH365DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(86), ValueArray(87), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWHYearAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(88), ValueArray(89), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWHYearAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(90), ValueArray(91), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWHResetableAcc
				If DisplayControlNameForDebug = False Then
					' The resettable accumulation uses words 92 and 93 and its average uses 94 and
					' 95, with 0 and 2 as the final arguments.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(92), ValueArray(93), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWHResetableAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(94), ValueArray(95), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .lblBattInkWhDateofReset
				If DisplayControlNameForDebug = False Then
					' The charge-in reset date uses words 96 and 97. Word 98 is skipped, and the
					' total reads 99 and 100.
					.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(96), ValueArray(97), True)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattInKWHTotalAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(99), ValueArray(100), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWHPreviousAcc
				If DisplayControlNameForDebug = False Then
					' The charge-out group spans words 101 to 127 and matches the charge-in group
					' at an offset of 27. For example, the 7-day pair moves from 76 to 103, the
					' date from 96 to 123, and the total from 99 to 126.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(101), ValueArray(102), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWH7DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(103), ValueArray(104), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWH7DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(105), ValueArray(106), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWH30DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(107), ValueArray(108), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWH30DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(109), ValueArray(110), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWH365DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(111), ValueArray(112), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWH365DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(113), ValueArray(114), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWHYearAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(115), ValueArray(116), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWHYearAccAvg
				If DisplayControlNameForDebug = False Then
					' The year average uses words 117 and 118, which is 90 and 91 from the
					' charge-in group plus 27.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(117), ValueArray(118), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWHResetableAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(119), ValueArray(120), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWHResetableAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(121), ValueArray(122), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
				Else
					.Text = .Name
				End If
			End With
			With .lblBattOutkWhDateofReset
				If DisplayControlNameForDebug = False Then
					' The charge-out reset date uses words 123 and 124. Word 125 is skipped before
					' the total.
					.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(123), ValueArray(124), True)
				Else
					.Text = .Name
				End If
			End With
			With .tbBattOutKWHTotalAcc
				If DisplayControlNameForDebug = False Then
					' Words 126 and 127 close the energy data, and the float time fields start at
					' word 128.
					.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(126), ValueArray(127), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
				Else
					.Text = .Name
				End If
			End With
			
			'Floating Time and Float Achieved Information
			With .tbFloatHrsPreviousAcc
				If DisplayControlNameForDebug = False Then
					' Float time is stored in minutes and converted to an hours string. Most float
					' fields are a single word, and each one passes 1 as the final argument.
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(128), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrs7DayAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(129), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrs7DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(130), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrs30DayAcc
				If DisplayControlNameForDebug = False Then
					' The 30-day accumulation fits in one word. Thirty full days is 43,200
					' minutes, which is within the 65,535 a single UShort can hold.
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(131), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrs30DayAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(132), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrs365DayAcc
				If DisplayControlNameForDebug = False Then
					' The 365-day accumulation needs a pair, words 133 and 134, because a full
					' year is 525,600 minutes, well beyond the range of one UShort. The year
					' accumulation at 136 and 137 uses the same 32-bit helper.
					.Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(133), ValueArray(134), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrs365DayAccAvg
				If DisplayControlNameForDebug = False Then
					' Averages stay single words even for the 365-day and year periods. Their
					' slots are 135 and 138.
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(135), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrsYearAcc
				If DisplayControlNameForDebug = False Then
					.Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(136), ValueArray(137), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbFloatHrsYearAccAvg
				If DisplayControlNameForDebug = False Then
					.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(138), True, 1)
				Else
					.Text = .Name
				End If
			End With
			With .tbTimeFloatAchievedPrevious
				If DisplayControlNameForDebug = False Then
					' Word 139 is the last index read by this routine, which is why the block must
					' hold at least 140 words. It goes to a dedicated formatter rather than the
					' minutes-to-hours helper.
					.Text = fnConvertTimethatfloatwasachievedToString(ValueArray(139))
				Else
					.Text = .Name
				End If
			End With
			
			
		End With
		
		
	End Sub
	
	
End Module
