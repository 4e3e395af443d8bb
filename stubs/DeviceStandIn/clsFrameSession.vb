''' <summary>
''' One connection's side of the register protocol: cuts the received bytes into frames and
''' answers each, in order. Holds what belongs to the connection: the multi-phase gateway ID and
''' the login.
''' </summary>
Friend Class clsFrameSession

#Region "Fields"
    Private Const Read As Byte = &H51
    Private Const Write As Byte = &H57

    Private ReadOnly StandIn As DeviceStandIn
    Private ReadOnly Pending As New List(Of Byte)
    Private Gateway As Integer
    Private LoggedIn As Boolean
    Private LoginResult As UShort
    Private ReadOnly Challenge(15) As Byte

    ''' <summary>Set once a reset has been echoed: the connection must then go down.</summary>
    Friend ResetRequested As Boolean
#End Region

    Friend Sub New(ByVal StandIn As DeviceStandIn)
        Me.StandIn = StandIn
    End Sub

    ''' <summary>
    ''' Takes Count received bytes and returns the replies to every frame they complete.
    ''' </summary>
    Friend Function Receive(ByVal Data() As Byte, ByVal Count As Integer) As Byte()
        Dim Replies As New List(Of Byte)
        Pending.AddRange(Data.Take(Count))
        Do While Not ResetRequested
            ' Bytes that cannot start a frame (the 0x00 keep-alive, stray bytes) are skipped.
            Dim Start As Integer = Pending.FindIndex(Function(b) b = Read OrElse b = Write)
            If Start < 0 Then Start = Pending.Count
            Pending.RemoveRange(0, Start)
            If Pending.Count < 8 Then Exit Do
            If Crc16(Pending.GetRange(0, 8)) <> 0 Then
                Pending.RemoveAt(0)
                Continue Do
            End If
            Dim Length As Integer = If(Pending(0) = Read, 8, 10 + 2 * (Pending(1) + 1))
            If Pending.Count < Length Then Exit Do
            Dim Frame() As Byte = Pending.GetRange(0, Length).ToArray()
            Pending.RemoveRange(0, Length)
            If Frame(0) = Read Then
                Replies.AddRange(AnswerRead(Frame))
            ElseIf Crc16(Frame.Skip(8)) = 0 Then
                ' A write whose data fails its CRC is dropped unanswered; the program sends it again.
                Replies.AddRange(AnswerWrite(Frame))
            End If
        Loop
        Return Replies.ToArray()
    End Function

    ''' <summary>
    ''' The reply to a read: the request's 8 bytes, the words and the CRC of the data. Nothing
    ''' when the gateway points at a unit that is not there.
    ''' </summary>
    Private Function AnswerRead(ByVal Frame() As Byte) As Byte()
        Dim Address As UInteger = BitConverter.ToUInt32(Frame, 2)
        Dim Data(2 * (Frame(1) + 1) - 1) As Byte
        SyncLock StandIn.Lock
            Dim Unit As clsUnit = StandIn.UnitAt(Gateway)
            If Unit Is Nothing Then Return New Byte() {}
            If Address = &H1F0000UI Then StandIn.Random.NextBytes(Challenge)
            For i As Integer = 0 To Frame(1)
                Dim Value As UShort = SessionWord(Address + CUInt(i), Unit)
                Data(2 * i) = CByte(Value And &HFF)
                Data(2 * i + 1) = CByte(Value >> 8)
            Next
        End SyncLock
        Return Frame.Concat(Data).Concat(CrcBytes(Data)).ToArray()
    End Function

    ''' <summary>
    ''' The word a read returns: the connection's own login registers, else the unit's word.
    ''' </summary>
    Private Function SessionWord(ByVal Address As UInteger, ByVal Unit As clsUnit) As UShort
        Select Case Address
            Case &HA000UI
                If Unit.LoginRequired() AndAlso Not LoggedIn Then Return &HFFFFUS
            Case &H1F0000UI To &H1F0007UI
                Dim i As Integer = CInt(Address - &H1F0000UI) * 2
                Return CUShort(Challenge(i) Or CInt(Challenge(i + 1)) << 8)
            Case &H1F0010UI
                Return LoginResult
        End Select
        Return Unit.ReadWord(Address)
    End Function

    ''' <summary>
    ''' Carries out a write and returns its echo. The gateway ID belongs to the comms card of the
    ''' connected unit; every other write goes to the unit the gateway points at.
    ''' </summary>
    Private Function AnswerWrite(ByVal Frame() As Byte) As Byte()
        Dim Address As UInteger = BitConverter.ToUInt32(Frame, 2)
        Dim Values(Frame(1)) As UShort
        For i As Integer = 0 To Frame(1)
            Values(i) = BitConverter.ToUInt16(Frame, 8 + 2 * i)
        Next
        SyncLock StandIn.Lock
            If Address = &HDFDEUI Then
                StandIn.UnitAt(0).Store(Address, Values)
                Gateway = Values(0)
            ElseIf Address = &H1F0000UI AndAlso Values.Length = 8 Then
                LoggedIn = Frame.Skip(8).Take(16).SequenceEqual(StandIn.UnitAt(0).LoginHash(Challenge))
                LoginResult = If(LoggedIn, 1US, 0US)
            Else
                Dim Unit As clsUnit = StandIn.UnitAt(Gateway)
                If Unit Is Nothing Then Return New Byte() {}
                ' A remote unit's reset does not take the connection down; the connected unit's does.
                ResetRequested = Unit.Write(Address, Values) AndAlso Gateway = 0
            End If
        End SyncLock
        Return Frame
    End Function

#Region "CRC-16/KERMIT (the program's CalculateCRC)"
    Private Shared ReadOnly CrcTable() As UShort = Enumerable.Range(0, 256).Select(
        Function(i)
            Dim c As Integer = i
            For k As Integer = 1 To 8
                c = If((c And 1) <> 0, (c >> 1) Xor &H8408, c >> 1)
            Next
            Return CUShort(c)
        End Function).ToArray()

    ''' <summary>
    ''' CRC of the bytes; 0 over a frame part that ends with its own CRC.
    ''' </summary>
    Private Shared Function Crc16(ByVal Bytes As IEnumerable(Of Byte)) As UShort
        Dim Crc As Integer = 0
        For Each b As Byte In Bytes
            Crc = (Crc >> 8) Xor CrcTable((Crc Xor b) And &HFF)
        Next
        Return CUShort(Crc)
    End Function

    Private Shared Function CrcBytes(ByVal Bytes() As Byte) As Byte()
        Dim Crc As UShort = Crc16(Bytes)
        Return {CByte(Crc And &HFF), CByte(Crc >> 8)}
    End Function
#End Region

End Class
