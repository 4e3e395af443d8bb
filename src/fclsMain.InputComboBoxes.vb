' Checks whether the input combo boxes on the form are assigned to the same I/O, and routes change
' events from input, output and setting controls to shared handlers. When an input box changes,
' DoInputComboBoxValueChange compares it with a fixed list of input boxes through
' CheckIfAnotherComboBoxUsingThisIO. That method collects the heading text of every box on the
' same phase level that holds the same text. If the list is not empty it is shown as a warning,
' and AdjustSystemForSettingChanging runs on every path. Heading texts are found by turning a
' combo box name into a label name and searching the control tree with GetTextOfLabel, which
' reports through the shared form fields GetTextOfLabelSucceeded and TextOfHeadingLabel. That flag
' must be False before each search, and the heading functions reset it after each successful read.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Input Combo Boxes"
    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these boxes; if a different
    ''' control is assigned to one of these fields, VB moves the handlers to the new control.
    ''' </summary>
    Friend WithEvents cbGeneratorRemoteStart As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbGridAvailableInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbAbsorbInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbEqualiseInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbInitialInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbBulkInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbFloatReturnInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbChargerLockoutInput As SP_LINK.AntiScrollComboBox
#End Region

    ''' <summary>
    ''' Compares one candidate box with the box that changed and, on a clash, either clears the
    ''' candidate or records it. A clash needs equal Text, a different Name and the same phase
    ''' level, so a box never clashes with itself, and a level 1 box is never compared with its _L2,
    ''' _L3 or _L4 mirrors. FeatureList grows across repeated calls. selectedIOisAvailable is only
    ''' ever cleared here and never set back to True, so a caller that passes it must set it first.
    ''' </summary>
    Public Sub CheckIfAnotherComboBoxUsingThisIO(ByRef ComboBoxToCheck As SP_LINK.AntiScrollComboBox, ByVal ComboBoxToChange As SP_LINK.AntiScrollComboBox, ByVal ClaimFeatureQuietly As Boolean, ByRef FeatureList As String, Optional ByVal Exclusive As Boolean = False, Optional ByRef selectedIOisAvailable As Boolean = True)

        ' detects if the given combobox has the text of a combobox on the screen (and that combobox was made visible)
        Dim ComboBoxToCheckName As String
        Dim ComboBoxtoChangeName As String
        ComboBoxToCheckName = ComboBoxToCheck.Name
        ComboBoxtoChangeName = ComboBoxToChange.Name

        ' The phase level comes from the Name: no suffix means level 1, and a later test overrides
        ' an earlier one, e.g. "cbBulkOutput_L3" gives 3. The test is Contains, so the suffix
        ' counts wherever it appears in the name.
        Dim LevelOfComboBoxToCheck As Integer = 1
        If ComboBoxToCheckName.Contains("_L2") Then LevelOfComboBoxToCheck = 2
        If ComboBoxToCheckName.Contains("_L3") Then LevelOfComboBoxToCheck = 3
        If ComboBoxToCheckName.Contains("_L4") Then LevelOfComboBoxToCheck = 4 ' "split phase slave" level
        ' The changed box uses the same rule, and the two levels must be equal below for a clash
        ' to count.
        Dim LevelOfComboBoxToChange As Integer = 1
        If ComboBoxtoChangeName.Contains("_L2") Then LevelOfComboBoxToChange = 2
        If ComboBoxtoChangeName.Contains("_L3") Then LevelOfComboBoxToChange = 3
        If ComboBoxtoChangeName.Contains("_L4") Then LevelOfComboBoxToChange = 4 ' "split phase slave" level

        ' if combo box has the given text next to it... then check to see if selected combo box is identical except for AC L2/L3, then it is a "live mirror"...
        If ComboBoxToCheck.Text = ComboBoxToChange.Text And _
            ComboBoxToCheckName <> ComboBoxtoChangeName And _
            LevelOfComboBoxToCheck = LevelOfComboBoxToChange _
        Then

            ' Quiet mode takes the I/O by clearing the other box instead of reporting it. For
            ' boxes wired to DoInputComboBoxValueChange, setting Text raises that box's
            ' TextChanged. Its handler then runs with "None", skips the scan and goes straight to
            ' AdjustSystemForSettingChanging.
            If ClaimFeatureQuietly Then
                ComboBoxToCheck.Text = "None"
            Else
                ' Exclusive only marks the I/O as unavailable through the ByRef flag; the clash is
                ' still added to FeatureList below.
                If Exclusive = True Then
                    selectedIOisAvailable = False
                End If

                ' Each clash adds a CrLf, then "- " and the heading text, e.g. two clashes give
                ' CrLf & "- A" & CrLf & "- B", which the caller appends after its message prefix.
                ' If the heading label cannot be found, the entry reads "- Error".
                FeatureList = FeatureList & ControlChars.CrLf & "- " & _
                GetTextOfOutputHeadingLabel(Me.tabIO, ComboBoxToCheck)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the input combo boxes. The conflict scan and warning run only when
    ''' InteractWithUserRegardingConfigSettingChanges is True and the new text is not "None". The
    ''' warning only informs: the selection is kept either way. AdjustSystemForSettingChanging runs
    ''' afterwards on every path, including when the scan is skipped, and it receives the original
    ''' sender object.
    ''' </summary>
    Public Sub DoInputComboBoxValueChange(ByVal ComboBoxObject As Object)
        ' DirectCast throws InvalidCastException if the sender is not an AntiScrollComboBox; the
        ' handlers in this file pass only such senders.
        Dim ComboBox As SP_LINK.AntiScrollComboBox = DirectCast(ComboBoxObject, SP_LINK.AntiScrollComboBox)

        Dim InputsAlreadyUsed As String = ""

        Dim ComboBoxText As String
        Dim ComboBoxName As String
        ComboBoxText = ComboBox.Text
        ComboBoxName = ComboBox.Name

        If InteractWithUserRegardingConfigSettingChanges Then
            ' only give a negative message about other items selected with this combo box unless the value selected is not "None".
            If ComboBoxText = "None" Then
                InputsAlreadyUsed = ""
            Else
                Dim selectedInputIsAvailable As String = ""

                ' When the changed box is one of these inputs it appears in the list itself, but
                ' the Name test drops it. Every call passes False for ClaimFeatureQuietly, so
                ' nothing is cleared here and clashes are only collected. Example: cbBulkInput
                ' reads "Input 2" and the user picks "Input 2" in cbAbsorbInput, so the
                ' cbBulkInput call adds a line built from the label lblBulkInput. The listed boxes
                ' have no _L suffix in their field names. If their Name properties match those
                ' fields, a change from an _L2, _L3 or _L4 box finds no clash here.
                CheckIfAnotherComboBoxUsingThisIO(cbFloatReturnInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbGeneratorFaultInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbGeneratorLowFuelInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbGeneratorNoFuelInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbGeneratorAvailableInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbDigitalControlInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbAcInputPowerLevelInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbAnalogControlInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbLowBattShdwnOverrride, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbGeneratorRemoteStart, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbGridAvailableInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbInitialInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbBulkInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbAbsorbInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbEqualiseInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbChargerLockoutInput, ComboBox, False, InputsAlreadyUsed)
                CheckIfAnotherComboBoxUsingThisIO(cbInverterLockoutInput, ComboBox, False, InputsAlreadyUsed)

                ' An empty string means no clash was found; otherwise the message lists each
                ' clashing function on its own line.
                If InputsAlreadyUsed <> "" Then
                    MessageBox.Show("The selected input is already assigned to: " & InputsAlreadyUsed & ControlChars.CrLf & "All functions listed will operate with this input.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If

        AdjustSystemForSettingChanging(ComboBoxObject)
    End Sub

    ''' <summary>
    ''' Finds the heading label for a combo box by naming convention and returns its text cleaned
    ''' for a list. The label name is the box name with its first two characters replaced by "lbl",
    ''' e.g. "cbAlarmOutput" becomes "lblAlarmOutput". GetTextOfLabel searches under ControlToLookIn
    ''' and returns its result through GetTextOfLabelSucceeded and TextOfHeadingLabel. If that flag
    ''' is already True on entry, the search returns at once and the old TextOfHeadingLabel is
    ''' cleaned and returned.
    ''' </summary>
    Public Function GetTextOfOutputHeadingLabel(ByVal ControlToLookIn As Object, ByVal ComboBoxToGetHeadingLabelTextOf As SP_LINK.AntiScrollComboBox) As String
        Dim NameOfHeadingLabelToGetTextOf As String
        ' Remove(0, 2) throws ArgumentOutOfRangeException for a Name shorter than two characters.
        NameOfHeadingLabelToGetTextOf = ComboBoxToGetHeadingLabelTextOf.Name.Remove(0, 2)
        NameOfHeadingLabelToGetTextOf = NameOfHeadingLabelToGetTextOf.Insert(0, "lbl")
        Call GetTextOfLabel(ControlToLookIn, NameOfHeadingLabelToGetTextOf)
        If GetTextOfLabelSucceeded Then
            ' Cleaning turns line breaks into spaces and strips every "Output" and "*", e.g.
            ' "Generator Run" & CrLf & "Output*" becomes "Generator Run " and is trimmed later.
            TextOfHeadingLabel = TextOfHeadingLabel.Replace(ControlChars.CrLf, " ")
            TextOfHeadingLabel = TextOfHeadingLabel.Replace("Output", "")
            TextOfHeadingLabel = TextOfHeadingLabel.Replace("*", "")
            ' A heading that reduces exactly to a phase tag such as "L2" or "Split" does not name
            ' the function. The search is therefore redone for the label without the suffix by
            ' dropping the last three characters, e.g. "lblHighBatteryAlert_L2" becomes
            ' "lblHighBatteryAlert". The comparison is exact, so a leading or trailing space left
            ' by the cleaning prevents the match.
            If TextOfHeadingLabel = "L2" Or TextOfHeadingLabel = "L3" Or TextOfHeadingLabel = "L4" Or TextOfHeadingLabel = "Split" Then
                NameOfHeadingLabelToGetTextOf = NameOfHeadingLabelToGetTextOf.Substring(0, NameOfHeadingLabelToGetTextOf.Length - 3)
                ' The flag has to be cleared before the second search; otherwise GetTextOfLabel
                ' would return at once and the phase tag would be returned as the heading.
                GetTextOfLabelSucceeded = False
                Call GetTextOfLabel(ControlToLookIn, NameOfHeadingLabelToGetTextOf)
            End If
        End If
        ' Cleaning is repeated because the second search may have put raw label text into
        ' TextOfHeadingLabel. Resetting the flag here keeps the next lookup from returning early
        ' with this text.
        If GetTextOfLabelSucceeded Then
            GetTextOfLabelSucceeded = False
            TextOfHeadingLabel = TextOfHeadingLabel.Replace(ControlChars.CrLf, " ")
            TextOfHeadingLabel = TextOfHeadingLabel.Replace("Output", "")
            TextOfHeadingLabel = TextOfHeadingLabel.Replace("*", "")
            Return TextOfHeadingLabel.Trim
        Else
            ' On this path the flag is already False. The R&D mode message names the label that
            ' was sought, which after the phase retry is the name without the suffix. Callers get
            ' the literal "Error", and CheckIfAnotherComboBoxUsingThisIO lists it as it is.
            Dim debugmsg As String
            If RAndDModeEnabled Then
                debugmsg = "Could not find label with name: " & NameOfHeadingLabelToGetTextOf

                Call MsgBox(debugmsg)
            End If
            Return "Error"
        End If
    End Function
    ''' <summary>
    ''' Same label lookup as the output version, but with no phase retry; instead of removing words
    ''' it cuts a trailing "Input:" or "Input*:". If the second-to-last character is "*", the 7
    ''' characters of "Input*:" are cut; otherwise the 6 of "Input:". For example, "Bulk Input*:"
    ''' and "Bulk Input:" both leave "Bulk ". The cut is by length only, so a label that does not
    ''' end in those words still loses its last six or seven characters, and the result is not
    ''' trimmed.
    ''' </summary>
    Public Function getTextOfInputHeadingLabel(ByVal ControlToLookIn As Object, ByVal ComboBoxToGetHeadingLabelTextOf As SP_LINK.AntiScrollComboBox) As String

        Dim NameOfHeadingLabelToGetTextOf As String
        NameOfHeadingLabelToGetTextOf = ComboBoxToGetHeadingLabelTextOf.Name.Remove(0, 2)
        NameOfHeadingLabelToGetTextOf = NameOfHeadingLabelToGetTextOf.Insert(0, "lbl")
        Call GetTextOfLabel(ControlToLookIn, NameOfHeadingLabelToGetTextOf)
        If GetTextOfLabelSucceeded Then
            ' The flag is reset before the text is used, so the next lookup starts with it
            ' cleared.
            GetTextOfLabelSucceeded = False
            TextOfHeadingLabel = TextOfHeadingLabel.Replace(ControlChars.CrLf, " ")
            ' A label shorter than two characters throws on this index, and one shorter than the
            ' cut length throws in Remove.
            If TextOfHeadingLabel(TextOfHeadingLabel.Length - 2) = "*" Then
                Return TextOfHeadingLabel.Remove(TextOfHeadingLabel.Length - ("Input*:").Length, ("Input*:").Length).Replace(ControlChars.CrLf, " ")
            Else
                Return TextOfHeadingLabel.Remove(TextOfHeadingLabel.Length - ("Input:").Length, ("Input:").Length).Replace(ControlChars.CrLf, " ")
            End If
        Else
            Dim debugmsg As String
            If RAndDModeEnabled Then
                debugmsg = "Could Not Find label with name: " & NameOfHeadingLabelToGetTextOf

                Call MsgBox(debugmsg)
            End If
            Return "Error"
        End If
    End Function

    ''' <summary>
    ''' Depth-first search of the control tree for a control whose Name equals the given name; the
    ''' first match in that order wins. It reports through the form fields instead of a return
    ''' value: TextOfHeadingLabel gets the control's Text and GetTextOfLabelSucceeded becomes True.
    ''' It never sets the flag back to False, so a miss leaves both fields as they were.
    ''' ControlToLookIn is an Object, so .Controls is bound at run time and must exist on whatever
    ''' is passed in.
    ''' </summary>
    Public Sub GetTextOfLabel(ByVal ControlToLookIn As Object, ByVal NameOfHeadingLabelToGetTextOf As String)
        For Each subcntrl As Control In ControlToLookIn.Controls
            ' Checking the flag at the top of each pass ends the search at every level of
            ' recursion once a match is made, including the outer levels still looping. If the
            ' flag is already True on entry, the call does nothing.
            If GetTextOfLabelSucceeded Then Exit Sub
            If subcntrl.Name = NameOfHeadingLabelToGetTextOf Then
                GetTextOfLabelSucceeded = True ' signify success
                TextOfHeadingLabel = subcntrl.Text
            End If
            ' The recursion still runs after a match on this control, but the inner call returns
            ' at once because the flag is now set.
            If subcntrl.HasChildren Then GetTextOfLabel(subcntrl, NameOfHeadingLabelToGetTextOf) ' loop inside controls
        Next subcntrl
    End Sub
    ''' <summary>
    ''' Input combo boxes go through the conflict scan before the setting is applied.
    ''' </summary>
    Private Sub cbFloatReturnInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFloatReturnInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub

    ''' <summary>
    ''' Edge selectors are not in the scan list, so they apply the change directly without any
    ''' conflict check.
    ''' </summary>
    Private Sub cbFloatReturnInputEdge_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFloatReturnInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub
    Private Sub cbLowBattShdwnOverrride_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbLowBattShdwnOverrride.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    Private Sub cbInverterLockoutInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cbInverterLockoutInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub

    Private Sub cbInverterLockoutInputEdge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cbInverterLockoutInputEdge.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ' Input "Part" of SP Output sections.
    Private Sub cbAcInputPowerLevelInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcInputPowerLevelInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    Private Sub cbGeneratorRemoteStart_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbGeneratorRemoteStart.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    Private Sub cbDigitalControlInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbDigitalControlInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    ''' <summary>
    ''' Output boxes go to DoOutputComboBoxValueChange with the Current field that matches the box
    ''' and False as the third argument. Each _L2, _L3 and _L4 box passes its own field for that
    ''' phase.
    ''' </summary>
    Private Sub cbDigitalControlOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbDigitalControlOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentDigitalControlOutput, False)
    End Sub
    Private Sub cbDigitalControlState_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbDigitalControlState.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' One handler serves the base box and its three phase copies. The sender tells
    ''' DoInputComboBoxValueChange which box changed, and its Name gives the phase level used in the
    ''' clash test.
    ''' </summary>
    Private Sub cbAnalogControlInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAnalogControlInput.TextChanged, cbAnalogControlInput_L2.TextChanged, cbAnalogControlInput_L3.TextChanged, cbAnalogControlInput_L4.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    ''' <summary>
    ''' The numeric level controls for all four phases only apply the setting; numeric values get no
    ''' conflict scan.
    ''' </summary>
    Private Sub nudAnalogControlAssertLevel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudAnalogControlAssertLevel.ValueChanged, nudAnalogControlAssertLevel_L2.ValueChanged, nudAnalogControlAssertLevel_L3.ValueChanged, nudAnalogControlAssertLevel_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudAnalogControlDeassertLevel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudAnalogControlDeassertLevel.ValueChanged, nudAnalogControlDeassertLevel_L2.ValueChanged, nudAnalogControlDeassertLevel_L3.ValueChanged, nudAnalogControlDeassertLevel_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbAnalogControlOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAnalogControlOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAnalogControlOutput, False)
    End Sub
    'Inverter on/off control - output
    Private Sub cbAnalogControlOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAnalogControlOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAnalogControlOutput_L2, False)
    End Sub
    Private Sub cbAnalogControlOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAnalogControlOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAnalogControlOutput_L3, False)
    End Sub
    Private Sub cbAnalogControlOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAnalogControlOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAnalogControlOutput_L4, False)
    End Sub

    Private Sub cbGeneratorAvailableInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles cbGeneratorAvailableInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    Private Sub cbGeneratorLowFuelInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbGeneratorLowFuelInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    Private Sub cbGeneratorNoFuelInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbGeneratorNoFuelInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    Private Sub cbGeneratorFaultInput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbGeneratorFaultInput.TextChanged
        Call DoInputComboBoxValueChange(sender)
    End Sub
    'Auto Generator Start
    Private Sub cbGeneratorRunOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbGeneratorRunOutput.TextChanged
        ' The second argument is the field named after the box, e.g. cbGeneratorRunOutput passes
        ' CurrentGeneratorRunOutput.
        Call DoOutputComboBoxValueChange(sender, CurrentGeneratorRunOutput, False)
    End Sub
    Private Sub cbGeneratorStartOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbGeneratorStartOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentGeneratorStartOutput, False)
    End Sub
    Private Sub cbAlarmOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAlarmOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAlarmOutput, False)
    End Sub
    ''' <summary>
    ''' Alarm type is routed like the other non-I/O selectors, straight to
    ''' AdjustSystemForSettingChanging.
    ''' </summary>
    Private Sub cbAlarmType_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAlarmType.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbAcCoupledAlarmOutput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcCoupledAlarmOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcCoupledAlarmOutput, False)
    End Sub
    Private Sub cbAcCoupledAlarmOutput_L2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcCoupledAlarmOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcCoupledAlarmOutput_L2, False)
    End Sub
    Private Sub cbAcCoupledAlarmOutput_L3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcCoupledAlarmOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcCoupledAlarmOutput_L3, False)
    End Sub
    Private Sub cbAcCoupledAlarmOutput_L4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcCoupledAlarmOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcCoupledAlarmOutput_L4, False)
    End Sub
    Private Sub cbAcLoadKwhCtrlOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwhCtrlOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwhCtrlOutput, False)
    End Sub
    Private Sub cbAcLoadKwhCtrlOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwhCtrlOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwhCtrlOutput_L2, False)
    End Sub
    Private Sub cbAcLoadKwhCtrlOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwhCtrlOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwhCtrlOutput_L3, False)
    End Sub
    Private Sub cbAcLoadKwhCtrlOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwhCtrlOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwhCtrlOutput_L4, False)
    End Sub
    ''' <summary>
    ''' One handler covers this threshold for all four phases, like the analog control levels above.
    ''' </summary>
    Private Sub nudAcLoadKwhCtrlAssertThreshold_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudAcLoadKwhCtrlAssertThreshold.ValueChanged, nudAcLoadKwhCtrlAssertThreshold_L2.ValueChanged, nudAcLoadKwhCtrlAssertThreshold_L3.ValueChanged, nudAcLoadKwhCtrlAssertThreshold_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbAcLoadKwCtrlOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwCtrlOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwCtrlOutput, False)
    End Sub
    Private Sub cbAcLoadKwCtrlOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwCtrlOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwCtrlOutput_L2, False)
    End Sub
    Private Sub cbAcLoadKwCtrlOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwCtrlOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwCtrlOutput_L3, False)
    End Sub
    Private Sub cbAcLoadKwCtrlOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcLoadKwCtrlOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcLoadKwCtrlOutput_L4, False)
    End Sub
    Private Sub nudAcLoadKwCtrlAssertThreshold_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles nudAcLoadKwCtrlAssertThreshold.ValueChanged, nudAcLoadKwCtrlAssertThreshold_L2.ValueChanged, nudAcLoadKwCtrlAssertThreshold_L3.ValueChanged, nudAcLoadKwCtrlAssertThreshold_L4.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbExternalRegulatorBypass_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbExternalRegulatorBypass.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentExternalRegulatorBypass, False)
    End Sub
    Private Sub cbExternalRegulatorControl_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbExternalRegulatorControl.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentExternalRegulatorControl, False)
    End Sub
    Private Sub cbAcCoupledInverterControl_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAcCoupledInverterControl.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcCoupledInverterControl, False)
    End Sub
    Private Sub cbExternalMaximumPowerPoint_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbExternalMaximumPowerPoint.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentExternalMaximumPowerPoint, False)
    End Sub
    Private Sub cbRemoteAcInputContactor_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbRemoteAcInputContactor.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentRemoteAcInputContactor, False)
    End Sub
    Private Sub cbRemoteAcInputContactor_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbRemoteAcInputContactor_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentRemoteAcInputContactor_L2, False)
    End Sub
    Private Sub cbRemoteAcInputContactor_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbRemoteAcInputContactor_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentRemoteAcInputContactor_L3, False)
    End Sub
    Private Sub cbRemoteAcInputContactor_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbRemoteAcInputContactor_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentRemoteAcInputContactor_L4, False)
    End Sub
    Private Sub cbAcSourceInToleranceOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAcSourceInToleranceOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcSourceInToleranceOutput, False)
    End Sub
    Private Sub cbAcSourceInToleranceOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcSourceInToleranceOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcSourceInToleranceOutput_L2, False)
    End Sub
    Private Sub cbAcSourceInToleranceOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcSourceInToleranceOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcSourceInToleranceOutput_L3, False)
    End Sub
    Private Sub cbAcSourceInToleranceOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAcSourceInToleranceOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAcSourceInToleranceOutput_L4, False)
    End Sub
    Private Sub cbHighBatteryAlert_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbHighBatteryAlert.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentHighBatteryAlert, False)
    End Sub
    Private Sub cbHighBatteryAlert_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbHighBatteryAlert_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentHighBatteryAlert_L2, False)
    End Sub
    Private Sub cbHighBatteryAlert_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbHighBatteryAlert_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentHighBatteryAlert_L3, False)
    End Sub
    Private Sub cbHighBatteryAlert_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbHighBatteryAlert_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentHighBatteryAlert_L4, False)
    End Sub
    ''' <summary>
    ''' The charge-stage outputs follow the same per-phase pattern: one handler for each box, each
    ''' passing its own Current field.
    ''' </summary>
    Private Sub cbInitialOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInitialOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentInitialOutput, False)
    End Sub
    Private Sub cbInitialOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbInitialOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentInitialOutput_L2, False)
    End Sub
    Private Sub cbInitialOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbInitialOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentInitialOutput_L3, False)
    End Sub
    Private Sub cbInitialOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbInitialOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentInitialOutput_L4, False)
    End Sub
    Private Sub cbBulkOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBulkOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentBulkOutput, False)
    End Sub
    Private Sub cbBulkOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbBulkOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentBulkOutput_L2, False)
    End Sub
    Private Sub cbBulkOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbBulkOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentBulkOutput_L3, False)
    End Sub
    Private Sub cbBulkOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbBulkOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentBulkOutput_L4, False)
    End Sub
    Private Sub cbAbsorbOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAbsorbOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAbsorbOutput, False)
    End Sub
    Private Sub cbAbsorbOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAbsorbOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAbsorbOutput_L2, False)
    End Sub
    Private Sub cbAbsorbOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAbsorbOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAbsorbOutput_L3, False)
    End Sub
    Private Sub cbAbsorbOutput_L4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbAbsorbOutput_L4.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentAbsorbOutput_L4, False)
    End Sub
    Private Sub cbFloatOutput_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFloatOutput.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentFloatOutput, False)
    End Sub
    Private Sub cbFloatOutput_L2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbFloatOutput_L2.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentFloatOutput_L2, False)
    End Sub
    Private Sub cbFloatOutput_L3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cbFloatOutput_L3.TextChanged
        Call DoOutputComboBoxValueChange(sender, CurrentFloatOutput_L3, False)
    End Sub

End Class
