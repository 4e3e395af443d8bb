' Declares one part of a Windows Forms window class: the controls on generator settings, the
' summary and next-action panes, and the wizard step labels, plus the class-level state and
' constants behind battery and generator sizing. Only fields and constants appear here; the
' members are spread across partial declarations of the same class, and code elsewhere in the
' class reads and writes them. The constants group product names by battery family, and each
' family is followed by its device-count limit.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form

#Region "Advanced Site Declaration."
    ''' <summary>
    ''' Container for the form's components, which Windows Forms disposes together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents gbGenLockout As GroupBox
    ''' <summary>
    ''' Hour pickers for generator lockout, declared as a stop/start pair that code uses together.
    ''' </summary>
    Friend WithEvents dtpGenLockoutStopHour As DateTimePicker
    Friend WithEvents dtpGenLockoutStartHour As DateTimePicker
    Friend WithEvents chkGenLockout As CheckBox
    Friend WithEvents Label43 As Label
    ''' <summary>
    ''' Numeric state-of-charge values for overriding the lockout, with a start and stop pair.
    ''' </summary>
    Friend WithEvents nudGenLockoutOverrideStartSoC As NumericUpDown
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents nudGenLockoutOverrideStopSoC As NumericUpDown
    Friend WithEvents Label45 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label48 As Label
    ''' <summary>
    ''' Two low-battery start thresholds: one under full load and one under no load.
    ''' </summary>
    Friend WithEvents nudGen_LowBatteryToStartGenFullLoad As NumericUpDown
    Friend WithEvents nudGen_LowBatteryToStartGenNoLoad As NumericUpDown
    Friend WithEvents Label11 As Label
    ''' <summary>
    ''' Three generator modes: none, manual and auto.
    ''' </summary>
    Friend WithEvents rbGenNone As RadioButton
    Friend WithEvents rbGenManual As RadioButton
    Friend WithEvents rbGenAuto As RadioButton
    Friend WithEvents Label29 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents rtbSummary As RichTextBox
    Friend WithEvents lblStep8 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents lblGen1 As Label
    Friend WithEvents lblGen4 As Label
    Friend WithEvents lblGen2 As Label
    Friend WithEvents lblGen3 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents lblStep7 As Label
    Friend WithEvents lblGenRecommended As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lblGenStopOverride7Days As Label
    Friend WithEvents lblMinBatteryWarningApplication As Label
    Friend WithEvents lblMinBatteryWarningBatt As Label
    Friend WithEvents chkMaxGrid As CheckBox
    Friend WithEvents lblMaxGridDesc As Label
    Friend WithEvents rtbNextAction As RichTextBox
