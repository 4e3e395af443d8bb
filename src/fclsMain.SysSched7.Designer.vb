Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents nudSystemSchedule6AcInputCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule6AcInputCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6AcInputCapacityUnits As AntiScrollComboBox
    Friend WithEvents tabSysSched7 As System.Windows.Forms.TabPage
    Friend WithEvents PanelSysSched7 As System.Windows.Forms.Panel
    Friend WithEvents gbExportOnDemandSysSched7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule7ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7ExportOnDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7ExportOnDemand As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7ExportOnDemandUnits As AntiScrollComboBox
    Friend WithEvents cbSystemSchedule7InverterLockout As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7InverterLockout As System.Windows.Forms.Label
    Friend WithEvents gbChargingControlSysSched7 As System.Windows.Forms.GroupBox
    Friend WithEvents cbSystemSchedule7ChargerLockout As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7ChargerLockout As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7SoCStopCharging As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7SoCStopChargingRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7SoCStopCharging As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7SoCStartCharging As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7SoCStartChargingRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7SoCStartCharging As System.Windows.Forms.Label
    Friend WithEvents gbSpProPowerControlSysSched7 As System.Windows.Forms.GroupBox
    Friend WithEvents nudSystemSchedule7MinSoCToSupportLoad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7MinSoCToSupportLoadRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7MinSoCToSupportLoad As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7InvDcSupportCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7InvDcSupportCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7InvDcSupportCapacityUnits As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7InvDcChargeCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7InvDcChargeCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7InvDcChargeCapacityUnits As AntiScrollComboBox
    Friend WithEvents gbDigitalControlSysSched7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule7DigitalInputEdge As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7DigitalInputEdge As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7DigitalOutput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7DigitalOutput As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7DigitalInput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7DigitalInput As AntiScrollComboBox
    Friend WithEvents cbSystemSchedule7Day As AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7Day As System.Windows.Forms.Label
    Friend WithEvents dtpSystemSchedule7StopTime As System.Windows.Forms.DateTimePicker
End Class
