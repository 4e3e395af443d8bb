Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Voltage limits scaled by the system voltage"

    ''' <summary>
    ''' Scale factors of the L1 and L2 system voltage, which AdjustACVoltageLimits and
    ''' AdjustDCVoltageLimits divide the limits by. While they are 0 those routines use their fixed
    ''' limits instead.
    ''' </summary>
    Friend sfSystemVoltage As Single
    Friend sfSystemVoltageL2 As Single

    ' AdjustACVoltageLimits and AdjustDCVoltageLimits call these handlers directly once they have
    ' moved a box's bounds, which may have changed its value. Each one registers a change of its
    ' own box, whoever the sender is, as every configuration box does.

    Private Sub nudL1VoltageIsSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudL1VoltageIsSoC.ValueChanged
        AdjustSystemForSettingChanging(nudL1VoltageIsSoC)
    End Sub

    Private Sub nudL1ACVoltageMid3Ph_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudL1ACVoltageMid3Ph.ValueChanged
        AdjustSystemForSettingChanging(nudL1ACVoltageMid3Ph)
    End Sub

    Private Sub nudL1ACVoltageMax3Ph_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudL1ACVoltageMax3Ph.ValueChanged
        AdjustSystemForSettingChanging(nudL1ACVoltageMax3Ph)
    End Sub

    Private Sub nudL2VoltageIsSoC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudL2VoltageIsSoC.ValueChanged
        AdjustSystemForSettingChanging(nudL2VoltageIsSoC)
    End Sub

    Private Sub nudL2ACVoltageMid3Ph_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudL2ACVoltageMid3Ph.ValueChanged
        AdjustSystemForSettingChanging(nudL2ACVoltageMid3Ph)
    End Sub

    Private Sub nudL2ACVoltageMax3Ph_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudL2ACVoltageMax3Ph.ValueChanged
        AdjustSystemForSettingChanging(nudL2ACVoltageMax3Ph)
    End Sub

    Private Sub nudDCVoltageNominal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDCVoltageNominal.ValueChanged
        AdjustSystemForSettingChanging(nudDCVoltageNominal)
    End Sub

    Private Sub nudDCUnderVoltageShutDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDCUnderVoltageShutDown.ValueChanged
        AdjustSystemForSettingChanging(nudDCUnderVoltageShutDown)
    End Sub

    Private Sub nudDCOverVoltageMpptInputClipping_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDCOverVoltageMpptInputClipping.ValueChanged
        AdjustSystemForSettingChanging(nudDCOverVoltageMpptInputClipping)
    End Sub

#End Region

End Class
