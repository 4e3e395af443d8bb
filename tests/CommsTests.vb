Imports System.Net
Imports System.Reflection
Imports SP_LINK

''' <summary>
''' The inverter link over the Network connection to the device stand-in, and the servers the
''' program reaches through the stand-in: the Select.live hub and the update check.
''' </summary>
Public Class CommsTests

#Region "Network"

    <Fact>
    Public Sub ConnectsShowsTheReadingsAndDisconnects()
        Dim Device = RunAgainstDevice(SampleDevice(), AddressOf ConnectReadAndDisconnect)
        ' The program leaves port 1 (the one it talks to) saying it has gone.
        Assert.Equal(1US, Device.UnitAt(0).ReadWord(AddSPLinkDisconnectingComms1))
    End Sub

    ''' <summary>
    ''' The Now page shows the sample's registers as the program works them out: battery 26200 at
    ''' DC volts scale 64 (of 32768), state of charge 21760 / 256, DC current 1800 at scale 1000.
    ''' </summary>
    Private Shared Sub ConnectReadAndDisconnect(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            Assert.Equal("123456", .tbSerialNumber.Text)
            ' The status bar shows the time connected and the inverter's clock: in front of its
            ' strip and tall enough for their text (Mono draws none in a label shorter than that).
            Assert.True(WaitFor(Function() .lblConectionTimeStatusBar.Text Like "00:00:##" And .lblInverterDateAndTimeStatusBar.Text <> "", 10), .lblConectionTimeStatusBar.Text)
            For Each Indicator As Label In {.lblConectionTimeStatusBar, .lblInverterDateAndTimeStatusBar}
                Assert.True(.Controls.GetChildIndex(Indicator) < .Controls.GetChildIndex(.StatusStrip1), Indicator.Name & " is behind the status strip")
                Assert.True(.StatusStrip1.Bounds.Contains(Indicator.Bounds), Indicator.Name & " is off the status strip")
                Assert.True(Indicator.Height >= Indicator.PreferredHeight, Indicator.Name & " is too short for its text")
            Next
            .MainTabControl.SelectedTab = .tabDisplayData
            .DataViewTabControl.SelectedTab = .tabNow
            Assert.True(WaitFor(Function() .tbBatteryVolts.Text = "51.2 V", 10), .tbBatteryVolts.Text)
            Assert.Equal("85.0 %", .tbBattSocPercent.Text)
            Assert.Equal("54.9 A", .tbDCCurrent.Text)

            Click(.btnCommsSystemPerformanceLaunch)
            Assert.True(Application.OpenForms.OfType(Of fclsCommunicationsSystemPerformance).Single.Visible)
            Assert.Contains(PerformanceLog, Function(Line) Line.EndsWith("Req: Read_DisplayedDataTab_NowTab"))
            Assert.Contains(PerformanceLog, Function(Line) Line.EndsWith("Resp: Read_DisplayedDataTab_NowTab"))

            .mnuDisconnect.PerformClick()
            Assert.Equal(enConnectionStatus.Disconnected, ConnectionStatus)
            ' The readings that only a link fills are hidden with it.
            For Each Reading As Control In {.tbCountryCode, .lblCountryCode, .tbPowerControlModeEnabled, .tbDisableSPLINKLoginPassword}
                ShowPagesOf(Reading)
                Assert.False(Reading.Visible, Reading.Name & " shows")
            Next
            ' The items follow the link, so a second link is ended the same way.
            Assert.True(.mnuConnect.Enabled)
            Connect()
            Assert.False(.mnuConnect.Enabled)
            .mnuDisconnect.PerformClick()
            Assert.Equal(enConnectionStatus.Disconnected, ConnectionStatus)
        End With
    End Sub

    ''' <summary>
    ''' A unit whose configuration passes the program's own checks: its battery limits for 24 cells
    ''' (high DC alert 59.0 V, its clear 58.0 V, initial return 49.0 V, float 54.0 V, float return
    ''' 52.0 V, absolute limit 57.0 V; one word a cell, in mV).
    ''' </summary>
    Private Shared Function ConfiguredDevice() As String
        Return SampleDevice() & "
0xC183 = 2458 2417 2042
0xC192 = 2250 0 2167
0xC1A2 = 2375
"
    End Function

    <Fact>
    Public Sub WritesTheConfigurationAndKeepsTheLinkAliveWhileThePasscodeIsTyped()
        Dim Device = RunAgainstDevice(ConfiguredDevice(), AddressOf GetChangeAndSetConfiguration)
        ' 60.0 V over 24 cells.
        Assert.Equal(2500US, Device.UnitAt(0).ReadWord(AddHighDcAlert))
    End Sub

    ''' <summary>
    ''' The unit's configuration is read, one setting changed and the whole written back, as
    ''' Get and Set Configuration do. The passcode is typed only after the link has stood idle
    ''' longer than the keep-alive span: nothing is sent or received meanwhile but the keep-alive.
    ''' </summary>
    Private Shared Sub GetChangeAndSetConfiguration(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            .GetConfigurationToolStripMenuItem.PerformClick()
            Assert.Equal(59D, .nudHighDcAlert.Value)
            .nudHighDcAlert.Value = 60D

            Dim Asked As Date = Nothing
            Dim LogLinesWhenAsked As Integer
            Dim KeptAlive As Boolean = False
            Dim Typist As New Timer With {.Interval = 100}
            AddHandler Typist.Tick, Sub()
                                        Dim Box As splashShowProgress = Application.OpenForms.OfType(Of splashShowProgress).FirstOrDefault(Function(B) B.tbPassword.Visible)
                                        If Box Is Nothing Then Exit Sub
                                        If Asked = Nothing Then
                                            Asked = Now
                                            LogLinesWhenAsked = PerformanceLog.Count
                                        ElseIf Now > Asked + TimeSpanL1KeepAlive + TimeSpan.FromSeconds(2) Then
                                            Typist.Stop()
                                            KeptAlive = TimeOfLastL1KeepAlive > Asked + TimeSpanL1KeepAlive - TimeSpan.FromSeconds(1) And PerformanceLog.Count = LogLinesWhenAsked
                                            Box.tbPassword.Text = "1234"
                                            Box.btnOk.PerformClick()
                                        End If
                                    End Sub
            Typist.Start()
            .SetConfigurationToolStripMenuItem.PerformClick()
            Typist.Stop()
            Assert.True(KeptAlive, "no keep-alive while the passcode was asked for")
            Assert.False(OneOrMoreConfigSettingWasOutOfRange)
            Assert.Equal(enConnectionStatus.Connected, ConnectionStatus)
        End With
    End Sub

    <Fact>
    Public Sub LogsInWithThePasswordAndIsRefusedWithAnother()
        RunAgainstDevice(SampleDevice() & vbLf & "0xC0C5 = ""open sesame""", AddressOf LogIn)
    End Sub

    Private Shared Sub LogIn(ByVal Port As Integer)
        OpenNetworkSite(Port)
        With MainWindow
            .tbUserAccessPassword.Text = "open says me"
            .subConnectToInverterFromFileMenu()
            Assert.Equal(enConnectionStatus.Disconnected, ConnectionStatus)
            Dim Report As splashShowProgress = Application.OpenForms.OfType(Of splashShowProgress).Single(Function(B) B.Visible)
            Assert.Equal("SP LINK Login Failed. Incorrect Password.", Report.lblSmallText.Text)
            Report.btnCancel.PerformClick()

            .tbUserAccessPassword.Text = "open sesame"
            Connect()
            Assert.Equal("123456", .tbSerialNumber.Text)

            ' A new password longer than the 32 characters the unit keeps: the site keeps it whole
            ' and logs in with it again.
            .tbNewPassword.Text = "open sesame, said the chief of the forty thieves"
            ServiceTests.TypePasscodeWhenAsked("1234")
            WhenShown("SP LINK", Sub(Question) PressButton(Question, "No"))
            ServiceTests.Press(.btnSetLoginPassword)
            Assert.Equal(.tbNewPassword.Text, .tbUserAccessPassword.Text)
            .mnuDisconnect.PerformClick()
            Connect()
        End With
    End Sub

    <Fact>
    Public Sub ALostReplyIsResentThenTheLinkIsDropped()
        RunAgainstDevice(SampleDevice(), AddressOf LoseTheReplies)
    End Sub

    ''' <summary>
    ''' The link is pointed, as the multi-phase code points it, at a unit the stand-in does not
    ''' have, so from then on nothing is answered. A probe that is not Required gives up on its own
    ''' and leaves the link up; the polling, which is, is resent up to the attempt limit and the
    ''' link is then dropped, and the user is told so.
    ''' </summary>
    Private Shared Sub LoseTheReplies(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        TXBuffer.AddWriteRequestToEnd(AddMultiPhaseSplinkGatewayNumber, {5US}, enFrom.Write_MultiPhaseSplinkGatewayNumber)

        Dim Value As UShort
        Assert.False(mMultiPhase.MultiPhaseRemoteInverterGetOneValue(&HA05DUI, Value))
        Assert.Equal(enConnectionStatus.Connected, ConnectionStatus)
        Assert.True(TXBuffer.Required)
        Assert.False(TXBuffer.IsInBuffer(enFrom.Read_MultiPhaseOneResult))
        ' Sent again three times at most while not Required.
        Assert.Contains(PerformanceLog, Function(Line) Line.EndsWith("01  Re-Req: Read_MultiPhaseOneResult"))
        Assert.DoesNotContain(PerformanceLog, Function(Line) Line.EndsWith("04  Re-Req: Read_MultiPhaseOneResult"))

        Dim LossIsTold As Boolean = False
        WhenShown("SP LINK", Sub(Box)
                                 LossIsTold = True
                                 PressButton(Box, "OK")
                             End Sub)
        Assert.True(WaitFor(Function() ConnectionStatus = enConnectionStatus.Disconnected, 90), "still " & ConnectionStatus.ToString)
        Assert.Contains(PerformanceLog, Function(Line) Line.Contains((MaxCommAttempts - 1).ToString & "  Re-Req: "))
        Assert.True(WaitFor(Function() LossIsTold, 5), "the lost connection was not told")
    End Sub

#End Region

#Region "The stand-in's servers"

    <Fact>
    Public Sub TheUpdateCheckReadsTheVersionFileThroughTheProxy()
        ' The proxy WebClient honours, as this machine's setting would give it.
        Dim HttpPort As Integer = FreePort()
        Dim Proxy As String = Environment.GetEnvironmentVariable("http_proxy")
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & HttpPort)
        Dim Device As DeviceStandIn.DeviceStandIn = Nothing
        Try
            Using Program As TheProgram = TheProgram.Start()
                ' The check the program made as it started found no server there and offered nothing.
                Dim Port As Integer
                Device = StartDevice(SampleDevice() & vbLf & "http-port = " & HttpPort & vbLf &
                                     "version-file = 2.0.0.0" & vbLf & "version-file = Recommended update" & vbLf & "version-file = A newer build is available.", Port)
                Program.Run(AddressOf CheckForUpdates)
            End Using
        Finally
            Environment.SetEnvironmentVariable("http_proxy", Proxy)
            If Device IsNot Nothing Then Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Help › Check for updates offers the newer build the version file names, with its rating and
    ''' its notes; the offer is declined.
    ''' </summary>
    Private Shared Sub CheckForUpdates()
        Assert.Empty(Application.OpenForms.OfType(Of splashShowProgress).Where(Function(Box) Box.Visible))
        Dim Offer As String = Nothing
        Dim Reader As New Timer With {.Interval = 100}
        AddHandler Reader.Tick, Sub()
                                    Dim Box As splashShowProgress = Application.OpenForms.OfType(Of splashShowProgress).FirstOrDefault(Function(B) B.Visible And B.lblHeadingText.Text = "There is an updated version of SP LINK available.")
                                    If Box Is Nothing Then Exit Sub
                                    Offer = Box.lblSmallText.Text
                                    Box.btnCancel.PerformClick()
                                End Sub
        Reader.Start()
        MainWindow.mnuHelpCheckUpdates.PerformClick()
        Reader.Stop()
        Assert.NotNull(Offer)
        Assert.Contains("Latest version: 2.0.0.0", Offer)
        Assert.Contains("This update is rated as Recommended update.", Offer)
        Assert.Contains("A newer build is available.", Offer)
    End Sub

    <SkippableFact>
    Public Sub ConnectsThroughTheSelectLiveHub()
        Dim Certificate As String = Path.GetFullPath(Path.Combine(TheProgram.ProgramFolder, "..", "..", "..", "..", "stubs", "DeviceStandIn", "tls", "devicehub.pfx"))
        Dim HubIsHere As Boolean
        Try
            HubIsHere = File.Exists(Certificate) AndAlso Dns.GetHostAddresses(SelectLiveServerAddress).Any(Function(Address) IPAddress.IsLoopback(Address))
        Catch ex As Sockets.SocketException
        End Try
        Skip.IfNot(HubIsHere, "This machine is not set up for the Select.live hub: run stubs/DeviceStandIn/setup-machine.sh as root.")

        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice() & vbLf & "selectlive-port = " & SelectLiveServerPort & vbLf & "selectlive-certificate = " & Certificate & vbLf &
                                 "selectlive-user = tester" & vbLf & "selectlive-password = secret" & vbLf & "selectlive-device = 200001" & vbLf & "selectlive-device = 123456", Port)
        ' Select.live is offered only where this setting allows it, which the program reads at start-up.
        Dim Allowed As Integer = mRegistry.GetRegistryValueDWord(mRegistry.RegAllowSelectLive, 0)
        SetProgramSetting(mRegistry.RegAllowSelectLive, 1)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectOverSelectLive)
            End Using
        Finally
            SetProgramSetting(mRegistry.RegAllowSelectLive, Allowed)
            Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A site that knows its inverter is refused by the hub with a wrong password; with its own it
    ''' logs in, picks its serial out of the account's devices and then reads over the hub as over
    ''' the Network.
    ''' </summary>
    Private Shared Sub ConnectOverSelectLive()
        With MainWindow
            .tbSiteName.Text = "Test"
            .cbConnectionType.Text = "Select.live"
            Assert.Equal("Select.live", .cbConnectionType.Text)
            .tbSelectLiveUsername.Text = "tester"
            .tbSelectLivePassword.Text = "guess"
            .cbInverterModel.Text = "SPMC482"
            .tbSerialNumber.Text = "123456"
            Dim SiteFile As String = Path.Combine(NewFolder(), "Test", "Test.SPLS")
            Directory.CreateDirectory(Path.GetDirectoryName(SiteFile))
            mSite.SaveSiteToFile(SiteFile)
            Assert.True(mSite.LoadUserDefinedSite(SiteFile))

            .subConnectToInverterFromFileMenu()
            Assert.Equal(enConnectionStatus.Disconnected, ConnectionStatus)
            Dim Report As splashShowProgress = Application.OpenForms.OfType(Of splashShowProgress).Single(Function(B) B.Visible)
            Assert.EndsWith("The Username and Password combination is rejected.", Report.lblSmallText.Text)
            Report.btnCancel.PerformClick()

            .tbSelectLivePassword.Text = "secret"
            Connect()
            Assert.NotNull(SelectLiveSslStream)
            .MainTabControl.SelectedTab = .tabDisplayData
            .DataViewTabControl.SelectedTab = .tabNow
            Assert.True(WaitFor(Function() .tbBatteryVolts.Text = "51.2 V", 15), .tbBatteryVolts.Text)
        End With
    End Sub

#End Region

#Region "Helpers"

    ''' <summary>The lines of the comms performance window (kept whether or not it is shown).</summary>
    Private Shared Function PerformanceLog() As List(Of String)
        Return SP_LINK.My.MyProject.Forms.fclsCommunicationsSystemPerformance.lbMessages.Items.Cast(Of String).ToList
    End Function

    ''' <summary>A click on a button, as its Click handler takes it (the button's page need not be shown).</summary>
    Private Shared Sub Click(ByVal Button As Button)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Button, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Sets a registry value through the program's code before the program starts, and waits the
    ''' few seconds Mono takes to write its registry out, so the program's own domain reads it.
    ''' </summary>
    Private Shared Sub SetProgramSetting(ByVal Name As String, ByVal Value As Integer)
        mRegistry.SetRegistryDWORD(Name, Value)
        Threading.Thread.Sleep(4000)
    End Sub

#End Region

End Class
