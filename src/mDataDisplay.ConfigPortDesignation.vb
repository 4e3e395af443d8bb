' Builds the Port Designation subtab by finding, for each software function, the physical port it
' is assigned to, and writing the collected function names into one textbox per port. The display
' routine reads each function's combo box on fclsMain and takes its name from the IO tab heading,
' or uses a fixed name for the schedules. It then passes the name and the numeric port code to one
' of three routing subs: digital output, digital input or analog input. Each router picks a
' module-level string for that port by code and adds the name through
' AddFunctionToInputOutputDisplayString. After the textboxes are filled, the display routine
' empties every one of these strings, so the next call starts from empty and names are not
' repeated.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Friend Module mDataDisplay

    '-----------------------------------------------------------------------
    Public Sub subDisplayData_PortDesignationSubTabFromSPLINKConfig()
        '-----------------------------------------------------------------------
        'It displays all the SP_LINK Port Designation data on the "Port Designation" subtab.


        Dim l_SoftwareFunctionalityName_String As String


        'AddSoftwareOuputFunctionality
        With fclsMain                               'fclsMain
            '---------------------------------------
            ' Grab Output Names from IO.
            '---------------------------------------


            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbGeneratorRunOutput)
            ' Digital outputs come first. Each pair reads the function's heading text and then
            ' routes it by the combo box's numeric code. The order of these pairs sets the order
            ' of names within a port's string. For example, if generator run and generator start
            ' are both set to code 4, both names go to the Relay 1 string, generator run first.
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorRunOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbGeneratorStartOutput)
            ' fnGetComboBoxValue's result is passed to a UShort parameter. With Option Strict Off,
            ' if it returns a wider type the conversion is done implicitly at run time instead of
            ' being rejected at compile time.
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorStartOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbInitialOutput)
            ' l_SoftwareFunctionalityName_String holds only one name at a time and is overwritten
            ' before each routing call. Moving a getter away from its router would send the wrong
            ' name to a port.
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbInitialOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbBulkOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbBulkOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAbsorbOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAbsorbOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbFloatOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbFloatOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbEqualiseOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbEqualiseOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbTimedAssertOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbTimedAssertOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbBatteryVoltageOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbBatteryVoltageOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbSoCOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSoCOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbDigitalControlOutput)
            ' The displayed name is whatever GetTextOfOutputHeadingLabel returns for this combo
            ' box on tabIO. The Port Designation text therefore follows the IO tab and is not held
            ' in this module.
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbDigitalControlOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAnalogControlOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAnalogControlOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAlarmOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAlarmOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAcLoadKwhCtrlOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAcLoadKwhCtrlOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAcLoadKwCtrlOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAcLoadKwCtrlOutput))

            'AddSoftwareInputFunctionality
            '-----------------------------------------------
            ' Grab Input Names from IO.
            '-----------------------------------------------

            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbInitialInput)
            ' Input functions use getTextOfInputHeadingLabel and the input router. There, codes 1
            ' to 4 mean opto inputs 1 to 4. In the output router, 1 to 3 are opto outputs and 4 to
            ' 7 are relays.
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbInitialInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbBulkInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbBulkInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbAbsorbInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAbsorbInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbFloatReturnInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbFloatReturnInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbEqualiseInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbEqualiseInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbGeneratorFaultInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorFaultInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbGeneratorLowFuelInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorLowFuelInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbGeneratorNoFuelInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorNoFuelInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbGeneratorAvailableInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorAvailableInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbDigitalControlInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbDigitalControlInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbAcInputPowerLevelInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAcInputPowerLevelInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbAnalogControlInput)
            ' The analog control input is the only function sent to the analog router, whose codes
            ' 1 and 2 mean analog inputs 1 and 2. Sent to the digital input router instead, the
            ' same code would land on an opto input string.
            AddSoftwareAnalogInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAnalogControlInput))


            ' From here inputs and outputs are interleaved. Each combo box must be paired with the
            ' getter and router of its own direction, because the same code means a different port
            ' in each router: code 4 is Relay 1 for an output but opto input 4 for an input.
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbHighBatteryAlert)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbHighBatteryAlert))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbRemoteAcInputContactor)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbRemoteAcInputContactor))
            ' An input function between outputs: a code of 4 here goes to the opto input 4 string,
            ' not to Relay 1.
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbLowBattShdwnOverrride)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbLowBattShdwnOverrride))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbGeneratorRemoteStart)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGeneratorRemoteStart))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbChargerLockoutInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbChargerLockoutInput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAcSourceInToleranceOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAcSourceInToleranceOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbZeroPercentAcCoupledOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbZeroPercentAcCoupledOutput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbExternalRegulatorBypass)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbExternalRegulatorBypass))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbExternalRegulatorControl)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbExternalRegulatorControl))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbBackupSelectOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbBackupSelectOutput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbAllowExportInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAllowExportInput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbGridAvailableInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbGridAvailableInput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAcCoupledInverterControl)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAcCoupledInverterControl))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbPowerOverrideInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbPowerOverrideInput))
            l_SoftwareFunctionalityName_String = .GetTextOfOutputHeadingLabel(.tabIO, .cbAcCoupledAlarmOutput)
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbAcCoupledAlarmOutput))
            l_SoftwareFunctionalityName_String = .getTextOfInputHeadingLabel(.tabIO, .cbInverterLockoutInput)
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbInverterLockoutInput))

            'Note - "(Out)" & "(In)" are used in both the digital I/O and the "Global Configuration" string.
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 1 (Out)"
            ' The schedule functions have fixed names instead of heading labels; only the port
            ' code is read from each schedule combo box.
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule1DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 2 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule2DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 3 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule3DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 4 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule4DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 5 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule5DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 6 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule6DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 7 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule7DigitalOutput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 8 (Out)"
            AddSoftwareOuputFunctionalityToOutputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule8DigitalOutput))

            ' Schedule inputs go through the digital input router, so a schedule input set to code
            ' 5 is accepted without a message and its name appears on no port.
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 1 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule1DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 2 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule2DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 3 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule3DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 4 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule4DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 5 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule5DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 6 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule6DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 7 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule7DigitalInput))
            l_SoftwareFunctionalityName_String = "Hybrid Schedule 8 (In)"
            AddSoftwareInputFunctionalityToInputStringForConfigTab(l_SoftwareFunctionalityName_String, fnGetComboBoxValue(.cbSystemSchedule8DigitalInput))


            '---------------------------------------
            ' put the strings into the textboxes
            '---------------------------------------


            .tbRelay1OutputConfDiag.Text = ConfDiagRelay1OutputString
            ' Each port string is copied whole into its textbox, replacing earlier text rather
            ' than adding to it. This works because the strings are emptied at the end of each
            ' call.
            .tbRelay2OutputConfDiag.Text = ConfDiagRelay2OutputString
            .tbRelay3OutputConfDiag.Text = ConfDiagRelay3OutputString
            .tbRelay4OutputConfDiag.Text = ConfDiagRelay4OutputString

            .tbOpto1OutputConfDiag.Text = ConfDiagOpto1OutputString
            .tbOpto2OutputConfDiag.Text = ConfDiagOpto2OutputString
            .tbOpto3OutputConfDiag.Text = ConfDiagOpto3OutputString

            .tbOpto1InputConfDiag.Text = ConfDiagOpto1InputString
            .tbOpto2InputConfDiag.Text = ConfDiagOpto2InputString
            .tbOpto3InputConfDiag.Text = ConfDiagOpto3InputString
            .tbOpto4InputConfDiag.Text = ConfDiagOpto4InputString

            ' The analog strings were built with a comma and space between names, while every
            ' digital port string uses a comma and line break.
            .tbAnalog1InputConfDiag.Text = ConfDiagAnalog1InputString
            .tbAnalog2InputConfDiag.Text = ConfDiagAnalog2InputString

            ' The shunt boxes are filled straight from the shunt name combo boxes, not from the
            ' routers. The text None is shown as an empty box; any other text is copied as it is.
            If (.cbShunt1Name.Text = "None") Then .tbShunt1ConfDiag.Text = "" Else .tbShunt1ConfDiag.Text = .cbShunt1Name.Text

            If (.cbShunt2Name.Text = "None") Then .tbShunt2ConfDiag.Text = "" Else .tbShunt2ConfDiag.Text = .cbShunt2Name.Text
            '-------------------------------------------------

            ConfDiagNoOutputAssignedString = ""
            ' Clearing after display is what stops repeated calls from piling up. Without it, a
            ' second call would add every name again to strings that still hold the first call's
            ' names. ConfDiagNoOutputAssignedString is cleared as well, though no textbox here
            ' shows it.
            ConfDiagRelay1OutputString = ""
            ConfDiagRelay2OutputString = ""
            ConfDiagRelay3OutputString = ""
            ConfDiagRelay4OutputString = ""
            ConfDiagOpto1OutputString = ""
            ConfDiagOpto2OutputString = ""
            ConfDiagOpto3OutputString = ""

            ' Input and analog strings are cleared the same way. A new port string added to a
            ' router needs a matching textbox assignment above and a reset here.
            ConfDiagOpto1InputString = ""
            ConfDiagOpto2InputString = ""
            ConfDiagOpto3InputString = ""
            ConfDiagOpto4InputString = ""
            ConfDiagAnalog1InputString = ""
            ConfDiagAnalog2InputString = ""


        End With                                                    'fclsMain

    End Sub
    '-----------------------------------------------------------------------
    Public Sub AddSoftwareOuputFunctionalityToOutputStringForConfigTab(ByVal NameOfOutputFunctionality As String, ByVal NumericCodeOfAssignedOutput As UShort)

        '-----------------------------------------------------------------------

        '--------------------------------------------------------------------------------------------
        ' This pile of code creates strings that written to the HANDY Output/Input table on IO tab,
        'AND or the Port Designation Subtab, utilized in MAIN and MANUAL CONFIG
        ' The subtab does not care because output is just a string.
        Dim ContinuationCharacter As String

        ' Separator passed with every digital output name: a comma followed by a carriage return
        ' and line feed.
        ContinuationCharacter = "," & vbCrLf

        ' Maps the port code to that port's string. 0 goes to the shared unassigned string, 1 to 3
        ' to opto outputs 1 to 3, and 4 to 7 to relays 1 to 4. For instance, code 6 sends the name
        ' to the Relay 3 string, which is shown in tbRelay3OutputConfDiag.
        Select Case NumericCodeOfAssignedOutput
                '--------------------------------------------------------------------------------------------
                ' Add the software function Name to the assigned Outputs string
            Case 0
                ' Unassigned output names go into the same string as unassigned digital and analog
                ' inputs, so that string mixes all three kinds.
                AddFunctionToInputOutputDisplayString(ConfDiagNoOutputAssignedString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 1
                AddFunctionToInputOutputDisplayString(ConfDiagOpto1OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 2
                AddFunctionToInputOutputDisplayString(ConfDiagOpto2OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 3
                AddFunctionToInputOutputDisplayString(ConfDiagOpto3OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 4
                ' Relays start at code 4, so relay number is code minus 3: code 4 is Relay 1 and
                ' code 7 is Relay 4.
                AddFunctionToInputOutputDisplayString(ConfDiagRelay1OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 5
                AddFunctionToInputOutputDisplayString(ConfDiagRelay2OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 6
                AddFunctionToInputOutputDisplayString(ConfDiagRelay3OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case 7
                AddFunctionToInputOutputDisplayString(ConfDiagRelay4OutputString, NameOfOutputFunctionality, ContinuationCharacter)
            Case Else
                ' Codes above 7 end here and the name is shown on no port. The message box appears
                ' only when RAndDModeEnabled is true; otherwise the call returns with no sign. The
                ' UShort parameter rules out negative codes.
                If RAndDModeEnabled Then MsgBox("Unknown Code, in method named: AddSoftwareOuputFunctionalityToOutputString")
        End Select

    End Sub
    '-----------------------------------------------------------------------
    Public Sub AddSoftwareInputFunctionalityToInputStringForConfigTab(ByVal NameOfInputFunctionality As String, ByVal NumericCodeOfAssignedInput As UShort)
        '--------------------------------------------------------------------------------

        '--------------------------------------------------------------------------------------------
        ' This pile of code creates strings that written to the HANDY Output/Input table on IO tab,
        'AND or the Port Designation Subtab, utilized in MAIN and MANUAL CONFIG
        ' The subtab does not care because output is just a string.
        Dim ContinuationCharacter As String

        ContinuationCharacter = "," & vbCrLf

        ' Input codes are numbered on their own. 0 is the shared unassigned string and 1 to 4 are
        ' opto inputs 1 to 4, so code 4 here means opto input 4, not a relay.
        Select Case NumericCodeOfAssignedInput
                '--------------------------------------------------------------------------------------------
                ' Add the software function Name to the assigned Inputs string
            Case 0
                AddFunctionToInputOutputDisplayString(ConfDiagNoOutputAssignedString, NameOfInputFunctionality, ContinuationCharacter)
            Case 1
                AddFunctionToInputOutputDisplayString(ConfDiagOpto1InputString, NameOfInputFunctionality, ContinuationCharacter)
            Case 2
                AddFunctionToInputOutputDisplayString(ConfDiagOpto2InputString, NameOfInputFunctionality, ContinuationCharacter)
            Case 3
                AddFunctionToInputOutputDisplayString(ConfDiagOpto3InputString, NameOfInputFunctionality, ContinuationCharacter)
            Case 4
                AddFunctionToInputOutputDisplayString(ConfDiagOpto4InputString, NameOfInputFunctionality, ContinuationCharacter)
            ' Code 5 is accepted but does nothing. A function set to it is neither shown on a port
            ' nor added to the unassigned string, and no message appears even in R&D mode.
            Case 5
                'Currently there is no such input
            Case Else
                ' Codes of 6 and above end here and are dropped, with a message only in R&D mode.
                If RAndDModeEnabled Then MsgBox("Unknown Code, in method named: AddSoftwareInputFunctionalityToInputString")
        End Select

    End Sub
    ''' <summary>
    ''' Routes an analog input function by code: 0 to the shared unassigned string, 1 and 2 to
    ''' analog inputs 1 and 2. Unlike the digital routers, it passes a comma and space as the
    ''' separator directly rather than a comma and line break held in a variable.
    ''' </summary>
    Public Sub AddSoftwareAnalogInputFunctionalityToInputStringForConfigTab(ByVal NameOfInputFunctionality As String, ByVal NumericCodeOfAssignedInput As UShort)
        Select Case NumericCodeOfAssignedInput
            ' Add the software function Name to the assigned Inputs string
            Case 0
                ' An unassigned analog function joins the same unassigned string as digital names,
                ' but with the shorter comma-and-space separator.
                AddFunctionToInputOutputDisplayString(ConfDiagNoOutputAssignedString, NameOfInputFunctionality, ", ")
            Case 1
                AddFunctionToInputOutputDisplayString(ConfDiagAnalog1InputString, NameOfInputFunctionality, ", ")
            Case 2
                AddFunctionToInputOutputDisplayString(ConfDiagAnalog2InputString, NameOfInputFunctionality, ", ")
            Case Else
                ' Codes above 2 end here and the name is dropped, with a message only when
                ' RAndDModeEnabled is true.
                If RAndDModeEnabled Then MsgBox("Unknown Code, in method named: AddSoftwareAnalogInputFunctionalityToInputString")
        End Select

    End Sub
End Module
