' Sends service-setting writes to one or more devices in a multi-phase array, zeroes a shunt,
' assigns an MPPT ID, and handles the energy-reset, schedule and alarm-silence controls of the
' main form. The setting routines share one sequence. They save the current destination ID, mark
' the connection busy, show a progress form with its buttons hidden, ask for a passcode if needed,
' and then write. Afterwards they queue a passcode deactivation, set the status back to Connected,
' restore the saved destination and reopen TXBuffer. The zero-shunt routine and the alarm-silence
' handler poll in loops that call Application.DoEvents, so the UI keeps running while they wait on
' TXBuffer or on the button release.
Option Strict Off
Option Explicit On
Imports System
Imports System.Math
Imports System.Threading
Imports System.Object
Imports ZModem

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbACLoad As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The schedule tab control, whose tabs the double-click handler on the active-schedule label
    ''' selects by priority number.
    ''' </summary>
    Friend WithEvents tabcontrolSystemSchedule As System.Windows.Forms.TabControl

#Region "Declarations"

    ''' <summary>
    ''' Declares the Beep function from the kernel32 library, taking a frequency in hertz and a
    ''' duration in milliseconds; the empty body is never run because DllImport binds the call. The
    ''' alarm-silence handler uses 100 ms for a short press and 500 ms for a long one.
    ''' </summary>
    <Runtime.InteropServices.DllImport("KERNEL32.DLL")> _
    Public Shared Sub Beep(ByVal freq As Integer, ByVal dur As Integer)
    End Sub


    ''' <summary>
    ''' Detail text shown when a failed write left OneOrMoreServiceSettingWasOutOfRange set; each
    ''' setting routine passes it as NotDelayDetail.
    ''' </summary>
    Private Const SERVICE_SETTING_OUT_OF_RANGE As String = "SP PRO deemed the setting out of range." & vbCrLf & "Setting has been rejected."

#End Region

    ''' <summary>
    ''' Writes one setting to the devices chosen by ServiceSettingTarget. On a multi-phase
    ''' structure, EntireArray writes to every serial index from last to first. AllPhases and
    ''' L2_Onwards walk L4, L3, L2 and then L1, skipping phases not in use. ThisPhase, L1_Only and a
    ''' single-device structure (0) make one write in the block near the end. On structure 0 every
    ''' target falls through to that single write, so EntireArray writes once there. A failure
    ''' leaves the progress form open and suppresses the restart prompt.
    ''' </summary>
    Public Sub subSetServiceSetting(ByVal PasscodeRequired As Boolean, ByVal ServiceSettingTarget As enServiceSettingTarget, ByVal Action As String, ByVal AdddressToWriteValueTo As UInt32, ByVal ValueToWriteToInverter() As UInt16, Optional ByVal RestartRequired As Boolean = False)
        Dim NotDelayDetail As String
        Dim ActionInProgress As String
        Dim ActionSucceeded As String
        Dim ActionFailed As String
        ' Detail shown when the list boxes that hold the serials for the current phase structure
        ' are not all populated, before any write is attempted.
        Dim One_or_More_PhaseStructureSerialNumbersNotPresent As String = "One or more of the serial numbers identifying the Phase Structure is not present."
        ' Set when a write fails, so the form stays open with its Ok button showing why.
        Dim SettingFailed As Boolean = False

        ' Saves the destination in use before any redirection, so the passcode-refusal path and
        ' the final restore can return to it.
        PreviousMultiPhaseSPlinkGatewayID = CurrentMultiPhaseSplinkGatewayID

        ' The connection stays marked busy while the writes run and is set back to Connected after
        ' the passcode deactivation is queued.
        ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

        Dim ProgressReportForm As New splashShowProgress
        ' Hides the bar and all buttons so the form starts out showing only the progress and
        ' result messages.
        ProgressReportForm.pbProgressBar.Hide()
        ProgressReportForm.btnCancel.Hide()
        ProgressReportForm.btnOk.Hide()
        ProgressReportForm.tbPassword.Hide()

        ' For L1_Only on a multi-phase structure, the destination moves to ID 0 before the form
        ' appears; structure 0 has a single device and needs no redirection.
        If ServiceSettingTarget = enServiceSettingTarget.L1_Only Then
            If ActualSP_PROMultiPhaseStructure > 0 Then
                ChangeDestinationSPProByID(0, False) '<<<<<<<<<<<<<<<<<<<<<<< Send to L1
            End If
        End If
        ProgressReportForm.Show(Me)

        ' The passcode is entered on L1 (ID 0) in a multi-phase system; if it is refused, the
        ' saved destination is restored and nothing is written.
        If (PasscodeRequired = True) Then
            If (ActualSP_PROMultiPhaseStructure > 0) Then
                ChangeDestinationSPProByID(0, False)
            End If
            If (fnAskForAndVerifyPasscode(ProgressReportForm) = False) Then
                ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
                Exit Sub
            End If
        End If

        ActionInProgress = "Please wait... setting " & Action
        ActionSucceeded = "Setting " & Action & " succeeded"
        ActionFailed = "Setting " & Action & " failed"
        ' Always the out-of-range message; ReportServiceSettingFailure shows it only when the
        ' out-of-range flag is set.
        NotDelayDetail = SERVICE_SETTING_OUT_OF_RANGE

        ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionInProgress, "", 20)

        ' The passcode step may have moved the destination to L1, so ThisPhase goes back to the
        ' device that was selected on entry before its single write below.
        If (ServiceSettingTarget = enServiceSettingTarget.ThisPhase) Then
            ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
        End If

        If (ActualSP_PROMultiPhaseStructure > 0) Then

            If (ServiceSettingTarget = enServiceSettingTarget.EntireArray) Then

                ' Counts down so ID 0 is written last; with three serials the writes go to IDs 2,
                ' 1 and then 0. The first failure reports, reopens the buffer and returns, so the
                ' lower IDs are left unwritten.
                For Ctr As Integer = MultiPhaseListOfSerials.Length - 1 To 0 Step -1
                    ChangeDestinationSPProByID(CUShort(Ctr), False)
                    If (SetSingleServiceSetting(Action, AdddressToWriteValueTo, ValueToWriteToInverter) = False) Then
                        ReportServiceSettingFailure(ProgressReportForm, ActionFailed, NotDelayDetail)
                        TXBuffer.Open = True
                        Exit Sub
                    End If
                Next Ctr

            ElseIf (ServiceSettingTarget = enServiceSettingTarget.AllPhases) Or (ServiceSettingTarget = enServiceSettingTarget.L2_Onwards) Then
                ' Despite its name, this is True when each phase list the structure uses holds at
                ' least one serial. Structure 2 needs L1 and L2, structure 5 needs L1 and L4, and
                ' structure 4 needs all four. A structure value outside 0 to 5 leaves it False,
                ' which ends in the missing-serials message.
                Dim AllThreePhasesExist As Boolean = False
                Select Case ActualSP_PROMultiPhaseStructure
                    Case 0 'L1 Only
                        AllThreePhasesExist = True
                    Case 1
                        If ((ListBoxMasterL1.Items.Count > 0)) Then
                            AllThreePhasesExist = True
                        End If
                    Case 2 'L1-L2 Split Phase
                        If ((ListBoxMasterL1.Items.Count > 0) And (ListBoxMasterL2.Items.Count > 0)) Then
                            AllThreePhasesExist = True
                        End If
                    Case 3 'L1, L2 and L3
                        If ((ListBoxMasterL1.Items.Count > 0) And (ListBoxMasterL2.Items.Count > 0) And (ListBoxMasterL3.Items.Count > 0)) Then
                            AllThreePhasesExist = True
                        End If
                    Case 4
                        If ((ListBoxMasterL1.Items.Count > 0) And (ListBoxMasterL2.Items.Count > 0) And (ListBoxMasterL3.Items.Count > 0) And (ListBoxMasterL4.Items.Count > 0)) Then
                            AllThreePhasesExist = True
                        End If
                    Case 5 'L1-L4 Split phase
                        If ((ListBoxMasterL1.Items.Count > 0) And (ListBoxMasterL4.Items.Count > 0)) Then
                            AllThreePhasesExist = True
                        End If
                End Select

                If (AllThreePhasesExist = True) Then
                    Dim ReturnMsg As Boolean = False
                    Dim SettingSucceeded As Boolean = True

                    ' Each index matches one block below: 3 is L4, 2 is L3, 1 is L2 and 0 is L1,
                    ' so L1 is always handled last. A phase whose InUse flag is off jumps to Bump
                    ' and is skipped. A failed redirect or write clears SettingSucceeded and
                    ' leaves the loop, so the remaining phases, including L1, are not written.
                    For PhaseCtr As Integer = 3 To 0 Step -1
                        If (PhaseCtr = 3) Then
                            If (Not MultiPhase_L4InUse) Then GoTo Bump
                            ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionInProgress, "Setting Split phase", 20)
                            ' AndAlso means the write is only tried after the redirect to that
                            ' phase's serial succeeds. Items(9 - 9) is index 0, the first serial
                            ' listed for the phase.
                            If ((ChangeDestinationSPProBySerial(ListBoxMasterL4.Items(9 - 9).ToString) = True) AndAlso (SetSingleServiceSetting(Action, AdddressToWriteValueTo, ValueToWriteToInverter) = True)) Then
                                ReturnMsg = True
                            Else
                                ReturnMsg = False
                                SettingSucceeded = False
                                Exit For
                            End If
                        End If

                        If (PhaseCtr = 2) Then
                            If (Not MultiPhase_L3InUse) Then GoTo Bump
                            ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionInProgress, "Setting L3 phase", 20)
                            If ((ChangeDestinationSPProBySerial(ListBoxMasterL3.Items(9 - 9).ToString) = True) AndAlso (SetSingleServiceSetting(Action, AdddressToWriteValueTo, ValueToWriteToInverter) = True)) Then
                                ReturnMsg = True
                            Else
                                SettingSucceeded = False
                                Exit For
                            End If
                        End If

                        If (PhaseCtr = 1) Then
                            If (Not MultiPhase_L2InUse) Then GoTo Bump
                            ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionInProgress, "Setting L2 phase", 20)
                            If ((ChangeDestinationSPProBySerial(ListBoxMasterL2.Items(9 - 9).ToString) = True) AndAlso (SetSingleServiceSetting(Action, AdddressToWriteValueTo, ValueToWriteToInverter) = True)) Then
                                ReturnMsg = True
                            Else
                                SettingSucceeded = False
                                Exit For
                            End If
                        End If

                        If (PhaseCtr = 0) Then
                            ' L2_Onwards writes every phase in use except L1.
                            If (ServiceSettingTarget = enServiceSettingTarget.L2_Onwards) Then GoTo Bump
                            ' Here the structure is always above 0, so the L1 progress text is
                            ' shown whenever L1 is written.
                            If (ActualSP_PROMultiPhaseStructure > 0) Then
                                ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionInProgress, "Setting L1 phase", 20)
                            End If
                            ' L1 is addressed by ID 0 rather than by serial, so it needs no entry
                            ' in ListBoxMasterL1 at this point.
                            If ((ChangeDestinationSPProByID(0, False) = True) AndAlso (SetSingleServiceSetting(Action, AdddressToWriteValueTo, ValueToWriteToInverter) = True)) Then
                                ReturnMsg = True
                            Else
                                SettingSucceeded = False
                                Exit For
                            End If
                        End If

' Target of the GoTo jumps just before Next, so skipping a phase moves straight on to the next
' lower index.
Bump:
                    Next PhaseCtr
                    ' Success is reported only if no attempted phase failed. On failure,
                    ' RestartRequired is cleared so no restart prompt follows, and SettingFailed
                    ' keeps the form open.
                    If ((SettingSucceeded = True)) Then
                        ProgressReportForm.ReportConfigOrServiceSettingSuccess(ActionSucceeded, "", 1000)
                    Else
                        ReportServiceSettingFailure(ProgressReportForm, ActionFailed, NotDelayDetail)
                        RestartRequired = False
                        SettingFailed = True
                    End If
                Else
                    ' No phase has been written yet here; the buffer is reopened before returning.
                    ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, One_or_More_PhaseStructureSerialNumbersNotPresent)
                    TXBuffer.Open = True
                    Exit Sub
                End If
            ElseIf (ServiceSettingTarget = enServiceSettingTarget.L1_Only) Then
                ' Points L1_Only at ID 0 again, because the ThisPhase step above does not apply
                ' and the write happens in the single-write block below.
                ChangeDestinationSPProByID(0, False)
            End If
        End If

        ' The single-write path, for structure 0 or the ThisPhase and L1_Only targets.
        ' EntireArray, AllPhases and L2_Onwards on a multi-phase structure have already been
        ' written above and skip this block.
        If (ActualSP_PROMultiPhaseStructure = 0 Or ServiceSettingTarget = enServiceSettingTarget.ThisPhase Or ServiceSettingTarget = enServiceSettingTarget.L1_Only) Then

            Select Case SetSingleServiceSetting(Action, AdddressToWriteValueTo, ValueToWriteToInverter)
                Case True
                    ProgressReportForm.ReportConfigOrServiceSettingSuccess("Setting " & Action & " succeeded", "", 1000)
                Case False
                    ReportServiceSettingFailure(ProgressReportForm, ActionFailed, NotDelayDetail)
                    RestartRequired = False
                    SettingFailed = True
            End Select
        End If

        ' Queues a write of 0 to &HA002, tagged as a passcode deactivation, once the writes are
        ' done. In multi-phase mode the request is first aimed at ID 0 when another device is
        ' selected, matching where the passcode was entered.
        If (PasscodeRequired = True) Then
            If (ActualSP_PROMultiPhaseStructure > 0 And CurrentMultiPhaseSplinkGatewayID > 0) Then
                ChangeDestinationSPProByID(0, False)
            End If
            TXBuffer.AddWriteRequestToEnd(&HA002, New UInt16() {0}, enFrom.PasscodeDeactivation)
        End If
        ChangeConnectionStatus(enConnectionStatus.Connected)

        ' Puts back the destination saved on entry, but only when the writes left a different one
        ' selected.
        If (ActualSP_PROMultiPhaseStructure > 0 And (CurrentMultiPhaseSplinkGatewayID <> PreviousMultiPhaseSPlinkGatewayID)) Then
            ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
        End If
        ' Reopens the transmit buffer; the two early-exit paths after the writes also do this
        ' before returning.
        TXBuffer.Open = True

        ' Asked only when the caller wants a restart and no write failed. Yes restarts the device,
        ' closes the form and returns; Later falls through to the close below.
        If (RestartRequired = True) Then
            Dim ServiceSettingRequiredRestart As splashShowProgress.YesNoAnswer = ProgressReportForm.AskYesNo("Setting " & Action & " succeeded", "The SP PRO must be restarted for the setting to take effect.", "Restart Now", "Later")
            If (ServiceSettingRequiredRestart = splashShowProgress.YesNoAnswer.Yes) Then
                RestartInverterAndDisconnect()
                ProgressReportForm.Close()
                Exit Sub
            End If
        End If

        ' After a failure the form is left open; otherwise it closes here, including after Later
        ' is chosen.
        If Not SettingFailed Then ProgressReportForm.Close()
    End Sub

    ''' <summary>
    ''' Reports a failed write: out of range when the write said so, which clears the flag so a
    ''' later failure is not misreported, and otherwise a lost connection.
    ''' </summary>
    Private Sub ReportServiceSettingFailure(ByVal ProgressReportForm As splashShowProgress, ByVal ActionFailed As String, ByVal NotDelayDetail As String)
        If (OneOrMoreServiceSettingWasOutOfRange = True) Then
            ' Clearing here means the flag describes only the failure that raised it.
            OneOrMoreServiceSettingWasOutOfRange = False
            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, NotDelayDetail)
        Else 'The connection was lost most likely
            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, "The Connection has been lost")
        End If
    End Sub

    Friend Sub RestartInverterAndDisconnect()
        ' Passes True to ResetInverterNow on the firmware-update form to restart the device.
        fclsFirmwareUpdate.ResetInverterNow(True)
    End Sub

    ''' <summary>
    ''' Deactivates the passcode, puts the status and destination back and reopens the buffer once
    ''' the MPPT ID's result has been read back, whether it was assigned or not.
    ''' </summary>
    Private Sub RestoreAfterMpptIdWrite(ByVal PasscodeRequired As Boolean)
        ' Matches the closing steps of subSetServiceSetting so a single MPPT-ID write leaves the
        ' passcode, status, destination and buffer in the same state.
        If (PasscodeRequired = True) Then
            If (ActualSP_PROMultiPhaseStructure > 0 And CurrentMultiPhaseSplinkGatewayID > 0) Then
                ChangeDestinationSPProByID(0, False)
            End If
            TXBuffer.AddWriteRequestToEnd(&HA002, New UInt16() {0}, enFrom.PasscodeDeactivation)
        End If
        ChangeConnectionStatus(enConnectionStatus.Connected)
        If (ActualSP_PROMultiPhaseStructure > 0 And (CurrentMultiPhaseSplinkGatewayID <> PreviousMultiPhaseSPlinkGatewayID)) Then
            ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
        End If
        TXBuffer.Open = True
    End Sub

    ''' <summary>
    ''' Zeroes shunt 1 when AdddressToWriteValueTo is &amp;HA23B and shunt 2 when it is &amp;HA23C.
    ''' It first reads the current the shunt senses and aborts if that is outside ±1638. Otherwise
    ''' it writes 1 to the zero address and waits for the request to leave the buffer. Unlike the
    ''' setting routines, it does not change the destination or queue a passcode deactivation.
    ''' </summary>
    Public Sub subZeroShuntServiceSetting(ByVal PasscodeRequired As Boolean, ByVal ActionMessage As String, ByVal SuccessMessage As String, ByVal AdddressToWriteValueTo As UInt32, ByVal AddressToReadValueFrom As UInt32)
        ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

        Dim ProgressReportForm As New splashShowProgress
        ProgressReportForm.pbProgressBar.Hide()
        ProgressReportForm.btnCancel.Hide()
        ProgressReportForm.btnOk.Hide()
        ProgressReportForm.tbPassword.Hide()

        ProgressReportForm.Show(Me)

        If (PasscodeRequired = True) AndAlso (fnAskForAndVerifyPasscode(ProgressReportForm) = False) Then Exit Sub

        ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionMessage, "", 20)

        Dim Message_ReadSensedCurrent As New clsMessage

        Select Case AdddressToWriteValueTo
            Case &HA23B
                ' The read request carries a tag per shunt. The range check below reads
                ' ValueUsedForZeroingShunt1 for &HA23B and ValueUsedForZeroingShunt2 for &HA23C.
                Message_ReadSensedCurrent.SetWithCreatedReadRequest(AddressToReadValueFrom, 0, enFrom.Read_ServiceTab_ValueUsedForZeroingShunt1)
            Case &HA23C
                Message_ReadSensedCurrent.SetWithCreatedReadRequest(AddressToReadValueFrom, 0, enFrom.Read_ServiceTab_ValueUsedForZeroingShunt2)
            Case Else
                ' For any other address, the message appears only in R&D mode.
                If (RAndDModeEnabled = True) Then
                    Dim TempString As String = "There is a bug in the subZeroShuntServiceSetting method."
                    MsgBox(TempString)
                End If
        End Select
        TXBuffer.AddRequestToEnd(Message_ReadSensedCurrent)

        ' Waits for the read request to leave TXBuffer, checking every 100 ms and pumping UI
        ' events so the form stays responsive. The loop also ends as soon as the status is no
        ' longer busy, which the check after the loop reports as a lost connection.
        Do
            If (ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading) Then Exit Do

            If Not (TXBuffer.IsInBuffer(Message_ReadSensedCurrent.GetRequest)) Then
                Application.DoEvents()
                Exit Do
            End If

            Application.DoEvents()
            Thread.Sleep(100) 'Give processor time to execute the OS code
        Loop
        If (ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading) Then
            ProgressReportForm.ReportConfigOrServiceSettingFailure("The Connection has been lost", "")
            Exit Sub
        End If

        '***************************************************************************************
        '31. Read Current sunk by shunt 1 and shunt 2 before zeroing them.

        Select Case AdddressToWriteValueTo
            Case &HA23B
                ' The raw word is converted to a signed value before the bounds check. A reading
                ' of 1638 or -1638 passes, while 1700 or -1700 aborts and sets the status back to
                ' Connected.
                If (fnConvertUshortToShort(ValueUsedForZeroingShunt1) > 1638) Or (fnConvertUshortToShort(ValueUsedForZeroingShunt1) < -1638) Then
                    ProgressReportForm.ReportConfigOrServiceSettingFailure("Zeroing shunt aborted", "Shunt 1 is indicating that there is current flowing." & vbCrLf & "Ensure no current is flowing through shunt and that shunt sense is wired correctly.")
                    ChangeConnectionStatus(enConnectionStatus.Connected)
                    Exit Sub
                End If

            Case &HA23C
                If (fnConvertUshortToShort(ValueUsedForZeroingShunt2) > 1638) Or (fnConvertUshortToShort(ValueUsedForZeroingShunt2) < -1638) Then
                    ProgressReportForm.ReportConfigOrServiceSettingFailure("Zeroing shunt aborted", "Shunt 2 is indicating that there is current flowing." & vbCrLf & "Ensure no current is flowing through shunt and that shunt sense is wired correctly.")
                    ChangeConnectionStatus(enConnectionStatus.Connected)
                    Exit Sub
                End If
            Case Else
                If (RAndDModeEnabled = True) Then
                    Dim TempString As String = "Error: There is a bug in the subZeroShuntServiceSetting method."
                    MsgBox(TempString)
                End If
        End Select

        '32. Send command to SP PRO to zero the shunt.
        Dim Message_SetShunt As New clsMessage
        ' A write of 1 to the shunt's own address is the zero command.
        Message_SetShunt.SetWithCreatedWriteRequest(AdddressToWriteValueTo, New UInt16() {1}, enFrom.Write_write_ServiceTab_Write)
        TXBuffer.AddRequestToEnd(Message_SetShunt)
        ' Reports success and closes the form once the write request is no longer in the buffer. A
        ' status change away from busy is reported as a lost connection and ends the wait instead.
        Do
            'Is the connection terminated?
            If (ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading) Then
                ProgressReportForm.ReportConfigOrServiceSettingFailure("The Connection has been lost", "")
                Exit Do
            End If

            If Not (TXBuffer.IsInBuffer(Message_SetShunt.GetRequest)) Then
                ProgressReportForm.ReportConfigOrServiceSettingSuccess(SuccessMessage, "", 1000)
                ProgressReportForm.Close()
                Exit Do
            End If

            Application.DoEvents()
            Thread.Sleep(100) 'Give processor time to execute the OS code
        Loop
        ' Sets Connected only if the status is still busy, so a status set while waiting is not
        ' overwritten.
        If (ConnectionStatus = enConnectionStatus.Connected_BusyDownloading) Then ChangeConnectionStatus(enConnectionStatus.Connected)

    End Sub

    ''' <summary>
    ''' Writes ValueToWriteToInverter to &amp;HDF00 and, after a 500 ms wait, reads &amp;HDF00 back
    ''' to learn the outcome. 65535 means the new ID was assigned; 65534 is a failure; 1 to 10 means
    ''' an ID was already assigned. 65533, 65532 and 65531 each get their own detail text, and any
    ''' other code gets a plain failure. Unlike subSetServiceSetting, it writes to whatever
    ''' destination is selected after the passcode step and never walks the phases.
    ''' </summary>
    Public Sub subSetServiceSetting_MpptID(ByVal PasscodeRequired As Boolean, ByVal ServiceSettingTarget As enServiceSettingTarget, ByVal Action As String, ByVal ValueToWriteToInverter() As UInt16)
        Dim NotDelayDetail As String
        Dim One_and_Ten_inverter_detected As String
        Dim Multiple_Inverters_Detected As String
        Dim ActionInProgress As String
        Dim ActionSucceeded As String
        Dim ActionFailed As String

        PreviousMultiPhaseSPlinkGatewayID = CurrentMultiPhaseSplinkGatewayID

        ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

        Dim ProgressReportForm As New splashShowProgress
        ProgressReportForm.pbProgressBar.Hide()
        ProgressReportForm.btnCancel.Hide()
        ProgressReportForm.btnOk.Hide()
        ProgressReportForm.tbPassword.Hide()
        ProgressReportForm.Show(Me)

        If (PasscodeRequired = True) Then
            If (ActualSP_PROMultiPhaseStructure > 0) Then
                ChangeDestinationSPProByID(0, False) '<<<<<<<<<<<<<<<<<<<<<<< Send to L1
            End If
            If (fnAskForAndVerifyPasscode(ProgressReportForm) = False) Then
                ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
                Exit Sub
            End If
        End If

        ActionInProgress = "Please wait... setting " & Action
        ActionSucceeded = "Setting " & Action & " succeeded"
        ActionFailed = "Setting " & Action & " failed"
        NotDelayDetail = SERVICE_SETTING_OUT_OF_RANGE
        ' Both detail strings hold the same text, so codes 65533 and 65531 show the same message.
        Multiple_Inverters_Detected = "More than one device was detected. Only one device at a time may be attached when assigning IDs."
        One_and_Ten_inverter_detected = "More than one device was detected. Only one device at a time may be attached when assigning IDs."

        ProgressReportForm.ReportConfigOrServiceSettingProgress(ActionInProgress, "", 20)

        Dim OperationSucceeded As Boolean = SetSingleServiceSetting(Action, &HDF00, ValueToWriteToInverter)
        Select Case OperationSucceeded
            Case True
                WaitAWhile(500, False)
                ' Preset to 65534, the code handled as a failed setting, before the read-back.
                Dim ReturnValue As UInt16 = 65534
                If (MultiPhaseRemoteInverterGetOneValue(&HDF00, ReturnValue) = True) Then
                    ' In R&D mode the raw code read back is appended to the failure text.
                    If RAndDModeEnabled Then ActionFailed = ActionFailed & " {mpptid=" & ReturnValue.ToString & "}"
                    ' For every code except 65535, the restore happens here before the failure
                    ' return. After 65535 it happens below, once success has been reported. If the
                    ' read-back itself returns False, no message is shown and the restore below
                    ' runs.
                    If (ReturnValue <> 65535) Then RestoreAfterMpptIdWrite(PasscodeRequired)
                    Select Case ReturnValue

                        Case 65535 'New ID assigned successfully
                            ProgressReportForm.ReportConfigOrServiceSettingSuccess(ActionSucceeded, "", 1000)

                        Case 65534 'Setting failed
                            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, ActionFailed)
                            Exit Sub

                        Case 1 To 10 '1 to 10 was already assigned
                            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, ActionFailed)
                            Exit Sub

                        Case 65533
                            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, Multiple_Inverters_Detected)
                            Exit Sub

                        Case 65532
                            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, NotDelayDetail)
                            Exit Sub

                        Case 65531
                            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, One_and_Ten_inverter_detected)
                            Exit Sub

                        Case Else
                            ProgressReportForm.ReportConfigOrServiceSettingFailure(ActionFailed, ActionFailed)
                            Exit Sub
                    End Select
                End If

            Case False
                ' The write itself failed, so no read-back is tried; the routine returns without
                ' the restore.
                ReportServiceSettingFailure(ProgressReportForm, ActionFailed, NotDelayDetail)
                Exit Sub
        End Select

        RestoreAfterMpptIdWrite(PasscodeRequired)

        ProgressReportForm.Close()

    End Sub

