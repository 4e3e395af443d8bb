Imports System.Drawing
Imports SP_LINK

Public Class SiteTests

    <Fact>
    Public Sub ANewSiteIsSavedOpenedRecalledAndCopied()
        Using New SiteRegistryKept
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf NewSiteRoundTrip, NewFolder())
            End Using
        End Using
    End Sub

    Private Shared Sub NewSiteRoundTrip(ByVal Folder As String)
        Dim Picture As String = Path.Combine(NewFolder(), "Farmhouse.jpg")
        Using Image As New Bitmap(8, 8)
            Image.Save(Picture, Imaging.ImageFormat.Jpeg)
        End Using

        NewSite()
        Assert.Equal("", MainWindow.tbSiteName.Text)

        With MainWindow
            .tbSiteName.Text = "Farm"
            .tbSiteContact.Text = "Jo Smith"
            .tbAddress.Text = "1 Long Road"
            .tbSerialNumber.Text = "654321"
            .dtpInstallationDate.Value = New Date(2024, 3, 5)
            .cbConnectionType.Text = "Network"
            .tbIPAddress.Text = "127.0.0.1"
            .tbIPPort.Text = "5000"
            .tbSelectLiveUsername.Text = "jo"
            .tbSelectLivePassword.Text = "s3cret pass"
            .tbBatteryInfo.Text = "48 V bank"
            .nudBatterySize.Value = 900
        End With
        ' A click on the site's picture chooses its image.
        WhenShown("Please Select An Image To Display As Your Site Image", Sub(Dialog) ChooseFile(Dialog, Picture))
        mSite.SelectSiteImage(MainWindow.picbSiteImagePreview, "Site")

        ' File › Save of a site never saved asks where.
        WhenShown("Save Site As", Sub(Dialog)
                                      DirectCast(Dialog, diaSaveSiteAs).tbFolderLocation.Text = Folder
                                      DirectCast(Dialog, diaSaveSiteAs).btnOk.PerformClick()
                                  End Sub)
        MainWindow.mnuSiteSave.PerformClick()
        Dim SiteFolder As String = Path.Combine(Folder, "Farm")
        Dim SiteFile As String = Path.Combine(SiteFolder, "Farm.SPLS")
        Assert.True(File.Exists(SiteFile))
        Assert.True(File.Exists(Path.Combine(SiteFolder, "images", "Farmhouse.jpg")))
        Assert.True(File.Exists(Path.Combine(SiteFolder, "images", "SiteImage.lnk")))
        Assert.True(File.Exists(Path.Combine(SiteFolder, "Farm Config1.SPLC")))

        ' A new site clears the form; File › Open brings the site back.
        NewSite()
        Assert.Equal("", MainWindow.tbSelectLivePassword.Text)
        WhenShown("Please Select A Site File To Load", Sub(Dialog) ChooseFile(Dialog, SiteFile))
        MainWindow.mnuSiteOpen.PerformClick()
        AssertFarmIsShown(SiteFolder)

        ' The recent-sites list in the Site menu opens it too.
        NewSite()
        MainWindow.mruManager._refreshRecentFilesMenu() ' as opening the Site menu does
        MainWindow.mnuSite.DropDownItems.OfType(Of ToolStripItem).First(Function(Item) Item.Text.StartsWith("&0: ") And Item.Text.EndsWith(": Farm")).PerformClick()
        AssertFarmIsShown(SiteFolder)

        ' File › Save Site As copies the site's folder under its new name, its other pictures too.
        File.Copy(Picture, Path.Combine(SiteFolder, "images", "Barn.jpg"))
        WhenShown("Save Site As", Sub(Dialog)
                                      DirectCast(Dialog, diaSaveSiteAs).tbSiteName.Text = "Farm Copy"
                                      DirectCast(Dialog, diaSaveSiteAs).btnOk.PerformClick()
                                  End Sub)
        MainWindow.mnuSiteSaveAs.PerformClick()
        Dim CopyFolder As String = Path.Combine(Folder, "Farm Copy")
        Assert.True(File.Exists(Path.Combine(CopyFolder, "Farm Copy.SPLS")))
        Assert.True(File.Exists(Path.Combine(CopyFolder, "Farm Config1.SPLC")))
        Assert.True(File.Exists(Path.Combine(CopyFolder, "images", "Farmhouse.jpg")))
        Assert.True(File.Exists(Path.Combine(CopyFolder, "images", "Barn.jpg")))
        Dim CopyFile As String = Path.Combine(CopyFolder, "Farm Copy.SPLS")
        Assert.True(mSite.LoadUserDefinedSite(CopyFile))
        AssertFarmIsShown(CopyFolder)

        ' A password this program did not encrypt costs only the password.
        Dim Rows() As String = File.ReadAllLines(CopyFile)
        Rows(Rows.Length - 1) = """Select.live Password:"",""not a password"""
        File.WriteAllText(CopyFile, String.Join(vbCrLf, Rows))
        Assert.True(mSite.LoadUserDefinedSite(CopyFile))
        Assert.Equal("Farm", MainWindow.tbSiteName.Text)
        Assert.Equal("", MainWindow.tbSelectLivePassword.Text)

        ' So does one whose lines end in a line feed alone, as other editors save it.
        File.WriteAllText(CopyFile, String.Join(vbLf, File.ReadAllLines(CopyFile)))
        NewSite()
        Assert.True(mSite.LoadUserDefinedSite(CopyFile))
        Assert.Equal("Jo Smith", MainWindow.tbSiteContact.Text)
    End Sub

    <Fact>
    Public Sub ConfigurationsAreSavedAndOpenedWithEverySettingAndOlderOnesConverted()
        Using New SiteRegistryKept
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConfigurationRoundTrip, NewFolder())
                Program.Run(AddressOf OlderConfigurationIsConverted, NewFolder())
            End Using
        End Using
    End Sub

    Private Shared Sub ConfigurationRoundTrip(ByVal Folder As String)
        Dim ConfigFile As String = Path.Combine(Folder, "Mobile Flooded.SPLC")

        ' Configuration › New, then settings away from the defaults, as the user changes them.
        MainWindow.mnuConfigNew.PerformClick()
        Dim Defaults As String = AllSettings()
        ' Solar Hybrid and SoC control picked from their lists, as the user picks them, open the schedules.
        WhenShown("SP LINK", Sub(Question) PressButton(Question, "Yes"))
        MainWindow.cbApplicationType.SelectedIndex = MainWindow.cbApplicationType.Items.IndexOf("Solar Hybrid (On Grid)")
        Assert.False(MainWindow.gbActivationSysSched1.Enabled)
        MainWindow.cbSoCMonitor.SelectedIndex = MainWindow.cbSoCMonitor.Items.IndexOf("Enabled")
        Assert.True(MainWindow.gbActivationSysSched1.Enabled)
        WhenShown("SP LINK", Sub(Question) PressButton(Question, "Yes"))
        MainWindow.cbApplicationType.Text = "Mobile"
        WhenShown("SP LINK", Sub(Question) PressButton(Question, "Yes"))
        MainWindow.cbBatteryType.Text = "Lead Acid Flooded"
        MainWindow.nudBatterySize.Value = 800
        Dim Chosen As String = AllSettings()
        Assert.NotEqual(Defaults, Chosen)

        WhenShown("Save Configuration As", Sub(Dialog) ChooseFile(Dialog, ConfigFile))
        MainWindow.mnuConfigSaveAs.PerformClick()
        Assert.True(File.Exists(ConfigFile))

        MainWindow.mnuConfigNew.PerformClick()
        Assert.Equal(Defaults, AllSettings())
        WhenShown("Please Select A Configuration File To Load", Sub(Dialog) ChooseFile(Dialog, ConfigFile))
        MainWindow.mnuConfigOpen.PerformClick()
        Assert.Equal(Chosen, AllSettings())
    End Sub

    ''' <summary>
    ''' A version 30 file (lines ending in CR LF, as the program writes them), two columns wide, with
    ''' a few settings of each section: a Mobile unit
    ''' with a sealed battery. Opening it offers to convert it; the settings it lacks take the
    ''' defaults of its unit application and battery type, and it is written back in the current
    ''' version.
    ''' </summary>
    Private Shared Sub OlderConfigurationIsConverted(ByVal Folder As String)
        Dim ConfigFile As String = Path.Combine(Folder, "Old.SPLC")
        File.WriteAllText(ConfigFile, String.Join(vbCrLf, {
            """File Created By:"",""SP LINK Ver. V7.0.0""", """Configuration Settings Version:"",""30""",
            """Inverter Memory Map Version:"",""20""", """COMMON SETTINGS:"",""""",
            """ApplicationType"",""1""", """BatteryType"",""0""", """BeeperControl"",""0""",
            """APPLICATION TYPE SETTINGS:"",""""", """PeriodicEqualise"",""1""",
            """BATTERY TYPE SETTINGS:"",""""", """LowDcShutDown0PercentLoad"",""1900""",
            """SYSTEM SCHEDULER SETTINGS:"",""""", """SystemSchedule1Enable"",""1""", ""}))

        MainWindow.mnuConfigNew.PerformClick()
        WhenShown("Please Select A Configuration File To Load", Sub(Dialog)
                                                                      WhenShown("SP LINK", Sub(Question) PressButton(Question, "Yes"))
                                                                      ChooseFile(Dialog, ConfigFile)
                                                                  End Sub)
        MainWindow.mnuConfigOpen.PerformClick()

        Dim Rows = File.ReadAllLines(ConfigFile).Select(Function(Row) Row.Split(","c).Select(Function(Cell) Cell.Trim(""""c).Trim).ToArray).ToArray
        Dim Value = Function(Name As String) Rows.First(Function(Row) Row(0) = Name)(1)
        Assert.Equal("39", Rows(1)(1))
        ' From the file.
        Assert.Equal("Mobile", MainWindow.cbApplicationType.Text)
        Assert.Equal("Lead Acid Sealed", MainWindow.cbBatteryType.Text)
        Assert.Equal("0", Value("BeeperControl"))
        Assert.Equal("1", Value("PeriodicEqualise"))
        Assert.Equal("1900", Value("LowDcShutDown0PercentLoad"))
        Assert.Equal("1", Value("SystemSchedule1Enable"))
        ' Defaults: a common one, a Mobile one (Off Grid: 1) and a sealed one (flooded: 2500).
        Assert.Equal("520", Value("BatterySize"))
        Assert.Equal("0", Value("GeneratorControl"))
        Assert.Equal("2458", Value("HighDcAlert"))
        Assert.Equal("1833", Value("LowDcShutDown100PercentLoad"))
    End Sub

    ''' <summary>
    ''' Every setting of the configuration pages, as the program saves them.
    ''' </summary>
    Private Shared Function AllSettings() As String
        Dim Model As String = MainWindow.cbInverterModel.Text
        Dim Tables()() As UShort = {mConfig.fnLoadSettingsToArray_Common().Cast(Of UShort).ToArray, mConfig.fnLoadSettingsToArray_AppType(Model).Cast(Of UShort).ToArray,
                                    mConfig.fnLoadSettingsToArray_BattType(Model).Cast(Of UShort).ToArray, mConfig.fnLoadSettingsToArray_SystemScheduler().Cast(Of UShort).ToArray}
        Return String.Join(" ", Tables.SelectMany(Function(Table) Table))
    End Function

    ''' <summary>
    ''' File › New site, past the guide it opens. A site marked as changed is offered for saving
    ''' first, with nothing left to save: a saved site counts as changed once its new configuration
    ''' is associated, an opened one once its paths are rebased onto its folder.
    ''' </summary>
    Private Shared Sub NewSite()
        If mSite.SiteSettingHasChanged Then WhenShown("SP LINK", Sub(Question) PressButton(Question, "No"))
        WhenShown("Easy Start Guide", Sub(Guide) Guide.Close())
        MainWindow.mnuSiteNew.PerformClick()
    End Sub

    Private Shared Sub AssertFarmIsShown(ByVal SiteFolder As String)
        With MainWindow
            Assert.Equal("Farm", .tbSiteName.Text)
            Assert.Equal("Jo Smith", .tbSiteContact.Text)
            Assert.Equal("1 Long Road", .tbAddress.Text)
            Assert.Equal("654321", .tbSerialNumber.Text)
            Assert.Equal(New Date(2024, 3, 5), .dtpInstallationDate.Value.Date)
            Assert.Equal("Network", .cbConnectionType.Text)
            Assert.Equal("127.0.0.1", .tbIPAddress.Text)
            Assert.Equal("5000", .tbIPPort.Text)
            Assert.Equal("jo", .tbSelectLiveUsername.Text)
            Assert.Equal("s3cret pass", .tbSelectLivePassword.Text)
            Assert.Equal("48 V bank", .tbBatteryInfo.Text)
            Assert.Equal(900D, .nudBatterySize.Value)
            Assert.Equal(Path.Combine(SiteFolder, "images", "Farmhouse.jpg"), Path.GetFullPath(.picbSiteImagePreview.ImageLocation.Replace("\"c, "/"c)))
            Assert.Equal(Path.Combine(SiteFolder, "Farm Config1.SPLC"), Path.GetFullPath(.tbConfigFileWhichIsAssociatedToCurrentSite.Text.Replace("\"c, "/"c)))
        End With
    End Sub

End Class

''' <summary>
''' Answers the program's dialogs as their user would, from the message loop that runs while they
''' are shown.
''' </summary>
Friend Module DialogAnswers

    ''' <summary>
    ''' Once a window with the title given is shown, hands it to Answer.
    ''' </summary>
    Friend Sub WhenShown(ByVal Title As String, ByVal Answer As Action(Of Form))
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  Dim Window As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Text = Title AndAlso F.Visible)
                                  If Window Is Nothing Then Exit Sub
                                  Poll.Dispose()
                                  Answer(Window)
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>
    ''' Types a file name into a file dialog and presses its Open or Save button.
    ''' </summary>
    Friend Sub ChooseFile(ByVal Dialog As Form, ByVal FileName As String)
        AllControls(Dialog).OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
        AllControls(Dialog).OfType(Of Button).First(Function(B) B.Text.Replace("&", "") = "Open" Or B.Text.Replace("&", "") = "Save").PerformClick()
    End Sub

    ''' <summary>
    ''' Presses the button of a message box with the text given.
    ''' </summary>
    Friend Sub PressButton(ByVal Window As Form, ByVal ButtonText As String)
        Dim Pressed As Button = AllControls(Window).OfType(Of Button).FirstOrDefault(Function(B) B.Text.Replace("&", "") = ButtonText)
        Assert.True(Pressed IsNot Nothing, "No " & ButtonText & " in: " & String.Join(" | ", AllControls(Window).Select(Function(C) C.Text)))
        Pressed.PerformClick()
    End Sub

    Private Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(AllControls(C)))
    End Function

End Module

''' <summary>
''' Keeps the registry values that saving, opening and closing a site write (the current site,
''' configuration and roots, and the recent sites) and puts them back, through the program's own
''' registry functions.
''' </summary>
Friend NotInheritable Class SiteRegistryKept
    Implements IDisposable

    Private Shared ReadOnly Names() As String = {"CurrentSite", "CurrentRoot", "CurrentConfig", "SiteRoot"}
    Private ReadOnly Kept As New Dictionary(Of String, String)
    Private ReadOnly KeptRecent As New List(Of String)

    Friend Sub New()
        For Each Name As String In Names
            Kept(Name) = mRegistry.GetRegistryValueString(Name, Nothing)
        Next
        For Index As Integer = 0 To 10
            KeptRecent.Add(mRegistry.GetRegistryValueString(Index.ToString, Nothing, "MRU"))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Name As String In Names
            If Kept(Name) Is Nothing Then mRegistry.DeleteRegistryValue(Name) Else mRegistry.SetRegistryValue(Name, Kept(Name))
        Next
        For Index As Integer = 0 To 10
            If KeptRecent(Index) Is Nothing Then mRegistry.DeleteRegistryValue(Index.ToString, "MRU") Else mRegistry.SetRegistryValue(Index.ToString, KeptRecent(Index), "MRU")
        Next
    End Sub

End Class
