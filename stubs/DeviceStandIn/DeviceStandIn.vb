Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' A running stand-in: the units read from the data file and the listeners that serve them (see
''' mDeviceStandIn for the data file and the protocol).
''' </summary>
Public Class DeviceStandIn

#Region "Fields"
    ''' <summary>How long the device stays unreachable after a reset.</summary>
    Private Shared ReadOnly RebootTime As TimeSpan = TimeSpan.FromSeconds(3)

    Private ReadOnly Units As New Dictionary(Of Integer, clsUnit)
    Private ReadOnly Listeners As New List(Of TcpListener)
    Private ReadOnly OpenClients As New List(Of TcpClient)
    Private RebootUntil As DateTime
    Private ArvioPort, HttpPort, SelectLivePort As Integer
    Private SelectLiveCertificateFile As String
    Private SelectLiveUser, SelectLivePassword As String
    Private ReadOnly SelectLiveDevices As New List(Of String())
    Private ReadOnly VersionFileLines As New List(Of String)

    ''' <summary>Held by every session while it reads or changes the units.</summary>
    Friend ReadOnly Lock As New Object
    Friend ReadOnly Random As New Random()
#End Region

#Region "Start and stop"
    ''' <summary>
    ''' Loads the data file and starts serving the register protocol on 127.0.0.1:Port, and the
    ''' other servers the data file names.
    ''' </summary>
    Public Shared Function Start(ByVal Port As Integer, ByVal DataFile As String) As DeviceStandIn
        Dim Device As New DeviceStandIn
        Device.LoadDataFile(DataFile)
        Device.Listen(Port, AddressOf Device.ServeFrames)
        If Device.ArvioPort <> 0 Then Device.Listen(Device.ArvioPort, AddressOf Device.ServeFrames)
        If Device.SelectLivePort <> 0 Then Device.Listen(Device.SelectLivePort, AddressOf Device.ServeSelectLive)
        If Device.HttpPort <> 0 Then Device.Listen(Device.HttpPort, AddressOf Device.ServeHttp)
        Return Device
    End Function

    ''' <summary>
    ''' Stops listening and closes every connection.
    ''' </summary>
    Public Sub [Stop]()
        For Each Listener As TcpListener In Listeners
            Listener.Stop()
        Next
        DropAllConnections()
    End Sub

    Friend Function UnitAt(ByVal Gateway As Integer) As clsUnit
        Dim Unit As clsUnit = Nothing
        Units.TryGetValue(Gateway, Unit)
        Return Unit
    End Function

    Private Sub Listen(ByVal Port As Integer, ByVal Serve As Action(Of TcpClient))
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Listeners.Add(Listener)
        Dim Acceptor As New Thread(Sub() AcceptConnections(Listener, Serve))
        Acceptor.IsBackground = True
        Acceptor.Start()
    End Sub

    ''' <summary>
    ''' Serves each connection on a thread of its own, so a new one may come at any time.
    ''' </summary>
    Private Sub AcceptConnections(ByVal Listener As TcpListener, ByVal Serve As Action(Of TcpClient))
        Do
            Dim Client As TcpClient
            Try
                Client = Listener.AcceptTcpClient()
            Catch ex As SocketException
                Exit Sub ' stopped
            End Try
            If DateTime.Now < RebootUntil Then
                Client.Close()
            Else
                SyncLock OpenClients
                    OpenClients.Add(Client)
                End SyncLock
                Dim Server As New Thread(AddressOf ServeConnection)
                Server.IsBackground = True
                Server.Start(Tuple.Create(Client, Serve))
            End If
        Loop
    End Sub

    Private Sub ServeConnection(ByVal State As Object)
        Dim Connection = DirectCast(State, Tuple(Of TcpClient, Action(Of TcpClient)))
        Try
            Connection.Item2.Invoke(Connection.Item1)
        Catch ex As Exception
            ' The peer went away or the device reset: the connection just ends.
        Finally
            Connection.Item1.Close()
            SyncLock OpenClients
                OpenClients.Remove(Connection.Item1)
            End SyncLock
        End Try
    End Sub

    Private Sub DropAllConnections()
        SyncLock OpenClients
            For Each Client As TcpClient In OpenClients.ToArray()
                Client.Close()
            Next
        End SyncLock
    End Sub
#End Region

