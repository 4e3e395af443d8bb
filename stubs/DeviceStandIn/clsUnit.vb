Imports System.Security.Cryptography

''' <summary>
''' The registers of one inverter and its comms card, with the side effects of the command
''' registers the program writes. Callers hold the stand-in's lock.
''' </summary>
Friend Class clsUnit

#Region "Fields"
    Private Const InverterFlash As UInteger = &H200000
    Private Const InverterFlashWords As Integer = 131200
    Private Const CommsCardFlash As UInteger = &H300000
    Private Const CommsCardFlashWords As Integer = 127488

    Private ReadOnly Words As New Dictionary(Of UInteger, UShort)

    ''' <summary>How far the unit's clock runs from this machine's local time.</summary>
    Friend ClockOffset As TimeSpan

    ''' <summary>The four logs, by the data file's key.</summary>
    Friend ReadOnly Logs As New Dictionary(Of String, clsLog) From {
        {"operational", New clsLog(&H400000UI, &HA2A7UI, &HA2ACUI, &HA2D4UI)},
        {"alert", New clsLog(&H480000UI, &HA266UI, &HA26BUI, &HA293UI)},
        {"detailed", New clsLog(&H500000UI, &HA335UI, &HA33AUI, &HA374UI)},
        {"daily", New clsLog(&H600000UI, &HA2E8UI, &HA2EDUI, &HA321UI)}}
#End Region

    ''' <summary>
    ''' One log: its records (oldest first), where they lie and the registers that describe them.
    ''' </summary>
    Friend Class clsLog
        Friend ReadOnly Base, InfoAddress, SectorAddress, SearchAddress As UInteger
        Friend ReadOnly Records As New List(Of UShort())
        Friend Addresses() As UInteger

        Friend Sub New(ByVal Base As UInteger, ByVal InfoAddress As UInteger, ByVal SectorAddress As UInteger, ByVal SearchAddress As UInteger)
            Me.Base = Base
            Me.InfoAddress = InfoAddress
            Me.SectorAddress = SectorAddress
            Me.SearchAddress = SearchAddress
        End Sub
    End Class

#Region "Reading and storing"
    ''' <summary>
    ''' The word at an address: the live clock at 0x1D0000..7, a stored word, blank (0xFFFF) in
    ''' the flash windows, else 0.
    ''' </summary>
    Friend Function ReadWord(ByVal Address As UInteger) As UShort
        Dim Value As UShort
        If Address >= &H1D0000UI AndAlso Address <= &H1D0007UI Then Return ClockWord(CInt(Address - &H1D0000UI))
        If Words.TryGetValue(Address, Value) Then Return Value
        If InWindow(Address, InverterFlash, InverterFlashWords) OrElse InWindow(Address, CommsCardFlash, CommsCardFlashWords) Then Return &HFFFFUS
        Return 0
    End Function

    ''' <summary>
    ''' Stores words at Address, Address+1, ... with no side effects (data file, computed registers).
    ''' </summary>
    Friend Sub Store(ByVal Address As UInteger, ByVal Values() As UShort)
        For i As Integer = 0 To Values.Length - 1
            Words(Address + CUInt(i)) = Values(i)
        Next
    End Sub

    Private Shared Function InWindow(ByVal Address As UInteger, ByVal Start As UInteger, ByVal Length As Integer) As Boolean
        Return Address >= Start AndAlso Address < Start + CUInt(Length)
    End Function
#End Region

