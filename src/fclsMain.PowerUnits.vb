' Keeps the power units and the per-phase labelling of the form's power fields in step. The fields
' declared here mostly pair a range label with a units combo box for the schedule quantities (AC
' input, AC export, DC charge, DC support, export on demand, DC charge via SoC), plus the
' islanding and export pre-trip limits. When the user changes the primary max-power units, the
' handler first runs DoACUnitsPowerConversion on the primary field. It then copies the primary
' unit text into the alternate, schedule 1 to 8, islanding and export pre-trip unit combos, so the
' primary combo drives them all. Separately, UpdateUnitPerPhaseSuffixForAllControls walks a fixed
' list of range labels, and UpdateUnitPerPhaseSuffix adds or removes a " per phase" tag in each
' label's unit suffix depending on the current text of the multi-phase structure combo.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Range labels carry a bracketed unit suffix such as " kW]" that UpdateUnitPerPhaseSuffix
    ''' rewrites. The Units combos beside them are set from the primary max-power units by the
    ''' handler below.
    ''' </summary>
    Friend WithEvents lblSystemSchedule1ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule1ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule1InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule1InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule1AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule1AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule1AcInputCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule1AcInputCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2InvDcChargeCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2AcInputCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2AcInputCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule3ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule3InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule3InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3InvDcChargeCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule3AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule3AcInputCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3AcInputCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule4ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule4InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule4InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4InvDcChargeCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule4AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule4AcInputCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4AcInputCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5InvDcChargeCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5AcInputCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5AcInputCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6AcInputCapacityRange As System.Windows.Forms.Label
    ''' <summary>
    ''' The ViaSoC pair for each schedule follows the same pattern: its units combo is synced and
    ''' its label suffix updated along with the other schedule quantities.
    ''' </summary>
    Friend WithEvents lblSystemSchedule2InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule3InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule4InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6InvDcChargeCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule8InvDcChargeCapacityViaSoCRange As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule8InvDcChargeCapacityViaSoCUnits As SP_LINK.AntiScrollComboBox
    ''' <summary>
    ''' The islanding and export pre-trip limits are not schedule values, but they still take the
    ''' primary units and receive the per-phase suffix.
    ''' </summary>
    Friend WithEvents lblIslandingPowerLimitRange As System.Windows.Forms.Label
    Friend WithEvents cbIslandingPowerLimitUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbKacoExportPreTripPowerLimitUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblKacoExportPreTripPowerLimitRange As System.Windows.Forms.Label

#Region "Private Events"

    ''' <summary>
    ''' Runs only for the primary max-power units combo, which makes that combo the single source of
    ''' units for every power field listed here. DoACUnitsPowerConversion gets the primary value
    ''' control, this combo and the primary range label, with the first of its five flags True and
    ''' the rest False. The unit text is copied out only after that call returns.
    ''' </summary>
    Private Sub cbACSourcePowerUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPrimaryMaxPowerUnits.SelectedIndexChanged
        'convert all power fields when primary control is changed
        DoACUnitsPowerConversion(nudPrimaryMaxPower, cbPrimaryMaxPowerUnits, lblPrimaryMaxPowerRange, False, True, False, False, False)

        'force all coresponding power units to be the same
        cbAlternateMaxPowerUnits.Text = cbPrimaryMaxPowerUnits.Text
        ' Schedules 1 to 8 each get the same six unit combos set, in the same order. A new
        ' schedule quantity needs its line here and its label line in
        ' UpdateUnitPerPhaseSuffixForAllControls, or its units and suffix drift from the rest.
        cbSystemSchedule1AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule1AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule1InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule1InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule1ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule2AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule2AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule2InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule2InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule2ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule3AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule3AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule3InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule3InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule3ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule4AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule4AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule4InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule4InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule4ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule5AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule5AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule5InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule5InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule5ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule6AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule6AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule6InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule6InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule6ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule7AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule7AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule7InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule7InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule7ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule8AcInputCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule8AcExportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule8InvDcChargeCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule8InvDcSupportCapacityUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule8ExportOnDemandUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Text = cbPrimaryMaxPowerUnits.Text
        ' These two limits also take the primary unit, which keeps them in step with the schedules
        ' even though they sit outside the schedule groups.
        cbIslandingPowerLimitUnits.Text = cbPrimaryMaxPowerUnits.Text
        cbKacoExportPreTripPowerLimitUnits.Text = cbPrimaryMaxPowerUnits.Text

    End Sub

#End Region

#Region "Public Events"

    ''' <summary>
    ''' Applies the per-phase suffix rule to every range label whose units follow the primary combo,
    ''' plus the primary, alternate and generation-management export labels. Each label is handled
    ''' by UpdateUnitPerPhaseSuffix, which reads the multi-phase structure combo at that moment, so
    ''' this should run after that combo holds its new text. A second call in a row leaves every
    ''' label unchanged.
    ''' </summary>
    Public Sub UpdateUnitPerPhaseSuffixForAllControls()

        'primary & alternative points
        UpdateUnitPerPhaseSuffix(lblPrimaryMaxPowerRange)
        ' The alternate label gets its suffix here even though the handler passes only the primary
        ' label to the conversion call.
        UpdateUnitPerPhaseSuffix(lblAlternateMaxPowerRange)

        'system points 1 thru 8
        UpdateUnitPerPhaseSuffix(lblSystemSchedule1AcInputCapacityRange)
        ' Schedules 1 to 8 each contribute the same six labels, in the same order as the units
        ' copy in the handler above.
        UpdateUnitPerPhaseSuffix(lblSystemSchedule1AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule1InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule1InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule1ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule1InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule2AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule2AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule2InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule2InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule2ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule2InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule3AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule3AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule3InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule3InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule3ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule3InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule4AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule4AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule4InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule4InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule4ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule4InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule5AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule5AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule5InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule5InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule5ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule5InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule6AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule6AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule6InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule6InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule6ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule6InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule7AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule7AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule7InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule7InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule7ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule7InvDcChargeCapacityViaSoCRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule8AcInputCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule8AcExportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule8InvDcChargeCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule8InvDcSupportCapacityRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule8ExportOnDemandRange)
        UpdateUnitPerPhaseSuffix(lblSystemSchedule8InvDcChargeCapacityViaSoCRange)

        'others (not converted)
        UpdateUnitPerPhaseSuffix(lblIslandingPowerLimitRange)
        UpdateUnitPerPhaseSuffix(lblKacoExportPreTripPowerLimitRange)

        'others (not converted) ((not a ranges))
        UpdateUnitPerPhaseSuffix(lblGenerationManagementMaximumExportPowerRange)

    End Sub
    ''' <summary>
    ''' Toggles a " per phase" tag just before a label's closing bracket for three unit spellings:
    ''' kW, A and kVA. When the structure combo reads "Disabled" or "Multi Single Phase", the tag is
    ''' removed; for any other text it is added. Example: "[0 - 50 kW]" becomes "[0 - 50 kW per
    ''' phase]" in add mode and returns to "[0 - 50 kW]" in remove mode. Text without one of these
    ''' bracketed suffixes is left as it is.
    ''' </summary>
    Public Sub UpdateUnitPerPhaseSuffix(ByRef TheLabel As Label)
        'update units per phase

        Dim mustUseThisText As String
        ' The search and replacement strings are chosen as a pair, so each pass swaps in one
        ' direction only. The closing bracket is part of both strings, which anchors the match to
        ' the end of the unit suffix.
        Dim mustLookForThisText As String

        ' Both comparisons are exact matches against the combo's displayed text, so any item text
        ' other than these two falls into the per-phase branch.
        If cbAdvancedMultiPhaseStructure.Text = "Disabled" Or _
            cbAdvancedMultiPhaseStructure.Text = "Multi Single Phase" Then

            ' Remove mode: " kW per phase]" shrinks to " kW]", and likewise for A and kVA.
            mustLookForThisText = " per phase]"
            mustUseThisText = "]"
        Else
            ' Add mode is idempotent. After the first pass the text holds " kW per phase]", which
            ' does not contain " kW]", so later calls find nothing to replace.
            mustUseThisText = " per phase]"
            mustLookForThisText = "]"
        End If

        ' The leading space in each pattern keeps the units apart. " kVA]" does not contain " A]"
        ' because a V, not a space, comes before the A, so a kVA label is never touched by the
        ' amps check.
        If TheLabel.Text.Contains(" kW" + mustLookForThisText) Then
            ' VB Replace rewrites every occurrence in the text, not just the first, so a label
            ' holding the suffix twice has both copies updated.
            TheLabel.Text = Replace(TheLabel.Text, " kW" + mustLookForThisText, " kW" + mustUseThisText)
        End If
        ' Same swap for amps; the Contains test only skips a Replace that would find nothing.
        If TheLabel.Text.Contains(" A" + mustLookForThisText) Then
            TheLabel.Text = Replace(TheLabel.Text, " A" + mustLookForThisText, " A" + mustUseThisText)
        End If
        ' kVA is checked last. Its pattern cannot match the kW or A forms, so the order of the
        ' three checks does not change the result.
        If TheLabel.Text.Contains(" kVA" + mustLookForThisText) Then
            TheLabel.Text = Replace(TheLabel.Text, " kVA" + mustLookForThisText, " kVA" + mustUseThisText)
        End If

    End Sub
#End Region

End Class
