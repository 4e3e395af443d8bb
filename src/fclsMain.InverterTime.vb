' Handles several controls on the main form. Changing a units combo box re-runs one shared power
' conversion for its up-down box and range label. The AC and DC voltage methods rescale up-down
' limits from the system voltage scale factors. The two time-mode radio buttons enable or disable
' the offset and date/time controls depending on the connection state. The set-time button packs
' the chosen date and time into a byte array and sends it as a service setting. The passcode box
' filters keystrokes. The voltage methods keep a per-control factor in each label's Tag, then
' derive that up-down box's bounds as plus and minus 1000 times that factor.
Option Explicit On
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports ZModem

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every units handler below passes its own up-down box, units combo box and range label to
    ''' DoACUnitsPowerConversion. Only the five Boolean flags differ between them. The DC charge, DC
    ''' support, export-on-demand and SoC-based charge handlers pass True followed by four False
    ''' values.
    ''' </summary>
    Private Sub cbSystemSchedule4InvDcSupportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule4InvDcSupportCapacity, cbSystemSchedule4InvDcSupportCapacityUnits, lblSystemSchedule4InvDcSupportCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule4ExportOnDemandUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule4ExportOnDemand, cbSystemSchedule4ExportOnDemandUnits, lblSystemSchedule4ExportOnDemandRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule4InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule4InvDcChargeCapacityViaSoC, cbSystemSchedule4InvDcChargeCapacityViaSoCUnits, lblSystemSchedule4InvDcChargeCapacityViaSoCRange, True, False, False, False, False)
    End Sub
    ''' <summary>
    ''' The AC input and AC export capacity handlers for each schedule pass True for the second flag
    ''' as well, unlike the DC and export-on-demand fields of the same schedule.
    ''' </summary>
    Private Sub cbSystemSchedule5AcInputCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5AcInputCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule5AcInputCapacity, cbSystemSchedule5AcInputCapacityUnits, lblSystemSchedule5AcInputCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule5AcExportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule5AcExportCapacity, cbSystemSchedule5AcExportCapacityUnits, lblSystemSchedule5AcExportCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule5InvDcChargeCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5InvDcChargeCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule5InvDcChargeCapacity, cbSystemSchedule5InvDcChargeCapacityUnits, lblSystemSchedule5InvDcChargeCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule5InvDcSupportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule5InvDcSupportCapacity, cbSystemSchedule5InvDcSupportCapacityUnits, lblSystemSchedule5InvDcSupportCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule5ExportOnDemandUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule5ExportOnDemand, cbSystemSchedule5ExportOnDemandUnits, lblSystemSchedule5ExportOnDemandRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule5InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule5InvDcChargeCapacityViaSoC, cbSystemSchedule5InvDcChargeCapacityViaSoCUnits, lblSystemSchedule5InvDcChargeCapacityViaSoCRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule6AcInputCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6AcInputCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule6AcInputCapacity, cbSystemSchedule6AcInputCapacityUnits, lblSystemSchedule6AcInputCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule6AcExportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule6AcExportCapacity, cbSystemSchedule6AcExportCapacityUnits, lblSystemSchedule6AcExportCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule6InvDcChargeCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6InvDcChargeCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule6InvDcChargeCapacity, cbSystemSchedule6InvDcChargeCapacityUnits, lblSystemSchedule6InvDcChargeCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule6InvDcSupportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule6InvDcSupportCapacity, cbSystemSchedule6InvDcSupportCapacityUnits, lblSystemSchedule6InvDcSupportCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule6ExportOnDemandUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule6ExportOnDemand, cbSystemSchedule6ExportOnDemandUnits, lblSystemSchedule6ExportOnDemandRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule6InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule6InvDcChargeCapacityViaSoC, cbSystemSchedule6InvDcChargeCapacityViaSoCUnits, lblSystemSchedule6InvDcChargeCapacityViaSoCRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule7AcInputCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7AcInputCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule7AcInputCapacity, cbSystemSchedule7AcInputCapacityUnits, lblSystemSchedule7AcInputCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule7AcExportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule7AcExportCapacity, cbSystemSchedule7AcExportCapacityUnits, lblSystemSchedule7AcExportCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule7InvDcChargeCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7InvDcChargeCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule7InvDcChargeCapacity, cbSystemSchedule7InvDcChargeCapacityUnits, lblSystemSchedule7InvDcChargeCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule7InvDcSupportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule7InvDcSupportCapacity, cbSystemSchedule7InvDcSupportCapacityUnits, lblSystemSchedule7InvDcSupportCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule7ExportOnDemandUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule7ExportOnDemand, cbSystemSchedule7ExportOnDemandUnits, lblSystemSchedule7ExportOnDemandRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule7InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule7InvDcChargeCapacityViaSoC, cbSystemSchedule7InvDcChargeCapacityViaSoCUnits, lblSystemSchedule7InvDcChargeCapacityViaSoCRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule8AcInputCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8AcInputCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule8AcInputCapacity, cbSystemSchedule8AcInputCapacityUnits, lblSystemSchedule8AcInputCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule8AcExportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8AcExportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule8AcExportCapacity, cbSystemSchedule8AcExportCapacityUnits, lblSystemSchedule8AcExportCapacityRange, True, True, False, False, False)
    End Sub
    Private Sub cbSystemSchedule8InvDcChargeCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8InvDcChargeCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule8InvDcChargeCapacity, cbSystemSchedule8InvDcChargeCapacityUnits, lblSystemSchedule8InvDcChargeCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule8InvDcSupportCapacityUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8InvDcSupportCapacityUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule8InvDcSupportCapacity, cbSystemSchedule8InvDcSupportCapacityUnits, lblSystemSchedule8InvDcSupportCapacityRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule8ExportOnDemandUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8ExportOnDemandUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule8ExportOnDemand, cbSystemSchedule8ExportOnDemandUnits, lblSystemSchedule8ExportOnDemandRange, True, False, False, False, False)
    End Sub
    Private Sub cbSystemSchedule8InvDcChargeCapacityViaSoCUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudSystemSchedule8InvDcChargeCapacityViaSoC, cbSystemSchedule8InvDcChargeCapacityViaSoCUnits, lblSystemSchedule8InvDcChargeCapacityViaSoCRange, True, False, False, False, False)
    End Sub
    ''' <summary>
    ''' This is the only units handler here that passes False as the first flag; only its second
    ''' flag is True.
    ''' </summary>
    Private Sub cbAlternateMaxPowerUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbAlternateMaxPowerUnits.SelectedIndexChanged
        DoACUnitsPowerConversion(nudAlternateMaxPower, cbAlternateMaxPowerUnits, lblAlternateMaxPowerRange, False, True, False, False, False)
    End Sub
    Private Sub cbExportCapacityLimitPowerUnits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbExportCapacityLimitPowerUnits.SelectedIndexChanged
        ' The export capacity limit uses the same flag pattern as the schedule AC input and export
        ' fields.
        DoACUnitsPowerConversion(nudExportCapacityLimitPower, cbExportCapacityLimitPowerUnits, lblExportCapacityLimitPowerRange, True, True, False, False, False)
    End Sub
    Private Sub cbBatteryType_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbBatteryType.SelectionChangeCommitted

    End Sub
    Private Sub cbUnitType_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbApplicationType.SelectionChangeCommitted


    End Sub
    ''' <summary>
    ''' Rescales L1 and then L2 separately, each from its own scale factor, so the two lines can end
    ''' up with different limits. For example, if sfSystemVoltage is 8000, the mid-point Tag becomes
    ''' 0.5 and its box spans -500 to 500. The max Tag becomes 1, so that box spans -1000 to 1000.
    ''' The SoC Tag becomes 0.000125, so that box spans -0.125 to 0.125.
    ''' </summary>
    Public Sub AdjustACVoltageLimits()
        'AC Voltage Range
        If sfSystemVoltage <> 0 Then
            'Voltage in range L1
            lblL1VoltageIsSoC.Tag = 1 / sfSystemVoltage
            ' Tag is an Object holding a Double, so this product is evaluated late-bound. The
            ' bounds are always symmetric around zero.
            nudL1VoltageIsSoC.Maximum = lblL1VoltageIsSoC.Tag * 1000
            nudL1VoltageIsSoC.Minimum = lblL1VoltageIsSoC.Tag * -1000
            'Middle point
            lblL1ACVoltageMid3Ph.Tag = 4000 / sfSystemVoltage ' aka 0.5
            nudL1ACVoltageMid3Ph.Maximum = lblL1ACVoltageMid3Ph.Tag * 1000
            nudL1ACVoltageMid3Ph.Minimum = lblL1ACVoltageMid3Ph.Tag * -1000
            'Max Value
            lblL1ACVoltageMax3Ph.Tag = 8000 / sfSystemVoltage ' aka 1
            nudL1ACVoltageMax3Ph.Maximum = lblL1ACVoltageMax3Ph.Tag * 1000
            nudL1ACVoltageMax3Ph.Minimum = lblL1ACVoltageMax3Ph.Tag * -1000

        Else
            ' A zero scale factor would make the divisions above fail, so fixed Tags are used
            ' instead. These give bounds of plus or minus 1000 for mid, 2000 for max and 100 for
            ' the SoC box.
            lblL1ACVoltageMid3Ph.Tag = 1
            nudL1ACVoltageMid3Ph.Maximum = lblL1ACVoltageMid3Ph.Tag * 1000
            nudL1ACVoltageMid3Ph.Minimum = lblL1ACVoltageMid3Ph.Tag * -1000
            lblL1ACVoltageMax3Ph.Tag = 2
            nudL1ACVoltageMax3Ph.Maximum = lblL1ACVoltageMax3Ph.Tag * 1000
            nudL1ACVoltageMax3Ph.Minimum = lblL1ACVoltageMax3Ph.Tag * -1000

            lblL1VoltageIsSoC.Tag = 0.1
            nudL1VoltageIsSoC.Maximum = lblL1VoltageIsSoC.Tag * 1000
            nudL1VoltageIsSoC.Minimum = lblL1VoltageIsSoC.Tag * -1000

        End If
        'adjust L1
        nudL1VoltageIsSoC_ValueChanged(Me, EventArgs.Empty)
        ' The value handlers are called directly, so they run even when the new bounds leave each
        ' box's Value unchanged and the control raises no event of its own.
        nudL1ACVoltageMid3Ph_ValueChanged(Me, EventArgs.Empty)
        nudL1ACVoltageMax3Ph_ValueChanged(Me, EventArgs.Empty)
        'Voltage in range L2
        If sfSystemVoltageL2 <> 0 Then
            'Voltage in range L2
            lblL2VoltageIsSoC.Tag = 1 / sfSystemVoltageL2
            ' Mirrors the L1 branch, with sfSystemVoltageL2 as the divisor, the same numerators
            ' and the same zero fallback.
            nudL2VoltageIsSoC.Maximum = lblL2VoltageIsSoC.Tag * 1000
            nudL2VoltageIsSoC.Minimum = lblL2VoltageIsSoC.Tag * -1000
            'Middle Point
            lblL2ACVoltageMid3Ph.Tag = 4000 / sfSystemVoltageL2 ' aka 0.5V
            nudL2ACVoltageMid3Ph.Maximum = lblL2ACVoltageMid3Ph.Tag * 1000
            nudL2ACVoltageMid3Ph.Minimum = lblL2ACVoltageMid3Ph.Tag * -1000
            'Max voltage
            lblL2ACVoltageMax3Ph.Tag = 8000 / sfSystemVoltageL2 ' aka 1V
            nudL2ACVoltageMax3Ph.Maximum = lblL2ACVoltageMax3Ph.Tag * 1000
            nudL2ACVoltageMax3Ph.Minimum = lblL2ACVoltageMax3Ph.Tag * -1000
        Else
            lblL2ACVoltageMid3Ph.Tag = 1
            nudL2ACVoltageMid3Ph.Maximum = lblL2ACVoltageMid3Ph.Tag * 1000
            nudL2ACVoltageMid3Ph.Minimum = lblL2ACVoltageMid3Ph.Tag * -1000

            lblL2ACVoltageMax3Ph.Tag = 2
            nudL2ACVoltageMax3Ph.Maximum = lblL2ACVoltageMax3Ph.Tag * 1000
            nudL2ACVoltageMax3Ph.Minimum = lblL2ACVoltageMax3Ph.Tag * -1000

            lblL2VoltageIsSoC.Tag = 0.1
            nudL2VoltageIsSoC.Maximum = lblL2VoltageIsSoC.Tag * 1000
            nudL2VoltageIsSoC.Minimum = lblL2VoltageIsSoC.Tag * -1000

        End If
        'adjust L2
        nudL2VoltageIsSoC_ValueChanged(Me, EventArgs.Empty)
        ' These run after L2's Tags and bounds are set, matching the L1 sequence above.
        nudL2ACVoltageMid3Ph_ValueChanged(Me, EventArgs.Empty)
        nudL2ACVoltageMax3Ph_ValueChanged(Me, EventArgs.Empty)

    End Sub
    ''' <summary>
    ''' Derives three DC Tags from a single scale factor. For example, a factor of 8 gives a nominal
    ''' Tag of 6, an undervoltage Tag of 5 and a clipping Tag of 8.875, so the nominal box spans
    ''' -6000 to 6000. With a zero factor, all three Tags are 1 and every box spans -1000 to 1000.
    ''' </summary>
    Public Sub AdjustDCVoltageLimits()
        If sfSystemVoltage <> 0 Then

            lblDCVoltageNominal.Tag = 48 / sfSystemVoltage
            lblDCUnderVoltageShutDown.Tag = 40 / sfSystemVoltage
            lblDCOverVoltageMpptInputClipping.Tag = 71 / sfSystemVoltage

        Else
            lblDCVoltageNominal.Tag = 1
            lblDCUnderVoltageShutDown.Tag = 1
            lblDCOverVoltageMpptInputClipping.Tag = 1
        End If


        ' The bounds are set after the If, so both the scaled branch and the zero fallback share
        ' the same plus or minus 1000 times Tag rule.
        nudDCVoltageNominal.Maximum = lblDCVoltageNominal.Tag * 1000
        nudDCVoltageNominal.Minimum = lblDCVoltageNominal.Tag * -1000
        nudDCUnderVoltageShutDown.Maximum = lblDCUnderVoltageShutDown.Tag * 1000
        nudDCUnderVoltageShutDown.Minimum = lblDCUnderVoltageShutDown.Tag * -1000
        nudDCOverVoltageMpptInputClipping.Maximum = lblDCOverVoltageMpptInputClipping.Tag * 1000
        nudDCOverVoltageMpptInputClipping.Minimum = lblDCOverVoltageMpptInputClipping.Tag * -1000
        ' Re-runs the value handlers once all three boxes have their final bounds.
        nudDCVoltageNominal_ValueChanged(Me, EventArgs.Empty)
        nudDCUnderVoltageShutDown_ValueChanged(Me, EventArgs.Empty)
        nudDCOverVoltageMpptInputClipping_ValueChanged(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' The handler does not test rbComputerTime.Checked, so the same enabling runs whether the
    ''' button is being checked or unchecked. The offset controls are usable only while connected,
    ''' and the manual date and time pickers are always disabled here.
    ''' </summary>
    Private Sub rbComputerTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbComputerTime.CheckedChanged
        If ConnectionStatus = enConnectionStatus.Connected Then
            lblOffset.Enabled = True
            lblOffsetRange.Enabled = True
            cbOffset.Enabled = True
        Else
            lblOffset.Enabled = False
            lblOffsetRange.Enabled = False
            cbOffset.Enabled = False
        End If
        lblInverterDate.Enabled = False
        lblInverterDateRange.Enabled = False
        dtpInverterDate.Enabled = False
        lblInverterTime.Enabled = False
        lblInverterTimeRange.Enabled = False
        dtpInverterTime.Enabled = False
    End Sub
    ''' <summary>
    ''' Manual mode always disables the offset controls. The pickers are enabled only while
    ''' connected, and each time that happens they are first reset to the current time.
    ''' </summary>
    Private Sub rbManualTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbManualTime.CheckedChanged
        lblOffset.Enabled = False
        lblOffsetRange.Enabled = False
        cbOffset.Enabled = False
        If ConnectionStatus = enConnectionStatus.Connected Then
            ' Both pickers are seeded from Now. The send path takes only year, month and day from
            ' the date picker and only hour, minute and second from the time picker.
            dtpInverterDate.Value = Now
            dtpInverterTime.Value = Now
            lblInverterDate.Enabled = True
            lblInverterDateRange.Enabled = True
            dtpInverterDate.Enabled = True
            lblInverterTime.Enabled = True
            lblInverterTimeRange.Enabled = True
            dtpInverterTime.Enabled = True
        Else
            lblInverterDate.Enabled = False
            lblInverterDateRange.Enabled = False
            dtpInverterDate.Enabled = False
            lblInverterTime.Enabled = False
            lblInverterTimeRange.Enabled = False
            dtpInverterTime.Enabled = False

        End If
    End Sub
    ''' <summary>
    ''' MouseDown is used instead of Click so the right button can open help. Any other button goes
    ''' on to build and send the date and time.
    ''' </summary>
    Private Sub btnSetInverterTime_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnSetInverterTime.MouseDown


        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:gbSetDateTime")
        Else
            Dim sendBytes() As Byte
            Dim lintYear As Byte
            Dim lDatetime As DateTime
            ' Select Case True takes the first radio button that is checked. If neither is
            ' checked, lDatetime keeps its default of 1 January of year 1 at midnight.
            Select Case True
                Case rbComputerTime.Checked
                    ' The offset text must match one of these strings exactly, covering plus or
                    ' minus two hours in half-hour steps. For example, "+01:30" at 10:15:00 gives
                    ' 11:45:00. An empty or unlisted entry shows a warning and returns before
                    ' anything is sent.
                    Select Case cbOffset.Text
                        Case "+02:00"
                            lDatetime = Now.AddHours(2)
                        Case "+01:30"
                            lDatetime = Now.AddHours(1.5)
                        Case "+01:00"
                            lDatetime = Now.AddHours(1)
                        Case "+00:30"
                            lDatetime = Now.AddHours(0.5)
                        Case "00:00"
                            lDatetime = Now
                        Case "-00:30"
                            lDatetime = Now.AddHours(-0.5)
                        Case "-01:00"
                            lDatetime = Now.AddHours(-1)
                        Case "-01:30"
                            lDatetime = Now.AddHours(-1.5)
                        Case "-02:00"
                            lDatetime = Now.AddHours(-2)
                        Case Else
                            MessageBox.Show("Please select a time offset and try again", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                    End Select
                Case rbManualTime.Checked
                    ' Joins the date from one picker with the time from the other. Milliseconds
                    ' are dropped.
                    lDatetime = New DateTime(dtpInverterDate.Value.Year, dtpInverterDate.Value.Month, dtpInverterDate.Value.Day, dtpInverterTime.Value.Hour, dtpInverterTime.Value.Minute, dtpInverterTime.Value.Second)
            End Select
            ' ReDim with an upper bound of 13 gives 14 bytes. Only the odd indices are written
            ' below, so every even index stays zero.
            ReDim sendBytes(13)

            ' Each field is split into a quotient and a remainder by 10. The quotient
            ' goes in the high nibble and the remainder in the low nibble. The result stays a
            ' Byte, so only the low four bits of the quotient survive the shift.
            Dim lSec2 As Byte = lDatetime.Second \ 10
            Dim lSec1 As Byte = lDatetime.Second Mod 10
            ' For example, second 47 gives 4 and 7, packed as &H47.
            sendBytes(1) = lSec2 << 4 Or lSec1

            Dim lMin2 As Byte = lDatetime.Minute \ 10
            Dim lMin1 As Byte = lDatetime.Minute Mod 10
            ' For example, minute 5 gives 0 and 5, packed as &H05.
            sendBytes(3) = lMin2 << 4 Or lMin1

            Dim lHour2 As Byte = lDatetime.Hour \ 10
            Dim lHour1 As Byte = lDatetime.Hour Mod 10
            ' For example, hour 23 is packed as &H23.
            sendBytes(5) = lHour2 << 4 Or lHour1

            ' Stored as the plain DayOfWeek number, where Sunday is 0 and Saturday is 6. Unlike
            ' the other fields, it is not split into two nibbles.
            sendBytes(7) = lDatetime.DayOfWeek
            Dim lDay2 As Byte = lDatetime.Day \ 10
            Dim lDay1 As Byte = lDatetime.Day Mod 10
            ' For example, day 31 is packed as &H31.
            sendBytes(9) = lDay2 << 4 Or lDay1

            Dim lMonth2 As Byte = lDatetime.Month \ 10
            Dim lMonth1 As Byte = lDatetime.Month Mod 10
            ' Takes the hundreds digit of the year, so the result is always between 0 and 9. For
            ' example, 2024 gives 24 \ 100 = 0, and 2150 gives 150 \ 100 = 1.
            lintYear = (lDatetime.Year Mod 1000) \ 100
            If lintYear > 100 Then lintYear = 100
            ' Shift binds tighter than Or. Because the Byte shift drops overflowing bits, only the
            ' low bit of lintYear reaches bit 7. For example, December 2024 gives 0 Or &H10 Or 2 =
            ' &H12, and December 2150 gives &H80 Or &H12 = &H92.
            sendBytes(11) = lintYear << 7 Or lMonth2 << 4 Or lMonth1

            ' Holds the tens and ones digits of the year. For example, 2024 gives 2 and 4, packed
            ' as &H24.
            Dim lYear2 As Byte = (lDatetime.Year Mod 100) \ 10
            Dim lYear1 As Byte = lDatetime.Year Mod 10
            If lintYear = 100 And lYear2 > 20 Then lYear2 = 20
            sendBytes(13) = lYear2 << 4 Or lYear1
            ' Sent only to the L1 target, under the label "Date and Time" and identifier &H1D0011.
            ' The 14 bytes are first converted into a UShort array by the little-endian helper.
            subSetServiceSetting(False, enServiceSettingTarget.L1_Only, "Date and Time", &H1D0011, (fnConvertByteArrayToUShortArray_LittleEndian(sendBytes)), False)

            ' Set only on this send path. A right-click or a rejected offset returns before
            ' reaching it.
            ShowDateOutOFRangeMessage = True
        End If
    End Sub
    ''' <summary>
    ''' Three checks run in order, and each one can suppress the key by setting e.Handled. A later
    ''' check can reject a key that an earlier check allowed, but it can never re-admit one.
    ''' </summary>
    Private Sub tbNewPasscode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNewPasscode.KeyPress
        ' Only accept numbers between 0 - 65535
        If e.KeyChar = Chr(Keys.Back) Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Then
        Else
            ' Any character other than a digit or Backspace is dropped.
            e.Handled = True
        End If

        ' Evaluates the text as it would read with the key appended. For example, "6553" followed
        ' by "6" gives 65536, which is rejected, while "6553" followed by "5" gives 65535, which
        ' is accepted. Backspace is exempt, so deleting is always allowed.
        If (Val(CType(sender, TextBox).Text & e.KeyChar) > 65535 And Not e.KeyChar = Chr(Keys.Back)) Then
            e.Handled = True
        End If

        ' Rejects 0 only as the first character, which blocks a leading zero. A 0 after other
        ' digits, as in "10", still passes.
        If e.KeyChar = "0" And CType(sender, TextBox).Text = "" Then
            e.Handled = True
        End If
    End Sub
End Class