#Region "Writes from the program"
    ''' <summary>
    ''' Stores a write and carries out the commands it holds. Returns True when it asks the unit
    ''' to reset (0xB055 at 0xA3FF or 0xDFFF).
    ''' </summary>
    Friend Function Write(ByVal Address As UInteger, ByVal Values() As UShort) As Boolean
        Dim Covers = Function(ByVal A As UInteger) A >= Address AndAlso A < Address + CUInt(Values.Length)
        Dim ValueAt = Function(ByVal A As UInteger) Values(CInt(A - Address))

        Store(Address, Values)

        ' The service passcode is latched when written, because the program clears 0xA001 again
        ' before it reads the result.
        If Covers(&HA001UI) AndAlso ValueAt(&HA001UI) <> 0 Then
            Words(&HA002UI) = If(ValueAt(&HA001UI) = ReadWord(&HC200UI), 1US, 0US)
        End If
        ' Front-panel button presses are taken at once; the program re-reads them until 0.
        For Button As UInteger = &HA232UI To &HA237UI
            If Covers(Button) Then Words(Button) = 0
        Next
        If Covers(&HA3FCUI) AndAlso ValueAt(&HA3FCUI) = 1 Then FlashCrc(&HA3F8UI, InverterFlash, InverterFlashWords)
        If Covers(&HDFFCUI) AndAlso ValueAt(&HDFFCUI) = 1 Then FlashCrc(&HDFF8UI, CommsCardFlash, CommsCardFlashWords)
        If Covers(&HA3FDUI) AndAlso ValueAt(&HA3FDUI) = &HABCD Then EraseFlash(&HA3FDUI, InverterFlash, InverterFlashWords)
        If Covers(&HDFFDUI) AndAlso ValueAt(&HDFFDUI) = &HABCD Then EraseFlash(&HDFFDUI, CommsCardFlash, CommsCardFlashWords)
        If Address = &H1D0011UI AndAlso Values.Length >= 7 Then SetClock(Values)
        For Each Log As clsLog In Logs.Values
            If Covers(Log.SearchAddress + 4UI) AndAlso ValueAt(Log.SearchAddress + 4UI) = 1 Then Search(Log)
        Next
        Return (Covers(&HA3FFUI) AndAlso ValueAt(&HA3FFUI) = &HB055) OrElse (Covers(&HDFFFUI) AndAlso ValueAt(&HDFFFUI) = &HB055)
    End Function

    ''' <summary>
    ''' Puts the CRC-32 of the flash window's bytes from byte 4 on (low word first) at Status,
    ''' the window's words 0 and 1 (the image's stored CRC) after it, and 0 (done) at Status+4.
    ''' </summary>
    Private Sub FlashCrc(ByVal Status As UInteger, ByVal Window As UInteger, ByVal Length As Integer)
        Dim Bytes(2 * Length - 1) As Byte
        For k As Integer = 0 To Length - 1
            Dim Value As UShort = ReadWord(Window + CUInt(k))
            Bytes(2 * k) = CByte(Value And &HFF)
            Bytes(2 * k + 1) = CByte(Value >> 8)
        Next
        Dim Crc As UInteger = Crc32(Bytes, 4, Bytes.Length - 4)
        Store(Status, {CUShort(Crc And &HFFFFUI), CUShort(Crc >> 16), ReadWord(Window), ReadWord(Window + 1UI), 0US})
    End Sub

    ''' <summary>
    ''' Blanks the flash window and clears the erase command, which the program reads back as done.
    ''' </summary>
    Private Sub EraseFlash(ByVal Command As UInteger, ByVal Window As UInteger, ByVal Length As Integer)
        For Each Address As UInteger In Words.Keys.Where(Function(A) InWindow(A, Window, Length)).ToList()
            Words.Remove(Address)
        Next
        Words(Command) = 0
    End Sub

    ''' <summary>
    ''' zlib's CRC-32, as the program's GetCRC32 computes it over an image file.
    ''' </summary>
    Private Shared Function Crc32(ByVal Bytes() As Byte, ByVal Offset As Integer, ByVal Count As Integer) As UInteger
        Dim Crc As UInteger = &HFFFFFFFFUI
        For i As Integer = Offset To Offset + Count - 1
            Crc = Crc Xor Bytes(i)
            For Bit As Integer = 1 To 8
                Crc = If((Crc And 1UI) <> 0, (Crc >> 1) Xor &HEDB88320UI, Crc >> 1)
            Next
        Next
        Return Not Crc
    End Function
#End Region

