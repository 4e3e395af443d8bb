' Drives the battery part of the EasyStart form, where radio buttons choose between a listed kit
' model and a custom battery with a sealed, flooded or lithium chemistry. Choosing a kit model
' sets the shared fields SelectedBatteryKit, SelectedBatteryIsLithiumModule and
' SelectedBatteryKitIsManagedWithBMS, and the later steps read those fields to set capacity,
' module count limits and state-of-charge defaults. Checking rbLithium or rbSealed from code
' raises rbBatterySelection, which applies chemistry defaults and BatteryCRating before the kit
' handler overwrites some of them. AdjustChargeCurrent turns capacity, Volts and Max25Rating into
' the kWh, amp and charge-percent figures shown on the form.
Option Explicit On

Imports System.IO.Ports

Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form

#Region "basic toggle event handlers"


    ''' <summary>
    ''' Runs when the kit radio button, the model combo or the module count changes, and rebuilds
    ''' everything that depends on the kit in a fixed order: kit flags, capacity, count range,
    ''' chemistry and SoC defaults, and finally the inverter match warning. The later steps depend
    ''' on the flags set in the first step.
    ''' </summary>
    Private Sub cbMyGridModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMyGrid.CheckedChanged, cbMyGridModel.SelectedIndexChanged, nudBatteryCount.Click, nudBatteryCount.ValueChanged
        Dim sngCharge, sngCapacity As Single
        ' Starts as True, so lithium kits never show the mismatch label, because only the
        ' non-lithium branch can clear it.
        Dim bmatch As Boolean = True

        ' Clears any highlight colour left on the model combo before the new choice is evaluated.
        cbMyGridModel.ForeColor = COLOUR_NORMAL

        If rbMyGrid.Checked Then

            Select Case cbMyGridModel.Text
                Case RESU3, RESU6, RESU10, RESU13, RESU3_3, RESU6_6, RESU10_10, RESU13_13, RESU6_3, RESU10_3, RESU10_6 'LG RESU Single Unit
                    SelectedBatteryKit = BatteryKit.LG_RESU
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = True

                Case M4863P3S4, M4863P3S5, M48126P3S7 'LG Rackmounted modules version
                    SelectedBatteryKit = BatteryKit.LG_Rackmount
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = True

                Case BBOX025, BBOX035, BBOX050, BBOX075, BBOX100, BBOX125, BBOX138, BBOX165 'BYD Rackmount version
                    SelectedBatteryKit = BatteryKit.BYD
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = True

                Case SONNEN_6, SONNEN_9 'Sonnen ECO Single Units
                    SelectedBatteryKit = BatteryKit.Sonnenschein
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = True

                Case ZBM2 'Z-Cell ZBM
                    SelectedBatteryKit = BatteryKit.ZCell
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = True

                Case Pylon_US2000, Pylon_US3000 'Pylontech
                    SelectedBatteryKit = BatteryKit.Pylontech
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = True

                Case GenZ_040, GenZ_060
                    SelectedBatteryKit = BatteryKit.GenZ
                    ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
                    SelectedBatteryIsLithiumModule = True
                    SelectedBatteryKitIsManagedWithBMS = False

                ' Model text that matches no listed kit is treated as the generic kit. It gets the
                ' midpoint option and the lead-acid path further down.
                Case Else   'Generic kit is checked, user defined usage
                    SelectedBatteryKit = BatteryKit.myGrid
                    ckBatteryUseMidpoint.CheckState = CheckState.Checked
                    SelectedBatteryIsLithiumModule = False
                    SelectedBatteryKitIsManagedWithBMS = False

            End Select

        Else
            ' With the kit radio button off, no kit is selected, so the lithium block below is
            ' skipped.
            SelectedBatteryKit = BatteryKit.None
            SelectedBatteryIsLithiumModule = False
            SelectedBatteryKitIsManagedWithBMS = False
        End If

        'set the battery capacity based on the selected model
        If rbMyGrid.Checked Then
            ' Sets the base capacity for each generic model by its text. Models not listed here
            ' keep the capacity already in nudBattCapacity, and lithium kits have it replaced from
            ' GetBatterySpecs below.
            Select Case cbMyGridModel.Text
                Case MG0240A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG0240B
                    SafelySetNudValue(nudBattCapacity, 520)
                Case MG0241A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG0241B
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG0481A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG0481B
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG0482A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG0482B
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1200A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1200B
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1200C
                    SafelySetNudValue(nudBattCapacity, 1120)
                Case MG1201A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1201B
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1202A
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1202B
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG1202C
                    SafelySetNudValue(nudBattCapacity, 1040)

                Case MG0240A1
                    SafelySetNudValue(nudBattCapacity, 220)
                Case MG0240B1
                    SafelySetNudValue(nudBattCapacity, 480)
                Case MG0241A1
                    SafelySetNudValue(nudBattCapacity, 220)
                Case MG0241B1
                    SafelySetNudValue(nudBattCapacity, 480)
                Case MG0481A1
                    SafelySetNudValue(nudBattCapacity, 220)
                Case MG0481B1
                    SafelySetNudValue(nudBattCapacity, 480)
                Case MG0482A1
                    SafelySetNudValue(nudBattCapacity, 220)
                Case MG0482B1
                    SafelySetNudValue(nudBattCapacity, 480)
                Case MG1201A1
                    SafelySetNudValue(nudBattCapacity, 220)
                Case MG1201B1
                    SafelySetNudValue(nudBattCapacity, 480)

                Case MG008024S6
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG016024S6
                    SafelySetNudValue(nudBattCapacity, 520)
                Case MG016048S6
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG032048S6
                    SafelySetNudValue(nudBattCapacity, 520)
                Case MG040120S6
                    SafelySetNudValue(nudBattCapacity, 260)
                Case MG080120S6
                    SafelySetNudValue(nudBattCapacity, 520)

            End Select
        End If

        ' The minimum comes from GetMinimumBatteryModules before the maximum is set. The Else
        ' branch below then forces the minimum back to 1.
        SafelySetNudMinimum(nudBatteryCount, GetMinimumBatteryModules())

        ' Runs whether or not the kit radio button is checked. Any model text not listed here,
        ' including the generic models, fixes the count at 1 and hides the count control.
        Select Case cbMyGridModel.Text
            Case M4863P3S4, M4863P3S5, M48126P3S7 'LG Rackmounted modules version
                SafelySetNudMaximum(nudBatteryCount, 10)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case ZBM2
                SafelySetNudMaximum(nudBatteryCount, 10)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case BBOX025, BBOX138, BBOX165 'BYD Rackmount version allows 32 when parallel 138V LVL4 strings are used.
                SafelySetNudMaximum(nudBatteryCount, 32)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case BBOX035 'BYD Rackmount version allows 12 when tower-format battery modules are used.
                SafelySetNudMaximum(nudBatteryCount, 12)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case SONNEN_6, SONNEN_9 'Sonnen ECO
                SafelySetNudMaximum(nudBatteryCount, 12)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case Pylon_US2000, Pylon_US3000 'Pylontech
                SafelySetNudMaximum(nudBatteryCount, 32)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case GenZ_040, GenZ_060
                SafelySetNudMaximum(nudBatteryCount, 100)
                lblBatteryQty.Visible = True
                nudBatteryCount.Visible = True

            Case Else 'RESU (single battery) only, quantity 1
                ' Minimum is set before Value so that the value of 1 falls inside the range.
                nudBatteryCount.Minimum = 1
                nudBatteryCount.Value = 1
                lblBatteryQty.Visible = False
                nudBatteryCount.Visible = False
        End Select



        If SelectedBatteryIsLithiumModule Then
            If rbMyGrid.Checked Then
                ' Checking rbLithium raises rbBatterySelection when the state actually changes,
                ' which applies lithium defaults. The lines that follow run afterwards and
                ' overwrite capacity, charge percent and SoC with kit-specific values.
                rbLithium.Checked = True

                ' Only sngCapacity and sngCharge are read back from this call. The other arguments
                ' are passed as zero.
                GetBatterySpecs(0, sngCapacity, 0, sngCharge, 0, 0, 0)
                ' Scales the returned capacity by the module count, so 50 with a count of 4 sets
                ' 200.
                sngCapacity *= nudBatteryCount.Value
                SafelySetNudValue(nudBattCapacity, sngCapacity)
                FitNumericUpDown(nudChargePercent, sngCharge)

                Select Case SelectedBatteryKit
                    Case BatteryKit.ZCell
                        ' The minimums are lowered before the values are set, so that 5 and 2 are
                        ' not clamped by an earlier minimum of 20 or 10.
                        SafelySetNudMinimum(nudSupportSoC, 5)
                        SafelySetNudMinimum(nudShutdownSoC, 2)
                        nudSupportSoC.Value = 5
                        nudShutdownSoC.Value = 2
                    Case Else
                        SafelySetNudMinimum(nudSupportSoC, 20)
                        SafelySetNudMinimum(nudShutdownSoC, 10)
                        nudSupportSoC.Value = 20
                        nudShutdownSoC.Value = 10
                End Select
            End If
        Else
            ' This is the lead-acid or generic path. Maximum is set before Value so that 18 is
            ' within range. Checking rbSealed then raises rbBatterySelection, which reapplies
            ' these same values and sets the SoC minimums.
            If rbMyGrid.Checked Then
                'set the SoC based on nominal recommendations
                nudChargePercent.Maximum = 60
                nudChargePercent.Value = 18
                nudSupportSoC.Value = 60
                nudShutdownSoC.Value = 30
                rbSealed.Checked = True
            End If

            'Also go through the list to see if it matches our auto selected batt.
            Select Case cbInverterModels.Text
                Case SPMC240
                    If (InStr(cbMyGridModel.Text, "240") = 0) And (InStr(cbMyGridModel.Text, "024-") = 0) Then bmatch = False
                Case SPMC241
                    If (InStr(cbMyGridModel.Text, "241") = 0) And (InStr(cbMyGridModel.Text, "024-") = 0) Then bmatch = False
                Case SPMC480
                    If (InStr(cbMyGridModel.Text, "481") = 0) And (InStr(cbMyGridModel.Text, "048-") = 0) Then bmatch = False
                Case SPMC481
                    If (InStr(cbMyGridModel.Text, "481") = 0) And (InStr(cbMyGridModel.Text, "048-") = 0) Then bmatch = False
                Case SPMC482
                    If (InStr(cbMyGridModel.Text, "482") = 0) And (InStr(cbMyGridModel.Text, "048-") = 0) Then bmatch = False
                Case SPMC1201
                    If (InStr(cbMyGridModel.Text, "1201") = 0) And (InStr(cbMyGridModel.Text, "120-") = 0) Then bmatch = False
                Case SPLC1200
                    If (InStr(cbMyGridModel.Text, "1200") = 0) And (InStr(cbMyGridModel.Text, "120-") = 0) Then bmatch = False
                Case SPLC1202
                    If (InStr(cbMyGridModel.Text, "1202") = 0) And (InStr(cbMyGridModel.Text, "120-") = 0) Then bmatch = False
                Case Else
                    bmatch = False
            End Select
        End If

        ' The combo placeholder text counts as a match, so no warning shows before a model is
        ' picked.
        If cbMyGridModel.Text = ComboSelectText Then
            bmatch = True
        End If
        lblMatch.Visible = Not bmatch

    End Sub

    ''' <summary>
    ''' Both this handler and the kit handler run on the same CheckedChanged event. This one only
    ''' enables the model and count inputs while the kit mode is on.
    ''' </summary>
    Private Sub rbMyGrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMyGrid.CheckedChanged
        cbMyGridModel.Enabled = rbMyGrid.Checked
        nudBatteryCount.Enabled = rbMyGrid.Checked
    End Sub

    Private Sub rbCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustom.CheckedChanged
        PanelBatteryType.Enabled = rbCustom.Checked
        ' The configuration panel is usable only once a chemistry is chosen, and the midpoint
        ' option applies only to lead types.
        PanelBatteryConfig.Enabled = rbSealed.Checked Or rbFlooded.Checked Or rbLithium.Checked
        ckBatteryUseMidpoint.Enabled = rbSealed.Checked Or rbFlooded.Checked
        lblMatch.Visible = False

        ' Switching to custom hides the kit warning and recomputes the inverter and minimum
        ' specifications for a user-defined battery.
        If rbCustom.Checked Then
            lblMinBatteryWarningBatt.Visible = False
            UpdateInverterSpecs()
            GetMinimumSpproSpec()
        End If

    End Sub

    ''' <summary>
    ''' Shared handler for the three chemistry buttons. It runs for both the button being unchecked
    ''' and the one being checked, so each change can run it twice.
    ''' </summary>
    Private Sub rbBatterySelection(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFlooded.CheckedChanged, rbSealed.CheckedChanged, rbLithium.CheckedChanged
        UpdateInverterSpecs()
        UpdateGeneratorSoCRanges()

        If rbSealed.Checked Or rbFlooded.Checked Then
            SafelySetNudMaximum(nudChargePercent, 60)
            nudChargePercent.Value = 18
            nudSupportSoC.Value = 60
            ' Value is set before Minimum, so the new value is already inside the range when the
            ' minimum rises to 40.
            nudSupportSoC.Minimum = 40
            nudShutdownSoC.Value = 30
            nudShutdownSoC.Minimum = 10
        ElseIf rbLithium.Checked Then
            ' The 200 ceiling is set before the defaults so that charge values above the lead
            ' ceiling of 60 are accepted.
            nudChargePercent.Maximum = 200

            Select Case SelectedBatteryKit
                Case BatteryKit.ZCell
                    nudChargePercent.Value = 25
                    nudSupportSoC.Minimum = 5
                    nudShutdownSoC.Minimum = 2
                    nudSupportSoC.Value = 5
                    nudShutdownSoC.Value = 2
                Case Else
                    nudChargePercent.Value = 50
                    SafelySetNudMinimum(nudSupportSoC, 20)
                    SafelySetNudMinimum(nudShutdownSoC, 10)
                    nudSupportSoC.Value = 30
                    nudShutdownSoC.Value = 20
            End Select
        End If

        ckBatteryUseMidpoint.Enabled = rbSealed.Checked Or rbFlooded.Checked
        lblMidpointPrechargeNotice.Enabled = ckBatteryUseMidpoint.Enabled

        ' This test runs before BatteryCRating is reassigned, so a rating of 3 here means the
        ' previous chemistry was lithium. Moving from lithium to a lead type turns the midpoint
        ' option on.
        If (BatteryCRating = 3) And (rbSealed.Checked Or rbFlooded.Checked) Then ckBatteryUseMidpoint.CheckState = CheckState.Checked

        If rbLithium.Checked Then
            BatteryCRating = 3
            ckBatteryUseMidpoint.CheckState = CheckState.Unchecked
        Else
            BatteryCRating = BatteryCRatingLead
        End If
        ' The label follows the new rating, for example "Battery Capacity at C/3" for lithium.
        lblBatteryCapacity.Text = "Battery Capacity at C/" + BatteryCRating.ToString
    End Sub
#End Region

#Region "Stuff to replace"
    ''' <summary>
    ''' Derives the displayed energy, charge current and reserve figures from capacity, Volts and
    ''' the SoC inputs, and caps the charge percentage to what the inverter rating allows.
    ''' </summary>
    Private Sub AdjustChargeCurrent()
        ' Energy is amp-hours times volts over 1000, so 200 at 48 V shows "9.6 kWh".
        tbBattCapacityKWH.Text = Format(nudBattCapacity.Value * Volts / 1000, "#0.0") & " kWh"
        ' Charge current is capacity times percent over 100, so 200 at 18 shows "36.0 A".
        tbChargeAmps.Text = Format((nudBattCapacity.Value * nudChargePercent.Value) / 100, "#0.0") & " A" 'rate in amps
        'adjust max pct charge
        If ((Max25Rating > 0) And (Volts > 0) And (nudBattCapacity.Value > 0)) Then

            ' Converts the rating to amps per phase total, divides by 1.15 and by capacity, and
            ' rounds to one decimal by scaling by 10 through CInt. For example, 5, one phase, 48 V
            ' and 200 give 104.17, then 90.58, then 45.29%, then 452.9, rounded to 453, which
            ' yields 45.3.
            Dim lmt As Decimal = CInt(((Max25Rating * NumberOfPhasesInSystem * 1000 / Volts) / 1.15 / nudBattCapacity.Value) * 100 * 10) / 10

            ' The current value is lowered before the Maximum shrinks, so the control is never
            ' asked to hold a value above its new ceiling.
            If nudChargePercent.Value > lmt Then
                nudChargePercent.Value = lmt
            End If

            If rbLithium.Checked Then 'Lithium battery
                nudChargePercent.Maximum = System.Math.Min(lmt, 200) ' sets max charge rate (max of 200% charge)
            Else
                nudChargePercent.Maximum = System.Math.Min(lmt, 60) 'sets max charge rate (max of 60% charge)
            End If


        End If

        ' Support capacity is the energy above the support SoC. At 48 V, 200 and 60%, it is 48 *
        ' 200 * 0.4 / 1000, which shows as "3.8 kWh".
        tbSupportCapacity.Text = Format(Volts * nudBattCapacity.Value * (1 - nudSupportSoC.Value / 100) / 1000, "#0.0") & " kWh"
        ' Dividing by 100000 covers both the percent and the kWh scaling. At 48 V, 200, support 60
        ' and shutdown 30, it is 48 * 200 * 30 / 100000 = 2.88, which shows as "2.9 kWh".
        tbShutdownCapacity.Text = Format(Volts * nudBattCapacity.Value * (nudSupportSoC.Value - nudShutdownSoC.Value) / 100000, "#0.0") & " kWh"

        UpdateGeneratorSoCRanges() 'adjust min/max of generator SOC ending point so it's not greater than support or lower than shutdown SoC
    End Sub


#End Region

End Class
