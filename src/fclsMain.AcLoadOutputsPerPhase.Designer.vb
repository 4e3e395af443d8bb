Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAcLoadKwCtrlAssertThresholdLabel_L4 As System.Windows.Forms.Label
    Friend WithEvents gbACLoadOutputs_L3 As System.Windows.Forms.GroupBox
    Friend WithEvents nudAcLoadKwhCtrlAssertThreshold_L3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAcLoadKwhCtrlAssertThreshold_L3 As System.Windows.Forms.Label
    Friend WithEvents lblAcLoadKwCtrlOutput_L3 As System.Windows.Forms.Label
    Friend WithEvents cbAcLoadKwCtrlOutput_L3 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblAcLoadKwhCtrlOutput_L3 As System.Windows.Forms.Label
    Friend WithEvents cbAcLoadKwhCtrlOutput_L3 As SP_LINK.AntiScrollComboBox
    Friend WithEvents nudAcLoadKwCtrlAssertThreshold_L3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAcLoadKwCtrlAssertThreshold_L3 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblAcLoadKwCtrlAssertThresholdLabel_L3 As System.Windows.Forms.Label
    Friend WithEvents gbACLoadOutputs_L2 As System.Windows.Forms.GroupBox
    Friend WithEvents nudAcLoadKwhCtrlAssertThreshold_L2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAcLoadKwhCtrlAssertThreshold_L2 As System.Windows.Forms.Label
    Friend WithEvents lblAcLoadKwCtrlOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbAcLoadKwCtrlOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblAcLoadKwhCtrlOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbAcLoadKwhCtrlOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents nudAcLoadKwCtrlAssertThreshold_L2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAcLoadKwCtrlAssertThreshold_L2 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblAcLoadKwCtrlAssertThresholdLabel_L2 As System.Windows.Forms.Label
    Friend WithEvents gbTimedAssertOutput_L2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpTimeSchedule4DeassertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule4AssertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule3DeassertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule3AssertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule2DeassertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule2AssertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule1DeassertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpTimeSchedule1AssertTime_L2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTimeSchedule4DeassertTime_L2 As System.Windows.Forms.Label
    Friend WithEvents lblTimeSchedule4AssertTime_L2 As System.Windows.Forms.Label
    Friend WithEvents cbTimeSchedule4Day_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblTimeSchedule4Day_L2 As System.Windows.Forms.Label
    Friend WithEvents lblTimeSchedule4_L2 As System.Windows.Forms.Label
    Friend WithEvents cbTimeSchedule4_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblTimeSchedule1DeassertTime_L2 As System.Windows.Forms.Label
    Friend WithEvents lblTimeSchedule1AssertTime_L2 As System.Windows.Forms.Label
End Class
