Option Explicit On

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Connection status and link"

    ''' <summary>
    ''' The one place that sets ConnectionStatus. Each part of the form then sets its controls for
    ''' the new state (3 Connected, 4 busy, 6 Disconnected), and the status bar shows it. A new
    ''' connection forgets the last inverter's identity, so the connect sequence waits for fresh
    ''' replies; reaching Connected from a connecting state starts the connection timer.
    ''' </summary>
    Friend Sub ChangeConnectionStatus(ByVal NewStatus As enConnectionStatus)
        Select Case NewStatus
            Case enConnectionStatus.Connecting_InitialisingConnection
                ActualSP_PROModelShortString = ""
                ActualSP_PROModelInteger = 999
                ActualSP_PROSerialNumberString = ""
                ActualSP_PROFactoryBatterylessEnabled = TriBool.StateUndefined
                ActualSP_PROIsCommissioned = TriBool.StateUndefined
            Case enConnectionStatus.Connected
                If ConnectionStatus < enConnectionStatus.Connected Then
                    TimeOfConnection = Now
                    DisplayConectionTimer = True
                End If
            Case enConnectionStatus.Disconnected
                DisplayConectionTimer = False
                TXBuffer.Clear()
                RXBuffer = New Byte(0) {}
                CurrentCommsRxState = enCommsRxState.LookingForStart
        End Select
        ConnectionStatus = NewStatus
        ' Connect is offered while disconnected, Disconnect while a link is being made or is up.
        mnuConnect.Enabled = NewStatus = enConnectionStatus.Disconnected
        mnuDisconnect.Enabled = Not mnuConnect.Enabled And NewStatus <> enConnectionStatus.Disconnecting

        mSite.SetState(NewStatus)
        mConfig.SetState(NewStatus)
        mServiceTab.SetState(NewStatus)
        mMultiPhase.SetState(NewStatus)
        mDataDisplay.subSetState(NewStatus)
        mQuickView.subSetState(NewStatus)

        If UpdateConnectionStateInStatusBar Then
            Select Case NewStatus
                Case enConnectionStatus.Connecting_InitialisingConnection
                    statStatus.Text = statusConnecting
                Case enConnectionStatus.Connecting_ObtainingLinkDelays, enConnectionStatus.Connecting_TestingConnection
                    statStatus.Text = statusNegotiating
                Case enConnectionStatus.Connected
                    statStatus.Text = statusConnected
                Case enConnectionStatus.Connected_BusyDownloading
                    statStatus.Text = statusConnectedBusy
                Case enConnectionStatus.Disconnecting
                    statStatus.Text = statusDisconnecting
                Case enConnectionStatus.Disconnected
                    statStatus.Text = statusDisconnected
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Sends a single null byte, which the inverter skips as it starts no frame, when Force is set
    ''' or when nothing has been sent for the keep-alive span (longer on Select.live), so an idle
    ''' link and the devices along it stay awake.
    ''' </summary>
    Friend Sub KeepAliveConnection(ByVal Force As Boolean)
        Select Case ConnectionStatus
            Case enConnectionStatus.Connecting_ObtainingLinkDelays, enConnectionStatus.Connecting_TestingConnection,
                 enConnectionStatus.Connected, enConnectionStatus.Connected_BusyDownloading
                Dim KeepAliveSpan As TimeSpan = If(GetCurrentConnectionType() = enConnectionType.SelectLive, TimeSpanL1KeepAliveSelectLive, TimeSpanL1KeepAlive)
                If Force Or Now - TimeOfLastL1KeepAlive > KeepAliveSpan Then
                    SerialPort_Write(New Byte() {0}, 0, 1)
                    TimeOfLastL1KeepAlive = Now
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Drops the connection, telling the user, when the link under it has gone: the serial port
    ''' closed, the USB device released or the TCP or Select.live socket closed. A link that the
    ''' send routine has just dropped (lost replies) is left alone.
    ''' </summary>
    Private Sub CheckIfWeHaveCommsLink()
        If ConnectionStatus = enConnectionStatus.Disconnecting Or ConnectionStatus = enConnectionStatus.Disconnected Then Exit Sub
        Dim LinkIsUp As Boolean
        If UseSerial Or UseFTDI_USB Then
            LinkIsUp = SerialPort_IsOpen()
        ElseIf SelectLiveSslStream IsNot Nothing Then
            LinkIsUp = SSLClient IsNot Nothing AndAlso SSLClient.Connected
        Else
            LinkIsUp = DemoTCPIP IsNot Nothing AndAlso DemoTCPIP._TCPClient IsNot Nothing AndAlso DemoTCPIP._TCPClient.Connected
        End If
        If Not LinkIsUp Then
            subDisConnect(False, False)
            MessageBox.Show(LostCommsLinkMsg & vbCrLf & "Please try connecting again", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

#End Region

#Region "Regular polling groups"

    ''' <summary>
    ''' The clock and the alarms: the inverter clock for the status bar and Service tab, and the
    ''' message slots, alarm beeper and emergency override state.
    ''' </summary>
    Private Sub subAddRequestsForDataToBeRequestedEvery560ms()
        TXBuffer.AddReadRequestToEnd(&H1D0000, 7, enFrom.Read_ServiceTab_DateTime_ForDisplay)
        TXBuffer.AddReadRequestToEnd(AddRemainingMessageSlotsComms1, 5, enFrom.Read_InverterRxBufferSlotsAndAlarmBeeperStatus)
    End Sub

    ''' <summary>
    ''' What is needed on every tab: the shunt names that the readings are labelled and scaled by.
    ''' </summary>
    Private Sub subAddRequestsForDataToBeRequestedEvery3360ms()
        TXBuffer.AddReadRequestToEnd(AddShunt1Name, 1, enFrom.Read_ShuntNames)
    End Sub

    ''' <summary>
    ''' The Quick View block (&amp;HA0D7 to &amp;HA119): AC readings, LED states, the displayed
    ''' values and the button presses of both ports.
    ''' </summary>
    Private Sub subAddRequestsForLEDStatuses()
        TXBuffer.AddReadRequestToEnd(AddQuickView_ACGeneratorRmsVolts, 66, enFrom.Read_QuickView_mainData)
    End Sub

    ''' <summary>
    ''' The values the Service tab shows: run hours to shunt currents, the service settings, the
    ''' revision and mod status of the boards, the equalise state, the charge efficiency index, the
    ''' restart schedule and the AC-coupled inverter link error counts.
    ''' </summary>
    Private Sub subAddRequestsForDataDisplayedInServiceTab()
        TXBuffer.AddReadRequestToEnd(AddInverterRunHrsTotalAcc_LoWord, 72, enFrom.Read_ServiceTab_Readings1)
        TXBuffer.AddReadRequestToEnd(&HC201, 14, enFrom.Read_ServiceTab_AllSettings)
        TXBuffer.AddReadRequestToEnd(AddUnitRevNumber_ReadOnly, 13, enFrom.Read_DealerTab_RevAndModStatusInfo)
        TXBuffer.AddReadRequestToEnd(AddPresentEqualiseStatus, 0, enFrom.Read_ServiceTab_EqualiseStateForDisplay)
        TXBuffer.AddReadRequestToEnd(AddEfficiencyIndex, 0, enFrom.Read_ServiceTab_EfficiencyIndex)
        TXBuffer.AddReadRequestToEnd(AddEnableScheduledReset, 1, enFrom.Read_ServiceTab_ResetSchedule)
        TXBuffer.AddReadRequestToEnd(AddKACO1PacketErrorCounter, 4, enFrom.Read_ServiceTab_KacoErrorCounts)
    End Sub

#End Region

#Region "Pacing"

    ''' <summary>
    ''' How long the inverter is busy with a request: receiving it and sending the reply at the
    ''' pacing rate, plus the access time of each word in its memory (RAM, E² for the
    ''' configuration at &amp;HC000-&amp;HCFFF, flash for the firmware areas from &amp;H200000).
    ''' </summary>
    Private Function fnCalcInverterProcessingTime(ByVal Request As clsMessage, ByVal PacingBaudRate As Integer) As TimeSpan
        Dim IsWrite As Boolean = Request.GetRequest(0) = enRequestType.Write
        Dim AccessTimePerWordInMs As Decimal
        Select Case Request.GetAddress
            Case Is >= &H200000UI
                AccessTimePerWordInMs = If(IsWrite, WriteAccessTime_Flash, ReadAccessTime_Flash)
            Case &HC000UI To &HCFFFUI
                AccessTimePerWordInMs = If(IsWrite, WriteAccessTime_ESquared, ReadAccessTime_ESquared)
            Case Else
                AccessTimePerWordInMs = If(IsWrite, WriteAccessTime_RAM, ReadAccessTime_RAM)
        End Select
        Dim BitsOnTheLine As Integer = Request.GetRequestLengthInBits(NumberOfBitsPerByte) + Request.GetResponseLengthInBits(NumberOfBitsPerByte)
        Return TimeSpan.FromMilliseconds(BitsOnTheLine / PacingBaudRate * 1000 + (Request.GetDataLengthInBytes \ 2) * AccessTimePerWordInMs)
    End Function

    ''' <summary>
    ''' How long to wait for a reply before sending a request again: the inverter's time for it plus
    ''' the most the link may add, from the registry setting of the connection type (default in
    ''' ms: serial and USB 500, wireless 1500, modem 2000, network 500 and Select.live 2000 on top
    ''' of the measured network delay, Arvio the proxy wait).
    ''' </summary>
    Private Function fnCalcRoundTripTime(ByVal Request As clsMessage, ByVal ConnectionType As enConnectionType, ByVal PacingBaudRate As Integer) As TimeSpan
        Dim LinkWaitInMs As Integer
        Select Case ConnectionType
            Case enConnectionType.Serial
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitDirect, 500)
            Case enConnectionType.USB
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitUSB, 500)
            Case enConnectionType.Wireless
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitWireless, 1500)
            Case enConnectionType.Modem
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitModem, 2000)
            Case enConnectionType.Network
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitNetwork, 500 + SatelliteNetworkDelay)
            Case enConnectionType.SelectLive
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitSelectLive, 2000 + SatelliteNetworkDelay)
            Case enConnectionType.Arvio
                LinkWaitInMs = GetRegistryValueDWord(RegMaxRoundTripWaitProxy, MaxWaitTimeProxy)
        End Select
        Return fnCalcInverterProcessingTime(Request, PacingBaudRate) + TimeSpan.FromMilliseconds(LinkWaitInMs)
    End Function

    ''' <summary>
    ''' The slowest rate the bytes pass through: the inverter port's rate and, by connection type,
    ''' the PC link's rate and the modem's connect rate, or the network's nominal rate. Rates of 0
    ''' (not known) are left out.
    ''' </summary>
    Private Function fnGetSlowestBaudrateInLink(ByVal ConnectionType As enConnectionType, ByVal LinkBaudRate As Integer, ByVal ModemBaudRate As Integer, ByVal SP_PROBaudRate As Integer, ByVal NetworkBaudRate As Integer) As Integer
        Dim Rates As New List(Of Integer) From {SP_PROBaudRate}
        Select Case ConnectionType
            Case enConnectionType.Network, enConnectionType.SelectLive, enConnectionType.Arvio
                Rates.Add(NetworkBaudRate)
            Case Else
                Rates.Add(LinkBaudRate)
                Rates.Add(ModemBaudRate)
        End Select
        Return Rates.Where(Function(Rate) Rate > 0).Min()
    End Function

#End Region

End Class
