' Connects to a fixed server over TLS and carries a line-based text protocol in which each message
' ends with CR LF: a LOGIN greeting answered by USER credentials, then LIST DEVICES and CONNECT
' requests. SelectLiveLogin creates the shared SSLClient and SelectLiveSslStream fields, and every
' later read and write goes through them, so login has to succeed before devices are listed or
' selected. Replies are gathered fragment by fragment through a UTF-8 decoder until the terminator
' arrives, the stream closes or a read fails.
Imports System.Text
Imports System.Net.Sockets
Imports System.Net.Security
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates

Module mSelectLive

#Region "Constants"
    Friend Const SelectLiveServerAddress As String = "devicehub.example"
    Friend Const SelectLiveServerPort As Integer = 7528
    Friend Const BufferSize As Integer = 2048
#End Region

#Region "Class Variables"
    Friend SelectLiveSslStream As SslStream
    Friend SSLClient As TcpClient
    Friend certificateErrors As Hashtable = New Hashtable()

#End Region

    ' Invoked by the SslStream to validate the server certificate.
    Friend Function ValidateServerCertificate(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        ' Any name mismatch, chain error or missing certificate rejects the server.
        ' AuthenticateAsClient then throws AuthenticationException, and SelectLiveLogin returns
        ' Authenticationfailed.
        If (sslPolicyErrors = SslPolicyErrors.None) Then Return True

        Return False

    End Function

    Friend Function SelectLiveLogin(ByVal Username As String, ByVal Password As String) As enConnectionError
        ' Connects to the Select.live server and authenticates the users username and password.

        Dim Data As Byte()

        Try
            SSLClient = New TcpClient(SelectLiveServerAddress, SelectLiveServerPort)
            SSLClient.NoDelay = False
        Catch e As System.Exception
            SSLClient = Nothing
            Return enConnectionError.ServerNotFound
        End Try

        ' leaveInnerStreamOpen is False, so closing the SslStream also closes the underlying
        ' network stream.
        SelectLiveSslStream = New SslStream(SSLClient.GetStream(), False, New RemoteCertificateValidationCallback(AddressOf ValidateServerCertificate), Nothing)

        'Set Timeout Limit
        SelectLiveSslStream.ReadTimeout = fclsMain.MaxWaitTimeSelectLive + 2000

        Try
            SelectLiveSslStream.AuthenticateAsClient(SelectLiveServerAddress)
        Catch e As AuthenticationException
            If e.InnerException IsNot Nothing Then
            End If
            SSLClient.Close()
            Return enConnectionError.Authenticationfailed
        End Try

        WaitAWhile(300, False)

        ' The server's greeting must contain LOGIN. Anything else, including an empty reply after
        ' a timeout, returns HostNotFound.
        Dim buffer As String = ReadMessage(SelectLiveSslStream)

        If buffer.Contains("LOGIN") Then
            'Send Credentials
            Dim data2 = "USER:" & Username & ":" & Password & vbCrLf
            Data = System.Text.Encoding.UTF8.GetBytes(data2)
            WriteBytes(Data)
            buffer = ReadMessage(SelectLiveSslStream)

            ' A reply containing REJECTED, or an empty reply, fails the login, so any other reply
            ' returns Ok.
            If buffer.Contains("REJECTED") OrElse buffer.Length = 0 Then
                Return enConnectionError.CredentialsFailed
            Else
                Return enConnectionError.Ok
            End If
        Else
            Return enConnectionError.HostNotFound
        End If

    End Function

    ''' <summary>
    ''' Writes only when the client is connected and the stream is writable, and otherwise returns
    ''' without writing. ReportErrors stays False, so neither message box ever appears and the
    ''' caller is never told of a failure.
    ''' </summary>
    Friend Sub WriteBytes(ByVal Message As Byte(), ByVal Offset As Integer, ByVal Length As Integer)
        Dim ReportErrors As Boolean = False

        Try
            If SSLClient IsNot Nothing Then
                If SSLClient.Connected Then
                    If SelectLiveSslStream IsNot Nothing Then
                        If SelectLiveSslStream.CanWrite Then
                            SelectLiveSslStream.Write(Message, Offset, Length)
                            SelectLiveSslStream.Flush()
                            Exit Sub
                        End If
                    End If
                End If
            End If
            If (RAndDModeEnabled And ReportErrors) Then MsgBox("SendMessage: Socket is closed")
        Catch ex As Exception
            If (RAndDModeEnabled And ReportErrors) Then MsgBox("SendMessage: Error Sending to Socket")
        End Try

    End Sub

    Friend Sub WriteBytes(ByVal Message As Byte())
        Dim ReportErrors As Boolean = False

        Try
            If SSLClient IsNot Nothing Then
                If SSLClient.Connected Then
                    If SelectLiveSslStream IsNot Nothing Then
                        If SelectLiveSslStream.CanWrite Then
                            SelectLiveSslStream.Write(Message)
                            SelectLiveSslStream.Flush()
                            Exit Sub
                        End If
                    End If
                End If
            End If
            If (RAndDModeEnabled And ReportErrors) Then MsgBox("SendMessage: Socket is closed")
        Catch ex As Exception
            If (RAndDModeEnabled And ReportErrors) Then MsgBox("SendMessage: Error Sending to Socket")
        End Try

    End Sub

    ''' <summary>
    ''' Unlike WriteBytes, this does no Nothing checks, so SelectLiveLogin must already have created
    ''' the client and stream. Called earlier, it throws to its caller.
    ''' </summary>
    Friend Sub WriteString(ByVal Message As String)
        Dim Success As Integer

        If SSLClient.Connected Then
            If SelectLiveSslStream.CanWrite Then
                Dim Data = System.Text.Encoding.UTF8.GetBytes(Message)
                SelectLiveSslStream.Write(Data)
                SelectLiveSslStream.Flush()
                Success = SelectLiveSslStream.WriteTimeout
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads only when the socket reports data available, asking for at most that many bytes. The
    ''' full BufferSize array is returned, bytes past those read stay zero, and the count is not
    ''' passed back.
    ''' </summary>
    Friend Function ReadBytes(ByVal sslStream As SslStream) As Byte()
        Dim Bytes(BufferSize - 1) As Byte
        Dim bytesread As Integer = 0
        If SSLClient.Available > 0 Then
            bytesread = sslStream.Read(Bytes, 0, Math.Min(SSLClient.Available, Bytes.Length))
        End If
        Return Bytes

    End Function

    Friend Function ReadMessage(ByVal sslStream As SslStream) As String
        ' Read the  message sent by the server.
        ' The end of the message is signaled using a
        ' trailing CR LF pair.
        Dim Bytes(BufferSize - 1) As Byte
        Dim bytesread As Integer
        Dim TotalBytes As New StringBuilder
        Dim Done As Boolean = False
        bytesread = -1

        ' One decoder is kept for the whole loop, so a multi-byte UTF-8 character split between
        ' two reads is still decoded correctly.
        Dim Utf8Decoder As Decoder = System.Text.Encoding.UTF8.GetDecoder()
        WaitAWhile(100, False)

        Do
            ' Read the next message fragment.
            Try
                bytesread = sslStream.Read(Bytes, 0, Bytes.Length)
            Catch ex As Exception
                Done = True
                Exit Do
            End Try
            If bytesread = 0 Then Exit Do

            Dim BytesAsChars(Utf8Decoder.GetCharCount(Bytes, 0, bytesread) - 1) As Char
            Utf8Decoder.GetChars(Bytes, 0, bytesread, BytesAsChars, 0)
            TotalBytes.Append(BytesAsChars)

            ' The test looks at the end of all text gathered so far, so a terminator split across
            ' reads, such as "READY" plus CR and then LF, still ends the loop. A timeout or closed
            ' stream also ends it, returning whatever arrived, possibly empty.
            If TotalBytes.Length > 1 Then
                If TotalBytes(TotalBytes.Length - 2) = vbCr And TotalBytes(TotalBytes.Length - 1) = vbLf Then Done = True
            End If

        Loop While Not (Done)

        Return TotalBytes.ToString
    End Function

    ''' <summary>
    ''' Sends LIST DEVICES and expects a DEVICES:n header line followed by n lines each starting
    ''' DEVICE:, returning the text after each tag. A count of zero returns Nothing. So does a read
    ''' failure or closed stream before the list is complete, since SplitMessage is only set on the
    ''' pass that finishes.
    ''' </summary>
    Friend Function GetSelectLiveDeviceList() As String()
        Dim bytes(BufferSize - 1) As Byte
        Dim totalbytes As New StringBuilder
        Dim Done As Boolean = False
        Dim bytesread As Integer = -1
        Dim DevicesStartPos As Integer
        Dim s As String
        Dim NumberOfDevices As Integer
        Dim DevicesTag As String = "DEVICES:"
        Dim DeviceTag As String = "DEVICE:"
        Dim TotalMessage As String
        Dim SplitMessage As String() = Nothing
        Dim counter As Integer
        Dim EndTagEndPos As Integer

        WriteString("LIST DEVICES" & vbCrLf)
        Dim Utf8Decoder As Decoder = System.Text.Encoding.UTF8.GetDecoder()

        Do

            ' Read the next message fragment.
            Try
                bytesread = SelectLiveSslStream.Read(bytes, 0, bytes.Length)
            Catch ex As Exception
                ' An error has occurred - abort the procedure
                Done = True
                Exit Do
            End Try
            If bytesread = 0 Then Exit Do

            Dim BytesAsChars(Utf8Decoder.GetCharCount(bytes, 0, bytesread) - 1) As Char
            Utf8Decoder.GetChars(bytes, 0, bytesread, BytesAsChars, 0)
            totalbytes.Append(BytesAsChars)

            TotalMessage = totalbytes.ToString
            DevicesStartPos = InStr(TotalMessage, DevicesTag)
            ' InStr is 1-based and returns 0 when nothing is found; Math.Max keeps the search
            ' start at 1 while no header has arrived.
            EndTagEndPos = InStr(Math.Max(DevicesStartPos, 1), TotalMessage, vbCrLf)

            If DevicesStartPos > 0 And EndTagEndPos > 0 Then
                ' 8 is the length of DEVICES:. For DEVICES:3 CR LF at the start, DevicesStartPos
                ' is 1 and EndTagEndPos is 10, so Mid takes 1 character from position 9, giving
                ' "3", which Val reads as a number.
                s = Mid(TotalMessage, DevicesStartPos + 8, EndTagEndPos - DevicesStartPos - 8)
                NumberOfDevices = CInt(Val(s))

                If NumberOfDevices = 0 Then
                    Return Nothing
                End If

                ' totalbytes keeps every fragment, so the header is found and stripped again on
                ' each pass. With the header at the start, removing EndTagEndPos - DevicesStartPos + 2 = 11
                ' characters drops "DEVICES:3" CR LF.
                If DevicesStartPos > 1 Then TotalMessage = TotalMessage.Remove(0, DevicesStartPos - 1)
                TotalMessage = TotalMessage.Remove(0, EndTagEndPos - DevicesStartPos + 2)

            End If

            ' Only the latest fragment's ending is checked here, unlike ReadMessage, which checks
            ' the whole gathered text.
            If BytesAsChars.Length > 1 AndAlso BytesAsChars(BytesAsChars.Length - 2) = vbCr AndAlso BytesAsChars(BytesAsChars.Length - 1) = vbLf Then
                Done = True
            End If

            ' Find the number of devices in the total message
            counter = (TotalMessage.Length - TotalMessage.Replace(DeviceTag, "").Length) / DeviceTag.Length

            ' Keeps reading until every announced device has arrived, even when a fragment happens
            ' to end with CR LF.
            If counter < NumberOfDevices Then Done = False
            If Done = True Then
                TotalMessage = TotalMessage.Replace(vbLf, "")
                ' After LF is dropped, splitting on CR with empty entries removed turns DEVICE:ABC
                ' CR LF DEVICE:DEF CR LF into two lines. The loop below then strips the tag,
                ' leaving ABC and DEF.
                SplitMessage = TotalMessage.Split(New String() {vbCr}, StringSplitOptions.RemoveEmptyEntries)

                For counter = 0 To SplitMessage.Length - 1
                    SplitMessage(counter) = SplitMessage(counter).Replace(DeviceTag, "")
                Next counter

                Exit Do
            End If

        Loop

        Return SplitMessage

    End Function

    ''' <summary>
    ''' Sends CONNECT only while the connection status is Connecting_InitialisingConnection. Each
    ''' reply must match a keyword plus CR LF exactly, and anything else, including an empty reply
    ''' after a timeout, gives NOANSWER. In any other status nothing is sent, and the function ends
    ''' without a Return, yielding enConnectResult's default value.
    ''' </summary>
    Friend Function SelectDevice(ByVal SerialToSelect As String) As enConnectResult
        Dim Result As String

        If ConnectionStatus = enConnectionStatus.Connecting_InitialisingConnection Then
            ' Write the connect string to the server
            WriteString("CONNECT:" & SerialToSelect & vbCrLf)
            Result = ReadMessage(SelectLiveSslStream)

            If Result = "READY" & vbCrLf Then Return enConnectResult.READY
            If Result = "REJECTED" & vbCrLf Then Return enConnectResult.REJECTED
            If Result = "OFFLINE" & vbCrLf Then Return enConnectResult.OFFLINE
            If Result = "BUSY" & vbCrLf Then Return enConnectResult.BUSY
            Return enConnectResult.NOANSWER

        End If

    End Function

End Module
