' Module-level constants, flags and message text shared by the display code. Most values are
' public (Friend) so that other modules can read and set them. The text fields are joined to build
' user messages.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Math
Imports System.Windows.Forms


Imports SP_LINK.mDataConvert
Imports SP_LINK.mDeclarations
Imports SP_LINK.mSetupSeoPeak
Imports SP_LINK.mSetupSeoRestoreVoltage
Partial Module mDataDisplay

#Region "CONSTANTS"

    ''' <summary>
    ''' Temperatures are shown with no decimal places.
    ''' </summary>
    Friend Const TemperatureDecimalPlaces As UShort = 0

    ''' <summary>
    ''' The load-power constant (6) is three times the value (2) used for power, battery current and
    ''' battery volts.
    ''' </summary>
    Friend Const TimeConstantValueForDisplayingPower As Single = 2

    Friend Const TimeConstantValueForDisplayingLoadPower As Single = 6

    Friend Const TimeConstanValuetForDisplayingBatteryCurrent As Single = 2

    Friend Const TimeConstanValuetForDisplayingBatteryVolts As Single = 2

#End Region

#Region "VARIABLES"

    Friend SeoIsActive As Boolean = False
    Friend NetworkPowerMeterExists As Boolean = False

    'THIS VALUE IS USED TO USEFUL FOR FORCING AN IMMEDIATE FILTER RESPONSE (OR MORE LIKELY AN IMMEDIATE UPDATE OF FILTERED VALUE)
    'SIMPLY SET THE FILTER VALUE TO THIS AT THE NEXT CALL TO THE FILTER FUNCTION
    Friend InstantFilterUpdate_QV As Boolean = False
    ''' <summary>
    ''' Each of these flags works like the QV flag above. Because they are separate Booleans, the DV
    ''' "now" path and the DV multi-phase path can each be forced on its own.
    ''' </summary>
    Friend InstantFilterUpdate_DV_Now As Boolean = False
    Friend InstantFilterUpdate_DV_MultiPhase As Boolean = False

#End Region

#Region "PRIVATE VARIABLES"

    ' Strings to enable assignment of text to inverter specific settings
    Private NoOutputAssignedString As String
    ''' <summary>
    ''' These fields have no initializers, so each stays Nothing until it is assigned a value.
    ''' </summary>
    Private Relay1OutputString As String
    Private Relay2OutputString As String
    Private Relay3OutputString As String
    Private Relay4OutputString As String
    Private Opto1OutputString As String
    Private Opto2OutputString As String
    Private Opto3OutputString As String
    Private Opto1InputString As String
    Private Opto2InputString As String
    Private Opto3InputString As String
    Private Opto4InputString As String
    Private Analog1InputString As String
    Private Analog2InputString As String
    ''' <summary>
    ''' This ConfDiag group has one field for every output and input field above, with the same
    ''' order and names plus a prefix.
    ''' </summary>
    Private ConfDiagNoOutputAssignedString As String
    Private ConfDiagRelay1OutputString As String
    Private ConfDiagRelay2OutputString As String
    Private ConfDiagRelay3OutputString As String
    Private ConfDiagRelay4OutputString As String
    Private ConfDiagOpto1OutputString As String
    Private ConfDiagOpto2OutputString As String
    Private ConfDiagOpto3OutputString As String
    Private ConfDiagOpto1InputString As String
    Private ConfDiagOpto2InputString As String
    Private ConfDiagOpto3InputString As String
    Private ConfDiagOpto4InputString As String
    Private ConfDiagAnalog1InputString As String
    Private ConfDiagAnalog2InputString As String

#End Region


#Region "_______MULTI INVERTER CONFIGURATION SCREEN___________"

#Region "AUTO CONFIGURATION"

#End Region

    ''' <summary>
    ''' Each message ends with two CRLFs, so messages can be joined with a blank line between them.
    ''' </summary>
    Friend INVERTER_IS_UNCOMMISIONED As String = "The SP PRO has no configuration set." & vbCrLf & vbCrLf
    Friend INVERTER_SIC_SIS_MISMATCH As String = "The SP PRO has a firmware that does not support the current configuration." & vbCrLf & vbCrLf
    Friend INVERTER_SIC_SIS_MISMATCH_MULTI As String = "One or more SP PROs has a firmware that does not support its current configuration." & vbCrLf & vbCrLf
    ''' <summary>
    ''' This text is set once, when the module starts up, from operational event value 78. It is
    ''' trimmed before the line breaks are added.
    ''' </summary>
    Friend INVERTER_SEO_IS_ACTIVE As String = Trim(fnConvertOperationalEventValueToString(78)) & (vbCrLf & vbCrLf)

#End Region

#Region "BMS VARIABLES"

    Friend BMSModuleToRead As Integer = 1
    ''' <summary>
    ''' The count is a UInt16, so it can never be negative.
    ''' </summary>
    Friend BmsNumberOfModules As UInt16 = 0

#End Region

End Module
