Imports System.Reflection

Module mGLOBALS

    ''' <summary>
    ''' Must be created before fnTakeToken or fnReturnToken runs, since both queue requests on it
    ''' directly.
    ''' </summary>
    Friend TXBuffer As clsSendBuffer
    Friend msgboxOnNewThread As clsMessageBoxOnNewThread
    Friend objHelpView As fclsPDFHelpViewer
    Friend start As DateTime
    Friend finish As DateTime
    Friend elapsed As TimeSpan

    '==================================================================================
    Friend Const DebugMode As Boolean = False
    '==================================================================================
    Friend Const IsBeta As Boolean = False
    Friend Const AllowedToCheckForUpdates As Boolean = True
    Friend Const BetaMaxAge As Integer = 90 'Age of beta software (in days) until it no longer works (so we don't keep sending beta software to customers)
    Friend Const NativeUSBFixes As Boolean = True

    'Phase Followers/PhaseConverter Booleans
    '----------------
    Friend Include_MPPT As Boolean
    Friend AllowPhaseFollowers As Boolean
    Friend AllowPhaseConverter As Boolean
    Friend AllowSelectLive As Boolean
    '----------------
    Friend BuildDate As DateTime
    Friend SoftwareAge As Long
    Friend Enum enSoftwareMode As Byte
        SPLink_FullVersion = 0
        SoftwareShutdown = 1
        Splash = 2
    End Enum
    Friend SoftwareMode As enSoftwareMode
    Friend Const SoftwareName As String = "SP LINK"
    Friend Const InverterName As String = "SP PRO"
    Friend Const AccName As String = "Comms Card"
    Friend Const OEMCompanyName As String = "Dalsalio"
    Friend Const DefaultModel As String = "SPMC482"
    Friend Const PCSoftwareSupportWebPage As String = "http://www.dalsalio.example/splink"
    Friend Const PCSoftwareVersionWebPage As String = "http://www.dalsalio.example/software/splink_version.txt"
    Friend Const RegistryTitle As String = "Dalsalio\SPLINK\"
    Friend Const PerformanceViewerFileName As String = "SPPRO Performance Data Viewer.xls"
    Friend Const UsbOemProductIdenfifier As String = "Dalsalio SP PRO"
    Friend Const AllowWebUpdateChecking As Boolean = True
    Friend Const SelectLiveName As String = "Select.live"
    Friend Const EmaxxName As String = "E-Maxx"

    'Read from Utilities form
    Friend gbkaco_1_OEM_Text As String
    Friend lblNowAcPowerKaco1_OEM_text As String
    Friend lblTodayAcEnergyKaco1_OEM_text As String

    Friend SoftwareTitle As String
    Friend FullSoftwareVersion As String 'Eg: V1.1.1.
    Friend PartialSoftwareVersion As String ' Eg: 1.1
    '...to be compared with the WebCompareSoftwareVersion read from the website
    'it is sometimes abbreviated to version.txt:
    Friend WebCompareSoftwareVersion As String  ' Eg: V1.1.1.3
    Friend Const WebCompareVersionID As String = "?SPLINK=V" 'Eg: ?SPLINK=V5, V5.10, V5.131
    Friend Const WebSupportVersionID As String = "?Help&SPLINK=V" 'Eg: @E30=Z2.V.Help&SPLINK=V5, V5.10, V5.131
    Friend UnknownVersion As System.Version = New System.Version(0, 0)
    Friend NeedToCompareWebUpdates As Boolean


    'this is a Release Date for each stream of the software.  The software needs to intelligently work with different firmwares

    '===================================================================================================================================
    '                                                  Visual Basic Release Dates
    '      These dates are the Visual Studio Release Dates at CENTRAL TIME, NOT GMT
    '===================================================================================================================================
    Friend Const ConfigurationSettingsVersionNumberForOldInstalls As UInt16 = 13 '16 Dec 2015 8:00 am GMT
    Friend Const ConfigurationRelease14 As UInt16 = 14  '10 Jul 2016 11:19 pm GMT
    Friend Const ConfigurationRelease15 As UInt16 = 15 '01 Aug 2017 0:14 AM GMT
    Friend Const ConfigurationRelease16 As UInt16 = 16 '10 Aug 2017 2:58 AM GMT
    Friend Const ConfigurationRelease17 As UInt16 = 17 '28 Feb 2018 5:35 AM GMT
    Friend Const ConfigurationRelease18 As UInt16 = 18 '5 Sep 2018 6:22 AM GMT
    Friend Const ConfigurationRelease19 As UInt16 = 19 '23 Nov 2018 3:30 AM GMT
    Friend Const ConfigurationRelease20 As UInt16 = 20 '17 Dec 2018 22:58 PM GMT
    Friend Const ConfigurationRelease21 As UInt16 = 21 '9 Oct 2019 23:28 PM GMT
    Friend Const ConfigurationRelease22 As UInt16 = 22 '30 Jul 2020 5:24 AM GMT
    Friend Const ConfigurationRelease23 As UInt16 = 23 '30 Oct 2020 4:25 AM GMT
    Friend Const ConfigurationRelease24 As UInt16 = 24 '4 Nov 2020 22:26 PM GMT
    Friend Const ConfigurationRelease25 As UInt16 = 25 '29 Jul 2021 8:11 AM GMT
    Friend Const ConfigurationRelease26 As UInt16 = 26 '28 Sep 2021 4:29 AM GMT
    Friend Const ConfigurationRelease27 As UInt16 = 27 '12 Nov 2021 9:59 AM GMT
    Friend Const ConfigurationRelease28 As UInt16 = 28 '10 Jun 2022 5:50 AM GMT
    Friend Const ConfigurationRelease29 As UInt16 = 29 '20 Sep 2022 6:43 AM GMT
    Friend Const ConfigurationRelease30 As UInt16 = 30 '10 Nov 2022 6:25 AM GMT
    Friend Const ConfigurationRelease31 As UInt16 = 31 '30 Nov 2023 1:32 AM GMT
    Friend Const ConfigurationRelease32 As UInt16 = 32 '15 Dec 2023 23:30 PM GMT
    Friend Const ConfigurationRelease33 As UInt16 = 33 '7 Feb 2024 23:30 PM GMT
    Friend Const ConfigurationRelease34 As UInt16 = 34 '23 Apr 2024 0:46 AM
    Friend Const ConfigurationRelease35 As UInt16 = 35 '20 Apr 2024 23:52 PM GMT
    Friend Const ConfigurationRelease36 As UInt16 = 36 ''10 Jun 2024 2:18 AM
    Friend Const ConfigurationRelease37 As UInt16 = 37 ''22 Jan 2025 21:43  PM
    Friend Const ConfigurationRelease38 As UInt16 = 38 ''12 Jul 2025 00:51 AM
    Friend Const ConfigurationRelease39 As UInt16 = 39 ''18/10/2025  10:25 PM


    'KACO Memory Map Version numbers
    Friend Const mInverterMemoryMapVersionNumber10ForOldInstalls As UInt16 = 10
    Friend Const mInverterMemoryMapVersionNumber13ForLiveKacoData As UInt16 = 13
    Friend Const mInverterMemoryMapVersionNumber15ForFactoryExportLimitOrBatteryless As UInt16 = 15 'Currently this version is the only one that will work with FECL
    Friend Const mInverterMemoryMapVersionNumber16ForSeoAndCommissioned As UInt16 = 16 'Currently this version is the only one that will work with SEO and Commissioned
    Friend Const mInverterMemoryMapVersionNumber17ForSplitFirmware As UInt16 = 17 'Currently this version is the only one that will work with Split Firmware
    Friend Const mInverterMemoryMapVersionNumber18ForBMS As UInt16 = 18
    Friend Const mInverterMemoryMapVersionNumber19 As UInt16 = 19
    Friend Const mInverterMemoryMapVersionNumber20ForMultiPhase As UInt16 = 20
    Friend Const MemoryMapVersion21ForDRM As UInt16 = 21
    Friend Const MemoryMapVersion22 As UInt16 = 22
    Friend Const MemoryMapVersion23 As UInt16 = 23


    Friend Const CommsCardHardwareVersionOfACC As UInt16 = 1
    Friend Const CommsCardHardwareVersionForLG_BMS As UInt16 = 1

    'Site File Version Numbers
    Friend Const ServiceSettingsRelease4 As UInt16 = 4
    Friend Const ServiceSettingsRelease5 As UInt16 = 5
    Friend Const ServiceSettingsRelease6 As UInt16 = 6
    Friend Const ServiceSettingsRelease7 As UInt16 = 7

    Friend Const SiteFileSettingsVersionNumberForOldInstalls As UInt16 = 3
    Friend Const SiteFileVersion7 As UInt16 = 7 'V6 has a bug in storing some tb values. Site files from versions before this had to be tampered to work in SPLINK V6+
    Friend Const SiteFileVersion8forMultiphase As UInt16 = 7

    Friend Const DetailedLoggedDataFormatVersionForKaco As UInt16 = 3
    Friend Const DailySummaryLoggedDataFormatVersionForKaco As UInt16 = 5
    Friend Const EventLoggedDataRecordFormatVersion3 As UInt16 = 3

    '==================================================================================
    '=======     Latest Firmware versions with Major Funcitonality Updates     =======
    '==================================================================================
    Friend Const SPPRORevisionThatAllowsSGB As UInt16 = 7
    Friend Const SPPROFirmwareThatAllowsSGB As Decimal = 2D
    Friend Const SPPROFirmwareVersionNumberThatAllowsProgramming As UInt16 = 153
    Friend Const SPPROFirmwareVersionNumberThatAllowsSystemScheduler As UInt16 = 620
    Friend Const SPPROFirmwareVersionNumberThatAllowsFactoryExportLimitOrBatteryless As UInt16 = 707
    Friend Const SPPROFirmwareVersionNumberThatRemovesRS232 As UInt16 = 708
    Friend Const SPPROFirmwareVersionNumberThatRemovesEconoMode As UInt16 = 1115
    '=======  Latest SP PROMigration Firmware Versions     =======
    Friend Const SPPROFirmwareVersionNumberThatAllowsABB As UInt16 = 800
    Friend Const SPPROFirmwareVersionNumberThatRequiresCommissioning As UInt16 = 813
    Friend Const SPPROFirmwareVersionNumberThatRequiresStringInverterSupport As UInt16 = 815

    Friend Const SPPROFirmwareVersionNumberThatAllowsKacoRS232 As UInt16 = 301
    Friend Const SPPROFirmwareVersionNumberThatAllowsKacoRS485 As UInt16 = 403
    Friend Const SPPROFirmwareVersionNumberThatAllowsSPMC480 As UInt16 = 902
    Friend Const SPPROFirmwareVersionNumberThatAllowsACC As UInt16 = 911
    Friend Const SPPROFirmwareVersionNumberThatAllowsAMP As UInt16 = 1100
    Friend Const SPPROHardwareRevision11WithRevisedPowerRatings As UInt16 = 11
    Friend Const SPPROHardwareRevisionForFacelift As UInt16 = 20
    Friend Const SPPROHardwareRevisionForABBSolar As UInt16 = 21
    ''' <summary>
    ''' Front panel types, named by hardware revision. A revision below
    ''' SPPROHardwareRevisionForFacelift is drawn with the Series I panel; the Series I conversion
    ''' of a site sets AE30, below the revised power ratings of revision 11 as well.
    ''' </summary>
    Friend Enum enSpProFrontPanelType As UInt16
        AE30 = 10
        Facelift = SPPROHardwareRevisionForFacelift
        ABBSolar = SPPROHardwareRevisionForABBSolar
    End Enum


    'Beta Comms Card Firmware Only
    Friend Const ACCFirmwareVersionThatAllowsFlashUpdate As UInt16 = 5
    Friend Const ACCFirmwareVersionThatAllowsBYD_Sonnen_ZCell As UInt16 = 102
    Friend Const ACCFirmwareVersionThatAllowsAdvancedMultiPhase As UInt16 = 200
    Friend Const ACCFirmwareVersionThatAllowsAdvancedMultiPhaseWithSelectLive As UInt16 = 303
    Friend Const ACCFirmwareVersionThatAllowsSprayAndPray As UInt16 = 350


    '==================================================================================
    'This stores original location of the btnFindDirectConnectedSPPRO
    Public OriginalbtnFindDirectConnectedSPPROLocation As Point
    Public OriginalcbComRateLocation As Point
    '==================================================================================
    'Sets up R and D Mode
    '==================================================================================
    Friend OneTimeRAndDMode As Boolean
    Friend OneTimeRAndDModePasswordOk As Boolean
    Friend DoNotDeleteOneTimeRAndDMode As Boolean
    Friend RAndDModeEnabled As Boolean
    Friend DebugForEmbeddedPC As Boolean
    Friend RAndDNumberOfLocationsRead As Integer
    Friend RAndDDebugReadIsActive As Boolean
    Friend RAndDDebugReadIsEnabled As Boolean
    Friend DealerModeEnabled As Boolean
    Friend ShowDateOutOFRangeMessage As Boolean
    Friend DecimalPlacesInRDMode As Integer = 2 ' decimal places of power readings in R&D mode (registry DisplayDecimalsForPowerReadings)

    '==================================================================================
    Friend HelpFile_Name As String
    Friend HelpFile_NameWithoutExtention As String
    Friend HelpFile_NameAndPath As String
    Friend StartupPath As String
    Friend HelpFilePath As String
    Friend ResourceFolderPath As String
    Friend SPPROManualFile_NameAndPath As String
    Friend SPPROGOManualFile_NameAndPath As String
    Friend MigratingLegacySettingsManualFile_NameAndPath As String
    Friend UpdatingFirmwareFile_NameAndPath As String

    '==================================================================================
    Friend Const SPPROManual_DocID As String = "OI0003"
    Friend Const SPPROGOManual_DocID As String = "OI0008"
    Friend Const SPLINKManual_DocID As String = "OI0005"
    Friend Const MigratingLegacySettingsManual_DocID As String = "TB0004"

    '==================================================================================
    'Reference DLL's
    Friend Const AxInterop_AcroPDFLib_dll As String = "AxInterop.AcroPDFLib.dll"
    Friend Const Interop_AcroPDFLib_dll As String = "Interop.AcroPDFLib.dll"
    Friend Const Zmodem_dll As String = "ZModem.dll"
    '==================================================================================

    'Version and revision information of the connected inverter
    Friend InverterConfigurationSettingsVersionNumber As UInt16
    Friend InverterServiceSettingsVersionNumber As UInt16
    Friend InvertermInverterMemoryMapVersionNumber As UInt16
    Friend InverterEventLoggedDataFormatVersionNumber As UInt16
    Friend InverterDetailedLoggedDataFormatVersionNumber As UInt16
    Friend InverterDailySummaryLoggedDataFormatVersionNumber As UInt16
    Friend InverterHardwareRevision As UInt16
    Friend ExpansionCardType As String
    Friend InverterStringInverterSupportNumber As UInt16
    Friend StringInverterDetectedOnManagedAC As enStringInverterSupport
    Friend InverterCommsCardAttached As UInt16
    Friend InverterCommsCardRevision As UInt16
    Friend InverterCommsCardSoftwareVersion As UInt16
    Friend InverterBmsIsAttached As TriBool
    Friend InverterHardwareRevisionFromSiteFile As UInt16
    Friend InverterRunHours As Single

    'Reference COM port
    Friend SP_PROComportWeAreTalkingTo As UInt16
    Friend SP_PROComportWeAreEmulating As UInt16
    Friend AllPortsLoggedIn As UInt16
    Friend AllowManualScanForSerials As Boolean
    Friend SP_PROComportForKaco As UInt16 ' SPPROCOM for KACO and other Slaves
    Friend SP_PROComportForMultiPhase As Byte
    ''' <summary>
    ''' 0 means no port holds the token and UnknownUShort means a read is still pending. Any other
    ''' value names the holding port, compared on its low 9 bits.
    ''' </summary>
    Friend SPLINKWritingTokenValue As UInt16


    'CONFIG SENTINEL VALUE =  $0000  Firmware is probably running for the first time.  Go to Config Tab
    '             = others
    Friend ConfigSentinelValue As UInt16

    'ACTUAL SP PRO VARIABLES (as opposed to what is on the screen!...)
    Friend ActualSP_PROModelInteger As UInt16 'this is the numerical value for the SP PRO
    Friend ActualSP_PROModelShortString As String
    Friend ActualSP_PROModelLongString As String
    Friend ActualSP_PROSerialNumberString As String
    Friend ActualSP_PROHardwareRevision As Int32 = 0
    Friend ActualSP_PROFactoryExportLimitValue As String
    Friend ActualSP_PROFactoryBatterylessEnabled As TriBool
    Friend ActualSP_PROIsCommissioned As TriBool
    Friend ActualSP_PROSisSicMismatch As Boolean
    Friend ActualSP_PROMultiPhaseStructure As UInt16
    Friend MultiPhase_L2InUse, MultiPhase_L3InUse, MultiPhase_L4InUse, MultiPhase_SlavesInUse As Boolean
    Friend ActualSP_PROKacoMode As UInt16

    Friend ActualKacoModel1 As UInt16
    Friend ActualKacoModel2 As UInt16
    Friend ActualKacoModel3 As UInt16
    Friend ActualKacoModel4 As UInt16
    Friend ActualKacoModel5 As UInt16
    Friend ActualKacoTotalCapacity As Single

    Friend PasscodeWasCorrect As Boolean
    Friend LastPasscodeSentToInverter As String
    Friend LastPasscodeSentTime As DateTime
    Friend LastPasscodeTimeout As TimeSpan

    Friend TempBufferCommonConfigSettings(,) As UInt16
    Friend TempBufferCommonConfigSettingsPart2(,) As UInt16
    Friend TempBufferApplicationConfigSettings(,) As UInt16
    Friend TempBufferBatteryConfigSettings(,) As UInt16
    Friend TempBuffeSystemSchedulerSettings(,) As UInt16

    Friend FirmwareTempConfigSettings_AllCommon(,) As UInt16 'As multi dimentional array
    Friend FirmwareTempConfigSettings_Application(,) As UInt16 'As multi dimentional array, for APPLICATION
    Friend FirmwareTempConfigSettings_Battery(,) As UInt16 'As multi dimentional array, for BATTERY
    Friend FirmwareTempConfigSettings_SystemScheduler(,) As UInt16 'As multi dimentional array, for SYSTEM SCHEDULER
    Friend FirmwareTempConfigSettings_IsStored As Boolean

    Friend ValueUsedForZeroingShunt1 As UInt16
    Friend ValueUsedForZeroingShunt2 As UInt16
    Friend OfflineShunt1Name As String
    Friend OfflineShunt2Name As String
    Friend OfflineUnitApplicationType As enUnitApp
    Friend OfflineNumberOfKacosConnected As Integer
    Friend Shunt1Name As String
    Friend Shunt2Name As String
    Friend Enum enUnitApp As Byte
        OffGrid = 0
        Mobile = 1
        OnGrid = 2
    End Enum
    Friend ExpansionCardEnabled As Boolean
    Friend UnitApplicationType As enUnitApp

    'Used to show and hide Quick View text boxes
    ' Only the shunt boxes (6 and 7) are ever hidden, by subUpdateDataFieldNames_QuickViewTAb; the
    ' others show their readings.
    Friend tb2_inQuickViewShouldBeVisible As Boolean = True
    Friend tb3_inQuickViewShouldBeVisible As Boolean = True
    Friend tb5_inQuickViewShouldBeVisible As Boolean = True
    Friend tb6_inQuickViewShouldBeVisible As Boolean
    Friend tb7_inQuickViewShouldBeVisible As Boolean
    Friend tb8_inQuickViewShouldBeVisible As Boolean = True
    Friend tb10_inQuickViewShouldBeVisible As Boolean = True


    'Firmware update variables
    Friend FirmwareCRC32Status(255) As UInt16
    Friend FirmwareFlashBlankStatus As UInt16
    Friend ConnectedToOldConfigurationFirmware As Boolean
    Friend ConnectedToOldMemoryMapFirmware As Boolean
    Friend ConnectedToNonSGBFirmware As Boolean
    Friend InverterEmbededSoftwareVersion As String
    Friend InverterEmbededSoftwareBuildDateAndTime As String

    'Hardware and Model verstaion variables
    Friend UnitModelNumber As String
    Friend UnitSerialNumber As String
    Friend UnitRevNumber As String
    Friend UnitModStatus As String
    Friend ControlPCASerialNumber As String
    Friend ControlPCARevNumber As String
    Friend ControlPCAModStatus As String
    Friend PM1SerialNumber As String
    Friend PM1RevNumber As String
    Friend PM1ModStatus As String
    Friend PM2SerialNumber As String
    Friend PM2RevNumber As String
    Friend PM2ModStatus As String
    Friend UnitCommsCardSerialNumber As String
    Friend UnitCommsCardRevNumber As String
    Friend UnitCommsCardModStatus As String
    Friend UnitCommsCardEmbededSoftwareVersion As String
    Friend UnitCommsCardEmbededSoftwareBuildDateAndTime As String

    'DISPLAY DATA VARIABLES
    'Common scale factors
    Friend DispDataCommonScaleForAcVolts As Double
    Friend DispDataCommonScaleForAcCurrent As Double

    Friend DispDataCommonScaleForDcVolts As Double
    Friend DispDataCommonScaleForDcCurrent As Double

    Friend DispDataCommonScaleForTemperature As Double
    Friend DispDataCommonScaleForInternalVoltages As Double

    'Note the following is in GMT, Coordinated Universal Time
    Friend InverterTime As DateTime  ' = $046
    Friend ComputerTime As DateTime
    Friend fHaveAlreadyAskedUserToCorrectTheTime As Boolean

    'Alarm Variables, 0=OFF, 1=ON, 2=UNSPEC
    Friend InverterAlarmBeeperState As Integer

    'Config & Service Settings Variables
    Friend ServiceIsRequired As Boolean
    Friend OneOrMoreConfigSettingWasOutOfRange As Boolean
    Friend OneOrMoreServiceSettingWasOutOfRange As Boolean

    'ZigBee Variables
    Friend FoundZigBeeOnUsb As Boolean
    Friend FoundSpProOnUsb As Boolean
    Friend Const ZIGBEE_ID As String = "ZigBee"
    Friend Const ZigBeeDisplayString As String = "ZigBee Wireless Connection"

    'SP Pro USB Variables
    Friend Const USB_FTDI_ProductID_SPPRO As String = "Dalsalio SP PRO"
    Friend Const USB_NOT_PROGRAMMED As String = "<USB Device Not Programmed>"
    Friend Const USB_ACC_UNIDENTIFIED_DEVICE As String = "Unidentified Device on COM"
    Friend Const USB_ATEN_DEVICE As String = "ATEN USB to Serial on COM"
    Friend Const USB_BELKIN_DEVICE As String = "Belkin USB to Serial on COM"
    Friend Const USB_PROLIFIC_DEVICE As String = "Prolific USB to Serial on COM"

    '[Port, Serial, Friendly Name, Product_ID, Baud Rate, Description, ID]
    Friend UsbPortDetails(,) As String = New String(-1, NumberOfUsbPortDetailsElements - 1) {}

    Friend Enum enUSB_ID As Integer
        FTDI_USB = 0
        ID_Failed = -1
        SPPRO_FTDI = -2
        SPPRO_ACC = -3
        UnidentifiedACC = -4
        USB_Serial_Adaptor = -5
        USB_Zigbee = -6
    End Enum

    'added for SP PRO USB
    Friend Const NumberOfUsbPortDetailsElements As Integer = 7

    '-------------------------------------------
    'Login Variables
    Friend Const LoginHashSize As Integer = 16
    Friend Const LoginPasswordSize As Integer = 32
    Friend Const AddLoginHash As UInteger = &H1F0000
    Friend Const AddLoginStaus As UInteger = &H1F0010
    Friend Const DefaultLoginPassword As String = "Dalsalio SP PRO"

    'Log In Readings Variables
    Friend GotFirstReadOfClockToCheckTheTimeWith As Boolean


    'Connection status
    Friend Enum enConnectionStatus As Byte
        Connecting_InitialisingConnection = 0
        Connecting_ObtainingLinkDelays = 1
        Connecting_TestingConnection = 2
        ''' <summary>
        ''' Connected and Connected_BusyDownloading are the two states the token routines treat as
        ''' live. Any other state ends their waits with False.
        ''' </summary>
        Connected = 3
        Connected_BusyDownloading = 4
        Disconnecting = 5
        Disconnected = 6
    End Enum
    Friend ConnectionStatus As enConnectionStatus
    Friend Enum enConnectResult As Byte
        READY = 0
        REJECTED = 1
        OFFLINE = 2
        NOANSWER = 3
        BUSY = 4
    End Enum
    Public Enum enConnectionError As Integer
        Ok = 0
        Cancelled = 1
        DeviceFailed = 2
        HostNotFound = 3
        PortNotFound = 4
        Rejected = 5
        Unknown = 6
        ServerNotFound = 7
        Authenticationfailed = 8
        CredentialsFailed = 9
        NoPassword = 10
        NoUsername = 11
    End Enum
    Friend Enum enGetConfigResult As Byte
        OK = 0
        LOST_CONNECTION = 1
        INVERTER_MISSING = 2
    End Enum
    Friend Enum enLoginResult As Byte
        OK = 0
        REJECTED = 1
    End Enum
    Friend Enum enMessageArrival As Byte
        StartedRecieving = 0
        StoppedRecieving = 1
    End Enum
    Friend Enum TriBool As UShort
        StateFalse = 0
        StateTrue = 1
        StateUndefined = 2
    End Enum
    ''' <summary>
    ''' Assignment states of a multi-phase unit, compared with its MultiPhaseListOfInverterIsCommisioned
    ''' entry. Invalid is the state of a unit whose commissioning could not be read.
    ''' </summary>
    Friend Enum Ots_MultiPhaseAssign As UShort
        Invalid = TriBool.StateUndefined
    End Enum
    ''' <summary>
    ''' The values are separate bits (1, 2 and 4), so ports in use can be combined with Or and
    ''' tested with And.
    ''' </summary>
    Friend Enum AccPortInUse As UShort
        None = 0
        DB9 = 1
        USB = 2
        RJ45 = 4
    End Enum
    ''' <summary>
    ''' Names share values: Port1, DB9 and RJ45 are all 1, and Port2 and USB are both 2. A stored
    ''' value cannot tell which name was meant.
    ''' </summary>
    Friend Enum enPort As UShort
        None = 0
        Port1 = 1
        Port2 = 2
        DB9 = 1
        USB = 2
        RJ45 = 1
    End Enum

    'Multi Phase Link Variables
    Friend DateTimeThatWeCheckedForMultiPhaseSerials As DateTime
    Friend DateTimeThatWeAskedForMultiPhaseSerials As DateTime
    Friend MustRebuildMultiPhaseSerialList As Boolean
    Friend Const TimeToWaitForMultiPhaseSerialsReply As Integer = 800 '(mS)

    'CRAPPY VS NAMING CONVENTION
    Friend Const UnknownUShort As UInt16 = &HFFFE
    'MAGIC NUMBER DEFINITION
    Friend Const FFFF As UInt16 = &HFFFF
    'Time for Bluetooth Chip to Behave
    Friend Const BlueToothLinkingTime As Integer = 1100 ' This constant is now in milliseconds
    Friend Const TxOffSet As Integer = 0
    'Baud Rate Definitions
    Friend Const DefaultLinkBaudRate As Integer = 2400
    Friend NumberOfBitsPerByte As Byte '= N1 = 8
    Friend Const ReadAccessTime_RAM As Decimal = 0.01D            'ms (These are now in milliseconds)
    Friend Const WriteAccessTime_RAM As Decimal = 0.01D
    Friend Const ReadAccessTime_ESquared As Decimal = 0.12D
    Friend Const WriteAccessTime_ESquared As Decimal = 0.35D
    Friend Const ReadAccessTime_Flash As Integer = 1           '(these times are so small, might be more like 10^(-6) to 10^(-9)!
    Friend Const WriteAccessTime_Flash As Decimal = 0.2D      '........or it might be much bigger, as we have to wipe whole sectors out for reprogramming
    Friend Const PCProcessingTimeFactor As Integer = 1000       ' calculated from experiment in ms
    'note for messages, basicallly all these timers are depreciated.  All Messages of the one type are set to display UNTIL another message appears or the screen is left
    Friend Const MessageTimeProgress As Integer = 20 ' was 1000, then 500,10, now 20
    Friend Const MessageTimeProgressVisible As Integer = 400 ' 400
    Friend Const MessageTimeConnect As Integer = 200 ' 2000
    Friend Const MessageTimeSuccess As Integer = 1000 'timer2 from label 2, duration of "Communication Standby"
    Friend Const MessageTimeRetry As Integer = 1000 ' was 4000 timer1 from label 2, duration of re-tries
    Friend Const MessageTimeFailure As Integer = 4000
    Friend RefreshRateForLiveReadings As TimeSpan
    Friend RefreshRateForClockAndAlarms As TimeSpan = TimeSpan.FromMilliseconds(560)
    Friend RefreshRateForServiceRequired As TimeSpan
    Friend RefreshRateForLeds As TimeSpan
    Friend RefreshRateForReadingAlways As TimeSpan = TimeSpan.FromMilliseconds(3360)
    Friend PacingBaudRate As Integer
    Friend SatelliteNetworkDelay As Integer
    Friend ShortestPing As Integer
    Friend LongestPing As Integer
    Friend TimeOfConnection As DateTime
    Friend DisplayConectionTimer As Boolean
    Friend TimePastSinceConnection As TimeSpan
    Friend TimeOfLastCommsActivity As DateTime
    Friend CommsTimerDividerCounter As Integer

    'Baud rate detection variables
    'Added code to autodetect the baud rate of the inverter:
    'Declarations
    Private NumberOfAsToSendForAutoBauding As Integer

    'Set this value to be higher than the inverters buffer as this then ensures that it always has to receive the equivawlent of at least 1 x Request
    '-------------------------------------------
    ' RxBufferSize
    '-------------------------------------------
    'As documented 16/08/2013 the maximum rx buffer size in the SP PRO is 80.
    '   (4) x 16 byte long requests can be stored there.Since revision 22, Max Buffer Size has been extended to 206, (12) 16 byte requests.
    '   To store longer requests then up that number.
    '   The earlier 4 request rx buffer size caused the SP LINK Transmit buffer to overload if we sent (5) x 16 request read or write commands.
    '   This was causing the SP LINK Tx buffer problems and a bug where buffer size can become GIGO (geek in, geek out)
    ' Constants
    ' Note that this must always be set to a maximum of 200 bytes, even if the SP Pro buffer size is increased, otherwise it may overload the transmission buffer.
    Friend Const SizeOfInvertersRXBuffer As Integer = 5 'Code in SP LINK 1.5.0. Appears to work well
    Friend RxBufferSize As Integer = SizeOfInvertersRXBuffer
    Friend Const MaxLengthOfRequestsAllowedInSystem As Integer = 1024        '(i.e. I want to be able to deal w/ reads of length up to this size)
    Friend LengthOfRequestsInSystem As Integer  '(updated regularly in prog, dependent on program location)
    Friend MaxNumberOfMessagesAllowedInSystem As Integer
    Friend CurrentNumberOfMessagesAllowsInSystem As Integer
    Friend TimeOfLastReceivedDataMisAlignment As DateTime
    Friend LastDisplayedDataMisAllignmentMessageNow As DateTime
    Friend TimeSpanOfZero As TimeSpan
    Friend TimeSpanToBreakCommsForCrappyUSBSerial As TimeSpan

    Friend TimeSpanToBreakCommsForWireless As TimeSpan
    Friend TimeSpanToBreakCommsForNativeUSB As TimeSpan

    Friend WhenBreakInCommsStarted As DateTime
    Friend TimespanToBreakComms As TimeSpan
    Friend DataMisAlignmentBreakTimeInmS As Integer

    Friend TimeSpanL1KeepAlive As TimeSpan = TimeSpan.FromSeconds(5)
    Friend TimeSpanForNewKeepALive As TimeSpan
    Friend TimeSpanL1KeepAliveSelectLive As TimeSpan = TimeSpan.FromSeconds(10)
    Friend TimeOfLastL1KeepAlive As DateTime
    Friend AllreadyAutoDisconected As Boolean

    'Connection Variables 
    Friend SocketReadData() As Byte
    Friend UseSerial As Boolean '' I think this is just something that was added in 2013_08_23 when it was realised that the native SP PRO USB drivers did not work on 32 bit Windows.
    'Added Driveres for SP_PRO USB 2018_02_09
    Friend UseFTDI_USB As Boolean
    Friend Const FTDI_USB_Suffix As String = " FTDI"
    Friend Const ACC_USB_Suffix As String = " CC2017"
    Friend StopReadingNetwork As Boolean
    Friend SuppressConfigConflictWarningMessages As Boolean
    Friend HaveReadTheSoftwareVersion As Boolean
    Friend HaveReadTheHardwareVersion As Boolean


    Friend RXBuffer() As Byte
    Friend Enum enCommsRxState As Byte
        LookingForStart
        GetHeader
        GetBody
    End Enum
    '...The following records what state we are in when receiving comms.
    Friend CurrentCommsRxState As enCommsRxState  ' Cannot have each node store its own state otherwise the interrupts spanning across nodes won't be picked up
    Friend MessageLength As Integer
    'Quality Monitoring Variables
    Friend HeaderCRCFailures As Integer
    Friend HeaderCRCSuccesses As Integer
    Friend BodyCRCFailures As Integer
    Friend BodyCRCSuccesses As Integer
    Friend HeaderTimeouts As Integer
    Friend BodyTimeouts As Integer
    Friend SendRequestNow As DateTime
    Friend InverterBecomesAvailableNow As DateTime
    Friend MaxCommAttempts As Byte
    Friend Const MaxCommAttemptsOnDisconnect As Byte = 4
    Friend Const MisalignmentRepeatMilliseconds As Integer = 500

#Region "Comm Connection Status/ Tx Rx Comms"

    Friend TotalNumberOfRequestsSent As Integer
    Friend DataReceivedRoutine_IsRunning As Boolean
    Friend BufferFlushingRoutine_IsRunning As Boolean
    Friend subSendRoutineWithOptimisedPacingSystem_IsRunning As Boolean

#End Region

    Friend Enum enFrom As Byte
        cleared = 0
        Read_InverterRxBufferSlotsAndAlarmBeeperStatus = 1
        Read_InverterACSourceAndOutputStatus = 2
        Read_SPLINKWritingToken = 3
        Write_SPLINKWritingToken = 4
        Read_ConfigSentinel = 5
        Write_ConfigSentinel = 6 ' ' this is the config sentinel (sets it to 0xFFFF after READ or WRITE is successful)
        Read_PhaseLabel = 7 ' ' this is the phase that the PC is connected to
        Read_PhaseButtons = 8
        Read_AllPortsLoggedIn = 9
        Read_Test = 10 'TEST READ1...checks for connection to inverter
        Read_QuantisingEffectsOfLinkDelays = 11
        Read_InverterSerialNoAndModel = 12
        Write_SpLinkDisconecting = 13
        Read_InterfaceVersionNumbers = 14
        Read_InverterEmbededSoftwareVersionInfo = 15
        Read_InverterHardwareVersionInfo = 16
        Read_CommsCardHardwareVersionInfo = 17
        Read_InverterEmbededSoftwareVersionOnlyInfo = 18
        Read_InverterFactorySetExportLimitAndBatteryless = 19
        Read_InverterCommissionedState = 20
        Write_InverterCommissionedState = 21
        Read_InverterSringInverterConfigStatus = 22
        Write_MultPhaseBuildSerialList = 23
        Read_MultPhaseGetSerialList = 24
        Read_InverterMultiPhaseStructure = 25
        Write_InverterMultiPhaseStructureAndPhase = 26
        Write_MultiPhaseSplinkGatewayNumber = 27
        Write_MultiPhaseFlashBattLeds = 28
        Write_MultiPhaseResetInverter = 29
        Read_MultiPhaseVerifySerial = 30
        Read_MultiPhaseOneResult = 31
        PasscodeVerification = 32
        PasswordWriteConfirmation = 33
        PasscodeDeactivation = 34
        Write_ConfigTab_WritePasscode = 35 ' read (part 1 of WRITING)
        Write_ConfigTab_ClearPasscode = 36 ' write (part 1 of WRITING)
        Write_ConfigTab_CommonConfigSettings_PartA = 37
        Write_ConfigTab_CommonConfigSettings_PartB = 38
        Write_ConfigTab_CommonConfigSettings_PartC = 39
        Write_ConfigTab_AppTypeConfigSettings = 40
        Write_ConfigTab_BattTypeConfigSettings = 41
        Write_ConfigTab_SystemSchedulerConfigSettings = 42
        Read_ConfigTab_CommonConfigSettingsPart1 = 43
        Read_ConfigTab_CommonConfigSettingsPart2 = 44
        Read_ConfigTab_AppTypeConfigSettings = 45
        Read_ConfigTab_BattTypeConfigSettings = 46
        Read_ConfigTab_SystemSchedulerConfigSettings = 47
        Write_write_ServiceTab_Write = 48 ' for the time on reset and time on re-enable (part 1 of WRITING)
        Write_ServiceTab_SetLoginPassword = 49
        Read_ServiceTab_DateTime_For_Checking_The_Clock = 50 ' read(part B) tick box
        Read_ServiceTab_DateTime_ForDisplay = 51
        Read_ServiceTab_ValueUsedForZeroingShunt1 = 52
        Read_ServiceTab_ValueUsedForZeroingShunt2 = 53
        Read_ServiceTab_Shunt1And2Current_ForDisplay = 54
        Read_ServiceTab_CurrentFanType_ForDisplay = 55
        Read_ServiceTab_FanLife = 56
        Read_ServiceTab_ACInputSafetyMonitor_ForDisplay = 57
        Read_ServiceTab_ACInputSafetyMonitorSwitch_ForDisplay = 58
        Read_ServiceTab_EqualiseStateForDisplay = 59
        Read_ServiceTab_SynchOverloadShutdownCountTrips = 60
        Read_ServiceTab_CurrentlyUsedPassCode = 61
        Read_DealerTab_RevAndModStatusInfo = 62
        Read_ServiceTab_PresentSoC = 63
        Read_ServiceTab_PresentExpansionCardEnabled = 64
        Read_ServiceTab_KacoErrorCounts = 65
        Read_ServiceTab_EfficiencyIndex = 66
        Read_ServiceTab_ResetSchedule = 67
        Read_ServiceTab_AllSettings = 68
        Read_ServiceTab_Readings1 = 69
        Read_ServiceTab_Readings2 = 70
        Read_ServiceTab_Readings3 = 71
        Read_QuickView_mainData = 72
        Read_QuickView_GeneratorBtnAcknowledgment = 73
        Read_QuickView_OutputModeBtnAcknowledgment = 74
        Read_QuickView_AlarmSilenceBtnAcknowledgment = 75
        Write_QuickView_ClearingButtonPushes = 76 'write acknowledgement bit (go to..)
        Write_QuickView_GeneratorBtnPushed = 77 ' write button pressed (go to..)
        Write_QuickView_OutputModeBtnPushed = 78 ' write button pressed (go to..)
        Write_QuickView_AlarmSilenceBtnPushed = 79 ' write button pressed (go to..)
        Read_QuickView_UserBatterylessMode = 80
        Write_DisplayDataTab_ResetingAQuantity = 81
        Read_DisplayedDataTab_NowTab = 82
        Read_DisplayedDataTab_NowTabNetworkPower = 83
        Read_DisplayedDataTab_Now_Today_Tech_KACOModels = 84
        Read_DisplayedDataTab_NowTab_ServiceRequired = 85
        Read_DisplayedDataTab_TodayTab = 86
        Read_DisplayedDataTab_DCHistoryTab = 87
        Read_DisplayedDataTab_ACHistoryTab = 88
        Read_DisplayedDataTab_YearToDateRollOverDate = 89
        Read_DisplayedDataTab_TechDataTab = 90
        Read_DisplayedDataTab_TechDataTab2_Kaco = 91
        Read_DisplayedDataTab_TechDataTab3_Charger = 92
        Read_DisplayedDataTab_TechDataTab4_DRM = 93
        Read_DisplayedDataTab_Now_Tech_MPPT = 94
        Read_DisplayedDataTab_BMS = 95
        Read_DisplayedDataTab_BMS_Module = 96
        Read_DisplayedDataTab_WiringDiagramTab = 97
        Read_DisplayedDataTab_WiringDiagramTab2 = 98
        Read_DisplayedDataTab_WiringDiagramTab3 = 99

        'Multi Phase Link Screen
        Read_DisplayedDataTab_MultiPhase1 = 100
        Read_DisplayedDataTab_MultiPhase2 = 101
        Read_DisplayedDataTab_MultiPhase3 = 102
        Read_DisplayedDataTab_MultiPhase4 = 103

        Read_ShuntNames = 104
        Read_CommonScaleFactors = 105
        Read_CommonScaleFactorsWithConfigData = 106
        Read_DisplayedDataTab_RAndDOnlyTab = 107
        Read_DisplayedDataTab_GeneratorControl = 108
        Read_DisplayedDataTab_ApplicationType = 109
        Read_OperationalEvents_InfoRegardingLogging = 110 ' Used Boxes. (The read information is analysed before asking for more information)
        Read_OperationalEvents_SectorAddresses = 111      ' Sector addresses (use something like "If (Find(4, 2, 85, 4) > 3)..." to find last values)
        Read_OperationalEvents_MainData = 112 				    ' Event records
        Write_OperationalEvents_RequestedRange = 113
        Read_OperationalEvents_SearchStatusAndFoundAddresses = 114
        'Read_AlertEvents...
        Read_AlertEvents_InfoRegardingLogging = 115        ' (Second available record no.). (The read information is analysed before asking for more information)
        Read_AlertEvents_SectorAddresses = 116              ' Sector addresses (use something like "If (Find(4, 2, 85, 4) > 3)..." to find last values)
        Read_AlertEvents_MainData = 117              		    ' Event records
        Write_AlertEvents_RequestedRange = 118
        Read_AlertEvents_SearchStatusAndFoundAddresses = 119
        Read_DetailedLoggedData_InfoRegardingLogging = 120   ' Last log and oldest log info. (The read information is analysed before asking for more information)
        Read_DetailedLoggedData_SectorAddresses = 121        ' Sector addresses (use something like "If (Find(4, 2, 85, 4) > 3)..." to find last values)
        Read_DetailedLoggedData_MainData = 122
        write_DetailedLoggedData_RequestedRange = 123      ' Logs
        Read_DetailedLoggedData_SearchStatusAndFoundAddresses = 124
        'Read_DailySummaryLoggedData...
        Read_DailySummaryLoggedData_InfoRegardingLogging = 125      ' Last log and oldest log info. (The read information is analysed before asking for more information)
        Read_DailySummaryLoggedData_SectorAddresses = 126           ' Sector addresses (use something like "If (Find(4, 2, 85, 4) > 3)..." to find last values)
        Read_DailySummaryLoggedData_MainData = 127                  ' Logs
        write_DailySummaryLoggedData_RequestedRange = 128
        Read_DailySummaryLoggedData_SearchStatusAndFoundAddresses = 129
        Read_QuickStartConfigSettings_QSSettings = 130
        Read_RandDReadDebug = 131
        Write_EnableRandDReadDebug = 132

        'Firmware Update Requests
        Write_FirmwareUpdate_RequestCrc32Update = 133
        Read_FirmwareUpdate_Crc32UpdateStatus = 134
        Write_FirmwareUpdate_BlankFlash = 135
        Read_FirmwareUpdate_BlankFlashStatus = 136
        Read_FirmwareUpdate_CompareFirmwareDataPacket = 137
        Write_FirmwareUpdate_FirmwareDataPacket1 = 138
        Write_FirmwareUpdate_FirmwareDataPacket2 = 139
        Write_FirmwareUpdate_FirmwareDataPacket3 = 140
        Write_FirmwareUpdate_FirmwareDataPacket4 = 141
        Write_FirmwareUpdate_ResetNow = 142
        Write_FirmwareUpdate_ResetScheduleTime = 143
        Write_FirmwareUpdate_ResetEnableScheduleTime = 144
        Read_FirmwareUpdate_TechDataPage = 145
        Read_FirmwareUpdate_PresentSoC = 146
        Write_FirmwareUpdate_InitialSoc = 147
        Write_FirmwareUpdate_StoredSoftware = 148
        Read_FirmwareUpdate_StoredSoftware = 149
        Read_FirmwareUpdate_StoredAccSoftware = 150

        Write_KACO_Fixes_1 = 151
        Write_KACO_Fixes_2 = 152
        Write_KACO_Fixes_3 = 153
        Write_KACO_Fixes_4 = 154

    End Enum

    'Config & Service Settings Variables
    Friend Enum enServiceSettingTarget As Byte
        L1_Only = 0
        ThisPhase = 1
        AllPhases = 2
        EntireArray = 3
        L2_Onwards = 4
    End Enum

    '-------------------------
    Friend SlowDownPacingWithModemAndFirmwareUpdate As Boolean
    '-------------------------
    Friend FoundUsbConnection As Boolean
    Friend Enum enConnectionType As Byte
        Serial = 0
        Modem
        Network
        Wireless
        USB
        SelectLive
        Arvio
    End Enum

    'MULTI PHASE LINK
    Friend Enum enRequestType As Byte
        Read = &H51S
        Write = &H57S
    End Enum
    Friend Const optSelectLive As String = "Select.live"
    Friend Const optArvio As String = "Arvio E-Maxx"

    'String inverter configuration and support
    Friend Enum enStringInverterConfig As UShort
        Disabled = 0
        RS232Port1 = 1
        RS232Port2 = 2
        RS485Port1 = 3
        Powador = 4
        ExternalComms = 5
        ABBPort1 = 6
        ABB = 7
        Fronius = 8
        SelectSun = 9
        FroniusSymo = 10
    End Enum
    ''' <summary>
    ''' Unlike enStringInverterConfig, these are bit values (1, 2, 4 and 8), so several supported
    ''' types fit in one UShort. Values of the two enums are not interchangeable.
    ''' </summary>
    Friend Enum enStringInverterSupport As UShort
        Unsupported = 0
        Powador = 1
        ABB = 2
        Fronius = 4
        SelectSun = 8
    End Enum

    'Status and message strings
    Friend Const statusConnecting As String = "Connecting"
    Friend Const statusNegotiating As String = "Negotiating"
    Friend Const statusConnected As String = "Connected"
    Friend Const statusConnectedBusy As String = "Busy"
    Friend Const statusDisconnecting As String = "Disconnecting"
    Friend Const statusDisconnected As String = "Disconnected"
    Friend Const statusServiceGeneral As String = "Navigate to the ""Now"" sub tab within the ""Data View"" tab " & vbCrLf & "for information on service required."
    Friend Const statusSeoISActive As String = "Shutdown Emergency Override is in effect." & vbCrLf & "Navigate to the ""Now"" sub tab within the ""Data View"" tab " & vbCrLf & "for information on any further service required."
    Friend Const statusUncommisioned As String = "The SP PRO has no configuration set."
    Friend Const statusSisSicMismatch As String = "The SP PRO has a firmware that does not support the current configuration."
    Friend Const statusSisSicMismatchMulti As String = "One or more SP PROs has a firmware that does not support its current configuration."
    Friend Const FeatureNotInUseMessage_ForDisplay As String = "Disabled"
    Friend Const FeatureNotInUseMessage_ForLog As String = ""
    Friend Const FeatureNotInUseMessage_ForOldFirmware As String = "This feature requires the SP PRO have a later firmware"
    Friend Const FeatureNotInUseMessage_ForOldFirmwareOrNoACC As String = "This feature requires either the SP PRO or Comms Card have a later firmware"
    Friend Const FeatureNotInUseMessage_L1Only As String = "This feature is only available when L1 phase is selected"
    Friend Const ExpCardNotInUseMsg As String = "Expansion Card Disabled"
    Friend Const BatteryCapacityTooltip As String = "The capacity of the battery, based on the average discharge rate of the system." & vbCrLf & "If this is unknown, enter capacity at the C10 rate."
    Friend Const DisconectMsg As String = " "
    Friend Const NotAvailMsg As String = "Not Applicable"
    Friend Const NotPresentMsg As String = "Not Present"
    Friend Const KacoInverterOfflineMsg As String = "Inverter Offline"
    Friend Const KacoUnknownModel As String = "unknown model"
    Friend Const BusyMsg As String = " "
    Friend Const LostCommsLinkMsg As String = "The Connection has been lost"
    Friend Const strA As String = " A"
    Friend Const strKW As String = " kW"
    Friend Const strKVA As String = " kVA"
    Friend Const strkWh As String = " kWh"
    Friend Const strV As String = " V"

    'Constants relating to Inverter Configuration after Auto Scan
    Friend Const appOffGrid As String = "Off Grid"
    Friend Const appMobile As String = "Mobile"
    Friend Const appOnGrid As String = "On Grid"
    Friend Const appSolarHybrid As String = "Solar Hybrid (On Grid)" ' Old name, saved for reference only
    'Battery Constants
    Friend Const BATTERY_TYPE As String = "Battery Type"
    Friend Const batSealed As String = "Lead Acid Sealed"
    Friend Const batFlooded As String = "Lead Acid Flooded"
    Friend Const batBatteryless As String = "Batteryless"
    Friend Const batLiFePO4 As String = "Lithium LiFePO4"
    Friend Const batCustom As String = "Custom"
    Friend Const batLgChem As String = "BMS - LG Chem"
    Friend Const batBYD As String = "BMS - BYD"
    Friend Const batSonnenschein As String = "BMS - Sonnenschein"
    Friend Const batZCell As String = "BMS - RedFlow ZBM2"
    Friend Const batPylontech As String = "BMS - Pylontech"
    Friend Const batGenZ As String = "Lithium genZ"
    Friend DisplayUnreleasedBatteries As Boolean

    Friend Const shunt_NONE As String = "None"
    Friend Const shunt_SOLAR As String = "Solar"
    Friend Const shunt_WIND As String = "Wind"
    Friend Const shunt_HYDRO As String = "Hydro"
    Friend Const shunt_CHARGER As String = "Charger"
    Friend Const shunt_LOAD As String = "Load"
    Friend Const shunt_DUAL As String = "Dual"
    Friend Const shunt_MULTIPLE_SPPROS As String = "Multiple SP PROs"
    Friend Const shunt_LOG_ONLY As String = "Log Only"
    Friend Const shunt_SYSTEM_SOC As String = "System SoC"
    Friend Const shunt_DIRECT_SOC As String = "Direct SoC Input"
    Friend Const AC_LOAD_POWER As String = "AC Load Power"
    Friend Const strACLoadPowerNett As String = "AC Load Power (Nett)"
    Friend Const optChargingOn As String = "Charging On"
    Friend Const optChargingOff As String = "Charging Off"
    Friend Const optChargingRenewable As String = "Renewable Only"
    Friend Const optPfFixedACInverter As String = "Fixed AC Inverter p.f."
    Friend Const optPfFixedACSource As String = "Fixed AC Source p.f."
    Friend Const optGridInputLimit As String = "Grid Input Limit"
    Friend Const optACSourcePower As String = "AC Source Power"
    Friend Const optSoftBattery As String = "Softness 1"
    Friend Const optVerySoftBattery As String = "Softness 2"
    Friend Const optSoftBattery3 As String = "Softness 3"
    Friend Const optSoftBattery4 As String = "Softness 4"
    Friend Const optSoftBattery5 As String = "Softness 5"
    Friend Const optSoftBattery6 As String = "Softness 6"
    Friend Const optNormal As String = "Normal"
    Friend Const optABitCrap As String = "Fair"
    Friend Const optQuiteShitty As String = "Poor"

    Friend Const optQualUnmonitored As String = "Unmonitored"
    Friend Const optDisabled As String = "Disabled"
    Friend Const optEnabled As String = "Enabled"
    Friend Const OptMixed As String = "Mixed"
    Friend Const optNone As String = "None"
    Friend Const optError As String = "Error"

    Friend Const optUnitA As String = "A"
    Friend Const optUnitkW As String = "kW"
    Friend Const optUnitkVA As String = "kVA"

    Friend Const optOutput1 As String = "Digital Control Output 1"
    Friend Const optOutput2 As String = "Digital Control Output 2"
    Friend Const optOutput3 As String = "Digital Control Output 3"
    Friend Const optOutput4 As String = "Relay Output 1"
    Friend Const optOutput5 As String = "Relay Output 2"
    Friend Const optOutput6 As String = "Relay Output 3"
    Friend Const optOutput7 As String = "Relay Output 4"

    Friend Const optInput1 As String = "Digital Control Input 1"
    Friend Const optInput2 As String = "Digital Control Input 2"
    Friend Const optInput3 As String = "Digital Control Input 3"
    Friend Const optInput4 As String = "Digital Control Input 4"
    Friend Const optInput5 As String = "Follow Backup Select"

    Friend Const optExport As String = "Export"
    Friend Const optImport As String = "Import"

    Friend Const optAccExternal As String = "External (DB9)"
    Friend Const optAccInternal As String = "Internal (RJ45)"

    Friend Const optLevelHigh As String = "Active High"
    Friend Const optLevelLow As String = "Active Low"

    Friend Const optGeneric2 As String = "Microgrid"
    Friend Const optBalance10 As String = "Balanced within 10%"
    Friend Const optBalance5 As String = "Balanced within 5%"

    Friend Const optActive As String = "Active"
    Friend Const optInactive As String = "Inactive"

    Friend Const optLinkPort1 As String = "Port 1"
    Friend Const optLinkPort2 As String = "Port 2"
    'note from when optLinkPowador was called optLinkPowadorPort1... Is Powador now on both ports?  This note needs to be explored.
    Friend Const optLinkRS232Port1 As String = "RS232 Port 1 Powador"
    Friend Const optLinkRS232Port2 As String = "RS232 Port 2 Powador"
    Friend Const optLinkRS485Port1 As String = "RS485 Port 1 Powador"
    Friend Const optLinkRS485Port2 As String = "RS485 Port 2 Powador"

    Friend Const optLinkFroniusPt2 As String = "RS485 Port 2 Fronius"
    Friend Const optLinkRS485 As String = "RS485"
    Friend Const optLinkPowador As String = "Powador"
    Friend Const optLinkExtComms As String = "External Comms"
    Friend Const optLinkABBPort1 As String = "ABB Solar on Port 1"
    Friend Const optLinkABB As String = "ABB Solar"
    Friend Const optLinkFronius As String = "Fronius Primo"
    Friend Const optLinkSelectSun As String = "SelectSun"
    Friend Const optLinkFroniusSymo As String = "Fronius Symo"

    Friend Const ADVANCED_COMMS_CARD As String = "Comms Card 2017"

    Friend Const DefaultStringInverterSupport As UInt16 = enStringInverterConfig.Powador
    Friend Const optMpptMorningstar As String = "Morningstar"

    Friend Const optDirectLegacy As String = "Direct"

    Friend Const optSerial As String = "Serial"
    Friend Const optUSB As String = "USB"
    Friend Const optModem As String = "Modem"
    Friend Const optNetwork As String = "Network"
    Friend Const optWireless As String = "Wireless"

    Friend Const ComboSelectText As String = "Select from list..."
    Friend Const NoDevicesText As String = "<No devices detected>"

    Friend Const optPhaseL1 As String = "L1-Primary"
    Friend Const optPhaseL2 As String = "L2-Secondary"
    Friend Const optPhaseL3 As String = "L3-Secondary"
    Friend Const optPhaseSplitSec As String = "Split Phase-Secondary"
    Friend Const optMultiPhaseStructure1 As String = "Multi Single Phase"
    Friend Const optMultiPhaseStructure12 As String = "Two Phase (120°)"
    Friend Const optMultiPhaseStructure123 As String = "Three Phase"
    Friend Const optMultiPhaseStructure1234 As String = "Three Phase + Split"
    Friend Const optMultiPhaseStructure14 As String = "Split Phase (180°)"
    ' Note the first 3 letters of the above lines must be unique otherwise the "Instr(0, "L1-Primary", "L1") > 0" operations will fail.
    '  See this code in the "ConfigDisplayDataGivenModbusValue(ByVal PasStruct As UInt16)" method at the start
    Friend Const strL1 As String = "L1"
    Friend Const strL2 As String = "L2"
    Friend Const strL3 As String = "L3"
    Friend Const strL4 As String = "Split"
    Friend Const strReplica As String = "Replica"
    Friend Const MaximumSlavesPerPhase As Integer = 3

    Friend Const optMultiPhaseMasterL1 As String = "L1"
    Friend Const optMultiPhaseMasterL2 As String = "L2 (120°)"
    Friend Const optMultiPhaseMasterL3 As String = "L3 (240°)"
    Friend Const optMultiPhaseMasterL4 As String = "Split (180°)"
    Friend Const optMultiPhaseSlaveL1 As String = "Replica L1"
    Friend Const optMultiPhaseSlaveL2 As String = "Replica L2"
    Friend Const optMultiPhaseSlaveL3 As String = "Replica L3"
    Friend Const optMultiPhaseSlaveL4 As String = "Replica Split"
    Friend Const optMultiPhaseSlave2L1 As String = "Replica 2 L1"
    Friend Const optMultiPhaseSlave2L2 As String = "Replica 2 L2"
    Friend Const optMultiPhaseSlave2L3 As String = "Replica 2 L3"
    Friend Const optMultiPhaseSlave2L4 As String = "Replica 2 Split"
    Friend Const optMultiPhaseSlave3L1 As String = "Replica 3 L1"
    Friend Const optMultiPhaseSlave3L2 As String = "Replica 3 L2"
    Friend Const optMultiPhaseSlave3L3 As String = "Replica 3 L3"
    Friend Const optMultiPhaseSlave3L4 As String = "Replica 3 Split"

    Friend Const LEADING As String = "Leading"
    Friend Const LAGGING As String = "Lagging"
    Friend Const TOO_LOW As String = "Power level too low"

    Friend Const optDrmHardware As String = "DRM Hardware"
    Friend Const optDrmMemory As String = "DRM Memory"
    Friend Const optPfFixedVars As String = "Fixed Vars"

    'MULTI PHASE LINK
    Friend Const Ethernet_Approx_BaudRate As Integer = 57600

    'Valid Baud Rates including 57600 baud for USB and Modem
    Friend ValidBaudRatesForDirectOrUSB() As Integer = {57600, 9600, 2400, 1200, 4800, 19200, 38400}
    Friend ValidBaudRatesForModem() As Integer = {1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200}
    Friend ValidBaudRatesForModmax3G() As Integer = {1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200}
    'Valid modem baud rates are 1200, 2400, 4800, 9600, 19200, 38400, 57600, 115200

    'SP PROMODEL NUMBERS
    Friend SP_PRO_ModelNumbers() As String = {"SPMC482", "SPMC481", "SPMC241", "SPLC1202", "SPMC1201", "SPMC240", "SPLC1201", "SPLC1200", "SPMC480", ""} 'Note that most of these are now ancient
    Friend SP_PRO_ModelNumbersFacelifted() As String 'Facelifts are now production model numbers
    Friend SP_PRO_Production_Only_ModelNumbers() As String = {"SPMC482", "SPMC481", "SPMC241", "SPLC1202", "SPMC1201", "SPMC240", "SPLC1200", "SPMC480"} 'Facelifts are now production model numbers
    ''' <summary>
    ''' Column 0 is the card name matched by SetPictureFileForExpansionCardType and column 1 the
    ''' resource file name. Row 0 is the default image, and rows 4 and 5 are the model defaults.
    ''' </summary>
    Friend SP_PRO_ExpansionCardTypes(,) As String = {{"Current Sum Card", wiringDiagramFile}, {"SP PRO Current Sum Card", wiringDiagramFile}, {"SP PRO 4 GPRS Modem", wiringDiagramFile}, {"SP PRO 4 Direct & GPRS Modem", wiringDiagramFile}, {"SP PRO Fridge Card", "WiringDiagramFridgeCard.jpg"}, {"SP PRO DigIn Card", "WiringDiagramDigInCard.jpg"}}
    Friend SP_PRO_ModelDescriptionsRev1to10() As String
    Friend SP_PRO_ModelDescriptions_Rev11AndHigher() As String

    Friend RegistryPathUser As String = "Software\" & RegistryTitle.TrimEnd("\"c)
    Friend RegistryPathDalsalio As String = "Software\" & RegistryTitle
    Friend AlwaysAllowSystemScheduler As Boolean

    'VISUAL STUDIO / VB.NET SCREEN SIZE STUFF
    Friend Const MinimumScreenWidth As Integer = 950
    Friend Const MinimumScreenHeight As Integer = 572


    Friend ConnectedInverterPhase As Integer
    Friend ConnectedToIncompatiableConfigVersion As Boolean

    ' At startup, SP Link will delete the temporary files in this array:
    Friend SP_LINK_Previous_Versions() As String = {}



    '==================================================================================

    Friend Enum enConnectionPurpose As UInt16
        Normal = 0
        Testing = 1
        FirmwareUpdateOnly = 2
    End Enum
    '------------------------------------------
    Friend NormalSpLinkStart As Boolean
    Friend LoadLastSiteOnStartup As Boolean
    Friend ShowEasyStartGuideOnStartup As Boolean
    Friend ForceTabSelectionToSiteDetails As Boolean
    '------------------------------------------
    Friend NumberOfKacosConnected As Decimal 'Reduced from Integer for compatibility (class MODBUS)

#Region "Firmware Update Variables"
    ''' <summary>
    ''' Must hold 256 entries before CalculateCRC runs; it is indexed 0 to 255.
    ''' </summary>
    Friend FCSLookUpTable() As Integer = fnCreateFCSLookUpTable()

    ''' <summary>
    ''' The CRC-16 table of the frames (reflected polynomial &amp;H8408, start 0: CRC-16/KERMIT).
    ''' Entry i is the CRC of the single byte i.
    ''' </summary>
    Private Function fnCreateFCSLookUpTable() As Integer()
        Dim Table(255) As Integer
        For i As Integer = 0 To 255
            Dim Value As Integer = i
            For BitCount As Integer = 1 To 8
                Value = If((Value And 1) <> 0, (Value >> 1) Xor &H8408, Value >> 1)
            Next
            Table(i) = Value
        Next
        Return Table
    End Function
