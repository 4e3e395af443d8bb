Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents nudSystemSchedule1InvDcChargeCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule1InvDcChargeCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule1InvDcChargeCapacityUnits As AntiScrollComboBox
    Friend WithEvents cbSystemSchedule1InverterLockout As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule1InverterLockout As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule1AcSourceDisconnect As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule1AcSourceDisconnect As System.Windows.Forms.Label
    Friend WithEvents gbActivationSysSched2 As System.Windows.Forms.GroupBox
    Friend WithEvents gbDigitalControlSysSched2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule2DigitalInputEdge As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2DigitalInputEdge As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2DigitalOutput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2DigitalOutput As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2DigitalInput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2DigitalInput As AntiScrollComboBox
    Friend WithEvents cbSystemSchedule2Day As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule2Day As System.Windows.Forms.Label
    Friend WithEvents dtpSystemSchedule2StopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSystemSchedule2StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule2Enable As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StartTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StopTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StopTime As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StartTime As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule2Enable As AntiScrollComboBox
    Friend WithEvents gbDateControlSysSched2 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpSystemSchedule2StopDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSystemSchedule2StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule2StartDateRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StopDateRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StopDate As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule2StartDate As System.Windows.Forms.Label
    Friend WithEvents gbActivationSysSched3 As System.Windows.Forms.GroupBox
    Friend WithEvents gbDateControlSysSched3 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpSystemSchedule3StopDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSystemSchedule3StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule3StartDateRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule3StopDateRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule3StopDate As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule3StartDate As System.Windows.Forms.Label
    Friend WithEvents gbDigitalControlSysSched3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule3DigitalInputEdge As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule3DigitalInputEdge As AntiScrollComboBox
End Class
