' Converts a power setting on this form between kW, A and kVA when the user picks a new unit, and
' keeps the setting's range label and limits in step with that unit. DoACUnitsPowerConversion
' first works out the three upper limits from configuration and the optional flags. It then
' rewrites the range label, finds the old unit from the NumericUpDown's current Minimum and
' Maximum, converts the value, applies the new bounds and clamps the result. Each
' SelectedIndexChanged handler below passes one schedule's value box, unit combo and range label,
' and always requests a zero minimum. Change highlighting in mConfig is switched off while the
' method runs and switched back on at the end.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The control's own bounds are the only record of the unit it was in before the combo changed.
    ''' They must stay exactly equal to one of kWMax, AMax or kVAMax, with minima of 0.1 or 0.4 when
    ''' UseZeroAsMinimum is False. Otherwise the next call cannot recognise the old unit and leaves
    ''' the value unconverted.
    ''' </summary>
    Public Sub DoACUnitsPowerConversion(ByRef nudPowerValue As System.Windows.Forms.NumericUpDown, ByRef cbPowerUnits As AntiScrollComboBox, ByRef lblRangeLabel As System.Windows.Forms.Label, UseZeroAsMinimum As Boolean, Extensible As Boolean, Optional UseExtremeMaxKW As Boolean = False, Optional UseIslandingMax As Boolean = False, Optional UseGMExportMax As Boolean = False)

        Dim kWMax As Decimal
        Dim AMax As Decimal
        Dim kVAMax As Decimal
        Dim Multi_Phase_String As String

        ' Switched off for the whole method so the bound and value changes made below happen with
        ' highlighting disabled. It is set back to True at the end regardless of what it was
        ' before.
        mConfig.ChangeHighlightingEnabled = False

        'Default Maximum Values
        kWMax = mConfig.MaxTransferKW
        ' These three transfer limits apply unless one of the flags below replaces them.
        AMax = mConfig.MaxTransferA
        kVAMax = mConfig.MaxTransferKVA

        'if the extensible power parameter is turned on then set the maximum values to the extensible values
        If Extensible = True Then
            ' Extensible replaces all three limits as a set. The AC input and export handlers in
            ' this file pass True here, and the DC and on-demand handlers pass False.
            kWMax = mConfig.ACSourcePowerExtensibleMaxKW
            AMax = mConfig.ACSourcePowerExtensibleMaxA
            kVAMax = mConfig.ACSourcePowerExtensibleMaxKVA
        End If

        ' The flags are applied in this order, and each later one overwrites the limits set by an
        ' earlier one. If several are set, UseGMExportMax wins, then UseIslandingMax. None of the
        ' handlers in this file pass these optional flags.
        If UseExtremeMaxKW = True Then
            ' The kW ceiling depends on the configuration settings version: 250 at version 29 or
            ' later, otherwise 50.
            If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 29 Then
                kWMax = 250
            Else
                kWMax = 50
            End If
            ' Amps are derived with a fixed 240 divisor and kVA with the 0.8 ratio used throughout
            ' this method. For example, 250 kW gives 250000 / 240 ≈ 1041.67 A and 312.5 kVA, while
            ' 50 kW gives ≈ 208.33 A and 62.5 kVA.
            AMax = (kWMax * 1000) / 240
            kVAMax = (kWMax) / 0.8D
        End If

        If UseIslandingMax = True Then
            ' The islanding limits replace all three values directly from configuration rather
            ' than being derived from kW.
            kWMax = mConfig.MaxIslandingKW
            AMax = mConfig.MaxIslandingA
            kVAMax = mConfig.MaxIslandingKVA
        End If

        If UseGMExportMax = True Then
            ' The kW ceiling is 1.2 times the rating returned for the model text in
            ' cbInverterModel. A 5 kW rating gives 6 kW, 6000 / 240 = 25 A and 6 / 0.8 = 7.5 kVA.
            kWMax = mGLOBALS.GetInverters25DegPowerRatingInkW(cbInverterModel.Text) * 1.2
            AMax = (kWMax * 1000) / 240
            kVAMax = (kWMax) / 0.8D
        End If

        'Set Range Limits for each parameter, appending "per phase" if using multiphase configuration
        Multi_Phase_String = "]"
        ' The " per phase" suffix is added for every multi-phase setting except "Disabled" and
        ' "Multi Single Phase", which keep the plain closing bracket.
        If cbAdvancedMultiPhaseStructure.Text <> "Disabled" And cbAdvancedMultiPhaseStructure.Text <> "Multi Single Phase" Then
            Multi_Phase_String = " per phase]"
        End If

        ' If the combo text is none of the three units, the label keeps its previous text.
        If UseZeroAsMinimum = False Then
            Select Case cbPowerUnits.Text
                Case "kW"
                    ' With kWMax = 5 and a multi-phase structure, this produces "[0.1 - 5.0 kW per
                    ' phase]".
                    lblRangeLabel.Text = "[" & Format(0.1D, "0.0") & " - " & Format(kWMax, "0.0") & " kW" & Multi_Phase_String
                Case "A"
                    ' The amp range starts at 0.4, which matches the Minimum given to the control
                    ' in amps below.
                    lblRangeLabel.Text = "[" & Format(0.4D, "0.0") & " - " & Format(AMax, "0.0") & " A" & Multi_Phase_String
                Case "kVA"
                    lblRangeLabel.Text = "[" & Format(0.1D, "0.0") & " - " & Format(kVAMax, "0.0") & " kVA" & Multi_Phase_String
            End Select
        Else
            Select Case cbPowerUnits.Text
                Case "kW"
                    ' Every handler in this file takes this zero-minimum path, so the label here
                    ' reads like "[0.0 - 5.0 kW]".
                    lblRangeLabel.Text = "[0.0" & " - " & Format(kWMax, "0.0") & " kW" & Multi_Phase_String
                Case "A"
                    lblRangeLabel.Text = "[0.0" & " - " & Format(AMax, "0.0") & " A" & Multi_Phase_String
                Case "kVA"
                    lblRangeLabel.Text = "[0.0" & " - " & Format(kVAMax, "0.0") & " kVA" & Multi_Phase_String
            End Select
        End If

        'Convert between units if we change units, also set Maximum values to the respective values based on unit
        If UseZeroAsMinimum = False Then
            ' The old unit is identified from the current bounds. Amps are the only unit with a
            ' 0.4 minimum, and kW and kVA share 0.1, so those two are told apart by Maximum. If
            ' the bounds match none of these cases, for example because the limits changed since
            ' the last call, neither the value nor the bounds are touched.
            If cbPowerUnits.Text = "kW" And nudPowerValue.Maximum = AMax And nudPowerValue.Minimum = 0.4D Then
                ' The value is read before the bounds change, because NumericUpDown pulls Value
                ' into a new Minimum/Maximum range. Reading it afterwards would convert an already
                ' clamped number. For example, 20 A becomes 20 × 240 / 1000 = 4.8 kW.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value * 240) / 1000
                nudPowerValue.Maximum = kWMax
                nudPowerValue.Minimum = 0.1D

                ' The result is clamped before assignment, because NumericUpDown throws if Value
                ' is set outside its Minimum to Maximum range. Converted values can exceed the new
                ' Maximum when the limits are not exact conversions of each other.
                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "A" And nudPowerValue.Maximum = kWMax And nudPowerValue.Minimum = 0.1D Then
                ' Converts kW to amps: 5 kW becomes 5 / 240 × 1000 ≈ 20.83 A, and the minimum
                ' rises to 0.4.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value / 240) * 1000
                nudPowerValue.Maximum = AMax
                nudPowerValue.Minimum = 0.4D

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "kVA" And nudPowerValue.Maximum = kWMax And nudPowerValue.Minimum = 0.1D Then
                ' Converts kW to kVA: 4 kW becomes 4 / 0.8 = 5 kVA. The minimum stays at 0.1, so
                ' only Maximum changes.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value / 0.8D)
                nudPowerValue.Maximum = kVAMax
                nudPowerValue.Minimum = 0.1D

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "kW" And nudPowerValue.Maximum = kVAMax And nudPowerValue.Minimum = 0.1D Then
                ' Converts kVA to kW: 5 kVA becomes 5 × 0.8 = 4 kW.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value * 0.8D)
                nudPowerValue.Maximum = kWMax
                nudPowerValue.Minimum = 0.1D

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "kVA" And nudPowerValue.Maximum = AMax And nudPowerValue.Minimum = 0.4D Then
                ' Converts amps to kVA by going through kW: 20 A becomes 4.8 kW, and 4.8 / 0.8
                ' gives 6 kVA.
                Dim NewPowerValue As Decimal = ((nudPowerValue.Value * 240) / 1000) / 0.8D
                nudPowerValue.Maximum = kVAMax
                nudPowerValue.Minimum = 0.1D

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "A" And nudPowerValue.Maximum = kVAMax And nudPowerValue.Minimum = 0.1D Then
                ' Converts kVA to amps in reverse: 6 kVA × 0.8 = 4.8 kW, then 4.8 / 240 × 1000 =
                ' 20 A.
                Dim NewPowerValue As Decimal = ((nudPowerValue.Value * 0.8D) / 240) * 1000
                nudPowerValue.Maximum = AMax
                nudPowerValue.Minimum = 0.4D

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            End If

        Else

            ' Here every unit has a minimum of 0, so the old unit is recognised from Maximum
            ' alone. The branches are tested in order, and the first match is used.
            If cbPowerUnits.Text = "kW" And nudPowerValue.Maximum = AMax Then
                ' Converts amps to kW with a 0 floor: 20 A becomes 4.8 kW, and 0 A stays 0 kW.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value * 240) / 1000
                nudPowerValue.Maximum = kWMax
                nudPowerValue.Minimum = 0

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "A" And nudPowerValue.Maximum = kWMax Then
                ' Converts kW to amps: 5 kW becomes ≈ 20.83 A, clamped to the new AMax.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value / 240) * 1000
                nudPowerValue.Maximum = AMax
                nudPowerValue.Minimum = 0

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "kVA" And nudPowerValue.Maximum = kWMax Then
                ' Converts kW to kVA: 4 kW becomes 5 kVA, clamped to kVAMax.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value / 0.8D)
                nudPowerValue.Maximum = kVAMax
                nudPowerValue.Minimum = 0

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "kW" And nudPowerValue.Maximum = kVAMax Then
                ' Converts kVA to kW: 5 kVA becomes 4 kW.
                Dim NewPowerValue As Decimal = (nudPowerValue.Value * 0.8D)
                nudPowerValue.Maximum = kWMax
                nudPowerValue.Minimum = 0

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "kVA" And nudPowerValue.Maximum = AMax Then
                ' Converts amps to kVA: 20 A becomes 4.8 kW, which becomes 6 kVA.
                Dim NewPowerValue As Decimal = ((nudPowerValue.Value * 240) / 1000) / 0.8D
                nudPowerValue.Maximum = kVAMax
                nudPowerValue.Minimum = 0

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            ElseIf cbPowerUnits.Text = "A" And nudPowerValue.Maximum = kVAMax Then
                ' Converts kVA to amps: 6 kVA becomes 4.8 kW, which becomes 20 A.
                Dim NewPowerValue As Decimal = ((nudPowerValue.Value * 0.8D) / 240) * 1000
                nudPowerValue.Maximum = AMax
                nudPowerValue.Minimum = 0

                If NewPowerValue > nudPowerValue.Maximum Then
                    nudPowerValue.Value = nudPowerValue.Maximum
                ElseIf NewPowerValue < nudPowerValue.Minimum Then
                    nudPowerValue.Value = nudPowerValue.Minimum
                Else
                    nudPowerValue.Value = NewPowerValue
                End If
            End If

        End If

        ' Highlighting is re-enabled only after all bound and value changes above are finished.
        mConfig.ChangeHighlightingEnabled = True

    End Sub

    Private Sub cbSystemSchedule1AcInputCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule1AcInputCapacityUnits.SelectedIndexChanged
        ' AC input capacity uses the extensible limits and a zero minimum. Schedules 2 to 4 repeat
        ' this pattern with their own controls.
        DoACUnitsPowerConversion(nudSystemSchedule1AcInputCapacity, cbSystemSchedule1AcInputCapacityUnits, lblSystemSchedule1AcInputCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule1AcExportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule1AcExportCapacityUnits.SelectedIndexChanged
        ' AC export capacity is treated like AC input, with extensible limits and a zero minimum.
        DoACUnitsPowerConversion(nudSystemSchedule1AcExportCapacity, cbSystemSchedule1AcExportCapacityUnits, lblSystemSchedule1AcExportCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule1InvDcChargeCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule1InvDcChargeCapacityUnits.SelectedIndexChanged
        ' DC charge capacity keeps the default transfer limits, because Extensible is False.
        DoACUnitsPowerConversion(nudSystemSchedule1InvDcChargeCapacity, cbSystemSchedule1InvDcChargeCapacityUnits, lblSystemSchedule1InvDcChargeCapacityRange, True, False)
    End Sub

    Private Sub cbSystemSchedule1InvDcSupportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule1InvDcSupportCapacityUnits.SelectedIndexChanged
        ' DC support capacity uses the default transfer limits and a zero minimum.
        DoACUnitsPowerConversion(nudSystemSchedule1InvDcSupportCapacity, cbSystemSchedule1InvDcSupportCapacityUnits, lblSystemSchedule1InvDcSupportCapacityRange, True, False)
    End Sub

    Private Sub cbSystemSchedule1ExportOnDemandUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule1ExportOnDemandUnits.SelectedIndexChanged
        ' Export on demand uses the same non-extensible settings as the DC capacities.
        DoACUnitsPowerConversion(nudSystemSchedule1ExportOnDemand, cbSystemSchedule1ExportOnDemandUnits, lblSystemSchedule1ExportOnDemandRange, True, False)
    End Sub

    Private Sub cbSystemSchedule1InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        ' Charge capacity via SoC also uses the default limits and a zero minimum.
        DoACUnitsPowerConversion(nudSystemSchedule1InvDcChargeCapacityViaSoC, cbSystemSchedule1InvDcChargeCapacityViaSoCUnits, lblSystemSchedule1InvDcChargeCapacityViaSoCRange, True, False)
    End Sub

    Private Sub cbSystemSchedule2AcInputCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule2AcInputCapacityUnits.SelectedIndexChanged
        ' Schedule 2 AC input uses the extensible limits, the same as schedule 1.
        DoACUnitsPowerConversion(nudSystemSchedule2AcInputCapacity, cbSystemSchedule2AcInputCapacityUnits, lblSystemSchedule2AcInputCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule2AcExportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule2AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule2AcExportCapacity, cbSystemSchedule2AcExportCapacityUnits, lblSystemSchedule2AcExportCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule2InvDcChargeCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule2InvDcChargeCapacityUnits.SelectedIndexChanged
        ' Schedule 2 DC charge uses the default limits.
        DoACUnitsPowerConversion(nudSystemSchedule2InvDcChargeCapacity, cbSystemSchedule2InvDcChargeCapacityUnits, lblSystemSchedule2InvDcChargeCapacityRange, True, False)
    End Sub

    Private Sub cbSystemSchedule2InvDcSupportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule2InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule2InvDcSupportCapacity, cbSystemSchedule2InvDcSupportCapacityUnits, lblSystemSchedule2InvDcSupportCapacityRange, True, False)
    End Sub

    Private Sub cbSystemSchedule2ExportOnDemandUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule2ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule2ExportOnDemand, cbSystemSchedule2ExportOnDemandUnits, lblSystemSchedule2ExportOnDemandRange, True, False)
    End Sub

    Private Sub cbSystemSchedule2InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule2InvDcChargeCapacityViaSoC, cbSystemSchedule2InvDcChargeCapacityViaSoCUnits, lblSystemSchedule2InvDcChargeCapacityViaSoCRange, True, False)
    End Sub

    Private Sub cbSystemSchedule3AcInputCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule3AcInputCapacityUnits.SelectedIndexChanged
        ' Schedule 3 AC input uses the extensible limits.
        DoACUnitsPowerConversion(nudSystemSchedule3AcInputCapacity, cbSystemSchedule3AcInputCapacityUnits, lblSystemSchedule3AcInputCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule3AcExportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule3AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule3AcExportCapacity, cbSystemSchedule3AcExportCapacityUnits, lblSystemSchedule3AcExportCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule3InvDcChargeCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule3InvDcChargeCapacityUnits.SelectedIndexChanged
        ' Schedule 3 DC charge uses the default limits.
        DoACUnitsPowerConversion(nudSystemSchedule3InvDcChargeCapacity, cbSystemSchedule3InvDcChargeCapacityUnits, lblSystemSchedule3InvDcChargeCapacityRange, True, False)
    End Sub

    Private Sub cbSystemSchedule3InvDcSupportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule3InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule3InvDcSupportCapacity, cbSystemSchedule3InvDcSupportCapacityUnits, lblSystemSchedule3InvDcSupportCapacityRange, True, False)
    End Sub

    Private Sub cbSystemSchedule3ExportOnDemandUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule3ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule3ExportOnDemand, cbSystemSchedule3ExportOnDemandUnits, lblSystemSchedule3ExportOnDemandRange, True, False)
    End Sub

    Private Sub cbSystemSchedule3InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule3InvDcChargeCapacityViaSoC, cbSystemSchedule3InvDcChargeCapacityViaSoCUnits, lblSystemSchedule3InvDcChargeCapacityViaSoCRange, True, False)
    End Sub

    Private Sub cbSystemSchedule4AcInputCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule4AcInputCapacityUnits.SelectedIndexChanged
        ' Schedule 4 AC input uses the extensible limits.
        DoACUnitsPowerConversion(nudSystemSchedule4AcInputCapacity, cbSystemSchedule4AcInputCapacityUnits, lblSystemSchedule4AcInputCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule4AcExportCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule4AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule4AcExportCapacity, cbSystemSchedule4AcExportCapacityUnits, lblSystemSchedule4AcExportCapacityRange, True, True)
    End Sub

    Private Sub cbSystemSchedule4InvDcChargeCapacityUnits_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSystemSchedule4InvDcChargeCapacityUnits.SelectedIndexChanged
        ' Schedule 4 DC charge uses the default limits, like the other schedules' DC charge
        ' handlers.
        DoACUnitsPowerConversion(nudSystemSchedule4InvDcChargeCapacity, cbSystemSchedule4InvDcChargeCapacityUnits, lblSystemSchedule4InvDcChargeCapacityRange, True, False)
    End Sub

End Class