#Region "Servers"
    Private Sub ServeFrames(ByVal Client As TcpClient)
        Client.NoDelay = True
        ServeFrames(Client.GetStream())
    End Sub

    ''' <summary>
    ''' Answers frames on a stream until it closes. A reset takes the device down: every
    ''' connection closes, and new ones are refused for RebootTime.
    ''' </summary>
    Private Sub ServeFrames(ByVal Link As Stream)
        Dim Session As New clsFrameSession(Me)
        Dim Buffer(4095) As Byte
        Do
            Dim Count As Integer = Link.Read(Buffer, 0, Buffer.Length)
            If Count <= 0 Then Exit Sub
            Dim Replies() As Byte = Session.Receive(Buffer, Count)
            ' All replies to what arrived go out in one write (one TLS record on Select.live).
            If Replies.Length > 0 Then
                Link.Write(Replies, 0, Replies.Length)
                Link.Flush()
            End If
            If Session.ResetRequested Then
                RebootUntil = DateTime.Now + RebootTime
                DropAllConnections()
                Exit Sub
            End If
        Loop
    End Sub

    ''' <summary>
    ''' The Select.live hub as mSelectLive talks to it: TLS, a LOGIN greeting, USER:name:password,
    ''' LIST DEVICES, then CONNECT:serial; after READY the connection carries frames.
    ''' </summary>
    Private Sub ServeSelectLive(ByVal Client As TcpClient)
        ' The certificate is made when the machine is set up, so it is read only when needed.
        Dim Certificate As X509Certificate2
        Try
            Certificate = New X509Certificate2(SelectLiveCertificateFile, "")
        Catch ex As Exception
            Console.Error.WriteLine("DeviceStandIn: no Select.live certificate: " & ex.Message)
            Exit Sub
        End Try
        Using Tls As New SslStream(Client.GetStream(), False)
            Tls.AuthenticateAsServer(Certificate)
            WriteLine(Tls, "LOGIN")
            If ReadLine(Tls) <> "USER:" & SelectLiveUser & ":" & SelectLivePassword Then
                WriteLine(Tls, "REJECTED")
                Exit Sub
            End If
            WriteLine(Tls, "ACCEPTED")
            Do
                Dim Command As String = ReadLine(Tls)
                If Command Is Nothing Then Exit Sub
                If Command = "LIST DEVICES" Then
                    WriteLine(Tls, "DEVICES:" & SelectLiveDevices.Count & String.Concat(SelectLiveDevices.Select(Function(d) vbCrLf & "DEVICE:" & d(0))))
                ElseIf Command.StartsWith("CONNECT:") Then
                    Dim Device As String() = SelectLiveDevices.FirstOrDefault(Function(d) d(0) = Command.Substring(8))
                    Dim State As String = If(Device Is Nothing, "REJECTED", If(Device.Length > 1, Device(1), "READY"))
                    WriteLine(Tls, State)
                    If State = "READY" Then
                        ServeFrames(Tls)
                        Exit Sub
                    End If
                End If
            Loop
        End Using
    End Sub

    ''' <summary>
    ''' Answers an HTTP GET, sent here directly or as to a proxy, with the version file.
    ''' </summary>
    Private Sub ServeHttp(ByVal Client As TcpClient)
        Dim Link As Stream = Client.GetStream()
        Dim RequestLine As String = ReadLine(Link)
        Dim Header As String
        Do
            Header = ReadLine(Link)
        Loop Until String.IsNullOrEmpty(Header)
        If RequestLine Is Nothing OrElse Not RequestLine.StartsWith("GET ") Then Exit Sub
        Dim Body() As Byte = Encoding.ASCII.GetBytes(String.Concat(VersionFileLines.Select(Function(l) l & vbCrLf)))
        Dim Head() As Byte = Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/plain" & vbCrLf &
                                                     "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Link.Write(Head, 0, Head.Length)
        Link.Write(Body, 0, Body.Length)
        Link.Flush()
    End Sub

    Private Shared Sub WriteLine(ByVal Link As Stream, ByVal Text As String)
        Dim Bytes() As Byte = Encoding.UTF8.GetBytes(Text & vbCrLf)
        Link.Write(Bytes, 0, Bytes.Length)
        Link.Flush()
    End Sub

    ''' <summary>
    ''' Reads one line ended by LF (a CR before it is dropped); Nothing when the stream has ended.
    ''' </summary>
    Private Shared Function ReadLine(ByVal Link As Stream) As String
        Dim Bytes As New List(Of Byte)
        Do
            Dim b As Integer = Link.ReadByte()
            If b < 0 Then Return Nothing
            If b = 10 Then Exit Do
            Bytes.Add(CByte(b))
        Loop
        Return Encoding.UTF8.GetString(Bytes.ToArray()).TrimEnd(ChrW(13))
    End Function
