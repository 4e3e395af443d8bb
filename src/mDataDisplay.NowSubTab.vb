' Fills the main form's live power-system readouts from a snapshot of UShort register values,
' blanks the battery-module fields, and offers a debug mode that writes each text box's own Name
' into it. Each display routine takes the snapshot array and a debug flag. When the flag is False,
' every box is filled by passing one array entry, or a consecutive pair for 32-bit values, through
' mDataConvert. Which index is read is chosen from the inverter memory map and configuration
' settings version numbers. When the flag is True only names are written and the array is never
' indexed, so Nothing may be passed. The two display routines share NetworkPowerMeterExists and
' tbNowAcPowerKaco1, so the network routine's latest result decides whether the now routine may
' write that box.
Option Strict On
Option Explicit On

Imports System.Management.ManagementClass
Imports System.Net.Sockets
Imports System.Diagnostics.Trace
Imports System.Object

Partial Module mDataDisplay

#Region "Herein are the Module Level Declarations"

#End Region

#Region "Main PV section"


#Region "Battery Management System (BMS) page (screen)"



#Region "subSetState_BMS_ModuleStatusAndReadings"

    ''' <summary>
    ''' Resets every battery-module readout on fclsMain to a single space and calls Clear on the
    ''' cell-balance control, so no reading from a previously shown module stays on screen.
    ''' </summary>
    Friend Sub subSetState_BMS_ModuleStatusAndReadings()

        With fclsMain

            ' A single space is written rather than an empty string throughout this routine, so
            ' every field is set to the same non-empty placeholder.
            .tbBmsModuleType.Text = " "
            .tbBmsModuleSerial.Text = " "
            .tbBmsModuleSoftwareVersion.Text = " "
            .tbBmsModuleHardwareVersion.Text = " "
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

            .tbBmsModuleFaults.Text = " "
            .tbBmsModuleAlarms.Text = " "
            .tbBmsModuleWarnings.Text = " "

            .tbBmsModuleSoC.Text = " "
            .tbBmsModuleSoH.Text = " "

            .tbBmsModuleCurrent.Text = " "
            .tbBmsModuleVoltage.Text = " "
            .tbBmsModuleVoltageCellMin.Text = " "
            .tbBmsModuleVoltageCellMax.Text = " "
            .tbBmsModuleVoltageCellAvg.Text = " "
            ' The cell-balance display is the only control here that is not a text box, so it is
            ' cleared instead of having its Text set.
            .mscBmsModuleCellBalance.Clear()

            .tbBmsModuleLimitChargeW.Text = " "
            .tbBmsModuleLimitDischargeW.Text = " "
            .tbBmsModuleLimitChargeI.Text = " "
            .tbBmsModuleLimitDischargeI.Text = " "

            .tbBmsModuleTemp1.Text = " "
            .tbBmsModuleTemp2.Text = " "
            .tbBmsModuleTempAvg.Text = " "

        End With

    End Sub

#End Region

#End Region


#Region "Debug Display Routines"

#Region "subMakeDataDispTextBoxesDisplayTheirName"

    'A debug feature - all DISPLAY text boxes are populated with their name instead of data
    '    Purpose: To confirm the connection of the displayed data to the appropriate filed on screen
    Friend Sub subMakeDataDispTextBoxesDisplayTheirName()

        ' Every call passes Nothing for the data array with the debug flag True. This only works
        ' because each routine indexes the array solely in its non-debug branches, as
        ' subDisplayData_NowSubTab does. A new display routine added to this list must keep that
        ' rule, or the Nothing argument will fail on the first index.
        subDisplayData_NowSubTab(Nothing, True)
        ' Called after the now routine, so its debug branch only renames tbNetworkPowerMeter. It
        ' leaves NetworkPowerMeterExists and tbNowAcPowerKaco1 as the now routine left them.
        subDisplayData_NowNetworkPowerSubTab(Nothing, True)
        subDisplayData_Now_Today_Tech_KacoModelsCapacityAndOEM(Nothing, True)
        ' Takes only the flag, unlike the routines around it, and is still passed True so the Kaco
        ' model fields join the name-display pass.
        ResetKacoModelsToBlank(True)
        subDisplayData_TodaySubTab(Nothing, True)
        subDisplayData_DCHistorySubTab(Nothing, True)
        subDisplayData_ACHistorySubTab(Nothing, True)
        subDisplayData_TechnicalDataSubTab(Nothing, True)
        subDisplayData_TechnicalDataSubTab2_Kaco(Nothing, True)
        subDisplayData_TechnicalDataSubTab3_Charger(Nothing, True)
        subDisplayData_TechnicalDataSubTab4_DRM(Nothing, True)
        subDisplayData_Now_Tech_MPPT(Nothing, True)
        subDisplayData_Bms(Nothing, True)
        subDisplayData_BmsModules(Nothing, True)
        subDisplayServiceSettings(Nothing, True)
        subDisplayServiceReadings1(Nothing, True)
        subDisplayData_RAndDOnlyDataSubTab(Nothing, True)
        subDisplayDataMultiPhase1(Nothing, True)
        subDisplayDataMultiPhase2(Nothing, True)

    End Sub

