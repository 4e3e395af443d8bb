' Turns numeric configuration codes into the text shown in the main form's combo boxes and numeric
' up-down controls, and reshapes the cbKacoPort option list to suit the inverter's configuration
' settings version and hardware revision. Most subUpdate...Setting routines map a code to a
' display string with a Select Case and fall back to "Error" for any unlisted code. They then hand
' the string to ProcessComboBoxChanges, which writes the text and decides whether to clear change
' highlighting through fclsMain.DoChangeHighLighting. The Return...DisplayString functions give
' the same kind of mapping as plain strings. Numeric controls go through
' ProcessNumericUpDownChanges, which rejects out-of-range values, or
' ProcessNumericUpDownChangesWithNoErrors, which clamps them. Several literals are shared: the
' strings produced here must match the ones subAdjustKacoModeComboBox and
' subAdjustSettingsForShunt1 compare against.
Partial Module mConfig

    ''' <summary>
    ''' Rebuilds the cbKacoPort item list for the current InverterConfigurationSettingsVersionNumber
    ''' and InverterHardwareRevision, then reselects the entry that matches the code selected before
    ''' the rebuild. There are three layouts: device-named entries for revision 20 and up,
    ''' port-named entries for version 16 and up on older hardware, and a lone "Disabled" for lower
    ''' nonzero versions. Every path ends by clearing DoNotUpdateComHighlighting and calling
    ''' TweakKacoPortOptions.
    ''' </summary>
    Public Sub subAdjustKacoModeComboBox()
        ' The code is captured in a local before any item is touched, so the later Select Case
        ' still works from the old selection after entries are removed and reinserted.
        Dim ReturnedKacoModeValue As UShort = GetComboBoxValueOnly(fclsMain.cbKacoPort)
        ' A numeric value used as a condition is true when nonzero, so a version number of zero
        ' skips every list change and goes straight to resetting the flag and calling
        ' TweakKacoPortOptions.
        If InverterConfigurationSettingsVersionNumber Then
            If InverterHardwareRevision >= 20 Then
                With fclsMain.cbKacoPort
                    ' Any "." entry is removed before the real options are inserted at fixed
                    ' positions starting from index 0.
                    .RemoveItem(".")
                    .InsertItem("Disabled", 0)
                    .InsertItem("Powador", 1)
                    ' ABB Solar needs both revision 21+ and version 28+, and the same entry is
                    ' kept in step on the L2, L3 and L4 boxes. When it is inserted at index 2,
                    ' every later fixed position shifts by one, which is why the Fronius and
                    ' SelectSun positions below depend on the revision.
                    If InverterHardwareRevision >= 21 And InverterConfigurationSettingsVersionNumber >= 28 Then
                        .InsertItem("ABB Solar", 2)
                        fclsMain.cbKacoPort_L2.InsertItem("ABB Solar", 2)
                        fclsMain.cbKacoPort_L3.InsertItem("ABB Solar", 2)
                        fclsMain.cbKacoPort_L4.InsertItem("ABB Solar", 2)
                    Else
                        .RemoveItem("ABB Solar")
                        fclsMain.cbKacoPort_L2.RemoveItem("ABB Solar")
                        fclsMain.cbKacoPort_L3.RemoveItem("ABB Solar")
                        fclsMain.cbKacoPort_L4.RemoveItem("ABB Solar")
                    End If
                    ' Primo needs version 31, which already exceeds 28, so revision 21+ alone is
                    ' enough to tell whether ABB Solar occupies index 2.
                    If InverterConfigurationSettingsVersionNumber >= 31 Then
                        If InverterHardwareRevision >= 21 Then
                            .InsertItem("Fronius Primo", 3)
                        Else
                            .InsertItem("Fronius Primo", 2)
                        End If
                    Else
                        .RemoveItem("Fronius Primo")
                    End If
                    ' Symo and SelectSun need version 38 and a three-phase structure text.
                    ' Example: revision 21, version 38, "Three Phase" gives Disabled 0, Powador 1,
                    ' ABB Solar 2, Fronius Primo 3, Fronius Symo 4, SelectSun 5. Revision 20 with
                    ' the same settings has no ABB Solar, so Primo sits at 2, Symo at 3 and
                    ' SelectSun at 4.
                    If InverterConfigurationSettingsVersionNumber >= 38 And (fclsMain.cbAdvancedMultiPhaseStructure.Text = "Three Phase" Or fclsMain.cbAdvancedMultiPhaseStructure.Text = "Three Phase + Split") Then
                        If InverterHardwareRevision >= 21 Then
                            .InsertItem("Fronius Symo", 4)
                            .InsertItem("SelectSun", 5)
                        Else
                            .InsertItem("Fronius Symo", 3)
                            .InsertItem("SelectSun", 4)
                        End If
                    Else
                        .RemoveItem("Fronius Symo")
                        .RemoveItem("SelectSun")
                    End If
                    ' The saved code maps to an entry using the same codes subUpdatePortSetting
                    ' uses for revision 20+: 4 Powador, 7 ABB Solar, 8 Fronius Primo, 9 SelectSun,
                    ' 10 Fronius Symo. Any code whose gate fails, and any other code, selects
                    ' "Disabled". The 9 and 10 cases test only the version number, not the phase
                    ' structure used when inserting those items.
                    Select Case ReturnedKacoModeValue
                        Case 4
                            .Text = "Powador"
                        Case 7
                            If InverterConfigurationSettingsVersionNumber >= 28 And InverterHardwareRevision >= 21 Then
                                .Text = "ABB Solar"
                            Else
                                .Text = "Disabled"
                            End If
                        Case 8
                            If InverterConfigurationSettingsVersionNumber >= 31 Then
                                .Text = "Fronius Primo"
                            Else
                                .Text = "Disabled"
                            End If
                        Case 9
                            If InverterConfigurationSettingsVersionNumber >= 38 Then
                                .Text = "SelectSun"
                            Else
                                .Text = "Disabled"
                            End If
                        Case 10
                            If InverterConfigurationSettingsVersionNumber >= 38 Then
                                .Text = "Fronius Symo"
                            Else
                                .Text = "Disabled"
                            End If
                        Case Else
                            .Text = "Disabled"
                    End Select
                    ' Strips every name belonging to the port-based layout of the other branch, so
                    ' a list built for older hardware leaves no stale entries behind.
                    .RemoveItem("RS232 Port 1 Powador")
                    .RemoveItem("RS232 Port 2 Powador")
                    .RemoveItem("RS485 Port 1 Powador")
                    .RemoveItem("RS485 Port 2 Powador")
                    .RemoveItem("External Comms")
                    .RemoveItem("ABB Solar on Port 1")
                    .RemoveItem("RS485 Port 2 Fronius")
                End With
            ElseIf InverterConfigurationSettingsVersionNumber >= 16 Then
                With fclsMain.cbKacoPort
                    .RemoveItem(".")
                    .InsertItem("Disabled", 0)
                    If InverterConfigurationSettingsVersionNumber < 20 Then
                        .InsertItem("RS232 Port 1 Powador", 1)
                        .InsertItem("RS232 Port 2 Powador", 2)
                        Select Case ReturnedKacoModeValue
                            Case 1
                                .Text = "RS232 Port 1 Powador"
                            Case 2
                                .Text = "RS232 Port 2 Powador"
                            Case Else
                                If .Text = "Disabled" Then
                                    ' Raised only when the box already shows "Disabled" and is
                                    ' about to be set to that same text. The flag stays up until
                                    ' it is cleared after the whole rebuild.
                                    DoNotUpdateComHighlighting = True
                                End If
                                .Text = "Disabled"
                        End Select
                        ' Clears out entries from the later port layouts and from the revision-20+
                        ' device layout so only the three version-16 options remain.
                        .RemoveItem("RS485 Port 1 Powador")
                        .RemoveItem("RS485 Port 2 Powador")
                        .RemoveItem("RS485")
                        .RemoveItem("Powador")
                        .RemoveItem("External Comms")
                        .RemoveItem("ABB Solar on Port 1")
                        .RemoveItem("ABB Solar")
                        .RemoveItem("Fronius Primo")
                        .RemoveItem("RS485 Port 2 Fronius")
                        .RemoveItem("SelectSun")
                        .RemoveItem("Fronius Symo")
                    End If
                    ' Versions 20 to 30 add the two RS485 Powador ports at indices 3 and 4,
                    ' selected by codes 3 and 4.
                    If InverterConfigurationSettingsVersionNumber >= 20 And InverterConfigurationSettingsVersionNumber < 31 Then
                        .InsertItem("RS232 Port 1 Powador", 1)
                        .InsertItem("RS232 Port 2 Powador", 2)
                        .InsertItem("RS485 Port 1 Powador", 3)
                        .InsertItem("RS485 Port 2 Powador", 4)
                        Select Case ReturnedKacoModeValue
                            Case 1
                                .Text = "RS232 Port 1 Powador"
                            Case 2
                                .Text = "RS232 Port 2 Powador"
                            Case 3
                                .Text = "RS485 Port 1 Powador"
                            Case 4
                                .Text = "RS485 Port 2 Powador"
                            Case Else
                                If .Text = "Disabled" Then
                                    DoNotUpdateComHighlighting = True
                                End If
                                .Text = "Disabled"
                        End Select
                        .RemoveItem("RS485")
                        .RemoveItem("Powador")
                        .RemoveItem("External Comms")
                        .RemoveItem("ABB Solar on Port 1")
                        .RemoveItem("ABB Solar")
                        .RemoveItem("Fronius Primo")
                        .RemoveItem("RS485 Port 2 Fronius")
                        .RemoveItem("SelectSun")
                        .RemoveItem("Fronius Symo")
                    End If
                    ' Version 31+ adds "RS485 Port 2 Fronius" at index 5. It is selected by code
                    ' 8, the same code that picks "Fronius Primo" on revision 20+ hardware.
                    If InverterConfigurationSettingsVersionNumber >= 31 Then
                        .InsertItem("RS232 Port 1 Powador", 1)
                        .InsertItem("RS232 Port 2 Powador", 2)
                        .InsertItem("RS485 Port 1 Powador", 3)
                        .InsertItem("RS485 Port 2 Powador", 4)
                        .InsertItem("RS485 Port 2 Fronius", 5)
                        Select Case ReturnedKacoModeValue
                            Case 1
                                .Text = "RS232 Port 1 Powador"
                            Case 2
                                .Text = "RS232 Port 2 Powador"
                            Case 3
                                .Text = "RS485 Port 1 Powador"
                            Case 4
                                .Text = "RS485 Port 2 Powador"
                            Case 8
                                .Text = "RS485 Port 2 Fronius"
                            Case Else
                                If .Text = "Disabled" Then
                                    DoNotUpdateComHighlighting = True
                                End If
                                .Text = "Disabled"
                        End Select
                        .RemoveItem("RS485")
                        .RemoveItem("Powador")
                        .RemoveItem("External Comms")
                        .RemoveItem("ABB Solar on Port 1")
                        .RemoveItem("ABB Solar")
                        .RemoveItem("Fronius Primo")
                        .RemoveItem("SelectSun")
                        .RemoveItem("Fronius Symo")
                    End If
                End With
            Else
                With fclsMain.cbKacoPort
                    ' Nonzero versions below 16 offer only "Disabled". The list is rebuilt only
                    ' when it does not already hold exactly one item, so a repeat call leaves an
                    ' existing single-item list untouched.
                    If .Items.Count <> 1 Then
                        If .Text = "Disabled" Then
                            DoNotUpdateComHighlighting = True
                        End If
                        .Items.Clear()
                        .Items.AddRange(New Object() {"Disabled"})
                        .Text = "Disabled"
                    End If
                End With
            End If
        End If
        ' Cleared on every path, including the zero-version path, so the flag is true only between
        ' where it is raised above and here. TweakKacoPortOptions then runs on the finished list.
        DoNotUpdateComHighlighting = False
        fclsMain.TweakKacoPortOptions()
    End Sub

    ''' <summary>
    ''' Switches the shunt 1 scaling controls between two meanings based on the exact text "Direct
    ''' SoC Input". That string must stay identical to code 10 in ReturnShuntDisplayString.
    ''' </summary>
    Friend Sub subAdjustSettingsForShunt1()
        If fclsMain.cbShunt1Name.Text = "Direct SoC Input" Then
            fclsMain.lblScalingShunt1MaxVoltage.Text = "Voltage for 100% SoC"
            fclsMain.lblScalingShunt1MaxCurrent.Enabled = False
            fclsMain.lblScalingShunt1MaxCurrentRange.Enabled = False
            fclsMain.nudScalingShunt1MaxCurrent.Enabled = False
            ' The current control is forced to 100 while disabled. The other branch re-enables it
            ' but does not restore an earlier value, so 100 remains until it is edited.
            fclsMain.nudScalingShunt1MaxCurrent.Value = 100
        Else
            fclsMain.lblScalingShunt1MaxVoltage.Text = "Max Voltage"
            fclsMain.lblScalingShunt1MaxCurrent.Enabled = True
            fclsMain.lblScalingShunt1MaxCurrentRange.Enabled = True
            fclsMain.nudScalingShunt1MaxCurrent.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Writes DisplayString into the box only when it differs from the current text; NewValue is
    ''' used only in the R&amp;D error message. Unchanged text always clears highlighting. Changed
    ''' text clears it only when HighLightChanges is False; when it is True, highlighting is not
    ''' touched here.
    ''' </summary>
    Public Sub ProcessComboBoxChanges(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal DisplayString As String, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        If ComboBoxToUpdate.Text <> DisplayString Then
            ' "Error" is written into the box like any other string; the message box appears only
            ' when RAndDModeEnabled is set.
            If DisplayString = "Error" Then
                If RAndDModeEnabled Then
                    MessageBox.Show("Configuration Setting Error on:" + vbNewLine + vbNewLine + ComboBoxToUpdate.Name + vbNewLine + vbNewLine + "The value attempted was: " + NewValue.ToString(), "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ComboBoxToUpdate.Text = DisplayString
            If Not HighLightChanges Then
                fclsMain.DoChangeHighLighting(ComboBoxToUpdate, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(ComboBoxToUpdate, False)
        End If
    End Sub

    ''' <summary>
    ''' When the value differs, it takes one of three paths: FitNumericUpDown when AdjustToFitNud is
    ''' set, plain assignment when inside Minimum..Maximum, or no change otherwise. Example: range 0
    ''' to 100 and NewValue 150 leaves the control alone and, in R&amp;D mode, reports 150 with
    ''' limits 0 and 100.
    ''' </summary>
    Public Sub ProcessNumericUpDownChanges(ByRef NudToUpdate As NumericUpDown, ByVal NewValue As Decimal, ByVal HighLightChanges As Boolean, Optional ByVal AdjustToFitNud As Boolean = False)
        If NudToUpdate.Value <> NewValue Then
            If AdjustToFitNud Then
                FitNumericUpDown(NudToUpdate, NewValue)
            ElseIf (NewValue >= NudToUpdate.Minimum) And (NewValue <= NudToUpdate.Maximum) Then
                ' Any exception from the assignment is discarded, and the method carries on to the
                ' highlighting step.
                Try
                    NudToUpdate.Value = NewValue
                Catch

                End Try
            ElseIf RAndDModeEnabled Then
                MessageBox.Show(String.Format("Configuration Setting Error on: " + NudToUpdate.Name + vbCrLf + vbCrLf + "The value attempted was: {0}" & vbCrLf & "The limits are: {1} and {2}", NewValue, NudToUpdate.Minimum, NudToUpdate.Maximum), "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            ' Uses the same highlighting rule as ProcessComboBoxChanges. It runs even when an
            ' out-of-range value was rejected and the control kept its old value.
            If Not HighLightChanges Then
                fclsMain.DoChangeHighLighting(NudToUpdate, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(NudToUpdate, False)
        End If
    End Sub

    ''' <summary>
    ''' Clamps instead of rejecting and never shows a message. Example: with Minimum 10 and Maximum
    ''' 50, NewValue 70 stores 50, 5 stores 10 and 30 stores 30. The comparison uses the unclamped
    ''' value, so a control already at 50 given 70 takes the changed-value path and is reassigned
    ''' 50.
    ''' </summary>
    Public Sub ProcessNumericUpDownChangesWithNoErrors(ByRef NudToUpdate As NumericUpDown, ByVal NewValue As Decimal, ByVal HighLightChanges As Boolean)
        If NudToUpdate.Value <> NewValue Then
            If (NewValue > NudToUpdate.Maximum) Then
                NudToUpdate.Value = NudToUpdate.Maximum
            ElseIf (NewValue < NudToUpdate.Minimum) Then
                NudToUpdate.Value = NudToUpdate.Minimum
            Else
                NudToUpdate.Value = NewValue
            End If
            If Not HighLightChanges Then
                fclsMain.DoChangeHighLighting(NudToUpdate, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(NudToUpdate, False)
        End If
    End Sub

    Public Sub subUpdateModeSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        ' The cases are listed as 0, 2, 1. Order does not matter in a Select Case because each
        ' value matches exactly one case.
        Select Case NewValue
            Case 0
                DisplayString = "Idle"
            Case 2
                DisplayString = "On"
            Case 1
                DisplayString = "Econo"
                ' FindString looks for an item starting with "Econo" and returns a negative index
                ' when none exists. In that case code 1 displays "On", the same as code 2.
                If (ComboBoxToUpdate.FindString("Econo") < 0) Then DisplayString = "On"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Codes 0 to 2 cover the three lockout choices; anything else becomes "Error" and triggers the
    ''' R&amp;D message in ProcessComboBoxChanges.
    ''' </summary>
    Public Sub subUpdateChargerLockoutSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Charging On"
            Case 1
                DisplayString = "Renewable Only"
            Case 2
                DisplayString = "Charging Off"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Two-choice mapping: 0 "Grid Input Limit", 1 "AC Source Power", and "Error" for every other
    ''' code.
    ''' </summary>
    Public Sub subUpdateChargerOverrideACSourceLimitSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Grid Input Limit"
            Case 1
                DisplayString = "AC Source Power"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Codes 0 to 2 select which power factor or vars quantity is held fixed; larger codes become
    ''' "Error".
    ''' </summary>
    Public Sub subUpdatePowerFactorModeSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Fixed AC Inverter p.f."
            Case 1
                DisplayString = "Fixed AC Source p.f."
            Case 2
                DisplayString = "Fixed Vars"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Code 2 adds "Microgrid" beyond the usual disabled/enabled pair, so this box cannot use
    ''' ReturnEnabledSlashDisabledDisplayString.
    ''' </summary>
    Public Sub subUpdateGenericAcCouplingSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "Enabled"
            Case 2
                DisplayString = "Microgrid"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' The percentage tolerance lives only in the display text; the code itself is 0, 1 or 2.
    ''' </summary>
    Public Sub subUpdateThreePhaseAcSourceBalancedSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "Balanced within 10%"
            Case 2
                DisplayString = "Balanced within 5%"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Delegates the mapping to ReturnEnabledSlashDisabledDisplayString, so only 0 and 1 give a
    ''' valid choice.
    ''' </summary>
    Public Sub subUpdateLogicalSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String = ReturnEnabledSlashDisabledDisplayString(NewValue)
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Reads a single flag out of a word that packs several settings. Example: NewValue &amp;H24
    ''' (36) with BitPosition 2 gives 36 And 4 = 4, shifted right by 2 gives 1, which shows
    ''' "Enabled". BitPosition 3 gives 36 And 8 = 0, which shows "Disabled". NewValue is passed
    ''' ByRef but is only read.
    ''' </summary>
    Public Sub subUpdateLogicalSettingFromBitwiseSharedValue(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByRef NewValue As UInt16, ByVal BitPosition As UInt16, ByVal HighLightChanges As Boolean)
        Dim ReturnedValue As UInt16
        Dim TempData As UInt16
        TempData = NewValue And (1 << BitPosition)
        ' The And &HF keeps the shift count within 0 to 15. For those positions the isolated bit
        ' ends up in bit 0, so ReturnedValue is 0 or 1.
        ReturnedValue = TempData >> (BitPosition And &HF)
        subUpdateLogicalSetting(ComboBoxToUpdate, ReturnedValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Uses the same bit extraction as subUpdateLogicalSettingFromBitwiseSharedValue, but maps 0
    ''' and 1 to the two DRM sources.
    ''' </summary>
    Public Sub subUpdateDRMSourceSettingFromBitwiseSharedValue(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByRef NewValue As UInt16, ByVal BitPosition As UInt16, ByVal HighLightChanges As Boolean)
        Dim ReturnedValue As UInt16
        Dim TempData As UInt16
        Dim DisplayString As String
        TempData = NewValue And (1 << BitPosition)
        ReturnedValue = TempData >> (BitPosition And &HF)
        Select Case ReturnedValue
            Case 0
                DisplayString = "DRM Hardware"
            Case 1
                DisplayString = "DRM Memory"
            Case Else
                DisplayString = "Error"
        End Select
        ' Passes the whole shared word rather than the extracted bit as NewValue, so that word is
        ' the value shown in any R&D error message.
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' The Integer parameter accepts the UInt16 codes callers pass. Only 0 and 1 are valid,
    ''' matching the single-bit results from the bitwise helpers.
    ''' </summary>
    Friend Function ReturnEnabledSlashDisabledDisplayString(ByVal NumericCodeValue As Integer) As String
        Select Case NumericCodeValue
            Case 0
                Return "Disabled"
            Case 1
                Return "Enabled"
            Case Else
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' Three states: 0 none pending, 1 pending, 2 in progress. Any other number returns "Error".
    ''' </summary>
    Public Function ReturnEqualisePendingDisplayString(ByVal NumericCodeValue As Integer) As String
        Select Case NumericCodeValue
            Case 0
                Return "No Equalise Pending"
            Case 1
                Return "Equalise is Pending"
            Case 2
                Return "Presently Equalising"
            Case Else
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' 65535 is the all-ones UInt16 value and has its own display string; every code other than 0,
    ''' 1 and 65535 returns "Error".
    ''' </summary>
    Public Function ReturnMultiPhaseValuesSplinkDisplayString(ByVal NumericCodeValue As Integer) As String
        Select Case NumericCodeValue
            Case 0
                Return "Display L1 Only"
            Case 1
                Return "Display System Totals"
            Case 65535
                Return "Update Firmware"
            Case Else
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' Maps ranges rather than single codes. Example: 37 returns "Normal", 75 returns "Poor" and
    ''' 500 returns "Unmonitored", while 0, 101 to 499 and anything above 500 return "Error".
    ''' </summary>
    Public Function ReturnSynchOverloadShutdownCountTripDisplayString(NumericCodeValue As Integer) As String
        Select Case NumericCodeValue
            Case 1 To 50
                Return "Normal"
            Case 51 To 100
                Return "Poor"
            Case 500
                Return "Unmonitored"
            Case Else
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' Codes 0 to 2 select where the generator availability comes from; others become "Error".
    ''' </summary>
    Public Sub subUpdateGeneratorAvailableSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Assume Always"
            Case 1
                DisplayString = "Follow Input"
            Case 2
                DisplayString = "Follow Grid"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' 0 "Follow" and 1 "Opposite"; any other code shows "Error".
    ''' </summary>
    Public Sub subUpdateControlStateSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Follow"
            Case 1
                DisplayString = "Opposite"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Code 1 is the only primary role; codes 2 to 4 are secondary roles, and 5 or more shows
    ''' "Error".
    ''' </summary>
    Public Sub subUpdateMultiplePhaseSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "L1-Primary"
            Case 2
                DisplayString = "L2-Secondary"
            Case 3
                DisplayString = "L3-Secondary"
            Case 4
                DisplayString = "Split Phase-Secondary"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Codes 3 and 4 produce "Three Phase" and "Three Phase + Split", the exact texts
    ''' subAdjustKacoModeComboBox tests before offering Fronius Symo and SelectSun.
    ''' </summary>
    Public Sub subUpdateAdvancedMultiplePhaseStructureSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "Multi Single Phase"
            Case 2
                DisplayString = "Two Phase (120°)"
            Case 3
                DisplayString = "Three Phase"
            Case 4
                DisplayString = "Three Phase + Split"
            Case 5
                DisplayString = "Split Phase (180°)"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Codes 5 to 16 form three replica groups of four in the order L1, L2, L3, Split. Example: 14
    ''' gives (14 - 5) \ 4 = 2, the third group, and (14 - 5) Mod 4 = 1, the second slot, which is
    ''' "Replica 3 L2".
    ''' </summary>
    Public Sub subUpdateAdvancedMultiplePhasePhaseSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "L1"
            Case 2
                DisplayString = "L2 (120°)"
            Case 3
                DisplayString = "L3 (240°)"
            Case 4
                DisplayString = "Split (180°)"
            Case 5
                DisplayString = "Replica L1"
            Case 6
                DisplayString = "Replica L2"
            Case 7
                DisplayString = "Replica L3"
            Case 8
                DisplayString = "Replica Split"
            Case 9
                DisplayString = "Replica 2 L1"
            Case 10
                DisplayString = "Replica 2 L2"
            Case 11
                DisplayString = "Replica 2 L3"
            Case 12
                DisplayString = "Replica 2 Split"
            Case 13
                DisplayString = "Replica 3 L1"
            Case 14
                DisplayString = "Replica 3 L2"
            Case 15
                DisplayString = "Replica 3 L3"
            Case 16
                DisplayString = "Replica 3 Split"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' 0 shows 50 Hz and 1 shows 60 Hz; any other code is an error.
    ''' </summary>
    Public Sub subUpdateFrequencySetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "50 Hz"
            Case 1
                DisplayString = "60 Hz"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' 0 means every day, 1 to 7 run Monday to Sunday, and 8 and 9 are the weekday and weekend
    ''' ranges.
    ''' </summary>
    Public Sub subUpdateScheduleSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "All"
            Case 1
                DisplayString = "Monday"
            Case 2
                DisplayString = "Tuesday"
            Case 3
                DisplayString = "Wednesday"
            Case 4
                DisplayString = "Thursday"
            Case 5
                DisplayString = "Friday"
            Case 6
                DisplayString = "Saturday"
            Case 7
                DisplayString = "Sunday"
            Case 8
                DisplayString = "Monday to Friday"
            Case 9
                DisplayString = "Saturday to Sunday"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Codes 4 and 8 change meaning with InverterHardwareRevision, giving the device-named labels
    ''' that subAdjustKacoModeComboBox builds for revision 20+ and the port names for older
    ''' hardware. Code 6 and anything above 10 show "Error". ConfigVersion does not take part in the
    ''' mapping.
    ''' </summary>
    Public Sub subUpdatePortSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean, ByVal ConfigVersion As UInt16)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "RS232 Port 1 Powador"
            Case 2
                DisplayString = "RS232 Port 2 Powador"
            Case 3
                DisplayString = "RS485 Port 1 Powador"
            Case 4
                If InverterHardwareRevision >= 20 Then
                    DisplayString = "Powador"
                Else
                    DisplayString = "RS485 Port 2 Powador"
                End If
            Case 5
                DisplayString = "External Comms"
            Case 7
                DisplayString = "ABB Solar"
            Case 8
                If InverterHardwareRevision >= 20 Then
                    DisplayString = "Fronius Primo"
                Else
                    DisplayString = "RS485 Port 2 Fronius"
                End If
            Case 9
                DisplayString = "SelectSun"
            Case 10
                DisplayString = "Fronius Symo"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Only two codes are known: 0 disabled and 1 the single supported model.
    ''' </summary>
    Public Sub UpdateMpptModelSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighlightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "Disabled"
            Case 1
                DisplayString = "Morningstar"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighlightChanges)
    End Sub

    ''' <summary>
    ''' Uses ReturnShuntDisplayString, so code 10 produces the "Direct SoC Input" text that
    ''' subAdjustSettingsForShunt1 reacts to.
    ''' </summary>
    Public Sub subUpdateShuntNameSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String = ReturnShuntDisplayString(NewValue)
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Codes 0 to 10 map to the shunt roles; anything else returns "Error".
    ''' </summary>
    Public Function ReturnShuntDisplayString(ByVal NumericCodeValue As Integer) As String
        Select Case NumericCodeValue
            Case 0
                Return "None"
            Case 1
                Return "Solar"
            Case 2
                Return "Wind"
            Case 3
                Return "Hydro"
            Case 4
                Return "Charger"
            Case 5
                Return "Load"
            Case 6
                Return "Dual"
            Case 7
                Return "Multiple SP PROs"
            Case 8
                Return "Log Only"
            Case 9
                Return "System SoC"
            Case 10
                Return "Direct SoC Input"
            Case Else
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' The stored value is an index into the rate table in ReturnBaudrateDisplayString, not the
    ''' rate itself.
    ''' </summary>
    Public Sub subUpdateBaudRateSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String = ReturnBaudrateDisplayString(NewValue)
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' Index to rate: for example, 3 returns "9600" and 7 returns "115200". 10 returns "Auto", and
    ''' 11 or more returns "Error". The UInt32 parameter accepts the widened UInt16 from
    ''' subUpdateBaudRateSetting.
    ''' </summary>
    Public Function ReturnBaudrateDisplayString(ByVal Value As UInt32) As String
        Select Case Value
            Case 0
                Return "1200"
            Case 1
                Return "2400"
            Case 2
                Return "4800"
            Case 3
                Return "9600"
            Case 4
                Return "19200"
            Case 5
                Return "38400"
            Case 6
                Return "57600"
            Case 7
                Return "115200"
            Case 8
                Return "128000"
            Case 9
                Return "230400"
            Case 10
                Return "Auto"
            Case Else
                Return "Error"
        End Select
    End Function

    ''' <summary>
    ''' 0 selects the external DB9 connector and 1 the internal RJ45; other codes show "Error".
    ''' </summary>
    Public Sub subUpdateAccPortSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "External (DB9)"
            Case 1
                DisplayString = "Internal (RJ45)"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' The code is the interval in minutes itself, and only 1, 5, 10, 15 and 30 are accepted. For
    ''' example, 20 shows "Error".
    ''' </summary>
    Public Sub subUpdateDataLogIntervalSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 1
                DisplayString = "1 min"
            Case 5
                DisplayString = "5 min"
            Case 10
                DisplayString = "10 min"
            Case 15
                DisplayString = "15 min"
            Case 30
                DisplayString = "30 min"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' 1 to 3 are the digital control outputs and 4 to 7 the relay outputs; 0 is none, and 8 or
    ''' more shows "Error".
    ''' </summary>
    Public Sub subUpdateOutputSelectionSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "None"
            Case 1
                DisplayString = "Digital Control Output 1"
            Case 2
                DisplayString = "Digital Control Output 2"
            Case 3
                DisplayString = "Digital Control Output 3"
            Case 4
                DisplayString = "Relay Output 1"
            Case 5
                DisplayString = "Relay Output 2"
            Case 6
                DisplayString = "Relay Output 3"
            Case 7
                DisplayString = "Relay Output 4"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

    ''' <summary>
    ''' 1 to 4 pick a digital control input, and 5 follows backup select instead of a physical
    ''' input; 6 or more shows "Error".
    ''' </summary>
    Public Sub subUpdateDigitalInputSelectionSetting(ByRef ComboBoxToUpdate As AntiScrollComboBox, ByVal NewValue As UInt16, ByVal HighLightChanges As Boolean)
        Dim DisplayString As String
        Select Case NewValue
            Case 0
                DisplayString = "None"
            Case 1
                DisplayString = "Digital Control Input 1"
            Case 2
                DisplayString = "Digital Control Input 2"
            Case 3
                DisplayString = "Digital Control Input 3"
            Case 4
                DisplayString = "Digital Control Input 4"
            Case 5
                DisplayString = "Follow Backup Select"
            Case Else
                DisplayString = "Error"
        End Select
        ProcessComboBoxChanges(ComboBoxToUpdate, DisplayString, NewValue, HighLightChanges)
    End Sub

End Module
