' Handles the change events of the setup wizard's pages. Each handler keeps dependent controls
' enabled, checked, zeroed or ranged to match the other choices, and recomputes derived values
' such as the AC solar phase count and the notice texts. Most handlers read control state and
' shared fields, then finish by calling a recalculation routine such as GetMinimumSpproSpec,
' CheckMinBatterySize or GetMinimumBatteryModules. Several handlers set Checked or Value on
' controls they also handle, which raises those events and re-enters them; every pass recomputes
' from the controls, so the passes stop once nothing changes. UpdateBatteryList filters by
' NumberOfPhasesInSystem, so UpdateNumberPhasesInUse must run first for the list to match the
' current phase choice.
Partial Public Class EasyStart
    Inherits Form

    Private Sub nudBatteryCapacity_ValueChanged(sender As Object, e As EventArgs) Handles nudBattCapacity.ValueChanged
        ' A new capacity clears the flag that nudMaxSupport_ValueChanged sets. This lets the
        ' default-support notice on the self-consume page show again.
        UserHasChangedMaxSupport = False
        GetMinimumSpproSpec()
    End Sub

    ''' <summary>
    ''' Keeps the support SoC at least diff points above the shutdown SoC by pulling the shutdown
    ''' value down. For example, with a non-ZCell kit, shutdown at 30 and support moved to 33: 33
    ''' &lt; 30 + 5, so shutdown becomes 28.
    ''' </summary>
    Private Sub nudMinSoC_ValueChanged(sender As Object, e As EventArgs) Handles nudSupportSoC.ValueChanged
        Dim diff As Decimal

        Select Case SelectedBatteryKit

            Case BatteryKit.ZCell
                diff = 3
            Case Else
                diff = 5

        End Select

        ' This is the same test as in nudShutdownSoC_ValueChanged. Once either handler has
        ' adjusted the other control, the test is false on re-entry, so the two handlers do not
        ' keep changing each other.
        If nudSupportSoC.Value < nudShutdownSoC.Value + diff Then
            SafelySetNudValue(nudShutdownSoC, nudSupportSoC.Value - diff)
        End If

    End Sub

    ''' <summary>
    ''' This is the mirror of nudMinSoC_ValueChanged: raising shutdown pushes support up instead.
    ''' For example, a non-ZCell kit with support at 33 and shutdown moved to 30 gives 33 &lt; 35,
    ''' so support becomes 35.
    ''' </summary>
    Private Sub nudShutdownSoC_ValueChanged(sender As Object, e As EventArgs) Handles nudShutdownSoC.ValueChanged
        Dim diff As Decimal

        Select Case SelectedBatteryKit

            Case BatteryKit.ZCell
                diff = 3
            Case Else
                diff = 5

        End Select

        If nudSupportSoC.Value < nudShutdownSoC.Value + diff Then
            SafelySetNudValue(nudSupportSoC, nudShutdownSoC.Value + diff)
        End If

    End Sub

    ''' <summary>
    ''' Re-enables the battery and SoC groups before recomputing, so GetMinimumSpproSpec runs with
    ''' those controls active.
    ''' </summary>
    Private Sub BatterylessConfigs()

        PanelBatteryConfig.Enabled = True
        gbSoC.Enabled = True
        GetMinimumSpproSpec()

    End Sub

    ''' <summary>
    ''' Every radio switch raises CheckedChanged twice, once for the button being cleared and once
    ''' for the one being set. The handler therefore runs twice per click, and each run derives all
    ''' states from the current Checked values.
    ''' </summary>
    Private Sub Page3ObjectsClicked(sender As Object, e As EventArgs) Handles _
        rbACManaged.CheckedChanged, rbACGeneric.CheckedChanged, rbDC.CheckedChanged, rbNoRenew.CheckedChanged

        CheckMinBatterySize()

        lblMaxGeneric.Visible = rbACGeneric.Checked

        ' rbDCManaged is not among the handled events; its state is read here whenever one of the
        ' four handled buttons changes.
        nudDcMppt.Enabled = rbDCManaged.Checked
        lblMaxDCManaged.Visible = rbDCManaged.Checked

        nudDCShuntAmps.Enabled = rbDC.Checked

        nudDCShuntVolts.Enabled = rbDC.Checked

        lblMaxDC.Visible = rbDC.Checked

        GetMinimumSpproSpec()

    End Sub

    Private Sub nudDcMppt_ValueChanged(sender As Object, e As EventArgs) Handles nudDcMppt.ValueChanged
        UpdateMaxDCManagedLabel()
    End Sub

    Private Sub nudDCShuntAmps_ValueChanged(sender As Object, e As EventArgs) Handles nudDCShuntAmps.ValueChanged
        UpdateMaxDCLabel()
    End Sub

    Private Sub Page4ObjectsClicked(sender As Object, e As EventArgs) Handles _
        nudNoKacos.ValueChanged, nudNoKacosL2.ValueChanged,
        rbACAbb.CheckedChanged, rbACAbbPvi.CheckedChanged, rbACAbbUno.CheckedChanged,
        rbACFronius.CheckedChanged, rbACKaco.CheckedChanged, rbACSelectSun.CheckedChanged,
        rbACKaco2013.CheckedChanged, rbACKaco2014.CheckedChanged,
        rbACPhaseSingle.CheckedChanged, rbACPhaseThree.CheckedChanged,
        nudNoKacosL3.ValueChanged, nudNoKacosL4.ValueChanged

        ' The three-phase option is offered only for a multi-phase system set to "Three Phase" or
        ' "Three Phase + Split", and only while rbACFronius or rbACSelectSun is chosen.
        If rbMultiPhase.Checked And (cbMultiPhase.Text = "Three Phase" Or cbMultiPhase.Text = "Three Phase + Split") Then
            rbACPhaseThree.Enabled = rbACFronius.Checked Or rbACSelectSun.Checked
        Else
            rbACPhaseThree.Enabled = False
        End If

        ' Order matters. Single is forced first when three-phase is unavailable, then SelectSun
        ' overrides it with three-phase where available. Setting Checked raises CheckedChanged, which
        ' re-enters this handler; each pass recomputes everything from the controls.
        If Not rbACPhaseThree.Enabled Then rbACPhaseSingle.Checked = True

        ' With rbACSelectSun, the single-phase button is locked off. Three-phase is checked
        ' whenever it is available; otherwise the forced single selection above stays.
        If rbACSelectSun.Checked Then
            rbACPhaseSingle.Enabled = False
            If rbACPhaseThree.Enabled Then rbACPhaseThree.Checked = True
        Else
            rbACPhaseSingle.Enabled = True
        End If

        lblACPhaseThree.Enabled = rbACPhaseThree.Checked

        gbACAbb.Enabled = rbACAbb.Checked

        gbACKacoYearOfManufacture.Enabled = rbACKaco.Checked

        ' L2 is used by two-phase, three-phase and three-phase-plus-split systems. L3 is used by
        ' the two three-phase choices. L4 is used by the split-phase choices (see the next two
        ' assignments).
        nudNoKacosL2.Enabled = rbMultiPhase.Checked And _
                               (cbMultiPhase.Text = "Two Phase (120°)" _
                            Or cbMultiPhase.Text = "Three Phase" _
                            Or cbMultiPhase.Text = "Three Phase + Split")

        nudNoKacosL3.Enabled = rbMultiPhase.Checked And _
                               (cbMultiPhase.Text = "Three Phase" _
                            Or cbMultiPhase.Text = "Three Phase + Split")

        nudNoKacosL4.Enabled = rbMultiPhase.Checked And _
                               (cbMultiPhase.Text = "Three Phase + Split" Or cbMultiPhase.Text = "Split Phase (180°)")

        ' A three-phase choice overrides the per-phase enables above. It switches off L2–L4, and
        ' the phase count is fixed at 3 further down.
        If rbACPhaseThree.Checked Then
            nudNoKacosL2.Enabled = False
            nudNoKacosL3.Enabled = False
            nudNoKacosL4.Enabled = False
        End If

        ' Disabled counts are zeroed so they add nothing to the total check or the phase count
        ' below. Setting an already-zero value raises no ValueChanged, so this does not loop.
        If Not nudNoKacosL2.Enabled Then nudNoKacosL2.Value = 0
        If Not nudNoKacosL3.Enabled Then nudNoKacosL3.Value = 0
        If Not nudNoKacosL4.Enabled Then nudNoKacosL4.Value = 0

        lblNoKacosL2.Enabled = nudNoKacosL2.Enabled
        lblNoKacosL3.Enabled = nudNoKacosL3.Enabled
        lblNoKacosL4.Enabled = nudNoKacosL4.Enabled

        ' Only a multi-phase system with single-phase inverters may leave the first phase at zero,
        ' because the other phases can hold the units. Otherwise the value is raised to 1 first,
        ' so it is already in range when Minimum becomes 1.
        If rbMultiPhase.Checked And rbACPhaseSingle.Checked Then
            nudNoKacos.Minimum = 0
        Else
            If nudNoKacos.Value < 1 Then nudNoKacos.Value = 1
            nudNoKacos.Minimum = 1
        End If

        ' An all-zero total marks the four counts in error. The phase-count check below sets the
        ' same colours and label again and decides the final state.
        If nudNoKacos.Value + nudNoKacosL2.Value + nudNoKacosL3.Value + nudNoKacosL4.Value = 0 Then
            nudNoKacos.ForeColor = COLOUR_BAD
            nudNoKacosL2.ForeColor = COLOUR_BAD
            nudNoKacosL3.ForeColor = COLOUR_BAD
            nudNoKacosL4.ForeColor = COLOUR_BAD
            lblAcManagedPhaseError.Visible = True
        Else
            nudNoKacos.ForeColor = COLOUR_NORMAL
            nudNoKacosL2.ForeColor = COLOUR_NORMAL
            nudNoKacosL3.ForeColor = COLOUR_NORMAL
            nudNoKacosL4.ForeColor = COLOUR_NORMAL
            lblAcManagedPhaseError.Visible = False
        End If

        ' Counts the phases with at least one unit. For example, counts of 2, 0, 1, 0 give 2; a
        ' three-phase choice replaces the result with 3.
        NumberOfPhasesWithACSolar = 0

        If nudNoKacos.Value > 0 Then
            NumberOfPhasesWithACSolar = NumberOfPhasesWithACSolar + 1
        End If

        If nudNoKacosL2.Value > 0 Then
            NumberOfPhasesWithACSolar = NumberOfPhasesWithACSolar + 1
        End If

        If nudNoKacosL3.Value > 0 Then
            NumberOfPhasesWithACSolar = NumberOfPhasesWithACSolar + 1
        End If

        If nudNoKacosL4.Value > 0 Then
            NumberOfPhasesWithACSolar = NumberOfPhasesWithACSolar + 1
        End If

        If rbACPhaseThree.Checked Then
            NumberOfPhasesWithACSolar = 3
        End If

        If NumberOfPhasesWithACSolar = 0 Then
            nudNoKacos.ForeColor = COLOUR_BAD
            nudNoKacosL2.ForeColor = COLOUR_BAD
            nudNoKacosL3.ForeColor = COLOUR_BAD
            nudNoKacosL4.ForeColor = COLOUR_BAD
            lblAcManagedPhaseError.Visible = True
        Else
            nudNoKacos.ForeColor = COLOUR_NORMAL
            nudNoKacosL2.ForeColor = COLOUR_NORMAL
            nudNoKacosL3.ForeColor = COLOUR_NORMAL
            nudNoKacosL4.ForeColor = COLOUR_NORMAL
            lblAcManagedPhaseError.Visible = False
        End If

        ' Zero is shown as an error above, but the stored count is kept at 1 or more for the
        ' routines called next.
        NumberOfPhasesWithACSolar = Math.Max(NumberOfPhasesWithACSolar, 1)

        ' These are called after NumberOfPhasesWithACSolar is final, so they see the updated
        ' count.
        UpdateIslandingDetails()

        CheckMinBatterySize()

        GetMinimumSpproSpec()

    End Sub

    Private Sub Page5ObjectsClicked(sender As Object, e As EventArgs) Handles _
        rbSelfConsume.CheckedChanged, rbBackupPower.CheckedChanged, rbPeakDemandLimit.CheckedChanged, rbOffGrid.CheckedChanged

        ' Only self-consumption exposes the support limit. The recharge day and time also need a
        ' sealed or flooded battery choice.
        nudMaxSupport.Enabled = rbSelfConsume.Checked

        cbRechargeDay.Enabled = rbSelfConsume.Checked And (rbSealed.Checked Or rbFlooded.Checked)

        dtpRechargeTime.Enabled = rbSelfConsume.Checked And (rbSealed.Checked Or rbFlooded.Checked)

        lblSelfConsumeNotice.ForeColor = COLOUR_BLUE
        lblSelfConsumeNotice.Text = "Default support limit based on battery capacity."
        ' The default-limit notice shows only while self-consume is chosen, the limit is untouched
        ' since the last capacity change, and the value is below Max25Rating.
        lblSelfConsumeNotice.Visible = rbSelfConsume.Checked _
                                       And Not UserHasChangedMaxSupport _
                                       And nudMaxSupport.Value < Max25Rating

        lblBackupPowerNotice.ForeColor = COLOUR_BLUE

        ' This is usable energy above the shutdown SoC. For example, with Volts 48, capacity 200
        ' and shutdown 30: 48 × 200 × 0.7 / 1000 = 6.72, shown as "6.7 kWh".
        Dim AH5AValue As Single = Volts * nudBattCapacity.Value * (1 - nudShutdownSoC.Value / 100) / 1000

        lblBackupPowerNotice.Text = "Total backup capacity is " & Format(AH5AValue, "#0.0") & " kWh."
        lblBackupPowerNotice.Visible = rbBackupPower.Checked

        ' Runs before the off-grid notice text is built from Islanding below.
        UpdateIslandingDetails()

        lblOffGridNotice.ForeColor = COLOUR_BLUE
        lblOffGridNotice.Text = "Maximum AC Solar output will be " _
                                & Format(Islanding, "#0.0") & " kW" & _PER_PHASE & "."
        lblOffGridNotice.Visible = rbOffGrid.Checked And rbACManaged.Checked

        GetMinimumBatteryModules()

    End Sub

    Private Sub nudMaxSupport_ValueChanged(sender As Object, e As EventArgs) Handles nudMaxSupport.ValueChanged
        ' ValueChanged fires for any change of the value, so the flag is set on every change until
        ' the capacity handler clears it again.
        lblSelfConsumeNotice.Visible = False
        UserHasChangedMaxSupport = True
    End Sub

    Private Sub Page6_Options_ObjectsClicked(sender As Object, e As EventArgs) Handles _
         chkGFGB.CheckedChanged, chkExtCT.CheckedChanged, chkMaxGrid.CheckedChanged,
         nudMaxGrid.ValueChanged, nudExtCTRatio.ValueChanged

        ' gb decides whether chkGFGB may be offered. Any one of the following turns it off: a 120
        ' V nominal inverter, off-grid, an external CT, two-phase, or split-phase.
        Dim gb As Boolean = True
        Dim ctCheck As Boolean = True

        If NominalInverterVoltage = 120 Then gb = False

        If rbOffGrid.Checked Then gb = False

        If chkExtCT.Checked Then gb = False

        If cbMultiPhase.Text = "Two Phase (120°)" Then gb = False

        If cbMultiPhase.Text = "Split Phase (180°)" Then gb = False

        ' Unchecking raises CheckedChanged and re-enters this handler. chkGFGB and chkExtCT
        ' exclude each other: checking one disables and clears the other.
        If gb Then
            chkGFGB.Enabled = True
        Else
            chkGFGB.Enabled = False
            chkGFGB.Checked = False
        End If

        If chkGFGB.Checked Then ctCheck = False

        If ctCheck Then
            chkExtCT.Enabled = True
        Else
            chkExtCT.Enabled = False
            chkExtCT.Checked = False
        End If

        UpdateMaxGridKW(sender, e)

        ' Peak-demand limiting forces the grid limit on, and off-grid forces it off; in other
        ' modes the user decides. This runs after UpdateMaxGridKW, so that call sees the previous
        ' check state.
        If rbPeakDemandLimit.Checked Then
            chkMaxGrid.Enabled = False
            chkMaxGrid.Checked = True
        ElseIf rbOffGrid.Checked Then
            chkMaxGrid.Enabled = False
            chkMaxGrid.Checked = False
        Else
            chkMaxGrid.Enabled = True
        End If

        lblExtCTDesc.Enabled = chkExtCT.Checked
        lblExtCTRatio.Enabled = chkExtCT.Checked
        nudExtCTRatio.Enabled = chkExtCT.Checked
        lblExtCT_A5A.Enabled = chkExtCT.Checked

        lblGFGB.Enabled = chkGFGB.Checked

        lblMaxGridDesc.Enabled = chkMaxGrid.Checked
        nudMaxGrid.Enabled = chkMaxGrid.Checked
        lblMaxGrid.Enabled = chkMaxGrid.Checked
        lblMaxGridkW.Enabled = chkMaxGrid.Checked

        lblMaxGridNotice.ForeColor = COLOUR_BLUE
        ' The load limit is the grid limit plus Max25Rating. For example, 5 + 5 shows "Load power
        ' must be less than 10.0 kW" plus the _PER_PHASE suffix.
        lblMaxGridNotice.Text = "Load power must be less than " _
                                & Format(nudMaxGrid.Value + Max25Rating, "#0.0") _
                                & " kW" & _PER_PHASE & "."
        lblMaxGridNotice.Visible = chkMaxGrid.Checked

    End Sub

    Private Sub Page7_GenObjectsClicked(sender As Object, e As EventArgs) Handles _
                chkGenLockout.CheckedChanged, rbGenAuto.CheckedChanged, _
                rbGenManual.CheckedChanged, rbGenNone.CheckedChanged

        ' Any generator choice except none needs a size.
        If rbGenNone.Checked Then
            lblGenSize.Enabled = False
            nudGenSize.Enabled = False
            lblGenSizekVA.Enabled = False
        Else
            lblGenSize.Enabled = True
            nudGenSize.Enabled = True
            lblGenSizekVA.Enabled = True
        End If

        ' The start/stop SoC values and the lockout apply only to automatic control. Leaving
        ' automatic clears the lockout, which re-enters this handler and disables gbGenLockout.
        If rbGenAuto.Checked Then
            lblGen1.Enabled = True
            lblGen2.Enabled = True
            lblGen3.Enabled = True
            nudGenStartSoC.Enabled = True
            nudGenStopSoC.Enabled = True
            chkGenLockout.Enabled = True
            lblGen4.Enabled = True
            lblGenStopOverride7Days.Enabled = True
        Else
            lblGen1.Enabled = False
            lblGen2.Enabled = False
            lblGen3.Enabled = False
            nudGenStartSoC.Enabled = False
            nudGenStopSoC.Enabled = False
            chkGenLockout.Checked = False
            chkGenLockout.Enabled = False
            lblGen4.Enabled = False
            lblGenStopOverride7Days.Enabled = False
        End If

        If chkGenLockout.Checked Then
            gbGenLockout.Enabled = True
        Else
            gbGenLockout.Enabled = False
        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        ' The connect controls unlock only after a successful save and only for the USB
        ' configuration path; otherwise they stay as they were.
        If fnSaveSiteOrSaveSiteAs(False) Then
            If rbUSBConfig.Checked Then
                lblConnectUSB.Enabled = True
                lblConnectNonUSB.Enabled = True
                lblUserAccessPassword.Enabled = True
                tbUserAccessPassword.Enabled = True
                btnConnectSend.Enabled = True
            End If
        End If

    End Sub

    Private Sub btnConnectSend_Click(sender As Object, e As EventArgs) Handles btnConnectSend.Click

        ' The password is copied to fclsMain, because the connection is made through that form.
        fclsMain.tbUserAccessPassword.Text = tbUserAccessPassword.Text

        If ConnectionStatus = enConnectionStatus.Disconnected Then
            fclsMain.subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)
        End If

        ' This is a separate If rather than an Else, so a connection made by the call above in the
        ' same click goes straight on to SetConfiguration and closes this form. If connecting
        ' fails, the form stays open.
        If ConnectionStatus = enConnectionStatus.Connected Then
            fclsMain.SetConfiguration()
            Me.Close()
        End If

    End Sub

    Private Sub btnConnectUpdate_Click(sender As Object, e As EventArgs) Handles btnConnectAndUpdate.Click
        ' The Static flag keeps its value across calls. A second click while an update is in
        ' progress returns at once instead of starting another connection.
        Static Working As Boolean = False

        If Working Then Exit Sub
        Working = True

        ' The main form is switched to USB with the chosen device and password before it connects.
        fclsMain.cbConnectionType.Text = "USB"
        fclsMain.cbUsbDevices.Text = cbUSBDevicesFU.Text
        fclsMain.tbUserAccessPassword.Text = tbUserAccessPasswordFU.Text

        SiteSettingHasChanged = False

        ' The form is disabled for the whole sequence and re-enabled at the end, including when no
        ' connection is made.
        Me.Enabled = False

        If ConnectionStatus = enConnectionStatus.Disconnected Then
            fclsMain.subConnectToInverterFromFileMenu(enConnectionPurpose.FirmwareUpdateOnly)
        End If

        If ConnectionStatus = enConnectionStatus.Connected Then

            Dim f As New fclsFirmwareUpdate

            If Not MultiPhaseListOfSerials Is Nothing Then

                ' Firmware versions are compared only when more than one inverter serial is
                ' listed. The warning is advisory, and the update dialog still opens.
                If MultiPhaseListOfSerials.Length > 1 Then

                    ScanAllInverterFirmwareVersions()

                    If MultiPhaseAllFirmwareNotSame_SPPRO Or MultiPhaseAllFirmwareNotSame_ACC Then
                        MsgBox("ATTENTION: Not all firmware versions are the same." & vbCrLf & vbCrLf _
                               & "An update is recommended.")
                    End If

                End If

            End If

            ' ShowDialog blocks until the update form closes. Only then is the inverter
            ' disconnected and the changed-settings flag cleared a second time.
            f.ShowDialog()

            fclsMain.subDisConnect(True, True)

            SiteSettingHasChanged = False

        End If

        Working = False

        Me.Enabled = True

    End Sub

    Private Sub UpdateNumberPhasesInUse()

        ' Maps the phase choice to three counts. For example, "Three Phase + Split" gives 4 system
        ' phases, 3 generator phases and 2 unmanaged DC phases. Single, and any state without a
        ' multi-phase choice, gives 1 for each. Text that matches none of the multi-phase cases
        ' leaves the previous counts unchanged.
        If rbSingle.Checked Then
            NumberOfPhasesInSystem = 1
            NumberOfPhasesInGenerator = 1
            NumberOfPhasesWithUnmanagedDCSolar = 1
        ElseIf rbMultiPhase.Checked Then
            Select Case cbMultiPhase.Text
                Case "Multi Single Phase"
                    NumberOfPhasesInSystem = 1
                    NumberOfPhasesInGenerator = 1
                    NumberOfPhasesWithUnmanagedDCSolar = 1
                Case "Two Phase (120°)"
                    NumberOfPhasesInSystem = 2
                    NumberOfPhasesInGenerator = 1
                    NumberOfPhasesWithUnmanagedDCSolar = 2
                Case "Three Phase"
                    NumberOfPhasesInSystem = 3
                    NumberOfPhasesInGenerator = 3
                    NumberOfPhasesWithUnmanagedDCSolar = 3
                Case "Three Phase + Split"
                    NumberOfPhasesInSystem = 4
                    NumberOfPhasesInGenerator = 3
                    NumberOfPhasesWithUnmanagedDCSolar = 2
                Case "Split Phase (180°)"
                    NumberOfPhasesInSystem = 2
                    NumberOfPhasesInGenerator = 1
                    NumberOfPhasesWithUnmanagedDCSolar = 2
            End Select
        Else
            NumberOfPhasesInSystem = 1
            NumberOfPhasesInGenerator = 1
            NumberOfPhasesWithUnmanagedDCSolar = 1
        End If

    End Sub

    Private Sub UpdateBatteryList()

        ' Rebuilds the model list from empty on each call. It also resets the placeholder text,
        ' the lithium flag and the battery count to 1, and hides the count, so no earlier choice
        ' survives.
        cbMyGridModel.Items.Clear()

        cbMyGridModel.Text = ComboSelectText
        ' Sorting is off, so entries keep the order in which they are added below.
        cbMyGridModel.Sorted = False

        SelectedBatteryIsLithiumModule = False

        lblMinBatteryWarningBatt.Visible = False

        nudBatteryCount.Minimum = 1
        nudBatteryCount.Value = 1

        nudBatteryCount.Visible = False
        lblBatteryQty.Visible = False

        ' The entries depend on cbInverterModels.Text. A model that matches no case leaves the
        ' list empty.
        Select Case cbInverterModels.Text

            Case SPMC240
                cbMyGridModel.Items.AddRange(New Object() {MG008024S6, MG016024S6, MG0240A, MG0240A1, MG0240B, MG0240B1})

            Case SPMC241
                cbMyGridModel.Items.AddRange(New Object() {MG008024S6, MG016024S6, MG0241A, MG0241A1, MG0241B, MG0241B1})

            Case SPMC480
                ' On these three models, some ranges are offered only in a one-phase system.
                ' ZCELL_RANGE also requires DisplayUnreleasedBatteries.
                If NumberOfPhasesInSystem = 1 Then
                    cbMyGridModel.Items.AddRange(New Object() {MG016048S6, MG032048S6})
                End If
                If NumberOfPhasesInSystem = 1 Then
                    cbMyGridModel.Items.AddRange(LG_RESU_RANGE)
                End If
                cbMyGridModel.Items.AddRange(LG_RACK_RANGE)
                cbMyGridModel.Items.AddRange(BYD_RANGE)
                cbMyGridModel.Items.AddRange(SONNEN_RANGE)
                If NumberOfPhasesInSystem = 1 And DisplayUnreleasedBatteries Then
                    cbMyGridModel.Items.AddRange(ZCELL_RANGE)
                End If
                cbMyGridModel.Items.AddRange(PYLON_RANGE)
                cbMyGridModel.Items.AddRange(GENZ_RANGE)

            Case SPMC481
                If NumberOfPhasesInSystem = 1 Then
                    cbMyGridModel.Items.AddRange(New Object() {MG016048S6, MG032048S6, MG0481A, MG0481A1, MG0481B, MG0481B1})
                End If
                If NumberOfPhasesInSystem = 1 Then
                    cbMyGridModel.Items.AddRange(LG_RESU_RANGE)
                End If
                cbMyGridModel.Items.AddRange(LG_RACK_RANGE)
                cbMyGridModel.Items.AddRange(BYD_RANGE)
                cbMyGridModel.Items.AddRange(SONNEN_RANGE)
                If NumberOfPhasesInSystem = 1 And DisplayUnreleasedBatteries Then
                    cbMyGridModel.Items.AddRange(ZCELL_RANGE)
                End If
                cbMyGridModel.Items.AddRange(PYLON_RANGE)
                cbMyGridModel.Items.AddRange(GENZ_RANGE)

            Case SPMC482
                If NumberOfPhasesInSystem = 1 Then
                    cbMyGridModel.Items.AddRange(New Object() {MG016048S6, MG032048S6, MG0482A, MG0482A1, MG0482B, MG0482B1})
                End If
                If NumberOfPhasesInSystem = 1 Then
                    cbMyGridModel.Items.AddRange(LG_RESU_RANGE)
                End If
                cbMyGridModel.Items.AddRange(LG_RACK_RANGE)
                cbMyGridModel.Items.AddRange(BYD_RANGE)
                cbMyGridModel.Items.AddRange(SONNEN_RANGE)
                If NumberOfPhasesInSystem = 1 And DisplayUnreleasedBatteries Then
                    cbMyGridModel.Items.AddRange(ZCELL_RANGE)
                End If
                cbMyGridModel.Items.AddRange(PYLON_RANGE)
                cbMyGridModel.Items.AddRange(GENZ_RANGE)

            Case SPMC1201
                cbMyGridModel.Items.AddRange(New Object() {MG040120S6, MG080120S6, MG1201A, MG1201B})

            Case SPLC1200
                cbMyGridModel.Items.AddRange(New Object() {MG040120S6, MG080120S6, MG1200A, MG1200B})

            Case SPLC1202
                cbMyGridModel.Items.AddRange(New Object() {MG040120S6, MG080120S6, MG1202A, MG1202B})

        End Select

    End Sub

    Private Sub UpdateGeneratorSoCRanges()

        ' Generator start equals the support SoC. Stop is 60% of the way from support to full; for
        ' example, support at 40 gives 40 + 60 × 0.6 = 76.
        nudGenStartSoC.Value = nudSupportSoC.Value
        nudGenStopSoC.Value = (100 - nudSupportSoC.Value) * 0.6 + nudSupportSoC.Value

        ' The lockout override starts 5 points above shutdown and stops 20% of the way from
        ' shutdown to full. For example, shutdown at 30 gives 35 and 30 + 70 × 0.2 = 44. Each
        ' Minimum is set to the shutdown SoC after its value is set.
        SafelySetNudValue(nudGenLockoutOverrideStartSoC, nudShutdownSoC.Value + 5)
        nudGenLockoutOverrideStartSoC.Minimum = nudShutdownSoC.Value

        SafelySetNudValue(nudGenLockoutOverrideStopSoC, (100 - nudShutdownSoC.Value) * 0.2 + nudShutdownSoC.Value)
        nudGenLockoutOverrideStopSoC.Minimum = nudShutdownSoC.Value

    End Sub

End Class
