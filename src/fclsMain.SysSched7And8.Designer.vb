Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents dtpSystemSchedule7StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule7Enable As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7StartTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7StopTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7StopTime As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule7StartTime As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7Enable As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbACSourcePowerControlSysSched7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule7AcExportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7AcExportCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7AcExportCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7AcExportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7AcInputCapacityRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule7AcInputCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule7AcInputCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7AcInputCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents tabSysSched8 As System.Windows.Forms.TabPage
    Friend WithEvents PanelSysSched8 As System.Windows.Forms.Panel
    Friend WithEvents gbExportOnDemandSysSched8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule8ExportOnDemandRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule8ExportOnDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule8ExportOnDemand As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule8ExportOnDemandUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbSystemSchedule8InverterLockout As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule8InverterLockout As System.Windows.Forms.Label
    Friend WithEvents gbChargingControlSysSched8 As System.Windows.Forms.GroupBox
    Friend WithEvents cbSystemSchedule8ChargerLockout As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule8ChargerLockout As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule8SoCStopCharging As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule8SoCStopChargingRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule8SoCStopCharging As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule8SoCStartCharging As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule8SoCStartChargingRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule8SoCStartCharging As System.Windows.Forms.Label
    Friend WithEvents gbSpProPowerControlSysSched8 As System.Windows.Forms.GroupBox
    Friend WithEvents nudSystemSchedule8MinSoCToSupportLoad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule8MinSoCToSupportLoadRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule8MinSoCToSupportLoad As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule8InvDcSupportCapacityRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule8InvDcSupportCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule8InvDcSupportCapacity As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule8InvDcSupportCapacityUnits As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule8InvDcChargeCapacityRange As System.Windows.Forms.Label
    Friend WithEvents nudSystemSchedule8InvDcChargeCapacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSystemSchedule8InvDcChargeCapacity As System.Windows.Forms.Label

End Class
