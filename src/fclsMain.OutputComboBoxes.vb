Partial Class fclsMain
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Checks and stores the output chosen in one output combo box. Call it after the box's Text
  ''' already holds the new choice. OldValue is the choice to put back if the assignment is refused.
  ''' ClaimFeatureQuietly is only passed on to the per-box checks.
  ''' </summary>
  Public Sub DoOutputComboBoxValueChange(ByVal ComboBoxObject As Object, ByVal OldValue As String, Optional ByVal ClaimFeatureQuietly As Boolean = False)
    ' The method works on this typed reference to the box: its Text is read and written and its
    ' Name is used for matching, while ComboBoxObject itself is passed unchanged to
    ' AdjustSystemForSettingChanging.
    Dim ComboBox As AntiScrollComboBox
    ' Holds the heading text that names the changed box's function, and is used only in the text
    ' of the two message boxes; it is filled just before each one is shown.
    Dim WarningMessageInput As String
    ' The shared report of functions already using the chosen output. The tests below look only at
    ' whether it is empty, never at what it says.
    Dim WarningMessageOutput As String = ""
    ' Decides between the accepted and the refused path. It is read only when the user-interaction
    ' setting is on.
    Dim FeatureStateOK As Boolean
    ' Starts as the box's new Text and is switched to OldValue on the refused path, so the single
    ' store at the end serves both outcomes.
    Dim NewOutputValue As String
    ' Boxes are matched by their Name string rather than by object reference, both in the
    ' exclusive test and in the Select Case that stores the result, so each box's Name must be
    ' distinct.
    Dim ComboBoxName As String

    ' Runtime conversion from Object: anything other than an AntiScrollComboBox throws
    ' InvalidCastException here, before the guard flag is set.
    ComboBox = ComboBoxObject
    ' Re-entry guard. A nested call made while this one runs, for example from reverting
    ' ComboBox.Text below, returns without doing anything. The flag is cleared only at the end, so
    ' it stays set if anything in between throws.
    If Not mConfig.OutputSelectionMethodIsRunning Then
      ' Set before any check or message box. MessageBox.Show runs a modal loop, so events raised
      ' while a message is open, or while Text is reverted, reach a nested call that sees the flag
      ' and returns at once.
      mConfig.OutputSelectionMethodIsRunning = True
      WarningMessageOutput = ""
      ' Starts True, so a change is accepted unless the checks or the exclusive test below clear
      ' it. Nothing in this method sets it back to True after that.
      FeatureStateOK = True
      ' Text, not SelectedItem, is taken as the chosen output. The same string is compared with
      ' "None" and then stored.
      NewOutputValue = ComboBox.Text
      ' Read once here. The same value drives the exclusive test and the Select Case, even after
      ' Text is reverted on the refused path.
      ComboBoxName = ComboBox.Name
      ' When False, no conflict checks and no message boxes run. The change is applied and stored
      ' exactly as chosen.
      If mConfig.InteractWithUserRegardingConfigSettingChanges Then
        ' Every check call below receives this same string, and the later tests only ask whether
        ' it is still empty, so it must be empty before the first call.
        WarningMessageOutput = ""
        ' "None" means no physical output, so there is nothing to share and no checks run.
        If NewOutputValue = "None" Then
          ' With "None" both the flag and the report keep their start values. The accepted path is
          ' then taken with no notice, even for an exclusive box, and "None" is stored.
          FeatureStateOK = True
          WarningMessageOutput = ""
        Else
          ' The new output is compared with one box at a time. The list includes the changed box
          ' itself, so when its turn comes the same box is passed as both the box to check and the
          ' changed box.
          CheckIfAnotherComboBoxUsingThisIO(cbDigitalControlOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAnalogControlOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAnalogControlOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAnalogControlOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAnalogControlOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          ' Boxes for exclusive functions pass True and the FeatureStateOK variable. Every other
          ' call passes the literal True, which no callee can write back into FeatureStateOK, so
          ' only calls shaped like this one can change the flag.
          CheckIfAnotherComboBoxUsingThisIO(cbGeneratorRunOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbGeneratorStartOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          ' No call is skipped after an earlier one reports a clash. Every box in the list is
          ' checked on each change to a real output.
          CheckIfAnotherComboBoxUsingThisIO(cbAlarmOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwhCtrlOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwhCtrlOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwhCtrlOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwhCtrlOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwCtrlOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwCtrlOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwCtrlOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcLoadKwCtrlOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbExternalRegulatorBypass, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbExternalRegulatorControl, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbAcCoupledInverterControl, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbExternalMaximumPowerPoint, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          ' The _L2 to _L4 variants are separate boxes with their own names. Each is checked, and
          ' each is tested in the exclusive list, on its own exactly like the base box.
          CheckIfAnotherComboBoxUsingThisIO(cbRemoteAcInputContactor, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbRemoteAcInputContactor_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbRemoteAcInputContactor_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbRemoteAcInputContactor_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbHighBatteryAlert, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbHighBatteryAlert_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbHighBatteryAlert_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbHighBatteryAlert_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAbsorbOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAbsorbOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAbsorbOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAbsorbOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbFloatOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbFloatOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbFloatOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbFloatOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbEqualiseOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbEqualiseOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbEqualiseOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbEqualiseOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbSoCOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbSoCOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbSoCOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbSoCOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBatteryVoltageOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBatteryVoltageOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBatteryVoltageOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBatteryVoltageOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbTimedAssertOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbTimedAssertOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbTimedAssertOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbTimedAssertOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          ' The BackupSelect and ZeroPercentAcCoupled groups also pass FeatureStateOK, and every
          ' one of their names appears in the exclusive test below. A box added to this list with
          ' True and FeatureStateOK needs its name added there too.
          CheckIfAnotherComboBoxUsingThisIO(cbBackupSelectOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbBackupSelectOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbBackupSelectOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbBackupSelectOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbInitialOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbInitialOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbInitialOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbInitialOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBulkOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBulkOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBulkOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbBulkOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcSourceInToleranceOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcSourceInToleranceOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcSourceInToleranceOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcSourceInToleranceOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbZeroPercentAcCoupledOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbZeroPercentAcCoupledOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbZeroPercentAcCoupledOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbZeroPercentAcCoupledOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, True, FeatureStateOK)
          CheckIfAnotherComboBoxUsingThisIO(cbAcCoupledAlarmOutput, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcCoupledAlarmOutput_L2, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          CheckIfAnotherComboBoxUsingThisIO(cbAcCoupledAlarmOutput_L3, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
          ' Last check. ClaimFeatureQuietly is passed only to these calls, and nothing else in
          ' this method reads it.
          CheckIfAnotherComboBoxUsingThisIO(cbAcCoupledAlarmOutput_L4, ComboBox, ClaimFeatureQuietly, WarningMessageOutput, False, True)
        End If
        ' Exclusive functions. If the changed box is one of these and anything was reported as
        ' sharing its output, the assignment is refused. This covers only the changed box being
        ' exclusive. The reverse case, a shared-output box taking an exclusive box's output,
        ' depends on what the checks above do with FeatureStateOK. Example: moving
        ' cbGeneratorStartOutput onto the output held by cbAlarmOutput is refused once the alarm
        ' function is reported. Moving cbAlarmOutput onto the output held by cbSoCOutput only
        ' shows the shared-output notice.
        If ComboBoxName = cbGeneratorRunOutput.Name Or ComboBoxName = cbGeneratorStartOutput.Name Or _
           ComboBoxName = cbExternalRegulatorBypass.Name Or ComboBoxName = cbExternalRegulatorControl.Name Or _
           ComboBoxName = cbAcCoupledInverterControl.Name Or ComboBoxName = cbExternalMaximumPowerPoint.Name Or _
           ComboBoxName = cbRemoteAcInputContactor.Name Or ComboBoxName = cbRemoteAcInputContactor_L2.Name Or _
           ComboBoxName = cbRemoteAcInputContactor_L3.Name Or ComboBoxName = cbRemoteAcInputContactor_L4.Name Or _
           ComboBoxName = cbBackupSelectOutput.Name Or ComboBoxName = cbBackupSelectOutput_L2.Name Or ComboBoxName = cbBackupSelectOutput_L3.Name Or ComboBoxName = cbBackupSelectOutput_L4.Name Or _
           ComboBoxName = cbZeroPercentAcCoupledOutput.Name Or ComboBoxName = cbZeroPercentAcCoupledOutput_L2.Name Or ComboBoxName = cbZeroPercentAcCoupledOutput_L3.Name Or ComboBoxName = cbZeroPercentAcCoupledOutput_L4.Name Then
          ' A non-empty report means at least one check put something into it. Its content is not
          ' examined here, so any report at all refuses an exclusive box.
          If WarningMessageOutput <> "" Then
            ' When SuppressConfigConflictWarningMessages is True this test never clears the flag.
            ' The exclusive box is then accepted unless a check already cleared it, and it goes on
            ' to the shared-output notice instead of the refusal.
            If SuppressConfigConflictWarningMessages = False Then
              ' Once cleared here the flag stays False, and the refused path below is taken.
              ' Example: changing cbBackupSelectOutput_L3 onto an output already reported for
              ' cbFloatOutput leads here.
              FeatureStateOK = False
            End If
          End If
        End If
        ' Accepted: either nothing shares the output, or every sharer is allowed to share it.
        If FeatureStateOK Then
          ' An empty report means nothing else uses the output, or "None" was chosen, and the
          ' change is applied with no message.
          If WarningMessageOutput <> "" Then
            ' Takes tabIO and the box itself rather than an output value, and returns the heading
            ' used to name the changed function in the notice.
            WarningMessageInput = GetTextOfOutputHeadingLabel(tabIO, ComboBox)
            ' Information notice, shown with the Asterisk icon and one OK button. It blocks until
            ' dismissed, and the system is adjusted only after it closes. The report text is
            ' inserted as is after the colon.
            MessageBox.Show("The selected output for """ & WarningMessageInput & """ is already assigned to:" & WarningMessageOutput & vbCrLf & "All functions listed will operate this output. ", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' Cleared once shown. Nothing later on the accepted path reads it.
            WarningMessageOutput = ""
          End If
          ' Runs before the Select Case below. During this call the box already shows the new
          ' output while mConfig still holds the previous one. It is not called when the change is
          ' refused.
          AdjustSystemForSettingChanging(ComboBoxObject)
        Else
          ' Restore the previous choice both on screen and in NewOutputValue, so the store below
          ' rewrites the old output rather than keeping the refused one. This Text change happens
          ' while the guard flag is set, so any nested call it triggers does nothing.
          ComboBox.Text = OldValue
          ' Without this line the Select Case would store the refused choice, and mConfig would
          ' disagree with the reverted box. Example: cbGeneratorStartOutput at its old output,
          ' changed onto a reported output and refused, stores its old output again.
          NewOutputValue = OldValue
          ' Read after Text has been reverted. Only the box and tabIO are passed, so the heading
          ' does not depend on which output the box now shows.
          WarningMessageInput = GetTextOfOutputHeadingLabel(tabIO, ComboBox)
          ' WarningMessageOutput still lists the sharing functions here, because it is cleared
          ' only on the accepted path.
          MessageBox.Show("The selected output for """ & WarningMessageInput & """ is already assigned to:" & WarningMessageOutput & vbCrLf & "These functions cannot be used in conjunction with each other.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
      Else
        ' No checks on this path, so a clash with an exclusive function is neither reported nor
        ' refused.
        AdjustSystemForSettingChanging(ComboBoxObject)
      End If
      ' Runs on all three paths: accepted, refused and non-interactive. A box whose Name matches
      ' no case stores nothing, even though AdjustSystemForSettingChanging may already have run
      ' for it.
      Select Case ComboBoxName
        ' Example: cbDigitalControlOutput set to "None" with interaction on. No checks run, the
        ' flag stays True, the box is not exclusive, no notice appears, the system is adjusted,
        ' and "None" is stored here.
        Case cbDigitalControlOutput.Name
          mConfig.CurrentDigitalControlOutput = NewOutputValue
        Case cbGeneratorRunOutput.Name
          ' Example: cbGeneratorRunOutput moved onto an output that a check reports in use, with
          ' suppression off. The flag is cleared, Text is reverted, the refusal message is shown,
          ' and here the old value is written back.
          mConfig.CurrentGeneratorRunOutput = NewOutputValue
        Case cbGeneratorStartOutput.Name
          mConfig.CurrentGeneratorStartOutput = NewOutputValue
        Case cbAlarmOutput.Name
          mConfig.CurrentAlarmOutput = NewOutputValue
        Case cbAnalogControlOutput.Name
          mConfig.CurrentAnalogControlOutput = NewOutputValue
        Case cbAnalogControlOutput_L2.Name
          mConfig.CurrentAnalogControlOutput_L2 = NewOutputValue
        Case cbAnalogControlOutput_L3.Name
          mConfig.CurrentAnalogControlOutput_L3 = NewOutputValue
        Case cbAnalogControlOutput_L4.Name
          mConfig.CurrentAnalogControlOutput_L4 = NewOutputValue
        Case cbAcLoadKwhCtrlOutput.Name
          mConfig.CurrentAcLoadKwhCtrlOutput = NewOutputValue
        Case cbAcLoadKwhCtrlOutput_L2.Name
          mConfig.CurrentAcLoadKwhCtrlOutput_L2 = NewOutputValue
        Case cbAcLoadKwhCtrlOutput_L3.Name
          mConfig.CurrentAcLoadKwhCtrlOutput_L3 = NewOutputValue
        Case cbAcLoadKwhCtrlOutput_L4.Name
          mConfig.CurrentAcLoadKwhCtrlOutput_L4 = NewOutputValue
        Case cbAcLoadKwCtrlOutput.Name
          mConfig.CurrentAcLoadKwCtrlOutput = NewOutputValue
        Case cbAcLoadKwCtrlOutput_L2.Name
          mConfig.CurrentAcLoadKwCtrlOutput_L2 = NewOutputValue
        Case cbAcLoadKwCtrlOutput_L3.Name
          mConfig.CurrentAcLoadKwCtrlOutput_L3 = NewOutputValue
        Case cbAcLoadKwCtrlOutput_L4.Name
          mConfig.CurrentAcLoadKwCtrlOutput_L4 = NewOutputValue
        Case cbExternalRegulatorBypass.Name
          ' The external-regulator, AC-coupled-inverter and maximum-power-point cases store values
          ' that have passed the exclusive test, unless the checks were skipped because
          ' interaction was off.
          mConfig.CurrentExternalRegulatorBypass = NewOutputValue
        Case cbExternalRegulatorControl.Name
          mConfig.CurrentExternalRegulatorControl = NewOutputValue
        Case cbAcCoupledInverterControl.Name
          mConfig.CurrentAcCoupledInverterControl = NewOutputValue
        ' The box names end in Output, while the mConfig properties end in Control.
        Case cbZeroPercentAcCoupledOutput.Name
          mConfig.CurrentZeroPercentAcCoupledControl = NewOutputValue
        Case cbZeroPercentAcCoupledOutput_L2.Name
          mConfig.CurrentZeroPercentAcCoupledControl_L2 = NewOutputValue
        Case cbZeroPercentAcCoupledOutput_L3.Name
          mConfig.CurrentZeroPercentAcCoupledControl_L3 = NewOutputValue
        Case cbZeroPercentAcCoupledOutput_L4.Name
          mConfig.CurrentZeroPercentAcCoupledControl_L4 = NewOutputValue
        Case cbExternalMaximumPowerPoint.Name
          mConfig.CurrentExternalMaximumPowerPoint = NewOutputValue
        Case cbRemoteAcInputContactor.Name
          ' Each of the four remote AC input contactor boxes stores into its own property. A Case
          ' pasted without renaming the suffix would write one box's choice into another's
          ' property.
          mConfig.CurrentRemoteAcInputContactor = NewOutputValue
        Case cbRemoteAcInputContactor_L2.Name
          mConfig.CurrentRemoteAcInputContactor_L2 = NewOutputValue
        Case cbRemoteAcInputContactor_L3.Name
          mConfig.CurrentRemoteAcInputContactor_L3 = NewOutputValue
        Case cbRemoteAcInputContactor_L4.Name
          mConfig.CurrentRemoteAcInputContactor_L4 = NewOutputValue
        Case cbHighBatteryAlert.Name
          mConfig.CurrentHighBatteryAlert = NewOutputValue
        Case cbHighBatteryAlert_L2.Name
          mConfig.CurrentHighBatteryAlert_L2 = NewOutputValue
        Case cbHighBatteryAlert_L3.Name
          mConfig.CurrentHighBatteryAlert_L3 = NewOutputValue
        Case cbHighBatteryAlert_L4.Name
          mConfig.CurrentHighBatteryAlert_L4 = NewOutputValue
        Case cbInitialOutput.Name
          ' The charge-stage groups, Initial, Bulk, Absorb, Float and Equalise, appear here in a
          ' different order from the check list above. Neither the order of the checks nor the
          ' order of these cases changes the outcome.
          mConfig.CurrentInitialOutput = NewOutputValue
        Case cbInitialOutput_L2.Name
          mConfig.CurrentInitialOutput_L2 = NewOutputValue
        Case cbInitialOutput_L3.Name
          mConfig.CurrentInitialOutput_L3 = NewOutputValue
        Case cbInitialOutput_L4.Name
          mConfig.CurrentInitialOutput_L4 = NewOutputValue
        Case cbBulkOutput.Name
          mConfig.CurrentBulkOutput = NewOutputValue
        Case cbBulkOutput_L2.Name
          mConfig.CurrentBulkOutput_L2 = NewOutputValue
        Case cbBulkOutput_L3.Name
          mConfig.CurrentBulkOutput_L3 = NewOutputValue
        Case cbBulkOutput_L4.Name
          mConfig.CurrentBulkOutput_L4 = NewOutputValue
        Case cbAbsorbOutput.Name
          mConfig.CurrentAbsorbOutput = NewOutputValue
        Case cbAbsorbOutput_L2.Name
          mConfig.CurrentAbsorbOutput_L2 = NewOutputValue
        Case cbAbsorbOutput_L3.Name
          mConfig.CurrentAbsorbOutput_L3 = NewOutputValue
        Case cbAbsorbOutput_L4.Name
          mConfig.CurrentAbsorbOutput_L4 = NewOutputValue
        Case cbFloatOutput.Name
          mConfig.CurrentFloatOutput = NewOutputValue
        Case cbFloatOutput_L2.Name
          mConfig.CurrentFloatOutput_L2 = NewOutputValue
        Case cbFloatOutput_L3.Name
          mConfig.CurrentFloatOutput_L3 = NewOutputValue
        Case cbFloatOutput_L4.Name
          mConfig.CurrentFloatOutput_L4 = NewOutputValue
        Case cbEqualiseOutput.Name
          mConfig.CurrentEqualiseOutput = NewOutputValue
        Case cbEqualiseOutput_L2.Name
          mConfig.CurrentEqualiseOutput_L2 = NewOutputValue
        Case cbEqualiseOutput_L3.Name
          mConfig.CurrentEqualiseOutput_L3 = NewOutputValue
        Case cbEqualiseOutput_L4.Name
          mConfig.CurrentEqualiseOutput_L4 = NewOutputValue
        Case cbSoCOutput.Name
          mConfig.CurrentSoCOutput = NewOutputValue
        Case cbSoCOutput_L2.Name
          mConfig.CurrentSoCOutput_L2 = NewOutputValue
        Case cbSoCOutput_L3.Name
          mConfig.CurrentSoCOutput_L3 = NewOutputValue
        Case cbSoCOutput_L4.Name
          mConfig.CurrentSoCOutput_L4 = NewOutputValue
        Case cbBatteryVoltageOutput.Name
          mConfig.CurrentBatteryVoltageOutput = NewOutputValue
        Case cbBatteryVoltageOutput_L2.Name
          mConfig.CurrentBatteryVoltageOutput_L2 = NewOutputValue
        Case cbBatteryVoltageOutput_L3.Name
          mConfig.CurrentBatteryVoltageOutput_L3 = NewOutputValue
        Case cbBatteryVoltageOutput_L4.Name
          mConfig.CurrentBatteryVoltageOutput_L4 = NewOutputValue
        Case cbTimedAssertOutput.Name
          mConfig.CurrentTimedAssertOutput = NewOutputValue
        Case cbTimedAssertOutput_L2.Name
          mConfig.CurrentTimedAssertOutput_L2 = NewOutputValue
        Case cbTimedAssertOutput_L3.Name
          mConfig.CurrentTimedAssertOutput_L3 = NewOutputValue
        Case cbTimedAssertOutput_L4.Name
          mConfig.CurrentTimedAssertOutput_L4 = NewOutputValue
        Case cbBackupSelectOutput.Name
          ' The backup select boxes are exclusive, so on the refused path the value stored here is
          ' OldValue, and mConfig keeps the output it held before the change.
          mConfig.CurrentBackupSelectOutput = NewOutputValue
        Case cbBackupSelectOutput_L2.Name
          mConfig.CurrentBackupSelectOutput_L2 = NewOutputValue
        Case cbBackupSelectOutput_L3.Name
          mConfig.CurrentBackupSelectOutput_L3 = NewOutputValue
        Case cbBackupSelectOutput_L4.Name
          mConfig.CurrentBackupSelectOutput_L4 = NewOutputValue
        Case cbAcCoupledAlarmOutput.Name
          mConfig.CurrentAcCoupledAlarmOutput = NewOutputValue
        Case cbAcCoupledAlarmOutput_L2.Name
          mConfig.CurrentAcCoupledAlarmOutput_L2 = NewOutputValue
        Case cbAcCoupledAlarmOutput_L3.Name
          mConfig.CurrentAcCoupledAlarmOutput_L3 = NewOutputValue
        Case cbAcCoupledAlarmOutput_L4.Name
          mConfig.CurrentAcCoupledAlarmOutput_L4 = NewOutputValue
        Case cbAcSourceInToleranceOutput.Name
          mConfig.CurrentAcSourceInToleranceOutput = NewOutputValue
        Case cbAcSourceInToleranceOutput_L2.Name
          mConfig.CurrentAcSourceInToleranceOutput_L2 = NewOutputValue
        Case cbAcSourceInToleranceOutput_L3.Name
          mConfig.CurrentAcSourceInToleranceOutput_L3 = NewOutputValue
        Case cbAcSourceInToleranceOutput_L4.Name
          ' Last case. A new output box needs a check call above, a name in the exclusive test if
          ' it must not share, and a Case here, or its choice is checked but never stored.
          mConfig.CurrentAcSourceInToleranceOutput_L4 = NewOutputValue
      End Select
      ' Keep this last so that the store above also runs under the guard.
      mConfig.OutputSelectionMethodIsRunning = False
    End If
  End Sub


End Class
