Imports System.Text
Imports System.Math
Imports System.Management
Imports SP_LINK.GlobalttxtMessages

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' All limits assume 240 V single phase and a 0.8 power factor. The mConfig extensible limits
    ''' must be set before the CheckAndSet calls below, because those calls read them.
    ''' </summary>
    Friend Sub SetMaximumLimitsForExtensiblePowerSettings()

        'Sets the maximum base power ranges before considering the extended ranges.
        mConfig.MaxTransferKW = mGLOBALS.GetInvertersMaxTransfer(cbInverterModel.Text)
        ' Example: 10 kW / 240 V = 41.67 A.
        mConfig.MaxTransferA = (mConfig.MaxTransferKW * 1000) / 240
        ' Example: 10 kW / 0.8 = 12.5 kVA.
        mConfig.MaxTransferKVA = mConfig.MaxTransferKW / 0.8D


        ' With a CT on newer settings versions, the limit is the larger of the inverter transfer
        ' rating and the CT rating, so a small CT never lowers it. Example: CT ratio 100 gives 24
        ' kW, 100 A and 30 kVA.
        If cbExternalContactorCT.Text = "Enabled" And InverterConfigurationSettingsVersionNumber >= 29 Then
            'if the CT ratio was smaller than the base then we would already have set the limit to this extend
            'leave as a whole over reporting of the system
            mConfig.ACSourcePowerExtensibleMaxKW = Math.Max(mConfig.MaxTransferKW, (240 * nudExternalCTRatio.Value) / 1000)
            ' The CT ratio is taken directly as the amp limit.
            mConfig.ACSourcePowerExtensibleMaxA = Math.Max(mConfig.MaxTransferA, nudExternalCTRatio.Value)
            mConfig.ACSourcePowerExtensibleMaxKVA = Math.Max(mConfig.MaxTransferKVA, mConfig.ACSourcePowerExtensibleMaxKW / 0.8D)

        ElseIf cbExternalContactorCT.Text = "Enabled" Then
            'as a hard coded value I want this to be single phase
            mConfig.ACSourcePowerExtensibleMaxKW = 50
            ' 208.3 A is 50 kW at 240 V, and 62.5 kVA is 50 kW / 0.8, keeping the same conventions
            ' as above.
            mConfig.ACSourcePowerExtensibleMaxA = 208.3
            mConfig.ACSourcePowerExtensibleMaxKVA = 62.5
        Else
            'as no CT in place then extendible maximum is the max transfer
            mConfig.ACSourcePowerExtensibleMaxKW = mConfig.MaxTransferKW
            mConfig.ACSourcePowerExtensibleMaxA = mConfig.MaxTransferA
            mConfig.ACSourcePowerExtensibleMaxKVA = mConfig.MaxTransferKVA
        End If

        'Now limit positive values - even though choice of higher showed for most users to prevent it looking confusing
        CheckAndSetMaximumExtensiblePowerSetting(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, lblPrimaryMaxPowerRange)
        CheckAndSetMaximumExtensiblePowerSetting(nudAlternateMaxPower, cbAlternateMaxPowerUnits, lblAlternateMaxPowerRange)

        ' Schedule capacities use zero as their minimum. Primary and alternate power keep the
        ' default False.
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule1AcInputCapacity, cbSystemSchedule1AcInputCapacityUnits, lblSystemSchedule1AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule2AcInputCapacity, cbSystemSchedule2AcInputCapacityUnits, lblSystemSchedule2AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule3AcInputCapacity, cbSystemSchedule3AcInputCapacityUnits, lblSystemSchedule3AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule4AcInputCapacity, cbSystemSchedule4AcInputCapacityUnits, lblSystemSchedule4AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule5AcInputCapacity, cbSystemSchedule5AcInputCapacityUnits, lblSystemSchedule5AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule6AcInputCapacity, cbSystemSchedule6AcInputCapacityUnits, lblSystemSchedule6AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule7AcInputCapacity, cbSystemSchedule7AcInputCapacityUnits, lblSystemSchedule7AcInputCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule8AcInputCapacity, cbSystemSchedule8AcInputCapacityUnits, lblSystemSchedule8AcInputCapacityRange, True)


        'Now limit negative values - even though choice of higher for most users to prevent it looking confusing
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule1AcExportCapacity, cbSystemSchedule1AcExportCapacityUnits, lblSystemSchedule1AcExportCapacityRange, True)
        ' Export capacities are capped by the same positive extensible limit as the inputs.
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule2AcExportCapacity, cbSystemSchedule2AcExportCapacityUnits, lblSystemSchedule2AcExportCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule3AcExportCapacity, cbSystemSchedule3AcExportCapacityUnits, lblSystemSchedule3AcExportCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule4AcExportCapacity, cbSystemSchedule4AcExportCapacityUnits, lblSystemSchedule4AcExportCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule5AcExportCapacity, cbSystemSchedule5AcExportCapacityUnits, lblSystemSchedule5AcExportCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule6AcExportCapacity, cbSystemSchedule6AcExportCapacityUnits, lblSystemSchedule6AcExportCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule7AcExportCapacity, cbSystemSchedule7AcExportCapacityUnits, lblSystemSchedule7AcExportCapacityRange, True)
        CheckAndSetMaximumExtensiblePowerSetting(nudSystemSchedule8AcExportCapacity, cbSystemSchedule8AcExportCapacityUnits, lblSystemSchedule8AcExportCapacityRange, True)


    End Sub

    ''' <summary>
    ''' Caps a power control at the extensible limit for its selected unit. It only ever lowers the
    ''' value, and a value already under the limit is kept. Unit text other than exactly "kW", "A"
    ''' or "kVA" leaves value, maximum and label unchanged.
    ''' </summary>
    Private Sub CheckAndSetMaximumExtensiblePowerSetting(ByRef NudPowerValue As NumericUpDown, cbPowerUnits As AntiScrollComboBox, ByRef lblRangeLabel As Label, Optional UseZeroAsMinimum As Boolean = False)

        Dim OriginalMaxTransfer As Decimal

        ' The value is clamped first, so it is already inside the new limit when Maximum is
        ' lowered.
        Select Case cbPowerUnits.Text
            Case "kW"
                OriginalMaxTransfer = mConfig.ACSourcePowerExtensibleMaxKW
            Case "A"
                OriginalMaxTransfer = mConfig.ACSourcePowerExtensibleMaxA
            Case "kVA"
                OriginalMaxTransfer = mConfig.ACSourcePowerExtensibleMaxKVA
            Case Else
                Exit Sub
        End Select


        'Ensure any exisiting (default) value is not above the limit
        If NudPowerValue.Value > OriginalMaxTransfer Then NudPowerValue.Value = OriginalMaxTransfer

        'Now set the new limit
        NudPowerValue.Maximum = OriginalMaxTransfer

        'Now do any range limiting for the current language and range
        DoACUnitsPowerConversion(NudPowerValue, cbPowerUnits, lblRangeLabel, UseZeroAsMinimum, True, False, False, False)


    End Sub

    ''' <summary>
    ''' Same as the extensible version, but capped at the base transfer rating with no CT extension,
    ''' and with zero as the minimum.
    ''' </summary>
    Private Sub CheckAndSetMaximumTransferPowerSetting(ByRef NudPowerValue As NumericUpDown, cbPowerUnits As AntiScrollComboBox, ByRef lblRangeLabel As Label)

        Dim OriginalMaxTransfer As Decimal

        Select Case cbPowerUnits.Text
            Case "kW"
                OriginalMaxTransfer = mConfig.MaxTransferKW
            Case "A"
                OriginalMaxTransfer = mConfig.MaxTransferA
            Case "kVA"
                OriginalMaxTransfer = mConfig.MaxTransferKVA
            Case Else
                Exit Sub
        End Select


        'Ensure any exisiting (default) value is not above the max transfer limit
        If NudPowerValue.Value > OriginalMaxTransfer Then NudPowerValue.Value = OriginalMaxTransfer

        'Now set the new limit
        NudPowerValue.Maximum = OriginalMaxTransfer

        'Now do any range limiting for the current language and range
        DoACUnitsPowerConversion(NudPowerValue, cbPowerUnits, lblRangeLabel, True, False, False, False, False)


    End Sub

    ''' <summary>
    ''' Caps at the islanding limits in mConfig, which this method does not compute.
    ''' </summary>
    Private Sub CheckAndSetMaximumIslandingPowerSetting(ByRef NudPowerValue As NumericUpDown, cbPowerUnits As AntiScrollComboBox, ByRef lblRangeLabel As Label)

        Dim OriginalMaxTransfer As Decimal

        Select Case cbPowerUnits.Text
            Case "kW"
                OriginalMaxTransfer = mConfig.MaxIslandingKW
            Case "A"
                OriginalMaxTransfer = mConfig.MaxIslandingA
            Case "kVA"
                OriginalMaxTransfer = mConfig.MaxIslandingKVA
            Case Else
                Exit Sub
        End Select


        'Ensure any exisiting (default) value is not above the max transfer limit
        If NudPowerValue.Value > OriginalMaxTransfer Then NudPowerValue.Value = OriginalMaxTransfer

        'Now set the new limit
        NudPowerValue.Maximum = OriginalMaxTransfer

        'Now do any range limiting for the current language and range
        DoACUnitsPowerConversion(NudPowerValue, cbPowerUnits, lblRangeLabel, False, False, False, True, False)


    End Sub

    ''' <summary>
    ''' Fixed ceiling independent of inverter model. 1041.67 A is 250 kW at 240 V, and 312.5 kVA is
    ''' 250 / 0.8.
    ''' </summary>
    Private Sub CheckAndSetMaximumExtremePowerSetting(ByRef NudPowerValue As NumericUpDown, cbPowerUnits As AntiScrollComboBox, ByRef lblRangeLabel As Label)

        Dim OriginalMaxTransfer As Decimal

        Select Case cbPowerUnits.Text
            Case "kW"
                OriginalMaxTransfer = 250
            Case "A"
                OriginalMaxTransfer = 1041.6666666666666666666666667D
            Case "kVA"
                OriginalMaxTransfer = 312.5
            Case Else
                Exit Sub
        End Select


        'Ensure any exisiting (default) value is not above the max transfer limit
        If NudPowerValue.Value > OriginalMaxTransfer Then NudPowerValue.Value = OriginalMaxTransfer

        'Now set the new limit
        NudPowerValue.Maximum = OriginalMaxTransfer

        'Now do any range limiting for the current language and range
        DoACUnitsPowerConversion(NudPowerValue, cbPowerUnits, lblRangeLabel, True, False, True, False, False)


    End Sub

    Private Sub nudAlternativeACVMin_ValueChanged(sender As Object, e As EventArgs) Handles nudAlternativeACVMin.ValueChanged

        ' The change is flagged before the limit text is recalculated.
        AdjustSystemForSettingChanging(sender)

        ' calculates acceptable limits of minimum volts
        subCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudAlternativeACVMin, tbAlternativeACVMin)

        ' Values below -15 are shown in red as a warning only. The value itself is not changed.
        If nudAlternativeACVMin.Value < -15 Then

            nudAlternativeACVMin.ForeColor = Color.Red
            tbAlternativeACVMin.ForeColor = Color.Red
            tbAlternativeACVMin.BackColor = tbAlternativeACVMin.BackColor

        Else
            nudAlternativeACVMin.ForeColor = SystemColors.ControlText
            tbAlternativeACVMin.ForeColor = SystemColors.ControlText
            tbAlternativeACVMin.BackColor = tbAlternativeACVMin.BackColor

        End If

    End Sub

    Private Sub nudAlternativeACVMax_ValueChanged(sender As Object, e As EventArgs) Handles nudAlternativeACVMax.ValueChanged

        AdjustSystemForSettingChanging(sender)

        'calculates acceptable limits of maximum volts
        subCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudAlternativeACVMax, tbAlternativeACVMax)

    End Sub

    Private Sub nudAlternativeACFreqMin_ValueChanged(sender As Object, e As EventArgs) Handles nudAlternativeACFreqMin.ValueChanged

        AdjustSystemForSettingChanging(sender)

        ' calculates acceptable limits of minimum frequency
        subCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudAlternativeACFreqMin, tbAlternativeACFreqMin)

    End Sub

    Private Sub nudAlternativeACFreqMax_ValueChanged(sender As Object, e As EventArgs) Handles nudAlternativeACFreqMax.ValueChanged

        AdjustSystemForSettingChanging(sender)

        ' calculates acceptable limits of maximum frequency
        subCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudAlternativeACFreqMax, tbAlternativeACFreqMax)

    End Sub

    ''' <summary>
    ''' This handler only flags the change for all of these controls. Enabling dependent controls is
    ''' done by the parameterless subs below, on each mode box's SelectedIndexChanged.
    ''' </summary>
    Private Sub cbPowerQualityMode_TextChanged(sender As Object, e As EventArgs) Handles nudVacBatteryCharging100Percent.ValueChanged, nudVacBatteryCharging0Percent.ValueChanged, nudExportRampTime.ValueChanged, nudGenerationManagementRampUp.ValueChanged, nudGenerationManagementRampDown.ValueChanged, cbGenerationManagementMode.TextChanged,
        nudGenerationManagementMaximumExportPower.ValueChanged, nudGenerationManagementMinimumSoc.ValueChanged, cbVoltVarMode.TextChanged, nudVoltVarHighVoltageStop.ValueChanged, nudLaggingVarMax.ValueChanged, nudLeadingVarMax.ValueChanged, nudVoltVarLowVoltageStart.ValueChanged, nudVoltVarHighVoltageStart.ValueChanged, nudVoltVarLowVoltageStop.ValueChanged,
        cbDrmSource.TextChanged, cbDrmMode.TextChanged, nudDrm3ReactivePower.ValueChanged, nudDrm7ReactivePower.ValueChanged, cbVoltageBalanceMode.TextChanged, cbCosPowerFactorEnd.TextChanged, nudCosPowerFactorEnd.ValueChanged, cbCosMode.TextChanged, cbVoltWattMode.TextChanged, nudVoltWattVoltageStop.ValueChanged, nudVoltWattVoltageStart.ValueChanged, nudChargeLowFrequencyRampEnd.ValueChanged,
        cbChargeReductionMode.TextChanged, cbExportReductionMode.TextChanged, cbVoltageReductionMode.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' Keeps Start + VoltWattVarSeparation &lt;= Stop by raising Stop. For example, with a
    ''' separation of 2 and Start at 253, Stop is pushed to 255. The comparison is done in Single,
    ''' not Decimal.
    ''' </summary>
    Private Sub nudVoltWattVoltageStart_ValueChanged()

        ' This subrouine will make sure that the calue of VoltWattVarSeparation is mantained between Start and Stop values
        If System.Convert.ToSingle(nudVoltWattVoltageStart.Value) + VoltWattVarSeparation > System.Convert.ToSingle(nudVoltWattVoltageStop.Value) Then
            mGLOBALS.FitNumericUpDown(nudVoltWattVoltageStop, System.Convert.ToSingle(nudVoltWattVoltageStart.Value) + VoltWattVarSeparation)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the Start rule: a lowered Stop pushes Start down to keep the separation.
    ''' </summary>
    Private Sub nudVoltWattVoltageStop_ValueChanged()

        ' This subrouine will make sure that the calue of VoltWattVarSeparation is mantained between Start and Stop values
        If System.Convert.ToSingle(nudVoltWattVoltageStop.Value) - VoltWattVarSeparation < System.Convert.ToSingle(nudVoltWattVoltageStart.Value) Then
            mGLOBALS.FitNumericUpDown(nudVoltWattVoltageStart, System.Convert.ToSingle(nudVoltWattVoltageStop.Value) - VoltWattVarSeparation)
        End If
    End Sub

    ''' <summary>
    ''' On the low side, Stop sits below Start. Stop + separation &lt;= Start is kept by raising
    ''' Start.
    ''' </summary>
    Private Sub nudVoltVarLowVoltageStop_ValueChanged()

        ' This subrouine will make sure that the calue of VoltWattVarSeparation is mantained between Start and Stop values
        If System.Convert.ToSingle(nudVoltVarLowVoltageStop.Value) + VoltWattVarSeparation > System.Convert.ToSingle(nudVoltVarLowVoltageStart.Value) Then
            mGLOBALS.FitNumericUpDown(nudVoltVarLowVoltageStart, System.Convert.ToSingle(nudVoltVarLowVoltageStop.Value) + VoltWattVarSeparation)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the low Stop rule: lowering Start pushes Stop down.
    ''' </summary>
    Private Sub nudVoltVarLowVoltageStart_ValueChanged()

        ' This subrouine will make sure that the calue of VoltWattVarSeparation is mantained between Start and Stop values
        If System.Convert.ToSingle(nudVoltVarLowVoltageStart.Value) - VoltWattVarSeparation < System.Convert.ToSingle(nudVoltVarLowVoltageStop.Value) Then
            mGLOBALS.FitNumericUpDown(nudVoltVarLowVoltageStop, System.Convert.ToSingle(nudVoltVarLowVoltageStart.Value) - VoltWattVarSeparation)
        End If
    End Sub

    ''' <summary>
    ''' On the high side, Start sits below Stop. Raising Start pushes Stop up.
    ''' </summary>
    Private Sub nudVoltVarHighVoltageStart_ValueChanged()

        ' This subrouine will make sure that the calue of VoltWattVarSeparation is mantained between Start and Stop values
        If System.Convert.ToSingle(nudVoltVarHighVoltageStart.Value) + VoltWattVarSeparation > System.Convert.ToSingle(nudVoltVarHighVoltageStop.Value) Then
            mGLOBALS.FitNumericUpDown(nudVoltVarHighVoltageStop, System.Convert.ToSingle(nudVoltVarHighVoltageStart.Value) + VoltWattVarSeparation)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the high Start rule: lowering Stop pushes Start down.
    ''' </summary>
    Private Sub nudVoltVarHighVoltageStop_ValueChanged()

        ' This subrouine will make sure that the calue of VoltWattVarSeparation is mantained between Start and Stop values
        If System.Convert.ToSingle(nudVoltVarHighVoltageStop.Value) - VoltWattVarSeparation < System.Convert.ToSingle(nudVoltVarHighVoltageStart.Value) Then
            mGLOBALS.FitNumericUpDown(nudVoltVarHighVoltageStart, System.Convert.ToSingle(nudVoltVarHighVoltageStop.Value) - VoltWattVarSeparation)
        End If
    End Sub

    ''' <summary>
    ''' Any export power change recalculates both the minimum SoC limit and the export power limit.
    ''' </summary>
    Private Sub nudGenerationManagementMaximumExportPower_ValueChanged()

        CalculateMinSocForGenerationManagement()

    End Sub

    ''' <summary>
    ''' Minimum SoC = 100 * export kW * phases * ramp-down seconds / 3600 / 2 / battery size, plus
    ''' the shutdown SoC. Example: 5 kW, 3 phases, 60 s, battery 10 gives 1.25, stored as 1, plus a
    ''' shutdown of 20 gives 21 %. The value is rounded to a whole percent because it is held in an
    ''' Integer.
    ''' </summary>
    Sub CalculateMinSocForGenerationManagement()

        ' if battery size is 0 ( no battery ) then exit sub
        If nudBatterySize.Value = 0 Then Exit Sub

        ' if GenerationManagement is disabled then exit sub
        If cbGenerationManagementMode.Text = "Disabled" Then Exit Sub

        ' set var for calc
        Dim FocusMax As Single = mGLOBALS.GetInverters25DegPowerRatingInkW(cbInverterModel.Text) * 1.2 'This if for Generation Management not system schedule 8

        ' Truncates to one decimal place, never rounding up. Example: a 4.6 kW rating gives 5.52,
        ' which becomes 5.5.
        FocusMax = Int(FocusMax * 10) / 10

        Dim phaseCount As Integer

        ' Export power is per phase, so the SoC need scales with phase count. "Disabled" and any
        ' unlisted text count as one phase.
        Select Case cbAdvancedMultiPhaseStructure.Text
            Case "Multi Single Phase"
                phaseCount = 1
            Case "Two Phase (120°)"
                phaseCount = 2                          'Added 20/10/2017 for 120 deg.
            Case "Three Phase"
                phaseCount = 3
            Case "Three Phase + Split"
                phaseCount = 3
            Case "Split Phase (180°)"
                phaseCount = 2
            Case Else
                phaseCount = 1
        End Select

        ' Depth Of Discharge Management (Generation Management) minimum SoC = 100 * maximum power charging * 're-ramp up time / 2 divided by (home bank capacity * 1000)
        Dim minSoCcalculatedValue As Integer = (100 * nudGenerationManagementMaximumExportPower.Value * phaseCount * nudGenerationManagementRampDown.Value) / 3600 / 2 / fnCalcBatterykW()
        ' the calculation is adapted to get the shut down value included
        minSoCcalculatedValue = minSoCcalculatedValue + nudStatOfChargeShutdownSoC.Value

        'minimum = 0 not 1 to allow for discharge
        minSoCcalculatedValue = Math.Max(minSoCcalculatedValue, 0)

        ' If the SoC needed to ride through the ramp-down fits under the SoC control's maximum, it
        ' becomes that control's minimum. Otherwise the formula is inverted and the export power
        ' maximum is lowered instead, so the current minimum SoC still covers the ramp.
        If minSoCcalculatedValue <= nudGenerationManagementMinimumSoc.Maximum Then
            ' The upper bound in this label is fixed text. It is not read from the control's
            ' Maximum.
            lblGenerationManagementMinimumSocRange.Text = "[" & Format(minSoCcalculatedValue, "0.0") & " - 99 %]"
            mGLOBALS.SafelySetNudMinimum(nudGenerationManagementMinimumSoc, minSoCcalculatedValue)
            mGLOBALS.SafelySetNudMaximum(nudGenerationManagementMaximumExportPower, FocusMax)

            Dim units As String = "]"
            ' "per phase" matches the phaseCount scaling above. Only "Disabled" and "Multi Single
            ' Phase" show a plain kW range.
            If Not (cbAdvancedMultiPhaseStructure.Text = "Disabled") And Not (cbAdvancedMultiPhaseStructure.Text = "Multi Single Phase") Then units = " per phase]"
            lblGenerationManagementMaximumExportPowerRange.Text = "[0.0 - " & Format(FocusMax, "0.0") & " kW" & units
        Else

            ' See if lower maximum can give a high enough SOC
            Dim maxExportCalculatedValue As Single = ((nudGenerationManagementMinimumSoc.Value - nudStatOfChargeShutdownSoC.Value) / 100 / nudGenerationManagementRampDown.Value * 3600 * 2 * fnCalcBatterykW() / phaseCount)
            ' Rounds down to 0.1 kW so the limit never exceeds the computed value. Example: (30 -
            ' 20) / 100 / 60 * 3600 * 2 * 10 / 3 = 40.0 kW. It is then capped by FocusMax.
            maxExportCalculatedValue = Int(maxExportCalculatedValue * 10) / 10

            mGLOBALS.SafelySetNudMaximum(nudGenerationManagementMaximumExportPower, Math.Min(maxExportCalculatedValue, FocusMax))

        End If
    End Sub

    ''' <summary>
    ''' Controls are enabled only when the text is exactly "Enabled". Any other text, including
    ''' empty, disables them.
    ''' </summary>
    Private Sub cbVoltageReductionMode_TextChanged()
        Dim btmp As Boolean
        btmp = (cbVoltageReductionMode.Text = "Enabled")
        lblVacBatteryCharging0Percent.Enabled = btmp
        lblVacBatteryCharging0PercentRange.Enabled = btmp
        nudVacBatteryCharging0Percent.Enabled = btmp
        lblVacBatteryCharging100Percent.Enabled = btmp
        lblVacBatteryCharging100PercentRange.Enabled = btmp
        nudVacBatteryCharging100Percent.Enabled = btmp
    End Sub

    Private Sub cbExportReductionMode_TextChanged()
        Dim btmp As Boolean
        btmp = (cbExportReductionMode.Text = "Enabled")
        lblExportHighFrequencyRampEnd.Enabled = btmp
        lblExportHighFrequencyRampEndRange.Enabled = btmp
        nudExportHighFrequencyRampEnd.Enabled = btmp
    End Sub

    Private Sub cbChargeReductionMode_TextChanged()
        Dim btmp As Boolean
        btmp = (cbChargeReductionMode.Text = "Enabled")
        lblChargeLowFrequencyRampEnd.Enabled = btmp
        lblChargeLowFrequencyRampEndRange.Enabled = btmp
        nudChargeLowFrequencyRampEnd.Enabled = btmp
    End Sub

    Private Sub cbDrmMode_TextChanged()
        Dim btmp As Boolean
        btmp = (cbDrmMode.Text = "Enabled")
        lblDrmSource.Enabled = btmp
        cbDrmSource.Enabled = btmp
        lblDrm3ReactivePower.Enabled = btmp
        lblDrm3ReactivePowerRange.Enabled = btmp
        nudDrm3ReactivePower.Enabled = btmp
        lblDrm7ReactivePower.Enabled = btmp
        lblDrm7ReactivePowerRange.Enabled = btmp
        nudDrm7ReactivePower.Enabled = btmp
    End Sub

    ''' <summary>
    ''' This reads Text, which holds the newly selected item.
    ''' </summary>
    Private Sub cbVoltWattMode_SelectedIndexChanged() Handles cbVoltWattMode.SelectedIndexChanged
        Dim btmp As Boolean
        btmp = (cbVoltWattMode.Text = "Enabled")
        lblVoltWattVoltageStart.Enabled = btmp
        lblVoltWattVoltageStartRange.Enabled = btmp
        nudVoltWattVoltageStart.Enabled = btmp
        lblVoltWattVoltageStop.Enabled = btmp
        lblVoltWattVoltageStopRange.Enabled = btmp
        nudVoltWattVoltageStop.Enabled = btmp

    End Sub

    Private Sub cbVoltVarMode_SelectedIndexChanged() Handles cbVoltVarMode.SelectedIndexChanged
        Dim btmp As Boolean
        btmp = (cbVoltVarMode.Text = "Enabled")
        lblVoltVarLowVoltageStop.Enabled = btmp
        lblVoltVarLowVoltageStopRange.Enabled = btmp
        nudVoltVarLowVoltageStop.Enabled = btmp
        lblVoltVarLowVoltageStart.Enabled = btmp
        lblVoltVarLowVoltageStartRange.Enabled = btmp
        nudVoltVarLowVoltageStart.Enabled = btmp
        lblVoltVarHighVoltageStart.Enabled = btmp
        lblVoltVarHighVoltageStartRange.Enabled = btmp
        nudVoltVarHighVoltageStart.Enabled = btmp
        lblVoltVarHighVoltageStop.Enabled = btmp
        lblVoltVarHighVoltageStopRange.Enabled = btmp
        nudVoltVarHighVoltageStop.Enabled = btmp
        lblLeadingVarMax.Enabled = btmp
        lblLeadingVarMaxRange.Enabled = btmp
        nudLeadingVarMax.Enabled = btmp
        lblLaggingVarMax.Enabled = btmp
        lblLaggingVarMaxRange.Enabled = btmp
        nudLaggingVarMax.Enabled = btmp
    End Sub

    Private Sub cbCosMode_SelectedIndexChanged() Handles cbCosMode.SelectedIndexChanged
        Dim btmp As Boolean
        btmp = (cbCosMode.Text = "Enabled")
        lblCosPowerFactorEnd.Enabled = btmp
        lblCosPowerFactorEndRange.Enabled = btmp
        nudCosPowerFactorEnd.Enabled = btmp
        cbCosPowerFactorEnd.Enabled = btmp

    End Sub

    Private Sub cbVoltageBalanceMode_SelectedIndexChanged() Handles cbVoltageBalanceMode.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enables the two Generation Management controls that CalculateMinSocForGenerationManagement
    ''' reads and limits.
    ''' </summary>
    Private Sub cbGenerationManagementMode_SelectedIndexChanged() Handles cbGenerationManagementMode.SelectedIndexChanged
        Dim btmp As Boolean
        btmp = (cbGenerationManagementMode.Text = "Enabled")
        lblGenerationManagementMinimumSoc.Enabled = btmp
        lblGenerationManagementMinimumSocRange.Enabled = btmp
        nudGenerationManagementMinimumSoc.Enabled = btmp
        lblGenerationManagementMaximumExportPower.Enabled = btmp
        lblGenerationManagementMaximumExportPowerRange.Enabled = btmp
        nudGenerationManagementMaximumExportPower.Enabled = btmp
    End Sub

    Private Sub cbGeneratorControl_textchanged(sender As Object, e As EventArgs) Handles cbGeneratorControl.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbGeneratorAvailable_textchanged(sender As Object, e As EventArgs) Handles cbGeneratorAvailable.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudGeneratorMinimumRunTime_ValueChanged(sender As Object, e As EventArgs) Handles nudGeneratorMinimumRunTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudGeneratorStartDelay_ValueChanged(sender As Object, e As EventArgs) Handles nudGeneratorStartDelay.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudGeneratorStartTime_ValueChanged(sender As Object, e As EventArgs) Handles nudGeneratorStartTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudGeneratorWarmUp_ValueChanged(sender As Object, e As EventArgs) Handles nudGeneratorWarmUp.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudGeneratorCoolDown_ValueChanged(sender As Object, e As EventArgs) Handles nudGeneratorCoolDown.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudGeneratorWaitExternalACTime_ValueChanged(sender As Object, e As EventArgs) Handles nudGeneratorWaitExternalACTime.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudPreSynchGeneratorWarmUp_ValueChanged(sender As Object, e As EventArgs) Handles nudPreSynchGeneratorWarmUp.ValueChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbOveridePartialSoCStop_textchanged(sender As Object, e As EventArgs) Handles cbOveridePartialSoCStop.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

End Class
