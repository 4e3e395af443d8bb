''' <summary>
''' Holds one request frame plus its timing, attempt count and origin. A read frame is 8 bytes: 81,
''' count-1, four address bytes low first, then 2 CRC bytes. A write frame adds the data bytes and 2
''' more CRC bytes.
''' </summary>
Public Class clsMessage
    Private Request() As Byte
    Private ReturnTime As DateTime
    Private SendTime As DateTime
    Private Attempts As Byte
    Private From As enFrom
    Private TransmitTime As DateTime

    Friend Function GetRequest() As Byte()
        Return Request
    End Function

    Friend Function GetRequestAsHorizontalListString() As String
        Return fnGetRequestOrresponseAsHorizontalListString(Me.Request)
    End Function

    Friend Function GetRequestAsVerticalListString() As String
        Return fnGetRequestOrresponseAsVerticalListString(Me.Request)
    End Function

    '        - Data1
    '        - Data2
    '        ....
    Friend Function GetRequestDataWordsAsHorizontalListString() As String
        Return fnGetRequestOrresponseDataWordsAsHorizontalListString(fnGetRequestOrresponseDataWords(Me.Request))
    End Function

    '        - Data1
    '        - Data2
    '        ....
    Friend Function GetRequestDataWordsAsVerticalListString() As String
        Return fnGetRequestOrresponseDataWordsAsVerticalListString(fnGetRequestOrresponseDataWords(Me.Request))
    End Function

#Region "Shared Subs & Functions to get Request / Response as string"
    ''' <summary>
    ''' Values are shown as decimal numbers joined by " , ", so {81, 1, 3} gives "81 , 1 , 3".
    ''' Element 0 is read before the loop, so the array must hold at least one byte.
    ''' </summary>
    Public Shared Function fnGetRequestOrresponseAsHorizontalListString(ByVal RequestOrresponseArray() As Byte) As String

        fnGetRequestOrresponseAsHorizontalListString = RequestOrresponseArray(0)
        For x As Integer = 1 To RequestOrresponseArray.Length - 1
            fnGetRequestOrresponseAsHorizontalListString &= " , " & RequestOrresponseArray(x)
        Next

    End Function
    ''' <summary>
    ''' Same as the horizontal form, but with one value per line.
    ''' </summary>
    Public Shared Function fnGetRequestOrresponseAsVerticalListString(ByVal RequestOrresponseArray() As Byte) As String

        fnGetRequestOrresponseAsVerticalListString = RequestOrresponseArray(0)
        For x As Integer = 1 To RequestOrresponseArray.Length - 1
            fnGetRequestOrresponseAsVerticalListString &= vbNewLine & RequestOrresponseArray(x)
        Next

    End Function
    Public Shared Function fnGetRequestOrresponseDataWordsAsHorizontalListString(ByVal RequestOrresponseData() As UInt16) As String

        ' Nothing is what fnGetRequestOrresponseDataWords returns for a read request, so that case
        ' shows as empty text.
        If RequestOrresponseData Is Nothing Then Return ""

        fnGetRequestOrresponseDataWordsAsHorizontalListString = RequestOrresponseData(0)
        For x As Integer = 1 To RequestOrresponseData.Length - 1
            fnGetRequestOrresponseDataWordsAsHorizontalListString &= " , " & RequestOrresponseData(x)
        Next
    End Function
    Public Shared Function fnGetRequestOrresponseDataWordsAsVerticalListString(ByVal RequestOrresponseData() As UInt16) As String

        If RequestOrresponseData Is Nothing Then Return ""

        fnGetRequestOrresponseDataWordsAsVerticalListString = RequestOrresponseData(0)
        For x As Integer = 1 To RequestOrresponseData.Length - 1
            fnGetRequestOrresponseDataWordsAsVerticalListString &= vbNewLine & RequestOrresponseData(x)
        Next
    End Function
#End Region

#Region "Shared Sub & Function to get the Request / Response DATA WORDS Only"
    ''' <summary>
    ''' Expects an 8-byte header, then the data words, then a 2-byte CRC. Only the data words are
    ''' returned.
    ''' </summary>
    Public Shared Function fnGetRequestOrresponseDataWords(ByVal RequestOrresponseArray As Byte()) As UInt16()

        '1) If we have been passed a request with 8 bytes and it starts with 81 then we have a request - there is no data in it
        If RequestOrresponseArray(0) = 81 And RequestOrresponseArray.Length = 8 Then Return Nothing

        Dim AllBytesConvertedToWords() As UInt16 = fnConvertByteArrayToUShortArray_BigEndian(RequestOrresponseArray)
        ' Skips the first 4 words (the 8 header bytes) and the last word (the CRC). For a write of
        ' 3 words, 16 bytes become 8 words, and words 4 to 6 are kept. Input under 10 bytes gives
        ' a dimension below -1.
        Dim SubsetOfWordsWithoutFirst2BytesAndLast1Word(AllBytesConvertedToWords.Length - 5 - 1) As UInt16
        Array.Copy(AllBytesConvertedToWords, 4, SubsetOfWordsWithoutFirst2BytesAndLast1Word, 0, AllBytesConvertedToWords.Length - 5)
        Return SubsetOfWordsWithoutFirst2BytesAndLast1Word

    End Function
