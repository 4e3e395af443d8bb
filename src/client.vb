' Wraps one TCP connection to the host and port given at construction: OpenSocket creates and
' configures the shared _TCPClient, SendMessage and ReadMessage use it, and CloseSocket releases
' it. The socket is non-blocking, so sends loop until every byte is taken and reads return only
' data that has already arrived. Errors are caught and turned into return codes or Nothing, with
' message boxes only when RAndDModeEnabled and the local TraceErrors flag are both true.
Imports System.Net.Sockets

Public Class Client

    Dim _RemoteHost As String
    Dim _RemotePort As Integer
    Dim _NetworkStream As NetworkStream
    Public _TCPClient As TcpClient

    Public Sub New(ByVal RemoteHost As String, ByVal RemotePort As Integer)
        _RemoteHost = RemoteHost
        _RemotePort = RemotePort
    End Sub

    Public Sub SendMessage(ByVal Message As Byte(), ByVal Offset As Integer, ByVal Length As Integer)

        Dim TraceErrors As Boolean = False

        Try
            If _TCPClient.Connected Then
                Dim result As Integer = 0
                ' Send can take fewer bytes than asked, so each pass resumes after those already
                ' sent; e.g. Length 10 with a first send of 6 retries at Offset + 6 for the last
                ' 4.
                While result < Length
                    result += _TCPClient.Client.Send(Message, Offset + result, Length - result, SocketFlags.None)
                End While
            Else
                If (RAndDModeEnabled And TraceErrors) Then MsgBox("SendMessage: Socket is closed")
            End If
        Catch ex As Exception
            If (RAndDModeEnabled And TraceErrors) Then MsgBox("SendMessage: Error Sending to Socket")
        End Try

    End Sub

    Public Function ReadMessage() As Byte()

        Dim TraceErrors As Boolean = False

        Dim readBuffer(32768) As Byte ' 32k
        Dim bytesRead As Integer = 0
        Dim returnBuffer(0) As Byte

        Try
            ' On this non-blocking socket Receive throws when nothing is waiting, so the catch
            ' returns Nothing; a result of 0 makes the ReDim below produce an empty array.
            bytesRead = _TCPClient.Client.Receive(readBuffer)
            ReDim returnBuffer(bytesRead - 1)
            Array.Copy(readBuffer, returnBuffer, bytesRead)
        Catch e As Exception
            If (RAndDModeEnabled And TraceErrors) Then MsgBox("Error Reading the Socket")
            ReadMessage = Nothing
            Exit Function
        End Try

        Return returnBuffer

    End Function

    Public Function OpenSocket() As Integer

        Dim TraceErrors As Boolean = False
        Dim opened As TcpClient = Nothing

        Try

            opened = New TcpClient(_RemoteHost, _RemotePort)
            _TCPClient = opened

            _TCPClient.ReceiveBufferSize = 4096
            _TCPClient.SendBufferSize = 4096
            _TCPClient.NoDelay = True

            _TCPClient.Client.DontFragment = True
            _TCPClient.Client.UseOnlyOverlappedIO = True
            _TCPClient.LingerState = New LingerOption(True, 2)

            ' Set last so the connect above runs in blocking mode; afterwards Send and Receive
            ' return or throw at once instead of waiting.
            _TCPClient.Client.Blocking = False

        Catch se As SocketException
            If (RAndDModeEnabled And TraceErrors) Then
                MsgBox("Appears to be in use.")
            End If
            If opened IsNot Nothing Then
                opened.Close()
                _TCPClient = Nothing
            End If
            ' Returns the socket error code; other exceptions give 6, a missing client gives 2,
            ' and success gives 0.
            OpenSocket = se.ErrorCode
            Exit Function
        Catch ex As Exception
            If (RAndDModeEnabled And TraceErrors) Then
                MsgBox("Couldn't open Socket")
                MsgBox(ex.ToString)
            End If
            If opened IsNot Nothing Then
                opened.Close()
                _TCPClient = Nothing
            End If
            OpenSocket = 6
            Exit Function
        End Try

        If _TCPClient Is Nothing Then
            OpenSocket = 2
            Exit Function
        End If

        OpenSocket = 0
        Exit Function

    End Function

    Public Sub CloseSocket()

        If _TCPClient Is Nothing Then
            Exit Sub
        End If

        _TCPClient.Close()
        _TCPClient = Nothing

    End Sub

    Private Shared Function SetKeepAlive(ByRef tcpSocket As System.Net.Sockets.Socket, _
    ByVal keepAliveTime As UInteger, _
    ByVal keepAliveInterval As UInteger) As Boolean

        Const bytesPerLong As Integer = 4
        Const keepAliveOptionSize As Integer = 3

        Dim keepAlive As UInteger = 1
        ' Holds three 4-byte values in order (enable flag, idle time, interval) in the machine
        ' byte order BitConverter uses, which is the layout KeepAliveValues expects.
        Dim tcpKeepAliveHurristics As Byte() = New Byte((bytesPerLong * keepAliveOptionSize) - 1) {}

        ' A zero time or interval switches keep-alive off; e.g. (5000, 0) writes flag 0, then 5000
        ' and 0.
        If keepAliveTime = 0 Or keepAliveInterval = 0 Then
            keepAlive = 0
        End If

        System.Array.Copy(BitConverter.GetBytes(keepAlive), 0, tcpKeepAliveHurristics, 0 * bytesPerLong, bytesPerLong)
        System.Array.Copy(BitConverter.GetBytes(keepAliveTime), 0, tcpKeepAliveHurristics, 1 * bytesPerLong, bytesPerLong)
        System.Array.Copy(BitConverter.GetBytes(keepAliveInterval), 0, tcpKeepAliveHurristics, 2 * bytesPerLong, bytesPerLong)

        Try
            Dim receiveBytes() As Byte = BitConverter.GetBytes(CType(0, UInteger))
            tcpSocket.IOControl(System.Net.Sockets.IOControlCode.KeepAliveValues, tcpKeepAliveHurristics, receiveBytes)
        Catch
            Return False
        End Try

        Return True

    End Function

End Class
