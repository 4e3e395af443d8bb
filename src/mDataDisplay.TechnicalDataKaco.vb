' Fills the technical-data tab of fclsMain from arrays of 16-bit register values. One routine lays
' out up to five inverter group boxes and can turn the first box into a three-phase network power
' meter view; the other shows target charge values and charger lockout status. Both routines take
' a debug flag that instead writes each text box's own control name into it, so the layout can be
' checked without live data. No register is formatted here: each value goes to an fnConvert helper
' together with the shared DispDataCommonScale values. The inverter routine writes
' NumberOfKacosConnected and NetworkPowerMeterExists. It also reads ActualKacoModel1 to 5,
' InverterConfigurationSettingsVersionNumber and StringInverterDetectedOnManagedAC, so their
' values at call time decide what each box shows.
Partial Module mDataDisplay

#Region "NETWORK POWER METER DATA DISPLAY" '--------------- MODIFIED FOR EU LITE FEATURE SET ---------------
#End Region

#Region "DATA SHEETS" '==================================  'DATA SHEETS  =============================
#Region "Tech Data sheet (Real time data sheet)" '****************************************************************
    ''' <summary>
    ''' Register map in the live path: index 0 holds the inverter count. Each inverter n (1 to 5)
    ''' owns ten registers starting at base 10(n-1)+1, in this order: energy today, AC power, DC
    ''' power, DC volts, DC current, AC volts, AC current, temperature, one slot not read here, and
    ''' peak AC power. For example, inverter 3 has base 21, so its AC volts are at 21+5 = 26
    ''' (&amp;H1A) and its peak is at 30. Index 51 (&amp;H33) flags a network meter, whose readings
    ''' sit at 52 to 60.
    ''' </summary>
    Public Sub subDisplayData_TechnicalDataSubTab2_Kaco(ByVal ValueArray() As UInt16, ByVal displaycontrolnamefordebug As Boolean)

        With fclsMain

            ' Local copy of the count, used for the five visibility tests; it is assigned only in
            ' the live path.
            Dim KacosConnected As Integer
            ' Debug path: each text box shows its own Name so its place on the tab can be matched
            ' to its control. Labels, visibility and group boxes 2 to 5 keep whatever they had,
            ' and no register is read, so ValueArray is not touched here.
            If displaycontrolnamefordebug Then
                ' Only the first group box's caption is replaced; when box 1 is shown in the live
                ' path, that caption is rewritten to the meter title or to gbkaco_1_OEM_Text.
                .gbKaco_1.Text = .gbKaco_1.Name
                .tbTechDataEnergyTodayKaco1.Text = .tbTechDataEnergyTodayKaco1.Name
                .tbTechDataAcPowerKaco1.Text = .tbTechDataAcPowerKaco1.Name
                .tbTechDataAcVoltsKaco1.Text = .tbTechDataAcVoltsKaco1.Name
                .tbTechDataAcCurrentKaco1.Text = .tbTechDataAcCurrentKaco1.Name
                .tbTechDataDcPowerKaco1.Text = .tbTechDataDcPowerKaco1.Name
                .tbTechDataDcVoltsKaco1.Text = .tbTechDataDcVoltsKaco1.Name
                .tbTechDataDcCurrentKaco1.Text = .tbTechDataDcCurrentKaco1.Name
                .tbTechDataTemperatureKaco1.Text = .tbTechDataTemperatureKaco1.Name
                .tbTechDataAcPowerPeakKaco1.Text = .tbTechDataAcPowerPeakKaco1.Name

                .tbTechDataEnergyTodayKaco2.Text = .tbTechDataEnergyTodayKaco2.Name
                .tbTechDataAcPowerKaco2.Text = .tbTechDataAcPowerKaco2.Name
                .tbTechDataAcVoltsKaco2.Text = .tbTechDataAcVoltsKaco2.Name
                .tbTechDataAcCurrentKaco2.Text = .tbTechDataAcCurrentKaco2.Name
                .tbTechDataDcPowerKaco2.Text = .tbTechDataDcPowerKaco2.Name
                .tbTechDataDcVoltsKaco2.Text = .tbTechDataDcVoltsKaco2.Name
                .tbTechDataDcCurrentKaco2.Text = .tbTechDataDcCurrentKaco2.Name
                .tbTechDataTemperatureKaco2.Text = .tbTechDataTemperatureKaco2.Name
                .tbTechDataAcPowerPeakKaco2.Text = .tbTechDataAcPowerPeakKaco2.Name

                .tbTechDataEnergyTodayKaco3.Text = .tbTechDataEnergyTodayKaco3.Name
                .tbTechDataAcPowerKaco3.Text = .tbTechDataAcPowerKaco3.Name
                .tbTechDataAcVoltsKaco3.Text = .tbTechDataAcVoltsKaco3.Name
                .tbTechDataAcCurrentKaco3.Text = .tbTechDataAcCurrentKaco3.Name
                .tbTechDataDcPowerKaco3.Text = .tbTechDataDcPowerKaco3.Name
                .tbTechDataDcVoltsKaco3.Text = .tbTechDataDcVoltsKaco3.Name
                .tbTechDataDcCurrentKaco3.Text = .tbTechDataDcCurrentKaco3.Name
                .tbTechDataTemperatureKaco3.Text = .tbTechDataTemperatureKaco3.Name
                .tbTechDataAcPowerPeakKaco3.Text = .tbTechDataAcPowerPeakKaco3.Name

                .tbTechDataEnergyTodayKaco4.Text = .tbTechDataEnergyTodayKaco4.Name
                .tbTechDataAcPowerKaco4.Text = .tbTechDataAcPowerKaco4.Name
                .tbTechDataAcVoltsKaco4.Text = .tbTechDataAcVoltsKaco4.Name
                .tbTechDataAcCurrentKaco4.Text = .tbTechDataAcCurrentKaco4.Name
                .tbTechDataDcPowerKaco4.Text = .tbTechDataDcPowerKaco4.Name
                .tbTechDataDcVoltsKaco4.Text = .tbTechDataDcVoltsKaco4.Name
                .tbTechDataDcCurrentKaco4.Text = .tbTechDataDcCurrentKaco4.Name
                .tbTechDataTemperatureKaco4.Text = .tbTechDataTemperatureKaco4.Name
                .tbTechDataAcPowerPeakKaco4.Text = .tbTechDataAcPowerPeakKaco4.Name

                .tbTechDataEnergyTodayKaco5.Text = .tbTechDataEnergyTodayKaco5.Name
                .tbTechDataAcPowerKaco5.Text = .tbTechDataAcPowerKaco5.Name
                .tbTechDataAcVoltsKaco5.Text = .tbTechDataAcVoltsKaco5.Name
                .tbTechDataAcCurrentKaco5.Text = .tbTechDataAcCurrentKaco5.Name
                .tbTechDataDcPowerKaco5.Text = .tbTechDataDcPowerKaco5.Name
                .tbTechDataDcVoltsKaco5.Text = .tbTechDataDcVoltsKaco5.Name
                .tbTechDataDcCurrentKaco5.Text = .tbTechDataDcCurrentKaco5.Name
                .tbTechDataTemperatureKaco5.Text = .tbTechDataTemperatureKaco5.Name
                .tbTechDataAcPowerPeakKaco5.Text = .tbTechDataAcPowerPeakKaco5.Name

            Else
                'NUMBER OF KACOS CONNECTED
                KacosConnected = ValueArray(0)
                ' The count is also stored module-wide in NumberOfKacosConnected; the debug path
                ' leaves that module value untouched.
                NumberOfKacosConnected = ValueArray(0)

