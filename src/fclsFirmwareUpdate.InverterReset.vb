Partial Public Class fclsFirmwareUpdate
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets the connected unit, or first every unit of the structure when
    ''' ResetEntireMultiPhaseStructure is set and there is more than one serial. Controls are
    ''' disabled up front because the waits below call DoEvents, which would otherwise let clicks
    ''' start another action mid-reset.
    ''' </summary>
    Friend Sub ResetInverterNow(ByVal ResetEntireMultiPhaseStructure As Boolean)

        rbOpenSPPROFlashEmbedded.Enabled = False
        gbStringInverterSupport.Enabled = False
        rbOpenSPPROFlashFile.Enabled = False
        btnOpenSPPROFlashFile.Enabled = False
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        btnIdentify.Enabled = False
        btnProgramSPPRO.Enabled = False
        chkAutoReset.Enabled = False
        btnResetInverterNow.Enabled = False
        btnResetInverterScheduled.Enabled = False
        lblFirmwareStatus.Text = "Sending Restart to SP PRO"

        If mMultiPhase.MultiPhaseListOfSerials IsNot Nothing Then
            If mMultiPhase.MultiPhaseListOfSerials.Length > 1 Then

                If ResetEntireMultiPhaseStructure Then

                    Dim GatewayCounter As Integer
                    GatewayCounter = mMultiPhase.MultiPhaseListOfSerials.Length - 1

                    ' With chkSprayAndPray checked, only ID 1 is sent the reset message.
                    If chkSprayAndPray.Checked Then
                        GatewayCounter = 1
                    End If

                    ' IDs are reset from the highest down to 1, and ID 0 is left for the direct
                    ' reset further down. This way the others are told while the link through ID 0
                    ' is still up. With three serials the order is 2, then 1, then ID 0 last.
                    For GatewayCounter = GatewayCounter To 1 Step -1

                        ' If the destination can't be changed to this ID, the unit is skipped with
                        ' no message.
                        If mMultiPhase.ChangeDestinationSPProByID(CUShort(GatewayCounter), False) = True Then

                            ' Make sure the 24 hour reset timer is disabled, as the unit is about to reset anyway
                            SetResetSchedule(False)

                            ' Send a reset to the inverter

                            If mMultiPhase.MultiPhaseSprayAndPray And GatewayCounter = 1 Then
                                If mGLOBALS.RAndDModeEnabled Then
                                    lblFirmwareStatus.Text = "Waiting 2s for Spray And Pray..."
                                End If
                                WaitAWhile(2000, False)
                            End If


                            ' The answered flag is cleared before each request so the wait below
                            ' ends only on this unit's answer, or after MultiPhaseSplinkTimeout
                            ' ms. A unit that never answers delays the loop by that timeout but
                            ' does not stop it.
                            mMultiPhase.CurrentMultiPhaseGatewayAnswered = False
                            mGLOBALS.TXBuffer.AddWriteRequestToEnd(&HA3FF, New UShort() {&HB055}, mGLOBALS.enFrom.Write_MultiPhaseResetInverter)
                            Dim StartTime As Date = Now

                            While mMultiPhase.CurrentMultiPhaseGatewayAnswered = False
                                Dim TimeSinceStartOfCalibration As TimeSpan = Now - StartTime
                                If TimeSinceStartOfCalibration.TotalMilliseconds > mMultiPhase.MultiPhaseSplinkTimeout Then
                                    Exit While
                                End If

                                Application.DoEvents()
                                Threading.Thread.Sleep(10)
                            End While

                        End If
                    Next GatewayCounter

                    ' Point back at ID 0 so the SoC save and the direct reset below reach the
                    ' connected unit. The result is not checked.
                    mMultiPhase.ChangeDestinationSPProByID(0, False)

                End If

            End If
        End If


        '''''''''''' Reset Inverter when good to go '''''''''''''
        If mMultiPhase.CurrentMultiPhaseSplinkGatewayID = 0 Then

            ' The SoC is saved only when the destination is ID 0.
            SetInitialSocToPresentValue()

        End If

        ' Called again so the single-unit path, which skips the loop above, also loses its
        ' scheduled reset.
        SetResetSchedule(False)

        tmrKeepCommsAliveTimer.Enabled = False
        ' The keep-alive timer is stopped and one full interval is let pass before any raw reset
        ' frame goes out, so a keep-alive exchange is not mixed into the reset exchange.
        WaitAWhile(tmrKeepCommsAliveTimer.Interval, False)

        Select Case GetCurrentConnectionType()
            Case mGLOBALS.enConnectionType.Network, mGLOBALS.enConnectionType.SelectLive, mGLOBALS.enConnectionType.Arvio
                ForceEthernetReset()
            Case mGLOBALS.enConnectionType.USB
                ForceEthernetReset()
            ' Serial links release the main form's port first because ForceReset reopens the same
            ' COM port on its own SerialPort_FU, and a COM port can be open only once. Network and
            ' USB links instead write through the main form's existing link.
            Case Else
                ' Close connection
                fclsMain.subReleaseSerialComms()

                ' Programmatic Reset
                ForceReset()
        End Select


        lblFirmwareStatus.Text = "Disconnecting..."

        fclsMain.subDisConnect(False, False)

        SocValueBeforeResetAsString = "" ' This should stop the connection process from resetting the SoC value

        ' Later assignments win. If both install flags are set, the ACC span is used even when the
        ' SP PRO span is longer.
        TimeToRestart = Now + TimespanToRestart_SPPROandACC

        If MustWaitToInstallFirmwareForSPPRO = True Then
            TimeToRestart = Now + TimespanToInstallFirmware_SPPRO
        End If

        If MustWaitToInstallFirmwareForACC = True Then
            TimeToRestart = Now + TimespanToInstallFirmware_ACC
        End If

        tmrRestartTimer.Start()  ' Install UV firmware as acc or start resetting

    End Sub

    Private Sub btnResetAccNow_RD_ONLY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAccNow_RD_ONLY.Click

        ForceResetAcc()

    End Sub


    Friend Sub SetInitialSocToPresentValue()

        ''''' Setup soc variable for resuming from reset '''''
        SocValueBeforeResetAsString = ""

        ' &HFFFE marks a value not read. A value still at &HFFFE becomes 85 and then, by the lower
        ' clamp, 256.
        SocValueBeforeReset = &HFFFE
        ' Nothing is read or written for a "Direct SoC Input" shunt or when a BMS is attached.
        ' SocValueBeforeReset then stays &HFFFE and the string stays empty.
        If Not Shunt1Name = "Direct SoC Input" Then
            If mGLOBALS.InverterBmsIsAttached <> TriBool.StateTrue Then
                ' Find the current SoC to set as the pre-reset value
                lblFirmwareStatus.Text = "Requesting Present SoC value"
                Application.DoEvents()

                ' A failed read only changes the status text, and the clamped default is still
                ' written below.
                If fnVerifySingleServiceSettingString(&HA081, mGLOBALS.enFrom.Read_FirmwareUpdate_PresentSoC, SocValueBeforeResetAsString) = False Then
                    lblFirmwareStatus.Text = CONNECTION_LOST
                End If

                ' Save the value for re-setting after reset
                lblFirmwareStatus.Text = "Preparing SoC for recovery after restart"
                Application.DoEvents()

                If SocValueBeforeReset = &HFFFE Then
                    SocValueBeforeReset = 85
                End If

                ' The raw value is held to 256..25574 before conversion to a percentage.
                If SocValueBeforeReset > 25574 Then
                    SocValueBeforeReset = 25574
                End If

                If SocValueBeforeReset < 256 Then
                    SocValueBeforeReset = 256
                End If

                ' "Disabled" from the read means no initial SoC is set on the form or written to
                ' the unit.
                If SocValueBeforeResetAsString = "Disabled" Then
                Else
                    ' Set the pre-programming value of initial SoC so it can be re-set after reset
                    fclsMain.nudInitialSoC.Value = CDec(fnConvertUnSignedSOCPercentageValueToString(SocValueBeforeReset, False, 1))

                    ' CInt rounds to nearest with ties to even, so 50.5 becomes 50 and 51.5
                    ' becomes 52. The result is then held to 1..99 before the write, while
                    ' nudInitialSoC keeps the one-decimal value.
                    Dim InitialSoc As UShort = CInt(fnConvertUnSignedSOCPercentageValueToString(SocValueBeforeReset, False, 1))

                    If InitialSoc > 99 Then
                        InitialSoc = 99
                    End If

                    If InitialSoc < 1 Then
                        InitialSoc = 1
                    End If

                    fnWriteServiceSetting(&HC202, New UShort() {InitialSoc}, mGLOBALS.enFrom.Write_FirmwareUpdate_InitialSoc)
                End If
            End If


        End If


    End Sub

    Friend Sub ForceReset()

        Dim i As Integer
        Dim NoBytesRead As Boolean = True
        Dim AttemptsRemainingToPoweroff As Integer = 10
        ' ForceReset and ForceEthernetReset send byte-identical frames, so a change to one table
        ' must be made in both.
        Dim ResetBytes(11) As Byte
        Dim PoweroffBytes(7) As Byte
        Dim SerialReadData As String

        ResetBytes(0) = &H57
        ResetBytes(1) = &H0
        ResetBytes(2) = &HFF
        ResetBytes(3) = &HA3
        ResetBytes(4) = &H0
        ResetBytes(5) = &H0
        ResetBytes(6) = &HD1
        ResetBytes(7) = &H79
        ResetBytes(8) = &H55
        ResetBytes(9) = &HB0
        ResetBytes(10) = &HC4
        ResetBytes(11) = &H18

        PoweroffBytes(0) = &H51
        PoweroffBytes(1) = &H0
        PoweroffBytes(2) = &H2
        PoweroffBytes(3) = &HA0
        PoweroffBytes(4) = &H0
        PoweroffBytes(5) = &H0
        PoweroffBytes(6) = &HEB
        PoweroffBytes(7) = &H72

        Try

            ' If no connection already exists

            ' Open connection
            SerialPort_FU.PortName = fclsMain.cbComPort.Text
            SerialPort_FU.Parity = IO.Ports.Parity.None
            SerialPort_FU.DataBits = 8
            SerialPort_FU.StopBits = IO.Ports.StopBits.One
            ' Val gives 0 for text that isn't a number. The BaudRate setter then throws, and the
            ' empty Catch ends the method with nothing sent.
            SerialPort_FU.BaudRate = CInt(Val(fclsMain.cbComRate.Text))
            SerialPort_FU.DtrEnable = True

            If Not SerialPort_FU.IsOpen Then
                SerialPort_FU.Open()
            End If


            ' Up to 10 rounds of reset plus power-off. Silence within 300 ms after the power-off
            ' frame is taken as the unit having gone down. The worst case is about 10 × 600 ms
            ' plus read time.
            Do While NoBytesRead = True And AttemptsRemainingToPoweroff > 0

                SerialReadData = ""

                ' Pending input is drained before each reset so bytes from earlier traffic don't
                ' count as a reply.
                Do While SerialPort_FU.BytesToRead > 0
                    SerialReadData = SerialReadData & ChrW(SerialPort_FU.ReadByte())
                Loop
                SerialPort_FU.Write(ResetBytes, 0, 12)

                Application.DoEvents()
                Threading.Thread.Sleep(300)
                Application.DoEvents()

                i = 0
                ' At most 12 reply bytes are consumed here. Anything beyond that stays queued,
                ' fails the silence check below and costs another round.
                Do Until SerialPort_FU.BytesToRead = 0 Or i >= 12
                    SerialReadData = SerialReadData & ChrW(SerialPort_FU.ReadByte())
                    i += 1
                Loop
                SerialPort_FU.Write(PoweroffBytes, 0, 8)

                Application.DoEvents()
                Threading.Thread.Sleep(300)
                Application.DoEvents()

                If SerialPort_FU.BytesToRead = 0 Then
                    NoBytesRead = False
                End If

                AttemptsRemainingToPoweroff -= 1

            Loop

            If SerialPort_FU.IsOpen Then
                SerialPort_FU.Close()
            End If

        Catch ex As Exception
        End Try


    End Sub

    Friend Sub ForceEthernetReset()
        ' Reset SP LAN or SP PRO
        Dim i As Integer
        Dim NoBytesRead As Boolean = True
        Dim AttemptsRemainingToPoweroff As Integer = 10
        Dim ResetBytes(11) As Byte
        Dim PoweroffBytes(7) As Byte
        Dim ReadDataByte As Integer


        Dim WaitBeforeCheckingForResponse As Integer
        ' 500 ms plus the satellite delay, capped at 5000 ms. A delay of 800 gives 1300 ms and a
        ' delay of 6000 gives 5000 ms. Each round waits this twice.
        WaitBeforeCheckingForResponse = CInt(Math.Min(500 + SatelliteNetworkDelay, 5000)) ' Give more time for responses between long programming sequences

        ResetBytes(0) = &H57
        ResetBytes(1) = &H0
        ResetBytes(2) = &HFF
        ResetBytes(3) = &HA3
        ResetBytes(4) = &H0
        ResetBytes(5) = &H0
        ResetBytes(6) = &HD1
        ResetBytes(7) = &H79
        ResetBytes(8) = &H55
        ResetBytes(9) = &HB0
        ResetBytes(10) = &HC4
        ResetBytes(11) = &H18

        PoweroffBytes(0) = &H51
        PoweroffBytes(1) = &H0
        PoweroffBytes(2) = &H2
        PoweroffBytes(3) = &HA0
        PoweroffBytes(4) = &H0
        PoweroffBytes(5) = &H0
        PoweroffBytes(6) = &HEB
        PoweroffBytes(7) = &H72

        ' Normal network reading is paused while the raw frames and their replies pass, and
        ' resumed at the end.
        mGLOBALS.StopReadingNetwork = True
        SocketReadData = Nothing

        Do While NoBytesRead = True And AttemptsRemainingToPoweroff > 0

            ' Clear Buffer
            Do Until fclsMain.SerialPort_BytesToRead(0) = 0
                ReadDataByte = fclsMain.SerialPort_ReadByte(0)
            Loop

            SocketReadData = Nothing

            fclsMain.SerialPort_Write(ResetBytes, 0, 12)

            Application.DoEvents()
            Threading.Thread.Sleep(WaitBeforeCheckingForResponse)
            Application.DoEvents()

            i = 0
            Do Until fclsMain.SerialPort_BytesToRead(0) = 0 Or i >= 12
                ReadDataByte = fclsMain.SerialPort_ReadByte(0)
                i += 1
            Loop
            fclsMain.SerialPort_Write(PoweroffBytes, 0, 8)

            Application.DoEvents()
            Threading.Thread.Sleep(WaitBeforeCheckingForResponse)
            Application.DoEvents()

            ' Silence after the power-off frame ends the loop; otherwise it runs up to 10 rounds.
            If fclsMain.SerialPort_BytesToRead(0) = 0 Then
                NoBytesRead = False
            End If

            AttemptsRemainingToPoweroff -= 1

        Loop

        mGLOBALS.StopReadingNetwork = False

    End Sub

    Private Sub ForceResetAcc()

        ' Reset Acc
        Dim i As Integer
        Dim NoBytesRead As Boolean = True
        ' Only two rounds here, against ten for the SP PRO resets.
        Dim AttemptsRemainingToPoweroff As Integer = 2
        Dim ResetBytes(11) As Byte
        Dim PoweroffBytes(7) As Byte
        Dim ReadDataByte As Integer

        Dim ACCSerialBuffer As New clsMessage

        Dim WaitBeforeCheckingForResponse As Integer
        WaitBeforeCheckingForResponse = CInt(Math.Min(500 + SatelliteNetworkDelay, 5000)) ' Give more time for responses between long programming sequences

        ' These frames differ from the ones in ForceReset and ForceEthernetReset; keep each table
        ' as written.
        ResetBytes(0) = &H57
        ResetBytes(1) = &H0
        ResetBytes(2) = &HFF
        ResetBytes(3) = &HDF
        ResetBytes(4) = &H0
        ResetBytes(5) = &H0
        ResetBytes(6) = &HAA
        ResetBytes(7) = &H5C
        ResetBytes(8) = &H55
        ResetBytes(9) = &HB0
        ResetBytes(10) = &HC4
        ResetBytes(11) = &H18

        PoweroffBytes(0) = &H51
        PoweroffBytes(1) = &H0
        PoweroffBytes(2) = &H0
        PoweroffBytes(3) = &HA0
        PoweroffBytes(4) = &H0
        PoweroffBytes(5) = &H0
        PoweroffBytes(6) = &H9D
        PoweroffBytes(7) = &H4B


        ' Disable the timer which checks comms, as we don't want it behaving erratically
        tmrKeepCommsAliveTimer.Enabled = False
        WaitAWhile(tmrKeepCommsAliveTimer.Interval, False)

        Try

            Do While NoBytesRead = True And AttemptsRemainingToPoweroff > 0

                ' Clear Buffer
                Do Until fclsMain.SerialPort_BytesToRead(0) = 0
                    ReadDataByte = fclsMain.SerialPort_ReadByte(0)
                Loop

                SocketReadData = Nothing

                fclsMain.SerialPort_Write(ResetBytes, 0, 12)

                Application.DoEvents()
                Threading.Thread.Sleep(WaitBeforeCheckingForResponse)
                Application.DoEvents()

                i = 0
                Do Until fclsMain.SerialPort_BytesToRead(0) = 0 Or i >= 12
                    ReadDataByte = fclsMain.SerialPort_ReadByte(0)
                    i += 1
                Loop
                fclsMain.SerialPort_Write(PoweroffBytes, 0, 8)

                Application.DoEvents()
                Threading.Thread.Sleep(WaitBeforeCheckingForResponse)
                Application.DoEvents()

                If fclsMain.SerialPort_BytesToRead(0) = 0 Then
                    NoBytesRead = False
                End If

                AttemptsRemainingToPoweroff -= 1

            Loop

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ClearOldFirmwareDetailsFromScreen()


        lblOldVersionInfo.Text = ""
        ToolTip1.SetToolTip(lblOldVersionInfo, "")

        lblOldSisInfo.Text = ""
        lblOldModelInfo.Text = ""
        lblOldUnitSerialInfo.Text = ""
        lblOldControlPCASerialInfo.Text = ""
        lblOldCommsVersionInfo.Text = ""
        lblOldCommsSerialInfo.Text = ""


    End Sub

    ''' <summary>
    ''' Also disables every programming and selection control, so no action is offered while no file
    ''' details are shown.
    ''' </summary>
    Private Sub ClearNewFirmwareDetailsFromScreen()

        lblVersionInfo.Text = ""
        lblSisInfo.Text = ""
        lblModelInfo.Text = ""
        lblSerialInfo.Text = ""
        lblCommsSerialInfo.Text = ""
        lblCommsVersionInfo.Text = ""
        lblFirmwareFileName.Text = ""
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        btnIdentify.Enabled = False
        btnProgramSPPRO.Enabled = False
        chkAutoReset.Enabled = False
        btnProgramZmodem.Enabled = False
        rbPowador.Enabled = False
        rbABB.Enabled = False
        rbFronius.Enabled = False
        rbSelectSun.Enabled = False
        chkSendToAll.Enabled = False

    End Sub

    Private Sub UpdateNewFirmwareDetailsToScreen(ByVal ThisBinaryAsUShorts() As UShort)

        ' Header words used: 2 version, 3 model, 4 and 5 serial, 6 lock type, 7 string inverter
        ' support, 8 target. The array must hold at least 9 words. A target other than 0 or 1
        ' leaves every label unchanged.
        Select Case ThisBinaryAsUShorts(&H8)  ' Generic: Control PCA: Uranos: SP PRO: SP LiFe
            Case &H0

                Select Case ThisBinaryAsUShorts(&H6)  ' Portfolio: MPN : Portfolio based can't happen for this device
                    Case &H0, &H1, &H2, &H3, &H4
                        ' Put up information on screen
                        lblVersionInfo.Text = fnConvertSoftwareVersionAndSringInverterSupportValueToString(ThisBinaryAsUShorts(&H2), ThisBinaryAsUShorts(&H7))
                        lblSisInfo.Text = fnConvertStringInverterSupportValueToString(ThisBinaryAsUShorts(&H2), ThisBinaryAsUShorts(&H7))
                    Case Else
                        lblVersionInfo.Text = "Bad file read"
                        lblSisInfo.Text = "Bad file read"
                End Select

                ' Lock types 0 and 1 both mean unlocked. Type 2 locks to a serial, 3 to a model,
                ' and 4 to both.
                Select Case ThisBinaryAsUShorts(&H6)  ' Portfolio: MPN
                    Case &H0
                        lblModelInfo.Text = "All models"
                        lblSerialInfo.Text = "All serial numbers"
                    Case &H1
                        lblModelInfo.Text = "All models"
                        lblSerialInfo.Text = "All serial numbers"
                    Case &H2
                        lblModelInfo.Text = "All models"
                        lblSerialInfo.Text = "Locked to serial number - " & fnConvert32BitSerialNumberValueToString(ThisBinaryAsUShorts(&H4), ThisBinaryAsUShorts(&H5))
                    Case &H3
                        lblModelInfo.Text = "Locked to - " & fnConvertInverterModelValueToModelNumberString(ThisBinaryAsUShorts(&H3), False) _
                                            & ", " & fnConvertInverterModelValueToModelDescriptionString(ThisBinaryAsUShorts(&H3), UnitRevisionNumber)
                        lblSerialInfo.Text = "All serial numbers"
                    Case &H4
                        lblModelInfo.Text = "Locked to - " & fnConvertInverterModelValueToModelNumberString(ThisBinaryAsUShorts(&H3), False) _
                                            & ", " & fnConvertInverterModelValueToModelDescriptionString(ThisBinaryAsUShorts(&H3), UnitRevisionNumber)
                        lblSerialInfo.Text = "Locked to serial number - " & fnConvert32BitSerialNumberValueToString(ThisBinaryAsUShorts(&H4), ThisBinaryAsUShorts(&H5))
                    Case Else
                        lblModelInfo.Text = "Bad file read"
                        lblSerialInfo.Text = "Bad file read"
                End Select


            Case &H1 ' Generic: Comms PCA

                Select Case ThisBinaryAsUShorts(&H6)  ' Portfolio: MPN : Portfolio based can't happen for this device
                    Case &H0, &H1, &H2, &H3, &H4
                        lblCommsVersionInfo.Text = fnConvertSoftwareVersionNumberValueToString(ThisBinaryAsUShorts(&H2), &H2)
                        If mGLOBALS.InverterCommsCardAttached = 0 Then
                            lblCommsVersionInfo.Text &= " (Not Applicable)"
                        End If
                    Case Else
                        lblCommsVersionInfo.Text = "Bad file read"
                End Select

                ' The comms board has no model line, so a model-only lock (3) shows as all serial
                ' numbers.
                Select Case ThisBinaryAsUShorts(&H6)  ' Portfolio: MPN
                    Case &H0
                        lblCommsSerialInfo.Text = "All serial numbers"
                    Case &H1
                        lblCommsSerialInfo.Text = "All serial numbers"
                    Case &H2
                        lblCommsSerialInfo.Text = "Locked to serial number - " & fnConvert32BitSerialNumberValueToString(ThisBinaryAsUShorts(&H4), ThisBinaryAsUShorts(&H5))
                    Case &H3
                        lblCommsSerialInfo.Text = "All serial numbers"
                    Case &H4
                        lblCommsSerialInfo.Text = "Locked to serial number - " & fnConvert32BitSerialNumberValueToString(ThisBinaryAsUShorts(&H4), ThisBinaryAsUShorts(&H5))
                    Case Else
                        lblCommsSerialInfo.Text = "Bad file read"
                End Select
                ' "(Not Applicable)" is appended whatever the case above produced, including "Bad
                ' file read".
                If mGLOBALS.InverterCommsCardAttached = 0 Then
                    lblCommsSerialInfo.Text &= " (Not Applicable)"
                End If


        End Select

        ' Activate Headers
        lblVersionHeading.Enabled = Not (lblVersionInfo.Text Is "")
        lblSisHeading.Enabled = Not (lblSisInfo.Text Is "")
        lblModelHeading.Enabled = Not (lblModelInfo.Text Is "")
        lblSerialHeading.Enabled = Not (lblSerialInfo.Text Is "")
        lblCommsVersionHeading.Enabled = Not (lblCommsVersionInfo.Text Is "")
        lblCommsSerialHeading.Enabled = Not (lblCommsSerialInfo.Text Is "")

    End Sub

    Private Function CheckSerialAndModelMatchFirmware(ByVal NewModel As UShort, ByVal NewSerial As UInteger, ByVal ThisBinary() As UShort, ByRef ReturnMessage As String) As Boolean


        Dim ModelNumber As UShort = 0
        Dim SerialNumber As UInteger = 0

        ModelNumber = ThisBinary(&H3)
        SerialNumber = fnConvert2UShortsInto1Uint(ThisBinary(&H4), ThisBinary(&H5))


        ' The lock type is word 6. Model is word 3 and serial is words 4 and 5, compared with the
        ' connected unit's model and control board serial.
        Select Case ThisBinary(&H6)

            Case &H0 ' All models
                ReturnMessage = ""
                Return True

            Case &H1 ' All models
                ReturnMessage = ""
                Return True

            Case &H2 ' Firmware locked to a serial number
                If SerialNumber = CurrentControlPCASerialNumber Then
                    ReturnMessage = ""
                    Return True
                Else
                    ReturnMessage = "Serial Numbers do not match!"
                    Return False
                End If


            Case &H3 ' Firmware locked to a model number
                If ModelNumber = CurrentModelNumber Then
                    ReturnMessage = ""
                    Return True
                Else
                    ReturnMessage = "Models do not match!"
                    Return False
                End If

            Case &H4 ' Firmware locked to a serial number and model number
                ' The four branches cover every match combination, so this case always returns.
                If ModelNumber = CurrentModelNumber And SerialNumber = CurrentControlPCASerialNumber Then
                    ReturnMessage = ""
                    Return True
                ElseIf Not ModelNumber = CurrentModelNumber And SerialNumber = CurrentControlPCASerialNumber Then
                    ReturnMessage = "Models do not match!"
                    Return False
                ElseIf ModelNumber = CurrentModelNumber And Not SerialNumber = CurrentControlPCASerialNumber Then
                    ReturnMessage = "Serial Numbers do not match!"
                    Return False
                ElseIf Not ModelNumber = CurrentModelNumber And Not SerialNumber = CurrentControlPCASerialNumber Then
                    ReturnMessage = "Model and Serial Numbers do not match!"
                    Return False
                End If

        End Select

    End Function

    ''' <summary>
    ''' Only a list of more than one unit is evaluated. Nothing or a single unit falls through and
    ''' returns False without touching the per-unit flags.
    ''' </summary>
    Private Function doAnyInvertersRequireUpdate() As Boolean
        Dim NewFW As Boolean

        Dim NeedsUpdate As Boolean = False
        Dim NeedsDifferentVersion As Boolean = False
        Dim ReturnedVer As UInt16

        Dim ThisSIS As UShort
        Dim ThisStringInverter As UShort
        Dim SisIsSupported As Boolean

        If mMultiPhase.MultiPhaseListOfSerials Is Nothing Then
        ElseIf mMultiPhase.MultiPhaseListOfSerials.Length > 1 Then

            Dim GatewayCounter As Integer
            For GatewayCounter = 0 To mMultiPhase.MultiPhaseListOfSerials.Length - 1

                ThisSIS = mMultiPhase.MultiPhaseListOfStringInverterSupported(GatewayCounter)
                ThisStringInverter = CUShort(fnConvertStringInverterConfigToStringInverterSupportRequired(mMultiPhase.MultiPhaseListOfStringInverterConfigured(GatewayCounter)))
                ' The configured string inverter is supported only when all its required bits are
                ' set in the unit's mask: &H5 covers &H4 but not &H6.
                SisIsSupported = (ThisSIS And ThisStringInverter) = ThisStringInverter

                ReturnedVer = FindAnEmbeddedFirmwareVersionToMatchSIS(ThisStringInverter)

                ' Analyse SPPRO Fw version
                If mMultiPhase.MultiPhaseListOfStoredSoftwareVersion(GatewayCounter) >= ReturnedVer Then

                    NewFW = True
                    NeedsDifferentVersion = True
                    ' This method only ever sets the wait flags, never clears them.
                    MustWaitToInstallFirmwareForSPPRO = True

                ElseIf mMultiPhase.MultiPhaseListOfStoredSoftwareVersion(GatewayCounter) > 0 Then

                    NewFW = False
                    NeedsDifferentVersion = True
                    MustWaitToInstallFirmwareForSPPRO = True

                Else

                    NewFW = (mMultiPhase.MultiPhaseListOfSoftwareVersion(GatewayCounter) >= ReturnedVer) And (SisIsSupported)
                    NeedsUpdate = NeedsUpdate Or Not NewFW

                End If

                ' While btnMakeAllSpproNeedUpdate is disabled, every unit is marked as needing SP
                ' PRO firmware. The ACC flag below works the same way with
                ' btnMakeAllAccNeedUpdate.
                mMultiPhase.MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(GatewayCounter) = Not NewFW Or Not btnMakeAllSpproNeedUpdate.Enabled


                ' Analyse ACC Fw version
                ReturnedVer = FindAnEmbeddedFirmwareVersionToSuitACC()

                If mMultiPhase.MultiPhaseListOfACCStoredSoftwareVersion(GatewayCounter) >= ReturnedVer Then

                    NewFW = True
                    NeedsDifferentVersion = True
                    MustWaitToInstallFirmwareForACC = True

                ElseIf mMultiPhase.MultiPhaseListOfACCStoredSoftwareVersion(GatewayCounter) > 0 Then

                    NewFW = False
                    NeedsDifferentVersion = True
                    MustWaitToInstallFirmwareForACC = True

                Else

                    ' The ACC check has no string inverter condition.
                    NewFW = mMultiPhase.MultiPhaseListOfACCSoftwareVersion(GatewayCounter) >= ReturnedVer
                    NeedsUpdate = NeedsUpdate Or Not NewFW

                End If

                mMultiPhase.MultiPhaseListOfFirmwareNeedsUpdating_ACC(GatewayCounter) = Not NewFW Or Not btnMakeAllAccNeedUpdate.Enabled

            Next GatewayCounter

            ' True if any unit is behind, any unit has a stored version, or either force button is
            ' disabled.
            NeedsUpdate = NeedsUpdate Or NeedsDifferentVersion Or Not btnMakeAllSpproNeedUpdate.Enabled Or Not btnMakeAllAccNeedUpdate.Enabled
            Return NeedsUpdate

        End If

    End Function

End Class
