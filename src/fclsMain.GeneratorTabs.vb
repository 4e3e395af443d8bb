' Routes change events from the generator, AC input, charger lockout, shutdown, equalise, beeper,
' logging and port setting controls on the main form into one shared routine,
' AdjustSystemForSettingChanging, passing the changed control as sender. Most handlers do nothing
' else. The four generator schedule stop-time combos also call DisableOrEnableGeneratorStopTimes,
' and the four AC input schedule power spinners also call subCalcFractionOfInvertersRatedPower
' with the primary maximum power controls. The year-to-date roll-over picker moves a 29 February
' choice to 1 March before reporting. The port-selection handler for the L2–L4 combos sets all
' four zero-percent AC-coupled output selections from the port texts, then reports the change and
' runs three follow-up routines, unless DoNotUpdateComHighlighting is set.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on the roll-over handler below can bind to its
    ''' ValueChanged event; that handler reads this picker's value and may rewrite it.
    ''' </summary>
    Friend WithEvents dtpYearToDateRollOverDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Primary zero-percent AC-coupled output selector; the port-selection handler at the end of
    ''' this file disables it and sets its text to either "Digital Control Output 3" or "None",
    ''' based on the primary port combo's text.
    ''' </summary>
    Friend WithEvents cbZeroPercentAcCoupledOutput As SP_LINK.AntiScrollComboBox
    ''' <summary>
    ''' Label for the primary zero-percent output selector; the port-selection handler disables it
    ''' together with the L2 to L4 labels every time it runs.
    ''' </summary>
    Friend WithEvents lblZeroPercentAcCoupledOutput As System.Windows.Forms.Label

    ''' <summary>
    ''' This is the pattern nearly every handler here follows: the control that raised the event is
    ''' passed on unchanged as sender, so AdjustSystemForSettingChanging receives the changed
    ''' control itself; the handler holds no state of its own and does no checking of the value.
    ''' </summary>
    Private Sub nudAcLoadHoldOn_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAcLoadHoldOn.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Numeric spinners report through ValueChanged, which fires for each change of Value, whether
    ''' the user made it or code assigned it.
    ''' </summary>
    Private Sub nudStopSoCOverridePeriodicFloat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudStopSoCOverridePeriodicFloat.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Combo boxes here are wired to TextChanged rather than SelectedIndexChanged, so any change to
    ''' the shown text, typed or assigned from code, is reported.
    ''' </summary>
    Private Sub cbGenLockOut_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGenLockOut.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The start and stop pickers of the lockout window are reported separately, so editing both
    ''' ends of the window produces two calls, one per picker.
    ''' </summary>
    Private Sub dtpGenLockOutStartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGenLockOutStartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGenLockOutStopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGenLockOutStopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The night-assist period has an enable combo, a start/stop time pair and a start/stop SoC
    ''' pair, and each control forwards on its own.
    ''' </summary>
    Private Sub cbSoCNightAssistPeriod_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSoCNightAssistPeriod.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpSoCNightAssistPeriodStartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSoCNightAssistPeriodStartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpSoCNightAssistPeriodStopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSoCNightAssistPeriodStopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The start and stop SoC spinners are each reported alone; nothing in this file compares the
    ''' start value with the stop value.
    ''' </summary>
    Private Sub nudSoCNightAssistPeriodStartSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSoCNightAssistPeriodStartSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSoCNightAssistPeriodStopSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSoCNightAssistPeriodStopSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The normal period has only a start and stop SoC pair here, with no enable combo or time
    ''' pickers wired in this file.
    ''' </summary>
    Private Sub nudNormalPeriodStartSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNormalPeriodStartSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudNormalPeriodStopSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudNormalPeriodStopSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The renew-assist period repeats the night-assist layout: enable combo, start/stop times and
    ''' start/stop SoC, each forwarded individually.
    ''' </summary>
    Private Sub cbSoCRenewAssistPeriod_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSoCRenewAssistPeriod.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpSoCRenewAssistPeriodStartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSoCRenewAssistPeriodStartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpSoCRenewAssistPeriodStopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSoCRenewAssistPeriodStopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSoCRenewAssistPeriodStartSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSoCRenewAssistPeriodStartSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSoCRenewAssistPeriodStopSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSoCRenewAssistPeriodStopSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Control names keep the spelling Preffered as declared on the form, and the Handles clauses
    ''' must match those names exactly to bind.
    ''' </summary>
    Private Sub cbSoCRenewPrefferedPeriod_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSoCRenewPrefferedPeriod.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpSoCRenewPrefferedPeriodStartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSoCRenewPrefferedPeriodStartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpSoCRenewPrefferedPeriodStopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpSoCRenewPrefferedPeriodStopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The preferred-period SoC spinners follow the same single-call forwarding as the assist
    ''' periods above.
    ''' </summary>
    Private Sub nudSoCRenewPrefferedPeriodStartSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSoCRenewPrefferedPeriodStartSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSoCRenewPrefferedPeriodStopSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSoCRenewPrefferedPeriodStopSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The 5- and 15-minute average battery power triggers each pair an enable combo with a numeric
    ''' spinner, and both controls of a pair forward the same way.
    ''' </summary>
    Private Sub cb5MinAveBatteryPowerToStartGen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb5MinAveBatteryPowerToStartGen.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nud5MinuteAverageBatteryToStartGenerator_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud5MinuteAverageBatteryToStartGenerator.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cb15MinAveBatteryPowerToStartGen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb15MinAveBatteryPowerToStartGen.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nud15MinuteAverageBatteryToStartGenerator_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud15MinuteAverageBatteryToStartGenerator.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The generator exercise settings are an enable combo, a start time and a maximum-days
    ''' spinner, each forwarded individually.
    ''' </summary>
    Private Sub cbGeneratorExercise_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorExercise.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorStartTimeExercise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorStartTimeExercise.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudGeneratorMaxDaysExercise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudGeneratorMaxDaysExercise.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbBattMidPointStartGenerator_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBattMidPointStartGenerator.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The no-load and full-load low battery start thresholds are separate spinners, each reported
    ''' alone.
    ''' </summary>
    Private Sub nudLowBatteryToStartGenNoLoad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLowBatteryToStartGenNoLoad.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudLowBatteryToStartGenFullLoad_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLowBatteryToStartGenFullLoad.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The low-SoC start trigger has an enable combo plus start and stop SoC spinners.
    ''' </summary>
    Private Sub cbLowSoCToStartGen_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbLowSoCToStartGen.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudLowSoCToStartGenStartSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLowSoCToStartGenStartSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudLowSoCToStartGenStopSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLowSoCToStartGenStopSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Generator schedules 1 to 4 each have an enable combo, a day combo, start and stop pickers
    ''' and a stop-time combo; only the stop-time combo does extra work.
    ''' </summary>
    Private Sub cbGeneratorSchedule1_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule1.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorSchedule1Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule1Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule1StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule1StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule1StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule1StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The change is reported first, and then DisableOrEnableGeneratorStopTimes runs with the same
    ''' sender, which is the only argument it is given.
    ''' </summary>
    Private Sub cbGeneratorSchedule1StopTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule1StopTime.TextChanged
        AdjustSystemForSettingChanging(sender)
        DisableOrEnableGeneratorStopTimes(sender)
    End Sub

    Private Sub cbGeneratorSchedule2_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule2.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorSchedule2Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule2Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule2StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule2StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule2StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule2StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' This is the same two-step as schedule 1, for schedule 2's stop-time combo.
    ''' </summary>
    Private Sub cbGeneratorSchedule2StopTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule2StopTime.TextChanged
        AdjustSystemForSettingChanging(sender)
        DisableOrEnableGeneratorStopTimes(sender)
    End Sub

    Private Sub cbGeneratorSchedule3_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule3.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorSchedule3Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule3Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule3StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule3StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule3StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule3StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' This is the same two-step for schedule 3.
    ''' </summary>
    Private Sub cbGeneratorSchedule3StopTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule3StopTime.TextChanged
        AdjustSystemForSettingChanging(sender)
        DisableOrEnableGeneratorStopTimes(sender)
    End Sub

    Private Sub cbGeneratorSchedule4_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorSchedule4Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule4Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule4StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule4StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpGeneratorSchedule4StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpGeneratorSchedule4StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' This is the same two-step for schedule 4; all four stop-time combos share
    ''' DisableOrEnableGeneratorStopTimes.
    ''' </summary>
    Private Sub cbGeneratorSchedule4StopTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorSchedule4StopTime.TextChanged
        AdjustSystemForSettingChanging(sender)
        DisableOrEnableGeneratorStopTimes(sender)
    End Sub

    ''' <summary>
    ''' AC input schedules 1 to 4 follow the generator schedule layout, but they add a power spinner
    ''' and have no stop-time combo.
    ''' </summary>
    Private Sub cbAcInputSchedule1_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule1.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAcInputSchedule1Power_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAcInputSchedule1Power.ValueChanged
        AdjustSystemForSettingChanging(sender)
        ' After reporting, this passes the primary maximum power spinner and its units combo
        ' together with this schedule's power spinner and its paired text box. Only the schedule's
        ' power spinner triggers this call in this file, so changing the primary maximum power
        ' does not re-run it from here.
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule1Power, tbAcInputSchedule1Power)
    End Sub

    Private Sub cbAcInputSchedule1Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule1Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule1StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule1StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule1StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule1StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcInputSchedule2_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule2.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAcInputSchedule2Power_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAcInputSchedule2Power.ValueChanged
        AdjustSystemForSettingChanging(sender)
        ' This makes the same call as schedule 1 with schedule 2's spinner and text box; every
        ' schedule shares the same primary power pair.
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule2Power, tbAcInputSchedule2Power)
    End Sub

    Private Sub cbAcInputSchedule2Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule2Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule2StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule2StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule2StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule2StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcInputSchedule3_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule3.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAcInputSchedule3Power_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAcInputSchedule3Power.ValueChanged
        AdjustSystemForSettingChanging(sender)
        ' This makes the same call for schedule 3's power spinner and text box.
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule3Power, tbAcInputSchedule3Power)
    End Sub

    Private Sub cbAcInputSchedule3Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule3Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule3StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule3StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule3StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule3StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcInputSchedule4_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAcInputSchedule4Power_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudAcInputSchedule4Power.ValueChanged
        AdjustSystemForSettingChanging(sender)
        ' This makes the same call for schedule 4's power spinner and text box.
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule4Power, tbAcInputSchedule4Power)
    End Sub

    Private Sub cbAcInputSchedule4Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcInputSchedule4Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule4StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule4StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcInputSchedule4StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcInputSchedule4StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' AC charger lockout schedules 1 to 4 each have enable, day, start and stop controls,
    ''' forwarded with no extra work.
    ''' </summary>
    Private Sub cbAcChargerLockoutSchedule1_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule1.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule1Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule1Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule1StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule1StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule1StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule1StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule2_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule2.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule2Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule2Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule2StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule2StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule2StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule2StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule3_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule3.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule3Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule3Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule3StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule3StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule3StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule3StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule4_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcChargerLockoutSchedule4Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAcChargerLockoutSchedule4Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule4StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule4StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpAcChargerLockoutSchedule4StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpAcChargerLockoutSchedule4StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Shutdown-time schedules 1 to 4 use the same four-control layout as the charger lockout
    ''' schedules.
    ''' </summary>
    Private Sub cbShutdownTimeSchedule1_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule1.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule1Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule1Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule1StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule1StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule1StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule1StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule2_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule2.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule2Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule2Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule2StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule2StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule2StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule2StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule3_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule3.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule3Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule3Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule3StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule3StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule3StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule3StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule4_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbShutdownTimeSchedule4Day_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShutdownTimeSchedule4Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule4StartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule4StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpShutdownTimeSchedule4StopTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShutdownTimeSchedule4StopTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Periodic equalise and periodic recharge each pair an enable combo with a maximum-days
    ''' spinner.
    ''' </summary>
    Private Sub cbPeriodicEqualise_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPeriodicEqualise.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudMaxDaysBetweenPeriodicEqualise_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMaxDaysBetweenPeriodicEqualise.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbPeriodicRecharge_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPeriodicRecharge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudMaxDaysBetweenPeriodicRecharge_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudMaxDaysBetweenPeriodicRecharge.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The beeper control combo and the lockout start picker forward the same way as the schedule
    ''' controls.
    ''' </summary>
    Private Sub cbBeeperControl_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBeeperControl.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpBeeperLockoutStartTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpBeeperLockoutStartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpBeeperLockoutEndTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The grid-fail beeper combo is reported alone, like the other beeper settings.
    ''' </summary>
    Private Sub cbGridFailBeeper_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGridFailBeeper.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpYearToDateRollOverDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpYearToDateRollOverDate.ValueChanged

        ' The value is read once into a local; the Day test uses this local while the Month test
        ' reads the control again, which gives the same value because nothing changes it in
        ' between.
        Dim DateValue As DateTime = dtpYearToDateRollOverDate.Value
        ' For example, picking 29 Feb 2024 gives Day 29 and Month 2, so the value is replaced; 28
        ' Feb or any other date passes straight through unchanged. And evaluates both sides, which
        ' is harmless here.
        If DateValue.Day = 29 And dtpYearToDateRollOverDate.Value.Month = 2 Then
            ' The replacement uses the current year from Now, not the year that was picked, so
            ' choosing 29 Feb 2024 while running in another year yields 1 March of the running
            ' year. Assigning Value raises ValueChanged again, so this handler re-enters, finds 1
            ' March, and reports the change itself before the outer call carries on.
            dtpYearToDateRollOverDate.Value = New DateTime(Now.Year, 3, 1)
        End If
        ' This line runs on every call, so after a 29 February correction
        ' AdjustSystemForSettingChanging is called twice, once from the nested call and once here,
        ' and both calls see the corrected date.
        AdjustSystemForSettingChanging(sender)


    End Sub

    ''' <summary>
    ''' The data log interval and the system and unit fault recovery combos forward without extra
    ''' work.
    ''' </summary>
    Private Sub cbDetailedDataLogInterval_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDetailedDataLogInterval.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbSystemFaultRecovery_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemFaultRecovery.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbUnitFaultRecovery_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUnitFaultRecovery.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Port 1 and port 2 each have a DTRDCD combo and a baud-rate combo, reported individually.
    ''' </summary>
    Private Sub cbPort1DTRDCD_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPort1DTRDCD.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' One handler serves two controls, the port 1 baud-rate combo and cbPort1AccInput, and sender
    ''' is what tells them apart further on.
    ''' </summary>
    Private Sub cbPort1Baudrate_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPort1Baudrate.TextChanged, cbPort1AccInput.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbPort2DTRDCD_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPort2DTRDCD.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbPort2Baudrate_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPort2Baudrate.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Despite its name, this handles SelectedIndexChanged, and only for the L2, L3 and L4 port
    ''' combos; cbKacoPort itself is not wired here, though its text is read below. A change on any
    ''' one of the three re-evaluates all four lines.
    ''' </summary>
    Private Sub cbKacoPort_textchanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbKacoPort_L2.SelectedIndexChanged, cbKacoPort_L4.SelectedIndexChanged, cbKacoPort_L3.SelectedIndexChanged

        'Note this is a combo box index changed event

        '------------------
        lblZeroPercentAcCoupledOutput.Enabled = False
        ' All eight zero-percent output labels and combos are disabled on every call, before the
        ' DoNotUpdateComHighlighting check, so they stay disabled even when the rest is skipped;
        ' nothing in this handler enables them again.
        lblZeroPercentAcCoupledOutput_L2.Enabled = False
        lblZeroPercentAcCoupledOutput_L3.Enabled = False
        lblZeroPercentAcCoupledOutput_L4.Enabled = False
        cbZeroPercentAcCoupledOutput.Enabled = False
        cbZeroPercentAcCoupledOutput_L2.Enabled = False
        cbZeroPercentAcCoupledOutput_L3.Enabled = False
        cbZeroPercentAcCoupledOutput_L4.Enabled = False
        ' sender is typed Object, so Name is resolved late-bound at run time; the three wired
        ' combos all have a Name.
        Dim sender_name As String = sender.Name.ToString()

        If sender_name = cbKacoPort.Name Then
        End If

        ' When DoNotUpdateComHighlighting is True, only the disabling above happens: no output
        ' text is set and none of the follow-up routines run.
        If DoNotUpdateComHighlighting = False Then
            'Here we will check to see if we need to change the zero percent ac coupled output
            If cbKacoPort.Text = "ABB Solar on Port 1" Or cbKacoPort.Text = "ABB Solar" Then
                'if on port select of ABB Solar we
                ' ensure the ac coupled output is enabled
                If cbZeroPercentAcCoupledOutput.Text = "Digital Control Output 3" Then
                    ' so nothing to do 
                Else
                    ' The primary line accepts two port texts, "ABB Solar on Port 1" and "ABB
                    ' Solar". Either one sets the output to "Digital Control Output 3", and no
                    ' assignment is made when the output already holds that text.
                    cbZeroPercentAcCoupledOutput.Text = "Digital Control Output 3"
                End If
            Else
                ' Any other primary port text, an empty one included, sets the output to "None",
                ' so moving away from an ABB Solar choice clears the primary output.
                cbZeroPercentAcCoupledOutput.Text = "None"
            End If

            ' Lines L2 to L4 match only the exact text "ABB Solar", so a text such as "ABB Solar
            ' on Port 1" on these combos falls to the None branch.
            If cbKacoPort_L2.Text = "ABB Solar" Then
                'if on port select of ABB Solar we
                ' ensure the ac coupled output is enabled
                If cbZeroPercentAcCoupledOutput_L2.Text = "Digital Control Output 3" Then
                    ' so nothing to do 
                Else
                    ' For example, with the L2 port at "ABB Solar" and its output at "None", the
                    ' output becomes "Digital Control Output 3"; if the output already shows that
                    ' text, nothing is assigned.
                    cbZeroPercentAcCoupledOutput_L2.Text = "Digital Control Output 3"
                End If
            Else
                ' Any L2 port text other than "ABB Solar" forces the L2 output to "None".
                cbZeroPercentAcCoupledOutput_L2.Text = "None"
            End If

            If cbKacoPort_L3.Text = "ABB Solar" Then
                'if on port select of ABB Solar we
                ' ensure the ac coupled output is enabled
                If cbZeroPercentAcCoupledOutput_L3.Text = "Digital Control Output 3" Then
                    ' so nothing to do 
                Else
                    ' L3 uses the same rule as L2, applied to its own port and output combos.
                    cbZeroPercentAcCoupledOutput_L3.Text = "Digital Control Output 3"
                End If
            Else
                cbZeroPercentAcCoupledOutput_L3.Text = "None"
            End If

            ' L4 follows the same rule and is checked last, after the primary, L2 and L3 lines.
            If cbKacoPort_L4.Text = "ABB Solar" Then
                'if on port select of ABB Solar we
                ' ensure the ac coupled output is enabled
                If cbZeroPercentAcCoupledOutput_L4.Text = "Digital Control Output 3" Then
                    ' so nothing to do 
                Else
                    cbZeroPercentAcCoupledOutput_L4.Text = "Digital Control Output 3"
                End If
            Else
                ' As with the other lines, a non-matching L4 port text leaves the L4 output at
                ' "None".
                cbZeroPercentAcCoupledOutput_L4.Text = "None"
            End If

            'Now data views
            AdjustSystemForSettingChanging(sender)

            ' These follow-up steps run after all four output texts are set and the change is
            ' reported, in this order: TweakKacoPortOptions, then
            ' CalculateIslandingPowerLimitAndBatteryKWH, then UpdateDataviewTechKacoAddressLabels.
            TweakKacoPortOptions()
            CalculateIslandingPowerLimitAndBatteryKWH()
            UpdateDataviewTechKacoAddressLabels()

        End If

    End Sub
End Class
