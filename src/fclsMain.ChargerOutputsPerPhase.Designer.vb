Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tabIoBattery As System.Windows.Forms.TabPage
    Friend WithEvents tabIoSchedule As System.Windows.Forms.TabPage
    Friend WithEvents btnACInputSafetyMonitorGetState As System.Windows.Forms.Button
    Friend WithEvents gbPowerOverride As System.Windows.Forms.GroupBox
	Friend WithEvents lblHighBatteryAlert_L2 As System.Windows.Forms.Label
Friend WithEvents cbHighBatteryAlert_L2 As AntiScrollComboBox
	Friend WithEvents lblHighBatteryAlert_L4 As System.Windows.Forms.Label
Friend WithEvents cbHighBatteryAlert_L4 As AntiScrollComboBox
	Friend WithEvents lblHighBatteryAlert_L3 As System.Windows.Forms.Label
Friend WithEvents cbHighBatteryAlert_L3 As AntiScrollComboBox
    Friend WithEvents gbBatteryChargerOutputs_L4 As System.Windows.Forms.GroupBox
	Friend WithEvents lblBulkOutput_L4 As System.Windows.Forms.Label
Friend WithEvents cbBulkOutput_L4 As AntiScrollComboBox
	Friend WithEvents lblInitialOutput_L4 As System.Windows.Forms.Label
Friend WithEvents cbInitialOutput_L4 As AntiScrollComboBox
	Friend WithEvents lblEqualiseOutput_L4 As System.Windows.Forms.Label
Friend WithEvents cbEqualiseOutput_L4 As AntiScrollComboBox
	Friend WithEvents lblFloatOutput_L4 As System.Windows.Forms.Label
Friend WithEvents cbFloatOutput_L4 As AntiScrollComboBox
	Friend WithEvents lblAbsorbOutput_L4 As System.Windows.Forms.Label
Friend WithEvents cbAbsorbOutput_L4 As AntiScrollComboBox
    Friend WithEvents gbBatteryChargerOutputs_L3 As System.Windows.Forms.GroupBox
	Friend WithEvents lblBulkOutput_L3 As System.Windows.Forms.Label
Friend WithEvents cbBulkOutput_L3 As AntiScrollComboBox
	Friend WithEvents lblInitialOutput_L3 As System.Windows.Forms.Label
Friend WithEvents cbInitialOutput_L3 As AntiScrollComboBox
	Friend WithEvents lblEqualiseOutput_L3 As System.Windows.Forms.Label
Friend WithEvents cbEqualiseOutput_L3 As AntiScrollComboBox
	Friend WithEvents lblFloatOutput_L3 As System.Windows.Forms.Label
Friend WithEvents cbFloatOutput_L3 As AntiScrollComboBox
	Friend WithEvents lblAbsorbOutput_L3 As System.Windows.Forms.Label
Friend WithEvents cbAbsorbOutput_L3 As AntiScrollComboBox
    Friend WithEvents gbBatteryChargerOutputs_L2 As System.Windows.Forms.GroupBox
	Friend WithEvents lblBulkOutput_L2 As System.Windows.Forms.Label
Friend WithEvents cbBulkOutput_L2 As AntiScrollComboBox
	Friend WithEvents lblInitialOutput_L2 As System.Windows.Forms.Label
Friend WithEvents cbInitialOutput_L2 As AntiScrollComboBox
	Friend WithEvents lblEqualiseOutput_L2 As System.Windows.Forms.Label
Friend WithEvents cbEqualiseOutput_L2 As AntiScrollComboBox
	Friend WithEvents lblFloatOutput_L2 As System.Windows.Forms.Label
Friend WithEvents cbFloatOutput_L2 As AntiScrollComboBox
	Friend WithEvents lblAbsorbOutput_L2 As System.Windows.Forms.Label
Friend WithEvents cbAbsorbOutput_L2 As AntiScrollComboBox
    Friend WithEvents gbAnalogControl_L4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAnalogControlOutput_L4 As System.Windows.Forms.Label
    Friend WithEvents cbAnalogControlOutput_L4 As AntiScrollComboBox

End Class
