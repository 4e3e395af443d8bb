' Keeps the main form's per-phase and AC-coupling controls consistent with what is chosen in two
' drop-downs. AdjustSettingsForAdvancedMultiPhase reads the phase-structure combo box and runs one
' Select Case for each phase. Each Select Case either enables that phase's labels, combo boxes and
' group boxes, or disables them and resets their values to "None", "Disabled" or zero. It then
' refreshes the per-phase unit suffixes and the Kaco mode drop-down.
' AdjustSettingsForGenericAcCoupling raises every system schedule's AC export capacity to its
' maximum and turns the frequency ramp controls on or off from the coupling mode and
' InverterConfigurationSettingsVersionNumber. Both routines work directly on fclsMain's controls
' and keep no state of their own.
Imports System.Math


Partial Module mConfig

    ''' <summary>
    ''' Re-applies the selected phase structure to every per-phase control, L1 to L4. It re-reads
    ''' cbAdvancedMultiPhaseStructure.Text in four separate Select Case blocks, so each phase is
    ''' decided on its own. The suffix update and the Kaco mode adjustment run only after all four
    ''' phases are settled, so they see the final enabled state and values.
    ''' </summary>
    Public Sub AdjustSettingsForAdvancedMultiPhase()
        ' Every dotted member inside this block belongs to the main form, so this routine touches
        ' the live UI controls directly rather than a separate settings object.
        With fclsMain

            'Adjust units-per-phase settings
            Select Case .cbAdvancedMultiPhaseStructure.Text
                ' Only the exact text "Disabled" turns L1 off. Any other structure text, including
                ' an empty or unexpected string, labels L1 as "L1", so L1 is active whenever any
                ' structure is chosen.
                Case "Disabled"
                    .cbAdvancedMultiPhasePhase_L1.Text = "Disabled"
                Case Else
                    .cbAdvancedMultiPhasePhase_L1.Text = "L1"
            End Select
            'L2
            Select Case .cbAdvancedMultiPhaseStructure.Text
                ' L2 is active for these three structures only. "Split Phase (180°)", "Disabled"
                ' and any text that does not match exactly, including a missing degree sign, fall
                ' through to Case Else, which disables L2 and clears its values.
                Case "Two Phase (120°)", "Three Phase", "Three Phase + Split"
                    .cbAdvancedMultiPhasePhase_L2.Text = "L2 (120°)"
                    ' This branch only re-enables controls. It does not restore values that an
                    ' earlier pass through Case Else overwrote with "None" or "Disabled", so
                    ' switching a phase off and on again loses its previous assignments.
                    .lblSystemSchedule1DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule2DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule3DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule4DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule5DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule6DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule7DigitalOutput_L2.Enabled = True
                    .lblSystemSchedule8DigitalOutput_L2.Enabled = True

                    .cbSystemSchedule1DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule2DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule3DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule4DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule5DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule6DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule7DigitalOutput_L2.Enabled = True
                    .cbSystemSchedule8DigitalOutput_L2.Enabled = True

                    ' In WinForms, disabling a group box also disables the controls inside it, so
                    ' one Enabled flag here covers the whole string-inverter section for L2.
                    .gbStringInverter_L2.Enabled = True

                    .gbAnalogControl_L2.Enabled = True

                    .gbACLoadOutputs_L2.Enabled = True

                    ' The AC-coupled alarm output combo box is toggled on its own here, alongside
                    ' the AC load outputs group, and Case Else both disables it and clears it to
                    ' "None".
                    .cbAcCoupledAlarmOutput_L2.Enabled = True

                    .lblRemoteAcInputContactor_L2.Enabled = True
                    .cbRemoteAcInputContactor_L2.Enabled = True

                    .lblAcSourceInToleranceOutput_L2.Enabled = True
                    .cbAcSourceInToleranceOutput_L2.Enabled = True

                    .gbBatteryChargerOutputs_L2.Enabled = True

                    .gbBatteryOutput_L2.Enabled = True

                    .gbTimedAssertOutput_L2.Enabled = True

                    .lblBackupSelectOutput_L2.Enabled = True
                    .cbBackupSelectOutput_L2.Enabled = True

                    .gbShunt1_L2.Enabled = True
                    .gbShunt2_L2.Enabled = True

                ' Switching L2 off disables its controls and also resets their values, so a phase
                ' that no longer exists keeps no output, input, schedule or shunt selections.
                Case Else
                    .cbAdvancedMultiPhasePhase_L2.Text = "Disabled"
                    .lblSystemSchedule1DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule2DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule3DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule4DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule5DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule6DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule7DigitalOutput_L2.Enabled = False
                    .lblSystemSchedule8DigitalOutput_L2.Enabled = False

                    .cbSystemSchedule1DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule2DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule3DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule4DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule5DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule6DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule7DigitalOutput_L2.Enabled = False
                    .cbSystemSchedule8DigitalOutput_L2.Enabled = False

                    ' The text is reset after the combo boxes are disabled. As a result, none of
                    ' the eight system schedules is left with an L2 digital output chosen while L2
                    ' is off.
                    .cbSystemSchedule1DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule2DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule3DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule4DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule5DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule6DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule7DigitalOutput_L2.Text = "None"
                    .cbSystemSchedule8DigitalOutput_L2.Text = "None"

                    .gbStringInverter_L2.Enabled = False

                    .cbKacoPort_L2.Text = "Disabled"
                    ' Minimum is set to 0 before Value. A NumericUpDown throws if Value is set
                    ' below Minimum, so if Minimum were 1, setting Value to 0 first would raise an
                    ' exception.
                    .nudNumberOfKacosConnected_L2.Minimum = 0
                    .nudNumberOfKacosConnected_L2.Value = 0
                    .cbKacoFallback_L2.Text = "Disabled"

                    .gbAnalogControl_L2.Enabled = False

                    .cbAnalogControlInput_L2.Text = "None"
                    .cbAnalogControlOutput_L2.Text = "None"

                    .gbACLoadOutputs_L2.Enabled = False

                    .cbAcLoadKwhCtrlOutput_L2.Text = "None"
                    .cbAcLoadKwCtrlOutput_L2.Text = "None"
                    .cbZeroPercentAcCoupledOutput_L2.Text = "None"
                    ' The alarm output combo box is disabled and cleared one by one here, in line
                    ' with how it is re-enabled one by one in the active branch.
                    .cbAcCoupledAlarmOutput_L2.Enabled = False

                    .cbAcCoupledAlarmOutput_L2.Text = "None"

                    .lblRemoteAcInputContactor_L2.Enabled = False
                    .cbRemoteAcInputContactor_L2.Enabled = False
                    .cbRemoteAcInputContactor_L2.Text = "None"

                    .lblAcSourceInToleranceOutput_L2.Enabled = False
                    .cbAcSourceInToleranceOutput_L2.Enabled = False
                    .cbAcSourceInToleranceOutput_L2.Text = "None"

                    .gbBatteryChargerOutputs_L2.Enabled = False
                    ' The group box was disabled just above, and each charger-stage output inside
                    ' it is now cleared to "None".
                    .cbInitialOutput_L2.Text = "None"
                    .cbBulkOutput_L2.Text = "None"
                    .cbAbsorbOutput_L2.Text = "None"
                    .cbFloatOutput_L2.Text = "None"
                    .cbEqualiseOutput_L2.Text = "None"

                    .gbBatteryOutput_L2.Enabled = False
                    .cbHighBatteryAlert_L2.Text = "None"
                    .cbBatteryVoltageOutput_L2.Text = "None"
                    .cbSoCOutput_L2.Text = "None"

                    .gbTimedAssertOutput_L2.Enabled = False
                    ' The timed-assert schedules are reset to "Disabled" rather than "None", which
                    ' matches the wording used for schedule items as opposed to output selections.
                    .cbTimeSchedule1_L2.Text = "Disabled"
                    .cbTimeSchedule2_L2.Text = "Disabled"
                    .cbTimeSchedule3_L2.Text = "Disabled"
                    .cbTimeSchedule4_L2.Text = "Disabled"

                    .lblBackupSelectOutput_L2.Enabled = False
                    .cbBackupSelectOutput_L2.Enabled = False
                    .cbBackupSelectOutput_L2.Text = "None"

                    ' Both shunt groups are disabled here, and their name combo boxes are cleared
                    ' just below.
                    .gbShunt1_L2.Enabled = False
                    .gbShunt2_L2.Enabled = False

                    .cbShunt1Name_L2.Text = "None"
                    .cbShunt2Name_L2.Text = "None"

            End Select
            'L3
            Select Case .cbAdvancedMultiPhaseStructure.Text
                ' L3 is active only for the two three-phase structures. For example, "Two Phase
                ' (120°)" turns L2 on in the block above but leaves L3 disabled here.
                Case "Three Phase", "Three Phase + Split"
                    .cbAdvancedMultiPhasePhase_L3.Text = "L3 (240°)"
                    .lblSystemSchedule1DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule2DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule3DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule4DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule5DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule6DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule7DigitalOutput_L3.Enabled = True
                    .lblSystemSchedule8DigitalOutput_L3.Enabled = True

                    .cbSystemSchedule1DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule2DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule3DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule4DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule5DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule6DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule7DigitalOutput_L3.Enabled = True
                    .cbSystemSchedule8DigitalOutput_L3.Enabled = True

                    .gbStringInverter_L3.Enabled = True

                    .gbAnalogControl_L3.Enabled = True

                    .gbACLoadOutputs_L3.Enabled = True

                    .cbAcCoupledAlarmOutput_L3.Enabled = True

                    .lblRemoteAcInputContactor_L3.Enabled = True
                    .cbRemoteAcInputContactor_L3.Enabled = True

                    .lblAcSourceInToleranceOutput_L3.Enabled = True
                    .cbAcSourceInToleranceOutput_L3.Enabled = True

                    .gbBatteryChargerOutputs_L3.Enabled = True

                    .gbBatteryOutput_L3.Enabled = True

                    .gbTimedAssertOutput_L3.Enabled = True

                    .lblBackupSelectOutput_L3.Enabled = True
                    .cbBackupSelectOutput_L3.Enabled = True

                    .gbShunt1_L3.Enabled = True
                    .gbShunt2_L3.Enabled = True

                    ' The balanced three-phase AC source setting is not per-phase. It is enabled
                    ' only in this L3 branch, so it is usable exactly when a three-phase structure
                    ' is selected.
                    .lblAdvancedMultiPhaseThreePhaseACSourceBalanced.Enabled = True
                    .cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Enabled = True

                Case Else
                    .cbAdvancedMultiPhasePhase_L3.Text = "Disabled"
                    .lblSystemSchedule1DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule2DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule3DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule4DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule5DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule6DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule7DigitalOutput_L3.Enabled = False
                    .lblSystemSchedule8DigitalOutput_L3.Enabled = False

                    .cbSystemSchedule1DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule2DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule3DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule4DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule5DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule6DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule7DigitalOutput_L3.Enabled = False
                    .cbSystemSchedule8DigitalOutput_L3.Enabled = False

                    .cbSystemSchedule1DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule2DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule3DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule4DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule5DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule6DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule7DigitalOutput_L3.Text = "None"
                    .cbSystemSchedule8DigitalOutput_L3.Text = "None"

                    .gbStringInverter_L3.Enabled = False

                    ' This is the same reset sequence as for L2: port and fallback go to
                    ' "Disabled", and the count is set to zero only after Minimum is lowered to
                    ' zero.
                    .cbKacoPort_L3.Text = "Disabled"
                    .nudNumberOfKacosConnected_L3.Minimum = 0
                    .nudNumberOfKacosConnected_L3.Value = 0
                    .cbKacoFallback_L3.Text = "Disabled"

                    .gbAnalogControl_L3.Enabled = False

                    .cbAnalogControlInput_L3.Text = "None"
                    .cbAnalogControlOutput_L3.Text = "None"

                    .gbACLoadOutputs_L3.Enabled = False

                    .cbAcLoadKwhCtrlOutput_L3.Text = "None"
                    .cbAcLoadKwCtrlOutput_L3.Text = "None"
                    .cbZeroPercentAcCoupledOutput_L3.Text = "None"
                    .cbAcCoupledAlarmOutput_L3.Enabled = False

                    .cbAcCoupledAlarmOutput_L3.Text = "None"

                    .lblRemoteAcInputContactor_L3.Enabled = False
                    .cbRemoteAcInputContactor_L3.Enabled = False
                    .cbRemoteAcInputContactor_L3.Text = "None"

                    .lblAcSourceInToleranceOutput_L3.Enabled = False
                    .cbAcSourceInToleranceOutput_L3.Enabled = False
                    .cbAcSourceInToleranceOutput_L3.Text = "None"

                    .gbBatteryChargerOutputs_L3.Enabled = False
                    .cbInitialOutput_L3.Text = "None"
                    .cbBulkOutput_L3.Text = "None"
                    .cbAbsorbOutput_L3.Text = "None"
                    .cbFloatOutput_L3.Text = "None"
                    .cbEqualiseOutput_L3.Text = "None"

                    .gbBatteryOutput_L3.Enabled = False
                    .cbHighBatteryAlert_L3.Text = "None"
                    .cbBatteryVoltageOutput_L3.Text = "None"
                    .cbSoCOutput_L3.Text = "None"

                    .gbTimedAssertOutput_L3.Enabled = False
                    .cbTimeSchedule1_L3.Text = "Disabled"
                    .cbTimeSchedule2_L3.Text = "Disabled"
                    .cbTimeSchedule3_L3.Text = "Disabled"
                    .cbTimeSchedule4_L3.Text = "Disabled"

                    .lblBackupSelectOutput_L3.Enabled = False
                    .cbBackupSelectOutput_L3.Enabled = False
                    .cbBackupSelectOutput_L3.Text = "None"

                    .gbShunt1_L3.Enabled = False
                    .gbShunt2_L3.Enabled = False

                    .cbShunt1Name_L3.Text = "None"
                    .cbShunt2Name_L3.Text = "None"

                    ' With no three-phase structure, the balanced-source label and combo box are
                    ' disabled, and the combo box is reset to "Disabled" so no balanced-source
                    ' setting is kept.
                    .lblAdvancedMultiPhaseThreePhaseACSourceBalanced.Enabled = False
                    .cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Enabled = False
                    .cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Text = "Disabled"

            End Select
            'L4
            Select Case .cbAdvancedMultiPhaseStructure.Text
                ' L4 is the split leg, active for "Split Phase (180°)" and "Three Phase + Split".
                ' Tracing the four blocks: "Three Phase + Split" enables L1 to L4; "Split Phase
                ' (180°)" enables only L1 and L4; "Three Phase" enables L1 to L3; "Disabled" turns
                ' all four off.
                Case "Split Phase (180°)", "Three Phase + Split"
                    .cbAdvancedMultiPhasePhase_L4.Text = "Split (180°)"
                    .lblSystemSchedule1DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule2DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule3DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule4DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule5DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule6DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule7DigitalOutput_L4.Enabled = True
                    .lblSystemSchedule8DigitalOutput_L4.Enabled = True

                    .cbSystemSchedule1DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule2DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule3DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule4DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule5DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule6DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule7DigitalOutput_L4.Enabled = True
                    .cbSystemSchedule8DigitalOutput_L4.Enabled = True

                    .gbStringInverter_L4.Enabled = True

                    .gbAnalogControl_L4.Enabled = True

                    .gbACLoadOutputs_L4.Enabled = True

                    .cbAcCoupledAlarmOutput_L4.Enabled = True

                    .lblRemoteAcInputContactor_L4.Enabled = True
                    .cbRemoteAcInputContactor_L4.Enabled = True

                    .lblAcSourceInToleranceOutput_L4.Enabled = True
                    .cbAcSourceInToleranceOutput_L4.Enabled = True

                    .gbBatteryChargerOutputs_L4.Enabled = True

                    .gbBatteryOutput_L4.Enabled = True

                    .gbTimedAssertOutput_L4.Enabled = True

                    .lblBackupSelectOutput_L4.Enabled = True
                    .cbBackupSelectOutput_L4.Enabled = True

                    .gbShunt1_L4.Enabled = True
                    .gbShunt2_L4.Enabled = True

                Case Else
                    ' This disables and clears L4 exactly as the L2 and L3 Case Else branches do
                    ' for their phases. Any new per-phase control has to be added to all three
                    ' branches to stay consistent.
                    .cbAdvancedMultiPhasePhase_L4.Text = "Disabled"
                    .lblSystemSchedule1DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule2DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule3DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule4DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule5DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule6DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule7DigitalOutput_L4.Enabled = False
                    .lblSystemSchedule8DigitalOutput_L4.Enabled = False

                    .cbSystemSchedule1DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule2DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule3DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule4DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule5DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule6DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule7DigitalOutput_L4.Enabled = False
                    .cbSystemSchedule8DigitalOutput_L4.Enabled = False

                    .cbSystemSchedule1DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule2DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule3DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule4DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule5DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule6DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule7DigitalOutput_L4.Text = "None"
                    .cbSystemSchedule8DigitalOutput_L4.Text = "None"

                    .gbStringInverter_L4.Enabled = False

                    .cbKacoPort_L4.Text = "Disabled"
                    ' Minimum must again be lowered before Value is set to zero, otherwise
                    ' assigning Value can throw.
                    .nudNumberOfKacosConnected_L4.Minimum = 0
                    .nudNumberOfKacosConnected_L4.Value = 0
                    .cbKacoFallback_L4.Text = "Disabled"

                    .gbAnalogControl_L4.Enabled = False

                    .cbAnalogControlInput_L4.Text = "None"
                    .cbAnalogControlOutput_L4.Text = "None"

                    .gbACLoadOutputs_L4.Enabled = False

                    .cbAcLoadKwhCtrlOutput_L4.Text = "None"
                    .cbAcLoadKwCtrlOutput_L4.Text = "None"
                    .cbZeroPercentAcCoupledOutput_L4.Text = "None"
                    .cbAcCoupledAlarmOutput_L4.Enabled = False

                    .cbAcCoupledAlarmOutput_L4.Text = "None"

                    .lblRemoteAcInputContactor_L4.Enabled = False
                    .cbRemoteAcInputContactor_L4.Enabled = False
                    .cbRemoteAcInputContactor_L4.Text = "None"

                    .lblAcSourceInToleranceOutput_L4.Enabled = False
                    .cbAcSourceInToleranceOutput_L4.Enabled = False
                    .cbAcSourceInToleranceOutput_L4.Text = "None"

                    .gbBatteryChargerOutputs_L4.Enabled = False
                    .cbInitialOutput_L4.Text = "None"
                    .cbBulkOutput_L4.Text = "None"
                    .cbAbsorbOutput_L4.Text = "None"
                    .cbFloatOutput_L4.Text = "None"
                    .cbEqualiseOutput_L4.Text = "None"

                    .gbBatteryOutput_L4.Enabled = False
                    .cbHighBatteryAlert_L4.Text = "None"
                    .cbBatteryVoltageOutput_L4.Text = "None"
                    .cbSoCOutput_L4.Text = "None"

                    ' The four timed-assert schedules for L4 are reset to "Disabled" along with
                    ' their group box.
                    .gbTimedAssertOutput_L4.Enabled = False
                    .cbTimeSchedule1_L4.Text = "Disabled"
                    .cbTimeSchedule2_L4.Text = "Disabled"
                    .cbTimeSchedule3_L4.Text = "Disabled"
                    .cbTimeSchedule4_L4.Text = "Disabled"

                    .lblBackupSelectOutput_L4.Enabled = False
                    .cbBackupSelectOutput_L4.Enabled = False
                    .cbBackupSelectOutput_L4.Text = "None"

                    .gbShunt1_L4.Enabled = False
                    .gbShunt2_L4.Enabled = False

                    .cbShunt1Name_L4.Text = "None"
                    .cbShunt2Name_L4.Text = "None"

            End Select

            'update the units of measure for all controls on the screen
            .UpdateUnitPerPhaseSuffixForAllControls()

            'adjust the kaco mode drop down for each phase
            subAdjustKacoModeComboBox()

        End With

    End Sub

    ''' <summary>
    ''' Applies the generic AC coupling mode to the system schedules and to the AC-coupled frequency
    ''' ramp controls. Which ramp controls are enabled depends on the coupling text and on
    ''' InverterConfigurationSettingsVersionNumber.
    ''' </summary>
    Public Sub AdjustSettingsForGenericAcCoupling()
        With fclsMain

            ' This test matches only the exact texts "Enabled" and "Microgrid". VB's Or evaluates
            ' both comparisons, which is harmless here because each is a plain string comparison.
            If .cbGenericAcCoupling.Text = "Enabled" Or .cbGenericAcCoupling.Text = "Microgrid" Then
                ' Each schedule's export capacity is set to its own control's Maximum, whatever
                ' range was set on it. This branch has no Else, so choosing "Disabled" later does
                ' not lower these values again.
                .nudSystemSchedule1AcExportCapacity.Value = .nudSystemSchedule1AcExportCapacity.Maximum
                .nudSystemSchedule2AcExportCapacity.Value = .nudSystemSchedule2AcExportCapacity.Maximum
                .nudSystemSchedule3AcExportCapacity.Value = .nudSystemSchedule3AcExportCapacity.Maximum
                .nudSystemSchedule4AcExportCapacity.Value = .nudSystemSchedule4AcExportCapacity.Maximum
                .nudSystemSchedule5AcExportCapacity.Value = .nudSystemSchedule5AcExportCapacity.Maximum
                .nudSystemSchedule6AcExportCapacity.Value = .nudSystemSchedule6AcExportCapacity.Maximum
                .nudSystemSchedule7AcExportCapacity.Value = .nudSystemSchedule7AcExportCapacity.Maximum
                .nudSystemSchedule8AcExportCapacity.Value = .nudSystemSchedule8AcExportCapacity.Maximum
            End If

            ' The ramp-rate controls need both a coupling mode of "Enabled" or "Microgrid" and a
            ' settings version of at least 38. For example, version 37 with "Enabled" still
            ' disables them.
            If (.cbGenericAcCoupling.Text = "Enabled" Or .cbGenericAcCoupling.Text = "Microgrid") And _
              InverterConfigurationSettingsVersionNumber >= 38 Then
                .lblAcCoupledFrequencyRampRate.Enabled = True
                .lblAcCoupledFrequencyRampRateRange.Enabled = True
                .nudAcCoupledFrequencyRampRate.Enabled = True
            Else
                ' In every other case the ramp-rate label, its range label and the numeric box are
                ' all disabled together, so they never show different states.
                .lblAcCoupledFrequencyRampRate.Enabled = False
                .lblAcCoupledFrequencyRampRateRange.Enabled = False
                .nudAcCoupledFrequencyRampRate.Enabled = False
            End If

            ' This test is wider than the one above: any text other than exactly "Disabled"
            ' passes, with a version of at least 28. For example, "Microgrid" at version 30
            ' enables the ramp limit but, failing the version-38 test above, leaves the ramp rate
            ' disabled.
            If .cbGenericAcCoupling.Text <> "Disabled" And _
                InverterConfigurationSettingsVersionNumber >= 28 Then
                .nudAcCoupledFrequencyRampLimit.Enabled = True
                .lblAcCoupledFrequencyRampLimit.Enabled = True
                .lblAcCoupledFrequencyRampLimitRange.Enabled = True
            Else
                ' Below version 28, or with coupling "Disabled", the ramp-limit control and both
                ' of its labels are disabled. Their values are left as they are.
                .nudAcCoupledFrequencyRampLimit.Enabled = False
                .lblAcCoupledFrequencyRampLimit.Enabled = False
                .lblAcCoupledFrequencyRampLimitRange.Enabled = False
            End If

        End With
    End Sub

End Module
