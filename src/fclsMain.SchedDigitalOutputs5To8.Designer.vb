Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblSystemSchedule4DigitalOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule4DigitalOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbDigitalOutputSysSched5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule5DigitalOutput_L4 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5DigitalOutput_L4 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5DigitalOutput_L3 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5DigitalOutput_L3 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule5DigitalOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule5DigitalOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbDigitalOutputSysSched6 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule6DigitalOutput_L4 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6DigitalOutput_L4 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6DigitalOutput_L3 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6DigitalOutput_L3 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule6DigitalOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule6DigitalOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbDigitalOutputSysSched7 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule7DigitalOutput_L4 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7DigitalOutput_L4 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7DigitalOutput_L3 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7DigitalOutput_L3 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule7DigitalOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule7DigitalOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbDigitalOutputSysSched8 As System.Windows.Forms.GroupBox
    Friend WithEvents lblSystemSchedule8DigitalOutput_L4 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule8DigitalOutput_L4 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule8DigitalOutput_L3 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule8DigitalOutput_L3 As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblSystemSchedule8DigitalOutput_L2 As System.Windows.Forms.Label
    Friend WithEvents cbSystemSchedule8DigitalOutput_L2 As SP_LINK.AntiScrollComboBox
    Friend WithEvents SelectPhaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbAcSourcePower As System.Windows.Forms.TextBox
    Friend WithEvents tbAcSourceReactivePower As System.Windows.Forms.TextBox
    Friend WithEvents lblAcSourcePower As System.Windows.Forms.Label
    Friend WithEvents lblAcSourceReactivePower As System.Windows.Forms.Label
    Friend WithEvents lblMpptSSNotice As System.Windows.Forms.Label
    Friend WithEvents gbIndependentGridDisconnect As System.Windows.Forms.GroupBox
    Friend WithEvents lblIndependentGridDisconnectPresent As System.Windows.Forms.Label
End Class
