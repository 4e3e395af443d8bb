Imports SP_LINK.mGLOBALS
Imports System.Math


Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' A right click opens help; any other button records the release time that the alarm-silence
    ''' press loop compares with its press time.
    ''' </summary>
    Private Sub picbBUTTON_AlarmSilence_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picbBUTTON_AlarmSilence.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call DisplayHelpDoc(".indd:btnAlarmSilence")
        Else
            mQuickView.AlarmSilenceButtonWasReleased = True
            mQuickView.AlarmSilenceButtonWasReleasedAt = Now
        End If
    End Sub

    ''' <summary>
    ''' Imitates a panel button: holding it for more than one second writes 2 (long press),
    ''' releasing it sooner writes 1 (short press). Right clicks are left to MouseUp, which shows
    ''' help.
    ''' </summary>
    Private Sub picbBUTTON_OutputMode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picbBUTTON_OutputMode.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Exit Sub
        If mQuickView.AcceptButtonPresses = False Then Exit Sub

        ' Acts as a lock, because the DoEvents loop below would otherwise let another button's
        ' MouseDown start a second press loop inside this one.
        mQuickView.AcceptButtonPresses = False


        picbBUTTON_OutputMode.Image = bmpOutModeDown_Btn
        mQuickView.OutputModeButtonWasPressedAt = Now
        ' Cleared before the loop so that a release left over from an earlier press cannot end
        ' this one.
        mQuickView.OutputModeButtonWasReleased = False

        'Wait for the button to be released, doing events while waiting
        While (True)
            If mQuickView.OutputModeButtonWasReleased = True Then
                'If the button was held down long enough...
                If mQuickView.OutputModeButtonWasReleasedAt - mQuickView.OutputModeButtonWasPressedAt > (New TimeSpan(0, 0, 1)) Then
                    ' The hold must be strictly longer than one second: a 1.2 s hold writes 2, and
                    ' a hold of exactly 1.000 s counts as short.
                    If mQuickView.OutputModeButton_AcceptLongPress = True Then
                        Beep(2000, 500)
                        'Report the press to the SP_PRO

                        Select Case SP_PROComportWeAreEmulating
                            ' The register depends on which SP_PRO port is emulated (1 uses 41523,
                            ' 2 uses 41526). With any other value the beep still sounds but
                            ' nothing is sent.
                            Case 1
                                Call CommunicateButtonPress(41523, 2, enFrom.Write_QuickView_OutputModeBtnPushed, enFrom.Read_QuickView_OutputModeBtnAcknowledgment, mQuickView.OutputModeBtnPress_local)
                            Case 2
                                Call CommunicateButtonPress(41526, 2, enFrom.Write_QuickView_OutputModeBtnPushed, enFrom.Read_QuickView_OutputModeBtnAcknowledgment, mQuickView.OutputModeBtnPress_local)
                        End Select

                        Exit While
                    Else
                        Exit While            'Break out of the while loop - to ignore the button press
                    End If
                    '..else the button was only held down briefly
                Else
                    If mQuickView.OutputModeButton_AcceptShortPress = True Then
                        Beep(2000, 100)
                        'Report the press to the SP_PRO

                        Select Case SP_PROComportWeAreEmulating
                            Case 1
                                Call CommunicateButtonPress(41523, 1, enFrom.Write_QuickView_OutputModeBtnPushed, enFrom.Read_QuickView_OutputModeBtnAcknowledgment, mQuickView.OutputModeBtnPress_local)
                            Case 2
                                Call CommunicateButtonPress(41526, 1, enFrom.Write_QuickView_OutputModeBtnPushed, enFrom.Read_QuickView_OutputModeBtnAcknowledgment, mQuickView.OutputModeBtnPress_local)
                        End Select

                        Exit While
                    Else
                        Exit While            'Break out of the while loop - to ignore the button press
                    End If
                End If
                '..if the button has not been released yet...
            Else
                'Has the button been held down long enough to register it as a long press?
                If Now - mQuickView.OutputModeButtonWasPressedAt > (New TimeSpan(0, 0, 1)) Then
                    ' Reached while the button is still held, so a long press is sent as soon as
                    ' one second passes. The later MouseUp only sets a flag, which the next press
                    ' resets.
                    If mQuickView.OutputModeButton_AcceptLongPress = True Then
                        Beep(2000, 500)
                        'Report the press to the SP_PRO

                        Select Case SP_PROComportWeAreEmulating
                            Case 1
                                Call CommunicateButtonPress(41523, 2, enFrom.Write_QuickView_OutputModeBtnPushed, enFrom.Read_QuickView_OutputModeBtnAcknowledgment, mQuickView.OutputModeBtnPress_local)
                            Case 2
                                Call CommunicateButtonPress(41526, 2, enFrom.Write_QuickView_OutputModeBtnPushed, enFrom.Read_QuickView_OutputModeBtnAcknowledgment, mQuickView.OutputModeBtnPress_local)
                        End Select

                        Exit While
                    Else
                        Exit While            'Break out of the while loop - to ignore the button press
                    End If
                    '..else continue to do events
                End If
            End If
            ' Without DoEvents the MouseUp handler could never run, and the loop would not see the
            ' release.
            System.Windows.Forms.Application.DoEvents()
        End While

        picbBUTTON_OutputMode.Image = bmpOutModeUp_Btn

        ' Buttons are re-enabled on every exit path, including presses that were ignored.
        mQuickView.AcceptButtonPresses = True
    End Sub
    Private Sub picbBUTTON_OutputMode_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picbBUTTON_OutputMode.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call DisplayHelpDoc(".indd:btnOutputMode")
        Else
            mQuickView.OutputModeButtonWasReleased = True
            mQuickView.OutputModeButtonWasReleasedAt = Now
        End If
    End Sub

    ''' <summary>
    ''' Same press logic as the output-mode button, using registers 41522 and 41525.
    ''' </summary>
    Private Sub picbBUTTON_Generator_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picbBUTTON_Generator.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Exit Sub
        If mQuickView.AcceptButtonPresses = False Then Exit Sub

        mQuickView.AcceptButtonPresses = False


        picbBUTTON_Generator.Image = bmpGenDown_Btn
        mQuickView.GeneratorButtonWasPressedAt = Now
        mQuickView.GeneratorButtonWasReleased = False

        'Wait for the button to be released, doing events while waiting
        While (True)
            If mQuickView.GeneratorButtonWasReleased = True Then
                'If the button was held down long enough...
                If mQuickView.GeneratorButtonWasReleasedAt - mQuickView.GeneratorButtonWasPressedAt > (New TimeSpan(0, 0, 1)) Then
                    If mQuickView.GeneratorButton_AcceptLongPress = True Then
                        Beep(2000, 500)
                        'Report the press to the SP_PRO

                        Select Case SP_PROComportWeAreEmulating
                            Case 1
                                Call CommunicateButtonPress(41522, 2, enFrom.Write_QuickView_GeneratorBtnPushed, enFrom.Read_QuickView_GeneratorBtnAcknowledgment, mQuickView.GeneratorBtnPress_local)
                            Case 2
                                Call CommunicateButtonPress(41525, 2, enFrom.Write_QuickView_GeneratorBtnPushed, enFrom.Read_QuickView_GeneratorBtnAcknowledgment, mQuickView.GeneratorBtnPress_local)
                        End Select

                        Exit While
                    Else
                        Exit While            'Break out of the while loop - to ignore the button press
                    End If
                    '..else the button was only held down briefly
                Else
                    If mQuickView.GeneratorButton_AcceptShortPress = True Then
                        Beep(2000, 100)
                        'Report the press to the SP_PRO

                        Select Case SP_PROComportWeAreEmulating
                            Case 1
                                Call CommunicateButtonPress(41522, 1, enFrom.Write_QuickView_GeneratorBtnPushed, enFrom.Read_QuickView_GeneratorBtnAcknowledgment, mQuickView.GeneratorBtnPress_local)
                            Case 2
                                Call CommunicateButtonPress(41525, 1, enFrom.Write_QuickView_GeneratorBtnPushed, enFrom.Read_QuickView_GeneratorBtnAcknowledgment, mQuickView.GeneratorBtnPress_local)
                        End Select

                        Exit While
                    Else
                        Exit While            'Break out of the while loop - to ignore the button press
                    End If
                End If
                '..if the button has not been released yet...
            Else
                'Has the button been held down long enough to register it as a long press?
                If Now - mQuickView.GeneratorButtonWasPressedAt > (New TimeSpan(0, 0, 1)) Then
                    If mQuickView.GeneratorButton_AcceptLongPress = True Then
                        Beep(2000, 500)
                        'Report the press to the SP_PRO

                        Select Case SP_PROComportWeAreEmulating
                            Case 1
                                Call CommunicateButtonPress(41522, 2, enFrom.Write_QuickView_GeneratorBtnPushed, enFrom.Read_QuickView_GeneratorBtnAcknowledgment, mQuickView.GeneratorBtnPress_local)
                            Case 2
                                Call CommunicateButtonPress(41525, 2, enFrom.Write_QuickView_GeneratorBtnPushed, enFrom.Read_QuickView_GeneratorBtnAcknowledgment, mQuickView.GeneratorBtnPress_local)
                        End Select

                        Exit While
                    Else
                        Exit While            'Break out of the while loop - to ignore the button press
                    End If
                    '..else continue to do events
                End If
            End If
            System.Windows.Forms.Application.DoEvents()
        End While

        picbBUTTON_Generator.Image = bmpGenUp_Btn

        mQuickView.AcceptButtonPresses = True
    End Sub
    Private Sub picbBUTTON_Generator_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picbBUTTON_Generator.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Call DisplayHelpDoc(".indd:btnGenerator")
        Else
            mQuickView.GeneratorButtonWasReleased = True
            mQuickView.GeneratorButtonWasReleasedAt = Now
        End If
    End Sub


    'Also, the following is used if the user wants to push a QV button or the AlarmSilence button
    'IMPORTANT!!!!!  You must add clr_BtnPress_local to the 'Listof...' in the CTOR, in send/receive commands, and in fnHandleSuccessfulReadOrWriteResponse
    Private Sub CommunicateButtonPress(ByVal Address As UInt32, ByVal ValueToWrite As Integer, ByVal Enfrom_BtnPushed As enFrom, ByVal EnFrom_BtnAcknowledment As enFrom, ByRef BtnPress_local As UInt16)
        'First tell the SP_PRO that a button was pressed

        Dim myRequestMessage As New clsMessage
        ' Writes the press value, waits until it has been transmitted, then keeps reading the same
        ' register until the acknowledgment variable passed as BtnPress_local reads 0. A lost
        ' connection ends the method at any wait.
        Dim BtnName As String

        ' The name is used only in the "already being pressed" warning, so unlisted enFrom values
        ' still work.
        BtnName = "Unknown"

        Select Case Enfrom_BtnPushed
            Case enFrom.Write_QuickView_GeneratorBtnPushed
                BtnName = "Generator"
            Case enFrom.Write_QuickView_OutputModeBtnPushed
                BtnName = "Output Mode"
            Case enFrom.Write_QuickView_AlarmSilenceBtnPushed
                BtnName = "Alarm Silence"
        End Select

        ' CUShort throws for values outside 0 to 65535; the callers here pass only 1 or 2.
        myRequestMessage.SetWithCreatedWriteRequest(Address, {CUShort(ValueToWrite)}, Enfrom_BtnPushed)

        TXBuffer.AddRequestToEnd(myRequestMessage)

        While (True)
            If ConnectionStatus <> enConnectionStatus.Connected Then Exit Sub
            ' The request counts as sent once it no longer appears in TXBuffer. The buffer is
            ' polled about every 60 ms.
            If Not TXBuffer.IsInBuffer(myRequestMessage.GetRequest()) Then Exit While

            'Wait for the request to be transmitted
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(60)
            System.Windows.Forms.Application.DoEvents()
        End While


        ' Each pass queues a fresh read, so the register is polled until its value comes back as
        ' 0.
        While (True)          'The code below always occurs at least once. But the below while UFAC.PN_up_down...<>3 causes this code to repeat until the UFAC does accept the button press
            ' tell the SP PRO that, at this point in time, the button press is NOT occuring.  (If it did not do this, the SP_PRO would still think it was pressing the button...
            TXBuffer.AddReadRequestToEnd(Address, 0, EnFrom_BtnAcknowledment)                'IMPORTANT.  Remember to add this variable to the list of variables to handle in the 'fnHandleSuccessfulReadOrWriteResponse'

            'Wait for the request to be transmitted
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(60)
            System.Windows.Forms.Application.DoEvents()

            If ConnectionStatus <> enConnectionStatus.Connected Then Exit Sub

            ' Any value other than 0 or 3 repeats the read without telling the user.
            If BtnPress_local = 0 Then Exit While

            ' The warning is shown again on every pass for as long as the value stays at 3.
            If BtnPress_local = 3 Then
                'This message is to annoy the user and to encourage them not to press buttons when they can't respond.
                'Also so that it is not obvious as to what we are doing...
                MessageBox.Show("The " & BtnName & " button press which just occured was not sent to the SP PRO because it is already being pressed." & vbNewLine & vbNewLine & "Please try again.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End While


    End Sub

    ''' <summary>
    ''' Returns True only if the passcode is confirmed. The transmit loops require ConnectionStatus
    ''' to be Connected_BusyDownloading and fail as soon as it changes, so the caller must set that
    ''' status first.
    ''' </summary>
    Friend Function fnAskForAndVerifyPasscode(ByVal splashScreen As splashShowProgress) As Boolean
        Dim myRequestMessage As clsMessage
        Dim myPasscodeMessage As clsMessage
        Dim myClearPasscodeMessage As clsMessage

        'Ask the user for a passcode and, if entered, check that it is correct.
        splashScreen.AskForPasscode()

        'You can skip the below if the the user has entered a factory passcode and the last correct passcode was still sent less than a minute ago
        If chkFactoryPasscode.Checked = True Then           'The user has entered the factory passcode, which if correct, it means they have checked the checkbox next to the massive numbers
            ' The factory checkbox marks the passcode as correct and refreshes the timestamp,
            ' which normally sends the flow into the reuse branch below.
            PasscodeWasCorrect = True
            LastPasscodeSentToInverter = nudFactoryPasscode.Value.ToString()
            LastPasscodeSentTime = Now
        End If

        ' Within LastPasscodeTimeout of a correct passcode, the stored code is resent without
        ' asking the user again.
        If PasscodeWasCorrect And Now < LastPasscodeSentTime.Add(LastPasscodeTimeout) Then
            splashScreen.tbPassword.Text = LastPasscodeSentToInverter
        Else

            'Wait whilst the user enters a key, any number  -  OR enters the correct passcode and presses 'Ok' and then 'Cancel'
            While splashScreen.OkButtonWasPushed = False And splashScreen.Visible = True
                ' Waits for OK; hiding the splash form counts as a cancel.
                Call Threading.Thread.Sleep(FTDI_RetryWait)
                System.Windows.Forms.Application.DoEvents()
            End While

            'Return False if the user cancels out of the form
            If splashScreen.Visible = False Then
                ' On cancel the status goes back to Connected and no passcode is sent.
                ChangeConnectionStatus(enConnectionStatus.Connected)
                fnAskForAndVerifyPasscode = False
                Exit Function
            End If

        End If

        splashScreen.ReportConfigOrServiceSettingProgress("Please wait... verifying passcode", "", 200)
        ' The text sent is stored even if the inverter later rejects it; once accepted, it is sent
        ' again without asking until LastPasscodeTimeout from now.
        LastPasscodeSentToInverter = splashScreen.tbPassword.Text
        LastPasscodeSentTime = Now

        'Hide the textbox so that the user cannot add any more text
        splashScreen.tbPassword.Hide()
        'Also hide the OK button and disable the cancel button so that the transmission of this passcode cannot be halted
        splashScreen.btnOk.Hide()
        splashScreen.btnCancel.Hide()

        'If the user has entered a passcode command it now
        myPasscodeMessage = New clsMessage
        ' Val reads leading digits, so "1234abc" sends 1234 and non-numeric text sends 0. A value
        ' outside 0 to 65535 is reported as an incorrect passcode.
        If Round(Val(splashScreen.tbPassword.Text)) < 0 Or Round(Val(splashScreen.tbPassword.Text)) > UShort.MaxValue Then
            PasscodeWasCorrect = False
            splashScreen.ReportConfigOrServiceSettingFailure("Incorrect passcode", "Please try again")
            If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
                Call ChangeConnectionStatus(enConnectionStatus.Connected)
            End If
            Return False
        End If
        myPasscodeMessage.SetWithCreatedWriteRequest(40961, {CUShort(Val(splashScreen.tbPassword.Text))}, enFrom.Write_ConfigTab_WritePasscode)
        TXBuffer.AddRequestToEnd(myPasscodeMessage)

        'Wait whilst the passcode is transmitted successfully
        While (True)
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splashScreen.ReportConfigOrServiceSettingFailure("The Connection has been lost", "")
                Return False
            End If
            If Not TXBuffer.IsInBuffer(myPasscodeMessage.GetRequest()) Then Exit While

            System.Threading.Thread.Sleep(FTDI_RetryWait)
            System.Windows.Forms.Application.DoEvents()
        End While

        'Clear the passcode in the inverter so that if the user leaves the inverter powered up (on the SP_PRO) for any amount of time, the service menu cannot be accessed
        myClearPasscodeMessage = New clsMessage
        ' Writes 0 to the same register right after the passcode, so the inverter is left without
        ' an open passcode.
        myClearPasscodeMessage.SetWithCreatedWriteRequest(40961, New UShort() {0}, enFrom.Write_ConfigTab_ClearPasscode)
        TXBuffer.AddRequestToEnd(myClearPasscodeMessage)

        'Wait whilst the clearing of the passcode is transmitted
        While (True)
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splashScreen.ReportConfigOrServiceSettingFailure("The Connection has been lost", "")
                Return False
            End If
            If Not TXBuffer.IsInBuffer(myClearPasscodeMessage.GetRequest()) Then Exit While

            System.Threading.Thread.Sleep(FTDI_RetryWait)
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Send The request on the ComPort - also ask for the confirmation that the passcode was accepted
        myRequestMessage = New clsMessage()
        ' The result depends on PasscodeWasCorrect as it stands once this read has left the
        ' buffer.
        myRequestMessage.SetWithCreatedReadRequest(40962UI, 0, enFrom.PasscodeVerification)
        TXBuffer.AddRequestToEnd(myRequestMessage)

        'Wait whilst the read request is transmitted
        While (True)
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                ' On this path the splash is closed rather than showing a failure message.
                splashScreen.Close()
                Return False
            End If
            If Not TXBuffer.IsInBuffer(myRequestMessage.GetRequest()) Then Exit While

            System.Threading.Thread.Sleep(FTDI_RetryWait)
            System.Windows.Forms.Application.DoEvents()
        End While

        If PasscodeWasCorrect = True Then
            Return True
        Else
            chkFactoryPasscode.Checked = False          'So that, if the user enters an incorrect passcode, the factory passcode will not work again...
            splashScreen.ReportConfigOrServiceSettingFailure("Incorrect passcode", "Please try again")

            ' The status is reset only if it is still busy, so a status changed elsewhere is not
            ' overwritten.
            If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
                Call ChangeConnectionStatus(enConnectionStatus.Connected)
            End If
            Return False
        End If
    End Function


    ''' <summary>
    ''' Marks the configuration as unsaved to both file and inverter. When change highlighting is
    ''' disabled it does nothing at all. A Nothing sender still marks the configuration unsaved but
    ''' highlights nothing.
    ''' </summary>
    Public Sub AdjustSystemForSettingChanging(ByRef sender As Object)
        If ChangeHighlightingEnabled = False Then Exit Sub

        If sender IsNot Nothing Then
            If DontDoHighlights = False Then
                Call DoChangeHighLighting(sender, True)                     'Do the highlighting of the associated label
            End If
        End If

        ' Reload is offered only when a configuration file path is present.
        If tbConfigFilePathInConfig.Text <> "" Then
            btnReloadConfig.Enabled = True
        End If

        ConfigSettingChangeHasNotBeenSavedToFile = True
        ConfigSettingChangeHasNotBeenSavedToInverter = True

        ' A change that arrives while the connection is being tested sets
        ' InverterDoesNotSupportConfig.
        If ConnectionStatus = enConnectionStatus.Connecting_TestingConnection Then
            InverterDoesNotSupportConfig = True
        End If


    End Sub

    ''' <summary>
    ''' Finds the label for a setting control by swapping the control's prefix for "lbl":
    ''' nudBatteryCapacity becomes lblBatteryCapacity.
    ''' </summary>
    Public Sub DoChangeHighLighting(ByVal SettingControl As Control, ByVal highlight As Boolean)
        Dim SettingName As String
        Dim ControlType As String


        If DontDoHighlights = True Then Exit Sub
        If SettingControl Is Nothing Then Exit Sub

        'Highlight the associated label, so that the user knows that there is an uncommited value
        SettingName = SettingControl.Name
        ' Returns early because an unnamed control has no matching label.
        If SettingName = "" Then Exit Sub

        ControlType = SettingControl.GetType.ToString

        ' The match is on the exact type name, so subclasses of these controls fall into the Else
        ' branch.
        If ControlType = "System.Windows.Forms.NumericUpDown" Then
            ' Remove throws if the name is shorter than the prefix.
            SettingName = SettingName.Remove(0, 3)          'remove the 'nud' part of the name
        ElseIf ControlType = "SP_LINK.AntiScrollComboBox" Then
            SettingName = SettingName.Remove(0, 2)          'remove the 'cb' part of the name
        ElseIf ControlType = "System.Windows.Forms.DateTimePicker" Then
            SettingName = SettingName.Remove(0, 3)          'remove the 'dtp' part of the name
        Else
            ' Unknown control types keep their full name, so "lbl" plus that name is looked up
            ' anyway. The warning appears only in R&D mode.
            If RAndDModeEnabled Then
                MessageBox.Show("There is an error in the method for changing the colour of the labels which are associated with configuration setting controls." & vbNewLine & SettingControl.GetType.ToString(), "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        Call DoSpeedyHighlightingFromLabelArray("lbl" & SettingName, highlight)
    End Sub


End Class
