' Wires the input controls of system schedules 3 through 8 on the main form to one common routine,
' and shows or hides a fixed set of seven legacy group boxes. Every numeric, date/time and
' combo-box handler here passes only its sender to AdjustSystemForSettingChanging. The changed
' control is therefore the only thing that routine learns from this file, and all per-setting
' handling lives there. Changes made from code raise the same WinForms events as user edits, so
' filling these controls programmatically also flows through that routine.
' ShowOrHideLegacySettings reads the ProgramHasStarted flag shared with the rest of the form and
' exits while it is False.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid capacity schedule box, one of the seven boxes whose Visible state
    ''' ShowOrHideLegacySettings switches together; WithEvents lets Handles clauses attach to it.
    ''' </summary>
    Friend WithEvents gbGridCapacitySchedule As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Charger lockout schedule box, switched on and off by the legacy-settings checkbox along with
    ''' the other legacy boxes.
    ''' </summary>
    Friend WithEvents gbAcChargerLockoutSchedule As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' AC export power limit box; its visibility follows cbShowLegacySettings once
    ''' ProgramHasStarted is True.
    ''' </summary>
    Friend WithEvents gbACExportPowerLimit As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Battery charger inhibit box; besides toggling its visibility, ShowOrHideLegacySettings reads
    ''' its Location in the checked branch.
    ''' </summary>
    Friend WithEvents gbBatterChargerInhibit As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Start of the schedule 3 handlers. Each forwards the changed control itself, not its new
    ''' value, so AdjustSystemForSettingChanging must read the value from sender. NumericUpDown
    ''' raises ValueChanged only when Value actually differs, so re-entering the same number never
    ''' reaches the routine.
    ''' </summary>
    Private Sub nudSystemSchedule3AcInputCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3AcInputCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Export capacity has its own control and event, so changing input capacity does not raise
    ''' this handler, and vice versa; both still end in the same routine.
    ''' </summary>
    Private Sub nudSystemSchedule3AcExportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3AcExportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Charge and support capacity are separate spinners with separate handlers that reach one
    ''' routine; telling them apart is left to the callee through sender.
    ''' </summary>
    Private Sub nudSystemSchedule3InvDcChargeCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3InvDcChargeCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Setting Value from code outside the spinner's Minimum to Maximum range throws
    ''' ArgumentOutOfRangeException before this event can fire, so the routine only ever sees
    ''' in-range values from these spinners.
    ''' </summary>
    Private Sub nudSystemSchedule3InvDcSupportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3InvDcSupportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' A number typed into a NumericUpDown is committed, and ValueChanged raised, when the control
    ''' validates its text, typically on Enter or on losing focus, not on each keystroke.
    ''' </summary>
    Private Sub nudSystemSchedule3MinSoCToSupportLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3MinSoCToSupportLoad.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Start and stop charging thresholds are independent controls; nothing in these two handlers
    ''' compares them, so any ordering rule between them, such as start below stop, is not enforced
    ''' here.
    ''' </summary>
    Private Sub nudSystemSchedule3SoCStartCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3SoCStartCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Changing the stop threshold from code, for example while loading stored settings, also calls
    ''' the routine, exactly as a user edit would.
    ''' </summary>
    Private Sub nudSystemSchedule3SoCStopCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3SoCStopCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' A ComboBox raises TextChanged when the user picks an item and also when code sets Text or
    ''' SelectedIndex, including clearing it, so the routine can be called while the box shows an
    ''' empty string.
    ''' </summary>
    Private Sub cbSystemSchedule3ChargerLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3ChargerLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Inverter lockout uses the same TextChanged path as charger lockout; with an editable combo,
    ''' every typed character raises the event and calls the routine once.
    ''' </summary>
    Private Sub cbSystemSchedule3InverterLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3InverterLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' AC source disconnect follows the same TextChanged path; assigning the text it already holds
    ''' raises no event, so no call is made.
    ''' </summary>
    Private Sub cbSystemSchedule3AcSourceDisconnect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3AcSourceDisconnect.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Export-on-demand spinner; its ValueChanged handling is identical to the capacity spinners
    ''' above.
    ''' </summary>
    Private Sub nudSystemSchedule3ExportOnDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3ExportOnDemand.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' DateTimePicker raises ValueChanged whenever Value changes, so each calendar click or field
    ''' spin calls the routine once. Start and stop dates are not compared here.
    ''' </summary>
    Private Sub dtpSystemSchedule3StartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule3StartDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Stop date handler; a stop date earlier than the start date is accepted by this handler
    ''' without any check.
    ''' </summary>
    Private Sub dtpSystemSchedule3StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule3StopDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Spinner for the SoC-driven charge capacity; it is a different control from
    ''' InvDcChargeCapacity and raises its own event.
    ''' </summary>
    Private Sub nudSystemSchedule3InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule3InvDcChargeCapacityViaSoC.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' SoC-driven charger lockout combo, handled through TextChanged like the plain charger lockout
    ''' combo.
    ''' </summary>
    Private Sub cbSystemSchedule3ChargerLockoutViaSoC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3ChargerLockoutViaSoC.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Charge override AC source combo; last of the schedule 3 handlers, all of which funnel into
    ''' the same call.
    ''' </summary>
    Private Sub cbSystemSchedule3ChargeOverrideACSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3ChargeOverrideACSource.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Start of the schedule 4 handlers, which repeat the schedule 3 set and add Enable, Day,
    ''' start/stop time and digital I/O controls. The Enable combo goes through TextChanged like any
    ''' other combo, so enabling or disabling a schedule calls the routine the same way.
    ''' </summary>
    Private Sub cbSystemSchedule4Enable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4Enable.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Day selection combo; each change of selected day produces one call with this combo as
    ''' sender.
    ''' </summary>
    Private Sub cbSystemSchedule4Day_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4Day.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' For a picker in time format, stepping hours or minutes with the arrow keys changes Value, so
    ''' each step raises ValueChanged and calls the routine.
    ''' </summary>
    Private Sub dtpSystemSchedule4StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule4StartTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Stop time handler; start and stop times are separate pickers and this handler never compares
    ''' them.
    ''' </summary>
    Private Sub dtpSystemSchedule4StopTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule4StopTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Digital input selector combo for schedule 4, forwarded like the other combos.
    ''' </summary>
    Private Sub cbSystemSchedule4DigitalInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4DigitalInput.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' The edge combo has its own handler, so changing the input and then its edge produces two
    ''' separate calls, in the order the user makes the edits.
    ''' </summary>
    Private Sub cbSystemSchedule4DigitalInputEdge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4DigitalInputEdge.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' One handler serves four combo boxes through a combined Handles list: the base control plus
    ''' the _L2, _L3 and _L4 variants. Sender is the only way the callee can tell which of the four
    ''' changed, so adding another variant means extending this list.
    ''' </summary>
    Private Sub cbSystemSchedule4DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4DigitalOutput.TextChanged, cbSystemSchedule4DigitalOutput_L2.TextChanged, cbSystemSchedule4DigitalOutput_L3.TextChanged, cbSystemSchedule4DigitalOutput_L4.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 4 capacity and SoC spinners follow the same ValueChanged pattern as schedule 3,
    ''' each control with its own handler.
    ''' </summary>
    Private Sub nudSystemSchedule4AcInputCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4AcInputCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule4AcExportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4AcExportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule4InvDcChargeCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4InvDcChargeCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule4InvDcSupportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4InvDcSupportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Minimum SoC to support load spinner; its value reaches the routine only through the sender
    ''' object.
    ''' </summary>
    Private Sub nudSystemSchedule4MinSoCToSupportLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4MinSoCToSupportLoad.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule4SoCStartCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4SoCStartCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule4SoCStopCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4SoCStopCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 4 lockout and disconnect combos use TextChanged, so clearing them from code also
    ''' triggers the routine.
    ''' </summary>
    Private Sub cbSystemSchedule4ChargerLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4ChargerLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule4InverterLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4InverterLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule4AcSourceDisconnect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4AcSourceDisconnect.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule4ExportOnDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4ExportOnDemand.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 4 start and stop date pickers, handled exactly as the schedule 3 pair.
    ''' </summary>
    Private Sub dtpSystemSchedule4StartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule4StartDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule4StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule4StopDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 4 SoC-driven charge capacity spinner, forwarded like the other spinners.
    ''' </summary>
    Private Sub nudSystemSchedule4InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule4InvDcChargeCapacityViaSoC.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule4ChargerLockoutViaSoC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4ChargerLockoutViaSoC.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Last schedule 4 handler; as with every handler in this file, sender is passed and e is
    ''' ignored.
    ''' </summary>
    Private Sub cbSystemSchedule4ChargeOverrideACSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4ChargeOverrideACSource.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Start of the schedule 5 handlers. Control set and wiring mirror schedule 4 one for one, so
    ''' adding a setting to one schedule means adding a matching handler to every schedule block.
    ''' </summary>
    Private Sub cbSystemSchedule5Enable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5Enable.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5Day_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5Day.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Time pickers for schedule 5; each Value change, whether from the user or from code, produces
    ''' one call.
    ''' </summary>
    Private Sub dtpSystemSchedule5StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule5StartTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule5StopTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule5StopTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5DigitalInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5DigitalInput.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5DigitalInputEdge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5DigitalInputEdge.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Four digital output combos for schedule 5 share this handler through a combined Handles
    ''' list, so the callee relies on sender to tell them apart.
    ''' </summary>
    Private Sub cbSystemSchedule5DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5DigitalOutput.TextChanged, cbSystemSchedule5DigitalOutput_L2.TextChanged, cbSystemSchedule5DigitalOutput_L3.TextChanged, cbSystemSchedule5DigitalOutput_L4.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 5 spinners; values set from code go through the same route as edits.
    ''' </summary>
    Private Sub nudSystemSchedule5AcInputCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5AcInputCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5AcExportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5AcExportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5InvDcChargeCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5InvDcChargeCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5InvDcSupportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5InvDcSupportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5MinSoCToSupportLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5MinSoCToSupportLoad.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5SoCStartCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5SoCStartCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5SoCStopCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5SoCStopCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 5 lockout combos; a dropdown pick raises TextChanged once, when the displayed text
    ''' changes.
    ''' </summary>
    Private Sub cbSystemSchedule5ChargerLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5ChargerLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5InverterLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5InverterLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5AcSourceDisconnect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5AcSourceDisconnect.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5ExportOnDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5ExportOnDemand.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 5 date pickers; ValueChanged is not raised when code assigns the value the picker
    ''' already holds.
    ''' </summary>
    Private Sub dtpSystemSchedule5StartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule5StartDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule5StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule5StopDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule5InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule5InvDcChargeCapacityViaSoC.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5ChargerLockoutViaSoC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5ChargerLockoutViaSoC.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule5ChargeOverrideACSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5ChargeOverrideACSource.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Start of the schedule 6 handlers, structured identically to schedules 4 and 5.
    ''' </summary>
    Private Sub cbSystemSchedule6Enable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6Enable.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule6Day_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6Day.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 6 start time picker; stop time is a separate control with its own handler below.
    ''' </summary>
    Private Sub dtpSystemSchedule6StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule6StartTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule6StopTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule6StopTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule6DigitalInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6DigitalInput.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule6DigitalInputEdge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6DigitalInputEdge.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Combined handler for the four schedule 6 digital output combos, one call per changed combo.
    ''' </summary>
    Private Sub cbSystemSchedule6DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6DigitalOutput.TextChanged, cbSystemSchedule6DigitalOutput_L2.TextChanged, cbSystemSchedule6DigitalOutput_L3.TextChanged, cbSystemSchedule6DigitalOutput_L4.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 6 capacity spinners, each raising ValueChanged only on an actual value change.
    ''' </summary>
    Private Sub nudSystemSchedule6AcInputCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6AcInputCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6AcExportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6AcExportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6InvDcChargeCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6InvDcChargeCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6InvDcSupportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6InvDcSupportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6MinSoCToSupportLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6MinSoCToSupportLoad.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6SoCStartCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6SoCStartCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6SoCStopCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6SoCStopCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 6 lockout combo; each TextChanged produces one call with the combo as sender.
    ''' </summary>
    Private Sub cbSystemSchedule6ChargerLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6ChargerLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule6InverterLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6InverterLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule6AcSourceDisconnect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6AcSourceDisconnect.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6ExportOnDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6ExportOnDemand.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 6 date pickers, forwarded without any date validation in this file.
    ''' </summary>
    Private Sub dtpSystemSchedule6StartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule6StartDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule6StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule6StopDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule6InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule6InvDcChargeCapacityViaSoC.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule6ChargerLockoutViaSoC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6ChargerLockoutViaSoC.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Last schedule 6 handler, the same forwarding pattern.
    ''' </summary>
    Private Sub cbSystemSchedule6ChargeOverrideACSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6ChargeOverrideACSource.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Start of the schedule 7 handlers, the same set of controls and the same forwarding as the
    ''' earlier schedules.
    ''' </summary>
    Private Sub cbSystemSchedule7Enable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7Enable.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7Day_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7Day.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule7StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule7StartTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule7StopTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule7StopTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7DigitalInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7DigitalInput.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7DigitalInputEdge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7DigitalInputEdge.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' The four schedule 7 digital output combos share one handler; which one changed is known only
    ''' from sender.
    ''' </summary>
    Private Sub cbSystemSchedule7DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7DigitalOutput.TextChanged, cbSystemSchedule7DigitalOutput_L2.TextChanged, cbSystemSchedule7DigitalOutput_L3.TextChanged, cbSystemSchedule7DigitalOutput_L4.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 7 spinners, forwarded on ValueChanged.
    ''' </summary>
    Private Sub nudSystemSchedule7AcInputCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7AcInputCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7AcExportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7AcExportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7InvDcChargeCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7InvDcChargeCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7InvDcSupportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7InvDcSupportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7MinSoCToSupportLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7MinSoCToSupportLoad.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7SoCStartCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7SoCStartCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7SoCStopCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7SoCStopCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 7 combos, forwarded on TextChanged, including changes made from code.
    ''' </summary>
    Private Sub cbSystemSchedule7ChargerLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7ChargerLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7InverterLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7InverterLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7AcSourceDisconnect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7AcSourceDisconnect.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule7ExportOnDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7ExportOnDemand.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' The method name differs from the control name, but the Handles clause alone binds it to
    ''' dtpSystemSchedule7StartDate.ValueChanged, so renaming the method does not change the wiring.
    ''' </summary>
    Private Sub dtpSystemSchedule7tartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule7StartDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule7StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule7StopDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 7 SoC-driven controls, handled like the earlier schedules.
    ''' </summary>
    Private Sub nudSystemSchedule7InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule7InvDcChargeCapacityViaSoC.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7ChargerLockoutViaSoC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7ChargerLockoutViaSoC.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule7ChargeOverrideACSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7ChargeOverrideACSource.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub

    ''' <summary>
    ''' Start of the schedule 8 handlers, the final block, mirroring schedules 4 to 7.
    ''' </summary>
    Private Sub cbSystemSchedule8Enable_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8Enable.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule8Day_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8Day.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule8StartTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule8StartTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule8StopTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule8StopTime.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule8DigitalInput_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8DigitalInput.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule8DigitalInputEdge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8DigitalInputEdge.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' The four schedule 8 digital output combos share one handler through a combined Handles list.
    ''' </summary>
    Private Sub cbSystemSchedule8DigitalOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8DigitalOutput.TextChanged, cbSystemSchedule8DigitalOutput_L2.TextChanged, cbSystemSchedule8DigitalOutput_L3.TextChanged, cbSystemSchedule8DigitalOutput_L4.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 8 spinners, forwarded on ValueChanged.
    ''' </summary>
    Private Sub nudSystemSchedule8AcInputCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8AcInputCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8AcExportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8AcExportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8InvDcChargeCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8InvDcChargeCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8InvDcSupportCapacity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8InvDcSupportCapacity.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8MinSoCToSupportLoad_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8MinSoCToSupportLoad.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8SoCStartCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8SoCStartCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8SoCStopCharging_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8SoCStopCharging.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Schedule 8 combos, forwarded on TextChanged.
    ''' </summary>
    Private Sub cbSystemSchedule8ChargerLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8ChargerLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule8InverterLockout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8InverterLockout.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule8AcSourceDisconnect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8AcSourceDisconnect.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8ExportOnDemand_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8ExportOnDemand.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' As with schedule 7, the Handles clause rather than the method name ties this to
    ''' dtpSystemSchedule8StartDate.ValueChanged.
    ''' </summary>
    Private Sub dtpSystemSchedule8tartDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule8StartDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub dtpSystemSchedule8StopDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpSystemSchedule8StopDate.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub nudSystemSchedule8InvDcChargeCapacityViaSoC_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudSystemSchedule8InvDcChargeCapacityViaSoC.ValueChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    Private Sub cbSystemSchedule8ChargerLockoutViaSoC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8ChargerLockoutViaSoC.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub
    ''' <summary>
    ''' Final schedule handler; the routine is reached once per event raised, with no batching or
    ''' debouncing here.
    ''' </summary>
    Private Sub cbSystemSchedule8ChargeOverrideACSource_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8ChargeOverrideACSource.TextChanged
        Call AdjustSystemForSettingChanging(sender)
    End Sub


    ''' <summary>
    ''' CheckedChanged fires when Checked is set from code as well as when the box is clicked, so
    ''' this runs during any programmatic assignment too.
    ''' </summary>
    Private Sub ShowOrHideLegacySettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbShowLegacySettings.CheckedChanged

        ' While ProgramHasStarted is False, for example when Checked is assigned during form
        ' setup, the change is ignored and the seven boxes keep whatever Visible state they
        ' already have. After the flag is set, every toggle takes effect.
        If Not ProgramHasStarted Then Exit Sub

        ' Worked case: ticking the box sets Visible True on all seven group boxes, and unticking
        ' sets all seven False. Both branches list the same boxes; a box listed in only one branch
        ' would only ever change one way.
        If cbShowLegacySettings.Checked Then
            gbInverterLockout.Visible = True
            gbACExportPowerLimit.Visible = True
            gbACInputLockout.Visible = True
            gbAcChargerLockoutSchedule.Visible = True
            gbGridCapacitySchedule.Visible = True
            gbPowerOverride.Visible = True
            gbBatterChargerInhibit.Visible = True

            Dim loc As Object = gbBatterChargerInhibit.Location
        Else
            ' Hiding a group box only affects display: its child controls keep their values, so
            ' settings inside hidden legacy boxes are still held by the form.
            gbInverterLockout.Visible = False
            gbACExportPowerLimit.Visible = False
            gbACInputLockout.Visible = False
            gbAcChargerLockoutSchedule.Visible = False
            gbGridCapacitySchedule.Visible = False
            gbPowerOverride.Visible = False
            gbBatterChargerInhibit.Visible = False
        End If

    End Sub

End Class
