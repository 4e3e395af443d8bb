Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports SP_LINK.mPC_PLC.enumUartXpressInstructions
Imports SP_LINK.mDataConvert.enumThreePhaseDetectionConfigurationBits
Imports SP_LINK.mENUMS
Imports AxAcroPDFLib

Partial Module mDataDisplay
#Region "Subroutine: subDisplayData_TechnicalDataSubTab - Display data in the Technical Data Sub-Tab ***************************************************************************************************************************************************************************************"
    '***************************************************************************************************************************************************************************************
    ' Subroutine: subDisplayData_TechnicalDataSubTab - Display data in the Technical Data Sub-Tab
    '***************************************************************************************************************************************************************************************
    Public Sub subDisplayData_TechnicalDataSubTab(ByVal ValueArray() As UInt16, ByVal displaycontrolnamefordebug As Boolean)

        '= = = = = = = = = = = = = = = = = = = = = = = = = = = = == = =
        'Inverter Battery Current (this is just current power system current)
        With fclsMain.tbBatteryCurrent
            ' In debug mode every field shows its control name and ValueArray is never indexed, so
            ' the version, BMS and Enabled checks are skipped too. Otherwise ValueArray must hold
            ' at least 124 elements, because index 123 is always read. It needs 151 elements when
            ' the memory map version is 20 or more, and 154 when it is 22 or more. There is no
            ' error handling in this routine, so an exception from any conversion ends the pass
            ' and every later field keeps its previous text.
            If displaycontrolnamefordebug = False Then
                ' Registers 111 and 112 are passed as two 16-bit words that the converter joins
                ' into one 32-bit signed current. Swapping the arguments changes the value, not
                ' only the sign.
                .Text = fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(111), ValueArray(112), DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbBatteryCurrent

        'Inverter State of Charge Percentage
        With fclsMain.tbBatterySocTech
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnSignedSOCPercentageValueToString(ValueArray(108), True, 1)
            Else
                .Text = .Name
            End If
        End With 'frmMain.tbBatterySocTech

        'DC Volts Scale/Offset for DC Volts
        With fclsMain.tbDCVolts
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedDCVoltageValueToString(ValueArray(25), DispDataCommonScaleForDcVolts, True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbDCVolts

        With fclsMain.tbVersionNumber 'See also tbAccSoftwareVersion
            If displaycontrolnamefordebug = False Then
                ' Registers 29 and 0 also feed tbStringInverterSupport and tbVersionNumberInRD.
                ' This box and tbVersionNumberInRD use the identical call, so they show the same
                ' text.
                .Text = fnConvertSoftwareVersionAndSringInverterSupportValueToString(ValueArray(29), ValueArray(0))
            Else
                .Text = .Name
            End If
        End With 'tbVersionNumber

        'String Inverter Support
        With fclsMain.tbStringInverterSupport
            If displaycontrolnamefordebug = False Then
                ' This reads the same registers 29 and 0 as the version boxes, through a separate
                ' converter.
                .Text = fnConvertStringInverterSupportValueToString(ValueArray(29), (ValueArray(0)))
            Else
                .Text = .Name
            End If
        End With 'frmMain.tbStringInverterSupport

        With fclsMain.tbGridSoftwareVersion
            If displaycontrolnamefordebug = False Then
                ' A disabled box is cleared rather than left at its last reading, and register 33
                ' is then not converted. The Enabled state is set elsewhere. Debug mode still
                ' shows the name on a disabled box.
                If .Enabled = False Then
                    .Text = ""
                Else
                    .Text = fnConvertSoftwareVersionNumberValueToString(ValueArray(33), 2)
                End If
            Else
                .Text = .Name
            End If
        End With 'tbGridSoftwareVersion

        With fclsMain.tbBuildDate
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDateThatWasStoredInBCDToString(ValueArray(30), ValueArray(31), True)
            Else
                .Text = .Name
            End If
        End With 'tbBuildDate

        With fclsMain.tbBuildTime
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertTimeThatWasStoredInBCDToString(ValueArray(32))
            Else
                .Text = .Name
            End If
        End With 'tbBuildTime

        With fclsMain.tbVersionNumberInRD
            If displaycontrolnamefordebug = False Then
                ' This is the same call as tbVersionNumber, and the two have to change together to
                ' stay identical.
                .Text = fnConvertSoftwareVersionAndSringInverterSupportValueToString(ValueArray(29), ValueArray(0))
            Else
                .Text = .Name
            End If
        End With 'tbVersionNumberInRD

        'Inverter Heatsink Temperature
        With fclsMain.tbHeatsinkTemperature
            If displaycontrolnamefordebug = False Then
                ' The heatsink value reads two registers, 34 and 35, unlike the single-register
                ' temperatures that follow.
                .Text = fnConvertSignedHottestTemperatureValueToString(ValueArray(34), ValueArray(35), DispDataCommonScaleForTemperature, True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbHeatsinkTemperature

        'Inverter Controller Board Temperature
        With fclsMain.tbControlBoardTemperature
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedTemperatureValueToString(ValueArray(38), DispDataCommonScaleForTemperature, True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbControlBoardTemperature

        'Inverter Battery Temperature
        With fclsMain.tbBatteryTemperature
            If displaycontrolnamefordebug = False Then
                ' Battery temperature also takes ExpansionCardEnabled, so the same register can be
                ' shown differently depending on that flag.
                .Text = fnConvertSignedBattTemperatureValueToString(ValueArray(39), DispDataCommonScaleForTemperature, True, 0, ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbBatteryTemperature

        'Inverter Transformer Temperature
        With fclsMain.tbTransformerTemperature
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedTemperatureValueToString(ValueArray(40), DispDataCommonScaleForTemperature, True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbTransformerTemperature

        'Inverter Inlet Temperature
        With fclsMain.tbInletAirTemperature
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedTemperatureValueToString(ValueArray(41), DispDataCommonScaleForTemperature, True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbInletAirTemperature

        'Inverter Run Hours Total Accumulated
        With fclsMain.tbInverterRunHrsTotalAcc
            If displaycontrolnamefordebug = False Then
                .Text = fnConvert32bitTimeInMinutesValueToHoursString(ValueArray(42), ValueArray(43), True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbInverterRunHrsTotalAcc

        'FAN LIFE
        With fclsMain.tbFanLife
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnSignedPercentageValueToString(ValueArray(44), True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbFanLife

        'CAP LIFE CONSUMED (CAP FILTER)
        With fclsMain.tbCapacitorLifeConsumedFilter
            If displaycontrolnamefordebug = False Then
                ' Register 152 is read only when the memory map version is 22 or later. Older
                ' versions show "Not Applicable" and never touch that index.
                If InvertermInverterMemoryMapVersionNumber >= 22 Then
                    .Text = fnConvertUnSigned14bitPercentageValueToString(ValueArray(152), True, 1)
                Else
                    .Text = "Not Applicable"
                End If
            Else
                .Text = .Name
            End If
        End With 'tbCapacitorLifeConsumedFilter

        'LOAD VOLTS HIGH FREQUENCY RIPPLE
        With fclsMain.tbLoadVoltsHighFrequencyRipple
            If displaycontrolnamefordebug = False Then
                ' The same version 22 rule applies to register 153.
                If InvertermInverterMemoryMapVersionNumber >= 22 Then
                    .Text = fnConvertSignedACVoltageValueToString(ValueArray(153), DispDataCommonScaleForAcVolts, True, 0)
                Else
                    .Text = "Not Applicable"
                End If
            Else
                .Text = .Name
            End If
        End With 'tbLoadVoltsHighFrequencyRipple

        'Inverter AC RMS Volts  - NOTE - THIS IS VERY IMPORTANT FOR THE INDUCTION VOLTAGES/NEUTRAL CURRENT TEST
        'One of the items to consider when reading this item is the display of AC volts when the inverter is connected to grid and importing and the cosine theta is less than -0.8 exporting (i.e. > 90 degrees out of phase)
        With fclsMain.tbACInverterRmsVolts_Tech
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedACVoltageValueToString(ValueArray(123), DispDataCommonScaleForAcVolts, True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbACInverterRmsVolts_Tech

        'Inverter Fan Speed
        With fclsMain.tbFanSpeed
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnSignedPercentageValueToString(ValueArray(45), True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbFanSpeed

        'PM1 CAPACITOR LIFE CONSUMED
        With fclsMain.tbCapacitorLifeConsumedPM1
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnSignedPercentageValueToString(ValueArray(46), True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbCapacitorLifeConsumedPM1

        'PM2 CAPACITOR LIFE CONSUMED
        With fclsMain.tbCapacitorLifeConsumedPM2
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnSignedPercentageValueToString(ValueArray(47), True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbCapacitorLifeConsumedPM2

        'Inverter Charger Status
        With fclsMain.tbChargeStatus
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertChargerStatusValueToString(ValueArray(48))
            Else
                .Text = .Name
            End If
        End With 'tbChargeStatus

        'Inverter Battery Mid Point
        'Not Applicable when a BMS is attached.
        With fclsMain.tbBatteryMidPoint
            If displaycontrolnamefordebug = False Then
                ' Only TriBool.StateTrue hides the reading. The false state and any other TriBool
                ' state both show the mid point voltage.
                If InverterBmsIsAttached = TriBool.StateTrue Then
                    .Text = "Not Applicable"
                Else
                    .Text = fnConvertSignedDCVoltageValueToString(ValueArray(49), DispDataCommonScaleForDcVolts, True, 1)
                End If
            Else
                .Text = .Name
            End If
        End With 'tbBatteryMidPoint

        'Inverter Battery Mid Point Error
        With fclsMain.tbBatteryMidpointError
            If displaycontrolnamefordebug = False Then
                ' With a BMS attached, registers 49 and 70 are not converted at all for this
                ' field.
                If InverterBmsIsAttached = TriBool.StateTrue Then
                    .Text = "Not Applicable"
                Else
                    Dim InverterBatteryVoltageNegNeg As Decimal
                    Dim InverterBatteryVoltagePosNeg As Decimal
                    ' These values go through CDec, which throws on text that is not a plain
                    ' number and reads it using the current culture. The display calls pass True
                    ' as the third argument; only the False form is parsed here. Register 49 is
                    ' the one shown as the mid point and register 70 the one shown as battery
                    ' volts, so the error uses the same readings the user sees.
                    InverterBatteryVoltageNegNeg = CDec(fnConvertSignedDCVoltageValueToString(ValueArray(49), DispDataCommonScaleForDcVolts, False, 2)) 'NOTE: Last parameter is 2 to avoid rounding
                    InverterBatteryVoltagePosNeg = CDec(fnConvertSignedDCVoltageValueToString(ValueArray(70), DispDataCommonScaleForDcVolts, False, 2))
                    ' The error text is written only when both readings are above zero. There is
                    ' no Else, so a zero or negative reading on either register leaves the box
                    ' showing whatever it held before, rather than clearing it.
                    If InverterBatteryVoltageNegNeg > 0 And InverterBatteryVoltagePosNeg > 0 Then
                        .Text = fnConvertUnsignedMidpointErrorPercentageValueToString(InverterBatteryVoltageNegNeg, InverterBatteryVoltagePosNeg, True, 2)
                    End If
                End If
            Else
                .Text = .Name
            End If
        End With 'tbBatteryMidpointError

        'Inverter Days since last equalise
        With fclsMain.tbDaysSinceEqualise
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnitlessNumberValueToString(ValueArray(50), 0)
            Else
                .Text = .Name
            End If
        End With 'tbDaysSinceEqualise

        'Inverter Days until next equalise
        With fclsMain.tbDaystoEqualise
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDaysToEqualiseValueToString(ValueArray(51), 0)
            Else
                .Text = .Name
            End If
        End With 'tbDaystoEqualise

        'Inverter Charge Index
        With fclsMain.tbChargeIndex
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertChargeIndexValueToString(ValueArray(52), 3)
            Else
                .Text = .Name
            End If
        End With 'tbChargeIndex

        'Inverter DC Battery Power
        With fclsMain.tbDCBatteryPower
            If displaycontrolnamefordebug = False Then
                ' The 26 and 27 pair is scaled with both the DC volts and DC current scales, as a
                ' product of the two. The same pair feeds the cable loss percentage below.
                .Text = fnConvert32bitSignedDCBatteryPowerValueToString(ValueArray(26), ValueArray(27), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .Text = .Name
            End If
        End With 'tbDCBatteryPower

        'Inverter Battery Cable Losses
        With fclsMain.tbBatteryCableLoss
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnSignedDCPowerValueToStringInWatts(ValueArray(53), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 0)
            Else
                .Text = .Name
            End If
        End With 'tbBatteryCableLoss

        'Inverter Battery Cable Losses in Percentage
        With fclsMain.tbBatteryCableLossPercent
            ' This field is written on every pass, whatever the power value is. How zero or
            ' negative power is turned into a percentage is decided inside
            ' fnConvertSignedCableLossPercentageValueToString.
            If displaycontrolnamefordebug = False Then
                'NOTE: Power to grid is a negative value in this % calculation so it can be positive when the percentage is calculated
                'NOTE: Irrespective of if the power to grid is +ve or -ve we always take the power to grid as a +ve value here
                Dim InverterDcBatteryPowerInWattsToGrid As Decimal = CDec(fnConvert32bitSignedDCBatteryPowerValueToString(ValueArray(26), ValueArray(27), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 2))
                ' This uses the same register and scales as tbBatteryCableLoss, and the power
                ' above uses the same 26 and 27 pair as tbDCBatteryPower. Both are parsed back
                ' with CDec, so the False form of each converter has to keep returning plain
                ' numeric text.
                Dim InverterCableLossesInWatts As Decimal = CDec(fnConvertUnSignedDCPowerValueToStringInWatts(ValueArray(53), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 0))
                '
                .Text = fnConvertSignedCableLossPercentageValueToString(InverterDcBatteryPowerInWattsToGrid, InverterCableLossesInWatts, True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbBatteryCableLossPercent

        'Inverter Digital Output Status #1 (i.e. DO1)
        With fclsMain.tbDigitalOutStatus1
            If displaycontrolnamefordebug = False Then
                ' Every digital input and output field passes ExpansionCardEnabled to the same
                ' converter. Registers 54 to 60 feed tbDigitalOutStatus1 to 7 and registers 61 to
                ' 64 feed tbDigitalInStatus1 to 4, one register per field.
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(54), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus1

        'Inverter Digital Output Status #2
        With fclsMain.tbDigitalOutStatus2
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(55), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus2

        'Inverter Digital Output Status #3
        With fclsMain.tbDigitalOutStatus3
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(56), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus3

        'Inverter Digital Input Status #1 (DO4)
        With fclsMain.tbDigitalOutStatus4
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(57), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus4

        'Inverter Digital Input Status #2 (DO5)
        With fclsMain.tbDigitalOutStatus5
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(58), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus5

        'Inverter Digital Input Status #3 (DO6)
        With fclsMain.tbDigitalOutStatus6
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(59), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus6

        'Inverter Digital Input Status #4 (Fault Relay)
        With fclsMain.tbDigitalOutStatus7
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(60), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalOutStatus7

        '--------------------------------------------------------------------
        'Inverter Digital Input Status #1
        With fclsMain.tbDigitalInStatus1
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(61), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalInStatus1

        'Inverter Digital Input Status #2
        With fclsMain.tbDigitalInStatus2
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(62), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalInStatus2

        'Inverter Digital Input Status #3
        With fclsMain.tbDigitalInStatus3
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(63), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalInStatus3

        'Inverter Digital Input Status #4
        With fclsMain.tbDigitalInStatus4
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertDigInput_OutputStatusValueToString(ValueArray(64), ExpansionCardEnabled)
            Else
                .Text = .Name
            End If
        End With 'tbDigitalInStatus4

        'Inverter General Purpose Voltage Input #1 (mV)
        With fclsMain.tbGeneralPurpose1
            If displaycontrolnamefordebug = False Then
                ' The general purpose inputs are scaled with the DC volts scale and also depend on
                ' ExpansionCardEnabled.
                .Text = fnConvertSignedExpCardDCVoltageValueToString(ValueArray(65), ExpansionCardEnabled, DispDataCommonScaleForDcVolts, True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbGeneralPurpose1

        'Inverter General Purpose Voltage Input #2 (mV)
        With fclsMain.tbGeneralPurpose2
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedExpCardDCVoltageValueToString(ValueArray(66), ExpansionCardEnabled, DispDataCommonScaleForDcVolts, True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbGeneralPurpose2
        '--------------------------------------------------------------------

        'Inverter AC Power
        With fclsMain.tbInverterACPower
            If displaycontrolnamefordebug = False Then
                .Text = fnConvert32bitSignedACPowerValueToStringUsingRnDSignConv(ValueArray(67), ValueArray(68), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .Text = .Name
            End If
        End With 'tbInverterACPower

        'Inverter AC Apparent Power
        With fclsMain.tbInverterApparentPower
            If displaycontrolnamefordebug = False Then
                ' Apparent power combines the active pair 67 and 68 with register 69, while
                ' reactive power below uses register 69 alone.
                .Text = fnConvertSignedACApparentPowerValueToString(ValueArray(67), ValueArray(68), ValueArray(69), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .Text = .Name
            End If
        End With 'tbInverterApparentPower

        'Inverter AC Inverter Reactive Power
        With fclsMain.tbInverterReactivePower
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedACReactivePowerValueToString(ValueArray(69), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .Text = .Name
            End If
        End With 'tbInverterReactivePower

        'Inverter AC Inverter Power Factor   (This fcn expects negative values for power flow in the reverse direction)
        With fclsMain.tbInverterPowerFactor
            ' The box's current .Text is passed in as the last argument, so the result can depend
            ' on what was shown on the previous pass. Assigning .Text anywhere else changes that
            ' input. AC power, apparent power and power factor all come from registers 67, 68 and
            ' 69.
            If displaycontrolnamefordebug = False Then
                'NOTE: This is invoked programatically from the RTC timer in case the power factor needs to be reset to 
                '      the 4.4 time delay even when the inverter is NOT exporting/importing
                .Text = fnConvertSignedACPowerFactorValueToString(ValueArray(67), ValueArray(68), ValueArray(69), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, .Text)
            Else
                .Text = .Name
            End If
        End With 'tbInverterPowerFactor

        'Inverter AC Source Power
        With fclsMain.tbAcSourcePower
            If displaycontrolnamefordebug = False Then
                ' From memory map version 20 the source power is read from register 150, and older
                ' maps use register 117. With an array shorter than 151 elements, the version 20
                ' branch throws IndexOutOfRangeException.
                If InvertermInverterMemoryMapVersionNumber >= 20 Then
                    .Text = fnConvertSignedACPowerValueToString(ValueArray(150), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
                Else
                    .Text = fnConvertSignedACPowerValueToString(ValueArray(117), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
                End If
            Else
                .Text = .Name
            End If
        End With 'tbAcSourcePower

        'Inverter AC Source Reactive Power  - NOTE This is to the reverse direction to be consistent with the Inverter AC Inverter(Load) Reactive Power display
        With fclsMain.tbAcSourceReactivePower
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedACSourceReactivePowerValueToString(ValueArray(109), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .Text = .Name
            End If
        End With 'tbAcSourceReactivePower

        'Inverter Battery Volts
        With fclsMain.tbBatteryVolts_InTechTab
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertSignedDCVoltageValueToString(ValueArray(70), DispDataCommonScaleForDcVolts, True, 1)
            Else
                .Text = .Name
            End If
        End With 'tbBatteryVolts_InTechTab

        'Inverter Unit Model Number as read from the Inverter
        With fclsMain.tbUnitModelNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertInverterModelValueToModelNumberString(ValueArray(72), True)
            Else
                .Text = .Name
            End If
        End With 'tbUnitModelNumber

        With fclsMain.tbUnitModelRatings
            If displaycontrolnamefordebug = False Then
                ' The ratings text depends on both the model register 72 and register 75. Register
                ' 75 is also shown on its own as tbUnitRevNumber.
                .Text = fnConvertInverterModelValueToModelDescriptionString(ValueArray(72), ValueArray(75))
            Else
                .Text = .Name
            End If
        End With 'tbUnitModelRatings

        'Inverter Unit Serial Number
        With fclsMain.tbUnitSerialNumber
            If displaycontrolnamefordebug = False Then
                ' Each serial number is built from two consecutive 16-bit registers. The unit,
                ' control PCA, PM1, PM2 and accessory serials all use this converter.
                .Text = fnConvert32BitSerialNumberValueToString(ValueArray(73), ValueArray(74))
            Else
                .Text = .Name
            End If
        End With 'tbUnitSerialNumber

        'Inverter Unit Rev Number
        With fclsMain.tbUnitRevNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnitlessNumberValueToString(ValueArray(75), 0)
            Else
                .Text = .Name
            End If
        End With 'tbUnitRevNumber

        'Inverter Unit Modification Status
        With fclsMain.tbUnitModStatus
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertModStatusNumberToString(ValueArray(76))
            Else
                .Text = .Name
            End If
        End With 'tbUnitModStatus

        'Inverter Control PCA Serial Number
        With fclsMain.tbControlPCASerialNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvert32BitSerialNumberValueToString(ValueArray(77), ValueArray(78))
            Else
                .Text = .Name
            End If
        End With 'tbControlPCASerialNumber

        'Inverter Control PCA Rev Number
        With fclsMain.tbControlPCARevNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnitlessNumberValueToString(ValueArray(79), 0)
            Else
                .Text = .Name
            End If
        End With 'tbControlPCARevNumber

        'Inverter Control PCA Modification Status
        With fclsMain.tbControlPCAModStatus
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertModStatusNumberToString(ValueArray(80))
            Else
                .Text = .Name
            End If
        End With 'tbControlPCAModStatus

        'Inverter PM1 Serial Number
        With fclsMain.tbPM1SerialNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvert32BitSerialNumberValueToString(ValueArray(81), ValueArray(82))
            Else
                .Text = .Name
            End If
        End With 'tbPM1SerialNumber

        'Inverter PM1 Rev Number
        With fclsMain.tbPM1RevNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnitlessNumberValueToString(ValueArray(83), 0)
            Else
                .Text = .Name
            End If
        End With 'tbPM1RevNumber

        'Inverter PM1 Modification Status
        With fclsMain.tbPM1ModStatus
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertModStatusNumberToString(ValueArray(84))
            Else
                .Text = .Name
            End If
        End With 'tbPM1ModStatus

        'Inverter PM2 Serial Number
        With fclsMain.tbPM2SerialNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvert32BitSerialNumberValueToString(ValueArray(85), ValueArray(86))
            Else
                .Text = .Name
            End If
        End With 'tbPM2SerialNumber

        'Inverter PM2 Rev Number
        With fclsMain.tbPM2RevNumber
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnitlessNumberValueToString(ValueArray(87), 0)
            Else
                .Text = .Name
            End If
        End With 'tbPM2RevNumber

        'Inverter PM2 Modification Status
        With fclsMain.tbPM2ModStatus
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertModStatusNumberToString(ValueArray(88))
            Else
                .Text = .Name
            End If
        End With 'tbPM2ModStatus

        With fclsMain.tbDaysSinceRecharge
            'NOTE: This readback is relevant for PSCAD simulation values but is otherwise NOT SUPPORTED in hardware
            If displaycontrolnamefordebug = False Then
                .Text = fnConvertUnitlessNumberValueToString(ValueArray(90), 0)
            Else
                .Text = .Name
            End If
        End With 'tbDaysSinceRecharge

        With fclsMain.tbDaystoRecharge
            If displaycontrolnamefordebug = False Then
                ' This uses the same converter as tbDaystoEqualise, with register 89.
                .Text = fnConvertDaysToEqualiseValueToString(ValueArray(89), 0)
            Else
                .Text = .Name
            End If
        End With 'tbDaystoRecharge

        'Acc Serial Number
        With fclsMain.tbAccSerialNumber
            If displaycontrolnamefordebug = False Then
                ' The accessory fields (registers 2 to 6) follow the same rule: a disabled box is
                ' blank and its registers are not converted.
                If .Enabled = False Then
                    .Text = ""
                Else
                    .Text = fnConvert32BitSerialNumberValueToString(ValueArray(2), ValueArray(3))
                End If
            Else
                .Text = .Name
            End If
        End With 'tbAccSerialNumber

        'Acc Rev Number
        With fclsMain.tbAccRevisionNumber
            If displaycontrolnamefordebug = False Then
                If .Enabled = False Then
                    .Text = "" 'displayed blank when not enabled
                Else
                    .Text = fnConvertUnitlessNumberValueToString(ValueArray(4), 0)
                End If
            Else
                .Text = .Name
            End If
        End With 'tbAccRevisionNumber

        'Acc Modificaiton Status
        With fclsMain.tbAccModStatus
            If displaycontrolnamefordebug = False Then
                If .Enabled = False Then
                    .Text = "" 'displayed blank when not enabled
                Else
                    .Text = fnConvertModStatusNumberToString(ValueArray(5))
                End If
            Else
                .Text = .Name
            End If
        End With 'tbAccModStatus

        'Acc Software Version
        With fclsMain.tbAccSoftwareVersion
            If displaycontrolnamefordebug = False Then
                If .Enabled = False Then
                    .Text = "" 'displayed blank when not enabled
                Else
                    .Text = fnConvertSoftwareVersionNumberValueToString(ValueArray(6), 2)
                End If
            Else
                .Text = .Name
            End If
        End With 'tbAccSoftwareVersion
    End Sub
#End Region

End Module
