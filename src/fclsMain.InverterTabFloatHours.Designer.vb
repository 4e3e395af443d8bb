Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbSystemIntegrator As System.Windows.Forms.TextBox
    Friend WithEvents lblSiteIntegrator As System.Windows.Forms.Label
    Friend WithEvents lblSoCMonitor As System.Windows.Forms.Label
    Friend WithEvents gbDCShutdown As System.Windows.Forms.GroupBox
    Friend WithEvents lblStateOfChargeShutdown As System.Windows.Forms.Label
    Friend WithEvents nudLowDcShutDownRecovery As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLowDcShutDownRecovery As System.Windows.Forms.Label
    Friend WithEvents nudStatOfChargeShutdownSoC As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStatOfChargeShutdownSoC As System.Windows.Forms.Label
    Friend WithEvents nudLowDcShutDown0PercentLoad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLowDcShutDown0PercentLoad As System.Windows.Forms.Label
    Friend WithEvents nudLowDcShutDown100PercentLoad As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLowDcShutDown100PercentLoad As System.Windows.Forms.Label
    Friend WithEvents lblLowDcShutDownRecoveryRange As System.Windows.Forms.Label
    Friend WithEvents lblStatOfChargeShutdownSoCRange As System.Windows.Forms.Label
    Friend WithEvents lblLowDcShutDown0PercentLoadRange As System.Windows.Forms.Label
    Friend WithEvents lblLowDcShutDown100PercentLoadRange As System.Windows.Forms.Label
    Friend WithEvents gbACOutput As System.Windows.Forms.GroupBox
    Friend WithEvents nudInverterAcVolts As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblInverterAcVolts As System.Windows.Forms.Label
    Friend WithEvents lblNominalFrequency As System.Windows.Forms.Label
    Friend WithEvents lblNominalACVoltageRange As System.Windows.Forms.Label
    Friend WithEvents gbEconoMode As System.Windows.Forms.GroupBox
    Friend WithEvents lblEcono As System.Windows.Forms.Label
    Friend WithEvents nudEconoThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblEconoThreshold As System.Windows.Forms.Label
    Friend WithEvents lblEconoThresholdRange As System.Windows.Forms.Label
    Friend WithEvents gbInverterLockout As System.Windows.Forms.GroupBox
    Friend WithEvents lblInverterLockOutSchedule1 As System.Windows.Forms.Label
    Friend WithEvents lblInverterLockoutSchedule1StopTime As System.Windows.Forms.Label
    Friend WithEvents lblInverterLockoutSchedule1StartTime As System.Windows.Forms.Label
    Friend WithEvents lblInverterLockoutSchedule1StartTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblInverterLockoutSchedule1StopTimeRange As System.Windows.Forms.Label

    ' Inverter Energy fields
    Friend WithEvents gbDCHistory_DCInverterEnergy_YTD As System.Windows.Forms.GroupBox
    Friend WithEvents lblYearStartingOn0 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label

    Friend WithEvents tbInverterDCkWhYearAccAvg As System.Windows.Forms.TextBox
    Friend WithEvents lblInverterDCkWhYearAccAvg As System.Windows.Forms.Label
    Friend WithEvents tbInverterDCkWhYearAcc As System.Windows.Forms.TextBox
    Friend WithEvents lblInverterDCkWhYearAcc As System.Windows.Forms.Label

    Friend WithEvents gbDCHistory_HoursOfFloat As System.Windows.Forms.GroupBox
    Friend WithEvents gbDCHistory_HoursOfFloat_YTD As System.Windows.Forms.GroupBox
    Friend WithEvents lblYearStartingOn5 As System.Windows.Forms.Label
    Friend WithEvents Label849 As System.Windows.Forms.Label

    Friend WithEvents tbFloatHrsYearAccAvg As System.Windows.Forms.TextBox
    Friend WithEvents lblFloatHrsYearAccAvg As System.Windows.Forms.Label
    Friend WithEvents tbFloatHrsYearAcc As System.Windows.Forms.TextBox
    Friend WithEvents lblFloatHrsYearAcc As System.Windows.Forms.Label
    Friend WithEvents tbFloatHrs30DayAccAvg As System.Windows.Forms.TextBox
    Friend WithEvents tbFloatHrs365DayAccAvg As System.Windows.Forms.TextBox
    Friend WithEvents lblFloatHrs365DayAccAvg As System.Windows.Forms.Label
    Friend WithEvents lblFloatHrs30DayAccAvg As System.Windows.Forms.Label
    Friend WithEvents tbFloatHrs7DayAccAvg As System.Windows.Forms.TextBox
    Friend WithEvents lblFloatHrs7DayAccAvg As System.Windows.Forms.Label
    Friend WithEvents tbFloatHrs30DayAcc As System.Windows.Forms.TextBox
End Class