#End Region

    Friend ModStatusHighlightColour As Color = SystemColors.Highlight
    Friend Colour_DisplayTextBackHighlight As Color
    Friend Colour_DisplayTextBackWarning As Color = Color.Orange
    Friend Colour_DisplayTextBackNormal As Color = SystemColors.Control
    Friend Colour_DisplayGroupboxBackNormal As Color = Color.Transparent
    Friend Colour_DisplayTextNormal As Color
    Friend Colour_DisplayTextWarning As Color = Color.Red
    Friend Colour_SPPRO_Unassigned As Color = Color.Transparent
    Friend Colour_SPPRO_Assigned As Color = Color.Yellow
    Friend Colour_SPPRO_Commissioned As Color = Color.LightGreen
    Friend Colour_SPPRO_ModelMismatch As Color = Color.LightCoral
    Friend Brush_SPPRO_Unassigned As Brush = New SolidBrush(Colour_SPPRO_Unassigned)
    Friend Brush_SPPRO_Assigned As Brush = New SolidBrush(Colour_SPPRO_Assigned)
    Friend Brush_SPPRO_Commissioned As Brush = New SolidBrush(Colour_SPPRO_Commissioned)
    Friend Brush_SPPRO_ModelMismatch As Brush = New SolidBrush(Colour_SPPRO_ModelMismatch)

    Friend Colour_ConfigHighlight As Color = Color.Yellow
    Friend Colour_ConfigWarning As Color = Color.Red

    Friend Colour_PhaseSelector As Color
    Friend Colour_DarkBlue As Color = Color.DarkBlue
    Friend Colour_LightBlue As Color = Color.LightBlue
    Friend Colour_Orange As Color = Color.Orange
    Friend Colour_SPPROGO_Blue As Color = Color.RoyalBlue
    Friend Colour_KacoLightBlue As Color

    'Embedded image file names
    Friend Const wiringDiagramFile As String = "WiringDiagram.jpg"
    Private Const SplashWavesFile As String = "SplashWaves.png"
    Friend Const FrontPanelFile As String = "FrontPanelFile.png"
    Friend Const FrontPanelFileFaceLifted As String = "FrontPanelFile_Facelifted.png"
    Friend Const FrontPanelLowerFile As String = "DisplayDataInQuickViewTabWhite.png"
    Friend Const FrontPanelLowerFileFaceLifted As String = "DisplayDataInQuickViewTab.png"
    Friend Const LedBlueFile As String = "led_blue.png"
    Friend Const LedgreenFile As String = "led_green.png"
    Friend Const LedYellowFile As String = "led_yellow.png"
    Friend Const LedRedFile As String = "led_red.png"
    Friend Const LedOffFile As String = "led_off.png"
    Friend Const AngleLedGreenFile As String = "led_green_angl.png"
    Friend Const AngleLedRedFile As String = "led_yellow_angl.png"
    Friend Const AngleLedYellowFile As String = "led_red_angl.png"
    Friend Const AngleLedOffFile As String = "led_off_angl.png"
    Friend Const GenUp_BtnFile As String = "gen_up.jpg"
    Friend Const GenDown_BtnFile As String = "gen_down.jpg"
    Friend Const GenGreyedOut_BtnFile As String = "gen_greyed_out.jpg"
    Friend Const OutModeUp_BtnFile As String = "outp_up.jpg"
    Friend Const OutModeDown_BtnFile As String = "outp_down.jpg"
    Friend Const OutModeGreyedOut_BtnFile As String = "outp_greyed_out.jpg"
    Friend Const AlarmUp_BtnFile As String = "alrm_up.jpg"
    Friend Const AlarmDown_BtnFile As String = "alrm_down.jpg"
    Friend Const AlarmGreyedOut_BtnFile As String = "alrm_greyed_out.jpg"
    Friend Const BusyScreenDisableFilterFile As String = "grey_busy_bold.png"
    Friend Const DisconnectedScreenDisableFilterFile As String = "grey_dis_bold.png"
    Friend Const DisabledScreenDisableFilterFile As String = "grey_disab_bold.png"
    Friend Const RevertFile As String = "Edit_UndoHS.png"
    Friend Const Warning16File As String = "Warning16.png"
    Friend Const StatusBlockedFile As String = "StatusBlocked.png"
    Friend Const StatusBlockedGreyFile As String = "StatusBlockedGrey.png"
    Friend Const StatusLightningFile As String = "StatusLightning.png"
    Friend Const StatusLightningGreyFile As String = "StatusLightningGrey.png"
    Friend Const StatusTickFile As String = "StatusTick.png"
    Friend Const StatusTickGreyFile As String = "StatusTickGrey.png"
    Friend Const StatusSyncFile As String = "StatusSync.png"
    Friend Const StatusSyncGreyFile As String = "StatusSyncGrey.png"
    Friend Const StatusAlarmFile As String = "StatusExclamation.png"
    Friend Const StatusAlarmGreyFile As String = "StatusExclamationGrey.png"

    Friend bmpwiringDiagram As Bitmap

    ''' <summary>
    ''' Maps the connection combo text to its enum; the text must equal one of the opt constants
    ''' exactly. With no match the function ends without a Return and yields 0, which is
    ''' enConnectionType.Serial.
    ''' </summary>
    Public Function GetCurrentConnectionType() As enConnectionType
        Select Case fclsMain.cbConnectionType.Text
            Case optSerial : Return enConnectionType.Serial
            Case optWireless : Return enConnectionType.Wireless
            Case optModem : Return enConnectionType.Modem
            Case optNetwork : Return enConnectionType.Network
            Case optUSB : Return enConnectionType.USB
            Case optSelectLive : Return enConnectionType.SelectLive
            Case optArvio : Return enConnectionType.Arvio
        End Select
    End Function

    ''' <summary>
    ''' Looks up a model's value by its position in SP_PRO_ModelNumbers, which must hold at least
    ''' nine entries. Cases are tried in order, so a model string that appears twice takes the first
    ''' index. An unknown model shows a message box, and with no Return after it the function yields
    ''' 0; the other lookups below behave the same way.
    ''' </summary>
    Public Function GetInvertersBatteryCellCount(ByVal SP_PRO_Model As String) As Integer
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 24
            Case SP_PRO_ModelNumbers(1) : Return 24
            Case SP_PRO_ModelNumbers(2) : Return 12
            Case SP_PRO_ModelNumbers(3) : Return 60
            Case SP_PRO_ModelNumbers(4) : Return 60
            Case SP_PRO_ModelNumbers(5) : Return 12
            Case SP_PRO_ModelNumbers(6) : Return 60
            Case SP_PRO_ModelNumbers(7) : Return 60
            Case SP_PRO_ModelNumbers(8) : Return 24
            ' An empty model string gets the same count as index 0.
            Case "" : Return 24
            Case Else
                MsgBox("Error obtaining battery cell count of model. The specified model does not exist")
        End Select
    End Function
    ''' <summary>
    ''' Every model maps to 2 V per cell: 24 cells give 48 V, 12 give 24 V and 60 give 120 V,
    ''' matching GetInvertersBatteryCellCount.
    ''' </summary>
    Public Function GetInvertersNominalBatteryVoltage(ByVal SP_PRO_Model As String) As Integer
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 48
            Case SP_PRO_ModelNumbers(1) : Return 48
            Case SP_PRO_ModelNumbers(2) : Return 24
            Case SP_PRO_ModelNumbers(3) : Return 120
            Case SP_PRO_ModelNumbers(4) : Return 120
            Case SP_PRO_ModelNumbers(5) : Return 24
            Case SP_PRO_ModelNumbers(6) : Return 120
            Case SP_PRO_ModelNumbers(7) : Return 120
            Case SP_PRO_ModelNumbers(8) : Return 48
            Case "" : Return 48
            Case Else
                MsgBox("Error obtaining nominal battery voltage of model. The specified model does not exist")
        End Select
    End Function
    Public Function GetInverters40DegPowerRatingInKW(ByVal SP_PRO_Model As String) As Double
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 6.0
            Case SP_PRO_ModelNumbers(1) : Return 4.0
            Case SP_PRO_ModelNumbers(2) : Return 3.5
            Case SP_PRO_ModelNumbers(3) : Return 20.0
            Case SP_PRO_ModelNumbers(4) : Return 6.0
            Case SP_PRO_ModelNumbers(5) : Return 2.5
            Case SP_PRO_ModelNumbers(6) : Return 15.0
            Case SP_PRO_ModelNumbers(7) : Return 15.0
            Case SP_PRO_ModelNumbers(8) : Return 2.9
            Case "" : Return 6.0
            Case Else
                MsgBox("Error obtaining 40 degree power rating of model. The specified model does not exist")
        End Select
    End Function
    ''' <summary>
    ''' Every 25 degree rating here is at least the matching 40 degree rating; indexes 3 and 7 are
    ''' the same at both temperatures.
    ''' </summary>
    Public Function GetInverters25DegPowerRatingInkW(ByVal SP_PRO_Model As String) As Double
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 7.5
            Case SP_PRO_ModelNumbers(1) : Return 5.0
            Case SP_PRO_ModelNumbers(2) : Return 4.5
            Case SP_PRO_ModelNumbers(3) : Return 20.0
            Case SP_PRO_ModelNumbers(4) : Return 7.5
            Case SP_PRO_ModelNumbers(5) : Return 3.0
            Case SP_PRO_ModelNumbers(6) : Return 18.0
            Case SP_PRO_ModelNumbers(7) : Return 15.0
            Case SP_PRO_ModelNumbers(8) : Return 3.5
            Case "" : Return 7.5
            Case Else
                MsgBox("Error obtaining 25 degree power rating of model. The specified model does not exist")
        End Select
    End Function
    Public Function GetInvertersNominalACVoltageInV(ByVal SP_PRO_Model As String) As Double
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 240.0
            Case SP_PRO_ModelNumbers(1) : Return 240.0
            Case SP_PRO_ModelNumbers(2) : Return 240.0
            Case SP_PRO_ModelNumbers(3) : Return 240.0
            Case SP_PRO_ModelNumbers(4) : Return 240.0
            Case SP_PRO_ModelNumbers(5) : Return 240.0
            Case SP_PRO_ModelNumbers(6) : Return 240.0
            Case SP_PRO_ModelNumbers(7) : Return 240.0
            Case SP_PRO_ModelNumbers(8) : Return 240.0
            Case "" : Return 240.0
            Case Else
                MsgBox("Error obtaining nominal AC voltage of model. the specified model does not exist")
        End Select
    End Function
    Public Function GetInvertersMinimumBatterySizeLeadAcid(ByVal SP_PRO_Model As String) As Double
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 180.0
            Case SP_PRO_ModelNumbers(1) : Return 180.0
            Case SP_PRO_ModelNumbers(2) : Return 180.0
            Case SP_PRO_ModelNumbers(3) : Return 250.0
            Case SP_PRO_ModelNumbers(4) : Return 100.0
            Case SP_PRO_ModelNumbers(5) : Return 180.0
            Case SP_PRO_ModelNumbers(6) : Return 250.0
            Case SP_PRO_ModelNumbers(7) : Return 250.0
            Case SP_PRO_ModelNumbers(8) : Return 180.0
            Case "" : Return 180.0
            Case Else
                MsgBox("Error obtaining minimum Lead Acid battery size of model. The specified model does not exist")
        End Select
    End Function
    Public Function GetInvertersMinimumBatterySizeLithiumCustom(ByVal SP_PRO_Model As String) As Double
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 50.0
            Case SP_PRO_ModelNumbers(1) : Return 50.0
            Case SP_PRO_ModelNumbers(2) : Return 60.0
            Case SP_PRO_ModelNumbers(3) : Return 80.0
            Case SP_PRO_ModelNumbers(4) : Return 30.0
            Case SP_PRO_ModelNumbers(5) : Return 60.0
            Case SP_PRO_ModelNumbers(6) : Return 80.0
            Case SP_PRO_ModelNumbers(7) : Return 80.0
            Case SP_PRO_ModelNumbers(8) : Return 50.0
            Case "" : Return 50.0
            Case Else
                MsgBox("Error obtaining minimum Lithium battery size of model. The specified model does not exist")
        End Select
    End Function
    Public Function GetInvertersMaximumBatterySize(ByVal SP_PRO_Model As String) As Double
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 10000.0
            Case SP_PRO_ModelNumbers(1) : Return 9000.0
            Case SP_PRO_ModelNumbers(2) : Return 10000.0
            Case SP_PRO_ModelNumbers(3) : Return 10000.0
            Case SP_PRO_ModelNumbers(4) : Return 5000.0
            Case SP_PRO_ModelNumbers(5) : Return 10000.0
            Case SP_PRO_ModelNumbers(6) : Return 10000.0
            Case SP_PRO_ModelNumbers(7) : Return 10000.0
            Case SP_PRO_ModelNumbers(8) : Return 7000.0
            Case "" : Return 10000.0
            Case Else
                MsgBox("Error obtaining maximum battery size of model. The specified model does not exist")
        End Select
    End Function

    'Moved from SP LINK constants to SP PRO Constants, 2013.09.03.
    Public Function GetInvertersMaxACSolar(ByVal SP_PRO_Model As String) As Decimal
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 15
            Case SP_PRO_ModelNumbers(1) : Return 15
            Case SP_PRO_ModelNumbers(2) : Return 15
            Case SP_PRO_ModelNumbers(3) : Return 40
            Case SP_PRO_ModelNumbers(4) : Return 15
            Case SP_PRO_ModelNumbers(5) : Return 15
            Case SP_PRO_ModelNumbers(6) : Return 30
            Case SP_PRO_ModelNumbers(7) : Return 30
            Case SP_PRO_ModelNumbers(8) : Return 15
            Case "" : Return 15
            Case Else
                MsgBox("Error obtaining maximum AC Solar of model. The specified model does not exist")
        End Select
    End Function
    Public Function GetInvertersMaxTransfer(ByVal SP_PRO_Model As String) As Decimal
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 15
            Case SP_PRO_ModelNumbers(1) : Return 15
            Case SP_PRO_ModelNumbers(2) : Return 15
            Case SP_PRO_ModelNumbers(3) : Return 30
            Case SP_PRO_ModelNumbers(4) : Return 15
            Case SP_PRO_ModelNumbers(5) : Return 15
            Case SP_PRO_ModelNumbers(6) : Return 30
            Case SP_PRO_ModelNumbers(7) : Return 30
            Case SP_PRO_ModelNumbers(8) : Return 15
            Case "" : Return 15
            Case Else
                MsgBox("Error obtaining maximum transfer power of model. The specified model does not exist")
        End Select
    End Function
    '-----------------------------------------------

    Public Sub SetPictureFileForExpansionCardType(ByVal ExpansionCardType As String)

        'Get access to the DLL containing images that we need to update within the embedded resume file
        Dim a As [Assembly] = [Assembly].GetEntryAssembly() 'Must be the ExecutingAssembly if using this code in a DLL for this subroutine to work
        '** Note: in Visual Studio 2008, exposure to images in the form is also possible using: Me.Icon, Form1.Icon, me.KacoBlackBoxImage.Image, etc

        'Assign where to find the expansion card pictures
        Dim BrandName As String = "SP_LINK"

        'Set default image to be Self Coupling Inverter with ECS. This image currently updates together with code changes
        'This way, when the config file is read for the first time, the default tab will tell them how to hook up the inverter in a generic way
        'The default Image is SELF COUPLING INVERTER
        Dim WiringDiagImagePartThreeOFTheResourceString As String = SP_PRO_ExpansionCardTypes(0, 1)

        'Look for the expansion card image and try and find it
        For i As Integer = 0 To CInt((SP_PRO_ExpansionCardTypes.Length / 2) - 1)
            ' SP_PRO_ExpansionCardTypes has two columns, so Length / 2 is the row count. Every row
            ' is checked and the last match wins; with no match, row 0's image is kept.
            If ExpansionCardType = SP_PRO_ExpansionCardTypes(i, 0) Then
                WiringDiagImagePartThreeOFTheResourceString = SP_PRO_ExpansionCardTypes(i, 1)
            End If
        Next

        'Load the required image from the libraries
        Dim p As System.IO.Stream = a.GetManifestResourceStream(BrandName & "." & WiringDiagImagePartThreeOFTheResourceString)
        ' If the resource is missing, the previous bitmap stays in bmpwiringDiagram and is still
        ' assigned to both panels below.
        If Not p Is Nothing Then
            bmpwiringDiagram = Nothing
            bmpwiringDiagram = New Bitmap(p)
            p.Close()
        End If

        'Update the image
        fclsMain.pnlWiringDiagramPicture.BackgroundImage = bmpwiringDiagram
        fclsMain.pnlWiringDiagramPictureConfig.BackgroundImage = bmpwiringDiagram
    End Sub

    ''' <summary>
    ''' The 60-cell models (indexes 3, 4, 6 and 7) get expansion card row 5. The rest, including an
    ''' empty model, get row 4, so the table needs at least six rows.
    ''' </summary>
    Public Sub subSelectCorrectExpansionCardTypeForModelType(ByVal SP_PRO_Model As String)
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0)
            Case SP_PRO_ModelNumbers(1) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0)
            Case SP_PRO_ModelNumbers(2) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0)
            Case SP_PRO_ModelNumbers(3) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0)
            Case SP_PRO_ModelNumbers(4) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0)
            Case SP_PRO_ModelNumbers(5) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0)
            Case SP_PRO_ModelNumbers(6) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0)
            Case SP_PRO_ModelNumbers(7) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0)
            Case SP_PRO_ModelNumbers(8) : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0)
            Case "" : fclsMain.cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0)
            Case Else
                MsgBox("Error obtaining Expansion Card type for the model. The specified model does not exist")
        End Select
    End Sub

    Public Function GetInvertersMinimumFirmwareVersion(ByVal SP_PRO_Model As String) As UInt16
        Select Case SP_PRO_Model
            Case SP_PRO_ModelNumbers(0) : Return 100
            Case SP_PRO_ModelNumbers(1) : Return 100
            Case SP_PRO_ModelNumbers(2) : Return 100
            Case SP_PRO_ModelNumbers(3) : Return 100
            Case SP_PRO_ModelNumbers(4) : Return 100
            Case SP_PRO_ModelNumbers(5) : Return 100
            Case SP_PRO_ModelNumbers(6) : Return 100
            ' 707 here and 902 below equal
            ' SPPROFirmwareVersionNumberThatAllowsFactoryExportLimitOrBatteryless and
            ' SPPROFirmwareVersionNumberThatAllowsSPMC480. They are literals, so changing those
            ' constants does not change this table.
            Case SP_PRO_ModelNumbers(7) : Return 707 ' first available firmware which can work with this type
            Case SP_PRO_ModelNumbers(8) : Return 902
            Case "" : Return 100
            Case Else
                MsgBox("Error obtaining Minimum Firmware Version of model. The specified model does not exist")
        End Select
    End Function
    '=========================================================================================================================================
    '      InverterModbus Receipt Message Arrival
    '=========================================================================================================================================
    Public Function CalculateCRC(ByVal MessageArray As Byte()) As Byte()
        ' Two-byte table checksum over the whole message. It starts from 0 and shifts right, so
        ' FCSLookUpTable must hold 256 entries before the first call. The result is low byte
        ' first. An empty array returns {0, 0}.
        Dim CheckSumValue As Integer
        Dim NewMessageChecksumArray(1) As Byte
        CheckSumValue = 0   'PreLoading FCS to zero
        For MessageElementLoop = 0 To (MessageArray.Length - 1)
            ' Masking with 255 keeps the table index within 0 to 255 whatever the higher bits of
            ' the running value are.
            CheckSumValue = (CheckSumValue >> 8) Xor FCSLookUpTable((CheckSumValue Xor MessageArray(MessageElementLoop)) And 255)
        Next
        NewMessageChecksumArray(0) = CByte((CheckSumValue And 255))
        ' Only bits 8 to 15 are kept, so any bits above 16 in the running value are dropped from
        ' the result.
        NewMessageChecksumArray(1) = CByte((CheckSumValue And 65280) >> 8)
        Return (NewMessageChecksumArray)
    End Function
    '=========================================================================================================================================
    Public Function GetCRC32(ByVal bFileArray() As Byte) As Int32
        ' Standard reflected CRC-32 (polynomial &HEDB88320, all-ones start, final inversion), done
        ' in signed Int32 arithmetic. &HFFFFFFFF is -1 here, which is the all-ones start value.
        ' Bytes 0 to 3 are skipped, so an empty array or one of 4 bytes or fewer returns Not -1,
        ' which is 0.
        Dim Crc32Result As Int32 = &HFFFFFFFF
        ' Bounds 0 to 256 give 257 slots; only 0 to 255 are filled and read.
        Dim crc32Table(256) As Int32
        Dim ulPolynomial As Int32 = &HEDB88320
        Dim ulValue As Int32
        Dim ulDataSize As Int32
        Dim ulCrc As Int32

        'Start by first getting the size of the file
        ulDataSize = bFileArray.Length

        ' Get checksum value
        For byPosition = &H0 To &HFF
            ulValue = byPosition
            For byBit = 8 To 1 Step -1
                If (ulValue And 1) <> 0 Then
                    ' Int32 has no unsigned shift, so the shift right by one is done on a Long:
                    ' clear bit 0, divide by 2, keep 31 bits. This stops the sign bit of a
                    ' negative value being copied into bit 31, and it keeps CInt from overflowing.
                    ulValue = CInt(((ulValue And &HFFFFFFFEL) \ 2) And &H7FFFFFFFL)
                    ulValue = ulValue Xor ulPolynomial
                Else
                    ulValue = CInt(((ulValue And &HFFFFFFFEL) \ 2) And &H7FFFFFFFL)
                End If
            Next byBit
            crc32Table(byPosition) = ulValue
        Next byPosition

        'The first 4 Bytes are not used
        For byPosition = 4 To UBound(bFileArray)
            ulCrc = (Crc32Result And &HFF) Xor bFileArray(byPosition)
            ' Clearing the low byte first makes the division by 256 exact even for negative
            ' values. The &HFFFFFF mask then removes the sign extension, giving an unsigned shift
            ' right by 8.
            Crc32Result = (((Crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF)
            Crc32Result = Crc32Result Xor crc32Table(ulCrc)
        Next
        ' This is the final inversion. The result comes back as a signed Int32, so checksums with
        ' the top bit set are negative.
        Return Not (Crc32Result)
    End Function

    '=========================================================================================================================================
    '      Take the Token Function
    '=========================================================================================================================================
    Public Function fnTakeToken(ByVal FirstLineOfCancelledMessage As String) As Boolean
        'Added this to make the watch SPLINKWritingTokenValue work.
        Dim SPLINKWritingTokenRequest As New clsMessage
        ' Takes the inverter's single write token for this port. It reads the token, and if the
        ' token is free or already ours, writes our port number into it and reads it back. Returns
        ' True only when the read-back equals our port exactly. Returns False with no message if
        ' the link leaves the Connected and Connected_BusyDownloading states. Returns False with a
        ' message box if another port holds the token.
        Dim SPLINKWritingTokenWrite As New clsMessage
        ' Register &HA251 holds the token. Only the reply to a Read_SPLINKWritingToken request
        ' changes SPLINKWritingTokenValue, and the wait loop below depends on that.
        SPLINKWritingTokenRequest.SetWithCreatedReadRequest(&HA251, 0, enFrom.Read_SPLINKWritingToken)
        TXBuffer.AddRequestToEnd(SPLINKWritingTokenRequest)
        ' The loop below takes any value other than UnknownUShort as the reply, so the sentinel
        ' must be in place before waiting.
        SPLINKWritingTokenValue = UnknownUShort
        'Wait till we have the last answer returned
        Do
            ' These waits have no timeout. They end only when a reply arrives or the link leaves
            ' both live states. DoEvents keeps the form responsive meanwhile, so other UI handlers
            ' can run during the wait.
            If (Not ConnectionStatus = enConnectionStatus.Connected) And (Not ConnectionStatus = enConnectionStatus.Connected_BusyDownloading) Then Return False
            If SPLINKWritingTokenValue <> UnknownUShort Then Exit Do
            Application.DoEvents()
            Threading.Thread.Sleep(70)
            Application.DoEvents()
        Loop
        ' The token is free when it reads 0. It is already ours when its low 9 bits match the low
        ' 9 bits of our port number. Example: port 3 matches a token of &H0203, since &H0203 And
        ' &H1FF is 3. Any other value means the other port holds it.
        If SPLINKWritingTokenValue = 0 Or (SPLINKWritingTokenValue And &H1FF) = (SP_PROComportWeAreTalkingTo And &H1FF) Then
            'We obtained the token
        Else
            'Failed to obtain the token
            MessageBox.Show(FirstLineOfCancelledMessage & vbNewLine & "SP PRO is busy processing communications requests on the other port." & vbNewLine & "Please try again.", SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        'Write the token
        SPLINKWritingTokenWrite.SetWithCreatedWriteRequest(&HA251, {SP_PROComportWeAreTalkingTo}, enFrom.Write_SPLINKWritingToken)      'SP_PROComportForSlaves = 0x03, 0x02, 0x01 
        TXBuffer.AddRequestToEnd(SPLINKWritingTokenWrite)
        'Read it back
        Do
            If (Not ConnectionStatus = enConnectionStatus.Connected) And (Not ConnectionStatus = enConnectionStatus.Connected_BusyDownloading) Then Return False
            ' The read-back is queued only once the write is no longer in the transmit buffer, so
            ' it cannot go out ahead of the write.
            If Not TXBuffer.IsInBuffer(SPLINKWritingTokenWrite.GetRequest) Then Exit Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        TXBuffer.AddReadRequestToEnd(&HA251, 0, enFrom.Read_SPLINKWritingToken)         'SP_PROComportForSlaves = 0x03, 0x02, 0x01 
        ' Reset after queuing the read-back so the loop waits for its reply instead of reusing the
        ' value read before the write.
        SPLINKWritingTokenValue = UnknownUShort
        Do
            If (Not ConnectionStatus = enConnectionStatus.Connected) And (Not ConnectionStatus = enConnectionStatus.Connected_BusyDownloading) Then Return False
            If SPLINKWritingTokenValue <> UnknownUShort Then Exit Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        ' This check is exact and stricter than the masked one above. A different value here means
        ' the write did not take, or another port took the token in between.
        If SPLINKWritingTokenValue = SP_PROComportWeAreTalkingTo Then
            Return True
        Else
            'Failed to obtain the token
            MessageBox.Show(FirstLineOfCancelledMessage & vbNewLine & "SP PRO is busy processing communications requests on the other port" & vbNewLine & "Please try again.", SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
    End Function

    '=========================================================================================================================================
    'Public Function to return a Token write
    '=========================================================================================================================================
    Public Function fnReturnToken() As Boolean
        'Added this to make the watch SPLINKWritingTokenValue work.
        Dim SPLINKWritingTokenRequest As New clsMessage

        ' Gives the token back by writing 0, but only if it is free or ours under the same low 9
        ' bit rule as fnTakeToken. Returns True as soon as the release write is queued; it does
        ' not wait for the write to be sent or read back. Returns False if the link drops while
        ' waiting or another port holds the token. The message box shows only in R&D mode.
        SPLINKWritingTokenRequest.SetWithCreatedReadRequest(&HA251, 0, enFrom.Read_SPLINKWritingToken)
        TXBuffer.AddRequestToEnd(SPLINKWritingTokenRequest)

        ' As in fnTakeToken, any value other than this sentinel is treated as the reply.
        SPLINKWritingTokenValue = UnknownUShort             'Set Token Equal to 0xFFFE
        'Wait till we have the last answer returned()
        Do
            If (Not ConnectionStatus = enConnectionStatus.Connected) And (Not ConnectionStatus = enConnectionStatus.Connected_BusyDownloading) Then Return False
            If SPLINKWritingTokenValue <> UnknownUShort Then Exit Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        If SPLINKWritingTokenValue = 0 Or (SPLINKWritingTokenValue And &H1FF) = (SP_PROComportWeAreTalkingTo And &H1FF) Then
            ' 0 is the value fnTakeToken accepts as free from any port.
            TXBuffer.AddWriteRequestToEnd(&HA251, New UInt16() {0}, enFrom.Write_SPLINKWritingToken)
            Return True
        Else
            'Else we lost the token and we couldn't re write it
            If RAndDModeEnabled Then
                MessageBox.Show("Error: SP LINK did not have the token.", SoftwareName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Return False
        End If

    End Function

    '=========================================================================================================================================
    '     Extracts All embedded images from resources file
    '=========================================================================================================================================
    Friend bmpSplashWaves As Bitmap
    Friend bmpFrontPanel As Bitmap
    Friend bmpFrontPanelFacelifted As Bitmap
    Friend bmpFrontPanelLower As Bitmap
    Friend bmpFrontPanelLowerFaceLifted As Bitmap
    Friend bmpLedBlue As Bitmap
    Friend bmpLedgreen As Bitmap
    Friend bmpLedYellow As Bitmap
    Friend bmpLedRed As Bitmap
    Friend bmpLedOff As Bitmap
    Friend bmpAngleLedGreen As Bitmap
    Friend bmpAngleLedRed As Bitmap
    Friend bmpAngleLedYellow As Bitmap
    Friend bmpAngleLedOff As Bitmap
    Friend bmpGenUp_Btn As Bitmap
    Friend bmpGenDown_Btn As Bitmap
    Friend bmpGenGreyedOut_Btn As Bitmap
    Friend bmpOutModeUp_Btn As Bitmap
    Friend bmpOutModeDown_Btn As Bitmap
    Friend bmpOutModeGreyedOut_Btn As Bitmap
    Friend bmpAlarmUp_Btn As Bitmap
    Friend bmpAlarmDown_Btn As Bitmap
    Friend bmpAlarmGreyedOut_Btn As Bitmap
    Friend bmpBusyScreenDisableFilter As Bitmap
    Friend bmpDisconnectedScreenDisableFilter As Bitmap
    Friend bmpDisabledScreenDisableFilter As Bitmap
    Friend bmpRevert As Bitmap
    Friend bmpWarning16 As Bitmap
    Friend bmpStatusIdle As Bitmap
    Friend bmpStatusIdleGrey As Bitmap
    Friend bmpStatusEcono As Bitmap
    Friend bmpStatusEconoGrey As Bitmap
    Friend bmpStatusOn As Bitmap
    Friend bmpStatusOnGrey As Bitmap
    Friend bmpStatusSync As Bitmap
    Friend bmpStatusSyncGrey As Bitmap
    Friend bmpStatusAlarm As Bitmap
    Friend bmpStatusAlarmGrey As Bitmap
    ''' <summary>
    ''' Private and never reset, so the images are extracted at most once per run.
    ''' </summary>
    Private HaveAlreadyExtractedImages As Boolean
    ''' <summary>
    ''' Loads every embedded image once per run. The flag is set before loading, so later calls
    ''' never retry even if an earlier one stopped part way. A missing resource leaves its bitmap
    ''' field Nothing without any error.
    ''' </summary>
    Public Sub subExtractEmbeddedImagesFromResources()
        If HaveAlreadyExtractedImages Then
            Exit Sub
        Else
            HaveAlreadyExtractedImages = True
        End If
        'Get access to the DLL containing images that we need to update within the embedded resume file
        Dim a As [Assembly] = [Assembly].GetEntryAssembly() 'Must be the ExecutingAssembly if using this code in a DLL for this subroutine to work
        '** Note: in Visual Studio 2008, exposure to images in the form is also possible using: Me.Icon, Form1.Icon, me.KacoBlackBoxImage.Image, etc

        Dim BrandName As String = "SP_LINK"

        ' Resource names are "SP_LINK." plus the file name, written out here instead of taken from
        ' the *File constants. A renamed resource must therefore be changed in both places.
        Dim p As System.IO.Stream = a.GetManifestResourceStream(BrandName & ".WiringDiagram.jpg")
        If Not p Is Nothing Then
            bmpwiringDiagram = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".SplashWaves.png")
        If Not p Is Nothing Then
            bmpSplashWaves = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".FrontPanelFile.png")
        If Not p Is Nothing Then
            bmpFrontPanel = New Bitmap(p)
            p.Close()
        End If
        p = a.GetManifestResourceStream(BrandName & ".DisplayDataInQuickViewTabWhite.png")
        If Not p Is Nothing Then
            bmpFrontPanelLower = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".FrontPanelFile_Facelifted.png")
        If Not p Is Nothing Then
            bmpFrontPanelFacelifted = New Bitmap(p)
            p.Close()
        End If
        p = a.GetManifestResourceStream(BrandName & ".DisplayDataInQuickViewTab.png")
        If Not p Is Nothing Then
            bmpFrontPanelLowerFaceLifted = New Bitmap(p)
            p.Close()
        End If

        'call subroutine to select the correct front panel image
        SelectFrontPanelType(InverterHardwareRevision)
        ' The front panel call just above uses the four front-panel bitmaps, so it must stay after
        ' they are loaded. The LED and button images below are not loaded yet at that point.
        subAdjustKacoModeComboBox()

        p = a.GetManifestResourceStream(BrandName & ".led_blue.png")
        If Not p Is Nothing Then
            bmpLedBlue = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_green.png")
        If Not p Is Nothing Then
            bmpLedgreen = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_yellow.png")
        If Not p Is Nothing Then
            bmpLedYellow = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_red.png")
        If Not p Is Nothing Then
            bmpLedRed = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_off.png")
        If Not p Is Nothing Then
            bmpLedOff = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_green_angl.png")
        If Not p Is Nothing Then
            bmpAngleLedGreen = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_yellow_angl.png")
        If Not p Is Nothing Then
            bmpAngleLedRed = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_red_angl.png")
        If Not p Is Nothing Then
            bmpAngleLedYellow = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".led_off_angl.png")
        If Not p Is Nothing Then
            bmpAngleLedOff = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".gen_up.jpg")
        If Not p Is Nothing Then
            bmpGenUp_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".gen_down.jpg")
        If Not p Is Nothing Then
            bmpGenDown_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".gen_greyed_out.jpg")
        If Not p Is Nothing Then
            bmpGenGreyedOut_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".outp_up.jpg")
        If Not p Is Nothing Then
            bmpOutModeUp_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".outp_down.jpg")
        If Not p Is Nothing Then
            bmpOutModeDown_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".outp_greyed_out.jpg")
        If Not p Is Nothing Then
            bmpOutModeGreyedOut_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".alrm_up.jpg")
        If Not p Is Nothing Then
            bmpAlarmUp_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".alrm_down.jpg")
        If Not p Is Nothing Then
            bmpAlarmDown_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".alrm_greyed_out.jpg")
        If Not p Is Nothing Then
            bmpAlarmGreyedOut_Btn = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".grey_busy_bold.png")
        If Not p Is Nothing Then
            bmpBusyScreenDisableFilter = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".grey_dis_bold.png")
        If Not p Is Nothing Then
            bmpDisconnectedScreenDisableFilter = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".grey_disab_bold.png")
        If Not p Is Nothing Then
            bmpDisabledScreenDisableFilter = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".Edit_UndoHS.png")
        If Not p Is Nothing Then
            bmpRevert = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".Warning16.png")
        If Not p Is Nothing Then
            bmpWarning16 = New Bitmap(p)
            p.Close()
        End If


        ' The status fields are named by state while the resources are named by icon:
        ' StatusBlocked fills bmpStatusIdle, StatusLightning fills bmpStatusEcono and StatusTick
        ' fills bmpStatusOn.
        p = a.GetManifestResourceStream(BrandName & ".StatusBlocked.png")
        If Not p Is Nothing Then
            bmpStatusIdle = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusBlockedGrey.png")
        If Not p Is Nothing Then
            bmpStatusIdleGrey = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusLightning.png")
        If Not p Is Nothing Then
            bmpStatusEcono = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusLightningGrey.png")
        If Not p Is Nothing Then
            bmpStatusEconoGrey = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusTick.png")
        If Not p Is Nothing Then
            bmpStatusOn = New Bitmap(p)
            p.Close()
        End If
        p = a.GetManifestResourceStream(BrandName & ".StatusTickGrey.png")
        If Not p Is Nothing Then
            bmpStatusOnGrey = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusSync.png")
        If Not p Is Nothing Then
            bmpStatusSync = New Bitmap(p)
            p.Close()
        End If
        p = a.GetManifestResourceStream(BrandName & ".StatusSyncGrey.png")
        If Not p Is Nothing Then
            bmpStatusSyncGrey = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusExclamation.png")
        If Not p Is Nothing Then
            bmpStatusAlarm = New Bitmap(p)
            p.Close()
        End If

        p = a.GetManifestResourceStream(BrandName & ".StatusExclamationGrey.png")
        If Not p Is Nothing Then
            bmpStatusAlarmGrey = New Bitmap(p)
            p.Close()
        End If

    End Sub

    ''' <summary>
    ''' The last revision and export limit drawn while connected, used by SelectFrontPanelType to
    ''' skip repeat redraws.
    ''' </summary>
    Friend OldModelRevision As Integer
    Friend OldFactoryExportLimit As String
    ''' <summary>
    ''' Redraws the Quick View front panel for a hardware revision. From
    ''' SPPROHardwareRevisionForFacelift (20) up it uses the facelifted images and light blue
    ''' labels; below it, the older images with white labels. The text boxes and label backs are
    ''' styled the same either way.
    ''' </summary>
    Public Sub SelectFrontPanelType(ByVal ModelRevision As Integer)
        'Selects the correct front panel diagram on the empty, Quick view screen.

        'If the old and new model revision variables don't match then 
        If ConnectionStatus = mGLOBALS.enConnectionStatus.Connected Then
            ' While connected, the redraw is skipped if neither the revision nor the factory
            ' export limit has changed since the last connected call. When not connected it always
            ' redraws and leaves the cache alone. The cache starts at 0 and Nothing, and the =
            ' operator treats Nothing as equal to "". So a first connected call with revision 0
            ' and an empty export limit also returns here.
            If OldModelRevision = ModelRevision And OldFactoryExportLimit = ActualSP_PROFactoryExportLimitValue Then
                Exit Sub
            Else
                OldModelRevision = ModelRevision
                OldFactoryExportLimit = mGLOBALS.ActualSP_PROFactoryExportLimitValue
            End If
        End If

        '#2. IF the inverter is and SP PRO rev 20 
        If InverterHardwareRevision < SPPROHardwareRevisionForFacelift Then
            ' This uses the global InverterHardwareRevision, not the ModelRevision argument.
            fclsMain.btnConvertSiteToOldSpPro.Enabled = False
        Else
            fclsMain.btnConvertSiteToOldSpPro.Enabled = True
        End If


        '#1. Set if older or newer style SP PRO
        'decide if the old version is to be used for this SP PRO unit or not.
        If ModelRevision >= SPPROHardwareRevisionForFacelift Then

            'If there is a Factory export limit, go to blue (The coding reading this needs to be more robust)
            If ConnectionStatus = mGLOBALS.enConnectionStatus.Connected Then
                ' Blue needs both a configuration version of at least ConfigurationRelease25 and a
                ' non-empty export limit; an empty string gives orange. Colours are set here only
                ' while connected. Disconnected states are forced to white below, and the
                ' connecting states keep whatever colour the panels already had.
                If InverterConfigurationSettingsVersionNumber >= ConfigurationRelease25 And ActualSP_PROFactoryExportLimitValue <> "" Then
                    fclsMain.pnlDisplayDataInQuickViewTab.BackColor = Colour_SPPROGO_Blue
                    fclsMain.pnlFrontPanelEmulator.BackColor = Colour_SPPROGO_Blue
                    fclsMain.tabQuickView.BackColor = Colour_SPPROGO_Blue
                Else
                    fclsMain.pnlDisplayDataInQuickViewTab.BackColor = Colour_Orange
                    fclsMain.pnlFrontPanelEmulator.BackColor = Colour_Orange
                    fclsMain.tabQuickView.BackColor = Colour_Orange
                End If
            End If

            fclsMain.pnlFrontPanelEmulator.BackgroundImage = bmpFrontPanelFacelifted
            fclsMain.pnlDisplayDataInQuickViewTab.BackgroundImage = bmpFrontPanelLowerFaceLifted

            ' White is applied after the colour above so that the disconnected look overrides it.
            If ConnectionStatus = enConnectionStatus.Disconnected Or ConnectionStatus = enConnectionStatus.Disconnecting Then
                fclsMain.pnlDisplayDataInQuickViewTab.BackColor = Color.White
                fclsMain.pnlFrontPanelEmulator.BackColor = Color.White
                fclsMain.tabQuickView.BackColor = Color.White
            End If

            fclsMain.lbl1_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl2_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl3_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl4_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl5_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl6_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl7_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl8_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl9_inQuickView.ForeColor = Colour_LightBlue
            fclsMain.lbl10_inQuickView.ForeColor = Colour_LightBlue

        Else

            'make sure to set the background colour in this way, otherwise setting the background to white won't work.
            fclsMain.pnlDisplayDataInQuickViewTab.BackColor = Color.White
            fclsMain.pnlFrontPanelEmulator.BackColor = Color.White
            fclsMain.tabQuickView.BackColor = Color.White
            fclsMain.pnlFrontPanelEmulator.BackgroundImage = bmpFrontPanel
            fclsMain.pnlDisplayDataInQuickViewTab.BackgroundImage = bmpFrontPanelLower
            fclsMain.lbl1_inQuickView.ForeColor = Color.White
            fclsMain.lbl2_inQuickView.ForeColor = Color.White
            fclsMain.lbl3_inQuickView.ForeColor = Color.White
            fclsMain.lbl4_inQuickView.ForeColor = Color.White
            fclsMain.lbl5_inQuickView.ForeColor = Color.White
            fclsMain.lbl6_inQuickView.ForeColor = Color.White
            fclsMain.lbl7_inQuickView.ForeColor = Color.White
            fclsMain.lbl8_inQuickView.ForeColor = Color.White
            fclsMain.lbl9_inQuickView.ForeColor = Color.White
            fclsMain.lbl10_inQuickView.ForeColor = Color.White

        End If

        'Update background text boars
        fclsMain.tb1_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb2_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb3_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb4_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb5_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb6_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb7_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb8_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb9_inQuickView.BorderStyle = BorderStyle.FixedSingle
        fclsMain.tb10_inQuickView.BorderStyle = BorderStyle.FixedSingle


        fclsMain.tb1_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb2_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb3_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb4_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb5_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb6_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb7_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb8_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb9_inQuickView.ForeColor = Colour_DarkBlue
        fclsMain.tb10_inQuickView.ForeColor = Colour_DarkBlue

        fclsMain.tb1_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb2_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb3_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb4_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb5_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb6_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb7_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb8_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb9_inQuickView.BackColor = Colour_LightBlue
        fclsMain.tb10_inQuickView.BackColor = Colour_LightBlue


        ' MOVE THE SELECT LED labels to DARK BLUE
        fclsMain.lbl1_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl2_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl3_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl4_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl5_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl6_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl7_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl8_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl9_inQuickView.BackColor = Colour_DarkBlue
        fclsMain.lbl10_inQuickView.BackColor = Colour_DarkBlue
    End Sub

    Friend PasswordFailedOnLogin As Boolean
    Friend tbCurrentValPrimaryMaxPower_MAXVAL As Decimal
    Friend tbCurrentValPrimaryMaxPower_MINVAL As Decimal

    'Command line options
    Friend FoundCLI_QuickView As Boolean
    Friend FoundCLI_Maximise As Boolean
    Friend FoundCLI_Minimise As Boolean
    Friend FoundCLI_SiteFile As Boolean
    Friend FoundCLI_Download As Boolean
    Friend FoundCLI_TimeSync As Boolean
    Friend FoundCLI_Connect As Boolean
    Friend FoundCLI_ConfigFile As Boolean
    Friend FoundCLI_Download_SiteFile As Boolean
    Friend FoundCLI_Download_Data As Boolean
    Friend FoundCLI_Download_Data_Events As Boolean
    Friend FoundCLI_Download_Data_Detail As Boolean
    Friend FoundCLI_Download_Data_Daily As Boolean
    Friend FoundCLI_Download_Dates As Boolean
    Friend FoundCLI_Download_Dates_All As Boolean
    Friend FoundCLI_Download_Dates_Today As Boolean
    Friend FoundCLI_Download_Dates_StartAndEnd As Boolean
    Friend FoundCLI_Download_Phase As Boolean
    Friend FoundCLI_Download_Slaves As Boolean
    Friend FoundCLI_Download_Dates_StartDate As DateTime
    Friend FoundCLI_Download_Dates_EndDate As DateTime

#Region "Performance Monitor Variables"

    Friend PerformancePhases As mRawDataDownload.enDownloadPhase
    Friend GotTimeAndDateForPerformanceData As Boolean

#End Region

#Region "Boolean for Server Side Control"
    Friend DoNotUpdateComHighlighting As Boolean
#End Region

    '=========================================================================================================================================
    '      Checks if screen is in range of monitors
    '=========================================================================================================================================
    Public Function IsVisibleOnAnyScreen(ByVal rect As Rectangle) As Boolean
        ' Any overlap with a monitor's working area counts, so a window only partly on screen
        ' still returns True. The working area leaves out the taskbar.
        For Each ThisScreen As Screen In Screen.AllScreens
            If ThisScreen.WorkingArea.IntersectsWith(rect) Then Return True
        Next
        Return False
    End Function

    '==================================================================================
    '       Used to place a delay on a function that allow events to be handled
    '==================================================================================
    'Wait a while function
    'If breaking now would affect some code, then use QuitOnDisconnect = True
    Friend Function WaitAWhile(ByVal TimeInMS As Integer, Optional ByVal QuitOnDisconnect As Boolean = False) As Boolean
        ' Sleeps in 50 ms steps and pumps events after each one; a remainder under 50 ms is slept
        ' in one go. Example: 120 ms runs as 50, 50 and 20. Zero or a negative time returns True
        ' at once without pumping events. Returns False only when QuitOnDisconnect is set and the
        ' link is disconnecting or disconnected at the start of a step.
        While TimeInMS > 0
            If QuitOnDisconnect And (ConnectionStatus = enConnectionStatus.Disconnecting Or _
                ConnectionStatus = enConnectionStatus.Disconnected) Then
                Return False
            Else
                If TimeInMS < 50 Then
                    Threading.Thread.Sleep(TimeInMS)
                    Application.DoEvents()
                    Return True
                Else
                    Threading.Thread.Sleep(50)
                    Application.DoEvents()
                    TimeInMS -= 50
                End If
            End If
        End While
        Return True
    End Function

    '==================================================================================
    Friend Sub FitNumericUpDown(ByRef Nud As NumericUpDown, NewValue As Decimal)
        ' Clamps to the existing limits instead of changing them, unlike the SafelySetNud
        ' routines, and does not round to DecimalPlaces.
        If NewValue > Nud.Maximum Then
            Nud.Value = Nud.Maximum
        ElseIf NewValue < Nud.Minimum Then
            Nud.Value = Nud.Minimum
        Else
            Nud.Value = NewValue
        End If
    End Sub
    ''' <summary>
    ''' Sets a value the control would otherwise reject. It first rounds the value to the control's
    ''' DecimalPlaces, then widens Minimum or Maximum to include it; limits are only widened here,
    ''' never narrowed. CInt rounds half to even: with DecimalPlaces 1, 12.36 becomes 12.4 but 12.25
    ''' becomes 12.2. CInt throws OverflowException once the scaled value leaves Int32 range, e.g.
    ''' above 21,474,836.47 at 2 decimal places.
    ''' </summary>
    Friend Sub SafelySetNudValue(ByRef Nud As NumericUpDown, NewValue As Decimal)
        'THIS ROUNDING IS A NASTY HACK TO COVER FOR THE FACT THAT THE FRONT END DECIMAL PLACES CAN BE LARGER THAT THE FIRMWARE DECIMAL PLACES
        NewValue = CInt(NewValue * (10 ^ Nud.DecimalPlaces)) / (10 ^ Nud.DecimalPlaces)

        ' Limits are widened before Value is set, because NumericUpDown throws
        ' ArgumentOutOfRangeException for a Value outside Minimum to Maximum.
        If Nud.Minimum > NewValue Then Nud.Minimum = NewValue                    'If the new value is less than the current minimum, reduce the minimum
        If Nud.Maximum < NewValue Then Nud.Maximum = NewValue                    'If the new value is more than the current maximum, raise the maximum
        Nud.Value = NewValue                                                     'Then assign the new value to the value box. 
    End Sub
    ''' <summary>
    ''' Sets a new Minimum with the same rounding as SafelySetNudValue. Maximum is raised first if
    ''' needed, then Value is pulled up, then Minimum is set.
    ''' </summary>
    Friend Sub SafelySetNudMinimum(ByRef Nud As NumericUpDown, NewMinimum As Decimal)
        'THIS ROUNDING IS A NASTY HACK TO COVER FOR THE FACT THAT THE FRONT END DECIMAL PLACES CAN BE LARGER THAT THE FIRMWARE DECIMAL PLACES
        NewMinimum = CInt(NewMinimum * (10 ^ Nud.DecimalPlaces)) / (10 ^ Nud.DecimalPlaces)

        ' SafelySetNudMaximum does not call back here. The current Minimum is at most the old
        ' Maximum, which is below the new value, so the mutual call stops after one step.
        If Nud.Maximum < NewMinimum Then SafelySetNudMaximum(Nud, NewMinimum)   ' Safety check to ensure that both the minimum and maximum are the same
        If Nud.Value < NewMinimum Then Nud.Value = NewMinimum                ' Safety check to ensure that the value can be set
        Nud.Minimum = NewMinimum
    End Sub
    ''' <summary>
    ''' Mirror of SafelySetNudMinimum: it lowers Minimum if needed, pulls Value down, then sets
    ''' Maximum. The mutual call ends after one step for the same reason.
    ''' </summary>
    Friend Sub SafelySetNudMaximum(ByRef Nud As NumericUpDown, NewMaximum As Decimal)
        NewMaximum = CInt(NewMaximum * (10 ^ Nud.DecimalPlaces)) / (10 ^ Nud.DecimalPlaces)


        If Nud.Minimum > NewMaximum Then SafelySetNudMinimum(Nud, NewMaximum)  ' Safety check to ensure that both the minimum and maximum are the same
        If Nud.Value > NewMaximum Then Nud.Value = NewMaximum                ' Safety check to ensure that the value can be set
        Nud.Maximum = NewMaximum
    End Sub

End Module
