Imports System.Reflection
Imports SP_LINK

Public Class StartUpTests

#Region "Start and dialogs"

    <Fact>
    Public Sub TheMainWindowOpensWithItsTabs()
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf MainWindowIsUp)
        End Using
    End Sub

    Private Shared Sub MainWindowIsUp()
        Assert.True(MainWindow.Visible)
        Assert.Equal(enConnectionStatus.Disconnected, mGLOBALS.ConnectionStatus)
        Assert.Same(MainWindow.tabConnection, MainWindow.SiteTabControl.TabPages(1))
        Assert.Equal("SP LINK V" & GetType(fclsMain).Assembly.GetName.Version.ToString(3), MainWindow.Text)
    End Sub

    <Fact>
    Public Sub TheDialogsOpenFromTheHelpAndConnectionMenus()
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf DialogsOpen)
        End Using
    End Sub

    Private Shared Sub DialogsOpen()
        OpensWindow(Of fclsAbout)(MainWindow.mnuAboutSP_LINK, Sub(About)
                                                                  Assert.Equal("Version " & GetType(fclsMain).Assembly.GetName.Version.ToString, About.lblVersion.Text)
                                                                  Assert.NotNull(About.picbAboutProgIcon.Image)
                                                                  Assert.NotNull(About.picbAboutCompanyLogo.BackgroundImage)
                                                              End Sub)
        OpensWindow(Of fclsProgramRemoteModem)(MainWindow.mnuModemProgrammer, Sub(Programmer) Assert.True(Programmer.Visible))
        MainWindow.mnuHowToAccessHelp.PerformClick()
        Dim HelpOnHelp As fclsHelpOnHelp = Application.OpenForms.OfType(Of fclsHelpOnHelp).Single
        Assert.True(HelpOnHelp.Visible)
        HelpOnHelp.Close()
    End Sub

    ''' <summary>
    ''' Clicks a menu item whose window waits for an answer: Check looks at the window once it is
    ''' up, then the window is closed as its user would close it.
    ''' </summary>
    Private Shared Sub OpensWindow(Of T As Form)(ByVal Item As ToolStripMenuItem, ByVal Check As Action(Of T))
        Dim Failure As Exception = Nothing
        Dim Seen As Boolean = False
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   Dim Window As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(F) F.Visible)
                                   If Window Is Nothing Then Exit Sub
                                   Watch.Stop()
                                   Seen = True
                                   Try
                                       Check(Window)
                                   Catch ex As Exception
                                       Failure = ex
                                   End Try
                                   Window.Close()
                               End Sub
        Watch.Start()
        Item.PerformClick()
        Watch.Stop()
        Assert.True(Seen, Item.Name & " opened no " & GetType(T).Name)
        If Failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Item.Name & ": " & Failure.ToString)
    End Sub

#End Region

#Region "Help"

    <Fact>
    Public Sub ARightClickOpensTheHelpViewerAtTheTopicOfWhatWasClicked()
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf RightClickHelp)
        End Using
    End Sub

    ''' <summary>
    ''' A setting's label opens its own topic; a tab control the topic of its selected page; a
    ''' viewer the user has closed is opened anew.
    ''' </summary>
    Private Shared Sub RightClickHelp()
        RightClick(MainWindow.lblUserAccessPassword)
        Assert.True(mGLOBALS.objHelpView.Visible)
        Dim Viewer As Control = DirectCast(mGLOBALS.objHelpView.AxAcroPDFViewer, Control)
        Assert.Contains("File: " & HelpFile_NameAndPath, Viewer.Text)
        Assert.True(File.Exists(HelpFile_NameAndPath))
        Assert.Contains("Named destination: .indd:lblUserAccessPassword", Viewer.Text)

        MainWindow.MainTabControl.SelectTab(MainWindow.tabSite)
        RightClick(MainWindow.MainTabControl)
        Assert.Contains("Named destination: .indd:tpSite", Viewer.Text)

        mGLOBALS.objHelpView.Close()
        RightClick(MainWindow.lblUserAccessPassword)
        Assert.True(mGLOBALS.objHelpView.Visible)
        Assert.Contains("Named destination: .indd:lblUserAccessPassword", DirectCast(mGLOBALS.objHelpView.AxAcroPDFViewer, Control).Text)
        mGLOBALS.objHelpView.Close()
    End Sub

    Private Shared Sub RightClick(ByVal Target As Control)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
    End Sub

