''' <summary>
''' Word, byte and bit level conversions between the inverter's 16-bit registers and the
''' program's numbers, plus rounding. Register words travel low byte first, and a 32-bit value
''' occupies two registers with the low word at the lower address.
''' </summary>
Module mLowLevelDataManipulation

#Region "Rounding"

    ''' <summary>
    ''' Rounds Value to Digits decimal places, halves away from zero (2.25 gives 2.3 and -2.25
    ''' gives -2.3), unlike CInt and Math.Round's default, which round halves to even.
    ''' </summary>
    Friend Function RealRound(ByVal Value As Double, ByVal Digits As Integer) As Double
        Return Math.Round(Value, Digits, MidpointRounding.AwayFromZero)
    End Function

    ''' <summary>
    ''' The Decimal form rounds exactly, so a value such as 1.005 is not first turned into the
    ''' binary 1.00499... and rounded down.
    ''' </summary>
    Friend Function RealRound(ByVal Value As Decimal, ByVal Digits As Integer) As Decimal
        Return Math.Round(Value, Digits, MidpointRounding.AwayFromZero)
    End Function

#End Region

#Region "Signed and unsigned words"

    ''' <summary>
    ''' Reads the 16 bits of a register as a two's-complement number: &amp;HFFF1 gives -15 and
    ''' &amp;H7FFF gives 32767.
    ''' </summary>
    Friend Function fnConvert16bitUnsignedToSigned(ByVal Value As UShort) As Short
        Return BitConverter.ToInt16(BitConverter.GetBytes(Value), 0)
    End Function

    ''' <summary>
    ''' The same reading as fnConvert16bitUnsignedToSigned.
    ''' </summary>
    Friend Function fnConvertUshortToShort(ByVal Value As UShort) As Short
        Return fnConvert16bitUnsignedToSigned(Value)
    End Function

    ''' <summary>
    ''' Gives the register word that holds a signed number: -1 gives &amp;HFFFF and -15 gives
    ''' &amp;HFFF1.
    ''' </summary>
    Friend Function fnConvert16bitSignedToUnsigned(ByVal Value As Short) As UShort
        Return BitConverter.ToUInt16(BitConverter.GetBytes(Value), 0)
    End Function

    ''' <summary>
    ''' Reads the 32 bits of a register pair as a two's-complement number: &amp;HFFFFFFFF gives -1.
    ''' </summary>
    Friend Function fnConvertUintegerTointeger(ByVal Value As UInteger) As Integer
        Return BitConverter.ToInt32(BitConverter.GetBytes(Value), 0)
    End Function

#End Region

#Region "32-bit values in two words"

    ''' <summary>
    ''' Joins a register pair, low word first: (2, 1) gives 1 * 65536 + 2 = 65538.
    ''' </summary>
    Friend Function fnConvert2UShortsInto1Uint(ByVal LoWord As UShort, ByVal HiWord As UShort) As UInteger
        Return (CUInt(HiWord) << 16) Or LoWord
    End Function

    ''' <summary>
    ''' Splits a 32-bit value into the two words to write, low word first: 65538 gives {2, 1}.
    ''' </summary>
    Friend Function fnConvert1UIntToAUShortArray(ByVal Value As UInteger) As UShort()
        Return New UShort() {CUShort(Value And &HFFFFUI), CUShort(Value >> 16)}
    End Function

#End Region

#Region "Bytes and words"

    ''' <summary>
    ''' Packs bytes into words, the first of each pair as the low byte: {&amp;H55, &amp;HB0} gives
    ''' {&amp;HB055}. This is the order of register words on the wire and in firmware images. An
    ''' odd last byte is left out.
    ''' </summary>
    Friend Function fnConvertByteArrayToUShortArray_LittleEndian(ByVal Bytes() As Byte) As UShort()
        Dim Words(Bytes.Length \ 2 - 1) As UShort
        For i As Integer = 0 To Words.Length - 1
            Words(i) = CUShort(Bytes(2 * i) Or (CInt(Bytes(2 * i + 1)) << 8))
        Next
        Return Words
    End Function

    ''' <summary>
    ''' Packs bytes into words, the first of each pair as the high byte: {&amp;HB0, &amp;H55} gives
    ''' {&amp;HB055}. An odd last byte is left out.
    ''' </summary>
    Friend Function fnConvertByteArrayToUShortArray_BigEndian(ByVal Bytes() As Byte) As UShort()
        Dim Words(Bytes.Length \ 2 - 1) As UShort
        For i As Integer = 0 To Words.Length - 1
            Words(i) = CUShort((CInt(Bytes(2 * i)) << 8) Or Bytes(2 * i + 1))
        Next
        Return Words
    End Function

    ''' <summary>
    ''' Gives the data bytes of a write request, two per word, low byte first as the inverter
    ''' expects them: {&amp;HB055} gives {&amp;H55, &amp;HB0}.
    ''' </summary>
    Friend Function fnConvertShortArrayToByteArray(ByVal Words() As UShort) As Byte()
        Dim Bytes(2 * Words.Length - 1) As Byte
        For i As Integer = 0 To Words.Length - 1
            Bytes(2 * i) = CByte(Words(i) And &HFFUS)
            Bytes(2 * i + 1) = CByte(Words(i) >> 8)
        Next
        Return Bytes
    End Function

#End Region

#Region "Arrays"

    ''' <summary>
    ''' True when both arrays hold the same words. With LengthsMustMatch False only the words both
    ''' arrays have are compared, so a short read-back checks the start of a longer block.
    ''' </summary>
    Friend Function fnCompareUShortArray(ByVal FirstArray() As UShort, ByVal SecondArray() As UShort, ByVal LengthsMustMatch As Boolean) As Boolean
        If LengthsMustMatch AndAlso FirstArray.Length <> SecondArray.Length Then Return False
        For i As Integer = 0 To Math.Min(FirstArray.Length, SecondArray.Length) - 1
            If FirstArray(i) <> SecondArray(i) Then Return False
        Next
        Return True
    End Function

#End Region

#Region "Dates"

    ''' <summary>
    ''' Seconds from 1 January 2000 00:00:00 to Value, the time stamp the inverter's log search
    ''' uses. No time zone is applied, as the inverter clock is set from the PC's local time.
    ''' </summary>
    Friend Function ConvertVBDateTimeToSecondsfromYear2000(ByVal Value As Date) As UInteger
        Return CUInt(Math.Floor((Value - New Date(2000, 1, 1)).TotalSeconds))
    End Function

#End Region

End Module
