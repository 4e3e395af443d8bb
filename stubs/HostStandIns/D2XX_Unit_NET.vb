' Stand-in for FTDI's D2XX USB driver (FTD2XX.DLL, called through module D2XX_Unit_NET); it is not the real driver. It presents one device whose bytes go to and come from the device stand-in's TCP port on 127.0.0.1, and whose EEPROM strings live in memory. Settings (environment variables): SPLINK_D2XX_PORT (TCP port of the device stand-in; unset = no device attached), SPLINK_D2XX_SERIAL (EEPROM serial number, default "3_1234"), SPLINK_D2XX_DESCRIPTION (default "Dalsalio SP PRO"), SPLINK_D2XX_COMPORT (COM port number, default -1 = none).
Imports System.Net.Sockets
Imports System.Runtime.CompilerServices

Public Module D2XX_Unit_NET

#Region "Driver state the program reads and writes"
    Public FT_Status As Integer
    Public FT_Handle As Integer
    Public FT_RxQ_Bytes As Integer
    Public FT_Bytes_Written As Integer
    Public FT_Out_Buffer() As Byte
    Public FT_Device_Count As Integer
    Public FT_Serial_Number As String
    Public FT_Current_XOn_Char As Byte = &H11
    Public FT_Current_XOff_Char As Byte = &H13

    ' Filled by Read_FT232_FT245_EEPROM.
    Public FT_EEPROM_Manufacturer As String
    Public FT_EEPROM_ManufacturerID As String
    Public FT_EEPROM_Description As String
    Public FT_EEPROM_SerialNumber As String
    Public FT_EEPROM_VID As Integer
    Public FT_EEPROM_PID As Integer
    Public FT_EEPROM_DataBuffer As FT_PROGRAM_DATA
#End Region

#Region "Constants"
    Public Const FT_OK As Integer = 0
    Public Const FT_DEVICE_NOT_FOUND As Integer = 2
    Private Const FT_INVALID_HANDLE As Integer = 1
    Private Const FT_DEVICE_NOT_OPENED As Integer = 3
    Private Const FT_IO_ERROR As Integer = 4

    Public Const FT_PURGE_RX As Integer = 1
    Public Const FT_PURGE_TX As Integer = 2
    Public Const FT_BITS_8 As Integer = 8
    Public Const FT_DATA_BITS_8 As Integer = 8
    Public Const FT_STOP_BITS_1 As Integer = 0
    Public Const FT_PARITY_NONE As Integer = 0
    Public Const FT_FLOW_NONE As Integer = 0

    ' Flags of FT_GetNumberOfDevices and FT_GetDeviceString.
    Private Const LIST_BY_INDEX As Integer = &H40000000
    Private Const SERIAL_NUMBER As Integer = 1
    Private Const DESCRIPTION As Integer = 2
#End Region

    ''' <summary>
    ''' The EEPROM contents of an FT232/FT245 chip that the program reads and reprograms.
    ''' </summary>
    Public Structure FT_PROGRAM_DATA
        Public VendorId As Short
        Public ProductId As Short
        Public Manufacturer As String
        Public ManufacturerId As String
        Public Description As String
        Public SerialNumber As String
    End Structure

#Region "The one device"
    ' The EEPROM as last programmed; empty until first needed, then filled from the settings.
    Private EEPROM As FT_PROGRAM_DATA

    ' The open link to the device stand-in; Nothing while the device is closed.
    Private Link As TcpClient
    Private ReadTimeoutMs As Integer = 1000

    ''' <summary>
    ''' The device is attached only when SPLINK_D2XX_PORT names the device stand-in's port.
    ''' </summary>
    Private Function NumberOfAttachedDevices() As Integer
        Return If(String.IsNullOrEmpty(DevicePort()), 0, 1)
    End Function

    Private Function DevicePort() As String
        Return Environment.GetEnvironmentVariable("SPLINK_D2XX_PORT")
    End Function

    Private Function DeviceEEPROM() As FT_PROGRAM_DATA
        If EEPROM.SerialNumber Is Nothing Then
            EEPROM = New FT_PROGRAM_DATA With {
                .VendorId = &H403S,
                .ProductId = &H8508S,
                .Manufacturer = "FTDI",
                .ManufacturerId = "FT",
                .Description = If(Environment.GetEnvironmentVariable("SPLINK_D2XX_DESCRIPTION"), "Dalsalio SP PRO"),
                .SerialNumber = If(Environment.GetEnvironmentVariable("SPLINK_D2XX_SERIAL"), "3_1234")}
        End If
        Return EEPROM
    End Function

    Private Function IsOpen(ByVal Handle As Integer) As Boolean
        Return Handle = 1 AndAlso Link IsNot Nothing
    End Function
