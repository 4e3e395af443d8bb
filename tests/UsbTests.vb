Imports SP_LINK

Public Class UsbTests

    ''' <summary>
    ''' The D2XX stand-in's device, programmed for another unit, carries the device stand-in's
    ''' bytes: the program lists it, connects over USB, shows live data and reprograms its identity.
    ''' A new site in a program started afresh connects to it over USB too.
    ''' </summary>
    <Fact>
    Public Sub ConnectsOverUsbAndReprogramsTheDeviceIdentity()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice(), Port)
        Environment.SetEnvironmentVariable("SPLINK_D2XX_PORT", Port.ToString)
        Environment.SetEnvironmentVariable("SPLINK_D2XX_SERIAL", "3_1234")
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectOverUsb)
                Program.Run(AddressOf ReprogramTheDevice)
            End Using
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectANewSiteOverUsb, NewFolder())
            End Using
        Finally
            Environment.SetEnvironmentVariable("SPLINK_D2XX_PORT", Nothing)
            Environment.SetEnvironmentVariable("SPLINK_D2XX_SERIAL", Nothing)
            Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Chooses USB on the connection page as the user does; the device appears with the next scan.
    ''' </summary>
    Private Shared Sub ConnectOverUsb()
        MainWindow.SiteTabControl.SelectedTab = MainWindow.tabConnection
        MainWindow.cbConnectionType.Text = "USB"
        Assert.True(WaitFor(Function() MainWindow.cbUsbDevices.Text = "Model:SPLC1202 Serial:1234", 20), "listed: " & MainWindow.cbUsbDevices.Text)
        Dim SiteFile As String = IO.Path.Combine(NewFolder(), "Test", "Test.SPLS")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(SiteFile))
        mSite.SaveSiteToFile(SiteFile)
        Connect()
        Assert.True(UseFTDI_USB)
        Assert.Equal("123456", MainWindow.tbSerialNumber.Text)
        MainWindow.MainTabControl.SelectedTab = MainWindow.tabDisplayData
        MainWindow.DataViewTabControl.SelectedTab = MainWindow.tabNow
        Assert.True(WaitFor(Function() MainWindow.tbBattSocPercent.Text = "85.0 %", 30), "battery SoC: " & MainWindow.tbBattSocPercent.Text)
    End Sub

    ''' <summary>
    ''' What answering Yes to the connection's identity warning does: disconnect, then write the
    ''' connected unit's model and serial into the device, which then lists under them.
    ''' </summary>
    Private Shared Sub ReprogramTheDevice()
        MainWindow.subDisConnect(True, True)
        MainWindow.ReprogramUSBDevice(MainWindow.cbUsbDevices.Text, MainWindow.USBDeviceID(ActualSP_PROModelInteger, ActualSP_PROSerialNumberString, ActualSP_PROFactoryExportLimitValue))
        Dim Progress As splashShowProgress = Application.OpenForms.OfType(Of splashShowProgress).Last
        Assert.Equal("Success", Progress.lblHeadingText.Text)
        Progress.btnCancel.PerformClick()
        MainWindow.BuildNativeUSBList(MainWindow.cbUsbDevices)
        Assert.Equal({"Model:SPMC482 Serial:123456"}, MainWindow.cbUsbDevices.Items.Cast(Of String))
    End Sub

    ''' <summary>
    ''' File › New Site › Advanced Configuration, then Connection Type USB on the connection page
    ''' and on to the SP PRO details page; the device is listed with the next scan, after the type
    ''' was chosen. Connect asks for the site to be saved first.
    ''' </summary>
    Private Shared Sub ConnectANewSiteOverUsb(ByVal Folder As String)
        WhenShown("Easy Start Guide", Sub(Guide) Guide.Close())
        MainWindow.mnuSiteNew.PerformClick()
        MainWindow.SiteTabControl.SelectedTab = MainWindow.tabConnection
        MainWindow.cbConnectionType.Text = "USB"
        MainWindow.SiteTabControl.SelectedTab = MainWindow.tabInverterInSIteTab
        Assert.True(WaitFor(Function() MainWindow.cbUsbDevices.Text = "Model:SPLC1202 Serial:1234", 20), "listed: " & MainWindow.cbUsbDevices.Text)
        WhenShown("SP LINK", Sub(Question) PressButton(Question, "OK"))
        WhenShown("Save Site As", Sub(Dialog)
                                      DirectCast(Dialog, diaSaveSiteAs).tbFolderLocation.Text = Folder
                                      DirectCast(Dialog, diaSaveSiteAs).tbSiteName.Text = "Usb"
                                      DirectCast(Dialog, diaSaveSiteAs).btnOk.PerformClick()
                                  End Sub)
        Connect()
        Assert.True(UseFTDI_USB)
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "Usb", "Usb.SPLS")))
        Assert.Equal("123456", MainWindow.tbSerialNumber.Text)
    End Sub

End Class
