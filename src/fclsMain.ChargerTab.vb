Option Strict Off
Option Explicit On

Imports SP_LINK.mGlobals
Imports SP_LINK.mIO
Imports SP_LINK.mMailMerge
Imports SP_LINK.mFaultsAndWarnings
Imports SP_LINK.mConfig

Partial Friend Class fclsMain
    Inherits Form

#Region "'DC Battery Charge Windows' tab controls' event handling and related functionality"

    ''' <summary>
    ''' Every handler in this region calls the adjustment step first and only then recomputes
    ''' derived values, so new handlers should keep that order.
    ''' </summary>
    Private Sub nudInitialChargeI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInitialChargeI.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Calculate the absolute charge current capability with the new percentage.
        Call SubCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudInitialChargeI, tbInitialChargeI)
    End Sub

    Private Sub nudInitialChargeTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInitialChargeTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudBulkChargeV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBulkChargeV.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudBulkChargeI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBulkChargeI.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Calculate the absolute charge current capability with the new maximum percentage.
        Call SubCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudBulkChargeI, tbBulkChargeI)
    End Sub

    Private Sub nudBulkChargeTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBulkChargeTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudAbsorbChargeV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAbsorbChargeV.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAbsorbChargeI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAbsorbChargeI.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Calculate the absolute charge current capability with the new maximum percentage.
        Call SubCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudAbsorbChargeI, tbAbsorbChargeI)
    End Sub

    Private Sub nudAbsorbIChange_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAbsorbIChange.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudAbsorbChangeTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAbsorbChangeTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudAbsorbMaxTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAbsorbMaxTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' This handler serves three controls, so a change to Float or Float Return also re-checks
    ''' Initial Return, and sender is whichever of the three changed.
    ''' </summary>
    Private Sub nudInitialReturnVoltage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInitialReturnVoltage.ValueChanged, nudFloatReturn.ValueChanged, nudFloatV.ValueChanged

        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Ensure the Initial Return Voltage setting is kept below the Float and Float Return voltages.
        Call nudInitialReturnVoltage_CheckMaximumAndColour()

    End Sub

    Private Sub nudInitialReturnVoltage_CheckMaximumAndColour()
        'Limits the maximum of the Initial Return Voltage and colour codes it when it is close to that limit.

        'Exit sub if change highlighting is disabled.
        If mConfig.ChangeHighlightingEnabled = False Then Exit Sub


        'The lowest value between float and return, less 0.5%.
        Dim minBetween_FloatAndReturn As Decimal
        ' The cap sits 0.5% below the lower of Float and Float Return, e.g. Float 54.0 and Float
        ' Return 53.0 give 53.0 * 0.995 = 52.735 before RealRound to 1 place.
        minBetween_FloatAndReturn = Math.Min(nudFloatV.Value, nudFloatReturn.Value) * CDec(0.995)
        minBetween_FloatAndReturn = RealRound(minBetween_FloatAndReturn, 1)

        'Limit the Initial Return Voltage to that value.
        nudInitialReturnVoltage.Maximum = minBetween_FloatAndReturn

        'Check if value is close to the lower of the float and return voltages, with a threshold depending on the battery type.
        Dim defaultLowerInitialReturnThresholdPercentageForSystem As Decimal = 0.95 'Default threshold for all other battery types.

        ' The match is on the exact combo box text, so any other wording, including a renamed list
        ' entry, falls back to the 0.95 threshold.
        If cbBatteryType.Text = "Lithium LiFePO4" Or cbBatteryType.Text = "Lithium genZ" Or cbBatteryType.Text = "Custom" Then
            defaultLowerInitialReturnThresholdPercentageForSystem = 0.98 'Lithium and custom batteries use a tighter threshold.
        End If

        ' The warning threshold is below the hard cap, so there is a band that is allowed but
        ' highlighted. With 53.0 as the lower voltage, other batteries warn above 53.0 * 0.95 =
        ' 50.35 and lithium or custom above 53.0 * 0.98 = 51.94, both under the 52.7 cap.
        Dim minBetween_FloatAndReturn_Multiplied As Decimal = Math.Min(nudFloatV.Value, nudFloatReturn.Value) * defaultLowerInitialReturnThresholdPercentageForSystem


        ' Strictly greater than, so a value exactly on the threshold keeps the normal colour.
        If nudInitialReturnVoltage.Value > minBetween_FloatAndReturn_Multiplied Then
            'Value is too high, highlight for easy perception by user.
            nudInitialReturnVoltage.ForeColor = mGLOBALS.Colour_ConfigWarning
        Else
            'Not close to max, use preferred setting.
            nudInitialReturnVoltage.ForeColor = SystemColors.ControlText
        End If

    End Sub

    Private Sub nudInitialReturnSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInitialReturnSoC.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudVacBatteryCharging_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudFloatI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFloatI.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Calculate the absolute charge current capability with the new maximum percentage.
        Call SubCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudFloatI, tbFloatI)
    End Sub

    Private Sub nudEqualiseV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudEqualiseV.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudEqualiseI_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudEqualiseI.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Calculate the absolute charge current capability with the new maximum percentage.
        Call SubCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudEqualiseI, tbEqualiseI)
    End Sub

    Private Sub nudEqualiseTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudEqualiseTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudMinimumCompensationTemperature_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMinimumCompensationTemperature.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudMaximumCompensationTemperature_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMaximumCompensationTemperature.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Reference A is kept at or below Reference B, and the minimum compensation temperature at or
    ''' below A. Raising B's Minimum above B's Value pulls B up, which fires B's handler and in turn
    ''' moves A's Maximum and the maximum compensation temperature's Minimum.
    ''' </summary>
    Private Sub nudReferenceTemperatureA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudReferenceTemperatureA.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Update cross referenced variables.
        nudReferenceTemperatureB.Minimum = sender.value
        ' sender.value is late bound under Option Strict Off, so it only works while this handler
        ' is attached to a NumericUpDown.
        nudMinimumCompensationTemperature.Maximum = sender.value
    End Sub

    ''' <summary>
    ''' Mirror of Reference A: B stays at or above A, and the maximum compensation temperature stays
    ''' at or above B.
    ''' </summary>
    Private Sub nudReferenceTemperatureB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudReferenceTemperatureB.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Update cross referenced variables.
        nudReferenceTemperatureA.Maximum = sender.value
        nudMaximumCompensationTemperature.Minimum = sender.value
    End Sub

    Private Sub nudReferenceATemperatureCoefficent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudReferenceATemperatureCoefficent.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        ' Either coefficient changing recomputes the compensation values, so both handlers must
        ' keep this call after the adjustment step.
        Call UpdateChargerTempCompensationValues()
    End Sub

    Private Sub nudReferenceBTemperatureCoefficent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudReferenceBTemperatureCoefficent.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        Call UpdateChargerTempCompensationValues()
    End Sub
    ''' <summary>
    ''' TextChanged fires on every edit to the text, including typing and assignment from code, not
    ''' only on a list selection.
    ''' </summary>
    Private Sub cbACInputLockout_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbACInputLockout.TextChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpACInputStartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpACInputStartTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpACInputStopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpACInputStopTime.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudACVMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudACVMin.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)


        ' The absolute voltage in the text box is derived from the inverter's AC voltage setting,
        ' so it only stays current while this handler fires.
        Call SubCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudACVMin, tbACVMin)
    End Sub
    Private Sub nudACVMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudACVMax.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        Call SubCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudACVMax, tbACVMax)
    End Sub
    Private Sub nudResyncDelay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudResyncDelay.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudACFreqMin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudACFreqMin.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        ' The absolute frequency limits are derived from the nominal frequency chosen in the combo
        ' box.
        Call SubCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudACFreqMin, tbACFreqMin)
    End Sub
    Private Sub nudACFreqMax_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudACFreqMax.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        Call SubCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudACFreqMax, tbACFreqMax)
    End Sub
    Private Sub nudMaxPeakACVoltage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMaxPeakACVoltage.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        ' CInt rounds the nominal voltage to a whole number, with halves going to the even
        ' neighbour, before the absolute peak is worked out.
        Call SubCalcAbsoluteMaxAcceptablePeakACVoltage(CInt(GetInvertersNominalACVoltageInV(cbInverterModel.Text)), nudMaxPeakACVoltage, tbMaxPeakACVoltage)

    End Sub
    Private Sub nudAlternateMaxPower_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAlternateMaxPower.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Enabling or disabling comes first, so the limit check that follows sees the ratio as it now
    ''' stands.
    ''' </summary>
    Private Sub cbExternalContactorCT_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbExternalContactorCT.TextChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Enable or disable the CT ratio control.
        Call EnableOrDisableExternalCTRatio()

        'Check things are still within range, the permitted range could get lower if disabled.
        Call SetMaximumLimitsForExtensiblePowerSettings()


    End Sub
    Private Sub nudExternalCTRatio_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudExternalCTRatio.ValueChanged
        'Make sure this is a user initiated change.
        Call AdjustSystemForSettingChanging(sender)

        'Enable or disable the CT ratio control.
        Call EnableOrDisableExternalCTRatio()

        'Check things are still within range, the permitted range could get lower if disabled.
        Call SetMaximumLimitsForExtensiblePowerSettings()

    End Sub

    ''' <summary>
    ''' The value and its three labels are enabled or disabled together so the ratio never looks
    ''' editable while it is ignored.
    ''' </summary>
    Friend Sub EnableOrDisableExternalCTRatio()
        'Enable the CT ratio control only if the external contactor CT is enabled.

        Select Case cbExternalContactorCT.Text
            ' Only the exact texts "Disabled" and "Enabled" are acted on; any other text,
            ' including empty, leaves the ratio controls as they were.
            Case "Disabled"
                'Reset and disable the ct ratio.
                nudExternalCTRatio.Value = 50
                nudExternalCTRatio.Enabled = False
                lblExternalCTRatio.Enabled = False
                lblExternalCTRatioRange.Enabled = False
                lblExternalCTRatioRatio.Enabled = False

            Case "Enabled"
                'Enable the ct ratio.
                nudExternalCTRatio.Enabled = True
                lblExternalCTRatio.Enabled = True
                lblExternalCTRatioRange.Enabled = True
                lblExternalCTRatioRatio.Enabled = True

        End Select
    End Sub

    ''' <summary>
    ''' Recomputes the hardware power limits for the selected inverter model, then re-applies them
    ''' to every scheduled and islanding power control.
    ''' </summary>
    Friend Sub SetMaximumLimitsForRegularPowerSettings()
        'Set the limits for maximum control settings.


        mConfig.MaxTransferKW = GetInvertersMaxTransfer(cbInverterModel.Text)
        ' Amps assume a 240 V supply, e.g. 5 kW gives 5000 / 240 = 20.83 A.
        mConfig.MaxTransferA = (mConfig.MaxTransferKW * 1000) / 240
        ' kVA assumes a power factor of 0.8, e.g. 5 kW / 0.8 = 6.25 kVA.
        mConfig.MaxTransferKVA = mConfig.MaxTransferKW / 0.8D

        ' Islanding limits come from the model's AC solar figure, not its transfer figure, but use
        ' the same 240 V and 0.8 conversions.
        mConfig.MaxIslandingKW = GetInvertersMaxACSolar(cbInverterModel.Text)
        mConfig.MaxIslandingA = (mConfig.MaxIslandingKW * 1000) / 240
        mConfig.MaxIslandingKVA = mConfig.MaxIslandingKW / 0.8D


        'Set the maximum transfer power based upon hardware limits (MaxTransfer) and the selected units.
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule1InvDcSupportCapacity,
                         cbSystemSchedule1InvDcSupportCapacityUnits,
                         lblSystemSchedule1InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule2InvDcSupportCapacity,
                         cbSystemSchedule2InvDcSupportCapacityUnits,
                         lblSystemSchedule2InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule3InvDcSupportCapacity,
                         cbSystemSchedule3InvDcSupportCapacityUnits,
                         lblSystemSchedule3InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule4InvDcSupportCapacity,
                         cbSystemSchedule4InvDcSupportCapacityUnits,
                         lblSystemSchedule4InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule5InvDcSupportCapacity,
                         cbSystemSchedule5InvDcSupportCapacityUnits,
                         lblSystemSchedule5InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule6InvDcSupportCapacity,
                         cbSystemSchedule6InvDcSupportCapacityUnits,
                         lblSystemSchedule6InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule7InvDcSupportCapacity,
                         cbSystemSchedule7InvDcSupportCapacityUnits,
                         lblSystemSchedule7InvDcSupportCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule8InvDcSupportCapacity,
                         cbSystemSchedule8InvDcSupportCapacityUnits,
                         lblSystemSchedule8InvDcSupportCapacityRange)

        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule1InvDcChargeCapacity,
                         cbSystemSchedule1InvDcChargeCapacityUnits,
                         lblSystemSchedule1InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule2InvDcChargeCapacity,
                         cbSystemSchedule2InvDcChargeCapacityUnits,
                         lblSystemSchedule2InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule3InvDcChargeCapacity,
                         cbSystemSchedule3InvDcChargeCapacityUnits,
                         lblSystemSchedule3InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule4InvDcChargeCapacity,
                         cbSystemSchedule4InvDcChargeCapacityUnits,
                         lblSystemSchedule4InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule5InvDcChargeCapacity,
                         cbSystemSchedule5InvDcChargeCapacityUnits,
                         lblSystemSchedule5InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule6InvDcChargeCapacity,
                         cbSystemSchedule6InvDcChargeCapacityUnits,
                         lblSystemSchedule6InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule7InvDcChargeCapacity,
                         cbSystemSchedule7InvDcChargeCapacityUnits,
                         lblSystemSchedule7InvDcChargeCapacityRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule8InvDcChargeCapacity,
                         cbSystemSchedule8InvDcChargeCapacityUnits,
                         lblSystemSchedule8InvDcChargeCapacityRange)

        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule1InvDcChargeCapacityViaSoC,
                         cbSystemSchedule1InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule1InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule2InvDcChargeCapacityViaSoC,
                         cbSystemSchedule2InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule2InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule3InvDcChargeCapacityViaSoC,
                         cbSystemSchedule3InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule3InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule4InvDcChargeCapacityViaSoC,
                         cbSystemSchedule4InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule4InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule5InvDcChargeCapacityViaSoC,
                         cbSystemSchedule5InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule5InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule6InvDcChargeCapacityViaSoC,
                         cbSystemSchedule6InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule6InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule7InvDcChargeCapacityViaSoC,
                         cbSystemSchedule7InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule7InvDcChargeCapacityViaSoCRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule8InvDcChargeCapacityViaSoC,
                         cbSystemSchedule8InvDcChargeCapacityViaSoCUnits,
                         lblSystemSchedule8InvDcChargeCapacityViaSoCRange)

        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule1ExportOnDemand,
                         cbSystemSchedule1ExportOnDemandUnits,
                         lblSystemSchedule1ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule2ExportOnDemand,
                         cbSystemSchedule2ExportOnDemandUnits,
                         lblSystemSchedule2ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule3ExportOnDemand,
                         cbSystemSchedule3ExportOnDemandUnits,
                         lblSystemSchedule3ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule4ExportOnDemand,
                         cbSystemSchedule4ExportOnDemandUnits,
                         lblSystemSchedule4ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule5ExportOnDemand,
                         cbSystemSchedule5ExportOnDemandUnits,
                         lblSystemSchedule5ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule6ExportOnDemand,
                         cbSystemSchedule6ExportOnDemandUnits,
                         lblSystemSchedule6ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule7ExportOnDemand,
                         cbSystemSchedule7ExportOnDemandUnits,
                         lblSystemSchedule7ExportOnDemandRange)
        Call CheckAndSetMaximumTransferPowerSetting(nudSystemSchedule8ExportOnDemand,
                         cbSystemSchedule8ExportOnDemandUnits,
                         lblSystemSchedule8ExportOnDemandRange)

        ' Islanding has its own limit and is not capped by the transfer figure.
        Call CheckAndSetMaximumIslandingPowerSetting(nudIslandingPowerLimit,
                         cbIslandingPowerLimitUnits,
                         lblIslandingPowerLimitRange)

        ' The export pre-trip limit is capped separately through the extreme power check.
        Call CheckAndSetMaximumExtremePowerSetting(nudKacoExportPreTripPowerLimit,
                cbKacoExportPreTripPowerLimitUnits,
                lblKacoExportPreTripPowerLimitRange)
    End Sub

#End Region
End Class
