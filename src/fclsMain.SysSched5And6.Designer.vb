Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSystemSchedule5StopDate As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule5StartDate As System.Windows.Forms.Label
    Friend WithEvents gbDigitalControlSysSched5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule5DigitalInputEdge As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5DigitalInputEdge As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5DigitalOutput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5DigitalOutput As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5DigitalInput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5DigitalInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbSystemSchedule5Day As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5Day As System.Windows.Forms.Label
    Friend WithEvents dtpSystemSchedule5StopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSystemSchedule5StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule5Enable As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule5StartTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule5StopTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule5StopTime As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule5StartTime As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5Enable As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbActivationSysSched6 As System.Windows.Forms.GroupBox
    Friend WithEvents gbDateControlSysSched6 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpSystemSchedule6StopDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSystemSchedule6StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule6StartDateRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StopDateRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StopDate As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StartDate As System.Windows.Forms.Label
    Friend WithEvents gbDigitalControlSysSched6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule6DigitalInputEdge As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6DigitalInputEdge As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6DigitalOutput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6DigitalOutput As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6DigitalInput As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6DigitalInput As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbSystemSchedule6Day As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6Day As System.Windows.Forms.Label
    Friend WithEvents dtpSystemSchedule6StopTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpSystemSchedule6StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblSystemSchedule6Enable As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StartTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StopTimeRange As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StopTime As System.Windows.Forms.Label
    Friend WithEvents lblSystemSchedule6StartTime As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6Enable As SP_LINK.AntiScrollComboBox
End Class
