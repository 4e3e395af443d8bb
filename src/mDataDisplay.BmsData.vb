Partial Module mDataDisplay

#Region " Tech Read - Bms Data Display "
    ' 32 bit Data Register Based Value Read from Inverter for DC Battery Current
    ' Defined in Spreadsheet as 30 bit Value giving 5 Decimal Places with 2 Byte Scaling
    ' 2 Byte Scaling comprises Magnitude register and (-1) 2 byte Exponent Register
    ' note (-1) value is twos complement -ve and needs converting to just -ve
    ' intermediate DC Battery Current Value = (Magnitude Value * (-1) Exponent Value)
    ' Spreadsheet gives the Intermediate DC Battery Current Value x 1000 which equates to 1 decimal place
    ' Therefore have to permit display to 1 decimal place to be accurate to all 5 decimal places

    ' 16 bit Data Register Based Value Read from Inverter for DC Battery Voltage
    ' Defined in Spreadsheet as 10 bit Value giving 2 Decimal Places with 1 Byte Scaling
    ' 1 Byte Scaling comprises only (-2) Exponent Register which reduces Value by 4 decimal places
    ' note (-2) value is twos complement -ve and needs converting to just -ve
    ' Intermediate DC Battery Voltage Value = (10 bit Value x 1/100)

    ''' <summary>
    ''' Fills the BMS tech fields from one register block, so ValueArray must hold at least 20
    ''' words. The indices read are 1 for model, 2-3 for serial, 5 for charge voltage limit, 6-7 and
    ''' 8-9 for charge and discharge current limits, 10 for battery voltage, 11-12 for battery
    ''' current, 14 and 15 for alarms and warnings, 16 and 17 for SoC and SoH, 18 for module count
    ''' and 19 for faulted modules. Indices 0, 4 and 13 are not read.
    ''' </summary>
    Friend Sub subDisplayData_Bms(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)
        'BmsMfrBatteryModel 
        '    ValueArray(0) = BmsMfrBatteryType, 
        '    ValueArray(1) = BmsCellCount()
        'BmsSerialNumber12 
        '    ValueArray(0) = BmsSerialNumber1,
        '    ValueArray(1) = BmsSerialNumber2
        'BmsChargeCurrentLimit32 
        '    ValueArray(0) = BmsChargeCurrentLimit3,
        '    ValueArray(1) = BmsChargeCurrentLimit4
        'BmsDischargeCurrentLimit32 
        '    ValueArray(0) = BmsDischargeCurrentLimit3,
        '    ValueArray(1) = BmsDischargeCurrentLimit4
        'BmsBatteryCurrent32 
        '    ValueArray(0) = BmsBatteryCurrent3,
        '    ValueArray(1) = BmsBatteryCurrent4
        'BmsBatteryVoltage
        'BmsChargeVoltageLimit
        'BmsSystemSoC
        'BmsNumberOfModules
        'BmsModuleSoH
        'Blank
        'BmsFirstModuleAlarms
        'BmsFirstModuleWarnings
        'BmsNumberOfModulesFaulted

        Call mFactory.CheckForEntirelyFFFF(ValueArray, "BMS")

        ' Only assigned when the gate passes. The blanking path passes a literal 0 instead.
        Dim BmsNumberOfModulesFaulted As UShort
        With My.Forms.fclsMain
            If displaycontrolnamefordebug = False Then
                Dim intTechBMSModel As String

                ' BmsMfrBatteryModel - 2 bytes
                ' No Scaling - One byte value each
                intTechBMSModel = fnConvertBMSModelValueToString(ValueArray(1%))

                ' All three conditions must hold. Any BMS state other than StateTrue counts as
                ' absent, and every field is blanked.
                If (InvertermInverterMemoryMapVersionNumber >= 18) And (InverterCommsCardAttached >= 1) And (InverterBmsIsAttached = TriBool.StateTrue) Then
                    ' Only the pack group box is enabled here. The module select, status and
                    ' readings boxes are enabled by subDisplayData_BmsModules, but the blanking
                    ' branch below disables all four.
                    .gbTechData_Bms.Enabled = True

                    ' BMS_BATTERY_CURRENT
                    ' BmsBatteryCurrent32 - 4 bytes
                    .tbTechBmsBatteryCurrent.Text = fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(11%), ValueArray(12%), DispDataCommonScaleForDcCurrent, True, 1)

                    ' BMS_CHARGE_LIMIT
                    ' BmsChargeCurrentLimit32 - 4 bytes
                    .tbTechBmsChargeILimit.Text = fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(6%), ValueArray(7%), DispDataCommonScaleForDcCurrent, True, 1)

                    ' BMS_DISCHARGE_LIMIT
                    ' BmsDischargeCurrentLimit32 - 4 bytes
                    .tbTechBmsDischargeILimit.Text = fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(8%), ValueArray(9%), DispDataCommonScaleForDcCurrent, True, 1)

                    ' BMS_BATTERY_VOLTAGE
                    ' BmsBatteryVoltage - 2 bytes
                    .tbTechBmsBatteryVoltage.Text = fnConvertSignedDCVoltageValueToString(ValueArray(10%), DispDataCommonScaleForDcVolts, True, 1)

                    ' BMS_CHARGE_VOLTAGE
                    ' BMSChargeVoltageLimit - 2 bytes
                    .tbTechBmsChargeVLimit.Text = fnConvertSignedDCVoltageValueToString(ValueArray(5%), DispDataCommonScaleForDcVolts, True, 1)

                    ' BMS MODEL
                    ' BmsMfrBatteryModel - 2 bytes
                    .tbTechBmsModel.Text = fnConvertBMSModelValueToString(ValueArray(1%))       'Convert value into string

                    ' BMS_SYSTEMSOC
                    ' BmsSystemSoC - 1 byte Unsigned 
                    .tbTechBmsSoC.Text = fnConvertUnSignedSOCPercentageValueToString(ValueArray(16%), True, 1)     'Convert value into string

                    ' BMS Serial Number
                    ' BmsSerialNumber12 - 4 bytes
                    BmsNumberOfModules = (ValueArray(18%))

                    ' If detected number of BMS Modules is greater than zero then must have LG batteries 
                    ' as currently there are ONLY LG Battery BMSs with modules 
                    If BmsNumberOfModules > 0 Then
                        ' With one or more modules there is no single pack serial to show. Each
                        ' module's serial appears in the module readings instead.
                        .tbTechBmsSerial.Text = "Not Applicable"
                    Else
                        ' The pack serial is decoded from words 2 and 3 only when the module count
                        ' is zero.
                        .tbTechBmsSerial.Text = fnConvertLG32bitBigEndianSerialNumberToString(ValueArray(2%), ValueArray(3%))
                    End If
                    ' End of BMS Serial Number

                    ' BMS_SYSTEMSOH
                    .tbTechBmsSoH.Text = fnConvertUnSignedSOCPercentageValueToString(ValueArray(17%), True, 1)     'Convert value into string

                    ' BmsFirstModuleAlarms - 2 bytes
                    .tbTechBmsAlarms.Text = fnConvertLGBmsAlarmsValueToList(ValueArray(14%))

                    ' BmsFirstModuleWarnings - 2 bytes
                    .tbTechBmsWarnings.Text = fnConvertLGBmsWarningsValueToList(ValueArray(15%))
                    ' End of BMS Alarms/Warnings

                    ' BmsNumberOfModulesFaulted - 2 bytes
                    ' Stored in a temp value for use in updating fault triangle and indicator
                    BmsNumberOfModulesFaulted = (ValueArray(19%))

                    ' Update status indicator and caution triangle for number of modules faulted
                    Call subUpdateBMS_ModuleSelection_WarningTriangles(BmsNumberOfModulesFaulted)
                Else
                    ' Also disables the three module group boxes, so the module screen stays
                    ' locked until a later pass meets the gate here and in
                    ' subDisplayData_BmsModules.
                    .gbTechData_Bms.Enabled = False
                    .gbBmsSelect.Enabled = False
                    .gbBmsStatus.Enabled = False
                    .gbBmsReadings.Enabled = False

                    ' BMS_BATTERY_CURRENT
                    .tbTechBmsBatteryCurrent.Text = " "
                    ' BMS_CHARGE_LIMIT
                    .tbTechBmsChargeILimit.Text = " "
                    ' BMS_DISCHARGE_LIMIT
                    .tbTechBmsDischargeILimit.Text = " "
                    ' BMS_BATTERY_VOLTAGE
                    .tbTechBmsBatteryVoltage.Text = " "
                    ' BMS_CHARGE_VOLTAGE
                    .tbTechBmsChargeVLimit.Text = " "
                    ' BMS MODEL
                    .tbTechBmsModel.Text = " "

                    ' BMS_SYSTEMSOC
                    .tbTechBmsSoC.Text = " "

                    ' BMS SERIAL NUMBER
                    .tbTechBmsSerial.Text = " "

                    ' BMS_SYSTEMSOH
                    .tbTechBmsSoH.Text = " "
                    ' BMS_ALARMS
                    .tbTechBmsAlarms.Text = " "
                    ' BMS_WARNINGS
                    .tbTechBmsWarnings.Text = " "

                    ' Clear status indicator and caution triangle for number of modules faulted
                    Call subUpdateBMS_ModuleSelection_WarningTriangles(0)
                End If

                ' Now got all necessary values, calculate values for Group Boxes
                Call ResetInitialSoCGroupBoxByBmsState()
            Else
                ' Debug mode writes each text box's own Name so fields can be matched to controls.
                ' Group boxes, warning triangles, BmsNumberOfModules and
                ' ResetInitialSoCGroupBoxByBmsState are left untouched in this mode.
                .tbTechBmsBatteryCurrent.Text = .tbTechBmsBatteryCurrent.Name
                .tbTechBmsChargeILimit.Text = .tbTechBmsChargeILimit.Name
                .tbTechBmsDischargeILimit.Text = .tbTechBmsDischargeILimit.Name
                .tbTechBmsBatteryVoltage.Text = .tbTechBmsBatteryVoltage.Name
                .tbTechBmsChargeVLimit.Text = .tbTechBmsChargeVLimit.Name
                .tbTechBmsModel.Text = .tbTechBmsModel.Name
                .tbTechBmsSoC.Text = .tbTechBmsSoC.Name
                .tbTechBmsSerial.Text = .tbTechBmsSerial.Name
                .tbTechBmsSoH.Text = .tbTechBmsSoH.Name
                .tbTechBmsAlarms.Text = .tbTechBmsAlarms.Name
                .tbTechBmsWarnings.Text = .tbTechBmsWarnings.Name
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills the readings for a single module, so ValueArray must hold at least 27 words. The
    ''' indices read are 0-1 for serial, 2 and 3 for hardware and software version, 4 for type, 5
    ''' for the status bits, and 7, 10 and 11 for faults. Then come 8 and 9 for alarms and warnings,
    ''' 12 and 13 for SoC and SoH, 14 for voltage and 15 for current. Cell min, max and average are
    ''' 16-18, cell balance is 19, the current limits are 20-21, the power limits are 22-23 and the
    ''' temperatures are 24-26. Index 6 is not read.
    ''' </summary>
    Friend Sub subDisplayData_BmsModules(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)
        'BmsModuleSerialNumber12
        '    ValueArray(0) = BmsModuleSerialNumber1,
        '    ValueArray(1) = BmsModuleSerialNumber2
        'BmsModuleHardwareVersion 
        '    ValueArray(0) = BmsModuleHardwareVersion1, 
        '    ValueArray(1) = BmsModuleHardwareVersion2
        'BmsModuleSoftwareVersion 
        '    ValueArray(0) = BmsModuleSoftwareVersion1, 
        '    ValueArray(1) = BmsModuleSoftwareVersion2 
        'BmsModuleType
        'BmsModuleStatus
        'BmsModuleFirstFault 
        '    ValueArray(0) = BmsModuleFirstFault1, 
        '    ValueArray(1) = BmsModuleFirstFault2
        'BmsModuleAlarms
        'BmsModuleWarnings
        'BmsModuleSoC
        'BmsModuleSoH
        'BmsModuleVoltage
        'Blank
        'BmsModuleCurrent
        'BmsModuleVoltageCellMin
        'BmsModuleVoltageCellMax
        'BmsModuleVoltageCellAvg
        'BmsModuleTempAv
        'BmsModuleLimitChargeI
        'BmsModuleLimitDischargeI
        'BmsModuleLimitChargeV
        'BmsModuleLimitDischargeV
        'BmsModuleCellBalance53
        '    ValueArray(0) = BmsModuleCellVoltage5,
        '    ValueArray(1) = BmsModuleCellVoltage4,
        '    ValueArray(2) = BmsModuleCellVoltage3

        Call mFactory.CheckForEntirelyFFFF(ValueArray, "BMS Modules")
        With My.Forms.fclsMain
            If displaycontrolnamefordebug = False Then
                ' BmsNumberOfModules holds the count from the last subDisplayData_Bms pass that
                ' met its own gate, so this depends on that call having run first.
                If (BmsNumberOfModules > 0) And (InvertermInverterMemoryMapVersionNumber >= 18) And (InverterBmsIsAttached = TriBool.StateTrue) Then
                    ' There will be separate buttons per module to be read
                    ' The buttons for modules not present are hidden

                    .btnBmsDisplaySelect1.Enabled = BmsNumberOfModules >= 1%
                    ' Button 1 is only enabled or disabled and never hidden, while buttons 2-10
                    ' are shown or hidden. Counts above 10 show all ten buttons.
                    .btnBmsDisplaySelect2.Visible = BmsNumberOfModules >= 2%
                    .btnBmsDisplaySelect3.Visible = BmsNumberOfModules >= 3%
                    .btnBmsDisplaySelect4.Visible = BmsNumberOfModules >= 4%
                    .btnBmsDisplaySelect5.Visible = BmsNumberOfModules >= 5%
                    .btnBmsDisplaySelect6.Visible = BmsNumberOfModules >= 6%
                    .btnBmsDisplaySelect7.Visible = BmsNumberOfModules >= 7%
                    .btnBmsDisplaySelect8.Visible = BmsNumberOfModules >= 8%
                    .btnBmsDisplaySelect9.Visible = BmsNumberOfModules >= 9%
                    .btnBmsDisplaySelect10.Visible = BmsNumberOfModules >= 10%

                    .gbBmsSelect.Enabled = True
                    .gbBmsStatus.Enabled = True
                    ' The titles name BMSModuleToRead, so it must already identify the module this
                    ' ValueArray was read for.
                    .gbBmsStatus.Text = "Module " & BMSModuleToRead.ToString & " Status"
                    .gbBmsReadings.Enabled = True
                    .gbBmsReadings.Text = "Module " & BMSModuleToRead.ToString & " Readings"

                    ' BmsModuleType - 2 bytes
                    .tbBmsModuleType.Text = fnConvertLGBmsModuleTypeToString(ValueArray(4%))

                    ' BmsModuleSerialNumber12 - 4 bytes
                    .tbBmsModuleSerial.Text = fnConvertLG32bitBigEndianSerialNumberToString(ValueArray(0%), ValueArray(1%))

                    ' BmsModuleHardwareVersion - 2 bytes 
                    .tbBmsModuleHardwareVersion.Text = fnConvertLGVersionToString((ValueArray(2%)))

                    ' BmsModuleSoftwareVersion - 2 bytes
                    .tbBmsModuleSoftwareVersion.Text = fnConvertLGVersionToString((ValueArray(3%)))

                    ' BmsModuleStatus - 1 byte
                    .tbBmsModuleHotswap.Text = fnBitStatus(ValueArray(5%), 2)
                    ' Each status field is one bit of word 5. Bit 0 is discharge, 1 fan, 2
                    ' hotswap, 8 alarm, 9 warning, 10 and 11 fault 1 and 2, 12 PFET, 13 CFET, 14
                    ' DFET and 15 charge. Bits 3-7 are not shown.
                    .tbBmsModuleFault1.Text = fnBitStatus(ValueArray(5%), 10)
                    .tbBmsModuleFault2.Text = fnBitStatus(ValueArray(5%), 11)
                    .tbBmsModuleAlarm.Text = fnBitStatus(ValueArray(5%), 8)
                    .tbBmsModuleWarning.Text = fnBitStatus(ValueArray(5%), 9)
                    .tbBmsModuleFan.Text = fnBitStatus(ValueArray(5%), 1)
                    .tbBmsModuleDischarge.Text = fnBitStatus(ValueArray(5%), 0)
                    .tbBmsModuleCharge.Text = fnBitStatus(ValueArray(5%), 15)
                    .tbBmsModuleDFET.Text = fnBitStatus(ValueArray(5%), 14)
                    .tbBmsModuleCFET.Text = fnBitStatus(ValueArray(5%), 13)
                    .tbBmsModulePFET.Text = fnBitStatus(ValueArray(5%), 12)

                    ' The fault list is built from three separate words (7, 10 and 11), so all
                    ' three must come from the same read.
                    .tbBmsModuleFaults.Text = fnConvertLGBmsModuleFaultsValuesToList(ValueArray(7%), ValueArray(10%), ValueArray(11%))
                    .tbBmsModuleAlarms.Text = fnConvertLGBmsModuleAlarmsValueToList(ValueArray(8%))
                    .tbBmsModuleWarnings.Text = fnConvertLGBmsModuleWarningsValueToList(ValueArray(9%))

                    ' BmsModuleSoC - 1 byte
                    .tbBmsModuleSoC.Text = fnConvertUnSignedSOCPercentageValueToString(ValueArray(12%), True, 1)

                    ' BmsModuleSoH - 1 byte
                    .tbBmsModuleSoH.Text = fnConvertUnSignedSOCPercentageValueToString(ValueArray(13%), True, 1)

                    ' BmsModuleCurrent - 2 bytes (signed integer)
                    .tbBmsModuleCurrent.Text = fnConvertSignedDCCurrentValueToString(ValueArray(15%), DispDataCommonScaleForDcCurrent, True, 1)

                    ' BmsModuleVoltage - 2 bytes (signed integer)
                    .tbBmsModuleVoltage.Text = fnConvertSignedDCVoltageValueToString(ValueArray(14%), DispDataCommonScaleForDcVolts, True, 1)

                    ' BmsModuleVoltageCellMin = 2 bytes (Signed Decimal)
                    .tbBmsModuleVoltageCellMin.Text = fnConvertSignedDCVoltageValueToString(ValueArray(16%), DispDataCommonScaleForDcVolts, True, 2)

                    ' BmsModuleVoltageCellMax - 2 bytes (Signed Decimal)
                    .tbBmsModuleVoltageCellMax.Text = fnConvertSignedDCVoltageValueToString(ValueArray(17%), DispDataCommonScaleForDcVolts, True, 2)

                    ' BmsModuleVoltageCellAvg - 2 bytes (Signed Decimal)
                    .tbBmsModuleVoltageCellAvg.Text = fnConvertSignedDCVoltageValueToString(ValueArray(18%), DispDataCommonScaleForDcVolts, True, 2)

                    ' BmsModuleCellBalance = 2 bytes (Bit coded)
                    .mscBmsModuleCellBalance.BmsBalanceValue = ValueArray(19%)

                    ' BmsModuleLimitChargeW = 2 bytes (Unsigned Single Decimal)
                    .tbBmsModuleLimitChargeW.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(22%), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)

                    ' BmsModuleLimitDischargeW = 2 bytes (Unsigned Single Decimal)
                    .tbBmsModuleLimitDischargeW.Text = fnConvertUnSignedDCPowerValueToString(ValueArray(23%), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)

                    ' BmsModuleLimitChargeI = 2 bytes (Unsigned Single Decimal)
                    .tbBmsModuleLimitChargeI.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(20%), DispDataCommonScaleForDcCurrent, True, 1)

                    ' BmsModuleLimitDischargeI = 2 bytes (Unsigned Single Decimal)
                    .tbBmsModuleLimitDischargeI.Text = fnConvertUnsignedDCCurrentValueToString(ValueArray(21%), DispDataCommonScaleForDcCurrent, True, 1)

                    ' BmsModuleTemp1, BmsModuleTemp2, BmsModuleTempAv - 2 bytes each (Signed integer - no decimal places)
                    .tbBmsModuleTemp1.Text = fnConvertSignedTemperatureValueToString(ValueArray(24%), DispDataCommonScaleForTemperature, True, 0)
                    ' Temperatures are shown with 0 decimal places, while cell voltages use 2 and
                    ' pack values use 1.
                    .tbBmsModuleTemp2.Text = fnConvertSignedTemperatureValueToString(ValueArray(25%), DispDataCommonScaleForTemperature, True, 0)
                    .tbBmsModuleTempAvg.Text = fnConvertSignedTemperatureValueToString(ValueArray(26%), DispDataCommonScaleForTemperature, True, 0)

                Else
                    ' Module select buttons keep the visibility set on the last valid pass.
                    ' Warning triangles are not cleared here; subDisplayData_Bms clears them.
                    .gbBmsSelect.Enabled = False
                    .gbBmsStatus.Enabled = False
                    .gbBmsStatus.Text = "Module Status"
                    .gbBmsReadings.Enabled = False
                    .gbBmsReadings.Text = "Module Readings"

                    ' BmsModuleType - 2 bytes
                    .tbBmsModuleType.Text = " "

                    ' BmsModuleSerialNumber12 - 4 bytes
                    .tbBmsModuleSerial.Text = " "

                    ' BmsModuleVersion - 2 bytes
                    .tbBmsModuleSoftwareVersion.Text = " "
                    .tbBmsModuleHardwareVersion.Text = " "

                    ' BmsModuleStatus - 1 byte
                    .tbBmsModuleHotswap.Text = " "
                    .tbBmsModuleFault1.Text = " "
                    .tbBmsModuleFault2.Text = " "
                    .tbBmsModuleAlarm.Text = " "
                    .tbBmsModuleWarning.Text = " "
                    .tbBmsModuleFan.Text = " "
                    .tbBmsModuleDischarge.Text = " "
                    .tbBmsModuleCharge.Text = " "
                    .tbBmsModuleDFET.Text = " "
                    .tbBmsModuleCFET.Text = " "
                    .tbBmsModulePFET.Text = " "

                    ' BmsModuleAlarms - 2 bytes
                    .tbBmsModuleFaults.Text = " "
                    .tbBmsModuleAlarms.Text = " "

                    ' BmsModuleWarnings - 2 bytes
                    .tbBmsModuleWarnings.Text = " "

                    ' BmsModuleSoC - 1 byte
                    .tbBmsModuleSoC.Text = " "

                    ' BmsModuleSoH - 1 byte
                    .tbBmsModuleSoH.Text = " "

                    ' BmsModuleCurrent - 2 bytes (signed integer)
                    .tbBmsModuleCurrent.Text = " "

                    ' BmsModuleVoltage - 2 bytes (signed integer)
                    .tbBmsModuleVoltage.Text = " "

                    ' BmsModuleVoltageCellMin, BmsModuleVoltageCellMax, BmsModuleVoltageCellAvg = 2 bytes each (Signed Decimal)
                    .tbBmsModuleVoltageCellMin.Text = " "
                    .tbBmsModuleVoltageCellMax.Text = " "
                    .tbBmsModuleVoltageCellAvg.Text = " "

                    ' BmsModuleCellBalance53 = 6 bytes (bit coded)
                    .mscBmsModuleCellBalance.Clear()

                    ' BmsModuleLimitChargeW, BmsModuleLimitDischargeW = 4 bytes (Unsigned Single Decimal)
                    .tbBmsModuleLimitChargeW.Text = " "
                    .tbBmsModuleLimitDischargeW.Text = " "

                    ' BmsModuleLimitChargeI, BmsModuleLimitDischargeI = 4 bytes (Unsigned Single Decimal)
                    .tbBmsModuleLimitChargeI.Text = " "
                    .tbBmsModuleLimitDischargeI.Text = " "

                    ' BmsModuleTemp1, BmsModuleTemp2, BmsModuleTempAv - 6 bytes (Signed integer - no decimal places)
                    .tbBmsModuleTemp1.Text = " "
                    .tbBmsModuleTemp2.Text = " "
                    .tbBmsModuleTempAvg.Text = " "

                End If
            Else
                ' Module buttons, group box titles and the cell balance control keep their last
                ' values in debug mode.
                .tbBmsModuleType.Text = .tbBmsModuleType.Name
                .tbBmsModuleSerial.Text = .tbBmsModuleSerial.Name
                .tbBmsModuleSoftwareVersion.Text = .tbBmsModuleSoftwareVersion.Name
                .tbBmsModuleHardwareVersion.Text = .tbBmsModuleHardwareVersion.Name

                .tbBmsModuleHotswap.Text = .tbBmsModuleHotswap.Name
                .tbBmsModuleFault1.Text = .tbBmsModuleFault1.Name
                .tbBmsModuleFault2.Text = .tbBmsModuleFault2.Name
                .tbBmsModuleAlarm.Text = .tbBmsModuleAlarm.Name
                .tbBmsModuleWarning.Text = .tbBmsModuleWarning.Name
                .tbBmsModuleFan.Text = .tbBmsModuleFan.Name
                .tbBmsModuleDischarge.Text = .tbBmsModuleDischarge.Name
                .tbBmsModuleCharge.Text = .tbBmsModuleCharge.Name
                .tbBmsModuleDFET.Text = .tbBmsModuleDFET.Name
                .tbBmsModuleCFET.Text = .tbBmsModuleCFET.Name
                .tbBmsModulePFET.Text = .tbBmsModulePFET.Name

                .tbBmsModuleFaults.Text = .tbBmsModuleFaults.Name
                .tbBmsModuleAlarms.Text = .tbBmsModuleAlarms.Name

                .tbBmsModuleWarnings.Text = .tbBmsModuleWarnings.Name
                .tbBmsModuleSoC.Text = .tbBmsModuleSoC.Name
                .tbBmsModuleSoH.Text = .tbBmsModuleSoH.Name

                .tbBmsModuleCurrent.Text = .tbBmsModuleCurrent.Name
                .tbBmsModuleVoltage.Text = .tbBmsModuleVoltage.Name

                .tbBmsModuleVoltageCellMin.Text = .tbBmsModuleVoltageCellMin.Name
                .tbBmsModuleVoltageCellMax.Text = .tbBmsModuleVoltageCellMax.Name
                .tbBmsModuleVoltageCellAvg.Text = .tbBmsModuleVoltageCellAvg.Name

                .tbBmsModuleLimitChargeW.Text = .tbBmsModuleLimitChargeW.Name
                .tbBmsModuleLimitDischargeW.Text = .tbBmsModuleLimitDischargeW.Name

                .tbBmsModuleLimitChargeI.Text = .tbBmsModuleLimitChargeI.Name
                .tbBmsModuleLimitDischargeI.Text = .tbBmsModuleLimitDischargeI.Name

                .tbBmsModuleTemp1.Text = .tbBmsModuleTemp1.Name
                .tbBmsModuleTemp2.Text = .tbBmsModuleTemp2.Name
                .tbBmsModuleTempAvg.Text = .tbBmsModuleTempAvg.Name

            End If

        End With

    End Sub

    ''' <summary>
    ''' Reads its argument as a bit mask, not a count: bit n-1 flags module n for n = 1 to 10. For
    ''' example, &amp;H0005 shows triangles on modules 1 and 3 and clears the other eight. Bits
    ''' 10-15 are ignored, and 0 clears all ten.
    ''' </summary>
    Friend Sub subUpdateBMS_ModuleSelection_WarningTriangles(ByVal BitwiseList As UShort)
        ' This module will set/clear warning triangles on Bms module selection screen
        With My.Forms.fclsMain
            ' A nonzero And result converts to True, so any set bit shows the triangle.
            If (BitwiseList And &H1) Then
                .picBmsStatus1.Image = bmpWarning16
            Else
                .picBmsStatus1.Image = Nothing
            End If

            If (BitwiseList And &H2) Then
                .picBmsStatus2.Image = bmpWarning16
            Else
                .picBmsStatus2.Image = Nothing
            End If

            If (BitwiseList And &H4) Then
                .picBmsStatus3.Image = bmpWarning16
            Else
                .picBmsStatus3.Image = Nothing
            End If

            If (BitwiseList And &H8) Then
                .picBmsStatus4.Image = bmpWarning16
            Else
                .picBmsStatus4.Image = Nothing
            End If

            If (BitwiseList And &H10) Then
                .picBmsStatus5.Image = bmpWarning16
            Else
                .picBmsStatus5.Image = Nothing
            End If

            If (BitwiseList And &H20) Then
                .picBmsStatus6.Image = bmpWarning16
            Else
                .picBmsStatus6.Image = Nothing
            End If

            If (BitwiseList And &H40) Then
                .picBmsStatus7.Image = bmpWarning16
            Else
                .picBmsStatus7.Image = Nothing
            End If

            If (BitwiseList And &H80) Then
                .picBmsStatus8.Image = bmpWarning16
            Else
                .picBmsStatus8.Image = Nothing
            End If

            If (BitwiseList And &H100) Then
                .picBmsStatus9.Image = bmpWarning16
            Else
                .picBmsStatus9.Image = Nothing
            End If

            If (BitwiseList And &H200) Then
                .picBmsStatus10.Image = bmpWarning16
            Else
                .picBmsStatus10.Image = Nothing
            End If

        End With
    End Sub

#End Region

End Module
