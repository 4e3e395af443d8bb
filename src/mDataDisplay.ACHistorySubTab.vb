' Copies a flat array of 16-bit register values into the text boxes and labels of the history
' sub-tab on fclsMain, and stamps one shared year-start string on eleven labels. The first routine
' walks four column groups (load, input energy, input hours, export energy) and one further group
' whose controls carry the Solar prefix. Each field reads fixed array positions and converts them
' with a shared helper: a one-word energy value, a two-word 32-bit value, a minutes count shown as
' hours, or a two-word BCD date. When the debug flag is set, each control shows its own Name
' instead, so every box can be matched to the code that fills it. The two routines share no state;
' they only write to controls on fclsMain.
Partial Module mDataDisplay

    ''' <summary>
    ''' Every element read sits inside a False branch, so with displaycontrolnamefordebug True the
    ''' array is never touched and may even be Nothing. With the flag False, the highest index read
    ''' is 102, so the array must hold at least 103 elements or an IndexOutOfRangeException stops
    ''' the fill part way, leaving earlier boxes updated and later ones stale.
    ''' </summary>
    Public Sub subDisplayData_ACHistorySubTab(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)

        ' All unqualified control references below (the leading dot) resolve against fclsMain
        ' through this With block.
        With fclsMain
            ' The flag is re-tested for every control rather than once, so each field is a
            ' self-contained pair of branches that can be moved or deleted without touching its
            ' neighbours.
            If displaycontrolnamefordebug = False Then
                ' A single word is scaled by the common AC volt and current scale factors. The
                ' trailing number passed to the energy helpers follows a fixed pattern: 1 for the
                ' previous and 7-day totals, 0 for the 30-day and longer totals, and 2 for every
                ' average.
                .tbACLoadkWhPreviousAcc.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(1), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                ' Writes the control's own Name so the on-screen layout can be checked against
                ' this code. This pattern repeats for every field below.
                .tbACLoadkWhPreviousAcc.Text = .tbACLoadkWhPreviousAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' A 32-bit total is built from two consecutive words, here elements 2 and 3. The
                ' order of high and low words is decided inside the helper, not here.
                .tbACLoadKWH7DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(2), ValueArray(3), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACLoadKWH7DayAcc.Text = .tbACLoadKWH7DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Averages are always single-word values, unlike the accumulated totals beside
                ' them, which take word pairs from the 7-day total onward.
                .tbACLoadkWh7DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(4), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACLoadkWh7DayAccAvg.Text = .tbACLoadkWh7DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' From the 30-day total onward, the trailing argument drops to 0, while the
                ' averages keep 2.
                .tbACLoadKWH30DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(5), ValueArray(6), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACLoadKWH30DayAcc.Text = .tbACLoadKWH30DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACLoadkWh30DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(7), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACLoadkWh30DayAccAvg.Text = .tbACLoadkWh30DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACLoadKWH365DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(8), ValueArray(9), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACLoadKWH365DayAcc.Text = .tbACLoadKWH365DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' The averages sit on the even or odd slot just after each two-word total: 7-day
                ' total 2–3 then average 4, 30-day 5–6 then 7, 365-day 8–9 then 10, and so on.
                .tbACLoadKWH365DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(10), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACLoadKWH365DayAccAvg.Text = .tbACLoadKWH365DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACLoadkWhYearAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(11), ValueArray(12), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACLoadkWhYearAcc.Text = .tbACLoadkWhYearAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACLoadkWhYearAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(13), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACLoadkWhYearAccAvg.Text = .tbACLoadkWhYearAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' The resettable total uses words 14–15 and its average uses 16. The date of its
                ' last reset follows in 17–18.
                .tbACLoadkWhResetableAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(14), ValueArray(15), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACLoadkWhResetableAcc.Text = .tbACLoadkWhResetableAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACLoadkWhResetableAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(16), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACLoadkWhResetableAccAvg.Text = .tbACLoadkWhResetableAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' The date comes from two words, 17 and 18, decoded as BCD by the helper. Element
                ' 19 is never read, so the lifetime total starts at 20.
                .lblACLoadkWhDateofReset.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(17), ValueArray(18), True)
            Else
                .lblACLoadkWhDateofReset.Text = .lblACLoadkWhDateofReset.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Lifetime total from 20–21. This closes the first block, which spans 21 positions
                ' (1 through 21) once the unread element 19 is counted.
                .tbACLoadKWHTotalAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(20), ValueArray(21), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACLoadKWHTotalAcc.Text = .tbACLoadKWHTotalAcc.Name
            End If

            '''''''''''''''''''' next column ''''''''''''''
            If displaycontrolnamefordebug = False Then
                ' The input-energy column repeats the load column's layout shifted by 21. For
                ' example, load 7-day at 2–3 becomes 23–24, and load total at 20–21 becomes 41–42.
                ' Keeping this offset is what makes edits safe.
                .tbACInputkWhPrevious.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(22), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACInputkWhPrevious.Text = .tbACInputkWhPrevious.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Same helper and trailing 1 as the load 7-day total, so both columns render with
                ' the same precision.
                .tbACInputKWH7DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(23), ValueArray(24), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACInputKWH7DayAcc.Text = .tbACInputKWH7DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWH7DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(25), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACInputKWH7DayAccAvg.Text = .tbACInputKWH7DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWH30DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(26), ValueArray(27), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACInputKWH30DayAcc.Text = .tbACInputKWH30DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWH30DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(28), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACInputKWH30DayAccAvg.Text = .tbACInputKWH30DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWH365DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(29), ValueArray(30), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACInputKWH365DayAcc.Text = .tbACInputKWH365DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWH365DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(31), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACInputKWH365DayAccAvg.Text = .tbACInputKWH365DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWHYearAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(32), ValueArray(33), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACInputKWHYearAcc.Text = .tbACInputKWHYearAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputkWhYearAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(34), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACInputkWhYearAccAvg.Text = .tbACInputkWhYearAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputKWHResetableAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(35), ValueArray(36), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACInputKWHResetableAcc.Text = .tbACInputKWHResetableAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputkWhResetableAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(37), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACInputkWhResetableAccAvg.Text = .tbACInputkWhResetableAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' As in the load column, the date uses two words (38–39) and element 40 is skipped
                ' before the total.
                .lblACInputkWhDateofReset.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(38), ValueArray(39), True)
            Else
                .lblACInputkWhDateofReset.Text = .lblACInputkWhDateofReset.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Lifetime input total from 41–42, ending the second 21-word block at index 42.
                .tbACInputKWHTotalAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(41), ValueArray(42), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACInputKWHTotalAcc.Text = .tbACInputKWHTotalAcc.Name
            End If

            '''''''''''''''''''' next column ''''''''''''''
            If displaycontrolnamefordebug = False Then
                ' The hours column starts at 43. Values are minute counts converted to hour
                ' strings. Its trailing arguments match the energy columns: 1 for previous, 7-day
                ' and every average, and 0 for longer totals.
                .tbACInputHrsPreviousAcc.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(43), True, 1)
            Else
                .tbACInputHrsPreviousAcc.Text = .tbACInputHrsPreviousAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Unlike the energy columns, the 7-day total here is a single word (44), not a
                ' pair.
                .tbACInputHrs7DayAcc.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(44), True, 1)
            Else
                .tbACInputHrs7DayAcc.Text = .tbACInputHrs7DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputHrs7DayAccAvg.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(45), True, 1)
            Else
                .tbACInputHrs7DayAccAvg.Text = .tbACInputHrs7DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' The 30-day total is also a single word (46) but passes 0. Because both this
                ' total and the 7-day total are single words, this block is two words shorter than
                ' an energy block: 19 positions, 43 through 61.
                .tbACInputHrs30DayAcc.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(46), True, 0)
            Else
                .tbACInputHrs30DayAcc.Text = .tbACInputHrs30DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputHrs30DayAccAvg.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(47), True, 1)
            Else
                .tbACInputHrs30DayAccAvg.Text = .tbACInputHrs30DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Two-word minute totals start at the 365-day figure (48–49). A minute count above
                ' 65535 (about 1092 hours) cannot fit one UShort.
                .tbACInputHrs365DayAcc.Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(48), ValueArray(49), True, 0)
            Else
                .tbACInputHrs365DayAcc.Text = .tbACInputHrs365DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputHrs365DayAccAvg.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(50), True, 1)
            Else
                .tbACInputHrs365DayAccAvg.Text = .tbACInputHrs365DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Year total from 51–52, then its single-word average at 53.
                .tbACInputHrsYearAcc.Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(51), ValueArray(52), True, 0)
            Else
                .tbACInputHrsYearAcc.Text = .tbACInputHrsYearAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputHrsYearAccAvg.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(53), True, 1)
            Else
                .tbACInputHrsYearAccAvg.Text = .tbACInputHrsYearAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Resettable hours from 54–55 and its average at 56, followed by the reset date at
                ' 57–58.
                .tbACInputHrsResetableAcc.Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(54), ValueArray(55), True, 0)
            Else
                .tbACInputHrsResetableAcc.Text = .tbACInputHrsResetableAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACInputHrsResetableAccAvg.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(56), True, 1)
            Else
                .tbACInputHrsResetableAccAvg.Text = .tbACInputHrsResetableAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' A BCD reset date from 57–58. Element 59 is not read, so the hours total starts
                ' at 60.
                .lblACInputHrsDateofReset.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(57), ValueArray(58), True)
            Else
                .lblACInputHrsDateofReset.Text = .lblACInputHrsDateofReset.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Lifetime hours from 60–61 closes the hours block.
                .tbACInputHrsTotalAcc.Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(60), ValueArray(61), True, 0)
            Else
                .tbACInputHrsTotalAcc.Text = .tbACInputHrsTotalAcc.Name
            End If

            '''''''''''''''''''' next column ''''''''''''
            If displaycontrolnamefordebug = False Then
                ' The export column resumes the 21-word energy layout at 62, an offset of 61 from
                ' the load column. For example, load 7-day 2–3 maps to 63–64, and load total 20–21
                ' maps to 81–82.
                .tbACExportkWhPrevious.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(62), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACExportkWhPrevious.Text = .tbACExportkWhPrevious.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Export 7-day total from 63–64 with trailing 1, matching the other energy
                ' columns.
                .tbACExportkWh7DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(63), ValueArray(64), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACExportkWh7DayAcc.Text = .tbACExportkWh7DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWh7DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(65), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACExportkWh7DayAccAvg.Text = .tbACExportkWh7DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWh30DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(66), ValueArray(67), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACExportkWh30DayAcc.Text = .tbACExportkWh30DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWh30DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(68), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACExportkWh30DayAccAvg.Text = .tbACExportkWh30DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWh365DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(69), ValueArray(70), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACExportkWh365DayAcc.Text = .tbACExportkWh365DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWh365DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(71), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACExportkWh365DayAccAvg.Text = .tbACExportkWh365DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWhYearAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(72), ValueArray(73), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACExportkWhYearAcc.Text = .tbACExportkWhYearAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWhYearAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(74), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACExportkWhYearAccAvg.Text = .tbACExportkWhYearAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWhResetableAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(75), ValueArray(76), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACExportkWhResetableAcc.Text = .tbACExportkWhResetableAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACExportkWhResetableAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(77), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACExportkWhResetableAccAvg.Text = .tbACExportkWhResetableAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' The date uses 78–79. Element 80 is skipped before the total.
                .lblACExportkWhDateofReset.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(78), ValueArray(79), True)
            Else
                .lblACExportkWhDateofReset.Text = .lblACExportkWhDateofReset.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Lifetime export total from 81–82, the last index of this block.
                .tbACExportkWhTotalAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(81), ValueArray(82), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACExportkWhTotalAcc.Text = .tbACExportkWhTotalAcc.Name
            End If

            '''''''''''''''''''' next column ''''''''''''''
            If displaycontrolnamefordebug = False Then
                ' This column's previous-period value comes from element 0, not from the start of
                ' its own block. Element 0 is read nowhere else, so this block takes only 20
                ' words, 83 through 102.
                .tbACSolarKacokWhPrevious.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(0), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACSolarKacokWhPrevious.Text = .tbACSolarKacokWhPrevious.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' From here the layout matches the other energy blocks again: 7-day total 83–84,
                ' average 85, 30-day total 86–87, and so on.
                .tbACSolarKacokWh7DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(83), ValueArray(84), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACSolarKacokWh7DayAcc.Text = .tbACSolarKacokWh7DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWh7DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(85), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACSolarKacokWh7DayAccAvg.Text = .tbACSolarKacokWh7DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWh30DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(86), ValueArray(87), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACSolarKacokWh30DayAcc.Text = .tbACSolarKacokWh30DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWh30DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(88), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACSolarKacokWh30DayAccAvg.Text = .tbACSolarKacokWh30DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWh365DayAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(89), ValueArray(90), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACSolarKacokWh365DayAcc.Text = .tbACSolarKacokWh365DayAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWh365DayAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(91), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACSolarKacokWh365DayAccAvg.Text = .tbACSolarKacokWh365DayAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Year total from 92–93, with its average at 94.
                .tbACSolarKacokWhYearAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(92), ValueArray(93), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACSolarKacokWhYearAcc.Text = .tbACSolarKacokWhYearAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWhYearAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(94), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACSolarKacokWhYearAccAvg.Text = .tbACSolarKacokWhYearAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Resettable total from 95–96 and its average at 97.
                .tbACSolarKacokWhResetableAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(95), ValueArray(96), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACSolarKacokWhResetableAcc.Text = .tbACSolarKacokWhResetableAcc.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbACSolarKacokWhResetableAccAvg.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(97), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbACSolarKacokWhResetableAccAvg.Text = .tbACSolarKacokWhResetableAccAvg.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' The reset date uses 98–99. Element 100 is not read.
                .lblACSolarKacokWhDateofReset.Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(98), ValueArray(99), True)
            Else
                .lblACSolarKacokWhDateofReset.Text = .lblACSolarKacokWhDateofReset.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Reads 101–102, the highest indices used by this routine, which sets the minimum
                ' array length of 103.
                .tbACSolarKacokWhTotalAcc.Text = fnConvert32BitUnSignedACEnergyValueInkWhToString(ValueArray(101), ValueArray(102), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 0)
            Else
                .tbACSolarKacokWhTotalAcc.Text = .tbACSolarKacokWhTotalAcc.Name
            End If

        End With
    End Sub

    ''' <summary>
    ''' Needs at least two elements and reads only the first two. It makes no checks, so one element
    ''' or Nothing throws before any label changes.
    ''' </summary>
    Public Sub subDisplayData_ACAndDCHistorySubTabs_YearToDateRolloverDate(ByVal ValueArray() As UShort)

        ' Each value is padded to at least two digits and joined with a slash. For example, 3 and
        ' 15 give "03/15". Since "00" only sets a minimum width, a value such as 123 still prints
        ' in full as "123".
        Dim DateToDisplay As String = Format$(ValueArray(0), "00") & "/" & Format$(ValueArray(1), "00")

        ' The string is built once and assigned to each label, so all eleven labels always show
        ' identical text.
        fclsMain.lblYearStartingOn0.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn1.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn2.Text _
            = DateToDisplay
        ' Labels are numbered 0 through 10. A new one must be added here by hand, since no loop or
        ' collection drives these assignments.
        fclsMain.lblYearStartingOn3.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn4.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn5.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn6.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn7.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn8.Text _
            = DateToDisplay
        fclsMain.lblYearStartingOn9.Text _
            = DateToDisplay
        ' This is the last of the eleven labels.
        fclsMain.lblYearStartingOn10.Text _
            = DateToDisplay

    End Sub

End Module
