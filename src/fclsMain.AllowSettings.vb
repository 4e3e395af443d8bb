' Gates controls on the main form according to what the connected inverter supports, and handles
' changes to many settings controls. The gating routines read shared module state, chiefly version
' numbers and connection details in mGLOBALS and the site structure in mMultiPhase, so they only
' give correct results once that state describes the current inverter. The application-type
' routines also reset dependent combo boxes, and setting Text on a control raises its TextChanged
' event whenever the value differs. Most change handlers pass the changed control to
' AdjustSystemForSettingChanging; a few then recompute derived values such as charge currents or
' absolute AC voltage and frequency limits.
Imports System.Net.Sockets
Imports System.IO.Ports
Imports System.io.filestream
Imports Microsoft.Win32
Imports System.Media
Imports System.Management
Imports Microsoft.VisualBasic
Imports System.Windows
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing
Imports System.Drawing.Printing.PrintDocument
Imports AxAcroPDFLib
Imports System.Reflection.Assembly
Imports System.Globalization.CultureInfo

Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each version gate below sets its controls in both branches, so calling this again after a
    ''' different inverter connects brings the form back in line. For example, memory map 12 with
    ''' comms card revision 0 enables the AC source fields (above 10), hides the AC solar groups
    ''' (below 13), disables BMS and accessory fields (below 18), disables the multi-phase groups
    ''' (below 20), hides the MPPT groups and disables DRM (below 21).
    ''' </summary>
    Private Sub DisplayNewMemoryMapItems()

        ' Memory map 10 or lower has no AC source status, grid software version or equalise
        ' status, so those fields and the in-service equalise button are switched off.
        If mGLOBALS.InvertermInverterMemoryMapVersionNumber <= 10 Then

            'With  FNET51R3 Version 11 common code is common to single phase systems and 3x single phase systems.
            'FNET51R3.8 V6 required a revision for 3x single phase systems. The code here originally designed for the
            'pre Version 11 common code is no longer applicable.
            tbAcSourceStatus.Enabled = False
            ' The labels are greyed through ForeColor rather than Enabled, and the Else branch
            ' restores ControlText, so any change to how these labels are shown has to be made in
            ' both branches.
            lblACSourceStatus.ForeColor = SystemColors.GrayText
            tbGridSoftwareVersion.Enabled = False
            lblGridSoftwareVersion.ForeColor = SystemColors.GrayText

            tbPresentEqualiseStatus.Enabled = False
            btnChangeEqualiseState_InServiceTab.Enabled = False
            lblPresentEqualiseStatus.ForeColor = SystemColors.GrayText

            '    FNet51R2 Version 11 common code is common to single phase systems and 3x single phase systems.
            '    FNET51R3V6  is common code for 3x single phase systems.

        Else
            tbAcSourceStatus.Enabled = True
            lblACSourceStatus.ForeColor = SystemColors.ControlText
            tbGridSoftwareVersion.Enabled = True
            lblGridSoftwareVersion.ForeColor = SystemColors.ControlText

            lblPresentEqualiseStatus.ForeColor = SystemColors.ControlText


        End If
        ' Below memory map 13 the AC solar groups on the now, today and history views are hidden
        ' as well as disabled, so the user never sees empty solar panels.
        If mGLOBALS.InvertermInverterMemoryMapVersionNumber < 13 Then
            gbNow_ACSolar.Enabled = False
            gbNow_ACSolar.Visible = False
            gbToday_AcSolar.Enabled = False
            gbToday_AcSolar.Visible = False
            gbACHistory_ACSolar.Enabled = False
            gbACHistory_ACSolar.Visible = False
        Else
            gbNow_ACSolar.Enabled = True
            gbNow_ACSolar.Visible = True
            gbToday_AcSolar.Enabled = True
            gbToday_AcSolar.Visible = True
            gbACHistory_ACSolar.Enabled = True
            gbACHistory_ACSolar.Visible = True
        End If

        ' Both conditions must pass before the BMS groups and the accessory card fields are
        ' enabled. For example, memory map 20 with comms card revision 0 still disables them, and
        ' so does revision 1 with memory map 17.
        If mGLOBALS.InvertermInverterMemoryMapVersionNumber < 18 Or mGLOBALS.InverterCommsCardRevision < 1 Then

            gbTechData_Bms.Enabled = False

            gbBmsSelect.Enabled = False
            gbBmsStatus.Enabled = False
            gbBmsReadings.Enabled = False


            lblAccSerialNumber.Enabled = False
            tbAccSerialNumber.Enabled = False
            lblAccRevisionNumber.Enabled = False
            tbAccRevisionNumber.Enabled = False
            lblAccModStatus.Enabled = False
            tbAccModStatus.Enabled = False
            lblAccSoftwareVersion.Enabled = False
            tbAccSoftwareVersion.Enabled = False

        Else
            gbTechData_Bms.Enabled = True
            gbBmsSelect.Enabled = True
            gbBmsStatus.Enabled = True
            gbBmsReadings.Enabled = True

            lblAccSerialNumber.Enabled = True
            tbAccSerialNumber.Enabled = True
            lblAccRevisionNumber.Enabled = True
            tbAccRevisionNumber.Enabled = True
            lblAccModStatus.Enabled = True
            tbAccModStatus.Enabled = True
            lblAccSoftwareVersion.Enabled = True
            tbAccSoftwareVersion.Enabled = True
        End If

        'With  FNET51R3 Version 11 common code is common to single phase systems and 3x single phase systems.
        'FNET51R3.8 V6 required a revision for 3x single phase systems. Version 20 also covers this revision
        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 Then
            ' While disconnected all four flags are true, so every phase group stays editable
            ' offline. Once connected, site structure decides: L1 for any structure above 0, L2
            ' for 2 to 4, L3 for 3 or 4, L4 for 4 or 5. For example, structure 5 gives L1 and L4
            ' only, structure 1 gives L1 only, and structure 0 gives none.
            Dim bSystemUsesL1 As Boolean = ((mGLOBALS.ConnectionStatus = mGLOBALS.enConnectionStatus.Disconnected) Or (mMultiPhase.CurrentMultiPhaseSiteStructure > 0))
            Dim bSystemUsesL2 As Boolean = ((mGLOBALS.ConnectionStatus = mGLOBALS.enConnectionStatus.Disconnected) Or _
                (mMultiPhase.CurrentMultiPhaseSiteStructure = 2) Or (mMultiPhase.CurrentMultiPhaseSiteStructure = 3) Or (mMultiPhase.CurrentMultiPhaseSiteStructure = 4))
            Dim bSystemUsesL3 As Boolean = ((mGLOBALS.ConnectionStatus = mGLOBALS.enConnectionStatus.Disconnected) Or _
                (mMultiPhase.CurrentMultiPhaseSiteStructure = 3) Or (mMultiPhase.CurrentMultiPhaseSiteStructure = 4))
            Dim bSystemUsesL4 As Boolean = ((mGLOBALS.ConnectionStatus = mGLOBALS.enConnectionStatus.Disconnected) Or _
                (mMultiPhase.CurrentMultiPhaseSiteStructure = 4) Or (mMultiPhase.CurrentMultiPhaseSiteStructure = 5))

            ' The system and total groups follow the L1 flag. Every structure that turns on L2, L3
            ' or L4 is above 0 and so also turns on L1, which means the totals are available
            ' whenever any line is.
            gbMultiPhaseSystem.Enabled = bSystemUsesL1

            gbMultiPhaseDcTotal.Enabled = bSystemUsesL1


            '    AC                                                             '
            gbMultiPhaseAcTotal.Enabled = bSystemUsesL1

            '    AC Solar                                                        '
            gbMultiPhaseACSolarTotal.Enabled = bSystemUsesL1
            ' The DC solar total label and its amps and power boxes take the same flag as the AC
            ' solar total group, so both sets of totals are enabled together.
            lblMultiDCSolarTotal.Enabled = bSystemUsesL1
            tbMultiDCSolarAmpsTotal.Enabled = bSystemUsesL1
            tbMultiDCSolarPowerTotal.Enabled = bSystemUsesL1
            '...................................................................
            gbMultiPhaseDCL1.Enabled = bSystemUsesL1

            '    AC                                                             '
            gbMultiPhaseAcL1.Enabled = bSystemUsesL1

            '     AC Solar                                                        '
            gbMultiPhaseAcSolarL1.Enabled = bSystemUsesL1
            ' Each line block below follows the same pattern: the DC group, the AC group, the AC
            ' solar group and the three DC solar controls all take that line's flag.
            lblMultiDCSolarL1.Enabled = bSystemUsesL1
            tbMultiDCSolarAmpsL1.Enabled = bSystemUsesL1
            tbMultiDCSolarPowerL1.Enabled = bSystemUsesL1
            '...................................................................
            gbMultiPhaseDCL2.Enabled = bSystemUsesL2

            '    AC                                                             '
            gbMultiPhaseAcL2.Enabled = bSystemUsesL2

            '    AC Solar                                                        '
            gbMultiPhaseAcSolarL2.Enabled = bSystemUsesL2
            lblMultiDCSolarL2.Enabled = bSystemUsesL2
            tbMultiDCSolarAmpsL2.Enabled = bSystemUsesL2
            tbMultiDCSolarPowerL2.Enabled = bSystemUsesL2
            '...................................................................

            gbMultiPhaseDCL3.Enabled = bSystemUsesL3

            '    AC                                                             '
            gbMultiPhaseAcL3.Enabled = bSystemUsesL3

            '    AC Solar                                                        '
            gbMultiPhaseAcSolarL3.Enabled = bSystemUsesL3
            lblMultiDCSolarL3.Enabled = bSystemUsesL3
            tbMultiDCSolarAmpsL3.Enabled = bSystemUsesL3
            tbMultiDCSolarPowerL3.Enabled = bSystemUsesL3
            '...................................................................

            gbMultiPhaseDCL4.Enabled = bSystemUsesL4

            '    AC                                                             '
            gbMultiPhaseAcL4.Enabled = bSystemUsesL4

            '    AC Solar                                                        '
            gbMultiPhaseAcSolarL4.Enabled = bSystemUsesL4
            lblMultiDCSolarL4.Enabled = bSystemUsesL4
            tbMultiDCSolarAmpsL4.Enabled = bSystemUsesL4
            tbMultiDCSolarPowerL4.Enabled = bSystemUsesL4
            '...................................................................

        Else

            ' Below memory map 20 every multi-phase group box is disabled whatever the connection
            ' status or site structure.
            gbMultiPhaseSystem.Enabled = False
            gbMultiPhaseDcTotal.Enabled = False
            gbMultiPhaseDCL1.Enabled = False

            gbMultiPhaseDCL2.Enabled = False

            gbMultiPhaseDCL3.Enabled = False

            gbMultiPhaseDCL4.Enabled = False

            gbMultiPhaseAcTotal.Enabled = False

            gbMultiPhaseAcL1.Enabled = False

            gbMultiPhaseAcL2.Enabled = False

            gbMultiPhaseAcL3.Enabled = False

            gbMultiPhaseAcL4.Enabled = False

            gbMultiPhaseAcSolarL1.Enabled = False
            gbMultiPhaseACSolarTotal.Enabled = False

            gbMultiPhaseAcSolarL2.Enabled = False

            gbMultiPhaseAcSolarL3.Enabled = False

            gbMultiPhaseAcSolarL4.Enabled = False

        End If
        '.............................................................................................................
        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 And mGLOBALS.Include_MPPT Then
            ' All three conditions must hold: memory map 20 or later, comms card software 200 or
            ' later, and Include_MPPT set. For example, memory map 21 with software 199 hides
            ' every MPPT group. The ten MPPT groups only change Visible, while the DC solar now
            ' group also changes Enabled.
            gbNow_DcSolar.Enabled = True
            gbTechMppt1.Visible = True
            gbTechMppt2.Visible = True
            gbTechMppt3.Visible = True
            gbTechMppt4.Visible = True
            gbTechMppt5.Visible = True
            gbTechMppt6.Visible = True
            gbTechMppt7.Visible = True
            gbTechMppt8.Visible = True
            gbTechMppt9.Visible = True
            gbTechMppt10.Visible = True
            gbNow_DcSolar.Visible = True
        Else
            gbNow_DcSolar.Enabled = False
            gbTechMppt1.Visible = False
            gbTechMppt2.Visible = False
            gbTechMppt3.Visible = False
            gbTechMppt4.Visible = False
            gbTechMppt5.Visible = False
            gbTechMppt6.Visible = False
            gbTechMppt7.Visible = False
            gbTechMppt8.Visible = False
            gbTechMppt9.Visible = False
            gbTechMppt10.Visible = False

            gbNow_DcSolar.Visible = False
        End If

        ' Only memory map 21 or later enables the DRM technical data group.
        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 21 Then
            gbTechData_DRM.Enabled = True
        Else
            gbTechData_DRM.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' After passing the change on, the charge capability is recomputed against the new battery
    ''' size. If that call changes the text of tbMaximumChargeCapability, its TextChanged handler in
    ''' this file then recomputes every charging stage current. The islanding limit and the minimum
    ''' SoC for generation management are recalculated last.
    ''' </summary>
    Private Sub nudBatterySize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudBatterySize.ValueChanged
        AdjustSystemForSettingChanging(sender)
        subCalculateMaxChargeCurrentAsFractionOfBatteryCapacity(nudBatterySize, tbMaximumChargeCapability, nudMaximumChargeCapability)
        CalculateIslandingPowerLimitAndBatteryKWH()
        CalculateMinSocForGenerationManagement()

    End Sub

    ''' <summary>
    ''' Enables the grid-fail generator backup group only when configuration settings version 14 or
    ''' later is paired with an On Grid or Solar Hybrid (On Grid) application. In every other case
    ''' the group is locked and its three selections are reset, so backup settings cannot stay
    ''' active while they cannot be edited.
    ''' </summary>
    Public Sub AllowGridBackupSettings()
        Dim bAllowGridBackupSettings As Boolean

        If mGLOBALS.InverterConfigurationSettingsVersionNumber < 14 Then
            'Any version of this firmware is not capable of Enabling a grid backup configuration
            bAllowGridBackupSettings = False
        Else
            'Only certain Unit Applications can support this feature
            Select Case cbApplicationType.Text

                Case "Off Grid"
                    bAllowGridBackupSettings = False
                Case "Mobile"
                    bAllowGridBackupSettings = False
                Case "On Grid"
                    bAllowGridBackupSettings = True
                Case "Solar Hybrid (On Grid)"
                    bAllowGridBackupSettings = True
            End Select
        End If


        ' Enabling the group does not restore earlier values; any selections reset by a previous
        ' call stay at Disabled or None until the user changes them.
        If bAllowGridBackupSettings Then
            gbGridFailGeneratorBackup.Enabled = True
        Else
            gbGridFailGeneratorBackup.Enabled = False
            cbGridFailBackupEnable.Text = "Disabled"
            cbGridAvailableInput.Text = "None"
            cbBackupSelectOutput.Text = "None"
        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as the grid backup gate, but requires configuration settings
    ''' version 18 and resets the single AC coupled control selection to None when the feature is
    ''' not allowed.
    ''' </summary>
    Public Sub AllowAcCoupledInverterControlSettings()
        Dim bAllowAcCoupledInverterControlSettings As Boolean

        If mGLOBALS.InverterConfigurationSettingsVersionNumber < 18 Then
            'Any version of this firmware is not capable of supporting an AC Coupled inverter
            bAllowAcCoupledInverterControlSettings = False
        Else
            'Only certain Unit Applications can support this feature
            Select Case cbApplicationType.Text

                Case "Off Grid"
                    bAllowAcCoupledInverterControlSettings = False
                Case "Mobile"
                    bAllowAcCoupledInverterControlSettings = False
                Case "On Grid"
                    bAllowAcCoupledInverterControlSettings = True
                Case "Solar Hybrid (On Grid)"
                    bAllowAcCoupledInverterControlSettings = True
            End Select
        End If


        If bAllowAcCoupledInverterControlSettings Then
            gbAcCoupledInverterControl.Enabled = True
        Else
            gbAcCoupledInverterControl.Enabled = False
            cbAcCoupledInverterControl.Text = "None"
        End If
    End Sub


    ''' <summary>
    ''' The result starts from AlwaysAllowSystemScheduler and only the version branch can raise it.
    ''' For example, with that flag set and Off Grid selected, every schedule is reset, yet the
    ''' priority and activation groups stay enabled. With the flag clear, Solar Hybrid selected, SoC
    ''' Enabled and version 21, the groups are disabled and the tooltip says the firmware lacks the
    ''' feature.
    ''' </summary>
    Public Sub DisallowSystemSchedulesForNonSolarHybrid()

        Dim bAllowSystemSchedules As Boolean = False

        If mGLOBALS.AlwaysAllowSystemScheduler Then
            bAllowSystemSchedules = True
        End If

        ' Either a non-Solar-Hybrid application or SoC control not set to exactly "Enabled" is
        ' enough to wipe the schedules. The tooltip tells the user which two settings must both be
        ' in place.
        If cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or cbSoCMonitor.Text <> "Enabled" Then
            'Warn about future inconsistency due to changing parameters
            ToolTip1.SetToolTip(tabcontrolSystemSchedule, "Solar Hybrid schedules require both ""Unit Application"" be set to Solar Hybrid and ""SoC Control"" be Enabled.")

            ' Even if ENABLED, use only when Application is set to Solar Hybrid and SoC Control is Enabled, or
            ' ENABLEMENT has already been determined as being inappropriate.
            cbSystemSchedule1Enable.Text = "Disabled"
            ' For each of the eight schedules the same six combos are reset: enable, digital
            ' input, and digital outputs for the first line and for L2, L3 and L4. Each reset
            ' raises that combo's TextChanged event if its text was different.
            cbSystemSchedule1DigitalInput.Text = "None"
            cbSystemSchedule1DigitalOutput.Text = "None"

            cbSystemSchedule1DigitalOutput_L2.Text = "None"

            cbSystemSchedule1DigitalOutput_L3.Text = "None"

            cbSystemSchedule1DigitalOutput_L4.Text = "None"

            cbSystemSchedule2Enable.Text = "Disabled"
            cbSystemSchedule2DigitalInput.Text = "None"
            cbSystemSchedule2DigitalOutput.Text = "None"

            cbSystemSchedule2DigitalOutput_L2.Text = "None"

            cbSystemSchedule2DigitalOutput_L3.Text = "None"

            cbSystemSchedule2DigitalOutput_L4.Text = "None"

            cbSystemSchedule3Enable.Text = "Disabled"
            cbSystemSchedule3DigitalInput.Text = "None"
            cbSystemSchedule3DigitalOutput.Text = "None"

            cbSystemSchedule3DigitalOutput_L2.Text = "None"

            cbSystemSchedule3DigitalOutput_L3.Text = "None"

            cbSystemSchedule3DigitalOutput_L4.Text = "None"

            cbSystemSchedule4Enable.Text = "Disabled"
            cbSystemSchedule4DigitalInput.Text = "None"
            cbSystemSchedule4DigitalOutput.Text = "None"

            cbSystemSchedule4DigitalOutput_L2.Text = "None"

            cbSystemSchedule4DigitalOutput_L3.Text = "None"

            cbSystemSchedule4DigitalOutput_L4.Text = "None"

            cbSystemSchedule5Enable.Text = "Disabled"
            cbSystemSchedule5DigitalInput.Text = "None"
            cbSystemSchedule5DigitalOutput.Text = "None"

            cbSystemSchedule5DigitalOutput_L2.Text = "None"

            cbSystemSchedule5DigitalOutput_L3.Text = "None"

            cbSystemSchedule5DigitalOutput_L4.Text = "None"

            cbSystemSchedule6Enable.Text = "Disabled"
            cbSystemSchedule6DigitalInput.Text = "None"
            cbSystemSchedule6DigitalOutput.Text = "None"

            cbSystemSchedule6DigitalOutput_L2.Text = "None"

            cbSystemSchedule6DigitalOutput_L3.Text = "None"

            cbSystemSchedule6DigitalOutput_L4.Text = "None"

            cbSystemSchedule7Enable.Text = "Disabled"
            cbSystemSchedule7DigitalInput.Text = "None"
            cbSystemSchedule7DigitalOutput.Text = "None"

            cbSystemSchedule7DigitalOutput_L2.Text = "None"

            cbSystemSchedule7DigitalOutput_L3.Text = "None"

            cbSystemSchedule7DigitalOutput_L4.Text = "None"

            cbSystemSchedule8Enable.Text = "Disabled"
            cbSystemSchedule8DigitalInput.Text = "None"
            cbSystemSchedule8DigitalOutput.Text = "None"

            cbSystemSchedule8DigitalOutput_L2.Text = "None"

            cbSystemSchedule8DigitalOutput_L3.Text = "None"

            cbSystemSchedule8DigitalOutput_L4.Text = "None"

        ElseIf mGLOBALS.InverterConfigurationSettingsVersionNumber >= 22 Then
            ' This is the only branch that turns schedules on on the basis of firmware; it also
            ' clears the warning tooltip left by an earlier call.
            bAllowSystemSchedules = True
            ToolTip1.SetToolTip(tabcontrolSystemSchedule, "")
        Else
            ToolTip1.SetToolTip(tabcontrolSystemSchedule, "Solar Hybrid Schedules are not available for this version of firmware.")
        End If


        ' The move-priority and activation groups of all eight schedules share one flag, so they
        ' are always enabled or disabled together.
        gbMovePrioritySysSched1.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched2.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched3.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched4.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched5.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched6.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched7.Enabled = bAllowSystemSchedules
        gbMovePrioritySysSched8.Enabled = bAllowSystemSchedules

        gbActivationSysSched1.Enabled = bAllowSystemSchedules
        gbActivationSysSched2.Enabled = bAllowSystemSchedules
        gbActivationSysSched3.Enabled = bAllowSystemSchedules
        gbActivationSysSched4.Enabled = bAllowSystemSchedules
        gbActivationSysSched5.Enabled = bAllowSystemSchedules
        gbActivationSysSched6.Enabled = bAllowSystemSchedules
        gbActivationSysSched7.Enabled = bAllowSystemSchedules
        gbActivationSysSched8.Enabled = bAllowSystemSchedules


    End Sub

    ''' <summary>
    ''' Like most handlers in this file, each lockout schedule control passes itself as sender to
    ''' AdjustSystemForSettingChanging and does nothing more.
    ''' </summary>
    Private Sub cbInverterLockOutSchedule1_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule1.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbInverterLockOutSchedule1Day_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule1Day.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpInverterLockoutSchedule1StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInverterLockoutSchedule1StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub dtpInverterLockoutSchedule1EndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbInverterLockOutSchedule2_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule2.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbInverterLockOutSchedule2Day_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule2Day.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpInverterLockOutSchedule2StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInverterLockoutSchedule2StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpInverterLockOutSchedule2EndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbInverterLockOutSchedule3_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule3.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbInverterLockOutSchedule3Day_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule3Day.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpInverterLockOutSchedule3StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInverterLockoutSchedule3StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpInverterLockOutSchedule3EndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbInverterLockOutSchedule4_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule4.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbInverterLockOutSchedule4Day_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbInverterLockOutSchedule4Day.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub


    Private Sub dtpInverterLockOutSchedule4StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInverterLockoutSchedule4StartTime.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub dtpInverterLockOutSchedule4EndTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' Also raised when the Econo handler switches the power-up mode from Econo to On.
    ''' </summary>
    Private Sub cbPowerUpMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPowerUpMode.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbParallelConnectMode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbParallelConnectMode.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' The mode decides the label wording: AC source mode labels the settings as export and import,
    ''' and AC inverter mode as support and charge. Fixed Vars, or any other text, keeps the
    ''' previous wording. Both enable routines then run, so switching modes moves control between
    ''' the power factor set and the constant var set.
    ''' </summary>
    Private Sub cbPowerFactorCorrectionMode_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPowerFactorCorrectionMode.TextChanged
        AdjustSystemForSettingChanging(sender)
        Select Case cbPowerFactorCorrectionMode.Text
            Case "Fixed AC Source p.f."
                lblSupportPowerFactor.Text = "Export Power Factor"
                lblChargePowerFactor.Text = "Import Power Factor"


            Case "Fixed AC Inverter p.f."
                lblSupportPowerFactor.Text = "Support Power Factor"
                lblChargePowerFactor.Text = "Charge Power Factor"

            Case "Fixed Vars"

        End Select
        EnableOrDisablePowerFactorSettings()
        EnableOrDisableConstantVarSettings()
    End Sub
    ''' <summary>
    ''' Power factor settings need configuration settings version 27 or later and one of the two
    ''' fixed p.f. modes. For example, version 26 disables them in any mode, and version 30 with
    ''' Fixed Vars disables them too.
    ''' </summary>
    Friend Sub EnableOrDisablePowerFactorSettings()
        Dim bEnablePowerFactorSettings As Boolean = ((mGLOBALS.InverterConfigurationSettingsVersionNumber >= 27) And _
            ((cbPowerFactorCorrectionMode.Text = "Fixed AC Inverter p.f.") Or (cbPowerFactorCorrectionMode.Text = "Fixed AC Source p.f.")))

        lblSupportPowerFactor.Enabled = bEnablePowerFactorSettings
        lblSupportPowerFactorRange.Enabled = bEnablePowerFactorSettings
        nudSupportPowerFactor.Enabled = bEnablePowerFactorSettings
        cbSupportPowerFactor.Enabled = bEnablePowerFactorSettings


        lblChargePowerFactor.Enabled = bEnablePowerFactorSettings
        lblChargePowerFactorRange.Enabled = bEnablePowerFactorSettings
        nudChargePowerFactor.Enabled = bEnablePowerFactorSettings
        cbChargePowerFactor.Enabled = bEnablePowerFactorSettings
    End Sub

    ''' <summary>
    ''' Constant var settings need configuration settings version 39 or later and the Fixed Vars
    ''' mode. For example, version 40 with Fixed Vars enables them, while version 38 keeps them
    ''' disabled.
    ''' </summary>
    Friend Sub EnableOrDisableConstantVarSettings()

        Dim bEnableConstantVarSettings As Boolean = ((mGLOBALS.InverterConfigurationSettingsVersionNumber >= 39) And (cbPowerFactorCorrectionMode.Text = "Fixed Vars"))

        lblConstantVarPercent.Enabled = bEnableConstantVarSettings
        lblConstantVarPercentRange.Enabled = bEnableConstantVarSettings
        nudConstantVarPercent.Enabled = bEnableConstantVarSettings
        cbConstantVarPercent.Enabled = bEnableConstantVarSettings

    End Sub
    ''' <summary>
    ''' Keeps "Econo" in the power-up mode list only while Econo is enabled. FindString does a
    ''' case-insensitive prefix search and returns -1 when nothing matches, so the item is added at
    ''' most once.
    ''' </summary>
    Private Sub cbEcono_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbEcono.TextChanged
        AdjustSystemForSettingChanging(sender)
        If cbEcono.Text = "Enabled" Then
            'add to list of inverter modes
            If cbPowerUpMode.FindString("Econo") < 0 Then
                cbPowerUpMode.Items.Add("Econo")
            End If

        Else
            If cbPowerUpMode.FindString("Econo") >= 0 Then
                ' When Econo is currently selected, the power-up mode is moved to On before the
                ' item is removed, so the combo never shows a mode that is no longer in its list.
                If cbPowerUpMode.Text = "Econo" Then
                    cbPowerUpMode.Text = "On"
                End If
                cbPowerUpMode.Items.Remove("Econo")
            End If

        End If
    End Sub

    Private Sub nudEconoThreshold_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudEconoThreshold.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudEconoPulseRate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudEconoPulseRate.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    ''' <summary>
    ''' The nominal AC voltage is the base for the absolute limits, so all four limit pairs, normal
    ''' and alternative minimum and maximum, are recomputed. Without this, their text boxes would
    ''' keep showing values from the old nominal voltage.
    ''' </summary>
    Private Sub nudInverterAcVolts_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInverterAcVolts.ValueChanged
        AdjustSystemForSettingChanging(sender)

        subCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudACVMin, tbACVMin)
        subCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudACVMax, tbACVMax)
        subCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudAlternativeACVMin, tbAlternativeACVMin)
        subCalcAbsoluteAcceptableACMinOrMaxVoltage(nudInverterAcVolts, nudAlternativeACVMax, tbAlternativeACVMax)
    End Sub


    ''' <summary>
    ''' Works the same way as the voltage handler: each of the four frequency limits is recomputed
    ''' from the nominal frequency text into its paired text box.
    ''' </summary>
    Private Sub cbNominalFrequency_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNominalFrequency.TextChanged
        AdjustSystemForSettingChanging(sender)
        subCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudACFreqMin, tbACFreqMin)
        subCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudACFreqMax, tbACFreqMax)
        subCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudAlternativeACFreqMin, tbAlternativeACFreqMin)
        subCalcAbsoluteAcceptableACMinOrMaxFreq(cbNominalFrequency, nudAlternativeACFreqMax, tbAlternativeACFreqMax)

    End Sub

    Private Sub nudSupportPower_Valuechanged(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub cbSupportPowerFactorPhase_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbChargePowerFactorPhase_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' One handler serves both the numeric constant var value and its companion combo, so a change
    ''' to either is passed on.
    ''' </summary>
    Private Sub nudConstantVarMode_Valuechanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudConstantVarPercent.ValueChanged, cbConstantVarPercent.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub nudLowDcShutDown0PercentLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLowDcShutDown0PercentLoad.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudLowDcShutDown100PercentLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLowDcShutDown100PercentLoad.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbStateOfChargeShutdown_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbStateOfChargeShutdown.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudStatOfChargeShutdownSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudStatOfChargeShutdownSoC.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudLowDcShutDownRecovery_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudLowDcShutDownRecovery.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAbsoluteVoltageLimit_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudAbsoluteVoltageLimit.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudHighDcAlert_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudHighDcAlert.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudHighDcAlertClear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudHighDcAlertClear.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudACInputChargeAlert_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudACInputChargeAlert.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbMidpointMonitoringEnable_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMidpointMonitoringEnable.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudMidPointRange_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMidPointRange.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbMidpointEqualiseRequest_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbMidpointEqualiseRequest.TextChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudBackOffTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBackOffTemperature.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudBackOffRate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudBackOffRate.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to the high battery temperature protection limit
    ''' control.
    ''' </summary>
    Private Sub nudBattShutdownTemperature_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudHighBatteryTempProtectionLimit.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub


    Private Sub nudPeukertsExponent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPeukertsExponent.ValueChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub nudAcCoupledHiBatteryInstantTripV_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudAcCoupledHiBatteryInstantTripV.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub nudAcCoupledHighBatteryTripScaleVolt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudAcCoupledHighBatteryTripScaleVolt.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub

    Private Sub cbSoftBattery_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSoftBattery.TextChanged
        AdjustSystemForSettingChanging(sender)
    End Sub

    Private Sub cbBmsScaling_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AdjustSystemForSettingChanging(sender)

    End Sub


    ''' <summary>
    ''' A new maximum charge capability is recomputed against the battery size. Any change in the
    ''' capability text then cascades to the stage currents through the TextChanged handler below.
    ''' </summary>
    Private Sub nudMaximumChargeCapability_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMaximumChargeCapability.ValueChanged
        AdjustSystemForSettingChanging(sender)

        subCalculateMaxChargeCurrentAsFractionOfBatteryCapacity(nudBatterySize, tbMaximumChargeCapability, nudMaximumChargeCapability)
    End Sub

    ''' <summary>
    ''' This only updates derived displays and does not call AdjustSystemForSettingChanging. Each of
    ''' the five charging stages (initial, bulk, absorb, float, equalise) pairs its numeric control
    ''' with the capability text to refresh its absolute current box.
    ''' </summary>
    Private Sub tbMaximumChargeCapability_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMaximumChargeCapability.TextChanged
        subCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudInitialChargeI, tbInitialChargeI)
        subCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudBulkChargeI, tbBulkChargeI)
        subCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudAbsorbChargeI, tbAbsorbChargeI)
        subCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudFloatI, tbFloatI)
        subCalculateChargingStageAbsoluteCurrent(tbMaximumChargeCapability, nudEqualiseI, tbEqualiseI)

    End Sub

    ''' <summary>
    ''' Unlike the current settings, the initial charge voltage has no derived display, so the
    ''' change is only passed on.
    ''' </summary>
    Private Sub nudInitialChargeV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudInitialChargeV.ValueChanged
        AdjustSystemForSettingChanging(sender)

    End Sub


End Class