#Region "Clock"
    ''' <summary>
    ''' Word Index of the clock at 0x1D0000: a BCD value in the high byte, laid out as the program
    ''' writes 0x1D0011.
    ''' </summary>
    Private Function ClockWord(ByVal Index As Integer) As UShort
        Dim Time As DateTime = DateTime.Now + ClockOffset
        Dim Value As Integer
        Select Case Index
            Case 0 : Value = Bcd(Time.Second)
            Case 1 : Value = Bcd(Time.Minute)
            Case 2 : Value = Bcd(Time.Hour)
            Case 3 : Value = Time.DayOfWeek
            Case 4 : Value = Bcd(Time.Day)
            Case 5 : Value = (((Time.Year Mod 1000) \ 100) And 1) << 7 Or Bcd(Time.Month)
            Case 6 : Value = Bcd(Time.Year Mod 100)
        End Select
        Return CUShort(Value << 8)
    End Function

    ''' <summary>
    ''' Sets the clock from the seven words the program writes to 0x1D0011.
    ''' </summary>
    Private Sub SetClock(ByVal Values() As UShort)
        Dim Field = Function(ByVal i As Integer) Values(i) >> 8
        Dim FromBcd = Function(ByVal b As Integer) (b >> 4) * 10 + (b And &HF)
        Try
            Dim Time As New DateTime(2000 + (Field(5) >> 7) * 100 + FromBcd(Field(6)), FromBcd(Field(5) And &H1F), FromBcd(Field(4)),
                                     FromBcd(Field(2)), FromBcd(Field(1)), FromBcd(Field(0)))
            ClockOffset = Time - DateTime.Now
        Catch ex As ArgumentOutOfRangeException
            ' A date that does not exist leaves the clock as it was.
        End Try
    End Sub

    Private Shared Function Bcd(ByVal Value As Integer) As Integer
        Return (Value \ 10) << 4 Or (Value Mod 10)
    End Function
#End Region

#Region "Logs"
    ''' <summary>
    ''' Places each log's records and fills its info and sector registers. The log is a ring of
    ''' two sectors that has wrapped once: the older half of the records fills sector 1, the newer
    ''' half starts again at the bottom of sector 0, so a download walks down sector 0 and then
    ''' down from the top of sector 1.
    ''' </summary>
    Friend Sub LayOutLogs()
        For Each Log As clsLog In Logs.Values
            Dim Count As Integer = Log.Records.Count
            Dim Size As Integer = If(Count = 0, 1, Log.Records(0).Length)
            Dim PerSector As Integer = Math.Max(1, Count - Count \ 2)
            Dim Sector0 As UInteger = Log.Base
            Dim Sector1 As UInteger = Log.Base + CUInt(PerSector * Size)
            ReDim Log.Addresses(Count - 1)
            For j As Integer = 0 To Count - 1
                Log.Addresses(j) = If(j < PerSector, Sector1 + CUInt(j * Size), Sector0 + CUInt((j - PerSector) * Size))
                Store(Log.Addresses(j), Log.Records(j))
            Next
            Dim Newest As UInteger = If(Count = 0, Sector0, Log.Addresses(Count - 1))
            Store(Log.InfoAddress, {2US, CUShort(Size), Lo(Newest), Hi(Newest), CUShort(Count)})
            Store(Log.SectorAddress, {Lo(Sector0), Hi(Sector0), Lo(Sector1 - 1UI), Hi(Sector1 - 1UI),
                                      Lo(Sector1), Hi(Sector1), Lo(Sector1 + CUInt(PerSector * Size) - 1UI), Hi(Sector1 + CUInt(PerSector * Size) - 1UI)})
        Next
    End Sub

    ''' <summary>
    ''' Runs the search the program asked for (start and end seconds at SearchAddress, status 1
    ''' after them): status 3 with the oldest and newest address and the count of the records
    ''' stamped within the range, or 4 when there are none.
    ''' </summary>
    Private Sub Search(ByVal Log As clsLog)
        Dim From As UInteger = ReadWord(Log.SearchAddress) Or CUInt(ReadWord(Log.SearchAddress + 1UI)) << 16
        Dim Till As UInteger = ReadWord(Log.SearchAddress + 2UI) Or CUInt(ReadWord(Log.SearchAddress + 3UI)) << 16
        Dim First As Integer = -1
        Dim Last As Integer = -1
        For j As Integer = 0 To Log.Records.Count - 1
            Dim Stamp As UInteger = Log.Records(j)(0) Or CUInt(Log.Records(j)(1)) << 16
            If Stamp >= From AndAlso Stamp <= Till Then
                If First < 0 Then First = j
                Last = j
            End If
        Next
        If First < 0 Then
            Store(Log.SearchAddress + 4UI, {4US})
        Else
            Store(Log.SearchAddress + 4UI, {3US, Lo(Log.Addresses(First)), Hi(Log.Addresses(First)),
                                            Lo(Log.Addresses(Last)), Hi(Log.Addresses(Last)), CUShort(Last - First + 1)})
        End If
    End Sub

    Private Shared Function Lo(ByVal Value As UInteger) As UShort
        Return CUShort(Value And &HFFFFUI)
    End Function

    Private Shared Function Hi(ByVal Value As UInteger) As UShort
        Return CUShort(Value >> 16)
    End Function
#End Region

#Region "Login"
    ''' <summary>
    ''' True when a session must log in: the password at 0xC0C5 is not blank and 0xC209 (disable
    ''' login password) is 0.
    ''' </summary>
    Friend Function LoginRequired() As Boolean
        Return LoginPassword().Any(Function(b) b <> &H20) AndAlso ReadWord(&HC209UI) = 0
    End Function

    ''' <summary>
    ''' The hash a session must write to 0x1F0000: MD5 of the challenge and the 32-character
    ''' password (one character a word at 0xC0C5, an unset word counting as a space).
    ''' </summary>
    Friend Function LoginHash(ByVal Challenge() As Byte) As Byte()
        Using Md5Hash As MD5 = MD5.Create()
            Return Md5Hash.ComputeHash(Challenge.Concat(LoginPassword()).ToArray())
        End Using
    End Function

    Private Function LoginPassword() As Byte()
        Dim Password(31) As Byte
        For i As Integer = 0 To 31
            Dim Value As UShort = ReadWord(&HC0C5UI + CUInt(i))
            Password(i) = If(Value = 0, CByte(&H20), CByte(Value And &HFF))
        Next
        Return Password
    End Function
#End Region

End Class