#Region "NETWORK POWER METER DATA DISPLAY" '--------------- MODIFIED FOR EU LITE FEATURE SET ---------------
                ' Register 51 is read on every live call, so ValueArray needs at least 52 elements
                ' or the indexing throws. Any nonzero value switches group box 1 to the network
                ' meter layout, and the result is kept module-wide in NetworkPowerMeterExists.
                NetworkPowerMeterExists = ValueArray(&H33) > 0
#End Region

                'VISIBILITY OF GROUP BOXES -  DISPLAY GROUP IF KACO OR STRING INVERTER IS ON A NODE
                'Group Box1
                If KacosConnected < 10 And KacosConnected >= 1 Then
                    ' Box n is shown only when the count is from n to 9, and a count of 0 or of 10
                    ' and above hides all five. For example, 3 shows boxes 1 to 3 and hides 4 and
                    ' 5, while 7 shows all five. A hidden box keeps the text of its last update.
                    .gbKaco_1.Visible = True

#Region "NETWORK POWER METER DATA DISPLAY" '--------------- MODIFIED FOR EU LITE FEATURE SET ---------------
                    ' The meter layout reuses box 1: its first six rows are relabelled as volts
                    ' and power for phases L1 to L3 and its last three rows are hidden. Inverter
                    ' 1's readings and peak are therefore not shown while a meter is flagged.
                    If NetworkPowerMeterExists Then
                        .gbKaco_1.Text = "Network Power"
                        '.label
                        .lblTechDataEnergyTodayKaco1.Text = "AC Volts L1"
                        .lblTechDataAcPowerKaco1.Text = "AC Power L1"
                        .lblTechDataAcVoltsKaco1.Text = "AC Volts L2"
                        .lblTechDataAcCurrentKaco1.Text = "AC Power L2"
                        .lblTechDataDcPowerKaco1.Text = "AC Volts L3"
                        .lblTechDataDcVoltsKaco1.Text = "AC Power L3"
                        '.tb
                        .tbTechDataEnergyTodayKaco1.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H34), DispDataCommonScaleForAcVolts, True, 1)
                        ' Each phase power spans two consecutive registers (53-54, 56-57, 59-60)
                        ' and goes to the 32-bit helper with both AC scales, while each phase
                        ' voltage is a single register (52, 55, 58). Because reads go up to index
                        ' 60, the array needs 61 elements whenever the meter flag is set.
                        .tbTechDataAcPowerKaco1.Text = fnConvert32bitSignedACPowerValueToStringUsingRnDSignConv(ValueArray(&H35), ValueArray(&H36), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                        .tbTechDataAcVoltsKaco1.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H37), DispDataCommonScaleForAcVolts, True, 1)
                        .tbTechDataAcCurrentKaco1.Text = fnConvert32bitSignedACPowerValueToStringUsingRnDSignConv(ValueArray(&H38), ValueArray(&H39), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                        .tbTechDataDcPowerKaco1.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H3A), DispDataCommonScaleForAcVolts, True, 1)
                        .tbTechDataDcVoltsKaco1.Text = fnConvert32bitSignedACPowerValueToStringUsingRnDSignConv(ValueArray(&H3B), ValueArray(&H3C), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                        ' Both the label and the text box of the three unused rows are hidden so
                        ' that no stale captions or values appear in the meter view; the non-meter
                        ' branch below turns all six back on.
                        .lblTechDataDcCurrentKaco1.Visible = False
                        .lblTechDataTemperatureKaco1.Visible = False
                        .lblTechDataAcPowerPeakKaco1.Visible = False
                        .tbTechDataDcCurrentKaco1.Visible = False
                        .tbTechDataTemperatureKaco1.Visible = False
                        .tbTechDataAcPowerPeakKaco1.Visible = False
                    Else
                        ' Every label and every visibility is reset on each non-meter call. That
                        ' is how a box left in meter layout by an earlier call returns to the
                        ' inverter layout once register 51 drops to zero. Without these resets,
                        ' the phase labels and hidden rows would persist.
                        .gbKaco_1.Text = gbkaco_1_OEM_Text
                        '.label
                        .lblTechDataEnergyTodayKaco1.Text = "AC Energy Today"
                        .lblTechDataAcPowerKaco1.Text = "AC Power"
                        .lblTechDataAcVoltsKaco1.Text = "AC Volts"
                        .lblTechDataAcCurrentKaco1.Text = "AC Current"
                        .lblTechDataDcPowerKaco1.Text = "DC Power"
                        .lblTechDataDcVoltsKaco1.Text = "DC Volts"
                        .lblTechDataDcCurrentKaco1.Text = "DC Current"
                        .lblTechDataTemperatureKaco1.Text = "Temperature"
                        .lblTechDataAcPowerPeakKaco1.Text = "AC Power Peak Today"
                        .lblTechDataDcCurrentKaco1.Visible = True
                        .lblTechDataTemperatureKaco1.Visible = True
                        .lblTechDataAcPowerPeakKaco1.Visible = True
                        .tbTechDataDcCurrentKaco1.Visible = True
                        .tbTechDataTemperatureKaco1.Visible = True
                        .tbTechDataAcPowerPeakKaco1.Visible = True
                        '.tb

                        If InverterConfigurationSettingsVersionNumber >= 26 And ActualKacoModel1 = 0 Then
                            ' From settings version 26 up, a model value of 0 marks the inverter
                            ' offline, and its eight reading fields show that text instead of
                            ' register values. Below version 26 the model is not checked, so
                            ' registers are always shown. The peak field sits outside this test
                            ' and still shows register 10.
                            .tbTechDataEnergyTodayKaco1.Text = "Inverter Offline"
                            .tbTechDataAcPowerKaco1.Text = "Inverter Offline"
                            .tbTechDataAcVoltsKaco1.Text = "Inverter Offline"
                            .tbTechDataAcCurrentKaco1.Text = "Inverter Offline"
                            .tbTechDataDcPowerKaco1.Text = "Inverter Offline"
                            .tbTechDataDcVoltsKaco1.Text = "Inverter Offline"
                            .tbTechDataDcCurrentKaco1.Text = "Inverter Offline"
                            .tbTechDataTemperatureKaco1.Text = "Inverter Offline"
                        Else
                            ' AC power is formatted for every online inverter type; only the
                            ' fields in the two tests below are replaced for Fronius or ABB.
                            .tbTechDataAcPowerKaco1.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(&H2), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                            'VOLTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S
                            If StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                                ' Fronius blanks volts and temperature here. Combined with the
                                ' ABB-or-Fronius test below, a Fronius unit shows only AC power
                                ' and peak, while an ABB unit also keeps AC volts, DC volts and
                                ' temperature.
                                .tbTechDataAcVoltsKaco1.Text = "Not Applicable"
                                .tbTechDataDcVoltsKaco1.Text = "Not Applicable"
                                .tbTechDataTemperatureKaco1.Text = "Not Applicable"
                            Else
                                ' The temperature helper gets a trailing 0, the volt and current
                                ' helpers get 1 and the power helpers get 2. All five boxes repeat
                                ' these calls with shifted indices, so a formatting change for one
                                ' quantity has to be made in every box.
                                .tbTechDataAcVoltsKaco1.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H6), DispDataCommonScaleForAcVolts, True, 1)
                                .tbTechDataDcVoltsKaco1.Text = fnConvertUnsignedDCVoltageValueFormKacoToString(ValueArray(&H4), DispDataCommonScaleForDcVolts, True, 1)
                                .tbTechDataTemperatureKaco1.Text = fnConvertUnsignedTemperatureValueToString(ValueArray(&H8), DispDataCommonScaleForTemperature, True, 0)
                            End If

                            'AMPS & WATTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S
                            If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                                ' ABB or Fronius units get text in place of energy, AC current, DC
                                ' power and DC current, so each field is written exactly once on
                                ' every path through this branch.
                                .tbTechDataEnergyTodayKaco1.Text = "Not Applicable"
                                .tbTechDataAcCurrentKaco1.Text = "Not Applicable"
                                .tbTechDataDcPowerKaco1.Text = "Not Applicable"
                                .tbTechDataDcCurrentKaco1.Text = "Not Applicable"
                            Else
                                ' Energy today is at base offset 0 and, like the AC power fields,
                                ' is passed both the AC volts and the AC current scale.
                                .tbTechDataEnergyTodayKaco1.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(&H1), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)

                                .tbTechDataAcCurrentKaco1.Text = fnConvertUnsignedACCurrentValueToString(ValueArray(&H7), DispDataCommonScaleForAcCurrent, True, 1)
                                .tbTechDataDcPowerKaco1.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(&H3), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                                .tbTechDataDcCurrentKaco1.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(&H5), DispDataCommonScaleForDcCurrent, True, 1)
                            End If
                        End If

                        ' The peak is at base + 9 (index 10 for inverter 1). It is written whether
                        ' the inverter is online or offline, but not in the meter layout.
                        .tbTechDataAcPowerPeakKaco1.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 10), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                    End If