#End Region

#Region "Wiring diagram"

    ''' <summary>
    ''' Prints to the machine's default printer, a CUPS-PDF file printer here, which writes the
    ''' page as a PDF into the PDF folder of the user's home.
    ''' </summary>
    <Fact>
    Public Sub TheWiringDiagramPrintsToTheFilePrinter()
        Dim Output As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim Started As Date = Now.AddSeconds(-1)
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf PrintWiringDiagram)
        End Using
        Dim Until As Date = Now.AddSeconds(60)
        Do Until Directory.Exists(Output) AndAlso New DirectoryInfo(Output).GetFiles("*.pdf").Any(Function(F) F.LastWriteTime >= Started AndAlso F.Length > 0)
            Assert.True(Now < Until, "no PDF printed into " & Output)
            Threading.Thread.Sleep(500)
        Loop
    End Sub

    ''' <summary>Prints as the button does, answering the print dialog with its default printer.</summary>
    Private Shared Sub PrintWiringDiagram()
        Dim Windows As New List(Of String)
        Dim Watch As New Timer With {.Interval = 200}
        AddHandler Watch.Tick, Sub()
                                   Dim Window As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F IsNot MainWindow AndAlso F.Visible)
                                   If Window Is Nothing Then Exit Sub
                                   If Not Windows.Contains(Window.Text) Then Windows.Add(Window.Text)
                                   Dim Ok As Button = AllControls(Window).OfType(Of Button).FirstOrDefault(Function(B) B.Text = "OK")
                                   If Window.Text = "Print" AndAlso Ok IsNot Nothing Then Ok.PerformClick() Else Window.Close()
                               End Sub
        Watch.Start()
        Click(MainWindow.btnPrintWiringDiagramConfig)
        Watch.Stop()
        Assert.Equal({"Print"}, Windows)
    End Sub

    Private Shared Function AllControls(ByVal Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(AllControls(C)))
    End Function

    Private Shared Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ChangeCardTypeSkipsCardsWithTheSameDiagramAndWraps()
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf ChangeCardType)
        End Using
    End Sub

    ''' <summary>
    ''' The four current-sum and modem cards share one diagram, so from the first the button goes
    ''' to the fridge card, then the DigIn card, then back to the first.
    ''' </summary>
    Private Shared Sub ChangeCardType()
        MainWindow.cbExpansionCardType.SelectedIndex = 0
        Dim Seen As New List(Of String)
        For Each Press In Enumerable.Range(1, 3)
            Click(MainWindow.btnChangeCardType)
            Seen.Add(MainWindow.cbExpansionCardType.Text)
        Next
        Assert.Equal({"SP PRO Fridge Card", "SP PRO DigIn Card", "Current Sum Card"}, Seen)
        Assert.Equal("Current Sum Card", mGLOBALS.ExpansionCardType)
    End Sub

#End Region

#Region "Command line"

    ''' <summary>
    ''' /Site: loads the site, /Connect connects to it and /TimeSync sets the device's clock, an
    ''' hour off, which without /TimeSync would wait for the user's answer.
    ''' </summary>
    <Fact>
    Public Sub ASiteNamedOnTheCommandLineIsConnectedAndItsClockSet()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice() & vbLf & "clock-offset = 3600", Port)
        Try
            Using Run As Process = StartProcess("/Site:" & WriteSiteFile(Port), "/Connect", "/TimeSync")
                WaitForClockSet(Device, Run)
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' A bare site file is loaded like /Site:, and /QuickView connects to it: the connection sets
    ''' the device's clock, days off, without asking.
    ''' </summary>
    <Fact>
    Public Sub QuickViewConnectsToABareSiteFile()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice() & vbLf & "clock-offset = 259200", Port)
        Try
            Using Run As Process = StartProcess(WriteSiteFile(Port), "/QuickView")
                WaitForClockSet(Device, Run)
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheHelpOptionShowsTheOptionsAndEnds()
        Using Run As Process = StartProcess("/?")
            Try
                Dim Answer As Process = Process.Start("xdotool", "search --sync --name ""Command Line Options for SP LINK"" key --window %1 Return")
                Assert.True(Answer.WaitForExit(60000), "the options were not shown")
                Assert.True(Run.WaitForExit(30000), "the program did not end")
                Assert.Equal(0, Run.ExitCode)
            Finally
                If Not Run.HasExited Then Run.Kill()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Starts SPLINK.exe with the command line given, as its own process under this display, with
    ''' a home of its own: its registry starts empty and leaves the shared one as it was.
    ''' </summary>
    Private Shared Function StartProcess(ByVal ParamArray Arguments() As String) As Process
        Dim Start As New ProcessStartInfo("mono", """" & Path.Combine(TheProgram.ProgramFolder, "SPLINK.exe") & """ " & String.Join(" ", Arguments.Select(Function(A) """" & A & """")))
        Start.UseShellExecute = False
        Start.WorkingDirectory = TheProgram.ProgramFolder
        Start.EnvironmentVariables("HOME") = NewFolder()
        Return Process.Start(Start)
    End Function

    Private Shared Sub WaitForClockSet(ByVal Device As DeviceStandIn.DeviceStandIn, ByVal Run As Process)
        Try
            Dim Until As Date = Now.AddSeconds(90)
            Do Until Math.Abs(Device.UnitAt(0).ClockOffset.TotalMinutes) < 1
                Assert.False(Run.HasExited, "the program ended")
                Assert.True(Now < Until, "the device's clock was not set")
                Threading.Thread.Sleep(500)
            Loop
        Finally
            If Not Run.HasExited Then Run.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' A site file as the program saves it (Root\Test\Test.SPLS), reaching 127.0.0.1:Port over the
    ''' Network connection, with no configuration of its own.
    ''' </summary>
    Private Shared Function WriteSiteFile(ByVal Port As Integer) As String
        Dim Rows(,) As String = {{"File Created By:", "SP LINK Ver. V1.0.0"}, {"Site File Version:", "8"}, {"Site Name:", "Test"},
            {"Site Contact:", ""}, {"Site Phone:", ""}, {"Site Address:", ""}, {"System Integrator:", ""}, {"Accreditation Number:", ""},
            {"Site Image:", ""}, {"Inverter Model:", "SPMC482"}, {"Serial Number:", ""}, {"Installation Date:", "01/05/2024"},
            {"Configuration File:", ""}, {"Shunt Information Stored With Site:", "Yes"}, {"Connection Type:", "Network"},
            {"Direct Comm Port:", ""}, {"Direct Comm Rate:", "57600"}, {"Modem Number:", ""}, {"Modem Init String:", ""},
            {"Modem Comm Port:", ""}, {"Modem Comm Rate:", "9600"}, {"IP Address:", "127.0.0.1"}, {"IP Port:", Port.ToString},
            {"Battery Information:", ""}, {"Battery Image:", ""}, {"Shunt 1 Information:", ""}, {"Shunt 1 Image:", ""},
            {"Shunt 2 Information:", ""}, {"Shunt 2 Image:", ""}, {"AC Input Information:", ""}, {"AC Input Image:", ""},
            {"User Access Password:", ""}, {"Expansion Card Type:", ""}, {"Hardware Revision:", "20"}, {"Auto Connect:", "No"},
            {"Select.live Username:", ""}, {"Select.live Password:", ""}}
        Dim SiteFile As String = Path.Combine(NewFolder(), "Test", "Test.SPLS")
        Directory.CreateDirectory(Path.GetDirectoryName(SiteFile))
        File.WriteAllText(SiteFile, String.Concat(Enumerable.Range(0, Rows.GetLength(0)).Select(Function(R) """" & Rows(R, 0) & """,""" & Rows(R, 1) & """" & vbCrLf)))
        Return SiteFile
    End Function

#End Region

End Class
