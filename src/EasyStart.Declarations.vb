' Holds the EasyStart form's per-instance state: power and capacity limits, phase counts, battery
' selection flags, warning colours, SP PRO model number strings and the arrays that group battery
' models by range. Every field gets its starting value when the form is constructed, before
' InitializeComponent builds the designer controls. Dispose releases the designer's component
' container.
Imports System.Management
Imports System.Runtime.InteropServices
Imports SP_LINK.ZModem
Imports System.IO.File

Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim isGS_ECO As Boolean = False

    ''' <summary>
    ''' All power and capacity limits start at zero, except MaximumBatteryAH, which starts at 10000.
    ''' </summary>
    Dim MaxACSolar As Decimal = 0
    Dim Islanding As Decimal = 0
    Dim MaxGeneric As Decimal = 0          'maximum total solar (ac + dc)
    Dim Max25Rating As Decimal = 0
    Dim Max40Rating As Decimal = 0
    Dim Volts As Single = 0  'for maximum charge amps
    Dim NominalInverterVoltage As Single = 0
    Dim MaxBatterykW As Decimal = 0
    Dim MaxChargekW As Decimal = 0
    Dim MaxDCkW As Decimal = 0
    Dim MpptExcessDCkW As Decimal = 0
    Dim MinimumBatteryAH As Integer = 0
    Dim MaximumBatteryAH As Integer = 10000
    Dim MaxTransferKW As Integer = 0
    Dim MaxGridKW As Decimal = 0
    Dim ExportLimit As Decimal = 0
    Dim ModelName As String = ""
    ''' <summary>
    ''' Phase counts default to 1, which is a single-phase system.
    ''' </summary>
    Dim NumberOfPhasesInSystem As Integer = 1
    Dim NumberOfPhasesInGenerator As Integer = 1
    Dim NumberOfPhasesWithACSolar As Integer = 1
    Dim NumberOfPhasesWithUnmanagedDCSolar As Integer = 1
    Dim BatteryCRatingLGChem As Single = 1.5        ' <--- updated when lg chem battery selected
    ''' <summary>
    ''' Field initialisers run in declaration order, so this takes the lead rating when the form is
    ''' created, not any later LG Chem value.
    ''' </summary>
    Dim BatteryCRating As Single = BatteryCRatingLead  ' <-- current charge rating. lead = 10, lithium varies
    Dim SelectedBatteryIsLithiumModule As Boolean = False
    Dim SelectedBatteryKitIsManagedWithBMS As Boolean = False
    Dim USBRefreshing As Boolean = False

    Dim _PER_PHASE As String = ""
    Dim UserHasChangedMaxSupport As Boolean = False

    'button colours
    Dim COLOUR_CLICK_HIGHLIGHT As Color = System.Drawing.Color.Red
    Dim COLOUR_BAD As Color = Color.Red
    Dim COLOUR_WARN As Color = Color.DarkOrange
    Dim COLOUR_BLUE As Color = Color.Blue
    Dim COLOUR_NORMAL As Color = System.Drawing.SystemColors.ControlText

    'App version management
    Dim ConfigVersionMinimumRequired As UInt16 = 0

    'model number constants
    Dim SPMC482 As String = mGLOBALS.SP_PRO_ModelNumbers(0)
    ''' <summary>
    ''' Each model name copies SP_PRO_ModelNumbers at a fixed index from 0 to 8, so reordering that
    ''' array changes which string each name holds.
    ''' </summary>
    Dim SPMC481 As String = mGLOBALS.SP_PRO_ModelNumbers(1)
    Dim SPMC241 As String = mGLOBALS.SP_PRO_ModelNumbers(2)
    Dim SPLC1202 As String = mGLOBALS.SP_PRO_ModelNumbers(3)
    Dim SPMC1201 As String = mGLOBALS.SP_PRO_ModelNumbers(4)
    Dim SPMC240 As String = mGLOBALS.SP_PRO_ModelNumbers(5)
    Dim SPLC1201 As String = mGLOBALS.SP_PRO_ModelNumbers(6)
    Dim SPLC1200 As String = mGLOBALS.SP_PRO_ModelNumbers(7)
    Dim SPMC480 As String = mGLOBALS.SP_PRO_ModelNumbers(8)

    ''' <summary>
    ''' Each form instance builds its own copy of these range arrays from the named model constants.
    ''' </summary>
    Dim LG_RESU_RANGE As String() = New String() {RESU3, RESU3_3, RESU6, RESU6_3, RESU6_6, RESU10, RESU10_3, RESU10_6, RESU10_10, RESU13, RESU13_13} 'array of every lg chem battery
    Dim LG_RACK_RANGE As String() = New String() {M4863P3S4, M4863P3S5, M48126P3S7} 'lg chem rack models
    Dim BYD_RANGE As String() = New String() {BBOX025, BBOX035, BBOX138, BBOX165}
    Dim SONNEN_RANGE As String() = New String() {SONNEN_6, SONNEN_9}
    Dim ZCELL_RANGE As String() = New String() {ZBM2}
    Dim PYLON_RANGE As String() = New String() {Pylon_US2000, Pylon_US3000}
    Dim GENZ_RANGE As String() = New String() {GenZ_040, GenZ_060}

    ''' <summary>
    ''' The constructor runs field initialisers first, then InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing components throws.
        Try
            ' Components are released only on an explicit Dispose, and are skipped when the
            ' designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
