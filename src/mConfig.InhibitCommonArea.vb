' Adjusts the shared configuration form, fclsMain, to the loaded
' InverterConfigurationSettingsVersionNumber. Each setting added in a later version is disabled,
' greyed or reset to a default below its threshold, and enabled again at or above it. Every block
' compares the version number on its own, so calling the routine again after the version changes
' brings the controls back. Along the way it maps the application-type combo text into
' OfflineUnitApplicationType and sets the numeric limits for the shunt and external CT ratio
' controls.
Imports System.Math

Partial Module mConfig

    ' =================================================

    Public Sub InhibitNewFunctionsInCommonArea()

        With fclsMain

            ' Below version 38, the multi-phase structure controls and the port 1 accessory input
            ' are locked, and their combos are forced back to default text. At 38 and above, the
            ' Else branch re-enables the labels and combos but leaves their current text as it is.
            If InverterConfigurationSettingsVersionNumber < 38 Then
                .lblAdvancedMultiPhaseStructure.Enabled = False
                .cbAdvancedMultiPhaseStructure.Enabled = False
                .cbAdvancedMultiPhasePhase_L1.Enabled = False

                ' The flag is cleared only around these programmatic Text resets and set back to
                ' True straight after, so any code reading it during the resets sees False.
                InteractWithUserRegardingConfigSettingChanges = False 'temporarily disable
                .cbAdvancedMultiPhaseStructure.Text = "Disabled"
                .cbAdvancedMultiPhasePhase_L1.Text = "Disabled"
                .cbAdvancedMultiPhasePhase_L2.Text = "Disabled"
                .cbAdvancedMultiPhasePhase_L3.Text = "Disabled"
                .cbAdvancedMultiPhasePhase_L4.Text = "Disabled"
                InteractWithUserRegardingConfigSettingChanges = True

                ' This Text reset comes after the flag has been restored, so it happens with
                ' InteractWithUserRegardingConfigSettingChanges set to True.
                .lblPort1AccInput.Enabled = False
                .cbPort1AccInput.Enabled = False
                .cbPort1AccInput.Text = "External (DB9)"
            Else
                .lblAdvancedMultiPhaseStructure.Enabled = True
                .cbAdvancedMultiPhaseStructure.Enabled = True
                .cbAdvancedMultiPhasePhase_L1.Enabled = True
                .lblPort1AccInput.Enabled = True
                .cbPort1AccInput.Enabled = True
            End If

            ' Below version 14, the stage input, input edge and output combos are disabled and
            ' their labels greyed, rather than disabled, through ForeColor. The lockout group is
            ' disabled and its four schedules reset to "Disabled". The Else branch restores
            ' ControlText and enables them, but does not change the schedule text.
            If InverterConfigurationSettingsVersionNumber < 14 Then
                .lblInitialInput.ForeColor = SystemColors.GrayText
                .cbInitialInput.Enabled = False

                .lblBulkInput.ForeColor = SystemColors.GrayText
                .cbBulkInput.Enabled = False

                .lblAbsorbInput.ForeColor = SystemColors.GrayText
                .cbAbsorbInput.Enabled = False

                .lblEqualiseInput.ForeColor = SystemColors.GrayText
                .cbEqualiseInput.Enabled = False

                .lblInitialInputEdge.ForeColor = SystemColors.GrayText
                .cbInitialInputEdge.Enabled = False

                .lblBulkInputEdge.ForeColor = SystemColors.GrayText
                .cbBulkInputEdge.Enabled = False

                .lblAbsorbInputEdge.ForeColor = SystemColors.GrayText
                .cbAbsorbInputEdge.Enabled = False

                .lblEqualiseInputEdge.ForeColor = SystemColors.GrayText
                .cbEqualiseInputEdge.Enabled = False

                .lblInitialOutput.ForeColor = SystemColors.GrayText
                .cbInitialOutput.Enabled = False

                .lblBulkOutput.ForeColor = SystemColors.GrayText
                .cbBulkOutput.Enabled = False

                .lblEqualiseOutput.ForeColor = SystemColors.GrayText
                .cbEqualiseOutput.Enabled = False

                .gbInverterLockout.Enabled = False

                .cbInverterLockOutSchedule1.Text = "Disabled"
                .cbInverterLockOutSchedule2.Text = "Disabled"
                .cbInverterLockOutSchedule3.Text = "Disabled"
                .cbInverterLockOutSchedule4.Text = "Disabled"
            Else
                .lblInitialInput.ForeColor = SystemColors.ControlText
                .cbInitialInput.Enabled = True

                .lblBulkInput.ForeColor = SystemColors.ControlText
                .cbBulkInput.Enabled = True

                .lblAbsorbInput.ForeColor = SystemColors.ControlText
                .cbAbsorbInput.Enabled = True

                .lblEqualiseInput.ForeColor = SystemColors.ControlText
                .cbEqualiseInput.Enabled = True

                .lblInitialInputEdge.ForeColor = SystemColors.ControlText
                .cbInitialInputEdge.Enabled = True

                .lblBulkInputEdge.ForeColor = SystemColors.ControlText
                .cbBulkInputEdge.Enabled = True

                .lblAbsorbInputEdge.ForeColor = SystemColors.ControlText
                .cbAbsorbInputEdge.Enabled = True

                .lblEqualiseInputEdge.ForeColor = SystemColors.ControlText
                .cbEqualiseInputEdge.Enabled = True

                .lblInitialOutput.ForeColor = SystemColors.ControlText
                .cbInitialOutput.Enabled = True

                .lblBulkOutput.ForeColor = SystemColors.ControlText
                .cbBulkOutput.Enabled = True

                .lblEqualiseOutput.ForeColor = SystemColors.ControlText
                .cbEqualiseOutput.Enabled = True

                .gbInverterLockout.Enabled = True
            End If

            ' From version 15, the pre-sync warm-up label, range label and numeric control are
            ' switched together, using both Enabled and ForeColor.
            If InverterConfigurationSettingsVersionNumber < 15 Then
                .lblPreSynchGeneratorWarmUp.Enabled = False
                .lblPreSynchGeneratorWarmUp.ForeColor = SystemColors.GrayText
                .lblPreSyncGeneratorWarmUpRange.Enabled = False
                .lblPreSyncGeneratorWarmUpRange.ForeColor = SystemColors.GrayText
                .nudPreSynchGeneratorWarmUp.Enabled = False
                .nudPreSynchGeneratorWarmUp.ForeColor = SystemColors.GrayText
            Else
                .lblPreSynchGeneratorWarmUp.Enabled = True
                .lblPreSynchGeneratorWarmUp.ForeColor = SystemColors.ControlText
                .lblPreSyncGeneratorWarmUpRange.Enabled = True
                .lblPreSyncGeneratorWarmUpRange.ForeColor = SystemColors.ControlText
                .nudPreSynchGeneratorWarmUp.Enabled = True
                .nudPreSynchGeneratorWarmUp.ForeColor = SystemColors.ControlText
            End If

            ' Version 21 controls the charger inhibit group and the fifth multi-phase entry at
            ' index 4. The selection is moved to index 0 before that entry is removed, so the
            ' combo never keeps a selected index pointing at the deleted item.
            If InverterConfigurationSettingsVersionNumber < 21 Then
                .gbBatterChargerInhibit.Enabled = False
                ' is the split phase-secondary item the selected item
                If .cbMultiplePhase.SelectedIndex() = 4 Then
                    ' so , set it to the default
                    .cbMultiplePhase.SelectedIndex = 0
                End If
                ' if the phase split-secondary item exists
                If .cbMultiplePhase.Items.Count > 4 Then
                    ' item is not selectable - remove it
                    .cbMultiplePhase.Items.RemoveAt(4)
                End If
            Else
                .gbBatterChargerInhibit.Enabled = True
                ' The Count check makes the add happen only once. Repeated calls at version 21 or
                ' above leave exactly five entries instead of appending duplicates.
                If .cbMultiplePhase.Items.Count < 5 Then
                    .cbMultiplePhase.Items.Add("Split Phase-Secondary")
                End If
            End If

            ' Both "On Grid" and "Solar Hybrid (On Grid)" map to OnGrid. Any other text, including
            ' an empty combo, leaves OfflineUnitApplicationType as it was.
            Select Case .cbApplicationType.Text

                Case "Off Grid"
                    OfflineUnitApplicationType = enUnitApp.OffGrid

                Case "Mobile"
                    OfflineUnitApplicationType = enUnitApp.Mobile

                Case "On Grid"
                    OfflineUnitApplicationType = enUnitApp.OnGrid

                Case "Solar Hybrid (On Grid)"
                    OfflineUnitApplicationType = enUnitApp.OnGrid
                Case Else
                    ' Removed catchall MsgBox... this will always be displayed during upgrade and when loading overlay which in all cases
                    ' do not require a message
            End Select

            ' Shunt limits are 500 A below version 23 and 1000 A from 23. The range labels are set
            ' to match. Lowering a NumericUpDown Maximum below its current Value pulls Value down
            ' to the new Maximum.
            If InverterConfigurationSettingsVersionNumber < 23 Then
                .lblScalingShunt1MaxCurrentRange.Text = "[25 - 500 A]"
                .nudScalingShunt1MaxCurrent.Maximum = 500

                .lblScalingShunt2MaxCurrentRange.Text = "[25 - 500 A]"
                .nudScalingShunt2MaxCurrent.Maximum = 500
            Else
                .lblScalingShunt1MaxCurrentRange.Text = "[25 - 1000 A]"
                .nudScalingShunt1MaxCurrent.Maximum = 1000

                .lblScalingShunt2MaxCurrentRange.Text = "[25 - 1000 A]"
                .nudScalingShunt2MaxCurrent.Maximum = 1000
            End If

            ' Below 25, only the batteryless label is disabled. From 25, that label and the
            ' battery type controls are enabled only when the factory batteryless state is not
            ' StateTrue; otherwise they are left as they are.
            If (InverterConfigurationSettingsVersionNumber < 25) Then
                .lblBatterylessMode.Enabled = False
            Else
                If ActualSP_PROFactoryBatterylessEnabled <> TriBool.StateTrue Then
                    .lblBatterylessMode.Enabled = True
                    .lblBatteryType.Enabled = True
                    .cbBatteryType.Enabled = True
                End If
            End If
            ' Below 29, the CT ratio is clamped explicitly before the maximum is lowered. For
            ' example, a value of 600 becomes 250, and the limit then drops from 1000 to 250.
            If (InverterConfigurationSettingsVersionNumber < 29) Then
                If (.nudExternalCTRatio.Value > 250) Then
                    .nudExternalCTRatio.Value = 250
                End If
                .nudExternalCTRatio.Maximum = 250
                .lblExternalCTRatioRange.Text = "[50 - 250 A]"
            Else

                .nudExternalCTRatio.Maximum = 1000
                .lblExternalCTRatioRange.Text = "[50 - 1000 A]"
            End If
            ' This runs on every call, whatever the version, and only after the CT ratio range for
            ' this version has been set.
            .EnableOrDisableExternalCTRatio()

            ' The two output combos have separate thresholds: 28 for zero-percent AC-coupled and
            ' 27 for AC source in tolerance. Below its threshold each is disabled and forced to
            ' "None"; enabling it keeps its existing text.
            If (InverterConfigurationSettingsVersionNumber < 28) Then
                .cbZeroPercentAcCoupledOutput.Enabled = False
                .cbZeroPercentAcCoupledOutput.Text = "None"
            Else
                .cbZeroPercentAcCoupledOutput.Enabled = True
            End If
            If (InverterConfigurationSettingsVersionNumber < 27) Then
                .cbAcSourceInToleranceOutput.Enabled = False
                .cbAcSourceInToleranceOutput.Text = "None"
            Else
                .cbAcSourceInToleranceOutput.Enabled = True
            End If
        End With

    End Sub

End Module
