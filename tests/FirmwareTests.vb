Imports SP_LINK

Public Class FirmwareTests

    ''' <summary>
    ''' Connected to the device stand-in, the firmware window opens from its menu, programs an SP
    ''' PRO image file into the unit's flash window, verifies it and sends the restart, scheduled
    ''' and then now.
    ''' </summary>
    <Fact>
    Public Sub ProgramsAUnitFromAFirmwareFile()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice(), Port)
        ' An SP PRO image (destination word 8 = 0) for any unit (word 6 = 0) of version 13.00, with
        ' its CRC-32 in words 0 and 1.
        Dim Words(131199) As UShort
        For i As Integer = 9 To Words.Length - 1
            Words(i) = CUShort((i * 7919) And &HFFFF)
        Next
        Words(2) = 1300
        Dim Bytes(Words.Length * 2 - 1) As Byte
        Buffer.BlockCopy(Words, 0, Bytes, 0, Bytes.Length)
        BitConverter.GetBytes(GetCRC32(Bytes)).CopyTo(Bytes, 0)
        Buffer.BlockCopy(Bytes, 0, Words, 0, 4)
        Dim Image As String = IO.Path.Combine(NewFolder(), "SPPRO.bin")
        IO.File.WriteAllBytes(Image, Bytes)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectAndOpenTheWindow, Port)
                ' The window's Load waits for the unit's details with the message loop going: a
                ' step that comes meanwhile runs inside it, so the test asks until they are shown.
                RunUntilItPasses(Program, AddressOf TheWindowShowsTheUnit)
                Program.Run(AddressOf ProgramAndScheduleTheRestart, Image, 600)
                Dim Unit = Device.UnitAt(0)
                Assert.Equal(Words, Enumerable.Range(0, Words.Length).Select(Function(i) Unit.ReadWord(&H200000UI + CUInt(i))))
                Assert.Equal(1300US, Unit.ReadWord(&HA3F5UI))
                Assert.Equal({&HB055US, 150US}, {Unit.ReadWord(&HA3F6UI), Unit.ReadWord(&HA3F7UI)})
                Program.Run(AddressOf RestartNow)
                Assert.Equal({0US, &HB055US}, {Unit.ReadWord(&HA3F6UI), Unit.ReadWord(&HA3FFUI)})
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Easy Start › Firmware Update… lists the D2XX stand-in's device; its Connect opens the
    ''' firmware window on the connected unit, and closing the window disconnects.
    ''' </summary>
    <Fact>
    Public Sub UpdatesFromTheEasyStartPanel()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice(), Port)
        Environment.SetEnvironmentVariable("SPLINK_D2XX_PORT", Port.ToString)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf OpenTheGuidesFirmwareUpdatePanel)
                RunUntilItPasses(Program, AddressOf TheWindowShowsTheUnit)
                Program.Run(AddressOf CloseTheWindow)
                RunUntilItPasses(Program, AddressOf TheUnitIsDisconnected)
            End Using
        Finally
            Environment.SetEnvironmentVariable("SPLINK_D2XX_PORT", Nothing)
            Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' File › Site › New shows the guide as a dialog, so the click is left to the message loop,
    ''' and the guide is answered once shown.
    ''' </summary>
    Private Shared Sub OpenTheGuidesFirmwareUpdatePanel()
        WhenShown("Easy Start Guide", AddressOf ConnectFromTheFirmwareUpdatePanel)
        MainWindow.BeginInvoke(New MethodInvoker(AddressOf MainWindow.mnuSiteNew.PerformClick))
    End Sub

    ''' <summary>
    ''' Firmware Update…, then Connect once the device is listed; Connect shows the firmware window
    ''' as a dialog, so its click is left to the message loop too.
    ''' </summary>
    Private Shared Sub ConnectFromTheFirmwareUpdatePanel(ByVal Window As Form)
        Dim Guide As EasyStart = DirectCast(Window, EasyStart)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Guide.lblFirmwareUpdate, {EventArgs.Empty})
        Assert.True(WaitFor(Function() Guide.cbUSBDevicesFU.Text = "Model:SPLC1202 Serial:1234", 20), "listed: " & Guide.cbUSBDevicesFU.Text)
        Guide.BeginInvoke(New MethodInvoker(AddressOf Guide.btnConnectAndUpdate.PerformClick))
    End Sub

    ''' <summary>
    ''' Cancel; the guide's Connect then disconnects, once the window's message loop has ended.
    ''' </summary>
    Private Shared Sub CloseTheWindow()
        Application.OpenForms.OfType(Of fclsFirmwareUpdate).Single.btnClose.PerformClick()
    End Sub

    Private Shared Sub TheUnitIsDisconnected()
        Assert.Equal(enConnectionStatus.Disconnected, ConnectionStatus)
    End Sub

    ''' <summary>
    ''' Runs a step until it passes, for one minute at most: a step that comes while the program
    ''' waits with its message loop going runs inside that wait.
    ''' </summary>
    Private Shared Sub RunUntilItPasses(ByVal Program As TheProgram, ByVal [Step] As Action)
        Dim Until As Date = Now.AddSeconds(60)
        Do
            Try
                Program.Run([Step])
                Exit Do
            Catch ex As Xunit.Sdk.XunitException When Now < Until
                Threading.Thread.Sleep(500)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Connection › Firmware Update opens the window as a dialog, so the click is left to the
    ''' message loop and the next steps run inside the dialog's own.
    ''' </summary>
    Private Shared Sub ConnectAndOpenTheWindow(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        MainWindow.BeginInvoke(New MethodInvoker(AddressOf MainWindow.mnuFirmwareUpdate.PerformClick))
    End Sub

    Private Shared Sub TheWindowShowsTheUnit()
        Assert.StartsWith("12.00", Application.OpenForms.OfType(Of fclsFirmwareUpdate).Single.lblOldVersionInfo.Text)
    End Sub

    ''' <summary>
    ''' Manual mode, Browse... for the file, Program SP PRO, then a scheduled restart at 02:30.
    ''' </summary>
    Private Shared Sub ProgramAndScheduleTheRestart(ByVal Image As String)
        Dim Window As fclsFirmwareUpdate = Application.OpenForms.OfType(Of fclsFirmwareUpdate).Single
        Window.SwitchToAdvanced()
        Window.BeginInvoke(New Action(Of String)(AddressOf ChooseTheFile), Image)
        Window.btnOpenSPPROFlashFile.PerformClick()
        Assert.Equal("Firmware loaded. Ready to send to SP PRO.", Window.lblFirmwareStatus.Text)
        Assert.Equal("13.00, SIS-0", Window.lblVersionInfo.Text)
        Window.btnProgramSPPRO.PerformClick()
        Assert.Equal("Firmware Transferred to SP PRO.  Proceed with Step 3.", Window.lblFirmwareStatus.Text)
        Window.dtpFirmwareResetTime.Value = Today.AddHours(2).AddMinutes(30)
        Window.btnResetInverterScheduled.PerformClick()
        Assert.Equal("Scheduled Restart has been set", Window.lblFirmwareStatus.Text)
    End Sub

    ''' <summary>
    ''' Answers the open-file dialog as the user does: the path in its file name box, then Open.
    ''' </summary>
    Private Shared Sub ChooseTheFile(ByVal Image As String)
        Dim Dialog As Form = Application.OpenForms.Cast(Of Form).Last
        Dialog.Controls.OfType(Of ComboBox).First(Function(C) C.GetType Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = Image
        Dialog.Controls.OfType(Of Button).Single(Function(B) B.Text = "Open").PerformClick()
    End Sub

    ''' <summary>
    ''' The restart disconnects, and the window's restart timer closes it.
    ''' </summary>
    Private Shared Sub RestartNow()
        Dim Window As fclsFirmwareUpdate = Application.OpenForms.OfType(Of fclsFirmwareUpdate).Single
        Window.btnResetInverterNow.PerformClick()
        Assert.Equal(enConnectionStatus.Disconnected, ConnectionStatus)
        Assert.True(WaitFor(Function() Not Window.Visible, 10), "window still open: " & Window.lblFirmwareStatus.Text)
    End Sub

End Class
