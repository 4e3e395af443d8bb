' Reacts to the form's unit application, multi-phase structure, batteryless mode, battery type and
' SoC control selections, and derives the battery size text and islanding power limit from the
' battery and inverter settings. Each selection handler uses its own IsRunning flag so that
' writing back a rejected value does not run it again, and a Current* field holds the last
' accepted value to revert to. Interactive changes in the full version may prompt, load defaults
' with conflict warnings suppressed, then call AdjustSystemForSettingChanging. A battery type
' change also drives cbBatterylessMode and then recomputes the islanding limit, cell count and
' temperature compensation, in that order.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Management

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls for the low-SoC generator start group; AdjustSocSettings greys out or re-enables
    ''' them together with the SoC control setting.
    ''' </summary>
    Friend WithEvents gbSOCSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblLowSoCToStartGen As System.Windows.Forms.Label
    Friend WithEvents nudLowSoCToStartGenStartSoC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLowSoCToStartGenStopSoCRange As System.Windows.Forms.Label
    Friend WithEvents lblLowSoCToStartGenStartSoCRange As System.Windows.Forms.Label
    Friend WithEvents lblLowSoCToStartGenStopSoC As System.Windows.Forms.Label
    Friend WithEvents lblLowSoCToStartGenStartSoC As System.Windows.Forms.Label
    Friend WithEvents nudLowSoCToStartGenStopSoC As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Four schedule power inputs with matching read-only text boxes;
    ''' nudPrimaryMaxPower_ValueChanged refreshes all four pairs whenever the primary maximum power
    ''' changes.
    ''' </summary>
    Friend WithEvents nudAcInputSchedule1Power As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAcInputSchedule2Power As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAcInputSchedule3Power As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudAcInputSchedule4Power As System.Windows.Forms.NumericUpDown
    Friend WithEvents tbAcInputSchedule4Power As System.Windows.Forms.TextBox
    Friend WithEvents tbAcInputSchedule3Power As System.Windows.Forms.TextBox
    Friend WithEvents tbAcInputSchedule2Power As System.Windows.Forms.TextBox
    Friend WithEvents tbAcInputSchedule1Power As System.Windows.Forms.TextBox
    Friend WithEvents cbLowSoCToStartGen As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbKacoPort As SP_LINK.AntiScrollComboBox
    ''' <summary>
    ''' Written by CalculateIslandingPowerLimitAndBatteryKWH, and also read there as the starting
    ''' value of the limit.
    ''' </summary>
    Friend WithEvents nudIslandingPowerLimit As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Display boxes filled by UpdateChargerTempCompensationValues with the coefficient converted
    ''' to volts per degree.
    ''' </summary>
    Friend WithEvents tbReferenceBTemperatureCoefficent As System.Windows.Forms.TextBox
    Friend WithEvents tbReferenceATemperatureCoefficent As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Always refreshes the battery size text first; only then, for non-managed-BMS batteries and
    ''' config version 26 or later, derives a per-phase power limit from battery energy, cell
    ''' voltage and inverter ratings, and writes it in the selected units.
    ''' </summary>
    Public Sub CalculateIslandingPowerLimitAndBatteryKWH()
        Dim NumberOfPhasesInSystem As Integer
        Dim KacoAttached As Int16
        Dim KacoL2Attached As Int16
        Dim KacoL3Attached As Int16
        Dim KacoL4Attached As Int16

        NumberOfPhasesInSystem = 0
        KacoAttached = 0
        KacoL2Attached = 0
        KacoL3Attached = 0
        KacoL4Attached = 0

        ' Each Kaco port whose text is anything other than "Disabled" adds one phase to the count.
        If cbKacoPort.Text <> "Disabled" Then KacoAttached = 1
        If cbKacoPort_L2.Text <> "Disabled" Then KacoL2Attached = 1
        If cbKacoPort_L3.Text <> "Disabled" Then KacoL3Attached = 1
        If cbKacoPort_L4.Text <> "Disabled" Then KacoL4Attached = 1

        ' These two selections force L1 to L3 on, so the count is at least 3, or 4 when L4 is also
        ' set.
        If cbKacoPort.Text = "SelectSun" Or cbKacoPort.Text = "Fronius Symo" Then ' both L1, L2, and L3 Kacos are used for each Select Sun unit and EACH PHASE will have the same number of units attached.
            KacoAttached = 1
            KacoL2Attached = 1
            KacoL3Attached = 1
        End If

        NumberOfPhasesInSystem = KacoAttached + KacoL2Attached + KacoL3Attached + KacoL4Attached

        If NumberOfPhasesInSystem < 1 Then NumberOfPhasesInSystem = 1
        ' Shown even when the method exits early for a managed BMS; for example a calculated 12.34
        ' is rounded and formatted as "12.3 kWh".
        tbBatterySize.Text = Format(mLowLevelDataManipulation.RealRound(fnCalcBatterykW(), 1), "#0.0").ToString & " kWh"

        ' Managed BMS batteries leave nudIslandingPowerLimit untouched.
        If fnBatteryTypeIsManagedBMS() Then
            Exit Sub
        End If

        If InverterConfigurationSettingsVersionNumber >= 26 Then
            Dim VoltageInArmsMax As Decimal
            Dim VoltagePerCell As Single
            Dim IslandingPowerLimit As Decimal
            Dim kWLimitBaseOnSoCBank As Decimal
            Dim Inverter25DegPowerRatingInkW As Decimal

            VoltageInArmsMax = -1
            ' Starts from the current control value, so a units text matching none of the three
            ' cases below writes the existing value back, rounded to one decimal.
            IslandingPowerLimit = nudIslandingPowerLimit.Value
            kWLimitBaseOnSoCBank = GetInvertersMaxACSolar(cbInverterModel.Text)
            Inverter25DegPowerRatingInkW = New Decimal(GetInverters25DegPowerRatingInkW(cbInverterModel.Text))
            Dim UpdateIslandingPowerLimitFromUserEntry As Boolean = False

            Try
                ' Per-cell voltage chosen by battery type; any type not named, including Custom,
                ' uses the lead-acid figure.
                Select Case cbBatteryType.Text
                    Case "Lithium LiFePO4"
                        VoltagePerCell = 1.28F
                    Case "Lithium genZ"
                        VoltagePerCell = 1
                    Case Else ' Lead Acid Flooded, Sealed and Custom all assume 1.92V per cell in their C-Rate range of 0.6C to 0.15C
                        VoltagePerCell = 1.92F
                End Select
                ' Example: fnCalcBatterykW returning 20 with LiFePO4 gives 20 / 1.28 = 15.625, and
                ' with 3 phases 15.625 / 3 = 5.208.
                VoltageInArmsMax = (Convert.ToSingle(fnCalcBatterykW()) / VoltagePerCell) / NumberOfPhasesInSystem

                ' Capped at twice the 25-degree rating; with a 5 kW rating the cap is 10, so 5.208
                ' passes through unchanged.
                VoltageInArmsMax = Math.Min(VoltageInArmsMax, Inverter25DegPowerRatingInkW * 2)
                If VoltageInArmsMax <> -1 Then
                    ' Then capped again at the inverter's maximum AC solar value; for example a
                    ' cap of 4.0 would turn 5.208 into 4.0.
                    If VoltageInArmsMax > kWLimitBaseOnSoCBank Then ' cannot exceed inverters ability regardless of DC input
                        VoltageInArmsMax = kWLimitBaseOnSoCBank
                    End If
                    ' Continuing the example with 5.208: "A" gives 5.208 / 240 * 1000 = 21.7, "kW"
                    ' keeps 5.208, and "kVA" gives 5.208 / 0.8 = 6.51.
                    Select Case cbIslandingPowerLimitUnits.Text
                        Case "A"
                            IslandingPowerLimit = (VoltageInArmsMax / 240) * 1000
                        Case "kW"
                            IslandingPowerLimit = VoltageInArmsMax
                        Case "kVA"
                            IslandingPowerLimit = VoltageInArmsMax / 0.8D
                    End Select
                End If

                ' Convert.ToInt32 rounds to the nearest integer, with halves going to the even
                ' neighbour, so 52.08 becomes 52 and the result is 5.2; this leaves exactly one
                ' decimal place.
                IslandingPowerLimit = Convert.ToInt32(IslandingPowerLimit * 10) / 10
                mGLOBALS.FitNumericUpDown(nudIslandingPowerLimit, IslandingPowerLimit)
            Catch
                Exit Sub
            End Try

        End If
    End Sub
    Friend Sub cbApplicationType_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbApplicationType.TextChanged
        If cbApplicationType_textchangedIsRunning Then Exit Sub
        cbApplicationType_textchangedIsRunning = True
        ' The AC source units selection is restored from the registry value "LastACSourceUnits",
        ' index 0 when absent, on every call, including the programmatic path.
        cbPrimaryMaxPowerUnits.SelectedIndex = GetRegistryValueDWord("LastACSourceUnits", 0, "")
        If InteractWithUserRegardingConfigSettingChanges Then
            Dim ProceedWithUnitApplicationChange As Boolean = True
            If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                ' Not applies only to the text comparison, so the change is blocked when the
                ' application is not "Solar Hybrid (On Grid)" and batteryless is selected through
                ' either the mode combo or the battery type.
                If ProceedWithUnitApplicationChange AndAlso Not cbApplicationType.Text = "Solar Hybrid (On Grid)" And (cbBatterylessMode.SelectedIndex = 1 Or cbBatteryType.Text = "Batteryless") Then
                    ProceedWithUnitApplicationChange = False
                    MsgBox("Unit Application must be set to ""Solar Hybrid (On Grid)"" if Batteryless Mode is enabled.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Unsupported Unit Application Configuration")
                End If
                If ProceedWithUnitApplicationChange AndAlso MessageBox.Show("Changing the ""Unit Application"" parameter will change other related parameters to their default values." & vbCrLf & vbCrLf & "Do you want to proceed with this change?", "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> System.Windows.Forms.DialogResult.Yes Then ProceedWithUnitApplicationChange = False
            End If
            If ProceedWithUnitApplicationChange Then
                ' Warnings are suppressed only while the application defaults load, and re-enabled
                ' before AdjustSystemForSettingChanging runs.
                SuppressConfigConflictWarningMessages = True
                subLoadUnitAppDefaultsFromFile(cbApplicationType.Text, True)
                SuppressConfigConflictWarningMessages = False
            End If
            If ProceedWithUnitApplicationChange Then
                If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                    AdjustSystemForSettingChanging(sender)
                End If
            Else
                ' A declined or blocked change restores the last accepted application type.
                cbApplicationType.Text = CurrentApplicationType
            End If
        Else
            ' Programmatic changes skip the prompts and do not load the application defaults.
            AdjustSystemForSettingChanging(sender)
        End If
        ' Records the value now showing, either the new one or the restored one, as the next
        ' revert target.
        CurrentApplicationType = cbApplicationType.Text
        AllowGridBackupSettings()
        AllowAcCoupledInverterControlSettings()
        cbApplicationType_textchangedIsRunning = False
        ' Runs after the guard is cleared, so this call is not blocked by it.
        DisallowSystemSchedulesForNonSolarHybrid()
    End Sub
    ''' <summary>
    ''' Follows the same guard, prompt and revert pattern as the unit application handler, with
    ''' CurrentMultiPhaseStructure as the revert target.
    ''' </summary>
    Friend Sub cbAdvancedMultiPhaseStructure_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAdvancedMultiPhaseStructure.TextChanged
        If Not cbAdvancedMultiPhaseStructure_textChangedIsRunning Then
            cbAdvancedMultiPhaseStructure_textChangedIsRunning = True
            If InteractWithUserRegardingConfigSettingChanges Then
                Dim ProceedWithAdvancedMultiPhaseChange As Boolean = True
                If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                    ' Any structure other than "Disabled" needs a comms card, and when connected
                    ' that card's software version must be 200 or higher; otherwise the change is
                    ' refused.
                    If ProceedWithAdvancedMultiPhaseChange AndAlso Not cbAdvancedMultiPhaseStructure.Text = "Disabled" AndAlso (InverterCommsCardAttached < 1 Or ((ConnectionStatus = enConnectionStatus.Connected) And (InverterCommsCardSoftwareVersion < 200))) Then
                        ProceedWithAdvancedMultiPhaseChange = False
                        MsgBox("This feature is not available without a supported Comms Card in all SP PROs.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Unsupported Comms Card Configuration")
                    End If
                    If ProceedWithAdvancedMultiPhaseChange AndAlso MessageBox.Show("Changing the """ & lblAdvancedMultiPhaseStructure.Text & """ parameter will require that the all SP PROs be assigned a phase position in the ""Site > Multi Phase"" tab before the configuration can be sent to the SP PROs." & vbCrLf & vbCrLf & "Do you want to proceed with this change?", "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> System.Windows.Forms.DialogResult.Yes Then ProceedWithAdvancedMultiPhaseChange = False
                End If
                If ProceedWithAdvancedMultiPhaseChange Then
                    SuppressConfigConflictWarningMessages = True
                    AdjustSettingsForAdvancedMultiPhase()
                    SuppressConfigConflictWarningMessages = False
                End If
                If ProceedWithAdvancedMultiPhaseChange Then
                    If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                        AdjustSystemForSettingChanging(sender)
                    End If
                Else
                    cbAdvancedMultiPhaseStructure.Text = CurrentMultiPhaseStructure
                End If
            Else
                ' The programmatic path applies the multi-phase adjustments without suppressing
                ' conflict warnings.
                AdjustSettingsForAdvancedMultiPhase()
                AdjustSystemForSettingChanging(sender)
            End If
            CurrentMultiPhaseStructure = cbAdvancedMultiPhaseStructure.Text
            cbAdvancedMultiPhaseStructure_textChangedIsRunning = False
        End If
        ' Outside the guard, so economy mode is re-evaluated even on the re-entrant call raised by
        ' a revert.
        EnableOrDisableEconoMode()
    End Sub

    Private Sub cbBatterylessMode_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBatterylessMode.TextChanged
        Dim BatterylessDisablesGridBackups As Boolean
        BatterylessDisablesGridBackups = False

        If cbBatterylessMode_textChangedIsRunning Then Exit Sub
        cbBatterylessMode_textChangedIsRunning = True

        If BatterylessDisablesGridBackups And InteractWithUserRegardingConfigSettingChanges Then
            Dim ProceedWithBatterylessModeChange As Boolean = True
            If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                If ProceedWithBatterylessModeChange AndAlso Not CheckBatterylessModeMatchesInverterFirmware() Then ProceedWithBatterylessModeChange = False
                If ProceedWithBatterylessModeChange AndAlso Not cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbBatterylessMode.SelectedIndex = 1 Then
                    ProceedWithBatterylessModeChange = False
                    MsgBox("Batteryless Mode cannot be enabled unless Unit Application is set to ""Solar Hybrid (On Grid)"".", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Unsupported Batteryless Mode Configuration")
                End If
                If ProceedWithBatterylessModeChange AndAlso cbBatterylessMode.Text = "Enabled" AndAlso MessageBox.Show("WARNING: Batteryless Mode is a unique operating mode designed only for Solar Hybrid applications with no energy storage." & vbCrLf & vbCrLf & "Enabling the ""Batteryless Mode"" parameter will disable many other related parameters and will prevent the SP PRO from starting." & vbCrLf & vbCrLf & "Do you want to proceed with this change?", "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> System.Windows.Forms.DialogResult.Yes Then ProceedWithBatterylessModeChange = False
            End If
            If ProceedWithBatterylessModeChange Then
                If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                    AdjustSystemForSettingChanging(sender)
                End If
            Else
                cbBatterylessMode.Text = CurrentBatterylessMode
            End If
        Else
            AdjustSystemForSettingChanging(sender)
        End If
        ' The value stored here is what the revert branch writes back next time.
        CurrentBatterylessMode = cbBatterylessMode.Text

        ' Runs on every non-reentrant call so that settings and readings match the mode now
        ' showing.
        EnableOrDisableSettingsAndReadingsByBatterylessMode()
        cbBatterylessMode_textChangedIsRunning = False
    End Sub

    ''' <summary>
    ''' Battery type changes may prompt, then either load type defaults or, for Custom, inhibit
    ''' newer battery functions; afterwards the batteryless mode combo is kept in step and the
    ''' derived values are recomputed.
    ''' </summary>
    Private Sub cbBatteryType_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbBatteryType.TextChanged
        If Not cbBatteryType_textChangedIsRunning Then
            cbBatteryType_textChangedIsRunning = True

            If InteractWithUserRegardingConfigSettingChanges Then
                Dim ProceedWithBatteryTypeChange As Boolean = True

                If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                    ' Batteryless needs the Solar Hybrid application and an explicit confirmation,
                    ' Custom proceeds without any prompt, and every other type asks before
                    ' resetting its related defaults.
                    If cbBatteryType.Text = "Batteryless" Then
                        If ProceedWithBatteryTypeChange AndAlso Not cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbBatteryType.Text = "Batteryless" Then
                            ProceedWithBatteryTypeChange = False
                            MsgBox("Batteryless Mode cannot be enabled unless Unit Application is set to ""Solar Hybrid (On Grid)"".", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Unsupported Batteryless Mode Configuration")
                        End If
                        If ProceedWithBatteryTypeChange AndAlso MessageBox.Show("WARNING: Batteryless Mode is a unique operating mode designed only for Solar Hybrid applications with no energy storage." & vbCrLf & vbCrLf & "Enabling the ""Batteryless Mode"" parameter will disable many other related parameters and will prevent the SP PRO from starting." & vbCrLf & vbCrLf & "Do you want to proceed with this change?", "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> System.Windows.Forms.DialogResult.Yes Then ProceedWithBatteryTypeChange = False
                    ElseIf cbBatteryType.Text = "Custom" Then
                    Else
                        If ProceedWithBatteryTypeChange AndAlso MessageBox.Show("Changing the ""Battery Type"" parameter will change other related parameters to their default values." & vbCrLf & vbCrLf & "Do you want to proceed with this change?", "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> System.Windows.Forms.DialogResult.Yes Then ProceedWithBatteryTypeChange = False
                    End If
                End If

                If ProceedWithBatteryTypeChange Then
                    ' Battery-voltage-dependent settings are recomputed before any defaults load,
                    ' with the inverter model passed as both arguments.
                    subChangeBatteryVoltageSubservienciesInConfigTab(cbInverterModel.Text, cbInverterModel.Text)
                    ' Custom loads no defaults, so the user's charge settings stay as they are.
                    If cbBatteryType.Text = "Custom" Then
                        Call InhibitNewFunctionsInBatteryArea()
                    Else
                        subLoadBatteryTypeDefaultsFromFile(cbBatteryType.Text, True)
                    End If
                End If

                If ProceedWithBatteryTypeChange Then
                    If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                        AdjustSystemForSettingChanging(sender)
                    End If
                Else
                    cbBatteryType.Text = CurrentBatteryType
                End If

            Else ' automatically added via another program
                ' The programmatic path calls AdjustSystemForSettingChanging first, then the
                ' voltage dependencies, and loads no defaults.
                AdjustSystemForSettingChanging(sender)
                subChangeBatteryVoltageSubservienciesInConfigTab(cbInverterModel.Text, cbInverterModel.Text)
            End If

            CurrentBatteryType = cbBatteryType.Text
            cbBatteryType_textChangedIsRunning = False
        End If

        ' Outside the guard and based on CurrentBatteryType, so the warning follows the accepted
        ' type even after a revert.
        lblChargeSettingsWarning.Visible = (CurrentBatteryType = "Custom")

        ' Setting the batteryless combo raises its own TextChanged handler whenever the text
        ' actually changes, which in turn reconfigures the batteryless-dependent settings.
        If cbBatteryType.Text = "Batteryless" Then
            cbBatterylessMode.Text = "Enabled"
        Else
            cbBatterylessMode.Text = "Disabled"
        End If

        ' Recomputed last because the per-cell voltage in the islanding calculation depends on the
        ' battery type that is now set.
        CalculateIslandingPowerLimitAndBatteryKWH()
        ShowBatteryCellCountInConfig()
        UpdateChargerTempCompensationValues()
    End Sub
    ''' <summary>
    ''' Shows the cell count for lead-acid and LiFePO4 only, and clears the label for every other
    ''' type.
    ''' </summary>
    Private Sub ShowBatteryCellCountInConfig()
        Dim InverterNominalBatteryVoltage As Integer
        InverterNominalBatteryVoltage = GetInvertersBatteryCellCount(cbInverterModel.Text)

        Select Case cbBatteryType.Text
            Case "Lead Acid Sealed", "Lead Acid Flooded"
                lblBatteryCellCount.Text = "(" & InverterNominalBatteryVoltage & " cells)"
            Case "Lithium LiFePO4"
                ' LiFePO4 shows two thirds of the lead-acid count, for example 24 gives 16 cells;
                ' a count not divisible by 3 is shown with decimals, such as 25 giving
                ' 16.6666666666667.
                lblBatteryCellCount.Text = "(" & ((InverterNominalBatteryVoltage * 2) / 3).ToString & " cells)"
            Case Else
                lblBatteryCellCount.Text = ""
        End Select
    End Sub
    ''' <summary>
    ''' Converts the two reference coefficients into volts per degree for the selected inverter's
    ''' nominal battery voltage.
    ''' </summary>
    Private Sub UpdateChargerTempCompensationValues()
        Dim InverterNominalBatteryVoltage As Integer
        InverterNominalBatteryVoltage = GetInvertersNominalBatteryVoltage(cbInverterModel.Text)

        ' The group is disabled for both lithium types, but the text boxes below are still
        ' refreshed.
        gbChargeTempComp.Enabled = Not (cbBatteryType.Text = "Lithium LiFePO4" Or cbBatteryType.Text = "Lithium genZ")
        ' Coefficient times nominal voltage, halved, then divided by 1000; for example -2.5 at 48
        ' gives -2.5 * 48 / 2 / 1000 = -0.06 V/°C.
        tbReferenceATemperatureCoefficent.Text = ((((nudReferenceATemperatureCoefficent.Value * InverterNominalBatteryVoltage) / 2) / 1000)) & " V/°C"
        tbReferenceBTemperatureCoefficent.Text = ((((nudReferenceBTemperatureCoefficent.Value * InverterNominalBatteryVoltage) / 2) / 1000)) & " V/°C"
    End Sub

    Private Sub nudPrimaryMaxPower_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPrimaryMaxPower.ValueChanged
        AdjustSystemForSettingChanging(sender)
        ' The same primary maximum and units are applied to each of the four schedule pairs in
        ' turn.
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule1Power, tbAcInputSchedule1Power)
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule2Power, tbAcInputSchedule2Power)
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule3Power, tbAcInputSchedule3Power)
        subCalcFractionOfInvertersRatedPower(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, nudAcInputSchedule4Power, tbAcInputSchedule4Power)
    End Sub

    Private Sub cbSoCMonitor_textchanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSoCMonitor.TextChanged
        AdjustSystemForSettingChanging(sender)
        ' The SoC controls are enabled or disabled before the schedule restrictions are applied.
        AdjustSocSettings()
        DisallowSystemSchedulesForNonSolarHybrid()
    End Sub
    ''' <summary>
    ''' Enabling only re-enables the controls and does not restore values that an earlier disable
    ''' forced; disabling greys the controls out and resets their selectors.
    ''' </summary>
    Public Sub AdjustSocSettings()
        If cbSoCMonitor.Text = "Enabled" Then
            lblStateOfChargeShutdown.ForeColor = System.Drawing.SystemColors.ControlText
            cbStateOfChargeShutdown.Enabled = True
            lblStatOfChargeShutdownSoC.ForeColor = System.Drawing.SystemColors.ControlText
            lblStatOfChargeShutdownSoCRange.Enabled = True
            nudStatOfChargeShutdownSoC.Enabled = True

            gbSOCSettings.Enabled = True
            gb100PercentCharge.Enabled = True
            gbOnSoCNightAssist.Enabled = True
            gbOnSoCNormal.Enabled = True
            gbOnSOCRenewableAssist.Enabled = True
            gbOnSoCRenewablePreffered.Enabled = True

            lblLowSoCToStartGen.ForeColor = SystemColors.ControlText
            cbLowSoCToStartGen.Enabled = True
            lblLowSoCToStartGenStartSoC.ForeColor = System.Drawing.SystemColors.ControlText
            lblLowSoCToStartGenStartSoCRange.Enabled = True
            nudLowSoCToStartGenStartSoC.Enabled = True
            lblLowSoCToStartGenStopSoC.ForeColor = System.Drawing.SystemColors.ControlText
            lblLowSoCToStartGenStopSoCRange.Enabled = True
            nudLowSoCToStartGenStopSoC.Enabled = True

            lblSoCOutput.ForeColor = System.Drawing.SystemColors.ControlText
            cbSoCOutput.Enabled = True
            lblSocAssertLevel.ForeColor = System.Drawing.SystemColors.ControlText
            lblSocAssertLevelRange.Enabled = True
            nudSocAssertLevel.Enabled = True
            lblSocDeassertLevel.ForeColor = System.Drawing.SystemColors.ControlText
            lblSocDeassertLevelRange.Enabled = True
            nudSocDeassertLevel.Enabled = True
        Else
            ' The notice appears on every disable pass in interactive full-version mode, including
            ' when the disable is applied again.
            If InteractWithUserRegardingConfigSettingChanges Then
                If mGLOBALS.SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
                    MessageBox.Show("Changing the ""SoC Control"" parameter to disabled will disable and grey out all parameters that are not relevant for a system that is not using SoC control.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

            ' Forcing these selectors to "Disabled" can raise their own TextChanged handlers while
            ' the controls are being switched off.
            lblStateOfChargeShutdown.ForeColor = System.Drawing.SystemColors.GrayText
            cbStateOfChargeShutdown.Enabled = False
            cbStateOfChargeShutdown.Text = "Disabled"
            lblStatOfChargeShutdownSoC.ForeColor = System.Drawing.SystemColors.GrayText
            lblStatOfChargeShutdownSoCRange.Enabled = False
            nudStatOfChargeShutdownSoC.Enabled = False

            gbSOCSettings.Enabled = False
            gb100PercentCharge.Enabled = False
            cbOveridePartialSoCStop.Text = "Disabled"
            gbOnSoCNightAssist.Enabled = False
            cbSoCNightAssistPeriod.Text = "Disabled"
            gbOnSoCNormal.Enabled = False
            gbOnSOCRenewableAssist.Enabled = False
            cbSoCRenewAssistPeriod.Text = "Disabled"
            gbOnSoCRenewablePreffered.Enabled = False
            cbSoCRenewPrefferedPeriod.Text = "Disabled"

            lblLowSoCToStartGen.ForeColor = SystemColors.GrayText
            cbLowSoCToStartGen.Enabled = False
            cbLowSoCToStartGen.Text = "Disabled"
            lblLowSoCToStartGenStartSoC.ForeColor = System.Drawing.SystemColors.GrayText
            lblLowSoCToStartGenStartSoCRange.Enabled = False
            nudLowSoCToStartGenStartSoC.Enabled = False
            lblLowSoCToStartGenStopSoC.ForeColor = System.Drawing.SystemColors.GrayText
            lblLowSoCToStartGenStopSoCRange.Enabled = False
            nudLowSoCToStartGenStopSoC.Enabled = False

            lblSoCOutput.ForeColor = System.Drawing.SystemColors.GrayText
            cbSoCOutput.Enabled = False
            ' The SoC output is reset to "None" rather than "Disabled", which is the text this
            ' selector uses for its off state.
            cbSoCOutput.Text = "None"
            lblSocAssertLevel.ForeColor = System.Drawing.SystemColors.GrayText
            lblSocAssertLevelRange.Enabled = False
            nudSocAssertLevel.Enabled = False
            lblSocDeassertLevel.ForeColor = System.Drawing.SystemColors.GrayText
            lblSocDeassertLevelRange.Enabled = False
            nudSocDeassertLevel.Enabled = False
        End If
    End Sub


End Class
