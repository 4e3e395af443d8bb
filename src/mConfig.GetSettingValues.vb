Option Strict Off
Option Explicit On
Imports SP_LINK.mGlobals

Partial Module mConfig

    ''' <summary>
    ''' The highlight is cleared before the lookup, so it is cleared even when the text is not
    ''' recognised and 0 is returned.
    ''' </summary>
    Public Function fnGetComboBoxValue(ByRef ComboBoxToGetValueFrom As AntiScrollComboBox) As UShort
        Dim bReturn As UShort
        fclsMain.DoChangeHighLighting(ComboBoxToGetValueFrom, False)
        bReturn = GetComboBoxValueOnly(ComboBoxToGetValueFrom)
        Return bReturn
    End Function

    ''' <summary>
    ''' Any path that does not reach Return bValue ends with no return value, so the caller gets 0,
    ''' the same code as "Disabled" or "None". R&amp;D mode only adds a message box and does not
    ''' change the result.
    ''' </summary>
    Public Function GetComboBoxValueOnly(ByVal ComboBoxToGetValueFrom As AntiScrollComboBox) As UShort
        Dim bValue As UShort
        Dim sComboBoxText As String = ComboBoxToGetValueFrom.Text
        Select Case sComboBoxText
            Case "Error"                           'This case is if there is no selection in the combo box returning text "Error" from above
                If RAndDModeEnabled = True Then
                    MsgBox("There is an error in the combo box with name:" & ComboBoxToGetValueFrom.Name)
                End If
            Case Else                               'otherwise we have a valid string, it needs to be converted to a value from here
                bValue = GetComboBoxTextValue(ComboBoxToGetValueFrom.Text)
                ' &HFFFF is handled as unrecognised text and, like the "Error" case, ends with 0
                ' returned.
                Select Case bValue
                    Case &HFFFF                     'This is the error condition if the combobox text is valid but does not have an entry below
                        If RAndDModeEnabled = True Then
                            MsgBox("There is an error in the combo box with name: " & ComboBoxToGetValueFrom.Name & vbNewLine & _
                                   "The text string """ & ComboBoxToGetValueFrom.Text & """ which it contains is not recognised")
                        End If
                    Case Else
                        Return bValue
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Maps the exact displayed text of any settings dropdown to its code. Codes are only unique
    ''' within one dropdown, so "Enabled", "Solar" and "Master" all give 1. The text must match
    ''' character for character, including degree signs and punctuation, so renaming a list item in
    ''' the form without changing it here breaks the mapping. Text with no matching Case falls off
    ''' the end and returns 0.
    ''' </summary>
    Public Function GetComboBoxTextValue(ByVal ComboBoxText As String) As UShort
        ' Only the first matching Case runs, so the later "None" and "RS485" entries are never
        ' reached and editing them has no effect.
        Select Case ComboBoxText
            Case "Disabled"
                Return &H0
            Case "Enabled"
                Return &H1
            Case "Assume Always"
                Return &H0
            Case "Follow Input"
                Return &H1
            Case "Follow Grid"
                Return &H2
            Case "Follow"
                Return &H0
            Case "Opposite"
                Return &H1
            Case "50 Hz"
                Return &H0
            Case "60 Hz"
                Return &H1
            Case "All"
                Return &H0
            Case "Monday"
                Return &H1
            Case "Tuesday"
                Return &H2
            Case "Wednesday"
                Return &H3
            Case "Thursday"
                Return &H4
            Case "Friday"
                Return &H5
            Case "Saturday"
                Return &H6
            Case "Sunday"
                Return &H7
            Case "Monday to Friday"
                Return &H8
            Case "Saturday to Sunday"
                Return &H9
            Case "None"
                Return &H0
            Case "Solar"
                Return &H1
            Case "Wind"
                Return &H2
            Case "Hydro"
                Return &H3
            Case "Charger"
                Return &H4
            Case "Load"
                Return &H5
            Case "Dual"
                Return &H6
            Case "Multiple SP PROs"
                Return &H7
            Case "Log Only"
                Return &H8
            Case "System SoC"
                Return &H9
            Case "Direct SoC Input"
                Return &HA
            Case "1200"
                Return &H0
            Case "2400"
                Return &H1
            Case "4800"
                Return &H2
            Case "9600"
                Return &H3
            Case "19200"
                Return &H4
            Case "38400"
                Return &H5
            Case "57600"
                Return &H6
            Case "115200"
                Return &H7
            Case "128000"
                Return &H8
            Case "230400"
                Return &H9
            Case "Auto"
                Return &HA
            Case "None"
                Return &H0
            Case "Digital Control Output 1"
                Return &H1
            Case "Digital Control Output 2"
                Return &H2
            Case "Digital Control Output 3"
                Return &H3
            Case "Relay Output 1"
                Return &H4
            Case "Relay Output 2"
                Return &H5
            Case "Relay Output 3"
                Return &H6
            Case "Relay Output 4"
                Return &H7
            Case "None"
                Return &H0
            Case "Digital Control Input 1"
                Return &H1
            Case "Digital Control Input 2"
                Return &H2
            Case "Digital Control Input 3"
                Return &H3
            Case "Digital Control Input 4"
                Return &H4
            Case "Follow Backup Select"
                Return &H5
            Case "None"
                Return &H0
            Case "Analogue Input 1"
                Return &H1
            Case "Analogue Input 2"
                Return &H2
            Case "Rising"
                Return &H0
            Case "Falling"
                Return &H1
            Case "Both"
                Return &H2
            Case "Active High"
                Return &H0
            Case "Active Low"
                Return &H1
            Case "Off Grid"
                Return &H0
            Case "Mobile"
                Return &H1
            Case "On Grid"
                Return &H2
            Case "Solar Hybrid (On Grid)"
                Return &H2
            Case "Lead Acid Sealed"
                Return &H0
            Case "Lead Acid Flooded"
                Return &H1
            Case "Batteryless"
                Return &H0
            Case "Lithium LiFePO4"
                Return &H2
            Case "Custom"
                Return &H3
            Case "BMS - LG Chem"
                Return &H4
            Case "BMS - BYD"
                Return &H5
            Case "BMS - Sonnenschein"
                Return &H6
            Case "BMS - RedFlow ZBM2"
                Return &H7
            Case "BMS - Pylontech"
                Return &H8
            Case "Lithium genZ"
                Return &H9
            Case "Locked Out"
                Return &H2
            Case "Charging On"
                Return &H0
            Case "Renewable Only"
                Return &H1
            Case "Charging Off"
                Return &H2
            Case "Alert"
                Return &H0
            Case "Shutdown"
                Return &H1
            Case "Alert + Shutdown"
                Return &H2
            Case "Port 1"
                Return 1
            Case "Port 2"
                Return &H2
            Case "RS232 Port 1 Powador"
                Return &H1
            Case "RS232 Port 2 Powador"
                Return &H2
            Case "RS485 Port 1 Powador"
                Return &H3
            Case "RS485 Port 2 Powador"
                Return &H4
            Case "RS485"
                Return &H4
            Case "RS485"
                Return &H4
            Case "Fixed AC Inverter p.f."
                Return &H0
            Case "Fixed AC Source p.f."
                Return &H1
            Case "Powador"
                Return &H4
            Case "External Comms"
                Return &H5
            Case "ABB Solar on Port 1"
                Return &H6
            Case "ABB Solar"
                Return &H7
            Case "Grid Input Limit"
                Return &H0
            Case "AC Source Power"
                Return &H1
            Case "Softness 1"
                Return &H1
            Case "Softness 2"
                Return &H2
            Case "Softness 3"
                Return &H3
            Case "Softness 4"
                Return &H4
            Case "Softness 5"
                Return &H5
            Case "Softness 6"
                Return &H6
            Case "Fronius Primo"
                Return &H8
            Case "RS485 Port 2 Fronius"
                Return &H8
            Case "Export"
                Return &H0
            Case "Import"
                Return &H1
            Case "Idle"
                Return &H0
            Case "On"
                Return &H2
            Case "Econo"
                Return &H1
            Case "L1-Primary"
                Return &H1
            Case "L2-Secondary"
                Return &H2
            Case "L3-Secondary"
                Return &H3
            Case "Split Phase-Secondary"
                Return &H4
            Case "None"
                Return &H0
            Case "Multi Single Phase"
                Return &H1
            Case "Two Phase (120°)"
                Return &H2
            Case "Three Phase"
                Return &H3
            Case "Three Phase + Split"
                Return &H4
            Case "Split Phase (180°)"
                Return &H5
            Case "L1"
                Return &H1
            Case "L2 (120°)"
                Return &H2
            Case "L3 (240°)"
                Return &H3
            Case "Split (180°)"
                Return &H4
            Case "Replica L1"
                Return &H5
            Case "Replica L2"
                Return &H6
            Case "Replica L3"
                Return &H7
            Case "Replica Split"
                Return &H8
            Case "Replica 2 L1"
                Return &H9
            Case "Replica 2 L2"
                Return &HA
            Case "Replica 2 L3"
                Return &HB
            Case "Replica 2 Split"
                Return &HC
            Case "Replica 3 L1"
                Return &HD
            Case "Replica 3 L2"
                Return &HE
            Case "Replica 3 L3"
                Return &HF
            Case "Replica 3 Split"
                Return &H10
            Case "Morningstar"          '<-- Should be SelectSun but changed to morningstar to reuse the array but easier to read in a specific language
                Return &H1
            Case "SelectSun"
                Return &H9
            Case "Fronius Symo"
                Return &HA
            Case "None"
                Return &H0
            Case "Master"
                Return &H1
            Case "Slave L1"
                Return &H2
            Case "Slave L2"
                Return &H3
            Case "Slave L3"
                Return &H4
            Case "Slave Split Phase"
                Return &H5
            Case "External (DB9)"
                Return &H0
            Case "Internal (RJ45)"
                Return &H1
            Case "Microgrid"
                Return &H2
            Case "Balanced within 10%"
                Return &H1
            Case "Balanced within 5%"
                Return &H2
            Case "DRM Hardware" 'V284
                Return &H0
            Case "DRM Memory"
                Return &H1
            Case "Fixed Vars"
                Return &H2
        End Select
    End Function

    ''' <summary>
    ''' Packs several two-state combo boxes into one word, one bit each, clearing each box's changed
    ''' highlight through fnGetComboBoxValue.
    ''' </summary>
    Public Function fnGetBitwiseValueFromSharedComboBoxes(ByRef ComboBoxToGetValueFrom As AntiScrollComboBox, ByRef SharedValue As UShort, ByVal BitPosition As UShort) As UShort
        Dim bPartialValue As UShort ' could combine this further but easier to read with an intermediate variable here.
        Dim bReturn As UShort
        bPartialValue = fnGetComboBoxValue(ComboBoxToGetValueFrom)
        ' Only bit 0 of the combo box value survives, because it is shifted to BitPosition and
        ' masked to that one bit. For example "Enabled" (1) at BitPosition 3 gives 8, but "Follow
        ' Grid" (2) at BitPosition 3 gives (16 And 8) = 0. Keep BitPosition within 0 to 15: the
        ' UShort shift wraps its count but 1 << 16 does not, so higher positions always give 0.
        bReturn = (bPartialValue << BitPosition) And (1 << BitPosition)
        ' Bits are only ever set here, never cleared, and SharedValue is ByRef, so the caller's
        ' variable holds the running result. Start it at 0 before the first combo box that shares
        ' it; e.g. SharedValue &H1 with bit 3 set becomes &H9.
        SharedValue = SharedValue Or bReturn
        Return (SharedValue)
    End Function

    '----------------------------------------------------------------------------------------------------------------------------------------------
    ' Details    : This function gets the value from the nudMaxACIN numeric up down box. As this in 0.1A units it multiplies it by ten to
    '              give the byte which is to be put into the input message
    '----------------------------------------------------------------------------------------------------------------------------------------------
    Public Function fnGetMaximumChargeCapability(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' For example 32.5 A gives 325. CUShort rounds halves to even and throws OverflowException
        ' once the scaled value falls outside 0 to 65535, i.e. above 6553.5 A.
        fnGetMaximumChargeCapability = CUShort(nudToGetValueFrom.Value * 10)
    End Function

    Public Function fnGetDetailedDataLogInterval(ByRef cbToGetValueFrom As AntiScrollComboBox) As UShort
        fclsMain.DoChangeHighLighting(cbToGetValueFrom, False)
        Select Case cbToGetValueFrom.Text
            Case "1 min"
                Return 1
            Case "5 min"
                Return 5
            Case "10 min"
                Return 10
            Case "15 min"
                Return 15
            Case "30 min"
                Return 30
        End Select
        ' Any other text, including an empty box, falls through to 15 minutes, the same as "15
        ' min".
        Return 15
    End Function

    Public Function fnGetTimeValue(ByRef dtpToGetValueFrom As DateTimePicker) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the time, stores it as minutes in a short, and and returns it.
        '----------------------------------------------------------------------------------------------------------------------------------------------

        Dim iTime As Integer = 0
        fclsMain.DoChangeHighLighting(dtpToGetValueFrom, False)
        ' Minutes since midnight, 0 to 1439, with seconds dropped. For example 13:45 gives 13 * 60
        ' + 45 = 825.
        iTime = ((dtpToGetValueFrom.Value.Hour * 60) + dtpToGetValueFrom.Value.Minute)        'Combine both hours and minutes into the minutes variable, need to be carefull for sign changes
        Return (iTime)
    End Function

    Public Function fnGetStopTimeWithDisableValue(ByRef dtpToGetValueFrom As DateTimePicker, ByRef cbToGetValueFrom As AntiScrollComboBox) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the time, stores it as minutes in a short, and and returns it.
        '              The main difference is that it has an extra case for disable in which case it returns 1440 (24:00)
        '              It is disabled in end charge dampening and end soc dampening times
        '----------------------------------------------------------------------------------------------------------------------------------------------

        Dim iTime As Integer = 0
        fclsMain.DoChangeHighLighting(dtpToGetValueFrom, False)

        ' Only the picker's highlight is cleared; the combo box's is left to the caller. Text
        ' other than "Disabled" or "Enabled" leaves iTime at 0, which reads as 00:00.
        Select Case cbToGetValueFrom.Text               'If the combo box is set to disabled then the time needs to be set to 24:00
            Case "Disabled"
                ' 1440 is one past the last minute of a day (23:59 = 1439), so it cannot clash
                ' with a real stop time.
                iTime = 60 * 24 'Real time of the disabled state is 24:00, iTime = this so that it falls with valid range 0 - 1439 ( Hours * 60 + minutes) 
            Case "Enabled"
                iTime = ((dtpToGetValueFrom.Value.Hour * 60) + dtpToGetValueFrom.Value.Minute)        'Combine both hours and minutes into the minutes variable, need to be carefull for sign changes
        End Select
        Return (iTime)
    End Function

    Public Function fnGetStopTimeWithOutDisableValue(ByRef dtpToGetValueFrom As DateTimePicker) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the time, stores it as minutes in a short, and and returns it.
        '----------------------------------------------------------------------------------------------------------------------------------------------

        Dim iTime As Integer = 0
        fclsMain.DoChangeHighLighting(dtpToGetValueFrom, False)

        ' Same encoding as fnGetTimeValue: 0 to 1439 minutes, e.g. 06:30 gives 390.
        iTime = ((dtpToGetValueFrom.Value.Hour * 60) + dtpToGetValueFrom.Value.Minute)        'Combine both hours and minutes into the minutes variable, need to be carefull for sign changes

        Return (iTime)
    End Function

    Public Function fnGetMonthFromDayMonthDTPWBC(ByRef dtpToGetValueFrom As DateTimePicker) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the month from the date time picker and returns it.
        '----------------------------------------------------------------------------------------------------------------------------------------------
        fclsMain.DoChangeHighLighting(dtpToGetValueFrom, False) 'month
        ' Gives 1 to 12; the picker's year and time are ignored.
        Return (dtpToGetValueFrom.Value.Month)
    End Function

    Public Function fnGetDayFromDayMonthDTPWBC(ByRef dtpToGetValueFrom As DateTimePicker) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the day from the date time picker and returns it.
        '----------------------------------------------------------------------------------------------------------------------------------------------
        fclsMain.DoChangeHighLighting(dtpToGetValueFrom, False) 'day
        ' Gives 1 to 31 with no month or year, so it only means something when sent with the month
        ' from the same picker.
        Return (dtpToGetValueFrom.Value.Day)
    End Function

    Public Function fnGetNumericalValue(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from a numeric up down box and returns it with no change or conversions which need to be done
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' The Decimal to UShort conversion rounds halves to the nearest even number and throws
        ' OverflowException once the rounded value falls outside 0 to 65535, so the control's
        ' Minimum and Maximum must stay within that range. The highlight is cleared first, so it
        ' is already gone if this throws.
        fnGetNumericalValue = CType(nudToGetValueFrom.Value, UShort)
    End Function

    Public Function fnGetCTRatioValue(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from the nudCTRatio box. As this in 5amp units it has to be divided by 5 first
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)

        ' For example 200 A gives 40. Values that are not multiples of 5 are rounded half to even,
        ' so 12.5 / 5 = 2.5 gives 2.
        fnGetCTRatioValue = CType((nudToGetValueFrom.Value / 5), UShort)
    End Function

    Public Function fnGetNumericalValueAndChangeSign(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from a numeric up down box takes the negative value of it and returns it.
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' The negated value must land in 0 to 65535, so only zero or negative settings can be
        ' read; e.g. -50 gives 50, while any setting of 1 or more makes the conversion throw
        ' OverflowException.
        fnGetNumericalValueAndChangeSign = CType(nudToGetValueFrom.Value * -1, UShort)
    End Function

    Public Function fnGetNumericalValueWhichIsStoredInDeciUnitsOffset100(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from the nudMinCalcImport box. As this in 0.1% units in the SPMK2 firmware it has 100% added and is multiplied by 10
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' For example -20 gives (-20 + 100) * 10 = 800 and 0 gives 1000. Inputs below -100 make
        ' the result negative and the conversion throws; the upper limit is 6453.5.
        fnGetNumericalValueWhichIsStoredInDeciUnitsOffset100 = CType((nudToGetValueFrom.Value + 100) * 10, UShort)
    End Function

    Public Function fnGetNumericalValueWhichIsStoredInDeciUnits(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from a numeric up down box. As this is stored in 0.1 units it is multiplied by 10
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' For example 52.3 gives 523; anything above 6553.5 overflows the UShort and throws.
        fnGetNumericalValueWhichIsStoredInDeciUnits = CType(nudToGetValueFrom.Value * 10, UShort)
    End Function

    Public Function fnGetNumericalValueWhichIsStoredInCentiUnits(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from a numeric up down box. As this is stored in 0.01 units it is multiplied by 100
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)

        ' For example 2.35 gives 235; the limit is 655.35, and a third decimal place is rounded
        ' half to even.
        fnGetNumericalValueWhichIsStoredInCentiUnits = CType(nudToGetValueFrom.Value * 100, UShort)
    End Function

    Public Function fnGetNumericalValueWhichIsStoredInQuinquadeciUnits(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from a numeric up down box. It is multiplied by 15 before being stored
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------
        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' For example 4 gives 60; the limit is 4369 before the UInt16 conversion throws.
        fnGetNumericalValueWhichIsStoredInQuinquadeciUnits = CType(nudToGetValueFrom.Value * 15, UInt16)
    End Function

    Public Function fnGetNumericalValueWhichIsDisplayedInHoursButStoredInMinutes(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from the nudMinCalcImport box. As this in hours in the GUI, it is stored as minutes hence the *60
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------

        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)

        ' For example 1.5 hours gives 90 minutes; the limit is 1092.25 hours.
        fnGetNumericalValueWhichIsDisplayedInHoursButStoredInMinutes = CType(nudToGetValueFrom.Value * 60, UShort)
    End Function

    Public Function fnGetNumericalValueWithOffSetOf10000(ByRef nudToGetValueFrom As NumericUpDown) As UShort
        '----------------------------------------------------------------------------------------------------------------------------------------------
        ' Details    : This function gets the value from the nudMinCalcImport box. As this in 0.1Hz units in the SPMK2 firmware it has 10000 added
        '              A ushort is needed to be returned, otherwise values >32767 get messed up and sent to the PC wrongly
        '----------------------------------------------------------------------------------------------------------------------------------------------


        fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)

        ' For example -25 gives 9975 and 0 gives 10000; the input must stay between -10000 and
        ' 55535 or the conversion throws.
        fnGetNumericalValueWithOffSetOf10000 = CType((nudToGetValueFrom.Value + 10000), UShort)
    End Function

End Module