#End Region

#Region "Data file"
    ''' <summary>
    ''' Reads the data file (format at the top of mDeviceStandIn); an error names the line.
    ''' </summary>
    Private Sub LoadDataFile(ByVal DataFile As String)
        Dim Unit As New clsUnit
        Dim LineNumber As Integer = 0
        Units(0) = Unit
        For Each Text As String In File.ReadAllLines(DataFile)
            LineNumber += 1
            Try
                Dim Line As String = WithoutComment(Text).Trim()
                If Line = "" Then Continue For
                If Line.StartsWith("[") Then
                    Dim Parts() As String = Line.Trim("["c, "]"c).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                    If Parts.Length <> 2 OrElse Parts(0) <> "unit" Then Throw New FormatException("expected [unit <n>]")
                    Unit = New clsUnit
                    Units(CInt(Number(Parts(1)))) = Unit
                    Continue For
                End If
                Dim EqualsAt As Integer = Line.IndexOf("="c)
                If EqualsAt < 0 Then Throw New FormatException("expected <key> = <value>")
                Dim Key As String = Line.Substring(0, EqualsAt).Trim().ToLowerInvariant()
                Dim Value As String = Line.Substring(EqualsAt + 1).Trim()
                Select Case Key
                    Case "operational", "alert", "detailed", "daily"
                        Dim Record() As UShort = WordList(Value)
                        Dim Records As List(Of UShort()) = Unit.Logs(Key).Records
                        If Record.Length < 2 OrElse Record.Length > 256 Then Throw New FormatException("a record holds 2 to 256 words")
                        If Records.Count > 0 AndAlso Records(0).Length <> Record.Length Then Throw New FormatException("records of one log have one length")
                        Records.Add(Record)
                    Case "clock-offset" : Unit.ClockOffset = TimeSpan.FromSeconds(Number(Value))
                    Case "selectlive-port" : SelectLivePort = CInt(Number(Value))
                    Case "selectlive-certificate" : SelectLiveCertificateFile = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(DataFile)), Value)
                    Case "selectlive-user" : SelectLiveUser = Value
                    Case "selectlive-password" : SelectLivePassword = Value
                    Case "selectlive-device" : SelectLiveDevices.Add(Value.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
                    Case "arvio-port" : ArvioPort = CInt(Number(Value))
                    Case "http-port" : HttpPort = CInt(Number(Value))
                    Case "version-file" : VersionFileLines.Add(Value)
                    Case Else : Unit.Store(CUInt(Number(Key)), WordList(Value))
                End Select
            Catch ex As Exception
                Throw New FormatException(DataFile & ":" & LineNumber & ": " & ex.Message, ex)
            End Try
        Next
        For Each EachUnit As clsUnit In Units.Values
            EachUnit.LayOutLogs()
        Next
    End Sub

    Private Shared Function WithoutComment(ByVal Line As String) As String
        Dim InQuotes As Boolean = False
        For i As Integer = 0 To Line.Length - 1
            If Line(i) = """"c Then InQuotes = Not InQuotes
            If Line(i) = "#"c AndAlso Not InQuotes Then Return Line.Substring(0, i)
        Next
        Return Line
    End Function

    ''' <summary>
    ''' Words from a list of numbers, or from "text" (one character a word).
    ''' </summary>
    Private Shared Function WordList(ByVal Value As String) As UShort()
        If Value.Length >= 2 AndAlso Value.StartsWith("""") AndAlso Value.EndsWith("""") Then
            Return Value.Substring(1, Value.Length - 2).Select(Function(c) CUShort(AscW(c))).ToArray()
        End If
        Return Value.Split({" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries).Select(
            Function(w)
                Dim n As Long = Number(w)
                If n < 0 OrElse n > 65535 Then Throw New FormatException(w & " is not a 16-bit word")
                Return CUShort(n)
            End Function).ToArray()
    End Function

    Private Shared Function Number(ByVal Text As String) As Long
        If Text.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt64(Text.Substring(2), 16)
        Return Long.Parse(Text)
    End Function
#End Region

End Class
