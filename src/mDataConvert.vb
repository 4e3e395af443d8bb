Imports System.Globalization

''' <summary>
''' Turns inverter register words into the texts and numbers the data views show. A scaled
''' reading is raw * scale / 32768, the scale factor (DispDataCommonScaleFor*, read from
''' &amp;HA028 to &amp;HA02D) being the value at 32768 counts; a power or energy count is scaled by
''' the product of the volts and current scales, in W or Wh. A 32-bit value arrives as (low word,
''' high word) and has the same count size as the 16-bit one. With ShowUnits False a reading is a
''' bare number in the current culture, with no unit and no group separator, so callers can parse
''' it; DecimalPlaces rounds the value itself, halves away from zero.
''' </summary>
Module mDataConvert

#Region "Units and shared rules"

    Private Const FullScaleCounts As Double = 32768
    Private Const strHz As String = " Hz"
    Private Const strPercent As String = " %"
    Private Const strDegC As String = " °C"
    Private Const strKVAr As String = " kVAr"
    Private Const strW As String = " W"
    Private Const strHours As String = " hrs"
    ''' <summary>
    ''' The text for a model code with no entry in the model tables; the connect sequence checks
    ''' for it.
    ''' </summary>
    Private Const UnknownModelCode As String = "Unknown Code!"
    ''' <summary>
    ''' How long a power factor reading stays shown after the power has fallen too low.
    ''' </summary>
    Private Const PowerFactorHoldSeconds As Double = 4.4
    Private TimeOfLastPowerFactorReading As Date

    ''' <summary>
    ''' A scaled reading: Scale is the value at 32768 counts.
    ''' </summary>
    Private Function fnScale(ByVal Raw As Double, ByVal Scale As Double) As Double
        Return Raw * Scale / FullScaleCounts
    End Function

    ''' <summary>
    ''' kW of a power count, or kWh of an energy count (one power count held for an hour).
    ''' </summary>
    Private Function fnScaleTokW(ByVal Raw As Double, ByVal VoltsScale As Double, ByVal CurrentScale As Double) As Double
        Return Raw * VoltsScale * CurrentScale / FullScaleCounts / 1000
    End Function

    Private Function fnSigned(ByVal Raw As UShort) As Double
        Return fnConvert16bitUnsignedToSigned(Raw)
    End Function

    Private Function fnSigned32(ByVal LoWord As UShort, ByVal HiWord As UShort) As Double
        Return fnConvertUintegerTointeger(fnConvert2UShortsInto1Uint(LoWord, HiWord))
    End Function

    Private Function fnUnsigned32(ByVal LoWord As UShort, ByVal HiWord As UShort) As Double
        Return fnConvert2UShortsInto1Uint(LoWord, HiWord)
    End Function

    ''' <summary>
    ''' Value rounded to DecimalPlaces, halves away from zero, never as -0.
    ''' </summary>
    Private Function fnRoundReading(ByVal Value As Double, ByVal DecimalPlaces As Integer) As Decimal
        Dim Rounded As Decimal = Math.Round(CDec(Value), DecimalPlaces, MidpointRounding.AwayFromZero)
        If Rounded = 0D Then Rounded = 0D
        Return Rounded
    End Function

    ''' <summary>
    ''' The text of a reading: rounded, current-culture decimal mark, no group separator, and Unit
    ''' appended when ShowUnits is set. 1234.567 with 2 places gives "1234.57" or "1234.57 kW".
    ''' </summary>
    Private Function fnFormatReading(ByVal Value As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal Unit As String) As String
        fnFormatReading = fnRoundReading(Value, DecimalPlaces).ToString("F" & DecimalPlaces, CultureInfo.CurrentCulture)
        If ShowUnits Then fnFormatReading &= Unit
    End Function

    ''' <summary>
    ''' Reads the number at the start of a reading's text ("1.25 kW" gives 1.25). False when there
    ''' is none, as in the " " of a cleared box or a control name.
    ''' </summary>
    Private Function fnTryReadReading(ByVal Text As String, ByRef Value As Double) As Boolean
        If Text Is Nothing Then Return False
        Return Double.TryParse(Text.Trim.Split(" "c)(0), NumberStyles.Float, CultureInfo.CurrentCulture, Value)
    End Function

    ''' <summary>
    ''' First-order smoothing against the value the box shows: the result moves 1/TimeConstant of
    ''' the way from the previous value to the new one (previous 1.0, new 2.0, constant 2 gives
    ''' 1.5). A constant of 0, or a previous text with no number, gives the new value at once.
    ''' </summary>
    Private Function fnSmoothReading(ByVal NewValue As Double, ByVal TimeConstant As Single, ByVal PreviousText As String) As Double
        Dim PreviousValue As Double
        If TimeConstant > 0 AndAlso fnTryReadReading(PreviousText, PreviousValue) Then
            Return PreviousValue + (NewValue - PreviousValue) / TimeConstant
        End If
        Return NewValue
    End Function

    ''' <summary>
    ''' The R&amp;D sign convention: in R&amp;D mode a reading keeps its sign, otherwise its
    ''' magnitude is shown.
    ''' </summary>
    Private Function fnRnDSignConvention(ByVal Value As Double) As Double
        If RAndDModeEnabled Then Return Value
        Return Math.Abs(Value)
    End Function

    ''' <summary>
    ''' Power readings under the R&amp;D sign convention show DecimalPlacesInRDMode places in
    ''' R&amp;D mode.
    ''' </summary>
    Private Function fnRnDDecimalPlaces(ByVal DecimalPlaces As Integer) As Integer
        If RAndDModeEnabled Then Return DecimalPlacesInRDMode
        Return DecimalPlaces
    End Function

    ''' <summary>
    ''' Formats a power in kW; with UseRnDSignConvention the R&amp;D sign convention and decimal
    ''' places apply.
    ''' </summary>
    Private Function fnFormatPower(ByVal kW As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal UseRnDSignConvention As Boolean) As String
        If UseRnDSignConvention Then
            Return fnFormatReading(fnRnDSignConvention(kW), ShowUnits, fnRnDDecimalPlaces(DecimalPlaces), strKW)
        End If
        Return fnFormatReading(kW, ShowUnits, DecimalPlaces, strKW)
    End Function

    ''' <summary>
    ''' The text a shunt reading shows instead of a value: "Expansion Card Disabled" without the
    ''' card, "Not Applicable" for a shunt set to "None", otherwise Nothing.
    ''' </summary>
    Private Function fnShuntNotInUseText(ByVal ShuntName As String, ByVal ExpansionCardEnabled As Boolean) As String
        If Not ExpansionCardEnabled Then Return ExpCardNotInUseMsg
        If ShuntName = shunt_NONE Then Return NotAvailMsg
        Return Nothing
    End Function

    ''' <summary>
    ''' The text of a status or event code that has no description in the program: "Code 3".
    ''' </summary>
    Private Function fnCodeText(ByVal Code As UShort) As String
        Return "Code " & Code.ToString
    End Function

    ''' <summary>
    ''' Lists the set bits of the words, numbered on from the first word's bit 0 (the second word's
    ''' bit 0 is bit 16): {&amp;H5} gives "Bit 0, Bit 2". No set bit gives "None".
    ''' </summary>
    Private Function fnSetBitsList(ByVal ParamArray Words() As UShort) As String
        Dim SetBits As New List(Of String)
        For WordIndex As Integer = 0 To Words.Length - 1
            For Bit As Integer = 0 To 15
                If (Words(WordIndex) And (1 << Bit)) <> 0 Then SetBits.Add("Bit " & (16 * WordIndex + Bit).ToString)
            Next
        Next
        If SetBits.Count = 0 Then Return optNone
        Return String.Join(", ", SetBits)
    End Function

    ''' <summary>
    ''' The two BCD digits of a byte as a number (&amp;H47 gives 47), or -1 when a nibble is not a
    ''' decimal digit.
    ''' </summary>
    Private Function fnBCDByteToNumber(ByVal Value As Integer) As Integer
        If (Value >> 4) > 9 OrElse (Value And &HF) > 9 Then Return -1
        Return 10 * (Value >> 4) + (Value And &HF)
    End Function

#End Region

#Region "Dates, times and durations"

    ''' <summary>
    ''' A date kept in BCD over two words: the first holds the month in its high byte and the day
    ''' in its low byte, the second the four year digits (&amp;H0915, &amp;H2011 is 15 September
    ''' 2011, shown as "15 Sep 2011", or "Sep 2011" without IncludeDay). A word pair that is no
    ''' date, such as a reset date never set, gives "Not Applicable".
    ''' </summary>
    Friend Function fnConvertDateThatWasStoredInBCDToString(ByVal MonthAndDay As UShort, ByVal Year As UShort, ByVal IncludeDay As Boolean) As String
        Dim Month As Integer = fnBCDByteToNumber(MonthAndDay >> 8)
        Dim Day As Integer = fnBCDByteToNumber(MonthAndDay And &HFF)
        Dim Century As Integer = fnBCDByteToNumber(Year >> 8)
        Dim YearInCentury As Integer = fnBCDByteToNumber(Year And &HFF)
        If Month < 1 OrElse Month > 12 OrElse Day < 1 OrElse Century < 0 OrElse YearInCentury < 0 OrElse 100 * Century + YearInCentury < 1 _
            OrElse Day > Date.DaysInMonth(100 * Century + YearInCentury, Month) Then
            Return NotAvailMsg
        End If
        Dim StoredDate As New Date(100 * Century + YearInCentury, Month, Day)
        If IncludeDay Then Return StoredDate.ToString("d MMM yyyy", CultureInfo.CurrentCulture)
        Return StoredDate.ToString("MMM yyyy", CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' A time of day kept in BCD as hhmm, shown as its four digits: &amp;H1132 gives "1132".
    ''' </summary>
    Friend Function fnConvertTimeThatWasStoredInBCDToString(ByVal Value As UShort) As String
        Return Value.ToString("X4")
    End Function

    ''' <summary>
    ''' The time of day float charge was reached, kept in minutes from midnight: 390 gives
    ''' "06:30". A value of a day or more (float not reached) gives "Not Applicable".
    ''' </summary>
    Friend Function fnConvertTimethatfloatwasachievedToString(ByVal Minutes As UShort) As String
        If Minutes >= 24 * 60 Then Return NotAvailMsg
        Return (Minutes \ 60).ToString("00") & ":" & (Minutes Mod 60).ToString("00")
    End Function

    ''' <summary>
    ''' Minutes shown as hours: 90 with 1 place gives "1.5 hrs".
    ''' </summary>
    Friend Function fnConvertTimeInMinutesValueToHoursString(ByVal Minutes As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Minutes / 60, ShowUnits, DecimalPlaces, strHours)
    End Function

    Friend Function fnConvert32bitTimeInMinutesValueToHoursString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnUnsigned32(LoWord, HiWord) / 60, ShowUnits, DecimalPlaces, strHours)
    End Function

    ''' <summary>
    ''' The hours of a 32-bit minute count as a number.
    ''' </summary>
    Friend Function fnConvert32bitTimeInMinutesValueToHoursAsSingle(ByVal LoWord As UShort, ByVal HiWord As UShort) As Single
        Return CSng(fnUnsigned32(LoWord, HiWord) / 60)
    End Function

    ''' <summary>
    ''' Days until the next equalise or recharge; &amp;HFFFF, when none is scheduled, gives
    ''' "Disabled".
    ''' </summary>
    Friend Function fnConvertDaysToEqualiseValueToString(ByVal Days As UShort, ByVal DecimalPlaces As Integer) As String
        If Days = UShort.MaxValue Then Return FeatureNotInUseMessage_ForDisplay
        Return fnFormatReading(Days, False, DecimalPlaces, "")
    End Function

#End Region

#Region "AC power"

    ''' <summary>
    ''' A signed AC power in kW. UseRnDSignConvention applies the R&amp;D sign convention.
    ''' </summary>
    Friend Function fnConvertSignedACPowerValueToString(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal UseRnDSignConvention As Boolean) As String
        Return fnFormatPower(fnScaleTokW(fnSigned(Raw), AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, UseRnDSignConvention)
    End Function

    Friend Function fnConvertSignedACPowerValueToStringAndRemoveSign(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Math.Abs(fnScaleTokW(fnSigned(Raw), AcVoltsScale, AcCurrentScale)), ShowUnits, DecimalPlaces, strKW)
    End Function

    Friend Function fnConvertSignedACPowerValueToDecimal(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal DecimalPlaces As Integer) As Decimal
        Return fnRoundReading(fnScaleTokW(fnSigned(Raw), AcVoltsScale, AcCurrentScale), DecimalPlaces)
    End Function

    ''' <summary>
    ''' Formats a power already in kW, without its sign.
    ''' </summary>
    Friend Function fnConvertDecimalACPowerValueToStringAndRemoveSign(ByVal kW As Decimal, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal UseRnDSignConvention As Boolean) As String
        Return fnFormatPower(Math.Abs(kW), ShowUnits, DecimalPlaces, UseRnDSignConvention)
    End Function

    ''' <summary>
    ''' A signed power kept in 10 W steps, with no scale factor: 550 gives "5.50 kW".
    ''' </summary>
    Friend Function fnConvertSignedACPowerValueInDecaWattsToString(ByVal Raw As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal UseRnDSignConvention As Boolean) As String
        Return fnFormatPower(fnSigned(Raw) / 100, ShowUnits, DecimalPlaces, UseRnDSignConvention)
    End Function

    Friend Function fnConvertUnsignedACPowerOrCapacityValueInDecaWattsToString(ByVal Raw As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal UseRnDSignConvention As Boolean) As String
        Return fnFormatPower(Raw / 100, ShowUnits, DecimalPlaces, UseRnDSignConvention)
    End Function

    ''' <summary>
    ''' A 32-bit value kept in W, with no scale factor, shown in kW: 20000 gives "20.00 kW".
    ''' </summary>
    Friend Function fnConvert32bitUnsignedValueInkWToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnUnsigned32(LoWord, HiWord) / 1000, ShowUnits, DecimalPlaces, strKW)
    End Function

    Friend Function fnConvert32bitSignedACPowerValueToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatPower(fnScaleTokW(fnSigned32(LoWord, HiWord), AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, False)
    End Function

    Friend Function fnConvert32bitSignedACPowerValueToStringUsingRnDSignConv(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatPower(fnScaleTokW(fnSigned32(LoWord, HiWord), AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, True)
    End Function

    ''' <summary>
    ''' The 32-bit AC power smoothed against the box's previous text (see fnSmoothReading).
    ''' </summary>
    Friend Function fnConvert32bitSignedACPowerValueToStringWithOptionalTimeConstant(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal TimeConstant As Single, ByVal PreviousText As String) As String
        Dim kW As Double = fnScaleTokW(fnSigned32(LoWord, HiWord), AcVoltsScale, AcCurrentScale)
        Return fnFormatReading(fnSmoothReading(kW, TimeConstant, PreviousText), ShowUnits, DecimalPlaces, strKW)
    End Function

    Friend Function fnConvertSignedACPowerValueToStringUsingRandDSignConventionWithOptionalTimeConstant(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal TimeConstant As Single, ByVal PreviousText As String) As String
        Dim kW As Double = fnRnDSignConvention(fnScaleTokW(fnSigned(Raw), AcVoltsScale, AcCurrentScale))
        Return fnFormatReading(fnSmoothReading(kW, TimeConstant, PreviousText), ShowUnits, fnRnDDecimalPlaces(DecimalPlaces), strKW)
    End Function

    ''' <summary>
    ''' An AC power count already read as signed, possibly the sum of several phases.
    ''' </summary>
    Friend Function fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(ByVal Raw As Integer, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal TimeConstant As Single, ByVal PreviousText As String) As String
        Dim kW As Double = fnScaleTokW(Raw, AcVoltsScale, AcCurrentScale)
        Return fnFormatReading(fnSmoothReading(kW, TimeConstant, PreviousText), ShowUnits, DecimalPlaces, strKW)
    End Function

    Friend Function fnConvertIntegerACPowerValueToStringUsingRandDConventionWithOptionalTimeConstant(ByVal Raw As Integer, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal TimeConstant As Single, ByVal PreviousText As String) As String
        Dim kW As Double = fnRnDSignConvention(fnScaleTokW(Raw, AcVoltsScale, AcCurrentScale))
        Return fnFormatReading(fnSmoothReading(kW, TimeConstant, PreviousText), ShowUnits, fnRnDDecimalPlaces(DecimalPlaces), strKW)
    End Function

    ''' <summary>
    ''' A signed reactive power, scaled as an active power.
    ''' </summary>
    Friend Function fnConvertSignedACReactivePowerValueToString(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(fnSigned(Raw), AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, strKVAr)
    End Function

    ''' <summary>
    ''' The AC source reactive power with its sign reversed, to match the inverter's own reactive
    ''' power reading.
    ''' </summary>
    Friend Function fnConvertSignedACSourceReactivePowerValueToString(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(-fnScaleTokW(fnSigned(Raw), AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, strKVAr)
    End Function

    ''' <summary>
    ''' The apparent power of the 32-bit active power and the 16-bit reactive power: the root of
    ''' the sum of their squares.
    ''' </summary>
    Friend Function fnConvertSignedACApparentPowerValueToString(ByVal PowerLoWord As UShort, ByVal PowerHiWord As UShort, ByVal ReactivePower As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Dim P As Double = fnScaleTokW(fnSigned32(PowerLoWord, PowerHiWord), AcVoltsScale, AcCurrentScale)
        Dim Q As Double = fnScaleTokW(fnSigned(ReactivePower), AcVoltsScale, AcCurrentScale)
        Return fnFormatReading(Math.Sqrt(P * P + Q * Q), ShowUnits, DecimalPlaces, strKVA)
    End Function

    ''' <summary>
    ''' The power factor |P| / S, followed with ShowUnits by "Lagging" when the active and reactive
    ''' powers have the same sign and "Leading" otherwise (nothing when there is no reactive power).
    ''' When the apparent power rounds to zero at DecimalPlaces, the last reading (PreviousText)
    ''' stays for 4.4 s, after which "Power level too low" shows.
    ''' </summary>
    Friend Function fnConvertSignedACPowerFactorValueToString(ByVal PowerLoWord As UShort, ByVal PowerHiWord As UShort, ByVal ReactivePower As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal PreviousText As String) As String
        Dim P As Double = fnScaleTokW(fnSigned32(PowerLoWord, PowerHiWord), AcVoltsScale, AcCurrentScale)
        Dim Q As Double = fnScaleTokW(fnSigned(ReactivePower), AcVoltsScale, AcCurrentScale)
        Dim S As Double = Math.Sqrt(P * P + Q * Q)
        Dim PreviousValue As Double

        If fnRoundReading(S, DecimalPlaces) = 0D Then
            If fnTryReadReading(PreviousText, PreviousValue) AndAlso (Now - TimeOfLastPowerFactorReading).TotalSeconds < PowerFactorHoldSeconds Then
                Return PreviousText
            End If
            Return TOO_LOW
        End If

        TimeOfLastPowerFactorReading = Now
        fnConvertSignedACPowerFactorValueToString = fnFormatReading(Math.Abs(P) / S, False, DecimalPlaces, "")
        If ShowUnits AndAlso Q <> 0 Then
            fnConvertSignedACPowerFactorValueToString &= " " & If((P >= 0) = (Q >= 0), LAGGING, LEADING)
        End If
    End Function

#End Region

#Region "AC voltage, current and frequency"

    Friend Function fnConvertSignedACVoltageValueToString(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned(Raw), AcVoltsScale), ShowUnits, DecimalPlaces, strV)
    End Function

    Friend Function fnConvertUnSignedACVoltageValueToString(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Raw, AcVoltsScale), ShowUnits, DecimalPlaces, strV)
    End Function

    ''' <summary>
    ''' The load voltage, except that while the inverter is synchronised to the AC source the
    ''' source voltage is shown, the two being joined.
    ''' </summary>
    Friend Function fnConvertUnSignedACLoadVoltageValueClampedToSourceVoltageInSyncToString(ByVal LoadVolts As UShort, ByVal SourceVolts As UShort, ByVal InverterIsInSync As Boolean, ByVal AcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        If InverterIsInSync Then Return fnConvertUnSignedACVoltageValueToString(SourceVolts, AcVoltsScale, ShowUnits, DecimalPlaces)
        Return fnConvertUnSignedACVoltageValueToString(LoadVolts, AcVoltsScale, ShowUnits, DecimalPlaces)
    End Function

    Friend Function fnConvertSignedACCurrentValueToString(ByVal Raw As UShort, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned(Raw), AcCurrentScale), ShowUnits, DecimalPlaces, strA)
    End Function

    Friend Function fnConvertSignedACCurrentValueToStringUsingRnDSignConvention(ByVal Raw As UShort, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnRnDSignConvention(fnScale(fnSigned(Raw), AcCurrentScale)), ShowUnits, DecimalPlaces, strA)
    End Function

    Friend Function fnConvertUnsignedACCurrentValueToString(ByVal Raw As UShort, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Raw, AcCurrentScale), ShowUnits, DecimalPlaces, strA)
    End Function

    ''' <summary>
    ''' A frequency kept in 0.01 Hz steps: 5002 with 1 place gives "50.0 Hz".
    ''' </summary>
    Friend Function fnConvertSignedACFrequencyValueInCentiHzToString(ByVal Raw As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnSigned(Raw) / 100, ShowUnits, DecimalPlaces, strHz)
    End Function

#End Region

#Region "AC energy"

    Friend Function fnConvertUnSignedACEnergyValueInkWhToString(ByVal Raw As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(Raw, AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

    Friend Function fnConvert32BitUnSignedACEnergyValueInkWhToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal AcVoltsScale As Double, ByVal AcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(fnUnsigned32(LoWord, HiWord), AcVoltsScale, AcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

#End Region

#Region "DC voltage"

    Friend Function fnConvertSignedDCVoltageValueToString(ByVal Raw As UShort, ByVal DcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned(Raw), DcVoltsScale), ShowUnits, DecimalPlaces, strV)
    End Function

    Friend Function fnConvertSignedDCVoltageValueToStringWithOptionalTimeConstant(ByVal Raw As UShort, ByVal DcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal TimeConstant As Single, ByVal PreviousText As String) As String
        Return fnFormatReading(fnSmoothReading(fnScale(fnSigned(Raw), DcVoltsScale), TimeConstant, PreviousText), ShowUnits, DecimalPlaces, strV)
    End Function

    ''' <summary>
    ''' The unsigned DC (string) voltage an AC coupled inverter reports.
    ''' </summary>
    Friend Function fnConvertUnsignedDCVoltageValueFormKacoToString(ByVal Raw As UShort, ByVal DcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Raw, DcVoltsScale), ShowUnits, DecimalPlaces, strV)
    End Function

    ''' <summary>
    ''' A general purpose voltage input of the expansion card; "Expansion Card Disabled" without the
    ''' card.
    ''' </summary>
    Friend Function fnConvertSignedExpCardDCVoltageValueToString(ByVal Raw As UShort, ByVal ExpansionCardEnabled As Boolean, ByVal DcVoltsScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        If Not ExpansionCardEnabled Then Return ExpCardNotInUseMsg
        Return fnConvertSignedDCVoltageValueToString(Raw, DcVoltsScale, ShowUnits, DecimalPlaces)
    End Function

    ''' <summary>
    ''' How far the battery mid point is from half the battery voltage, in percent of that half:
    ''' 24.6 V of 48.0 V gives 2.5 %.
    ''' </summary>
    Friend Function fnConvertUnsignedMidpointErrorPercentageValueToString(ByVal MidpointVolts As Decimal, ByVal BatteryVolts As Decimal, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Math.Abs(MidpointVolts - BatteryVolts / 2) / (BatteryVolts / 2) * 100, ShowUnits, DecimalPlaces, strPercent)
    End Function

#End Region

#Region "DC current"

    Friend Function fnConvertSignedDCCurrentValueToString(ByVal Raw As UShort, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned(Raw), DcCurrentScale), ShowUnits, DecimalPlaces, strA)
    End Function

    Friend Function fnConvert32bitSignedDCBatteryCurrentValueToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned32(LoWord, HiWord), DcCurrentScale), ShowUnits, DecimalPlaces, strA)
    End Function

    Friend Function fnConvertUnsignedDCCurrentValueToString(ByVal Raw As UShort, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Raw, DcCurrentScale), ShowUnits, DecimalPlaces, strA)
    End Function

    Friend Function fnConvertSignedDCShuntCurrentValueToString(ByVal Raw As UShort, ByVal ShuntName As String, ByVal ExpansionCardEnabled As Boolean, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Dim NotInUseText As String = fnShuntNotInUseText(ShuntName, ExpansionCardEnabled)
        If NotInUseText IsNot Nothing Then Return NotInUseText
        Return fnConvertSignedDCCurrentValueToString(Raw, DcCurrentScale, ShowUnits, DecimalPlaces)
    End Function

    ''' <summary>
    ''' A DC current count already read as signed, possibly the sum of several phases.
    ''' </summary>
    Friend Function fnConvertIntegerDCBatteryCurrentValueToStringWithOptionalTimeConstant(ByVal Raw As Integer, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal TimeConstant As Single, ByVal PreviousText As String) As String
        Return fnFormatReading(fnSmoothReading(fnScale(Raw, DcCurrentScale), TimeConstant, PreviousText), ShowUnits, DecimalPlaces, strA)
    End Function

    Friend Function fnConvertIntegerMultiphaseDCSolarCurrentValueToString(ByVal Raw As Integer, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Raw, DcCurrentScale), ShowUnits, DecimalPlaces, strA)
    End Function

#End Region

#Region "DC power"

    Friend Function fnConvert32bitSignedDCBatteryPowerValueToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(fnSigned32(LoWord, HiWord), DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strKW)
    End Function

    ''' <summary>
    ''' As fnConvert32bitSignedDCBatteryPowerValueToString, with a negative power shown as 0.
    ''' </summary>
    Friend Function fnConvert32bitSignedDCBatteryPowerValueToStringSupressingNegValues(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Math.Max(0, fnScaleTokW(fnSigned32(LoWord, HiWord), DcVoltsScale, DcCurrentScale)), ShowUnits, DecimalPlaces, strKW)
    End Function

    Friend Function fnConvertUnSignedDCPowerValueToString(ByVal Raw As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(Raw, DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strKW)
    End Function

    ''' <summary>
    ''' The same power as fnConvertUnSignedDCPowerValueToString, in W.
    ''' </summary>
    Friend Function fnConvertUnSignedDCPowerValueToStringInWatts(ByVal Raw As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(Raw, DcVoltsScale, DcCurrentScale) * 1000, ShowUnits, DecimalPlaces, strW)
    End Function

    Friend Function fnConvertSignedDCShuntPowerValueToString(ByVal Raw As UShort, ByVal ShuntName As String, ByVal ExpansionCardEnabled As Boolean, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Dim NotInUseText As String = fnShuntNotInUseText(ShuntName, ExpansionCardEnabled)
        If NotInUseText IsNot Nothing Then Return NotInUseText
        Return fnFormatReading(fnScaleTokW(fnSigned(Raw), DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strKW)
    End Function

    ''' <summary>
    ''' A shunt's peak power, read as its present power is.
    ''' </summary>
    Friend Function fnConvertSignedDCPeakShuntPowerValueToString(ByVal Raw As UShort, ByVal ShuntName As String, ByVal ExpansionCardEnabled As Boolean, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnConvertSignedDCShuntPowerValueToString(Raw, ShuntName, ExpansionCardEnabled, DcVoltsScale, DcCurrentScale, ShowUnits, DecimalPlaces)
    End Function

    ''' <summary>
    ''' The power of a DC voltage and a DC current count: volts times amps, in kW.
    ''' </summary>
    Friend Function fnConvertSignedDCVoltageAndIntegerMultiphaseDCSolarCurrentValueToPowerString(ByVal RawVolts As UShort, ByVal RawAmps As Integer, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned(RawVolts), DcVoltsScale) * fnScale(RawAmps, DcCurrentScale) / 1000, ShowUnits, DecimalPlaces, strKW)
    End Function

    ''' <summary>
    ''' Cable losses in W as a percentage of the battery power in kW, taken as a magnitude either
    ''' way: 50 W at -2.5 kW gives 2.0 %. With no battery power it gives "Not Applicable".
    ''' </summary>
    Friend Function fnConvertSignedCableLossPercentageValueToString(ByVal BatteryPowerInkW As Decimal, ByVal CableLossInWatts As Decimal, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        If BatteryPowerInkW = 0D Then Return NotAvailMsg
        Return fnFormatReading(CableLossInWatts / (Math.Abs(BatteryPowerInkW) * 1000) * 100, ShowUnits, DecimalPlaces, strPercent)
    End Function

#End Region

#Region "DC energy"

    Friend Function fnConvertSignedDCEnergyValueInKwhToString(ByVal Raw As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(fnSigned(Raw), DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

    Friend Function fnConvert32bitSignedDCEnergyValueInKwhToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(fnSigned32(LoWord, HiWord), DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

    ''' <summary>
    ''' As fnConvert32bitSignedDCEnergyValueInKwhToString with the sign reversed.
    ''' </summary>
    Friend Function fnConvert32bitSignedDCEnergyValueInKwhToStringAndFlipSign(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(-fnScaleTokW(fnSigned32(LoWord, HiWord), DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

    Friend Function fnConvert32bitUnSignedDCEnergyValueInKwhToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScaleTokW(fnUnsigned32(LoWord, HiWord), DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

    ''' <summary>
    ''' The battery's net energy: the 32-bit energy in less the 32-bit energy out.
    ''' </summary>
    Friend Function fnConvert32bitUnSignedDCBattEnergyValueInKwhToString(ByVal InLoWord As UShort, ByVal InHiWord As UShort, ByVal OutLoWord As UShort, ByVal OutHiWord As UShort, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Dim NetCount As Double = fnUnsigned32(InLoWord, InHiWord) - fnUnsigned32(OutLoWord, OutHiWord)
        Return fnFormatReading(fnScaleTokW(NetCount, DcVoltsScale, DcCurrentScale), ShowUnits, DecimalPlaces, strkWh)
    End Function

    Friend Function fnConvertSignedDCShuntEnergyValueInKwhToString(ByVal Raw As UShort, ByVal ShuntName As String, ByVal ExpansionCardEnabled As Boolean, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Dim NotInUseText As String = fnShuntNotInUseText(ShuntName, ExpansionCardEnabled)
        If NotInUseText IsNot Nothing Then Return NotInUseText
        Return fnConvertSignedDCEnergyValueInKwhToString(Raw, DcVoltsScale, DcCurrentScale, ShowUnits, DecimalPlaces)
    End Function

    Friend Function fnConvert32bitSignedDCShuntEnergyValueInKwhToString(ByVal LoWord As UShort, ByVal HiWord As UShort, ByVal ShuntName As String, ByVal ExpansionCardEnabled As Boolean, ByVal DcVoltsScale As Double, ByVal DcCurrentScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Dim NotInUseText As String = fnShuntNotInUseText(ShuntName, ExpansionCardEnabled)
        If NotInUseText IsNot Nothing Then Return NotInUseText
        Return fnConvert32bitSignedDCEnergyValueInKwhToString(LoWord, HiWord, DcVoltsScale, DcCurrentScale, ShowUnits, DecimalPlaces)
    End Function

#End Region

#Region "Temperature"

    Friend Function fnConvertSignedTemperatureValueToString(ByVal Raw As UShort, ByVal TemperatureScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(fnSigned(Raw), TemperatureScale), ShowUnits, DecimalPlaces, strDegC)
    End Function

    ''' <summary>
    ''' The battery temperature; "Expansion Card Disabled" without the expansion card.
    ''' </summary>
    Friend Function fnConvertSignedBattTemperatureValueToString(ByVal Raw As UShort, ByVal TemperatureScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer, ByVal ExpansionCardEnabled As Boolean) As String
        If Not ExpansionCardEnabled Then Return ExpCardNotInUseMsg
        Return fnConvertSignedTemperatureValueToString(Raw, TemperatureScale, ShowUnits, DecimalPlaces)
    End Function

    ''' <summary>
    ''' The higher of two temperatures.
    ''' </summary>
    Friend Function fnConvertSignedHottestTemperatureValueToString(ByVal FirstRaw As UShort, ByVal SecondRaw As UShort, ByVal TemperatureScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Math.Max(fnSigned(FirstRaw), fnSigned(SecondRaw)), TemperatureScale), ShowUnits, DecimalPlaces, strDegC)
    End Function

    Friend Function fnConvertUnsignedTemperatureValueToString(ByVal Raw As UShort, ByVal TemperatureScale As Double, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(fnScale(Raw, TemperatureScale), ShowUnits, DecimalPlaces, strDegC)
    End Function

#End Region

#Region "Percentages and plain numbers"

    ''' <summary>
    ''' A state of charge kept with the percent in the high byte and its fraction in the low byte:
    ''' 19200 (&amp;H4B00) gives "75.0 %".
    ''' </summary>
    Friend Function fnConvertUnSignedSOCPercentageValueToString(ByVal Raw As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Raw / 256, ShowUnits, DecimalPlaces, strPercent)
    End Function

    ''' <summary>
    ''' A percentage kept as the state of charge is, in 1/256 steps.
    ''' </summary>
    Friend Function fnConvertUnSignedPercentageValueToString(ByVal Raw As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Raw / 256, ShowUnits, DecimalPlaces, strPercent)
    End Function

    ''' <summary>
    ''' A percentage kept as a 14-bit fraction: 16384 is 100 %, 8192 gives "50.0 %".
    ''' </summary>
    Friend Function fnConvertUnSigned14bitPercentageValueToString(ByVal Raw As UShort, ByVal ShowUnits As Boolean, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Raw / 16384 * 100, ShowUnits, DecimalPlaces, strPercent)
    End Function

    ''' <summary>
    ''' The word as it is, with no unit.
    ''' </summary>
    Friend Function fnConvertUnitlessNumberValueToString(ByVal Value As UShort, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Value, False, DecimalPlaces, "")
    End Function

    ''' <summary>
    ''' A word holding DecimalPlaces implied decimals, with no unit: 655 with 1 gives "65.5" and
    ''' 1234 with 2 gives "12.34".
    ''' </summary>
    Friend Function fnConvertUnitlessDeciNumberValueToString(ByVal Value As UShort, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Value / 10 ^ DecimalPlaces, False, DecimalPlaces, "")
    End Function

    ''' <summary>
    ''' The battery charge index, kept in thousandths: 950 gives "0.950" with 3 places.
    ''' </summary>
    Friend Function fnConvertChargeIndexValueToString(ByVal Raw As UShort, ByVal DecimalPlaces As Integer) As String
        Return fnFormatReading(Raw / 1000, False, DecimalPlaces, "")
    End Function

    ''' <summary>
    ''' The register word for a charge index: thousandths of Value plus Offset, so 0.95 gives 950.
    ''' </summary>
    Friend Function fnConvertDecimalToChargeIndexValue(ByVal Value As Decimal, ByVal Offset As Integer) As UShort
        Return CUShort(RealRound(Value * 1000, 0) + Offset)
    End Function

#End Region

#Region "Versions, serial numbers, models and string inverter support"

    ''' <summary>
    ''' A version number with DecimalPlaces implied decimals: 1100 with 2 gives "11.00" and 707
    ''' gives "7.07".
    ''' </summary>
    Friend Function fnConvertSoftwareVersionNumberValueToString(ByVal Version As UShort, ByVal DecimalPlaces As Integer) As String
        Return (Version / 10 ^ DecimalPlaces).ToString("F" & DecimalPlaces, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The firmware version, followed from firmware 8.15 on, which has string inverter support, by
    ''' that support word: 815 and 4 give "8.15, SIS-4".
    ''' </summary>
    Friend Function fnConvertSoftwareVersionAndSringInverterSupportValueToString(ByVal Version As UShort, ByVal StringInverterSupport As UShort) As String
        fnConvertSoftwareVersionAndSringInverterSupportValueToString = fnConvertSoftwareVersionNumberValueToString(Version, 2)
        If Version >= SPPROFirmwareVersionNumberThatRequiresStringInverterSupport Then
            fnConvertSoftwareVersionAndSringInverterSupportValueToString &= ", SIS-" & StringInverterSupport.ToString
        End If
    End Function

    ''' <summary>
    ''' The string inverters a firmware supports, from the enStringInverterSupport bits, as
    ''' "Powador, Fronius"; "None" for no bit. Firmware older than 8.15 has no support word and
    ''' supports the default string inverter.
    ''' </summary>
    Friend Function fnConvertStringInverterSupportValueToString(ByVal Version As UShort, ByVal StringInverterSupport As UShort) As String
        If Version < SPPROFirmwareVersionNumberThatRequiresStringInverterSupport Then
            StringInverterSupport = fnConvertStringInverterConfigToStringInverterSupportRequired(DefaultStringInverterSupport)
        End If
        Dim Supported As New List(Of String)
        For Each Inverter As enStringInverterSupport In New enStringInverterSupport() {enStringInverterSupport.Powador, enStringInverterSupport.ABB, enStringInverterSupport.Fronius, enStringInverterSupport.SelectSun}
            If (StringInverterSupport And Inverter) <> 0 Then Supported.Add(Inverter.ToString)
        Next
        If Supported.Count = 0 Then Return optNone
        Return String.Join(", ", Supported)
    End Function

    ''' <summary>
    ''' The enStringInverterSupport bit a configured string inverter port (enStringInverterConfig)
    ''' needs in the firmware; 0 when no string inverter is configured.
    ''' </summary>
    Friend Function fnConvertStringInverterConfigToStringInverterSupportRequired(ByVal StringInverterConfig As UShort) As UShort
        Select Case StringInverterConfig
            Case enStringInverterConfig.RS232Port1, enStringInverterConfig.RS232Port2, enStringInverterConfig.RS485Port1, enStringInverterConfig.Powador
                Return enStringInverterSupport.Powador
            Case enStringInverterConfig.ABBPort1, enStringInverterConfig.ABB
                Return enStringInverterSupport.ABB
            Case enStringInverterConfig.Fronius, enStringInverterConfig.FroniusSymo
                Return enStringInverterSupport.Fronius
            Case enStringInverterConfig.SelectSun
                Return enStringInverterSupport.SelectSun
            Case Else
                Return enStringInverterSupport.Unsupported
        End Select
    End Function

    ''' <summary>
    ''' The firmware variant to load for a configured string inverter port; without a string
    ''' inverter the default variant, 4, which the firmware search treats as 0.
    ''' </summary>
    Friend Function fnConvertStringInverterConfigToStringInverterSupportToSelect(ByVal StringInverterConfig As UShort) As UShort
        Dim Required As UShort = fnConvertStringInverterConfigToStringInverterSupportRequired(StringInverterConfig)
        If Required = enStringInverterSupport.Unsupported Then Return enStringInverterSupport.Fronius
        Return Required
    End Function

    ''' <summary>
    ''' A serial number from its register pair, low word first: (57920, 1) gives "123456".
    ''' </summary>
    Friend Function fnConvert32BitSerialNumberValueToString(ByVal LoWord As UShort, ByVal HiWord As UShort) As String
        Return fnConvert2UShortsInto1Uint(LoWord, HiWord).ToString
    End Function

    ''' <summary>
    ''' The model name of a model code (the index into SP_PRO_ModelNumbers); with
    ''' UseFaceliftedName, and a unit of the facelift hardware revision, the production name from
    ''' SP_PRO_ModelNumbersFacelifted where it has one. "Unknown Code!" for a code with no name.
    ''' </summary>
    Friend Function fnConvertInverterModelValueToModelNumberString(ByVal Model As UShort, ByVal UseFaceliftedName As Boolean) As String
        If UseFaceliftedName AndAlso InverterHardwareRevision >= SPPROHardwareRevisionForFacelift _
            AndAlso SP_PRO_ModelNumbersFacelifted IsNot Nothing AndAlso Model < SP_PRO_ModelNumbersFacelifted.Length _
            AndAlso Not String.IsNullOrEmpty(SP_PRO_ModelNumbersFacelifted(Model)) Then
            Return SP_PRO_ModelNumbersFacelifted(Model)
        End If
        If SP_PRO_ModelNumbers Is Nothing OrElse Model >= SP_PRO_ModelNumbers.Length OrElse String.IsNullOrEmpty(SP_PRO_ModelNumbers(Model)) Then
            Return UnknownModelCode
        End If
        Return SP_PRO_ModelNumbers(Model)
    End Function

    ''' <summary>
    ''' The ratings of a model code, from the table for its hardware revision: revisions from 11 on
    ''' have revised power ratings. "Not Applicable" for a code with no description.
    ''' </summary>
    Friend Function fnConvertInverterModelValueToModelDescriptionString(ByVal Model As UShort, ByVal HardwareRevision As UShort) As String
        Dim Descriptions() As String = SP_PRO_ModelDescriptionsRev1to10
        If HardwareRevision >= SPPROHardwareRevision11WithRevisedPowerRatings Then Descriptions = SP_PRO_ModelDescriptions_Rev11AndHigher
        If Descriptions Is Nothing OrElse Model >= Descriptions.Length OrElse String.IsNullOrEmpty(Descriptions(Model)) Then Return NotAvailMsg
        Return Descriptions(Model)
    End Function

    ''' <summary>
    ''' The modifications done to a board, one bit each from bit 0 for mod 1: &amp;H5 gives
    ''' "1, 3"; "None" for no bit.
    ''' </summary>
    Friend Function fnConvertModStatusNumberToString(ByVal Value As UShort) As String
        Dim Mods As New List(Of String)
        For Bit As Integer = 0 To 15
            If (Value And (1 << Bit)) <> 0 Then Mods.Add((Bit + 1).ToString)
        Next
        If Mods.Count = 0 Then Return optNone
        Return String.Join(", ", Mods)
    End Function

    ''' <summary>
    ''' The name of an AC coupled inverter's model code. No model names are known, so this is
    ''' "unknown model" with the code in hex: 200 gives "unknown model 0x00C8".
    ''' </summary>
    Friend Function fnConvertKacoModelNumberToString(ByVal Model As UShort) As String
        Return KacoUnknownModel & " 0x" & Model.ToString("X4")
    End Function

    Friend Function fnConvertCountryCodeValueToString(ByVal Code As UShort) As String
        Return fnCodeText(Code)
    End Function

    ''' <summary>
    ''' A factory setting: 0 is "Disabled", any other value "Enabled".
    ''' </summary>
    Friend Function fnConvertFactorySettingBooleanValueToString(ByVal Value As UShort) As String
        If Value = 0 Then Return optDisabled
        Return optEnabled
    End Function

#End Region

#Region "Status and event texts"

    Friend Function fnConvertInverterModeValueToString(ByVal Mode As UShort) As String
        Return fnCodeText(Mode)
    End Function

    ''' <summary>
    ''' Whether an inverter mode means the inverter runs synchronised to its AC source. No mode
    ''' code is known to mean that, so this is False and the load voltage shows as measured.
    ''' </summary>
    Friend Function fnConvertInverterModeValuetoSynchStatus(ByVal Mode As UShort) As Boolean
        Return False
    End Function

    Friend Function fnConvertAcSourceStatusValueToString(ByVal Status As UShort) As String
        Return fnCodeText(Status)
    End Function

    Friend Function fnConvertChargerStatusValueToString(ByVal Status As UShort) As String
        Return fnCodeText(Status)
    End Function

    ''' <summary>
    ''' The requested charger lockout, coded as the configuration codes it.
    ''' </summary>
    Friend Function fnConvertChargerLockoutStatusValueToString(ByVal Status As UShort) As String
        Select Case Status
            Case 0
                Return optChargingOn
            Case 1
                Return optChargingRenewable
            Case 2
                Return optChargingOff
            Case Else
                Return optError
        End Select
    End Function

    Friend Function fnConvertGeneratorStatusValueToString(ByVal Status As UShort) As String
        Return fnCodeText(Status)
    End Function

    Friend Function fnConvertGeneratorStartedBySlashRunningReasonValueToString(ByVal Reason As UShort) As String
        Return fnCodeText(Reason)
    End Function

    ''' <summary>
    ''' A digital input or output of the expansion card: "Active" or "Inactive", or "Expansion Card
    ''' Disabled" without the card.
    ''' </summary>
    Friend Function fnConvertDigInput_OutputStatusValueToString(ByVal Value As UShort, ByVal ExpansionCardEnabled As Boolean) As String
        If Not ExpansionCardEnabled Then Return ExpCardNotInUseMsg
        If Value = 0 Then Return optInactive
        Return optActive
    End Function

    ''' <summary>
    ''' An operational event's text; event 78 is the Shutdown Emergency Override notice.
    ''' </summary>
    Friend Function fnConvertOperationalEventValueToString(ByVal EventCode As UShort) As String
        If EventCode = 78 Then Return statusSeoISActive
        Return fnCodeText(EventCode)
    End Function

    Friend Function fnConvertAlertEventValueToString(ByVal EventCode As UShort) As String
        Return fnCodeText(EventCode)
    End Function

#End Region

#Region "BMS"

    ''' <summary>
    ''' Bit BitPosition of Value: "Active" when set, "Inactive" when clear.
    ''' </summary>
    Friend Function fnBitStatus(ByVal Value As UShort, ByVal BitPosition As Integer) As String
        If (Value And (1 << BitPosition)) <> 0 Then Return optActive
        Return optInactive
    End Function

    ''' <summary>
    ''' The battery model word: the battery type code in the high byte and the cell count in the
    ''' low byte, &amp;H0210 giving "Code 2, 16 cells".
    ''' </summary>
    Friend Function fnConvertBMSModelValueToString(ByVal Value As UShort) As String
        Return fnCodeText(CUShort(Value >> 8)) & ", " & (Value And &HFF).ToString & " cells"
    End Function

    ''' <summary>
    ''' A serial number sent high word first: (1, 57920) gives "123456".
    ''' </summary>
    Friend Function fnConvertLG32bitBigEndianSerialNumberToString(ByVal HiWord As UShort, ByVal LoWord As UShort) As String
        Return fnConvert2UShortsInto1Uint(LoWord, HiWord).ToString
    End Function

    ''' <summary>
    ''' A version word as major.minor from its high and low bytes: &amp;H0105 gives "1.5".
    ''' </summary>
    Friend Function fnConvertLGVersionToString(ByVal Value As UShort) As String
        Return (Value >> 8).ToString & "." & (Value And &HFF).ToString
    End Function

    Friend Function fnConvertLGBmsModuleTypeToString(ByVal Value As UShort) As String
        Return fnCodeText(Value)
    End Function

    Friend Function fnConvertLGBmsAlarmsValueToList(ByVal Bits As UShort) As String
        Return fnSetBitsList(Bits)
    End Function

    Friend Function fnConvertLGBmsWarningsValueToList(ByVal Bits As UShort) As String
        Return fnSetBitsList(Bits)
    End Function

    Friend Function fnConvertLGBmsModuleAlarmsValueToList(ByVal Bits As UShort) As String
        Return fnSetBitsList(Bits)
    End Function

    Friend Function fnConvertLGBmsModuleWarningsValueToList(ByVal Bits As UShort) As String
        Return fnSetBitsList(Bits)
    End Function

    ''' <summary>
    ''' The module faults of three words, numbered on from the first: bit 0 of the second word is
    ''' bit 16.
    ''' </summary>
    Friend Function fnConvertLGBmsModuleFaultsValuesToList(ByVal FirstFaults As UShort, ByVal SecondFaults As UShort, ByVal ThirdFaults As UShort) As String
        Return fnSetBitsList(FirstFaults, SecondFaults, ThirdFaults)
    End Function

#End Region

End Module
