Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods of fclsMain attach to these controls with a Handles clause.
    ''' Assigning a different control to one of these fields moves those handlers onto the new
    ''' control and detaches them from the old one.
    ''' </summary>
    Friend WithEvents cbVoltVarMode As SP_LINK.AntiScrollComboBox
    ''' <summary>
    ''' Setting Value on a NumericUpDown outside its Minimum and Maximum throws
    ''' ArgumentOutOfRangeException, so any value loaded into these fields must already lie within
    ''' the control's range.
    ''' </summary>
    Friend WithEvents nudVoltVarHighVoltageStop As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' ValueChanged on a NumericUpDown is raised when Value is assigned from code as well as when
    ''' the user edits it, so any handler attached through Handles also runs while values are being
    ''' loaded into these fields.
    ''' </summary>
    Friend WithEvents nudLaggingVarMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudLeadingVarMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudVoltVarLowVoltageStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVoltVarHighVoltageStart As System.Windows.Forms.Label
    Friend WithEvents nudVoltVarHighVoltageStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVoltVarLowVoltageStop As System.Windows.Forms.Label
    Friend WithEvents lblVoltVarHighVoltageStartRange As System.Windows.Forms.Label
    ''' <summary>
    ''' Raising Minimum above the current Value, or lowering Maximum below it, moves Value to that
    ''' limit and raises ValueChanged, so changing the limits of these fields can alter the number
    ''' they hold without any assignment to Value.
    ''' </summary>
    Friend WithEvents nudVoltVarLowVoltageStop As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVoltVarHighVoltageStop As System.Windows.Forms.Label
    Friend WithEvents lblVoltVarLowVoltageStopRange As System.Windows.Forms.Label
    Friend WithEvents lblVoltVarHighVoltageStopRange As System.Windows.Forms.Label
    Friend WithEvents lblLaggingVarMax As System.Windows.Forms.Label
    Friend WithEvents lblLaggingVarMaxRange As System.Windows.Forms.Label
    Friend WithEvents lblLeadingVarMax As System.Windows.Forms.Label
    Friend WithEvents lblLeadingVarMaxRange As System.Windows.Forms.Label
    Friend WithEvents lblVoltVarLowVoltageStart As System.Windows.Forms.Label
    Friend WithEvents lblVoltVarLowVoltageStartRange As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox disables every control placed inside it, and those
    ''' controls become usable again when the GroupBox is re-enabled unless they were disabled
    ''' themselves.
    ''' </summary>
    Friend WithEvents gbPowerQualityDrm As System.Windows.Forms.GroupBox
    Friend WithEvents lblDrmSource As System.Windows.Forms.Label
    Friend WithEvents cbDrmSource As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblDrmMode As System.Windows.Forms.Label
    Friend WithEvents cbDrmMode As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblDrm3ReactivePower As System.Windows.Forms.Label
    Friend WithEvents nudDrm3ReactivePower As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDrm7ReactivePower As System.Windows.Forms.Label
    Friend WithEvents lblDrm3ReactivePowerRange As System.Windows.Forms.Label
    Friend WithEvents nudDrm7ReactivePower As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDrm7ReactivePowerRange As System.Windows.Forms.Label
    Friend WithEvents gbPowerQualityVoltageBalance As System.Windows.Forms.GroupBox
    Friend WithEvents lblVoltageBalanceMode As System.Windows.Forms.Label
    Friend WithEvents cbVoltageBalanceMode As SP_LINK.AntiScrollComboBox
    Friend WithEvents gbPowerQualityCos As System.Windows.Forms.GroupBox
    Friend WithEvents cbCosPowerFactorEnd As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblCosPowerFactorEnd As System.Windows.Forms.Label
    ''' <summary>
    ''' DecimalPlaces only affects how a NumericUpDown shows its number, while Value is a Decimal
    ''' that keeps the digits assigned to it, so a value with more digits than are shown is read
    ''' back unchanged.
    ''' </summary>
    Friend WithEvents nudCosPowerFactorEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCosPowerFactorEndRange As System.Windows.Forms.Label
    Friend WithEvents lblCosMode As System.Windows.Forms.Label
    Friend WithEvents cbCosMode As SP_LINK.AntiScrollComboBox
    Friend WithEvents lblVoltWattMode As System.Windows.Forms.Label
    Friend WithEvents cbVoltWattMode As SP_LINK.AntiScrollComboBox
    ''' <summary>
    ''' Increment sets how far one press of the up or down arrow moves Value, and the result stops
    ''' at Minimum or Maximum rather than wrapping past either limit.
    ''' </summary>
    Friend WithEvents nudVoltWattVoltageStop As System.Windows.Forms.NumericUpDown
End Class
