' Validates the configuration controls before a save and returns True to proceed or False to
' abandon it. Checks run in a fixed order. Blocking checks come first: each switches the main tab
' control to tabConfig (and, for schedule checks, to the offending schedule page), shows one
' message box and returns False at once, so only the first failing blocking check is ever
' reported. Advisory checks follow; they append text to str_Message instead of returning, and the
' user is asked once whether to continue. All checks read the current Text, Value or SelectedIndex
' of form controls, and messages use control captions with "*" removed.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    'Check Configuration is Ok Before Saving To Array
    Friend Function CheckConfigurationIsOkBeforeSavingToArray() As Boolean

        'Check that no schedule has both AC source disconnect and inverter lockout enabled
        If (cbSystemSchedule1AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule1InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule2AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule2InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule3AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule3InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule4AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule4InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule5AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule5InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule6AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule6InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule7AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule7InverterLockout.Text = "Enabled" Or
                                                cbSystemSchedule8AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule8InverterLockout.Text = "Enabled") Then

            ' The combined test above relies on VB precedence. And binds tighter than Or, so the
            ' test is true when any one schedule has both controls set to "Enabled". Because And
            ' and Or do not short-circuit, every comparison is evaluated.
            MainTabControl.SelectedTab = tabConfig
            Me.tabcontSettings.SelectedTab = Me.tabSystemSchedule

            ' Schedules are tested from 8 down to 1, and each match overwrites SelectedIndex, so
            ' the page left showing is the lowest-numbered failing schedule. For example, if
            ' schedules 3 and 6 both fail, index 5 is set first, then 2, and schedule 3's page
            ' stays selected.
            If (cbSystemSchedule8AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule8InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 7
            End If

            If (cbSystemSchedule7AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule7InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 6
            End If

            If (cbSystemSchedule6AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule6InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 5
            End If

            If (cbSystemSchedule5AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule5InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 4
            End If

            If (cbSystemSchedule4AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule4InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 3
            End If

            If (cbSystemSchedule3AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule3InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 2
            End If

            If (cbSystemSchedule2AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule2InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 1
            End If

            If (cbSystemSchedule1AcSourceDisconnect.Text = "Enabled" And cbSystemSchedule1InverterLockout.Text = "Enabled") Then
                tabcontrolSystemSchedule.SelectedIndex = 0
            End If

            ' The text uses schedule 1's group and label captions whichever schedule failed; the
            ' page selected above is what identifies the schedule.
            MsgBox("One or more " & Replace(tabSystemSchedule.Text, "*", "") & " priorities have a problem. " & vbCrLf & vbCrLf _
                          & Replace(gbACSourcePowerControlSysSched1.Text, "*", "") & ", " & Replace(lblSystemSchedule1AcSourceDisconnect.Text, "*", "") & vbCrLf _
                          & "and " & vbCrLf & Replace(gbSpProPowerControlSysSched1.Text, "*", "") & ", " & Replace(lblSystemSchedule1InverterLockout.Text, "*", "") _
                          & vbCrLf & vbCrLf & "are both enabled, which is not a valid configuration.", MsgBoxStyle.Exclamation, "Error in Configuration")


            ' Returning here skips every later check, including the advisory prompt, so the user
            ' sees this error alone.
            Return False

        End If

        'Check the AC source capacity values arent too close to each other
        If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule8AcInputCapacity, cbSystemSchedule8AcInputCapacityUnits,
                                                       nudSystemSchedule8AcExportCapacity, cbSystemSchedule8AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule7AcInputCapacity, cbSystemSchedule7AcInputCapacityUnits,
                                                       nudSystemSchedule7AcExportCapacity, cbSystemSchedule7AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule6AcInputCapacity, cbSystemSchedule6AcInputCapacityUnits,
                                                       nudSystemSchedule6AcExportCapacity, cbSystemSchedule6AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule5AcInputCapacity, cbSystemSchedule5AcInputCapacityUnits,
                                                       nudSystemSchedule5AcExportCapacity, cbSystemSchedule5AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule4AcInputCapacity, cbSystemSchedule4AcInputCapacityUnits,
                                                       nudSystemSchedule4AcExportCapacity, cbSystemSchedule4AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule3AcInputCapacity, cbSystemSchedule3AcInputCapacityUnits,
                                                       nudSystemSchedule3AcExportCapacity, cbSystemSchedule3AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule2AcInputCapacity, cbSystemSchedule2AcInputCapacityUnits,
                                                       nudSystemSchedule2AcExportCapacity, cbSystemSchedule2AcExportCapacityUnits)) < 0F _
             Or Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule1AcInputCapacity, cbSystemSchedule1AcInputCapacityUnits,
                                                       nudSystemSchedule1AcExportCapacity, cbSystemSchedule1AcExportCapacityUnits)) < 0F) Then

            ' GetACSourceDifferenceInkW is passed each schedule's input and export capacity
            ' controls and their unit combo boxes. Its result goes through Convert.ToSingle, and
            ' the check fails only when it is below zero, so a difference of exactly zero passes.
            ' For a failing schedule, the difference is computed twice: once in the combined test
            ' and once below.
            MainTabControl.SelectedTab = tabConfig
            Me.tabcontSettings.SelectedTab = Me.tabSystemSchedule

            ' The schedules are again tested from 8 down to 1, so the lowest-numbered failing
            ' schedule's page ends up selected.
            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule8AcInputCapacity, cbSystemSchedule8AcInputCapacityUnits,
                                                       nudSystemSchedule8AcExportCapacity, cbSystemSchedule8AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 7
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule7AcInputCapacity, cbSystemSchedule7AcInputCapacityUnits,
                                                       nudSystemSchedule7AcExportCapacity, cbSystemSchedule7AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 6
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule6AcInputCapacity, cbSystemSchedule6AcInputCapacityUnits,
                                                       nudSystemSchedule6AcExportCapacity, cbSystemSchedule6AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 5
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule5AcInputCapacity, cbSystemSchedule5AcInputCapacityUnits,
                                                       nudSystemSchedule5AcExportCapacity, cbSystemSchedule5AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 4
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule4AcInputCapacity, cbSystemSchedule4AcInputCapacityUnits,
                                                       nudSystemSchedule4AcExportCapacity, cbSystemSchedule4AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 3
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule3AcInputCapacity, cbSystemSchedule3AcInputCapacityUnits,
                                                       nudSystemSchedule3AcExportCapacity, cbSystemSchedule3AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 2
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule2AcInputCapacity, cbSystemSchedule2AcInputCapacityUnits,
                                                       nudSystemSchedule2AcExportCapacity, cbSystemSchedule2AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 1
            End If

            If (Convert.ToSingle(GetACSourceDifferenceInkW(nudSystemSchedule1AcInputCapacity, cbSystemSchedule1AcInputCapacityUnits,
                                                       nudSystemSchedule1AcExportCapacity, cbSystemSchedule1AcExportCapacityUnits)) < 0F) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 0
            End If

            ' The gap quoted in the text is the literal 0F concatenated into the string, matching
            ' the zero threshold in the comparisons. The two have to be kept in step if either
            ' changes.
            MsgBox("One or more " & Replace(tabSystemSchedule.Text, "*", "") & " priorities have a problem in the values in the group " & Replace(gbACSourcePowerControlSysSched1.Text, "*", "") & "." & vbCrLf & vbCrLf _
                          & Replace(lblSystemSchedule1AcInputCapacity.Text, "*", "") & " and " & Replace(lblSystemSchedule1AcExportCapacity.Text, "*", "") & " are set too close to each other. " _
                          & "They should be set at least " & 0F & " kW apart", MsgBoxStyle.Exclamation, "Error in configuration settings")

            Return False

        End If

        'Check the start charge values arent too close to the stop charge values
        If (nudSystemSchedule1SoCStartCharging.Value > (nudSystemSchedule1SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule2SoCStartCharging.Value > (nudSystemSchedule2SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule3SoCStartCharging.Value > (nudSystemSchedule3SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule4SoCStartCharging.Value > (nudSystemSchedule4SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule5SoCStartCharging.Value > (nudSystemSchedule5SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule6SoCStartCharging.Value > (nudSystemSchedule6SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule7SoCStartCharging.Value > (nudSystemSchedule7SoCStopCharging.Value - 0D) _
             Or nudSystemSchedule8SoCStartCharging.Value > (nudSystemSchedule8SoCStopCharging.Value - 0D)) Then

            ' The check fails when start-charging SoC is greater than stop-charging SoC minus 0D,
            ' so equal values pass. For example, start 80 with stop 80 is accepted, while start 81
            ' with stop 80 is rejected. Page selection again ends on the lowest-numbered failing
            ' schedule.
            MainTabControl.SelectedTab = tabConfig
            tabcontSettings.SelectedTab = tabSystemSchedule

            If (nudSystemSchedule8SoCStartCharging.Value > (nudSystemSchedule8SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 7
            End If

            If (nudSystemSchedule7SoCStartCharging.Value > (nudSystemSchedule7SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 6
            End If

            If (nudSystemSchedule6SoCStartCharging.Value > (nudSystemSchedule6SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 5
            End If

            If (nudSystemSchedule5SoCStartCharging.Value > (nudSystemSchedule5SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 4
            End If

            If (nudSystemSchedule4SoCStartCharging.Value > (nudSystemSchedule4SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 3
            End If

            If (nudSystemSchedule3SoCStartCharging.Value > (nudSystemSchedule3SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 2
            End If

            If (nudSystemSchedule2SoCStartCharging.Value > (nudSystemSchedule2SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 1
            End If

            If (nudSystemSchedule1SoCStartCharging.Value > (nudSystemSchedule1SoCStopCharging.Value - 0D)) Then
                Me.tabcontrolSystemSchedule.SelectedIndex = 0
            End If

            ' As in the capacity message, the margin in the text is the literal 0D, which has to
            ' match the subtraction used in the tests.
            MsgBox("One or more " & Replace(tabSystemSchedule.Text, "*", "") & " priorities have a problem in the values in the group " & Replace(gbChargingOverrideSysSched1.Text, "*", "") & "." & vbCrLf & vbCrLf _
                          & Replace(lblSystemSchedule1SoCStartCharging.Text, "*", "") & " should be set at least " & 0D & " % below " _
                          & Replace(lblSystemSchedule1SoCStopCharging.Text, "*", "") & ".", MsgBoxStyle.Exclamation, "Error in configuration settings")

            Return False

        End If

        ' A False result from CheckBatterylessModeMatchesInverterFirmware stops the save here, and
        ' this method shows no message of its own for it.
        If Not CheckBatterylessModeMatchesInverterFirmware() Then
            Return False
        End If

        ' Either ABB Solar choice on the L1 port requires the zero-percent AC-coupled output to be
        ' "Digital Control Output 3". The parentheses group the two port names as alternatives
        ' before AndAlso applies the output test. Only the main tab is switched, by name, so the
        ' settings page left selected is whatever was already showing.
        If ((cbKacoPort.Text = "ABB Solar on Port 1" Or cbKacoPort.Text = "ABB Solar") _
        AndAlso (cbZeroPercentAcCoupledOutput.Text <> "Digital Control Output 3")) Then
            MainTabControl.SelectTab("tabConfig")
            MsgBox("There is a mismatch in the configuration under """ & Replace(tabIO.Text, "*", "") & """, """ & Replace(lblZeroPercentAcCoupledOutput.Text, "*", "") _
             & """ and """ & Replace(tabSystem.Text, "*", "") & """, """ & Replace(lblKacoPort.Text, "*", "") & """." _
             & vbCrLf & vbCrLf & _
             "When """ & cbKacoPort.Text & """ is selected, """ & Replace(lblZeroPercentAcCoupledOutput.Text, "*", "") _
             & """ must be set to ""Digital Control Output 3"",but this output may be in use by another control.")
            Return False
        End If


        ' The initial return voltage is compared with 0.995 times the lower of float voltage and
        ' float return. For example, float 54.0 and float return 53.0 give 53.0 × 0.995 = 52.735,
        ' so 52.8 is rejected. The advisory check further down tests the same values with a
        ' smaller factor.
        If (nudInitialReturnVoltage.Value > (Math.Min(nudFloatV.Value, nudFloatReturn.Value) * 0.995D)) Then

            MainTabControl.SelectTab("tabConfig")
            tabcontSettings.SelectedIndex = 2

            MsgBox("There is a mismatch in the configuration under """ & Replace(tabCharger.Text, "*", "") & """, """ & Replace(gbChargeSettings.Text, "*", "") & """." _
                          & vbCrLf & vbCrLf & """" & Replace(lblInitialReturnVoltage.Text, "*", "") & """ must not exceed " & (100).ToString() _
                          & "% of the lesser of """ & Replace(gbFloatStage.Text, "*", "") & """, """ & Replace(lblFloatV.Text, "*", "") _
                          & """ or """ & Replace(gbFloatStage.Text, "*", "") & """, """ & Replace(lblFloatReturn.Text, "*", "") & """.")
            Return False
        End If

        ' Recovery must be strictly above both low-DC shutdown values. With 0% load at 44.0 and
        ' 100% load at 42.0, the maximum is 44.0, so a recovery of 44.0 fails and 44.1 passes.
        If (nudLowDcShutDownRecovery.Value <= (Math.Max(nudLowDcShutDown0PercentLoad.Value, nudLowDcShutDown100PercentLoad.Value))) Then
            MainTabControl.SelectTab("tabConfig")
            tabcontSettings.SelectedIndex = 0

            MsgBox("There is a mismatch in the configuration under """ & Replace(tabInverter.Text, "*", "") & """, """ & Replace(gbDCShutdown.Text, "*", "") & """." _
                          & vbCrLf & vbCrLf & """" & Replace(lblLowDcShutDownRecovery.Text, "*", "") _
                          & """ must be higher than of the greater of """ & Replace(lblLowDcShutDown0PercentLoad.Text, "*", "") _
                          & """ and """ & Replace(lblLowDcShutDown100PercentLoad.Text, "*", "") & """.")
            Return False
        End If

        ' The 0% load shutdown must be at least the 100% load shutdown, so equal values pass.
        ' Because the previous check already returned on a low recovery value, this message only
        ' appears once recovery is valid.
        If (nudLowDcShutDown0PercentLoad.Value < nudLowDcShutDown100PercentLoad.Value) Then
            MainTabControl.SelectTab("tabConfig")
            tabcontSettings.SelectedIndex = 0

            MsgBox("There is a mismatch in the configuration under """ & Replace(tabInverter.Text, "*", "") & """, """ & Replace(gbDCShutdown.Text, "*", "") & """." _
                          & vbCrLf & vbCrLf & """" & Replace(lblLowDcShutDown0PercentLoad.Text, "*", "") _
                          & """ must be greater or equal to """ & Replace(lblLowDcShutDown100PercentLoad.Text, "*", "") & """.")
            Return False
        End If

        ' Managed-BMS battery types are rejected for any inverter model whose nominal battery
        ' voltage from GetInvertersNominalBatteryVoltage is not 48. VB's And evaluates both calls
        ' even when the first comparison is false.
        If GetInvertersNominalBatteryVoltage(cbInverterModel.Text) <> 48 And fnBatteryTypeIsManagedBMS() Then
            MainTabControl.SelectTab("tabConfig")

            ' In the format string, {0} is the inverter model and {1} is the battery type, the
            ' reverse of their order in the sentence.
            MsgBox(String.Format("Configuration Error: Battery Type ""{1}"" is only available for 48V models and cannot be used with the {0} inverter.", cbInverterModel.Text, cbBatteryType.Text))

            Return False
        End If

        ' The check fails when SelectSun or Fronius Symo is chosen on L2 or L3 while L1 has
        ' neither of those two. Any other L1 choice counts as not configured for this rule.
        If ((cbKacoPort_L2.Text = "SelectSun" Or cbKacoPort_L2.Text = "Fronius Symo" Or cbKacoPort_L3.Text = "SelectSun" Or cbKacoPort_L3.Text = "Fronius Symo") _
            And cbKacoPort.Text <> "SelectSun" And cbKacoPort.Text <> "Fronius Symo") Then
            ' Unlike the by-name selections above, this selects tabConfig and then the tabSystem
            ' settings page directly by tab object.
            Me.MainTabControl.SelectTab(tabConfig)
            tabcontSettings.SelectTab(tabSystem)
            MsgBox("Configuration Error: Three-phase grid inverters cannot be selected on L2 or L3 unless there is also one configured on L1")
            Return False
        End If

        ' From here on, checks are advisory. Each appends its text, ending in line breaks, to
        ' str_Message, and nothing returns until the single prompt at the end.
        Dim str_Message As String = ""

        'Check the minimum battery size
        If ((cbKacoPort.SelectedIndex > 0) Or (cbGenericAcCoupling.Text <> "Disabled")) Then

            ' This block is only reached when the L1 port has a selection past index 0 or generic
            ' AC coupling is not "Disabled". Battery types not named in the Select Case keep the
            ' minimum at 0, so, like Batteryless, they never produce this warning.
            Dim equipmentMinimumBatterySize As Double = 0

            Select Case cbBatteryType.Text
                Case "Lead Acid Sealed", "Lead Acid Flooded"
                    equipmentMinimumBatterySize = GetInvertersMinimumBatterySizeLeadAcid(cbInverterModel.Text)
                Case "Lithium LiFePO4", "Custom", "Lithium genZ"
                    equipmentMinimumBatterySize = GetInvertersMinimumBatterySizeLithiumCustom(cbInverterModel.Text)
                Case "Batteryless"
                    equipmentMinimumBatterySize = 0
            End Select

            ' The Decimal battery size is converted to Double to compare with the looked-up
            ' minimum. For example, with a minimum of 200 Ah, a size of 150 adds the warning and
            ' 200 does not.
            If Convert.ToDouble(nudBatterySize.Value) < equipmentMinimumBatterySize Then
                str_Message += "For AC coupled systems, """ & Replace(lblBatterySize.Text, "*", "") & """ needs to be at least " & equipmentMinimumBatterySize.ToString() & " Ah." & vbCrLf & vbCrLf
            End If

        End If

        'Check AutoClear value is practical
        If (nudHighDcAlertClear.Value >= nudHighDcAlert.Value Or nudHighDcAlertClear.Value < nudAbsoluteVoltageLimit.Value) Then
            ' One heading is written for the group, then a bullet for each of the two conditions
            ' that holds, so both bullets can appear together.
            str_Message += "In " & Replace(tabBattery.Text, "*", "") & " tab, " & Replace(gbLimits.Text, "*", "") & " section: " & vbCrLf
            If nudHighDcAlertClear.Value >= nudHighDcAlert.Value Then
                str_Message += "  - """ & Replace(lblHighDcAlert.Text, "*", "") & """ should be higher than """ & Replace(lblHighDcAlertClear.Text, "*", "") & """." & vbCrLf
            End If
            If nudHighDcAlertClear.Value < nudAbsoluteVoltageLimit.Value Then
                str_Message += "  - """ & Replace(lblHighDcAlertClear.Text, "*", "") & """ should be higher than """ & Replace(lblAbsoluteVoltageLimit.Text, "*", "") & """." & vbCrLf
            End If
            str_Message += vbCrLf
        End If

        'Check Charger.Float settings do not exceed 95% (Managed Battery Types: 98%) of lowest voltage limit
        Dim int_excessPercent As Double = 0.95
        ' Lithium LiFePO4, Lithium genZ and Custom use 0.98; every other battery type keeps 0.95.
        If cbBatteryType.Text = "Lithium LiFePO4" Or cbBatteryType.Text = "Lithium genZ" Or cbBatteryType.Text = "Custom" Then
            int_excessPercent = 0.98
        End If

        ' Take float 54.0 and float return 53.0. Lead acid warns above 53.0 × 0.95 = 50.35, and
        ' lithium warns above 53.0 × 0.98 = 51.94. A value of 51.0 passes the blocking check above
        ' (52.735) but still warns for lead acid. The percentage in the text is
        ' CInt(int_excessPercent * 100), which gives 95 or 98.
        If Convert.ToDouble(nudInitialReturnVoltage.Value) > Convert.ToDouble(Math.Min(nudFloatV.Value, nudFloatReturn.Value)) * int_excessPercent Then
            str_Message += "In " & Replace(tabCharger.Text, "*", "") & " tab, " & Replace(gbChargeSettings.Text, "*", "") _
                & " section: " & vbCrLf & "  - """ & Replace(lblInitialReturnVoltage.Text, "*", "") _
                & """ should not exceed " & CInt(int_excessPercent * 100).ToString() & "% of the lesser of " _
                & Replace(gbFloatStage.Text, "*", "") & vbCrLf & "     """ & Replace(lblFloatV.Text, "*", "") _
                & """ or """ & Replace(lblFloatReturn.Text, "*", "") & """." & vbCrLf
            str_Message += vbCrLf
        End If

        'Check no schedule has its AC source disconnect enabled while generic AC coupling is in use
        If cbGenericAcCoupling.Text <> "Disabled" _
        AndAlso (cbSystemSchedule1AcSourceDisconnect.Text = "Enabled" Or cbSystemSchedule2AcSourceDisconnect.Text = "Enabled" Or cbSystemSchedule3AcSourceDisconnect.Text = "Enabled" Or cbSystemSchedule4AcSourceDisconnect.Text = "Enabled" _
                 Or cbSystemSchedule5AcSourceDisconnect.Text = "Enabled" Or cbSystemSchedule6AcSourceDisconnect.Text = "Enabled" Or cbSystemSchedule7AcSourceDisconnect.Text = "Enabled" Or cbSystemSchedule8AcSourceDisconnect.Text = "Enabled") Then
            ' The test is true when any of the eight schedules has AC source disconnect enabled
            ' while generic AC coupling is not "Disabled". The text describes the setting with
            ' schedule 1's captions.
            str_Message += "One or more " & Replace(tabSystemSchedule.Text, "*", "") & " priorities have " & Replace(gbACSourcePowerControlSysSched1.Text, "*", "") & ", " & Replace(lblSystemSchedule1AcSourceDisconnect.Text, "*", "") _
                & " enabled, which is not recommended with " & Replace(tabSystem.Text, "*", "") & ", " & Replace(gbGenericAcCoupling.Text, "*", "") & "."
            str_Message += vbCrLf
        End If


        ' Generic AC coupling passes without warning only for the application types "On Grid" and
        ' "Solar Hybrid (On Grid)". Any other text, including an empty one, adds the warning.
        If cbGenericAcCoupling.Text <> "Disabled" _
        And (cbApplicationType.Text <> "On Grid" And cbApplicationType.Text <> "Solar Hybrid (On Grid)") Then
            str_Message += """" & Replace(lblGenericAcCoupling.Text, "*", "") & """ is set to """ & cbGenericAcCoupling.Text & """, which is not supported when the """ & Replace(lblApplicationType.Text, "*", "") & """ is set to """ & cbApplicationType.Text & """."
            str_Message += vbCrLf
        End If

        ' With no advisory text, the prompt is skipped and the method falls through to return
        ' True.
        If str_Message <> "" Then
            MainTabControl.SelectTab("tabConfig")
            ' All gathered warnings are shown in one Yes/No prompt. Only No cancels the save; Yes
            ' keeps the out-of-range values and continues.
            If (MsgBox("One or more configuration values are outside their recommended range:" & vbCrLf & vbCrLf _
                   & str_Message & vbCrLf & "Do you want to continue with this configuration?", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                Return False
            End If
        End If

        ' True here means every blocking check passed and either no advisory warning arose or the
        ' user accepted them.
        Return True

    End Function

End Class
