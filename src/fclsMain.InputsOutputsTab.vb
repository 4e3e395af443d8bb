' Routes change events from the input/output tab controls and keeps model-dependent controls and
' data-view layout in step with the selected inverter model. Output-assignment combos pass their
' sender and the matching mConfig current-output field to DoOutputComboBoxValueChange.
' Input-assignment combos go to DoInputComboBoxValueChange, and most other controls report through
' AdjustSystemForSettingChanging. A change of inverter model reads the previously stored model
' before anything else, updates the 120 V restrictions, econo mode, assert power limit, expansion
' card and config-tab dependents, and stores the new model only near the end. The Kaco helpers
' first refresh the address labels, then show one column per connected Kaco and shift the MPPT
' group boxes right by one column step per Kaco.
Imports SP_LINK.mGLOBALS
Imports SP_LINK.mGLOBALS.enumStatusOfToggle
Imports SP_LINK.clsCOM.enumComPort
Imports SP_LINK.mGLOBALS.enTechInfoWindow
Imports eDisabledEnabled = SP_LINK.modBatterylessInverter.eDisabledEnabled
Imports eOnlyEnabledDisabled = SP_LINK.modBatterylessInverter.eOnlyEnabledDisabled
Imports eSetPointSettings = SP_LINK.modBatterylessInverter.eSetPointSettings
Imports eEqualiseTransType = SP_LINK.modBatterylessInverter.eEqualiseTransType
Imports eBulkRechargeType = SP_LINK.modBatterylessInverter.eBulkRechargeType
Imports eFloatIdleType = SP_LINK.modBatterylessInverter.eFloatIdleType
Imports eBatteryLowVoltageBuzzerMode = SP_LINK.modBatterylessInverter.eBatteryLowVoltageBuzzerMode
Imports ePvTransferMode = SP_LINK.modBatterylessInverter.ePvTransferMode
Imports eBulkChargeTimer = SP_LINK.modBatterylessInverter.eBulkChargeTimer

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each output combo has its own handler because each must pass its own mConfig field; an _L2,
    ''' _L3 or _L4 control pairs with the field carrying the same suffix, so a new level needs both
    ''' a control and a field. The third argument is False in every output handler in this file.
    ''' </summary>
    Private Sub cbFloatOutput_L4_textchanged(sender As Object, e As EventArgs) Handles cbFloatOutput_L4.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentFloatOutput_L4, False)
    End Sub

    ''' <summary>
    ''' The base equalise output has no suffix and pairs with the unsuffixed CurrentEqualiseOutput
    ''' field, in the same way the _L2 to _L4 copies below pair with their suffixed fields.
    ''' </summary>
    Private Sub cbEqualiseOutput_textchanged(sender As Object, e As EventArgs) Handles cbEqualiseOutput.TextChanged

        DoOutputComboBoxValueChange(sender, mConfig.CurrentEqualiseOutput, False)

    End Sub

    Private Sub cbEqualiseOutput_L2_textchanged(sender As Object, e As EventArgs) Handles cbEqualiseOutput_L2.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentEqualiseOutput_L2, False)
    End Sub

    Private Sub cbEqualiseOutput_L3_textchanged(sender As Object, e As EventArgs) Handles cbEqualiseOutput_L3.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentEqualiseOutput_L3, False)
    End Sub

    Private Sub cbEqualiseOutput_L4_textchanged(sender As Object, e As EventArgs) Handles cbEqualiseOutput_L4.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentEqualiseOutput_L4, False)
    End Sub

    ''' <summary>
    ''' The SoC output combos follow the same one-handler-per-level pattern, so renaming a level
    ''' means changing both the Handles clause and the mConfig field.
    ''' </summary>
    Private Sub cbSoCOutput_textchanged(sender As Object, e As EventArgs) Handles cbSoCOutput.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentSoCOutput, False)
    End Sub

    Private Sub cbSoCOutput_L2_textchanged(sender As Object, e As EventArgs) Handles cbSoCOutput_L2.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentSoCOutput_L2, False)
    End Sub

    Private Sub cbSoCOutput_L3_textchanged(sender As Object, e As EventArgs) Handles cbSoCOutput_L3.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentSoCOutput_L3, False)
    End Sub

    Private Sub cbSoCOutput_L4_textchanged(sender As Object, e As EventArgs) Handles cbSoCOutput_L4.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentSoCOutput_L4, False)
    End Sub

    ''' <summary>
    ''' Assert and deassert levels are reported separately, and neither handler compares one level
    ''' with the other; each only passes its own control as the sender.
    ''' </summary>
    Private Sub nudSocAssertLevel_ValueChanged(sender As Object, e As EventArgs) Handles nudSocAssertLevel.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSocDeassertLevel_ValueChanged(sender As Object, e As EventArgs) Handles nudSocDeassertLevel.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Battery voltage output assignment follows the same per-level pairing of control and mConfig
    ''' field as the SoC output.
    ''' </summary>
    Private Sub cbBatteryVoltageOutput_textchanged(sender As Object, e As EventArgs) Handles cbBatteryVoltageOutput.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBatteryVoltageOutput, False)
    End Sub

    Private Sub cbBatteryVoltageOutput_L2_textchanged(sender As Object, e As EventArgs) Handles cbBatteryVoltageOutput_L2.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBatteryVoltageOutput_L2, False)
    End Sub

    Private Sub cbBatteryVoltageOutput_L3_textchanged(sender As Object, e As EventArgs) Handles cbBatteryVoltageOutput_L3.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBatteryVoltageOutput_L3, False)
    End Sub

    Private Sub cbBatteryVoltageOutput_L4_textchanged(sender As Object, e As EventArgs) Handles cbBatteryVoltageOutput_L4.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBatteryVoltageOutput_L4, False)
    End Sub

    ''' <summary>
    ''' Like the SoC levels, the battery voltage assert and deassert thresholds reach the generic
    ''' settings path with no cross-check made here.
    ''' </summary>
    Private Sub nudBatteryVoltageAssertLevel_ValueChanged(sender As Object, e As EventArgs) Handles nudBatteryVoltageAssertLevel.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudBatteryVoltageDeassertLevel_ValueChanged(sender As Object, e As EventArgs) Handles nudBatteryVoltageDeassertLevel.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Timed assert output combos for each level pass their own field, so the timed output selected
    ''' on one level is tracked apart from the others.
    ''' </summary>
    Private Sub cbTimedAssertOutput_textchanged(sender As Object, e As EventArgs) Handles cbTimedAssertOutput.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentTimedAssertOutput, False)
    End Sub

    Private Sub cbTimedAssertOutput_L2_textchanged(sender As Object, e As EventArgs) Handles cbTimedAssertOutput_L2.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentTimedAssertOutput_L2, False)
    End Sub

    Private Sub cbTimedAssertOutput_L3_textchanged(sender As Object, e As EventArgs) Handles cbTimedAssertOutput_L3.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentTimedAssertOutput_L3, False)
    End Sub

    Private Sub cbTimedAssertOutput_L4_textchanged(sender As Object, e As EventArgs) Handles cbTimedAssertOutput_L4.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentTimedAssertOutput_L4, False)
    End Sub


    ''' <summary>
    ''' A single handler serves the base combo and its _L2, _L3 and _L4 copies through one Handles
    ''' list. The sender tells AdjustSystemForSettingChanging which copy changed, so adding a level
    ''' only means adding its event to this list.
    ''' </summary>
    Private Sub cbTimeSchedule1_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule1.TextChanged,
                                                                                     cbTimeSchedule1_L2.TextChanged,
                                                                                     cbTimeSchedule1_L3.TextChanged,
                                                                                     cbTimeSchedule1_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' The day selector for schedule 1 uses the same four-control Handles list as the schedule
    ''' combo above.
    ''' </summary>
    Private Sub cbTimeSchedule1Day_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule1Day.TextChanged,
                                                                                        cbTimeSchedule1Day_L2.TextChanged,
                                                                                        cbTimeSchedule1Day_L3.TextChanged,
                                                                                        cbTimeSchedule1Day_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' Only the _L2, _L3 and _L4 pickers are listed here, so a picker without a suffix raises no
    ''' change through this handler. The same holds for every schedule time picker below.
    ''' </summary>
    Private Sub dtpTimeSchedule1AssertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule1AssertTime_L2.ValueChanged,
                                                                                                  dtpTimeSchedule1AssertTime_L3.ValueChanged,
                                                                                                  dtpTimeSchedule1AssertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' Deassert times are wired separately from assert times; neither handler compares the two
    ''' times.
    ''' </summary>
    Private Sub dtpTimeSchedule1DeassertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule1DeassertTime_L2.ValueChanged,
                                                                                                    dtpTimeSchedule1DeassertTime_L3.ValueChanged,
                                                                                                    dtpTimeSchedule1DeassertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' Schedules 2, 3 and 4 repeat the schedule 1 wiring exactly: a combo and a day combo on all
    ''' four levels, and assert and deassert pickers on levels 2 to 4.
    ''' </summary>
    Private Sub cbTimeSchedule2_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule2.TextChanged,
                                                                                     cbTimeSchedule2_L2.TextChanged,
                                                                                     cbTimeSchedule2_L3.TextChanged,
                                                                                     cbTimeSchedule2_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub cbTimeSchedule2Day_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule2Day.TextChanged,
                                                                                        cbTimeSchedule2Day_L2.TextChanged,
                                                                                        cbTimeSchedule2Day_L3.TextChanged,
                                                                                        cbTimeSchedule2Day_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub dtpTimeSchedule2AssertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule2AssertTime_L2.ValueChanged,
                                                                                                  dtpTimeSchedule2AssertTime_L3.ValueChanged,
                                                                                                  dtpTimeSchedule2AssertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub dtpTimeSchedule2DeassertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule2DeassertTime_L2.ValueChanged,
                                                                                                    dtpTimeSchedule2DeassertTime_L3.ValueChanged,
                                                                                                    dtpTimeSchedule2DeassertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbTimeSchedule3_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule3.TextChanged,
                                                                                     cbTimeSchedule3_L2.TextChanged,
                                                                                     cbTimeSchedule3_L3.TextChanged,
                                                                                     cbTimeSchedule3_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub cbTimeSchedule3Day_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule3Day.TextChanged,
                                                                                        cbTimeSchedule3Day_L2.TextChanged,
                                                                                        cbTimeSchedule3Day_L3.TextChanged,
                                                                                        cbTimeSchedule3Day_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub dtpTimeSchedule3AssertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule3AssertTime_L2.ValueChanged,
                                                                                                  dtpTimeSchedule3AssertTime_L3.ValueChanged,
                                                                                                  dtpTimeSchedule3AssertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub dtpTimeSchedule3DeassertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule3DeassertTime_L2.ValueChanged,
                                                                                                    dtpTimeSchedule3DeassertTime_L3.ValueChanged,
                                                                                                    dtpTimeSchedule3DeassertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbTimeSchedule4_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule4.TextChanged,
                                                                                     cbTimeSchedule4_L2.TextChanged,
                                                                                     cbTimeSchedule4_L3.TextChanged,
                                                                                     cbTimeSchedule4_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub cbTimeSchedule4Day_textchanged(sender As Object, e As EventArgs) Handles cbTimeSchedule4Day.TextChanged,
                                                                                        cbTimeSchedule4Day_L2.TextChanged,
                                                                                        cbTimeSchedule4Day_L3.TextChanged,
                                                                                        cbTimeSchedule4Day_L4.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub dtpTimeSchedule4AssertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule4AssertTime_L2.ValueChanged,
                                                                                                  dtpTimeSchedule4AssertTime_L3.ValueChanged,
                                                                                                  dtpTimeSchedule4AssertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub dtpTimeSchedule4DeassertTime_ValueChanged(sender As Object, e As EventArgs) Handles dtpTimeSchedule4DeassertTime_L2.ValueChanged,
                                                                                                    dtpTimeSchedule4DeassertTime_L3.ValueChanged,
                                                                                                    dtpTimeSchedule4DeassertTime_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Input-assignment combos call DoInputComboBoxValueChange with only the sender, unlike
    ''' outputs, which also pass an mConfig current-value field. Each input's matching ...Edge combo
    ''' goes through the generic settings path instead.
    ''' </summary>
    Private Sub cbAllowExportInput_textchanged(sender As Object, e As EventArgs) Handles cbAllowExportInput.TextChanged

        DoInputComboBoxValueChange(sender)

    End Sub

    ''' <summary>
    ''' The grid fail backup enable is a plain setting, not an input assignment, so it takes the
    ''' generic path.
    ''' </summary>
    Private Sub cbGridFailBackupEnable_textchanged(sender As Object, e As EventArgs) Handles cbGridFailBackupEnable.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGridAvailableInput_textchanged(sender As Object, e As EventArgs) Handles cbGridAvailableInput.TextChanged

        DoInputComboBoxValueChange(sender)

    End Sub

    ''' <summary>
    ''' Backup select output has base, _L2, _L3 and _L4 combos, each paired with its own mConfig
    ''' field.
    ''' </summary>
    Private Sub cbBackupSelectOutput_textchanged(sender As Object, e As EventArgs) Handles cbBackupSelectOutput.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBackupSelectOutput, False)
    End Sub

    Private Sub cbBackupSelectOutput_L2_textchanged(sender As Object, e As EventArgs) Handles cbBackupSelectOutput_L2.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBackupSelectOutput_L2, False)
    End Sub

    Private Sub cbBackupSelectOutput_L3_textchanged(sender As Object, e As EventArgs) Handles cbBackupSelectOutput_L3.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBackupSelectOutput_L3, False)
    End Sub

    Private Sub cbBackupSelectOutput_L4_textchanged(sender As Object, e As EventArgs) Handles cbBackupSelectOutput_L4.TextChanged
        DoOutputComboBoxValueChange(sender, mConfig.CurrentBackupSelectOutput_L4, False)
    End Sub

    ''' <summary>
    ''' Initial, bulk, absorb and equalise inputs each have an input combo and a separate edge
    ''' combo; only the input combo goes through the input-specific routine.
    ''' </summary>
    Private Sub cbInitialInput_textchanged(sender As Object, e As EventArgs) Handles cbInitialInput.TextChanged

        DoInputComboBoxValueChange(sender)

    End Sub

    Private Sub cbInitialInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbInitialInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbBulkInput_textchanged(sender As Object, e As EventArgs) Handles cbBulkInput.TextChanged

        DoInputComboBoxValueChange(sender)

    End Sub

    Private Sub cbBulkInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbBulkInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAbsorbInput_textchanged(sender As Object, e As EventArgs) Handles cbAbsorbInput.TextChanged

        DoInputComboBoxValueChange(sender)

    End Sub

    Private Sub cbAbsorbInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbAbsorbInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbEqualiseInput_textchanged(sender As Object, e As EventArgs) Handles cbEqualiseInput.TextChanged

        DoInputComboBoxValueChange(sender)

    End Sub

    Private Sub cbEqualiseInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbEqualiseInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The charger lockout input follows the same split: the input combo goes to the input routine
    ''' and its edge combo to the generic path.
    ''' </summary>
    Private Sub cbChargerLockoutInput_TextChanged(sender As Object, e As EventArgs) Handles cbChargerLockoutInput.TextChanged
        DoInputComboBoxValueChange(sender)
    End Sub

    Private Sub cbChargerLockoutInputEdge_TextChanged(sender As Object, e As EventArgs) Handles cbChargerLockoutInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' Any of the four shunt 1 name combos triggers the generic adjustment first, and then the
    ''' shunt 1 specific adjustment in mConfig.
    ''' </summary>
    Private Sub cbShunt1Name_textchanged(sender As Object, e As EventArgs) Handles cbShunt1Name.TextChanged,
                                                                                   cbShunt1Name_L2.TextChanged,
                                                                                   cbShunt1Name_L3.TextChanged,
                                                                                   cbShunt1Name_L4.TextChanged

        AdjustSystemForSettingChanging(sender)
        ' This follow-up call exists only for shunt 1; the shunt 2 name handler below makes no
        ' equivalent call.
        mConfig.subAdjustSettingsForShunt1()

    End Sub

    ''' <summary>
    ''' Shunt 1 scaling limits exist on all four levels and share one handler per quantity, like the
    ''' name combos.
    ''' </summary>
    Private Sub nudScalingShunt1MaxVoltage_ValueChanged(sender As Object, e As EventArgs) Handles nudScalingShunt1MaxVoltage.ValueChanged,
                                                                                                   nudScalingShunt1MaxVoltage_L2.ValueChanged,
                                                                                                   nudScalingShunt1MaxVoltage_L3.ValueChanged,
                                                                                                   nudScalingShunt1MaxVoltage_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub nudScalingShunt1MaxCurrent_ValueChanged(sender As Object, e As EventArgs) Handles nudScalingShunt1MaxCurrent.ValueChanged,
                                                                                                   nudScalingShunt1MaxCurrent_L2.ValueChanged,
                                                                                                   nudScalingShunt1MaxCurrent_L3.ValueChanged,
                                                                                                   nudScalingShunt1MaxCurrent_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Shunt 2 has name combos only for the base and _L2 levels, and single, unsuffixed scaling
    ''' controls.
    ''' </summary>
    Private Sub cbShunt2Name_textchanged(sender As Object, e As EventArgs) Handles cbShunt2Name.TextChanged,
                                                                                   cbShunt2Name_L2.TextChanged

        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudScalingShunt2MaxVoltage_ValueChanged(sender As Object, e As EventArgs) Handles nudScalingShunt2MaxVoltage.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub nudScalingShunt2MaxCurrent_ValueChanged(sender As Object, e As EventArgs) Handles nudScalingShunt2MaxCurrent.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Each charge stage has its own efficiency control, and each reports independently through the
    ''' generic path.
    ''' </summary>
    Private Sub nudInitialBatteryChargeEfficiency_ValueChanged(sender As Object, e As EventArgs) Handles nudInitialBatteryChargeEfficiency.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudBulkBatteryChargeEfficiency_ValueChanged(sender As Object, e As EventArgs) Handles nudBulkBatteryChargeEfficiency.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAbsorbBatteryChargeEfficiency_ValueChanged(sender As Object, e As EventArgs) Handles nudAbsorbBatteryChargeEfficiency.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The generator edge combos and the pre-trip setting below all take the generic path; none of
    ''' them uses the input routine.
    ''' </summary>
    Private Sub cbDisableSourcePreTrip_TextChanged(sender As Object, e As EventArgs) Handles cbDisableSourcePreTrip.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorFaultInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbGeneratorFaultInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorLowFuelInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbGeneratorLowFuelInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorNoFuelInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbGeneratorNoFuelInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGeneratorAvailableInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbGeneratorAvailableInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbDigitalControlInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbDigitalControlInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAcInputPowerLevelInputEdge_textchanged(sender As Object, e As EventArgs) Handles cbAcInputPowerLevelInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbLowBattShdwnOverrrideEdge_textchanged(sender As Object, e As EventArgs) Handles cbLowBattShdwnOverrrideEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The three nudSocK controls each raise their own change; no handler here relates their values
    ''' to one another.
    ''' </summary>
    Private Sub nudSocKOne_ValueChanged(sender As Object, e As EventArgs) Handles nudSocKOne.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSocKTwo_ValueChanged(sender As Object, e As EventArgs) Handles nudSocKTwo.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudSocKThree_ValueChanged(sender As Object, e As EventArgs) Handles nudSocKThree.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' The remaining edge combos, including those for allow export and grid available, take the
    ''' generic path. Their input combos above take the input routine instead.
    ''' </summary>
    Private Sub cbGeneratorRemoteStartEdge_TextChanged(sender As Object, e As EventArgs) Handles cbGeneratorRemoteStartEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbAllowExportInputEdge_TextChanged(sender As Object, e As EventArgs) Handles cbAllowExportInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbGridAvailableInputEdge_TextChanged(sender As Object, e As EventArgs) Handles cbGridAvailableInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' The order of steps matters here. The old model must be read before
    ''' mSite.CurrentInverterModel is overwritten, the voltage-dependent config-tab updates need
    ''' both models, and the cell count and temperature compensation refresh runs only after the new
    ''' model is stored.
    ''' </summary>
    Private Sub cbInveterModel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbInverterModel.SelectedIndexChanged

        Dim sOldInverterModel As String
        Dim sNewInverterModel As String

        ' At this point mSite.CurrentInverterModel still holds the previous selection, because it
        ' is updated only near the end of this handler.
        sOldInverterModel = mSite.CurrentInverterModel
        sNewInverterModel = cbInverterModel.Text

        ' This block does the same enabling and disabling as subInhibitNon120VFunctions, but it is
        ' decided by the model's nominal battery voltage rather than by a flag; a change to one
        ' block needs the same change in the other.
        If mGLOBALS.GetInvertersNominalBatteryVoltage(cbInverterModel.Text) = 120 Then
            'Do not allow these 120V functions unless matched to a SP PRO Type
            gbAnalogControl.Enabled = False
            ' Forcing "None" means that switching back to a non-120 V model re-enables the group
            ' but does not restore the earlier analog output choice.
            cbAnalogControlOutput.Text = "None"

            lblGeneralPurpose1.Enabled = False
            tbGeneralPurpose1.Enabled = False
            lblGeneralPurpose2.Enabled = False
            tbGeneralPurpose2.Enabled = False

            btnChangeCardType.Enabled = False
            btnChangeExpansionCardType.Enabled = False
        Else
            gbAnalogControl.Enabled = True

            lblGeneralPurpose1.Enabled = True
            tbGeneralPurpose1.Enabled = True
            lblGeneralPurpose2.Enabled = True
            tbGeneralPurpose2.Enabled = True

            btnChangeCardType.Enabled = True
            btnChangeExpansionCardType.Enabled = True
        End If

        ' Econo mode availability depends partly on the model's battery voltage, so it is
        ' re-evaluated after every model change.
        EnableOrDisableEconoMode()

        ' The AC load assert threshold range is rebuilt for the new model, and the current value
        ' is clamped if the new model's maximum transfer is lower.
        Call SetMaximumAssertPower(cbInverterModel.Text)
        Call mGLOBALS.subSelectCorrectExpansionCardTypeForModelType(cbInverterModel.Text)

        ' Both the old and the new model are passed so that these routines can relate settings in
        ' the config tab to the change between the two models.
        Call subChangeBatteryVoltageSubservienciesInConfigTab(sOldInverterModel, sNewInverterModel)
        Call subChangeACVoltageSubservienciesInConfigTab(sOldInverterModel, sNewInverterModel)
        ' CInt rounds the nominal AC voltage to an integer. The two peak voltage controls are
        ' passed in so the routine can update them for that voltage.
        subCalcAbsoluteMaxAcceptablePeakACVoltage(CInt(GetInvertersNominalACVoltageInV(cbInverterModel.Text)), nudMaxPeakACVoltage, tbMaxPeakACVoltage)

        mSite.CurrentInverterModel = cbInverterModel.Text  'Make a note of the new Inverter Model so we can detect a change and update GUI elements dependent on the SP PRO Model

        ' These refreshes run after the new model is stored, so anything they read from mSite
        ' already sees the new model.
        ShowBatteryCellCountInConfig()
        UpdateChargerTempCompensationValues()

    End Sub

    ''' <summary>
    ''' This gives callers outside the model handler the same 120 V restriction. True disables the
    ''' analog control group, forces its output to "None" and disables the general purpose fields
    ''' and card-type buttons; False re-enables them without restoring the analog output. Econo mode
    ''' is re-evaluated afterwards either way.
    ''' </summary>
    Friend Sub subInhibitNon120VFunctions(Inhibit As Boolean)
        If Inhibit = True Then
            'Do not allow these 120V functions unless matched to a SP PRO Type
            gbAnalogControl.Enabled = False
            cbAnalogControlOutput.Text = "None"

            lblGeneralPurpose1.Enabled = False
            tbGeneralPurpose1.Enabled = False
            lblGeneralPurpose2.Enabled = False
            tbGeneralPurpose2.Enabled = False

            btnChangeCardType.Enabled = False
            btnChangeExpansionCardType.Enabled = False
        Else
            gbAnalogControl.Enabled = True

            lblGeneralPurpose1.Enabled = True
            tbGeneralPurpose1.Enabled = True
            lblGeneralPurpose2.Enabled = True
            tbGeneralPurpose2.Enabled = True

            btnChangeCardType.Enabled = True
            btnChangeExpansionCardType.Enabled = True
        End If

        EnableOrDisableEconoMode()
    End Sub

    ''' <summary>
    ''' Econo mode is enabled only when the Kaco port, generic AC coupling, multiple phase,
    ''' batteryless mode and advanced multi-phase combos all read "Disabled", the model is not a 120
    ''' V battery model, and either the settings version is below 39 or there is no connection. For
    ''' example, a connected unit at version 39 disables it even when every combo reads "Disabled",
    ''' while a disconnected one at version 40 enables it. Otherwise the group is disabled and
    ''' cbEcono is forced to "Disabled". VB And and Or do not short-circuit, so every operand is
    ''' evaluated.
    ''' </summary>
    Sub EnableOrDisableEconoMode()
        If cbKacoPort.Text = "Disabled" And
           cbGenericAcCoupling.Text = "Disabled" And
           cbMultiplePhase.Text = "Disabled" And
           cbBatterylessMode.Text = "Disabled" And
           GetInvertersNominalBatteryVoltage(cbInverterModel.Text) <> 120 And
           cbAdvancedMultiPhaseStructure.Text = "Disabled" And
           (InverterConfigurationSettingsVersionNumber < 39 Or
            ConnectionStatus = enConnectionStatus.Disconnected) Then

            gbEconoMode.Enabled = True
        Else
            gbEconoMode.Enabled = False
            cbEcono.Text = "Disabled"
        End If
    End Sub

    ''' <summary>
    ''' The label and the numeric limit both come from the model's maximum transfer. For a maximum
    ''' of 5 the label reads "[0.1 - 5.0 kW]".
    ''' </summary>
    Sub SetMaximumAssertPower(SP_PRO_Model As String)

        Dim SP_PRO_MAX_TRANSFER As Decimal
        SP_PRO_MAX_TRANSFER = GetInvertersMaxTransfer(SP_PRO_Model)

        lblAcLoadKwCtrlAssertThresholdLabel.Text = "[0.1 - " & SP_PRO_MAX_TRANSFER & ".0 kW]"

        With nudAcLoadKwCtrlAssertThreshold

            ' The value is clamped before the maximum is lowered; for example, a value of 6 with a
            ' maximum transfer of 5 ends with both at 5. Raising the maximum leaves the value
            ' unchanged.
            If .Value > SP_PRO_MAX_TRANSFER Then .Value = SP_PRO_MAX_TRANSFER

            .Maximum = SP_PRO_MAX_TRANSFER

        End With

    End Sub

    ''' <summary>
    ''' This toggles Visible rather than Enabled, so it works alongside the enable state set by the
    ''' model handler and subInhibitNon120VFunctions.
    ''' </summary>
    Sub HideChangeExpansionCardButtonFor120VModels()

        'If Selected Product is a 120V SP PRO no Expansion card (M78 cards are not compatible)
        If GetInvertersNominalBatteryVoltage(cbInverterModel.Text) = 120 Then
            btnChangeCardType.Visible = False
            btnChangeExpansionCardType.Visible = False
        Else
            btnChangeCardType.Visible = True
            btnChangeExpansionCardType.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' The mode is taken from the connected unit when there is a connection, and from the
    ''' cbKacoPort selection otherwise, so the labels can describe a configuration before it is
    ''' sent.
    ''' </summary>
    Sub UpdateDataviewTechKacoAddressLabels()
        Dim ActualSP_PROKacoMode As UInt16

        If mGLOBALS.ConnectionStatus = mGLOBALS.enConnectionStatus.Connected Then
            ActualSP_PROKacoMode = mGLOBALS.ActualSP_PROKacoMode
        Else
            ActualSP_PROKacoMode = mConfig.GetComboBoxValueOnly(cbKacoPort)
        End If

        ' Mode 0 clears all five labels. Modes 1 and 2 label RS232 addresses 1 to 5, and modes 3,
        ' 4 and 8 label RS485 addresses 1 to 5. Mode 5, and any value not listed, leaves the
        ' labels with whatever text they already had.
        Select Case ActualSP_PROKacoMode
            Case 0 'No kaco mode
                lblTechDataKacoDeviceAddress1.Text = ""
                lblTechDataKacoDeviceAddress2.Text = ""
                lblTechDataKacoDeviceAddress3.Text = ""
                lblTechDataKacoDeviceAddress4.Text = ""
                lblTechDataKacoDeviceAddress5.Text = ""

            Case 1, 2  'RS232
                lblTechDataKacoDeviceAddress1.Text = "RS232 Device Address: 1"
                lblTechDataKacoDeviceAddress2.Text = "RS232 Device Address: 2"
                lblTechDataKacoDeviceAddress3.Text = "RS232 Device Address: 3"
                lblTechDataKacoDeviceAddress4.Text = "RS232 Device Address: 4"
                lblTechDataKacoDeviceAddress5.Text = "RS232 Device Address: 5"

            Case 3, 4, 8  'Sunspec
                lblTechDataKacoDeviceAddress1.Text = "RS485 Device Address: 1"
                lblTechDataKacoDeviceAddress2.Text = "RS485 Device Address: 2"
                lblTechDataKacoDeviceAddress3.Text = "RS485 Device Address: 3"
                lblTechDataKacoDeviceAddress4.Text = "RS485 Device Address: 4"
                lblTechDataKacoDeviceAddress5.Text = "RS485 Device Address: 5"

            Case 5  ' Solar Edge
            Case 6, 7  'Fronius

                ' For modes 6 and 7 the addresses are shifted by one, so the first device label
                ' shows address 2 and the fifth shows address 6.
                lblTechDataKacoDeviceAddress1.Text = "RS485 Device Address: 2"
                lblTechDataKacoDeviceAddress2.Text = "RS485 Device Address: 3"
                lblTechDataKacoDeviceAddress3.Text = "RS485 Device Address: 4"
                lblTechDataKacoDeviceAddress4.Text = "RS485 Device Address: 5"
                lblTechDataKacoDeviceAddress5.Text = "RS485 Device Address: 6"

        End Select

    End Sub


    ''' <summary>
    ''' The optional flag forces the now, today and first Kaco group boxes visible even with no Kaco
    ''' connected; the per-Kaco fields and the MPPT positions still follow the real count.
    ''' </summary>
    Sub ShowOrHideKacoDataviewGroupBoxes(Optional DisplayControlNameForDebug As Boolean = False)
        Dim gbWidth As Integer
        Dim gbWidthAndSpace As Integer
        Dim XOffset As Integer


        gbWidthAndSpace = gbKaco_1.Size.Width + 6
        gbWidth = gbKaco_1.Width
        ' XOffset is the horizontal step between columns: Kaco 1's width plus the gap between the
        ' right edge of the outputs box and Kaco 1. For example, with outputs at X 10 and width
        ' 200, and Kaco 1 at X 216 with width 150, XOffset is 150 + 216 - 10 - 200 = 156.
        XOffset = gbWidth + gbKaco_1.Location.X - gbTechData_Outputs.Location.X - gbTechData_Outputs.Width

        With Me

            ' Layout is suspended while many Visible and Location values change and resumed at the
            ' end, so the tab is laid out once rather than once per change.
            .DataViewTabControl.SuspendLayout()

            ' The address labels are refreshed first so that the Kaco boxes show current text when
            ' they become visible.
            Call UpdateDataviewTechKacoAddressLabels()

            ' The extra textbox and label for Kaco n appear only when at least n Kacos are
            ' connected; the first Kaco's fields are controlled only through the group box.
            gbNow_ACSolar.Visible = (mGLOBALS.NumberOfKacosConnected > 0) Or DisplayControlNameForDebug
            tbNowAcPowerKaco2.Visible = mGLOBALS.NumberOfKacosConnected >= 2
            lblNowAcPowerKaco2.Visible = mGLOBALS.NumberOfKacosConnected >= 2
            tbNowAcPowerKaco3.Visible = mGLOBALS.NumberOfKacosConnected >= 3
            lblNowAcPowerKaco3.Visible = mGLOBALS.NumberOfKacosConnected >= 3
            tbNowAcPowerKaco4.Visible = mGLOBALS.NumberOfKacosConnected >= 4
            lblNowAcPowerKaco4.Visible = mGLOBALS.NumberOfKacosConnected >= 4
            tbNowAcPowerKaco5.Visible = mGLOBALS.NumberOfKacosConnected >= 5
            lblNowAcPowerKaco5.Visible = mGLOBALS.NumberOfKacosConnected >= 5
            ' The total capacity fields depend on the settings version (26 or later) and not on
            ' the Kaco count.
            tbNowKacoTotalCapacity.Visible = mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26
            lblNowKacoTotalCapacity.Visible = mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26

            gbToday_AcSolar.Visible = (mGLOBALS.NumberOfKacosConnected > 0) Or DisplayControlNameForDebug
            tbTodayAcEnergyKaco2.Visible = mGLOBALS.NumberOfKacosConnected >= 2
            lblTodayAcEnergyKaco2.Visible = mGLOBALS.NumberOfKacosConnected >= 2
            tbTodayAcEnergyKaco3.Visible = mGLOBALS.NumberOfKacosConnected >= 3
            lblTodayAcEnergyKaco3.Visible = mGLOBALS.NumberOfKacosConnected >= 3
            tbTodayAcEnergyKaco4.Visible = mGLOBALS.NumberOfKacosConnected >= 4
            lblTodayAcEnergyKaco4.Visible = mGLOBALS.NumberOfKacosConnected >= 4
            tbTodayAcEnergyKaco5.Visible = mGLOBALS.NumberOfKacosConnected >= 5
            lblTodayAcEnergyKaco5.Visible = mGLOBALS.NumberOfKacosConnected >= 5

            ' Kaco group boxes are shown cumulatively: with three connected, boxes 1 to 3 are
            ' visible and boxes 4 and 5 are hidden.
            gbKaco_1.Visible = (mGLOBALS.NumberOfKacosConnected >= 1) Or DisplayControlNameForDebug
            gbKaco_2.Visible = mGLOBALS.NumberOfKacosConnected >= 2
            gbKaco_3.Visible = mGLOBALS.NumberOfKacosConnected >= 3
            gbKaco_4.Visible = mGLOBALS.NumberOfKacosConnected >= 4
            gbKaco_5.Visible = mGLOBALS.NumberOfKacosConnected >= 5

            ' MPPT boxes are placed in pairs that share an X position and keep their own Y,
            ' starting one column step per connected Kaco to the right of Kaco 1. Using the
            ' numbers above with two Kacos, MPPT 1 and 2 sit at 216 + 156 × 2 = 528 and MPPT 3 and
            ' 4 sit at 684. With no Kaco, MPPT 1 and 2 take Kaco 1's X.
            gbTechMppt1.Location = New Point(gbKaco_1.Location.X + XOffset * NumberOfKacosConnected, gbTechMppt1.Location.Y)
            gbTechMppt2.Location = New Point(gbKaco_1.Location.X + XOffset * NumberOfKacosConnected, gbTechMppt2.Location.Y)

            gbTechMppt3.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 1), gbTechMppt3.Location.Y)
            gbTechMppt4.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 1), gbTechMppt4.Location.Y)

            gbTechMppt5.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 2), gbTechMppt5.Location.Y)
            gbTechMppt6.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 2), gbTechMppt6.Location.Y)

            gbTechMppt7.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 3), gbTechMppt7.Location.Y)
            gbTechMppt8.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 3), gbTechMppt8.Location.Y)

            gbTechMppt9.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 4), gbTechMppt9.Location.Y)
            gbTechMppt10.Location = New Point(gbKaco_1.Location.X + XOffset * (NumberOfKacosConnected + 4), gbTechMppt10.Location.Y)

            ' ResumeLayout must stay paired with the SuspendLayout above; an early exit between
            ' them would leave the tab's layout suspended.
            .DataViewTabControl.ResumeLayout()

        End With


    End Sub

End Class
