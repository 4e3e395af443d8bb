Option Explicit On
Option Infer Off

Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbNewPasscode As System.Windows.Forms.TextBox
    Friend WithEvents tbNewPasscodeReTyped As System.Windows.Forms.TextBox
    Friend WithEvents nudChargeEfficiencySS As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudEmulatedInductancePercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbExportLimit As System.Windows.Forms.GroupBox
    Friend WithEvents nudExportLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbActiveAntiIslandingSensitivityPercent As System.Windows.Forms.GroupBox
    Friend WithEvents nudActiveAntiIslandingSensitivityPercent As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbBatteryPlusKacoSupportLimit As System.Windows.Forms.GroupBox
    Friend WithEvents nudBatteryPlusKacoSupportLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbInstallerOnlySS As System.Windows.Forms.TextBox
    Friend WithEvents btnInstallerOnlySS As System.Windows.Forms.Button
    Friend WithEvents lblInstallerOnlySS_CodeIncorrect As System.Windows.Forms.Label



#Region "Service Settings tab"
#Region "SetPasscode GroupBox"
    'These are available to all users to set up the daily passcode

    Private Sub tbNewPasscodeReTyped_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNewPasscodeReTyped.KeyPress

        'Allow only digits and backspace into tbPasscode
        'Cancel keypress if user tried a non-digit and not backspace

        If e.KeyChar = ControlChars.Back _
                   Or e.KeyChar = "0" _
                   Or e.KeyChar = "1" _
                   Or e.KeyChar = "2" _
                   Or e.KeyChar = "3" _
                   Or e.KeyChar = "4" _
                   Or e.KeyChar = "5" _
                   Or e.KeyChar = "6" _
                   Or e.KeyChar = "7" _
                   Or e.KeyChar = "8" _
                   Or e.KeyChar = "9" _
                   Then ' Digit, allow it
        Else
            e.Handled = True  ' Not a digit, i.e. disallows anything except a digit
        End If

        'Stop entering digits if value exceeds ushort
        If Val(sender.text & e.KeyChar) > 65535 Then
            ' Val stops at the first non-digit, so the typed key is checked as if appended. For
            ' example, "6553" then "6" gives 65536 and is refused. Backspace is exempt so digits
            ' can always be deleted.
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
        End If

        ' Prevent '0' from being the first number
        If e.KeyChar = "0" And sender.text = "" Then
            ' Blocking a leading zero means the value 0 cannot be typed, since the box can never
            ' start with 0. A zero after other digits is still allowed.
            e.Handled = True
        End If


    End Sub

    Private Sub btnSetPasscode_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSetPasscode.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbSetPasscode")
        Else
            ' An empty box is rejected here because Val("") would give 0, which is outside 1 to
            ' 65535, and so is a pasted value above 65535, which CType could not convert.
            If tbNewPasscode.Text = "" Or Val(tbNewPasscode.Text) > 65535 Then
                MessageBox.Show("The entered passcode is invalid." & ControlChars.CrLf & "Entry must be from 1 to 65535.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ElseIf tbNewPasscode.Text <> tbNewPasscodeReTyped.Text Then
                ' The two boxes must match exactly as text before the value is converted with Val
                ' and CType to UShort.
                MessageBox.Show("The entered passcodes do not match." & ControlChars.CrLf & "Please re-enter passcodes.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                ' 49664	0xC200	R/W	U16	Unlocks the SLP Service Settings where value = 1 User_Enable_Passcode

                subSetServiceSetting(True, enServiceSettingTarget.AllPhases, "New Passcode", &HC200, New UShort() {CType(Val(tbNewPasscode.Text), UShort)}, False)

            End If
        End If
    End Sub
#End Region

    Private Sub btnSetLoginPassword_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSetLoginPassword.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbSetPassword")
        Else
            Call ConfigureUserPassword()
        End If
    End Sub

    Private Sub btnKacoLinkReset_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnKacoLinkReset.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbKacoLinkTest")
        Else
            ' Five zeros written from &HA0A3 clear five consecutive counter registers in one
            ' request, on L1 only.
            Dim NewValues() As UShort = {0, 0, 0, 0, 0}
            subSetServiceSetting(False, enServiceSettingTarget.L1_Only, "Managed AC Solar Link error counters", &HA0A3, NewValues, False)
        End If
    End Sub

    Private Sub btnZeroShunt1_InServiceTab_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZeroShunt1_InServiceTab.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbZeroShunts")
        Else
            subZeroShuntServiceSetting(False, "Please wait... zeroing Shunt 1", "Shunt 1 zeroed", &HA23B, &HA012)
        End If
    End Sub

    Private Sub btnZeroShunt2_InServiceTab_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZeroShunt2_InServiceTab.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbZeroShunts")
        Else
            subZeroShuntServiceSetting(False, "Please wait... zeroing Shunt 2", "Shunt 2 zeroed", &HA23C, &HA013)
        End If
    End Sub

    Private Sub btnSetFanType_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSetFanType.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetFanType")
        Else
            subSetServiceSetting(True, enServiceSettingTarget.L1_Only, "Fan Type", &HC201, New UShort() {Convert.ToUInt16(nudFanType.Value)}, False)
        End If
    End Sub

    Private Sub btnResetFanLife_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetFanLife.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbSetFan")
        Else
            subSetServiceSetting(True, enServiceSettingTarget.L1_Only, "Fan Life", &HA23A, New UShort() {1}, False)
        End If
    End Sub

    Private Sub btnSetInitialSoC_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSetInitialSoC.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbSetSoC")
        Else
            Call SetInitialSOC()
        End If
    End Sub

    Private Sub btnSetACInputSafetyMonitorState_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSetACInputSafetyMonitorState.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbSetACInputSafetyMonitor")
        Else
            ' This is a global setting - copy to all phases
            Dim NewValues(0) As UShort

            Select Case cbACInputDisconnection.Text
                Case "Enabled"
                    NewValues(0) = 1
                Case "Disabled"
                    NewValues(0) = 0
                Case Else
                    ' If the text matches neither case, nothing is written to the array.
                    MsgBox("There is a bug in " & sender.ToString)
                    Exit Sub
            End Select

            ' EntireArray is used because this setting is global and must reach every phase.
            subSetServiceSetting(False, enServiceSettingTarget.EntireArray, "AC Input Safety Monitor state", &HC205, NewValues, False)

            ' SoftwareVersion 13 has external DC Solar Link hardware between each phase. Therefore when the AC Input Safety Monitor is enabled/disabled the
            ' Phases use each others data for AC Input
            ' Enable Disable AC Input will need to disconnect the External links and power cycle the inverter for the change to take effect.
            ' When AC Input is detected, the phase with AC Input, must drive the Solar Link on the other phase to not-connected, otherwise the phase attempts
            ' to connect.

            If ActualSP_PROMultiPhaseStructure > 0 Then
                ' Scan results are refreshed only for multi-phase structures, where the phases
                ' share AC input data.
                Call Update_ACInputSafetyMonitorScanResults()
            End If
        End If
    End Sub
#End Region

#Region "SIMPLIFIED SETTINGS - use enServiceSettingTarget.AllPhases which will update L1 and L2 in InverterServiceSettings()"
    Private Sub btnSynchOverloadShutdownCountTrips_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSynchOverloadShutdownCountTrips.Click
        Dim NewValues() As UShort = {0}

        ' 49674	0xC20A	R/W	U16	Overload trips per hour    

        Select Case cbSynchOverloadShutdownCountTrips.Text
            ' The four choices map to 20, 50, 100 and 500 overload trips per hour. A higher count
            ' means less strict monitoring.
            Case "Normal"
                NewValues(0) = 20
            Case "Fair"
                NewValues(0) = 50
            Case "Poor"
                NewValues(0) = 100
            Case "Unmonitored"
                NewValues(0) = 500
            Case Else
                ' On an unknown selection, no trips-per-hour value is sent.
                MsgBox("There is a bug in " & sender.ToString)
                Exit Sub
        End Select

        subSetServiceSetting(False, enServiceSettingTarget.EntireArray, "Synch Overload Shutdown Count Trips", &HC20A, NewValues, False)

    End Sub

    Private Sub btnMpptID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMpptID.Click
        ' 49649	0xC1F1	R/W	U16	MPPT ID    

        If InvertermInverterMemoryMapVersionNumber >= 20 Then
            ' Only written when the memory map version is 20 or more. Otherwise the click does
            ' nothing.
            Dim NewValue As UInt16 = Convert.ToUInt16(nudMpptID.Value)
            subSetServiceSetting_MpptID(False, enServiceSettingTarget.AllPhases, "MPPT ID", New UShort() {NewValue})
        End If
    End Sub

    Private Sub btnInstallerOnlySS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInstallerOnlySS.Click
        Dim PasscodePassed As Boolean

        ' RE/Define the entered password as correct if passcode is correct
        PasscodePassed = String.Equals(tbInstallerOnlySS.Text, InstallerOnlySS_Code)
        ' The entry is cleared right after the compare, whether or not it matched, so the typed
        ' code never stays in the box.
        tbInstallerOnlySS.Text = ""

        If PasscodePassed Then
            InstallerOnlySsExpiryDate = Now.Add(LastPasscodeTimeout)
            lblInstallerOnlySS_CodeIncorrect.Visible = False
            ' The unlock lasts LastPasscodeTimeout from now. If WaitAWhile returns False, the
            ' expiry is pulled back to now and the lock state is re-evaluated, which ends the
            ' unlock early.
            If Not WaitAWhile(CInt(LastPasscodeTimeout.TotalMilliseconds), True) Then
                ' Allows ABORT if we are connected
                InstallerOnlySsExpiryDate = Now
                Call EnableOrDisableInstallerOnlyServiceSettings()
            End If
        Else
            ' A wrong entry also cancels any unlock time still remaining from an earlier correct
            ' entry.
            InstallerOnlySsExpiryDate = Now
            lblInstallerOnlySS_CodeIncorrect.Text = "Incorrect code"
            lblInstallerOnlySS_CodeIncorrect.ForeColor = Colour_ConfigWarning
            lblInstallerOnlySS_CodeIncorrect.Visible = True
        End If
    End Sub

    Friend Sub EnableOrDisableInstallerOnlyServiceSettings()
        ' Any one of three conditions unlocks these settings: an unexpired code, run hours below
        ' the threshold, or R and D mode. A new inverter is therefore open without a code until it
        ' passes InverterRunHoursForInstallerOnlyServiceSettings.
        If (InstallerOnlySsExpiryDate > Now) _
        Or (InverterRunHours < InverterRunHoursForInstallerOnlyServiceSettings) _
        Or (RAndDModeEnabled) _
        Then

            ' Either an authorised user has logged in, or the inverter is below the installer-only run hours.
            ' Unlock Installer only service settings

            gbActiveAntiIslandingSensitivityPercent.Enabled = True
            gbExportLimit.Enabled = True
            gbBatteryPlusKacoSupportLimit.Enabled = True
            gbAllowPowerOverride.Enabled = True
            gbIndependentGridDisconnect.Enabled = True

            btnInstallerOnlySS.Text = "Unlocked"
            btnInstallerOnlySS.Enabled = False
            tbInstallerOnlySS.Enabled = False
        Else
            ' Lock Installer Only Service Settings
            gbActiveAntiIslandingSensitivityPercent.Enabled = False
            gbExportLimit.Enabled = False
            gbBatteryPlusKacoSupportLimit.Enabled = False
            gbAllowPowerOverride.Enabled = False
            gbIndependentGridDisconnect.Enabled = False

            btnInstallerOnlySS.Text = "Unlock"
            ' When locked while not connected, the unlock button and code box keep whatever
            ' Enabled state they already had. They are only switched on here, never off.
            If ConnectionStatus = enConnectionStatus.Connected Then
                btnInstallerOnlySS.Enabled = True
                tbInstallerOnlySS.Enabled = True
            End If
        End If

    End Sub

    Private Sub btnEmulatedInductancePercent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmulatedInductancePercent.Click
        ' The percent is sent in hundredths. For example, 12.34 % becomes 1234. Convert.ToUInt16
        ' rounds half to even and throws OverflowException above 655.35 %.
        Dim NewValue As UInt16 = Convert.ToUInt16(nudEmulatedInductancePercent.Value * 100)

        subSetServiceSetting(True, enServiceSettingTarget.EntireArray, "Inverter Impedance", &HC20B, New UShort() {NewValue}, False)
    End Sub

    Private Sub btnActiveAntiIslandingSensitivity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActiveAntiIslandingSensitivityPercent.Click
        ' 49676	0xC20C	R/W	U16	% of nominal inverter current    

        If InvertermInverterMemoryMapVersionNumber >= 19 Then
            ' Skipped without any message when the memory map version is below 19, so nothing is
            ' written to older inverters.
            Dim NewValue As UInt16 = Convert.ToUInt16(nudActiveAntiIslandingSensitivityPercent.Value)
            subSetServiceSetting(True, enServiceSettingTarget.EntireArray, "Anti-Islanding Sensitivity", &HC20C, New UShort() {NewValue}, False)
        End If
    End Sub

    Private Sub btnExportLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportLimit.Click
        '51724	0xCA0C	R/W	U16	Export Limit (hundreds of Watts)     
        If InvertermInverterMemoryMapVersionNumber >= 19 Then
            ' The register holds hundreds of watts, so the control value is multiplied by 10. For
            ' example, 4.5 becomes 45, meaning 4500 W. It throws above 6553.5.
            Dim NewValue As UInt16 = Convert.ToUInt16(nudExportLimit.Value * 10)
            subSetServiceSetting(True, enServiceSettingTarget.L2_Onwards, "Export Limit", &HCA0C, New UShort() {NewValue}, True)
        End If
    End Sub

    Private Sub btnBatteryPlusKacoSupportLimit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBatteryPlusKacoSupportLimit.Click
        ' 51726	0xCA0E	R/W	U16	Battery Plus ACSL Support Limit (hundreds of Watts)   
        If InvertermInverterMemoryMapVersionNumber >= 19 Then
            ' Same scaling as the export limit. For example, 2.3 becomes 23 hundreds of watts,
            ' meaning 2300 W.
            Dim NewValue As UInt16 = Convert.ToUInt16(nudBatteryPlusKacoSupportLimit.Value * 10)
            subSetServiceSetting(True, enServiceSettingTarget.L2_Onwards, "Total Support Limit", &HCA0E, New UShort() {NewValue}, True)
        End If
    End Sub

    Private Sub btnAllowPowerOverride_Click(sender As Object, e As EventArgs) Handles btnAllowPowerOverride.Click
        ' 49678	0xC20E	R/W	Enumerated	Power Override
        If InverterServiceSettingsVersionNumber >= 7 Then
            ' This gate checks the service settings version, which is a separate number from the
            ' memory map version checked by the other handlers.
            Dim NewValues(0) As UShort

            If cbAllowPowerOverride.Text = "Enabled" Then
                NewValues(0) = 1
            Else
                NewValues(0) = 0
            End If
            subSetServiceSetting(True, enServiceSettingTarget.AllPhases, "Power Override", &HC20E, NewValues, False)
        End If
    End Sub
    Private Sub btnIndependentGridDisconnect_Click(sender As Object, e As EventArgs) Handles btnIndependentGridDisconnect.Click
        'Enumeration
        'Address 49679	0xC20F	R/W	U16	Independent grid synchronization
        If InverterServiceSettingsVersionNumber >= 7 Then
            Dim NewValues(0) As UShort

            If cbIndependentGridDisconnect.Text = "Enabled" Then
                NewValues(0) = 1
            Else
                NewValues(0) = 0
            End If
            subSetServiceSetting(True, enServiceSettingTarget.EntireArray, "Independent Grid Sync", &HC20F, NewValues, False)
        End If
    End Sub

    Private Sub btnChargeEfficiencyIndexSS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetChargeEfficiencyIndex.Click
        Dim NewValues(0) As UShort

        NewValues(0) = fnConvertDecimalToChargeIndexValue(nudChargeEfficiencySS.Value, 0)

        subSetServiceSetting(False, enServiceSettingTarget.L1_Only, "Charge Efficiency Index", &HA020, NewValues, False)
    End Sub


    Private Sub mscUnitModStatus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mscUnitModStatus.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetUnitModStatus")
        Else
            Dim NewValues(0) As UShort

            ' sender.newvalue is resolved at run time through late binding. The CType to UShort
            ' throws if the value is outside 0 to 65535.
            NewValues(0) = CType(sender.newvalue, UShort)
            subSetServiceSetting(True, enServiceSettingTarget.ThisPhase, "Unit Mod Status", &HC501, NewValues, False)
        End If
    End Sub

    Private Sub mscControlBoardPcaModStatus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mscControlBoardPcaModStatus.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetControlBoardPcaModStatus")
        Else
            Dim NewValues(0) As UShort

            NewValues(0) = CType(sender.newvalue, UShort)
            subSetServiceSetting(True, enServiceSettingTarget.ThisPhase, "Control Board PCA Mod Status", &HC502, NewValues, False)
        End If
    End Sub

    Private Sub mscPowerModule1PcaModStatus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mscPowerModule1PcaModStatus.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetPowerModule1PcaModStatus")
        Else
            Dim NewValues(0) As UShort

            NewValues(0) = CType(sender.newvalue, UShort)
            ' This address and the one for power module 2 are above &HFFFF, so they cannot be held
            ' in a UShort. SetSingleServiceSetting takes the address as UInt32.
            subSetServiceSetting(True, enServiceSettingTarget.ThisPhase, "Power Module 1 Mod Status", &H1C03F, NewValues, False)
        End If
    End Sub

    Private Sub mscPowerModule2PcaModStatus_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mscPowerModule2PcaModStatus.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetPowerModule2PcaModStatus")
        Else
            Dim NewValues(0) As UShort

            NewValues(0) = CType(sender.newvalue, UShort)
            subSetServiceSetting(True, enServiceSettingTarget.ThisPhase, "Power Module 2 Mod Status", &H1C07F, NewValues, False)
        End If
    End Sub

    Private Sub btnSetExpansionState_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnSetExpansionState.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetTerminationPCAState")
        Else
            ' 49670	0xC206	R/W	U16	Expansion Card state    

            Dim NewValues(0) As UShort

            If cbNewExpansionCardEnabled.Text = "Enabled" Then
                NewValues(0) = 1
            Else
                NewValues(0) = 0
            End If

            subSetServiceSetting(True, enServiceSettingTarget.ThisPhase, "Expansion Card state", &HC206, NewValues, False)
        End If
    End Sub

    Private Sub btnChangeEqualiseState_InServiceTab_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnChangeEqualiseState_InServiceTab.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            ' A right click here does nothing at all, because there is no help document branch.
            subSetServiceSetting(False, enServiceSettingTarget.AllPhases, "Equalise state", &HA253, New UShort() {1}, False)
        End If
    End Sub

    Private Sub btnSetResetSchedule_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnResetSchedule.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:SetScheduledRestart")
        Else
            ' MISDP131 - may not have reset to NONE or RESET
            Dim TimeToReset(0) As UShort
            ' It starts at 0, which is the NONE value unless it is set to &HB055 below.
            Dim TypeOfScheduling(0) As UShort

            ' If the present schedule shows a time, this click clears the schedule to NONE and
            ' writes no time. Otherwise the chosen time is written first, and then the enable
            ' word.
            If tbPresentResetSchedule.Text.Contains(":") Then
                ' A time is present so set scheduling to NONE 
                TypeOfScheduling(0) = 0
            Else
                ' A time is not present so set scheduling to RESET 
                TimeToReset(0) = fnGetTimeValue(dtpResetSchedule)
                TypeOfScheduling(0) = &HB055  ' &HB055 is the word for Reset, so a value of 45141 sets for RESET

                ' 41975	0xA3F7	R/W	U16	Scheduled Restart Time
                subSetServiceSetting(False, enServiceSettingTarget.EntireArray, "Scheduled Restart Time", &HA3F7, TimeToReset, False)
            End If

            ' 41974	0xA3F6	R/W	Enumerated Scheduled Restart Enabled Reset = 0xB055 or None = any other value if time = 0 , None = any other value if time is not zero
            subSetServiceSetting(False, enServiceSettingTarget.EntireArray, "Scheduled Restart Enabled", &HA3F6, TypeOfScheduling, False)

        End If
    End Sub


    Public Function SetSingleServiceSetting(ByVal Action As String, ByVal AdddressToWriteValueTo As UInt32, ByVal ValueToWriteToInverter() As UShort) As Boolean
        Dim ssMsg As New clsMessage

        ssMsg.SetWithCreatedWriteRequest(AdddressToWriteValueTo, ValueToWriteToInverter, enFrom.Write_write_ServiceTab_Write)
        TXBuffer.AddRequestToEnd(ssMsg)

        ' The loop only runs while ConnectionStatus is Connected_BusyDownloading. If it is in any
        ' other state when this is called, the loop is skipped and the function returns False
        ' without waiting.
        Do Until ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading
            ' The request leaving TXBuffer is the only success signal. Success also requires that
            ' no service setting was flagged out of range.
            If Not TXBuffer.IsInBuffer(ssMsg.GetRequest()) Then
                ' Checks that the requests has been transmitted, therefore present and not overwritten

                ' Success if and only if is request has been sent with out TIMEOUT and the servicesetting was NOT out of range.
                Return Not OneOrMoreServiceSettingWasOutOfRange

            Else
                ' Wait for the RESPONSE
                Application.DoEvents()
                ' DoEvents plus a 10 ms sleep per pass keeps the form responsive while polling.
                ' The loop has no count limit, so it ends only on sending or on a change in
                ' connection state.
                Threading.Thread.Sleep(FTDI_RetryWait)
            End If

        Loop
        ' Reached when the connection leaves the busy-downloading state while the request is still
        ' queued, so the write is reported as not done.
        Return False

    End Function

#End Region
End Class
