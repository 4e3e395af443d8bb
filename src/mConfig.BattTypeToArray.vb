Option Explicit On
Imports System.Math

Partial Module mConfig

    ''' <summary>
    ''' Builds a 4 x 128 table of battery settings. Row 0 holds the values from the screen, row 1
    ''' holds the grid-connected copy with lowered shutdown voltages, and rows 2 and 3 are copies of
    ''' row 1. Any slot not set below keeps the 0 left by the ReDim, including 55 to 127 in every
    ''' row.
    ''' </summary>
    Public Function fnLoadSettingsToArray_BattType(ByVal InvModel As String) As UShort(,)
        'Purpose:well duh to load all the battery type settings to a array variable... array format is [Batt type, Inverter type]
        Dim nudConfigBattTypeSettingsFinal(,) As UShort

        ' Every value is read from the controls on fclsMain at the moment of the call, so the
        ' table reflects the screen as it stands then.
        With fclsMain
            'now clear out all the values first (we wont clear out the values just Redim them)
            ReDim nudConfigBattTypeSettingsFinal(3, 127)

            'Now time to load up all the settings into the array!!!
            nudConfigBattTypeSettingsFinal(0, 0) = fnGetDCVoltNumericalValue(.nudLowDcShutDown0PercentLoad)   'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 1) = fnGetDCVoltNumericalValue(.nudLowDcShutDown100PercentLoad) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 2) = fnGetDCVoltNumericalValue(.nudLowDcShutDownRecovery) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 3) = fnGetDCVoltNumericalValue(.nudHighDcAlert) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 4) = fnGetDCVoltNumericalValue(.nudHighDcAlertClear) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 5) = fnGetDCVoltNumericalValue(.nudInitialReturnVoltage) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 6) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudMaximumChargeCapability) 'number is stored in units of Ah/10 So store to 1 decimal place
            nudConfigBattTypeSettingsFinal(0, 7) = fnGetDCVoltNumericalValue(.nudInitialChargeV)    'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 8) = fnGetNumericalValue(.nudInitialChargeI)
            nudConfigBattTypeSettingsFinal(0, 9) = fnGetNumericalValue(.nudInitialChargeTime)
            nudConfigBattTypeSettingsFinal(0, 10) = fnGetDCVoltNumericalValue(.nudBulkChargeV) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 11) = fnGetNumericalValue(.nudBulkChargeI)
            nudConfigBattTypeSettingsFinal(0, 12) = fnGetNumericalValue(.nudBulkChargeTime)
            nudConfigBattTypeSettingsFinal(0, 13) = fnGetDCVoltNumericalValue(.nudAbsorbChargeV) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 14) = fnGetNumericalValue(.nudAbsorbChargeI)
            nudConfigBattTypeSettingsFinal(0, 15) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudAbsorbIChange)
            nudConfigBattTypeSettingsFinal(0, 16) = fnGetNumericalValue(.nudAbsorbChangeTime)
            nudConfigBattTypeSettingsFinal(0, 17) = fnGetNumericalValue(.nudAbsorbMaxTime)
            nudConfigBattTypeSettingsFinal(0, 18) = fnGetDCVoltNumericalValue(.nudFloatV) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 19) = fnGetNumericalValue(.nudFloatI)
            nudConfigBattTypeSettingsFinal(0, 20) = fnGetDCVoltNumericalValue(.nudFloatReturn) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 21) = fnGetDCVoltNumericalValue(.nudEqualiseV) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 22) = fnGetNumericalValue(.nudEqualiseI)
            nudConfigBattTypeSettingsFinal(0, 23) = fnGetNumericalValueWhichIsDisplayedInHoursButStoredInMinutes(.nudEqualiseTime) 'Displayed in hours but stored in minutes
            nudConfigBattTypeSettingsFinal(0, 24) = fnGetNumericalValueWithOffSetOf10000(.nudMinimumCompensationTemperature)
            nudConfigBattTypeSettingsFinal(0, 25) = fnGetNumericalValueWithOffSetOf10000(.nudReferenceTemperatureA)
            nudConfigBattTypeSettingsFinal(0, 26) = fnGetNumericalValueWithOffSetOf10000(.nudReferenceTemperatureB)
            nudConfigBattTypeSettingsFinal(0, 27) = fnGetNumericalValueWithOffSetOf10000(.nudMaximumCompensationTemperature)
            nudConfigBattTypeSettingsFinal(0, 28) = fnGetNumericalValue_TemperatureCoeficients(.nudReferenceATemperatureCoefficent)
            nudConfigBattTypeSettingsFinal(0, 29) = fnGetNumericalValue_TemperatureCoeficients(.nudReferenceBTemperatureCoefficent)
            nudConfigBattTypeSettingsFinal(0, 30) = fnGetNumericalValue(.nudInitialBatteryChargeEfficiency)
            nudConfigBattTypeSettingsFinal(0, 31) = fnGetNumericalValue(.nudBulkBatteryChargeEfficiency)
            nudConfigBattTypeSettingsFinal(0, 32) = fnGetNumericalValue(.nudAbsorbBatteryChargeEfficiency)
            nudConfigBattTypeSettingsFinal(0, 33) = fnGetNumericalValue(.nudMaxDaysBetweenPeriodicEqualise)
            nudConfigBattTypeSettingsFinal(0, 34) = fnGetDCVoltNumericalValue(.nudAbsoluteVoltageLimit)
            nudConfigBattTypeSettingsFinal(0, 35) = fnGetNumericalValue(.nudBackOffTemperature)
            nudConfigBattTypeSettingsFinal(0, 36) = fnGetNumericalValue(.nudBackOffRate)
            nudConfigBattTypeSettingsFinal(0, 37) = fnGetNumericalValue(.nudStopSoCOverridePeriodicFloat)
            nudConfigBattTypeSettingsFinal(0, 38) = fnGetDCVoltNumericalValue(.nudLowBatteryToStartGenNoLoad) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 39) = fnGetDCVoltNumericalValue(.nudLowBatteryToStartGenFullLoad)
            nudConfigBattTypeSettingsFinal(0, 40) = fnGetNumericalValueInMiliUnits(.nudPeukertsExponent) 'this is stored in deci units of Ah/10. ie: needs to be fliped to mili-unit
            nudConfigBattTypeSettingsFinal(0, 41) = fnGetNumericalValueInMiliUnits(.nudSocKOne) 'this is stored in deci units of Ah/10. ie: needs to be fliped to mili-unit
            nudConfigBattTypeSettingsFinal(0, 42) = fnGetNumericalValueInMiliUnits(.nudSocKTwo) 'this is stored in deci units of Ah/10. ie: needs to be fliped to mili-unit
            nudConfigBattTypeSettingsFinal(0, 43) = fnGetNumericalValue(.nudSocKThree)
            nudConfigBattTypeSettingsFinal(0, 44) = fnGetNumericalValue(.nudMaxDaysBetweenPeriodicRecharge)
            ' Index 45 is skipped here, so it stays 0 in row 0 and in every row copied from it.
            nudConfigBattTypeSettingsFinal(0, 46) = fnGetNumericalValue(.nudHighBatteryTempProtectionLimit)
            nudConfigBattTypeSettingsFinal(0, 47) = fnGetDCVoltNumericalValue(.nudAcCoupledHiBatteryInstantTripV) 'Number stored in milivolts
            nudConfigBattTypeSettingsFinal(0, 48) = fnGetComboBoxValue(.cbSoftBattery)
            nudConfigBattTypeSettingsFinal(0, 49) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudAcCoupledHighBatteryTripDelay) 'Number stored in Units of .1
            nudConfigBattTypeSettingsFinal(0, 50) = fnGetNumericalValueWhichIsStoredInDeciUnitsOffset100(.nudAcCoupledHighBatteryTripScaleVolt)
            nudConfigBattTypeSettingsFinal(0, 51) = fnGetNumericalValueWhichIsStoredInDeciUnitsOffset100(.nudAcCoupledHighBatteryTripScaleCurrent)
            nudConfigBattTypeSettingsFinal(0, 52) = fnGetNumericalValueWhichIsStoredInDeciUnitsOffset100(.nudBMSBatteryFloatVoltageScale)
            nudConfigBattTypeSettingsFinal(0, 53) = fnGetNumericalValueWhichIsStoredInDeciUnits(.nudBMSBatteryCurrentTargetScale)
            nudConfigBattTypeSettingsFinal(0, 54) = fnGetNumericalValue(.nudInitialReturnSoC)
            'Copy the settings to the National
            Insert1DimConfigArrayInto2DimConfigArray(nudConfigBattTypeSettingsFinal, 1, Get1DimConfigArrayFrom2DimConfigArray(nudConfigBattTypeSettingsFinal, 0))
            'If we are at V39 or higher of config settings version we arent going to fudge the settings so that they load
            If InverterConfigurationSettingsVersionNumber >= 39 Then
                'Copy the new settings for the smart grid
                nudConfigBattTypeSettingsFinal(1, 0) = fnGetDCVoltNumericalValue(.nudLowDcShutDown0PercentLoad) * 0.99
                ' Row 1 already holds a full copy of row 0, and only these three voltages are
                ' replaced, each lowered by 1%. For example, 24000 * 0.99 = 23760. The Double
                ' result is narrowed to UShort on assignment.
                nudConfigBattTypeSettingsFinal(1, 1) = fnGetDCVoltNumericalValue(.nudLowDcShutDown100PercentLoad) * 0.99
                nudConfigBattTypeSettingsFinal(1, 2) = fnGetDCVoltNumericalValue(.nudLowDcShutDownRecovery) * 0.99
            Else
                'ok we will satisfy the need to fudge the settings so that they load... We now have a really old version config settings available on the inverter rom
                'Copy the new settings for the smart grid
                nudConfigBattTypeSettingsFinal(1, 0) = Max(fnGetDCVoltNumericalValue(.nudLowDcShutDown0PercentLoad) * 0.99, 1650)
                ' Below config version 39 the lowered value is also held at a floor of 1650, or
                ' 1900 for the recovery voltage. For example, 1600 * 0.99 = 1584 becomes 1650.
                ' Values already above the floor come out the same as in the newer branch.
                nudConfigBattTypeSettingsFinal(1, 1) = Max(fnGetDCVoltNumericalValue(.nudLowDcShutDown100PercentLoad) * 0.99, 1650)
                nudConfigBattTypeSettingsFinal(1, 2) = Max(fnGetDCVoltNumericalValue(.nudLowDcShutDownRecovery) * 0.99, 1900)
            End If
            'set these 2 high so that smart grid will pass.
            nudConfigBattTypeSettingsFinal(1, 52) = 1000
            ' Indices 52 and 53 of row 1 are fixed at 1000 in place of the screen values. Rows 2
            ' and 3 are copied from row 1 only after this point, so they inherit these values and
            ' the lowered voltages. Moving those copies earlier would give them row 0's values
            ' instead.
            nudConfigBattTypeSettingsFinal(1, 53) = 1000
            'Copy the settings for the smart grid V2 (the Same)
            Insert1DimConfigArrayInto2DimConfigArray(nudConfigBattTypeSettingsFinal, 2, Get1DimConfigArrayFrom2DimConfigArray(nudConfigBattTypeSettingsFinal, 1))
            'Copy the settings for the smart grid V2 mid-capacity (the Same)
            Insert1DimConfigArrayInto2DimConfigArray(nudConfigBattTypeSettingsFinal, 3, Get1DimConfigArrayFrom2DimConfigArray(nudConfigBattTypeSettingsFinal, 1))

            Return nudConfigBattTypeSettingsFinal
        End With

    End Function

End Module
