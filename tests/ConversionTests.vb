Imports System.Globalization
Imports System.Threading
Imports SP_LINK

''' <summary>
''' The rules the data views rest on, through the program's conversion modules. The scale factors
''' are those of the device stand-in's sample (AC volts 320, AC current 400, DC volts 64, DC
''' current 1000: a reading is raw * scale / 32768, a power or energy raw * volts scale * current
''' scale / 32768 W or Wh). Numbers are checked in the invariant culture.
''' </summary>
Public Class ConversionTests
    Implements IDisposable

    Private ReadOnly CultureBefore As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = CultureBefore
    End Sub

    <Fact>
    Public Sub SignedWordsAreTwosComplementAndUnsignedOnesAreNot()
        Assert.Equal(-15S, fnConvert16bitUnsignedToSigned(&HFFF1US))
        Assert.Equal(Short.MinValue, fnConvert16bitUnsignedToSigned(&H8000US))
        Assert.Equal(32767S, fnConvert16bitUnsignedToSigned(&H7FFFUS))
        Assert.Equal(&HFFF1US, fnConvert16bitSignedToUnsigned(-15S))
        ' -100 counts of a 1000 A scale, read signed and unsigned.
        Assert.Equal("-3.1", fnConvertSignedDCCurrentValueToString(&HFF9CUS, 1000, False, 1))
        Assert.Equal("1996.9", fnConvertUnsignedDCCurrentValueToString(&HFF9CUS, 1000, False, 1))
        Assert.Equal("-1.2", fnConvertSignedTemperatureValueToString(&HFF38US, 200, False, 1))
    End Sub

    <Fact>
    Public Sub ThirtyTwoBitValuesComeLowWordFirst()
        Assert.Equal(65538UI, fnConvert2UShortsInto1Uint(2, 1))
        Assert.Equal(New UShort() {2, 1}, fnConvert1UIntToAUShortArray(65538UI))
        Assert.Equal(-1, fnConvertUintegerTointeger(&HFFFFFFFFUI))
        Assert.Equal("123456", fnConvert32BitSerialNumberValueToString(&HE240US, 1))
        ' The high word carries on the 16-bit count: 65536 counts of 1/512 kWh.
        Assert.Equal("128.0", fnConvert32bitUnSignedDCEnergyValueInKwhToString(0, 1, 64, 1000, False, 1))
        Assert.Equal("-30.5", fnConvert32bitSignedDCBatteryCurrentValueToString(&HFC18US, &HFFFFUS, 1000, False, 1))
        Assert.Equal("-1.0", fnConvert32bitSignedDCEnergyValueInKwhToString(&HFE00US, &HFFFFUS, 64, 1000, False, 1))
        Assert.Equal("8388608.0", fnConvert32bitUnSignedDCEnergyValueInKwhToString(&HFFFFUS, &HFFFFUS, 64, 1000, False, 1))
    End Sub

    <Fact>
    Public Sub ScaleFactorsGiveTheReadingAtFullScale()
        Assert.Equal("51.2", fnConvertSignedDCVoltageValueToString(26200, 64, False, 1))
        Assert.Equal("102.3", fnConvertSignedDCVoltageValueToString(26200, 128, False, 1))
        Assert.Equal("229", fnConvertUnSignedACVoltageValueToString(23500, 320, False, 0))
        Assert.Equal("51.3", fnConvertSignedACCurrentValueToString(4200, 400, False, 1))
        ' Powers and energies take the product of the volts and current scales.
        Assert.Equal("48.00", fnConvertSignedACPowerValueToString(12288, 320, 400, False, 2, False))
        Assert.Equal("5.00", fnConvertUnSignedDCPowerValueToString(2560, 64, 1000, False, 2))
        Assert.Equal("5000", fnConvertUnSignedDCPowerValueToStringInWatts(2560, 64, 1000, False, 0))
        Assert.Equal("10.0", fnConvertUnSignedACEnergyValueInkWhToString(2560, 320, 400, False, 1))
        Assert.Equal("49.48", fnConvertSignedACApparentPowerValueToString(&H3000US, 0, &HC00US, 320, 400, False, 2))
        ' Readings with a fixed scale: 1/256 %, 0.01 Hz, 10 W.
        Assert.Equal("85.0", fnConvertUnSignedSOCPercentageValueToString(21760, False, 1))
        Assert.Equal("50.0", fnConvertSignedACFrequencyValueInCentiHzToString(5002, False, 1))
        Assert.Equal("5.50", fnConvertSignedACPowerValueInDecaWattsToString(550, False, 2, False))
    End Sub

    <Fact>
    Public Sub HalvesRoundAwayFromZero()
        Assert.Equal(2.3, RealRound(2.25, 1))
        Assert.Equal(-2.3, RealRound(-2.25, 1))
        Assert.Equal(3.0, RealRound(2.5, 0))
        Assert.Equal(0.13D, RealRound(0.125D, 2))
        ' 15 minutes are 0.25 hours; -8 counts of a 1024 A scale are -0.25 A.
        Assert.Equal("0.3", fnConvertTimeInMinutesValueToHoursString(15, False, 1))
        Assert.Equal("-0.3", fnConvertSignedDCCurrentValueToString(&HFFF8US, 1024, False, 1))
        ' A negative reading that rounds to nothing shows no sign.
        Assert.Equal("0.0", fnConvertSignedDCCurrentValueToString(&HFFFFUS, 64, False, 1))
    End Sub

    <Fact>
    Public Sub BcdDatesAndTimesReadAsTheirDigits()
        Assert.Equal("15 Sep 2011", fnConvertDateThatWasStoredInBCDToString(&H915US, &H2011US, True))
        Assert.Equal("Sep 2011", fnConvertDateThatWasStoredInBCDToString(&H915US, &H2011US, False))
        ' Never set, no such day, not BCD.
        Assert.Equal("Not Applicable", fnConvertDateThatWasStoredInBCDToString(0, 0, True))
        Assert.Equal("Not Applicable", fnConvertDateThatWasStoredInBCDToString(&H931US, &H2011US, True))
        Assert.Equal("Not Applicable", fnConvertDateThatWasStoredInBCDToString(&H91AUS, &H2011US, True))
        Assert.Equal("1132", fnConvertTimeThatWasStoredInBCDToString(&H1132US))
        ' The time float charge was reached is kept in minutes from midnight.
        Assert.Equal("06:30", fnConvertTimethatfloatwasachievedToString(390))
        Assert.Equal("Not Applicable", fnConvertTimethatfloatwasachievedToString(&HFFFFUS))
    End Sub

    <Fact>
    Public Sub TheUnitFlagAppendsTheUnitAndOtherwiseLeavesABareNumber()
        Assert.Equal("51.2 V", fnConvertSignedDCVoltageValueToString(26200, 64, True, 1))
        Assert.Equal("51.3 A", fnConvertSignedACCurrentValueToString(4200, 400, True, 1))
        Assert.Equal("48.00 kW", fnConvertSignedACPowerValueToString(12288, 320, 400, True, 2, False))
        Assert.Equal("49.48 kVA", fnConvertSignedACApparentPowerValueToString(&H3000US, 0, &HC00US, 320, 400, True, 2))
        Assert.Equal("12800.0 kWh", fnConvert32bitUnSignedDCEnergyValueInKwhToString(0, 100, 64, 1000, True, 1))
        ' Without it, no group separator: the callers parse the text.
        Assert.Equal("12800.0", fnConvert32bitUnSignedDCEnergyValueInKwhToString(0, 100, 64, 1000, False, 1))
        Assert.Equal(51.17D, CDec(fnConvertSignedDCVoltageValueToString(26200, 64, False, 2)))
    End Sub

    <Fact>
    Public Sub ATimeConstantMovesTheShownValuePartWayToTheNewOne()
        ' 51.17 V shown after 49.0 V: half the way with a constant of 2.
        Assert.Equal("50.1 V", fnConvertSignedDCVoltageValueToStringWithOptionalTimeConstant(26200, 64, True, 1, 2, "49.0 V"))
        Assert.Equal("51.2 V", fnConvertSignedDCVoltageValueToStringWithOptionalTimeConstant(26200, 64, True, 1, 0, "49.0 V"))
        ' A cleared box has no value to start from.
        Assert.Equal("51.2 V", fnConvertSignedDCVoltageValueToStringWithOptionalTimeConstant(26200, 64, True, 1, 2, " "))
        Assert.Equal("8.00 kW", fnConvertIntegerACPowerValueToStringWithOptionalTimeConstant(12288, 320, 400, True, 2, 6, "0.00 kW"))
    End Sub

End Class
