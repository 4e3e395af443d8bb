Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAcChargerLockoutScheduleMode As System.Windows.Forms.Label
    Friend WithEvents lblPowerOverrideInput As System.Windows.Forms.Label
    Friend WithEvents lblPowerOverrideInputEdgeRange As System.Windows.Forms.Label
    Friend WithEvents lblPowerOverrideInputEdge As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As AntiScrollComboBox
    Friend WithEvents ComboBox5 As AntiScrollComboBox
    Friend WithEvents ComboBox6 As AntiScrollComboBox
    Friend WithEvents cbInverterModel As AntiScrollComboBox
    Friend WithEvents cbComPort As AntiScrollComboBox
    Friend WithEvents cbComRate As AntiScrollComboBox
    Friend WithEvents cbConnectionType As AntiScrollComboBox
    Friend WithEvents cbApplicationType As AntiScrollComboBox
    Friend WithEvents cbMidpointMonitoringEnable As AntiScrollComboBox
    Friend WithEvents cbMidpointEqualiseRequest As AntiScrollComboBox
    Friend WithEvents ComboBox10 As AntiScrollComboBox
    Friend WithEvents ComboBox11 As AntiScrollComboBox
    Friend WithEvents cbTimedAssertOutput As AntiScrollComboBox
    Friend WithEvents cbHighBatteryAlert As AntiScrollComboBox
    Friend WithEvents cbGeneratorStartOutput As AntiScrollComboBox
    Friend WithEvents cbGeneratorRunOutput As AntiScrollComboBox
    Friend WithEvents cbAlarmOutput As AntiScrollComboBox
    Friend WithEvents cbAlarmType As AntiScrollComboBox
    Friend WithEvents cbAcLoadKwCtrlOutput As AntiScrollComboBox
    Friend WithEvents cbAcLoadKwhCtrlOutput As AntiScrollComboBox
    Friend WithEvents cbExternalRegulatorBypass As AntiScrollComboBox
    Friend WithEvents cbAnalogControlOutput As AntiScrollComboBox
    Friend WithEvents cbDigitalControlOutput As AntiScrollComboBox
    Friend WithEvents cbExternalRegulatorControl As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule4Day As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule4 As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule1Day As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule1 As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule3Day As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule3 As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule2Day As AntiScrollComboBox
    Friend WithEvents cbTimeSchedule2 As AntiScrollComboBox
    Friend WithEvents cbBatteryVoltageOutput As AntiScrollComboBox
    Friend WithEvents cbSoCOutput As AntiScrollComboBox
    Friend WithEvents cbShunt1Name As AntiScrollComboBox
    Friend WithEvents cbBatteryType As AntiScrollComboBox
    Friend WithEvents cbAlternateMaxPowerUnits As AntiScrollComboBox
    Friend WithEvents cbACInputLockout As AntiScrollComboBox
    Friend WithEvents cbGeneratorControl As AntiScrollComboBox
    Friend WithEvents cbPrimaryMaxPowerUnits As AntiScrollComboBox
    Friend WithEvents cbShunt2Name As AntiScrollComboBox
    Friend WithEvents cbGeneratorAvailable As AntiScrollComboBox
    Friend WithEvents cbDetailedDataLogInterval As AntiScrollComboBox
    Friend WithEvents cbBeeperControl As AntiScrollComboBox
    Friend WithEvents cbUnitFaultRecovery As AntiScrollComboBox
    Friend WithEvents cbSystemFaultRecovery As AntiScrollComboBox

End Class