#Region "Energy meter reset buttons"

    ''' <summary>
    ''' Every energy and hours reset button works the same way. A right click opens that group's
    ''' help page, and any other button queues a write of 1 to the counter's own address, tagged as
    ''' a quantity reset.
    ''' </summary>
    Private Sub btnResetDCEnergyTotals_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetDCEnergyTotals.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbDCEnergy")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA12F, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetDCInverterEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetDCInverterEnergy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbDCInverter")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA142, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetDCShunt1Energy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetDCShunt1Energy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbShunt1")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA158, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetDCShunt2Energy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetDCShunt2Energy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbShunt2")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA16E, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetBattInEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetBattInEnergy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbBattIn")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA189, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetBattOutEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetBattOutEnergy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbBattOut")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA1A4, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetACLoadEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetACLoadEnergy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbACLoad")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA1DD, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetACInputEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetACInputEnergy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbACInput")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA1F2, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetACExportEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetACExportEnergy.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbACExport")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA21A, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetACInputHrs_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetACInputHrs.MouseDown
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            DisplayHelpDoc(".indd:gbACInputHrs")
        Else
            TXBuffer.AddWriteRequestToEnd(&HA205, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

    Private Sub btnResetACSolarKacoEnergy_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetACSolarKacoEnergy.MouseDown
        ' This reset button has no help page, so a right click does nothing.
        If (e.Button <> System.Windows.Forms.MouseButtons.Right) Then
            TXBuffer.AddWriteRequestToEnd(&HA22E, New UInt16() {1}, enFrom.Write_DisplayDataTab_ResetingAQuantity)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Handles a double-click on either the label or the text box. It acts only in R&amp;D mode and
    ''' when the text contains "Priority". It opens main tab 1 and settings tab 4, then the schedule
    ''' tab numbered by the digit in the text.
    ''' </summary>
    Private Sub lblSysRegActiveSchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSysRegActiveSchedule.DoubleClick, tbSysRegActiveSchedule.DoubleClick
        If ((tbSysRegActiveSchedule.Text.Contains("Priority")) And RAndDModeEnabled) Then
            MainTabControl.SelectTab(1)
            tabcontSettings.SelectTab(4)
            ' The character position is 10. For text such as "Priority
            ' 3", character 10 is "3", which selects schedule tab index 2. Any other character
            ' there makes CInt throw, so this only works when the text starts with "Priority "
            ' followed by one digit.
            tabcontrolSystemSchedule.SelectTab(CInt(Mid(tbSysRegActiveSchedule.Text, 10, 1)) - 1)
        End If
    End Sub

    ''' <summary>
    ''' Decides between a short press (value 1) and a long press (value 2) of the alarm-silence
    ''' button and sends it with CommunicateButtonPress. The address is &amp;HA234 when emulating
    ''' port 1 and &amp;HA237 for port 2; any other port sends nothing. A press longer than one
    ''' second counts as short while the beeper is on and short presses are accepted, and as long
    ''' otherwise. For example, holding 1.5 s with the beeper off and long presses accepted gives a
    ''' 500 ms beep and value 2.
    ''' </summary>
    Private Sub picbBUTTON_AlarmSilence_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picbBUTTON_AlarmSilence.MouseDown
        If (e.Button <> MouseButtons.Right) Then
            ' AcceptButtonPresses blocks a second press from starting this loop while DoEvents is
            ' running inside the first.
            If (AcceptButtonPresses = True) Then
                AcceptButtonPresses = False
                picbBUTTON_AlarmSilence.Image = bmpAlarmDown_Btn
                AlarmSilenceButtonWasPressedAt = Now
                ' Cleared here so that only a release after this press ends the wait.
                AlarmSilenceButtonWasReleased = False
                Do

                    If (AlarmSilenceButtonWasReleased = True) Then
                        Dim Diff As TimeSpan = (AlarmSilenceButtonWasReleasedAt - AlarmSilenceButtonWasPressedAt)
                        ' Released after more than one second: handled the same way as a button
                        ' still held past one second.
                        If (Diff > New TimeSpan(0, 0, 1)) Then 'Has a second passed?
                            If ((InverterAlarmBeeperState > 0) And (AlarmSilenceButton_AcceptShortPress = True)) Then
                                Beep(2000, 100)
                                Select Case SP_PROComportWeAreEmulating
                                    Case 1
                                        'Raise the Short press coil
                                        CommunicateButtonPress(&HA234UI, 1, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                    Case 2
                                        'Raise the Short press coil
                                        CommunicateButtonPress(&HA237UI, 1, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                End Select
                            ElseIf (AlarmSilenceButton_AcceptLongPress = True) Then
                                Beep(2000, 500)
                                Select Case SP_PROComportWeAreEmulating
                                    Case 1
                                        'Raise the Long press coil
                                        CommunicateButtonPress(&HA234UI, 2, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                    Case 2
                                        'Raise the Long press coil
                                        CommunicateButtonPress(&HA237UI, 2, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                End Select
                            End If
                            Exit Do
                        Else
                            ' Released within one second: always a short press, and sent only if
                            ' short presses are accepted.
                            If (AlarmSilenceButton_AcceptShortPress = True) Then
                                Beep(2000, 100)
                                Select Case SP_PROComportWeAreEmulating
                                    Case 1
                                        'Raise the Short press coil
                                        CommunicateButtonPress(&HA234UI, 1, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                    Case 2
                                        'Raise the Short press coil
                                        CommunicateButtonPress(&HA237UI, 1, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                End Select
                            End If
                            Exit Do
                        End If
                    Else
                        ' Still held after one second: the press is decided now, without waiting
                        ' for the release.
                        If ((Now - AlarmSilenceButtonWasPressedAt) > New TimeSpan(0, 0, 1)) Then 'Has a second passed?
                            If ((InverterAlarmBeeperState > 0) And (AlarmSilenceButton_AcceptShortPress = True)) Then
                                Beep(2000, 100)
                                Select Case SP_PROComportWeAreEmulating
                                    Case 1
                                        'Raise the Short press coil
                                        CommunicateButtonPress(&HA234UI, 1, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                    Case 2
                                        'Raise the Short press coil
                                        CommunicateButtonPress(&HA237UI, 1, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                End Select
                            ElseIf (AlarmSilenceButton_AcceptLongPress = True) Then
                                Beep(2000, 500)
                                Select Case SP_PROComportWeAreEmulating
                                    Case 1
                                        'Raise the Long press coil
                                        CommunicateButtonPress(&HA234UI, 2, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                    Case 2
                                        'Raise the Long press coil
                                        CommunicateButtonPress(&HA237UI, 2, enFrom.Write_QuickView_AlarmSilenceBtnPushed, enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment, AlarmSilenceBtnPress_local)
                                End Select
                            End If
                            Exit Do
                        End If
                    End If
                    ' Lets other UI events run, including whatever sets
                    ' AlarmSilenceButtonWasReleased, while the button is held.
                    Application.DoEvents()
                Loop

                ' Restores the raised image and accepts presses again once the press has been
                ' handled.
                picbBUTTON_AlarmSilence.Image = bmpAlarmUp_Btn
                AcceptButtonPresses = True
            End If
        End If
    End Sub

End Class
