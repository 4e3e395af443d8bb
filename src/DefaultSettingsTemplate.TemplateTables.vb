Option Strict On
Option Explicit On

Partial Module DefaultSettingsTemplate

    ''' <summary>
    ''' The four value sets of a configuration array, one per phase (L1 to L4). LoadDefaultConfigSettings
    ''' fills all four with the template's defaults, so every phase starts from them.
    ''' </summary>
    Friend Const Config_Default As Integer = 0
    Friend Const Config_View As Integer = 1
    Friend Const Config_SPLCFile As Integer = 2
    Friend Const Config_Inverter As Integer = 3

    ''' <summary>
    ''' The file's common and application sections are wider than the register blocks: the readers
    ''' place the application defaults at row 4 + 224 + 1 = 229 and the battery defaults at
    ''' 229 + 128 + 1 = 358 (LoadConfigSettingsFromFile), and fnLoadSettingsToArray_Common and
    ''' fnLoadSettingsToArray_AppType return 224 and 128 values.
    ''' </summary>
    Private Const NumberOfCommonConfigFileRows As Integer = 224
    Private Const NumberOfApplicationConfigFileRows As Integer = 128
    Private Const NumberOfSystemSchedules As Integer = 8

    ''' <summary>
    ''' Fills the tables the first time the module is used. Column 0 of each settings table holds the
    ''' setting's name (its register constant without "Add"; "" where the register has none), the
    ''' columns after it hold values as the configuration file stores them (raw register words).
    ''' </summary>
    Sub New()

        ' One row per site file row, read and written by index in mSite (LoadSiteFromFileOrArray,
        ' SaveSiteToFile). Row 1 is the site file version the loader takes as current, row 33 the
        ' front panel revision (a current, facelifted SP PRO).
        DefaultSiteFileTemplate = New String(,) { _
            {"File Created By:", "SP LINK Ver."}, _
            {"Site File Version:", "8"}, _
            {"Site Name:", ""}, _
            {"Site Contact:", ""}, _
            {"Site Phone:", ""}, _
            {"Site Address:", ""}, _
            {"System Integrator:", ""}, _
            {"Accreditation Number:", ""}, _
            {"Site Image:", ""}, _
            {"Inverter Model:", ""}, _
            {"Serial Number:", ""}, _
            {"Installation Date:", ""}, _
            {"Configuration File:", ""}, _
            {"Shunt Information Stored With Site:", "Yes"}, _
            {"Connection Type:", "Serial"}, _
            {"Direct Comm Port:", ""}, _
            {"Direct Comm Rate:", "57600"}, _
            {"Modem Number:", ""}, _
            {"Modem Init String:", ""}, _
            {"Modem Comm Port:", ""}, _
            {"Modem Comm Rate:", "9600"}, _
            {"IP Address:", ""}, _
            {"IP Port:", ""}, _
            {"Battery Information:", ""}, _
            {"Battery Image:", ""}, _
            {"Shunt 1 Information:", ""}, _
            {"Shunt 1 Image:", ""}, _
            {"Shunt 2 Information:", ""}, _
            {"Shunt 2 Image:", ""}, _
            {"AC Input Information:", ""}, _
            {"AC Input Image:", ""}, _
            {"User Access Password:", ""}, _
            {"Expansion Card Type:", ""}, _
            {"Hardware Revision:", "20"}, _
            {"Auto Connect:", "No"}, _
            {"Select.live Username:", ""}, _
            {"Select.live Password:", ""} _
        }

        ' One header row each; the record classes give one value per column.
        EventDataTemplate = New String(,) { _
            {"Date/Time", "Event Type", "Event Code", "Event Description"} _
        }
        DetailedDataTemplate = New String(,) { _
            {"Date/Time", "Battery Voltage (V)", "Battery Current (A)", "Battery SoC (%)", "Battery Power (kW)", "AC Load Power (kW)", "AC Load Voltage (V)", "AC Source Power (kW)", "AC Source Voltage (V)", "Shunt 1 Power (kW)", "Shunt 2 Power (kW)", "Battery Temperature (C)"} _
        }
        DailySummaryDataTemplate = New String(,) { _
            {"Date/Time", "DC kWh In", "DC kWh Out", "Battery kWh In", "Battery kWh Out", "Shunt 1 kWh", "Shunt 2 kWh", "Float Time (h)", "AC Load kWh", "AC Input kWh", "AC Input Time (h)", "Inverter Run Time (h)", "AC Export kWh"} _
        }

        ' The application block (&HC100 on), one row per register. Columns 1 to 3 are the
        ' application types Off Grid (0), Mobile (1) and Solar Hybrid (On Grid) (2): column 1 +
        ' the application type, as subLoadUnitAppDefaultsFromFile and LoadConfigSettingsFromFile
        ' pick them.
        ApplicationSettingDefaults = New String(,) { _
            {"PeriodicEqualise", "0", "0", "0"}, _
            {"GeneratorControl", "1", "0", "0"}, _
            {"BattMidPointStartGenerator", "0", "0", "0"}, _
            {"GeneratorExercise", "1", "0", "0"}, _
            {"ExternalRegulatorBypass", "0", "0", "0"}, _
            {"ExternalRegulatorControl", "0", "0", "0"}, _
            {"ExternalMaximumPowerPoint", "0", "0", "0"}, _
            {"MidpointMonitoringEnable", "0", "0", "0"}, _
            {"MidpointEqualiseRequest", "0", "0", "0"}, _
            {"Shunt1Name", "0", "0", "0"}, _
            {"Shunt2Name", "0", "0", "0"}, _
            {"", "0", "0", "0"}, _
            {"ACVMin", "10", "10", "10"}, _
            {"ACVMax", "10", "10", "10"}, _
            {"ACFreqMin", "5", "5", "5"}, _
            {"ACfreqMax", "5", "5", "5"}, _
            {"UnitFaultRecovery", "1", "1", "1"}, _
            {"Econo", "1", "0", "0"}, _
            {"ExportModeControlInput", "0", "0", "0"}, _
            {"ExportModeControlInputEdge", "0", "0", "0"}, _
            {"GridAvailableInput", "0", "0", "0"}, _
            {"GridAvailableInputEdge", "0", "0", "0"}, _
            {"BackupSelectedOutput", "0", "0", "0"}, _
            {"GridFailBackupEnable", "0", "0", "1"}, _
            {"AcInputChargerLockout1", "0", "0", "0"}, _
            {"AcInputChargerLockout1Day", "0", "0", "0"}, _
            {"AcInputChargerLockout1StartTime", "0", "0", "0"}, _
            {"AcInputChargerLockout1StopTime", "0", "0", "0"}, _
            {"AcInputChargerLockout2", "0", "0", "0"}, _
            {"AcInputChargerLockout2Day", "0", "0", "0"}, _
            {"AcInputChargerLockout2StartTime", "0", "0", "0"}, _
            {"AcInputChargerLockout2StopTime", "0", "0", "0"}, _
            {"AcInputChargerLockout3", "0", "0", "0"}, _
            {"AcInputChargerLockout3Day", "0", "0", "0"}, _
            {"AcInputChargerLockout3StartTime", "0", "0", "0"}, _
            {"AcInputChargerLockout3StopTime", "0", "0", "0"}, _
            {"AcInputChargerLockout4", "0", "0", "0"}, _
            {"AcInputChargerLockout4Day", "0", "0", "0"}, _
            {"AcInputChargerLockout4StartTime", "0", "0", "0"}, _
            {"AcInputChargerLockout4StopTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout1", "0", "0", "0"}, _
            {"AcInputCapacityLevel1", "5", "5", "5"}, _
            {"AcInputCapacityLockout1Day", "0", "0", "0"}, _
            {"AcInputCapacityLockout1StartTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout1StopTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout2", "0", "0", "0"}, _
            {"AcInputCapacityLevel2", "5", "5", "5"}, _
            {"AcInputCapacityLockout2Day", "0", "0", "0"}, _
            {"AcInputCapacityLockout2StartTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout2StopTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout3", "0", "0", "0"}, _
            {"AcInputCapacityLevel3", "5", "5", "5"}, _
            {"AcInputCapacityLockout3Day", "0", "0", "0"}, _
            {"AcInputCapacityLockout3StartTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout3StopTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout4", "0", "0", "0"}, _
            {"AcInputCapacityLevel4", "5", "5", "5"}, _
            {"AcInputCapacityLockout4Day", "0", "0", "0"}, _
            {"AcInputCapacityLockout4StartTime", "0", "0", "0"}, _
            {"AcInputCapacityLockout4StopTime", "0", "0", "0"}, _
            {"AlternateACVMin", "10", "10", "10"}, _
            {"AlternateACVMax", "10", "10", "10"}, _
            {"AlternateACFreqMin", "5", "5", "5"}, _
            {"AlternateACfreqMax", "5", "5", "5"}, _
            {"PeriodicRecharge", "1", "0", "0"}, _
            {"GridFailBeeper", "0", "0", "1"}, _
            {"KacoModeCommPort", "0", "0", "0"}, _
            {"PowerUpMode", "0", "0", "0"}, _
            {"MultipleChargers", "0", "0", "0"}, _
            {"MultiplePhase", "0", "0", "0"}, _
            {"ExportPowerLimitUserSetting", "500", "500", "500"}, _
            {"AcCoupledInverterControl", "0", "0", "0"}, _
            {"NumberOfKacosConnected", "0", "0", "0"}, _
            {"ExportCapacityLimitEnable", "0", "0", "0"}, _
            {"PowerControlOverrideMode", "0", "0", "0"}, _
            {"PowerControlOverrideInput", "0", "0", "0"}, _
            {"PowerControlOverrideInputEdge", "0", "0", "0"}, _
            {"AcInputChargerLockoutMode", "0", "0", "0"}, _
            {"MarginForBackfeedProtection", "0", "0", "0"}, _
            {"AcCoupledInverterFrequencyControl", "0", "0", "0"}, _
            {"ParallelConnectMode", "0", "0", "0"}, _
            {"SynchOverloadShutdownCountTrip", "0", "0", "0"}, _
            {"DisableSourcePreTrip", "0", "0", "0"}, _
            {"SupportPowerFactor", "0", "0", "0"}, _
            {"ChargePowerFactor", "0", "0", "0"}, _
            {"SourceRmsVoltage10MinDisconnectTrip", "2550", "2550", "2550"}, _
            {"PowerFactorCorrectionMode", "0", "0", "0"}, _
            {"KacoExportPreTripPowerLimit", "500", "500", "500"}, _
            {"KacoExportPreTripTime", "5", "5", "5"}, _
            {"AcCoupledFrequencyRampLimit", "510", "510", "510"}, _
            {"AcCoupledFrequencyRampRate", "10", "10", "10"}, _
            {"AcCoupledAlarmOutput", "0", "0", "0"}, _
            {"InverterLockoutInput", "0", "0", "0"}, _
            {"InverterLockoutInputEdge", "0", "0", "0"}, _
            {"ResyncDelay", "60", "60", "60"}, _
            {"VacBatteryCharging0Percent", "2070", "2070", "2070"}, _
            {"VacBatteryCharging100Percent", "2200", "2200", "2200"}, _
            {"ExportRampTime", "90", "90", "90"}, _
            {"ExportHighFrequencyRampEnd", "520", "520", "520"}, _
            {"KacoExportPreTripDirection", "0", "0", "0"}, _
            {"MpptModel", "0", "0", "0"}, _
            {"MpptNumber", "0", "0", "0"}, _
            {"VoltWattVoltageStart", "2500", "2500", "2500"}, _
            {"VoltWattVoltageStop", "2600", "2600", "2600"}, _
            {"VoltVarLowVoltageStop", "2070", "2070", "2070"}, _
            {"VoltVarLowVoltageStart", "2200", "2200", "2200"}, _
            {"VoltVarHighVoltageStart", "2400", "2400", "2400"}, _
            {"VoltVarHighVoltageStop", "2580", "2580", "2580"}, _
            {"LeadingVarMax", "300", "300", "300"}, _
            {"LaggingVarMax", "300", "300", "300"}, _
            {"CosPowerFactorEnd", "410", "410", "410"}, _
            {"EnablePowerQualityModes", "0", "0", "0"}, _
            {"GenerationManagementRampUp", "10", "10", "10"}, _
            {"GenerationManagementRampDown", "10", "10", "10"}, _
            {"GenerationManagementMinimumSoc", "50", "50", "50"}, _
            {"GenerationManagementMaximumExportPower", "500", "500", "500"}, _
            {"Drm3ReactivePower", "0", "0", "0"}, _
            {"Drm7ReactivePower", "0", "0", "0"}, _
            {"ConstantVarPercent", "0", "0", "0"}, _
            {"ChargeLowFrequencyRampEnd", "490", "490", "490"} _
        }

        ' The battery block (&HC180 on), one row per register; voltages are millivolts per 2 V
        ' cell, within the checks made before a configuration is saved (the absolute voltage limit
        ' at most the high DC alert clear, the initial return voltage under 95 % of the float
        ' return). Columns 1 to 10 are the battery types as subLoadBatteryTypeDefaultsFromFile picks
        ' them: Lead Acid Flooded, Lead Acid Sealed, Lithium LiFePO4, Custom, BMS - LG Chem,
        ' BMS - BYD, BMS - Sonnenschein, BMS - RedFlow ZBM2, BMS - Pylontech, Lithium genZ.
        BatterySettingDefaults = New String(,) { _
            {"LowDcShutDown0PercentLoad", "1917", "1917", "1958", "1917", "1958", "1958", "1917", "1958", "1958", "1958"}, _
            {"LowDcShutDown100PercentLoad", "1833", "1833", "1917", "1833", "1917", "1917", "1833", "1917", "1917", "1917"}, _
            {"LowDcShutDownRecovery", "2042", "2042", "2083", "2042", "2083", "2083", "2042", "2083", "2083", "2083"}, _
            {"HighDcAlert", "2500", "2458", "2333", "2458", "2333", "2333", "2458", "2333", "2333", "2333"}, _
            {"HighDcAlertClear", "2458", "2417", "2292", "2417", "2292", "2292", "2417", "2292", "2292", "2292"}, _
            {"InitialReturnVoltage", "2042", "2042", "2042", "2042", "2042", "2042", "2042", "2042", "2042", "2042"}, _
            {"MaximumChargeCapability", "200", "200", "500", "200", "500", "500", "200", "500", "500", "500"}, _
            {"InitialChargeV", "2450", "2400", "2300", "2400", "2300", "2300", "2400", "2300", "2300", "2300"}, _
            {"InitialChargeI", "20", "20", "50", "20", "50", "50", "20", "50", "50", "50"}, _
            {"InitialChargeTime", "30", "30", "30", "30", "30", "30", "30", "30", "30", "30"}, _
            {"BulkChargeV", "2450", "2400", "2300", "2400", "2300", "2300", "2400", "2300", "2300", "2300"}, _
            {"BulkChargeI", "20", "20", "50", "20", "50", "50", "20", "50", "50", "50"}, _
            {"BulkChargeTime", "240", "240", "240", "240", "240", "240", "240", "240", "240", "240"}, _
            {"AbsorbChargeV", "2450", "2400", "2300", "2400", "2300", "2300", "2400", "2300", "2300", "2300"}, _
            {"AbsorbChargeI", "20", "20", "50", "20", "50", "50", "20", "50", "50", "50"}, _
            {"AbsorbIChange", "20", "20", "20", "20", "20", "20", "20", "20", "20", "20"}, _
            {"AbsorbChangeTime", "15", "15", "15", "15", "15", "15", "15", "15", "15", "15"}, _
            {"AbsorbMaxTime", "240", "240", "240", "240", "240", "240", "240", "240", "240", "240"}, _
            {"FloatV", "2250", "2250", "2230", "2250", "2230", "2230", "2250", "2230", "2230", "2230"}, _
            {"FloatI", "5", "5", "5", "5", "5", "5", "5", "5", "5", "5"}, _
            {"FloatReturn", "2167", "2167", "2167", "2167", "2167", "2167", "2167", "2167", "2167", "2167"}, _
            {"EqualiseV", "2550", "2450", "2300", "2450", "2300", "2300", "2450", "2300", "2300", "2300"}, _
            {"EqualiseI", "8", "8", "8", "8", "8", "8", "8", "8", "8", "8"}, _
            {"EqualiseTime", "180", "180", "180", "180", "180", "180", "180", "180", "180", "180"}, _
            {"MinimumCompensationTemperature", "10000", "10000", "10000", "10000", "10000", "10000", "10000", "10000", "10000", "10000"}, _
            {"ReferenceTemperatureA", "10020", "10020", "10020", "10020", "10020", "10020", "10020", "10020", "10020", "10020"}, _
            {"ReferenceTemperatureB", "10030", "10030", "10030", "10030", "10030", "10030", "10030", "10030", "10030", "10030"}, _
            {"MaximumCompensationTemperature", "10050", "10050", "10050", "10050", "10050", "10050", "10050", "10050", "10050", "10050"}, _
            {"ReferenceATemperatureCoefficent", "5000", "5000", "10000", "5000", "10000", "10000", "5000", "10000", "10000", "10000"}, _
            {"ReferenceBTemperatureCoefficent", "5000", "5000", "10000", "5000", "10000", "10000", "5000", "10000", "10000", "10000"}, _
            {"InitialBatteryChargeEfficiency", "90", "90", "98", "90", "98", "98", "90", "98", "98", "98"}, _
            {"BulkBatteryChargeEfficiency", "90", "90", "98", "90", "98", "98", "90", "98", "98", "98"}, _
            {"AbsorbBatteryChargeEfficiency", "85", "85", "98", "85", "98", "98", "85", "98", "98", "98"}, _
            {"MaxDaysBetweenPeriodicEqualise", "30", "30", "30", "30", "30", "30", "30", "30", "30", "30"}, _
            {"AbsoluteVoltageLimit", "2458", "2417", "2292", "2417", "2292", "2292", "2417", "2292", "2292", "2292"}, _
            {"BackOffTemperature", "45", "45", "45", "45", "45", "45", "45", "45", "45", "45"}, _
            {"BackOffRate", "10", "10", "10", "10", "10", "10", "10", "10", "10", "10"}, _
            {"StopSoCOverridePeriodicFloat", "100", "100", "100", "100", "100", "100", "100", "100", "100", "100"}, _
            {"LowBatteryToStartGenNoLoad", "1958", "1958", "2000", "1958", "2000", "2000", "1958", "2000", "2000", "2000"}, _
            {"LowBatteryToStartGenFullLoad", "1875", "1875", "1917", "1875", "1917", "1917", "1875", "1917", "1917", "1917"}, _
            {"PeukertsExponent", "1200", "1200", "1050", "1200", "1050", "1050", "1200", "1050", "1050", "1050"}, _
            {"SocKOne", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000"}, _
            {"SocKTwo", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000"}, _
            {"SocKThree", "100", "100", "100", "100", "100", "100", "100", "100", "100", "100"}, _
            {"MaxDaysBetweenPeriodicRecharge", "30", "30", "30", "30", "30", "30", "30", "30", "30", "30"}, _
            {"UseZenBms", "0", "0", "0", "0", "0", "0", "0", "0", "0", "1"}, _
            {"HighBatteryTempProtectionLimit", "50", "50", "50", "50", "50", "50", "50", "50", "50", "50"}, _
            {"AcCoupledHiBatteryInstantTripV", "2583", "2542", "2375", "2542", "2375", "2375", "2542", "2375", "2375", "2375"}, _
            {"SoftBattery", "0", "0", "0", "0", "0", "0", "0", "0", "0", "0"}, _
            {"AcCoupledHighBatteryTripDelay", "50", "50", "50", "50", "50", "50", "50", "50", "50", "50"}, _
            {"AcCoupledHighBatteryTripScaleVolt", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000"}, _
            {"AcCoupledHighBatteryTripScaleCurrent", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000"}, _
            {"BMSBatteryFloatVoltageScale", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000"}, _
            {"BMSBatteryCurrentTargetScale", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000", "1000"}, _
            {"InitialReturnSoC", "70", "70", "50", "70", "50", "50", "70", "50", "50", "50"}, _
            {"MaximumBatteryDischargeCurrent", "0", "0", "0", "0", "0", "0", "0", "0", "0", "0"}, _
            {"MaximumBatteryDischargeCurrentEnable", "0", "0", "0", "0", "0", "0", "0", "0", "0", "0"} _
        }

        ' The common block: &HC000 to &HC0C4, then &HC0E5 to &HC0EF (the user access codes
        ' between are not part of the configuration), then spare rows up to 224.
        Dim CommonSettings(,) As String = New String(,) { _
            {"ApplicationType", "0"}, _
            {"BatteryType", "0"}, _
            {"BeeperControl", "1"}, _
            {"BeeperLockoutStartTime", "1320"}, _
            {"BeeperLockoutStopTime", "420"}, _
            {"ACInputChargeAlert", "0"}, _
            {"SoCMonitor", "0"}, _
            {"", "0"}, _
            {"GeneratorAvailable", "0"}, _
            {"GeneratorSchedule1", "0"}, _
            {"GeneratorSchedule1Day", "0"}, _
            {"GeneratorSchedule1StartTime", "0"}, _
            {"GeneratorSchedule1StopTime", "1440"}, _
            {"GeneratorSchedule2", "0"}, _
            {"GeneratorSchedule2Day", "0"}, _
            {"GeneratorSchedule2StartTime", "0"}, _
            {"GeneratorSchedule2StopTime", "1440"}, _
            {"GeneratorSchedule3", "0"}, _
            {"GeneratorSchedule3Day", "0"}, _
            {"GeneratorSchedule3StartTime", "0"}, _
            {"GeneratorSchedule3StopTime", "1440"}, _
            {"GeneratorSchedule4", "0"}, _
            {"GeneratorSchedule4Day", "0"}, _
            {"GeneratorSchedule4StartTime", "0"}, _
            {"GeneratorSchedule4StopTime", "1440"}, _
            {"ShutdownTimeSchedule1", "0"}, _
            {"ShutdownTimeSchedule1Day", "0"}, _
            {"ShutdownTimeSchedule1StartTime", "0"}, _
            {"ShutdownTimeSchedule1StopTime", "0"}, _
            {"ShutdownTimeSchedule2", "0"}, _
            {"ShutdownTimeSchedule2Day", "0"}, _
            {"ShutdownTimeSchedule2StartTime", "0"}, _
            {"ShutdownTimeSchedule2StopTime", "0"}, _
            {"ShutdownTimeSchedule3", "0"}, _
            {"ShutdownTimeSchedule3Day", "0"}, _
            {"ShutdownTimeSchedule3StartTime", "0"}, _
            {"ShutdownTimeSchedule3StopTime", "0"}, _
            {"ShutdownTimeSchedule4", "0"}, _
            {"ShutdownTimeSchedule4Day", "0"}, _
            {"ShutdownTimeSchedule4StartTime", "0"}, _
            {"ShutdownTimeSchedule4StopTime", "0"}, _
            {"GeneratorMinimumRunTime", "30"}, _
            {"SoCNightAssistPeriod", "0"}, _
            {"SoCNightAssistPeriodStartTime", "0"}, _
            {"SoCNightAssistPeriodStopTime", "0"}, _
            {"SoCNightAssistPeriodStartSoC", "60"}, _
            {"SoCNightAssistPeriodStopSoC", "80"}, _
            {"NormalPeriodStartSoC", "30"}, _
            {"NormalPeriodStopSoC", "60"}, _
            {"SoCRenewAssistPeriod", "0"}, _
            {"SoCRenewAssistPeriodStartTime", "0"}, _
            {"SoCRenewAssistPeriodStopTime", "0"}, _
            {"SoCRenewAssistPeriodStartSoC", "30"}, _
            {"SoCRenewAssistPeriodStopSoC", "50"}, _
            {"DetailedDataLogInterval", "15"}, _
            {"5MinuteAverageBatteryToStartGenerator", "5000"}, _
            {"Port2DTRDCD", "0"}, _
            {"15MinuteAverageBatteryToStartGenerator", "4000"}, _
            {"GeneratorMaxDaysExercise", "14"}, _
            {"GeneratorStartTimeExercise", "600"}, _
            {"GeneratorStartDelay", "5000"}, _
            {"GeneratorStartTime", "5000"}, _
            {"", "0"}, _
            {"BatterySize", "520"}, _
            {"PrimaryMaxPower", "500"}, _
            {"AlternateMaxPower", "500"}, _
            {"InverterAcVolts", "230"}, _
            {"EconoPulseRate", "1000"}, _
            {"EconoThreshold", "50"}, _
            {"Port1DTRDCD", "0"}, _
            {"GeneratorRunOutput", "0"}, _
            {"GeneratorStartOutput", "0"}, _
            {"AbsorbOutput", "0"}, _
            {"FloatOutput", "0"}, _
            {"TimedAssertOutput", "0"}, _
            {"TimeSchedule1", "0"}, _
            {"TimeSchedule1Day", "0"}, _
            {"TimeSchedule1AssertTime", "0"}, _
            {"TimeSchedule1DeassertTime", "0"}, _
            {"TimeSchedule2", "0"}, _
            {"TimeSchedule2Day", "0"}, _
            {"TimeSchedule2AssertTime", "0"}, _
            {"TimeSchedule2DeassertTime", "0"}, _
            {"TimeSchedule3", "0"}, _
            {"TimeSchedule3Day", "0"}, _
            {"TimeSchedule3AssertTime", "0"}, _
            {"TimeSchedule3DeassertTime", "0"}, _
            {"TimeSchedule4", "0"}, _
            {"TimeSchedule4Day", "0"}, _
            {"TimeSchedule4AssertTime", "0"}, _
            {"TimeSchedule4DeassertTime", "0"}, _
            {"BatteryVoltageOutput", "0"}, _
            {"BatteryVoltageAssertLevel", "2167"}, _
            {"BatteryVoltageDeassertLevel", "2083"}, _
            {"SoCOutput", "0"}, _
            {"SocAssertLevel", "80"}, _
            {"SocDeassertLevel", "60"}, _
            {"DigitalControlOutput", "0"}, _
            {"AnalogControlOutput", "0"}, _
            {"AlarmType", "0"}, _
            {"AlarmOutput", "0"}, _
            {"AcLoadKwhCtrlAssertThreshold", "10"}, _
            {"AcLoadKwhCtrlOutput", "0"}, _
            {"AcLoadKwCtrlAssertThreshold", "20"}, _
            {"AcLoadKwCtrlOutput", "0"}, _
            {"FloatReturnInput", "0"}, _
            {"GeneratorFaultInput", "0"}, _
            {"GeneratorLowFuelInput", "0"}, _
            {"GeneratorNoFuelInput", "0"}, _
            {"GeneratorAvailableInput", "0"}, _
            {"DigitalControlState", "0"}, _
            {"DigitalControlInput", "0"}, _
            {"AcInputPowerLevelInput", "0"}, _
            {"StatOfChargeShutdownSoC", "30"}, _
            {"AnalogControlAssertLevel", "50"}, _
            {"AnalogControlDeassertLevel", "20"}, _
            {"AnalogControlInput", "0"}, _
            {"MidpointRange", "2"}, _
            {"ScalingShunt1MaxCurrent", "100"}, _
            {"ScalingShunt1MaxVoltage", "50"}, _
            {"ScalingShunt2MaxCurrent", "100"}, _
            {"ScalingShunt2MaxVoltage", "50"}, _
            {"ACInputLockout", "0"}, _
            {"ACInputStartTime", "0"}, _
            {"ACInputStopTime", "0"}, _
            {"InverterLockOutSchedule1", "0"}, _
            {"InverterLockoutSchedule1StartTime", "0"}, _
            {"InverterLockoutSchedule1StopTime", "0"}, _
            {"SystemFaultRecovery", "1"}, _
            {"NominalFrequency", "0"}, _
            {"StateOfChargeShutdown", "0"}, _
            {"AcLoadHoldOn", "10"}, _
            {"ExternalContactorCT", "0"}, _
            {"ExternalCTRatio", "20"}, _
            {"Port1Baudrate", "6"}, _
            {"Port1AccInput", "0"}, _
            {"HighBatteryAlert", "0"}, _
            {"RemoteAcInputContactor", "0"}, _
            {"GeneratorCoolDown", "60"}, _
            {"GeneratorWarmUp", "60"}, _
            {"Port2Baudrate", "3"}, _
            {"FloatReturnInputEdge", "0"}, _
            {"LowBattShdwnOverrride", "0"}, _
            {"", "0"}, _
            {"SoCRenewPrefferedPeriod", "0"}, _
            {"SoCRenewPrefferedPeriodStartTime", "0"}, _
            {"SoCRenewPrefferedPeriodStopTime", "0"}, _
            {"SoCRenewPrefferedPeriodStartSoC", "30"}, _
            {"SoCRenewPrefferedPeriodStopSoC", "40"}, _
            {"LowSoCToStartGen", "0"}, _
            {"LowSoCToStartGenStartSoC", "40"}, _
            {"LowSoCToStartGenStopSoC", "80"}, _
            {"GenLockOut", "0"}, _
            {"GenLockOutStartTime", "0"}, _
            {"GenLockOutStopTime", "0"}, _
            {"YearToDateRollOverDay", "1"}, _
            {"YearToDateRollOverMonth", "1"}, _
            {"", "0"}, _
            {"MaxPeakACVoltage", "125"}, _
            {"OveridePartialSoCStop", "0"}, _
            {"GeneratorFaultInputEdge", "0"}, _
            {"GeneratorLowFuelInputEdge", "0"}, _
            {"GeneratorNoFuelInputEdge", "0"}, _
            {"GeneratorAvailableInputEdge", "0"}, _
            {"DigitalControlInputEdge", "0"}, _
            {"AcInputPowerLevelInputEdge", "0"}, _
            {"LowBattShdwnOverrrideEdge", "0"}, _
            {"GeneratorWaitExternalACTime", "60"}, _
            {"GeneratorRemoteStart", "0"}, _
            {"GeneratorRemoteStartEdge", "0"}, _
            {"5MinAveBatteryPowerToStartGen", "0"}, _
            {"15MinAveBatteryPowerToStartGen", "0"}, _
            {"", "0"}, _
            {"EqualiseOutput", "0"}, _
            {"InverterLockoutSchedule1Day", "0"}, _
            {"InverterLockoutSchedule2", "0"}, _
            {"InverterLockoutSchedule2Day", "0"}, _
            {"InverterLockoutSchedule2StartTime", "0"}, _
            {"InverterLockoutSchedule2StopTime", "0"}, _
            {"InverterLockoutSchedule3", "0"}, _
            {"InverterLockoutSchedule3Day", "0"}, _
            {"InverterLockoutSchedule3StartTime", "0"}, _
            {"InverterLockoutSchedule3StopTime", "0"}, _
            {"InverterLockoutSchedule4", "0"}, _
            {"InverterLockoutSchedule4Day", "0"}, _
            {"InverterLockoutSchedule4StartTime", "0"}, _
            {"InverterLockoutSchedule4StopTime", "0"}, _
            {"InitialOutput", "0"}, _
            {"BulkOutput", "0"}, _
            {"InitialInput", "0"}, _
            {"InitialInputEdge", "0"}, _
            {"BulkInput", "0"}, _
            {"BulkInputEdge", "0"}, _
            {"AbsorbInput", "0"}, _
            {"AbsorbInputEdge", "0"}, _
            {"EqualiseInput", "0"}, _
            {"EqualiseInputEdge", "0"}, _
            {"PreSyncGeneratorWarmUp", "30"}, _
            {"ChargerLockoutInput", "0"}, _
            {"ChargerLockoutInputEdge", "0"}, _
            {"UseKacoFallBackProtocol", "0"}, _
            {"EnableUserBatterylessMode", "0"}, _
            {"IslandingKacoPowerLimit", "500"}, _
            {"AcSourceInToleranceOutput", "0"}, _
            {"ZeroPercentAcCoupledOutput", "0"}, _
            {"AdvancedMultiPhaseStructure", "0"}, _
            {"AdvancedMultiPhasePhase", "0"}, _
            {"AdvancedMultiPhaseThreePhaseAcSourceBalanced", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"}, _
            {"", "0"} _
        }

        ' Each system schedule's 23 words, named after schedule 1's registers; the dates are
        ' month * 256 + day (1 Jan to 31 Dec, the whole year).
        Dim ScheduleFieldNames() As String = {"Enable", "Day", "StartTime", "StopTime", "AcInputCapacity", "AcExportCapacity", "InvDcSupportCapacity", "InvDcChargeCapacity", "InvDcChargeCapacityViaSoC", "MinSoCToSupportLoad", "SoCStartCharging", "SoCStopCharging", "InverterLockout", "ChargerLockout", "ExportOnDemand", "DigitalInput", "DigitalInputEdge", "DigitalOutput", "AcSourceDisconnect", "StartDate", "StopDate", "ChargerLockoutViaSoC", "SpareA"}
        Dim ScheduleFieldDefaults() As String = {"0", "0", "0", "0", "0", "0", "0", "0", "0", "300", "400", "900", "0", "0", "0", "0", "0", "0", "0", "257", "3103", "0", "65535"}

        DefaultConfigurationFile = fnBuildDefaultConfigurationFile(CommonSettings, ScheduleFieldNames, ScheduleFieldDefaults)

    End Sub

    ''' <summary>
    ''' Lays out the configuration file template: four header rows, the common settings, then the
    ''' application, battery and system scheduler sections, each after its marker row. The
    ''' application and battery sections take the defaults of application type 0 (Off Grid) and
    ''' battery type 0 (Lead Acid Sealed, column 2), the types the common section selects.
    ''' </summary>
    Private Function fnBuildDefaultConfigurationFile(ByVal CommonSettings(,) As String, ByVal ScheduleFieldNames() As String, ByVal ScheduleFieldDefaults() As String) As String(,)
        Dim Rows As New List(Of String())
        Dim idx As Integer
        Dim Schedule As Integer

        ' Rows 0 and 1 are rewritten with the program and settings versions on every save; the
        ' settings start at row 4, where the readers begin.
        Rows.Add(New String() {"File Created By:", "SP LINK Ver."})
        Rows.Add(New String() {"Configuration Settings Version:", ConfigurationSettingsVersionNumber.ToString})
        Rows.Add(New String() {"Inverter Memory Map Version:", mInverterMemoryMapVersionNumber.ToString})
        Rows.Add(New String() {"COMMON SETTINGS:", ""})

        For idx = 0 To NumberOfCommonConfigFileRows - 1
            Rows.Add(New String() {CommonSettings(idx, 0), CommonSettings(idx, 1)})
        Next

        Rows.Add(New String() {APPLICATION_TYPE_SETTINGS, ""})
        For idx = 0 To NumberOfApplicationConfigFileRows - 1
            If idx < ApplicationSettingDefaults.GetLength(0) Then
                Rows.Add(New String() {ApplicationSettingDefaults(idx, 0), ApplicationSettingDefaults(idx, 1)})
            Else
                Rows.Add(New String() {"", "0"})
            End If
        Next

        Rows.Add(New String() {BATTERY_TYPE_SETTINGS, ""})
        For idx = 0 To BatterySettingDefaults.GetLength(0) - 1
            Rows.Add(New String() {BatterySettingDefaults(idx, 0), BatterySettingDefaults(idx, 2)})
        Next

        Rows.Add(New String() {SYSTEM_SCHEDULER_SETTINGS, ""})
        For Schedule = 1 To NumberOfSystemSchedules
            For idx = 0 To ScheduleFieldNames.Length - 1
                Rows.Add(New String() {"SystemSchedule" & Schedule.ToString & ScheduleFieldNames(idx), ScheduleFieldDefaults(idx)})
            Next
        Next
        For Schedule = 1 To NumberOfSystemSchedules
            Rows.Add(New String() {"SystemSchedule" & Schedule.ToString & "ChargeOverrideACSource", "0"})
        Next
        Rows.Add(New String() {"SystemScheduleDeadLocation", "0"})

        Dim ConfigurationFile(Rows.Count - 1, 1) As String
        For idx = 0 To Rows.Count - 1
            ConfigurationFile(idx, 0) = Rows(idx)(0)
            ConfigurationFile(idx, 1) = Rows(idx)(1)
        Next
        Return ConfigurationFile
    End Function

End Module
