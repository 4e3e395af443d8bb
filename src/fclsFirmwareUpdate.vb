' Declares the designer half of the firmware update form: disposal of its component container, its
' child controls, and the constants and fields shared with the rest of the partial class. Control
' fields are Friend WithEvents, so their events can be bound with Handles clauses in the other
' part of the class. The remaining fields hold state such as firmware images as bytes and 16-bit
' words, permission flags, restart timing and legacy settings, each at its type's default until
' assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsFirmwareUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base Form is still disposed even if disposing the component
        ' container throws.
        Try
            ' disposing is False when reached from the finalizer, where other managed objects must
            ' not be touched; components stays Nothing if no container-owned components were ever
            ' added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Debug_DontActuallyWriteFirmware As Boolean
    Friend WithEvents tbThisIndex As System.Windows.Forms.TextBox
    Friend WithEvents tbTotalCount As System.Windows.Forms.TextBox
    Friend WithEvents lblOf As System.Windows.Forms.Label
    Friend WithEvents gbSelectMultiPhase As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnIdentify As System.Windows.Forms.Button
    Friend WithEvents chkSendToAll As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents rbSelectSun As System.Windows.Forms.RadioButton
    Friend WithEvents chkDoNotVerify As System.Windows.Forms.CheckBox
    Friend WithEvents btnMakeAllSpproNeedUpdate As System.Windows.Forms.Button
    Friend WithEvents btnMakeAllAccNeedUpdate As System.Windows.Forms.Button
    Friend WithEvents chkSprayAndPray As System.Windows.Forms.CheckBox

    Friend Const FrameName As String = "SP PRO Firmware Update"
    Friend ThreadedMessageBoxText As String
    Friend ThreadedMessageBoxIcon As MessageBoxIcon
    ''' <summary>
    ''' The word index positions run consecutively from 2 through 8, and the US suffix types each
    ''' literal as UInt16 to match the declared type.
    ''' </summary>
    Private Const VersionNumberIndex As UInt16 = 2US
    Private Const ModelNumberIndex As UInt16 = 3US
    ''' <summary>
    ''' The serial number spans two word slots, with the low word at index 4 and the high word at
    ''' index 5.
    ''' </summary>
    Private Const SerialNumberLowWordIndex As UInt16 = 4US
    Private Const SerialNumberHighWordIndex As UInt16 = 5US
    Private Const ProgrammingModeIndex As UInt16 = 6US
    Private Const StringInverterSupportIndex As UInt16 = 7US
    Private Const FirmwareDestinationIndex As UInt16 = 8US
    ''' <summary>
    ''' Both lengths are in bytes and are even, so each image splits into whole 16-bit words: 262400
    ''' bytes give 131200 words and 254976 bytes give 127488.
    ''' </summary>
    Private Const FirmwareFileLengthSPPRO As Integer = 262400
    Private Const FirmwareFileLengthACC As Integer = 254976 '254976
    Private OperationsQty As Integer
    Private OperationsCount As Integer
    Private Const SingleStep As Integer = 2
    Private FirmwareBinary() As Byte
    Private BinaryAsUShorts() As UInt16
    Private AccBinaryAsUshorts() As UInt16
    Private LoadedBinaryAsUShorts() As UInt16
    Private AllowProgramSPPRO As Boolean
    Private AllowProgramACC As Boolean
    ''' <summary>
    ''' Captions for the two states of a toggle between setting and cancelling a scheduled restart.
    ''' </summary>
    Private Const EnableResetScheduleText As String = "Set Scheduled Restart"
    Private Const DisableResetScheduleText As String = "Cancel Scheduled Restart"
    Private ReadyToLoadEmbeddedFW As Boolean
    Private FormIsLoaded As Boolean
    Private Const CONNECTION_LOST As String = "Connection lost. Please close and re-establish connection."
    Private Const PROGRAM_TEXT_ADVANCED As String = "Program SP PRO"
    ''' <summary>
    ''' Each vbCrLf starts a new line, so the caption shows as three lines.
    ''' </summary>
    Private Const PROGRAM_TEXT_BASIC As String = "Upload firmware" & vbCrLf & "and restart SP PRO" & vbCrLf & " on completion"
    Private Const SCHEDULE_TEXT As String = "Program SP PRO now" & vbCrLf & "and Restart on schedule"
    Private Const ZMODEM_PROGRAM_TEXT As String = "Restart + " & vbCrLf & "Program SP PRO"
    Private Const RESET_TEXT As String = "Restart SP PRO Now"
    ''' <summary>
    ''' The basic warning below is this text without its first sentence about choosing between
    ''' restarting now and scheduling a restart.
    ''' </summary>
    Private Const RESET_WARNING_ADVANCED As String = "Choose whether to restart the SP PRO now or set a scheduled restart." & vbCrLf & _
                                                        "After restarting, the SP PRO may be inaccessible for a few minutes while" & vbCrLf & _
                                                        "the firmware is installing. During this time, the SP PRO alarm may sound."
    Private Const RESET_WARNING_BASIC As String = "After restarting, the SP PRO may be inaccessible for a few minutes while" & vbCrLf & _
                                                        "the firmware is installing. During this time, the SP PRO alarm may sound."
    Private Const ADVANCED_TITLE As String = "SP PRO Firmware Update - Manual Operation"
    Private Const BASIC_TITLE As String = "SP PRO Firmware Update"
    Private Const SWITCH_TO_ADVANCED As String = "Switch to Manual mode..."
    Private Const SWITCH_TO_BASIC As String = "Switch to Automatic mode..."
    Private Const INCLUDED As String = "Included "
    Private Const ERROR_FAILED_CRC32 As String = " Firmware failed CRC check."
    Private Const ERROR_FAILED_LENGTH As String = " Firmware is invalid."
    Private Const ERROR_FAILED_OPEN As String = " Firmware file failed to open."
    ''' <summary>
    ''' Until assigned, these TimeSpan fields are zero and TimeToRestart is DateTime.MinValue.
    ''' </summary>
    Private TimespanToInstallFirmware_SPPRO As TimeSpan
    Private TimespanToInstallFirmware_ACC As TimeSpan
    Private TimespanToRestart_SPPROandACC As TimeSpan
    Private TimeToRestart As DateTime
    Private MustWaitToInstallFirmwareForSPPRO As Boolean
    Private MustWaitToInstallFirmwareForACC As Boolean
    Private MultiPhaseGatewayIdOnFormLoad As UInt16
    Private LegacyMultiplePhaseSetting As UInt16
    Private LegacyEconoModeSetting As UInt16
    Private AllBiosResourceNames() As String
    Private AccBiosResourceName As String
End Class
