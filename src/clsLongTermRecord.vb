''' <summary>
''' One entry of the inverter's long-term (daily summary) log: the day's totals of the Today tab,
''' logged once a day. Its CSV header is DefaultSettingsTemplate.DailySummaryDataTemplate (one
''' column per LogDataAsStringArray element). The totals are raw words in the units of the Today
''' block read at 41135, so they use the Today tab's converters (subDisplayData_TodaySubTab) and the
''' common scale factors.
'''
''' Word layout of an entry (16-bit words):
'''   0, 1   time stamp, low and high word: seconds since 2000-01-01 00:00:00, inverter's clock
'''   2, 3   DC kWh in, low and high        (Today word 0, 1)
'''   4, 5   DC kWh out, low and high       (Today word 2, 3)
'''   6, 7   battery kWh in, low and high   (Today word 6, 7)
'''   8, 9   battery kWh out, low and high  (Today word 8, 9)
'''   10     shunt 1 kWh                    (Today word 11)
'''   11     shunt 2 kWh                    (Today word 12)
'''   12     float time, minutes            (Today word 13)
'''   13     AC load kWh                    (Today word 15)
'''   14     AC input kWh                   (Today word 16)
'''   15     AC input time, minutes         (Today word 17)
'''   16     inverter run time, minutes     (Today word 18)
'''   17     AC export kWh                  (Today word 19)
''' </summary>
Friend Class clsLongTermRecord

    Friend Const NumberOfWordsInEntry As Integer = 18

    Private ReadOnly EntryWords(NumberOfWordsInEntry - 1) As UShort

    Friend Sub New(ByVal Words() As UShort)
        Array.Copy(Words, EntryWords, NumberOfWordsInEntry)
    End Sub

    ''' <summary>
    ''' When the day's totals were logged, on the inverter's clock.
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
                fnConvert32bitUnSignedDCEnergyValueInKwhToString(EntryWords(2), EntryWords(3), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvert32bitUnSignedDCEnergyValueInKwhToString(EntryWords(4), EntryWords(5), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvert32bitUnSignedDCEnergyValueInKwhToString(EntryWords(6), EntryWords(7), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvert32bitUnSignedDCEnergyValueInKwhToString(EntryWords(8), EntryWords(9), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvertSignedDCShuntEnergyValueInKwhToString(EntryWords(10), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvertSignedDCShuntEnergyValueInKwhToString(EntryWords(11), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, False, 1), _
                fnConvertTimeInMinutesValueToHoursString(EntryWords(12), False, 1), _
                fnConvertUnSignedACEnergyValueInkWhToString(EntryWords(13), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 1), _
                fnConvertUnSignedACEnergyValueInkWhToString(EntryWords(14), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 1), _
                fnConvertTimeInMinutesValueToHoursString(EntryWords(15), False, 1), _
                fnConvertTimeInMinutesValueToHoursString(EntryWords(16), False, 1), _
                fnConvertUnSignedACEnergyValueInkWhToString(EntryWords(17), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, False, 1)}
        End Get
    End Property

End Class
