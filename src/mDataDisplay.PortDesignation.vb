' Fills the main form's text boxes from arrays of 16-bit values read from the inverter, taking
' each value from a fixed index and formatting it through mDataConvert. When the debug flag is
' set, the routines write each control's own name instead, so the screen shows which control is
' which. The port designation routines pass each function's label and its assigned port code to
' one of three mapping routines. Those routines add the label to module-level strings, one per
' physical port, through AddFunctionToInputOutputDisplayString.
' subDisplayData_PortDesignationSubTab writes those strings to the form and then clears them, so
' entries added by SubTab2 and SubTab3 only appear the next time it runs.
' subDisplayServiceSettings may also queue a write request, and subDisplayServiceRequiredValues
' builds the alert text and sets ServiceIsRequired.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports System.Collections.Generic

Partial Module mDataDisplay

    ''' <summary>
    ''' Reads AC source status from index 3, inverter mode from index 0 and the two signed
    ''' frequencies from indices 16 and 21. The on-screen order differs from the array order.
    ''' </summary>
    Public Sub subDisplayDataMultiPhase2(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)
        With fclsMain

            If displaycontrolnamefordebug = False Then
                .tbMultiACSourceStatus.Text = mDataConvert.fnConvertAcSourceStatusValueToString(ValueArray(3))
            Else
                .tbMultiACSourceStatus.Text = .tbMultiACSourceStatus.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbMultiAcOutStatus.Text = mDataConvert.fnConvertInverterModeValueToString(ValueArray(0))
                ' The sync flag comes from the same mode word as the status text. In debug mode it
                ' is not touched, so it keeps its last value.
                .InverterIsInSync = mDataConvert.fnConvertInverterModeValuetoSynchStatus(ValueArray(0))
            Else
                .tbMultiAcOutStatus.Text = .tbMultiAcOutStatus.Name
            End If


            If displaycontrolnamefordebug = False Then
                .tbMultiInputAcHz.Text = mDataConvert.fnConvertSignedACFrequencyValueInCentiHzToString(ValueArray(16), True, 1)
            Else
                .tbMultiInputAcHz.Text = .tbMultiInputAcHz.Name
            End If

            If displaycontrolnamefordebug = False Then
                .tbMultiInvFreq.Text = mDataConvert.fnConvertSignedACFrequencyValueInCentiHzToString(ValueArray(21), True, 1)
            Else
                .tbMultiInvFreq.Text = .tbMultiInvFreq.Name
            End If

        End With
    End Sub

    ''' <summary>
    ''' Uses indices 0, 4, 5, 9, 10, 11, 13 and 14, with some fields gated on the configuration or
    ''' service settings version number. Fields the connected version does not support get a single
    ''' space, which overwrites any text left from an earlier read. After the form is updated, index
    ''' 1 can trigger a queued write.
    ''' </summary>
    Public Sub subDisplayServiceSettings(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)
        With fclsMain


            If displaycontrolnamefordebug = False Then
                ' Fan type is shown as the raw number, with no conversion.
                .tbCurrentFanType.Text = ValueArray(0).ToString
            Else
                .tbCurrentFanType.Text = .tbCurrentFanType.Name
            End If


            If displaycontrolnamefordebug = False Then
                ' Only written when the site structure is 0. Otherwise the text box keeps whatever
                ' it showed before.
                If mMultiPhase.CurrentMultiPhaseSiteStructure = 0 Then        'Only display for single Inverter systems
                    .tbPresentACInputDisconnection.Text = ReturnEnabledSlashDisabledDisplayString(ValueArray(4))
                Else
                    ' do nothing
                End If
            Else
                .tbPresentACInputDisconnection.Text = .tbPresentACInputDisconnection.Name
            End If


            If displaycontrolnamefordebug = False Then
                .tbPresentExpansionCardEnabled.Text = ReturnEnabledSlashDisabledDisplayString(ValueArray(5))
            Else
                .tbPresentExpansionCardEnabled.Text = .tbPresentExpansionCardEnabled.Name
            End If


            If displaycontrolnamefordebug = False Then
                ' Index 9 is used only when the configuration settings version is 24 or higher.
                If InverterConfigurationSettingsVersionNumber >= 24 Then
                    .tbSynchOverloadShutdownCountTrips.Text = ReturnSynchOverloadShutdownCountTripDisplayString(ValueArray(9))
                Else
                    .tbSynchOverloadShutdownCountTrips.Text = " "
                End If
            Else
                .tbSynchOverloadShutdownCountTrips.Text = .tbSynchOverloadShutdownCountTrips.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Indices 10 and 11 are used only when the service settings version is 6 or
                ' higher.
                If InverterServiceSettingsVersionNumber >= 6 Then

                    .tbEmulatedInductancePercent.Text = mDataConvert.fnConvertUnitlessDeciNumberValueToString(ValueArray(10), 2)
                    ' The percent sign is appended here rather than by the converter.
                    .tbActiveAntiIslandingSensitivityPercent.Text = mDataConvert.fnConvertUnitlessNumberValueToString(ValueArray(11), 0) & " %"

                Else
                    .tbEmulatedInductancePercent.Text = " "
                    .tbActiveAntiIslandingSensitivityPercent.Text = " "
                End If
            Else
                .tbEmulatedInductancePercent.Text = .tbEmulatedInductancePercent.Name
                .tbActiveAntiIslandingSensitivityPercent.Text = .tbActiveAntiIslandingSensitivityPercent.Name
                .tbExportLimit.Text = .tbExportLimit.Name
            End If

            If displaycontrolnamefordebug = False Then
                ' Indices 13 and 14 need service settings version 7 or higher.
                If InverterServiceSettingsVersionNumber >= 7 Then
                    .tbAllowPowerOverride.Text = ReturnEnabledSlashDisabledDisplayString(ValueArray(13))
                    .tbIndependentGridDisconnect.Text = ReturnEnabledSlashDisabledDisplayString(ValueArray(14))
                Else
                    .tbAllowPowerOverride.Text = " "
                    .tbIndependentGridDisconnect.Text = " "
                End If
            Else
                .tbAllowPowerOverride.Text = .tbAllowPowerOverride.Name
                .tbIndependentGridDisconnect.Text = .tbIndependentGridDisconnect.Name
            End If
        End With

        ' if everything is background then see if we need to get the soc values before reset.
        If displaycontrolnamefordebug = False And ConnectionStatus = enConnectionStatus.Connected Then
            ' Index 1 holds the reset-SoC status word. This block runs only in normal mode while
            ' connected.
            Dim ResetSocStatus As UShort = ValueArray(1)
            ' Queues the request when the status is not &H55 and no SoC-before-reset text is
            ' stored yet. This repeats on every call until the device reports &H55 or
            ' SocValueBeforeResetAsString is filled in.
            If ResetSocStatus <> &H55 And SocValueBeforeResetAsString = "" Then
                Dim Request As New clsMessage
                ' Builds a write of the single value &H55 to address 49666, tagged with the
                ' service-tab write source, and appends it to TXBuffer.
                Request.SetWithCreatedWriteRequest(49666UI, New UShort() {&H55US}, enFrom.Write_write_ServiceTab_Write)
                TXBuffer.AddRequestToEnd(Request)
            Else
                ' ResetSoc must be disabled
            End If
        Else

        End If

    End Sub

    ''' <summary>
    ''' Uses indices 0, 1, 2, 66, 71 and 72. Index 2 is fan life, 66 is SoC, 71 and 72 are the two
    ''' shunt currents, and indices 0 and 1 together form a 32-bit minute count.
    ''' </summary>
    Public Sub subDisplayServiceReadings1(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)
        With fclsMain

            If displaycontrolnamefordebug = False Then
                .tbFanLifeInServiceTab.Text = mDataConvert.fnConvertUnSignedPercentageValueToString(ValueArray(2), True, 1)
                ' Each shunt conversion also receives the shunt's configured name, the expansion
                ' card flag and the common DC current scale.
                .tbIShunt1InServiceTab.Text = mDataConvert.fnConvertSignedDCShuntCurrentValueToString(ValueArray(71), Shunt1Name, ExpansionCardEnabled, mGLOBALS.DispDataCommonScaleForDcCurrent, True, 1)
                .tbIShunt2InServiceTab.Text = mDataConvert.fnConvertSignedDCShuntCurrentValueToString(ValueArray(72), Shunt2Name, ExpansionCardEnabled, mGLOBALS.DispDataCommonScaleForDcCurrent, True, 1)
                .tbBattSocPercent_inServiceTab.Text = mDataConvert.fnConvertUnSignedSOCPercentageValueToString(ValueArray(66), True, 1)
                ' Updates module state rather than a control.
                InverterRunHours = mDataConvert.fnConvert32bitTimeInMinutesValueToHoursAsSingle(ValueArray(0), ValueArray(1))  ' Sequence order reversed
                ' Runs after InverterRunHours is updated and only in normal mode. The debug branch
                ' neither changes run hours nor calls this.
                .EnableOrDisableInstallerOnlyServiceSettings()
            Else
                .tbFanLifeInServiceTab.Text = .tbFanLifeInServiceTab.Name
                .tbIShunt1InServiceTab.Text = .tbIShunt1InServiceTab.Name
                .tbIShunt2InServiceTab.Text = .tbIShunt2InServiceTab.Name
                .tbBattSocPercent_inServiceTab.Text = .tbBattSocPercent_inServiceTab.Name

            End If

        End With

    End Sub

    ''' <summary>
    ''' Each call passes a function's label, taken from the heading text of its check box on tabIO,
    ''' together with the port code stored at that function's index. The label is added to the
    ''' string of the matching port. The strings are then written to the form and cleared.
    ''' </summary>
    Public Sub subDisplayData_PortDesignationSubTab(ByVal ValueArray() As UShort)
        ' New Port Designation routine , where we look for the presence of the assigned function on any of the inputs and outputs
        ' We then generate text that lists each or every input and output that this function is assigned to.

        ' This forces more coding, but the rewards for both coder and customer are greater.

        ' There will be corresponding Addfunction routines for each of the BOOL functions

        With fclsMain

            ' Go from the top of the list to the bottom of the list.


            ' OUTPUTS

            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbGeneratorRunOutput), ValueArray(0))       'IAddOutput0_Value,Gen_Run_Signal,GeNSetCommand)   ' Output0_Value
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbGeneratorStartOutput), ValueArray(1))      ' IAddOutput1_Value,Gen_Start_Signal)
            ' Indices do not follow the list order. The list order only decides the order in which
            ' labels appear within each port's string, because labels are appended.
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbInitialOutput), ValueArray(117))
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbBulkOutput), ValueArray(118))
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAbsorbOutput), ValueArray(2))            ' IAddOutput2_Value,Absorb_stage + LimitedAbsorb_Stg
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbFloatOutput), ValueArray(3))            ' IAddOutput3_Value,Float_Stage + LimitedFloat_Stg
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbEqualiseOutput), ValueArray(103))       ' Output104_Value, Equalise_Stage ) ' No integer value 103
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbTimedAssertOutput), ValueArray(4))     ' IAddOutput4_Valu,TimedAssert_Stg)
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbBatteryVoltageOutput), ValueArray(21))   'IAddOutput21_Valu,LowDcShtdwn_Stg (value 21)
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbSoCOutput), ValueArray(24))       ' IAddOutput24_Valu,SocLowerLwstTrigger_Stg - SocLowerHghstTrigger_Stg)
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbDigitalControlOutput), ValueArray(27))
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAnalogControlOutput), ValueArray(28))   ' IAddOutput28_Valu,DcAnalogHghst_Stg - DcAnalogLwst_Stg)
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAlarmOutput), ValueArray(30))           'IAddOutput30_Valu,FullFaultAndDerate_Stg + Minor_Fault_Stg)
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAcLoadKwhCtrlOutput), ValueArray(32)) ' IAddOutput32_Valu,LodCtrlKwh_Stg)
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAcLoadKwCtrlOutput), ValueArray(34))   ' , IAddOutput34_Valu,LodCtrlKw_Stg)

            ' INPUTS

            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbInitialInput), ValueArray(119)) ' IAddInput119_Value,Initial_Stg)     Input 119
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbBulkInput), ValueArray(121)) '  , IAddInput121_Value,Bulk_Stg)
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbAbsorbInput), ValueArray(123)) ' IAddInput123_Value,Absorb_Stg )   Input 123 was input 60
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbFloatReturnInput), ValueArray(35)) ' IAddInput35_Value,FloatReturn_Stg)         Input 35
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbEqualiseInput), ValueArray(125)) ' IAddInput125_Value,equalise_Stg)      Input 125 was input 62
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbGeneratorFaultInput), ValueArray(36)) ' IAddInput36_Value,ExtGenFlt_Stg)          Input 36
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbGeneratorLowFuelInput), ValueArray(37)) ' IAddInput37_Value,GenLowFuel_Stg)    Input 37
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbGeneratorNoFuelInput), ValueArray(38)) ' IAddInput38_Value,GenNoFuel_Stg)   Input 38
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbGeneratorAvailableInput), ValueArray(39)) ' IAddInput39_Value,Gen_Available_Stg) Input39
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbDigitalControlInput), ValueArray(41)) ' IAddInput41_Value,DigitalCtrl_Stg)    Input 41
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbAcInputPowerLevelInput), ValueArray(42)) ' IAddInput42_Value,Pwr_Lvl_Change_Stg)  Input 42
            ' Analog control goes through the analog routine, so its codes 1 and 2 mean Analog1
            ' and Analog2, not Opto1 and Opto2.
            AddSoftwareAnalogInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbAnalogControlInput), ValueArray(46)) ' , IAddInput46_Value,AnalogCtrl_Stg)  Input 46


            ' These two are outputs even though they sit after the inputs. Their labels land after
            ' any input labels only within a shared string such as the no-output list.
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbHighBatteryAlert), ValueArray(66))
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbRemoteAcInputContactor), ValueArray(67))

            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbLowBattShdwnOverrride), ValueArray(72))
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbGeneratorRemoteStart), ValueArray(98))
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbChargerLockoutInput), ValueArray(160))


            ' With an older configuration version this function is added to no port string at all.
            If InverterConfigurationSettingsVersionNumber >= 27 Then
                AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAcSourceInToleranceOutput), ValueArray(165))
            End If

            If InverterConfigurationSettingsVersionNumber >= 28 Then
                AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbZeroPercentAcCoupledOutput), ValueArray(166))
            End If

#Region "Display Strings"

            ' These strings also hold labels added by SubTab2 and SubTab3 since the last clear.
            .tbNoOutputAssigned.Text = NoOutputAssignedString
            .tbRelay1Output.Text = Relay1OutputString
            .tbRelay2Output.Text = Relay2OutputString
            .tbRelay3Output.Text = Relay3OutputString
            .tbRelay4Output.Text = Relay4OutputString
            .tbOpto1Output.Text = Opto1OutputString
            .tbOpto2Output.Text = Opto2OutputString
            .tbOpto3Output.Text = Opto3OutputString

            .tbOpto1Input.Text = Opto1InputString
            .tbOpto2Input.Text = Opto2InputString
            .tbOpto3Input.Text = Opto3InputString
            .tbOpto4Input.Text = Opto4InputString

            .tbAnalog1Input.Text = Analog1InputString
            .tbAnalog2Input.Text = Analog2InputString

#End Region

        End With

        ' Clearing after display makes the next refresh start empty. Without this, a function
        ' moved to another port would still be listed on its old port, because
        ' AddFunctionToInputOutputDisplayString only ever appends.
        NoOutputAssignedString = ""
        Relay1OutputString = ""
        Relay2OutputString = ""
        Relay3OutputString = ""
        Relay4OutputString = ""
        Opto1OutputString = ""
        Opto2OutputString = ""
        Opto3OutputString = ""
        Opto1InputString = ""
        Opto2InputString = ""
        Opto3InputString = ""
        Opto4InputString = ""
        Analog1InputString = ""
        Analog2InputString = ""

    End Sub
    ''' <summary>
    ''' Only adds labels to the port strings and does not update any control. The results appear
    ''' when subDisplayData_PortDesignationSubTab next writes and clears the strings.
    ''' </summary>
    Public Sub subDisplayData_PortDesignationSubTab2(ByVal ValueArray() As UShort)
        With fclsMain

            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAcCoupledInverterControl), ValueArray(67))
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbExternalRegulatorBypass), ValueArray(0))
            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbExternalRegulatorControl), ValueArray(1))

            AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbBackupSelectOutput), ValueArray(18))
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbAllowExportInput), ValueArray(14))
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbGridAvailableInput), ValueArray(16))
            AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbPowerOverrideInput), ValueArray(71))


            ' Both functions are added only when the configuration settings version is 29 or
            ' higher.
            If InverterConfigurationSettingsVersionNumber >= 29 Then
                AddSoftwareOuputFunctionalityToOutputString(.GetTextOfOutputHeadingLabel(.tabIO, .cbAcCoupledAlarmOutput), ValueArray(87))
                AddSoftwareInputFunctionalityToInputString(.getTextOfInputHeadingLabel(.tabIO, .cbInverterLockoutInput), ValueArray(88))
            End If

        End With
    End Sub

    ''' <summary>
    ''' The eight schedules use a stride of 23 in ValueArray. Output codes sit at 17 + 23 × (n − 1),
    ''' so schedule 3 uses 17 + 46 = 63. The labels are fixed literals rather than form headings.
    ''' </summary>
    Public Sub subDisplayData_PortDesignationSubTab3(ByVal ValueArray() As UShort)

        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 1 (Out)", ValueArray(17))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 2 (Out)", ValueArray(40))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 3 (Out)", ValueArray(63))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 4 (Out)", ValueArray(86))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 5 (Out)", ValueArray(109))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 6 (Out)", ValueArray(132))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 7 (Out)", ValueArray(155))
        AddSoftwareOuputFunctionalityToOutputString("Hybrid Schedule 8 (Out)", ValueArray(178))

        ' Input codes sit two slots before each schedule's output code, at 15 + 23 × (n − 1), so
        ' schedule 8 uses 15 + 161 = 176.
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 1 (In)", ValueArray(15))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 2 (In)", ValueArray(38))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 3 (In)", ValueArray(61))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 4 (In)", ValueArray(84))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 5 (In)", ValueArray(107))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 6 (In)", ValueArray(130))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 7 (In)", ValueArray(153))
        AddSoftwareInputFunctionalityToInputString("Hybrid Schedule 8 (In)", ValueArray(176))

    End Sub


    ''' <summary>
    ''' Build date, build time and version come from indices 29 to 32 and index 0. The three version
    ''' numbers and the comms card flag come from module state, not from ValueArray.
    ''' </summary>
    Public Sub subDisplayData_RAndDOnlyDataSubTab(ByVal ValueArray() As UShort, ByVal displaycontrolnamefordebug As Boolean)
        With fclsMain

            If displaycontrolnamefordebug = False Then
                .tbBuildDate.Text = mDataConvert.fnConvertDateThatWasStoredInBCDToString(ValueArray(30), ValueArray(31), True)   '  SwVer17,17 with values 30, 31 swapped year and day.
                .tbBuildTime.Text = mDataConvert.fnConvertTimeThatWasStoredInBCDToString(ValueArray(32))
                ' The version text combines index 29 with index 0.
                .tbVersionNumberInRD.Text = mDataConvert.fnConvertSoftwareVersionAndSringInverterSupportValueToString(ValueArray(29), ValueArray(0))

                ' These are shown from values already held in the module. They change only when
                ' those module fields do, not with this array.
                .tbInverterConfigVersion.Text = InverterConfigurationSettingsVersionNumber.ToString
                .tbInverterMemoryMapVersion.Text = InvertermInverterMemoryMapVersionNumber.ToString
                .tbInverterServiceSettingsVersion.Text = InverterServiceSettingsVersionNumber.ToString

                .tbInverterCommsCardAttached.Text = InverterCommsCardAttached.ToString
            Else
                .tbBuildDate.Text = .tbBuildDate.Name
                .tbBuildTime.Text = .tbBuildTime.Name
                .tbVersionNumberInRD.Text = .tbVersionNumberInRD.Name

                .tbInverterConfigVersion.Text = .tbInverterConfigVersion.Name
                .tbInverterMemoryMapVersion.Text = .tbInverterMemoryMapVersion.Name
                .tbInverterServiceSettingsVersion.Text = .tbInverterServiceSettingsVersion.Name

                .tbInverterCommsCardAttached.Text = .tbInverterCommsCardAttached.Name
            End If

        End With
    End Sub

    ''' <summary>
    ''' Maps output codes to port strings. Code 0 goes to the no-output list, codes 1 to 3 go to
    ''' Opto1 to Opto3, and codes 4 to 7 go to Relay1 to Relay4. For example, code 5 adds the label
    ''' to Relay2OutputString.
    ''' </summary>
    Public Sub AddSoftwareOuputFunctionalityToOutputString(ByVal NameOfFunctionality As String, ByVal NumericCodeOfAssignedOutput As UShort)

        ' These are the relay Ouputs here, collected from the collected ITEM list

        Select Case NumericCodeOfAssignedOutput

            Case 0   ' All these UINT values are collected from the SW. This 0 should never be found.
                ' NoOutputAssignedString is shared with both input routines, so its text box lists
                ' unassigned inputs as well as unassigned outputs.
                AddFunctionToInputOutputDisplayString(NoOutputAssignedString, NameOfFunctionality)

            Case 1
                AddFunctionToInputOutputDisplayString(Opto1OutputString, NameOfFunctionality)

            Case 2
                AddFunctionToInputOutputDisplayString(Opto2OutputString, NameOfFunctionality)

            Case 3
                AddFunctionToInputOutputDisplayString(Opto3OutputString, NameOfFunctionality)

            Case 4
                AddFunctionToInputOutputDisplayString(Relay1OutputString, NameOfFunctionality)

            Case 5
                AddFunctionToInputOutputDisplayString(Relay2OutputString, NameOfFunctionality)

            Case 6
                AddFunctionToInputOutputDisplayString(Relay3OutputString, NameOfFunctionality)

            Case 7
                AddFunctionToInputOutputDisplayString(Relay4OutputString, NameOfFunctionality)

            Case Else
                ' Unknown codes are dropped. Only in R&D mode does a modal message box appear,
                ' which halts the refresh until it is dismissed.
                If RAndDModeEnabled Then MsgBox("Unknown Code, in method named: AddSoftwareOuputFunctionalityToOutputString")

        End Select
    End Sub
    ''' <summary>
    ''' Maps input codes 1 to 4 to Opto1 to Opto4 and code 0 to the shared no-output list.
    ''' </summary>
    Public Sub AddSoftwareInputFunctionalityToInputString(ByVal NameOfFunctionality As String, ByVal NumericCodeOfAssignedInput As UShort)

        ' These are the Inputs here

        Select Case NumericCodeOfAssignedInput

            Case 0   ' All these UINT values are collected from the SW. This 0 should never be found, since all inputs have been initialized.
                AddFunctionToInputOutputDisplayString(NoOutputAssignedString, NameOfFunctionality)

            Case 1
                AddFunctionToInputOutputDisplayString(Opto1InputString, NameOfFunctionality)

            Case 2
                AddFunctionToInputOutputDisplayString(Opto2InputString, NameOfFunctionality)

            Case 3
                AddFunctionToInputOutputDisplayString(Opto3InputString, NameOfFunctionality)

            Case 4
                AddFunctionToInputOutputDisplayString(Opto4InputString, NameOfFunctionality)

            ' Code 5 adds the label to no string and shows no message.
            Case 5
                'The analogue functions are handled separately

            Case Else
                If RAndDModeEnabled Then MsgBox("Unknown Code, in method named: AddSoftwareInputFunctionalityToInputString")

        End Select


    End Sub
    ''' <summary>
    ''' Used only for the analog control function. Code 1 maps to Analog1, code 2 to Analog2, and
    ''' code 0 to the shared no-output list.
    ''' </summary>
    Public Sub AddSoftwareAnalogInputFunctionalityToInputString(ByVal NameOfFunctionality As String, ByVal NumericCodeOfAssignedInput As UShort)

        ' These are the Analog Inputs here


        Select Case NumericCodeOfAssignedInput

            Case 0   ' All these UINT values are collected from the SW. This 0 should never be found,  since all inputs have been initialized.
                AddFunctionToInputOutputDisplayString(NoOutputAssignedString, NameOfFunctionality)

            Case 1
                AddFunctionToInputOutputDisplayString(Analog1InputString, NameOfFunctionality)

            Case 2
                AddFunctionToInputOutputDisplayString(Analog2InputString, NameOfFunctionality)


            Case Else
                ' As with the other mapping routines, an unknown code is reported only in R&D
                ' mode.
                If RAndDModeEnabled Then MsgBox("Unknown Code, in method named: AddSoftwareAnalogInputFunctionalityToInputString")

        End Select

    End Sub

    ''' <summary>
    ''' Takes the port string ByRef, so the module-level string passed in is updated directly. An
    ''' empty string simply becomes the label. Otherwise the label is appended after the separator
    ''' unless it is already present.
    ''' </summary>
    Public Sub AddFunctionToInputOutputDisplayString(ByRef InputOutputString As String, ByVal NameOfFunctionality As String, Optional ByVal Separator As String = ", ")
        ' Testing for spearator and for Namefunctionality to prevent it being added multiple times.
        If InputOutputString = "" Then
            InputOutputString = NameOfFunctionality
        Else
            ' InStr is 1-based and returns 0 when nothing is found, so 1 means the label starts
            ' the string. A label counts as present when it starts the string or follows ", ",
            ' vbCrLf or the given separator, even if the entry there is longer. Example: "Float"
            ' then "Bulk" gives "Float, Bulk", and adding "Float" again finds it at position 1 and
            ' leaves the string unchanged.
            If InStr(InputOutputString, NameOfFunctionality) = 1 Then
                ' already there at the start

            ElseIf InStr(InputOutputString, ", " & NameOfFunctionality) > 1 Then
                ' already there

            ElseIf InStr(InputOutputString, vbCrLf & NameOfFunctionality) > 1 Then
                ' already there

            ElseIf InStr(InputOutputString, Separator & NameOfFunctionality) > 1 Then
                ' already there
            Else
                ' The default separator is ", ", which is why that pattern is checked even when
                ' another separator is supplied.
                InputOutputString = InputOutputString & Separator & NameOfFunctionality
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the text from up to three status messages followed by alert descriptions. Only the
    ''' text box's Text is set, and ServiceIsRequired reflects whether any text was produced.
    ''' </summary>
    Public Sub subDisplayServiceRequiredValues(ByRef tbDispDataHere As TextBox, ByVal ValuesToDisp() As UInt16)
        ' Sized to match the input. An empty input gives a zero-length array, so the loop below
        ' does not run.
        Dim TextOfValues(ValuesToDisp.Length - 1) As String
        Dim ReturnString As String = ""
        Dim Index As Integer
        ' Requires the commissioned state to be exactly StateFalse, so an unknown state adds no
        ' message. This also needs memory map version 16 or higher.
        If ActualSP_PROIsCommissioned = TriBool.StateFalse And InvertermInverterMemoryMapVersionNumber >= 16 Then
            ReturnString = ReturnString & INVERTER_IS_UNCOMMISIONED
        End If

        ' Needs memory map version 17 or higher. The multi-phase wording is used when the
        ' structure value is above zero.
        If ActualSP_PROSisSicMismatch = True And InvertermInverterMemoryMapVersionNumber >= 17 Then
            If ActualSP_PROMultiPhaseStructure > 0 Then
                ReturnString = ReturnString & INVERTER_SIC_SIS_MISMATCH_MULTI
            Else
                ReturnString = ReturnString & INVERTER_SIC_SIS_MISMATCH
            End If
        End If

        If SeoIsActive = True Then
            ReturnString = ReturnString & INVERTER_SEO_IS_ACTIVE
        End If

        For Index = 0 To ValuesToDisp.Length - 1
            ' The first zero ends the list, and later entries are ignored even if they are
            ' non-zero. For {12, 7, 0, 9}, only 12 and 7 are converted.
            If ValuesToDisp(Index) = 0 Then
                ' do nothing and drop out of the loop, this means we have reached the last value added to the values array.
                Exit For
            Else

                TextOfValues(Index) = mDataConvert.fnConvertAlertEventValueToString(ValuesToDisp(Index))
                ' Codes that convert to an empty string are skipped, so they add no blank lines.
                If TextOfValues(Index) = "" Then

                Else
                    ' Each alert is followed by two line breaks, so alerts appear as separate
                    ' paragraphs.
                    ReturnString = ReturnString & TextOfValues(Index) & vbCrLf & vbCrLf
                End If

            End If
        Next

        ' ServiceIsRequired becomes True when any status message or alert text was added, not only
        ' when an alert code was found.
        If ReturnString = "" Then
            ServiceIsRequired = False
        Else
            ServiceIsRequired = True
        End If

        tbDispDataHere.Text = ReturnString

    End Sub

End Module
