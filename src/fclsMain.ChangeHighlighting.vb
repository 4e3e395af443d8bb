Imports System.IO
Imports System.IO.Ports
Imports System.Reflection.Assembly
Imports ZModem
Imports System.Math
Imports System.Drawing.Graphics

Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents nudMaximumChargeCapability As NumericUpDown
    Friend WithEvents tabSysSched1 As TabPage
    Friend WithEvents tabSysSched2 As TabPage
    Friend WithEvents tabSysSched3 As TabPage
    Friend WithEvents tabSysSched4 As TabPage
    Friend WithEvents tabSysSched5 As TabPage
    Friend WithEvents tabSysSched6 As TabPage

    ''' <summary>
    ''' Row 0 holds each changed label's text with its stars removed.
    ''' </summary>
    Dim ChangedConfigSettingsLabels(,) As String


    Sub DoSpeedyHighlightingFromLabelArray(ByVal LabelToCheck As String, ByVal highlight As Boolean)
        'This sub highlights the control sent as LabelToCheck. And does a very fast iteration of all the controls on the form
        'to check which tab the control is in. From here it will highlight the appropriate tabs.

        Try
            ' Every label with a matching name is handled, because the loop does not stop at the
            ' first match.
            For Each Item In AllConfigSettingsLabels
                If Item.Name.ToString = LabelToCheck Then
                    If highlight Then
                        ' Only a label that is not yet highlighted is counted, so highlighting the
                        ' same label twice neither adds a second star nor inflates the tab
                        ' counters.
                        If Item.BackColor <> Colour_ConfigHighlight Then
                            Item.BackColor = Colour_ConfigHighlight

                            AppendStringWithStar(Item.Text) 'Add * to label text.


                            ' This checks only the fourth ancestor. A shallower label throws
                            ' before the Select is reached, and the empty Catch then ends the
                            ' whole loop silently.
                            If Item.Parent.Parent.Parent.Parent IsNot Nothing Then
                                ' The fourth ancestor's name fixes how deep the tab pages sit.
                                ' Moving a label into another container changes which case applies
                                ' and which ancestors get starred.
                                Select Case Item.Parent.Parent.Parent.Parent.Name 'What type of tab is the label in? sysconfig or ACSource or SysSched 1-8?


                                    ' Here the page to star is two levels up and the outer tab is
                                    ' five levels up.
                                    Case PnlInputsOutputsTab.Name 'Don't need to look at the next box up, too deap, the input boxes aren't in a specific sub tab.
                                        'This is a System tab to highght the *
                                        AppendStringWithStar(Item.Parent.Parent.Text)
                                        ' A page's Tag counts the highlighted labels under it. The
                                        ' star is added on each increment and removed only when
                                        ' the count falls back to zero, so every increment here
                                        ' needs a matching decrement in the Else branch.
                                        Item.Parent.Parent.Tag = Val(Item.Parent.Parent.Tag) + 1

                                        AppendStringWithStar(Item.Parent.Parent.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) + 1


                                    Case tabSystem.Name
                                        'This is not using a subtab (sub tab being a tabcontrol with tabs used to store variables in the robot.ini file) to highlight the *
                                        AppendStringWithStar(Item.Parent.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Tag) + 1

                                    Case tabcontSettings.Name
                                        'This is the sub tab to highlight the *
                                        AppendStringWithStar(Item.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Tag) + 1

                                    Case tabcontrolACSource.Name, tabcontrolSystemSchedule.Name
                                        'Change the colours of the labels of the sub tab (Vmax, Vmin, O/ V, ROCOF, etc..
                                        AppendStringWithStar(Item.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Tag) + 1
                                        'One level higher (TabControlACSource {vacfocused vf, AS4777 with DOL, SPAA, SC-R2015A}) set the name with *
                                        AppendStringWithStar(Item.Parent.Parent.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) + 1

                                    ' Schedule labels sit one level deeper, so the page is four
                                    ' levels up and the outer tab is six levels up.
                                    Case tabSysSched1.Name, tabsysSched2.Name, tabsysSched3.Name, tabsysSched4.Name, tabsysSched5.Name, tabsysSched6.Name, tabsysSched7.Name, tabsysSched8.Name
                                        AppendStringWithStar(Item.Parent.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Tag) + 1

                                        AppendStringWithStar(Item.Parent.Parent.Parent.Parent.Parent.Parent.Text)
                                        Item.Parent.Parent.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Parent.Parent.Tag) + 1

                                End Select
                            End If

                        End If
                    Else
                        ' Only a highlighted label is un-highlighted, so clearing an unchanged
                        ' label never decrements a counter.
                        If Item.BackColor = Colour_ConfigHighlight Then
                            Item.BackColor = Color.Transparent
                            Item.Text = fnRemoveStarFromTabName(Item.Text)

                            If Item.Parent.Parent.Parent.Parent IsNot Nothing Then
                                Select Case Item.Parent.Parent.Parent.Parent.Name
                                    Case PnlInputsOutputsTab.Name 'System Inputs are not in a tab so no need to do a sub-tab to see if this is affected - obviously not in any subtab.


                                        ' The counter never goes below zero, even if more clears
                                        ' arrive than highlights.
                                        If Val(Item.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Tag = Val(Item.Parent.Parent.Tag) - 1
                                        End If

                                        If Val(Item.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Text) 'Remove * from page name.
                                        End If

                                        'Remove star from main tab name - in system
                                        If Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If

                                    Case tabSystem.Name
                                        'This is in System tab
                                        If Val(Item.Parent.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If

                                    Case tabcontSettings.Name
                                        'This is in subtab
                                        If Val(Item.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If
                                    Case tabcontrolACSource.Name, tabcontrolSystemSchedule.Name
                                        'This is in subtab
                                        If Val(Item.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If
                                        'This IS in System tab, one lvl up AFTER a subtab
                                        If Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If
                                    Case tabSysSched1.Name, tabSysSched2.Name, tabSysSched3.Name, tabsysSched4.Name, tabSysSched5.Name, tabsysSched6.Name, tabSysSched7.Name, tabSysSched8.Name
                                        'This is in subtab
                                        If Val(Item.Parent.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If
                                        'This IS in system tab, 2 lvls up - AFTER a subtab.
                                        If Val(Item.Parent.Parent.Parent.Parent.Parent.Parent.Tag) > 0 Then
                                            Item.Parent.Parent.Parent.Parent.Parent.Parent.Tag = Val(Item.Parent.Parent.Parent.Parent.Parent.Parent.Tag) - 1
                                        End If
                                        If Val(Item.Parent.Parent.Parent.Parent.Parent.Parent.Tag) = 0 Then  'if this is the last label that was highlighted signyfying that a control within this tab has changed, then remove the star!
                                            Item.Parent.Parent.Parent.Parent.Parent.Parent.Text = fnRemoveStarFromTabName(Item.Parent.Parent.Parent.Parent.Parent.Parent.Text) 'Remove * from page name.
                                        End If
                                End Select
                            End If
                        End If
                    End If
                End If

            Next Item
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' This walks the whole control tree depth first. Labels go to AllConfigSettingsLabels and the
    ''' listed input types go to AllConfigSettings. Both lists must exist before the call.
    ''' Duplicates are not filtered, so calling it twice on the same parent lists controls twice.
    ''' </summary>
    Sub AddLabelsToConfigSettingsLabelArray(ByVal ParentControl As Object)
        'This routine recurses the control sent and adds labels to the Config Settings Label Array for labels only! 
        'This by its very nature IS recursive, because if a recursive call **to this routine** 
        'This routine is called multiple times to add labels to an array. This is vital.

        Dim Control As Control
        For Each Control In ParentControl.Controls
            ' Types are matched by their full name string, so a derived control type is collected
            ' only if its own name is listed.
            If Control.GetType.ToString = "System.Windows.Forms.Label" Then
                AllConfigSettingsLabels.Add(Control)
            ElseIf Control.GetType.ToString = "System.Windows.Forms.NumericUpDown" Or Control.GetType.ToString = "System.Windows.Forms.CheckBox" Or _
                    Control.GetType.ToString = "SP_LINK.AntiScrollComboBox" Or Control.GetType.ToString = "System.Windows.Forms.DateTimePicker" Then
                AllConfigSettings.Add(Control)
            End If
            ' Containers are searched even when they were themselves added, so nested inputs are
            ' still collected.
            If Control.HasChildren Then
                AddLabelsToConfigSettingsLabelArray(Control)
            End If
        Next

    End Sub
    Sub AddLabelToChangedLabelsArray(ByVal ThisLabel As Label)
        'This sub checks whether ThisLabel is already in the array ChangedConfigSettingsLabels
        Dim I = 0
        If ChangedConfigSettingsLabels IsNot Nothing Then
            For I = 0 To ChangedConfigSettingsLabels.Length / 2 - 1
                ' Stars are stripped from both sides, so a starred label matches its plain entry
                ' and is never added twice.
                If ChangedConfigSettingsLabels(0, I) = Replace(ThisLabel.Text, "*", "") Then
                    Exit Sub
                End If


            Next
        End If
        ' ReDim Preserve can only grow the last dimension, which is why the label index is the
        ' second subscript.
        ReDim Preserve ChangedConfigSettingsLabels(1, I)
        ChangedConfigSettingsLabels(0, I) = Replace(ThisLabel.Text, "*", "")


    End Sub
    Sub DisableOrEnableGeneratorStopTimes(ByVal cbEnableSlashDisableControl As Object)
        'This takes the control which was sent as being changed (should be an acombobox!)
        '-----then gets its name, and removes the first two letters which should be either cb or nud

        Dim ControlName = DirectCast(cbEnableSlashDisableControl, AntiScrollComboBox).Name
        'Now create the new control name for coming up with the corresponding timepicker to disable\from it's name, 
        'we simply remove the first two letters "cb" and one element from the end "s" 
        '(The s just shows it is there - if it should be enabled or disabled)
        ControlName = ControlName.Remove(0, 2)
        ' For a control named "cbAbc", the two names become "lblAbcRange" and "dtpAbc". The
        ' DirectCast throws if the sender is not an AntiScrollComboBox.
        Dim NewControl As String = ControlName.Insert(0, "lbl")
        NewControl = NewControl.Insert(NewControl.Length, "Range")
        Dim timepickertoenableordisablename As String = ControlName.Insert(0, "dtp")
        ' Only the exact texts "Enabled" and "Disabled" act. Any other text leaves both controls
        ' as they are.
        Select Case DirectCast(cbEnableSlashDisableControl, AntiScrollComboBox).Text
            Case "Enabled"
                DoEnablingSlashDisablingOfControl(tabConfig, NewControl, True)
                DoEnablingSlashDisablingOfControl(tabConfig, timepickertoenableordisablename, True)
            Case "Disabled"
                DoEnablingSlashDisablingOfControl(tabConfig, NewControl, False)
                DoEnablingSlashDisablingOfControl(tabConfig, timepickertoenableordisablename, False)
        End Select

    End Sub

    Sub DoEnablingSlashDisablingOfControl(ByVal ControlToLookIn As Object, ByVal NameOfRangeLabelAndControlToEnableSlashDisable As String, ByVal Enable As Boolean)
        'This routine searches the control sent to it (SearchControl) for the controls with the name sent in the variable passed
        'NameOfControlToShowAsEnabled. If it finds the matching control which is seached for it enables or disables this matched control based on what was sent as a byval. 

        'Sub then checks if the variable passed is enabled as true, then the modus operandi is that this control is to be ENABEND - SO Disable the control but in a flaot time label set the value to zero
        'If the variable passed is false for enable,. then ENAbLE. .Enabled=True

        If Microsoft.VisualBasic.Strings.Left(NameOfRangeLabelAndControlToEnableSlashDisable, 3) = "lbl" Then
            ' Names starting with "lbl" are looked up among the labels, and all others among the
            ' input controls. Only the first match changes, and no match does nothing.
            For Each Item In AllConfigSettingsLabels
                If Item.Name = NameOfRangeLabelAndControlToEnableSlashDisable Then
                    DirectCast(Item, Label).Enabled = Enable
                    Exit Sub
                End If
            Next
        Else
            For Each Item In AllConfigSettings
                If Item.Name = NameOfRangeLabelAndControlToEnableSlashDisable Then
                    DirectCast(Item, Control).Enabled = Enable
                    ' A disabled time picker is reset to "00:00", so a value left in it is not
                    ' kept.
                    If Not Enable And Item.GetType.ToString = "System.Windows.Forms.DateTimePicker" Then
                        DirectCast(Item, DateTimePicker).Text = "00:00"

                    End If
                    Exit Sub
                End If
            Next
        End If
        'No need to remove highlighting - cannot change these without enabling these.


    End Sub
    Sub subCalculateChargingStageAbsoluteCurrent(ByVal MaxChargeCurrentTextBox As TextBox, ByVal ChargeStageCurrentPercentage As NumericUpDown, ByRef ChargeStageCurrent As TextBox)

        If MaxChargeCurrentTextBox.Text <> "" Then
            ' The last character is cut off the maximum current text, which drops the "A" unit.
            ' Val then stops at the trailing space. For example, "40.0 A" at 25 % gives "10.0 A".
            ' An empty maximum leaves the output unchanged.
            ChargeStageCurrent.Text = Format(RealRound(Val(MaxChargeCurrentTextBox.Text.Remove(MaxChargeCurrentTextBox.Text.Length - 1, 1)) * ChargeStageCurrentPercentage.Value / 100, 1), "###0.0") & " A"
        End If

    End Sub

    Sub subCalculateMaxChargeCurrentAsFractionOfBatteryCapacity(ByVal BatterySize As NumericUpDown, ByRef AbsoluteMaximumChargeCapability As TextBox, ByVal nudMaximumChargeCapability As NumericUpDown)
        'This takes the data in BatterySizeInNumeric and outputs it to the textbox AbsoluteMaximumChargeCapability as a number representing what the battery capacity gets multiplied by to achieve the MAX charge capabyiloity 

        AbsoluteMaximumChargeCapability.Text = Format(RealRound(BatterySize.Value * (nudMaximumChargeCapability.Value / 100), 1), "###0.0") & " A"

    End Sub
    Sub subCalcAbsoluteAcceptableACMinOrMaxVoltage(ByVal NomAcVoltage As NumericUpDown, ByVal ACMaxVoltagePercent As NumericUpDown, ByRef ACMaxVoltageAbsolute As TextBox)
        'This sub takes the NomAcVoltage and calculates the voltage as a percentage of the ACMaxVoltagePercent
        ACMaxVoltageAbsolute.Text = Format(RealRound(NomAcVoltage.Value + ((NomAcVoltage.Value * ACMaxVoltagePercent.Value) / 100), 0), "###0") & " V"
    End Sub
    ''' <summary>
    ''' Unlike the RMS limit, the percentage applies to the whole peak rather than being added to
    ''' nominal. For example, 230 x 1.414 x 110 % = 357.742, which shows as "358 V".
    ''' </summary>
    Sub subCalcAbsoluteMaxAcceptablePeakACVoltage(ByVal NomAcVoltageFromModel As Integer, ByVal ACPeakVoltagePercent As NumericUpDown, ByRef ACMaxVoltageAbsolute As TextBox)
        'This sub takes the NomAcVoltage and calculates the voltage as a percentage of the ACMaxVoltagePercent
        ACMaxVoltageAbsolute.Text = Format(RealRound(NomAcVoltageFromModel * 1.414 * (ACPeakVoltagePercent.Value / 100), 0), "###0") & " V"
    End Sub

    Sub subCalcAbsoluteAcceptableACMinOrMaxFreq(ByVal NomAcFrequency As AntiScrollComboBox, ByVal ACMaxFreqPercent As NumericUpDown, ByRef ACMaxFreqAbsolute As TextBox)
        'This sub takes the NomAcFrequency and calculates the value as a percentage of the ACMaxFreqPercent
        Dim NomFreqValueAsDecimal As Decimal
        ' "" leaves the output untouched. Any other unknown text leaves the nominal at 0, so "0.0
        ' Hz" is written.
        Select Case NomAcFrequency.Text
            Case "50 Hz"
                NomFreqValueAsDecimal = 50
            Case "60 Hz"
                NomFreqValueAsDecimal = 60
            Case ""
                Exit Sub
            Case Else
                ' The message shows only in R&D mode. The calculation below still runs.
                If RAndDModeEnabled Then MsgBox("There was an error in reading from the frequency combo box, check code in fclsmain")
        End Select
        ' For example, 50 Hz at +2 % gives "51.0 Hz".
        ACMaxFreqAbsolute.Text = Format(RealRound(NomFreqValueAsDecimal + ((ACMaxFreqPercent.Value * NomFreqValueAsDecimal) / 100), 1), "###0.0") & " Hz"
    End Sub


    Sub subCalcFractionOfInvertersRatedPower(ByRef nudInputPowerToGetValueFrom As NumericUpDown, ByRef cbUnitsOfInputPowerToGet As AntiScrollComboBox, ByVal PercentageOfRatedPower As NumericUpDown, ByRef absoluteValueToDisp As TextBox)
        ' The formula is the same for every unit and only the suffix differs. For example, 5 kW at
        ' 80 % gives "4.0 kW". A unit text outside the three listed leaves the output unchanged.
        Select Case cbUnitsOfInputPowerToGet.Text
            Case "kW"
                absoluteValueToDisp.Text = Format(RealRound((nudInputPowerToGetValueFrom.Value * PercentageOfRatedPower.Value) / 100, 1), "###0.0") & " kW"
            Case "A"
                absoluteValueToDisp.Text = Format(RealRound((nudInputPowerToGetValueFrom.Value * PercentageOfRatedPower.Value) / 100, 1), "###0.0") & " A"
            Case "kVA"
                absoluteValueToDisp.Text = Format(RealRound((nudInputPowerToGetValueFrom.Value * PercentageOfRatedPower.Value) / 100, 1), "###0.0") & " kVA"
        End Select

    End Sub
    Friend Function fnBatteryTypeIsManagedBMS() As Boolean
        Select Case cbBatteryType.Text
            ' Only these exact combo texts count as a managed BMS.
            Case "BMS - LG Chem", "BMS - BYD", "BMS - Sonnenschein", "BMS - RedFlow ZBM2", "BMS - Pylontech"
                Return True
            ' "Lithium genZ" returns False on purpose, so it is kept out of the BMS path.
            Case "Lithium genZ"
                Return False 'let's say it's not a BMS BECAUSE....well what tests should we do with it. it is a bms.
            Case Else
                Return False
        End Select

    End Function
    Function fnCalcBatterykW() As Decimal
        'This function calculates the WATT rating of the battery due to battery size and type.
        'This was due for testing in the lab to use either 1.0625 (for LiFePo) or careful electronics which are multiplication factors.
        'Actual measured values were obtained to do a custom factor for each battery type.


        Dim BatterySizeFactor As Single = 1
        Select Case cbBatteryType.Text
            Case "BMS - LG Chem"

                BatterySizeFactor = 1.07916
            Case "BMS - BYD"

                BatterySizeFactor = 1.06666
            Case "BMS - Sonnenschein"

                BatterySizeFactor = 1.15625
            Case "Lithium LiFePO4", "BMS - RedFlow ZBM2"

                BatterySizeFactor = 1.0625
            Case "Lithium genZ"
                'THIS IS NOT in AH BUT IN A NUMBER OF MODULES!@
                BatterySizeFactor = 1.06666

            ' Unlisted battery types use the raw size with no factor.
            Case Else
                BatterySizeFactor = 1
        End Select
        'Multiply the nom size by the factor, times inverted rated voltage to get watts and divide by 1000 to get a kW value. 
        Return BatterySizeFactor * nudBatterySize.Value * GetInvertersNominalBatteryVoltage(cbInverterModel.Text) / 1000
    End Function


End Class
