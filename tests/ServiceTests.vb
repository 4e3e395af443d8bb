Imports System.Reflection
Imports SP_LINK

''' <summary>
''' The service tab, multi-phase, E-Maxx and R&amp;D jobs against the device stand-in.
''' </summary>
Public Class ServiceTests

    <Fact>
    Public Sub ServiceSettingsWriteToTheDevice()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice(), Port)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectOnServiceTab, Port)
                Program.Run(AddressOf SetPasscodeAndClock)
                Dim Unit = Device.UnitAt(0)
                Assert.Equal(4321US, Unit.ReadWord(&HC200UI))
                Assert.Equal(35US, Unit.ReadWord(AddActiveAntiIslandingSensitivityPercent))
                Assert.InRange((Unit.ClockOffset - (New Date(2031, 2, 3, 4, 5, 6) - Now)).TotalSeconds, -30, 30)
                Program.Run(AddressOf SetTheOthers)
                Assert.Equal(1US, Unit.ReadWord(&HA23BUI))
                Assert.Equal(1US, Unit.ReadWord(&HA23CUI))
                Assert.Equal(CUShort(42 * 256), Unit.ReadWord(41528UI))
                Assert.Equal(1US, Unit.ReadWord(41529UI))
                Assert.Equal(1US, Unit.ReadWord(&HC205UI))
                Assert.Equal(1US, Unit.ReadWord(&HA253UI))
                Assert.Equal(CUShort(13 * 60 + 45), Unit.ReadWord(AddScheduledResetTime))
                Assert.Equal(&HB055US, Unit.ReadWord(AddEnableScheduledReset))
                Assert.Equal(950US, Unit.ReadWord(AddEfficiencyIndex))
                Program.Run(AddressOf CancelTheRestartSchedule)
                Assert.Equal(0US, Unit.ReadWord(AddEnableScheduledReset))
                Program.Run(AddressOf ResetTheACSolarCounter)
                Assert.Equal(1US, Unit.ReadWord(AddTotalKacokWhResetFlag))
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    Private Shared Sub ConnectOnServiceTab(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            Assert.Null(.tabRAndDOnlyMode.Parent)
            Assert.False(.DataViewTabControl.TabPages.ContainsKey("tabRAndDOnlyData"))
            FactoryExtrasAre(False)
            .MainTabControl.SelectTab(.tabServiceSettings)
        End With
    End Sub

    ''' <summary>
    ''' The passcode the stand-in holds (0xC200) is typed when first asked, for the anti-islanding
    ''' sensitivity (an installer-only setting, open while the unit has run under 4 hours), then a
    ''' new one is set.
    ''' </summary>
    Private Shared Sub SetPasscodeAndClock()
        With MainWindow
            .nudActiveAntiIslandingSensitivityPercent.Value = 35
            Assert.True(WaitFor(Function() .btnActiveAntiIslandingSensitivityPercent.CanSelect, 20), "the installer-only settings stay locked")
            ' A number larger than any passcode is refused as a wrong one, and asked for again.
            TypePasscodeWhenAsked("70000")
            .btnActiveAntiIslandingSensitivityPercent.PerformClick()
            Application.OpenForms.OfType(Of splashShowProgress)().Single(Function(Box) Box.lblHeadingText.Text = "Incorrect passcode").btnCancel.PerformClick()
            Assert.Equal(enConnectionStatus.Connected, ConnectionStatus)
            TypePasscodeWhenAsked("1234")
            .btnActiveAntiIslandingSensitivityPercent.PerformClick()
            .tbNewPasscode.Text = "4321"
            .tbNewPasscodeReTyped.Text = "4321"
            Press(.btnSetPasscode)
            .rbManualTime.Checked = True
            .dtpInverterDate.Value = New Date(2031, 2, 3)
            .dtpInverterTime.Value = New Date(2031, 2, 3, 4, 5, 6)
            Press(.btnSetInverterTime)
        End With
    End Sub

    Private Shared Sub SetTheOthers()
        With MainWindow
            Press(.btnZeroShunt1_InServiceTab)
            Press(.btnZeroShunt2_InServiceTab)
            .nudInitialSoC.Value = 42
            Press(.btnSetInitialSoC)
            .cbACInputDisconnection.Text = "Enabled"
            Press(.btnSetACInputSafetyMonitorState)
            Press(.btnChangeEqualiseState_InServiceTab)
            .dtpResetSchedule.Value = New Date(2030, 1, 1, 13, 45, 0)
            Press(.btnResetSchedule)
            .nudChargeEfficiencySS.Value = 0.95D
            Assert.True(.btnSetChargeEfficiencyIndex.CanSelect)
            .btnSetChargeEfficiencyIndex.PerformClick()
        End With
    End Sub

    ''' <summary>The AC History page's reset of the AC solar energy counter, in the AC solar group.</summary>
    Private Shared Sub ResetTheACSolarCounter()
        With MainWindow
            .MainTabControl.SelectTab(.tabDisplayData)
            .DataViewTabControl.SelectTab(.tabACHistory)
            Assert.True(.btnResetACSolarKacoEnergy.Visible)
            Press(.btnResetACSolarKacoEnergy)
            Assert.True(WaitFor(Function() Not TXBuffer.IsInBuffer(enFrom.Write_DisplayDataTab_ResetingAQuantity), 20))
        End With
    End Sub

    ''' <summary>
    ''' Whether the extra readings and options of the factory features show, each on its page
    ''' brought forward: they are there in R&amp;D mode only.
    ''' </summary>
    Private Shared Sub FactoryExtrasAre(ByVal Shown As Boolean)
        With MainWindow
            For Each Extra As Control In {.chkDoNotLogin, .gbSiteMultiFactory, .lblAcSourcePower, .tbAcSourcePower,
                                          .lblAcSourceReactivePower, .tbAcSourceReactivePower, .lblCapacitorLifeConsumedFilter,
                                          .tbCapacitorLifeConsumedFilter, .lblLoadVoltsHighFrequencyRipple, .tbLoadVoltsHighFrequencyRipple,
                                          .lblACInverterRmsVolts_Tech, .tbACInverterRmsVolts_Tech, .lblCpuLoad, .tbCpuLoad}
                ShowPagesOf(Extra)
                Assert.True(Extra.Parent.Visible, Extra.Parent.Name & " is hidden")
                Assert.True(Extra.Visible = Shown, Extra.Name & If(Shown, " is hidden", " shows"))
            Next
        End With
    End Sub

    ''' <summary>The Service tab shows the restart set, and the same button then cancels it.</summary>
    Private Shared Sub CancelTheRestartSchedule()
        With MainWindow
            Assert.True(WaitFor(Function() .tbPresentResetSchedule.Text = "13:45", 20), .tbPresentResetSchedule.Text)
            Press(.btnResetSchedule)
            Assert.True(WaitFor(Function() .tbPresentResetSchedule.Text = "None", 20), .tbPresentResetSchedule.Text)
        End With
    End Sub

    ''' <summary>
    ''' The connected unit with a comms card, and three more behind it (gateway IDs 1 to 3): two not
    ''' yet assigned, one already a follower of L1 but not commissioned. Every unit holds the service
    ''' passcode 1234.
    ''' </summary>
    Private Shared Function MultiPhaseDevice() As String
        Return SampleDevice() & "
0xA016 = 1
0xA01B = 300
0xDF50 = 0xE240 0x0001 0x0D41 0x0003 0x0D42 0x0003 0x0D43 0x0003
[unit 1]
0xA05D = 0 0x0D41 0x0003 20
0xC200 = 1234
[unit 2]
0xA05D = 0 0x0D42 0x0003 20
0xC200 = 1234
[unit 3]
0xA05D = 0 0x0D43 0x0003 20
0xC0EE = 5
0xC200 = 1234
"
    End Function

    <Fact>
    Public Sub MultiPhaseUnitsAreScannedAssignedAndViewed()
        Dim Port As Integer
        Dim Device = StartDevice(MultiPhaseDevice(), Port)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectAndScan, Port)
                Program.Run(AddressOf AssignL2AndL3)
                For Each Unit In {Tuple.Create(0, 1US), Tuple.Create(1, 2US), Tuple.Create(2, 3US), Tuple.Create(3, 5US)}
                    Assert.Equal({3US, Unit.Item2}, {Device.UnitAt(Unit.Item1).ReadWord(49389UI), Device.UnitAt(Unit.Item1).ReadWord(49390UI)})
                Next
                Assert.Equal(1US, Device.UnitAt(3).ReadWord(AddCommissionedFlag))
                Program.Run(AddressOf ViewL2)
                Assert.Equal(1US, Device.UnitAt(0).ReadWord(&HDFDEUI))
                Program.Run(AddressOf EnableACISMOnEveryUnit)
                For Unit As Integer = 0 To 3
                    Assert.Equal(1US, Device.UnitAt(Unit).ReadWord(&HC205UI))
                Next
                Assert.Equal(1US, Device.UnitAt(0).ReadWord(&HDFDEUI))
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    ''' <summary>The scan that follows the connection lists every serial of the comms card.</summary>
    Private Shared Sub ConnectAndScan(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            Assert.True(WaitFor(Function() .ListBoxMultiPhaseDetected.Items.Count = 2, 60), "scan: " & .ListBoxMultiPhaseDetected.Items.Count)
            Assert.Equal({"123456"}, .ListBoxMasterL1.Items.Cast(Of String))
            Assert.Equal({"200001", "200002"}, .ListBoxMultiPhaseDetected.Items.Cast(Of String))
            Assert.Equal({"200003"}, .ListBoxSlaveL1.Items.Cast(Of String))
            Assert.Same(.TabMulti, .SiteTabControl.SelectedTab)
        End With
    End Sub

    ''' <summary>
    ''' The two unassigned units are dropped on L2 and L3 and the layout saved, which assigns every
    ''' unit its phase and commissions the follower; the configuration is left as it is.
    ''' </summary>
    Private Shared Sub AssignL2AndL3()
        With MainWindow
            Drop("200001", .ListBoxMultiPhaseDetected, .ListBoxMasterL2)
            Drop("200002", .ListBoxMultiPhaseDetected, .ListBoxMasterL3)
            TypePasscodeWhenAsked("1234")
            AnswerWhenAsked("Update Configuration?", "No")
            Assert.True(.btnMultiPhaseSave.Enabled, .lblMultiPhaseError.Text)
            .btnMultiPhaseSave.PerformClick()
            Assert.Equal("Three Phase", .tbSiteMultiPhase.Text)
            Assert.Equal(3, ActualSP_PROMultiPhaseStructure)
        End With
    End Sub

    ''' <summary>L2's button on the Service tab points the link at L2's unit.</summary>
    Private Shared Sub ViewL2()
        With MainWindow
            .MainTabControl.SelectTab(.tabServiceSettings)
            Assert.True(.pnlPhaseDisplay.Visible And .btnSelectL2.Enabled)
            .btnSelectL2.PerformClick()
            Assert.Equal(1, CurrentMultiPhaseSplinkGatewayID)
            Assert.True(WaitFor(Function() .lblPhaseLabel.Text = optMultiPhaseMasterL2, 10), .lblPhaseLabel.Text)
        End With
    End Sub

    ''' <summary>
    ''' The AC Input Safety Monitor is set on every unit, then read back from each into its phase's
    ''' slot of the scan display (L1 to L3, then L1's first follower); the link stays on L2.
    ''' </summary>
    Private Shared Sub EnableACISMOnEveryUnit()
        With MainWindow
            .cbACInputDisconnection.Text = "Enabled"
            Press(.btnSetACInputSafetyMonitorState)
            Assert.True(MultiPhase_ACISMScanHasResults)
            Assert.Equal({"Enabled", "Enabled", "Enabled", Nothing, "Enabled"}, MultiPhaseListOfACISMonitorStates.Take(5))
            Assert.Equal(1, CurrentMultiPhaseSplinkGatewayID)
        End With
    End Sub

    ''' <summary>
    ''' A serial dragged from one list onto another, as the lists' handlers take it (Mono under
    ''' Xvfb runs no drag without a pointer): the source noted as its MouseDown notes it, then the
    ''' drop, which happens only if the target takes it.
    ''' </summary>
    Private Shared Sub Drop(ByVal Serial As String, ByVal Source As ListBox, ByVal Target As ListBox)
        Assert.True(Target.AllowDrop, Target.Name & " takes no drops")
        GetType(fclsMain).GetField("ListSender", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(MainWindow, Source)
        Dim Drag As New DragEventArgs(New DataObject(DataFormats.StringFormat, Serial), 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
        GetType(Control).GetMethod("OnDragEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Drag})
        Assert.True(Drag.Effect = DragDropEffects.Move, Target.Name & " refuses the drop")
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Drag})
    End Sub

    ''' <summary>Presses the answer once the program's progress window asks the question.</summary>
    Private Shared Sub AnswerWhenAsked(ByVal Question As String, ByVal Answer As String)
        Dim Reader As New Timer With {.Interval = 100}
        AddHandler Reader.Tick, Sub()
                                    For Each Box As splashShowProgress In Application.OpenForms.OfType(Of splashShowProgress)().ToList
                                        If Box.lblHeadingText.Text = Question Then
                                            If Box.btnOk.Text = Answer Then Box.btnOk.PerformClick() Else Box.btnCancel.PerformClick()
                                            Reader.Stop()
                                        End If
                                    Next
                                End Sub
        Reader.Start()
    End Sub

    <Fact>
    Public Sub RAndDModeShowsItsPagesAndTheMemoryView()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice(), Port)
        ' What a Shift+Ctrl+Alt click on the About box's icon does: the next start is in R&D mode.
        mFactory.EnableOneTimeRandDMode()
        Try
            Using Program As TheProgram = TheProgram.StartUnattended()
                Dim Until As Date = Now.AddSeconds(90)
                Do
                    Threading.Thread.Sleep(500)
                    Try
                        Program.Run(AddressOf AcknowledgeRAndDReports, 10)
                        Exit Do
                    Catch ex As Exception When Now < Until
                    End Try
                Loop
                Program.Run(AddressOf ConnectOnRAndDPage, Port)
                Program.Run(AddressOf PowerControlModeIsNotCompiledIn)
                Program.Run(AddressOf ReadAndWriteMemory)
                Assert.Equal(&HF00DUS, Device.UnitAt(0).ReadWord(&HA003UI))
                Assert.Equal(&H1234US, Device.UnitAt(0).ReadWord(&HA100UI))
                Program.Run(AddressOf SetPasscodeWithTheFactoryPasscode)
                Assert.Equal(4321US, Device.UnitAt(0).ReadWord(&HC200UI))
                Program.Run(AddressOf NothingWasReported)
            End Using
        Finally
            mFactory.DisbleOneTimeRandDMode()
            Device.Stop()
        End Try
    End Sub

    Private Shared ReadOnly RAndDReports As New List(Of String)
    Private Shared Acknowledger As Timer

    ''' <summary>
    ''' Presses OK, as its user does, on the message boxes in which R&amp;D mode reports what it
    ''' finds wrong, and notes what they say: first where the program first takes messages (in
    ''' such a box while the start-up waits, or once the start-up is over), then from a timer.
    ''' </summary>
    Private Shared Sub AcknowledgeRAndDReports()
        If Acknowledger Is Nothing Then
            Acknowledger = New Timer With {.Interval = 200}
            AddHandler Acknowledger.Tick, Sub() AcknowledgeOnce()
            Acknowledger.Start()
        End If
        AcknowledgeOnce()
        Assert.True(MainWindow.ProgramHasStarted, "starting")
    End Sub

    Private Shared Sub AcknowledgeOnce()
        For Each Report As Form In Application.OpenForms.Cast(Of Form)().Where(Function(F) F.Modal).ToList
            RAndDReports.Add(If(CStr(Report.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(Report)), Report.Text))
            Report.DialogResult = DialogResult.OK
        Next
    End Sub

    Private Shared Sub NothingWasReported()
        Assert.Empty(RAndDReports)
    End Sub

    ''' <summary>R&amp;D mode keeps its pages and switches the factory features on.</summary>
    Private Shared Sub ConnectOnRAndDPage(ByVal Port As Integer)
        With MainWindow
            Assert.Same(.MainTabControl, .tabRAndDOnlyMode.Parent)
            Assert.True(.DataViewTabControl.TabPages.ContainsKey("tabRAndDOnlyData"))
            Assert.Contains("SelectSun", .cbKacoPort_L2.Items.Cast(Of String))
            OpenNetworkSite(Port)
            Connect()
            FactoryExtrasAre(True)
            .MainTabControl.SelectTab(.tabRAndDOnlyMode)
        End With
    End Sub

    ''' <summary>
    ''' The R&amp;D page's power control mode buttons answer, as this build has it, that the
    ''' function is not compiled in.
    ''' </summary>
    Private Shared Sub PowerControlModeIsNotCompiledIn()
        With MainWindow
            For Each Button As Button In {.btnEnablePowerControlMode, .btnDisablePowerControlMode}
                Assert.True(Button.Visible And Button.Enabled, Button.Name)
                Button.PerformClick()
                Assert.Equal({"This function is not compiled in!"}, RAndDReports)
                RAndDReports.Clear()
            Next
        End With
    End Sub

    ''' <summary>
    ''' The memory view shows a block of 16 words from the start address (rounded down to a row),
    ''' a word at a time as it starts, in decimal, decimal signed and hex; and writes a word where
    ''' it is told.
    ''' </summary>
    Private Shared Sub ReadAndWriteMemory()
        With MainWindow
            Assert.True(.rbDebugWord.Checked)
            .rbDiaplayDebugInDecimal.Checked = True
            .nudNumberOfBlocks.Value = 1
            .nudAddressPerBlock.Value = 16
            .tbStartAddress.Text = "0xA05E"
            .cbUseDebugMemory.Checked = True
            ShowsRow("12288", "0", "0", "26100", "26200", "0", "57920", "1")
            Assert.Contains("A050" & vbTab, .rtbDebugDataWindow.Text)
            .rbDisplayDebugInDecimalSigned.Checked = True
            Assert.False(.rbDiaplayDebugInDecimal.Checked Or .rbDiaplayDebugInHex.Checked)
            ShowsRow("12288", "0", "0", "26100", "26200", "0", "-7616", "1")
            .rbDiaplayDebugInHex.Checked = True
            Assert.False(.rbDisplayDebugInDecimalSigned.Checked)
            ShowsRow("3000", "0", "0", "65F4", "6658", "0", "E240", "1")
            .tbWriteAddress.Text = "0xA100"
            .tbWriteData.Text = "0x1234"
            .btnDebugWrite.PerformClick()
            Assert.True(WaitFor(Function() Not TXBuffer.IsInBuffer(enFrom.Write_EnableRandDReadDebug), 20))
        End With
    End Sub

    ''' <summary>Waits for the memory view to show the words given, each followed by a tab.</summary>
    Private Shared Sub ShowsRow(ByVal ParamArray Words() As String)
        Dim Row As String = String.Concat(Words.Select(Function(Word) Word & vbTab))
        Assert.True(WaitFor(Function() MainWindow.rtbDebugDataWindow.Text.Contains(Row), 20), MainWindow.rtbDebugDataWindow.Text)
    End Sub

    ''' <summary>
    ''' With the factory passcode ticked (kept in the registry by the program until it is unticked),
    ''' a setting that needs the passcode goes through without asking for it.
    ''' </summary>
    Private Shared Sub SetPasscodeWithTheFactoryPasscode()
        With MainWindow
            .nudFactoryPasscode.Value = 1234
            .chkFactoryPasscode.Checked = True
            Try
                Assert.Equal(1234, GetRegistryValueDWord("AlwaysUsePasscode", 0))
                .MainTabControl.SelectTab(.tabServiceSettings)
                .tbNewPasscode.Text = "4321"
                .tbNewPasscodeReTyped.Text = "4321"
                Press(.btnSetPasscode)
            Finally
                .chkFactoryPasscode.Checked = False
            End Try
            Assert.Equal(0, GetRegistryValueDWord("AlwaysUsePasscode", 0))
        End With
    End Sub

    <Fact>
    Public Sub ArvioEMaxxConnectsThroughItsProxy()
        Dim Port As Integer
        Dim ProxyPort As Integer = FreePort()
        Dim Device = StartDevice(SampleDevice() & vbLf & "arvio-port = " & ProxyPort, Port)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Try
                    Program.Run(AddressOf ConnectThroughEMaxx, ProxyPort)
                Finally
                    Program.Run(AddressOf ForgetEMaxxService)
                End Try
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' An E-Maxx site connects to the service this computer's registry names, whatever network
    ''' settings the site holds, and waits for replies as long as the proxy is allowed.
    ''' </summary>
    Private Shared Sub ConnectThroughEMaxx(ByVal ProxyPort As Integer)
        SetRegistryValue(RegArvioProxyAddress, "127.0.0.1")
        SetRegistryDWORD(RegArvioProxyPort, ProxyPort)
        SetRegistryDWORD(RegMaxRoundTripWaitProxy, 1500)
        With MainWindow
            .tbSiteName.Text = "E-Maxx"
            .cbConnectionType.Text = optArvio
            .tbIPAddress.Text = "127.0.0.1"
            .tbIPPort.Text = FreePort().ToString
            Dim SiteFile As String = Path.Combine(NewFolder(), "E-Maxx.SPLS")
            SaveSiteToFile(SiteFile)
            Assert.True(LoadUserDefinedSite(SiteFile))
            Connect()
            Assert.Equal(enConnectionType.Arvio, GetCurrentConnectionType())
            Assert.Equal(ProxyPort.ToString, .tbIPPort.Text)
            Assert.Equal(1500, .MaxWaitTimeProxy)
            Assert.Equal("123456", .tbSerialNumber.Text)
        End With
    End Sub

    Private Shared Sub ForgetEMaxxService()
        For Each Name As String In {RegArvioProxyAddress, RegArvioProxyPort, RegMaxRoundTripWaitProxy}
            DeleteRegistryValue(Name, "")
        Next
    End Sub

    ''' <summary>A left mouse button press on a button the user can reach, as its MouseDown handler takes it.</summary>
    Friend Shared Sub Press(ByVal Button As Control)
        Assert.True(Button.Enabled, Button.Name & " is disabled")
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Button, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    ''' <summary>Types the passcode into the program's passcode box once it asks, and presses Ok.</summary>
    Friend Shared Sub TypePasscodeWhenAsked(ByVal Passcode As String)
        Dim Typist As New Timer With {.Interval = 100}
        AddHandler Typist.Tick, Sub()
                                    For Each Box As splashShowProgress In Application.OpenForms.OfType(Of splashShowProgress)().ToList
                                        If Box.tbPassword.Visible Then
                                            Box.tbPassword.Text = Passcode
                                            Box.btnOk.PerformClick()
                                            Typist.Stop()
                                        End If
                                    Next
                                End Sub
        Typist.Start()
    End Sub

End Class