#End Region

#Region "subDisplayData_NowSubTab"

    ''' <summary>
    ''' Converts the snapshot array into text for the power system now sub tab, one If block per
    ''' box. In each block the False branch reads fixed array indices and the True branch writes the
    ''' box's Name. Several boxes pick their index or formatting from
    ''' InvertermInverterMemoryMapVersionNumber, InverterConfigurationSettingsVersionNumber,
    ''' RAndDModeEnabled, the ActualKacoModel values and NetworkPowerMeterExists. Those values must
    ''' already be current when this runs.
    ''' </summary>
    Public Sub subDisplayData_NowSubTab(ByVal ValueArray() As UShort, ByVal DisplayControlNameForDebug As Boolean)
        'This sub will normally populate the associated text boxes with their data
        'In the DEBUG mode it will populate a text box with it's name instead of the data.
        '   This has the advantage of positively identifying where the data is found and therefore (in theory) any faults.
        '   NOTE: IF USING THIS PROCEDURE IN THIS MODE THE DATA PARAMETER LENGTHS SHOULD BE OBSERVED IN CASE A TEXST BOX IS TOO SMALL.

        Dim DCCurrentTimeContant As Single = 2
        Dim DCTotalInverterPower As Decimal
        Dim KacoTotalAvailablePower As Decimal
        ' Always holds a whole-percent figure by the time it is used. The R&D branch divides its
        ' raw deci-percent value by 10, while the other branch uses its register as-is.
        Dim KacoTargetPercentage As Single
        Dim KacoModelsPresent As Boolean
        ' Raw deci-percent register value, kept as UShort so it can go straight to the unitless
        ' deci-number formatter.
        Dim KacoActualPercentage As UShort

        ' The time constant only matters for the load-power branch used with configuration
        ' settings version 24 or lower and memory map version 19 or lower. Newer versions show the
        ' raw value whatever this flag says.
        If InstantFilterUpdate_DV_Now Then DCCurrentTimeContant = 0 'This sets the time constant to zero so that the filter is effectivly bypassed

        ' All controls below belong to fclsMain. InverterIsInSync is also written on fclsMain
        ' partway through, and later blocks read it back.
        With fclsMain     'The POWER SYSTEM NOW sub tab

            ' Inverter AC power is a 32-bit value spread over entries 0 and 1, converted with the
            ' R&D sign convention and the common AC volt and current scale factors.
            If DisplayControlNameForDebug = False Then
                'Just display the data as normal
                '----------------------------------------------------------
                .tbACInverterPower.Text = mDataConvert.fnConvert32bitSignedACPowerValueToStringUsingRnDSignConv(ValueArray(0), ValueArray(1), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                'Display the control name for debug purposes
                .tbACInverterPower.Text = .tbACInverterPower.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Battery voltage comes from the single entry 4 and uses the DC volts scale, not
                ' the AC scale used above.
                .tbBatteryVolts.Text = mDataConvert.fnConvertSignedDCVoltageValueToString(ValueArray(4), DispDataCommonScaleForDcVolts, True, 1)
            Else
                .tbBatteryVolts.Text = .tbBatteryVolts.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'This uses the MULTI PHASE ARRAY POINTER to access the data
                .tbACOutStatus.Text = mDataConvert.fnConvertInverterModeValueToString(ValueArray(37))

                'Check the inverter sync status so that other functions know if the inverter is online
                fclsMain.InverterIsInSync = mDataConvert.fnConvertInverterModeValuetoSynchStatus(ValueArray(37))
            Else
                .tbACOutStatus.Text = .tbACOutStatus.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbGeneratorStartReason.Text = mDataConvert.fnConvertGeneratorStartedBySlashRunningReasonValueToString(ValueArray(38))
            Else
                .tbGeneratorStartReason.Text = .tbGeneratorStartReason.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbGeneratorRunningReason.Text = mDataConvert.fnConvertGeneratorStartedBySlashRunningReasonValueToString(ValueArray(39))
            Else
                .tbGeneratorRunningReason.Text = .tbGeneratorRunningReason.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbBattSocPercent.Text = mDataConvert.fnConvertUnSignedSOCPercentageValueToString(ValueArray(41), True, 1)
            Else
                .tbBattSocPercent.Text = .tbBattSocPercent.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Only one 16-bit entry (43) is used here. The battery current box below reads the
                ' full 32-bit value from entries 44 and 45, so the two boxes can differ in range
                ' and resolution.
                .tbDCCurrent.Text = mDataConvert.fnConvertSignedDCCurrentValueToString(ValueArray(43), DispDataCommonScaleForDcCurrent, True, 1) 'MSB only
            Else
                .tbDCCurrent.Text = .tbDCCurrent.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbDCBatteryCurrent.Text = mDataConvert.fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(44), ValueArray(45), DispDataCommonScaleForDcCurrent, True, 1) 'Full 32 bit current value
            Else
                .tbDCBatteryCurrent.Text = .tbDCBatteryCurrent.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' The shunt conversions also receive the shunt's name and ExpansionCardEnabled, so
                ' their text depends on configuration as well as on the register value in entries
                ' 46 to 49.
                .tbShunt1Amps.Text = mDataConvert.fnConvertSignedDCShuntCurrentValueToString(ValueArray(46), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbShunt1Amps.Text = .tbShunt1Amps.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbShunt2Amps.Text = mDataConvert.fnConvertSignedDCShuntCurrentValueToString(ValueArray(47), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcCurrent, True, 1)
            Else
                .tbShunt2Amps.Text = .tbShunt2Amps.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Shunt power takes both the DC volts and DC current scale factors, since power
                ' scales with both.
                .tbShunt1Power.Text = mDataConvert.fnConvertSignedDCShuntPowerValueToString(ValueArray(48), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .tbShunt1Power.Text = .tbShunt1Power.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbShunt2Power.Text = mDataConvert.fnConvertSignedDCShuntPowerValueToString(ValueArray(49), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .tbShunt2Power.Text = .tbShunt2Power.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Generator power moved to entry 83 in memory map version 20. Older maps keep it
                ' in entry 50, so version 19 reads 50 and version 20 reads 83.
                If InvertermInverterMemoryMapVersionNumber >= 20 Then
                    .tbACGeneratorPower.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(83), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
                Else
                    .tbACGeneratorPower.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(50), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
                End If
            Else
                .tbACGeneratorPower.Text = .tbACGeneratorPower.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' The 5-minute generator average has no version switch and always comes from entry
                ' 51.
                .tbACGeneratorPower5minAvg.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(51), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
            Else
                .tbACGeneratorPower5minAvg.Text = .tbACGeneratorPower5minAvg.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Entry 61 is read twice: here for the generator voltage, and again as the source
                ' voltage passed into the inverter voltage conversion below.
                .tbACGeneratorRmsVolts.Text = mDataConvert.fnConvertUnSignedACVoltageValueToString(ValueArray(61), DispDataCommonScaleForAcVolts, True, 0) 'LSB only
            Else
                .tbACGeneratorRmsVolts.Text = .tbACGeneratorRmsVolts.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbACGeneratorRmsAmps.Text = mDataConvert.fnConvertSignedACCurrentValueToString(ValueArray(52), DispDataCommonScaleForAcCurrent, True, 1) 'LSB only
            Else
                .tbACGeneratorRmsAmps.Text = .tbACGeneratorRmsAmps.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Frequencies arrive in centihertz, so an entry of 5000 stands for 50 Hz. The same
                ' conversion serves the inverter frequency from entry 58.
                .tbInputACHz.Text = mDataConvert.fnConvertSignedACFrequencyValueInCentiHzToString(ValueArray(53), True, 1) 'LSB only
            Else
                .tbInputACHz.Text = .tbInputACHz.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Maximum available input power is a 32-bit value built from entries 54 and 55.
                .tbMaxAvailableInputkW.Text = mDataConvert.fnConvert32bitSignedACPowerValueToString(ValueArray(54), ValueArray(55), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
            Else
                .tbMaxAvailableInputkW.Text = .tbMaxAvailableInputkW.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' This needs the InverterIsInSync value set from entry 37 earlier in this same
                ' call. Moving this block above the AC output status block would clamp against the
                ' previous snapshot's sync state. Entry 56 holds the inverter voltage and entry 61
                ' the source voltage.
                .tbACInverterRmsVolts.Text = mDataConvert.fnConvertUnSignedACLoadVoltageValueClampedToSourceVoltageInSyncToString(ValueArray(56), ValueArray(61), fclsMain.InverterIsInSync, DispDataCommonScaleForAcVolts, True, 0) 'LSB only
            Else
                .tbACInverterRmsVolts.Text = .tbACInverterRmsVolts.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Inverter current uses the R&D sign convention, matching the inverter power at
                ' the top of this routine rather than the generator current.
                .tbACInverterRmsAmps.Text = mDataConvert.fnConvertSignedACCurrentValueToStringUsingRnDSignConvention(ValueArray(57), DispDataCommonScaleForAcCurrent, True, 1) 'LSB only
            Else
                .tbACInverterRmsAmps.Text = .tbACInverterRmsAmps.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbInvFreq.Text = mDataConvert.fnConvertSignedACFrequencyValueInCentiHzToString(ValueArray(58), True, 1) 'LSB only
            Else
                .tbInvFreq.Text = .tbInvFreq.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Three layouts for load power. Memory map version 20 or higher reads entries 34
                ' and 35. Otherwise, configuration settings version 25 or higher reads entries 59
                ' and 60 unfiltered. Anything older reads 59 and 60 through the time-constant
                ' conversion. The map check is tested first, so it wins when both versions are
                ' new.
                If InvertermInverterMemoryMapVersionNumber >= 20 Then  '#Added this correction in V6.5.05.22
                    .tbLoadAcPower.Text = mDataConvert.fnConvert32bitSignedACPowerValueToString(ValueArray(34), ValueArray(35), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                ElseIf InverterConfigurationSettingsVersionNumber >= 25 Then  '#Added this correction in V6.5.05.18
                    .tbLoadAcPower.Text = mDataConvert.fnConvert32bitSignedACPowerValueToString(ValueArray(59), ValueArray(60), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)

                Else
                    ' The box's current Text is passed back in along with the time constant, so
                    ' this conversion works against what is already displayed. Clearing the box
                    ' elsewhere affects the next value shown.
                    .tbLoadAcPower.Text = mDataConvert.fnConvert32bitSignedACPowerValueToStringWithOptionalTimeConstant(ValueArray(59), ValueArray(60), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, DCCurrentTimeContant, .tbLoadAcPower.Text)
                End If
            Else
                .tbLoadAcPower.Text = .tbLoadAcPower.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbGeneratorStatusFromLed.Text = mDataConvert.fnConvertGeneratorStatusValueToString(ValueArray(62))
            Else
                .tbGeneratorStatusFromLed.Text = .tbGeneratorStatusFromLed.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'this address ONLY has effect if the value is passed from the multi-phase array.
                'In the case of non multi phase systems, this address is always 0
                'This is to allow the user to SEE the actual phase in use during this time
                'For multi phase systems, this address changes to the currently active phase as supplied by the respective inverter
                '-if this value is 0 it indicates that no inverter thinks it has control
                If InvertermInverterMemoryMapVersionNumber <= 10 Then
                    ' Memory map version 10 or lower has no AC source status, so the box is
                    ' emptied rather than decoded from entry 40.
                    .tbAcSourceStatus.Text = ""
                Else
                    .tbAcSourceStatus.Text = mDataConvert.fnConvertAcSourceStatusValueToString(ValueArray(40)) 'use the inverter array ON FIRST AVAILABLE PHASE
                End If
            Else
                .tbAcSourceStatus.Text = .tbAcSourceStatus.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' The 5-minute and 15-minute battery load values are each 32-bit pairs: entries 63
                ' and 64, then 65 and 66.
                .tb5MinBattLoad.Text = mDataConvert.fnConvert32bitSignedDCBatteryPowerValueToStringSupressingNegValues(ValueArray(63), ValueArray(64), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .tb5MinBattLoad.Text = .tb5MinBattLoad.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tb15MinBattLoad.Text = mDataConvert.fnConvert32bitSignedDCBatteryPowerValueToStringSupressingNegValues(ValueArray(65), ValueArray(66), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2)
            Else
                .tb15MinBattLoad.Text = .tb15MinBattLoad.Name
            End If

            '------------------------------------------------------------------------------------------------------
            'SLAVE INVERTERS SECTION
            '*************************************************************************************************
            DCTotalInverterPower = 0
            If DisplayControlNameForDebug = False Then
                ' The five model values are summed and converted to UShort. KacoModelsPresent is
                ' then true whenever that sum is positive.
                Dim AccumulatedKacoModels As UShort = CType(ActualKacoModel1 + ActualKacoModel2 + ActualKacoModel3 + ActualKacoModel4 + ActualKacoModel5, UShort)
                KacoModelsPresent = CType(AccumulatedKacoModels > 0, Boolean)

                ' Selects the total slave inverter power source. Models present with map version
                ' 20 or higher reads entry 84. Otherwise, models present or settings version below
                ' 26 reads entry 67. For example, no models with settings version 25 still reads
                ' entry 67, while no models with settings version 26 shows "Inverter Offline".
                If KacoModelsPresent And InvertermInverterMemoryMapVersionNumber >= 20 Then '#added this To prevet the presence of both memory maps
                    .tbNowTotalAcPowerKaco.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(84), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                    ' The conversion is repeated with the display flag False and the resulting
                    ' string is converted to Decimal. The numeric total is therefore derived from
                    ' the same entry as the displayed text.
                    DCTotalInverterPower = CType(mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(84), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2), Decimal)

                ElseIf KacoModelsPresent Or InverterConfigurationSettingsVersionNumber < 26 Then  '#Added this correction in V6.5.05.18 and removed05.26
                    .tbNowTotalAcPowerKaco.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(67), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                    DCTotalInverterPower = CType(mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(67), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2), Decimal)

                Else
                    .tbNowTotalAcPowerKaco.Text = CStr("Inverter Offline")
                    DCTotalInverterPower = 0
                End If

            Else
                .tbNowTotalAcPowerKaco.Text = .tbNowTotalAcPowerKaco.Name
            End If

            '-----------------------------------------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Kaco 1 is only written while NetworkPowerMeterExists is False. That flag is set
                ' by subDisplayData_NowNetworkPowerSubTab, which writes "Not Present" into this
                ' same box when a meter exists. Skipping the write here keeps that text from being
                ' overwritten.
                If NetworkPowerMeterExists = False Then
                    If ActualKacoModel1 > 0 Or InverterConfigurationSettingsVersionNumber < 26 Then  '#Added this correction in V6.5.05.18 and removed05.26
                        .tbNowAcPowerKaco1.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(68), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                    Else
                        .tbNowAcPowerKaco1.Text = CStr("Inverter Offline")
                    End If
                End If
            Else
                .tbNowAcPowerKaco1.Text = .tbNowAcPowerKaco1.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Slave inverters 2 to 5 follow the same rule, with no network meter check. Each
                ' is shown from its own entry (69 to 72) when its model value is nonzero or the
                ' settings version is below 26. Otherwise the box shows "Inverter Offline".
                If ActualKacoModel2 > 0 Or InverterConfigurationSettingsVersionNumber < 26 Then  '#Added this correction in V6.5.05.18 and removed05.26
                    .tbNowAcPowerKaco2.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(69), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                Else
                    .tbNowAcPowerKaco2.Text = CStr("Inverter Offline")
                End If
            Else
                .tbNowAcPowerKaco2.Text = .tbNowAcPowerKaco2.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                If ActualKacoModel3 > 0 Or InverterConfigurationSettingsVersionNumber < 26 Then  '#Added this correction in V6.5.05.18 and removed05.26
                    .tbNowAcPowerKaco3.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(70), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                Else
                    .tbNowAcPowerKaco3.Text = CStr("Inverter Offline")
                End If
            Else
                .tbNowAcPowerKaco3.Text = .tbNowAcPowerKaco3.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                If ActualKacoModel4 > 0 Or InverterConfigurationSettingsVersionNumber < 26 Then  '#Added this correction in V6.5.05.18 and removed05.26
                    .tbNowAcPowerKaco4.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(71), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                Else
                    .tbNowAcPowerKaco4.Text = CStr("Inverter Offline")
                End If
            Else
                .tbNowAcPowerKaco4.Text = .tbNowAcPowerKaco4.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                If ActualKacoModel5 > 0 Or InverterConfigurationSettingsVersionNumber < 26 Then  '#Added this correction in V6.5.05.18 and removed05.26
                    .tbNowAcPowerKaco5.Text = mDataConvert.fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(72), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2)
                Else
                    .tbNowAcPowerKaco5.Text = CStr("Inverter Offline")
                End If
            Else
                .tbNowAcPowerKaco5.Text = .tbNowAcPowerKaco5.Name
            End If

            '----------------------------------------------------------
            'The actual slave inverter target
            KacoTargetPercentage = 0
            If DisplayControlNameForDebug = False Then

                ' With memory map version 15 or higher and R&D mode on, the raw deci-percent entry
                ' 74 is shown. Otherwise the whole-percent entry 73 is shown. Both branches must
                ' run before the target power block, which uses KacoTargetPercentage.
                If InvertermInverterMemoryMapVersionNumber >= 15 And RAndDModeEnabled Then 'V8.9.1 'This way allows us to display the RAW inverter setting without display limits applied
                    ' Entry 74 is in tenths of a percent. A raw 455 becomes 45.5 here, and the
                    ' same 455 is formatted with one decimal place for the box.
                    KacoTargetPercentage = CSng(ValueArray(74) / 10) 'NOTE THIS IS 3277 MAX and values above this indicate export limiting
                    KacoActualPercentage = ValueArray(74)
                    .tbNowPercentKaco.Text = mDataConvert.fnConvertUnitlessDeciNumberValueToString(KacoActualPercentage, 1) + CStr(" %") 'This way allows us to see export target limiting
                Else
                    KacoTargetPercentage = CSng(ValueArray(73))  'NOTE THIS IS 3277 MAX and values above this indicate export limiting
                    ' The raw entry 73 is shown as a plain integer with " %" appended, with no
                    ' scaling or limit applied.
                    .tbNowPercentKaco.Text = CStr(CStr((ValueArray(73))) + " %") 'NOTE THIS IS 3277 MAX and values above this indicate export limiting
                End If
            Else
                .tbNowPercentKaco.Text = .tbNowPercentKaco.Name
            End If

            '--------------------------------
            KacoTotalAvailablePower = 0
            If DisplayControlNameForDebug = False Then
                ' Settings versions below 26 leave the target power box empty. Otherwise target
                ' power is percentage times ActualKacoTotalCapacity divided by 100. For example,
                ' 45.5 % of a capacity of 20 gives 9.1.
                If InverterConfigurationSettingsVersionNumber < 26 Then
                    .tbNowKacoTargetPower.Text = "" '#Added this correction in V6.5.05.18
                Else
                    KacoTotalAvailablePower = CType(KacoTargetPercentage * ActualKacoTotalCapacity / 100, Decimal)
                    .tbNowKacoTargetPower.Text = mDataConvert.fnConvertDecimalACPowerValueToStringAndRemoveSign(KacoTotalAvailablePower, True, 2, False)
                End If
            Else
                .tbNowKacoTargetPower.Text = .tbNowKacoTargetPower.Name
            End If

            '------------------------------------------------------------------------------------------------------
            'REGISTER SECTION
            '*************************************************************************************************
            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot:
                '2 = x node grid :address 40008:
                '3 = y node grid :address 40009 
                '(X + " Node", or Y + " Node" )
                If ValueArray(24) = &H0US Then
                    ' Entry 24 holds the active schedule. 0 shows "None" and &HFF (255) shows "Alt
                    ' AC Input". Any other value is shown as its number, so 3 becomes "Priority
                    ' 3".
                    .tbSysRegActiveSchedule.Text = CStr("None")
                ElseIf ValueArray(24) = &HFFUS Then
                    .tbSysRegActiveSchedule.Text = CStr("Alt AC Input")
                Else
                    .tbSysRegActiveSchedule.Text = CStr("Priority " & ValueArray(24))
                End If
            Else
                .tbSysRegActiveSchedule.Text = .tbSysRegActiveSchedule.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot x node grid recovery state address 40116
                'Offset from the supervisory snap shot y node grid recovery state address 40117
                If ValueArray(33) > 0 Then
                    ' Entry 33 is a recovery flag shared by the input limit, support limit and
                    ' export-on-demand boxes. Any nonzero value appends " Recovering" and switches
                    ' BackColor to the warning colour. The other branch must restore the normal
                    ' colour, because BackColor otherwise keeps the last colour set.
                    .tbSysRegInputPowerLimit.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(25), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False) & " Recovering"
                    .tbSysRegInputPowerLimit.BackColor = Colour_DisplayTextBackWarning
                Else
                    .tbSysRegInputPowerLimit.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(25), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
                    .tbSysRegInputPowerLimit.BackColor = Colour_DisplayTextBackNormal
                End If
            Else
                .tbSysRegInputPowerLimit.Text = .tbSysRegInputPowerLimit.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                ' Export and charge power limits come from entries 26 and 27 and have no recovery
                ' handling.
                .tbSysRegExportPowerLimit.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(26), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
            Else
                .tbSysRegExportPowerLimit.Text = .tbSysRegExportPowerLimit.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                .tbSysRegChargePowerLimit.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(27), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
            Else
                .tbSysRegChargePowerLimit.Text = .tbSysRegChargePowerLimit.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot    address 40103
                If ValueArray(33) > 0 Then
                    ' Entry 28 follows the same recovery rule as the input limit. Because both
                    ' read entry 33, the two boxes always change colour together.
                    .tbSysRegSupportPowerLimit.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(28), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False) & " Recovering"
                    .tbSysRegSupportPowerLimit.BackColor = Colour_DisplayTextBackWarning
                Else
                    .tbSysRegSupportPowerLimit.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(28), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, False)
                    .tbSysRegSupportPowerLimit.BackColor = Colour_DisplayTextBackNormal
                End If
            Else
                .tbSysRegSupportPowerLimit.Text = .tbSysRegSupportPowerLimit.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot address 40106 for X and address 40107 for Y
                'Reg 40718  '#Added this correction in V6.5.05.27
                If InvertermInverterMemoryMapVersionNumber >= 19 And ValueArray(80) > 0 Then  '#added ..>=19 here to prevent the presence of both memory maps
                    ' An external export target in entry 80 takes priority when memory map version
                    ' 19 or higher and the entry is nonzero. It is in decawatts and always uses
                    ' the normal colour, even if entry 33 reports recovery. Otherwise entry 32 is
                    ' shown with the shared recovery handling.
                    .tbSysRegExportOnDemandTarget.Text = mDataConvert.fnConvertSignedACPowerValueInDecaWattsToString(ValueArray(80), True, 2, True) & " External"
                    .tbSysRegExportOnDemandTarget.BackColor = Colour_DisplayTextBackNormal

                Else
                    'BOTH ON AND ZERO ENTRIES ARE POSSIBLE HERE 
                    If ValueArray(33) > 0 Then
                        ' Reached both when the map version is below 19 and when entry 80 is zero,
                        ' so this fallback can show either on or zero targets.
                        .tbSysRegExportOnDemandTarget.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(32), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, True) & " Recovering"
                        .tbSysRegExportOnDemandTarget.BackColor = Colour_DisplayTextBackWarning
                    Else
                        .tbSysRegExportOnDemandTarget.Text = mDataConvert.fnConvertSignedACPowerValueToString(ValueArray(32), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, True)
                        .tbSysRegExportOnDemandTarget.BackColor = Colour_DisplayTextBackNormal
                    End If
                End If

            Else
                .tbSysRegExportOnDemandTarget.Text = .tbSysRegExportOnDemandTarget.Name
            End If

            '----------------------------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot: address 40023
                Select Case ValueArray(29)
                    ' Entry 29 is decoded in place. Values 0 to 4 map to the five charger modes
                    ' listed, and any other value, such as 5, shows "??".
                    Case 0
                        .tbSysRegChargerStatus.Text = "Normal charge"
                    Case 1
                        .tbSysRegChargerStatus.Text = "Override charge"
                    Case 2
                        .tbSysRegChargerStatus.Text = "Charger Off"
                    Case 3
                        .tbSysRegChargerStatus.Text = "Renewable charge"
                    Case 4
                        .tbSysRegChargerStatus.Text = "Restricted charge"
                    Case Else
                        .tbSysRegChargerStatus.Text = "??"
                End Select
            Else
                .tbSysRegChargerStatus.Text = .tbSysRegChargerStatus.Name
            End If

            '---------------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot: address 40024
                If ValueArray(30) = 0 Then
                    ' Only 0 reads as active. Any nonzero value in entry 30, not just 2, shows
                    ' "Inverter shut down". Entry 31 below follows the same zero versus nonzero
                    ' rule.
                    .tbSysRegInverterLockoutStatus.Text = "Inverter active"
                Else '= 2
                    .tbSysRegInverterLockoutStatus.Text = "Inverter shut down"
                End If
            Else
                .tbSysRegInverterLockoutStatus.Text = .tbSysRegInverterLockoutStatus.Name
            End If

            '----------------------------------------
            If DisplayControlNameForDebug = False Then
                'Offset from the supervisory snap shot:  address 40025
                If ValueArray(31) = 0 Then
                    'AC grid present and allowed
                    .tbSysRegSourceDisconnectStatus.Text = "Grid allowed"
                Else '= 2
                    'AC grid disconnected for safety - grid UV state
                    .tbSysRegSourceDisconnectStatus.Text = "Grid disconnected"
                End If
            Else
                .tbSysRegSourceDisconnectStatus.Text = .tbSysRegSourceDisconnectStatus.Name
            End If

            '----------------------------------------
            If DisplayControlNameForDebug = False Then
                ' This charger status comes from entry 36 through mDataConvert, separately from
                ' the mode decoded from entry 29 above.
                .tbChargeStatusNow.Text = mDataConvert.fnConvertChargerStatusValueToString(ValueArray(36))    'This is the current status of  the CHARGER STATUS REGISTER
            Else
                .tbChargeStatusNow.Text = .tbChargeStatusNow.Name
            End If

        End With

    End Sub

