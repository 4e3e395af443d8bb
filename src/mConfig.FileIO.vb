Imports SP_LINK.mConfig
Imports System.IO

Partial Module mConfig

#Region "VARIABLES AND CONSTANTS"

    '
    ' Define Tab Divider Constants for use with Config Tab Text from files (.CSV Files)
    '

#End Region


#Region "FILE IO FUNCTIONS"

    ''' <summary>
    ''' Fills a copy of the default template with four value sets per setting and writes it as CSV.
    ''' Each array is indexed (set 0 to 3, setting). Its second dimension must cover every template
    ''' row in that section, or an index error is raised.
    ''' </summary>
    Function saveConfigSettingArraysToFile(ByVal ValueArray_Common(,) As UShort,
                                           ByVal ValueArray_AppType(,) As UShort,
                                           ByVal ValueArray_BattType(,) As UShort,
                                           ByVal ValueArray_SchedType(,) As UShort,
                                           ByVal FilenameAndPathOfFileToCreate As String) As Boolean

        ' Take Current Config Settings from the Array we got passed and Insert them in matching cell in the full sized Config File Array
        ' which includes the Labels before creating the file.

        Dim ConfigVariablesToSaveLabels(,) As String
        ' Clone gives a separate array, so filling values here leaves the shared template
        ' unchanged.
        ConfigVariablesToSaveLabels = DefaultSettingsTemplate.DefaultConfigurationFile.Clone

        ' ReDim Preserve may only resize the last dimension. Rows are kept, and columns become 0
        ' to 4: the label plus four value sets.
        ReDim Preserve ConfigVariablesToSaveLabels(ConfigVariablesToSaveLabels.GetLength(0) - 1, 4)

        ConfigVariablesToSaveLabels(0, 1) = "SP LINK" + " Ver. " + mGLOBALS.FullSoftwareVersion
        ' Written as decimal text, so &H27 appears as "39".
        ConfigVariablesToSaveLabels(1, 1) = CUShort(&H27).ToString

        Dim i As Integer
        Dim j As Integer

        ' Rows 0 to 3 are header rows; settings start at row 4.
        i = 4
        j = 0
        Do Until ConfigVariablesToSaveLabels(i, 0) = mConfig.APPLICATION_TYPE_SETTINGS
            ' Str always puts a leading space before a UShort, e.g. Str(5) gives " 5".
            ConfigVariablesToSaveLabels(i, 1) = Str(ValueArray_Common(0, j))
            ConfigVariablesToSaveLabels(i, 2) = Str(ValueArray_Common(1, j))
            ConfigVariablesToSaveLabels(i, 3) = Str(ValueArray_Common(2, j))
            ConfigVariablesToSaveLabels(i, 4) = Str(ValueArray_Common(3, j))
            i += 1
            j += 1
        Loop

        ' Step over the divider row itself; j restarts at 0 for each section.
        i += 1
        j = 0
        Do Until ConfigVariablesToSaveLabels(i, 0) = mConfig.BATTERY_TYPE_SETTINGS
            ConfigVariablesToSaveLabels(i, 1) = Str(ValueArray_AppType(0, j))
            ConfigVariablesToSaveLabels(i, 2) = Str(ValueArray_AppType(1, j))
            ConfigVariablesToSaveLabels(i, 3) = Str(ValueArray_AppType(2, j))
            ConfigVariablesToSaveLabels(i, 4) = Str(ValueArray_AppType(3, j))
            i += 1
            j += 1
        Loop

        i += 1
        j = 0
        Do Until ConfigVariablesToSaveLabels(i, 0) = mConfig.SYSTEM_SCHEDULER_SETTINGS
            ConfigVariablesToSaveLabels(i, 1) = Str(ValueArray_BattType(0, j))
            ConfigVariablesToSaveLabels(i, 2) = Str(ValueArray_BattType(1, j))
            ConfigVariablesToSaveLabels(i, 3) = Str(ValueArray_BattType(2, j))
            ConfigVariablesToSaveLabels(i, 4) = Str(ValueArray_BattType(3, j))
            i += 1
            j += 1
        Loop

        i += 1
        j = 0
        ' The scheduler section has no closing divider and runs to the last row.
        Do Until i >= ConfigVariablesToSaveLabels.GetLength(0)
            ConfigVariablesToSaveLabels(i, 1) = Str(ValueArray_SchedType(0, j))
            ConfigVariablesToSaveLabels(i, 2) = Str(ValueArray_SchedType(1, j))
            ConfigVariablesToSaveLabels(i, 3) = Str(ValueArray_SchedType(2, j))
            ConfigVariablesToSaveLabels(i, 4) = Str(ValueArray_SchedType(3, j))
            i += 1
            j += 1
        Loop

        Return mCSVFileInteraction.subCreateAndWriteToCSVFile(FilenameAndPathOfFileToCreate, ConfigVariablesToSaveLabels)

    End Function
#End Region

    '***************** SP LINK CONFIG UPDATES BELOW ***********************
    '
    Friend Sub ReloadAConfigThatWasChangedDueToIncompatibility()

        ' Reload only when the inverter rejected the config and a backup was taken.
        If fclsMain.InverterDoesNotSupportConfig = True And FirmwareTempConfigSettings_IsStored Then
            LoadConfigSettingsFromFirmwareTempBuffer(False, enConfigSource.FirmwareTemp)
        End If

        ' Now that setting is reloaded with the fully updated config file,
        ' return the  states to normal.
        fclsMain.InverterDoesNotSupportConfig = False
        ' Cleared even when nothing was reloaded, so a stale backup cannot be applied later.
        FirmwareTempConfigSettings_IsStored = False ' make sure not to use this setting 
        ' or you will overwrite and reload again

    End Sub

    Friend Sub LoadConfigSettingsFromFirmwareTempBuffer(ByVal HighlightChanges As Boolean, ByVal ConfigSource As enConfigSource)

        If Not FirmwareTempConfigSettings_IsStored Then Exit Sub ' no temp config was backed up so nothing to do

        InteractWithUserRegardingConfigSettingChanges = False
        ' Assume that there are no changes after we initially say we found changes
        ' because it is necessary to set all the values before validation logic.

        subLoadArrayToSettings_Common(FirmwareTempConfigSettings_AllCommon, _
                                       HighlightChanges, fclsMain.cbInverterModel.Text, ConfigSource)

        ' Common settings are loaded again after the application type so the stored common values
        ' are applied last. Keep this order.
        subLoadArrayToSettings_AppType(FirmwareTempConfigSettings_Application, _
                                       HighlightChanges, fclsMain.cbInverterModel.Text, ConfigSource)

        subLoadArrayToSettings_Common(FirmwareTempConfigSettings_AllCommon, _
                                       HighlightChanges, fclsMain.cbInverterModel.Text, ConfigSource)

        subLoadArrayToSettings_BattType(FirmwareTempConfigSettings_Battery, _
                                        HighlightChanges, fclsMain.cbInverterModel.Text, ConfigSource)

        subLoadArrayToSettings_SystemScheduler(FirmwareTempConfigSettings_SystemScheduler, _
                                               HighlightChanges, fclsMain.cbInverterModel.Text, ConfigSource)

        ' Empty the current temp buffer contents by resetting the flag
        ' so they cannot be used inadvertanly after
        FirmwareTempConfigSettings_IsStored = False

        ' Prompts and the inverter warning are turned back on only after every group is loaded.
        InteractWithUserRegardingConfigSettingChanges = True
        ShowWarningOnConfigOfInverter = True

        ' Refresh dependent views once all values are in place.
        mDataDisplay.subDisplayData_PortDesignationSubTabFromSPLINKConfig()
        mQuickView.subUpdateDataFieldNames_QuickViewTAb(False)

    End Sub

    Public Sub subSaveConfigSettingsToFirmwareTempConfigSettings()

        ' Only save to a temp buffer once.
        If Not FirmwareTempConfigSettings_IsStored Then

            ' Read once so the application and battery snapshots use the same model.
            Dim ModelName As String = fclsMain.cbInverterModel.Text
            FirmwareTempConfigSettings_AllCommon = fnLoadSettingsToArray_Common()
            FirmwareTempConfigSettings_Application = fnLoadSettingsToArray_AppType(ModelName)
            FirmwareTempConfigSettings_Battery = fnLoadSettingsToArray_BattType(ModelName)
            FirmwareTempConfigSettings_SystemScheduler = fnLoadSettingsToArray_SystemScheduler()

            ' Set only after all four arrays are captured. Later calls keep this first snapshot
            ' until a reload clears the flag.
            FirmwareTempConfigSettings_IsStored = True

        End If

    End Sub

    Public Sub subLoadUnitAppDefaultsFromFile(ByVal UnitApp As String, ByVal HighlightChanges As Boolean)

        ' This routine will tranlate a unit application from guiunitApp to the column
        ' number in the array and load the default settings for any application from 
        ' 1 of the colums.

        ' Set up the ability to convert this item into a number
        Dim AppColumnNumber As Byte

        ' The column selected by the user is [0] + [1] for the first choice.  etc.
        Dim ConfigValsByApp(3, DefaultSettingsTemplate.ApplicationSettingDefaults.GetLength(0)) As UShort
        ' Only row 0 is filled; rows 1 to 3 stay zero.
        Dim idx As Integer

        ' There is no Case Else, so an unlisted name leaves column 0 selected. On Grid and Solar
        ' Hybrid share column 3.
        Select Case UnitApp
            Case "Off Grid"
                AppColumnNumber = 1
            Case "Mobile"
                AppColumnNumber = 2
            Case "On Grid"
                AppColumnNumber = 3
            Case "Solar Hybrid (On Grid)"
                AppColumnNumber = 3
        End Select

        For idx = 0 To DefaultSettingsTemplate.ApplicationSettingDefaults.GetLength(0) - 1
            ' Val reads leading numeric text, so Val("27V") gives 27. CUShort raises an overflow
            ' error for values below 0 or above 65535.
            ConfigValsByApp(0, idx) = CUShort(Val(DefaultSettingsTemplate.ApplicationSettingDefaults(idx, AppColumnNumber)))
        Next

        ' Prompts are suppressed while application defaults load, as with battery defaults.
        InteractWithUserRegardingConfigSettingChanges = False
        subLoadArrayToSettings_AppType(ConfigValsByApp, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.Defaults)
        InteractWithUserRegardingConfigSettingChanges = True

    End Sub

    Public Sub subLoadBatteryTypeDefaultsFromFile(ByVal BattType As String, ByVal HighlightChanges As Boolean)

        ' This routine will tranlate a Battery Type from guiunitApp to the column
        ' number in the array and load the default settings for that battery 
        ' technology from any of the available defaults (col 1 - x)

        ' Set up the ability to convert this item into a number
        Dim BattColumnNumber As Byte

        ' The column selected by the user is [0] + [1] for the first choice.  etc.
        Dim ConfigValsByBatt(3, DefaultSettingsTemplate.BatterySettingDefaults.GetLength(0)) As UShort

        ' Any unmatched name, including Batteryless, uses the sealed column 2.
        BattColumnNumber = 2 ' safety default - use sealed

        Dim idx As Integer

        Select Case BattType
            Case "Lead Acid Sealed"
                BattColumnNumber = 2
            Case "Lead Acid Flooded"
                BattColumnNumber = 1
            Case "Batteryless"
                BattColumnNumber = 2
            Case "Lithium LiFePO4"
                BattColumnNumber = 3
            Case "Custom"
                BattColumnNumber = 4
            Case "BMS - LG Chem"
                BattColumnNumber = 5
            Case "BMS - BYD"
                BattColumnNumber = 6
            Case "BMS - Sonnenschein"
                BattColumnNumber = 7
            Case "BMS - RedFlow ZBM2"
                BattColumnNumber = 8
            Case "BMS - Pylontech"
                BattColumnNumber = 9
            Case "Lithium genZ"
                BattColumnNumber = 10
            Case Else
                BattColumnNumber = 2
        End Select

        For idx = 0 To DefaultSettingsTemplate.BatterySettingDefaults.GetLength(0) - 1
            ConfigValsByBatt(0, idx) = CUShort(Val(DefaultSettingsTemplate.BatterySettingDefaults(idx, BattColumnNumber)))
        Next

        ' Prompts are suppressed during the load and restored afterwards. If the load raises an
        ' error, the flag is left False.
        InteractWithUserRegardingConfigSettingChanges = False
        subLoadArrayToSettings_BattType(ConfigValsByBatt, HighlightChanges, fclsMain.cbInverterModel.Text, enConfigSource.Defaults)
        InteractWithUserRegardingConfigSettingChanges = True

    End Sub

End Module
