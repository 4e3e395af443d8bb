Imports SP_LINK

''' <summary>
''' The main window's settings pages hold what a configuration holds: its combo boxes carry the
''' items the loaders select and its NumericUpDowns the ranges the stored values need, since the
''' loaders drop a value they cannot show without a word.
''' </summary>
Public Class LayoutTests

    <Fact>
    Public Sub TheSettingsPagesShowWhatAConfigurationHolds()
        Dim ConfigFile As String = Path.Combine(NewFolder(), "Test.SPLC")
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf DefaultsShowTheirValues, ConfigFile)
            Program.Run(AddressOf LoadedConfigurationShowsItsValues, ConfigFile)
            Program.Run(AddressOf ASolarInverterRaisesTheHighDcAlert, ConfigFile)
            Program.Run(AddressOf MultiphaseHoldsPort2BelowRevision20, ConfigFile)
        End Using
    End Sub

    ''' <summary>
    ''' The defaults, loaded and saved as the program loads and saves a configuration, give back
    ''' the default table but for the settings the loader itself works out or forces.
    ''' </summary>
    Private Shared Sub DefaultsShowTheirValues(ByVal ConfigFile As String)
        ' Battery size and primary power come from the model, the CT ratio is 50 A while the CT is
        ' off, and the islanding limit comes from the battery.
        Dim Worked() As String = {"BatterySize", "PrimaryMaxPower", "ExternalCTRatio", "IslandingKacoPowerLimit"}
        mConfig.LoadDefaultConfigSettings()
        Assert.True(mConfig.subSaveConfigSettingsToFile(ConfigFile))
        ' Saving made the file the current configuration; the defaults stay the current one.
        mConfig.LoadDefaultConfigSettings()
        Dim Saved() As String = File.ReadAllLines(ConfigFile)
        Dim Defaults(,) As String = DefaultSettingsTemplate.DefaultConfigurationFile
        Dim Lost As New List(Of String)
        For Row As Integer = 4 To Defaults.GetLength(0) - 1
            Dim Cells() As String = Saved(Row).Replace("""", "").Split(","c)
            If Val(Cells(1)) <> Val(Defaults(Row, 1)) AndAlso Not Worked.Contains(Defaults(Row, 0)) Then Lost.Add(Defaults(Row, 0) & " " & Defaults(Row, 1) & " shown as " & Cells(1).Trim)
        Next
        Assert.Empty(Lost)
    End Sub

    ''' <summary>
    ''' A configuration with other values on the Quick Start, AC source, power quality, charger,
    ''' system, schedule and shunt pages, opened as File › Open configuration opens it. The pages
    ''' holding changed settings get their star, which needs each label at the depth the
    ''' highlighting walks up from it.
    ''' </summary>
    Private Shared Sub LoadedConfigurationShowsItsValues(ByVal ConfigFile As String)
        Try
            OpenWithSettings(ConfigFile, "ApplicationType", 2, "BatteryType", 2, "GeneratorSchedule1Day", 9, "GeneratorMinimumRunTime", 45,
                             "DetailedDataLogInterval", 5, "MaxPeakACVoltage", 150, "Shunt1Name", 1, "AcCoupledFrequencyRampLimit", 515,
                             "FloatV", 2300, "LowBatteryToStartGenNoLoad", 1875, "SystemSchedule3ChargerLockout", 1, "SystemSchedule3SoCStopCharging", 855)
            With MainWindow
                Assert.Equal("Solar Hybrid (On Grid)", .cbApplicationType.Text)
                Assert.Equal("Lithium LiFePO4", .cbBatteryType.Text)
                Assert.Equal("Saturday to Sunday", .cbGeneratorSchedule1Day.Text)
                Assert.Equal(45D, .nudGeneratorMinimumRunTime.Value)
                Assert.Equal("5 min", .cbDetailedDataLogInterval.Text)
                Assert.Equal(150D, .nudMaxPeakACVoltage.Value)
                Assert.Equal("Solar", .cbShunt1Name.Text)
                Assert.Equal(51.5D, .nudAcCoupledFrequencyRampLimit.Value)
                Assert.Equal(55.2D, .nudFloatV.Value)
                Assert.Equal(45D, .nudLowBatteryToStartGenNoLoad.Value)
                Assert.Equal("Renewable Only", .cbSystemSchedule3ChargerLockout.Text)
                Assert.Equal(85.5D, .nudSystemSchedule3SoCStopCharging.Value)
                For Each Page As TabPage In {.tabCharger, .tabAC_Source, .tabGenAutoStart, .tabPowerQuality, .tabSystemSchedule, .tabSysSched3}
                    Assert.EndsWith("*", Page.Text)
                Next
            End With
        Finally
            ' Back to the defaults, so the file is not remembered as the current configuration.
            mConfig.LoadDefaultConfigSettings()
        End Try
    End Sub

    ''' <summary>
    ''' A lead-acid configuration with a solar inverter on phase 1 has a lower high DC alert and
    ''' clear raised to 1.3333 and 1.32 times the nominal battery volts: 64.0 V and 63.4 V at 48 V.
    ''' </summary>
    Private Shared Sub ASolarInverterRaisesTheHighDcAlert(ByVal ConfigFile As String)
        Try
            OpenWithSettings(ConfigFile, "BatteryType", 0, "KacoModeCommPort", 8, "HighDcAlert", 2500, "HighDcAlertClear", 2458)
            With MainWindow
                Assert.Equal("Fronius Primo", .cbKacoPort.Text)
                Assert.Equal({64D, 63.4D}, {Math.Round(.nudHighDcAlert.Value, 1), Math.Round(.nudHighDcAlertClear.Value, 1)})
            End With
        Finally
            mConfig.LoadDefaultConfigSettings()
        End Try
    End Sub

    ''' <summary>
    ''' Multiphase takes Port 2 of a unit below hardware revision 20, such as a site converted to
    ''' the old inverter: Port 2's settings stay locked once a configuration with it on is open,
    ''' and free again when it is off.
    ''' </summary>
    Private Shared Sub MultiphaseHoldsPort2BelowRevision20(ByVal ConfigFile As String)
        Try
            With MainWindow
                ShowPagesOf(.btnConvertSiteToOldSpPro)
                .btnConvertSiteToOldSpPro.PerformClick()
                OpenWithSettings(ConfigFile, "MultiplePhase", 1, "KacoModeCommPort", 0)
                Assert.Equal("L1-Primary", .cbMultiplePhase.Text)
                Assert.False(.cbPort2Baudrate.Enabled Or .cbPort2DTRDCD.Enabled)
                .cbMultiplePhase.Text = "Disabled"
                Assert.True(.cbPort2Baudrate.Enabled And .cbPort2DTRDCD.Enabled)
            End With
        Finally
            mConfig.LoadDefaultConfigSettings()
        End Try
    End Sub

    ''' <summary>
    ''' Gives settings of the saved configuration new values (a name, then its value, and so on) and
    ''' opens it as File › Open configuration opens it.
    ''' </summary>
    Private Shared Sub OpenWithSettings(ByVal ConfigFile As String, ParamArray NamesAndValues() As Object)
        Dim Lines As New List(Of String)(File.ReadAllLines(ConfigFile))
        For Index As Integer = 0 To NamesAndValues.Length - 1 Step 2
            SetSetting(Lines, CStr(NamesAndValues(Index)), CInt(NamesAndValues(Index + 1)))
        Next
        File.WriteAllText(ConfigFile, String.Join(vbCrLf, Lines) & vbCrLf)
        Assert.True(mConfig.LoadUserDefinedConfigSettings(ConfigFile, True))
    End Sub

    ''' <summary>Gives a setting of a saved configuration the same value in its four value sets.</summary>
    Private Shared Sub SetSetting(ByVal Lines As List(Of String), ByVal Name As String, ByVal Value As Integer)
        Dim Row As Integer = Lines.FindIndex(Function(L) L.StartsWith("""" & Name & """,", StringComparison.Ordinal))
        Assert.True(Row >= 0, Name)
        Lines(Row) = """" & Name & """" & String.Concat(Enumerable.Repeat(",""" & Value & """", 4))
    End Sub

End Class