#End Region

#Region "subDisplayData_NowNetworkPowerSubTab"

    ''' <summary>
    ''' Sets NetworkPowerMeterExists from entry 0 and, when a meter is present, shows the summed
    ''' power of three 32-bit pairs in kW. The flag is module-level and read by
    ''' subDisplayData_NowSubTab, so the call order between the two routines decides which snapshot
    ''' governs the Kaco 1 box.
    ''' </summary>
    Public Sub subDisplayData_NowNetworkPowerSubTab(ByVal ValueArray() As UShort, ByVal DisplayControlNameForDebug As Boolean)
        'This sub will normally populate the associated text boxes with their data
        'In the DEBUG mode it will populate a test box with it's name instead of the data.
        '   This has the advantage of positively identifying where the data is found and therefore (in theory) any faults.
        '   NOTE: IF USING THIS PROCEDURE IN THIS MODE THE DATA PARAMETER LENGTHS SHOULD BE OBSERVED IN CASE A TEXST BOX IS TOO SMALL.

        Dim TotalInverterPower As Decimal

        With fclsMain     'The Network Power (V7.1.3.1)

            If DisplayControlNameForDebug = False Then
                ' Any nonzero entry 0 marks the meter as present. In debug mode the flag is left
                ' untouched.
                NetworkPowerMeterExists = CType(ValueArray(0) > 0, Boolean) 'V8.5.6

                ' Reset before summing so each call starts from zero rather than adding to a
                ' previous total.
                TotalInverterPower = 0
                If NetworkPowerMeterExists Then
                    ' Entry pairs 2 and 3, 5 and 6, and 8 and 9 are each converted with the
                    ' display flag False and parsed as Decimal. Entries 1, 4 and 7 are not read.
                    TotalInverterPower += CType(mDataConvert.fnConvert32bitSignedACPowerValueToString(ValueArray(2), ValueArray(3), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2), Decimal)
                    TotalInverterPower += CType(mDataConvert.fnConvert32bitSignedACPowerValueToString(ValueArray(5), ValueArray(6), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2), Decimal)
                    TotalInverterPower += CType(mDataConvert.fnConvert32bitSignedACPowerValueToString(ValueArray(8), ValueArray(9), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2), Decimal)
                    ' The total is formatted with Decimal.ToString plus " kW", not through
                    ' mDataConvert, so its decimal places follow whatever the three parsed values
                    ' carry.
                    .tbNetworkPowerMeter.Text = TotalInverterPower.ToString & " kW"

                    ' Claims the Kaco 1 box while a meter exists. The now routine skips that box
                    ' under the same flag, so this text stays until the flag clears.
                    .tbNowAcPowerKaco1.Text = CStr("Not Present")

                Else
                    ' When no meter is present only this box is written. The Kaco 1 box is left
                    ' for the now routine to fill on its next call.
                    .tbNetworkPowerMeter.Text = CStr("Not Present")
                End If
            Else
                .tbNetworkPowerMeter.Text = .tbNetworkPowerMeter.Name
            End If

        End With

    End Sub

#End Region

#End Region

#End Region

End Module
