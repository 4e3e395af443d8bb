' Declares module-wide tables and constants that the rest of the program shares: seven
' two-dimensional string tables, UInt16 version numbers for settings, memory-map and log formats,
' four setting-count constants, and several hundred UInt32 values that each name one word in the
' device's address space. The addresses form separate regions. &HA000–&HA3FF holds live, status,
' counter and log-descriptor values. &HC000–&HC2FF holds the common, application, battery and
' service settings blocks. &HC500 and &HCA00 hold firmware and commissioning words, &HC800–&HC8FF
' the scheduler, and &HD000–&HDFFF module, converter, multi-phase and accessory values. Every
' settings block ends with a parameter-count word and a checksum word, and each count constant
' equals the offset of its block's Last…Address marker from the block base. The module has no
' methods, so no call order applies, but the tables stay Nothing until other code fills them.
Option Strict On
Option Explicit On

Partial Module DefaultSettingsTemplate
    ''' <summary>
    ''' Declared without bounds, so the field holds Nothing until other code assigns an array or
    ''' uses ReDim on it, and indexing it before then throws NullReferenceException. Because the
    ''' type is String(,), anything assigned must be a rank-two string array; Option Strict rejects
    ''' a one-dimensional array at compile time.
    ''' </summary>
    Friend ApplicationSettingDefaults(,) As String ' Holds the application settings in string form Includes both visible and hidden Indexed by Application Setting constants
    ''' <summary>
    ''' Has the same lifetime rule as ApplicationSettingDefaults: it stays Nothing until assigned,
    ''' and only a rank-two String array fits. Nothing in this module fixes its bounds, so any code
    ''' that indexes it with the battery address constants depends on whoever fills it.
    ''' </summary>
    Friend BatterySettingDefaults(,) As String
    ''' <summary>
    ''' A two-dimensional String table. It is empty (Nothing) at start-up, and the constants here
    ''' place no limit on its shape.
    ''' </summary>
    Friend DefaultConfigurationFile(,) As String
    ''' <summary>
    ''' Holds the site-file template as a rank-two String array once assigned.
    ''' SiteFileSettingsVersionNumber below is the only site-file constant this module declares.
    ''' </summary>
    Friend DefaultSiteFileTemplate(,) As String

    ''' <summary>
    ''' These three log templates follow the same rule as the settings tables: no bounds, Nothing
    ''' until assigned. The three log-format version numbers further down carry matching names, but
    ''' nothing in this module links a template to a version.
    ''' </summary>
    Friend DetailedDataTemplate(,) As String
    Friend DailySummaryDataTemplate(,) As String
    Friend EventDataTemplate(,) As String


    ''' <summary>
    ''' Equals AddLastApplicationTypeConfigAddress minus the application block base: &amp;HC178 −
    ''' &amp;HC100 = &amp;H78 = 120. In other words, it counts the addresses from
    ''' AddPeriodicEqualise up to, but not including, the Last marker. A setting inserted before the
    ''' marker moves the marker up by one, so this value must rise with it or the two stop agreeing.
    ''' </summary>
    Friend Const NumberOfApplicationConfigSettings As Integer = 120

    ''' <summary>
    ''' Equals AddLastBatteryTypeConfigAddress minus the battery block base: &amp;HC1B9 − &amp;HC180
    ''' = &amp;H39 = 57. The battery block starts at AddLowDcShutDown0PercentLoad, so this counts
    ''' the 57 words from that address up to the marker.
    ''' </summary>
    Friend Const NumberOfBatteryConfigSettings As Integer = 57
    ''' <summary>
    ''' Equals AddLastCommonConfigAddress minus the common block base: &amp;HC0F0 − &amp;HC000 =
    ''' &amp;HF0 = 240. The count includes addresses that no constant names, such as &amp;HC007 and
    ''' &amp;HC03E, because it is a span and not a tally of declared constants.
    ''' </summary>
    Friend Const NumberOfCommonConfigSettings As Integer = 240
    ''' <summary>
    ''' Equals AddAddLastSchedulerSettingsAddress minus &amp;HC800: &amp;HC8C1 − &amp;HC800 =
    ''' &amp;HC1 = 193. Worked from the layout: 8 schedules × 23 words = 184, plus 8
    ''' ChargeOverrideACSource words = 192, plus AddSystemScheduleDeadLocation = 193. Adding a field
    ''' to every schedule would change all three terms.
    ''' </summary>
    Friend Const NumberOfSystemSchedulerSettings As Integer = 193
    ' SAME IN TEMPLATE BINARYFILE 
    Friend Const ConfigurationSettingsVersionNumber As UInt16 = 39
    ''' <summary>
    ''' Every version constant is UInt16, so each value must stay within 0..65535 and fits a single
    ''' 16-bit word. The name keeps its leading "m" as written. The address constants
    ''' AddConfigurationSettingsVersionNumber through AddLongTermLoggedDataFormatVersionNumber below
    ''' sit at consecutive words &amp;HA007–&amp;HA00C.
    ''' </summary>
    Friend Const mInverterMemoryMapVersionNumber As UInt16 = 23
    ' DIFFERENT IN TEMPLATE BINARYFILE
    Friend Const ServiceSettingsVersionNumber As UInt16 = 7

    ''' <summary>
    ''' The three log-format versions and the site-file version are plain UInt16 constants. Nothing
    ''' in this module compares them or ties them to the log template tables above.
    ''' </summary>
    Friend Const EventLoggedDataFormatVersionNumber As UInt16 = 3
    Friend Const DetailedLoggedDataFormatVersionNumber As UInt16 = 3
    Friend Const DailySummaryLoggedDataFormatVersionNumber As UInt16 = 5
    ''' <summary>
    ''' SiteFileSettingsVersionNumber is the only version here with no matching Add… address
    ''' constant; the other versions' names reappear among the &amp;HA007–&amp;HA00C addresses.
    ''' </summary>
    Friend Const SiteFileSettingsVersionNumber As UInt16 = 8


    ''' <summary>
    ''' The trailing &amp; types the literal as Long. As a constant it converts to the same UInt32
    ''' value that the unsuffixed literals from AddShunt1IntenalUnits onward produce, so the suffix
    ''' does not change any stored address. This is the lowest address in the &amp;HA000 region.
    ''' </summary>
    Friend Const AddCommPortActive As UInt32 = &HA000&
    ''' <summary>
    ''' Values go up by one per constant from &amp;HA000 through &amp;HA032 onward, so each constant
    ''' here names a single word and neighbouring names are adjacent words.
    ''' </summary>
    Friend Const AddPasswordAckInstallerSettings As UInt32 = &HA001&

    ' addressing constants for non-string configuration information
    Friend Const AddPassCodeStatus As UInt32 = &HA002&
    ''' <summary>
    ''' The memory-view passcode and its status take consecutive words &amp;HA003 and &amp;HA004,
    ''' directly after AddPassCodeStatus at &amp;HA002.
    ''' </summary>
    Friend Const AddMemViewPasscode As UInt32 = &HA003&
    Friend Const AddMemViewPasscodeStatus As UInt32 = &HA004&
    ''' <summary>
    ''' Baud rates for ports 1 and 2 sit at consecutive words. The settings block has its own
    ''' baud-rate addresses, AddPort1Baudrate at &amp;HC086 and AddPort2Baudrate at &amp;HC08C,
    ''' which are different words from these.
    ''' </summary>
    Friend Const AddCommPort1BaudRate As UInt32 = &HA005&
    Friend Const AddCommPort2BaudRate As UInt32 = &HA006&

    ''' <summary>
    ''' Six version-number addresses follow in this order: configuration, service, memory map,
    ''' event, short-term log, long-term log. The last two use ShortTerm and LongTerm in their
    ''' names, while the format constants above use Detailed and DailySummary, and nothing in the
    ''' code links the two sets of names.
    ''' </summary>
    Friend Const AddConfigurationSettingsVersionNumber As UInt32 = &HA007&
    ''' <summary>
    ''' Lies one word after the configuration version address. Any new version address added to this
    ''' run would have to go after &amp;HA00C, because &amp;HA00D is already taken by
    ''' AddSPLinkDisconnectingComms1.
    ''' </summary>
    Friend Const AddServiceSettingsVersionNumber As UInt32 = &HA008&
    Friend Const AddInverterMemoryMapVersionNumber As UInt32 = &HA009&
    Friend Const AddEventLoggedDataFormatVersionNumber As UInt32 = &HA00A&
    Friend Const AddShortTermLoggedDataFormatVersionNumber As UInt32 = &HA00B&
    ''' <summary>
    ''' Closes the version run at &amp;HA00C. The next constants resume per-port values.
    ''' </summary>
    Friend Const AddLongTermLoggedDataFormatVersionNumber As UInt32 = &HA00C&


    ''' <summary>
    ''' Port-specific values come in pairs in this region, with port 1 at the lower word and port 2
    ''' one above. The same pattern holds for the remaining-message-slot pair at
    ''' &amp;HA00F/&amp;HA010.
    ''' </summary>
    Friend Const AddSPLinkDisconnectingComms1 As UInt32 = &HA00D&
    ''' <summary>
    ''' Port 2 companion of the word above, at &amp;HA00E.
    ''' </summary>
    Friend Const AddSPLinkDisconnectingComms2 As UInt32 = &HA00E&

    ' addresses for comms data
    ' addresses for comms data
    Friend Const AddRemainingMessageSlotsComms1 As UInt32 = &HA00F&
    ''' <summary>
    ''' Port 2 slot count at &amp;HA010, one above the port 1 count at &amp;HA00F.
    ''' </summary>
    Friend Const AddRemainingMessageSlotsComms2 As UInt32 = &HA010&
    ' hidden numeric settings
    Friend Const AddAlarmBeeperStatus As UInt32 = &HA011&


    'Shunt intenal units settings
    Friend Const AddShunt1IntenalUnits As UInt32 = &HA012
    ''' <summary>
    ''' From AddShunt1IntenalUnits onward the literals drop the &amp; suffix. Shunt 1 and shunt 2
    ''' variants stay adjacent, at &amp;HA012 and &amp;HA013.
    ''' </summary>
    Friend Const AddShunt2IntenalUnits As UInt32 = &HA013

    ''' <summary>
    ''' The run continues at one word per constant, from &amp;HA014 to &amp;HA016.
    ''' </summary>
    Friend Const AddEsoIsActive As UInt32 = &HA014
    Friend Const AddStringInverterSupport As UInt32 = &HA015
    ''' <summary>
    ''' A single flag word at &amp;HA016. The comms-card identity words that follow start at
    ''' &amp;HA017.
    ''' </summary>
    Friend Const AddCommsCardPresent As UInt32 = &HA016

    ''' <summary>
    ''' A two-word value: the _LoWord constant always takes the lower address and the _HiWord the
    ''' next one up. Every Lo/Hi pair in this module keeps that order, so code reading a pair can
    ''' rely on Hi = Lo + 1.
    ''' </summary>
    Friend Const AddCommsCardSerialNumber_LoWord As UInt32 = &HA017
    Friend Const AddCommsCardSerialNumber_HiWord As UInt32 = &HA018

    ''' <summary>
    ''' Revision and mod-status words for the comms card follow the serial pair at &amp;HA019 and
    ''' &amp;HA01A.
    ''' </summary>
    Friend Const AddCommsCardRevNumber As UInt32 = &HA019
    Friend Const AddCommsCardModStatusNumber As UInt32 = &HA01A

    ''' <summary>
    ''' Two software-version words, one live and one stored, at adjacent addresses &amp;HA01B and
    ''' &amp;HA01C.
    ''' </summary>
    Friend Const AddCommsCardSoftwareVersion As UInt32 = &HA01B
    Friend Const AddCommsCardStoredSoftwareVersion As UInt32 = &HA01C

    ''' <summary>
    ''' &amp;HA01D to &amp;HA01F are named AddUnlockSPLINKcomms followed by two spares. The spares
    ''' still hold addresses, so new values cannot reuse them without renaming.
    ''' </summary>
    Friend Const AddUnlockSPLINKcomms As UInt32 = &HA01D
    Friend Const AddCommsCardSpare3 As UInt32 = &HA01E
    Friend Const AddCommsCardSpare4 As UInt32 = &HA01F

    ''' <summary>
    ''' A single word at &amp;HA020. The battery-settings block further down refers to this name in
    ''' an existing comment, but its value places it in the &amp;HA0xx region.
    ''' </summary>
    Friend Const AddEfficiencyIndex As UInt32 = &HA020

    ''' <summary>
    ''' A factory-locked flag at &amp;HA021. A separate shadow constant,
    ''' AddFactoryLockedBatterylessModeShadow, sits at &amp;HA390.
    ''' </summary>
    Friend Const AddFactoryLockedBatterylessMode As UInt32 = &HA021

    ''' <summary>
    ''' A single word at &amp;HA022, between the batteryless-mode flag and the AddConfig_ run.
    ''' </summary>
    Friend Const AddExportPowerFactoryLimitForSpLink As UInt32 = &HA022

    ''' <summary>
    ''' The AddConfig_ run takes &amp;HA023–&amp;HA027. These words are distinct from the similarly
    ''' named settings AddKacoModeCommPort (&amp;HC142), AddGeneratorControl (&amp;HC101),
    ''' AddExpansionCardEnabled (&amp;HC206) and AddApplicationType (&amp;HC000), so swapping one
    ''' name for another changes which word is read.
    ''' </summary>
    Friend Const AddConfig_KacoComPort As UInt32 = &HA023
    Friend Const AddConfig_NumberOfKacos As UInt32 = &HA024
    Friend Const AddConfig_GeneratorControl As UInt32 = &HA025
    Friend Const AddConfig_ExpansionCardInstalled As UInt32 = &HA026
    ''' <summary>
    ''' Lies at &amp;HA027, while the settings-block entry with a near-identical name,
    ''' AddApplicationType, lies at &amp;HC000.
    ''' </summary>
    Friend Const AddConfig_ApplicationType As UInt32 = &HA027
    ''' <summary>
    ''' Six scale words run consecutively from &amp;HA028 to &amp;HA02D: AC volts, AC current, DC
    ''' volts, DC current, temperature and internal voltages. Nothing here states what each scale
    ''' multiplies.
    ''' </summary>
    Friend Const AddCommonScaleForAcVolts As UInt32 = &HA028
    Friend Const AddCommonScaleForAcCurrent As UInt32 = &HA029
    Friend Const AddCommonScaleForDcVolts As UInt32 = &HA02A
    Friend Const AddCommonScaleForDcCurrent As UInt32 = &HA02B

    ''' <summary>
    ''' Continues the scale run at &amp;HA02C and &amp;HA02D.
    ''' </summary>
    Friend Const AddCommonScaleForTemperature As UInt32 = &HA02C
    Friend Const AddCommonScaleForInternalVoltages As UInt32 = &HA02D

    ''' <summary>
    ''' The DC battery power is a Lo/Hi pair at &amp;HA02F/&amp;HA030, but AddDCVolts and
    ''' AddDCInverterPower are single words.
    ''' </summary>
    Friend Const AddDCVolts As UInt32 = &HA02E
    Friend Const AddDCBatteryPower_LoWord As UInt32 = &HA02F
    Friend Const AddDCBatteryPower_HiWord As UInt32 = &HA030
    ''' <summary>
    ''' A single word at &amp;HA031, just before AddVersionNumber at &amp;HA032.
    ''' </summary>
    Friend Const AddDCInverterPower As UInt32 = &HA031


    ' addresses for configuration data
    Friend Const AddVersionNumber As UInt32 = &HA032
    ''' <summary>
    ''' The build date spans two words, numbered 1 and 2, at &amp;HA033 and &amp;HA034. AddBuildTime
    ''' is one word. Nothing here gives the encoding of either.
    ''' </summary>
    Friend Const AddBuildDate1 As UInt32 = &HA033
    Friend Const AddBuildDate2 As UInt32 = &HA034
    Friend Const AddBuildTime As UInt32 = &HA035
    ''' <summary>
    ''' A single word at &amp;HA036. It is separate from AddVersionNumber at &amp;HA032.
    ''' </summary>
    Friend Const AddGridFirmwareVersion As UInt32 = &HA036

    ''' <summary>
    ''' Seven temperature and fan values run from &amp;HA037 to &amp;HA03D, each one word.
    ''' AddInletAirTemperature continues the run at &amp;HA03E.
    ''' </summary>
    Friend Const AddHalfBridge1HeatsinkTemperature As UInt32 = &HA037
    Friend Const AddHalfBridge2HeatsinkTemperature As UInt32 = &HA038
    ''' <summary>
    ''' The name marks an averaged load-power value. It is still a single word at &amp;HA039, not a
    ''' Lo/Hi pair.
    ''' </summary>
    Friend Const AddExpAverageType1AverageInverterLoadPower As UInt32 = &HA039
    Friend Const AddDesiredFanSpeed As UInt32 = &HA03A
    Friend Const AddControlBoardTemperature As UInt32 = &HA03B
    Friend Const AddBatteryTemperature As UInt32 = &HA03C
    Friend Const AddTransformerTemperature As UInt32 = &HA03D
    '0  address for inlet air temperature
    Friend Const AddInletAirTemperature As UInt32 = &HA03E
    ''' <summary>
    ''' The total run-hours counter is a Lo/Hi pair at &amp;HA03F/&amp;HA040. AddInverterRunHrsAcc
    ''' further down, at &amp;HA0C1, is a separate single word.
    ''' </summary>
    Friend Const AddInverterRunHrsTotalAcc_LoWord As UInt32 = &HA03F
    Friend Const AddInverterRunHrsTotalAcc_HiWord As UInt32 = &HA040
    ''' <summary>
    ''' Fan life and fan speed are single words at &amp;HA041 and &amp;HA042. AddResetFanLife at
    ''' &amp;HA23A is a separate command word.
    ''' </summary>
    Friend Const AddFanLife As UInt32 = &HA041
    Friend Const AddFanSpeed As UInt32 = &HA042
    ' Capacitor pre-manage addresses
    Friend Const AddCapacitorLifeConsumedPM1 As UInt32 = &HA043
    ''' <summary>
    ''' Capacitor life for power modules 1 and 2 takes adjacent words &amp;HA043 and &amp;HA044.
    ''' Module 2 is always module 1 plus one.
    ''' </summary>
    Friend Const AddCapacitorLifeConsumedPM2 As UInt32 = &HA044
    ''' <summary>
    ''' The battery charge-state values run consecutively from &amp;HA045 to &amp;HA04A.
    ''' AddChargeStatusForNow at &amp;HA07C and AddChargerStatus at &amp;HA075 are different words.
    ''' </summary>
    Friend Const AddChargeStatus As UInt32 = &HA045
    Friend Const AddBatteryMidPoint As UInt32 = &HA046
    Friend Const AddDaysSinceEqualise As UInt32 = &HA047
    Friend Const AddDaystoEqualise As UInt32 = &HA048
    Friend Const AddChargeIndex As UInt32 = &HA049
    Friend Const AddBatteryCableLoss As UInt32 = &HA04A
    ''' <summary>
    ''' Digital output n (1..7) is at &amp;HA04B + (n − 1). For example, output 7 = &amp;HA04B + 6 =
    ''' &amp;HA051. The inputs follow straight after, with input n (1..4) at &amp;HA052 + (n − 1).
    ''' </summary>
    Friend Const AddDigitalOutStatus1 As UInt32 = &HA04B
    Friend Const AddDigitalOutStatus2 As UInt32 = &HA04C
    Friend Const AddDigitalOutStatus3 As UInt32 = &HA04D
    Friend Const AddDigitalOutStatus4 As UInt32 = &HA04E
    Friend Const AddDigitalOutStatus5 As UInt32 = &HA04F
    Friend Const AddDigitalOutStatus6 As UInt32 = &HA050
    Friend Const AddDigitalOutStatus7 As UInt32 = &HA051
    ''' <summary>
    ''' Input 1 begins one word past output 7, so adding an eighth output here would collide with
    ''' input 1.
    ''' </summary>
    Friend Const AddDigitalInStatus1 As UInt32 = &HA052
    Friend Const AddDigitalInStatus2 As UInt32 = &HA053
    Friend Const AddDigitalInStatus3 As UInt32 = &HA054
    Friend Const AddDigitalInStatus4 As UInt32 = &HA055
    ''' <summary>
    ''' Two general-purpose words, &amp;HA056 and &amp;HA057.
    ''' </summary>
    Friend Const AddGeneralPurpose1 As UInt32 = &HA056
    Friend Const AddGeneralPurpose2 As UInt32 = &HA057
    ''' <summary>
    ''' The AC inverter power is a Lo/Hi pair at &amp;HA058/&amp;HA059. The reactive power that
    ''' follows is a single word.
    ''' </summary>
    Friend Const AddACInverterPower_LoWord As UInt32 = &HA058
    Friend Const AddACInverterPower_HiWord As UInt32 = &HA059
    Friend Const AddInverterReactivePower As UInt32 = &HA05A
    ''' <summary>
    ''' Battery sense volts and battery volts are separate single words at &amp;HA05B and
    ''' &amp;HA05C. The quick-view copy AddQuickView_BatteryVolts is at &amp;HA0EB.
    ''' </summary>
    Friend Const AddBatterySenseVolts As UInt32 = &HA05B
    Friend Const AddBatteryVolts As UInt32 = &HA05C
    ''' <summary>
    ''' Each identity group runs serial Lo, serial Hi, revision, mod status. The unit's group starts
    ''' with a model word at &amp;HA05D. The control PCA group starts at &amp;HA062 and has no model
    ''' word.
    ''' </summary>
    Friend Const AddUnitModelNumber As UInt32 = &HA05D
    Friend Const AddUnitSerialNumber_LoWord As UInt32 = &HA05E
    Friend Const AddUnitSerialNumber_HiWord As UInt32 = &HA05F
    Friend Const AddUnitRevNumber_ReadOnly As UInt32 = &HA060
    Friend Const AddUnitModStatNumber_ReadOnly As UInt32 = &HA061
    ''' <summary>
    ''' Control PCA, PM1 and PM2 each take four words in the same order: serial Lo, serial Hi,
    ''' revision, mod status. PM1 starts at &amp;HA066 and PM2 at &amp;HA06A, so PM2 = PM1 + 4 for
    ''' every field.
    ''' </summary>
    Friend Const AddControlPCASerialNumber_LoWord As UInt32 = &HA062
    Friend Const AddControlPCASerialNumber_HiWord As UInt32 = &HA063
    Friend Const AddControlPCARevNumber As UInt32 = &HA064
    Friend Const AddControlPCAModStatNumber_ReadOnly As UInt32 = &HA065
    ''' <summary>
    ''' PM1 block: &amp;HA066–&amp;HA069.
    ''' </summary>
    Friend Const AddPM1SerialNumber_LoWord As UInt32 = &HA066
    Friend Const AddPM1SerialNumber_HiWord As UInt32 = &HA067
    Friend Const AddPM1RevNumber As UInt32 = &HA068
    Friend Const AddPM1ModStatNumber_ReadOnly As UInt32 = &HA069
    ''' <summary>
    ''' PM2 block: &amp;HA06A–&amp;HA06D, the same field order as PM1.
    ''' </summary>
    Friend Const AddPM2SerialNumber_LoWord As UInt32 = &HA06A
    Friend Const AddPM2SerialNumber_HiWord As UInt32 = &HA06B
    Friend Const AddPM2RevNumber As UInt32 = &HA06C
    Friend Const AddPM2ModStatNumber_ReadOnly As UInt32 = &HA06D

    ''' <summary>
    ''' Day counters and scheduler and capacity values continue one word each from &amp;HA06E.
    ''' </summary>
    Friend Const AddDaystoRecharge As UInt32 = &HA06E
    Friend Const AddDaysSinceInitial As UInt32 = &HA06F
    ''' <summary>
    ''' The live active-scheduler word at &amp;HA070 is separate from the scheduler settings region
    ''' at &amp;HC800.
    ''' </summary>
    Friend Const AddActiveScheduler As UInt32 = &HA070
    ''' <summary>
    ''' Four live capacity words, &amp;HA071–&amp;HA074. Their names match the per-schedule fields
    ''' AcInputCapacity, AcExportCapacity, InvDcChargeCapacity and InvDcSupportCapacity, but the
    ''' live order puts Charge before Support while each schedule puts Support before Charge.
    ''' </summary>
    Friend Const AddAcInputCapacity As UInt32 = &HA071
    Friend Const AddAcExportCapacity As UInt32 = &HA072
    Friend Const AddInvDcChargeCapacity As UInt32 = &HA073
    Friend Const AddInvDcSupportCapacity As UInt32 = &HA074
    Friend Const AddChargerStatus As UInt32 = &HA075
    ''' <summary>
    ''' Lockout flags and export target words continue to &amp;HA079.
    ''' </summary>
    Friend Const AddInverterLockoutActive As UInt32 = &HA076
    Friend Const AddAcInputLockoutActive As UInt32 = &HA077
    Friend Const AddExportOnDemandTarget As UInt32 = &HA078
    Friend Const AddSoCRecoveryIsActive As UInt32 = &HA079
    ''' <summary>
    ''' The phase load power is a Lo/Hi pair at &amp;HA07A/&amp;HA07B. AddLoadAcPower_LoWord/_HiWord
    ''' at &amp;HA093/&amp;HA094 is a different pair.
    ''' </summary>
    Friend Const AddLoadAcPowerPhase_LoWord As UInt32 = &HA07A
    Friend Const AddLoadAcPowerPhase_HiWord As UInt32 = &HA07B
    Friend Const AddChargeStatusForNow As UInt32 = &HA07C
    Friend Const AddAcOutStatus As UInt32 = &HA07D
    ''' <summary>
    ''' Generator start reason and running reason take adjacent words &amp;HA07E and &amp;HA07F.
    ''' </summary>
    Friend Const AddGeneratorStartReason As UInt32 = &HA07E
    Friend Const AddGeneratorRunningReason As UInt32 = &HA07F
    Friend Const AddAcSourceStatus As UInt32 = &HA080
    ''' <summary>
    ''' A single state-of-charge word at &amp;HA081. The quick-view copy is at &amp;HA0E6, and
    ''' AddMultiPhaseSoC and AddBmsStateOfCharge are at other addresses.
    ''' </summary>
    Friend Const AddBattSocPercent As UInt32 = &HA081
    Friend Const AddAcInputReactivePower As UInt32 = &HA082
    Friend Const AddDCCurrent As UInt32 = &HA083
    ''' <summary>
    ''' A battery-current Lo/Hi pair at &amp;HA084/&amp;HA085. The single word AddDCCurrent just
    ''' before it is separate.
    ''' </summary>
    Friend Const AddDCBatteryCurrent_LoWord As UInt32 = &HA084
    Friend Const AddDCBatteryCurrent_HiWord As UInt32 = &HA085
    ''' <summary>
    ''' Shunt amps for shunts 1 and 2 at &amp;HA086 and &amp;HA087, then shunt power for the same
    ''' two at &amp;HA088 and &amp;HA089. The quick-view group repeats this order at
    ''' &amp;HA0E2–&amp;HA0E5.
    ''' </summary>
    Friend Const AddShunt1Amps As UInt32 = &HA086
    Friend Const AddShunt2Amps As UInt32 = &HA087
    Friend Const AddShunt1Power As UInt32 = &HA088
    Friend Const AddShunt2Power As UInt32 = &HA089
    ''' <summary>
    ''' Generator power, its 5-minute average and generator RMS amps take &amp;HA08A–&amp;HA08C.
    ''' </summary>
    Friend Const AddACGeneratorPower As UInt32 = &HA08A


    Friend Const AddACGeneratorPower5minAvg As UInt32 = &HA08B

    Friend Const AddACGeneratorRmsAmps As UInt32 = &HA08C
    ''' <summary>
    ''' Input frequency is a single word. The maximum available input that follows is a Lo/Hi pair
    ''' at &amp;HA08E/&amp;HA08F.
    ''' </summary>
    Friend Const AddInputACHz As UInt32 = &HA08D
    Friend Const AddMaxAvailableInputkW_LoWord As UInt32 = &HA08E
    Friend Const AddMaxAvailableInputkW_HiWord As UInt32 = &HA08F
    ''' <summary>
    ''' Inverter RMS volts, RMS amps and frequency run from &amp;HA090 to &amp;HA092.
    ''' </summary>
    Friend Const AddACInverterRmsVolts As UInt32 = &HA090
    Friend Const AddACInverterRmsAmps As UInt32 = &HA091
    Friend Const AddInvFreq As UInt32 = &HA092
    ''' <summary>
    ''' The load AC power pair at &amp;HA093/&amp;HA094 is copied by
    ''' AddQuickView_LoadAcPower_LoWord/_HiWord at &amp;HA0E7/&amp;HA0E8.
    ''' </summary>
    Friend Const AddLoadAcPower_LoWord As UInt32 = &HA093
    Friend Const AddLoadAcPower_HiWord As UInt32 = &HA094
    Friend Const AddACGeneratorRmsVolts As UInt32 = &HA095
    Friend Const AddGeneratorStatus As UInt32 = &HA096
    ''' <summary>
    ''' Two averaged battery-load values, each a Lo/Hi pair: the 5-minute one at
    ''' &amp;HA097/&amp;HA098 and the 15-minute one at &amp;HA099/&amp;HA09A. Settings AddAcLoadKw…
    ''' and Add5MinAveBatteryPowerToStartGen are separate words in the settings block.
    ''' </summary>
    Friend Const Add5MinBattLoad_LoWord As UInt32 = &HA097
    Friend Const Add5MinBattLoad_HiWord As UInt32 = &HA098
    Friend Const Add15MinBattLoad_LoWord As UInt32 = &HA099
    Friend Const Add15MinBattLoad_HiWord As UInt32 = &HA09A
    ''' <summary>
    ''' A total word at &amp;HA09B is followed by one live power word per device. Device n (1..5) is
    ''' at &amp;HA09B + n, so device 5 is at &amp;HA0A0.
    ''' </summary>
    Friend Const AddTotalKacoAcPower As UInt32 = &HA09B
    Friend Const AddNowKaco1AcPower As UInt32 = &HA09C
    Friend Const AddNowKaco2AcPower As UInt32 = &HA09D
    Friend Const AddNowKaco3AcPower As UInt32 = &HA09E
    Friend Const AddNowKaco4AcPower As UInt32 = &HA09F
    Friend Const AddNowKaco5AcPower As UInt32 = &HA0A0
    ''' <summary>
    ''' The percent value comes in two forms at adjacent words: plain at &amp;HA0A1 and with-decimal
    ''' at &amp;HA0A2.
    ''' </summary>
    Friend Const AddNowKacoPercent As UInt32 = &HA0A1

    Friend Const AddNowKacoPercentWithDecimal As UInt32 = &HA0A2
    ''' <summary>
    ''' Packet error counter n (1..5) is at &amp;HA0A2 + n. The CRC error counters further down
    ''' follow the same indexing from &amp;HA0CC, that is &amp;HA0CB + n.
    ''' </summary>
    Friend Const AddKACO1PacketErrorCounter As UInt32 = &HA0A3
    Friend Const AddKACO2PacketErrorCounter As UInt32 = &HA0A4
    Friend Const AddKACO3PacketErrorCounter As UInt32 = &HA0A5
    Friend Const AddKACO4PacketErrorCounter As UInt32 = &HA0A6
    Friend Const AddKACO5PacketErrorCounter As UInt32 = &HA0A7

    ''' <summary>
    ''' A live external-control word at &amp;HA0A8. A separate setting-named word,
    ''' AddPowerOverrideExternalControlSetting, is at &amp;HA38A.
    ''' </summary>
    Friend Const AddPowerOverrideExternalControl As UInt32 = &HA0A8
    ''' <summary>
    ''' Two shadow words at &amp;HA0A9 and &amp;HA0AA. The non-shadow names
    ''' AddInstallerSetExportLimit (&amp;HCA0C) and AddBatteryPlusKacoSupportLimit (&amp;HCA0E) are
    ''' in the &amp;HCA00 region, and the shown code does not say how each pair relates.
    ''' </summary>
    Friend Const AddInstallerSetExportPowerShadow As UInt32 = &HA0A9
    Friend Const AddBatteryPlusKacoSupportLimitShadow As UInt32 = &HA0AA
    ''' <summary>
    ''' Per-phase generator power and per-phase device power are single words at &amp;HA0AB and
    ''' &amp;HA0AC.
    ''' </summary>
    Friend Const AddACGeneratorPowerPhase As UInt32 = &HA0AB
    Friend Const AddTotalKacoAcPowerPhase As UInt32 = &HA0AC
    Friend Const AddAcCapacitorPercentage As UInt32 = &HA0AD

    ''' <summary>
    ''' Today's DC energy comes as three Lo/Hi pairs, In, Out and NET, at &amp;HA0AF–&amp;HA0B4. The
    ''' running totals of the same three, at &amp;HA127–&amp;HA12C, use the same order.
    ''' </summary>
    Friend Const AddLoadVoltsHighFrequencyRipple As UInt32 = &HA0AE
    Friend Const AddDCkWhInToday_LoWord As UInt32 = &HA0AF
    Friend Const AddDCkWhInToday_HiWord As UInt32 = &HA0B0
    Friend Const AddDCkWhOutToday_LoWord As UInt32 = &HA0B1
    ''' <summary>
    ''' The suffix is spelled _hiWord here; it is still the Hi half of the Out pair at &amp;HA0B2.
    ''' </summary>
    Friend Const AddDCkWhOutToday_hiWord As UInt32 = &HA0B2
    Friend Const AddDCkWhNETToday_LoWord As UInt32 = &HA0B3
    Friend Const AddDCkWhNETToday_HiWord As UInt32 = &HA0B4
    ' battery
    Friend Const AddBattInkWhAcc_LoWord As UInt32 = &HA0B5
    ''' <summary>
    ''' Accumulated battery in and out energy take two Lo/Hi pairs at &amp;HA0B5–&amp;HA0B8. Their
    ''' quick-view copies are at &amp;HA0D8–&amp;HA0DB in the same order.
    ''' </summary>
    Friend Const AddBattInkWhAcc_HiWord As UInt32 = &HA0B6
    Friend Const AddBattOutkWhAcc_LoWord As UInt32 = &HA0B7
    Friend Const AddBattOutkWhAcc_HiWord As UInt32 = &HA0B8
    ''' <summary>
    ''' From here to &amp;HA0C2 each accumulator is a single word, even though the period counters
    ''' built on them further down use Lo/Hi pairs.
    ''' </summary>
    Friend Const AddInverterDCkWhAcc As UInt32 = &HA0B9
    Friend Const AddShunt1kWhAcc As UInt32 = &HA0BA
    Friend Const AddShunt2kWhAcc As UInt32 = &HA0BB
    Friend Const AddFloatHrsAcc As UInt32 = &HA0BC
    ''' <summary>
    ''' A time-stamp word at &amp;HA0BD. Its previous-value counterpart,
    ''' AddTimeFloatAchievedPrevious, is at &amp;HA1B2.
    ''' </summary>
    Friend Const AddTimeFloatAchieved As UInt32 = &HA0BD
    Friend Const AddACLoadkWhAcc As UInt32 = &HA0BE
    Friend Const AddACInputkWhAcc As UInt32 = &HA0BF
    Friend Const AddACInputHrsAcc As UInt32 = &HA0C0
    Friend Const AddInverterRunHrsAcc As UInt32 = &HA0C1
    ''' <summary>
    ''' Today's export accumulator at &amp;HA0C2. The quick-view copy is at &amp;HA0ED.
    ''' </summary>
    Friend Const AddAcExportAccumulatedToday As UInt32 = &HA0C2


    ''' <summary>
    ''' Today's peak power for shunts 1 and 2 at adjacent words. The previous-day peaks sit inside
    ''' the shunt energy blocks at &amp;HA146 and &amp;HA15B.
    ''' </summary>
    Friend Const AddShunt1PeakPowerToday As UInt32 = &HA0C3
    Friend Const AddShunt2PeakPowerToday As UInt32 = &HA0C4

    ''' <summary>
    ''' Device totals: energy at &amp;HA0C5 and peak at &amp;HA0C6. The period counters for the same
    ''' total begin at &amp;HA1CA and &amp;HA21D.
    ''' </summary>
    Friend Const AddTotalKacoKWhAcc As UInt32 = &HA0C5
    Friend Const AddTotalKacoKWPeak As UInt32 = &HA0C6

    ''' <summary>
    ''' Today's energy for device n (1..5) is at &amp;HA0C6 + n, from &amp;HA0C7 to &amp;HA0CB.
    ''' </summary>
    Friend Const AddTodayKaco1KWhAcc As UInt32 = &HA0C7
    Friend Const AddTodayKaco2KWhAcc As UInt32 = &HA0C8
    Friend Const AddTodayKaco3KWhAcc As UInt32 = &HA0C9
    Friend Const AddTodayKaco4KWhAcc As UInt32 = &HA0CA
    Friend Const AddTodayKaco5KWhAcc As UInt32 = &HA0CB

    ' KACO EXTERNAL BLOCK 2008
    Friend Const AddKACO1PacketCRCErrorCounter As UInt32 = &HA0CC
    ''' <summary>
    ''' CRC error counters continue the device indexing at &amp;HA0CB + n. Device 2 is at
    ''' &amp;HA0CD.
    ''' </summary>
    Friend Const AddKACO2PacketCRCErrorCounter As UInt32 = &HA0CD
    Friend Const AddKACO3PacketCRCErrorCounter As UInt32 = &HA0CE
    Friend Const AddKACO4PacketCRCErrorCounter As UInt32 = &HA0CF
    Friend Const AddKACO5PacketCRCErrorCounter As UInt32 = &HA0D0

    ''' <summary>
    ''' MPPT values take &amp;HA0D1–&amp;HA0D6. Charge amps and target amps are Lo/Hi pairs; target
    ''' volts and alarm flags are single words.
    ''' </summary>
    Friend Const AddMPPTTargetVolts As UInt32 = &HA0D1
    Friend Const AddMPPTAlarmFlags As UInt32 = &HA0D2
    Friend Const AddMPPTChargeAmps_LoWord As UInt32 = &HA0D3
    ''' <summary>
    ''' The Hi half here is spelled _HighWord; it is still the word right after its _LoWord, at
    ''' &amp;HA0D4.
    ''' </summary>
    Friend Const AddMPPTChargeAmps_HighWord As UInt32 = &HA0D4
    Friend Const AddMPPTTargetAmps_LoWord As UInt32 = &HA0D5
    ''' <summary>
    ''' Hi half of the target-amps pair at &amp;HA0D6. The name is shortened to MPPTargetAmps, but
    ''' its value pairs it with AddMPPTTargetAmps_LoWord.
    ''' </summary>
    Friend Const AddMPPTargetAmps_HiWord As UInt32 = &HA0D6


    ''' <summary>
    ''' The quick-view run takes 25 consecutive words, &amp;HA0D7–&amp;HA0EF. Each name repeats a
    ''' live value held elsewhere, for example AddACGeneratorRmsVolts at &amp;HA095. The two are
    ''' separate addresses, so changing one constant does not move the other.
    ''' </summary>
    Friend Const AddQuickView_ACGeneratorRmsVolts As UInt32 = &HA0D7
    Friend Const AddQuickView_BattInkWhAcc_LoWord As UInt32 = &HA0D8
    Friend Const AddQuickView_BattInkWhAcc_HiWord As UInt32 = &HA0D9
    Friend Const AddQuickView_BattOutkWhAcc_LoWord As UInt32 = &HA0DA
    Friend Const AddQuickView_BattOutkWhAcc_HiWord As UInt32 = &HA0DB
    Friend Const AddQuickView_DCkWhNETToday_LoWord As UInt32 = &HA0DC
    Friend Const AddQuickView_DCkWhNETToday_HiWord As UInt32 = &HA0DD
    ''' <summary>
    ''' The quick-view battery power and current keep the Lo/Hi pairing of the originals
    ''' (&amp;HA02F/&amp;HA030 and &amp;HA084/&amp;HA085) but at new addresses.
    ''' </summary>
    Friend Const AddQuickView_DCBatteryPower_LoWord As UInt32 = &HA0DE
    Friend Const AddQuickView_DCBatteryPower_HiWord As UInt32 = &HA0DF
    Friend Const AddQuickView_DCBatteryCurrent_LoWord As UInt32 = &HA0E0
    Friend Const AddQuickView_DCBatteryCurrent_HiWord As UInt32 = &HA0E1
    Friend Const AddQuickView_Shunt1Amps As UInt32 = &HA0E2
    Friend Const AddQuickView_Shunt2Amps As UInt32 = &HA0E3
    Friend Const AddQuickView_Shunt1Power As UInt32 = &HA0E4
    Friend Const AddQuickView_Shunt2Power As UInt32 = &HA0E5
    Friend Const AddQuickView_BattSocPercent As UInt32 = &HA0E6
    ''' <summary>
    ''' The quick-view load power pair continues the run at &amp;HA0E7/&amp;HA0E8.
    ''' </summary>
    Friend Const AddQuickView_LoadAcPower_LoWord As UInt32 = &HA0E7
    Friend Const AddQuickView_LoadAcPower_HiWord As UInt32 = &HA0E8
    Friend Const AddQuickView_ACGeneratorPower As UInt32 = &HA0E9
    Friend Const AddQuickView_GeneratorStatus As UInt32 = &HA0EA
    Friend Const AddQuickView_BatteryVolts As UInt32 = &HA0EB
    Friend Const AddQuickView_ACLoadkWhAcc As UInt32 = &HA0EC
    Friend Const AddQuickView_AcExportAccumulatedToday As UInt32 = &HA0ED
    Friend Const AddQuickView_GeneratorStartReason As UInt32 = &HA0EE
    ''' <summary>
    ''' Ends the quick-view run at &amp;HA0EF. No constant in this module uses
    ''' &amp;HA0F0–&amp;HA0F2, the words before AddBatt0Green.
    ''' </summary>
    Friend Const AddQuickView_TotalKacoAcPower As UInt32 = &HA0EF


    ''' <summary>
    ''' Battery level k (0..6) has a Green word at &amp;HA0F3 + 2k and a Red word one above. For
    ''' example, k = 6 gives Green = &amp;HA0F3 + 12 = &amp;HA0FF and Red = &amp;HA100.
    ''' </summary>
    Friend Const AddBatt0Green As UInt32 = &HA0F3
    Friend Const AddBatt0Red As UInt32 = &HA0F4
    Friend Const AddBatt1Green As UInt32 = &HA0F5
    Friend Const AddBatt1Red As UInt32 = &HA0F6
    Friend Const AddBatt2Green As UInt32 = &HA0F7
    Friend Const AddBatt2Red As UInt32 = &HA0F8
    Friend Const AddBatt3Green As UInt32 = &HA0F9
    Friend Const AddBatt3Red As UInt32 = &HA0FA
    Friend Const AddBatt4Green As UInt32 = &HA0FB
    Friend Const AddBatt4Red As UInt32 = &HA0FC
    Friend Const AddBatt5Green As UInt32 = &HA0FD
    Friend Const AddBatt5Red As UInt32 = &HA0FE
    Friend Const AddBatt6Green As UInt32 = &HA0FF
    Friend Const AddBatt6Red As UInt32 = &HA100
    ''' <summary>
    ''' Single Green words follow for the four charge modes and two charge sources, then Green/Red
    ''' pairs for generator, mode, over-temperature, service-required and shut-down, ending at
    ''' &amp;HA111.
    ''' </summary>
    Friend Const AddChgModeAbsorbGreen As UInt32 = &HA101
    Friend Const AddChgModeBulkGreen As UInt32 = &HA102
    Friend Const AddChgModeEqualiseGreen As UInt32 = &HA103
    Friend Const AddChgModeFloatGreen As UInt32 = &HA104
    Friend Const AddChgSourceACGreen As UInt32 = &HA105
    Friend Const AddChgSourceRenewGreen As UInt32 = &HA106
    Friend Const AddExportGreen As UInt32 = &HA107
    Friend Const AddGeneratorGreen As UInt32 = &HA108
    Friend Const AddGeneratorRed As UInt32 = &HA109
    Friend Const AddModeGreen As UInt32 = &HA10A
    Friend Const AddModeRed As UInt32 = &HA10B
    Friend Const AddOverTempGreen As UInt32 = &HA10C
    Friend Const AddOverTempRed As UInt32 = &HA10D
    Friend Const AddServiceReqGreen As UInt32 = &HA10E
    Friend Const AddServiceReqRed As UInt32 = &HA10F
    Friend Const AddShutDownGreen As UInt32 = &HA110
    Friend Const AddShutDownRed As UInt32 = &HA111
    ''' <summary>
    ''' A single load-voltage word at &amp;HA112, between the indicator words and the contactor
    ''' state.
    ''' </summary>
    Friend Const AddACLoadVoltage As UInt32 = &HA112

    Friend Const AddACInputContactorState As UInt32 = &HA113

    ''' <summary>
    ''' The button status words repeat per port in the order generator, output mode, alarm silence.
    ''' Port 1 is at &amp;HA114–&amp;HA116 and port 2 at &amp;HA117–&amp;HA119, so a port 2 word =
    ''' port 1 word + 3.
    ''' </summary>
    Friend Const AddGeneratorBtnStatusPort1 As UInt32 = &HA114

    Friend Const AddOutputModeBtnStatusPort1 As UInt32 = &HA115
    Friend Const AddAlarmSilenceBtnStatusPort1 As UInt32 = &HA116
    Friend Const AddGeneratorBtnStatusPort2 As UInt32 = &HA117
    Friend Const AddOutputModeBtnStatusPort2 As UInt32 = &HA118
    Friend Const AddAlarmSilenceBtnStatusPort2 As UInt32 = &HA119

    ''' <summary>
    ''' One press-allowed word per button, in the same button order as the status words, at
    ''' &amp;HA11A–&amp;HA11C. No constant in this module uses &amp;HA11D–&amp;HA126.
    ''' </summary>
    Friend Const AddGeneratorBtnPressAllowed As UInt32 = &HA11A
    Friend Const AddOutputModeBtnPressAllowed As UInt32 = &HA11B
    Friend Const AddAlarmSilenceBtnPressAllowed As UInt32 = &HA11C

    ' addressing for battery energy counters
    Friend Const AddDCkWhIn_LoWord As UInt32 = &HA127
    ''' <summary>
    ''' The running DC energy totals In, Out and NET are Lo/Hi pairs at &amp;HA127–&amp;HA12C, in
    ''' the same order as the today values at &amp;HA0AF.
    ''' </summary>
    Friend Const AddDCkWhIn_HiWord As UInt32 = &HA128
    Friend Const AddDCkWhOut_LoWord As UInt32 = &HA129
    Friend Const AddDCkWhOut_HiWord As UInt32 = &HA12A
    Friend Const AddDCkWhNET_LoWord As UInt32 = &HA12B
    Friend Const AddDCkWhNET_HiWord As UInt32 = &HA12C

    ''' <summary>
    ''' Like the other date-of-reset values in this module, this one spans two words numbered 1 and
    ''' 2, followed by a shared reset-flag word for the In, Out and NET trio.
    ''' </summary>
    Friend Const AddDCkWhDateofReset1 As UInt32 = &HA12D
    Friend Const AddDCkWhDateofReset2 As UInt32 = &HA12E
    Friend Const AddDCkWh_In_Out_NETResetFlag As UInt32 = &HA12F

    '  addressing for inverter energy indicators
    Friend Const AddInverterDCkWhPreviousAcc As UInt32 = &HA130
    ''' <summary>
    ''' Each energy family uses this layout: a previous word, then 7-day, 30-day and 365-day groups
    ''' (Lo, Hi, Avg), a Year group, a Resetable group, two date-of-reset words, a reset flag and a
    ''' Lo/Hi total. For the inverter DC family that runs from &amp;HA130 to &amp;HA144, 21 words.
    ''' </summary>
    Friend Const AddInverterDCkWh7DayAcc_LoWord As UInt32 = &HA131
    Friend Const AddInverterDCkWh7DayAcc_HiWord As UInt32 = &HA132
    Friend Const AddInverterDCkWh7DayAccAvg As UInt32 = &HA133

    ''' <summary>
    ''' The 30-day group sits three words after the 7-day group: &amp;HA131 + 3 = &amp;HA134.
    ''' </summary>
    Friend Const AddInverterDCkWh30DayAcc_LoWord As UInt32 = &HA134
    Friend Const AddInverterDCkWh30DayAcc_HiWord As UInt32 = &HA135
    Friend Const AddInverterDCkWh30DayAccAvg As UInt32 = &HA136

    ''' <summary>
    ''' Within a group the averaging word is single (…AccAvg) while the accumulator is a Lo/Hi pair.
    ''' Only the battery In and Out families make the average a pair as well.
    ''' </summary>
    Friend Const AddInverterDCkWh365DayAcc_LoWord As UInt32 = &HA137
    Friend Const AddInverterDCkWh365DayAcc_HiWord As UInt32 = &HA138
    Friend Const AddInverterDCkWh365DayAccAvg As UInt32 = &HA139
    Friend Const AddInverterDCkWhYearAcc_LoWord As UInt32 = &HA13A
    Friend Const AddInverterDCkWhYearAcc_HiWord As UInt32 = &HA13B
    Friend Const AddInverterDCkWhYearAccAvg As UInt32 = &HA13C
    ''' <summary>
    ''' The resetable accumulator and its average, then the two date words and the flag, run from
    ''' &amp;HA13D to &amp;HA142.
    ''' </summary>
    Friend Const AddInverterDCkWhResetableAcc_LoWord As UInt32 = &HA13D
    Friend Const AddInverterDCkWhResetableAcc_HiWord As UInt32 = &HA13E
    Friend Const AddInverterDCkWhResetableAccAvg As UInt32 = &HA13F
    Friend Const AddInverterDCkWhResetableDateofReset1 As UInt32 = &HA140
    Friend Const AddInverterDCkWhResetableDateofReset2 As UInt32 = &HA141
    ''' <summary>
    ''' A reset flag for the inverter DC family only. Each family has its own flag word.
    ''' </summary>
    Friend Const AddInverterDCkWhResetFlag As UInt32 = &HA142
    ''' <summary>
    ''' The lifetime total closes the family at &amp;HA143/&amp;HA144.
    ''' </summary>
    Friend Const AddInverterDCkWhTotalAcc_LoWord As UInt32 = &HA143
    Friend Const AddInverterDCkWhTotalAcc_HiWord As UInt32 = &HA144


    ' address values for shunt 1 energy counters
    Friend Const AddShunt1kWhPreviousAcc As UInt32 = &HA145
    ''' <summary>
    ''' The shunt 1 family puts the kWh previous word first (&amp;HA145) and the peak previous
    ''' second (&amp;HA146). The shunt 2 family at &amp;HA15B reverses those two. So shunt 2 = shunt
    ''' 1 + &amp;H16 holds for every field except these first two, which would come out swapped.
    ''' </summary>
    Friend Const AddShunt1PeakPowerPrevious As UInt32 = &HA146

    ''' <summary>
    ''' From the 7-day group on, shunt 1 and shunt 2 share offsets: &amp;HA147 + &amp;H16 =
    ''' &amp;HA15D, which is AddShunt2kWh7DayAcc_LoWord.
    ''' </summary>
    Friend Const AddShunt1kWh7DayAcc_LoWord As UInt32 = &HA147
    Friend Const AddShunt1kWh7DayAcc_HiWord As UInt32 = &HA148
    Friend Const AddShunt1kWh7DayAccAvg As UInt32 = &HA149
    Friend Const AddShunt1kWh30DayAcc_LoWord As UInt32 = &HA14A
    Friend Const AddShunt1kWh30DayAcc_HiWord As UInt32 = &HA14B
    Friend Const AddShunt1kWh30DayAccAvg As UInt32 = &HA14C

    Friend Const AddShunt1kWh365DayAcc_LoWord As UInt32 = &HA14D
    Friend Const AddShunt1kWh365DayAcc_HiWord As UInt32 = &HA14E
    Friend Const AddShunt1kWh365DayAccAvg As UInt32 = &HA14F
    Friend Const AddShunt1kWhYearAcc_LoWord As UInt32 = &HA150
    Friend Const AddShunt1kWhYearAcc_HiWord As UInt32 = &HA151
    Friend Const AddShunt1kWhYearAccAvg As UInt32 = &HA152
    Friend Const AddShunt1kWhResetableAcc_LoWord As UInt32 = &HA153
    Friend Const AddShunt1kWhResetableAcc_HiWord As UInt32 = &HA154
    Friend Const AddShunt1kWhResetableAccAvg As UInt32 = &HA155
    ''' <summary>
    ''' The shunt 1 date and flag words are &amp;HA156–&amp;HA158, in the same order as the inverter
    ''' DC family's.
    ''' </summary>
    Friend Const AddShunt1kWhDateofReset1 As UInt32 = &HA156
    Friend Const AddShunt1kWhDateofReset2 As UInt32 = &HA157
    Friend Const AddShunt1kWhResetFlag As UInt32 = &HA158
    ''' <summary>
    ''' The shunt 1 family ends at &amp;HA15A, 22 words from &amp;HA145, one more than the inverter
    ''' DC family because of the peak word.
    ''' </summary>
    Friend Const AddShunt1kWhTotalAcc_LoWord As UInt32 = &HA159
    Friend Const AddShunt1kWhTotalAcc_HiWord As UInt32 = &HA15A

    ' address values for shunt 2 energy counters
    Friend Const AddShunt2PeakPowerPrevious As UInt32 = &HA15B
    ''' <summary>
    ''' Second word of the shunt 2 family. Here the peak previous word (&amp;HA15B) comes before the
    ''' kWh previous word, the reverse of shunt 1.
    ''' </summary>
    Friend Const AddShunt2kWhPreviousAcc As UInt32 = &HA15C
    ''' <summary>
    ''' From here the shunt 2 fields sit exactly &amp;H16 above their shunt 1 counterparts, through
    ''' the total pair at &amp;HA16F/&amp;HA170.
    ''' </summary>
    Friend Const AddShunt2kWh7DayAcc_LoWord As UInt32 = &HA15D
    Friend Const AddShunt2kWh7DayAcc_HiWord As UInt32 = &HA15E
    Friend Const AddShunt2kWh7DayAccAvg As UInt32 = &HA15F
    Friend Const AddShunt2kWh30DayAcc_LoWord As UInt32 = &HA160
    Friend Const AddShunt2kWh30DayAcc_HiWord As UInt32 = &HA161
    Friend Const AddShunt2kWh30DayAccAvg As UInt32 = &HA162
    Friend Const AddShunt2kWh365DayAcc_LoWord As UInt32 = &HA163
    Friend Const AddShunt2kWh365DayAcc_HiWord As UInt32 = &HA164
    Friend Const AddShunt2kWh365DayAccAvg As UInt32 = &HA165
    Friend Const AddShunt2kWhYearAcc_LoWord As UInt32 = &HA166
    Friend Const AddShunt2kWhYearAcc_HiWord As UInt32 = &HA167
    Friend Const AddShunt2kWhYearAccAvg As UInt32 = &HA168
    Friend Const AddShunt2kWhResetableAcc_LoWord As UInt32 = &HA169
    Friend Const AddShunt2kWhResetableAcc_HiWord As UInt32 = &HA16A
    Friend Const AddShunt2kWhResetableAccAvg As UInt32 = &HA16B
    Friend Const AddShunt2kWhDateofReset1 As UInt32 = &HA16C
    Friend Const AddShunt2kWhDateofReset2 As UInt32 = &HA16D
    ''' <summary>
    ''' The shunt 2 reset flag at &amp;HA16E is separate from the command words
    ''' AddResetShunt1/AddResetShunt2 at &amp;HA23B/&amp;HA23C.
    ''' </summary>
    Friend Const AddShunt2kWhResetFlag As UInt32 = &HA16E
    Friend Const AddShunt2kWhTotalAcc_LoWord As UInt32 = &HA16F
    Friend Const AddShunt2kWhTotalAcc_HiWord As UInt32 = &HA170

    ' address values for battery current in
    Friend Const AddBattInkWhPreviousAcc_LoWord As UInt32 = &HA171
    ''' <summary>
    ''' In the battery In family every accumulator and every average is a Lo/Hi pair, including the
    ''' previous value. The family spans &amp;HA171–&amp;HA18B, 27 words.
    ''' </summary>
    Friend Const AddBattInkWhPreviousAcc_HiWord As UInt32 = &HA172
    Friend Const AddBattInkWh7DayAcc_LoWord As UInt32 = &HA173
    Friend Const AddBattInkWh7DayAcc_HiWord As UInt32 = &HA174
    ''' <summary>
    ''' The 7-day average here is two words, &amp;HA175/&amp;HA176, unlike the single …AccAvg words
    ''' in the inverter, shunt and AC families.
    ''' </summary>
    Friend Const AddBattInkWh7DayAccAvg_LoWord As UInt32 = &HA175
    Friend Const AddBattInkWh7DayAccAvg_HiWord As UInt32 = &HA176

    Friend Const AddBattInkWh30DayAcc_LoWord As UInt32 = &HA177
    Friend Const AddBattInkWh30DayAcc_HiWord As UInt32 = &HA178
    Friend Const AddBattInkWh30DayAccAvg_LoWord As UInt32 = &HA179
    Friend Const AddBattInkWh30DayAccAvg_HiWord As UInt32 = &HA17A

    Friend Const AddBattInkWh365DayAcc_LoWord As UInt32 = &HA17B
    Friend Const AddBattInkWh365DayAcc_HiWord As UInt32 = &HA17C
    Friend Const AddBattInkWh365DayAccAvg_LoWord As UInt32 = &HA17D
    Friend Const AddBattInkWh365DayAccAvg_HiWord As UInt32 = &HA17E
    Friend Const AddBattInkWhYearAcc_LoWord As UInt32 = &HA17F
    Friend Const AddBattInkWhYearAcc_HiWord As UInt32 = &HA180
    Friend Const AddBattInkWhYearAccAvg_LoWord As UInt32 = &HA181
    Friend Const AddBattInkWhYearAccAvg_HiWord As UInt32 = &HA182
    ''' <summary>
    ''' The resetable group is four words: accumulator Lo/Hi, then average Lo/Hi.
    ''' </summary>
    Friend Const AddBattInkWhResetableAcc_LoWord As UInt32 = &HA183
    Friend Const AddBattInkWhResetableAcc_HiWord As UInt32 = &HA184
    Friend Const AddBattInkWhResetableAccAvg_LoWord As UInt32 = &HA185
    Friend Const AddBattInkWhResetableAccAvg_HiWord As UInt32 = &HA186
    Friend Const AddBattInkWhDateofReset1 As UInt32 = &HA187
    Friend Const AddBattInkWhDateofReset2 As UInt32 = &HA188
    ''' <summary>
    ''' A reset flag at &amp;HA189, after the two date words &amp;HA187/&amp;HA188.
    ''' </summary>
    Friend Const AddBattInkWhResetFlag As UInt32 = &HA189
    Friend Const AddBattInkWhTotalAcc_LoWord As UInt32 = &HA18A
    Friend Const AddBattInkWhTotalAcc_HiWord As UInt32 = &HA18B

    ' addres values for battery current out
    Friend Const AddBattOutkWhPreviousAcc_LoWord As UInt32 = &HA18C
    ''' <summary>
    ''' The battery Out family mirrors battery In at an offset of &amp;H1B. For example,
    ''' AddBattInkWhTotalAcc_HiWord &amp;HA18B + &amp;H1B = &amp;HA1A6, the Out total Hi word.
    ''' </summary>
    Friend Const AddBattOutkWhPreviousAcc_HiWord As UInt32 = &HA18D
    Friend Const AddBattOutkWh7DayAcc_LoWord As UInt32 = &HA18E
    Friend Const AddBattOutkWh7DayAcc_HiWord As UInt32 = &HA18F
    Friend Const AddBattOutkWh7DayAccAvg_LoWord As UInt32 = &HA190
    Friend Const AddBattOutkWh7DayAccAvg_HiWord As UInt32 = &HA191
    ''' <summary>
    ''' The Out 30-day accumulator, &amp;HA192, equals In's &amp;HA177 + &amp;H1B.
    ''' </summary>
    Friend Const AddBattOutkWh30DayAcc_LoWord As UInt32 = &HA192
    Friend Const AddBattOutkWh30DayAcc_HiWord As UInt32 = &HA193
    Friend Const AddBattOutkWh30DayAccAvg_LoWord As UInt32 = &HA194
    Friend Const AddBattOutkWh30DayAccAvg_HiWord As UInt32 = &HA195
    Friend Const AddBattOutkWh365DayAcc_LoWord As UInt32 = &HA196
    Friend Const AddBattOutkWh365DayAcc_HiWord As UInt32 = &HA197
    Friend Const AddBattOutkWh365DayAccAvg_LoWord As UInt32 = &HA198
    Friend Const AddBattOutkWh365DayAccAvg_HiWord As UInt32 = &HA199
    Friend Const AddBattOutkWhYearAcc_LoWord As UInt32 = &HA19A
    Friend Const AddBattOutkWhYearAcc_HiWord As UInt32 = &HA19B
    Friend Const AddBattOutkWhYearAccAvg_LoWord As UInt32 = &HA19C
    Friend Const AddBattOutkWhYearAccAvg_HiWord As UInt32 = &HA19D
    Friend Const AddBattOutkWhResetableAcc_LoWord As UInt32 = &HA19E
    Friend Const AddBattOutkWhResetableAcc_HiWord As UInt32 = &HA19F
    Friend Const AddBattOutkWhResetableAccAvg_LoWord As UInt32 = &HA1A0
    Friend Const AddBattOutkWhResetableAccAvg_HiWord As UInt32 = &HA1A1
    ''' <summary>
    ''' The Out date-of-reset words are &amp;HA1A2/&amp;HA1A3 and the flag is &amp;HA1A4, each the
    ''' In value + &amp;H1B.
    ''' </summary>
    Friend Const AddBattOutkWhDateofReset1 As UInt32 = &HA1A2
    Friend Const AddBattOutkWhDateofReset2 As UInt32 = &HA1A3
    Friend Const AddBattOutkWhResetFlag As UInt32 = &HA1A4
    Friend Const AddBattOutkWhTotalAcc_LoWord As UInt32 = &HA1A5
    Friend Const AddBattOutkWhTotalAcc_HiWord As UInt32 = &HA1A6

    ' addres values for battery float hours
    Friend Const AddFloatHrsPreviousAcc As UInt32 = &HA1A7
    ''' <summary>
    ''' The float-hours family is shorter: the 7-day and 30-day accumulators are single words,
    ''' 365-day and Year are Lo/Hi pairs, and there is no resetable group, date, flag or total. It
    ''' ends at &amp;HA1B1.
    ''' </summary>
    Friend Const AddFloatHrs7DayAcc As UInt32 = &HA1A8
    Friend Const AddFloatHrs7DayAccAvg As UInt32 = &HA1A9
    Friend Const AddFloatHrs30DayAcc As UInt32 = &HA1AA
    Friend Const AddFloatHrs30DayAccAvg As UInt32 = &HA1AB
    ''' <summary>
    ''' The first Lo/Hi pair in the float-hours family, at &amp;HA1AC/&amp;HA1AD.
    ''' </summary>
    Friend Const AddFloatHrs365DayAcc_LoWord As UInt32 = &HA1AC
    Friend Const AddFloatHrs365DayAcc_HiWord As UInt32 = &HA1AD
    Friend Const AddFloatHrs365DayAccAvg As UInt32 = &HA1AE
    Friend Const AddFloatHrsYearAcc_LoWord As UInt32 = &HA1AF
    Friend Const AddFloatHrsYearAcc_HiWord As UInt32 = &HA1B0
    Friend Const AddFloatHrsYearAccAvg As UInt32 = &HA1B1
    ''' <summary>
    ''' A previous-value word at &amp;HA1B2, paired by name with AddTimeFloatAchieved at &amp;HA0BD.
    ''' No constant in this module uses &amp;HA1B3–&amp;HA1C4.
    ''' </summary>
    Friend Const AddTimeFloatAchievedPrevious As UInt32 = &HA1B2

    ''' <summary>
    ''' Four comms-card passcode words, index 0..3, at &amp;HA1C5 + n.
    ''' </summary>
    Friend Const AddCommsCardPassCode0 As UInt32 = &HA1C5
    Friend Const AddCommsCardPassCode1 As UInt32 = &HA1C6
    Friend Const AddCommsCardPassCode2 As UInt32 = &HA1C7
    Friend Const AddCommsCardPassCode3 As UInt32 = &HA1C8

    ''' <summary>
    ''' A single card-type word at &amp;HA1C9, right after passcode 3.
    ''' </summary>
    Friend Const AddCommsCardType As UInt32 = &HA1C9

    ''' <summary>
    ''' The previous word of the device total family sits here, apart from the rest of that family,
    ''' which starts at &amp;HA21D after the AC families.
    ''' </summary>
    Friend Const AddTotalKacokWhPreviousAcc As UInt32 = &HA1CA

    ' AC Load
    Friend Const AddACLoadkWhPreviousAcc As UInt32 = &HA1CB
    ''' <summary>
    ''' The AC load family uses the 21-word layout of the inverter DC family, from &amp;HA1CB to
    ''' &amp;HA1DF. AC input (&amp;HA1E0) and AC export (&amp;HA208) repeat it, so AC input = AC
    ''' load + &amp;H15.
    ''' </summary>
    Friend Const AddACLoadkWh7DayAcc_LoWord As UInt32 = &HA1CC
    Friend Const AddACLoadkWh7DayAcc_HiWord As UInt32 = &HA1CD
    Friend Const AddACLoadkWh7DayAccAvg As UInt32 = &HA1CE
    Friend Const AddACLoadkWh30DayAcc_LoWord As UInt32 = &HA1CF
    Friend Const AddACLoadkWh30DayAcc_HiWord As UInt32 = &HA1D0
    Friend Const AddACLoadkWh30DayAccAvg As UInt32 = &HA1D1
    Friend Const AddACLoadkWh365DayAcc_LoWord As UInt32 = &HA1D2
    Friend Const AddACLoadkWh365DayAcc_HiWord As UInt32 = &HA1D3
    Friend Const AddACLoadkWh365DayAccAvg As UInt32 = &HA1D4
    Friend Const AddACLoadkWhYearAcc_LoWord As UInt32 = &HA1D5
    Friend Const AddACLoadkWhYearAcc_HiWord As UInt32 = &HA1D6
    Friend Const AddACLoadkWhYearAccAvg As UInt32 = &HA1D7
    Friend Const AddACLoadkWhResetableAcc_LoWord As UInt32 = &HA1D8
    Friend Const AddACLoadkWhResetableAcc_HiWord As UInt32 = &HA1D9
    Friend Const AddACLoadkWhResetableAccAvg As UInt32 = &HA1DA
    ''' <summary>
    ''' The AC load date words and flag are &amp;HA1DB–&amp;HA1DD.
    ''' </summary>
    Friend Const AddACLoadkWhDateofReset1 As UInt32 = &HA1DB
    Friend Const AddACLoadkWhDateofReset2 As UInt32 = &HA1DC
    Friend Const AddACLoadkWhResetFlag As UInt32 = &HA1DD
    ''' <summary>
    ''' The AC load total pair closes the family at &amp;HA1DF.
    ''' </summary>
    Friend Const AddACLoadkWhTotalAcc_LoWord As UInt32 = &HA1DE
    Friend Const AddACLoadkWhTotalAcc_HiWord As UInt32 = &HA1DF

    ' AC input
    Friend Const AddACInputkWhPrevious As UInt32 = &HA1E0
    ''' <summary>
    ''' The AC input family starts one word earlier, at &amp;HA1E0. Its first constant is named
    ''' …kWhPrevious, without "Acc", but it takes the same slot as AddACLoadkWhPreviousAcc.
    ''' </summary>
    Friend Const AddACInputkWh7DayAcc_LoWord As UInt32 = &HA1E1
    Friend Const AddACInputkWh7DayAcc_HiWord As UInt32 = &HA1E2
    Friend Const AddACInputkWh7DayAccAvg As UInt32 = &HA1E3
    Friend Const AddACInputkWh30DayAcc_LoWord As UInt32 = &HA1E4
    Friend Const AddACInputkWh30DayAcc_HiWord As UInt32 = &HA1E5
    Friend Const AddACInputkWh30DayAccAvg As UInt32 = &HA1E6
    Friend Const AddACInputkWh365DayAcc_LoWord As UInt32 = &HA1E7
    Friend Const AddACInputkWh365DayAcc_HiWord As UInt32 = &HA1E8
    Friend Const AddACInputkWh365DayAccAvg As UInt32 = &HA1E9
    Friend Const AddACInputkWhYearAcc_LoWord As UInt32 = &HA1EA
    Friend Const AddACInputkWhYearAcc_HiWord As UInt32 = &HA1EB

    ''' <summary>
    ''' The AC input Year average. A blank line precedes it, but the values still run consecutively,
    ''' &amp;HA1EB to &amp;HA1EC.
    ''' </summary>
    Friend Const AddACInputkWhYearAccAvg As UInt32 = &HA1EC
    Friend Const AddACInputkWhResetableAcc_LoWord As UInt32 = &HA1ED
    Friend Const AddACInputkWhResetableAcc_HiWord As UInt32 = &HA1EE
    Friend Const AddACInputkWhResetableAccAvg As UInt32 = &HA1EF
    ''' <summary>
    ''' The date and flag words of the AC input family, &amp;HA1F0–&amp;HA1F2, are the AC load
    ''' values + &amp;H15.
    ''' </summary>
    Friend Const AddACInputkWhDateofReset1 As UInt32 = &HA1F0
    Friend Const AddACInputkWhDateofReset2 As UInt32 = &HA1F1
    Friend Const AddACInputkWhResetFlag As UInt32 = &HA1F2
    Friend Const AddACInputkWhTotalAcc_LoWord As UInt32 = &HA1F3
    Friend Const AddACInputkWhTotalAcc_HiWord As UInt32 = &HA1F4

    ' AC input hours
    Friend Const AddACInputHrsPreviousAcc As UInt32 = &HA1F5
    ''' <summary>
    ''' The AC input hours family is 19 words, &amp;HA1F5–&amp;HA207. Its 7-day and 30-day
    ''' accumulators are single words, so its offsets do not line up with the AC energy families.
    ''' </summary>
    Friend Const AddACInputHrs7DayAcc As UInt32 = &HA1F6
    Friend Const AddACInputHrs7DayAccAvg As UInt32 = &HA1F7
    Friend Const AddACInputHrs30DayAcc As UInt32 = &HA1F8
    Friend Const AddACInputHrs30DayAccAvg As UInt32 = &HA1F9
    ''' <summary>
    ''' The first Lo/Hi pair in the hours family is the 365-day accumulator, at
    ''' &amp;HA1FA/&amp;HA1FB.
    ''' </summary>
    Friend Const AddACInputHrs365DayAcc_LoWord As UInt32 = &HA1FA
    Friend Const AddACInputHrs365DayAcc_HiWord As UInt32 = &HA1FB
    Friend Const AddACInputHrs365DayAccAvg As UInt32 = &HA1FC
    Friend Const AddACInputHrsYearAcc_LoWord As UInt32 = &HA1FD
    Friend Const AddACInputHrsYearAcc_HiWord As UInt32 = &HA1FE
    Friend Const AddACInputHrsYearAccAvg As UInt32 = &HA1FF
    ''' <summary>
    ''' From the resetable group on, the hours family matches the energy layout: Lo/Hi accumulator,
    ''' average, two dates, flag and total.
    ''' </summary>
    Friend Const AddACInputHrsResetableAcc_LoWord As UInt32 = &HA200
    Friend Const AddACInputHrsResetableAcc_HiWord As UInt32 = &HA201
    Friend Const AddACInputHrsResetableAccAvg As UInt32 = &HA202
    Friend Const AddACInputHrsDateofReset1 As UInt32 = &HA203
    Friend Const AddACInputHrsDateofReset2 As UInt32 = &HA204
    Friend Const AddACInputHrsResetFlag As UInt32 = &HA205
    Friend Const AddACInputHrsTotalAcc_LoWord As UInt32 = &HA206
    Friend Const AddACInputHrsTotalAcc_HiWord As UInt32 = &HA207

    ' AC export
    Friend Const AddACExportkWhPrevious As UInt32 = &HA208
    ''' <summary>
    ''' The AC export family follows the same 21-word layout as AC load and AC input, from
    ''' &amp;HA208 to &amp;HA21C. Like AC input, its first constant lacks "Acc".
    ''' </summary>
    Friend Const AddACExportkWh7DayAcc_LoWord As UInt32 = &HA209
    Friend Const AddACExportkWh7DayAcc_HiWord As UInt32 = &HA20A
    Friend Const AddACExportkWh7DayAccAvg As UInt32 = &HA20B
    Friend Const AddACExportkWh30DayAcc_LoWord As UInt32 = &HA20C
    Friend Const AddACExportkWh30DayAcc_HiWord As UInt32 = &HA20D
    Friend Const AddACExportkWh30DayAccAvg As UInt32 = &HA20E
    Friend Const AddACExportkWh365DayAcc_LoWord As UInt32 = &HA20F
    Friend Const AddACExportkWh365DayAcc_HiWord As UInt32 = &HA210
    Friend Const AddACExportkWh365DayAccAvg As UInt32 = &HA211
    Friend Const AddACExportkWhYearAcc_LoWord As UInt32 = &HA212
    Friend Const AddACExportkWhYearAcc_HiWord As UInt32 = &HA213
    Friend Const AddACExportkWhYearAccAvg As UInt32 = &HA214
    Friend Const AddACExportkWhResetableAcc_LoWord As UInt32 = &HA215
    Friend Const AddACExportkWhResetableAcc_HiWord As UInt32 = &HA216
    Friend Const AddACExportkWhResetableAccAvg As UInt32 = &HA217
    ''' <summary>
    ''' The export date and flag words are &amp;HA218–&amp;HA21A.
    ''' </summary>
    Friend Const AddACExportkWhDateofReset1 As UInt32 = &HA218
    Friend Const AddACExportkWhDateofReset2 As UInt32 = &HA219
    Friend Const AddACExportkWhResetFlag As UInt32 = &HA21A
    Friend Const AddACExportkWhTotalAcc_LoWord As UInt32 = &HA21B
    Friend Const AddACExportkWhTotalAcc_HiWord As UInt32 = &HA21C


    ''' <summary>
    ''' The device total family continues here without a previous word, since that word is
    ''' AddTotalKacokWhPreviousAcc at &amp;HA1CA. It covers the 20 words &amp;HA21D–&amp;HA230.
    ''' </summary>
    Friend Const AddTotalKacokWh7DayAcc_LoWord As UInt32 = &HA21D
    Friend Const AddTotalKacokWh7DayAcc_HiWord As UInt32 = &HA21E
    Friend Const AddTotalKacokWh7DayAccAvg As UInt32 = &HA21F
    Friend Const AddTotalKacokWh30DayAcc_LoWord As UInt32 = &HA220
    Friend Const AddTotalKacokWh30DayAcc_HiWord As UInt32 = &HA221
    Friend Const AddTotalKacokWh30DayAccAvg As UInt32 = &HA222
    Friend Const AddTotalKacokWh365DayAcc_LoWord As UInt32 = &HA223
    Friend Const AddTotalKacokWh365DayAcc_HiWord As UInt32 = &HA224
    Friend Const AddTotalKacokWh365DayAccAvg As UInt32 = &HA225
    Friend Const AddTotalKacokWhYearAcc_LoWord As UInt32 = &HA226
    Friend Const AddTotalKacokWhYearAcc_HiWord As UInt32 = &HA227
    Friend Const AddTotalKacokWhYearAccAvg As UInt32 = &HA228
    Friend Const AddTotalKacokWhResetableAcc_LoWord As UInt32 = &HA229
    Friend Const AddTotalKacokWhResetableAcc_HiWord As UInt32 = &HA22A
    Friend Const AddTotalKacokWhResetableAccAvg As UInt32 = &HA22B
    ''' <summary>
    ''' Date words and flag of the device total family, &amp;HA22C–&amp;HA22E.
    ''' </summary>
    Friend Const AddTotalKacokWhDateofReset1 As UInt32 = &HA22C
    Friend Const AddTotalKacokWhDateofReset2 As UInt32 = &HA22D
    Friend Const AddTotalKacokWhResetFlag As UInt32 = &HA22E
    Friend Const AddTotalKacokWhTotalAcc_LoWord As UInt32 = &HA22F
    Friend Const AddTotalKacokWhTotalAcc_HiWord As UInt32 = &HA230

    ''' <summary>
    ''' A single monitor-status word at &amp;HA231, after the last energy family.
    ''' </summary>
    Friend Const AddACInputSafetyMonitorStatus As UInt32 = &HA231

    ''' <summary>
    ''' Button press words repeat the status layout: port 1 at &amp;HA232–&amp;HA234 and port 2 at
    ''' &amp;HA235–&amp;HA237, in the order generator, output mode, alarm silence. So port 2 = port
    ''' 1 + 3.
    ''' </summary>
    Friend Const AddGeneratorBtnPressPort1 As UInt32 = &HA232
    Friend Const AddOutputModeBtnPressPort1 As UInt32 = &HA233
    Friend Const AddAlarmSilenceBtnPressPort1 As UInt32 = &HA234
    Friend Const AddGeneratorBtnPressPort2 As UInt32 = &HA235
    Friend Const AddOutputModeBtnPressPort2 As UInt32 = &HA236
    Friend Const AddAlarmSilenceBtnPressPort2 As UInt32 = &HA237

    ''' <summary>
    ''' The state-of-charge value and its flag take adjacent words, &amp;HA238 and &amp;HA239.
    ''' </summary>
    Friend Const AddSOCToProgramIn As UInt32 = &HA238
    Friend Const AddSOCToProgramInFlag As UInt32 = &HA239
    ''' <summary>
    ''' Three reset command words: fan life, shunt 1, shunt 2.
    ''' </summary>
    Friend Const AddResetFanLife As UInt32 = &HA23A
    Friend Const AddResetShunt1 As UInt32 = &HA23B
    Friend Const AddResetShunt2 As UInt32 = &HA23C


    ''' <summary>
    ''' Service-required reason n (0..19) is at &amp;HA23D + n. For example, reason 19 = &amp;HA23D
    ''' + &amp;H13 = &amp;HA250.
    ''' </summary>
    Friend Const AddServiceRequiredReason0 As UInt32 = &HA23D
    Friend Const AddServiceRequiredReason1 As UInt32 = &HA23E
    Friend Const AddServiceRequiredReason2 As UInt32 = &HA23F
    Friend Const AddServiceRequiredReason3 As UInt32 = &HA240
    Friend Const AddServiceRequiredReason4 As UInt32 = &HA241
    Friend Const AddServiceRequiredReason5 As UInt32 = &HA242
    Friend Const AddServiceRequiredReason6 As UInt32 = &HA243
    Friend Const AddServiceRequiredReason7 As UInt32 = &HA244
    Friend Const AddServiceRequiredReason8 As UInt32 = &HA245
    Friend Const AddServiceRequiredReason9 As UInt32 = &HA246
    Friend Const AddServiceRequiredReason10 As UInt32 = &HA247
    Friend Const AddServiceRequiredReason11 As UInt32 = &HA248
    Friend Const AddServiceRequiredReason12 As UInt32 = &HA249
    Friend Const AddServiceRequiredReason13 As UInt32 = &HA24A
    Friend Const AddServiceRequiredReason14 As UInt32 = &HA24B
    Friend Const AddServiceRequiredReason15 As UInt32 = &HA24C
    Friend Const AddServiceRequiredReason16 As UInt32 = &HA24D
    Friend Const AddServiceRequiredReason17 As UInt32 = &HA24E
    Friend Const AddServiceRequiredReason18 As UInt32 = &HA24F
    Friend Const AddServiceRequiredReason19 As UInt32 = &HA250

    ''' <summary>
    ''' A single token word at &amp;HA251, right after the last service reason.
    ''' </summary>
    Friend Const AddSPLINKWritingToken As UInt32 = &HA251

    ''' <summary>
    ''' The equalise status and its change flag are adjacent words, &amp;HA252 and &amp;HA253.
    ''' </summary>
    Friend Const AddPresentEqualiseStatus As UInt32 = &HA252

    Friend Const AddChangeEqualiseStateFlag As UInt32 = &HA253

    ''' <summary>
    ''' A target charge voltage word at &amp;HA254 is followed by a current Lo/Hi pair at
    ''' &amp;HA255/&amp;HA256. The override versions at &amp;HA258 keep the same three-word order.
    ''' </summary>
    Friend Const AddTargetChargeVolts As UInt32 = &HA254
    Friend Const AddTargetChargeCurrentLoWord As UInt32 = &HA255
    Friend Const AddTargetChargeCurrentHiWord As UInt32 = &HA256

    ''' <summary>
    ''' A single lockout-request word at &amp;HA257, between the targets and their overrides.
    ''' </summary>
    Friend Const AddChargerLockoutRequested As UInt32 = &HA257

    ''' <summary>
    ''' In the charger-target override group the Enable word comes last (&amp;HA25B), after volts
    ''' and the current pair. The source-limit and export-limit override groups put Enable first.
    ''' </summary>
    Friend Const AddOverrideTargetChargeVolts As UInt32 = &HA258
    Friend Const AddOverrideTargetChargeCurrentLoWord As UInt32 = &HA259
    Friend Const AddOverrideTargetChargeCurrentHiWord As UInt32 = &HA25A
    Friend Const AddOverrideChargerTargetsEnable As UInt32 = &HA25B

    ''' <summary>
    ''' Source-limit override group: Enable at &amp;HA25C, then the limit pair at
    ''' &amp;HA25D/&amp;HA25E.
    ''' </summary>
    Friend Const AddOverrideSourceLimitEnable As UInt32 = &HA25C
    Friend Const AddOverrideSourceLimitLoWord As UInt32 = &HA25D
    Friend Const AddOverrideSourceLimitHiWord As UInt32 = &HA25E

    ''' <summary>
    ''' Export-limit override group: Enable at &amp;HA25F, then the limit pair at
    ''' &amp;HA260/&amp;HA261.
    ''' </summary>
    Friend Const AddOverrideExportLimitEnable As UInt32 = &HA25F
    Friend Const AddOverrideExportLimitLoWord As UInt32 = &HA260
    Friend Const AddOverrideExportLimitHiWord As UInt32 = &HA261

    ''' <summary>
    ''' A single raw state word at &amp;HA262. No constant in this module uses
    ''' &amp;HA263–&amp;HA265.
    ''' </summary>
    Friend Const AddRawBattChgState As UInt32 = &HA262

    ''' <summary>
    ''' The alert-event log descriptor: sector count, entry size, current address Lo/Hi, entry
    ''' count, then start and end Lo/Hi pairs for ranges 0 and 1. That makes 13 words,
    ''' &amp;HA266–&amp;HA272. The operational-event descriptor uses the same layout at +&amp;H41.
    ''' </summary>
    Friend Const AddAlertEventNumberOfSectors As UInt32 = &HA266
    Friend Const AddAlertEventSizeOfEachLoggedEntry As UInt32 = &HA267
    Friend Const AddAlertEventcurrentlogaddressLoWord As UInt32 = &HA268
    Friend Const AddAlertEventcurrentlogaddressHiword As UInt32 = &HA269
    Friend Const AddAlertEventNumberOfEntries As UInt32 = &HA26A
    ''' <summary>
    ''' Range k (0..1) takes four words, start Lo/Hi then end Lo/Hi, at &amp;HA26B + 4k. Range 1 is
    ''' at &amp;HA26F.
    ''' </summary>
    Friend Const AddAlertEventStartaddressLoWord0 As UInt32 = &HA26B
    Friend Const AddAlertEventStartaddressHiWord0 As UInt32 = &HA26C
    Friend Const AddAlertEventendaddressLoWord0 As UInt32 = &HA26D
    Friend Const AddAlertEventendaddressHiWord0 As UInt32 = &HA26E
    Friend Const AddAlertEventStartaddressLoWord1 As UInt32 = &HA26F
    Friend Const AddAlertEventStartaddressHiWord1 As UInt32 = &HA270
    Friend Const AddAlertEventendaddressLoWord1 As UInt32 = &HA271
    Friend Const AddAlertEventendaddressHiWord1 As UInt32 = &HA272

    ''' <summary>
    ''' A single test word at &amp;HA274. &amp;HA273, between the alert descriptor and this word,
    ''' has no constant.
    ''' </summary>
    Friend Const AddBitForTesting As UInt32 = &HA274

    ' addresses for BMS support
    Friend Const AddBmsWatchdog As UInt32 = &HA275
    ''' <summary>
    ''' The BMS run takes 20 consecutive words, &amp;HA275–&amp;HA288. Charge-current limit,
    ''' discharge-current limit and measured current are Lo/Hi pairs; the rest are single words.
    ''' </summary>
    Friend Const AddBmsPackModel As UInt32 = &HA276
    Friend Const AddBmsSerialNumberLoWord As UInt32 = &HA277
    Friend Const AddBmsSerialNumberHiWord As UInt32 = &HA278
    Friend Const AddBmsSoftwareVersion As UInt32 = &HA279
    Friend Const AddBmsLimitChargeVoltage As UInt32 = &HA27A
    Friend Const AddBmsLimitChargeCurrentLoWord As UInt32 = &HA27B
    Friend Const AddBmsLimitChargeCurrentHiWord As UInt32 = &HA27C
    Friend Const AddBmsLimitDischargeCurrentLoWord As UInt32 = &HA27D
    ''' <summary>
    ''' The Hi half of the discharge-limit pair, at &amp;HA27E, directly after its LoWord. The name
    ''' is spelled "Curren" but the value pairs it correctly.
    ''' </summary>
    Friend Const AddBmsLimitDischargeCurrenHiWord As UInt32 = &HA27E
    Friend Const AddBmsVoltage As UInt32 = &HA27F
    Friend Const AddBmsCurrentLoWord As UInt32 = &HA280
    Friend Const AddBmsCurrentHiWord As UInt32 = &HA281
    Friend Const AddBmsTemperature As UInt32 = &HA282
    Friend Const AddBmsAlarm As UInt32 = &HA283
    Friend Const AddBmsWarnings As UInt32 = &HA284
    ''' <summary>
    ''' State of charge and state of health take adjacent words, &amp;HA285 and &amp;HA286.
    ''' </summary>
    Friend Const AddBmsStateOfCharge As UInt32 = &HA285
    Friend Const AddBmsStateOfHealth As UInt32 = &HA286
    Friend Const AddBmsNumberOfModules As UInt32 = &HA287
    ''' <summary>
    ''' Ends the BMS run at &amp;HA288. The multi-phase words start directly after.
    ''' </summary>
    Friend Const AddBmsAlarmFlags As UInt32 = &HA288

    ' addresses for Multi-phase
    Friend Const AddMultiPhaseMasterFlags_LoWord As UInt32 = &HA289
    ''' <summary>
    ''' Multi-phase master flags are a Lo/Hi pair at &amp;HA289/&amp;HA28A.
    ''' </summary>
    Friend Const AddMultiPhaseMasterFlags_HiWord As UInt32 = &HA28A
    ''' <summary>
    ''' Only a _LoWord is defined for this value. The next address, &amp;HA28C, is already taken by
    ''' AddMultiPhasePfOverrideControl, so the code offers no Hi half next to it.
    ''' </summary>
    Friend Const AddMultiPhaseACSourceTarget_LoWord As UInt32 = &HA28B
    Friend Const AddMultiPhasePfOverrideControl As UInt32 = &HA28C
    Friend Const AddMultiPhaseACInverterTarget As UInt32 = &HA28D

    ''' <summary>
    ''' Power override control and current limit at &amp;HA28E and &amp;HA28F. The "Muti" spelling
    ''' in the second name is part of the identifier.
    ''' </summary>
    Friend Const AddMultiPhasePowerOverrideControl As UInt32 = &HA28E
    Friend Const AddMutiPhaseCurrentLimit As UInt32 = &HA28F


    ''' <summary>
    ''' Three single words: generation-management support from L1, and export and import limits,
    ''' &amp;HA290–&amp;HA292.
    ''' </summary>
    Friend Const AddGenerationManagementSupportFromL1 As UInt32 = &HA290
    Friend Const AddDrmExportLimitFromSpPro As UInt32 = &HA291
    Friend Const AddDrmImportLimitFromSpPro As UInt32 = &HA292
    ''' <summary>
    ''' The alert search block is ten words, &amp;HA293–&amp;HA29C: required start date Lo/Hi,
    ''' required end date Lo/Hi, search status, found-range start Lo/Hi, found-range end Lo/Hi,
    ''' found-entry count. The operational, long-term and short-term search blocks repeat this
    ''' order.
    ''' </summary>
    Friend Const AddAlertEventRequiredstartdateLoWord As UInt32 = &HA293
    Friend Const AddAlertEventRequiredstartdateHiword As UInt32 = &HA294
    Friend Const AddAlertEventRequiredenddateLoWord As UInt32 = &HA295
    Friend Const AddAlertEventRequiredenddateHiword As UInt32 = &HA296
    ''' <summary>
    ''' The search status sits at offset 4 in every search block: alert &amp;HA297, operational
    ''' &amp;HA2D8, long-term &amp;HA325, short-term &amp;HA378.
    ''' </summary>
    Friend Const AddAlertEventSearchStatus As UInt32 = &HA297
    Friend Const AddAlertEventStartaddressoffoundrangeLoWord As UInt32 = &HA298
    Friend Const AddAlertEventStartaddressoffoundrangeHiword As UInt32 = &HA299
    Friend Const AddAlertEventendaddressoffoundrangeLoWord As UInt32 = &HA29A
    Friend Const AddAlertEventendaddressoffoundrangeHiword As UInt32 = &HA29B
    Friend Const AddAlertEventNumberOfFoundEntries As UInt32 = &HA29C

    ' multi-phase spares (no comms card value)

    Friend Const AddMultiPhaseSpare1 As UInt32 = &HA29D
    ''' <summary>
    ''' The spares still occupy &amp;HA29D and &amp;HA29E. The average-of-phases word follows at
    ''' &amp;HA29F.
    ''' </summary>
    Friend Const AddMultiPhaseSpare2 As UInt32 = &HA29E
    Friend Const AddMultiPhaseAcSourceVoltsAverageOfPhases As UInt32 = &HA29F

    ''' <summary>
    ''' DRM and generation-management words run from &amp;HA2A0 to &amp;HA2A5. &amp;HA2A6 has no
    ''' constant.
    ''' </summary>
    Friend Const AddMultiPhaseDRMbits As UInt32 = &HA2A0
    Friend Const AddActiveDrmExportLimit As UInt32 = &HA2A1
    Friend Const AddActiveDrmSupportLimit As UInt32 = &HA2A2
    Friend Const AddGenerationManagementExportTarget As UInt32 = &HA2A3
    Friend Const AddGenerationManagementExportPower As UInt32 = &HA2A4
    Friend Const AddDrmInternalControl As UInt32 = &HA2A5


    ''' <summary>
    ''' The operational-event descriptor copies the alert layout, with each field = alert field +
    ''' &amp;H41. For example, &amp;HA266 + &amp;H41 = &amp;HA2A7 for the sector count, and
    ''' &amp;HA272 + &amp;H41 = &amp;HA2B3 for the last end Hi.
    ''' </summary>
    Friend Const AddOperationalEventnumberofsectors As UInt32 = &HA2A7
    Friend Const AddOperationalEventSizeofeachloggedentry As UInt32 = &HA2A8
    Friend Const AddOperationalEventcurrentlogaddressLoWord As UInt32 = &HA2A9
    Friend Const AddOperationalEventcurrentlogaddressHiword As UInt32 = &HA2AA
    Friend Const AddOperationalEventNumberOfEntries As UInt32 = &HA2AB
    ''' <summary>
    ''' Range 0 start and end pairs of the operational log, &amp;HA2AC–&amp;HA2AF. Range 1 follows
    ''' at &amp;HA2B0.
    ''' </summary>
    Friend Const AddOperationalEventStartaddressLoWord0 As UInt32 = &HA2AC
    Friend Const AddOperationalEventStartaddressHiWord0 As UInt32 = &HA2AD
    Friend Const AddOperationalEventendaddressLoWord0 As UInt32 = &HA2AE
    Friend Const AddOperationalEventendaddressHiWord0 As UInt32 = &HA2AF
    Friend Const AddOperationalEventStartaddressLoWord1 As UInt32 = &HA2B0
    Friend Const AddOperationalEventStartaddressHiWord1 As UInt32 = &HA2B1
    Friend Const AddOperationalEventendaddressLoWord1 As UInt32 = &HA2B2
    Friend Const AddOperationalEventendaddressHiWord1 As UInt32 = &HA2B3

    ''' <summary>
    ''' Phase 1 flags are a Lo/Hi pair at &amp;HA2B4/&amp;HA2B5, followed by load volts and source
    ''' volts.
    ''' </summary>
    Friend Const AddMultiPhaseFlags_LoWord As UInt32 = &HA2B4
    Friend Const AddMultiPhaseFlags_HiWord As UInt32 = &HA2B5

    Friend Const AddMultiPhaseLoadAcVolts As UInt32 = &HA2B6
    Friend Const AddMultiPhaseAcSourceVolts As UInt32 = &HA2B7

    ' addresses for multiphase inverters 2
    Friend Const AddMultiPhaseStatusBitsL2_LoWord As UInt32 = &HA2B8
    ''' <summary>
    ''' Phases 2, 3 and 4 each take four words: status Lo, status Hi, load volts, source volts.
    ''' Phase n (2..4) starts at &amp;HA2B8 + 4(n − 2), so phase 4 starts at &amp;HA2C0.
    ''' </summary>
    Friend Const AddMultiPhaseStatusBitsL2_HiWord As UInt32 = &HA2B9
    Friend Const AddMultiPhaseLoadAcVolts_L2 As UInt32 = &HA2BA
    Friend Const AddMultiPhaseAcSourceVolts_L2 As UInt32 = &HA2BB

    ' address for multiphase inverter 3
    Friend Const AddMultiPhaseStatusBitsL3_LoWord As UInt32 = &HA2BC
    ''' <summary>
    ''' Phase 3 group, &amp;HA2BC–&amp;HA2BF.
    ''' </summary>
    Friend Const AddMultiPhaseStatusBitsL3_HiWord As UInt32 = &HA2BD
    Friend Const AddMultiPhaseLoadAcVolts_L3 As UInt32 = &HA2BE
    Friend Const AddMultiPhaseAcSourceVolts_L3 As UInt32 = &HA2BF

    ' address for multiphase inverter 4
    Friend Const AddMultiPhaseStatusBitsL4_LoWord As UInt32 = &HA2C0
    ''' <summary>
    ''' Phase 4 group, &amp;HA2C0–&amp;HA2C3.
    ''' </summary>
    Friend Const AddMultiPhaseStatusBitsL4_HiWord As UInt32 = &HA2C1
    Friend Const AddMultiPhaseLoadAcVolts_L4 As UInt32 = &HA2C2
    Friend Const AddMultiPhaseAcSourceVolts_L4 As UInt32 = &HA2C3

    ' multiphase ac coupled
    Friend Const AddMultiPhaseAcCouplingTotalPowerL1 As UInt32 = &HA2C4
    ''' <summary>
    ''' Each phase L1..L4 has four AC-coupling words: total power, solar amps, capacity, percent.
    ''' Phase n starts at &amp;HA2C4 + 4(n − 1), so L4 total power = &amp;HA2C4 + 12 = &amp;HA2D0.
    ''' </summary>
    Friend Const AddMultiPhaseDcSolarTotalAmpsL1 As UInt32 = &HA2C5
    Friend Const AddMultiPhaseAcCouplingCapacityEngL1 As UInt32 = &HA2C6
    Friend Const AddMultiPhaseAcCoupledPercentL1 As UInt32 = &HA2C7

    ''' <summary>
    ''' L2 group, &amp;HA2C8–&amp;HA2CB.
    ''' </summary>
    Friend Const AddMultiPhaseAcCouplingTotalPowerL2 As UInt32 = &HA2C8
    Friend Const AddMultiPhaseDcSolarTotalAmpsL2 As UInt32 = &HA2C9
    Friend Const AddMultiPhaseAcCouplingCapacityEngL2 As UInt32 = &HA2CA
    Friend Const AddMultiPhaseAcCoupledPercentL2 As UInt32 = &HA2CB

    ''' <summary>
    ''' L3 group, &amp;HA2CC–&amp;HA2CF.
    ''' </summary>
    Friend Const AddMultiPhaseAcCouplingTotalPowerL3 As UInt32 = &HA2CC
    Friend Const AddMultiPhaseDcSolarTotalAmpsL3 As UInt32 = &HA2CD
    Friend Const AddMultiPhaseAcCouplingCapacityEngL3 As UInt32 = &HA2CE
    Friend Const AddMultiPhaseAcCoupledPercentL3 As UInt32 = &HA2CF

    ''' <summary>
    ''' L4 group, &amp;HA2D0–&amp;HA2D3.
    ''' </summary>
    Friend Const AddMultiPhaseAcCouplingTotalPowerL4 As UInt32 = &HA2D0
    Friend Const AddMultiPhaseDcSolarTotalAmpsL4 As UInt32 = &HA2D1
    Friend Const AddMultiPhaseAcCouplingCapacityEngL4 As UInt32 = &HA2D2
    Friend Const AddMultiPhaseAcCoupledPercentL4 As UInt32 = &HA2D3

    ''' <summary>
    ''' The operational search block copies the alert search layout at +&amp;H41: &amp;HA293 +
    ''' &amp;H41 = &amp;HA2D4. No constant in this module uses &amp;HA2DE–&amp;HA2E7.
    ''' </summary>
    Friend Const AddOperationalEventRequiredstartdateLoWord As UInt32 = &HA2D4
    Friend Const AddOperationalEventRequiredstartdateHiword As UInt32 = &HA2D5
    Friend Const AddOperationalEventRequiredenddateLoWord As UInt32 = &HA2D6
    Friend Const AddOperationalEventRequiredenddateHiword As UInt32 = &HA2D7
    Friend Const AddOperationalEventSearchStatus As UInt32 = &HA2D8
    Friend Const AddOperationalEventStartaddressoffoundrangeLoWord As UInt32 = &HA2D9
    Friend Const AddOperationalEventStartaddressoffoundrangeHiword As UInt32 = &HA2DA
    Friend Const AddOperationalEventendaddressoffoundrangeLoWord As UInt32 = &HA2DB
    Friend Const AddOperationalEventendaddressoffoundrangeHiword As UInt32 = &HA2DC
    Friend Const AddOperationalEventNumberOfFoundEntries As UInt32 = &HA2DD

    ''' <summary>
    ''' The long-term log descriptor uses the 13-word event layout, &amp;HA2E8–&amp;HA2F4. Its
    ''' offset from the alert descriptor (&amp;H82) differs from the offset between their search
    ''' blocks (&amp;H8E), so one cannot be derived from the other.
    ''' </summary>
    Friend Const AddLongTermLoggedDatanumberofsectors As UInt32 = &HA2E8
    Friend Const AddLongTermLoggedDataSizeofeachloggedentry As UInt32 = &HA2E9
    Friend Const AddLongTermLoggedDatacurrentlogaddressLoWord As UInt32 = &HA2EA
    Friend Const AddLongTermLoggedDatacurrentlogaddressHiword As UInt32 = &HA2EB
    Friend Const AddLongTermLoggedDataNumberOfEntries As UInt32 = &HA2EC
    Friend Const AddLongTermLoggedDataStartaddressLoWord0 As UInt32 = &HA2ED
    Friend Const AddLongTermLoggedDataStartaddressHiWord0 As UInt32 = &HA2EE
    Friend Const AddLongTermLoggedDataendaddressLoWord0 As UInt32 = &HA2EF
    Friend Const AddLongTermLoggedDataendaddressHiWord0 As UInt32 = &HA2F0

    ''' <summary>
    ''' Range 1 of the long-term log, &amp;HA2F1–&amp;HA2F4.
    ''' </summary>
    Friend Const AddLongTermLoggedDataStartaddressLoWord1 As UInt32 = &HA2F1
    Friend Const AddLongTermLoggedDataStartaddressHiWord1 As UInt32 = &HA2F2
    Friend Const AddLongTermLoggedDataendaddressLoWord1 As UInt32 = &HA2F3
    Friend Const AddLongTermLoggedDataendaddressHiWord1 As UInt32 = &HA2F4

    ''' <summary>
    ''' A copy-named word at &amp;HA2F5. The "Muli" spelling is part of the identifier, and the
    ''' value differs from AddMultiPhaseAcCouplingTotalPowerL1 at &amp;HA2C4.
    ''' </summary>
    Friend Const AddMuliPhaseAcCouplingTotalPowerL1_Copy As UInt32 = &HA2F5
    Friend Const AddKacoThreePhaseConnected As UInt32 = &HA2F6

    'Multi Phase values for phase1, phase3, phase4
    Friend Const AddMultiPhaseLoadPowerL1NotClippedToZero As UInt32 = &HA2F7

    ''' <summary>
    ''' The L1 load-power word is at &amp;HA2F7 and &amp;HA2F8 is skipped. The total battery current
    ''' then takes the Lo/Hi pair &amp;HA2F9/&amp;HA2FA.
    ''' </summary>
    Friend Const AddMultiPhaseDCBatteryCurrentTotal_LoWord As UInt32 = &HA2F9
    Friend Const AddMultiPhaseDCBatteryCurrentTotal_HiWord As UInt32 = &HA2FA
    ''' <summary>
    ''' The L1 source, DC inverter and AC inverter power take &amp;HA2FB–&amp;HA2FD. &amp;HA2FE has
    ''' no constant.
    ''' </summary>
    Friend Const AddMultiPhaseACSourcePowerL1 As UInt32 = &HA2FB
    Friend Const AddMultiPhaseDCInverterPowerL1 As UInt32 = &HA2FC
    Friend Const AddMultiPhaseACInverterPowerL1 As UInt32 = &HA2FD


    ''' <summary>
    ''' For phases L2..L4 the load power is at &amp;HA2FF + 4(n − 2) and the battery current pair at
    ''' two words past that. The word in between (&amp;HA300, &amp;HA304, &amp;HA308) has no
    ''' constant.
    ''' </summary>
    Friend Const AddMultiPhaseLoadPowerL2 As UInt32 = &HA2FF
    Friend Const AddMultiPhaseBatteryCurrentL2_LoWord As UInt32 = &HA301
    Friend Const AddMultiPhaseBatteryCurrentL2_HiWord As UInt32 = &HA302

    ''' <summary>
    ''' The L3 load power at &amp;HA303, with its battery current at &amp;HA305/&amp;HA306.
    ''' </summary>
    Friend Const AddMultiPhaseLoadPowerL3 As UInt32 = &HA303
    Friend Const AddMultiPhaseBatteryCurrentL3_LoWord As UInt32 = &HA305
    Friend Const AddMultiPhaseBatteryCurrentL3_HiWord As UInt32 = &HA306

    ''' <summary>
    ''' The L4 load power at &amp;HA307, with its battery current at &amp;HA309/&amp;HA30A.
    ''' </summary>
    Friend Const AddMultiPhaseLoadPowerL4 As UInt32 = &HA307
    Friend Const AddMultiPhaseBatteryCurrentL4_LoWord As UInt32 = &HA309
    Friend Const AddMultiPhaseBatteryCurrentL4_HiWord As UInt32 = &HA30A

    ''' <summary>
    ''' For L2..L4 the source, DC inverter and AC inverter power start at &amp;HA30B + 4(n − 2). The
    ''' fourth word of each group (&amp;HA30E, &amp;HA312, &amp;HA316) has no constant. The L1
    ''' equivalents are at &amp;HA2FB instead.
    ''' </summary>
    Friend Const AddMultiPhaseACSourcePowerL2 As UInt32 = &HA30B
    Friend Const AddMultiPhaseDCInverterPowerL2 As UInt32 = &HA30C
    Friend Const AddMultiPhaseACInverterPowerL2 As UInt32 = &HA30D

    ''' <summary>
    ''' L3 power group, &amp;HA30F–&amp;HA311.
    ''' </summary>
    Friend Const AddMultiPhaseACSourcePowerL3 As UInt32 = &HA30F
    Friend Const AddMultiPhaseDCInverterPowerL3 As UInt32 = &HA310
    Friend Const AddMultiPhaseACInverterPowerL3 As UInt32 = &HA311

    ''' <summary>
    ''' L4 power group, &amp;HA313–&amp;HA315.
    ''' </summary>
    Friend Const AddMultiPhaseACSourcePowerL4 As UInt32 = &HA313
    Friend Const AddMultiPhaseDCInverterPowerL4 As UInt32 = &HA314
    Friend Const AddMultiPhaseACInverterPowerL4 As UInt32 = &HA315

    ' address of values to support slave inverters
    Friend Const AddMultiPhaseAcCoupledPercent As UInt32 = &HA317

    ''' <summary>
    ''' These slave-support values run from &amp;HA317 to &amp;HA31E. Only the discharge-current
    ''' limit is a Lo/Hi pair.
    ''' </summary>
    Friend Const AddMultiPhaseBatteryVoltage As UInt32 = &HA318
    Friend Const AddMultiPhaseLimitDischargeCurrent_LoWord As UInt32 = &HA319
    Friend Const AddMultiPhaseLimitDischargeCurrent_HiWord As UInt32 = &HA31A

    Friend Const AddMultiPhaseBatteryChargerStage As UInt32 = &HA31B
    Friend Const AddMultiPhaseBatteryTemp As UInt32 = &HA31C
    Friend Const AddMultiPhaseSoC As UInt32 = &HA31D

    ''' <summary>
    ''' A single charge-voltage limit at &amp;HA31E. &amp;HA31F and &amp;HA320 have no constant.
    ''' </summary>
    Friend Const AddMultiPhaseChargeVoltageLimit As UInt32 = &HA31E

    ''' <summary>
    ''' The long-term search block, &amp;HA321–&amp;HA32A, uses the ten-word search layout. No
    ''' constant in this module uses &amp;HA32B–&amp;HA334.
    ''' </summary>
    Friend Const AddLongTermLoggedDataRequiredstartdateLoWord As UInt32 = &HA321
    Friend Const AddLongTermLoggedDataRequiredstartdateHiword As UInt32 = &HA322
    Friend Const AddLongTermLoggedDataRequiredenddateLoWord As UInt32 = &HA323
    Friend Const AddLongTermLoggedDataRequiredenddateHiword As UInt32 = &HA324
    Friend Const AddLongTermLoggedDataSearchStatus As UInt32 = &HA325
    Friend Const AddLongTermLoggedDataStartaddressoffoundrangeLoWord As UInt32 = &HA326
    Friend Const AddLongTermLoggedDataStartaddressoffoundrangeHiword As UInt32 = &HA327
    Friend Const AddLongTermLoggedDataendaddressoffoundrangeLoWord As UInt32 = &HA328
    Friend Const AddLongTermLoggedDataendaddressoffoundrangeHiword As UInt32 = &HA329
    Friend Const AddLongTermLoggedDataNumberOfFoundEntries As UInt32 = &HA32A


    ''' <summary>
    ''' The short-term descriptor keeps the five header words but holds 12 ranges instead of 2. That
    ''' gives 5 + 12 × 4 = 53 words, &amp;HA335–&amp;HA369.
    ''' </summary>
    Friend Const AddShortTermLoggedDatanumberofsectors As UInt32 = &HA335
    Friend Const AddShortTermLoggedDataSizeofeachloggedentry As UInt32 = &HA336
    Friend Const AddShortTermLoggedDatacurrentlogaddressLoWord As UInt32 = &HA337
    Friend Const AddShortTermLoggedDatacurrentlogaddressHiword As UInt32 = &HA338
    Friend Const AddShortTermLoggedDataNumberOfEntries As UInt32 = &HA339
    ''' <summary>
    ''' Range k (0..11) of the short-term log starts at &amp;HA33A + 4k, in the order start Lo,
    ''' start Hi, end Lo, end Hi. For example, k = 11 gives &amp;HA33A + &amp;H2C = &amp;HA366.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord0 As UInt32 = &HA33A
    Friend Const AddShortTermLoggedDataStartaddressHiWord0 As UInt32 = &HA33B
    Friend Const AddShortTermLoggedDataendaddressLoWord0 As UInt32 = &HA33C
    Friend Const AddShortTermLoggedDataendaddressHiWord0 As UInt32 = &HA33D

    ''' <summary>
    ''' Range 1, &amp;HA33E–&amp;HA341.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord1 As UInt32 = &HA33E
    Friend Const AddShortTermLoggedDataStartaddressHiWord1 As UInt32 = &HA33F
    Friend Const AddShortTermLoggedDataendaddressLoWord1 As UInt32 = &HA340
    Friend Const AddShortTermLoggedDataendaddressHiWord1 As UInt32 = &HA341

    ''' <summary>
    ''' Range 2, &amp;HA342–&amp;HA345.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord2 As UInt32 = &HA342
    Friend Const AddShortTermLoggedDataStartaddressHiWord2 As UInt32 = &HA343
    Friend Const AddShortTermLoggedDataendaddressLoWord2 As UInt32 = &HA344
    Friend Const AddShortTermLoggedDataendaddressHiWord2 As UInt32 = &HA345

    ''' <summary>
    ''' Range 3, &amp;HA346–&amp;HA349.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord3 As UInt32 = &HA346
    Friend Const AddShortTermLoggedDataStartaddressHiWord3 As UInt32 = &HA347
    Friend Const AddShortTermLoggedDataendaddressLoWord3 As UInt32 = &HA348
    Friend Const AddShortTermLoggedDataendaddressHiWord3 As UInt32 = &HA349

    ''' <summary>
    ''' Range 4, &amp;HA34A–&amp;HA34D.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord4 As UInt32 = &HA34A
    Friend Const AddShortTermLoggedDataStartaddressHiWord4 As UInt32 = &HA34B
    Friend Const AddShortTermLoggedDataendaddressLoWord4 As UInt32 = &HA34C
    Friend Const AddShortTermLoggedDataendaddressHiWord4 As UInt32 = &HA34D

    ''' <summary>
    ''' Range 5, &amp;HA34E–&amp;HA351.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord5 As UInt32 = &HA34E
    Friend Const AddShortTermLoggedDataStartaddressHiWord5 As UInt32 = &HA34F
    Friend Const AddShortTermLoggedDataendaddressLoWord5 As UInt32 = &HA350
    Friend Const AddShortTermLoggedDataendaddressHiWord5 As UInt32 = &HA351

    ''' <summary>
    ''' Range 6, &amp;HA352–&amp;HA355.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord6 As UInt32 = &HA352
    Friend Const AddShortTermLoggedDataStartaddressHiWord6 As UInt32 = &HA353
    Friend Const AddShortTermLoggedDataendaddressLoWord6 As UInt32 = &HA354
    Friend Const AddShortTermLoggedDataendaddressHiWord6 As UInt32 = &HA355

    ''' <summary>
    ''' Range 7, &amp;HA356–&amp;HA359.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord7 As UInt32 = &HA356
    Friend Const AddShortTermLoggedDataStartaddressHiWord7 As UInt32 = &HA357
    Friend Const AddShortTermLoggedDataendaddressLoWord7 As UInt32 = &HA358
    Friend Const AddShortTermLoggedDataendaddressHiWord7 As UInt32 = &HA359

    ''' <summary>
    ''' Range 8, &amp;HA35A–&amp;HA35D.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord8 As UInt32 = &HA35A
    Friend Const AddShortTermLoggedDataStartaddressHiWord8 As UInt32 = &HA35B
    Friend Const AddShortTermLoggedDataendaddressLoWord8 As UInt32 = &HA35C
    Friend Const AddShortTermLoggedDataendaddressHiWord8 As UInt32 = &HA35D

    ''' <summary>
    ''' Range 9, &amp;HA35E–&amp;HA361.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord9 As UInt32 = &HA35E
    Friend Const AddShortTermLoggedDataStartaddressHiWord9 As UInt32 = &HA35F
    Friend Const AddShortTermLoggedDataendaddressLoWord9 As UInt32 = &HA360
    Friend Const AddShortTermLoggedDataendaddressHiWord9 As UInt32 = &HA361

    ''' <summary>
    ''' Range 10, &amp;HA362–&amp;HA365.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord10 As UInt32 = &HA362
    Friend Const AddShortTermLoggedDataStartaddressHiWord10 As UInt32 = &HA363
    Friend Const AddShortTermLoggedDataendaddressLoWord10 As UInt32 = &HA364
    Friend Const AddShortTermLoggedDataendaddressHiWord10 As UInt32 = &HA365

    ''' <summary>
    ''' Range 11, the last, ends at &amp;HA369. No constant in this module uses
    ''' &amp;HA36A–&amp;HA373.
    ''' </summary>
    Friend Const AddShortTermLoggedDataStartaddressLoWord11 As UInt32 = &HA366
    Friend Const AddShortTermLoggedDataStartaddressHiWord11 As UInt32 = &HA367
    Friend Const AddShortTermLoggedDataendaddressLoWord11 As UInt32 = &HA368
    Friend Const AddShortTermLoggedDataendaddressHiWord11 As UInt32 = &HA369


    ''' <summary>
    ''' The short-term search block, &amp;HA374–&amp;HA37D, uses the ten-word search layout. No
    ''' constant uses &amp;HA37E–&amp;HA385.
    ''' </summary>
    Friend Const AddShortTermLoggedDataRequiredstartdateLoWord As UInt32 = &HA374
    Friend Const AddShortTermLoggedDataRequiredstartdateHiword As UInt32 = &HA375
    Friend Const AddShortTermLoggedDataRequiredenddateLoWord As UInt32 = &HA376
    Friend Const AddShortTermLoggedDataRequiredenddateHiword As UInt32 = &HA377
    Friend Const AddShortTermLoggedDataSearchStatus As UInt32 = &HA378
    Friend Const AddShortTermLoggedDataStartaddressoffoundrangeLoWord As UInt32 = &HA379
    Friend Const AddShortTermLoggedDataStartaddressoffoundrangeHiword As UInt32 = &HA37A
    Friend Const AddShortTermLoggedDataendaddressoffoundrangeLoWord As UInt32 = &HA37B
    Friend Const AddShortTermLoggedDataendaddressoffoundrangeHiword As UInt32 = &HA37C
    Friend Const AddShortTermLoggedDataNumberOfFoundEntries As UInt32 = &HA37D

    ''' <summary>
    ''' CPU load and serial-comms percent take &amp;HA386 and &amp;HA387.
    ''' </summary>
    Friend Const AddSpProCpuLoad As UInt32 = &HA386
    Friend Const AddMaxPercentFromSerialComms As UInt32 = &HA387

    ''' <summary>
    ''' A single external setting word at &amp;HA388.
    ''' </summary>
    Friend Const AddVarOverrideExternalSetting As UInt32 = &HA388

    Friend Const AddMultiPhaseFlashBattLeds As UInt32 = &HA389
    ''' <summary>
    ''' The setting-named power override word at &amp;HA38A differs from
    ''' AddPowerOverrideExternalControl at &amp;HA0A8.
    ''' </summary>
    Friend Const AddPowerOverrideExternalControlSetting As UInt32 = &HA38A

    ''' <summary>
    ''' The shadow words run from &amp;HA38B to &amp;HA390. The non-shadow names
    ''' AddPowerControlModeEnabled (&amp;HC207) and AddDisableSPLINKLogInPassword (&amp;HC209) are
    ''' in the service block.
    ''' </summary>
    Friend Const AddOEMCodeShadow As UInt32 = &HA38B
    Friend Const AddCountryCodeShadow As UInt32 = &HA38C
    Friend Const AddPowerControlModeEnabledFactorySettingShadow As UInt32 = &HA38D
    Friend Const AddDisableSPLINKLogInPasswordFactorySettingShadow As UInt32 = &HA38E
    Friend Const AddFactoryLockedExportPowerShadow As UInt32 = &HA38F

    ''' <summary>
    ''' The batteryless shadow at &amp;HA390. The factory-locked flag without "Shadow" is at
    ''' &amp;HA021.
    ''' </summary>
    Friend Const AddFactoryLockedBatterylessModeShadow As UInt32 = &HA390

    ''' <summary>
    ''' Spare factory-option words n (1..8) are at &amp;HA390 + n, &amp;HA391–&amp;HA398. Being
    ''' spares, they still reserve those addresses.
    ''' </summary>
    Friend Const AddFactoryOptionSpare1 As UInt32 = &HA391
    Friend Const AddFactoryOptionSpare2 As UInt32 = &HA392
    Friend Const AddFactoryOptionSpare3 As UInt32 = &HA393
    Friend Const AddFactoryOptionSpare4 As UInt32 = &HA394
    Friend Const AddFactoryOptionSpare5 As UInt32 = &HA395
    Friend Const AddFactoryOptionSpare6 As UInt32 = &HA396
    Friend Const AddFactoryOptionSpare7 As UInt32 = &HA397
    Friend Const AddFactoryOptionSpare8 As UInt32 = &HA398

    ''' <summary>
    ''' Model number for device n (1..5) is at &amp;HA398 + n, &amp;HA399–&amp;HA39D.
    ''' </summary>
    Friend Const AddKaco1ModelNumber As UInt32 = &HA399
    Friend Const AddKaco2ModelNumber As UInt32 = &HA39A
    Friend Const AddKaco3ModelNumber As UInt32 = &HA39B
    Friend Const AddKaco4ModelNumber As UInt32 = &HA39C
    Friend Const AddKaco5ModelNumber As UInt32 = &HA39D

    ''' <summary>
    ''' Combined generation capacity is a Lo/Hi pair at &amp;HA39E/&amp;HA39F. No constant uses
    ''' &amp;HA3A0–&amp;HA3A7.
    ''' </summary>
    Friend Const AddCombinedKacoGenerationCapacityLoWord As UInt32 = &HA39E
    Friend Const AddCombinedKacoGenerationCapacityHiWord As UInt32 = &HA39F

    ''' <summary>
    ''' The high-resolution combined power is a Lo/Hi pair, while the low-resolution form at
    ''' &amp;HA3AB is a single word. The stopped-responding flag sits between them at &amp;HA3AA.
    ''' </summary>
    Friend Const AddCombinedKacoAcPowerHiResLoWord As UInt32 = &HA3A8
    Friend Const AddCombinedKacoAcPowerHiResHiWord As UInt32 = &HA3A9
    Friend Const AddCombineKacoHasStoppedResponding As UInt32 = &HA3AA
    Friend Const AddCombinedKacoAcPowerLoRes As UInt32 = &HA3AB

    ''' <summary>
    ''' Two thermal limits, each a Lo/Hi pair, at &amp;HA3AC–&amp;HA3AF. No constant uses
    ''' &amp;HA3B0–&amp;HA3B7.
    ''' </summary>
    Friend Const AddThermalLimitedChargeMaxLoWord As UInt32 = &HA3AC
    Friend Const AddThermalLimitedChargeMaxHiWord As UInt32 = &HA3AD
    Friend Const AddThermalLimitedExportMaxLoWord As UInt32 = &HA3AE
    Friend Const AddThermalLimitedExportMaxHiWord As UInt32 = &HA3AF

    ''' <summary>
    ''' A live count word at &amp;HA3B8. AddConfig_NumberOfKacos (&amp;HA024) and
    ''' AddNumberOfKacosConnected (&amp;HC148) are other words with similar names.
    ''' </summary>
    Friend Const AddNumberOfConnectedKacos As UInt32 = &HA3B8

    ''' <summary>
    ''' Each device n (1..5) has ten words in this order: energy, AC power, DC power, DC volts, DC
    ''' current, AC volts, AC current, temperature, mode, peak. The block starts at &amp;HA3B9 +
    ''' 10(n − 1), so device 5 begins at &amp;HA3B9 + 40 = &amp;HA3E1.
    ''' </summary>
    Friend Const AddKaco1AcEnergy As UInt32 = &HA3B9
    Friend Const AddKaco1AcPower As UInt32 = &HA3BA
    Friend Const AddKaco1DcPower As UInt32 = &HA3BB
    Friend Const AddKaco1DcVolts As UInt32 = &HA3BC
    Friend Const AddKaco1DcCurrent As UInt32 = &HA3BD
    Friend Const AddKaco1AcVolts As UInt32 = &HA3BE
    Friend Const AddKaco1AcCurrent As UInt32 = &HA3BF
    Friend Const AddKaco1Temperature As UInt32 = &HA3C0
    Friend Const AddKaco1Mode As UInt32 = &HA3C1
    Friend Const AddKaco1PeakAcPower As UInt32 = &HA3C2
    ''' <summary>
    ''' Device 2 block, &amp;HA3C3–&amp;HA3CC.
    ''' </summary>
    Friend Const AddKaco2AcEnergy As UInt32 = &HA3C3
    Friend Const AddKaco2AcPower As UInt32 = &HA3C4
    Friend Const AddKaco2DcPower As UInt32 = &HA3C5
    Friend Const AddKaco2DcVolts As UInt32 = &HA3C6
    Friend Const AddKaco2DcCurrent As UInt32 = &HA3C7
    Friend Const AddKaco2AcVolts As UInt32 = &HA3C8
    Friend Const AddKaco2AcCurrent As UInt32 = &HA3C9
    Friend Const AddKaco2Temperature As UInt32 = &HA3CA
    Friend Const AddKaco2Mode As UInt32 = &HA3CB
    Friend Const AddKaco2PeakAcPower As UInt32 = &HA3CC
    ''' <summary>
    ''' Device 3 block, &amp;HA3CD–&amp;HA3D6.
    ''' </summary>
    Friend Const AddKaco3AcEnergy As UInt32 = &HA3CD
    Friend Const AddKaco3AcPower As UInt32 = &HA3CE
    Friend Const AddKaco3DcPower As UInt32 = &HA3CF
    Friend Const AddKaco3DcVolts As UInt32 = &HA3D0
    Friend Const AddKaco3DcCurrent As UInt32 = &HA3D1
    Friend Const AddKaco3AcVolts As UInt32 = &HA3D2
    Friend Const AddKaco3AcCurrent As UInt32 = &HA3D3
    Friend Const AddKaco3Temperature As UInt32 = &HA3D4
    Friend Const AddKaco3Mode As UInt32 = &HA3D5
    Friend Const AddKaco3PeakAcPower As UInt32 = &HA3D6
    ''' <summary>
    ''' Device 4 block, &amp;HA3D7–&amp;HA3E0.
    ''' </summary>
    Friend Const AddKaco4AcEnergy As UInt32 = &HA3D7
    Friend Const AddKaco4AcPower As UInt32 = &HA3D8
    Friend Const AddKaco4DcPower As UInt32 = &HA3D9
    Friend Const AddKaco4DcVolts As UInt32 = &HA3DA
    Friend Const AddKaco4DcCurrent As UInt32 = &HA3DB
    Friend Const AddKaco4AcVolts As UInt32 = &HA3DC
    Friend Const AddKaco4AcCurrent As UInt32 = &HA3DD
    Friend Const AddKaco4Temperature As UInt32 = &HA3DE
    Friend Const AddKaco4Mode As UInt32 = &HA3DF
    Friend Const AddKaco4PeakAcPower As UInt32 = &HA3E0
    ''' <summary>
    ''' Device 5 block, &amp;HA3E1–&amp;HA3EA.
    ''' </summary>
    Friend Const AddKaco5AcEnergy As UInt32 = &HA3E1
    Friend Const AddKaco5AcPower As UInt32 = &HA3E2
    Friend Const AddKaco5DcPower As UInt32 = &HA3E3
    Friend Const AddKaco5DcVolts As UInt32 = &HA3E4
    Friend Const AddKaco5DcCurrent As UInt32 = &HA3E5
    Friend Const AddKaco5AcVolts As UInt32 = &HA3E6
    Friend Const AddKaco5AcCurrent As UInt32 = &HA3E7
    Friend Const AddKaco5Temperature As UInt32 = &HA3E8
    Friend Const AddKaco5Mode As UInt32 = &HA3E9
    Friend Const AddKaco5PeakAcPower As UInt32 = &HA3EA

    ''' <summary>
    ''' An online flag, then three words per phase L1..L3: volts, power Lo, power Hi. Phase n volts
    ''' is at &amp;HA3EC + 3(n − 1), so L3 volts = &amp;HA3F2. The names keep the "Kaoc" spelling
    ''' after the first constant.
    ''' </summary>
    Friend Const AddKacoPwrMeterIsOnline As UInt32 = &HA3EB
    Friend Const AddKaocPwrMeterAcVoltsL1 As UInt32 = &HA3EC
    Friend Const AddKaocPwrMeterAcPowerL1LoWord As UInt32 = &HA3ED
    Friend Const AddKaocPwrMeterAcPowerL1HiWord As UInt32 = &HA3EE
    Friend Const AddKaocPwrMeterAcVoltsL2 As UInt32 = &HA3EF
    Friend Const AddKaocPwrMeterAcPowerL2LoWord As UInt32 = &HA3F0
    Friend Const AddKaocPwrMeterAcPowerL2HiWord As UInt32 = &HA3F1
    Friend Const AddKaocPwrMeterAcVoltsL3 As UInt32 = &HA3F2
    Friend Const AddKaocPwrMeterAcPowerL3LoWord As UInt32 = &HA3F3
    Friend Const AddKaocPwrMeterAcPowerL3HiWord As UInt32 = &HA3F4

    ''' <summary>
    ''' A stored software version at &amp;HA3F5, separate from AddCommsCardStoredSoftwareVersion at
    ''' &amp;HA01C.
    ''' </summary>
    Friend Const AddStoredSoftwareVersionNumber As UInt32 = &HA3F5

    ''' <summary>
    ''' The ten words from &amp;HA3F6 to &amp;HA3FF reappear for the accessory card at
    ''' &amp;HDFF6–&amp;HDFFF, in the same order. Each accessory address is this one + &amp;H3C00;
    ''' for example, &amp;HA3F6 + &amp;H3C00 = &amp;HDFF6.
    ''' </summary>
    Friend Const AddEnableScheduledReset As UInt32 = &HA3F6
    Friend Const AddScheduledResetTime As UInt32 = &HA3F7
    ''' <summary>
    ''' The CRC values are split over two words each, named _LoByte and _HiByte: calculated at
    ''' &amp;HA3F8/&amp;HA3F9 and stored at &amp;HA3FA/&amp;HA3FB. The lower address is always the
    ''' Lo half.
    ''' </summary>
    Friend Const AddCalculatedFirmwareCRC32_LoByte As UInt32 = &HA3F8
    Friend Const AddCalculatedFirmwareCRC32_HiByte As UInt32 = &HA3F9
    Friend Const AddStoredFirmwareCRC32_LoByte As UInt32 = &HA3FA
    Friend Const AddStoredFirmwareCRC32_HiByte As UInt32 = &HA3FB

    ''' <summary>
    ''' A single request word at &amp;HA3FC, after both CRC pairs.
    ''' </summary>
    Friend Const AddGetFirmwareCRC32 As UInt32 = &HA3FC

    ''' <summary>
    ''' The upper-page erase word comes before the lower-page one, at &amp;HA3FD and &amp;HA3FE.
    ''' </summary>
    Friend Const AddQuickEraseForExternalFlashUpperPage As UInt32 = &HA3FD
    Friend Const AddQuickEraseForExternalFlashLowerPage As UInt32 = &HA3FE

    ''' <summary>
    ''' The highest address in the &amp;HA000 region. Anything added after it would have to go
    ''' beyond &amp;HA3FF.
    ''' </summary>
    Friend Const AddInverterRemoteReset As UInt32 = &HA3FF



    ' ADDRESS OF APPLICATION CONFIGURATION SETTINGS
    ' Common Application Settings 1
    Friend Const AddPeriodicEqualise As UInt32 = &HC100
    ''' <summary>
    ''' The application block starts at &amp;HC100 with AddPeriodicEqualise just above. Its Last
    ''' marker is at &amp;HC178, and its count and checksum words are at &amp;HC17E/&amp;HC17F.
    ''' </summary>
    Friend Const AddGeneratorControl As UInt32 = &HC101
    Friend Const AddBattMidPointStartGenerator As UInt32 = &HC102
    Friend Const AddGeneratorExercise As UInt32 = &HC103
    Friend Const AddExternalRegulatorBypass As UInt32 = &HC104
    Friend Const AddExternalRegulatorControl As UInt32 = &HC105
    Friend Const AddExternalMaximumPowerPoint As UInt32 = &HC106
    Friend Const AddMidpointMonitoringEnable As UInt32 = &HC107
    Friend Const AddMidpointEqualiseRequest As UInt32 = &HC108
    ''' <summary>
    ''' The shunt name words take &amp;HC109 and &amp;HC10A. &amp;HC10B has no constant.
    ''' </summary>
    Friend Const AddShunt1Name As UInt32 = &HC109
    Friend Const AddShunt2Name As UInt32 = &HC10A
    ' Spare
    Friend Const AddACVMin As UInt32 = &HC10C
    ''' <summary>
    ''' AC voltage and frequency min/max take &amp;HC10C–&amp;HC10F. The alternate set at
    ''' &amp;HC13C–&amp;HC13F uses the same order.
    ''' </summary>
    Friend Const AddACVMax As UInt32 = &HC10D
    Friend Const AddACFreqMin As UInt32 = &HC10E
    Friend Const AddACfreqMax As UInt32 = &HC10F
    Friend Const AddUnitFaultRecovery As UInt32 = &HC110
    Friend Const AddEcono As UInt32 = &HC111
    ''' <summary>
    ''' The control-input words are each followed by an …Edge word at the next address, here
    ''' &amp;HC112/&amp;HC113. The same pairing appears for the grid-available,
    ''' power-control-override and inverter-lockout inputs.
    ''' </summary>
    Friend Const AddExportModeControlInput As UInt32 = &HC112
    Friend Const AddExportModeControlInputEdge As UInt32 = &HC113
    Friend Const AddGridAvailableInput As UInt32 = &HC114
    Friend Const AddGridAvailableInputEdge As UInt32 = &HC115
    Friend Const AddBackupSelectedOutput As UInt32 = &HC116
    Friend Const AddGridFailBackupEnable As UInt32 = &HC117
    ''' <summary>
    ''' Charger lockout n (1..4) takes four words: enable, day, start, stop. It starts at &amp;HC118
    ''' + 4(n − 1), so lockout 4 begins at &amp;HC124.
    ''' </summary>
    Friend Const AddAcInputChargerLockout1 As UInt32 = &HC118
    Friend Const AddAcInputChargerLockout1Day As UInt32 = &HC119
    Friend Const AddAcInputChargerLockout1StartTime As UInt32 = &HC11A
    Friend Const AddAcInputChargerLockout1StopTime As UInt32 = &HC11B
    Friend Const AddAcInputChargerLockout2 As UInt32 = &HC11C
    Friend Const AddAcInputChargerLockout2Day As UInt32 = &HC11D
    Friend Const AddAcInputChargerLockout2StartTime As UInt32 = &HC11E
    Friend Const AddAcInputChargerLockout2StopTime As UInt32 = &HC11F
    Friend Const AddAcInputChargerLockout3 As UInt32 = &HC120
    Friend Const AddAcInputChargerLockout3Day As UInt32 = &HC121
    Friend Const AddAcInputChargerLockout3StartTime As UInt32 = &HC122
    Friend Const AddAcInputChargerLockout3StopTime As UInt32 = &HC123
    Friend Const AddAcInputChargerLockout4 As UInt32 = &HC124
    Friend Const AddAcInputChargerLockout4Day As UInt32 = &HC125
    Friend Const AddAcInputChargerLockout4StartTime As UInt32 = &HC126
    Friend Const AddAcInputChargerLockout4StopTime As UInt32 = &HC127
    ''' <summary>
    ''' Capacity lockout n (1..4) takes five words: enable, level, day, start, stop. It starts at
    ''' &amp;HC128 + 5(n − 1), so lockout 4 begins at &amp;HC128 + 15 = &amp;HC137.
    ''' </summary>
    Friend Const AddAcInputCapacityLockout1 As UInt32 = &HC128
    Friend Const AddAcInputCapacityLevel1 As UInt32 = &HC129
    Friend Const AddAcInputCapacityLockout1Day As UInt32 = &HC12A
    Friend Const AddAcInputCapacityLockout1StartTime As UInt32 = &HC12B
    Friend Const AddAcInputCapacityLockout1StopTime As UInt32 = &HC12C
    Friend Const AddAcInputCapacityLockout2 As UInt32 = &HC12D
    Friend Const AddAcInputCapacityLevel2 As UInt32 = &HC12E
    Friend Const AddAcInputCapacityLockout2Day As UInt32 = &HC12F
    Friend Const AddAcInputCapacityLockout2StartTime As UInt32 = &HC130
    Friend Const AddAcInputCapacityLockout2StopTime As UInt32 = &HC131
    Friend Const AddAcInputCapacityLockout3 As UInt32 = &HC132
    Friend Const AddAcInputCapacityLevel3 As UInt32 = &HC133
    Friend Const AddAcInputCapacityLockout3Day As UInt32 = &HC134
    Friend Const AddAcInputCapacityLockout3StartTime As UInt32 = &HC135
    Friend Const AddAcInputCapacityLockout3StopTime As UInt32 = &HC136
    Friend Const AddAcInputCapacityLockout4 As UInt32 = &HC137
    Friend Const AddAcInputCapacityLevel4 As UInt32 = &HC138
    Friend Const AddAcInputCapacityLockout4Day As UInt32 = &HC139
    Friend Const AddAcInputCapacityLockout4StartTime As UInt32 = &HC13A
    Friend Const AddAcInputCapacityLockout4StopTime As UInt32 = &HC13B
    ''' <summary>
    ''' The alternate AC limits take &amp;HC13C–&amp;HC13F, in the same order as the primary limits
    ''' at &amp;HC10C.
    ''' </summary>
    Friend Const AddAlternateACVMin As UInt32 = &HC13C
    Friend Const AddAlternateACVMax As UInt32 = &HC13D
    Friend Const AddAlternateACFreqMin As UInt32 = &HC13E
    Friend Const AddAlternateACfreqMax As UInt32 = &HC13F
    Friend Const AddPeriodicRecharge As UInt32 = &HC140
    Friend Const AddGridFailBeeper As UInt32 = &HC141
    Friend Const AddKacoModeCommPort As UInt32 = &HC142
    ''' <summary>
    ''' A single power-up mode word at &amp;HC143.
    ''' </summary>
    Friend Const AddPowerUpMode As UInt32 = &HC143
    ' not used anymore
    Friend Const AddMultipleChargers As UInt32 = &HC144
    ''' <summary>
    ''' The multiple-charger word at &amp;HC144 and the multiple-phase word at &amp;HC145 still hold
    ''' their places in the block count.
    ''' </summary>
    Friend Const AddMultiplePhase As UInt32 = &HC145
    ''' <summary>
    ''' From here to &amp;HC15E each setting is a single word. Input settings are followed by their
    ''' …Edge word where one exists.
    ''' </summary>
    Friend Const AddExportPowerLimitUserSetting As UInt32 = &HC146
    Friend Const AddAcCoupledInverterControl As UInt32 = &HC147
    Friend Const AddNumberOfKacosConnected As UInt32 = &HC148
    Friend Const AddExportCapacityLimitEnable As UInt32 = &HC149
    Friend Const AddPowerControlOverrideMode As UInt32 = &HC14A
    Friend Const AddPowerControlOverrideInput As UInt32 = &HC14B
    Friend Const AddPowerControlOverrideInputEdge As UInt32 = &HC14C
    Friend Const AddAcInputChargerLockoutMode As UInt32 = &HC14D
    Friend Const AddMarginForBackfeedProtection As UInt32 = &HC14E
    Friend Const AddAcCoupledInverterFrequencyControl As UInt32 = &HC14F
    ''' <summary>
    ''' Single words for the parallel-connect mode and its neighbouring settings,
    ''' &amp;HC150–&amp;HC152.
    ''' </summary>
    Friend Const AddParallelConnectMode As UInt32 = &HC150
    Friend Const AddSynchOverloadShutdownCountTrip As UInt32 = &HC151
    Friend Const AddDisableSourcePreTrip As UInt32 = &HC152
    ''' <summary>
    ''' Support and charge power factors are adjacent, at &amp;HC153 and &amp;HC154.
    ''' </summary>
    Friend Const AddSupportPowerFactor As UInt32 = &HC153
    Friend Const AddChargePowerFactor As UInt32 = &HC154
    Friend Const AddSourceRmsVoltage10MinDisconnectTrip As UInt32 = &HC155
    Friend Const AddPowerFactorCorrectionMode As UInt32 = &HC156
    ''' <summary>
    ''' The pre-trip power limit and pre-trip time take &amp;HC157 and &amp;HC158. The pre-trip
    ''' direction sits apart, at &amp;HC163.
    ''' </summary>
    Friend Const AddKacoExportPreTripPowerLimit As UInt32 = &HC157


    Friend Const AddKacoExportPreTripTime As UInt32 = &HC158

    ''' <summary>
    ''' The frequency ramp limit and rate are adjacent, at &amp;HC159 and &amp;HC15A.
    ''' </summary>
    Friend Const AddAcCoupledFrequencyRampLimit As UInt32 = &HC159
    Friend Const AddAcCoupledFrequencyRampRate As UInt32 = &HC15A
    Friend Const AddAcCoupledAlarmOutput As UInt32 = &HC15B
    ''' <summary>
    ''' The lockout input and its edge take &amp;HC15C and &amp;HC15D.
    ''' </summary>
    Friend Const AddInverterLockoutInput As UInt32 = &HC15C
    Friend Const AddInverterLockoutInputEdge As UInt32 = &HC15D

    Friend Const AddResyncDelay As UInt32 = &HC15E

    ''' <summary>
    ''' The charging 0% and 100% voltage points are adjacent, at &amp;HC15F and &amp;HC160.
    ''' </summary>
    Friend Const AddVacBatteryCharging0Percent As UInt32 = &HC15F
    Friend Const AddVacBatteryCharging100Percent As UInt32 = &HC160

    Friend Const AddExportRampTime As UInt32 = &HC161


    ''' <summary>
    ''' A single high-frequency ramp-end word at &amp;HC162. The charge low-frequency ramp end sits
    ''' at &amp;HC177.
    ''' </summary>
    Friend Const AddExportHighFrequencyRampEnd As UInt32 = &HC162

    Friend Const AddKacoExportPreTripDirection As UInt32 = &HC163

    ''' <summary>
    ''' The MPPT model and number settings are &amp;HC164 and &amp;HC165. They differ from the
    ''' per-converter AddMpptModel1..10 words at &amp;HDF1C.
    ''' </summary>
    Friend Const AddMpptModel As UInt32 = &HC164
    Friend Const AddMpptNumber As UInt32 = &HC165


    ' addresses for exp configuration
    Friend Const AddVoltWattVoltageStart As UInt32 = &HC166
    ''' <summary>
    ''' The volt-watt start and stop are adjacent, then four volt-var points at
    ''' &amp;HC168–&amp;HC16B in the order low stop, low start, high start, high stop.
    ''' </summary>
    Friend Const AddVoltWattVoltageStop As UInt32 = &HC167

    Friend Const AddVoltVarLowVoltageStop As UInt32 = &HC168
    Friend Const AddVoltVarLowVoltageStart As UInt32 = &HC169
    Friend Const AddVoltVarHighVoltageStart As UInt32 = &HC16A
    Friend Const AddVoltVarHighVoltageStop As UInt32 = &HC16B
    ''' <summary>
    ''' Leading and lagging VAR maxima, then the cos power-factor end and the quality-mode enable,
    ''' &amp;HC16C–&amp;HC16F.
    ''' </summary>
    Friend Const AddLeadingVarMax As UInt32 = &HC16C
    Friend Const AddLaggingVarMax As UInt32 = &HC16D
    Friend Const AddCosPowerFactorEnd As UInt32 = &HC16E
    Friend Const AddEnablePowerQualityModes As UInt32 = &HC16F
    ''' <summary>
    ''' Four generation-management settings: ramp up, ramp down, minimum SoC, maximum export, at
    ''' &amp;HC170–&amp;HC173.
    ''' </summary>
    Friend Const AddGenerationManagementRampUp As UInt32 = &HC170
    Friend Const AddGenerationManagementRampDown As UInt32 = &HC171
    Friend Const AddGenerationManagementMinimumSoc As UInt32 = &HC172
    Friend Const AddGenerationManagementMaximumExportPower As UInt32 = &HC173

    ''' <summary>
    ''' Two DRM reactive-power words and a constant-VAR percent, &amp;HC174–&amp;HC176.
    ''' </summary>
    Friend Const AddDrm3ReactivePower As UInt32 = &HC174
    Friend Const AddDrm7ReactivePower As UInt32 = &HC175
    Friend Const AddConstantVarPercent As UInt32 = &HC176


    ''' <summary>
    ''' The last real application setting, &amp;HC177, sits just before the Last marker.
    ''' </summary>
    Friend Const AddChargeLowFrequencyRampEnd As UInt32 = &HC177
    ''' <summary>
    ''' The marker sits at &amp;HC178. Its offset from &amp;HC100 is &amp;H78 = 120, matching
    ''' NumberOfApplicationConfigSettings, so a new setting goes before this line and both values
    ''' move up together.
    ''' </summary>
    Friend Const AddLastApplicationTypeConfigAddress As UInt32 = &HC178
    ''' <summary>
    ''' The count and checksum take the last two words of the 128-word range &amp;HC100–&amp;HC17F.
    ''' No constant uses &amp;HC179–&amp;HC17D, between the marker and the count.
    ''' </summary>
    Friend Const AddNumberOfParametersApplicationSettings As UInt32 = &HC17E ' NUMBER OF CONFIG SETTINGS ALLOCATED
    ''' <summary>
    ''' The checksum word sits directly after the count word.
    ''' </summary>
    Friend Const AddChecksumApplicationSettings As UInt32 = &HC17F ' ERROR DETECTION CHECKSUM

    ' ADDRESS OF BATTERY CONFIGURATION SETTINGS
    ' Battery Settings
    Friend Const AddLowDcShutDown0PercentLoad As UInt32 = &HC180
    ''' <summary>
    ''' The battery block starts at &amp;HC180 with AddLowDcShutDown0PercentLoad just above. Its
    ''' Last marker is at &amp;HC1B9, and its count and checksum are at &amp;HC1F6/&amp;HC1F7.
    ''' </summary>
    Friend Const AddLowDcShutDown100PercentLoad As UInt32 = &HC181
    Friend Const AddLowDcShutDownRecovery As UInt32 = &HC182
    Friend Const AddHighDcAlert As UInt32 = &HC183
    Friend Const AddHighDcAlertClear As UInt32 = &HC184
    Friend Const AddInitialReturnVoltage As UInt32 = &HC185
    ''' <summary>
    ''' A single maximum-charge word at &amp;HC186, ending the shutdown and alert group.
    ''' </summary>
    Friend Const AddMaximumChargeCapability As UInt32 = &HC186

    ' battery charger limit constants
    Friend Const AddInitialChargeV As UInt32 = &HC187
    ''' <summary>
    ''' Each charge stage takes consecutive words: Initial V, I, Time; Bulk V, I, Time; then Absorb
    ''' V, I, I-change, change time, max time, &amp;HC187–&amp;HC191.
    ''' </summary>
    Friend Const AddInitialChargeI As UInt32 = &HC188
    Friend Const AddInitialChargeTime As UInt32 = &HC189
    Friend Const AddBulkChargeV As UInt32 = &HC18A
    Friend Const AddBulkChargeI As UInt32 = &HC18B
    Friend Const AddBulkChargeTime As UInt32 = &HC18C
    Friend Const AddAbsorbChargeV As UInt32 = &HC18D
    Friend Const AddAbsorbChargeI As UInt32 = &HC18E
    Friend Const AddAbsorbIChange As UInt32 = &HC18F
    Friend Const AddAbsorbChangeTime As UInt32 = &HC190
    Friend Const AddAbsorbMaxTime As UInt32 = &HC191
    ''' <summary>
    ''' The float and equalise settings continue the stage run, &amp;HC192–&amp;HC197.
    ''' </summary>
    Friend Const AddFloatV As UInt32 = &HC192
    Friend Const AddFloatI As UInt32 = &HC193
    Friend Const AddFloatReturn As UInt32 = &HC194
    Friend Const AddEqualiseV As UInt32 = &HC195
    Friend Const AddEqualiseI As UInt32 = &HC196
    Friend Const AddEqualiseTime As UInt32 = &HC197

    ' Battery temperature compensation constants
    Friend Const AddMinimumCompensationTemperature As UInt32 = &HC198
    ''' <summary>
    ''' The temperature compensation settings run from &amp;HC198 to &amp;HC19D in the order
    ''' minimum, reference A, reference B, maximum, coefficient A, coefficient B.
    ''' </summary>
    Friend Const AddReferenceTemperatureA As UInt32 = &HC199
    Friend Const AddReferenceTemperatureB As UInt32 = &HC19A
    Friend Const AddMaximumCompensationTemperature As UInt32 = &HC19B
    Friend Const AddReferenceATemperatureCoefficent As UInt32 = &HC19C
    Friend Const AddReferenceBTemperatureCoefficent As UInt32 = &HC19D

    ' ampe hour efficiency constants
    Friend Const AddInitialBatteryChargeEfficiency As UInt32 = &HC19E
    ''' <summary>
    ''' Charge efficiency for initial, bulk and absorb, at &amp;HC19E–&amp;HC1A0.
    ''' </summary>
    Friend Const AddBulkBatteryChargeEfficiency As UInt32 = &HC19F
    Friend Const AddAbsorbBatteryChargeEfficiency As UInt32 = &HC1A0


    ''' <summary>
    ''' Single battery settings continue from &amp;HC1A1 to &amp;HC1A5.
    ''' </summary>
    Friend Const AddMaxDaysBetweenPeriodicEqualise As UInt32 = &HC1A1
    Friend Const AddAbsoluteVoltageLimit As UInt32 = &HC1A2
    Friend Const AddBackOffTemperature As UInt32 = &HC1A3
    Friend Const AddBackOffRate As UInt32 = &HC1A4
    Friend Const AddStopSoCOverridePeriodicFloat As UInt32 = &HC1A5

    ''' <summary>
    ''' The no-load and full-load generator start levels are adjacent, at &amp;HC1A6 and &amp;HC1A7,
    ''' followed by the exponent at &amp;HC1A8.
    ''' </summary>
    Friend Const AddLowBatteryToStartGenNoLoad As UInt32 = &HC1A6
    Friend Const AddLowBatteryToStartGenFullLoad As UInt32 = &HC1A7
    Friend Const AddPeukertsExponent As UInt32 = &HC1A8


    ' AddEfficiencyIndex is in the COMMON SETTINGS BLOCK
    Friend Const AddSocKOne As UInt32 = &HC1A9

    ''' <summary>
    ''' The three SoC constants take &amp;HC1A9–&amp;HC1AB. The first, AddSocKOne, sits on the line
    ''' above.
    ''' </summary>
    Friend Const AddSocKTwo As UInt32 = &HC1AA
    Friend Const AddSocKThree As UInt32 = &HC1AB


    ''' <summary>
    ''' The periodic-recharge days, BMS-use and temperature limit run from &amp;HC1AC to &amp;HC1AE.
    ''' </summary>
    Friend Const AddMaxDaysBetweenPeriodicRecharge As UInt32 = &HC1AC
    Friend Const AddUseZenBms As UInt32 = &HC1AD
    Friend Const AddHighBatteryTempProtectionLimit As UInt32 = &HC1AE

    ''' <summary>
    ''' The high-battery trip group and the BMS scale words take &amp;HC1AF–&amp;HC1B5.
    ''' </summary>
    Friend Const AddAcCoupledHiBatteryInstantTripV As UInt32 = &HC1AF
    Friend Const AddSoftBattery As UInt32 = &HC1B0
    Friend Const AddAcCoupledHighBatteryTripDelay As UInt32 = &HC1B1
    Friend Const AddAcCoupledHighBatteryTripScaleVolt As UInt32 = &HC1B2
    Friend Const AddAcCoupledHighBatteryTripScaleCurrent As UInt32 = &HC1B3
    Friend Const AddBMSBatteryFloatVoltageScale As UInt32 = &HC1B4
    Friend Const AddBMSBatteryCurrentTargetScale As UInt32 = &HC1B5

    ''' <summary>
    ''' The last three real battery settings, &amp;HC1B6–&amp;HC1B8.
    ''' </summary>
    Friend Const AddInitialReturnSoC As UInt32 = &HC1B6
    Friend Const AddMaximumBatteryDischargeCurrent As UInt32 = &HC1B7
    Friend Const AddMaximumBatteryDischargeCurrentEnable As UInt32 = &HC1B8
    ''' <summary>
    ''' The marker sits at &amp;HC1B9. &amp;HC1B9 − &amp;HC180 = &amp;H39 = 57 matches
    ''' NumberOfBatteryConfigSettings, so new battery settings belong before it.
    ''' </summary>
    Friend Const AddLastBatteryTypeConfigAddress As UInt32 = &HC1B9
    ''' <summary>
    ''' The count and checksum take the last two words before &amp;HC1F8. No constant uses
    ''' &amp;HC1BA–&amp;HC1F5.
    ''' </summary>
    Friend Const AddNumberOfParametersBatterySettings As UInt32 = &HC1F6 ' NUMBER OF BATTERY CONFIGURATION SETTINGS ALLOCATED
    ''' <summary>
    ''' The checksum word directly follows the count word.
    ''' </summary>
    Friend Const AddChecksumBatterySettings As UInt32 = &HC1F7 ' ERROR DETECTION CHECKSUM for BATTERY CONFIG SETTINGS


    ' ADDRESS OF APPLICATION SETTINGS
    ' Application Settings
    Friend Const AddApplicationType As UInt32 = &HC000

    ''' <summary>
    ''' The common block starts at &amp;HC000, with AddApplicationType on the line above, even
    ''' though it is declared after the higher &amp;HC100 and &amp;HC180 blocks. No constant uses
    ''' &amp;HC007.
    ''' </summary>
    Friend Const AddBatteryType As UInt32 = &HC001
    Friend Const AddBeeperControl As UInt32 = &HC002
    Friend Const AddBeeperLockoutStartTime As UInt32 = &HC003
    Friend Const AddBeeperLockoutStopTime As UInt32 = &HC004
    Friend Const AddACInputChargeAlert As UInt32 = &HC005
    ''' <summary>
    ''' A single SoC-monitor word at &amp;HC006. The next constant jumps to &amp;HC008.
    ''' </summary>
    Friend Const AddSoCMonitor As UInt32 = &HC006
    ' 0 has been deleted in a previous iteration

    Friend Const AddGeneratorAvailable As UInt32 = &HC008
    ''' <summary>
    ''' Generator schedule n (1..4) takes four words: enable, day, start, stop. It starts at
    ''' &amp;HC009 + 4(n − 1), so schedule 4 begins at &amp;HC015.
    ''' </summary>
    Friend Const AddGeneratorSchedule1 As UInt32 = &HC009
    Friend Const AddGeneratorSchedule1Day As UInt32 = &HC00A
    Friend Const AddGeneratorSchedule1StartTime As UInt32 = &HC00B
    Friend Const AddGeneratorSchedule1StopTime As UInt32 = &HC00C

    ''' <summary>
    ''' Schedule 2, &amp;HC00D–&amp;HC010.
    ''' </summary>
    Friend Const AddGeneratorSchedule2 As UInt32 = &HC00D
    Friend Const AddGeneratorSchedule2Day As UInt32 = &HC00E
    Friend Const AddGeneratorSchedule2StartTime As UInt32 = &HC00F
    Friend Const AddGeneratorSchedule2StopTime As UInt32 = &HC010

    ''' <summary>
    ''' Schedule 3, &amp;HC011–&amp;HC014.
    ''' </summary>
    Friend Const AddGeneratorSchedule3 As UInt32 = &HC011
    Friend Const AddGeneratorSchedule3Day As UInt32 = &HC012
    Friend Const AddGeneratorSchedule3StartTime As UInt32 = &HC013
    Friend Const AddGeneratorSchedule3StopTime As UInt32 = &HC014

    ''' <summary>
    ''' Schedule 4, &amp;HC015–&amp;HC018.
    ''' </summary>
    Friend Const AddGeneratorSchedule4 As UInt32 = &HC015
    Friend Const AddGeneratorSchedule4Day As UInt32 = &HC016
    Friend Const AddGeneratorSchedule4StartTime As UInt32 = &HC017
    Friend Const AddGeneratorSchedule4StopTime As UInt32 = &HC018

    ''' <summary>
    ''' Shutdown schedule n (1..4) uses the same four-word layout, starting at &amp;HC019 + 4(n −
    ''' 1). Schedule 4 begins at &amp;HC025.
    ''' </summary>
    Friend Const AddShutdownTimeSchedule1 As UInt32 = &HC019
    Friend Const AddShutdownTimeSchedule1Day As UInt32 = &HC01A
    Friend Const AddShutdownTimeSchedule1StartTime As UInt32 = &HC01B
    Friend Const AddShutdownTimeSchedule1StopTime As UInt32 = &HC01C

    ''' <summary>
    ''' Shutdown schedule 2, &amp;HC01D–&amp;HC020.
    ''' </summary>
    Friend Const AddShutdownTimeSchedule2 As UInt32 = &HC01D
    Friend Const AddShutdownTimeSchedule2Day As UInt32 = &HC01E
    Friend Const AddShutdownTimeSchedule2StartTime As UInt32 = &HC01F
    Friend Const AddShutdownTimeSchedule2StopTime As UInt32 = &HC020

    ''' <summary>
    ''' Shutdown schedule 3, &amp;HC021–&amp;HC024.
    ''' </summary>
    Friend Const AddShutdownTimeSchedule3 As UInt32 = &HC021
    Friend Const AddShutdownTimeSchedule3Day As UInt32 = &HC022
    Friend Const AddShutdownTimeSchedule3StartTime As UInt32 = &HC023
    Friend Const AddShutdownTimeSchedule3StopTime As UInt32 = &HC024

    ''' <summary>
    ''' Shutdown schedule 4, &amp;HC025–&amp;HC028.
    ''' </summary>
    Friend Const AddShutdownTimeSchedule4 As UInt32 = &HC025
    Friend Const AddShutdownTimeSchedule4Day As UInt32 = &HC026
    Friend Const AddShutdownTimeSchedule4StartTime As UInt32 = &HC027
    Friend Const AddShutdownTimeSchedule4StopTime As UInt32 = &HC028
    ''' <summary>
    ''' A single minimum run time at &amp;HC029, after the last shutdown schedule.
    ''' </summary>
    Friend Const AddGeneratorMinimumRunTime As UInt32 = &HC029

    ''' <summary>
    ''' The night-assist period has enable, start, stop, start SoC and stop SoC at
    ''' &amp;HC02A–&amp;HC02E. The two normal-period SoC words follow at &amp;HC02F/&amp;HC030.
    ''' </summary>
    Friend Const AddSoCNightAssistPeriod As UInt32 = &HC02A
    Friend Const AddSoCNightAssistPeriodStartTime As UInt32 = &HC02B
    Friend Const AddSoCNightAssistPeriodStopTime As UInt32 = &HC02C
    Friend Const AddSoCNightAssistPeriodStartSoC As UInt32 = &HC02D
    Friend Const AddSoCNightAssistPeriodStopSoC As UInt32 = &HC02E
    Friend Const AddNormalPeriodStartSoC As UInt32 = &HC02F
    Friend Const AddNormalPeriodStopSoC As UInt32 = &HC030

    ''' <summary>
    ''' The renew-assist period uses the same five-word layout at &amp;HC031–&amp;HC035. The
    ''' preferred period at &amp;HC090 repeats it.
    ''' </summary>
    Friend Const AddSoCRenewAssistPeriod As UInt32 = &HC031
    Friend Const AddSoCRenewAssistPeriodStartTime As UInt32 = &HC032
    Friend Const AddSoCRenewAssistPeriodStopTime As UInt32 = &HC033
    Friend Const AddSoCRenewAssistPeriodStartSoC As UInt32 = &HC034
    Friend Const AddSoCRenewAssistPeriodStopSoC As UInt32 = &HC035

    ''' <summary>
    ''' Single words from here to &amp;HC03D, with Port 2 DTR/DCD set between the two
    ''' averaged-battery generator starts.
    ''' </summary>
    Friend Const AddDetailedDataLogInterval As UInt32 = &HC036
    Friend Const Add5MinuteAverageBatteryToStartGenerator As UInt32 = &HC037
    Friend Const AddPort2DTRDCD As UInt32 = &HC038
    Friend Const Add15MinuteAverageBatteryToStartGenerator As UInt32 = &HC039

    Friend Const AddGeneratorMaxDaysExercise As UInt32 = &HC03A
    Friend Const AddGeneratorStartTimeExercise As UInt32 = &HC03B

    ''' <summary>
    ''' The start delay and start time are &amp;HC03C and &amp;HC03D. No constant uses &amp;HC03E.
    ''' </summary>
    Friend Const AddGeneratorStartDelay As UInt32 = &HC03C
    Friend Const AddGeneratorStartTime As UInt32 = &HC03D

    ''' <summary>
    ''' Single settings run from &amp;HC03F to &amp;HC04A, ending with several output-selection
    ''' words.
    ''' </summary>
    Friend Const AddBatterySize As UInt32 = &HC03F
    Friend Const AddPrimaryMaxPower As UInt32 = &HC040
    Friend Const AddAlternateMaxPower As UInt32 = &HC041
    Friend Const AddInverterAcVolts As UInt32 = &HC042
    Friend Const AddEconoPulseRate As UInt32 = &HC043
    Friend Const AddEconoThreshold As UInt32 = &HC044
    Friend Const AddPort1DTRDCD As UInt32 = &HC045
    Friend Const AddGeneratorRunOutput As UInt32 = &HC046
    Friend Const AddGeneratorStartOutput As UInt32 = &HC047
    Friend Const AddAbsorbOutput As UInt32 = &HC048
    Friend Const AddFloatOutput As UInt32 = &HC049
    Friend Const AddTimedAssertOutput As UInt32 = &HC04A


    ''' <summary>
    ''' Time schedule n (1..4) takes four words: enable, day, assert time, deassert time. It starts
    ''' at &amp;HC04B + 4(n − 1), so schedule 4 begins at &amp;HC057.
    ''' </summary>
    Friend Const AddTimeSchedule1 As UInt32 = &HC04B
    Friend Const AddTimeSchedule1Day As UInt32 = &HC04C
    Friend Const AddTimeSchedule1AssertTime As UInt32 = &HC04D
    Friend Const AddTimeSchedule1DeassertTime As UInt32 = &HC04E

    ''' <summary>
    ''' Time schedule 2, &amp;HC04F–&amp;HC052.
    ''' </summary>
    Friend Const AddTimeSchedule2 As UInt32 = &HC04F
    Friend Const AddTimeSchedule2Day As UInt32 = &HC050
    Friend Const AddTimeSchedule2AssertTime As UInt32 = &HC051
    Friend Const AddTimeSchedule2DeassertTime As UInt32 = &HC052

    ''' <summary>
    ''' Time schedule 3, &amp;HC053–&amp;HC056.
    ''' </summary>
    Friend Const AddTimeSchedule3 As UInt32 = &HC053
    Friend Const AddTimeSchedule3Day As UInt32 = &HC054
    Friend Const AddTimeSchedule3AssertTime As UInt32 = &HC055
    Friend Const AddTimeSchedule3DeassertTime As UInt32 = &HC056

    ''' <summary>
    ''' Time schedule 4, &amp;HC057–&amp;HC05A.
    ''' </summary>
    Friend Const AddTimeSchedule4 As UInt32 = &HC057
    Friend Const AddTimeSchedule4Day As UInt32 = &HC058
    Friend Const AddTimeSchedule4AssertTime As UInt32 = &HC059
    Friend Const AddTimeSchedule4DeassertTime As UInt32 = &HC05A

    ''' <summary>
    ''' The voltage and SoC outputs each take three words: output, assert level, deassert level, at
    ''' &amp;HC05B–&amp;HC060.
    ''' </summary>
    Friend Const AddBatteryVoltageOutput As UInt32 = &HC05B
    Friend Const AddBatteryVoltageAssertLevel As UInt32 = &HC05C
    Friend Const AddBatteryVoltageDeassertLevel As UInt32 = &HC05D
    Friend Const AddSoCOutput As UInt32 = &HC05E
    Friend Const AddSocAssertLevel As UInt32 = &HC05F
    Friend Const AddSocDeassertLevel As UInt32 = &HC060
    ''' <summary>
    ''' Digital and analog control outputs, alarm type and alarm output follow as single words,
    ''' &amp;HC061–&amp;HC064.
    ''' </summary>
    Friend Const AddDigitalControlOutput As UInt32 = &HC061
    Friend Const AddAnalogControlOutput As UInt32 = &HC062
    Friend Const AddAlarmType As UInt32 = &HC063
    Friend Const AddAlarmOutput As UInt32 = &HC064
    ''' <summary>
    ''' Two load-control groups, each a threshold then an output: kWh at &amp;HC065/&amp;HC066 and
    ''' kW at &amp;HC067/&amp;HC068.
    ''' </summary>
    Friend Const AddAcLoadKwhCtrlAssertThreshold As UInt32 = &HC065
    Friend Const AddAcLoadKwhCtrlOutput As UInt32 = &HC066
    Friend Const AddAcLoadKwCtrlAssertThreshold As UInt32 = &HC067
    Friend Const AddAcLoadKwCtrlOutput As UInt32 = &HC068
    ''' <summary>
    ''' Input-selection words for float return and the generator signals, &amp;HC069–&amp;HC06D.
    ''' Their …Edge words are elsewhere, at &amp;HC08D and &amp;HC0A0–&amp;HC0A3.
    ''' </summary>
    Friend Const AddFloatReturnInput As UInt32 = &HC069
    Friend Const AddGeneratorFaultInput As UInt32 = &HC06A
    Friend Const AddGeneratorLowFuelInput As UInt32 = &HC06B
    Friend Const AddGeneratorNoFuelInput As UInt32 = &HC06C
    Friend Const AddGeneratorAvailableInput As UInt32 = &HC06D
    Friend Const AddDigitalControlState As UInt32 = &HC06E
    Friend Const AddDigitalControlInput As UInt32 = &HC06F
    Friend Const AddAcInputPowerLevelInput As UInt32 = &HC070
    ''' <summary>
    ''' A shutdown SoC word at &amp;HC071. AddStateOfChargeShutdown at &amp;HC082 is a different
    ''' word with a similar name.
    ''' </summary>
    Friend Const AddStatOfChargeShutdownSoC As UInt32 = &HC071
    ''' <summary>
    ''' The analog control levels and input, &amp;HC072–&amp;HC074.
    ''' </summary>
    Friend Const AddAnalogControlAssertLevel As UInt32 = &HC072
    Friend Const AddAnalogControlDeassertLevel As UInt32 = &HC073
    Friend Const AddAnalogControlInput As UInt32 = &HC074
    Friend Const AddMidpointRange As UInt32 = &HC075
    ''' <summary>
    ''' The shunt scaling takes a current and a voltage per shunt, &amp;HC076–&amp;HC079, shunt 1
    ''' first.
    ''' </summary>
    Friend Const AddScalingShunt1MaxCurrent As UInt32 = &HC076
    Friend Const AddScalingShunt1MaxVoltage As UInt32 = &HC077
    Friend Const AddScalingShunt2MaxCurrent As UInt32 = &HC078
    Friend Const AddScalingShunt2MaxVoltage As UInt32 = &HC079
    ''' <summary>
    ''' An input lockout with start and stop, &amp;HC07A–&amp;HC07C.
    ''' </summary>
    Friend Const AddACInputLockout As UInt32 = &HC07A
    Friend Const AddACInputStartTime As UInt32 = &HC07B
    Friend Const AddACInputStopTime As UInt32 = &HC07C
    ''' <summary>
    ''' Inverter lockout schedule 1 is split. Enable, start and stop are at &amp;HC07D–&amp;HC07F,
    ''' but its Day word is at &amp;HC0AE, ahead of schedules 2..4.
    ''' </summary>
    Friend Const AddInverterLockOutSchedule1 As UInt32 = &HC07D
    Friend Const AddInverterLockoutSchedule1StartTime As UInt32 = &HC07E
    Friend Const AddInverterLockoutSchedule1StopTime As UInt32 = &HC07F

    ''' <summary>
    ''' Single system settings from &amp;HC080 to &amp;HC085.
    ''' </summary>
    Friend Const AddSystemFaultRecovery As UInt32 = &HC080
    Friend Const AddNominalFrequency As UInt32 = &HC081
    Friend Const AddStateOfChargeShutdown As UInt32 = &HC082
    Friend Const AddAcLoadHoldOn As UInt32 = &HC083
    Friend Const AddExternalContactorCT As UInt32 = &HC084
    Friend Const AddExternalCTRatio As UInt32 = &HC085

    ''' <summary>
    ''' The Port 1 baud rate is &amp;HC086 and the Port 2 rate &amp;HC08C; they are not adjacent.
    ''' </summary>
    Friend Const AddPort1Baudrate As UInt32 = &HC086
    Friend Const AddPort1AccInput As UInt32 = &HC087
    Friend Const AddHighBatteryAlert As UInt32 = &HC088
    Friend Const AddRemoteAcInputContactor As UInt32 = &HC089

    ''' <summary>
    ''' The generator cool-down and warm-up are adjacent, at &amp;HC08A and &amp;HC08B.
    ''' </summary>
    Friend Const AddGeneratorCoolDown As UInt32 = &HC08A
    Friend Const AddGeneratorWarmUp As UInt32 = &HC08B
    Friend Const AddPort2Baudrate As UInt32 = &HC08C
    Friend Const AddFloatReturnInputEdge As UInt32 = &HC08D
    ''' <summary>
    ''' The override input at &amp;HC08E has its edge word at &amp;HC0A6.
    ''' </summary>
    Friend Const AddLowBattShdwnOverrride As UInt32 = &HC08E
    ''' <summary>
    ''' The preferred period takes the five-word period layout at &amp;HC090–&amp;HC094. No constant
    ''' uses &amp;HC08F.
    ''' </summary>
    Friend Const AddSoCRenewPrefferedPeriod As UInt32 = &HC090
    Friend Const AddSoCRenewPrefferedPeriodStartTime As UInt32 = &HC091
    Friend Const AddSoCRenewPrefferedPeriodStopTime As UInt32 = &HC092
    Friend Const AddSoCRenewPrefferedPeriodStartSoC As UInt32 = &HC093
    Friend Const AddSoCRenewPrefferedPeriodStopSoC As UInt32 = &HC094
    ''' <summary>
    ''' The low-SoC generator start has enable, start SoC and stop SoC at &amp;HC095–&amp;HC097. The
    ''' generator lockout then takes enable, start and stop at &amp;HC098–&amp;HC09A.
    ''' </summary>
    Friend Const AddLowSoCToStartGen As UInt32 = &HC095
    Friend Const AddLowSoCToStartGenStartSoC As UInt32 = &HC096
    Friend Const AddLowSoCToStartGenStopSoC As UInt32 = &HC097
    Friend Const AddGenLockOut As UInt32 = &HC098
    Friend Const AddGenLockOutStartTime As UInt32 = &HC099
    Friend Const AddGenLockOutStopTime As UInt32 = &HC09A
    ''' <summary>
    ''' The year-to-date rollover day and month take &amp;HC09B and &amp;HC09C. No constant uses
    ''' &amp;HC09D.
    ''' </summary>
    Friend Const AddYearToDateRollOverDay As UInt32 = &HC09B
    Friend Const AddYearToDateRollOverMonth As UInt32 = &HC09C

    ''' <summary>
    ''' A peak voltage word at &amp;HC09E and an override flag at &amp;HC09F.
    ''' </summary>
    Friend Const AddMaxPeakACVoltage As UInt32 = &HC09E
    Friend Const AddOveridePartialSoCStop As UInt32 = &HC09F

    ' edge triggers for generator signals
    Friend Const AddGeneratorFaultInputEdge As UInt32 = &HC0A0
    ''' <summary>
    ''' Edge words for the generator fault, low fuel, no fuel and available inputs take
    ''' &amp;HC0A0–&amp;HC0A3, in the same order as the inputs at &amp;HC06A–&amp;HC06D.
    ''' </summary>
    Friend Const AddGeneratorLowFuelInputEdge As UInt32 = &HC0A1
    Friend Const AddGeneratorNoFuelInputEdge As UInt32 = &HC0A2
    Friend Const AddGeneratorAvailableInputEdge As UInt32 = &HC0A3

    ' edge triggers for AGS system control
    Friend Const AddDigitalControlInputEdge As UInt32 = &HC0A4
    ''' <summary>
    ''' The power-level edge at &amp;HC0A5 belongs to AddAcInputPowerLevelInput at &amp;HC070.
    ''' </summary>
    Friend Const AddAcInputPowerLevelInputEdge As UInt32 = &HC0A5

    ''' <summary>
    ''' The override edge at &amp;HC0A6 belongs to AddLowBattShdwnOverrride at &amp;HC08E.
    ''' </summary>
    Friend Const AddLowBattShdwnOverrrideEdge As UInt32 = &HC0A6
    Friend Const AddGeneratorWaitExternalACTime As UInt32 = &HC0A7

    ''' <summary>
    ''' The remote start and its edge are adjacent, at &amp;HC0A8 and &amp;HC0A9.
    ''' </summary>
    Friend Const AddGeneratorRemoteStart As UInt32 = &HC0A8
    Friend Const AddGeneratorRemoteStartEdge As UInt32 = &HC0A9

    ''' <summary>
    ''' Averaged battery-power generator starts at &amp;HC0AA and &amp;HC0AB. No constant uses
    ''' &amp;HC0AC, before the equalise output.
    ''' </summary>
    Friend Const Add5MinAveBatteryPowerToStartGen As UInt32 = &HC0AA
    Friend Const Add15MinAveBatteryPowerToStartGen As UInt32 = &HC0AB
    Friend Const AddEqualiseOutput As UInt32 = &HC0AD

    ''' <summary>
    ''' Schedule 1's Day word sits here, apart from its other three words at &amp;HC07D.
    ''' </summary>
    Friend Const AddInverterLockoutSchedule1Day As UInt32 = &HC0AE
    ''' <summary>
    ''' Inverter lockout schedule n (2..4) takes four words: enable, day, start, stop. It starts at
    ''' &amp;HC0AF + 4(n − 2), so schedule 4 begins at &amp;HC0B7.
    ''' </summary>
    Friend Const AddInverterLockoutSchedule2 As UInt32 = &HC0AF
    Friend Const AddInverterLockoutSchedule2Day As UInt32 = &HC0B0
    Friend Const AddInverterLockoutSchedule2StartTime As UInt32 = &HC0B1
    Friend Const AddInverterLockoutSchedule2StopTime As UInt32 = &HC0B2
    Friend Const AddInverterLockoutSchedule3 As UInt32 = &HC0B3
    Friend Const AddInverterLockoutSchedule3Day As UInt32 = &HC0B4
    Friend Const AddInverterLockoutSchedule3StartTime As UInt32 = &HC0B5
    Friend Const AddInverterLockoutSchedule3StopTime As UInt32 = &HC0B6
    Friend Const AddInverterLockoutSchedule4 As UInt32 = &HC0B7
    Friend Const AddInverterLockoutSchedule4Day As UInt32 = &HC0B8
    Friend Const AddInverterLockoutSchedule4StartTime As UInt32 = &HC0B9
    Friend Const AddInverterLockoutSchedule4StopTime As UInt32 = &HC0BA


    ''' <summary>
    ''' Output words for initial and bulk, then input/edge pairs for initial, bulk, absorb and
    ''' equalise, &amp;HC0BB–&amp;HC0C4.
    ''' </summary>
    Friend Const AddInitialOutput As UInt32 = &HC0BB
    Friend Const AddBulkOutput As UInt32 = &HC0BC
    Friend Const AddInitialInput As UInt32 = &HC0BD
    Friend Const AddInitialInputEdge As UInt32 = &HC0BE
    Friend Const AddBulkInput As UInt32 = &HC0BF
    Friend Const AddBulkInputEdge As UInt32 = &HC0C0
    Friend Const AddAbsorbInput As UInt32 = &HC0C1
    Friend Const AddAbsorbInputEdge As UInt32 = &HC0C2
    Friend Const AddEqualiseInput As UInt32 = &HC0C3
    Friend Const AddEqualiseInputEdge As UInt32 = &HC0C4
    ''' <summary>
    ''' User access code n (0..31) is at &amp;HC0C5 + n. For example, code 31 = &amp;HC0C5 +
    ''' &amp;H1F = &amp;HC0E4.
    ''' </summary>
    Friend Const AddUserAccessCode0 As UInt32 = &HC0C5
    Friend Const AddUserAccessCode1 As UInt32 = &HC0C6
    Friend Const AddUserAccessCode2 As UInt32 = &HC0C7
    Friend Const AddUserAccessCode3 As UInt32 = &HC0C8
    Friend Const AddUserAccessCode4 As UInt32 = &HC0C9
    Friend Const AddUserAccessCode5 As UInt32 = &HC0CA
    Friend Const AddUserAccessCode6 As UInt32 = &HC0CB
    Friend Const AddUserAccessCode7 As UInt32 = &HC0CC
    Friend Const AddUserAccessCode8 As UInt32 = &HC0CD
    Friend Const AddUserAccessCode9 As UInt32 = &HC0CE
    Friend Const AddUserAccessCode10 As UInt32 = &HC0CF
    Friend Const AddUserAccessCode11 As UInt32 = &HC0D0
    Friend Const AddUserAccessCode12 As UInt32 = &HC0D1
    Friend Const AddUserAccessCode13 As UInt32 = &HC0D2
    Friend Const AddUserAccessCode14 As UInt32 = &HC0D3
    Friend Const AddUserAccessCode15 As UInt32 = &HC0D4
    Friend Const AddUserAccessCode16 As UInt32 = &HC0D5
    Friend Const AddUserAccessCode17 As UInt32 = &HC0D6
    Friend Const AddUserAccessCode18 As UInt32 = &HC0D7
    Friend Const AddUserAccessCode19 As UInt32 = &HC0D8
    Friend Const AddUserAccessCode20 As UInt32 = &HC0D9
    Friend Const AddUserAccessCode21 As UInt32 = &HC0DA
    Friend Const AddUserAccessCode22 As UInt32 = &HC0DB
    Friend Const AddUserAccessCode23 As UInt32 = &HC0DC
    Friend Const AddUserAccessCode24 As UInt32 = &HC0DD
    Friend Const AddUserAccessCode25 As UInt32 = &HC0DE
    Friend Const AddUserAccessCode26 As UInt32 = &HC0DF
    Friend Const AddUserAccessCode27 As UInt32 = &HC0E0
    Friend Const AddUserAccessCode28 As UInt32 = &HC0E1
    Friend Const AddUserAccessCode29 As UInt32 = &HC0E2
    Friend Const AddUserAccessCode30 As UInt32 = &HC0E3
    Friend Const AddUserAccessCode31 As UInt32 = &HC0E4
    ''' <summary>
    ''' A single pre-sync warm-up word at &amp;HC0E5.
    ''' </summary>
    Friend Const AddPreSyncGeneratorWarmUp As UInt32 = &HC0E5

    ' added July 2012
    Friend Const AddChargerLockoutInput As UInt32 = &HC0E6
    ''' <summary>
    ''' The lockout input and its edge take &amp;HC0E6 and &amp;HC0E7.
    ''' </summary>
    Friend Const AddChargerLockoutInputEdge As UInt32 = &HC0E7

    ' added March 2013
    Friend Const AddUseKacoFallBackProtocol As UInt32 = &HC0E8

    ' added October 2014
    Friend Const AddEnableUserBatterylessMode As UInt32 = &HC0E9

    ' added April 2016
    Friend Const AddIslandingKacoPowerLimit As UInt32 = &HC0EA

    ' New outputs added for Power View
    Friend Const AddAcSourceInToleranceOutput As UInt32 = &HC0EB
    ''' <summary>
    ''' Two output words at &amp;HC0EB and &amp;HC0EC.
    ''' </summary>
    Friend Const AddZeroPercentAcCoupledOutput As UInt32 = &HC0EC

    'MultiPhase Support in SP Plus
    Friend Const AddAdvancedMultiPhaseStructure As UInt32 = &HC0ED
    ''' <summary>
    ''' The multi-phase structure, phase and balance settings take &amp;HC0ED–&amp;HC0EF, the last
    ''' real common settings.
    ''' </summary>
    Friend Const AddAdvancedMultiPhasePhase As UInt32 = &HC0EE
    Friend Const AddAdvancedMultiPhaseThreePhaseAcSourceBalanced As UInt32 = &HC0EF

    ''' <summary>
    ''' The marker sits at &amp;HC0F0. &amp;HC0F0 − &amp;HC000 = &amp;HF0 = 240 matches
    ''' NumberOfCommonConfigSettings, so new common settings go before it and both values rise
    ''' together.
    ''' </summary>
    Friend Const AddLastCommonConfigAddress As UInt32 = &HC0F0

    ' addresses for inverter specific settings

    Friend Const AddNumberOfParametersCommonSettings As UInt32 = &HC0FE
    ''' <summary>
    ''' The count and checksum take the last two words of &amp;HC000–&amp;HC0FF. No constant uses
    ''' &amp;HC0F1–&amp;HC0FD.
    ''' </summary>
    Friend Const AddChecksumCommonSettings As UInt32 = &HC0FF


    ' ADDRESS OF SERVICE SETTINGS
    ' Service Settings
    Friend Const AddPassword As UInt32 = &HC200
    ''' <summary>
    ''' The service block starts at &amp;HC200 with AddPassword just above; that constant holds an
    ''' address, not a password. Settings run to &amp;HC20F, and the count and checksum are at
    ''' &amp;HC276/&amp;HC277.
    ''' </summary>
    Friend Const AddFanType As UInt32 = &HC201
    Friend Const AddInitialSoC As UInt32 = &HC202
    Friend Const AddShunt1UserZero As UInt32 = &HC203
    Friend Const AddShunt2UserZero As UInt32 = &HC204


    ''' <summary>
    ''' The disconnection monitor at &amp;HC205 follows the shunt zero words.
    ''' </summary>
    Friend Const AddACInputDisconnectionMonitor As UInt32 = &HC205

    ''' <summary>
    ''' The expansion and power-control enables at &amp;HC206 and &amp;HC207. The shadow of the
    ''' second is at &amp;HA38D.
    ''' </summary>
    Friend Const AddExpansionCardEnabled As UInt32 = &HC206
    Friend Const AddPowerControlModeEnabled As UInt32 = &HC207

    ''' <summary>
    ''' This word at &amp;HC208 keeps its slot even though the name marks it as old.
    ''' </summary>
    Friend Const AddOldMultipleChargersNotUsedAnyMore As UInt32 = &HC208

    Friend Const AddDisableSPLINKLogInPassword As UInt32 = &HC209
    ''' <summary>
    ''' This name ends in "Trips" and sits at &amp;HC20A. AddSynchOverloadShutdownCountTrip, without
    ''' the s, is a different word at &amp;HC151.
    ''' </summary>
    Friend Const AddSynchOverloadShutdownCountTrips As UInt32 = &HC20A
    Friend Const AddEmulatedInductanceRatio As UInt32 = &HC20B
    Friend Const AddActiveAntiIslandingSensitivityPercent As UInt32 = &HC20C

    ' Spares
    Friend Const AddMultiPhaseValuesSplink As UInt32 = &HC20D
    ''' <summary>
    ''' Two settings at &amp;HC20E and &amp;HC20F close the service values.
    ''' </summary>
    Friend Const AddAllowPowerOverride As UInt32 = &HC20E
    Friend Const AddIndependentGridDisconnect As UInt32 = &HC20F


    ''' <summary>
    ''' The count and checksum sit at the end of the 120-word range &amp;HC200–&amp;HC277. No
    ''' constant uses &amp;HC210–&amp;HC275.
    ''' </summary>
    Friend Const AddNumberOfParametersServiceSettings As UInt32 = &HC276
    ''' <summary>
    ''' The checksum word directly after the service count.
    ''' </summary>
    Friend Const AddChecksumServiceSettings As UInt32 = &HC277

    ' Sch0
    ' Sched system configuration settings
    Friend Const AddSystemSchedule1Enable As UInt32 = &HC800
    ''' <summary>
    ''' Each system schedule takes 23 words. Relative to its Enable word they are: Day +1, Start +2,
    ''' Stop +3, capacities +4..+8, MinSoC +9, SoC start/stop +&amp;HA/+&amp;HB, lockouts
    ''' +&amp;HC/+&amp;HD, export +&amp;HE, digital input/edge/output +&amp;HF..+&amp;H11,
    ''' disconnect +&amp;H12, dates +&amp;H13/+&amp;H14, charger lockout via SoC +&amp;H15, spare
    ''' +&amp;H16.
    ''' </summary>
    Friend Const AddSystemSchedule1Day As UInt32 = &HC801
    Friend Const AddSystemSchedule1StartTime As UInt32 = &HC802
    Friend Const AddSystemSchedule1StopTime As UInt32 = &HC803
    Friend Const AddSystemSchedule1AcInputCapacity As UInt32 = &HC804
    Friend Const AddSystemSchedule1AcExportCapacity As UInt32 = &HC805

    ''' <summary>
    ''' Within each schedule, support capacity comes before charge capacity, the reverse of the live
    ''' capacity words at &amp;HA073/&amp;HA074.
    ''' </summary>
    Friend Const AddSystemSchedule1InvDcSupportCapacity As UInt32 = &HC806
    Friend Const AddSystemSchedule1InvDcChargeCapacity As UInt32 = &HC807
    Friend Const AddSystemSchedule1InvDcChargeCapacityViaSoC As UInt32 = &HC808
    Friend Const AddSystemSchedule1MinSoCToSupportLoad As UInt32 = &HC809
    Friend Const AddSystemSchedule1SoCStartCharging As UInt32 = &HC80A
    Friend Const AddSystemSchedule1SoCStopCharging As UInt32 = &HC80B
    Friend Const AddSystemSchedule1InverterLockout As UInt32 = &HC80C
    Friend Const AddSystemSchedule1ChargerLockout As UInt32 = &HC80D
    Friend Const AddSystemSchedule1ExportOnDemand As UInt32 = &HC80E
    Friend Const AddSystemSchedule1DigitalInput As UInt32 = &HC80F
    Friend Const AddSystemSchedule1DigitalInputEdge As UInt32 = &HC810

    ''' <summary>
    ''' The digital output and AC source disconnect are at offsets +&amp;H11 and +&amp;H12 from
    ''' Enable.
    ''' </summary>
    Friend Const AddSystemSchedule1DigitalOutput As UInt32 = &HC811
    Friend Const AddSystemSchedule1AcSourceDisconnect As UInt32 = &HC812

    ''' <summary>
    ''' The start and stop dates are at offsets +&amp;H13 and +&amp;H14. They are separate from the
    ''' start and stop times at +2 and +3.
    ''' </summary>
    Friend Const AddSystemSchedule1StartDate As UInt32 = &HC813
    Friend Const AddSystemSchedule1StopDate As UInt32 = &HC814
    Friend Const AddSystemSchedule1ChargerLockoutViaSoC As UInt32 = &HC815
    ''' <summary>
    ''' The spare at offset +&amp;H16 is the last word of schedule 1. Schedule 2 starts at the very
    ''' next address, &amp;HC817.
    ''' </summary>
    Friend Const AddSystemSchedule1SpareA As UInt32 = &HC816

    ' Sched1
    Friend Const AddSystemSchedule2Enable As UInt32 = &HC817
    ''' <summary>
    ''' Schedule n starts at &amp;HC800 + &amp;H17(n − 1). Schedule 2 = &amp;HC817, and its Day is
    ''' one above.
    ''' </summary>
    Friend Const AddSystemSchedule2Day As UInt32 = &HC818
    Friend Const AddSystemSchedule2StartTime As UInt32 = &HC819
    Friend Const AddSystemSchedule2StopTime As UInt32 = &HC81A

    ''' <summary>
    ''' The schedule 2 capacities, &amp;HC81B–&amp;HC81F, sit at the same offsets as schedule 1's
    ''' plus &amp;H17.
    ''' </summary>
    Friend Const AddSystemSchedule2AcInputCapacity As UInt32 = &HC81B
    Friend Const AddSystemSchedule2AcExportCapacity As UInt32 = &HC81C
    Friend Const AddSystemSchedule2InvDcSupportCapacity As UInt32 = &HC81D
    Friend Const AddSystemSchedule2InvDcChargeCapacity As UInt32 = &HC81E
    Friend Const AddSystemSchedule2InvDcChargeCapacityViaSoC As UInt32 = &HC81F
    Friend Const AddSystemSchedule2MinSoCToSupportLoad As UInt32 = &HC820
    Friend Const AddSystemSchedule2SoCStartCharging As UInt32 = &HC821
    Friend Const AddSystemSchedule2SoCStopCharging As UInt32 = &HC822
    Friend Const AddSystemSchedule2InverterLockout As UInt32 = &HC823
    Friend Const AddSystemSchedule2ChargerLockout As UInt32 = &HC824
    Friend Const AddSystemSchedule2ExportOnDemand As UInt32 = &HC825
    Friend Const AddSystemSchedule2DigitalInput As UInt32 = &HC826
    Friend Const AddSystemSchedule2DigitalInputEdge As UInt32 = &HC827

    ''' <summary>
    ''' The schedule 2 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule2DigitalOutput As UInt32 = &HC828
    Friend Const AddSystemSchedule2AcSourceDisconnect As UInt32 = &HC829

    ''' <summary>
    ''' The schedule 2 dates, &amp;HC82A/&amp;HC82B.
    ''' </summary>
    Friend Const AddSystemSchedule2StartDate As UInt32 = &HC82A
    Friend Const AddSystemSchedule2StopDate As UInt32 = &HC82B
    Friend Const AddSystemSchedule2ChargerLockoutViaSoC As UInt32 = &HC82C
    Friend Const AddSystemSchedule2SpareA As UInt32 = &HC82D

    ' s32
    Friend Const AddSystemSchedule3Enable As UInt32 = &HC82E
    ''' <summary>
    ''' Schedule 3 starts at &amp;HC800 + 2 × &amp;H17 = &amp;HC82E, with Enable on the line above,
    ''' so its Day is &amp;HC82F.
    ''' </summary>
    Friend Const AddSystemSchedule3Day As UInt32 = &HC82F
    Friend Const AddSystemSchedule3StartTime As UInt32 = &HC830
    Friend Const AddSystemSchedule3StopTime As UInt32 = &HC831

    ''' <summary>
    ''' The schedule 3 capacities, &amp;HC832–&amp;HC836.
    ''' </summary>
    Friend Const AddSystemSchedule3AcInputCapacity As UInt32 = &HC832
    Friend Const AddSystemSchedule3AcExportCapacity As UInt32 = &HC833
    Friend Const AddSystemSchedule3InvDcSupportCapacity As UInt32 = &HC834
    Friend Const AddSystemSchedule3InvDcChargeCapacity As UInt32 = &HC835
    Friend Const AddSystemSchedule3InvDcChargeCapacityViaSoC As UInt32 = &HC836
    Friend Const AddSystemSchedule3MinSoCToSupportLoad As UInt32 = &HC837
    Friend Const AddSystemSchedule3SoCStartCharging As UInt32 = &HC838
    Friend Const AddSystemSchedule3SoCStopCharging As UInt32 = &HC839
    Friend Const AddSystemSchedule3InverterLockout As UInt32 = &HC83A
    Friend Const AddSystemSchedule3ChargerLockout As UInt32 = &HC83B
    Friend Const AddSystemSchedule3ExportOnDemand As UInt32 = &HC83C
    Friend Const AddSystemSchedule3DigitalInput As UInt32 = &HC83D
    Friend Const AddSystemSchedule3DigitalInputEdge As UInt32 = &HC83E

    ''' <summary>
    ''' The schedule 3 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule3DigitalOutput As UInt32 = &HC83F
    Friend Const AddSystemSchedule3AcSourceDisconnect As UInt32 = &HC840


    ''' <summary>
    ''' The schedule 3 dates and the rest of the block, ending with its spare at &amp;HC844.
    ''' </summary>
    Friend Const AddSystemSchedule3StartDate As UInt32 = &HC841
    Friend Const AddSystemSchedule3StopDate As UInt32 = &HC842
    Friend Const AddSystemSchedule3ChargerLockoutViaSoC As UInt32 = &HC843
    Friend Const AddSystemSchedule3SpareA As UInt32 = &HC844

    ' s32
    Friend Const AddSystemSchedule4Enable As UInt32 = &HC845
    ''' <summary>
    ''' Schedule 4 starts at &amp;HC800 + 3 × &amp;H17 = &amp;HC845.
    ''' </summary>
    Friend Const AddSystemSchedule4Day As UInt32 = &HC846
    Friend Const AddSystemSchedule4StartTime As UInt32 = &HC847
    Friend Const AddSystemSchedule4StopTime As UInt32 = &HC848

    ''' <summary>
    ''' The schedule 4 capacities, &amp;HC849–&amp;HC84D.
    ''' </summary>
    Friend Const AddSystemSchedule4AcInputCapacity As UInt32 = &HC849
    Friend Const AddSystemSchedule4AcExportCapacity As UInt32 = &HC84A
    Friend Const AddSystemSchedule4InvDcSupportCapacity As UInt32 = &HC84B
    Friend Const AddSystemSchedule4InvDcChargeCapacity As UInt32 = &HC84C
    Friend Const AddSystemSchedule4InvDcChargeCapacityViaSoC As UInt32 = &HC84D
    Friend Const AddSystemSchedule4MinSoCToSupportLoad As UInt32 = &HC84E

    ''' <summary>
    ''' The schedule 4 SoC start-charging word at offset +&amp;HA, &amp;HC84F.
    ''' </summary>
    Friend Const AddSystemSchedule4SoCStartCharging As UInt32 = &HC84F

    Friend Const AddSystemSchedule4SoCStopCharging As UInt32 = &HC850
    Friend Const AddSystemSchedule4InverterLockout As UInt32 = &HC851
    Friend Const AddSystemSchedule4ChargerLockout As UInt32 = &HC852
    Friend Const AddSystemSchedule4ExportOnDemand As UInt32 = &HC853
    Friend Const AddSystemSchedule4DigitalInput As UInt32 = &HC854
    Friend Const AddSystemSchedule4DigitalInputEdge As UInt32 = &HC855

    ''' <summary>
    ''' The schedule 4 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule4DigitalOutput As UInt32 = &HC856
    Friend Const AddSystemSchedule4AcSourceDisconnect As UInt32 = &HC857


    ''' <summary>
    ''' The schedule 4 dates and the rest of the block, ending at &amp;HC85B.
    ''' </summary>
    Friend Const AddSystemSchedule4StartDate As UInt32 = &HC858
    Friend Const AddSystemSchedule4StopDate As UInt32 = &HC859
    Friend Const AddSystemSchedule4ChargerLockoutViaSoC As UInt32 = &HC85A
    Friend Const AddSystemSchedule4SpareA As UInt32 = &HC85B

    ' s32
    Friend Const AddSystemSchedule5Enable As UInt32 = &HC85C
    ''' <summary>
    ''' Schedule 5 starts at &amp;HC800 + 4 × &amp;H17 = &amp;HC85C.
    ''' </summary>
    Friend Const AddSystemSchedule5Day As UInt32 = &HC85D
    Friend Const AddSystemSchedule5StartTime As UInt32 = &HC85E
    Friend Const AddSystemSchedule5StopTime As UInt32 = &HC85F

    ''' <summary>
    ''' The schedule 5 capacities, &amp;HC860–&amp;HC864.
    ''' </summary>
    Friend Const AddSystemSchedule5AcInputCapacity As UInt32 = &HC860
    Friend Const AddSystemSchedule5AcExportCapacity As UInt32 = &HC861
    Friend Const AddSystemSchedule5InvDcSupportCapacity As UInt32 = &HC862
    Friend Const AddSystemSchedule5InvDcChargeCapacity As UInt32 = &HC863
    Friend Const AddSystemSchedule5InvDcChargeCapacityViaSoC As UInt32 = &HC864
    Friend Const AddSystemSchedule5MinSoCToSupportLoad As UInt32 = &HC865
    Friend Const AddSystemSchedule5SoCStartCharging As UInt32 = &HC866
    Friend Const AddSystemSchedule5SoCStopCharging As UInt32 = &HC867
    Friend Const AddSystemSchedule5InverterLockout As UInt32 = &HC868
    Friend Const AddSystemSchedule5ChargerLockout As UInt32 = &HC869
    Friend Const AddSystemSchedule5ExportOnDemand As UInt32 = &HC86A
    Friend Const AddSystemSchedule5DigitalInput As UInt32 = &HC86B
    Friend Const AddSystemSchedule5DigitalInputEdge As UInt32 = &HC86C

    ''' <summary>
    ''' The schedule 5 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule5DigitalOutput As UInt32 = &HC86D
    Friend Const AddSystemSchedule5AcSourceDisconnect As UInt32 = &HC86E

    ''' <summary>
    ''' The schedule 5 dates and the rest of the block, ending at &amp;HC872.
    ''' </summary>
    Friend Const AddSystemSchedule5StartDate As UInt32 = &HC86F
    Friend Const AddSystemSchedule5StopDate As UInt32 = &HC870
    Friend Const AddSystemSchedule5ChargerLockoutViaSoC As UInt32 = &HC871
    Friend Const AddSystemSchedule5SpareA As UInt32 = &HC872

    ' s32
    Friend Const AddSystemSchedule6Enable As UInt32 = &HC873
    ''' <summary>
    ''' Schedule 6 starts at &amp;HC800 + 5 × &amp;H17 = &amp;HC873.
    ''' </summary>
    Friend Const AddSystemSchedule6Day As UInt32 = &HC874
    Friend Const AddSystemSchedule6StartTime As UInt32 = &HC875
    Friend Const AddSystemSchedule6StopTime As UInt32 = &HC876

    ''' <summary>
    ''' The schedule 6 capacities, &amp;HC877–&amp;HC87B.
    ''' </summary>
    Friend Const AddSystemSchedule6AcInputCapacity As UInt32 = &HC877
    Friend Const AddSystemSchedule6AcExportCapacity As UInt32 = &HC878
    Friend Const AddSystemSchedule6InvDcSupportCapacity As UInt32 = &HC879
    Friend Const AddSystemSchedule6InvDcChargeCapacity As UInt32 = &HC87A
    Friend Const AddSystemSchedule6InvDcChargeCapacityViaSoC As UInt32 = &HC87B
    Friend Const AddSystemSchedule6MinSoCToSupportLoad As UInt32 = &HC87C
    Friend Const AddSystemSchedule6SoCStartCharging As UInt32 = &HC87D
    Friend Const AddSystemSchedule6SoCStopCharging As UInt32 = &HC87E
    Friend Const AddSystemSchedule6InverterLockout As UInt32 = &HC87F
    Friend Const AddSystemSchedule6ChargerLockout As UInt32 = &HC880
    Friend Const AddSystemSchedule6ExportOnDemand As UInt32 = &HC881
    Friend Const AddSystemSchedule6DigitalInput As UInt32 = &HC882
    Friend Const AddSystemSchedule6DigitalInputEdge As UInt32 = &HC883

    ''' <summary>
    ''' The schedule 6 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule6DigitalOutput As UInt32 = &HC884
    Friend Const AddSystemSchedule6AcSourceDisconnect As UInt32 = &HC885

    ''' <summary>
    ''' The schedule 6 dates and the rest of the block, ending at &amp;HC889.
    ''' </summary>
    Friend Const AddSystemSchedule6StartDate As UInt32 = &HC886
    Friend Const AddSystemSchedule6StopDate As UInt32 = &HC887
    Friend Const AddSystemSchedule6ChargerLockoutViaSoC As UInt32 = &HC888
    Friend Const AddSystemSchedule6SpareA As UInt32 = &HC889

    ''' <summary>
    ''' Schedule 7 starts at &amp;HC800 + 6 × &amp;H17 = &amp;HC800 + &amp;H8A = &amp;HC88A.
    ''' </summary>
    Friend Const AddSystemSchedule7Enable As UInt32 = &HC88A
    Friend Const AddSystemSchedule7Day As UInt32 = &HC88B
    Friend Const AddSystemSchedule7StartTime As UInt32 = &HC88C
    Friend Const AddSystemSchedule7StopTime As UInt32 = &HC88D

    ''' <summary>
    ''' The schedule 7 capacities, &amp;HC88E–&amp;HC892.
    ''' </summary>
    Friend Const AddSystemSchedule7AcInputCapacity As UInt32 = &HC88E
    Friend Const AddSystemSchedule7AcExportCapacity As UInt32 = &HC88F
    Friend Const AddSystemSchedule7InvDcSupportCapacity As UInt32 = &HC890
    Friend Const AddSystemSchedule7InvDcChargeCapacity As UInt32 = &HC891
    Friend Const AddSystemSchedule7InvDcChargeCapacityViaSoC As UInt32 = &HC892
    Friend Const AddSystemSchedule7MinSoCToSupportLoad As UInt32 = &HC893
    Friend Const AddSystemSchedule7SoCStartCharging As UInt32 = &HC894
    Friend Const AddSystemSchedule7SoCStopCharging As UInt32 = &HC895
    Friend Const AddSystemSchedule7InverterLockout As UInt32 = &HC896
    Friend Const AddSystemSchedule7ChargerLockout As UInt32 = &HC897
    Friend Const AddSystemSchedule7ExportOnDemand As UInt32 = &HC898
    Friend Const AddSystemSchedule7DigitalInput As UInt32 = &HC899
    Friend Const AddSystemSchedule7DigitalInputEdge As UInt32 = &HC89A

    ''' <summary>
    ''' The schedule 7 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule7DigitalOutput As UInt32 = &HC89B
    Friend Const AddSystemSchedule7AcSourceDisconnect As UInt32 = &HC89C


    ''' <summary>
    ''' The schedule 7 dates and the rest of the block, ending at &amp;HC8A0.
    ''' </summary>
    Friend Const AddSystemSchedule7StartDate As UInt32 = &HC89D
    Friend Const AddSystemSchedule7StopDate As UInt32 = &HC89E
    Friend Const AddSystemSchedule7ChargerLockoutViaSoC As UInt32 = &HC89F
    Friend Const AddSystemSchedule7SpareA As UInt32 = &HC8A0

    ' s32
    Friend Const AddSystemSchedule8Enable As UInt32 = &HC8A1
    ''' <summary>
    ''' Schedule 8 starts at &amp;HC800 + 7 × &amp;H17 = &amp;HC8A1; it is the last of the eight.
    ''' </summary>
    Friend Const AddSystemSchedule8Day As UInt32 = &HC8A2
    Friend Const AddSystemSchedule8StartTime As UInt32 = &HC8A3
    Friend Const AddSystemSchedule8StopTime As UInt32 = &HC8A4

    ''' <summary>
    ''' The schedule 8 capacities, &amp;HC8A5–&amp;HC8A9.
    ''' </summary>
    Friend Const AddSystemSchedule8AcInputCapacity As UInt32 = &HC8A5
    Friend Const AddSystemSchedule8AcExportCapacity As UInt32 = &HC8A6
    Friend Const AddSystemSchedule8InvDcSupportCapacity As UInt32 = &HC8A7
    Friend Const AddSystemSchedule8InvDcChargeCapacity As UInt32 = &HC8A8
    Friend Const AddSystemSchedule8InvDcChargeCapacityViaSoC As UInt32 = &HC8A9
    Friend Const AddSystemSchedule8MinSoCToSupportLoad As UInt32 = &HC8AA
    Friend Const AddSystemSchedule8SoCStartCharging As UInt32 = &HC8AB
    Friend Const AddSystemSchedule8SoCStopCharging As UInt32 = &HC8AC
    Friend Const AddSystemSchedule8InverterLockout As UInt32 = &HC8AD
    Friend Const AddSystemSchedule8ChargerLockout As UInt32 = &HC8AE
    Friend Const AddSystemSchedule8ExportOnDemand As UInt32 = &HC8AF
    Friend Const AddSystemSchedule8DigitalInput As UInt32 = &HC8B0
    Friend Const AddSystemSchedule8DigitalInputEdge As UInt32 = &HC8B1

    ''' <summary>
    ''' The schedule 8 output and disconnect words.
    ''' </summary>
    Friend Const AddSystemSchedule8DigitalOutput As UInt32 = &HC8B2
    Friend Const AddSystemSchedule8AcSourceDisconnect As UInt32 = &HC8B3

    ''' <summary>
    ''' The schedule 8 dates and charger lockout via SoC. The block ends with its spare at
    ''' &amp;HC8B7.
    ''' </summary>
    Friend Const AddSystemSchedule8StartDate As UInt32 = &HC8B4
    Friend Const AddSystemSchedule8StopDate As UInt32 = &HC8B5
    Friend Const AddSystemSchedule8ChargerLockoutViaSoC As UInt32 = &HC8B6

    ' AddSystemSchedule8SpareA is identical to the Loading scheduler last Address
    Friend Const AddSystemSchedule8SpareA As UInt32 = &HC8B7
    ''' <summary>
    ''' The per-schedule charge override words sit after all eight blocks instead of inside them.
    ''' Schedule n's word is &amp;HC8B7 + n, from &amp;HC8B8 to &amp;HC8BF.
    ''' </summary>
    Friend Const AddSystemSchedule1ChargeOverrideACSource As UInt32 = &HC8B8
    Friend Const AddSystemSchedule2ChargeOverrideACSource As UInt32 = &HC8B9
    Friend Const AddSystemSchedule3ChargeOverrideACSource As UInt32 = &HC8BA
    Friend Const AddSystemSchedule4ChargeOverrideACSource As UInt32 = &HC8BB
    Friend Const AddSystemSchedule5ChargeOverrideACSource As UInt32 = &HC8BC
    Friend Const AddSystemSchedule6ChargeOverrideACSource As UInt32 = &HC8BD
    Friend Const AddSystemSchedule7ChargeOverrideACSource As UInt32 = &HC8BE
    Friend Const AddSystemSchedule8ChargeOverrideACSource As UInt32 = &HC8BF


    ' the next two address are for used as pointers reference in the scheduler table
    Friend Const AddSystemScheduleDeadLocation As UInt32 = &HC8C0
    ''' <summary>
    ''' The dead-location word is &amp;HC8C0, just above. This marker at &amp;HC8C1 gives &amp;HC8C1
    ''' − &amp;HC800 = 193, matching NumberOfSystemSchedulerSettings.
    ''' </summary>
    Friend Const AddAddLastSchedulerSettingsAddress As UInt32 = &HC8C1


    ''' <summary>
    ''' The count and checksum take the last two words of &amp;HC800–&amp;HC8FF. No constant uses
    ''' &amp;HC8C2–&amp;HC8FD.
    ''' </summary>
    Friend Const AddNumberOfParametersSchedulerSettings As UInt32 = &HC8FE ' NUMBER OF SCHEDULER CONFIGURATION SETTINGS ALLOCATED
    ''' <summary>
    ''' The checksum word directly follows the scheduler count.
    ''' </summary>
    Friend Const AddChecksumSchedulerSettings As UInt32 = &HC8FF ' ERROR DETECTION CHECKSUM for SCHEDULER CONFIG SETTINGS

    ' addresses for SP CONTROL Firmware 
    Friend Const AddUnitRevisionStatus As UInt32 = &HC500
    ''' <summary>
    ''' The firmware words start at &amp;HC500 with AddUnitRevisionStatus just above. The
    ''' declaration order puts the copy (&amp;HC503) before the PCA mod status (&amp;HC502), so the
    ''' values are not listed in ascending order.
    ''' </summary>
    Friend Const AddUnitModStatus As UInt32 = &HC501
    Friend Const AddUnitRevisionStatusCopy As UInt32 = &HC503
    Friend Const AddControlBoardPcaModStatus As UInt32 = &HC502
    ''' <summary>
    ''' The commissioning and limit words sit at &amp;HCA08, &amp;HCA0C, &amp;HCA0E, &amp;HCA10 and
    ''' &amp;HCA14, with unnamed words between them.
    ''' </summary>
    Friend Const AddCommissionedFlag As UInt32 = &HCA08
    ''' <summary>
    ''' The non-shadow export limit at &amp;HCA0C. The shadow name is at &amp;HA0A9.
    ''' </summary>
    Friend Const AddInstallerSetExportLimit As UInt32 = &HCA0C
    Friend Const AddBatteryPlusKacoSupportLimit As UInt32 = &HCA0E
    Friend Const AddSplinkGatewayID As UInt32 = &HCA10
    Friend Const AddConfigSentinel As UInt32 = &HCA14

    ''' <summary>
    ''' Together with the next constant, these are the only values in this module above &amp;HFFFF.
    ''' They need the full UInt32 range, and they lie &amp;H40 apart.
    ''' </summary>
    Friend Const AddPowerModule1PcaModStatus As UInt32 = &H1C03F
    Friend Const AddPowerModule2PcaModStatus As UInt32 = &H1C07F

    ' addresses for Zen BMS 2015
    Friend Const AddBMSModule01Serial_LoWord As UInt32 = &HD000
    ''' <summary>
    ''' Module 01 takes 27 consecutive words, &amp;HD000–&amp;HD01A, with serial Lo/Hi first. Only
    ''' module 01 has constants in this module.
    ''' </summary>
    Friend Const AddBMSModule01Serial_HiWord As UInt32 = &HD001
    Friend Const AddBMSModule01HardwareVersion As UInt32 = &HD002
    Friend Const AddBMSModule01SoftwareVersion As UInt32 = &HD003
    Friend Const AddBMSModule01BmsType As UInt32 = &HD004
    Friend Const AddBMSModule01StatusFlag As UInt32 = &HD005
    Friend Const AddBMSModule01CycleCount As UInt32 = &HD006
    ''' <summary>
    ''' The fault, alarm and warning words are not in numeric order: Fault2 at &amp;HD007, then
    ''' Alarm1, Warning1, Fault1 and Fault3.
    ''' </summary>
    Friend Const AddBMSModule01Fault2 As UInt32 = &HD007
    Friend Const AddBMSModule01Alarm1 As UInt32 = &HD008
    Friend Const AddBMSModule01Warning1 As UInt32 = &HD009
    Friend Const AddBMSModule01Fault1 As UInt32 = &HD00A
    Friend Const AddBMSModule01Fault3 As UInt32 = &HD00B
    Friend Const AddBMSModule01SoC As UInt32 = &HD00C
    Friend Const AddBMSModule01SoH As UInt32 = &HD00D
    ''' <summary>
    ''' Volts and current are single words at &amp;HD00E/&amp;HD00F, unlike the Lo/Hi BMS current
    ''' pair in the &amp;HA000 region.
    ''' </summary>
    Friend Const AddBMSModule01Volts As UInt32 = &HD00E
    Friend Const AddBMSModule01Current As UInt32 = &HD00F
    Friend Const AddBMSModule01CellVoltageMin As UInt32 = &HD010
    Friend Const AddBMSModule01CellVoltageMax As UInt32 = &HD011
    Friend Const AddBMSModule01CellVoltageAvg As UInt32 = &HD012
    Friend Const AddBMSModule01CellBalance As UInt32 = &HD013
    Friend Const AddBMSModule01ChargeCurentLimit As UInt32 = &HD014
    Friend Const AddBMSModule01DischargeCurrentLimit As UInt32 = &HD015
    Friend Const AddBMSModule01ChargePowerLimit As UInt32 = &HD016
    Friend Const AddBMSModule01DischargePowerLimit As UInt32 = &HD017
    ''' <summary>
    ''' Two temperature words and their average close the module 01 block at &amp;HD01A.
    ''' </summary>
    Friend Const AddBMSModule01Temperature1 As UInt32 = &HD018
    Friend Const AddBMSModule01Temperature2 As UInt32 = &HD019
    Friend Const AddBMSModule01TemperatureAvg As UInt32 = &HD01A

    ' addresses for min32 definitions
    Friend Const AddMpptConfigIdTo As UInt32 = &HDF00
    ''' <summary>
    ''' The MPPT configuration words start at &amp;HDF00 with AddMpptConfigIdTo just above. The
    ''' three spare-named words still take &amp;HDF01–&amp;HDF03.
    ''' </summary>
    Friend Const AddMpptConfigIdFrom_Spare As UInt32 = &HDF01
    Friend Const AddMpptConfigVoltage_Spare As UInt32 = &HDF02
    Friend Const AddMpptConfigStatus_Spare As UInt32 = &HDF03

    ''' <summary>
    ''' A device-count word, a shadow of the alarm flags, and two spare flag words,
    ''' &amp;HDF04–&amp;HDF07. The non-shadow flags are AddMPPTAlarmFlags at &amp;HA0D2.
    ''' </summary>
    Friend Const AddMpptNoOfDevicesConfigured As UInt32 = &HDF04
    Friend Const AddMpptAlarmFlagsShadow As UInt32 = &HDF05
    Friend Const AddMpptSpareFlags01 As UInt32 = &HDF06
    Friend Const AddMpptSpareFlags02 As UInt32 = &HDF07

    ''' <summary>
    ''' Four ten-entry arrays follow, one word per converter n (1..10). DC amps n is at &amp;HDF07 +
    ''' n. For example, n = 10 gives &amp;HDF11.
    ''' </summary>
    Friend Const AddMpptDcAmps1 As UInt32 = &HDF08
    Friend Const AddMpptDcAmps2 As UInt32 = &HDF09
    Friend Const AddMpptDcAmps3 As UInt32 = &HDF0A
    Friend Const AddMpptDcAmps4 As UInt32 = &HDF0B
    Friend Const AddMpptDcAmps5 As UInt32 = &HDF0C
    Friend Const AddMpptDcAmps6 As UInt32 = &HDF0D
    Friend Const AddMpptDcAmps7 As UInt32 = &HDF0E
    Friend Const AddMpptDcAmps8 As UInt32 = &HDF0F
    Friend Const AddMpptDcAmps9 As UInt32 = &HDF10
    Friend Const AddMpptDcAmps10 As UInt32 = &HDF11

    ''' <summary>
    ''' PV volts for converter n is at &amp;HDF11 + n, &amp;HDF12–&amp;HDF1B.
    ''' </summary>
    Friend Const AddMpptPvVolts1 As UInt32 = &HDF12
    Friend Const AddMpptPvVolts2 As UInt32 = &HDF13
    Friend Const AddMpptPvVolts3 As UInt32 = &HDF14
    Friend Const AddMpptPvVolts4 As UInt32 = &HDF15
    Friend Const AddMpptPvVolts5 As UInt32 = &HDF16
    Friend Const AddMpptPvVolts6 As UInt32 = &HDF17
    Friend Const AddMpptPvVolts7 As UInt32 = &HDF18
    Friend Const AddMpptPvVolts8 As UInt32 = &HDF19
    Friend Const AddMpptPvVolts9 As UInt32 = &HDF1A
    Friend Const AddMpptPvVolts10 As UInt32 = &HDF1B

    ''' <summary>
    ''' The model for converter n is at &amp;HDF1B + n, &amp;HDF1C–&amp;HDF25.
    ''' </summary>
    Friend Const AddMpptModel1 As UInt32 = &HDF1C
    Friend Const AddMpptModel2 As UInt32 = &HDF1D
    Friend Const AddMpptModel3 As UInt32 = &HDF1E
    Friend Const AddMpptModel4 As UInt32 = &HDF1F
    Friend Const AddMpptModel5 As UInt32 = &HDF20
    Friend Const AddMpptModel6 As UInt32 = &HDF21
    Friend Const AddMpptModel7 As UInt32 = &HDF22
    Friend Const AddMpptModel8 As UInt32 = &HDF23
    Friend Const AddMpptModel9 As UInt32 = &HDF24
    Friend Const AddMpptModel10 As UInt32 = &HDF25

    ''' <summary>
    ''' DC volts for converter n is at &amp;HDF25 + n, &amp;HDF26–&amp;HDF2F.
    ''' </summary>
    Friend Const AddMpptDcVolts1 As UInt32 = &HDF26
    Friend Const AddMpptDcVolts2 As UInt32 = &HDF27
    Friend Const AddMpptDcVolts3 As UInt32 = &HDF28
    Friend Const AddMpptDcVolts4 As UInt32 = &HDF29
    Friend Const AddMpptDcVolts5 As UInt32 = &HDF2A
    Friend Const AddMpptDcVolts6 As UInt32 = &HDF2B
    Friend Const AddMpptDcVolts7 As UInt32 = &HDF2C
    Friend Const AddMpptDcVolts8 As UInt32 = &HDF2D
    Friend Const AddMpptDcVolts9 As UInt32 = &HDF2E
    Friend Const AddMpptDcVolts10 As UInt32 = &HDF2F

    ''' <summary>
    ''' Spare words are numbered 18..49. Spare N is at &amp;HDF30 + (N − 18), so spare 49 =
    ''' &amp;HDF4F, the word before the multi-phase serials.
    ''' </summary>
    Friend Const AddMpptSpare18 As UInt32 = &HDF30
    Friend Const AddMpptSpare19 As UInt32 = &HDF31
    Friend Const AddMpptSpare20 As UInt32 = &HDF32
    Friend Const AddMpptSpare21 As UInt32 = &HDF33
    Friend Const AddMpptSpare22 As UInt32 = &HDF34
    Friend Const AddMpptSpare23 As UInt32 = &HDF35
    Friend Const AddMpptSpare24 As UInt32 = &HDF36
    Friend Const AddMpptSpare25 As UInt32 = &HDF37
    Friend Const AddMpptSpare26 As UInt32 = &HDF38
    Friend Const AddMpptSpare27 As UInt32 = &HDF39
    Friend Const AddMpptSpare28 As UInt32 = &HDF3A
    Friend Const AddMpptSpare29 As UInt32 = &HDF3B
    Friend Const AddMpptSpare30 As UInt32 = &HDF3C
    Friend Const AddMpptSpare31 As UInt32 = &HDF3D
    Friend Const AddMpptSpare32 As UInt32 = &HDF3E
    Friend Const AddMpptSpare33 As UInt32 = &HDF3F
    Friend Const AddMpptSpare34 As UInt32 = &HDF40
    Friend Const AddMpptSpare35 As UInt32 = &HDF41
    Friend Const AddMpptSpare36 As UInt32 = &HDF42
    Friend Const AddMpptSpare37 As UInt32 = &HDF43
    Friend Const AddMpptSpare38 As UInt32 = &HDF44
    Friend Const AddMpptSpare39 As UInt32 = &HDF45
    Friend Const AddMpptSpare40 As UInt32 = &HDF46
    Friend Const AddMpptSpare41 As UInt32 = &HDF47
    Friend Const AddMpptSpare42 As UInt32 = &HDF48
    Friend Const AddMpptSpare43 As UInt32 = &HDF49
    Friend Const AddMpptSpare44 As UInt32 = &HDF4A
    Friend Const AddMpptSpare45 As UInt32 = &HDF4B
    Friend Const AddMpptSpare46 As UInt32 = &HDF4C
    Friend Const AddMpptSpare47 As UInt32 = &HDF4D
    Friend Const AddMpptSpare48 As UInt32 = &HDF4E
    Friend Const AddMpptSpare49 As UInt32 = &HDF4F

    ' addresses for Multiphase Ver 2
    Friend Const AddMutiPhaseSerialNumber_LoWord0 As UInt32 = &HDF50
    ''' <summary>
    ''' The serial table holds 64 entries, each a Lo/Hi pair. Entry k (0..63) has its Lo word at
    ''' &amp;HDF50 + 2k and its Hi word one above. For example, k = 63 gives &amp;HDF50 + &amp;H7E =
    ''' &amp;HDFCE. No constant uses &amp;HDFD0–&amp;HDFDB.
    ''' </summary>
    Friend Const AddMutiPhaseSerialNumber_HiWord0 As UInt32 = &HDF51
    Friend Const AddMutiPhaseSerialNumber_LoWord1 As UInt32 = &HDF52
    Friend Const AddMutiPhaseSerialNumber_HiWord1 As UInt32 = &HDF53
    Friend Const AddMutiPhaseSerialNumber_LoWord2 As UInt32 = &HDF54
    Friend Const AddMutiPhaseSerialNumber_HiWord2 As UInt32 = &HDF55
    Friend Const AddMutiPhaseSerialNumber_LoWord3 As UInt32 = &HDF56
    Friend Const AddMutiPhaseSerialNumber_HiWord3 As UInt32 = &HDF57
    Friend Const AddMutiPhaseSerialNumber_LoWord4 As UInt32 = &HDF58
    Friend Const AddMutiPhaseSerialNumber_HiWord4 As UInt32 = &HDF59
    Friend Const AddMutiPhaseSerialNumber_LoWord5 As UInt32 = &HDF5A
    Friend Const AddMutiPhaseSerialNumber_HiWord5 As UInt32 = &HDF5B
    Friend Const AddMutiPhaseSerialNumber_LoWord6 As UInt32 = &HDF5C
    Friend Const AddMutiPhaseSerialNumber_HiWord6 As UInt32 = &HDF5D
    Friend Const AddMutiPhaseSerialNumber_LoWord7 As UInt32 = &HDF5E
    Friend Const AddMutiPhaseSerialNumber_HiWord7 As UInt32 = &HDF5F
    Friend Const AddMutiPhaseSerialNumber_LoWord8 As UInt32 = &HDF60
    Friend Const AddMutiPhaseSerialNumber_HiWord8 As UInt32 = &HDF61
    Friend Const AddMutiPhaseSerialNumber_LoWord9 As UInt32 = &HDF62
    Friend Const AddMutiPhaseSerialNumber_HiWord9 As UInt32 = &HDF63
    Friend Const AddMutiPhaseSerialNumber_LoWord10 As UInt32 = &HDF64
    Friend Const AddMutiPhaseSerialNumber_HiWord10 As UInt32 = &HDF65
    Friend Const AddMutiPhaseSerialNumber_LoWord11 As UInt32 = &HDF66
    Friend Const AddMutiPhaseSerialNumber_HiWord11 As UInt32 = &HDF67
    Friend Const AddMutiPhaseSerialNumber_LoWord12 As UInt32 = &HDF68
    Friend Const AddMutiPhaseSerialNumber_HiWord12 As UInt32 = &HDF69
    Friend Const AddMutiPhaseSerialNumber_LoWord13 As UInt32 = &HDF6A
    Friend Const AddMutiPhaseSerialNumber_HiWord13 As UInt32 = &HDF6B
    Friend Const AddMutiPhaseSerialNumber_LoWord14 As UInt32 = &HDF6C
    Friend Const AddMutiPhaseSerialNumber_HiWord14 As UInt32 = &HDF6D
    Friend Const AddMutiPhaseSerialNumber_LoWord15 As UInt32 = &HDF6E
    Friend Const AddMutiPhaseSerialNumber_HiWord15 As UInt32 = &HDF6F
    Friend Const AddMutiPhaseSerialNumber_LoWord16 As UInt32 = &HDF70
    ''' <summary>
    ''' Entry 16, Hi word at &amp;HDF71.
    ''' </summary>
    Friend Const AddMutiPhaseSerialNumber_HiWord16 As UInt32 = &HDF71
    Friend Const AddMutiPhaseSerialNumber_LoWord17 As UInt32 = &HDF72
    Friend Const AddMutiPhaseSerialNumber_HiWord17 As UInt32 = &HDF73
    Friend Const AddMutiPhaseSerialNumber_LoWord18 As UInt32 = &HDF74
    Friend Const AddMutiPhaseSerialNumber_HiWord18 As UInt32 = &HDF75
    Friend Const AddMutiPhaseSerialNumber_LoWord19 As UInt32 = &HDF76
    Friend Const AddMutiPhaseSerialNumber_HiWord19 As UInt32 = &HDF77
    Friend Const AddMutiPhaseSerialNumber_LoWord20 As UInt32 = &HDF78
    Friend Const AddMutiPhaseSerialNumber_HiWord20 As UInt32 = &HDF79
    Friend Const AddMutiPhaseSerialNumber_LoWord21 As UInt32 = &HDF7A
    Friend Const AddMutiPhaseSerialNumber_HiWord21 As UInt32 = &HDF7B
    Friend Const AddMutiPhaseSerialNumber_LoWord22 As UInt32 = &HDF7C
    Friend Const AddMutiPhaseSerialNumber_HiWord22 As UInt32 = &HDF7D
    Friend Const AddMutiPhaseSerialNumber_LoWord23 As UInt32 = &HDF7E
    Friend Const AddMutiPhaseSerialNumber_HiWord23 As UInt32 = &HDF7F
    Friend Const AddMutiPhaseSerialNumber_LoWord24 As UInt32 = &HDF80
    Friend Const AddMutiPhaseSerialNumber_HiWord24 As UInt32 = &HDF81
    Friend Const AddMutiPhaseSerialNumber_LoWord25 As UInt32 = &HDF82
    Friend Const AddMutiPhaseSerialNumber_HiWord25 As UInt32 = &HDF83
    Friend Const AddMutiPhaseSerialNumber_LoWord26 As UInt32 = &HDF84
    Friend Const AddMutiPhaseSerialNumber_HiWord26 As UInt32 = &HDF85
    Friend Const AddMutiPhaseSerialNumber_LoWord27 As UInt32 = &HDF86
    Friend Const AddMutiPhaseSerialNumber_HiWord27 As UInt32 = &HDF87
    Friend Const AddMutiPhaseSerialNumber_LoWord28 As UInt32 = &HDF88
    Friend Const AddMutiPhaseSerialNumber_HiWord28 As UInt32 = &HDF89
    Friend Const AddMutiPhaseSerialNumber_LoWord29 As UInt32 = &HDF8A
    Friend Const AddMutiPhaseSerialNumber_HiWord29 As UInt32 = &HDF8B
    Friend Const AddMutiPhaseSerialNumber_LoWord30 As UInt32 = &HDF8C
    Friend Const AddMutiPhaseSerialNumber_HiWord30 As UInt32 = &HDF8D
    Friend Const AddMutiPhaseSerialNumber_LoWord31 As UInt32 = &HDF8E
    Friend Const AddMutiPhaseSerialNumber_HiWord31 As UInt32 = &HDF8F
    Friend Const AddMutiPhaseSerialNumber_LoWord32 As UInt32 = &HDF90
    ''' <summary>
    ''' Entry 32, Hi word at &amp;HDF91.
    ''' </summary>
    Friend Const AddMutiPhaseSerialNumber_HiWord32 As UInt32 = &HDF91
    Friend Const AddMutiPhaseSerialNumber_LoWord33 As UInt32 = &HDF92
    Friend Const AddMutiPhaseSerialNumber_HiWord33 As UInt32 = &HDF93
    Friend Const AddMutiPhaseSerialNumber_LoWord34 As UInt32 = &HDF94
    Friend Const AddMutiPhaseSerialNumber_HiWord34 As UInt32 = &HDF95
    Friend Const AddMutiPhaseSerialNumber_LoWord35 As UInt32 = &HDF96
    Friend Const AddMutiPhaseSerialNumber_HiWord35 As UInt32 = &HDF97
    Friend Const AddMutiPhaseSerialNumber_LoWord36 As UInt32 = &HDF98
    Friend Const AddMutiPhaseSerialNumber_HiWord36 As UInt32 = &HDF99
    Friend Const AddMutiPhaseSerialNumber_LoWord37 As UInt32 = &HDF9A
    Friend Const AddMutiPhaseSerialNumber_HiWord37 As UInt32 = &HDF9B
    Friend Const AddMutiPhaseSerialNumber_LoWord38 As UInt32 = &HDF9C
    Friend Const AddMutiPhaseSerialNumber_HiWord38 As UInt32 = &HDF9D
    Friend Const AddMutiPhaseSerialNumber_LoWord39 As UInt32 = &HDF9E
    Friend Const AddMutiPhaseSerialNumber_HiWord39 As UInt32 = &HDF9F
    Friend Const AddMutiPhaseSerialNumber_LoWord40 As UInt32 = &HDFA0
    Friend Const AddMutiPhaseSerialNumber_HiWord40 As UInt32 = &HDFA1
    Friend Const AddMutiPhaseSerialNumber_LoWord41 As UInt32 = &HDFA2
    Friend Const AddMutiPhaseSerialNumber_HiWord41 As UInt32 = &HDFA3
    Friend Const AddMutiPhaseSerialNumber_LoWord42 As UInt32 = &HDFA4
    Friend Const AddMutiPhaseSerialNumber_HiWord42 As UInt32 = &HDFA5
    Friend Const AddMutiPhaseSerialNumber_LoWord43 As UInt32 = &HDFA6
    Friend Const AddMutiPhaseSerialNumber_HiWord43 As UInt32 = &HDFA7
    Friend Const AddMutiPhaseSerialNumber_LoWord44 As UInt32 = &HDFA8
    Friend Const AddMutiPhaseSerialNumber_HiWord44 As UInt32 = &HDFA9
    Friend Const AddMutiPhaseSerialNumber_LoWord45 As UInt32 = &HDFAA
    Friend Const AddMutiPhaseSerialNumber_HiWord45 As UInt32 = &HDFAB
    Friend Const AddMutiPhaseSerialNumber_LoWord46 As UInt32 = &HDFAC
    Friend Const AddMutiPhaseSerialNumber_HiWord46 As UInt32 = &HDFAD
    Friend Const AddMutiPhaseSerialNumber_LoWord47 As UInt32 = &HDFAE
    Friend Const AddMutiPhaseSerialNumber_HiWord47 As UInt32 = &HDFAF
    Friend Const AddMutiPhaseSerialNumber_LoWord48 As UInt32 = &HDFB0
    ''' <summary>
    ''' Entry 48, Hi word at &amp;HDFB1.
    ''' </summary>
    Friend Const AddMutiPhaseSerialNumber_HiWord48 As UInt32 = &HDFB1
    Friend Const AddMutiPhaseSerialNumber_LoWord49 As UInt32 = &HDFB2
    Friend Const AddMutiPhaseSerialNumber_HiWord49 As UInt32 = &HDFB3
    Friend Const AddMutiPhaseSerialNumber_LoWord50 As UInt32 = &HDFB4
    Friend Const AddMutiPhaseSerialNumber_HiWord50 As UInt32 = &HDFB5
    Friend Const AddMutiPhaseSerialNumber_LoWord51 As UInt32 = &HDFB6
    Friend Const AddMutiPhaseSerialNumber_HiWord51 As UInt32 = &HDFB7
    Friend Const AddMutiPhaseSerialNumber_LoWord52 As UInt32 = &HDFB8
    Friend Const AddMutiPhaseSerialNumber_HiWord52 As UInt32 = &HDFB9
    Friend Const AddMutiPhaseSerialNumber_LoWord53 As UInt32 = &HDFBA
    Friend Const AddMutiPhaseSerialNumber_HiWord53 As UInt32 = &HDFBB
    Friend Const AddMutiPhaseSerialNumber_LoWord54 As UInt32 = &HDFBC
    Friend Const AddMutiPhaseSerialNumber_HiWord54 As UInt32 = &HDFBD
    Friend Const AddMutiPhaseSerialNumber_LoWord55 As UInt32 = &HDFBE
    Friend Const AddMutiPhaseSerialNumber_HiWord55 As UInt32 = &HDFBF
    Friend Const AddMutiPhaseSerialNumber_LoWord56 As UInt32 = &HDFC0
    Friend Const AddMutiPhaseSerialNumber_HiWord56 As UInt32 = &HDFC1
    Friend Const AddMutiPhaseSerialNumber_LoWord57 As UInt32 = &HDFC2
    Friend Const AddMutiPhaseSerialNumber_HiWord57 As UInt32 = &HDFC3
    Friend Const AddMutiPhaseSerialNumber_LoWord58 As UInt32 = &HDFC4
    Friend Const AddMutiPhaseSerialNumber_HiWord58 As UInt32 = &HDFC5
    Friend Const AddMutiPhaseSerialNumber_LoWord59 As UInt32 = &HDFC6
    Friend Const AddMutiPhaseSerialNumber_HiWord59 As UInt32 = &HDFC7
    Friend Const AddMutiPhaseSerialNumber_LoWord60 As UInt32 = &HDFC8
    Friend Const AddMutiPhaseSerialNumber_HiWord60 As UInt32 = &HDFC9
    Friend Const AddMutiPhaseSerialNumber_LoWord61 As UInt32 = &HDFCA
    Friend Const AddMutiPhaseSerialNumber_HiWord61 As UInt32 = &HDFCB
    Friend Const AddMutiPhaseSerialNumber_LoWord62 As UInt32 = &HDFCC
    Friend Const AddMutiPhaseSerialNumber_HiWord62 As UInt32 = &HDFCD
    Friend Const AddMutiPhaseSerialNumber_LoWord63 As UInt32 = &HDFCE
    ''' <summary>
    ''' The last serial Hi word, &amp;HDFCF, for entry 63.
    ''' </summary>
    Friend Const AddMutiPhaseSerialNumber_HiWord63 As UInt32 = &HDFCF

    ''' <summary>
    ''' Four single words at &amp;HDFDC–&amp;HDFDF, between the serial table and the accessory-card
    ''' words.
    ''' </summary>
    Friend Const AddAccAllowPassthroughMode As UInt32 = &HDFDC
    Friend Const AddAllPortsLoggedIn As UInt32 = &HDFDD
    Friend Const AddMultiPhaseSplinkGatewayNumber As UInt32 = &HDFDE
    Friend Const AddMultPhaseGetAllSystemSerials As UInt32 = &HDFDF

    ' addresses for accessory card
    Friend Const AddAccTestSerialNumber_LoWord As UInt32 = &HDFE0
    ''' <summary>
    ''' The accessory test words run from &amp;HDFE0 to &amp;HDFF0: a serial Lo/Hi pair, revision
    ''' and mod words, then one word per tested interface.
    ''' </summary>
    Friend Const AddAccTestSerialNumber_HiWord As UInt32 = &HDFE1
    Friend Const AddAccTestRevisionNumber As UInt32 = &HDFE2
    Friend Const AddAccTestRevisionMod As UInt32 = &HDFE3
    ''' <summary>
    ''' Four DRM test words and a regulator/generator test word, &amp;HDFE4–&amp;HDFE8.
    ''' </summary>
    Friend Const AddAccTestDrm15 As UInt32 = &HDFE4
    Friend Const AddAccTestDrm26 As UInt32 = &HDFE5
    Friend Const AddAccTestDrm37 As UInt32 = &HDFE6
    Friend Const AddAccTestDrm48 As UInt32 = &HDFE7
    Friend Const AddAccTestDrmRegGen As UInt32 = &HDFE8
    ''' <summary>
    ''' Serial-port, bus, sync, LED and secure tests take &amp;HDFE9–&amp;HDFF0.
    ''' </summary>
    Friend Const AddAccTestRs232Port12 As UInt32 = &HDFE9
    Friend Const AddAccTestRs232Port34 As UInt32 = &HDFEA
    Friend Const AddAccTestRs485Port12 As UInt32 = &HDFEB
    Friend Const AddAccTestCan12 As UInt32 = &HDFEC
    Friend Const AddAccTestSyncIn As UInt32 = &HDFED
    Friend Const AddAccTestSyncOut As UInt32 = &HDFEE
    Friend Const AddAccTestLeds As UInt32 = &HDFEF
    Friend Const AddAccTestSecure As UInt32 = &HDFF0
    ''' <summary>
    ''' Network detection and selection, then the selected serial as a Lo/Hi pair at
    ''' &amp;HDFF3/&amp;HDFF4. No constant uses &amp;HDFF5.
    ''' </summary>
    Friend Const AddAccDetectAllNetworkedInverters As UInt32 = &HDFF1
    Friend Const AddAccSelectNetworkInverter As UInt32 = &HDFF2
    Friend Const AddAccSelectedNetworkInverterSerial_LoWord As UInt32 = &HDFF3
    Friend Const AddAccSelectedNetworkInverterSerial_HiWord As UInt32 = &HDFF4
    ''' <summary>
    ''' From here to &amp;HDFFF the words repeat the &amp;HA3F6–&amp;HA3FF layout in the same order,
    ''' each at the &amp;HA3 address + &amp;H3C00.
    ''' </summary>
    Friend Const AddAccEnableScheduledReset As UInt32 = &HDFF6
    Friend Const AddAccScheduledResetTime As UInt32 = &HDFF7
    ''' <summary>
    ''' The accessory CRC words keep the _LoByte/_HiByte naming and the Lo-first order of the
    ''' &amp;HA3F8–&amp;HA3FB words.
    ''' </summary>
    Friend Const AddAccCalculatedFirmwareCRC32_LoByte As UInt32 = &HDFF8
    Friend Const AddAccCalculatedFirmwareCRC32_HiByte As UInt32 = &HDFF9
    Friend Const AddAccStoredFirmwareCRC32_LoByte As UInt32 = &HDFFA
    Friend Const AddAccStoredFirmwareCRC32_HiByte As UInt32 = &HDFFB
    Friend Const AddAccGetFirmwareCRC32 As UInt32 = &HDFFC
    Friend Const AddAccQuickEraseForExternalFlashUpperPage As UInt32 = &HDFFD
    Friend Const AddAccQuickEraseForExternalFlashLowerPage As UInt32 = &HDFFE
    ''' <summary>
    ''' The highest address in the &amp;HD000 region and the last constant in the module.
    ''' </summary>
    Friend Const AddAccRemoteReset As UInt32 = &HDFFF


End Module
