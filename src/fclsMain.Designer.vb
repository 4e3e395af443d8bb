Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend ForceUSBCheck As Boolean = False
    Friend MigratedFromDirectToSerial As Boolean = False
    Friend InverterDoesNotSupportConfig As Boolean = False
    Friend InverterIsInSync As Boolean = False
    Friend SplashWasVisible As Boolean = False
    Friend ProgramHasStarted As Boolean = False
    Private updateInProgress As Boolean = False
    Private DontDoHighlights As Boolean = mRegistry.GetRegistryValueDWord("DisableConfigHighlights", 0, "") = 1
    Private AllConfigSettingsLabels As List(Of Label) = New List(Of Label)
    Private AllConfigSettings As List(Of Control) = New List(Of Control)
    Private VoltWattVarSeparation As Single = 5.0!
    Friend UpdateConnectionStateInStatusBar As Boolean = True
    Friend SendLockObject As Object = New Object
    Private DataReceivedRoutineDelegate As DataReceivedRoutineDelegateType = New DataReceivedRoutineDelegateType(AddressOf DataReceivedRoutine)
    Private SampleReadingsByWallTime As Boolean = False
    Private KeepAliveIsRunning As Boolean = False
    Friend AlertDividerCounter As Integer = 0
    Friend ShutdownAlarmDividerCounter As Integer = 0
    Private ServiceRequiredDividerCounter As Integer = 0
    Private DebugAddressString As String = "0x1E0000"
    Friend LatestWebBuild As Version = mGLOBALS.UnknownVersion
    Friend LatestWebRecommendation As String = ""
    Friend LatestWebChanges As String = ""
    Friend DemoTCPIP As Client = Nothing
    Private LittleFont As Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    Private ListSender As ListBox = Nothing
    Friend TargetSerial As String = "Nothing"
    Friend TargetBrush As Brush = Brushes.Transparent

    Friend WithEvents mscUnitModStatus As clsModStatusControl = New clsModStatusControl(clsModStatusControl.enNumberOfMods.sixteen)
    Friend WithEvents mscControlBoardPcaModStatus As clsModStatusControl = New clsModStatusControl(clsModStatusControl.enNumberOfMods.eight)
    Friend WithEvents mscPowerModule1PcaModStatus As clsModStatusControl = New clsModStatusControl(clsModStatusControl.enNumberOfMods.eight)
    Friend WithEvents mscPowerModule2PcaModStatus As clsModStatusControl = New clsModStatusControl(clsModStatusControl.enNumberOfMods.eight)
    Friend WithEvents mscBmsModuleCellBalance As clsModStatusControl = New clsModStatusControl(clsModStatusControl.enNumberOfMods.fourteen)
    Friend WithEvents acismMultiPhaseACISM As clsACISM_Display = New clsACISM_Display(clsACISM_Display.enNumberOfPhases.four)
    Friend WithEvents ActiveDrmDisplay As clsDrmDisplay = New clsDrmDisplay(clsDrmDisplay.enTotalDrmReadingOptions.Total_Number_Of_DRM_Options)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