#End Region
                Else
                    ' Hiding the box does not clear its text boxes, so old values reappear if it
                    ' is shown again before the next update.
                    .gbKaco_1.Visible = False
                End If

                'Group Box2
                If KacosConnected < 10 And KacosConnected >= 2 Then
                    ' Boxes 2 to 5 repeat box 1's inverter branch, shifted by ten registers each,
                    ' and have no meter layout, so their labels and captions are never changed by
                    ' this routine.
                    .gbKaco_2.Visible = True

                    ' Same offline rule as box 1, keyed on ActualKacoModel2. For example, version
                    ' 26 with model 0 shows offline, while version 25 with model 0 still shows
                    ' registers 11 to 20.
                    If InverterConfigurationSettingsVersionNumber >= 26 And ActualKacoModel2 = 0 Then
                        .tbTechDataEnergyTodayKaco2.Text = "Inverter Offline"
                        .tbTechDataAcPowerKaco2.Text = "Inverter Offline"
                        .tbTechDataAcVoltsKaco2.Text = "Inverter Offline"
                        .tbTechDataAcCurrentKaco2.Text = "Inverter Offline"
                        .tbTechDataDcPowerKaco2.Text = "Inverter Offline"
                        .tbTechDataDcVoltsKaco2.Text = "Inverter Offline"
                        .tbTechDataDcCurrentKaco2.Text = "Inverter Offline"
                        .tbTechDataTemperatureKaco2.Text = "Inverter Offline"
                    Else
                        ' Inverter 2's base is 11 (&HB): AC power is at 12 (&HC), DC power 13, DC
                        ' volts 14, DC current 15, AC volts 16, AC current 17 and temperature 18.
                        .tbTechDataAcPowerKaco2.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(&HC), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                        'VOLTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S   NOTE:  FRONIUS 3.0 MODELS ARE A KACO - NO DATA IS SENT
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataAcVoltsKaco2.Text = "Not Applicable"
                            .tbTechDataDcVoltsKaco2.Text = "Not Applicable"
                            .tbTechDataTemperatureKaco2.Text = "Not Applicable"
                        Else
                            .tbTechDataAcVoltsKaco2.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H10), DispDataCommonScaleForAcVolts, True, 1)
                            .tbTechDataDcVoltsKaco2.Text = fnConvertUnsignedDCVoltageValueFormKacoToString(ValueArray(&HE), DispDataCommonScaleForDcVolts, True, 1)
                            .tbTechDataTemperatureKaco2.Text = fnConvertUnsignedTemperatureValueToString(ValueArray(&H12), DispDataCommonScaleForTemperature, True, 0)
                        End If

                        'AMPS & WATTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataEnergyTodayKaco2.Text = "Not Applicable"
                            .tbTechDataAcCurrentKaco2.Text = "Not Applicable"
                            .tbTechDataDcPowerKaco2.Text = "Not Applicable"
                            .tbTechDataDcCurrentKaco2.Text = "Not Applicable"
                        Else
                            .tbTechDataEnergyTodayKaco2.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(&HB), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataAcCurrentKaco2.Text = fnConvertUnsignedACCurrentValueToString(ValueArray(&H11), DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataDcPowerKaco2.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(&HD), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                            .tbTechDataDcCurrentKaco2.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(&HF), DispDataCommonScaleForDcCurrent, True, 1)
                        End If
                    End If

                    ' The peak at 20 is written after the offline test, so it keeps updating even
                    ' while the other fields say offline.
                    .tbTechDataAcPowerPeakKaco2.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 20), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                Else
                    .gbKaco_2.Visible = False
                End If

                'Group Box3
                If KacosConnected < 10 And KacosConnected >= 3 Then
                    .gbKaco_3.Visible = True

                    If InverterConfigurationSettingsVersionNumber >= 26 And ActualKacoModel3 = 0 Then
                        .tbTechDataEnergyTodayKaco3.Text = "Inverter Offline"
                        .tbTechDataAcPowerKaco3.Text = "Inverter Offline"
                        .tbTechDataAcVoltsKaco3.Text = "Inverter Offline"
                        .tbTechDataAcCurrentKaco3.Text = "Inverter Offline"
                        .tbTechDataDcPowerKaco3.Text = "Inverter Offline"
                        .tbTechDataDcVoltsKaco3.Text = "Inverter Offline"
                        .tbTechDataDcCurrentKaco3.Text = "Inverter Offline"
                        .tbTechDataTemperatureKaco3.Text = "Inverter Offline"
                    Else
                        ' Inverter 3 starts at 21 (&H15), so 0 + 22 is its AC power, and &H17 to
                        ' &H1C follow the same order as in box 1.
                        .tbTechDataAcPowerKaco3.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 22), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                        'VOLTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER   - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataAcVoltsKaco3.Text = "Not Applicable"
                            .tbTechDataDcVoltsKaco3.Text = "Not Applicable"
                            .tbTechDataTemperatureKaco3.Text = "Not Applicable"
                        Else
                            .tbTechDataAcVoltsKaco3.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H1A), DispDataCommonScaleForAcVolts, True, 1)
                            .tbTechDataDcVoltsKaco3.Text = fnConvertUnsignedDCVoltageValueFormKacoToString(ValueArray(&H18), DispDataCommonScaleForDcVolts, True, 1)
                            .tbTechDataTemperatureKaco3.Text = fnConvertUnsignedTemperatureValueToString(ValueArray(&H1C), DispDataCommonScaleForTemperature, True, 0)
                        End If

                        'AMPS & WATTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataEnergyTodayKaco3.Text = "Not Applicable"
                            .tbTechDataAcCurrentKaco3.Text = "Not Applicable"
                            .tbTechDataDcPowerKaco3.Text = "Not Applicable"
                            .tbTechDataDcCurrentKaco3.Text = "Not Applicable"
                        Else
                            .tbTechDataEnergyTodayKaco3.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(&H15), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataAcCurrentKaco3.Text = fnConvertUnsignedACCurrentValueToString(ValueArray(&H1B), DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataDcPowerKaco3.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(&H17), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                            .tbTechDataDcCurrentKaco3.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(&H19), DispDataCommonScaleForDcCurrent, True, 1)
                        End If
                    End If
                    ' The peak at 30 is base 21 + 9.
                    .tbTechDataAcPowerPeakKaco3.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 30), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                Else
                    .gbKaco_3.Visible = False
                End If

                'Group Box4
                If KacosConnected < 10 And KacosConnected >= 4 Then
                    .gbKaco_4.Visible = True

                    If InverterConfigurationSettingsVersionNumber >= 26 And ActualKacoModel4 = 0 Then
                        .tbTechDataEnergyTodayKaco4.Text = "Inverter Offline"
                        .tbTechDataAcPowerKaco4.Text = "Inverter Offline"
                        .tbTechDataAcVoltsKaco4.Text = "Inverter Offline"
                        .tbTechDataAcCurrentKaco4.Text = "Inverter Offline"
                        .tbTechDataDcPowerKaco4.Text = "Inverter Offline"
                        .tbTechDataDcVoltsKaco4.Text = "Inverter Offline"
                        .tbTechDataDcCurrentKaco4.Text = "Inverter Offline"
                        .tbTechDataTemperatureKaco4.Text = "Inverter Offline"
                    Else
                        ' Inverter 4's base is 31 (&H1F); its AC power is at 32 and its peak at
                        ' 40.
                        .tbTechDataAcPowerKaco4.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 32), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                        'VOLTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER   - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataAcVoltsKaco4.Text = "Not Applicable"
                            .tbTechDataDcVoltsKaco4.Text = "Not Applicable"
                            .tbTechDataTemperatureKaco4.Text = "Not Applicable"
                        Else
                            .tbTechDataAcVoltsKaco4.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H24), DispDataCommonScaleForAcVolts, True, 1)
                            .tbTechDataDcVoltsKaco4.Text = fnConvertUnsignedDCVoltageValueFormKacoToString(ValueArray(&H22), DispDataCommonScaleForDcVolts, True, 1)
                            .tbTechDataTemperatureKaco4.Text = fnConvertUnsignedTemperatureValueToString(ValueArray(&H26), DispDataCommonScaleForTemperature, True, 0)
                        End If

                        'AMPS & WATTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataEnergyTodayKaco4.Text = "Not Applicable"
                            .tbTechDataAcCurrentKaco4.Text = "Not Applicable"
                            .tbTechDataDcPowerKaco4.Text = "Not Applicable"
                            .tbTechDataDcCurrentKaco4.Text = "Not Applicable"
                        Else
                            .tbTechDataEnergyTodayKaco4.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(&H1F), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataAcCurrentKaco4.Text = fnConvertUnsignedACCurrentValueToString(ValueArray(&H25), DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataDcPowerKaco4.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(&H21), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                            .tbTechDataDcCurrentKaco4.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(&H23), DispDataCommonScaleForDcCurrent, True, 1)
                        End If
                    End If

                    .tbTechDataAcPowerPeakKaco4.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 40), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                Else
                    .gbKaco_4.Visible = False
                End If

                'Group Box5
                If KacosConnected < 10 And KacosConnected >= 5 Then
                    .gbKaco_5.Visible = True

                    If InverterConfigurationSettingsVersionNumber >= 26 And ActualKacoModel5 = 0 Then
                        .tbTechDataEnergyTodayKaco5.Text = "Inverter Offline"
                        .tbTechDataAcPowerKaco5.Text = "Inverter Offline"
                        .tbTechDataAcVoltsKaco5.Text = "Inverter Offline"
                        .tbTechDataAcCurrentKaco5.Text = "Inverter Offline"
                        .tbTechDataDcPowerKaco5.Text = "Inverter Offline"
                        .tbTechDataDcVoltsKaco5.Text = "Inverter Offline"
                        .tbTechDataDcCurrentKaco5.Text = "Inverter Offline"
                        .tbTechDataTemperatureKaco5.Text = "Inverter Offline"
                    Else
                        ' Inverter 5's base is 41 (&H29): AC power is at 42, AC volts at 46 (&H2E)
                        ' and temperature at 48 (&H30). Index 49 is not read.
                        .tbTechDataAcPowerKaco5.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 42), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                        'VOLTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER   - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataAcVoltsKaco5.Text = "Not Applicable"
                            .tbTechDataDcVoltsKaco5.Text = "Not Applicable"
                            .tbTechDataTemperatureKaco5.Text = "Not Applicable"
                        Else
                            .tbTechDataAcVoltsKaco5.Text = fnConvertUnSignedACVoltageValueToString(ValueArray(&H2E), DispDataCommonScaleForAcVolts, True, 1)
                            .tbTechDataDcVoltsKaco5.Text = fnConvertUnsignedDCVoltageValueFormKacoToString(ValueArray(&H2C), DispDataCommonScaleForDcVolts, True, 1)
                            .tbTechDataTemperatureKaco5.Text = fnConvertUnsignedTemperatureValueToString(ValueArray(&H30), DispDataCommonScaleForTemperature, True, 0)
                        End If

                        'AMPS & WATTS - DISPLAY FIELD SHOUD BE GREYED OUT AND TEXT CHANGED TO "NOT APPLICABLE" , NO DATA IS SENT FROM THE INVERTER  - DOESN'T APPLY TO KACO'S
                        If StringInverterDetectedOnManagedAC = enStringInverterSupport.ABB Or StringInverterDetectedOnManagedAC = enStringInverterSupport.Fronius Then
                            .tbTechDataEnergyTodayKaco5.Text = "Not Applicable"
                            .tbTechDataAcCurrentKaco5.Text = "Not Applicable"
                            .tbTechDataDcPowerKaco5.Text = "Not Applicable"
                            .tbTechDataDcCurrentKaco5.Text = "Not Applicable"
                        Else
                            .tbTechDataEnergyTodayKaco5.Text = fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(&H29), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataAcCurrentKaco5.Text = fnConvertUnsignedACCurrentValueToString(ValueArray(&H2F), DispDataCommonScaleForAcCurrent, True, 1)
                            .tbTechDataDcPowerKaco5.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(&H2B), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
                            .tbTechDataDcCurrentKaco5.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(&H2D), DispDataCommonScaleForDcCurrent, True, 1)
                        End If

                    End If

                    ' Index 50 is the last inverter register, so all five inverters fit inside the
                    ' 52 elements already needed for the meter flag at 51.
                    .tbTechDataAcPowerPeakKaco5.Text = fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(0 + 50), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                Else
                    .gbKaco_5.Visible = False
                End If

            End If

        End With

    End Sub

