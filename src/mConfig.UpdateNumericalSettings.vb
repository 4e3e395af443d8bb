' Turns raw unsigned 16-bit setting values into what the configuration form's controls show, with
' one helper per encoding. Enumerated codes become fixed labels, which are handed together with
' the raw code to ProcessComboBoxChanges. Scaled or offset numbers are converted and handed to
' ProcessNumericUpDownChanges or a related update call. Minute counts and day/month pairs become
' Date values written straight into DateTimePickers, whose highlighting is cleared here through
' fclsMain.DoChangeHighLighting, and RAndDModeEnabled decides whether a rejected value shows a
' message. Several helpers read other main-form controls, which must already hold their new
' values.
Partial Module mConfig
    ''' <summary>
    ''' Codes 0 to 2 get their own label. Every other code, such as 3 or 65535, is shown as "Error",
    ''' while the untouched raw code still travels on alongside the text.
    ''' </summary>
    Public Sub subUpdateAnalogueInputSelectionSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, _
                   ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        ' The Case Else keeps the string assigned for any code, so the call below never receives
        ' an unassigned label.
        Select Case NewValue
            Case 0 : NewValueAsString = "None"
            Case 1 : NewValueAsString = "Analogue Input 1"
            Case 2 : NewValueAsString = "Analogue Input 2"
            Case Else : NewValueAsString = "Error"
        End Select

        ' Every combo-box helper in this module ends with this call: the label, the raw code and
        ' the highlight flag are passed on together unchanged.
        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' A three-way code from 0 to 2, built the same way as the analogue input helper.
    ''' </summary>
    Public Sub subUpdateEdgeSelectionSetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Rising"
            Case 1 : NewValueAsString = "Falling"
            Case 2 : NewValueAsString = "Both"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Only 0 and 1 are valid here, so a code of 2, which several other helpers accept, already
    ''' maps to "Error".
    ''' </summary>
    Public Sub subUpdateLevelSelectionSetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Active High"
            Case 1 : NewValueAsString = "Active Low"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' A two-state code with the same 0/1 layout as the level helper.
    ''' </summary>
    Public Sub subUpdateExportImportSetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Export"
            Case 1 : NewValueAsString = "Import"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Codes 0 to 2 are labelled below; anything above 2 shows "Error".
    ''' </summary>
    Public Sub subUpdateAppTypeSetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Off Grid"
            Case 1 : NewValueAsString = "Mobile"
            Case 2 : NewValueAsString = "Solar Hybrid (On Grid)"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Codes 0 to 9 map to labels, but the label can then be overridden twice. The text shown
    ''' therefore need not match the raw code, which is still passed on unchanged.
    ''' </summary>
    Public Sub subUpdateBatteryTypeSetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Lead Acid Sealed"
            Case 1 : NewValueAsString = "Lead Acid Flooded"
            Case 2 : NewValueAsString = "Lithium LiFePO4"
            Case 3 : NewValueAsString = "Custom"
            Case 4 : NewValueAsString = "BMS - LG Chem"
            Case 5 : NewValueAsString = "BMS - BYD"
            Case 6 : NewValueAsString = "BMS - Sonnenschein"
            Case 7 : NewValueAsString = "BMS - RedFlow ZBM2"
            Case 8 : NewValueAsString = "BMS - Pylontech"
            Case 9 : NewValueAsString = "Lithium genZ"

            ' Code 10 and above land here.
            Case Else : NewValueAsString = "Error"
        End Select


        ' Only TriBool.StateTrue forces the override; any other state of the flag keeps the label
        ' chosen from the code.
        If ActualSP_PROFactoryBatterylessEnabled = TriBool.StateTrue Then
            NewValueAsString = "Batteryless"
        End If

        ' Reads the batteryless combo on the main form, so that combo must be updated before this
        ' helper runs. Index 0 leaves the label alone, and any higher index forces "Batteryless"
        ' even when the factory flag is not set. For example, code 2 with index 1 shows
        ' "Batteryless" while 2 is still passed on.
        If fclsMain.cbBatterylessMode.SelectedIndex > 0 Then
            NewValueAsString = "Batteryless"
        End If

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Codes 0 to 2 only.
    ''' </summary>
    Public Sub subUpdateBeepControlSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, _
    ByVal NewValue As UInt16, _
    ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Disabled"
            Case 1 : NewValueAsString = "Enabled"
            Case 2 : NewValueAsString = "Locked Out"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Code 2 is the combination of the two options before it.
    ''' </summary>
    Public Sub subUpdateAlarmTypeSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, _
    ByVal NewValue As UInt16, _
    ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Alert"
            Case 1 : NewValueAsString = "Shutdown"
            Case 2 : NewValueAsString = "Alert + Shutdown"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' 0 means disabled and 1 to 6 are levels; 7 upward shows "Error".
    ''' </summary>
    Public Sub subUpdateSoftBatterySetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Disabled"
            Case 1 : NewValueAsString = "Softness 1"
            Case 2 : NewValueAsString = "Softness 2"
            Case 3 : NewValueAsString = "Softness 3"
            Case 4 : NewValueAsString = "Softness 4"
            Case 5 : NewValueAsString = "Softness 5"
            Case 6 : NewValueAsString = "Softness 6"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Six valid codes, 0 to 5.
    ''' </summary>
    Public Sub subUpdateParallelSetting( _
            ByRef ComboBoxToUpdate As AntiScrollComboBox, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)

        Dim NewValueAsString As String
        Select Case NewValue
            Case 0 : NewValueAsString = "Disabled"
            Case 1 : NewValueAsString = "Master"
            Case 2 : NewValueAsString = "Slave L1"
            Case 3 : NewValueAsString = "Slave L2"
            Case 4 : NewValueAsString = "Slave L3"
            Case 5 : NewValueAsString = "Slave Split Phase"
            Case Else : NewValueAsString = "Error"
        End Select

        ProcessComboBoxChanges(ComboBoxToUpdate, NewValueAsString, NewValue, HighLightChanges)

    End Sub

    ''' <summary>
    ''' Dividing a UInt16 with / yields a Double, and assigning that to an Integer rounds half to
    ''' even. So 125 becomes 12 and 135 becomes 14, and the tenths are lost before the value reaches
    ''' the control.
    ''' </summary>
    Public Sub subUpdateMaximumChargeCapability( _
            ByRef nudToUpdate As NumericUpDown, _
            ByVal NewValue As UInt16, _
            ByVal HighLightChanges As Boolean)


        Dim nudValueToSetTo As Integer
        nudValueToSetTo = NewValue / 10
        ProcessNumericUpDownChanges(nudToUpdate, nudValueToSetTo, HighLightChanges, False)

    End Sub

    ''' <summary>
    ''' Passes the raw value unchanged with the last argument False; the AndFitNud variant below is
    ''' identical except that it passes True.
    ''' </summary>
    Public Sub subUpdateNumericalSetting(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)


        ' Every UInt16 fits in an Integer, so CInt cannot overflow here.
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, CInt(NewValue), HighLightChanges, False)

    End Sub

    Public Sub subUpdateNumericalSettingAndFitNud(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)


        ProcessNumericUpDownChanges(NumericUpDownToUpdate, CInt(NewValue), HighLightChanges, True)

    End Sub
    ''' <summary>
    ''' The product is a Double rounded to Integer on assignment, half to even. For example, 7 × 0.5
    ''' = 3.5 gives 4, while 5 × 0.5 = 2.5 gives 2.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWithMultiplier(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal Mulitplier As Double, _
                                         ByVal HighLightChanges As Boolean)
        Dim rCalibrationValue As Integer
        rCalibrationValue = NewValue * Mulitplier
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, rCalibrationValue, HighLightChanges, False)
    End Sub

    ''' <summary>
    ''' A fixed factor of 5 applied in Integer arithmetic, so the largest raw value 65535 gives
    ''' 327675 without overflow; raw 20 gives 100.
    ''' </summary>
    Public Sub subUpdateCTRatioSetting(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim rCalibrationValue As Integer
        rCalibrationValue = NewValue * 5
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, rCalibrationValue, HighLightChanges, False)
    End Sub

    Public Sub subUpdateNumericalSettingAndChangeSign(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim nudValue As Decimal
        ' UInt16 times -1 is evaluated as a signed Integer, so raw 30 becomes -30 and 0 stays 0.
        nudValue = -1 * NewValue
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValue, HighLightChanges, False)

    End Sub

    ''' <summary>
    ''' Raw tenths: 1234 becomes 123.4.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWhichIsStoredInDeciUnits(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim nudValue As Decimal
        nudValue = RealRound(NewValue / 10, 1)
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValue, HighLightChanges, False)
    End Sub
    ''' <summary>
    ''' Raw hundredths, but RealRound is asked for one decimal place. So 1234 gives 12.34, which is
    ''' handed over for rounding to tenths rather than kept at two places.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWhichIsStoredInCentiUnits(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim nudValue As Decimal
        nudValue = RealRound(NewValue / 100, 1)
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValue, HighLightChanges, False)
    End Sub

    ''' <summary>
    ''' Tenths, with the fixed offset removed after rounding: raw 1000 gives 0, raw 0 gives -100 and
    ''' raw 1505 gives 50.5.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWhichIsStoredInDeciUnitsOffset100(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim nudValue As Decimal
        nudValue = RealRound(NewValue / 10, 1) - 100

        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValue, HighLightChanges, False)
    End Sub

    ''' <summary>
    ''' Divides by 15, so only multiples of 15 come out whole: 45 gives 3, while 50 gives 3.33…
    ''' before rounding to one place.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWhichIsStoredInQuinquadeciUnits(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim nudValue As Decimal
        nudValue = RealRound(NewValue / 15, 1)
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValue, HighLightChanges, False)
    End Sub
    ''' <summary>
    ''' Minutes to hours at one decimal place: 90 gives 1.5, while 100 gives 1.666… before rounding.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWhichIsDisplayedInHoursButStoredInMinutes(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                         ByVal NewValue As UInt16, _
                                         ByVal HighLightChanges As Boolean)
        Dim nudValue As Decimal
        nudValue = RealRound(NewValue / 60, 1)
        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValue, HighLightChanges, False)
    End Sub

    ''' <summary>
    ''' The subtraction is done as Integer, so raw values under 10000 come out negative instead of
    ''' wrapping: 9500 gives -500 and 10000 gives 0.
    ''' </summary>
    Public Sub subUpdateNumericalSettingWithOffSetOf10000(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                   ByVal NewValue As UInt16, _
                                   ByVal HighLightChanges As Boolean)

        Dim nudValueToSet As Decimal
        nudValueToSet = NewValue - 10000

        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValueToSet, HighLightChanges, False)
    End Sub

    ''' <summary>
    ''' Thousandths kept to two places: 1234 gives 1.234 before rounding to two decimals.
    ''' </summary>
    Public Sub subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                                                        ByVal NewValue As UInt16, _
                                                                        ByVal HighLightChanges As Boolean)


        Dim nudValueToSet As Decimal
        nudValueToSet = RealRound(NewValue / 1000, 2)

        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValueToSet, HighLightChanges, False)
    End Sub
    ''' <summary>
    ''' Combines the 10000 offset with a thousandths scale at one place: 9800 gives -0.2, and 10350
    ''' gives 0.35 before rounding.
    ''' </summary>
    Public Sub subUpdateNumericalSetting_TemperatureCoefficient(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                                                        ByVal NewValue As UInt16, _
                                                                        ByVal HighLightChanges As Boolean)


        Dim nudValueToSet As Decimal
        nudValueToSet = RealRound((NewValue - 10000) / 1000, 1)

        ProcessNumericUpDownChanges(NumericUpDownToUpdate, nudValueToSet, HighLightChanges, False)
    End Sub


    ''' <summary>
    ''' The control's own Minimum and Maximum become the clamping limits. The units combo is passed
    ''' by reference because the conversion may rewrite its text.
    ''' </summary>
    Friend Sub subUpdateInputPowerSetting( _
        ByRef NumericUpDownToUpdate As NumericUpDown, _
        ByRef cbUnitsOfInputPowerToUpdate As AntiScrollComboBox, _
        ByVal NewValue As UInt16, _
        ByVal HighLightChanges As Boolean)

        Dim LocalValueAsDecimal As Decimal

        LocalValueAsDecimal = ConvertInputPowerSetting(NumericUpDownToUpdate.Minimum, NumericUpDownToUpdate.Maximum, cbUnitsOfInputPowerToUpdate, NewValue)

        ProcessNumericUpDownChanges(NumericUpDownToUpdate, LocalValueAsDecimal, HighLightChanges, False)

    End Sub

    ''' <summary>
    ''' The scale depends on the exact text of the units combo. The three known units clamp the
    ''' result into the given range, while any other text, including an empty one, switches the
    ''' combo to "kW" and returns the kW scaling without clamping.
    ''' </summary>
    Public Function ConvertInputPowerSetting( _
        ByVal nudInputPowerToUpdateMINVAL As Decimal, _
        ByVal nudInputPowerToUpdateMAXVAL As Decimal, _
        ByRef cbUnitsOfInputPowerToUpdate As AntiScrollComboBox, _
        ByVal NewValue As UInt16 _
        ) As Decimal


        ' For kW the raw value is in hundredths, so 550 gives 5.5; with a Maximum of 5 the result
        ' becomes 5.
        If cbUnitsOfInputPowerToUpdate.Text = "kW" Then
            ConvertInputPowerSetting = NewValue / 100
            If ConvertInputPowerSetting > nudInputPowerToUpdateMAXVAL Then
                ConvertInputPowerSetting = nudInputPowerToUpdateMAXVAL
            ElseIf ConvertInputPowerSetting < nudInputPowerToUpdateMINVAL Then
                ConvertInputPowerSetting = nudInputPowerToUpdateMINVAL
            End If

        ElseIf cbUnitsOfInputPowerToUpdate.Text = "A" Then
            ' NewValue * 10 is Integer arithmetic, so even 65535 gives 655350 without overflow
            ' before the Double division; 2400 gives 100.
            ConvertInputPowerSetting = NewValue * 10 / 240
            If ConvertInputPowerSetting > nudInputPowerToUpdateMAXVAL Then
                ConvertInputPowerSetting = nudInputPowerToUpdateMAXVAL
            ElseIf ConvertInputPowerSetting < nudInputPowerToUpdateMINVAL Then
                ConvertInputPowerSetting = nudInputPowerToUpdateMINVAL
            End If

        ElseIf cbUnitsOfInputPowerToUpdate.Text = "kVA" Then
            ' The same hundredths as kW, then divided by 0.8: 400 gives 4 and then 5.
            ConvertInputPowerSetting = (NewValue / 100) / 0.8
            If ConvertInputPowerSetting > nudInputPowerToUpdateMAXVAL Then
                ConvertInputPowerSetting = nudInputPowerToUpdateMAXVAL
            ElseIf ConvertInputPowerSetting < nudInputPowerToUpdateMINVAL Then
                ConvertInputPowerSetting = nudInputPowerToUpdateMINVAL
            End If

        Else
            ' This fallback changes the visible units as a side effect. Because no clamp follows,
            ' the returned value can lie outside the limits passed in.
            cbUnitsOfInputPowerToUpdate.Text = "kW"
            ConvertInputPowerSetting = NewValue / 100
        End If


    End Function

    ''' <summary>
    ''' Scales the raw value by the cell count for whatever model text the main form's inverter
    ''' model combo currently holds, so the model must be set before this runs. For example, raw
    ''' 2300 with a count of 24 gives 55200 / 1000 = 55.2. The update call used takes no fit flag.
    ''' </summary>
    Public Sub subUpdateDCVoltageSetting(ByRef NumericUpDownToUpdate As NumericUpDown, _
                                   ByVal NewValue As UInt16, _
                                   ByVal HighLightChanges As Boolean)

        Dim nudValueToSet As Decimal
        nudValueToSet = CDec(NewValue * GetInvertersBatteryCellCount(fclsMain.cbInverterModel.Text)) / 1000
        nudValueToSet = RealRound(nudValueToSet, 1)

        ProcessNumericUpDownChangesWithNoErrors(NumericUpDownToUpdate, nudValueToSet, HighLightChanges)

    End Sub

    Public Sub subUpdateTimeSetting(ByRef DateTimePickerToUpdate As DateTimePicker, _
                                ByVal NewMinutesFromMidnightValue As UInt16, _
                                ByVal HighLightChanges As Boolean)

        Dim ValueToBeSet As Date
        Dim CurrentValue As Date

        ' Integer division gives the hour and Mod gives the minute, so 605 becomes 10:05.
        ValueToBeSet = TimeSerial(NewMinutesFromMidnightValue \ 60, _
                                  NewMinutesFromMidnightValue Mod 60, _
                                  0)

        ' Only hour and minute are compared. The picker is then given today's date with that time,
        ' so its date part and seconds carry no meaning.
        CurrentValue = DateTimePickerToUpdate.Value

        ' If nothing changed, the highlight is cleared. If the time changed, the highlight is
        ' cleared only when HighLightChanges is False; the empty Then branch leaves it as is.
        If CurrentValue.Hour <> ValueToBeSet.Hour Or DateTimePickerToUpdate.Value.Minute <> ValueToBeSet.Minute Then
            ' A rejected value is swallowed, with a message only when RAndDModeEnabled is True,
            ' and the highlight step below still runs.
            Try
                DateTimePickerToUpdate.Value = New Date(Now.Year, Now.Month, Now.Day, ValueToBeSet.Hour, ValueToBeSet.Minute, 0)
            Catch
                If RAndDModeEnabled = True Then
                    MessageBox.Show("Configuration Setting Error:" & vbCrLf &
                                    "An attempt at setting: " & DateTimePickerToUpdate.Name & _
                                    " to a new value failed, the new value was most likely out of range!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If

            End Try

            If HighLightChanges = True Then
            Else
                fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
        End If

    End Sub

    ''' <summary>
    ''' A value of 1440 (24 × 60) acts as a sentinel. Values 0 to 1439 set the combo to "Enabled"
    ''' and the time as in subUpdateTimeSetting, 1440 sets "Disabled" and midnight, and anything
    ''' larger gives "Error".
    ''' </summary>
    Public Sub subUpdateStopTimeWithDisableSetting(ByRef DateTimePickerToUpdate As DateTimePicker, _
                                ByRef cbToUpdate As AntiScrollComboBox, _
                                ByVal NewMinutesFromMidnightValue As UInt16, _
                                ByVal HighLightChanges As Boolean)

        Dim ValueToBeSet As Date
        Dim CurrentValue As Date

        If NewMinutesFromMidnightValue < 1440 Then
            ' Written on every in-range call before the time comparison; afterwards only the
            ' picker's highlighting is touched, never this combo's.
            cbToUpdate.Text = "Enabled"
            ValueToBeSet = TimeSerial(NewMinutesFromMidnightValue \ 60, _
                                      NewMinutesFromMidnightValue Mod 60, _
                                      0)

            CurrentValue = DateTimePickerToUpdate.Value

            If CurrentValue.Hour <> ValueToBeSet.Hour Or DateTimePickerToUpdate.Value.Minute <> ValueToBeSet.Minute Then
                Try
                    DateTimePickerToUpdate.Value = New Date(Now.Year, Now.Month, Now.Day, ValueToBeSet.Hour, ValueToBeSet.Minute, 0)
                Catch
                    If RAndDModeEnabled = True Then

                        MessageBox.Show("Configuration Setting Error on:" & vbCrLf & vbCrLf & _
                                        DateTimePickerToUpdate.Name & vbCrLf & vbCrLf & _
                                        "The value attempted was: " & NewMinutesFromMidnightValue, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If
                End Try

                If HighLightChanges = True Then
                Else
                    fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
                End If
            Else
                fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
            End If
        ElseIf NewMinutesFromMidnightValue = 1440 Then
            ' If the combo already reads "Disabled", the picker is not reset even when it shows
            ' another time; only its highlight is cleared.
            If cbToUpdate.Text <> "Disabled" Then
                cbToUpdate.Text = "Disabled"
                Try
                    DateTimePickerToUpdate.Value = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
                Catch

                    If RAndDModeEnabled = True Then

                        MessageBox.Show("Configuration Setting Error on:" & vbCrLf & vbCrLf & _
                                        DateTimePickerToUpdate.Name & vbCrLf & vbCrLf & _
                                        "The value attempted was: " & NewMinutesFromMidnightValue, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                End Try

                If HighLightChanges = True Then
                Else
                    fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
                End If

            Else
                fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
            End If
        Else
            ' Values above 1440 set the picker and the combo without a Try and without touching
            ' highlighting.
            DateTimePickerToUpdate.Value = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
            cbToUpdate.Text = "Error"
        End If

    End Sub
    ''' <summary>
    ''' Works like the disable variant for 0 to 1439, but has no combo. Values of 1440 and above
    ''' leave the picker and highlighting unchanged and are only reported when RAndDModeEnabled is
    ''' True.
    ''' </summary>
    Public Sub subUpdateStopTimeWithoutDisableSetting(ByRef DateTimePickerToUpdate As DateTimePicker, _
                            ByVal NewMinutesFromMidnightValue As UInt16, _
                            ByVal HighLightChanges As Boolean)

        Dim ValueToBeSet As Date
        Dim CurrentValue As Date

        If NewMinutesFromMidnightValue < 1440 Then
            ValueToBeSet = TimeSerial(NewMinutesFromMidnightValue \ 60, _
                                      NewMinutesFromMidnightValue Mod 60, _
                                      0)

            CurrentValue = DateTimePickerToUpdate.Value

            If CurrentValue.Hour <> ValueToBeSet.Hour Or DateTimePickerToUpdate.Value.Minute <> ValueToBeSet.Minute Then
                Try
                    DateTimePickerToUpdate.Value = New Date(Now.Year, Now.Month, Now.Day, ValueToBeSet.Hour, ValueToBeSet.Minute, 0)
                Catch
                    If RAndDModeEnabled = True Then

                        MessageBox.Show("Configuration Setting Error on:" & vbCrLf & vbCrLf & _
                                        DateTimePickerToUpdate.Name & vbCrLf & vbCrLf & _
                                        "The value attempted was: " & NewMinutesFromMidnightValue, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                End Try

                If HighLightChanges = True Then
                Else
                    fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
                End If
            Else
                fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
            End If
        Else
            If RAndDModeEnabled = True Then

                MessageBox.Show("Configuration Setting Error on:" & vbCrLf & vbCrLf & _
                                DateTimePickerToUpdate.Name & vbCrLf & vbCrLf & _
                                "The value attempted was: " & NewMinutesFromMidnightValue, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        End If

    End Sub

    Public Sub subUpdateDayMonthSetting(ByRef DateTimePickerToUpdate As DateTimePicker, _
                                ByVal DayOfMonth As UInt16, _
                                ByVal MonthOfYear As UInt16, _
                                ByVal HighLightChanges As Boolean)

        Dim ValueToBeSet As Date
        Dim CurrentValue As Date

        Try
            ' Builds the date in the current year. An impossible pair, such as day 30 of month 2,
            ' a zero, or 29 February outside a leap year, throws and falls back to 1 January.
            ValueToBeSet = New Date(Now.Year, MonthOfYear, DayOfMonth)
        Catch
            ValueToBeSet = New Date(Now.Year, 1, 1)
        End Try

        CurrentValue = DateTimePickerToUpdate.Value

        ' Only month and day are compared, so the year held by the picker never counts as a
        ' change.
        If CurrentValue.Month <> ValueToBeSet.Month Or CurrentValue.Day <> ValueToBeSet.Day Then
            Try
                DateTimePickerToUpdate.Value = ValueToBeSet
            Catch
                If RAndDModeEnabled = True Then

                    MessageBox.Show("Configuration Setting Error on:" & vbCrLf & vbCrLf & _
                                    DateTimePickerToUpdate.Name & vbCrLf & vbCrLf & _
                                    "The value attempted was: " & DayOfMonth & ", " & MonthOfYear, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End Try

            If HighLightChanges = True Then
            Else
                fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(DateTimePickerToUpdate, False)
        End If

    End Sub

    ''' <summary>
    ''' Reads the pickers and the time combo as they stand, so those must be updated first. A span
    ''' of exactly 1 January to 31 December, or a time combo reading "Disabled", is shown as dates
    ''' disabled, and the pickers are reset to those two days of 2001.
    ''' </summary>
    Public Sub subUpdateDateEnabledSetting(ByRef StartDateTimePickerToUpdate As DateTimePicker, _
                                           ByRef StopDateTimePickerToUpdate As DateTimePicker, _
                                           ByRef DateEnabledComboBox As AntiScrollComboBox, _
                                           ByRef TimeEnabledComboBox As AntiScrollComboBox, _
                                           ByRef DateGroupBox As GroupBox, _
                                           ByVal HighLightChanges As Boolean)


        If (StartDateTimePickerToUpdate.Value.Month = 1 And StartDateTimePickerToUpdate.Value.Day = 1 And StopDateTimePickerToUpdate.Value.Month = 12 And StopDateTimePickerToUpdate.Value.Day = 31) Or (TimeEnabledComboBox.Text = "Disabled") Then
            DateEnabledComboBox.Text = "Disabled"
            StartDateTimePickerToUpdate.Value = New Date(2001, 1, 1)
            StopDateTimePickerToUpdate.Value = New Date(2001, 12, 31)

        Else
            DateEnabledComboBox.Text = "Enabled"
        End If

        ' Any text other than "Enabled", such as "Error", disables the group and resets the
        ' pickers. This happens even when the date combo was set to "Enabled" just above.
        If TimeEnabledComboBox.Text = "Enabled" Then
            DateGroupBox.Enabled = True
        Else
            DateGroupBox.Enabled = False
            StartDateTimePickerToUpdate.Value = New Date(2001, 1, 1)
            StopDateTimePickerToUpdate.Value = New Date(2001, 12, 31)
        End If


        ' Only the date combo's highlight is handled; the pickers changed above are not.
        If HighLightChanges = True Then
        Else
            fclsMain.DoChangeHighLighting(DateEnabledComboBox, False)
        End If

    End Sub

    ''' <summary>
    ''' The raw value is read as a signed 16-bit number. Its sign picks the phase reference index
    ''' (negative gives 1, zero or positive gives 0), and its magnitude x gives 1/√(1 + (x/4096)²)
    ''' to three places. Raw 0 gives 1.000, and a signed value of ±4096 gives 1/√2, rounded to
    ''' 0.707.
    ''' </summary>
    Public Sub subUpdatePowerFactorSetting(ByRef NumericUpDownToUpdate As NumericUpDown, ByVal NewValue As UInt16, ByRef cbForPhaseReference As AntiScrollComboBox, ByVal HighLightChanges As Boolean)

        Dim rpowerFactor As Decimal
        Dim rPowerFactorQuantized As Decimal
        Dim iPhaseReference As Short
        Try
            rpowerFactor = fnConvert16bitUnsignedToSigned(NewValue)
            If rpowerFactor < 0 Then
                iPhaseReference = 1
            Else
                iPhaseReference = 0
            End If
            ' Squaring drops the sign, so +x and -x give the same factor and differ only in the
            ' combo index.
            rPowerFactorQuantized = RealRound(1 / (Math.Sqrt(1 + (Convert.ToDouble(rpowerFactor / 4096) ^ 2))), 3)
        Catch excError As Exception
            rPowerFactorQuantized = 1
            iPhaseReference = 0
        End Try

        ' A difference in either the number or the combo index rewrites both. The number goes
        ' through FitNumericUpDown rather than ProcessNumericUpDownChanges.
        If (NumericUpDownToUpdate.Value <> rPowerFactorQuantized) Or (cbForPhaseReference.SelectedIndex <> iPhaseReference) Then
            FitNumericUpDown(NumericUpDownToUpdate, rPowerFactorQuantized)
            cbForPhaseReference.SelectedIndex = iPhaseReference
            ' Both highlights are cleared unless HighLightChanges is True, and both are always
            ' cleared when nothing differed.
            If HighLightChanges = True Then
            Else
                fclsMain.DoChangeHighLighting(NumericUpDownToUpdate, False)
                fclsMain.DoChangeHighLighting(cbForPhaseReference, False)
            End If

        Else
            fclsMain.DoChangeHighLighting(NumericUpDownToUpdate, False)
            fclsMain.DoChangeHighLighting(cbForPhaseReference, False)

        End If

    End Sub

End Module
