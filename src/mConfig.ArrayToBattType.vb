' Copies row 0 of a two-dimensional UInt16 battery-type table into fclsMain's controls, one column
' per setting. Each column goes to an update helper chosen for how that field is stored, together
' with the HighLightChanges flag. The four temperature compensation controls first get bounds
' taken from the same row. Columns added in later settings versions are loaded only when the
' module-level InverterConfigurationSettingsVersionNumber is high enough; otherwise only their
' highlighting is switched off. Star removal and AdjustSocSettings run last, after every field is
' written.
Option Strict On
Option Explicit On
Imports System.Math
Partial Module mConfig

#Region "subLoadArrayToBoxes_BatteryType"

    ''' <summary>
    ''' Columns 0 to 43 are read at every version, so the second dimension needs at least 44
    ''' entries, and 55 when the version is 38 or more, or an IndexOutOfRangeException follows.
    ''' </summary>
    Public Sub subLoadArrayToSettings_BattType(ByRef ArrayOfBattTypeParameterValues(,) As UInt16, ByVal HighLightChanges As Boolean, ByVal InvModel As String, ByVal ArraySource As enConfigSource)

        '----------------------------------------------------------------------------------
        'This routine is responsible for loading the settings from the battery type array into the relevant tabs
        '
        'It is also responsible for setting up the limits on battery/charger temperature compensation settings

        With fclsMain
            ' Temperatures are stored with 10000 added, so a stored 10025 gives a bound of 25. The
            ' subtraction is done as Integer, so a stored value below 10000 yields a negative
            ' bound rather than an overflow. Column 25, which is reference A, becomes reference
            ' B's floor and the minimum compensation temperature's ceiling.
            .nudReferenceTemperatureB.Minimum = ArrayOfBattTypeParameterValues(0, 25) - 10000
            .nudMinimumCompensationTemperature.Maximum = ArrayOfBattTypeParameterValues(0, 25) - 10000
            ' Column 26, which is reference B, caps reference A and floors the maximum
            ' compensation temperature, so the four bounds hold minimum compensation <= reference
            ' A <= reference B <= maximum compensation. They are set before columns 24 to 27 are
            ' loaded, so those values meet limits from this row rather than from an earlier load.
            .nudReferenceTemperatureA.Maximum = ArrayOfBattTypeParameterValues(0, 26) - 10000
            .nudMaximumCompensationTemperature.Minimum = ArrayOfBattTypeParameterValues(0, 26) - 10000

            ' Each control is tied to a fixed column, and the helper decides how that raw UInt16
            ' is scaled, so a helper must match the way its column is stored.
            subUpdateDCVoltageSetting(.nudLowDcShutDown0PercentLoad, ArrayOfBattTypeParameterValues(0, 0), HighLightChanges)
            subUpdateDCVoltageSetting(.nudLowDcShutDown100PercentLoad, ArrayOfBattTypeParameterValues(0, 1), HighLightChanges)
            subUpdateDCVoltageSetting(.nudLowDcShutDownRecovery, ArrayOfBattTypeParameterValues(0, 2), HighLightChanges)
            subUpdateDCVoltageSetting(.nudHighDcAlert, ArrayOfBattTypeParameterValues(0, 3), HighLightChanges)
            subUpdateDCVoltageSetting(.nudHighDcAlertClear, ArrayOfBattTypeParameterValues(0, 4), HighLightChanges)
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudMaximumChargeCapability, ArrayOfBattTypeParameterValues(0, 6), HighLightChanges)
            subUpdateDCVoltageSetting(.nudInitialChargeV, ArrayOfBattTypeParameterValues(0, 7), HighLightChanges)
            subUpdateNumericalSetting(.nudInitialChargeI, ArrayOfBattTypeParameterValues(0, 8), HighLightChanges)
            subUpdateNumericalSetting(.nudInitialChargeTime, ArrayOfBattTypeParameterValues(0, 9), HighLightChanges)
            subUpdateDCVoltageSetting(.nudBulkChargeV, ArrayOfBattTypeParameterValues(0, 10), HighLightChanges)
            subUpdateNumericalSetting(.nudBulkChargeI, ArrayOfBattTypeParameterValues(0, 11), HighLightChanges)
            subUpdateNumericalSetting(.nudBulkChargeTime, ArrayOfBattTypeParameterValues(0, 12), HighLightChanges)
            subUpdateDCVoltageSetting(.nudAbsorbChargeV, ArrayOfBattTypeParameterValues(0, 13), HighLightChanges)
            subUpdateNumericalSetting(.nudAbsorbChargeI, ArrayOfBattTypeParameterValues(0, 14), HighLightChanges)
            subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudAbsorbIChange, ArrayOfBattTypeParameterValues(0, 15), HighLightChanges)
            subUpdateNumericalSetting(.nudAbsorbChangeTime, ArrayOfBattTypeParameterValues(0, 16), HighLightChanges)
            subUpdateNumericalSetting(.nudAbsorbMaxTime, ArrayOfBattTypeParameterValues(0, 17), HighLightChanges)
            subUpdateDCVoltageSetting(.nudFloatV, ArrayOfBattTypeParameterValues(0, 18), HighLightChanges)
            subUpdateNumericalSetting(.nudFloatI, ArrayOfBattTypeParameterValues(0, 19), HighLightChanges)
            subUpdateDCVoltageSetting(.nudFloatReturn, ArrayOfBattTypeParameterValues(0, 20), HighLightChanges)
            ' Column 5 is loaded here, after float return, rather than in index order.
            subUpdateDCVoltageSetting(.nudInitialReturnVoltage, ArrayOfBattTypeParameterValues(0, 5), HighLightChanges)
            subUpdateDCVoltageSetting(.nudEqualiseV, ArrayOfBattTypeParameterValues(0, 21), HighLightChanges)
            subUpdateNumericalSetting(.nudEqualiseI, ArrayOfBattTypeParameterValues(0, 22), HighLightChanges)
            subUpdateNumericalSettingWhichIsDisplayedInHoursButStoredInMinutes(.nudEqualiseTime, ArrayOfBattTypeParameterValues(0, 23), HighLightChanges)
            ' These columns carry the same 10000 offset as the bounds above, so a reference
            ' temperature equal to the other reference lands exactly on its control's limit.
            subUpdateNumericalSettingWithOffSetOf10000(.nudMinimumCompensationTemperature, ArrayOfBattTypeParameterValues(0, 24), HighLightChanges)
            subUpdateNumericalSettingWithOffSetOf10000(.nudReferenceTemperatureA, ArrayOfBattTypeParameterValues(0, 25), HighLightChanges)
            subUpdateNumericalSettingWithOffSetOf10000(.nudReferenceTemperatureB, ArrayOfBattTypeParameterValues(0, 26), HighLightChanges)
            subUpdateNumericalSettingWithOffSetOf10000(.nudMaximumCompensationTemperature, ArrayOfBattTypeParameterValues(0, 27), HighLightChanges)
            subUpdateNumericalSetting_TemperatureCoefficient(.nudReferenceATemperatureCoefficent, ArrayOfBattTypeParameterValues(0, 28), HighLightChanges)
            subUpdateNumericalSetting_TemperatureCoefficient(.nudReferenceBTemperatureCoefficent, ArrayOfBattTypeParameterValues(0, 29), HighLightChanges)
            subUpdateNumericalSetting(.nudInitialBatteryChargeEfficiency, ArrayOfBattTypeParameterValues(0, 30), HighLightChanges)
            subUpdateNumericalSetting(.nudBulkBatteryChargeEfficiency, ArrayOfBattTypeParameterValues(0, 31), HighLightChanges)
            subUpdateNumericalSetting(.nudAbsorbBatteryChargeEfficiency, ArrayOfBattTypeParameterValues(0, 32), HighLightChanges)
            subUpdateNumericalSetting(.nudMaxDaysBetweenPeriodicEqualise, ArrayOfBattTypeParameterValues(0, 33), HighLightChanges)
            subUpdateDCVoltageSetting(.nudAbsoluteVoltageLimit, ArrayOfBattTypeParameterValues(0, 34), HighLightChanges)
            subUpdateNumericalSetting(.nudBackOffTemperature, ArrayOfBattTypeParameterValues(0, 35), HighLightChanges)
            subUpdateNumericalSetting(.nudBackOffRate, ArrayOfBattTypeParameterValues(0, 36), HighLightChanges)

            subUpdateNumericalSetting(.nudStopSoCOverridePeriodicFloat, ArrayOfBattTypeParameterValues(0, 37), HighLightChanges)
            subUpdateDCVoltageSetting(.nudLowBatteryToStartGenNoLoad, ArrayOfBattTypeParameterValues(0, 38), HighLightChanges)
            subUpdateDCVoltageSetting(.nudLowBatteryToStartGenFullLoad, ArrayOfBattTypeParameterValues(0, 39), HighLightChanges)
            ' The first two SoC constants and Peukert's exponent use the milli-unit helper, while
            ' the third SoC constant at column 43 uses the plain one.
            subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(.nudPeukertsExponent, ArrayOfBattTypeParameterValues(0, 40), HighLightChanges)
            subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(.nudSocKOne, ArrayOfBattTypeParameterValues(0, 41), HighLightChanges)
            subUpdateNumericalSettingInUnitsWhichIsStoredInMiliUnits(.nudSocKTwo, ArrayOfBattTypeParameterValues(0, 42), HighLightChanges)
            subUpdateNumericalSetting(.nudSocKThree, ArrayOfBattTypeParameterValues(0, 43), HighLightChanges)
            ' Called on every load, before any version check.
            InhibitNewFunctionsInBatteryArea()
            ' The version is module state, not a parameter, so it must match the table being
            ' loaded before this routine runs. Below 15, column 44 is not read and this routine
            ' does not write the recharge control; only its highlighting is turned off.
            If InverterConfigurationSettingsVersionNumber >= 15 Then
                subUpdateNumericalSetting(.nudMaxDaysBetweenPeriodicRecharge, ArrayOfBattTypeParameterValues(0, 44), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudMaxDaysBetweenPeriodicRecharge, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 29 Then
                subUpdateNumericalSetting(.nudHighBatteryTempProtectionLimit, ArrayOfBattTypeParameterValues(0, 46), HighLightChanges)
                subUpdateDCVoltageSetting(.nudAcCoupledHiBatteryInstantTripV, ArrayOfBattTypeParameterValues(0, 47), HighLightChanges)
                ' The soft battery flag goes to a check box through its own helper and is
                ' unhighlighted in the else branch like the numeric controls.
                subUpdateSoftBatterySetting(.cbSoftBattery, ArrayOfBattTypeParameterValues(0, 48), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudHighBatteryTempProtectionLimit, False)
                .DoChangeHighLighting(.nudAcCoupledHiBatteryInstantTripV, False)
                .DoChangeHighLighting(.cbSoftBattery, False)
            End If
            If InverterConfigurationSettingsVersionNumber >= 31 Then
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudAcCoupledHighBatteryTripDelay, ArrayOfBattTypeParameterValues(0, 49), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudAcCoupledHighBatteryTripDelay, False)
            End If
            ' Three of these columns use the deci-unit helper with an offset of 100, but the BMS
            ' current target scale uses the plain deci-unit helper.
            If InverterConfigurationSettingsVersionNumber >= 35 Then
                subUpdateNumericalSettingWhichIsStoredInDeciUnitsOffset100(.nudAcCoupledHighBatteryTripScaleVolt, ArrayOfBattTypeParameterValues(0, 50), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnitsOffset100(.nudAcCoupledHighBatteryTripScaleCurrent, ArrayOfBattTypeParameterValues(0, 51), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnitsOffset100(.nudBMSBatteryFloatVoltageScale, ArrayOfBattTypeParameterValues(0, 52), HighLightChanges)
                subUpdateNumericalSettingWhichIsStoredInDeciUnits(.nudBMSBatteryCurrentTargetScale, ArrayOfBattTypeParameterValues(0, 53), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudAcCoupledHighBatteryTripScaleVolt, False)
                .DoChangeHighLighting(.nudAcCoupledHighBatteryTripScaleCurrent, False)
                .DoChangeHighLighting(.nudBMSBatteryFloatVoltageScale, False)
                .DoChangeHighLighting(.nudBMSBatteryCurrentTargetScale, False)
            End If
            ' Loaded before AdjustSocSettings below, so that call sees this row's initial return
            ' SoC when the version is 38 or more.
            If InverterConfigurationSettingsVersionNumber >= 38 Then
                subUpdateNumericalSetting(.nudInitialReturnSoC, ArrayOfBattTypeParameterValues(0, 54), HighLightChanges)
            Else
                .DoChangeHighLighting(.nudInitialReturnSoC, False)
            End If
            ' Runs only after every field above has been written, so it acts on the final state of
            ' all tabs.
            If HighLightChanges = False Then
                subRemoveStarsFromAllTabs()
            End If


            ' Comes last, after the SoC constants at columns 41 to 43 and the version-gated
            ' initial return SoC are loaded, so it works from this row's values.
            .AdjustSocSettings()
        End With

    End Sub

#End Region 'subLoadArrayToBoxes_BatteryType

End Module