#End Region '****************************************************************

#Region "Charge Regulation Data" '********************************************************************************'
    ''' <summary>
    ''' Shows charge regulation values from the register array: index 0 is the target charge volts,
    ''' indices 1 and 2 together form the target charge current as one 32-bit value, and index 3 is
    ''' the charger lockout status. The live path therefore needs at least four elements.
    ''' </summary>
    Public Sub subDisplayData_TechnicalDataSubTab3_Charger(ByVal ValueArray() As UInt16, ByVal displaycontrolnamefordebug As Boolean)

        With fclsMain

            ' The debug flag is tested negated here, the reverse of the inverter routine, but the
            ' meaning is the same: live values when False, control names when True.
            If Not displaycontrolnamefordebug Then
                .tbTargetChargeVolts.Text = fnConvertSignedDCVoltageValueToString(ValueArray(0), DispDataCommonScaleForDcVolts, True, 1)                     'V
                ' The current is split over two consecutive registers, which are passed in array
                ' order to the 32-bit helper, so both halves must come from the same read for the
                ' combined value to be consistent.
                .tbTargetChargeCurrent.Text = fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(1), ValueArray(2), DispDataCommonScaleForDcCurrent, True, 1)     'A
                ' The lockout status takes only the raw register, with no scale; the helper alone
                ' maps it to text.
                .tbChargerLockoutRequested.Text = fnConvertChargerLockoutStatusValueToString(ValueArray(3))
            Else
                ' No register is read in this branch, so the contents of ValueArray do not matter
                ' here.
                .tbTargetChargeVolts.Text = .tbTargetChargeVolts.Name
                .tbTargetChargeCurrent.Text = .tbTargetChargeCurrent.Name
                .tbChargerLockoutRequested.Text = .tbChargerLockoutRequested.Name
            End If

        End With

    End Sub
#End Region '**********************************************************************************************************
#End Region '===================================================================================== END OF DATA SHEETS

End Module