#End Region


    Friend Function getTransmitTime() As DateTime
        Return Me.TransmitTime
    End Function
    Friend Function getSendTime() As DateTime
        Return Me.SendTime
    End Function
    Friend Function GetReturnTime() As DateTime
        Return Me.ReturnTime
    End Function
    Friend Function GetAttempts() As Byte
        Return Me.Attempts
    End Function
    Friend Function GetFrom() As enFrom
        Return Me.From
    End Function
    ''' <summary>
    ''' Pads with spaces, then cuts to exactly FixedLength characters. "Abc" with 5 gives "Abc  ",
    ''' and longer names are cut.
    ''' </summary>
    Friend Function GetFrom(ByVal FixedLength As Integer) As String
        Return Left(Me.From.ToString & Space(FixedLength), FixedLength)
    End Function
    ''' <summary>
    ''' Reverses the address split in SetWithCreated*Request: byte 2 is the lowest. F4, FF, 7F, 00
    ''' gives &amp;H7FFFF4.
    ''' </summary>
    Friend Function GetAddress() As UInt32

        Dim Address, AddressAsByte0, AddressAsByte1, AddressAsByte2, AddressAsByte3 As UInt32
        AddressAsByte0 = Me.Request(2)
        AddressAsByte1 = Me.Request(3)
        AddressAsByte2 = Me.Request(4)
        AddressAsByte3 = Me.Request(5)
        Address = AddressAsByte0 + (AddressAsByte1 << 8) + (AddressAsByte2 << 16) + (AddressAsByte3 << 24)

        Return Address

    End Function
    Friend Function GetRequestLengthInBytes() As Integer
        Return Me.Request.Length
    End Function
    ''' <summary>
    ''' Request(1) = 3 gives 4 words, which is 8 bytes. The largest, 255, gives 512 bytes.
    ''' </summary>
    Friend Function GetDataLengthInBytes() As Integer
        'Request requesting 1 location, the DATA will be 1 word long. 
        'Request requesting 2 locations, the DATA will be 2 word long. 
        '(Request(1) + 1) gives us the length of the Request - in words
        Return ((Me.Request(1) + 1) * 2)

    End Function
    Friend Function GetResponseLengthInBytes() As Integer

        ' 87 is 'W' (write) and 81 is 'Q' (read).
        Select Case Me.Request(0)

            Case 87
                'The response to a write has the same length as the request
                Return Me.Request.Length

            Case 81
                'Request(1) provides (Length -1) 
                'We therefore need to add on another 1 to get (Length)
                '(Request(1) + 1) provides the length
                'We double the length then to get it in BYTES, (= (Request(1) + 1) *2  bytes)

                ''If the request has a length of 1 byte, that is Request(1) = 0 then if we add 1 to this we get the length in WORDS
                ''If the request has a length of 2 bytes, that is Request(1) = 1 then if we add 1 to this we get the length in WORDS
                ''(etc.)
                Dim RequestLengthInWords As Integer
                RequestLengthInWords = Me.Request(1) + 1
                '' This needs to be multiplied by 2 because the response is in 2 byte words
                Dim NumOfBytesForCRCsAtIntoTheResponse As Integer = 2
                Dim NumOfBytesForStartOfResponse As Integer = 2
                ' The reply is the 8 request bytes, then 2 bytes per word, then 2 more bytes.
                ' Request(1) = 1 gives 8 + 2 * 2 + 2 = 14 bytes.
                Return Me.Request.Length + RequestLengthInWords * NumOfBytesForCRCsAtIntoTheResponse + NumOfBytesForStartOfResponse

            Case Else
                If RAndDModeEnabled Then MessageBox.Show("There is an error condition in clsReadOrWriteRequest!" & vbNewLine & vbNewLine & _
                                                         "The request we are dealing with does not start with a 'Q' or a 'W'." & vbNewLine & "check the GetresponseLength function.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Callers get 0 for any other first byte. The box appears only in R&D mode,
                ' otherwise nothing is shown.
                Return 0

        End Select


    End Function
    Friend Function GetRequestLengthInBits(ByVal NumberOfBitsPerByte As Byte) As Integer
        Return Me.Request.Length * NumberOfBitsPerByte
    End Function
    ''' <summary>
    ''' The bits per byte come from the caller. A 14-byte reply at 10 bits per byte gives 140.
    ''' </summary>
    Friend Function GetResponseLengthInBits(ByVal NumberOfBitsPerByte As Byte) As Integer
        Dim ResponseLengthInCharacters As Integer = GetResponseLengthInBytes() * NumberOfBitsPerByte
        Return ResponseLengthInCharacters

    End Function
    Friend Sub setRequestField(ByVal NewRequest() As Byte)
        Me.Request = NewRequest
    End Sub
    ''' <summary>
    ''' This also stamps SendTime with the current time, so building a request sets SendTime too.
    ''' </summary>
    Friend Sub setReturnTime(ByVal NewReturnTime As DateTime)
        Me.ReturnTime = NewReturnTime
        Me.SendTime = Now
    End Sub
    Friend Sub LogTransmitTime()
        Me.TransmitTime = Now
    End Sub
    Friend Sub setAttempts(ByVal NewAttempts As Integer)
        Me.Attempts = NewAttempts
    End Sub
    Friend Sub setFrom(ByVal NewFrom As Integer)
        Me.From = NewFrom
    End Sub

    ''' <summary>
    ''' The frame must already carry its CRCs. SendTime and TransmitTime are left unchanged.
    ''' </summary>
    Friend Sub SetRequest(ByVal NewFullyFormulatedRequestWithCRCs() As Byte, ByVal NewReturnTime As DateTime, ByVal NewAttempts As Integer, ByVal NewFrom As Integer)
        Me.Request = NewFullyFormulatedRequestWithCRCs
        Me.ReturnTime = NewReturnTime
        Me.Attempts = NewAttempts
        Me.From = NewFrom
    End Sub
    ''' <summary>
    ''' NumOfAddressLocationsToReadMinusOne runs 0 to 255, so one call reads 1 to 256 locations.
    ''' </summary>
    Friend Sub SetWithCreatedReadRequest(ByVal StartAddress As UInt32, _
                                         ByVal NumOfAddressLocationsToReadMinusOne As Byte, _
                                         ByVal SectionOfSP_LINKMakingTheRequest As enFrom)

        ' eg. If StartAddress = 3             then we get AddressByte0 = 3,   AddressByte1 = 0,   AddressByte2 = 0,   AddressByte3 = 0
        ' eg. If StartAddress = 2048 (=&H800) then we get AddressByte0 = 0,   AddressByte1 = 8,   AddressByte2 = 0,   AddressByte3 = 0
        ' eg. If StartAddress = &H7FFFF4      then we get AddressByte0 = &HF4,AddressByte1 = &HFF,AddressByte2 = &H7F,AddressByte3 = 0
        Dim AddressByte0 As Byte = (StartAddress And &HFF&)
        Dim AddressByte1 As Byte = (StartAddress And &HFF00&) >> 8
        Dim AddressByte2 As Byte = (StartAddress And &HFF0000) >> 16
        Dim AddressByte3 As Byte = (StartAddress And &HFF000000) >> 24

        Dim RequestAndUnWantedCRCs() As Byte = {&H51, NumOfAddressLocationsToReadMinusOne, AddressByte0, AddressByte1, AddressByte2, AddressByte3}
        ' The CRC covers only the 6 bytes above, so it must be taken before the array grows.
        Dim CrcFromTheRequestByteArray() As Byte = CalculateCRC(RequestAndUnWantedCRCs)
        ' The new upper bound is Length + 1, which adds two slots for the CRC bytes.
        ReDim Preserve RequestAndUnWantedCRCs(RequestAndUnWantedCRCs.Length + 1)
        RequestAndUnWantedCRCs(RequestAndUnWantedCRCs.Length - 2) = CrcFromTheRequestByteArray(0)
        RequestAndUnWantedCRCs(RequestAndUnWantedCRCs.Length - 1) = CrcFromTheRequestByteArray(1)

        Me.setAttempts(0)                                    '0 attempts
        ' Nothing here means DateTime.MinValue. The call also stamps SendTime.
        Me.setReturnTime(Nothing)                          'return time is not yet set
        Me.setRequestField(RequestAndUnWantedCRCs)           'request
        Me.setFrom(SectionOfSP_LINKMakingTheRequest)         'give the name of this cls ReadOrWriteRequestQueue 

    End Sub
    ''' <summary>
    ''' Two words give 8 header bytes, 4 data bytes and 2 data CRC bytes, which is 14 bytes.
    ''' </summary>
    Friend Sub SetWithCreatedWriteRequest(ByVal StartAddress As UInt32, ByVal DataToWrite() As UInt16, ByVal SectionOfSP_LINKMakingTheRequest As enFrom)

        ' Example calculations of the array values for a StartAddress of 3             are        AddressByte0 = 3,    AddressByte1 = 0,    AddressByte2 = 0,    AddressByte3 = 0
        ' Example calculations of the array values for a StartAddress of 2048 (=&H800) are        AddressByte0 = 0,    AddressByte1 = 8,    AddressByte2 = 0,    AddressByte3 = 0
        ' Example calculations of the array values for a StartAddress of &H7FFFF4      are        AddressByte0 = &HF4, AddressByte1 = &HFF, AddressByte2 = &H7F, AddressByte3 = 0
        Dim AddressByte0 As Byte = (StartAddress And &HFF&)
        Dim AddressByte1 As Byte = (StartAddress And &HFF00&) >> 8
        Dim AddressByte2 As Byte = (StartAddress And &HFF0000) >> 16
        Dim AddressByte3 As Byte = (StartAddress And &HFF000000) >> 24

        'The command is for a write_holding_registers operation  - command value = 87 or &H57
        'no_of_registers - 1
        'data[0]-data[no_of_registers-1] -to be written-(number of DATA words = no_of_registers) 

        'There must be no more than 256 values to write
        If DataToWrite.Length <= 256 Then

            Dim CrcOfRequestMinusDataByteArray() As Byte
            Dim Data_As_ByteArray() As Byte
            Dim CrcOfDataByteArray() As Byte

            '1. Create the data-less portion of the request with its 2 CRC bytes
            Dim NumberOfValuesToBeWrittenMinusOne As Byte = DataToWrite.Length - 1
            Dim RequestMinusDataAndUnwantedCRCs() As Byte = {&H57, NumberOfValuesToBeWrittenMinusOne, AddressByte0, AddressByte1, AddressByte2, AddressByte3}
            CrcOfRequestMinusDataByteArray = CalculateCRC(RequestMinusDataAndUnwantedCRCs)
            ReDim Preserve RequestMinusDataAndUnwantedCRCs(RequestMinusDataAndUnwantedCRCs.Length + 1)
            RequestMinusDataAndUnwantedCRCs(RequestMinusDataAndUnwantedCRCs.Length - 2) = CrcOfRequestMinusDataByteArray(0)
            RequestMinusDataAndUnwantedCRCs(RequestMinusDataAndUnwantedCRCs.Length - 1) = CrcOfRequestMinusDataByteArray(1)

            '2. Create the data with its 2 CRC bytes
            Data_As_ByteArray = fnConvertShortArrayToByteArray(DataToWrite)
            ' This second CRC covers only the data bytes, not the header.
            CrcOfDataByteArray = CalculateCRC(Data_As_ByteArray)
            ReDim Preserve Data_As_ByteArray(Data_As_ByteArray.Length + 1)
            Data_As_ByteArray(Data_As_ByteArray.Length - 2) = CrcOfDataByteArray(0)
            Data_As_ByteArray(Data_As_ByteArray.Length - 1) = CrcOfDataByteArray(1)

            '3. Append the Data onto the end of the Request minus it's data array(by copying the data array values onto the end of the request during a redim) 
            Dim RequestMinusCRCs() As Byte = RequestMinusDataAndUnwantedCRCs
            ' ReDim Preserve gives RequestMinusCRCs a new, larger array.
            ' RequestMinusDataAndUnwantedCRCs still points at the 8-byte header.
            ReDim Preserve RequestMinusCRCs(RequestMinusCRCs.Length + Data_As_ByteArray.Length - 1)
            ' The copy offset uses the unchanged 8-byte header, so the data lands straight after
            ' the header CRC.
            Array.Copy(Data_As_ByteArray, 0, RequestMinusCRCs, RequestMinusDataAndUnwantedCRCs.Length, Data_As_ByteArray.Length)

            Me.setAttempts(0)                                    '0 attempts
            Me.setReturnTime(Nothing)                          'return time is not yet set
            Me.setRequestField(RequestMinusCRCs)                 'request
            Me.setFrom(SectionOfSP_LINKMakingTheRequest)         'give the name of this cls ReadOrWriteRequestQueue 
        Else
            ' On this path no field is changed, so the object keeps its previous request.
            If RAndDModeEnabled Then MessageBox.Show("The Write which we are trying to perform is too long" & vbNewLine & vbNewLine & _
                                                     "Refer to the SetWithCreatedWriteRequest method within clsReadOrWriteRequest to fix this bug", "SPLINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
End Class