#End Region

    ''' <summary>
    ''' Mutable generator size value, kept between calls on the form instead of being recomputed.
    ''' </summary>
    Private MaxGenSize As Single
    Private Const IslandingPowerForAbbPvi As Single = 0.5F
    ''' <summary>
    ''' Declared as Decimal while the nearby rating constants are Single, so arithmetic that mixes
    ''' them needs an explicit conversion.
    ''' </summary>
    Private SupportRatingAtCRating As Decimal
    ''' <summary>
    ''' C-rating per chemistry: 10 for lead and 3 for lithium.
    ''' </summary>
    Private Const BatteryCRatingLead As Single = 10.0F
    Private Const BatteryCRatingLithium As Single = 3.0F
    ''' <summary>
    ''' Charge-percent limits per chemistry: 60 for lead and 200 for lithium, so lithium values
    ''' above 100 are within this limit.
    ''' </summary>
    Private Const MaxChargePercentLead As Integer = 60
    Private Const MaxChargePercentLithium As Integer = 200
    ''' <summary>
    ''' Multiplier of 1.25, so a value of 4 scales to 5.
    ''' </summary>
    Private Const PowerFactor As Single = 1.25F
    ''' <summary>
    ''' Holds the current battery kit choice. It is Nothing until code assigns it.
    ''' </summary>
    Private SelectedBatteryKit As BatteryKit
    ''' <summary>
    ''' Combo text that is compared as an exact string, so changing it changes every match against
    ''' the selected text.
    ''' </summary>
    Private Const ComboSelectText As String = "Select from list..."
    Private Const NoDevicesText As String = "<No devices detected>"
    ''' <summary>
    ''' Not initialized here, so it stays Nothing until it is assigned.
    ''' </summary>
    Private ESGMRU As ESGMRUManager
    ''' <summary>
    ''' Friend, unlike the Private constants, so other code in the same assembly can read this
    ''' length limit.
    ''' </summary>
    Friend Const MaxFilenameDisplayLength As Integer = 50
    ''' <summary>
    ''' Display names for products. Each constant name drops the punctuation of its text, so
    ''' MG0240A1 holds "myGrid MG0240A-1".
    ''' </summary>
    Private Const MG008024S6 As String = "myGrid MG008024-S6"
    Private Const MG016024S6 As String = "myGrid MG016024-S6"
    Private Const MG016048S6 As String = "myGrid MG016048-S6"
    Private Const MG032048S6 As String = "myGrid MG032048-S6"
    Private Const MG040120S6 As String = "myGrid MG040120-S6"
    Private Const MG080120S6 As String = "myGrid MG080120-S6"
    Private Const MG0240A As String = "myGrid MG0240A"
    Private Const MG0240B As String = "myGrid MG0240B"
    Private Const MG0241A As String = "myGrid MG0241A"
    Private Const MG0241B As String = "myGrid MG0241B"
    Private Const MG0481A As String = "myGrid MG0481A"
    Private Const MG0481B As String = "myGrid MG0481B"
    Private Const MG0482A As String = "myGrid MG0482A"
    Private Const MG0482B As String = "myGrid MG0482B"
    Private Const MG1200A As String = "myGrid MG1200A"
    Private Const MG1200B As String = "myGrid MG1200B"
    Private Const MG1200C As String = "myGrid MG1200C"
    Private Const MG1201A As String = "myGrid MG1201A"
    Private Const MG1201B As String = "myGrid MG1201B"
    Private Const MG1202A As String = "myGrid MG1202A"
    Private Const MG1202B As String = "myGrid MG1202B"
    Private Const MG1202C As String = "myGrid MG1202C"
    Private Const MG0240A1 As String = "myGrid MG0240A-1"
    Private Const MG0240B1 As String = "myGrid MG0240B-1"
    Private Const MG0241A1 As String = "myGrid MG0241A-1"
    Private Const MG0241B1 As String = "myGrid MG0241B-1"
    Private Const MG0481A1 As String = "myGrid MG0481A-1"
    Private Const MG0481B1 As String = "myGrid MG0481B-1"
    Private Const MG0482A1 As String = "myGrid MG0482A-1"
    Private Const MG0482B1 As String = "myGrid MG0482B-1"
    Private Const MG1201A1 As String = "myGrid MG1201A-1"
    Private Const MG1201B1 As String = "myGrid MG1201B-1"
    Private Const RESU3 As String = "LG Chem RESU3.3"
    Private Const RESU6 As String = "LG Chem RESU6.5"
    Private Const RESU10 As String = "LG Chem RESU10"
    Private Const RESU13 As String = "LG Chem RESU13"
    ''' <summary>
    ''' Combined entries join two product names with " + ", and both halves may be the same model.
    ''' </summary>
    Private Const RESU3_3 As String = "LG Chem RESU3.3 + RESU3.3"
    Private Const RESU6_6 As String = "LG Chem RESU6.5 + RESU6.5"
    Private Const RESU10_10 As String = "LG Chem RESU10 + RESU10"
    Private Const RESU13_13 As String = "LG Chem RESU13 + RESU13"
    Private Const RESU6_3 As String = "LG Chem RESU6.5 + RESU3.3"
    Private Const RESU10_3 As String = "LG Chem RESU10 + RESU3.3"
    Private Const RESU10_6 As String = "LG Chem RESU10 + RESU6.5"
    Private Const M4863P3S4 As String = "LG Chem M4863P3S4"
    Private Const M4863P3S5 As String = "LG Chem M4863P3S5"
    Private Const M48126P3S7 As String = "LG Chem M48126P3S7"
    ''' <summary>
    ''' Device-count limits follow each family's names: 10 here for the preceding LG Chem group.
    ''' </summary>
    Private Const LGRack_MaxDevices As Integer = 10
    Private Const ZBM2 As String = "RedFlow ZBM2"
    Private Const ZBM2_MaxDevices As Integer = 10
    Private Const Pylon_US2000 As String = "Pylontech US2000"
    Private Const Pylon_US3000 As String = "Pylontech US3000"
    Private Const Pylon_MaxDevices As Integer = 32
    Private Const GenZ_040 As String = "genZ GC48V-040LFP"
    Private Const GenZ_060 As String = "genZ GC48V-060LFP"
    Private Const GenZ_MaxDevices As Integer = 100
    Private Const SONNEN_6 As String = "Sonnenschein@Home Lithium 6.8"
    Private Const SONNEN_9 As String = "Sonnenschein@Home Lithium 9.0"
    ''' <summary>
    ''' A single limit of 12 shared by both Sonnenschein entries.
    ''' </summary>
    Private Const SONNEN_69_MaxDevices As Integer = 12
    Private Const BBOX025 As String = "BYD B-Plus 2.5 Module"
    Private Const BBOX035 As String = "BYD B-Plus L 3.5 Module"
    ''' <summary>
    ''' Named after the 3.5 module only, although it follows both B-Plus entries.
    ''' </summary>
    Private Const BBOX035_MaxDevices As Integer = 12
    Private Const BBOX138 As String = "BYD Battery-Box Pro 13.8"
    Private Const BBOX165 As String = "BYD Battery-Box Pro 16.5"
    Private Const BBOX050 As String = "BYD B-Box 5.0"
    Private Const BBOX075 As String = "BYD B-Box 7.5"
    Private Const BBOX100 As String = "BYD B-Box 10.0"
    Private Const BBOX125 As String = "BYD B-Box 12.5"
    ''' <summary>
    ''' A limit of 32 that follows the Battery-Box Pro and B-Box names.
    ''' </summary>
    Private Const BBOX_MaxDevices As Integer = 32

End Class
