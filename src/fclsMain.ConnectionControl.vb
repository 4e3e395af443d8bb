' Manages the serial link to the inverter: recovering a modem that has stopped answering, tearing
' a connection down, releasing the port, handing one request to whichever transport is active, and
' pacing queued requests. The pacing routine takes requests off TXBuffer, decides whether the
' inverter can accept more data, and then transmits or re-queues each one. It writes the next
' allowed send time and the inverter-ready time back through its ByRef date arguments, so the
' caller carries that pacing state from one call to the next. Transmit failures lead into
' subDisConnect, which drains a disconnect request through the same buffer before closing the
' port. The state these routines share is TXBuffer, RXBuffer, ConnectionStatus and the firmware
' flags that are cleared after disconnecting.
Imports System.Windows.Forms
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Threading
Imports System.IO
Imports System.Management

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Win32 SendMessage import: sends a message to a window handle and returns the window
    ''' procedure's result synchronously.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="SendMessage", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As Integer) As Integer
    End Function

#Region "SERIAL CONTROL"

    ''' <summary>
    ''' Reads and discards whatever is waiting on the port, one byte at a time, and logs a dot per
    ''' byte to the performance window. WaitInMs is passed on as a Short, so a value above 32767
    ''' makes CShort throw OverflowException before anything is read.
    ''' </summary>
    Public Sub PurgeNetworkSerialPortBuffer(Optional ByVal WaitInMs As Integer = 0)

        Call fclsCommunicationsSystemPerformance.AddMessage("Purging Buffer")
        Dim Bytes As String = ""

        ' The loop ends only when the port reports no bytes left within the given wait, so a
        ' device that keeps sending will keep this loop running.
        Do While SerialPort_BytesToRead(CShort(WaitInMs)) > 0
            Bytes = Bytes & ChrW(SerialPort_ReadByte(CShort(WaitInMs)))
            Call fclsCommunicationsSystemPerformance.AppendMessage(".")
        Loop

        Call fclsCommunicationsSystemPerformance.AddMessage("Buffer Purged")

    End Sub

    ''' <summary>
    ''' Two-stage recovery. Stage one cycles SerialPort through each rate in ValidBaudRatesForModem,
    ''' forcing the modem back to command mode, hanging up and resetting it. It returns True at the
    ''' first rate that answers "OK", leaving the port open at that rate. Stage two runs only if
    ''' stage one fails. It probes the same COM port through the separate SerialPort_ModMaxReboot
    ''' object and reconfigures that device, then reopens SerialPort at 115200. On failure it
    ''' restores SerialPort to the rate chosen in cbComRate and returns False.
    ''' </summary>
    Public Function fnReinitialiseNonRespondingModem() As Boolean

        Dim i As Integer
        Dim X As String
        Dim c As Integer
        X = ""

        For i = 0 To ValidBaudRatesForModem.Length - 1

            If SerialPort.IsOpen Then
                SerialPort.Close()
            End If

            ' The one-second pauses around closing, changing rate and reopening give the driver
            ' and device time to settle. DoEvents keeps the form responsive during these blocking
            ' waits.
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()
            SerialPort.BaudRate = ValidBaudRatesForModem(i)
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()

            If Not SerialPort.IsOpen Then
                SerialPort.Open()
            End If
            System.Threading.Thread.Sleep(1000)
            Application.DoEvents()
            ' Dropping DTR for 100 ms and raising it again is the standard way to make a
            ' Hayes-style modem leave a data call or reset its state.
            SerialPort.DtrEnable = False
            System.Threading.Thread.Sleep(100)
            SerialPort.DtrEnable = True
            SerialPort.Write("AT" & vbCr)
            System.Threading.Thread.Sleep(100)
            ' The "+++" escape needs a quiet guard time after it, so the 1200 ms pause comes
            ' before ATH. Without that pause, ATH would be taken as data rather than as a hang-up
            ' command.
            SerialPort.Write("+++")
            System.Threading.Thread.Sleep(1200)
            SerialPort.Write("ATH" & vbCr)
            System.Threading.Thread.Sleep(100)
            SerialPort.Write("AT&FE0Q0V1X4M1&K0S0=0" & vbCr)
            System.Threading.Thread.Sleep(100)
            ' The first read only clears the replies to the reset commands. The plain AT that
            ' follows is the probe whose reply decides success.
            X = SerialPort.ReadExisting.ToString
            SerialPort.Write("AT" & vbCrLf)
            System.Threading.Thread.Sleep(500)
            Application.DoEvents()
            X = SerialPort.ReadExisting.ToString

            ' InStr returns the 1-based position of "OK", or 0 if it is absent. Any non-zero
            ' position counts as True here.
            If InStr(X, "OK") Then
                Return True
            End If

        Next i

        If SerialPort.IsOpen Then
            SerialPort.Close()
        End If

        System.Threading.Thread.Sleep(1000)
        Application.DoEvents()

        ' Stage two opens the same COM port through a second SerialPort object. The main port is
        ' closed first because Windows allows only one open handle on a COM port.
        SerialPort_ModMaxReboot.PortName = cbComPort.Text
        SerialPort_ModMaxReboot.Parity = Parity.None
        SerialPort_ModMaxReboot.DataBits = 8
        SerialPort_ModMaxReboot.StopBits = StopBits.One
        SerialPort_ModMaxReboot.DtrEnable = True
        SerialPort_ModMaxReboot.RtsEnable = True

        If SerialPort.IsOpen Then
            SerialPort.Close()
        End If

        ' For each candidate rate, AT&F0 is sent at that rate, then the port is reopened at 115200
        ' and probed with AT. The loop can therefore succeed only once the device answers at
        ' 115200, whatever the trial rate was.
        For c = 0 To ValidBaudRatesForModmax3G.Length - 1

            If SerialPort_ModMaxReboot.IsOpen Then SerialPort_ModMaxReboot.Close()
            SerialPort_ModMaxReboot.BaudRate = ValidBaudRatesForModmax3G(c)
            If Not SerialPort_ModMaxReboot.IsOpen Then SerialPort_ModMaxReboot.Open()
            SerialPort_ModMaxReboot.Write("AT&F0" & vbCrLf)
            Thread.Sleep(100)
            Application.DoEvents()
            X = ""
            X = SerialPort_ModMaxReboot.ReadExisting.ToString
            If SerialPort_ModMaxReboot.IsOpen Then SerialPort_ModMaxReboot.Close()
            SerialPort_ModMaxReboot.BaudRate = 115200
            If Not SerialPort_ModMaxReboot.IsOpen Then SerialPort_ModMaxReboot.Open()
            SerialPort_ModMaxReboot.Write("AT" & vbCrLf)
            Thread.Sleep(1000)
            Application.DoEvents()
            X = ""
            X = SerialPort_ModMaxReboot.ReadExisting.ToString

            If InStr(X, "OK") Then Exit For

        Next

        ' One more AT probe decides the outcome. This also covers the loop running out of rates
        ' without a reply.
        SerialPort_ModMaxReboot.Write("AT" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        Dim Y As String
        Y = ""
        Y = SerialPort_ModMaxReboot.ReadExisting.ToString

        ' No "OK" reply: the main port is reopened at the user's rate so the caller is left with a
        ' usable port. cbComRate must hold a positive number, or setting BaudRate will throw.
        If InStr(Y, "OK") = 0 Then

            If SerialPort_ModMaxReboot.IsOpen Then
                SerialPort_ModMaxReboot.Close()
            End If

            SerialPort.BaudRate = Val(cbComRate.Text)
            If Not SerialPort.IsOpen Then
                SerialPort.Open()
            End If

            fnReinitialiseNonRespondingModem = False
            Exit Function

        End If

        ' Each configuration command is spaced 500 ms apart so the device can finish one before
        ' the next arrives. The replies are not read or checked.
        SerialPort_ModMaxReboot.Write("AT+IFC=0,0" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATE0" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATs0=0" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATQ0" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATV1" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATX4" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATM1" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("ATL2" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("AT&w1" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
        SerialPort_ModMaxReboot.Write("AT&f1" & vbCrLf)
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()

        If SerialPort_ModMaxReboot.IsOpen Then
            SerialPort_ModMaxReboot.Close()
        End If

        ' On success the main port is left open at 115200, the rate stage two probed at, rather
        ' than the rate in cbComRate.
        SerialPort.BaudRate = 115200
        If Not SerialPort.IsOpen Then
            SerialPort.Open()
        End If

        fnReinitialiseNonRespondingModem = True

    End Function


#End Region
#Region "CONNECTION CONTROL"

    ''' <summary>
    ''' Closes the current connection. For a voluntary disconnect it first queues a write telling
    ''' the device that SP LINK is leaving and waits for it to go. The splash screen is always
    ''' created but is shown only when UseSplashScreen is True. After the Try block the
    ''' firmware-compatibility flags and SGB settings are cleared, in the same way as
    ''' subCleanUpSerialDisconnect.
    ''' </summary>
    Friend Sub subDisConnect(ByVal UseSplashScreen As Boolean, ByVal VoluntaryDisconnection As Boolean)

        Dim messageSent As Boolean

        messageSent = False

        ' The flag is set again so the next configuration of an inverter will show its warning.
        ShowWarningOnConfigOfInverter = True
        Dim SplashScreen As New splashShowProgress
        SplashScreen.ReportDisConnectProgress("", True, 20)
        If UseSplashScreen Then SplashScreen.Show(Me)
        Dim LockConnectionStatusUpDate As New Object
        SyncLock LockConnectionStatusUpDate
            Try

                If SerialPort_IsOpen() Then
                    ' Select Live connections skip the disconnect notice. A non-zero gateway ID is
                    ' reset to 0 first, so the notice goes to the directly connected unit.
                    If VoluntaryDisconnection And Not GetCurrentConnectionType() = enConnectionType.SelectLive Then
                        If CurrentMultiPhaseSplinkGatewayID > 0 Then
                            ChangeDestinationSPProByID(0, False)
                        End If

                        Dim DisConnectMsg As New clsMessage
                        ' The register that receives the value 1 depends on which port is being
                        ' emulated. Any value other than 1 or 2 sends no notice and goes straight
                        ' to closing.
                        Select Case SP_PROComportWeAreEmulating
                            Case 1
                                DisConnectMsg.SetWithCreatedWriteRequest(40973, New UShort() {1}, enFrom.Write_SpLinkDisconecting)
                                TXBuffer.AddRequestToEnd(DisConnectMsg)
                                Dim Attempts As Integer = 0
                                ' Polls until the request leaves TXBuffer or the link stops being
                                ' Connected, giving up after 1000 passes of 20 ms sleep plus
                                ' DoEvents, which is about 20 seconds or more. DoEvents lets
                                ' pending window messages run while the code waits, so other
                                ' handlers can move the request out of the buffer.
                                While ConnectionStatus = enConnectionStatus.Connected AndAlso TXBuffer.IsInBuffer(DisConnectMsg.GetRequest)
                                    If Attempts = 1000 Then
                                        If RAndDModeEnabled And messageSent Then
                                            MsgBox("Error: The disconect flag was not sent to the SP PRO.")
                                        End If
                                        Exit While
                                    End If
                                    Application.DoEvents()
                                    Thread.Sleep(20)
                                    Application.DoEvents()
                                    Attempts = Attempts + 1
                                End While
                            Case 2
                                DisConnectMsg.SetWithCreatedWriteRequest(40974, New UShort() {1}, enFrom.Write_SpLinkDisconecting)
                                TXBuffer.AddRequestToEnd(DisConnectMsg)
                                Dim Attempts As Integer = 0
                                While ConnectionStatus = enConnectionStatus.Connected AndAlso TXBuffer.IsInBuffer(DisConnectMsg.GetRequest)
                                    If Attempts = 1000 Then
                                        If RAndDModeEnabled And messageSent Then
                                            MsgBox("Error: The disconect flag was not sent to the SP PRO!")
                                        End If
                                        Exit While
                                    End If
                                    Application.DoEvents()
                                    Thread.Sleep(20)
                                    Application.DoEvents()
                                    Attempts = Attempts + 1
                                End While
                        End Select
                    End If

                    ' The status changes to Disconnecting before TXBuffer is cleared. RXBuffer
                    ' becomes a one-element array, not an empty one.
                    Call ChangeConnectionStatus(enConnectionStatus.Disconnecting)
                    '  make sure nothing else is sent in the buffers
                    TXBuffer.Clear()
                    RXBuffer = New Byte(0) {}

                    ' For a modem link, the 5-second silences before and after "+++" supply the
                    ' escape guard time. ATH then hangs up, and dropping DTR ends the call as
                    ' well.
                    If GetCurrentConnectionType() = enConnectionType.Modem Then
                        System.Threading.Thread.Sleep(5000)
                        SerialPort.Write("+++")
                        System.Threading.Thread.Sleep(5000)
                        SerialPort.WriteLine("ATH" & Chr(13))
                        SerialPort.DtrEnable = False
                    End If

                    Call ChangeConnectionStatus(enConnectionStatus.Disconnected)

                    '  make sure nothing else is sent in the buffers
                    SerialPort_DiscardOutBuffer()
                    SerialPort_DiscardInBuffer()
                    SerialPort_DtrEnable(False)
                    SerialPort_Close()

                Else
                    ' With no open port, only DTR is lowered. No notice is sent and the status is
                    ' left for the Finally block to set.
                    Call SerialPort_DtrEnable(False)
                End If

            Catch

            Finally
                ' Any exception above is swallowed, but this Finally block still runs, so the
                ' status always ends as Disconnected and a close is attempted even after a
                ' failure.
                Call ChangeConnectionStatus(enConnectionStatus.Disconnected)
                SerialPort_Close()
            End Try

            Call SplashScreen.ReportDisConnectSuccess("", True, 20)

        End SyncLock

        ConnectedToOldConfigurationFirmware = False
        ConnectedToOldMemoryMapFirmware = False
        ConnectedToNonSGBFirmware = False

        Call DisableSGBSettings()

        ' The splash is closed only if it was shown, but it is disposed in every case, because it
        ' is created whether or not it was displayed.
        If SplashScreen.Visible Then SplashScreen.Close()
        SplashScreen.Dispose()

    End Sub

    Public Sub subAutoDisconect()
        ' a way of controlling unwanted disconnection due to mnu settings

        If Me.mnuAutoDisconect.Checked Then
            ' When the menu option is ticked, each call refreshes the activity timestamp. When it
            ' is unticked, this call leaves the timestamp unchanged.
            TimeOfLastCommsActivity = Now
        End If

    End Sub

    ''' <summary>
    ''' Drops all queued and received data and releases the port, for either a plain serial port or
    ''' the FTDI USB path. Exceptions while discarding or closing are ignored, so the caller cannot
    ''' tell whether the port actually closed.
    ''' </summary>
    Public Sub subReleaseSerialComms()

        TXBuffer.Clear()
        mGLOBALS.RXBuffer = New Byte(0) {}

        ' The serial branch also needs a port object to exist. The FTDI branch is taken on the
        ' flag alone.
        If (mGLOBALS.UseSerial And Not SerialPort Is Nothing) Or mGLOBALS.UseFTDI_USB Then
            Try
                Call SerialPort_DiscardOutBuffer()
                SerialPort_DiscardInBuffer()
                Call SerialPort_Close()
            Catch
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Resets the connection status and the firmware-compatibility state without touching the port.
    ''' These are the same resets subDisConnect makes after closing.
    ''' </summary>
    Public Sub subCleanUpSerialDisconnect()
        ChangeConnectionStatus(enConnectionStatus.Disconnected)
        ConnectedToOldConfigurationFirmware = False
        ConnectedToOldMemoryMapFirmware = False
        ConnectedToNonSGBFirmware = False
        DisableSGBSettings()
    End Sub

    ''' <summary>
    ''' Sends one request over whichever transport is active, checked in this order: serial, then
    ''' FTDI USB, then the SSL stream, then the demo TCP client. True means only that the bytes were
    ''' handed over without error, not that any reply arrived. A closed port, an invalid FTDI
    ''' handle, a non-zero FTDI status, a missing demo client or any exception gives False.
    ''' </summary>
    Public Function fnSendRequest(ByVal RequestToSend As clsMessage) As Boolean
        'Tries to send an array of bytes returning true or false depending on success

        Try

            Dim WrittenLen As Integer
            If mGLOBALS.UseSerial Then
                If SerialPort.IsOpen Then
                    ' Any bytes still waiting to go out are discarded first, so only this request
                    ' reaches the wire.
                    SerialPort.DiscardOutBuffer()
                    SerialPort.Write(RequestToSend.GetRequest, 0, RequestToSend.GetRequest.Length)
                Else
                    Return False
                End If
            ElseIf mGLOBALS.UseFTDI_USB Then
                If FT_Handle <= 0 Then Return False
                ' The FTDI buffers are purged before writing. A non-zero status from either the
                ' purge or the write aborts the send with False.
                FT_Status = FT_Purge(FT_Handle, 2)
                If FT_Status <> 0 Then Return False
                FT_Out_Buffer = RequestToSend.GetRequest
                FT_Status = FT_Write_Bytes(FT_Handle, FT_Out_Buffer(0), RequestToSend.GetRequest.Length, WrittenLen)
                If FT_Status <> 0 Then Return False
            Else
                ' The SSL stream is used only when both the client and its stream exist. Otherwise
                ' the demo TCP client is used, if there is one.
                If Not SSLClient Is Nothing AndAlso Not SelectLiveSslStream Is Nothing Then
                    WriteBytes(RequestToSend.GetRequest, 0, RequestToSend.GetRequest.Length)
                Else
                    If DemoTCPIP Is Nothing Then Return False
                    DemoTCPIP.SendMessage(RequestToSend.GetRequest, 0, RequestToSend.GetRequest.Length)
                End If
            End If

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' One pacing step, called repeatedly by its owner. It takes at most one request from the front
    ''' of TXBuffer and either sends it, re-sends it, re-queues it or gives up on it.
    ''' SendRequestDate is the earliest time another request may be sent.
    ''' InverterBecomesAvailableDate is when the inverter should be ready for more data. Both are
    ''' read and rewritten here, so the caller must pass the same variables on every call.
    ''' </summary>
    Private Sub subSendRoutineWithOptimisedPacingSystem(ByRef SendRequestDate As Date _
                                  , ByRef InverterBecomesAvailableDate As Date _
                                  , ByVal PacingBaudRate As Integer)

        Dim WaitTimeBetweenRequests As TimeSpan
        Dim GetOutOfHere As Boolean = False

        Dim ExpectedTXSerialTime As System.TimeSpan

        Try

            ' Requests are paced only while connecting, connected or downloading. In any other
            ' state the queue is left untouched.
            If ConnectionStatus = enConnectionStatus.Connecting_ObtainingLinkDelays Or _
            ConnectionStatus = enConnectionStatus.Connecting_TestingConnection Or _
            ConnectionStatus = enConnectionStatus.Connected Or _
            ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            Else
                Exit Sub
            End If

            '=============================
            'Handle waitTimeBetweenresponse
            '=============================
            If Now < SendRequestDate Then
                'If you cant send because the wait time hasnt yet past since the last transmission then
                'Exit
                Exit Sub
            End If

            ' During a deliberate break in communications, nothing is sent until the break period
            ' has passed.
            If Now < WhenBreakInCommsStarted + TimespanToBreakComms Then
                Exit Sub
            End If

            Dim Request As New clsMessage
            Request = TXBuffer.GetRequestFromFront
            If Request Is Nothing Then
                Exit Sub
            End If


            ' Time to clock the request out at the pacing rate, in milliseconds. For example, 80
            ' bits at 9600 baud gives 80 / 9600 * 1000 ≈ 8.3, which the conversion to Integer
            ' stores as 8 ms.
            ExpectedTXSerialTime = New System.TimeSpan(0, 0, 0, 0, Request.GetRequestLengthInBits(NumberOfBitsPerByte) / PacingBaudRate * 1000)

            '===================
            'If we have a request that can be handeled (ie if there is no request to handle then null is returned)
            '===================

            'deal with conditions of cant send message and expired can be sent message.
            If Now + ExpectedTXSerialTime >= InverterBecomesAvailableDate Then

                '========================
                'Take this chance to re-process the request if is is expirable and has previously been sent
                '========================
                If Request.GetReturnTime < Now Or Request.GetReturnTime = Nothing Then

                    'Attempt to re-send the message
                    Dim ForceRemove As Boolean = (Request.GetAttempts >= 4 And ConnectionStatus = enConnectionStatus.Disconnecting)

                    ' Static, so once any disconnect-notice request passes through here, the value
                    ' stays True for the life of the form.
                    Static DisconnectMessageReceived As Boolean = False
                    If Request.GetFrom = enFrom.Write_SpLinkDisconecting Then
                        DisconnectMessageReceived = True
                    End If
                    If False And DisconnectMessageReceived = True And Request.GetAttempts >= 4 Then
                        GetOutOfHere = True
                    End If
                    ' Below MaxCommAttempts the request is sent or re-sent. At or above it, the
                    ' request is treated as unanswered, handled in the Else branch further down.
                    If Request.GetAttempts < MaxCommAttempts Then

                        Dim FromBinary As String = ""

                        ' A zero attempt count means the request has never been sent. New requests
                        ' are limited by how many sent requests are still awaiting replies, while
                        ' re-sends are not limited this way.
                        If Request.GetAttempts <= 0 Then 'first time this message has been sent, so send and add back to list
                            Dim NumberOfRequestsInBuffer As Integer = TXBuffer.GetLength_SentMessages

                            fclsCommunicationsSystemPerformance.tbNumberOfRequests.Text = NumberOfRequestsInBuffer.ToString

                            '=======================
                            'Optimise throughput of the messages for special cases
                            '=======================
                            If False And GetCurrentConnectionType() = enConnectionType.SelectLive Then
                                'With select live, the channels are too slow and packet latency is high, this means
                                'that in every null channel the SP LINK sends 3 more messages.  Worse still, the default
                                'values are sent when other priority messages are shoudl have been sent.
                                'for this reason, with Select Live we shall only send one mesage at a time.  AS far as
                                'analysis of the RT log file has shown, this should not affect the data transfer.
                                CurrentNumberOfMessagesAllowsInSystem = 1
                            Else
                                ' The Select Live branch above is never taken, so every connection
                                ' type starts from the full allowance.
                                CurrentNumberOfMessagesAllowsInSystem = MaxNumberOfMessagesAllowedInSystem
                            End If


                            ' Requests routed to gateway ID 767 are limited to at most 2
                            ' outstanding at once. All other destinations get the full allowance.
                            If CurrentMultiPhaseSplinkGatewayID = 767 Then

                                '# of active requests can get as high as 8 on the C&U screen.....
                                '################################################
                                ' Max # of active reqests can get as high as 14!!!  With p.3 GSM,   4.1.2012

                                'Without doing anything fancy, I discovered that by setting the mnumMaxNumberOfMessagesAllowedInSystem
                                'to a very low mumber I can obtain rapid rates of convergence of RTs and references of RTs

                                'So we have to handle multiple accesses to one gateway differently

                                'if the message is being sent to the gateway then limit the number of outstanding RTs
                                'This should mean that all members of the MP system will get a fair chance of a non null RT

                                ' Multiple concurrent request can definitely accumulate in srv.c Master Polling Loop when interleaving across normal MP and Gateway MP
                                '################################################

                                CurrentNumberOfMessagesAllowsInSystem = Math.Min(2, CurrentNumberOfMessagesAllowsInSystem)

                            Else

                                CurrentNumberOfMessagesAllowsInSystem = MaxNumberOfMessagesAllowedInSystem

                            End If

                            ' At the limit, the new request goes to the back of the queue. The
                            ' routine then returns without changing either date, so the next call
                            ' looks at the next request straight away.
                            If NumberOfRequestsInBuffer < CurrentNumberOfMessagesAllowsInSystem Then

                                Try
                                    'Send the first send - this occurs when sending a message to inverter

                                    SerialPort_DiscardOutBuffer()             'discard any data already in the buffer
                                    Dim Bytes() As Byte = Request.GetRequest()

                                    ' The transmit time is logged just before writing, so timing
                                    ' measured from it reflects the actual send.
                                    Request.LogTransmitTime()

                                    SerialPort_Write(Bytes, 0, Bytes.Length)

                                    If RAndDModeEnabled = True Then
                                        ' The log prefix shows byte 1 as three decimal digits,
                                        ' then bytes 5 and 4, then bytes 3 and 2, each as a
                                        ' 4-digit hex word with the higher byte first. For
                                        ' example, bytes 1..5 = 3, &H10, 0, 2, 0 give "003 0002
                                        ' 0010: ".
                                        FromBinary = Format(Bytes(1), "000") & " " & Format((Bytes(5) * 256) + Bytes(4), "X4") & " " & Format((Bytes(3) * 256) + Bytes(2), "X4") & ": "
                                    End If


                                    Call fclsCommunicationsSystemPerformance.AddMessage("       Req: " & FromBinary & Request.GetFrom.ToString)

                                    ' Every request except a gateway-number write refreshes the
                                    ' keep-alive timestamp. Selecting the gateway therefore does
                                    ' not count as link activity.
                                    If Request.GetFrom <> enFrom.Write_MultiPhaseSplinkGatewayNumber Then
                                        TimeOfLastL1KeepAlive = Now
                                    End If

                                Catch ex As IO.IOException
                                    ' An IO error while writing disconnects without the splash
                                    ' screen and as an involuntary disconnect, so no disconnect
                                    ' notice is queued.
                                    Call fclsCommunicationsSystemPerformance.AddMessage("       IO Exception occured. Closing conenction")
                                    Call subDisConnect(False, False)
                                Catch ex As Exception

                                End Try
                            Else
                                TXBuffer.AddRequestToEnd(Request)
                                Exit Sub
                            End If

                        Else 'Resend message

                            ' When the buffer is not marked Required and the request has already
                            ' been tried more than 3 times, the bytes are not written. The
                            ' bookkeeping below still runs, so the attempt count keeps rising
                            ' toward MaxCommAttempts.
                            If Not TXBuffer.Required And Request.GetAttempts > 3 Then

                            Else

                                Try
                                    'Send the first send - this occurs when sending a message to inverter

                                    SerialPort_DiscardOutBuffer()             'discard any data already in the buffer
                                    Dim Bytes() As Byte = Request.GetRequest()
                                    If RAndDModeEnabled = True Then
                                        FromBinary = Format(Bytes(1), "000") & " " & Format((Bytes(5) * 256) + Bytes(4), "X4") & " " & Format((Bytes(3) * 256) + Bytes(2), "X4") & ": "
                                    End If
                                    Request.LogTransmitTime()

                                    SerialPort_Write(Bytes, 0, Bytes.Length)
                                    Call fclsCommunicationsSystemPerformance.AddMessage(Format(Request.GetAttempts, "0#") & "  Re-Req: " & FromBinary & Request.GetFrom.ToString)

                                    If Request.GetFrom <> enFrom.Write_MultiPhaseSplinkGatewayNumber Then
                                        TimeOfLastL1KeepAlive = Now
                                    End If

                                Catch ex As IO.IOException
                                    Call fclsCommunicationsSystemPerformance.AddMessage("       IO Exception occured. Closing conenction")
                                    Call subDisConnect(False, False)
                                Catch ex As Exception

                                End Try

                            End If

                        End If

                        Dim NextRequestDataGroup As Integer
                        Dim MaxNextRequestLengthInBits As Integer

                        Dim NextRequest As New clsMessage
                        ' The next request is only peeked at, not removed. Its expected reply time
                        ' sets how much earlier the next send may start.
                        NextRequest = TXBuffer.PeekAtFrontRequest
                        If NextRequest Is Nothing Then
                            WaitTimeBetweenRequests = New System.TimeSpan(0, 0, 0, 0)
                        Else
                            MaxNextRequestLengthInBits = NextRequest.GetResponseLengthInBits(NumberOfBitsPerByte)
                            ' For example, a 400-bit reply at 9600 baud gives 400 / 9600 * 1000 ≈
                            ' 41.7, stored as 42 ms. With no next request the allowance is zero.
                            NextRequestDataGroup = MaxNextRequestLengthInBits / PacingBaudRate * 1000
                            WaitTimeBetweenRequests = New System.TimeSpan(0, 0, 0, 0, NextRequestDataGroup)
                        End If

                        Dim InverterProcessingTime As New TimeSpan


                        InverterProcessingTime = fnCalcInverterProcessingTime(Request, PacingBaudRate)

                        ' The next send is allowed before the inverter is free, earlier by that
                        ' reply allowance. For example, 200 ms of processing and a 42 ms allowance
                        ' allow the next send at Now + 158 ms, while the inverter is marked
                        ' available at Now + 200 ms.
                        SendRequestDate = Now + InverterProcessingTime - WaitTimeBetweenRequests
                        InverterBecomesAvailableDate = Now + InverterProcessingTime


                        ' The round-trip time sets the return deadline. Until the deadline passes,
                        ' the request is treated as still awaiting a reply and is not re-sent.
                        Dim RoundTripDelay = fnCalcRoundTripTime(Request, GetCurrentConnectionType, PacingBaudRate)

                        'set return time for this message

                        Request.setReturnTime(Now + RoundTripDelay)
                        ' The count rises after every pass through here, including passes where
                        ' the write was skipped, and the request goes back to the end of the
                        ' queue.
                        Request.setAttempts(Request.GetAttempts + 1)

                        TXBuffer.AddRequestToEnd(Request)

                        TotalNumberOfRequestsSent = TotalNumberOfRequestsSent + 1 'just used to check that each message is sent the correct number of times.

                        Dim FromHex As String
                        Dim RequestBytes() As Byte = Request.GetRequest()

                        FromHex = RequestBytes(0)
                        For ctr = 1 To RequestBytes.Length - 1
                            FromHex = FromHex & vbCrLf & RequestBytes(ctr)
                        Next ctr

                        Dim ReturnDate As Date
                        ReturnDate = Request.GetReturnTime()
                        Dim CommsDifference As TimeSpan
                        CommsDifference = InverterBecomesAvailableDate - Now

                        fclsCommunicationsSystemPerformance.tbNumberOfTxBufferMsgs.Text = TXBuffer.GetLength.ToString
                        fclsCommunicationsSystemPerformance.tbNumberOfTxBufferMsgsReSent.Text = TXBuffer.GetLength_ReSentMessages.ToString

                        ' Keeps the highest re-send count seen. One is subtracted because the
                        ' first transmission is not a re-send, so a request on its third attempt
                        ' records 2.
                        If CInt(fclsCommunicationsSystemPerformance.tbMostReSendsForAMsg.Text) < (Request.GetAttempts - 1) Then
                            fclsCommunicationsSystemPerformance.tbMostReSendsForAMsg.Text = (Request.GetAttempts - 1).ToString
                        End If
                        Exit Sub

                    Else
                        'The Communicaiton attempt was made too many times and no response was recieved 
                        'So we are Disconnecting
                        If Not TXBuffer.Required Then
                            '  Comms Lost, cleanup
                            Dim example As String = ""
                        Else
                            ' The status is captured before disconnecting, because subDisConnect
                            ' always leaves it as Disconnected. The warning is shown only if the
                            ' link had been fully Connected.
                            Dim StatusBeforeDisconnect As enConnectionStatus = ConnectionStatus
                            Call subDisConnect(False, False)
                            If RAndDModeEnabled = True And GetOutOfHere = True Then
                                MsgBox("Comms Lost, message has been sent too many times")
                            End If
                            Select Case StatusBeforeDisconnect
                                Case enConnectionStatus.Connected
                                    MessageBox.Show("The Connection has been lost" & vbCrLf & "Please try connecting again", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                Case enConnectionStatus.Connected_BusyDownloading
                            End Select
                            ' The request is put back even after the disconnect, so it is not
                            ' silently lost from the buffer.
                            TXBuffer.AddRequestToEnd(Request) 'add back into buffer as encountering problems and cant remove to prevent
                            'unexplained losses
                        End If
                        Exit Sub
                    End If

                Else

                    ' The request's return deadline has not yet passed, so its reply may still
                    ' come. It goes to the back of the queue without being re-sent.
                    TXBuffer.AddRequestToEnd(Request) '3.7.11 - the behaviour of subsendrequest has been changed to enable resending if it the message can be re-sent.
                    Exit Sub

                End If

            Else

                ' Sending now would finish before the inverter is ready. The next send time is set
                ' so the transmission ends just as the inverter becomes available, and the request
                ' goes back to the front to keep its place.
                SendRequestDate = InverterBecomesAvailableDate - ExpectedTXSerialTime

                TXBuffer.AddRequestToFront(Request) 'add the request back so it can bne retrieved again once the inverter is available for more data.

            End If

        Catch ex As Exception
            ' Any other exception during pacing ends the connection. The user is warned only if
            ' the link was fully Connected at the time.
            Dim StatusBeforeDisconnect As enConnectionStatus = ConnectionStatus
            Call subDisConnect(False, False)
            If RAndDModeEnabled = True And GetOutOfHere = True Then
                MsgBox("Comms Lost due to exception: " + ex.ToString)
            End If
            Select Case StatusBeforeDisconnect
                Case enConnectionStatus.Connected
                    MessageBox.Show("There was an error accessing the communications port." & vbCrLf & "The Connection has been lost" & vbCrLf & "Please check all connections and try connecting again.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case Else
            End Select

        End Try

    End Sub

#End Region

End Class
