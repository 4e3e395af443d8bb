''' <summary>
''' One entry of the inverter's operational-event or alert-event log, as read by
''' subUnPackMainData. Both logs share this layout and one EventData CSV, whose header is
''' DefaultSettingsTemplate.EventDataTemplate (one column per LogDataAsStringArray element).
'''
''' Word layout of an entry (16-bit words, from the entry's first word):
'''   0  time stamp, low word  ) seconds since 2000-01-01 00:00:00 on the inverter's clock, the
'''   1  time stamp, high word ) same count ConvertVBDateTimeToSecondsfromYear2000 writes as the
'''                              download's search range
'''   2  event code            the code fnConvertOperationalEventValueToString or
'''                              fnConvertAlertEventValueToString turns into text
''' Words after these, if the inverter's entry size is larger, are not read.
''' </summary>
Friend Class clsEventRecord

    Friend Enum enEventType
        Operational
        Alert
    End Enum

    Private ReadOnly EventType As enEventType
    Private ReadOnly EventCode As UShort
    Private ReadOnly SecondsSince2000 As UInteger

    ''' <summary>
    ''' Decodes the entry that starts at Words(StartIndex).
    ''' </summary>
    Friend Sub New(ByVal Words() As UShort, ByVal TypeOfEvent As enEventType, ByVal StartIndex As Integer)
        EventType = TypeOfEvent
        SecondsSince2000 = fnConvert2UShortsInto1Uint(Words(StartIndex), Words(StartIndex + 1))
        EventCode = Words(StartIndex + 2)
    End Sub

    ''' <summary>
    ''' When the event was logged, on the inverter's clock; the download sorts and filters by it.
    ''' </summary>
    ' Public, as the download's sort reaches it by late binding.
    Public ReadOnly Property DateTimeStamp As Date
        Get
            Return New Date(2000, 1, 1).AddSeconds(SecondsSince2000)
        End Get
    End Property

    ''' <summary>
    ''' The CSV row: date and time, event type, event code, event text.
    ''' </summary>
    ' Public, as fnCreateLoggedDataCSVFile reaches it by late binding.
    Public ReadOnly Property LogDataAsStringArray As String()
        Get
            Dim EventText As String
            If EventType = enEventType.Operational Then
                EventText = fnConvertOperationalEventValueToString(EventCode)
            Else
                EventText = mDataConvert.fnConvertAlertEventValueToString(EventCode)
            End If
            Return New String() {DateTimeStamp.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture), _
                                 EventType.ToString, _
                                 EventCode.ToString, _
                                 Trim(EventText)}
        End Get
    End Property

End Class
