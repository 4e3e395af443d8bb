Option Explicit On

Partial Friend Module mDataDisplay

    ''' <summary>
    ''' Shows the managed DC-coupled charge controllers (MPPT 1 to 10) on the Now and Tech Data
    ''' tabs from the 48 words read at 57088 (AddMpptConfigIdTo): word 4 is the number of
    ''' controllers configured, followed by ten words each of charge current (from word 8), PV
    ''' volts (18), model code (28) and battery-side volts (38). Power is battery-side volts times
    ''' charge current, as for the multi-phase DC solar readings. Controllers past the configured
    ''' number show "Not Present". With no array the boxes are blanked; the debug flag writes each
    ''' control's name instead.
    ''' </summary>
    Public Sub subDisplayData_Now_Tech_MPPT(ByVal ValueArray() As UShort, ByVal DisplayControlNameForDebug As Boolean)
        With fclsMain
            Dim NowAmps() As TextBox = {.tbNowMpptAmps1, .tbNowMpptAmps2, .tbNowMpptAmps3, .tbNowMpptAmps4, .tbNowMpptAmps5, .tbNowMpptAmps6, .tbNowMpptAmps7, .tbNowMpptAmps8, .tbNowMpptAmps9, .tbNowMpptAmps10}
            Dim NowPower() As TextBox = {.tbNowMpptPower1, .tbNowMpptPower2, .tbNowMpptPower3, .tbNowMpptPower4, .tbNowMpptPower5, .tbNowMpptPower6, .tbNowMpptPower7, .tbNowMpptPower8, .tbNowMpptPower9, .tbNowMpptPower10}
            Dim TechAmps() As TextBox = {.tbTechMpptAmps1, .tbTechMpptAmps2, .tbTechMpptAmps3, .tbTechMpptAmps4, .tbTechMpptAmps5, .tbTechMpptAmps6, .tbTechMpptAmps7, .tbTechMpptAmps8, .tbTechMpptAmps9, .tbTechMpptAmps10}
            Dim TechVolts() As TextBox = {.tbTechMpptVolts1, .tbTechMpptVolts2, .tbTechMpptVolts3, .tbTechMpptVolts4, .tbTechMpptVolts5, .tbTechMpptVolts6, .tbTechMpptVolts7, .tbTechMpptVolts8, .tbTechMpptVolts9, .tbTechMpptVolts10}
            Dim TechPower() As TextBox = {.tbTechMpptPower1, .tbTechMpptPower2, .tbTechMpptPower3, .tbTechMpptPower4, .tbTechMpptPower5, .tbTechMpptPower6, .tbTechMpptPower7, .tbTechMpptPower8, .tbTechMpptPower9, .tbTechMpptPower10}
            Dim TechBattVolts() As TextBox = {.tbTechMpptBattVolts1, .tbTechMpptBattVolts2, .tbTechMpptBattVolts3, .tbTechMpptBattVolts4, .tbTechMpptBattVolts5, .tbTechMpptBattVolts6, .tbTechMpptBattVolts7, .tbTechMpptBattVolts8, .tbTechMpptBattVolts9, .tbTechMpptBattVolts10}
            Dim TechModel() As Label = {.lblTechMpptModel1, .lblTechMpptModel2, .lblTechMpptModel3, .lblTechMpptModel4, .lblTechMpptModel5, .lblTechMpptModel6, .lblTechMpptModel7, .lblTechMpptModel8, .lblTechMpptModel9, .lblTechMpptModel10}
            Dim AllBoxes As New List(Of Control)
            AllBoxes.AddRange(NowAmps)
            AllBoxes.AddRange(NowPower)
            AllBoxes.AddRange(TechAmps)
            AllBoxes.AddRange(TechVolts)
            AllBoxes.AddRange(TechPower)
            AllBoxes.AddRange(TechBattVolts)
            AllBoxes.Add(.tbNowMpptTotalPower)

            If DisplayControlNameForDebug Then
                For Each Box As Control In AllBoxes
                    Box.Text = Box.Name
                Next
                For Each ModelLabel As Label In TechModel
                    ModelLabel.Text = ModelLabel.Name
                Next
                .tbNowMpptTotalCapacity.Text = .tbNowMpptTotalCapacity.Name
                Exit Sub
            End If

            If ValueArray Is Nothing Then
                For Each Box As Control In AllBoxes
                    Box.Text = " "
                Next
                Exit Sub
            End If

            Dim NumberConfigured As Integer = ValueArray(4)
            Dim TotalPower As Decimal = 0
            For Mppt As Integer = 0 To 9
                If Mppt < NumberConfigured Then
                    NowAmps(Mppt).Text = fnConvertIntegerMultiphaseDCSolarCurrentValueToString(ValueArray(8 + Mppt), DispDataCommonScaleForDcCurrent, True, 1)
                    TechAmps(Mppt).Text = NowAmps(Mppt).Text
                    TechVolts(Mppt).Text = fnConvertUnsignedDCVoltageValueFormKacoToString(ValueArray(18 + Mppt), DispDataCommonScaleForDcVolts, True, 1)
                    TechBattVolts(Mppt).Text = fnConvertSignedDCVoltageValueToString(ValueArray(38 + Mppt), DispDataCommonScaleForDcVolts, True, 1)
                    NowPower(Mppt).Text = fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(38 + Mppt), ValueArray(8 + Mppt), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                    TechPower(Mppt).Text = NowPower(Mppt).Text
                    ' The bare number (no unit) is what is summed for the total.
                    TotalPower += CDec(fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ValueArray(38 + Mppt), ValueArray(8 + Mppt), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 2))
                    ' There is no table of controller model names, so the code itself is shown.
                    If ValueArray(28 + Mppt) > 0 Then
                        TechModel(Mppt).Text = "Model " & ValueArray(28 + Mppt).ToString
                    Else
                        TechModel(Mppt).Text = ""
                    End If
                Else
                    NowAmps(Mppt).Text = NotPresentMsg
                    NowPower(Mppt).Text = NotPresentMsg
                    TechAmps(Mppt).Text = NotPresentMsg
                    TechVolts(Mppt).Text = NotPresentMsg
                    TechPower(Mppt).Text = NotPresentMsg
                    TechBattVolts(Mppt).Text = NotPresentMsg
                    TechModel(Mppt).Text = ""
                End If
            Next
            .tbNowMpptTotalPower.Text = TotalPower.ToString("0.00") & strKW
        End With
    End Sub

End Module
