' Routes the program's byte-level device I/O over one of three links: a System.IO.Ports serial
' port, an FTDI USB device reached through D2XX_Unit_NET calls, or a network link (an SSL stream,
' or a Client over TCP). Each SerialPort_ method picks the link by testing UseSerial first, then
' UseFTDI_USB, and otherwise uses the network. Network reads, and FTDI reads made by
' USBCheckSocketReceive, append to the shared SocketReadData buffer. SerialPort_BytesToRead and
' SerialPort_ReadByte then read that buffer from the front, and SerialPort_DiscardInBuffer and
' SerialPort_Close empty it. SerialPort_Open must succeed first and returns a status code, 0 on
' success. The USB helpers build and parse device ID strings of the form model_serial-suffix.
Imports System
Imports System.Collections.Generic
Imports System.Text
Imports System.Data
Imports System.Windows.Forms
Imports System.IO.Path
Imports System.IO.Ports
Imports System.IO.Directory
Imports System.Threading
Imports System.Threading.Thread
Imports System.Management
Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports AxAcroPDFLib
Imports VB = Microsoft.VisualBasic

Partial Friend Class fclsMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used by SerialPort_Open as SatelliteNetworkDelay when the connection type is Arvio and at
    ''' least one ping was answered.
    ''' </summary>
    Friend MaxWaitTimeProxy As Integer



    ''' <summary>
    ''' Drains the FTDI receive queue into SocketReadData. The temporary array is sized from the
    ''' queue count before the optional sleep, so bytes that arrive during the sleep stay queued for
    ''' a later call.
    ''' </summary>
    Public Sub USBCheckSocketReceive(Optional ByVal WaitInMs As Int16 = 0)
        Dim TempData() As Byte = Nothing
        Dim Length As Integer
        Dim k As Integer
        Dim j As Integer

        'If Circuit is using FTDI device to communicate to the computer
        If D2XX_Unit_NET.FT_Handle > 0 Then
            Get_USB_Device_Queue_Status()
            If D2XX_Unit_NET.FT_RxQ_Bytes > 0 Then
                ' For example, with 5 bytes queued the array holds indices 0 to 4.
                ReDim TempData(D2XX_Unit_NET.FT_RxQ_Bytes - 1)

                If TempData Is Nothing Then
                    TempData = Nothing
                End If

                Try
                    If WaitInMs > 0 Then Sleep(WaitInMs)
                    Length = 0
                    'copy whole array from c-rod
                    For k = 0 To D2XX_Unit_NET.FT_RxQ_Bytes - 1
                        ' Reads one byte per call into TempData(k); Length receives the driver's
                        ' count for that call.
                        D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, _
                        TempData(k), 1, Length)
                        If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then
                            ' A failed read keeps only the bytes already taken from the driver.
                            If k = 0 Then
                                TempData = Nothing
                            Else
                                ReDim Preserve TempData(k - 1)
                            End If
                            Exit For
                        End If
                    Next
                Catch
                End Try
            End If
        End If

        ' Nothing was read or every read failed, so SocketReadData is left untouched.
        If TempData Is Nothing Then Exit Sub

        ' Appends rather than replaces. For example, with 4 bytes already buffered and 3 new ones,
        ' the buffer grows to indices 0 to 6 and the new bytes are copied in from index 4.
        If SocketReadData Is Nothing Then
            ReDim SocketReadData(TempData.Length - 1)
            Array.Copy(TempData, SocketReadData, TempData.Length)
        Else
            j = SocketReadData.Length
            ReDim Preserve SocketReadData(SocketReadData.Length + TempData.Length - 1)
            TempData.CopyTo(SocketReadData, j)
        End If

    End Sub
    

    ''' <summary>
    ''' Pulls any waiting network bytes into SocketReadData. The SSL path is used only when both the
    ''' stream and SSLClient exist; otherwise the TCP Client is used. WaitInMs affects only the TCP
    ''' path. Any exception drops this call's data but keeps what is already buffered.
    ''' </summary>
    Private Sub CheckSocketReceive(Optional ByVal WaitInMs As Int16 = 0)
        Dim Length As Integer
        Dim TempData() As Byte = Nothing

        If (Not SelectLiveSslStream Is Nothing) AndAlso (Not SSLClient Is Nothing) Then
            If SSLClient.Available > 0 Then
                ' One read takes at most 2048 bytes, and anything beyond that waits for the next
                ' call.
                ReDim TempData(2047)
                Length = -1
                Try
                    ' Read returns the count actually received, and the array is trimmed to it; a
                    ' result of 0 leaves nothing to append.
                    Length = SelectLiveSslStream.Read(TempData, 0, 2048)
                    If Length > 0 Then
                        ReDim Preserve TempData(Length - 1)
                    Else
                        TempData = Nothing
                    End If
                Catch ex As Exception
                    TempData = Nothing
                End Try
            Else
                Dim XX As String = "!"
            End If
        Else
            If (Not DemoTCPIP Is Nothing) Then
                If Not DemoTCPIP._TCPClient Is Nothing Then
                    Try
                        If WaitInMs > 0 Then Sleep(WaitInMs)
                        ' ReadMessage is called only when the socket reports bytes waiting.
                        If DemoTCPIP._TCPClient.Available > 0 Then
                            TempData = DemoTCPIP.ReadMessage()
                        End If
                    Catch
                    End Try
                End If
            End If
        End If

        If TempData Is Nothing Then Exit Sub

        ' Same append logic as in USBCheckSocketReceive: new bytes go after those not yet consumed
        ' by SerialPort_ReadByte.
        If SocketReadData Is Nothing Then
            ReDim SocketReadData(TempData.Length - 1)
            Array.Copy(TempData, SocketReadData, TempData.Length)
        Else
            Dim t As Integer = SocketReadData.Length
            ReDim Preserve SocketReadData(SocketReadData.Length + TempData.Length - 1)
            TempData.CopyTo(SocketReadData, t)
        End If

    End Sub
    ''' <summary>
    ''' When UseSerial is set but the port is closed, the FTDI test runs next, and with UseFTDI_USB
    ''' also false the bytes go to the network branch.
    ''' </summary>
    Friend Sub SerialPort_Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
        If (UseSerial = True) And (SerialPort.IsOpen = True) Then
            SerialPort.Write(buffer, offset, count)
        ElseIf UseFTDI_USB Then
            If D2XX_Unit_NET.FT_Handle > 0 Then
                ' The element at offset is passed as the start of the data, with count bytes; the
                ' driver's written count lands in FT_Bytes_Written, and neither it nor the status
                ' is acted on.
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Write_Bytes(D2XX_Unit_NET.FT_Handle, buffer(offset), count, D2XX_Unit_NET.FT_Bytes_Written)
                If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then
                End If
            End If
        Else
            ' When SSLClient is not connected, Exit Sub also skips the TCP send below. When both
            ' an SSL stream and a TCP Client exist, both receive the bytes.
            If Not SelectLiveSslStream Is Nothing Then
                If Not SSLClient.Connected Then Exit Sub
                WriteBytes(buffer, offset, count)
            End If
            If (Not DemoTCPIP Is Nothing) Then DemoTCPIP.SendMessage(buffer, offset, count)
        End If
    End Sub

    ''' <summary>
    ''' Only the serial and FTDI links have an output buffer to purge; on the network link this does
    ''' nothing.
    ''' </summary>
    Friend Sub SerialPort_DiscardOutBuffer()
        If UseSerial And SerialPort.IsOpen Then
            SerialPort.DiscardOutBuffer()
        ElseIf UseFTDI_USB Then
            If D2XX_Unit_NET.FT_Handle > 0 Then
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Purge(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_PURGE_TX)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The FTDI and network branches also clear SocketReadData, dropping bytes already pulled from
    ''' the device or socket. The serial branch leaves that buffer alone. With UseFTDI_USB set but
    ''' no handle, the Else branch still clears it.
    ''' </summary>
    Friend Sub SerialPort_DiscardInBuffer()
        If UseSerial And SerialPort.IsOpen Then
            SerialPort.DiscardInBuffer()
        ElseIf UseFTDI_USB And D2XX_Unit_NET.FT_Handle > 0 Then
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Purge(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_PURGE_RX)
            SocketReadData = Nothing
        Else
            SocketReadData = Nothing
        End If
    End Sub

    ''' <summary>
    ''' For FTDI this reports only the driver queue, not bytes that USBCheckSocketReceive already
    ''' moved into SocketReadData. For the network it first pulls new data in, so WaitInMs matters
    ''' only there.
    ''' </summary>
    Friend Function SerialPort_BytesToRead(Optional ByVal WaitInMs As Int16 = 0) As Integer
        If UseSerial And SerialPort.IsOpen Then
            Return SerialPort.BytesToRead
        ElseIf UseFTDI_USB Then
            ' FT_GetQueueStatus writes the queued count into FT_RxQ_Bytes; a failed status is
            ' reported as 0 bytes.
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetQueueStatus(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_RxQ_Bytes)
            If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then Return 0
            Return D2XX_Unit_NET.FT_RxQ_Bytes
        Else
            CheckSocketReceive(WaitInMs)
            If SocketReadData Is Nothing Then
                Return 0
            Else
                Return SocketReadData.Length
            End If
        End If
    End Function

    ''' <summary>
    ''' The FTDI branch reads straight from the driver, not from SocketReadData. It returns 0 when
    ''' the status query fails, the queue is empty or the read fails. The network branch consumes
    ''' from SocketReadData and returns 0 when that buffer is empty.
    ''' </summary>
    Friend Function SerialPort_ReadByte(Optional ByVal WaitInMs As Int16 = 0) As Integer
        Dim temp As Integer
        Dim Byte_Value As Byte
        Dim length As Integer
        Dim lng As Integer

        If UseSerial And SerialPort.IsOpen Then
            Return SerialPort.ReadByte
        ElseIf UseFTDI_USB Then
            Byte_Value = 0
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_GetQueueStatus(D2XX_Unit_NET.FT_Handle, D2XX_Unit_NET.FT_RxQ_Bytes)
            If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then Return 0
            If D2XX_Unit_NET.FT_RxQ_Bytes > 0 Then
                ' The sleep comes after the queue check, so it only delays a read that already has
                ' data waiting.
                If WaitInMs > 0 Then Sleep(WaitInMs)
                D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, Byte_Value, 1, length)
                If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then Return 0
            End If
            Return CInt(Byte_Value)
        Else
            CheckSocketReceive(WaitInMs)
            If SocketReadData Is Nothing Then
                Return 0
            Else
                ' Takes the front byte and shifts the rest down. For example, {A,B,C} returns A;
                ' ConstrainedCopy moves B and C to indices 0 and 1, and ReDim shrinks the buffer
                ' to {B,C}. A one-byte buffer becomes Nothing.
                temp = SocketReadData(0)
                lng = SocketReadData.Length
                If lng > 1 Then
                    Array.ConstrainedCopy(SocketReadData, 1, SocketReadData, 0, (SocketReadData.Length - 1))
                    ReDim Preserve SocketReadData(lng - 2)
                Else
                    SocketReadData = Nothing
                End If
                Return temp
            End If
        End If
    End Function

    ''' <summary>
    ''' Only the FTDI link is read here: the driver fills BytesToRead bytes from index
    ''' ZeroBasedStartPosition. On a serial or network link the array is left unchanged.
    ''' </summary>
    Friend Sub SerialPort_ReadBytesIntoArray(ByRef ByteArrayToRead() As Byte, ByVal ZeroBasedStartPosition As Integer, _
                                                    ByVal BytesToRead As Integer)
        Dim BytesRead As Integer

        If (UseSerial = True) And (SerialPort.IsOpen = True) Then
            Exit Sub
        ElseIf UseFTDI_USB Then
            D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Read_Bytes(D2XX_Unit_NET.FT_Handle, ByteArrayToRead(ZeroBasedStartPosition), BytesToRead, BytesRead)
            If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then
                Exit Sub
            End If
            If BytesRead = BytesToRead Then
                ' No Error
            End If
        End If


    End Sub

    ''' <summary>
    ''' For the network link this reports whether a stream or Client object exists, not whether the
    ''' connection is still up.
    ''' </summary>
    Friend Function SerialPort_IsOpen() As Boolean
        If UseSerial Then
            Return SerialPort.IsOpen
        ElseIf UseFTDI_USB Then
            Return (D2XX_Unit_NET.FT_Handle > 0)
        Else
            If Not SelectLiveSslStream Is Nothing Then Return (True)
            If DemoTCPIP Is Nothing Then Return (False)
            Return (True)
        End If
    End Function

    ''' <summary>
    ''' Unlike the other methods, the serial and FTDI checks are separate Ifs, not ElseIf, so both
    ''' can apply. The FTDI status is not checked and exceptions are swallowed.
    ''' </summary>
    Friend Sub SerialPort_DtrEnable(ByVal State As Boolean)
        Dim status As Int16

        If UseSerial = True AndAlso SerialPort.IsOpen = True Then SerialPort.DtrEnable = State

        If UseFTDI_USB Then
            If D2XX_Unit_NET.FT_Handle > 0 Then
                Try

                    If State = False Then
                        status = D2XX_Unit_NET.FT_ClrDtr(D2XX_Unit_NET.FT_Handle)
                    ElseIf State = True Then
                        status = D2XX_Unit_NET.FT_SetDtr(D2XX_Unit_NET.FT_Handle)
                    Else

                    End If
                Catch
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Network close releases the SSL stream, then the SSL client, then the TCP Client, and empties
    ''' SocketReadData. The FTDI branch leaves SocketReadData as it is.
    ''' </summary>
    Friend Sub SerialPort_Close()

        If UseSerial Then
            If Not (SerialPort Is Nothing) Then SerialPort.Close()
        ElseIf UseFTDI_USB Then
            CloseUSBDevice()
        Else
            If Not SelectLiveSslStream Is Nothing Then
                SelectLiveSslStream.Close()
                SelectLiveSslStream = Nothing
            End If
            If Not SSLClient Is Nothing Then
                SSLClient.Close()
                SSLClient = Nothing
            End If

            SocketReadData = Nothing

            If Not (DemoTCPIP Is Nothing) Then
                DemoTCPIP.CloseSocket()
                DemoTCPIP = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zeroing the handle makes SerialPort_IsOpen report closed and makes the handle-guarded FTDI
    ''' routines skip the device. A second call does nothing.
    ''' </summary>
    Friend Sub CloseUSBDevice()
        Dim status As Int16

        If D2XX_Unit_NET.FT_Handle > 0 Then
            status = D2XX_Unit_NET.FT_Close(D2XX_Unit_NET.FT_Handle)
            D2XX_Unit_NET.FT_Handle = 0
        End If
    End Sub


    ''' <summary>
    ''' Calls UpdateConnectionSettings, then opens the link chosen by the flags. Returns 0 on
    ''' success, 1 if the splash Cancel was pressed, 2 if the FTDI device cannot be found or opened,
    ''' 11 or 10 for an empty user name or password, 6 if no TCP client exists, and otherwise the
    ''' status from SelectLiveLogin or OpenSocket. SerialPort.Open is not wrapped in a Try, so its
    ''' exceptions reach the caller.
    ''' </summary>
    Friend Function SerialPort_Open(ByRef SplashConnecting As splashShowProgress, ByRef UseSplashScreen As Boolean, ByRef UserReadingTimeinMs As Integer) As Integer
        Dim PINGmessages As Boolean = False
        Dim ConnectStatus As Integer = 0
        Dim count As Integer = 2

        UpdateConnectionSettings()

        If UseSerial Then
            SerialPort.Open()
        ElseIf UseFTDI_USB Then
            ' FTDI_RetryWait is both the attempt count and the pause in ms. For example, a value
            ' of 50 allows up to 50 attempts 50 ms apart, about 2.5 s in all.
            Dim MaxRetry As Integer = FTDI_RetryWait
            Dim WaitpersIDEA As Int16 = FTDI_RetryWait
            SplashConnecting.ReportConnectProgress("Accessing USB device...", UseSplashScreen, UserReadingTimeinMs)
            ' A result of -1 means no device index was found for the cbUsbDevices selection, which
            ' is reported as status 2.
            Dim Item As Integer = GetUsbDeviceIndex(cbUsbDevices)
            If Item = -1 Then
                Return 2
            End If
            Try
                Dim Index As Integer
                For Index = 1 To MaxRetry
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_OpenByIndex(Item, D2XX_Unit_NET.FT_Handle)
                    If D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_OK Then
                        Exit For
                    End If
                    Threading.Thread.Sleep(WaitpersIDEA)
                Next
                ' After every attempt fails, the handle is closed and zeroed so the FTDI routines
                ' treat the device as closed.
                If D2XX_Unit_NET.FT_Status <> D2XX_Unit_NET.FT_OK Then
                    D2XX_Unit_NET.FT_Status = D2XX_Unit_NET.FT_Close(D2XX_Unit_NET.FT_Handle)
                    D2XX_Unit_NET.FT_Handle = 0
                    Return 2
                End If
            Catch ex As Exception
                Return 2
            End Try
        Else
            If GetCurrentConnectionType() = enConnectionType.SelectLive Then
                If tbSelectLiveUsername.Text = "" Then Return 11
                ' An empty password returns 10, so callers cannot tell it
                ' apart from a login that returns that status.
                If tbSelectLivePassword.Text = "" Then Return 10
                count = 2
                ' Both network paths set NumberOfBitsPerByte to 10.
                NumberOfBitsPerByte = 10
                SplashConnecting.ReportConnectProgress("Contacting Select.live...", UseSplashScreen, UserReadingTimeinMs)
                ' At most two login attempts are made. Statuses 0, 7, 8, 9, 11 and 10
                ' return at once, any other status is tried once more, and the last status is
                ' returned.
                While count > 0
                    ConnectStatus = SelectLiveLogin(tbSelectLiveUsername.Text, tbSelectLivePassword.Text)
                    Select Case ConnectStatus
                        Case 0
                            Return (0)
                        Case 9
                            Return (9)
                        Case 11
                            Return (11)
                        Case 10
                            Return (10)
                        Case 7
                            Return (7)
                        Case 8
                            Return (8)
                        Case Else
                            ' DoEvents lets the splash form handle a pending Cancel click before
                            ' the flag is read.
                            Application.DoEvents()
                            If SplashConnecting.CancelButtonWasPushed = True Then
                                subDisConnect(False, True)
                                Return 1
                            End If
                    End Select
                    count -= 1
                End While
                Return (ConnectStatus)
            Else
                ' The plain TCP path makes a single attempt.
                count = 1
                NumberOfBitsPerByte = 10
                SplashConnecting.ReportConnectProgress("Contacting network location...", UseSplashScreen, UserReadingTimeinMs)
                DemoTCPIP = Nothing
                While DemoTCPIP Is Nothing And count > 0
                    Try
                        ' Pinging runs unless the DoNotPing registry value is nonzero; the results
                        ' set the measured network delay.
                        If mRegistry.GetRegistryValueDWord("DoNotPing", 0, "") = 0 Then
                            Dim ReplyCount As Integer = 0
                            Dim ping As New System.Net.NetworkInformation.Ping
                            Dim PingReply As System.Net.NetworkInformation.PingReply
                            Dim Sum As Integer = 0
                            ' These starting values let the first reply set both the longest and
                            ' the shortest time, and the 1000 ms delay remains if no reply comes.
                            SatelliteNetworkDelay = 1000
                            LongestPing = 0
                            ShortestPing = 9999
                            ' Sends four pings with timeouts of 500, 1500, 2500 and 3500 ms, so an
                            ' unreachable host costs up to 8 s of waiting.
                            For RetryIn_mS As Integer = 500 To 3500 Step 1000
                                Try
                                    ' An exception from Send, such as for an unresolvable name, is
                                    ' caught and counted as no reply.
                                    PingReply = ping.Send(tbIPAddress.Text, RetryIn_mS)
                                    Select Case PingReply.Status
                                        Case System.Net.NetworkInformation.IPStatus.Success
                                            SplashConnecting.ReportConnectProgress("Reply received", UseSplashScreen, UserReadingTimeinMs)
                                            Dim GoodPingTime As Integer = CInt(PingReply.RoundtripTime)
                                            Sum = Sum + GoodPingTime
                                            If GoodPingTime > LongestPing Then LongestPing = GoodPingTime
                                            If GoodPingTime < ShortestPing Then ShortestPing = GoodPingTime
                                            ReplyCount += 1
                                            Exit Select
                                        Case System.Net.NetworkInformation.IPStatus.TimedOut
                                            Exit Select
                                        Case Else
                                            Exit Select
                                    End Select
                                Catch e As Exception
                                End Try
                                Application.DoEvents()
                                If SplashConnecting.CancelButtonWasPushed = True Then
                                    ping.Dispose()
                                    subDisConnect(False, True)
                                    Return 1
                                End If
                            Next
                            ping.Dispose()
                            If ReplyCount > 0 Then
                                ' Average round trip. For example, replies of 40, 60 and 50 ms
                                ' give 150 / 3 = 50 ms.
                                SatelliteNetworkDelay = CInt(Sum / ReplyCount)
                                If GetCurrentConnectionType() = enConnectionType.Arvio Then SatelliteNetworkDelay = MaxWaitTimeProxy
                            Else
                                ' With no replies, both extremes take the 1000 ms default.
                                LongestPing = SatelliteNetworkDelay
                                ShortestPing = SatelliteNetworkDelay
                            End If

                            If ReplyCount < 4 And RAndDModeEnabled And PINGmessages Then
                                MsgBox("Host responded to " & CStr(ReplyCount) & " out of 4 Pings", MsgBoxStyle.OkOnly)
                            End If
                        End If
                        ' A literal IPv4 address is used directly; anything else is resolved
                        ' through DNS. A non-numeric port makes CInt throw, and the Catch below
                        ' discards the client.
                        If IsValidIP(tbIPAddress.Text) = True And tbIPPort.Text <> Nothing Then
                            DemoTCPIP = New Client(tbIPAddress.Text, CInt(tbIPPort.Text))
                        Else
                            Dim DomainIP As String = GetIPFromDomain(tbIPAddress.Text)
                            If IsValidIP(DomainIP) = True And tbIPPort.Text <> Nothing Then
                                DemoTCPIP = New Client(DomainIP, CInt(tbIPPort.Text))
                            Else
                                SplashConnecting.ReportConnectProgress("Host does not exist.", UseSplashScreen, UserReadingTimeinMs)
                                ' The exception sends control to the Catch, which leaves DemoTCPIP
                                ' as Nothing for this attempt.
                                Throw New System.Exception
                            End If
                        End If
                        SplashConnecting.ReportConnectProgress("Establishing network connection...", UseSplashScreen, UserReadingTimeinMs)
                        ' Cancel is disabled while OpenSocket runs and is enabled again
                        ' afterwards.
                        SplashConnecting.btnCancel.Text = "Wait..."
                        SplashConnecting.btnCancel.Enabled = False
                        Application.DoEvents()
                        ConnectStatus = DemoTCPIP.OpenSocket()
                        Select Case ConnectStatus
                            Case 0
                            Case Else
                                Application.DoEvents()
                                If SplashConnecting.CancelButtonWasPushed = True Then
                                    subDisConnect(False, True)
                                    Return 1
                                End If
                                ' A failed open discards the client, and its nonzero status is
                                ' returned after the loop.
                                DemoTCPIP = Nothing
                        End Select
                        SplashConnecting.btnCancel.Text = "Cancel"
                        SplashConnecting.btnCancel.Enabled = True
                        Threading.Thread.Sleep(100)
                    Catch
                        If RAndDModeEnabled And PINGmessages Then MsgBox("Could not create Client", MsgBoxStyle.OkOnly)
                        DemoTCPIP = Nothing
                    End Try
                    count -= 1
                End While

                ' If an exception fired before OpenSocket, ConnectStatus is still 0, so the result
                ' comes from the checks below as status 6.
                If ConnectStatus <> 0 Then
                    Return (ConnectStatus)
                End If

                If DemoTCPIP Is Nothing Then Return 6
                If DemoTCPIP._TCPClient Is Nothing Then Return 6
            End If
        End If
        Return 0


    End Function
    Public Function IsValidIP(ByVal addr As String) As Boolean
        'create our match pattern
        Dim pattern As String = "^([1-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])(\.([0-9]|[1-9][0-9]|1[0-9][0-9]|2[0-4][0-9]|25[0-5])){3}$"
        'create our Regular Expression object
        Dim check As New System.Text.RegularExpressions.Regex(pattern)
        'boolean variable to hold the status
        Dim valid As Boolean = False
        'check to make sure an ip address was provided
        If addr = "" Then
            'no address provided so return false
            valid = False
        Else
            'address provided so use the IsMatch Method
            'of the Regular Expression object
            valid = check.IsMatch(addr, 0)
        End If
        'return the results
        Return valid
    End Function
    ''' <summary>
    ''' Only SocketException is caught here and turned into Nothing; other exceptions, such as
    ''' indexing an empty address list, reach the caller.
    ''' </summary>
    Public Function GetIPFromDomain(ByVal DomainName As String) As String
        Dim hst As IPHostEntry
        Dim ips() As IPAddress
        Try
            hst = Dns.GetHostEntry(DomainName)
            ips = hst.AddressList
            ' Returns the first IPv4 address in the list. If none is IPv4, the first address is
            ' returned, IsValidIP rejects it and the connect reports "Host does not exist."
            For Each ip As IPAddress In ips
                If ip.AddressFamily = AddressFamily.InterNetwork Then Return (ip.ToString)
            Next
            Return (ips(0).ToString)
        Catch ex As SocketException
            If RAndDModeEnabled Then
            End If
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' For example, model 3, serial " 1234 " and limit "EX" give "3_1234-EX"; with an empty limit
    ''' the result is "3_1234".
    ''' </summary>
    Friend Function USBDeviceID(ByVal ModelInteger As Integer, ByVal Serial As String, ByVal ExportLimit As String) As String
        Dim DeviceIDString As String

        DeviceIDString = ModelInteger.ToString & "_" & Trim(Serial)

        If ExportLimit <> "" Then DeviceIDString = DeviceIDString & "-" & ExportLimit

        Return DeviceIDString
    End Function

    ''' <summary>
    ''' A second character of "_" marks an ID with a one-character model, such as "3_1234". Any
    ''' other form, including a two-digit model such as "12_...", is reported as not programmed.
    ''' </summary>
    Friend Function USBDeviceFriendlyName(ByVal DeviceIDString As String, ByVal FTDIorACC As String) As String
        Dim DeviceFriendlyName As String

        If DeviceIDString.Contains("ZigBee") Then
            DeviceFriendlyName = "ZigBee Wireless Connection"
        ElseIf Mid(DeviceIDString, 2, 1) = "_" Then
            DeviceFriendlyName = "Model:" & USBShortModelNumber(DeviceIDString) & USBModelSuffix(DeviceIDString) & " Serial:" & USBSerialNumber(DeviceIDString)
            If RAndDModeEnabled Then DeviceFriendlyName = DeviceFriendlyName & FTDIorACC
        Else
            DeviceFriendlyName = "<USB Device Not Programmed>"
        End If
        Return DeviceFriendlyName
    End Function

    ''' <summary>
    ''' Skips the two-character model prefix. When both "-" and "." follow, the serial is the text
    ''' before "-", so "3_1234-5.0" gives "1234". Otherwise Val keeps the leading number, so
    ''' "3_1234-EX" gives "1234" and "3_0012" gives "12".
    ''' </summary>
    Friend Function USBSerialNumber(ByVal DeviceIDString As String) As String
        Dim Serial As String

        If InStr(DeviceIDString.Substring(2), "-") > 0 And InStr(DeviceIDString.Substring(2), ".") > 0 Then
            Dim i As Int16 = InStr(DeviceIDString.Substring(2), "-")
            Serial = DeviceIDString.Substring(2).Remove(i - 1)
        Else
            Serial = Trim(DeviceIDString.Substring(2))
            Serial = Val(Serial).ToString
        End If
        Return Serial
    End Function

    ''' <summary>
    ''' Val of the first two characters, such as "3_", stops at "_" and yields 3, which indexes
    ''' SP_PRO_ModelNumbers.
    ''' </summary>
    Friend Function USBShortModelNumber(ByVal DeviceIDString As String) As String
        Return (SP_PRO_ModelNumbers(Val(DeviceIDString.Remove(2))))
    End Function

    ''' <summary>
    ''' InStr is 1-based within the text after the prefix, while Substring works on the whole ID, so
    ''' the suffix keeps its dash. For "3_1234-5.0", InStr gives 5, Substring(6) gives "-5.0", and
    ''' the result is the model text followed by "-5.0".
    ''' </summary>
    Friend Function USBLongModelNumber(ByVal DeviceIDString As String) As String
        Dim Model As String
        Dim Suffix As String
        Dim SuffixLoc As Int16

        Model = SP_PRO_ModelNumbers(Val(DeviceIDString.Remove(2)))

        If InStr(DeviceIDString.Substring(2), "-") > 0 And InStr(DeviceIDString.Substring(2), ".") > 0 Then
            SuffixLoc = InStr(DeviceIDString.Substring(2), "-")
            Suffix = Trim(DeviceIDString.Substring(SuffixLoc + 1))
        Else
            Suffix = ""
        End If
        Return (Model & Suffix)
    End Function

    ''' <summary>
    ''' Same suffix rule as USBLongModelNumber: "3_1234-5.0" yields "-5.0", and an ID without both
    ''' "-" and "." yields "".
    ''' </summary>
    Friend Function USBModelSuffix(ByVal DeviceIDString As String) As String
        Dim suffix As String
        Dim suffixLoc As Int16

        If InStr(DeviceIDString.Substring(2), "-") > 0 And InStr(DeviceIDString.Substring(2), ".") > 0 Then
            suffixLoc = InStr(DeviceIDString.Substring(2), "-")
            suffix = Trim(DeviceIDString.Substring(suffixLoc + 1))
        Else
            suffix = ""
        End If

        Return suffix
    End Function

    ''' <summary>
    ''' Reverses USBDeviceFriendlyName. The model starts at character 7, after "Model:", and ends
    ''' before " Serial" or before the dash of a suffix. For example, "Model:AB-5.0 Serial:1234"
    ''' gives x = min(13, 9) = 9 and Mid(7, 2) = "AB". The result must match an entry of
    ''' SP_PRO_ModelNumbers; otherwise "" is returned.
    ''' </summary>
    Friend Function USBShortModelFromFriendlyName(ByVal FriendlyName As String) As String
        'Call after it was determined not to be ZigBee
        Dim x As Integer
        Dim y As Integer
        Dim ModelStr As String

        If FriendlyName = "<USB Device Not Programmed>" Then Return ("")
        If FriendlyName = "<No devices detected>" Then Return ("")
        If FriendlyName = "" Then Return ("")

        Try
            If FriendlyName.Contains("Model") And FriendlyName.Contains(" Serial") Then
                x = InStr(FriendlyName, " Serial")
                y = 0
                If FriendlyName.Contains("-") And FriendlyName.Contains(".") Then
                    y = InStr(FriendlyName, "-")
                End If
                If y > 0 Then
                    x = Math.Min(x, y)
                End If
                If x < 7 Then Exit Try
                ModelStr = Mid(FriendlyName, 7, x - 7)

                For i As Int16 = 0 To SP_PRO_ModelNumbers.Length - 2
                    If ModelStr = SP_PRO_ModelNumbers(i) Then
                        Return (ModelStr)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        If RAndDModeEnabled Then MsgBox("USBShortModelFromFriendlyName failed to return a model from """ & FriendlyName & """.", MsgBoxStyle.OkOnly)
        Return ("")
    End Function

    Private Sub mtbPort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbIPPort.Click
        ' A good way to prevent the user from selecting any text
        ' in the textbox is simply to set the selection length to 0
        ' every time the user tries to select text.
        tbIPPort.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Tab index 1 shows the connection settings, so they are refreshed whenever that tab is
    ''' selected.
    ''' </summary>
    Private Sub SiteTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteTabControl.SelectedIndexChanged
        If SiteTabControl.SelectedIndex = 1 Then
            UpdateConnectionSettings()
        End If
    End Sub

    ''' <summary>
    ''' The auto-disconnect menu item is shown and enabled only when the connection type text is
    ''' "Modem".
    ''' </summary>
    Private Sub ConnectToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConnectToolStripMenuItem.DropDownOpening
        If cbConnectionType.Text = "Modem" Then
            mnuAutoDisconect.Enabled = True
            mnuAutoDisconect.Visible = True
        Else
            mnuAutoDisconect.Enabled = False
            mnuAutoDisconect.Visible = False
        End If
    End Sub

End Class
