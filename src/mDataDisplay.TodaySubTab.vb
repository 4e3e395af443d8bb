' Fills the Today sub-tab text boxes on fclsMain from one block of 16-bit register words, with one
' box per field. The routine reads fixed positions 0 through 28 of the array. It passes each word,
' or each pair of words for 32-bit values, to a conversion helper along with the shared DC or AC
' scale settings, then writes the returned string into the matching box. A debug flag makes every
' box show its own control name instead, so the screen layout can be matched to the code. The
' shunt and per-inverter fields also depend on module-level state: the shunt names,
' ExpansionCardEnabled and the detected string inverter type.
Partial Module mDataDisplay

    ''' <summary>
    ''' ValueArray must hold at least 29 words when DisplayControlNameForDebug is False, because
    ''' index 28 is read. When the flag is True, no element is read at all. Each field is written on
    ''' its own, so an exception from one helper leaves earlier boxes updated and later ones
    ''' unchanged.
    ''' </summary>
    Public Sub subDisplayData_TodaySubTab(ByVal ValueArray() As UInt16, ByVal DisplayControlNameForDebug As Boolean)
        ' Every control below is a member of fclsMain, and the leading dots resolve against it.
        With fclsMain

            ' Each field repeats this test rather than branching once, so every box is converted
            ' or labelled independently. The debug branch writes the control's Name, for example
            ' tbDCkWhInToday, which identifies the box on screen.
            If DisplayControlNameForDebug = False Then
                ' 32-bit values arrive as two consecutive words, here indices 0 and 1. The pairs
                ' used are 0-1, 2-3, 4-5, 6-7 and 8-9, and the two words must be passed in the
                ' order the helper expects.
                .tbDCkWhInToday.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(0), ValueArray(1), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbDCkWhInToday.Text = .tbDCkWhInToday.Name
            End If


            If DisplayControlNameForDebug = False Then
                .tbDCkWhOutToday.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(2), ValueArray(3), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbDCkWhOutToday.Text = .tbDCkWhOutToday.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' The net value goes through the signed 32-bit helper that flips the sign, unlike
                ' the in and out totals above, so the pair 4-5 is treated as signed.
                .tbDCkWhNETToday.Text = fnConvert32bitSignedDCEnergyValueInKwhToStringAndFlipSign(ValueArray(4), ValueArray(5), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbDCkWhNETToday.Text = .tbDCkWhNETToday.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' Index 10 is a single word treated as signed, so unlike the pairs above it is
                ' converted alone. The layout jumps from 5 to 10 because indices 6 to 9 are the
                ' battery pairs shown further down.
                .tbInverterDCkWhAcc.Text = fnConvertSignedDCEnergyValueInKwhToString(ValueArray(10), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbInverterDCkWhAcc.Text = .tbInverterDCkWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' Shunt fields also receive the shunt's name and ExpansionCardEnabled, so their
                ' text can depend on configuration and not only on the word at index 11 (or 12 for
                ' shunt 2).
                .tbShunt1kWhAcc.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(11), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbShunt1kWhAcc.Text = .tbShunt1kWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                .tbShunt2kWhAcc.Text = fnConvertSignedDCShuntEnergyValueInKwhToString(ValueArray(12), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbShunt2kWhAcc.Text = .tbShunt2kWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' Battery in and out read indices 6-7 and 8-9. The net box below reads the same
                ' four words again, so moving these positions means changing both places.
                .tbBattInkWhAcc.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(6), ValueArray(7), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbBattInkWhAcc.Text = .tbBattInkWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                .tbBattOutkWhAcc.Text = fnConvert32bitUnSignedDCEnergyValueInKwhToString(ValueArray(8), ValueArray(9), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbBattOutkWhAcc.Text = .tbBattOutkWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' Battery net takes both pairs at once, 6-7 first and 8-9 second, and gets its
                ' result inside the helper from the two 32-bit totals rather than from a separate
                ' register.
                .tbBattNetkWh.Text = fnConvert32bitUnSignedDCBattEnergyValueInKwhToString _
                (ValueArray(6), ValueArray(7), ValueArray(8), ValueArray(9), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbBattNetkWh.Text = .tbBattNetkWh.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' Indices 13, 17 and 18 are passed to fnConvertTimeInMinutesValueToHoursString,
                ' with the same trailing True and 1 as the energy fields.
                .tbFloatHrsAcc.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(13), True, 1)
            Else
                .tbFloatHrsAcc.Text = .tbFloatHrsAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                ' Index 14 has its own converter, which takes no scale or trailing arguments.
                .tbTimeFloatAchieved.Text = fnConvertTimethatfloatwasachievedToString(ValueArray(14))
            Else
                .tbTimeFloatAchieved.Text = .tbTimeFloatAchieved.Name
            End If

            ' The AC energy fields (indices 15, 16, 19, 22 and 24 to 28) use the AC volt and
            ' current scale settings instead of the DC ones.
            If DisplayControlNameForDebug = False Then
                '0x10 ACE_EKWHACC ; Ξ AC Load kWh Accumulated from Midnight 1bNchar
                .tbACLoadkWhAcc.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(15), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACLoadkWhAcc.Text = .tbACLoadkWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x11 'INVERTER_CONVERSION_KWHACC ; Ξ Inverter Input kWh Accumulated from Mi 1bNchar 0x100
                .tbACInputkWhAcc.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(16), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbACInputkWhAcc.Text = .tbACInputkWhAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x12 INVERTER_CONVERSION_HRSACC ; Ξ Inverter Input Running Hrs accumulated 1bNchar
                .tbACInputHrsAcc.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(17), True, 1)
            Else
                .tbACInputHrsAcc.Text = .tbACInputHrsAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x13 INVERTER_RUNTIMEHRSACC ; Ξ Inverter Run Hrs Accu 1bNchar
                .tbInverterRunHrsAcc.Text = fnConvertTimeInMinutesValueToHoursString(ValueArray(18), True, 1)
            Else
                .tbInverterRunHrsAcc.Text = .tbInverterRunHrsAcc.Name
            End If

            If DisplayControlNameForDebug = False Then
                .tbAcExportAccumulatedToday.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(19), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbAcExportAccumulatedToday.Text = .tbAcExportAccumulatedToday.Name
            End If

            ' Peak shunt power passes 2 as the last argument where the energy fields pass 1.
            ' Indices 20 and 21 feed shunt 1 and shunt 2.
            If DisplayControlNameForDebug = False Then
                '0x15 SUBPV_SHUNT1_PEAKPOWERTODAY
                .tbShunt1PeakPowerToday.Text = fnConvertSignedDCPeakShuntPowerValueToString(ValueArray(20), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .tbShunt1PeakPowerToday.Text = .tbShunt1PeakPowerToday.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x16 SUBPV_SHUNT2_PEAKPOWERTODAY
                .tbShunt2PeakPowerToday.Text = fnConvertSignedDCPeakShuntPowerValueToString(ValueArray(21), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .tbShunt2PeakPowerToday.Text = .tbShunt2PeakPowerToday.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x17 SUBPV_ACTOTENERGYTODAY
                .tbTodayTotalAcEnergyKaco.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(22), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
            Else
                .tbTodayTotalAcEnergyKaco.Text = .tbTodayTotalAcEnergyKaco.Name
            End If

            ' When the detected inverter type is either of the two enStringInverterSupport values
            ' tested, the five per-inverter boxes fed by indices 24 to 28 show fixed text, and
            ' those words are ignored. Or does not short-circuit, which does not matter here
            ' because both sides are plain comparisons.
            If DisplayControlNameForDebug = False Then
                '0x18 SUBPV_KACO1ACTOTENERGYTODAY
                If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                    ' This literal is what the user sees, and the same text is repeated in each
                    ' per-inverter block and in the peak block.
                    .tbTodayAcEnergyKaco1.Text = "Not Applicable"
                Else
                    .tbTodayAcEnergyKaco1.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(24), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                End If
            Else
                .tbTodayAcEnergyKaco1.Text = .tbTodayAcEnergyKaco1.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x19 SUBPV_KACO2ACTOTENERGYTODAY
                If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                    .tbTodayAcEnergyKaco2.Text = "Not Applicable"
                Else
                    .tbTodayAcEnergyKaco2.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(25), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                End If
            Else
                .tbTodayAcEnergyKaco2.Text = .tbTodayAcEnergyKaco2.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x1A SUBPV_KACO3ACTOTENERGYTODAY
                If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                    .tbTodayAcEnergyKaco3.Text = "Not Applicable"
                Else
                    .tbTodayAcEnergyKaco3.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(26), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                End If
            Else
                .tbTodayAcEnergyKaco3.Text = .tbTodayAcEnergyKaco3.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x1B SUBPV_KACO4ACTOTENERGYTODAY
                If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                    .tbTodayAcEnergyKaco4.Text = "Not Applicable"
                Else
                    .tbTodayAcEnergyKaco4.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(27), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                End If
            Else
                .tbTodayAcEnergyKaco4.Text = .tbTodayAcEnergyKaco4.Name
            End If

            If DisplayControlNameForDebug = False Then
                '0x1C SUBPV_KACO5ACTOTENERGYTODAY
                If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                    .tbTodayAcEnergyKaco5.Text = "Not Applicable"
                Else
                    .tbTodayAcEnergyKaco5.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(28), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                End If

            Else
                .tbTodayAcEnergyKaco5.Text = .tbTodayAcEnergyKaco5.Name
            End If

            ' Only one of the two inverter types tested above suppresses the total peak, so for
            ' the other type the peak from index 23 is still shown.
            If DisplayControlNameForDebug = False Then
                '0x1D SUBPV_TOTPV_ACPEAKPOWERTODAY
                If StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                    .tbTodayTotalAcPeakKaco.Text = "Not Applicable"
                Else
                    ' Index 23 is read last, although it sits between the total energy at 22 and
                    ' the per-inverter energies starting at 24. The helper takes a signed value
                    ' and removes the sign for display.
                    .tbTodayTotalAcPeakKaco.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(23), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                End If
            Else
                .tbTodayTotalAcPeakKaco.Text = .tbTodayTotalAcPeakKaco.Name
            End If
        End With
    End Sub

End Module
