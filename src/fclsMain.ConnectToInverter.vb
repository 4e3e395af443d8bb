Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form
    Function ConnectToInverter(ByVal ConnectionType As enConnectionType, ByVal NameOfComportToConnectTo As String, ByVal UseSplashScreen As Boolean, _
    ByVal Baudrate As Integer, ByVal ConnectionPurpose As enConnectionPurpose) As Integer


        ' Function returns result of connection.
        ' 0    = Failed to connect
        ' 1    = Succeeded
        ' 2    = Firmware needs updating
        ' 3    = Program needs updating

        Dim ModemRate As Integer

        Dim i, j As Integer
        Dim WeNeedToUpdateSPLink As Boolean
        Dim WeNeedToUpdateFirmware As Boolean
        Dim SkipLoginDM As Boolean = False

        ' Only a stored value of 1 enables wall-time sampling; a missing value reads as 0.
        SampleReadingsByWallTime = GetRegistryValueDWord("SampleReadingsByWallTime", 0, "") = 1

        GetRidOfSplashScreen()
        subSaveConfigSettingsToFirmwareTempConfigSettings()

        ' The progress form is always created, but it is shown only with UseSplashScreen. Every
        ' report call passes that flag along.
        Dim MyForm As New splashShowProgress
        If UseSplashScreen = True Then MyForm.Show(Me)
        HaveReadTheHardwareVersion = False
        HaveReadTheSoftwareVersion = False

        Try

            ' Set this to the maximum amount of retries we will allow ( default to 10)
            MaxNumberOfMessagesAllowedInSystem = 10

            ' MaxNumberOfMessagesAllowedInSystem starts at 10 for every type. Only
            ' Arvio and SelectLive override it, along with MultiPhaseSplinkTimeout.
            Select Case ConnectionType
                Case enConnectionType.Network
                    MaxCommAttempts = 30
                Case enConnectionType.Arvio
                    MaxCommAttempts = 30
                    MaxNumberOfMessagesAllowedInSystem = 3
                    MultiPhaseSplinkTimeout = 10000
                Case enConnectionType.SelectLive
                    MaxCommAttempts = 10
                    MaxNumberOfMessagesAllowedInSystem = 2
                    MultiPhaseSplinkTimeout = 10000

                Case Else
                    MaxCommAttempts = 10
            End Select

            If UseFTDI_USB Then
                MyForm.ReportConnectProgress("Opening USB Device...", UseSplashScreen, 20)
            ElseIf UseSerial Then
                MyForm.ReportConnectProgress("Opening COM Port...", UseSplashScreen, 20)
            ElseIf ConnectionType = enConnectionType.SelectLive Then
                MyForm.ReportConnectProgress("Contacting Select.live Server...", UseSplashScreen, 20)
            ElseIf ConnectionType = enConnectionType.Arvio Then
                MyForm.ReportConnectProgress("Contacting E-Maxx Service...", UseSplashScreen, 20)
            Else
                MyForm.ReportConnectProgress("Opening Network...", UseSplashScreen, 20)
            End If

            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                ' The function returns Integer, so False comes back as 0, the failure code listed
                ' above. Every early exit in this method relies on that conversion.
                Return False
            End If
            ChangeConnectionStatus(enConnectionStatus.Connecting_InitialisingConnection)

            StopReadingNetwork = True
            ' A blank rate box defaults to 57600. For USB, and for serial (or the USB cases in the
            ' condition below) outside Testing, the scans may rewrite the box. Baudrate is then
            ' re-read from the box, replacing the argument. Non-numeric text gives 0.
            If Me.cbComRate.Text = "" Then Me.cbComRate.Text = "57600"
            If UseFTDI_USB Then
                ScanUSBConnectionBaudRate(Me.cbComRate.Text)
                Baudrate = Int(Val(Me.cbComRate.Text))
            End If

            ' Serial scanning applies to the Serial type, and to USB when either the wireless
            ' entry is selected or UseSerial is set.
            If ConnectionType = enConnectionType.Serial Or ((ConnectionType = enConnectionType.USB) And ((cbUsbDevices.Text = "ZigBee Wireless Connection") Or UseSerial)) Then
                If ConnectionPurpose <> enConnectionPurpose.Testing Then
                    ScanSerialPortConnectionBaudRate(Me.cbComPort.Text, Me.cbComRate.Text)
                    Baudrate = Int(Val(Me.cbComRate.Text))
                End If
            End If

            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            If UseSerial = True Then
                With Me.SerialPort
                    ' Only set up the port if it is not already open.
                    If .IsOpen = False Then
                        ' Now open it.
                        Try

                            .PortName = NameOfComportToConnectTo
                            .BaudRate = Baudrate

                            .DtrEnable = True
                            .Handshake = Handshake.None
                            .Parity = Parity.None
                            .StopBits = StopBits.One
                            .DataBits = 8

                            .ReadTimeout = 1000 * 8
                            .WriteTimeout = 1000 * 8
                            .ReadBufferSize = RxBufferSize

                            .Open()
                            .DiscardOutBuffer()

                            If ConnectionType = enConnectionType.Wireless Or ((ConnectionType = enConnectionType.USB) And (Me.cbUsbDevices.Text = "ZigBee Wireless Connection")) Then
                                ' We need to sleep here to allow for the zigbee to power up and boot up
                                Threading.Thread.Sleep(1100)
                            End If
                            ' Calculate the number of bits per byte

                            NumberOfBitsPerByte = .DataBits + 2

                            ' Bits per byte start at data bits + 2. One or one-and-a-half stop
                            ' bits add 1, two stop bits add 2, and any parity adds 1. With 8 data
                            ' bits, one stop bit and no parity this gives 8 + 2 + 1 = 11.
                            Select Case .StopBits
                                Case StopBits.None

                                Case StopBits.One
                                    NumberOfBitsPerByte = NumberOfBitsPerByte + 1
                                Case StopBits.OnePointFive
                                    NumberOfBitsPerByte = NumberOfBitsPerByte + 1
                                Case StopBits.Two
                                    NumberOfBitsPerByte = NumberOfBitsPerByte + 2
                            End Select

                            Select Case .Parity
                                Case Parity.None
                                Case Else
                                    NumberOfBitsPerByte = NumberOfBitsPerByte + 1
                            End Select

                        Catch ex As System.InvalidOperationException
                            MyForm.ReportConnectFailure(Me.cbComPort.Text & " is not available." & vbCrLf & "Check that the COM Port is not in use" & vbCrLf & "and try connecting again.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False

                        Catch ex As System.UnauthorizedAccessException
                            MyForm.ReportConnectFailure(Me.cbComPort.Text & " is not available." & vbCrLf & "Check that the COM Port is not in use" & vbCrLf & "and try connecting again.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False

                        Catch ex As System.ArgumentOutOfRangeException
                            MyForm.ReportConnectFailure("Error: One or more of the properties for this COM Port are invalid", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False

                        Catch ex As System.IO.IOException
                            ' In a Testing connection an IOException ends the attempt without a
                            ' dialog.
                            If Not ConnectionPurpose = enConnectionPurpose.Testing Then
                                MyForm.ReportConnectFailure(Me.cbComPort.Text & " could not be accessed." & vbCrLf & "Check that the COM Port is not in use" & vbCrLf & "and try connecting again.", UseSplashScreen)
                            End If
                            subDisConnect(False, False)
                            Return False

                        Catch ex As System.ArgumentException
                            ' This handler catches only ArgumentException that is not
                            ' ArgumentOutOfRangeException. The more specific handler above must
                            ' stay first, because that type derives from this one and would
                            ' otherwise never be reached.
                            MyForm.ReportConnectFailure("Error: The port name does not begin with 'COM'", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False
                        End Try

                        If .IsOpen = False Then
                            MyForm.ReportConnectFailure("Error: Cannot open port: " & Me.cbComPort.Text & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False
                        End If
                    End If
                End With

            ElseIf UseFTDI_USB = True Then
                Try
                    ' A positive handle left over from before blocks a new open.
                    If FT_Handle > 0 Then
                        MyForm.ReportConnectFailure("Error, device already still open", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If
                    Dim DeviceIndex As Integer
                    DeviceIndex = GetUsbDeviceIndex(Me.cbUsbDevices)
                    If DeviceIndex = -1 Then
                        MyForm.ReportConnectFailure("No USB device selected", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If


                    ' Only status 3 is retried, with up to five opens. Success or any other status
                    ' leaves the loop at once and is judged below. The countdown shown is 5, 4, 3,
                    ' 2, 1.
                    For i = 0 To 4
                        FT_Status = FT_OpenByIndex(DeviceIndex, FT_Handle)
                        If Not (FT_Status = 3) Then Exit For
                        MyForm.ReportConnectProgress("USB device did not open. Retrying... " & 5 - i, UseSplashScreen, 1000)
                    Next

                    If Not (FT_Status = FT_OK) Then
                        If (FT_Status = 3) Then
                            MyForm.ReportConnectFailure("USB device did not open. It could be in use.", UseSplashScreen)
                        ElseIf (FT_Status = FT_DEVICE_NOT_FOUND) Then
                            MyForm.ReportConnectFailure("Error: The selected USB device is missing. " & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        Else
                            MyForm.ReportConnectFailure("Error: The USB device returned error " & FT_Status, UseSplashScreen)
                        End If
                        subDisConnect(False, False)
                        Return False
                    End If

                    FT_Status = FT_ResetDevice(FT_Handle)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)

                    FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or FT_PURGE_TX)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)
                    '// Configure the device.

                    FT_Status = FT_SetBaudRate(FT_Handle, Baudrate)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)
                    ' // Data format = 8 bits, 1 stop, no parity bit
                    FT_Status = FT_SetDataCharacteristics(FT_Handle, FT_BITS_8, FT_STOP_BITS_1, FT_PARITY_NONE)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)
                    ' // No handshaking
                    FT_Status = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, FT_Current_XOn_Char, FT_Current_XOff_Char)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)
                    ' // Set RTS.
                    FT_Status = FT_SetRts(FT_Handle)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)
                    ' // Set DTR.
                    FT_Status = FT_SetDtr(FT_Handle)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)

                    ' Set the read/write time-outs.
                    FT_Status = FT_SetTimeouts(FT_Handle, 5000, 2000)
                    If Not (FT_Status = FT_OK) Then Return fnUsbSetupFailed(MyForm, UseSplashScreen)

                    ' Calculate the number of bits per byte
                    NumberOfBitsPerByte = 10
                    NumberOfBitsPerByte = NumberOfBitsPerByte + 1

                Catch ex As Exception
                    subDisConnect(False, False)
                    Return False
                End Try

                If Me.cbUsbDevices.Text = "ZigBee Wireless Connection" Then
                    ' We need to sleep here to allow for the zigbee to power up and boot up
                    Threading.Thread.Sleep(1100)
                End If
            Else
                If ConnectionType = enConnectionType.Network Then

                    ' A host name is resolved first, only to confirm it exists. If resolution
                    ' fails, the attempt stops before SerialPort_Open.
                    If Not IsValidIP(Me.tbIPAddress.Text) Then
                        Dim MyDomainIP As String

                        MyDomainIP = GetIPFromDomain(Me.tbIPAddress.Text)
                        If IsValidIP(MyDomainIP) = False Then
                            MyForm.ReportConnectFailure("Error: Cannot establish network connection to the SP PRO." & vbCrLf & vbCrLf & "The network host does not exist.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False
                        End If

                    End If

                End If

                ' 0 means success and falls through. Every other code ends the connection with its
                ' matching message.
                Select Case SerialPort_Open(MyForm, UseSplashScreen, 20)
                    Case 0
                    Case 11, 10
                        MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live server." & vbCrLf & vbCrLf & "A Username or Password was not provided.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    Case 9
                        MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live server." & vbCrLf & vbCrLf & "The Username and Password combination is rejected.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    Case 7
                        MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live server." & vbCrLf & vbCrLf & "The server could not be found.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False

                    Case 8
                        MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live server." & vbCrLf & vbCrLf & "The server failed to authenticate.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False

                    Case 10060
                        MyForm.ReportConnectFailure("Error: Cannot establish network connection to the SP PRO." & vbCrLf & vbCrLf & "Network host did not respond.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False

                    Case 10061
                        MyForm.ReportConnectFailure("Error: Cannot establish network connection to the SP PRO." & vbCrLf & vbCrLf & "It appears to be in use.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False

                    Case Else
                        MyForm.ReportConnectFailure("Error: Cannot establish network connection to the SP PRO." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False

                End Select

                If ConnectionType = enConnectionType.SelectLive Then

                    MyForm.ReportConnectProgress("Login Success. Getting device information ...", UseSplashScreen, 20)

                    Me.lbSelectLiveSerials.Items.Clear()
                    Me.lbSelectLiveSerials.Visible = False
                    Me.lbDetectedDevices.Visible = False

                    Dim Available_devices() As String = GetSelectLiveDeviceList()
                    Dim Available_Serial As String = ""

                    ' The serial box is matched against the account's device list by exact,
                    ' case-sensitive comparison. With no match and one device, that device is used
                    ' and written into the box. With several devices, they are listed and the
                    ' attempt ends so the user can pick one and connect again.
                    For Each item As String In Available_devices
                        If item = Me.tbSerialNumber.Text Then
                            Available_Serial = item
                        End If
                    Next
                    If Available_Serial = "" Then
                        Select Case Available_devices.Length
                            Case 0
                                MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live." & vbCrLf & vbCrLf & "There are no Select.live devices attached to this account.", UseSplashScreen)
                                subDisConnect(False, False)
                                Return False
                            Case 1
                                Available_Serial = Available_devices(0)
                                Me.tbSerialNumber.Text = Available_Serial

                            Case Is > 1
                                Me.lbDetectedDevices.Visible = True
                                Me.lbSelectLiveSerials.Visible = True
                                Me.lbSelectLiveSerials.Items.AddRange(Available_devices)
                                tabConnection.Focus()
                                MyForm.ReportGenericFailure("Muliple Select.live devices available", "Please select a Select.live device from the detected device list," & vbCrLf & "then Connect again.")
                                subDisConnect(False, False)
                                Return False


                        End Select
                    End If

                    ' Only the four listed outcomes fail; any other result continues.
                    Dim SelectedDevice As enConnectResult = SelectDevice(Available_Serial)
                    Select Case SelectedDevice
                        Case enConnectResult.OFFLINE, enConnectResult.BUSY, enConnectResult.REJECTED, enConnectResult.NOANSWER

                            Select Case SelectedDevice
                                Case enConnectResult.OFFLINE
                                    MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live device." & vbCrLf & vbCrLf & "The Select.live device is currently offline.", UseSplashScreen)
                                Case enConnectResult.REJECTED
                                    MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live device." & vbCrLf & vbCrLf & "This Select.live device is not attached to this account.", UseSplashScreen)
                                Case enConnectResult.BUSY
                                    MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live device." & vbCrLf & vbCrLf & "It appears to be in use.", UseSplashScreen)
                                Case enConnectResult.NOANSWER
                                    MyForm.ReportConnectFailure("Error: Cannot establish a connection to Select.live device." & vbCrLf & vbCrLf & "The Select.live device failed to respond.", UseSplashScreen)
                            End Select

                            subDisConnect(False, False)
                            Return False


                    End Select

                End If
            End If
            Application.DoEvents()


            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            If ConnectionType = enConnectionType.Modem Then
                'Modem was selected, now we dial up to the other end...
                MyForm.ReportConnectProgress("Establishing modem connection...", UseSplashScreen, 20)
                Dim ModemString, TempString As String

                With Me.SerialPort
                    Dim result As String
                    Dim LongDelayVariable As Integer
                    'First, shut down the port if it is already open.

                    If .IsOpen = True Then .Close()

                    ' The modem is always probed at 115200 first. Only the standard-modem branch
                    ' reopens at the Baudrate argument; the other branch keeps 115200 for the rest
                    ' of the session.
                    .BaudRate = 115200
                    .Open()

                    'Flush the modem buffer to make sure that all response
                    'band width gets thrown away.
                    TempString = ""
                    Do While .BytesToRead <> 0
                        TempString = TempString & ChrW(.ReadByte())
                    Loop

                    'First make sure if we are talking to a modem
                    .Write("AT" & vbCr & vbLf)
                    System.Threading.Thread.Sleep(FTDI_RetryWait)

                    ' Here we send a special command to the modem
                    '   AT =  required for AT style command set
                    '     I = Inquire on the presence of the board
                    '     4 = The command is asking for result of it's ROM check
                    .Write("ATI4" & vbCr & vbLf)
                    System.Threading.Thread.Sleep(200)
                    Application.DoEvents()
                    TempString = .ReadExisting.ToString
                    ' InStr returns 0 when the marker is absent from the ATI4 reply, and that
                    ' selects the standard-modem path.
                    If InStr(TempString, "MAXON") = 0 Then
                        ' There is no 'MAXON' in the command, therefore it is a standard modem, not a maxon modem
                        If .IsOpen = True Then .Close()
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        .BaudRate = Baudrate
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        .Open()
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        ' Try sending the reset command..
                        .Write("AT" & vbCr & vbLf)
                        System.Threading.Thread.Sleep(500)
                        Application.DoEvents()
                        .Write("AT" & vbCr & vbLf)
                        System.Threading.Thread.Sleep(500)

                        Application.DoEvents()
                        .Write("AT&FE0Q0V1X4M1&K0&C1&D3&S1S0=0&M0&Q6" & vbCr)
                    Else
                        ' There is a 'MAXON' in the command, therefore it is a maxon modem
                        .Write("AT&K0" & vbCr & vbLf)
                        .Write("ATE0" & vbCr & vbLf)
                        .Write("ATs0=0" & vbCr & vbLf)
                        .Write("ATQ0" & vbCr & vbLf)
                        .Write("ATV1" & vbCr & vbLf)
                        .Write("ATX4" & vbCr & vbLf)
                        .Write("ATM1" & vbCr & vbLf)
                        .Write("ATL2" & vbCr & vbLf)
                    End If

                    ' In leiu of correct syncronisation
                    System.Threading.Thread.Sleep(1000)
                    Application.DoEvents()

                    'Flush the modem buffer to make sure that all response
                    'band width gets thrown away. Sometimes it is syncronised, and other times it isn't, don't know why...
                    ModemString = ""
                    ModemString = .ReadExisting.ToString

                    .Write("AT" & vbCr & vbLf)
                    System.Threading.Thread.Sleep(1000)
                    Application.DoEvents()

                    'Flush the modem buffer to make sure that all response
                    'band width gets thrown away.
                    ModemString = ""
                    ModemString = .ReadExisting.ToString

                    ' Only an OK reply to the plain AT just sent counts as a live modem. Anything
                    ' else goes through one reinitialise attempt before failing.
                    If InStr(ModemString, "OK") = 0 Then

                        MyForm.ReportConnectProgress("Trying to initialise modem...", UseSplashScreen, 20)

                        If fnReinitialiseNonRespondingModem() = False Then
                            MyForm.ReportConnectFailure("The local modem does not appear to be connected or switched on." & vbCrLf & vbCrLf & "Please check the connection and try again.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False
                        End If
                    End If

                    If Me.tbModemInit.Text <> "" Then
                        MyForm.ReportConnectProgress("Initialising modem...", UseSplashScreen, 20)
                        ' The user's init text gets the AT prefix added here; a blank box skips
                        ' this step.
                        .Write("AT" & Me.tbModemInit.Text & vbCr & vbLf)
                        System.Threading.Thread.Sleep(100)
                    End If

                    TempString = ""
                    Do While .BytesToRead <> 0
                        TempString = TempString & ChrW(.ReadByte())
                    Loop

                    MyForm.ReportConnectProgress("Dialing modem...", UseSplashScreen, 20)

                    'Then we can start dialing up....

                    .Write("ATD" & Me.tbModemNumber.Text & vbCr & vbLf)

                    result = ""
                    LongDelayVariable = 0
                    ' LongDelayVariable counts one-second sleeps. The check runs before each
                    ' sleep, so the dialing error appears after 101 seconds with no bytes.
                    Do While ((.BytesToRead = 0))
                        If LongDelayVariable > 100 Then
                            'Error that we waited for 100 seconds and we didn't get an answer from the modem, exit and error

                            MyForm.ReportConnectFailure("The local modem did not respond to the dialing command." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False
                        End If
                        Application.DoEvents()
                        System.Threading.Thread.Sleep(1000)
                        Application.DoEvents()
                        LongDelayVariable = LongDelayVariable + 1
                    Loop

                    ' Wait 50 milliseconds after the start of a comms to the device
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                    Application.DoEvents()
                    Do While ((.BytesToRead <> 0))
                        result = result & ChrW(.ReadByte())
                        Application.DoEvents()
                    Loop
                    ' Drops the first two characters ahead of the reply word. The wait above ends
                    ' once any byte is present. If only one character arrived, Remove throws and
                    ' the outer Catch reports the failure.
                    result = result.Remove(0, 2)

                    ' A CONNECT reply with no number makes Val return 0, which is then treated as
                    ' 2400. "CONNECT 9600" gives 9600.
                    If String.Compare(result, 0, "CONNECT", 0, "CONNECT".Length) = 0 Then
                        ModemRate = Val(result.Remove(0, "CONNECT".Length))
                        If ModemRate = 0 Then ModemRate = 2400

                        MyForm.ReportConnectProgress("Modem connection succesful." & vbCrLf & vbCrLf & "Link speed = " & ModemRate, UseSplashScreen, 20)

                    ElseIf InStr(result, "NO CARRIER") Then
                        MyForm.ReportConnectFailure("Modem dialing error: No carrier." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    ElseIf InStr(result, "ERROR") Then
                        MyForm.ReportConnectFailure("Modem dialing error: Dialed number suspected to be too long." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    ElseIf InStr(result, "NO DIALTONE") Then
                        MyForm.ReportConnectFailure("Modem dialing error: No dialtone." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    ElseIf InStr(result, "BUSY") Then
                        MyForm.ReportConnectFailure("Modem dialing error: Line busy." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    ElseIf InStr(result, "NO ANSWER") Then
                        MyForm.ReportConnectFailure("Modem dialing error: No answer." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    Else
                        MyForm.ReportConnectFailure("Modem dialing error: Undetectable error." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If

                    ' Once we have established connection with the modem, sleep for 1 seconds.
                    ' It should really be changed to detect when all carrier tones have ceased
                    ' but this isn't possible at the moment.
                    System.Threading.Thread.Sleep(1000)

                End With

            End If

            Dim ExtraPurgeForNetwork As Integer = 0
            If ConnectionType = enConnectionType.Network Or ConnectionType = enConnectionType.SelectLive Or ConnectionType = enConnectionType.Arvio Then
                ' Network-type links purge with half the satellite delay. Assigning the Double to
                ' an Integer rounds it: 1500 gives 750, and 5 gives 2 because 2.5 rounds to even.
                ExtraPurgeForNetwork = SatelliteNetworkDelay / 2
            End If
            PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            ' Number of waits after the command has been resent
            Dim TotalNumberOfRetries_ForPresence As Integer = 100
            Dim ItimeOutTimeMS As Integer
            Dim ResendCommandDueToLackOfAnsewerDelay_ForPresence As Integer

            ' A connection type not listed here leaves both values at 0. The first resend test
            ' would then divide by zero, and the outer Catch would report the failure.
            Select Case ConnectionType
                Case enConnectionType.Serial
                    ItimeOutTimeMS = 800
                    ResendCommandDueToLackOfAnsewerDelay_ForPresence = 200
                Case enConnectionType.Modem
                    ItimeOutTimeMS = 3000
                    ResendCommandDueToLackOfAnsewerDelay_ForPresence = 600
                Case enConnectionType.Network, enConnectionType.SelectLive, enConnectionType.Arvio
                    ItimeOutTimeMS = 800
                    ResendCommandDueToLackOfAnsewerDelay_ForPresence = 200
                Case enConnectionType.Wireless
                    ItimeOutTimeMS = 1500
                    ResendCommandDueToLackOfAnsewerDelay_ForPresence = 200
                Case enConnectionType.USB
                    Select Case Me.cbUsbDevices.Text
                        Case "ZigBee Wireless Connection"
                            ItimeOutTimeMS = 800
                            ResendCommandDueToLackOfAnsewerDelay_ForPresence = 200
                        Case Else
                            ItimeOutTimeMS = 500
                            ResendCommandDueToLackOfAnsewerDelay_ForPresence = 100
                    End Select
            End Select

            Dim i_ForPresence As Integer = 0
            Dim ReadCommand2(100) As Byte

            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            MyForm.ReportConnectProgress("Detecting presence of SP PRO...", UseSplashScreen, 20)

            ' Send command to inverter to ask which port it is connected to.
            Dim Result_Read(11) As Byte
            Dim ReadCommand As Byte()
            Dim TimeTakenToDetectInverter As TimeSpan

            Dim TimeAtStartOfDetectionOfPresenceOfInverter As DateTime = Now

            SocketReadData = Nothing

            Dim TXMessage_ForPresence As New clsMessage
            TXMessage_ForPresence.SetWithCreatedReadRequest(40960, 0, enFrom.cleared)
            If fnSendRequest(TXMessage_ForPresence) = False Then
                'TX Buffer is full, return an error
                MyForm.ReportConnectFailure("SP LINK could not access the SP PRO." & vbCrLf & "A valid connection could not be established.", UseSplashScreen)
                subDisConnect(False, False)
                Return False
            End If

            ' i_ForPresence counts loop passes, not milliseconds. Each pass sleeps FTDI_RetryWait,
            ' so the real timeout depends on that value. With the Serial settings (limit 800,
            ' resend every 200), resends happen at 200, 400 and 600. Each resend adds 100 and the
            ' pass adds 1, so the next multiple of 200 is still reached, and the loop gives up at
            ' 800 after three resends.
            i_ForPresence = 1

            Do

                If ConnectionStatus = enConnectionStatus.Disconnected Then
                    Return False
                End If

                If SerialPort_BytesToRead(0) >= Result_Read.Length Then
                    For j = 0 To Result_Read.Length - 1
                        Result_Read(j) = SerialPort_ReadByte(0)
                    Next
                    If ConnectionType = enConnectionType.Network Then
                        ' A network reply with zeros in bytes 0, 2 and 4 and &HA0 in byte 3 has
                        ' bytes 0 and 1 rewritten. This happens before the multiphase block check
                        ' and the CRC check below.
                        If Result_Read(0) = 0 And Result_Read(2) = 0 And Result_Read(3) = &HA0 And Result_Read(4) = 0 Then
                            Result_Read(0) = &H51
                            Result_Read(1) = &H0
                        End If
                    End If
                    ' Four 'Z' bytes in positions 2 to 5 end the attempt at once, with no CRC
                    ' check.
                    If Result_Read(2) = Asc("Z") And Result_Read(3) = Asc("Z") And Result_Read(4) = Asc("Z") And Result_Read(5) = Asc("Z") Then
                        MyForm.ReportGenericFailure("Multiphase connection blocked", "Connection can only be made via the L1 System Controller SP PRO.")
                        subDisConnect(False, False)
                        Return False
                    End If

                    ReadCommand = Result_Read
                    ' The port number is little-endian: byte 9 is the high byte and byte 8 the low
                    ' byte. Bytes 8 = &H02 and 9 = &H00 give 2. Bytes &HFF, &HFF give 65535, which
                    ' asks for a login. The emulated port keeps only the low byte, so 65535
                    ' becomes 255.
                    SP_PROComportWeAreTalkingTo = Result_Read(9) * CInt(&H100) + Result_Read(8)
                    SP_PROComportWeAreEmulating = (SP_PROComportWeAreTalkingTo And &HFF)

                    If SP_PROComportWeAreTalkingTo = SP_PROComportWeAreEmulating Then
                        Exit Do
                    Else
                        Exit Do
                    End If
                Else
                    ' Otherwise if we haven't got all the serial data and it is the retry-th loop
                    If (((i_ForPresence Mod ResendCommandDueToLackOfAnsewerDelay_ForPresence) = 0)) Then
                        ' Not enough serial data in buffer after a full cycle in the loop, resend the command

                        PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                        fnSendRequest(TXMessage_ForPresence)
                        For j = 0 To TotalNumberOfRetries_ForPresence
                            Application.DoEvents()
                            Threading.Thread.Sleep(FTDI_RetryWait)
                            Application.DoEvents()
                            ' Give the user a chance to bomb out of the connection to the Inverter
                            If MyForm.CancelButtonWasPushed = True Then
                                subDisConnect(False, False)
                                Return False
                            End If
                        Next j
                        ' The jump of 100, plus the 1 added at the bottom of the pass, carries the
                        ' counter past the next multiple when the resend interval is 100. Plain
                        ' USB (limit 500) therefore resends at 100 and 300 only, skipping 200 and
                        ' 400.
                        i_ForPresence = i_ForPresence + TotalNumberOfRetries_ForPresence
                        If RAndDModeEnabled And SkipLoginDM Then MsgBox("Retrying Login #0, Get Port")
                    End If

                End If
                Application.DoEvents()
                Threading.Thread.Sleep(FTDI_RetryWait)
                Application.DoEvents()

                i_ForPresence = i_ForPresence + 1
                If i_ForPresence >= ItimeOutTimeMS Then
                    Exit Do
                End If
                If MyForm.CancelButtonWasPushed = True Then
                    subDisConnect(False, False)
                    Return False
                End If
            Loop

            ' If we didn't time out during the page requests, then assume a valid connection and continue
            If i_ForPresence >= ItimeOutTimeMS Then
                MyForm.ReportConnectFailure("An SP PRO was not detected." & vbCrLf & "Check that you are using the correct connection settings " & vbCrLf & "and try connecting again.", UseSplashScreen)
                subDisConnect(False, False)
                Return False
            End If

            Dim ResultCrC As Byte()
            ResultCrC = CalculateCRC(Result_Read)
            ' A frame is accepted only when CalculateCRC over all 12 bytes returns two zero bytes.
            If ((ResultCrC(0) = 0) And (ResultCrC(1) = 0)) Then
                ' Expected value, ALL OK.
                TimeTakenToDetectInverter = Now - TimeAtStartOfDetectionOfPresenceOfInverter
            Else
                ' Otherwise we have an invalid checksum, abort
                MyForm.ReportConnectFailure("Error: Communications failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                subDisConnect(False, False)
                Return False
            End If

            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            ' A port value of 65535 means the SP PRO expects a login first
            If SP_PROComportWeAreTalkingTo = 65535 Then

                ' If we are expecting a login, then login now.
                If Not chkDoNotLogin.Checked Then

                    Dim LoginHash(15) As Byte
                    Dim ResponseHash(7) As UShort
                    Dim LoginSucceeded As Boolean = False

                    Dim PacketForRequestVarianceLogin As New clsMessage
                    Dim PacketForHashResponse As New clsMessage
                    Dim PacketForAcknowledge As New clsMessage
                    Dim PassToUse As String = Me.tbUserAccessPassword.Text

                    PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                    PacketForRequestVarianceLogin.SetWithCreatedReadRequest(&H1F0000, 7, enFrom.cleared)

                    fnSendRequest(PacketForRequestVarianceLogin)
                    i_ForPresence = 1

                    'Wait for 26 bytes to accumulate
                    Do
                        If ConnectionStatus = enConnectionStatus.Disconnected Then
                            Return False
                        End If

                        If SerialPort_BytesToRead(0) >= 26 Then
                            For j = 0 To 25
                                ReadCommand2(j) = SerialPort_ReadByte(0)
                            Next
                            ' Copy the value of the hash into the array
                            For Index As Integer = 8 To 15 + 8
                                ' Bytes 8 through 23 of the 26-byte reply become the 16-byte
                                ' challenge. Index 8 fills LoginHash(0) and Index 23 fills
                                ' LoginHash(15).
                                LoginHash(Index - 8) = ReadCommand2(Index)
                            Next
                            Exit Do
                        Else
                            ' Otherwise if we haven't got all the serial data and it is the retry-th loop
                            If (((i_ForPresence Mod ResendCommandDueToLackOfAnsewerDelay_ForPresence) = 0)) Then
                                ' Not enough serial data in buffer after a full cycle in the loop, resend the command
                                PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                                fnSendRequest(PacketForRequestVarianceLogin)
                                For j = 0 To TotalNumberOfRetries_ForPresence
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(FTDI_RetryWait)
                                    Application.DoEvents()
                                Next j
                                i_ForPresence = i_ForPresence + TotalNumberOfRetries_ForPresence
                                If RAndDModeEnabled And SkipLoginDM Then MsgBox("Retrying Login #1, Get Hash")
                            End If

                        End If
                        Application.DoEvents()
                        Threading.Thread.Sleep(FTDI_RetryWait)
                        Application.DoEvents()

                        i_ForPresence = i_ForPresence + 1
                        If i_ForPresence >= ItimeOutTimeMS Then
                            Exit Do
                        End If
                    Loop

                    ResultCrC = CalculateCRC(ReadCommand2)
                    If ((ResultCrC(0) = 0) And (ResultCrC(1) = 0)) Then
                        ' Expected value, ALL OK.

                    Else
                        ' Otherwise we have an invalid checksum, abort
                        MyForm.ReportConnectFailure("Error: Communications failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If


                    ' Otherwise we have got the variance, so assume we have to keep on talking to it.
                    ' Calculate the hash, and send it off to the inverter.
                    PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                    ' The response is the MD5 of the password combined with the 16 challenge
                    ' bytes, packed into eight 16-bit words (16 bytes). An empty password box is
                    ' still hashed and sent.
                    ResponseHash = MD5CalcHash(CombineHashWithPasswordString(PassToUse, LoginHash))

                    PacketForHashResponse.SetWithCreatedWriteRequest(&H1F0000, ResponseHash, enFrom.cleared)

                    fnSendRequest(PacketForHashResponse)

                    i_ForPresence = 1

                    'Wait for 26 bytes to accumulate
                    Do
                        If ConnectionStatus = enConnectionStatus.Disconnected Then
                            Return False
                        End If

                        If SerialPort_BytesToRead(0) >= 26 Then
                            For j = 0 To 25
                                ReadCommand2(j) = SerialPort_ReadByte(0)
                            Next
                            Exit Do
                        Else
                            ' Otherwise if we haven't got all the serial data and it is the retry-th loop
                            If (((i_ForPresence Mod ResendCommandDueToLackOfAnsewerDelay_ForPresence) = 0)) Then
                                ' Not enough serial data in buffer after a full cycle in the loop, resend the command
                                PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                                fnSendRequest(PacketForHashResponse)
                                For j = 0 To TotalNumberOfRetries_ForPresence
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(FTDI_RetryWait)
                                    Application.DoEvents()
                                Next j
                                i_ForPresence = i_ForPresence + TotalNumberOfRetries_ForPresence
                                If RAndDModeEnabled And SkipLoginDM Then MsgBox("Retrying Login #2, Hash Response")
                            End If

                        End If
                        Application.DoEvents()
                        Threading.Thread.Sleep(FTDI_RetryWait)
                        Application.DoEvents()

                        i_ForPresence = i_ForPresence + 1
                        If i_ForPresence >= ItimeOutTimeMS Then
                            Exit Do
                        End If

                    Loop

                    ResultCrC = CalculateCRC(ReadCommand2)
                    If ((ResultCrC(0) = 0) And (ResultCrC(1) = 0)) Then
                        ' Expected value, ALL OK.
                    Else
                        ' Otherwise we have an invalid checksum, abort
                        MyForm.ReportConnectFailure("Error: Communications failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If

                    PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                    ' Say that the Socket Has no data in it.
                    SocketReadData = Nothing

                    'Now wait for the Login was Accepted packet
                    PacketForAcknowledge.SetWithCreatedReadRequest(&H1F0010, 0, enFrom.cleared)

                    fnSendRequest(PacketForAcknowledge)
                    i_ForPresence = 1

                    'Wait for 12 bytes to accumulate
                    Do
                        If ConnectionStatus = enConnectionStatus.Disconnected Then
                            Return False
                        End If

                        If SerialPort_BytesToRead(0) >= 12 Then
                            For j = 0 To 11
                                ReadCommand2(j) = SerialPort_ReadByte(0)
                            Next
                            ' Check if we have been accepted.
                            If ReadCommand2(8) = 1 Then
                                ' Only a value of exactly 1 in byte 8 counts as accepted. Any
                                ' other value, or running out of passes before 12 bytes arrive,
                                ' leaves LoginSucceeded False. The user then sees the
                                ' wrong-password message and PasswordFailedOnLogin is set.
                                LoginSucceeded = True
                            End If
                            Exit Do

                        Else
                            ' Otherwise if we haven't got all the serial data and it is the retry-th loop
                            If (((i_ForPresence Mod ResendCommandDueToLackOfAnsewerDelay_ForPresence) = 0)) Then
                                ' Not enough serial data in buffer after a full cycle in the loop, resend the command
                                PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                                fnSendRequest(PacketForAcknowledge)
                                For j = 0 To TotalNumberOfRetries_ForPresence
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(FTDI_RetryWait)
                                    Application.DoEvents()
                                Next j
                                i_ForPresence = i_ForPresence + TotalNumberOfRetries_ForPresence
                                If RAndDModeEnabled And SkipLoginDM Then MsgBox("Retrying Login #3, Hash Acknowledge")
                            End If

                        End If
                        Application.DoEvents()
                        Threading.Thread.Sleep(FTDI_RetryWait)
                        Application.DoEvents()

                        i_ForPresence = i_ForPresence + 1
                        If i_ForPresence >= ItimeOutTimeMS Then
                            Exit Do
                        End If
                    Loop


                    If Not LoginSucceeded Then
                        MyForm.ReportConnectFailure("SP LINK Login Failed. Incorrect Password.", UseSplashScreen)
                        subDisConnect(False, False)
                        PasswordFailedOnLogin = True
                        Return False
                    Else
                        PasswordFailedOnLogin = False
                    End If
                    PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                End If

                'Send command to inverter to ask which port it is connected to.
                fnSendRequest(TXMessage_ForPresence)

                i_ForPresence = 1

                Do
                    If ConnectionStatus = enConnectionStatus.Disconnected Then
                        Return False
                    End If

                    If SerialPort_BytesToRead(0) >= 12 Then
                        For j = 0 To 11
                            Result_Read(j) = SerialPort_ReadByte(0)
                        Next
                        ' The port is read again after the login, or after skipping it. If the
                        ' device still answers 65535, the port check further down rejects the
                        ' connection.
                        SP_PROComportWeAreTalkingTo = Result_Read(9) * CInt(&H100) + Result_Read(8)
                        SP_PROComportWeAreEmulating = (SP_PROComportWeAreTalkingTo And &HFF)

                        If SP_PROComportWeAreTalkingTo = SP_PROComportWeAreEmulating Then
                            Exit Do
                        Else
                            Exit Do
                        End If
                    Else
                        ' Otherwise if we haven't got all the serial data and it is the retry-th loop
                        If (((i_ForPresence Mod ResendCommandDueToLackOfAnsewerDelay_ForPresence) = 0)) Then
                            ' Not enough serial data in buffer after a full cycle in the loop, resend the command
                            PurgeNetworkSerialPortBuffer(ExtraPurgeForNetwork)

                            fnSendRequest(TXMessage_ForPresence)
                            For j = 0 To TotalNumberOfRetries_ForPresence
                                Application.DoEvents()
                                Threading.Thread.Sleep(FTDI_RetryWait)
                                Application.DoEvents()
                            Next j
                            i_ForPresence = i_ForPresence + TotalNumberOfRetries_ForPresence
                            If RAndDModeEnabled And SkipLoginDM Then MsgBox("Retrying Login #4, Get Port")
                        End If

                    End If
                    Application.DoEvents()
                    Threading.Thread.Sleep(FTDI_RetryWait)
                    Application.DoEvents()

                    i_ForPresence = i_ForPresence + 1
                    If i_ForPresence >= ItimeOutTimeMS Then
                        Exit Do
                    End If

                Loop
                SocketReadData = Nothing

                ' If we didn't time out during the page requests, then assume a valid connection and continue
                If i_ForPresence >= ItimeOutTimeMS Then
                    MyForm.ReportConnectFailure("An SP PRO was not detected." & vbCrLf & "Check that you are using the correct connection settings " & vbCrLf & "and try connecting again.", UseSplashScreen)
                    subDisConnect(False, False)
                    Return False
                End If

                ResultCrC = CalculateCRC(Result_Read)
                If ((ResultCrC(0) = 0) And (ResultCrC(1) = 0)) Then
                    ' Expected value, ALL OK.
                    TimeTakenToDetectInverter = Now - TimeAtStartOfDetectionOfPresenceOfInverter
                Else
                    ' Otherwise we have an invalid checksum, abort
                    MyForm.ReportConnectFailure("Error: Communications failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                    subDisConnect(False, False)
                    Return False
                End If
            End If

            ' StopReadingNetwork stays True through the presence check and the login, and is
            ' cleared only once the port is known.
            StopReadingNetwork = False

            ' Start this clock timer going now, so that we can calculate the link delay.
            TimeAtStartOfDetectionOfPresenceOfInverter = Now

            Dim TXMessage_ForPresenceOnExpectedComport As New clsMessage

            ' Only emulated ports 1 and 2 are accepted. If the login was skipped and the device
            ' still answers 65535, the emulated value is 255 and the attempt ends here.
            Select Case SP_PROComportWeAreEmulating
                Case 1
                    TXMessage_ForPresenceOnExpectedComport.SetWithCreatedReadRequest(40965, 0, enFrom.cleared)
                Case 2
                    TXMessage_ForPresenceOnExpectedComport.SetWithCreatedReadRequest(40966, 0, enFrom.cleared)
                Case Else
                    MyForm.ReportConnectFailure("Error: Detection SP PRO's port number failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                    subDisConnect(False, False)
                    Return False
            End Select

            ' This request depends on the emulated port chosen just above, so it cannot be sent
            ' before the port is known.
            If fnSendRequest(TXMessage_ForPresenceOnExpectedComport) = False Then
                'TX Buffer is full, return an error
                MyForm.ReportConnectFailure("SP LINK could not access the COM Port." & vbCrLf & "The COM Port was invalid.", UseSplashScreen)
                subDisConnect(False, False)
                Return False
            End If

            Dim LongResult_Read(11) As Byte
            i_ForPresence = 0

            Do
                Application.DoEvents()

                ' Unlike the loops above, this wait never resends the request. It fails after
                ' ItimeOutTimeMS passes.
                If SerialPort_BytesToRead(0) >= 12 Then
                    For i = 0 To 11
                        LongResult_Read(i) = SerialPort_ReadByte(0)
                    Next

                    Exit Do
                Else
                    ' Check to see if the time has run out
                    If i_ForPresence >= ItimeOutTimeMS Then
                        MyForm.ReportConnectFailure("Detection of SP PRO timed out after " & ItimeOutTimeMS / 100 & " Seconds." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    Else
                        Application.DoEvents()
                        Threading.Thread.Sleep(FTDI_RetryWait)
                        Application.DoEvents()

                        i_ForPresence = i_ForPresence + 1
                    End If
                End If
            Loop


            Dim ReturnBaudrate As String
            Dim SP_PROBaudScaleFactor As Integer


            ResultCrC = CalculateCRC(LongResult_Read)
            If ((ResultCrC(0) = 0) And (ResultCrC(1) = 0)) Then
                ' Expected value, ALL OK.
                TimeTakenToDetectInverter = Now - TimeAtStartOfDetectionOfPresenceOfInverter
                ' Byte 8 of the reply is turned into a display string. "Auto" and "Error" end the
                ' attempt. Any other string is read with Val as the device's rate, and non-numeric
                ' text gives 0.
                ReturnBaudrate = ReturnBaudrateDisplayString(LongResult_Read(8))
                Select Case ReturnBaudrate
                    Case "Auto"
                        MyForm.ReportConnectFailure("Error: Failed to communicate with the SP PRO." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    Case "Error"
                        MyForm.ReportConnectFailure("Error: Failed to communicate with the SP PRO." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    Case Else

                End Select
                SP_PROBaudScaleFactor = Val(ReturnBaudrate)

            Else
                ' Otherwise we have an invalid checksum, abort
                MyForm.ReportConnectFailure("Detection of SP PRO failed." & vbCrLf & "Communications checksum failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                subDisConnect(False, False)
                Return False
            End If

            ' Every rate known for the link goes in, including the modem rate, which stays 0 for
            ' non-modem links. The last argument is fixed at 57600.
            PacingBaudRate = fnGetSlowestBaudrateInLink(ConnectionType, Baudrate, ModemRate, SP_PROBaudScaleFactor, 57600)

            ChangeConnectionStatus(enConnectionStatus.Connecting_ObtainingLinkDelays)

            TXBuffer.Clear()

            ' Wireless links set the tested status directly, so the link-quality loop never runs
            ' for them.
            If ConnectionType = enConnectionType.Wireless Or ((ConnectionType = enConnectionType.USB) And (Me.cbUsbDevices.Text = "ZigBee Wireless Connection")) Then
                ' We aren't going to test for connection speed if we are using ZigBee.

                ChangeConnectionStatus(enConnectionStatus.Connecting_TestingConnection)

            Else


                System.Threading.Thread.Sleep(50)
                Application.DoEvents()

                TXBuffer.AddReadRequestToEnd(40961, 255, enFrom.Read_QuantisingEffectsOfLinkDelays)


                MyForm.ReportConnectProgress("Testing link quality...", UseSplashScreen, 20)

                ' This loop has no pass limit. It leaves only when ConnectionStatus moves from
                ' Connecting_ObtainingLinkDelays to Disconnected or Connecting_TestingConnection.
                ' That status must change somewhere outside this method while DoEvents runs.
                Do

                    Application.DoEvents()
                    ' Check to see if we need to bomb out of this
                    System.Threading.Thread.Sleep(20)
                    Application.DoEvents()

                    ' Check to see if we have succeeded in somehow messing up the connection
                    ' if we have then put up a dialog box with an error message.
                    Select Case ConnectionStatus
                        Case enConnectionStatus.Disconnected
                            MyForm.ReportConnectFailure("The communication link quality test failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                            subDisConnect(False, False)
                            Return False

                        Case enConnectionStatus.Connecting_TestingConnection

                            MyForm.ReportConnectProgress("The communication link quality test succeeded", UseSplashScreen, 20)
                            Exit Do

                        Case enConnectionStatus.Connecting_ObtainingLinkDelays

                    End Select

                Loop

            End If

            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            MyForm.ReportConnectProgress("Initialising communications", UseSplashScreen, 20)

            ' Clear the QuickView Button Pushes
            ' so that quick view does not have any non existant button pushes
            Select Case SP_PROComportWeAreEmulating
                Case 1
                    TXBuffer.AddWriteRequestToEnd(&HA114, New UInt16() {0, 0, 0}, enFrom.Write_QuickView_ClearingButtonPushes)
                Case 2
                    TXBuffer.AddWriteRequestToEnd(&HA117, New UInt16() {0, 0, 0}, enFrom.Write_QuickView_ClearingButtonPushes)
            End Select

            ' Each version field is reset to a marker, 0 or &HFFFE, that the replies replace. The
            ' wait loop below keys on these markers, so a reply that really carries 0 or &HFFFE
            ' keeps it waiting.
            InverterConfigurationSettingsVersionNumber = 0
            InverterServiceSettingsVersionNumber = 0
            InvertermInverterMemoryMapVersionNumber = 0
            InverterEventLoggedDataFormatVersionNumber = 0
            InverterDetailedLoggedDataFormatVersionNumber = 0
            InverterDailySummaryLoggedDataFormatVersionNumber = 0
            InverterStringInverterSupportNumber = 0
            InverterCommsCardAttached = &HFFFE
            InverterCommsCardSoftwareVersion = &HFFFE
            InverterCommsCardRevision = &HFFFE
            InverterRunHours = 9999

            ' ReDim gives 64 empty entries (0 to 63) and drops any list kept from an earlier
            ' connection.
            ReDim MultiPhaseListOfSerialsInAccIncludingZeros(63)

            TXBuffer.AddReadRequestToEnd(&HA007, 24, enFrom.Read_InterfaceVersionNumbers)
            TXBuffer.AddReadRequestToEnd(&HA060, 13, enFrom.Read_DealerTab_RevAndModStatusInfo)
            TXBuffer.AddReadRequestToEnd(&HC145, 0, enFrom.Read_PhaseLabel)
            TXBuffer.AddReadRequestToEnd(&HA028, 5, enFrom.Read_CommonScaleFactors) ' Is not mimiced in area handler, confirm, might want to change this so that it is.
            ConfigSentinelValue = &HFFFE
            TXBuffer.AddReadRequestToEnd(&HCA14, 0, enFrom.Read_ConfigSentinel)

            Do
                ' Check to see if we need to bomb out of this
                If ConnectionStatus = enConnectionStatus.Disconnected Then
                    MyForm.ReportConnectFailure("Initialisation of communications failed." & vbCrLf & vbCrLf & "Please try connecting again.", UseSplashScreen)
                    subDisConnect(False, False)
                    Return False
                End If

                ' This loop has no pass limit. It ends only when every listed field has left its
                ' marker or the status becomes Disconnected. InverterStringInverterSupportNumber
                ' and InverterCommsCardRevision are reset above but are not waited for.
                If (InverterConfigurationSettingsVersionNumber <> 0) And _
                   (InverterServiceSettingsVersionNumber <> 0) And _
                   (InvertermInverterMemoryMapVersionNumber <> 0) And _
                   (InverterEventLoggedDataFormatVersionNumber <> 0) And _
                   (InverterDetailedLoggedDataFormatVersionNumber <> 0) And _
                   (InverterDailySummaryLoggedDataFormatVersionNumber <> 0) And _
                   (InverterCommsCardAttached <> &HFFFE) And _
                   (InverterCommsCardSoftwareVersion <> &HFFFE) And _
                   (ConfigSentinelValue <> &HFFFE) Then

                    ' At this point we should have all the hardware and software information.
                    Exit Do
                End If

                Application.DoEvents()
                System.Threading.Thread.Sleep(20)

            Loop


            ' Determine if we want to block data acquisition 
            ' This should prevent damage to parralled acc/srs units
            ' We do this when we are connected to a acc/srs with Multiphase code 2
            ' Multiphase structure code 2 since we can't detect issues with srs at high voltages
            ' but we can detect issues with parallelling issues at low voltage when connected to an acc system
            Multiphase_BlockAcismScanOrSerialScan = False

            ' This section only activates if Connection type is select.live and the inverter is an Acc or Srs
            If ConnectionType = enConnectionType.SelectLive And InverterCommsCardAttached >= 1 And InverterCommsCardSoftwareVersion < 303 Then
                Multiphase_BlockAcismScanOrSerialScan = True
            End If

            CheckAccForExistingMultiPhaseList()


            ' Inhibit function of new functions
            InhibitNewFunctionsInCommonArea()
            InhibitNewFunctionsInApplicationArea()
            InhibitNewFunctionsInBatteryArea()
            InhibitNewFunctionsInSystemScheduler()
            InhibitNewFunctionsInServiceSettings()

            DisplayNewMemoryMapItems()

            WeNeedToUpdateSPLink = False
            WeNeedToUpdateFirmware = False

            ' Each check compares the device's version with the newest one this build handles:
            ' config 39, service 7, event log 3, detailed log 3, daily summary 5. A device
            ' reporting config 40 sets the flag; 39 does not.
            If 39 < InverterConfigurationSettingsVersionNumber Then
                ' If the Firmware we are connected to is newer than the app we are using then we need to update
                ' SP LINK.
                WeNeedToUpdateSPLink = True

            End If

            If 7 < InverterServiceSettingsVersionNumber Then
                ' If the Firmware we are connected to is newer than the app we are using then we need to update
                ' SP LINK.
                WeNeedToUpdateSPLink = True
            End If

            If 3 < InverterEventLoggedDataFormatVersionNumber Then
                ' If the Firmware we are connected to is newer than the app we are using then we need to update
                ' SP LINK.
                WeNeedToUpdateSPLink = True
            End If

            If 3 < InverterDetailedLoggedDataFormatVersionNumber Then
                ' If the Firmware we are connected to is newer than the app we are using then we need to update
                ' SP LINK.
                WeNeedToUpdateSPLink = True
            End If

            If 5 < InverterDailySummaryLoggedDataFormatVersionNumber Then
                ' If the Firmware we are connected to is newer than the app we are using then we need to update
                ' SP LINK.
                WeNeedToUpdateSPLink = True
            End If

            Dim UpgradeMessage As String
            UpgradeMessage = ""

            ' OK continues with ConnectedToIncompatiableConfigVersion set. Cancel waits 3 seconds,
            ' opens the support page, disconnects and returns 3.
            If WeNeedToUpdateSPLink = True Then
                ' Launch the web based support page
                MyForm.ReportConnectFailureWithOkOption("This version of SP LINK is older than the firmware inside the SP PRO." & vbCrLf & "Press Cancel to launch the SP LINK support web page, " & vbCrLf & "where you can download the latest version of SP LINK." & vbCrLf & "Press OK to continue with limited functionality" + vbCrLf + UpgradeMessage, UseSplashScreen)

                If MyForm.OkButtonWasPushed = True Then
                    ConnectedToIncompatiableConfigVersion = True
                    MyForm.ReportConnectSuccess("", UseSplashScreen, 200)
                    ChangeConnectionStatus(enConnectionStatus.Connected)
                    ' Reset the time of the last L1 so that we can stop the barrage of messages
                    ' from being pulled down.
                    TimeOfLastL1KeepAlive = Now
                Else
                    Application.DoEvents()
                    Threading.Thread.Sleep(3000)
                    Application.DoEvents() ' Allow the program to respond to the load of the web page
                    System.Diagnostics.Process.Start("http://www.splink-support.example/splink?SPLINK=V" + WebCompareSoftwareVersion)
                    ' Disconnect from the SP PRO and return the version to old software
                    subDisConnect(False, False)
                    Return 3

                End If


            ElseIf WeNeedToUpdateFirmware = True Then
                ' Just tell them that they are older....
                MyForm.ReportConnectFailure("SP PRO firmware is too old for this version of SP LINK ." & vbCrLf + UpgradeMessage, UseSplashScreen)
                subDisConnect(False, False)

                Return 2

            Else
                ' Otherwise If everything is OK and we are connected, then exit successfully
                ' and allow the user to use the software to connect

                ChangeConnectionStatus(enConnectionStatus.Connected)
                MustUpdateFirmware = False

                ' Firmware Issues
                If InverterDoesNotSupportConfig Then
                    ' The firmware-update offer appears only for config version below 39. At 39
                    ' the OK flag keeps whatever it held before.
                    If InverterConfigurationSettingsVersionNumber < 39 Then

                        ' The cancel flag is saved before the Yes/No dialog and restored after it.
                        ' Answering No must not look like a cancel to the cancel check near the
                        ' end, which would disconnect.
                        Dim UserCancelledTheConnectionDueToTheDialogBoxBeingCancelled As Boolean = MyForm.CancelButtonWasPushed

                        MyForm.ReportConnectSuccessWithYesNoOption("Not all configuration settings are supported by the SP PRO's firmware." & vbCrLf & "One or more settings have been altered to prevent the SP PRO being sent" & vbCrLf & "a configuration it cannot support. These changes have been highlighted." & vbCrLf & vbCrLf & "Update the SP PRO's firmware now?", UseSplashScreen)
                        ' Change the cancel wasn't pushed bit in the connection report to prevent a colision

                        MyForm.CancelButtonWasPushed = UserCancelledTheConnectionDueToTheDialogBoxBeingCancelled
                    End If
                    If MyForm.OkButtonWasPushed = True Then
                        MustUpdateFirmware = True
                    End If
                Else
                    MyForm.ReportConnectSuccess("", UseSplashScreen, 200)

                End If

                TXBuffer.Open = False
            End If

            GotFirstReadOfClockToCheckTheTimeWith = False
            ' Without the splash, only the clock read is awaited before CheckTime. The identity,
            ' multiphase and site checks in the other branch are skipped.
            If UseSplashScreen = False Then
                TXBuffer.AddReadRequestToEnd(&H1D0000, 7, enFrom.Read_ServiceTab_DateTime_For_Checking_The_Clock)

                Do
                    ' Check to see if we need to bomb out of this
                    If ConnectionStatus = enConnectionStatus.Disconnected Then
                        MyForm.ReportConnectFailure("Please try connecting again", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If

                    If GotFirstReadOfClockToCheckTheTimeWith = True Then
                        Exit Do
                    End If

                    Application.DoEvents()
                    System.Threading.Thread.Sleep(20)

                Loop
                CheckTime()

            Else
                ' At startup time we put into the buffer any special operations to the inverter to setup
                ' block writes or anything else etc
                ' For each different inverter, both code numbers and version numbers.
                MustRebuildMultiPhaseSerialList = False

                '     This needs an evaluation of Memorymap, Firmware version, and Multiphase structure to see if we need to ask for a serial list
                'But currently only memory map and firmware can be assessed
                If (InvertermInverterMemoryMapVersionNumber >= 20) And (InverterCommsCardSoftwareVersion >= 200) Then
                    ' The serial list is rebuilt when it is Nothing or when its first entry is
                    ' "0".
                    If MultiPhaseListOfSerials Is Nothing Then
                        MustRebuildMultiPhaseSerialList = True
                    End If
                    ' This runs only when the list exists, so indexing entry 0 here cannot hit
                    ' Nothing.
                    If MultiPhaseListOfSerials Is Nothing = False Then
                        If MultiPhaseListOfSerials(0) = "0" Then
                            MustRebuildMultiPhaseSerialList = True
                        End If
                    End If

                    If MustRebuildMultiPhaseSerialList = True Then
                        ' The list reply is not ready at once. The write is followed by at least
                        ' 800 ms before the list is requested.
                        TXBuffer.AddWriteRequestToEnd(&HDFDF, New UInt16() {1}, enFrom.Write_MultPhaseBuildSerialList)
                        DateTimeThatWeAskedForMultiPhaseSerials = Now
                        Do Until ((Now - DateTimeThatWeAskedForMultiPhaseSerials).TotalMilliseconds >= 800) 'was 1000, reduced to allow for 350 serial rate at min delay with only 3 retries - lower is better to reduce total communications time but each INV must respond in less than time specified
                            System.Threading.Thread.Sleep(FTDI_RetryWait)
                            Application.DoEvents()
                        Loop
                    End If

                End If


                TXBuffer.Open = False

                TXBuffer.AddReadRequestToEnd(&H1D0000, 7, enFrom.Read_ServiceTab_DateTime_For_Checking_The_Clock)
                TXBuffer.AddReadRequestToEnd(&HA032, 2, enFrom.Read_InverterEmbededSoftwareVersionOnlyInfo)

                If InvertermInverterMemoryMapVersionNumber >= 15 Then
                    TXBuffer.AddReadRequestToEnd(&HA021, 1, enFrom.Read_InverterFactorySetExportLimitAndBatteryless)
                End If

                TXBuffer.AddReadRequestToEnd(&HCA08, 0, enFrom.Read_InverterCommissionedState)
                ' This is here just so that we can tell what inverter model we are connected to, before they
                ' start sending anything else over slow comms links etc.
                TXBuffer.AddReadRequestToEnd(&HA05D, 3, enFrom.Read_InverterSerialNoAndModel)

                If (InvertermInverterMemoryMapVersionNumber >= 20) And (InverterCommsCardSoftwareVersion >= 200) Then
                    ActualSP_PROMultiPhaseStructure = &HFFFE

                    MultiPhase_L2InUse = False
                    MultiPhase_L3InUse = False
                    MultiPhase_L4InUse = False

                    TXBuffer.AddReadRequestToEnd(&HC0ED, 0, enFrom.Read_InverterMultiPhaseStructure)
                    MyForm.ReportGenericProgress("Analysing connected inverter", "Checking for multiphase structure...", 20)

                    If MustRebuildMultiPhaseSerialList = True Then
                        ' This wait uses the same start time as the wait above, so it only waits
                        ' whatever remains of the 800 ms. If 300 ms has already passed, it waits
                        ' about 500 ms more before asking for the list.
                        Do Until ((Now - DateTimeThatWeAskedForMultiPhaseSerials).TotalMilliseconds >= 800)
                            System.Threading.Thread.Sleep(FTDI_RetryWait)
                            Application.DoEvents()
                        Loop
                        TXBuffer.AddReadRequestToEnd(&HDF50, 127, enFrom.Read_MultPhaseGetSerialList)
                    End If

                End If


                ' This loop has no pass limit and ends only on disconnect or when every identity
                ' field has a value. The required fields grow with the memory map: from 15 the
                ' batteryless flag, from 16 the commissioned state, and from 20 (with comms
                ' software 200 or later) the multiphase structure and serial lists.
                Do
                    ' Check to see if we need to bomb out of this
                    If ConnectionStatus = enConnectionStatus.Disconnected Then
                        MyForm.ReportConnectFailure("Please try connecting again", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If

                    ' Also check that we aren't connecting to the wrong inverter type, which would have bad consequences later when
                    ' we tried to upgrade/ auto calibrate it. 

                    Dim CanWeContinueChecking As Boolean
                    CanWeContinueChecking = True

                    ' Make sure that we have checked the software version, and if not, don't continue with checking.
                    If ActualSP_PROModelShortString = "" Then
                        CanWeContinueChecking = False
                    End If
                    If ActualSP_PROModelInteger = 999 Then
                        CanWeContinueChecking = False
                    End If
                    If ActualSP_PROSerialNumberString = "" Then
                        CanWeContinueChecking = False
                    End If
                    If InvertermInverterMemoryMapVersionNumber >= 15 Then
                        If ActualSP_PROFactoryBatterylessEnabled = TriBool.StateUndefined Then
                            CanWeContinueChecking = False
                        End If
                    End If
                    If InvertermInverterMemoryMapVersionNumber >= 16 Then
                        If ActualSP_PROIsCommissioned = TriBool.StateUndefined Then
                            CanWeContinueChecking = False
                        End If
                    End If

                    ' Once we have the memory map and firmware...
                    If (InvertermInverterMemoryMapVersionNumber >= 20) And (InverterCommsCardSoftwareVersion >= 200) Then
                        ' Make sure that we have received the multiphase serials
                        If MultiPhaseListOfSerialsInAccIncludingZeros Is Nothing Then
                            CanWeContinueChecking = False
                        End If
                        ' Make sure we have read the multiphase structure
                        If ActualSP_PROMultiPhaseStructure = &HFFFE Then
                            CanWeContinueChecking = False
                        End If

                        If MultiPhaseListOfSerials Is Nothing Then
                            CanWeContinueChecking = False
                        ElseIf MultiPhaseListOfSerials(0) = "0" Then
                            CanWeContinueChecking = False
                        End If
                    End If


                    Application.DoEvents()
                    System.Threading.Thread.Sleep(50)

                    If CanWeContinueChecking = True Then
                        Exit Do
                    End If


                Loop

                TXBuffer.Open = True

                ' An unrecognised model code ends the attempt rather than continuing with the
                ' wrong model's settings.
                If ActualSP_PROModelShortString = "Unknown Code!" Then
                    ' In here for safety reasons. Can be mad if we mistake one inverter for another, but 
                    ' the app doesn't recognise it.
                    MessageBox.Show("The code for the SP PRO model which came back from the SP PRO, is incorrect." & vbCrLf & vbCrLf & "This version of SP LINK may be too old for your SP PRO firmware." & vbCrLf & vbCrLf & "OR" & vbCrLf & vbCrLf & "There may have been a communications error which was not detected by the checksum." & vbCrLf & "Please try connecting again.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    MyForm.ReportConnectFailure("", UseSplashScreen)
                    subDisConnect(False, False)
                    Return False
                End If


                ' Command-line downloads leave the site details unchanged and skip the USB name
                ' check.
                If FoundCLI_Download_SiteFile = True Or FoundCLI_Download = True Then
                    ' We are dowloading another site, but we don't want to reset the site information.
                    ' Therefore, don't change the site info if we are doing a download.
                ElseIf ConnectionType = enConnectionType.USB AndAlso GetUsbDeviceIndex(Me.cbUsbDevices) = -2 Then
                    ' At the end of connection
                    Dim ActualSerial As String = USBDeviceID(ActualSP_PROModelInteger, ActualSP_PROSerialNumberString, ActualSP_PROFactoryExportLimitValue)
                    ' The name built from the reported model, serial and export limit is compared
                    ' with the trimmed list text. Yes closes the splash, disconnects, reprograms
                    ' the device and returns 0. No continues connecting.
                    Dim ActualFriendlyName As String = USBDeviceFriendlyName(ActualSerial, " FTDI")
                    If Not ActualFriendlyName = Trim(Me.cbUsbDevices.Text) Then
                        Dim MessageToDisplay As String
                        MessageToDisplay = "WARNING: The communication card installed in this SP PRO may be programmed incorrectly." & vbCrLf & vbCrLf & "The model and serial in the USB device:" & vbCrLf & "        " & Me.cbUsbDevices.Text & vbCrLf & vbCrLf & "Do not match the connected SP PRO:" & vbCrLf & "        " & ActualFriendlyName & vbCrLf & vbCrLf & "SP LINK can attempt to correct the details in the communication card, " & vbCrLf & "after which you may need to detact and reattach the USB device." & vbCrLf & vbCrLf & "Would you like to disconnect and attempt this now?" & vbCrLf & "If you have physical access, we recommend answering YES."
                        Select Case MessageBox.Show(MessageToDisplay, "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                            Case DialogResult.Yes
                                ' If we hit yes then disconnect, reprogram the USB device and exit

                                MyForm.Close()
                                subDisConnect(True, True)
                                ReprogramUSBDevice(Me.cbUsbDevices.Text, ActualSerial)
                                Return False
                        End Select
                    End If
                End If

                ' If we want to block it then allow the inverter to be connected
                ' If we try but don't allow the block and connect to an issue parralel device then everything goes bad
                If (ActualSP_PROMultiPhaseStructure > 1) And (Multiphase_BlockAcismScanOrSerialScan = True) Then
                    ' In command-line download mode the multiphase warning cannot be answered, so
                    ' the attempt ends quietly.
                    If FoundCLI_Download_SiteFile = True Or FoundCLI_Download = True Then
                        MyForm.ReportConnectFailure("", UseSplashScreen)
                        subDisConnect(False, False)
                        Return False
                    End If
                    Dim TempMessage As String
                    TempMessage = "WARNING: Connecting to an Advanced Multiphase SP PRO through this connection type may cause your online data logging to record incorrect information." & vbCrLf & vbCrLf & "This can be corrected by updating the system firmware." & vbCrLf & vbCrLf & "Would you like to continue connecting?"
                    ' Yes clears the block flag and the connection continues; No disconnects and
                    ' returns 0.
                    If MessageBox.Show(TempMessage, "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.No Then
                        MyForm.Close()
                        subDisConnect(False, False)
                        Return False
                    Else
                        ' Enable this so that we can modify the advanced multiphase system
                        Multiphase_BlockAcismScanOrSerialScan = False
                    End If
                End If

                ' If we are connected to the right device, then update the 
                ' sitename to this model we are connected to.
                If ConnectionPurpose <> enConnectionPurpose.FirmwareUpdateOnly Then
                    ' If we are connected to the wrong device, ask the user to confirm the site change.
                    If Me.cbInverterModel.Text = "" And Me.tbSerialNumber.Text = "" Then
                        ' If the model and serial are both blank, then change it to the site that we are connected to 
                        ' with quiet mode to ensure that we do not get a pop up asking if we want to navigate to serivice tab
                        Me.cbInverterModel.Text = ActualSP_PROModelShortString
                        Me.tbSerialNumber.Text = ActualSP_PROSerialNumberString
                        fnSaveSiteOrSaveSiteAs(False)


                        ' If Everything is right, carry on.
                    ElseIf Me.cbInverterModel.Text = ActualSP_PROModelShortString And Me.tbSerialNumber.Text = ActualSP_PROSerialNumberString Then


                        ' IF one value is there, then check the other, and if the other is same,
                        ' or blank then carry on...
                    ElseIf (Me.cbInverterModel.Text = ActualSP_PROModelShortString And Me.tbSerialNumber.Text = "") Then

                        ' One is blank, and one is right, so don't ask to save the site.
                        Me.tbSerialNumber.Text = ActualSP_PROSerialNumberString
                        fnSaveSiteOrSaveSiteAs(False)

                    ElseIf FoundCLI_Download_SiteFile = True Then
                        ' Otherwise this is an auto upgrade script, so tell it to cancel,
                        ' as having this show a dialog box will break it very quickly
                        MyForm.CancelButtonWasPushed = True
                    Else
                        GetRidOfSplashScreen()
                        If MessageBox.Show("WARNING: You may be connected to the wrong SP PRO." & vbCrLf & vbCrLf & "The model and serial in the site file:" & vbCrLf & "        " & Me.cbInverterModel.Text + " Serial: " & Me.tbSerialNumber.Text & vbCrLf & vbCrLf & "Do not match the connected SP PRO:" & vbCrLf & "        " & ActualSP_PROModelShortString & " Serial: " & ActualSP_PROSerialNumberString & vbCrLf & vbCrLf & "Would you like to update the site file's SP PRO details to match the connected SP PRO?", "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then

                            ' If not a default model then force load the default models
                            If Me.cbInverterModel.Items.Contains(ActualSP_PROModelShortString) = False Then
                                For Each ModelName As String In SP_PRO_ModelNumbers
                                    If ModelName = ActualSP_PROModelShortString Then
                                        LoadInverterModelsToInverterModelCombobox(True)
                                        Exit For
                                    End If
                                Next
                            End If
                            Me.cbInverterModel.Text = ActualSP_PROModelShortString
                            Me.tbSerialNumber.Text = ActualSP_PROSerialNumberString
                            fnSaveSiteOrSaveSiteAs(False)
                        End If
                        PutBackSplashScreen()
                    End If
                End If


                CheckTime()


                ' ConfigSentinelValue was set to &HFFFE before its read. A reply of 0 triggers the
                ' incomplete-configuration warning.
                If ConfigSentinelValue = 0 Then
                    GetRidOfSplashScreen()
                    MessageBox.Show("WARNING: The last configuration sent to the SP PRO did not complete." & vbCrLf & vbCrLf & "It is important to review and retransmit the configuration settings," & vbCrLf & "as the SP PRO system could now be in an unstable state.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    PutBackSplashScreen()
                End If

            End If

            ' This check is the one that catches the cancel flag set during the site-detail
            ' handling and the firmware dialog above.
            If MyForm.CancelButtonWasPushed = True Then
                subDisConnect(False, False)
                Return False
            End If

            InteractWithUserRegardingConfigSettingChanges = False
            EnableOrDisableSettingsAndReadingsByBatterylessMode()
            InteractWithUserRegardingConfigSettingChanges = True
            TXBuffer.AddReadRequestToEnd(&HC201, 14, enFrom.Read_ServiceTab_AllSettings)

            ' The progress form is closed and disposed only on this path. Every earlier exit
            ' leaves closing it to ReportConnectFailure or to the explicit Close calls.
            MyForm.Close()
            MyForm.Dispose()

            SubDoResizingTasksForAllOfSPLink()

            ' Once we are connected, if we are uploading a config then start the 'upload' process by
            ' 'reading' the existing inverter configuration
            If ConnectionType = enConnectionType.Arvio And ConnectionStatus = enConnectionStatus.Connected Then
                If MyArvioEntry.GetDownloadConfiguration Then
                    GetInvertersConfig(False)

                End If
            End If

            ' Any post connection updates go under here
            If MustUpdateFirmware Then
                MustUpdateFirmware = False
                mnuFirmwareUpdate.PerformClick()
            End If

            Return 1

        Catch ex As Exception
            Dim MyErrorMsg As String = ""
            ' The exception text is shown only in R&D mode. Every exception still disconnects and
            ' returns 0.
            If RAndDModeEnabled Then
                MyErrorMsg = vbCrLf & vbCrLf & ex.Message

            End If
            subDisConnect(False, False)
            MyForm.ReportConnectFailure("Error was most likely due to incorrect connection settings." & vbCrLf & "Please check all connections and try connecting again." & MyErrorMsg, UseSplashScreen)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Reports a USB setup step's error status and closes the device that was opened, so the next
    ''' connect can open it again. Always False, for the caller to return.
    ''' </summary>
    Private Function fnUsbSetupFailed(ByVal MyForm As splashShowProgress, ByVal UseSplashScreen As Boolean) As Boolean
        MyForm.ReportConnectFailure("Error: The USB device returned error " & FT_Status, UseSplashScreen)
        subDisConnect(False, False)
        Return False
    End Function

End Class
