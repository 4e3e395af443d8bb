Imports SP_LINK

''' <summary>
''' The data views fed from the device stand-in's registers, with the sample's scale factors (AC
''' volts 320, AC current 400, DC volts 64, DC current 1000).
''' </summary>
Public Class DisplayTests

    ''' <summary>
    ''' A comms card (software 1.50, so no multi-phase) with a BMS of one module, and the Quick View
    ''' block: battery in 15 kWh and out 5 kWh today, power 1024 counts, volts 26200.
    ''' </summary>
    Private Const SinglePhaseReadings As String =
        "0xA015 = 0 1" & vbLf & "0xA01B = 150" & vbLf &
        "0xA084 = 0xFC18 0xFFFF" & vbLf &
        "0xA275 = 1 0x0210 0x0001 0xE240 0x0105 28000 3000 0 3500 0 26000 0xFC18 0xFFFF 3000 0x0003 0 23040 24320 1 0" & vbLf &
        "0xD000 = 0x0001 0xE241 0x0102 0x0304 2 0x8105 0 0 0x0003 0 0 0 23040 25600 26000 0xFF38 1700" & vbLf &
        "0xA0D7 = 24000 7680 0 2560 0 0 0 1024 0 0xFC18 0xFFFF 0 0 0 0 21760 2048 0 0xFE00 0 26200 2560 256"

    <Fact>
    Public Sub DataViewAndQuickViewShowTheDeviceReadings()
        RunAgainstDevice(SampleDevice() & vbLf & SinglePhaseReadings, AddressOf ShowReadings)
    End Sub

    Private Shared Sub ShowReadings(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            .MainTabControl.SelectedTab = .tabDisplayData
            .DataViewTabControl.SelectedTab = .tabNow
            ' The 32-bit battery current -1000 counts.
            Assert.True(WaitFor(Function() .tbDCBatteryCurrent.Text = "-30.5 A", 20), .tbDCBatteryCurrent.Text)
            Assert.Equal("51.2 V", .tbBatteryVolts.Text)
            Assert.Equal("85.0 %", .tbBattSocPercent.Text)
            Assert.Equal("48.00 kW", .tbACInverterPower.Text)
            Assert.Equal("229 V", .tbACInverterRmsVolts.Text)

            .DataViewTabControl.SelectedTab = .tabBMS
            Assert.True(WaitFor(Function() .tbBmsModuleVoltageCellMin.Text = "3.32 V", 20), .tbBmsModuleVoltageCellMin.Text)
            Assert.Equal("123457", .tbBmsModuleSerial.Text)
            Assert.Equal("50.8 V", .tbTechBmsBatteryVoltage.Text)

            .MainTabControl.SelectedTab = .tabQuickView
            Assert.True(WaitFor(Function() .tb2_inQuickView.Text = "2.00 kW", 20), .tb2_inQuickView.Text)
            Assert.Equal("10.0 kWh", .tb1_inQuickView.Text)
            Assert.True(.tb8_inQuickView.Visible)
            Assert.Equal("51.2 V", .tb8_inQuickView.Text)
        End With
    End Sub

    ''' <summary>
    ''' Two units on a comms card (software 3.00): this one at L1, the other at L2, with the AC
    ''' input safety monitor enabled and closed here, disabled and open there.
    ''' </summary>
    Private Const MultiPhaseReadings As String =
        "0xA015 = 0 1" & vbLf & "0xA01B = 300" & vbLf &
        "0xC0ED = 1" & vbLf & "0xC0EE = 1" & vbLf & "0xDF50 = 0xE240 0x0001 0xE241 0x0001" & vbLf &
        "0xC205 = 1" & vbLf & "0xA231 = 1" & vbLf &
        "0xA2F9 = 1000" & vbLf & "0xA2FD = 2048" & vbLf & "0xA301 = 400" & vbLf & "0xA30D = 1024" & vbLf &
        "[unit 1]" & vbLf & "0xA05D = 0 0xE241 0x0001 20" & vbLf & "0xC0EE = 2" & vbLf & "0xC205 = 0" & vbLf & "0xA231 = 0"

    <Fact>
    Public Sub MultiPhaseTabAndSafetyMonitorShowEachUnit()
        RunAgainstDevice(SampleDevice() & vbLf & MultiPhaseReadings, AddressOf ShowPhases)
    End Sub

    Private Shared Sub ShowPhases(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            .MainTabControl.SelectedTab = .tabDisplayData
            .DataViewTabControl.SelectedTab = .tabMultiPhase
            ' Inverter power 2048 counts at L1 and 1024 at L2; battery current 1000 in all, 400 at L2.
            Assert.True(WaitFor(Function() .tbMultiACInverterPowerTotal.Text = "12.00 kW", 30), .tbMultiACInverterPowerTotal.Text)
            Assert.Equal("8.00 kW", .tbMultiACInverterPowerL1.Text)
            Assert.Equal("18.3 A", .tbMultiBatteryCurrentL1.Text)

            ' The scan the Service tab's safety monitor buttons run.
            .MainTabControl.SelectedTab = .tabServiceSettings
            .Update_ACInputSafetyMonitorScanResults()
            Assert.True(mMultiPhase.MultiPhase_ACISMScanHasResults)
            Assert.Equal({"Enabled", "Disabled"}, mMultiPhase.MultiPhaseListOfACISMonitorStates.Take(2))
            Assert.Equal({"Closed", "Open"}, mMultiPhase.MultiPhaseListOfACISMonitorSwitchStates.Take(2))
            Assert.Same(.gbACInputSafetyMonitor, .acismMultiPhaseACISM.Parent)
            Assert.True(.acismMultiPhaseACISM.Visible)
        End With
    End Sub

End Class
