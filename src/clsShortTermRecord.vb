''' <summary>
''' One entry of the inverter's short-term (detailed) log, written every detailed data log
''' interval. Its CSV header is DefaultSettingsTemplate.DetailedDataTemplate (one column per
''' LogDataAsStringArray element). The readings are raw words in the same units as the live
''' registers named below, so they are converted with the live data's converters and common scale
''' factors (DispDataCommonScaleFor*, read from the inverter on connecting).
'''
''' Word layout of an entry (16-bit words):
'''   0, 1   time stamp, low and high word: seconds since 2000-01-01 00:00:00, inverter's clock
'''   2      battery volts                  (as AddBatteryVolts)
'''   3      battery current                (as AddDCCurrent)
'''   4      battery state of charge        (as AddBattSocPercent)
'''   5, 6   battery power, low and high    (as AddDCBatteryPower_LoWord/_HiWord)
'''   7, 8   AC load power, low and high    (as AddLoadAcPower_LoWord/_HiWord)
'''   9      AC load volts                  (as AddACInverterRmsVolts)
'''   10     AC source power                (as AddACGeneratorPower)
'''   11     AC source volts                (as AddACGeneratorRmsVolts)
'''   12     shunt 1 power                  (as AddShunt1Power)
'''   13     shunt 2 power                  (as AddShunt2Power)
'''   14     battery temperature            (as AddBatteryTemperature)
''' </summary>
Friend Class clsShortTermRecord

    Friend Const NumberOfWordsInEntry As Integer = 15

    Private ReadOnly EntryWords(NumberOfWordsInEntry - 1) As UShort

    Friend Sub New(ByVal Words() As UShort)
        Array.Copy(Words, EntryWords, NumberOfWordsInEntry)
    End Sub

    ''' <summary>
    ''' When the entry was logged, on the inverter's clock.
    ''' </summary>
    ' Public, as the download's sort reaches it by late binding.
    Public ReadOnly Property DateTimeStamp As Date
        Get
            Return New Date(2000, 1, 1).AddSeconds(fnConvert2UShortsInto1Uint(EntryWords(0), EntryWords(1)))
        End Get
    End Property

    ''' <summary>
    ''' The CSV row, in the order of the word layout, without units (the header carries them).
    ''' </summary>
    ' Public, as fnCreateLoggedDataCSVFile reaches it by late binding.
    Public ReadOnly Property LogDataAsStringArray As String()
        Get
            Return New String() {DateTimeStamp.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), _
                fnConvertSignedDCVoltageValueToString(EntryWords(2), DispDataCommonScaleForDcVolts, False, 1), _
                fnConvertSignedDCCurrentValueToString(EntryWords(3), DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvertUnSignedSOCPercentageValueToString(EntryWords(4), False, 1), _
                fnConvert32bitSignedDCBatteryPowerValueToString(EntryWords(5), EntryWords(6), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 2), _
                fnConvert32bitSignedACPowerValueToString(EntryWords(7), EntryWords(8), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2), _
                fnConvertUnSignedACVoltageValueToString(EntryWords(9), DispDataCommonScaleForAcVolts, False, 1), _
                fnConvertSignedACPowerValueToString(EntryWords(10), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 2, False), _
                fnConvertUnSignedACVoltageValueToString(EntryWords(11), DispDataCommonScaleForAcVolts, False, 1), _
                fnConvertSignedDCShuntPowerValueToString(EntryWords(12), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 2), _
                fnConvertSignedDCShuntPowerValueToString(EntryWords(13), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 2), _
                fnConvertSignedTemperatureValueToString(EntryWords(14), DispDataCommonScaleForTemperature, False, 1)}
        End Get
    End Property

End Class