#End Region

#Region "Listing and opening"
    ''' <summary>
    ''' Gives the number of attached devices (flag &amp;H80000000, list number only).
    ''' </summary>
    Public Function FT_GetNumberOfDevices(ByRef NumberOfDevices As Integer, ByRef Buffer As String, ByVal Flags As Integer) As Integer
        NumberOfDevices = NumberOfAttachedDevices()
        Return FT_OK
    End Function

    ''' <summary>
    ''' Puts the serial number (flags &amp;H40000001) or the description (&amp;H40000002) of the
    ''' device at Index into Buffer, ended by a null character.
    ''' </summary>
    Public Function FT_GetDeviceString(ByVal Index As Integer, ByRef Buffer As String, ByVal Flags As Integer) As Integer
        If Index < 0 Or Index >= NumberOfAttachedDevices() Then Return FT_DEVICE_NOT_FOUND
        Select Case Flags
            Case LIST_BY_INDEX Or SERIAL_NUMBER
                Buffer = DeviceEEPROM().SerialNumber & vbNullChar
            Case LIST_BY_INDEX Or DESCRIPTION
                Buffer = DeviceEEPROM().Description & vbNullChar
            Case Else
                Return FT_IO_ERROR
        End Select
        Return FT_OK
    End Function

    ''' <summary>
    ''' Opens the device at Index: connects to the device stand-in on 127.0.0.1. Status 3 means the
    ''' device is already open or the stand-in does not answer.
    ''' </summary>
    Public Function FT_OpenByIndex(ByVal Index As Integer, ByRef Handle As Integer) As Integer
        If Index < 0 Or Index >= NumberOfAttachedDevices() Then Return FT_DEVICE_NOT_FOUND
        If Link IsNot Nothing Then Return FT_DEVICE_NOT_OPENED
        Try
            Link = New TcpClient("127.0.0.1", CInt(DevicePort()))
            Link.NoDelay = True
        Catch ex As SocketException
            Link = Nothing
            Return FT_DEVICE_NOT_OPENED
        End Try
        Handle = 1
        Return FT_OK
    End Function

    Public Function FT_Close(ByVal Handle As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        Link.Close()
        Link = Nothing
        Return FT_OK
    End Function

    Public Function FT_GetComPortNumber(ByVal Handle As Integer, ByRef PortNumber As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        PortNumber = CInt(If(Environment.GetEnvironmentVariable("SPLINK_D2XX_COMPORT"), "-1"))
        Return FT_OK
    End Function
#End Region

#Region "Line settings"
    ' The link carries bytes only: these settings are accepted on an open device and change nothing.
    Public Function FT_ResetDevice(ByVal Handle As Integer) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetDtr(ByVal Handle As Integer) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    Public Function FT_ClrDtr(ByVal Handle As Integer) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetRts(ByVal Handle As Integer) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetBaudRate(ByVal Handle As Integer, ByVal BaudRate As Integer) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetDataCharacteristics(ByVal Handle As Integer, ByVal WordLength As Integer, ByVal StopBits As Integer, ByVal Parity As Integer) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    Public Function FT_SetFlowControl(ByVal Handle As Integer, ByVal FlowControl As Integer, ByVal XOnChar As Byte, ByVal XOffChar As Byte) As Integer
        Return If(IsOpen(Handle), FT_OK, FT_INVALID_HANDLE)
    End Function

    ''' <summary>
    ''' The read time-out bounds how long FT_Read_Bytes waits for the bytes asked for.
    ''' </summary>
    Public Function FT_SetTimeouts(ByVal Handle As Integer, ByVal ReadTimeout As Integer, ByVal WriteTimeout As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        ReadTimeoutMs = ReadTimeout
        Link.SendTimeout = WriteTimeout
        Return FT_OK
    End Function
#End Region

#Region "Bytes"
    ''' <summary>
    ''' Sends Count bytes starting at FirstByte, an element of the caller's array.
    ''' </summary>
    Public Function FT_Write_Bytes(ByVal Handle As Integer, ByRef FirstByte As Byte, ByVal Count As Integer, ByRef BytesWritten As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        Dim Bytes(Count - 1) As Byte
        For I As Integer = 0 To Count - 1
            Bytes(I) = Unsafe.Add(FirstByte, I)
        Next
        Try
            Link.GetStream().Write(Bytes, 0, Count)
        Catch ex As Exception
            Return FT_IO_ERROR
        End Try
        BytesWritten = Count
        Return FT_OK
    End Function

    ''' <summary>
    ''' Reads up to Count bytes into the caller's array from FirstByte on, waiting at most the read
    ''' time-out for them; BytesRead says how many came.
    ''' </summary>
    Public Function FT_Read_Bytes(ByVal Handle As Integer, ByRef FirstByte As Byte, ByVal Count As Integer, ByRef BytesRead As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        Dim Bytes(Count - 1) As Byte
        Dim Deadline As Date = Now.AddMilliseconds(ReadTimeoutMs)
        BytesRead = 0
        Try
            Do While BytesRead < Count
                If Link.Available > 0 Then
                    BytesRead += Link.GetStream().Read(Bytes, BytesRead, Count - BytesRead)
                ElseIf Now >= Deadline Then
                    Exit Do
                Else
                    Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As Exception
            Return FT_IO_ERROR
        End Try
        For I As Integer = 0 To BytesRead - 1
            Unsafe.Add(FirstByte, I) = Bytes(I)
        Next
        Return FT_OK
    End Function

    ''' <summary>
    ''' Gives the number of received bytes waiting to be read.
    ''' </summary>
    Public Function FT_GetQueueStatus(ByVal Handle As Integer, ByRef RxBytes As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        RxBytes = Link.Available
        Return FT_OK
    End Function

    ''' <summary>
    ''' Drops the received bytes waiting (FT_PURGE_RX); sent bytes are never held back, so
    ''' FT_PURGE_TX has nothing to drop.
    ''' </summary>
    Public Function FT_Purge(ByVal Handle As Integer, ByVal Mask As Integer) As Integer
        If Not IsOpen(Handle) Then Return FT_INVALID_HANDLE
        If (Mask And FT_PURGE_RX) <> 0 Then
            Dim Waiting(Link.Available - 1) As Byte
            If Waiting.Length > 0 Then Link.GetStream().Read(Waiting, 0, Waiting.Length)
        End If
        Return FT_OK
    End Function

    ''' <summary>
    ''' Puts the number of received bytes waiting on the open device into FT_RxQ_Bytes.
    ''' </summary>
    Public Function Get_USB_Device_Queue_Status() As Integer
        FT_Status = FT_GetQueueStatus(FT_Handle, FT_RxQ_Bytes)
        Return FT_Status
    End Function
#End Region

#Region "EEPROM"
    ''' <summary>
    ''' Reads the open device's EEPROM into FT_EEPROM_DataBuffer and the FT_EEPROM_* strings and IDs
    ''' (the IDs as the signed 16-bit words they are stored as).
    ''' </summary>
    Public Function Read_FT232_FT245_EEPROM() As Integer
        If Not IsOpen(FT_Handle) Then Return FT_INVALID_HANDLE
        FT_EEPROM_DataBuffer = DeviceEEPROM()
        FT_EEPROM_VID = EEPROM.VendorId
        FT_EEPROM_PID = EEPROM.ProductId
        FT_EEPROM_Manufacturer = EEPROM.Manufacturer
        FT_EEPROM_ManufacturerID = EEPROM.ManufacturerId
        FT_EEPROM_Description = EEPROM.Description
        FT_EEPROM_SerialNumber = EEPROM.SerialNumber
        Return FT_OK
    End Function

    ''' <summary>
    ''' Programs the open device's EEPROM with Data and the four strings; the device reports the new
    ''' serial number and description from then on.
    ''' </summary>
    Public Function Program_FT232_FT245_EEPROM(ByVal Data As FT_PROGRAM_DATA, ByVal Manufacturer As String, ByVal ManufacturerId As String, ByVal Description As String, ByVal SerialNumber As String) As Integer
        If Not IsOpen(FT_Handle) Then Return FT_INVALID_HANDLE
        Data.Manufacturer = Manufacturer
        Data.ManufacturerId = ManufacturerId
        Data.Description = Description
        Data.SerialNumber = SerialNumber
        EEPROM = Data
        Return FT_OK
    End Function

    ''' <summary>
    ''' Makes the open device leave and rejoin the bus: its link to the device stand-in drops, and
    ''' the handle stays to be closed.
    ''' </summary>
    Public Function Cycle_USB_Device() As Integer
        If Not IsOpen(FT_Handle) Then Return FT_INVALID_HANDLE
        Link.Close()
        Link = Nothing
        Return FT_OK
    End Function
#End Region

    Public Sub Sleep(ByVal Milliseconds As Integer)
        Threading.Thread.Sleep(Milliseconds)
    End Sub

End Module
