Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as it starts itself: SPLINK.exe runs its own Main (the application framework, the
''' splash, fclsMain's Load and timer) in an application domain of its own, where it is the entry
''' assembly whose resources its code reads. A test hands it steps, Shared Subs of the test
''' assembly, which run on the program's window thread with its message loop going.
''' </summary>
Public NotInheritable Class TheProgram
    Implements IDisposable

    Private ReadOnly Domain As AppDomain
    Private ReadOnly Driver As ProgramDriver
    Private ReadOnly MainThread As Thread
    Private MainFailure As String

    ''' <summary>
    ''' Where SPLINK.exe was built with what it brings beside it (the stand-ins, Resources), which
    ''' is where these tests are built too.
    ''' </summary>
    Public Shared ReadOnly Property ProgramFolder As String
        Get
            Return Path.GetDirectoryName(New Uri(GetType(TheProgram).Assembly.CodeBase).LocalPath)
        End Get
    End Property

    ''' <summary>
    ''' Starts the program with the command line given, after the registry settings that keep the
    ''' start-up guide, the start-up help and the web check from opening windows of their own.
    ''' Returns once its Load has run.
    ''' </summary>
    Public Shared Function Start(ParamArray CommandLine() As String) As TheProgram
        Return New TheProgram(True, CommandLine)
    End Function

    ''' <summary>
    ''' Starts a command-line run that ends itself (a download), without waiting for its Load.
    ''' </summary>
    Public Shared Function StartUnattended(ParamArray CommandLine() As String) As TheProgram
        Return New TheProgram(False, CommandLine)
    End Function

    Private Sub New(ByVal WaitForLoad As Boolean, ByVal CommandLine() As String)
        Dim Setup As New AppDomainSetup With {.ApplicationBase = ProgramFolder, .ConfigurationFile = Path.Combine(ProgramFolder, "SPLINK.exe.config")}
        Domain = AppDomain.CreateDomain("SPLINK " & Guid.NewGuid.ToString("N"), Nothing, Setup)
        Driver = CType(Domain.CreateInstanceFromAndUnwrap(New Uri(GetType(ProgramDriver).Assembly.CodeBase).LocalPath, GetType(ProgramDriver).FullName), ProgramDriver)
        Driver.QuietStart()
        Dim Exe As String = Path.Combine(ProgramFolder, "SPLINK.exe")
        ' The application framework's own /nosplash: Mono's splash slows a second domain's start.
        Dim Arguments As New List(Of String)(CommandLine)
        Arguments.Add("/nosplash")
        MainThread = New Thread(Sub()
                                    Try
                                        Domain.ExecuteAssembly(Exe, Arguments.ToArray)
                                    Catch ex As Exception
                                        MainFailure = ex.ToString
                                    End Try
                                End Sub)
        MainThread.SetApartmentState(ApartmentState.STA)
        MainThread.IsBackground = True
        MainThread.Start()
        If WaitForLoad AndAlso Not Driver.WaitForStart(60000) Then Throw New TimeoutException("The program did not finish its start-up. " & Driver.Forms & " " & MainFailure)
    End Sub

    ''' <summary>
    ''' Runs a step on the program's window thread; a failure in it fails the test with its text.
    ''' </summary>
    Public Sub Run(ByVal [Step] As Action, Optional ByVal TimeoutSeconds As Integer = 120)
        Dim Failure As String = Driver.Run([Step], Nothing, TimeoutSeconds * 1000)
        If Failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Failure)
    End Sub

    ''' <summary>
    ''' Runs a step that takes one value from the test (a port, a path: anything serializable).
    ''' </summary>
    Public Sub Run(Of T)(ByVal [Step] As Action(Of T), ByVal Value As T, Optional ByVal TimeoutSeconds As Integer = 120)
        Dim Failure As String = Driver.Run([Step], Value, TimeoutSeconds * 1000)
        If Failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(Failure)
    End Sub

    ''' <summary>Whether the program's Main has returned within the time given.</summary>
    Public Function Ended(ByVal TimeoutSeconds As Integer) As Boolean
        Return MainThread.Join(TimeoutSeconds * 1000)
    End Function

    ''' <summary>
    ''' Puts the program to rest (ProgramDriver.Quit). Its domain stays loaded: unloading it runs
    ''' Mono's Windows Forms finalizers against a display connection already gone, which ends the
    ''' whole process.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Driver.Quit()
        Catch ex As Exception
        End Try
    End Sub

End Class

''' <summary>
''' Lives in the program's application domain and does what TheProgram asks there.
''' </summary>
Public NotInheritable Class ProgramDriver
    Inherits MarshalByRefObject

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    ''' <summary>The registry values that a first start on a new machine would act on with windows.</summary>
    Public Sub QuietStart()
        AddHandler Application.ThreadException, Sub(Sender, e) Errors.Add(e.Exception.ToString)
        SP_LINK.mRegistry.SetRegistryDWORD("DisableEasyStartGuide", 1, "")
        SP_LINK.mRegistry.SetRegistryDWORD("DisplayHelpOnStartUp", 0, "")
        SP_LINK.mRegistry.SetRegistryDWORD(SP_LINK.mRegistry.RegDoNotDisplayHelpReminder, 1, "")
    End Sub

    ''' <summary>Exceptions that reached the program's message loop, which would show its error window.</summary>
    Public ReadOnly Errors As New List(Of String)

    Public Function Forms() As String
        Return String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(F) F.Name)) & " " & String.Join(vbLf, Errors)
    End Function

    Public Function WaitForStart(ByVal TimeoutMs As Integer) As Boolean
        Dim Until As Date = Now.AddMilliseconds(TimeoutMs)
        Do Until Now > Until
            If MainWindow IsNot Nothing AndAlso MainWindow.ProgramHasStarted Then Return True
            Thread.Sleep(100)
        Loop
        Return False
    End Function

    Public Function Run(ByVal [Step] As [Delegate], ByVal Value As Object, ByVal TimeoutMs As Integer) As String
        Dim Failure As String = Nothing
        Dim Done As New ManualResetEvent(False)
        MainWindow.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              If Value Is Nothing Then [Step].DynamicInvoke() Else [Step].DynamicInvoke(Value)
                                                          Catch ex As TargetInvocationException
                                                              Failure = ex.InnerException.ToString
                                                          Catch ex As Exception
                                                              Failure = ex.ToString
                                                          Finally
                                                              Done.Set()
                                                          End Try
                                                      End Sub))
        If Not Done.WaitOne(TimeoutMs) Then Return "The step did not finish within " & TimeoutMs \ 1000 & " s (a window may be waiting for an answer)."
        Return Failure
    End Function

    ''' <summary>
    ''' Puts the program to rest without the questions its close would ask: its timer, which runs
    ''' all its comms, stops and its windows hide. Its message loop and display connection stay up,
    ''' since Mono's Windows Forms finalizers crash the process once a domain's display is closed.
    ''' </summary>
    Public Sub Quit()
        MainWindow.BeginInvoke(New MethodInvoker(Sub()
                                                          MainWindow.MainFormTimer.Stop()
                                                          For Each Window As Form In Application.OpenForms.Cast(Of Form).ToList
                                                              Window.Hide()
                                                          Next
                                                      End Sub))
    End Sub

End Class

''' <summary>
''' Helpers that test steps use inside the program.
''' </summary>
Friend Module TestSteps

    ''' <summary>
    ''' The program's main window, the default instance its modules reach as fclsMain (found among
    ''' the open forms, since My.Forms holds a default instance per thread).
    ''' </summary>
    Friend ReadOnly Property MainWindow As SP_LINK.fclsMain
        Get
            Return Application.OpenForms.OfType(Of SP_LINK.fclsMain).FirstOrDefault
        End Get
    End Property

    ''' <summary>
    ''' Keeps the program's message loop going until the condition holds or the time is up, as the
    ''' program's own wait loops do.
    ''' </summary>
    Public Function WaitFor(ByVal Condition As Func(Of Boolean), ByVal Seconds As Double) As Boolean
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do
            If Condition() Then Return True
            Application.DoEvents()
            Thread.Sleep(10)
        Loop Until Now > Until
        Return Condition()
    End Function

    ''' <summary>
    ''' Starts the device stand-in on a free port of 127.0.0.1 with the data file text given
    ''' (its format: the top of stubs/DeviceStandIn/mDeviceStandIn.vb) and returns it.
    ''' </summary>
    Public Function StartDevice(ByVal DataFileText As String, ByRef Port As Integer) As DeviceStandIn.DeviceStandIn
        Dim DataFile As String = Path.Combine(NewFolder(), "device.txt")
        File.WriteAllText(DataFile, DataFileText)
        Port = FreePort()
        Return DeviceStandIn.DeviceStandIn.Start(Port, DataFile)
    End Function

    ''' <summary>
    ''' Starts a device stand-in serving DataFileText and the program, runs Step in the program with
    ''' the device's port, and returns the device, stopped, whose registers a test may still read.
    ''' </summary>
    Public Function RunAgainstDevice(ByVal DataFileText As String, ByVal [Step] As Action(Of Integer)) As DeviceStandIn.DeviceStandIn
        Dim Port As Integer
        Dim Device = StartDevice(DataFileText, Port)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run([Step], Port)
            End Using
        Finally
            Device.Stop()
        End Try
        Return Device
    End Function

    ''' <summary>The sample data file of the device stand-in, without its other servers.</summary>
    Public Function SampleDevice() As String
        Dim Sample As String = Path.Combine(TheProgram.ProgramFolder, "..", "..", "..", "..", "stubs", "DeviceStandIn", "sample-device.txt")
        Return String.Join(vbLf, File.ReadAllLines(Sample).Where(Function(L) Not L.StartsWith("selectlive") And Not L.StartsWith("http") And Not L.StartsWith("version-file")))
    End Function

    ''' <summary>
    ''' A site saved in a new folder that reaches 127.0.0.1:Port over the Network connection, made
    ''' and loaded as the program makes and loads sites; returns the site file.
    ''' </summary>
    Public Function OpenNetworkSite(ByVal Port As Integer) As String
        MainWindow.tbSiteName.Text = "Test"
        MainWindow.cbConnectionType.Text = "Network"
        MainWindow.tbIPAddress.Text = "127.0.0.1"
        MainWindow.tbIPPort.Text = Port.ToString
        Dim SiteFile As String = Path.Combine(NewFolder(), "Test", "Test.SPLS")
        Directory.CreateDirectory(Path.GetDirectoryName(SiteFile))
        SP_LINK.mSite.SaveSiteToFile(SiteFile)
        Assert.True(SP_LINK.mSite.LoadUserDefinedSite(SiteFile))
        Return SiteFile
    End Function

    ''' <summary>Connects as File › Connect does and waits until the link is up.</summary>
    Public Sub Connect()
        MainWindow.subConnectToInverterFromFileMenu()
        Assert.True(WaitFor(Function() SP_LINK.mGLOBALS.ConnectionStatus = SP_LINK.mGLOBALS.enConnectionStatus.Connected, 60), "not connected: " & SP_LINK.mGLOBALS.ConnectionStatus.ToString)
    End Sub

    ''' <summary>
    ''' Brings forward every tab page that holds the control, so that its Visible tells whether
    ''' the user sees it there (a control counts as hidden while a container of it is).
    ''' </summary>
    Public Sub ShowPagesOf(ByVal Target As Control)
        Dim Container As Control = Target.Parent
        Do Until Container Is Nothing
            If TypeOf Container Is TabPage Then DirectCast(Container.Parent, TabControl).SelectedTab = DirectCast(Container, TabPage)
            Container = Container.Parent
        Loop
    End Sub

    ''' <summary>A free TCP port of 127.0.0.1.</summary>
    Public Function FreePort() As Integer
        Dim Listener As New TcpListener(IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Listener.Stop()
        Return Port
    End Function

    ''' <summary>A new empty folder under the machine's temporary folder.</summary>
    Public Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath, "splink-tests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

End Module
