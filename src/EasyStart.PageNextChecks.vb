' Drives the forward path of a setup wizard whose pages are Panel2 to Panel9. Each PageN_Next
' handler acts only when its own panel is visible, adjusts or checks that page's controls, and on
' success hides the panel and shows the next one. The battery page works out the largest allowed
' inverter output and a default support rating from inverter, battery and charge limits. The
' application page enforces a per-model minimum module count through GetMinimumBatteryModules, and
' the options page decides whether the generator page is shown or the summary is reached directly.
' Form fields such as MaxGeneric, MaxBatterykW, MaxChargekW and UserHasChangedMaxSupport carry
' state between calls, and the summary step hands settings to TransferSettingsToMainForm before
' the final page closes the form.
Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles Next on the battery page and does nothing unless Panel2 is visible, so calling it
    ''' while another page is shown has no effect. A failed check only keeps the page on screen; the
    ''' feedback comes from control colours and labels.
    ''' </summary>
    Public Sub Page2_BatteryConfig_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True
        If Panel2.Visible Then
            ' A visible lblMatch on its own is enough to keep the user on this page.
            If lblMatch.Visible Then ThisPageIsComplete = False


            ' AndAlso skips the combo test when rbMyGrid is not selected. The Else branch resets
            ' the colour, so a corrected choice no longer shows as bad.
            If rbMyGrid.Checked AndAlso ComboTextIsNotAnOption(cbMyGridModel) Then
                ThisPageIsComplete = False
                cbMyGridModel.ForeColor = COLOUR_BAD
            Else
                cbMyGridModel.ForeColor = COLOUR_NORMAL
            End If

            'following makes sure only the appropriate *batteries* can be selected
            If rbMyGrid.Checked And SelectedBatteryKitIsManagedWithBMS Then
                ' Disabling rbDC while it is checked would leave an unavailable option selected,
                ' so the selection moves to rbACManaged.
                rbDC.Enabled = False
                If rbDC.Checked Then rbACManaged.Checked = True
            Else
                rbDC.Enabled = True
            End If

            ' Following sets parameters for battery.
            Dim BatteryLimitsMaxSystemSize As Boolean = False
            ' These flags record which limit last lowered MaxGeneric. They choose the explanation
            ' appended to lblMaxGeneric further down.
            Dim ChargeCurrentLimitsMaxSystemSize As Boolean = False
            Dim GridExportLimitsMaxSystemSize As Boolean = False
            Dim MaybeGridLimitsMaxSystemSize As Boolean = False
            UpdateInverterSpecs()


            ' MaxGeneric starts at the selected inverter's rating and is only ever lowered below.
            MaxGeneric = GetInverters25DegPowerRatingInkW(cbInverterModels.Text)
            ' Example: 400 Ah at 20% charge with Volts = 48 gives 400 × 20 / 100 × 48 / 1000 =
            ' 3.84 kW.
            MaxChargekW = (nudBattCapacity.Value * nudChargePercent.Value / 100) * Volts / 1000 'this is the maximum that the battery charger can handle (for charge rate allowed by battery warranty)


            If rbMyGrid.Checked And SelectedBatteryIsLithiumModule Then
                ' For a lithium module kit, the values in the charge and battery power positions
                ' of GetBatterySpecs are multiplied by nudBatteryCount next, so they are treated
                ' as per-module figures.
                GetBatterySpecs(Nothing, Nothing, MaxChargekW, Nothing, MaxBatterykW, Nothing, Nothing)
                MaxBatterykW = MaxBatterykW * nudBatteryCount.Value       ' Max continuous that battery voltage can support (inverter power), 1/3 C for LiFePO4, 1C for LTO, #/5.12 to convert to kw
                MaxChargekW = MaxChargekW * nudBatteryCount.Value

            ElseIf rbLithium.Checked Then

                MaxBatterykW = nudBattCapacity.Value * Volts / 1280I      ' Max continuous that battery voltage can support (inverter power), 1/3 C for LiFePO4, 1C for LTO, #/5.12 to convert to kw
            Else
                ' The same 400 Ah at 48 V gives 400 × 48 / 1920 = 10 kW, two thirds of the
                ' non-module lithium figure.
                MaxBatterykW = nudBattCapacity.Value * Volts / 1920                              ' Max continuous that battery voltage can support (inverter power), C/2  for Lead Acid Invert, #/5.12 to convert to kw

            End If
            UpdateIslandingDetails()

            ' MaxGeneric ends as the smallest of inverter rating, battery power and charge power.
            ' Charge is compared after battery, so a set charge flag means charge power is the
            ' final minimum even when the battery flag is also set. That is why the label tests
            ' the charge flag before the battery flag.
            If MaxBatterykW < MaxGeneric Then
                MaxGeneric = MaxBatterykW
                BatteryLimitsMaxSystemSize = True
            End If

            If MaxChargekW < MaxGeneric Then
                MaxGeneric = MaxChargekW
                ChargeCurrentLimitsMaxSystemSize = True
            End If
            ' Rounds to one decimal. CInt rounds halves to even, so 3.84 gives 3.8 and 3.85 also
            ' gives 3.8 (38.5 → 38).
            MaxGeneric = CInt(MaxGeneric * 10) / 10

            lblMaxGeneric.Text = "The total rated AC power output of these inverters must not exceed " & MaxGeneric & " kW" & _PER_PHASE & "."

            ' Only one reason is appended, taken in this order of priority. The inverter model is
            ' named when no other flag is set.
            If GridExportLimitsMaxSystemSize Then
                lblMaxGeneric.Text &= vbCrLf & "(Limited by Export Rating of SP PRO GO.)"
            ElseIf ChargeCurrentLimitsMaxSystemSize Then
                lblMaxGeneric.Text &= vbCrLf & "(Limited by battery charge current.)"
            ElseIf BatteryLimitsMaxSystemSize Then
                lblMaxGeneric.Text &= vbCrLf & "(Limited by battery capacity.)"
            Else
                lblMaxGeneric.Text &= vbCrLf & "(Limited by " & cbInverterModels.Text & " capacity.)"
            End If

            CheckMinBatterySize()

            UpdateMaxDCManagedLabel()
            UpdateMaxDCLabel()


            ' NumericUpDown throws when Value is set outside Minimum to Maximum. Maximum is
            ' therefore raised to Max25Rating before Max25Rating is assigned to Value below.
            If nudMaxSupport.Maximum < Max25Rating Then nudMaxSupport.Maximum = Max25Rating
            ' A value above Max25Rating is clamped and the maximum is pulled down to match. The
            ' user's edit is forgotten, so the default is recomputed in the block that follows.
            If nudMaxSupport.Value > Max25Rating Then
                nudMaxSupport.Value = Max25Rating
                nudMaxSupport.Maximum = Max25Rating
                UserHasChangedMaxSupport = False
            End If


            ' The default support rating starts at Max25Rating and is then lowered to what the
            ' battery supports at its C rating. This block is skipped once the user has edited the
            ' value themselves.
            If UserHasChangedMaxSupport = False Then
                nudMaxSupport.Value = Max25Rating
                If rbLithium.Checked Then
                    If rbMyGrid.Checked And SelectedBatteryIsLithiumModule Then
                        Dim ModuleCRating As Single
                        GetBatterySpecs(Nothing, Nothing, Nothing, Nothing, Nothing, ModuleCRating, Nothing)
                        ModuleCRating = ModuleCRating * nudBatteryCount.Value
                        ' Capacity in kWh is divided by the combined module rating. Example: 200
                        ' Ah at 48 V with two modules rated 2 gives 9.6 / 4 = 2.4, which the next
                        ' line rounds to two decimals.
                        BatteryCRatingLGChem = nudBattCapacity.Value * Volts / 1000 / ModuleCRating
                        BatteryCRating = (CInt(BatteryCRatingLGChem * 100) / 100)
                    Else
                        ' Lithium that is not a module kit uses a fixed rating of 3.
                        BatteryCRating = 3
                    End If
                Else
                    BatteryCRating = BatteryCRatingLead
                End If
                ' Example: 400 Ah at 48 V, rating 3, one phase gives 19.2 / 3 / 1 = 6.4 kW. With
                ' three phases it gives 2.133…, which the next line rounds to 2.1.
                SupportRatingAtCRating = nudBattCapacity.Value * Volts / 1000 / BatteryCRating / NumberOfPhasesInSystem
                SupportRatingAtCRating = CInt(SupportRatingAtCRating * 10) / 10

                ' When the battery caps the default below Max25Rating, the value is lowered and
                ' lblSelfConsumeNotice is shown to explain the reduction.
                If nudMaxSupport.Value > SupportRatingAtCRating Then ' should not allow default to be set out of bounds (will be reduced to make sure, if it is)
                    nudMaxSupport.Value = SupportRatingAtCRating
                    lblSelfConsumeNotice.Visible = True
                Else
                    lblSelfConsumeNotice.Visible = False   'lblselfconsume notice refers to self consume CRate 
                End If
                UserHasChangedMaxSupport = False
            End If
            ' Any value at or above Max25Rating hides the notice, including a value the user
            ' entered.
            If Not nudMaxSupport.Value < Max25Rating Then
                lblSelfConsumeNotice.Visible = False ' dont show self consume notice if we are at 25degC
            End If

            UpdateMaxGridKW(sender, e)


            ' Only lblMatch and the model combo can clear ThisPageIsComplete. All the
            ' recalculation above therefore still runs and is displayed when the page fails.
            If ThisPageIsComplete Then
                Panel2.Visible = False
                Panel3.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles Next on the renewables page. It calls the page 4 and page 5 click handlers before
    ''' restricting the application options.
    ''' </summary>
    Public Sub Page3_Renewables_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True
        If Panel3.Visible Then
            Page4ObjectsClicked(sender, e)
            Page5ObjectsClicked(sender, e)


            ' Off-grid is unavailable for rbACGeneric, or for BBOX035 with more than one phase. A
            ' checked off-grid option moves to self-consume, and with rbNoRenew also checked it
            ' moves on again to backup through the block below.
            If rbACGeneric.Checked Or _
                (rbMyGrid.Checked And cbMyGridModel.Text = BBOX035 And NumberOfPhasesInSystem > 1) Then

                rbOffGrid.Enabled = False
                If rbOffGrid.Checked Then rbSelfConsume.Checked = True

            Else
                rbOffGrid.Enabled = True
            End If

            ' Self-consume needs renewables, so a checked self-consume moves to backup power when
            ' rbNoRenew is selected.
            rbSelfConsume.Enabled = Not rbNoRenew.Checked

            If rbNoRenew.Checked Then
                If rbSelfConsume.Checked Then rbBackupPower.Checked = True
            End If

            ' Page 4 is shown only for rbACManaged; every other choice goes straight to page 5.
            If ThisPageIsComplete Then
                Panel3.Visible = False
                If rbACManaged.Checked Then
                    Panel4.Visible = True
                Else
                    Panel5.Visible = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles Next on the AC coupling page. Either AC option needs capacity of at least
    ''' MinimumBatteryAH, and the four count boxes must not all be zero. Failing either keeps the
    ''' page, with no message set here.
    ''' </summary>
    Public Sub Page4_AC_Coupling_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True
        If Panel4.Visible Then
            Page5ObjectsClicked(sender, e)
            If (rbACManaged.Checked Or rbACGeneric.Checked) Then
                If nudBattCapacity.Value < MinimumBatteryAH Then ThisPageIsComplete = False
            End If
            ' Example: counts 0, 0, 0, 0 block the page, while any single non-zero count passes.
            If nudNoKacos.Value + nudNoKacosL2.Value + nudNoKacosL3.Value + nudNoKacosL4.Value = 0 Then ThisPageIsComplete = False

            If ThisPageIsComplete Then
                Panel4.Visible = False
                Panel5.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles Next on the application page. It checks the recharge day for self-consume and the
    ''' module count for one battery kit.
    ''' </summary>
    Public Sub Page5_Application_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True

        If Panel5.Visible Then
            'following checks recharge day has been set - by default comes up "select"
            If rbSelfConsume.Checked AndAlso ComboTextIsNotAnOption(cbRechargeDay) Then
                ThisPageIsComplete = False
                cbRechargeDay.ForeColor = COLOUR_BAD
            Else
                cbRechargeDay.ForeColor = COLOUR_NORMAL
            End If
            ' The module minimum is enforced for this kit only. GetMinimumBatteryModules also
            ' refreshes both warning labels as it runs, and only its required count can block the
            ' page.
            If SelectedBatteryKit = BatteryKit.BYD Then
                If nudBatteryCount.Value < GetMinimumBatteryModules() Then ThisPageIsComplete = False
            End If

            If ThisPageIsComplete Then
                ' Page 6 controls are set up only when leaving succeeds, just before that panel is
                ' shown.
                Page6_Options_ObjectsClicked(sender, e)
                Panel5.Visible = False
                Panel6.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up two minimum module counts from the model, inverter, phase count and off-grid flag:
    ''' a required count (GridOrGen) and a recommended count (Inverter). Any combination not listed
    ''' keeps both at 1. The function updates the warning labels and returns only the required
    ''' count.
    ''' </summary>
    Private Function GetMinimumBatteryModules() As Integer

        Dim Inverter As String = cbInverterModels.Text
        Dim iNoGridPhases As Integer = NumberOfPhasesInSystem
        Dim OffGrid As Boolean = rbOffGrid.Checked
        Dim MinimumBatteryModules_GridOrGen As Integer = 1
        Dim MinimumBatteryModules_Inverter As Integer = 1
        ' The Decimal Value is converted to Integer implicitly.
        Dim SelectedNoBatteryModules As Integer = nudBatteryCount.Value
        ' For this model and the next one, the inverter chooses the table and the phase count
        ' chooses the row. The off-grid block that follows then overwrites the on-grid values.
        If cbMyGridModel.Text = BBOX025 Then
            Select Case Inverter
                Case SPMC480
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 2
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 4
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 6
                    End If
                    ' Example: two phases off-grid. The on-grid rows first set 2 required and 4
                    ' recommended, then this block replaces both with 8.
                    If OffGrid Then
                        If iNoGridPhases = 1 Then
                            MinimumBatteryModules_GridOrGen = 4
                            MinimumBatteryModules_Inverter = 4
                        End If
                        If iNoGridPhases = 2 Then
                            MinimumBatteryModules_GridOrGen = 8
                            MinimumBatteryModules_Inverter = 8
                        End If
                        If iNoGridPhases = 3 Then
                            MinimumBatteryModules_GridOrGen = 10
                            MinimumBatteryModules_Inverter = 10
                        End If
                    End If
                Case SPMC481
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 3
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 6
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 6
                    End If
                    If OffGrid Then
                        If iNoGridPhases = 1 Then
                            MinimumBatteryModules_GridOrGen = 5
                            MinimumBatteryModules_Inverter = 5
                        End If
                        If iNoGridPhases = 2 Then
                            MinimumBatteryModules_GridOrGen = 10
                            MinimumBatteryModules_Inverter = 10
                        End If
                        If iNoGridPhases = 3 Then
                            MinimumBatteryModules_GridOrGen = 12
                            MinimumBatteryModules_Inverter = 12
                        End If
                    End If
                Case SPMC482
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 4
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 8
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 9
                    End If
                    If OffGrid Then
                        If iNoGridPhases = 1 Then
                            MinimumBatteryModules_GridOrGen = 6
                            MinimumBatteryModules_Inverter = 6
                        End If
                        If iNoGridPhases = 2 Then
                            MinimumBatteryModules_GridOrGen = 12
                            MinimumBatteryModules_Inverter = 12
                        End If
                        If iNoGridPhases = 3 Then
                            MinimumBatteryModules_GridOrGen = 17
                            MinimumBatteryModules_Inverter = 17
                        End If
                    End If
            End Select
        ElseIf cbMyGridModel.Text = BBOX035 Then
            ' For this model the off-grid override covers one phase only. Off-grid with two or
            ' three phases keeps the on-grid values; for example, SPMC481 on three phases stays at
            ' 2 required and 4 recommended.
            Select Case Inverter
                Case SPMC480
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 2
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 3
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 4
                    End If
                    If OffGrid Then
                        If iNoGridPhases = 1 Then
                            MinimumBatteryModules_GridOrGen = 3
                            MinimumBatteryModules_Inverter = 3
                        End If

                    End If
                Case SPMC481
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 2
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 3
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 4
                    End If
                    If OffGrid Then
                        If iNoGridPhases = 1 Then
                            MinimumBatteryModules_GridOrGen = 5
                            MinimumBatteryModules_Inverter = 5
                        End If

                    End If
                Case SPMC482
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 3
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 5
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 2
                        MinimumBatteryModules_Inverter = 6
                    End If
                    If OffGrid Then
                        If iNoGridPhases = 1 Then
                            MinimumBatteryModules_GridOrGen = 8
                            MinimumBatteryModules_Inverter = 8
                        End If
                    End If
            End Select
        Else
            ' For the remaining models the model is chosen first and the inverter second, the
            ' reverse of the two branches above.
            Select Case cbMyGridModel.Text
                Case BBOX138, BBOX165
                    If iNoGridPhases = 1 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 1
                    End If
                    If iNoGridPhases = 2 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 1
                    End If
                    If iNoGridPhases = 3 Then
                        MinimumBatteryModules_GridOrGen = 1
                        MinimumBatteryModules_Inverter = 2
                    End If
                    ' Off-grid values replace the phase-based ones for these two models. An
                    ' unlisted inverter keeps the on-grid numbers.
                    If OffGrid Then
                        Select Case Inverter
                            Case SPMC480
                                If iNoGridPhases = 1 Then
                                    MinimumBatteryModules_GridOrGen = 1
                                    MinimumBatteryModules_Inverter = 1
                                ElseIf iNoGridPhases = 2 Then
                                    MinimumBatteryModules_GridOrGen = 2
                                    MinimumBatteryModules_Inverter = 2
                                ElseIf iNoGridPhases = 3 Then
                                    MinimumBatteryModules_GridOrGen = 2
                                    MinimumBatteryModules_Inverter = 2
                                End If
                            Case SPMC481
                                If iNoGridPhases = 1 Then
                                    MinimumBatteryModules_GridOrGen = 1
                                    MinimumBatteryModules_Inverter = 1
                                ElseIf iNoGridPhases = 2 Then
                                    MinimumBatteryModules_GridOrGen = 2
                                    MinimumBatteryModules_Inverter = 2
                                ElseIf iNoGridPhases = 3 Then
                                    MinimumBatteryModules_GridOrGen = 3
                                    MinimumBatteryModules_Inverter = 3
                                End If
                            Case SPMC482
                                If iNoGridPhases = 1 Then
                                    MinimumBatteryModules_GridOrGen = 2
                                    MinimumBatteryModules_Inverter = 2
                                ElseIf iNoGridPhases = 2 Then
                                    MinimumBatteryModules_GridOrGen = 4
                                    MinimumBatteryModules_Inverter = 4
                                ElseIf iNoGridPhases = 3 Then
                                    MinimumBatteryModules_GridOrGen = 5
                                    MinimumBatteryModules_Inverter = 5
                                End If
                        End Select
                    End If
                ' The required count stays 1 for this model. Three phases raise the recommended
                ' count to 2.
                Case SONNEN_6, SONNEN_9
                    If iNoGridPhases = 1 Then MinimumBatteryModules_GridOrGen = 1
                    If iNoGridPhases = 2 Then MinimumBatteryModules_GridOrGen = 1
                    If iNoGridPhases = 3 Then MinimumBatteryModules_Inverter = 2
                ' This group and the next two scale only the recommended count by the phase count,
                ' so they warn but never block. Example: SPMC481 on three phases recommends 4 × 3
                ' = 12.
                Case Pylon_US2000
                    Select Case Inverter
                        Case SPMC480
                            MinimumBatteryModules_Inverter = 3 * iNoGridPhases
                        Case SPMC481
                            MinimumBatteryModules_Inverter = 4 * iNoGridPhases
                        Case SPMC482
                            MinimumBatteryModules_Inverter = 5 * iNoGridPhases
                    End Select
                Case Pylon_US3000
                    Select Case Inverter
                        Case SPMC480
                            MinimumBatteryModules_Inverter = 2 * iNoGridPhases
                        Case SPMC481
                            MinimumBatteryModules_Inverter = 3 * iNoGridPhases
                        Case SPMC482
                            MinimumBatteryModules_Inverter = 4 * iNoGridPhases
                    End Select
                Case GenZ_040, GenZ_060
                    Select Case Inverter
                        Case SPMC480
                            MinimumBatteryModules_Inverter = 2 * iNoGridPhases
                        Case SPMC481
                            MinimumBatteryModules_Inverter = 3 * iNoGridPhases
                        Case SPMC482
                            MinimumBatteryModules_Inverter = 4 * iNoGridPhases
                    End Select
            End Select

        End If


        ' A shortfall against the required count is tested first and shown on both labels in
        ' COLOUR_BAD. A shortfall against the recommended count uses COLOUR_WARN and appears on
        ' the application page only when off-grid.
        If SelectedNoBatteryModules < MinimumBatteryModules_GridOrGen Then
            Dim THIS_TEXT As String = "At least " & MinimumBatteryModules_GridOrGen & " battery modules are required."
            lblMinBatteryWarningBatt.Text = THIS_TEXT
            lblMinBatteryWarningBatt.ForeColor = COLOUR_BAD
            lblMinBatteryWarningBatt.Visible = True
            lblMinBatteryWarningApplication.Text = THIS_TEXT
            lblMinBatteryWarningApplication.ForeColor = COLOUR_BAD
            lblMinBatteryWarningApplication.Visible = True
        ElseIf SelectedNoBatteryModules < MinimumBatteryModules_Inverter Then
            ' Example: 5 selected with 2 required and 6 recommended gives "At least 6 battery
            ' modules are recommended."
            Dim THIS_TEXT As String = "At least " & MinimumBatteryModules_Inverter & " battery modules are recommended."
            lblMinBatteryWarningBatt.Text = THIS_TEXT
            lblMinBatteryWarningBatt.ForeColor = COLOUR_WARN
            lblMinBatteryWarningBatt.Visible = True
            lblMinBatteryWarningApplication.Text = THIS_TEXT
            lblMinBatteryWarningApplication.ForeColor = COLOUR_WARN
            lblMinBatteryWarningApplication.Visible = OffGrid
        Else
            ' Once the count meets both minimums, both labels are cleared and hidden.
            lblMinBatteryWarningBatt.Text = ""
            lblMinBatteryWarningApplication.Text = ""
            lblMinBatteryWarningBatt.Visible = False
            lblMinBatteryWarningApplication.Visible = False
        End If

        ' The caller compares the module count with this required figure only.
        Return MinimumBatteryModules_GridOrGen
    End Function
    ''' <summary>
    ''' Handles Next on the options page. Panel6 is hidden at the start, so unlike the earlier pages
    ''' this one never stays on screen.
    ''' </summary>
    Public Sub Page6_Options_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True
        If Panel6.Visible Then

            Panel6.Visible = False
            ' And binds more loosely than =, so this reads rbOffGrid.Checked And
            ' (SelectedBatteryIsLithiumModule = False).
            lblGenStopOverride7Days.Visible = rbOffGrid.Checked And SelectedBatteryIsLithiumModule = False

            'update genset max value (must match inverter if ext ct is turned off)
            If chkExtCT.Checked Then
                ' Example: ratio 100, one generator phase and PowerFactor 0.8 give 100 × 1 × 240 ×
                ' 0.8 / 1000 = 19.2 kW.
                SafelySetNudMaximum(nudGenSize, nudExtCTRatio.Value * NumberOfPhasesInGenerator * 240 * PowerFactor / 1000)
            Else
                SafelySetNudMaximum(nudGenSize, MaxGenSize)
            End If

            ' With chkGFGB checked the generator is forced to automatic, and None and Manual are
            ' disabled.
            If chkGFGB.Checked Then
                rbGenAuto.Checked = True
                rbGenNone.Enabled = False
                rbGenManual.Enabled = False
            Else
                If rbOffGrid.Checked Then
                    rbGenManual.Enabled = True
                    ' Off-grid with rbNoRenew disables None and moves a checked None to automatic.
                    If rbNoRenew.Checked Then
                        rbGenNone.Enabled = False
                        If rbGenNone.Checked Then
                            rbGenAuto.Checked = True
                        End If
                    Else
                        rbGenNone.Enabled = True
                    End If
                Else
                    ' Without off-grid or chkGFGB the generator is set to None. Enabled states are
                    ' not changed in this branch.
                    rbGenNone.Checked = True
                End If

            End If

            ' The generator page is shown only for off-grid or chkGFGB. Otherwise the summary is
            ' built and Next is relabelled Finish here, because the generator page's handler,
            ' which normally does this, is skipped.
            If rbOffGrid.Checked Or chkGFGB.Checked Then
                Panel7.Visible = True
            Else
                Panel8.Visible = True
                PopulateSummaryWithFormat()
                btnNext.Text = "Finish"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles Next on the generator page by rounding the generator values, then moving to the
    ''' summary.
    ''' </summary>
    Public Sub Page7_Generator_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True
        If Panel7.Visible Then
            ' Not set by invertercontrols
            nudGenSize.Value = CInt(nudGenSize.Value * 10) / 10


            ' Not max/min set by invertercontrols, round <0.1
            nudGenStartSoC.Value = Int(nudGenStartSoC.Value)
            ' Int floors, so the state-of-charge values drop to whole numbers; for example, 35.9
            ' becomes 35.
            nudGenStopSoC.Value = Int(nudGenStopSoC.Value)
            nudGenLockoutOverrideStartSoC.Value = Int(nudGenLockoutOverrideStartSoC.Value)
            nudGenLockoutOverrideStopSoC.Value = Int(nudGenLockoutOverrideStopSoC.Value)
            ' These are floored to one decimal: 47.37 → 473.7 → 473 → 47.3. The generator size
            ' above uses CInt, which rounds instead of flooring.
            nudGen_LowBatteryToStartGenFullLoad.Value = Int(nudGen_LowBatteryToStartGenFullLoad.Value * 10) / 10
            nudGen_LowBatteryToStartGenNoLoad.Value = Int(nudGen_LowBatteryToStartGenNoLoad.Value * 10) / 10




            ' The summary is built after rounding, so it shows the rounded values.
            PopulateSummaryWithFormat()
            If ThisPageIsComplete Then
                Panel7.Visible = False
                Panel8.Visible = True
                btnNext.Text = "Finish"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Settings are transferred before the final page. After that only the cancel button remains,
    ''' relabelled Ok, so the wizard cannot go back once the transfer is done.
    ''' </summary>
    Public Sub Page8_Summary_Next(sender As Object, e As EventArgs)
        Dim ThisPageIsComplete As Boolean = True

        If Panel8.Visible Then
            TransferSettingsToMainForm()
            Panel8.Visible = False
            Panel9.Visible = True
            btnCancel.Text = "Ok"
            btnPrev.Visible = False
            btnNext.Visible = False
            PopulateNextActionsText()
        End If
    End Sub
    ''' <summary>
    ''' Next on the final page closes the form.
    ''' </summary>
    Public Sub Page9_Next(sender As Object, e As EventArgs)
        If Panel9.Visible Then
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Calls Close directly at any page, with no settings transfer here.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Appends a blank line and then the heading. It selects from the old end of the text for the
    ''' heading's length and applies indent 10 and a bold font of FontSize. The formatting acts on
    ''' the selection, so the select must follow the append.
    ''' </summary>
    Public Sub AddHeading(ThisTextBox As RichTextBox, Heading As String, Optional FontSize As Single = 8.25)
        Heading = Heading & vbCrLf
        Dim currentLength As Integer = Len(ThisTextBox.Text)
        Dim textLength As Integer = Heading.Length
        ThisTextBox.AppendText(vbCrLf & Heading)
        ThisTextBox.Select(currentLength, textLength)
        ThisTextBox.SelectionIndent = 10
        ' A new Font object is created on every call.
        Dim newFont As New System.Drawing.Font("Microsoft sans Serif", FontSize, FontStyle.Bold)
        ThisTextBox.SelectionFont = newFont
    End Sub
    ''' <summary>
    ''' Uses the same append-then-select steps with indent 20 and COLOUR_WARN, and leaves the
    ''' appended text selected.
    ''' </summary>
    Public Sub AddTextWarning(ThisTextBox As RichTextBox, NewText As String)
        NewText = NewText & vbCrLf
        Dim currentLength As Integer = Len(ThisTextBox.Text)
        Dim textLength As Integer = NewText.Length
        ThisTextBox.AppendText(NewText)
        ThisTextBox.Select(currentLength, textLength)
        ThisTextBox.SelectionIndent = 20
        ThisTextBox.SelectionColor = COLOUR_WARN
    End Sub
    Public Sub AddText(ThisTextBox As RichTextBox, NewText As String)
        NewText = NewText & vbCrLf
        Dim currentLength As Integer = Len(ThisTextBox.Text)
        Dim textLength As Integer = NewText.Length
        ThisTextBox.AppendText(NewText)
        ThisTextBox.Select(currentLength, textLength)
        ThisTextBox.SelectionIndent = 20
        ' After formatting, the selection collapses to the start of the box, unlike
        ' AddTextWarning.
        ThisTextBox.Select(0, 0)
    End Sub

End Class
