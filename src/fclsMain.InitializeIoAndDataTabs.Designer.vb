Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates and places the controls of the tabSystem page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabSystem()
        Me.tabSystem.SuspendLayout()
        Me.PnlSystemTab.SuspendLayout()
        Me.gbPowerUpMode.SuspendLayout()
        Me.gbKacoMode.SuspendLayout()
        Me.gbKacoExportPreTrip.SuspendLayout()
        Me.gbMultipleChargers.SuspendLayout()
        Me.gbMultiplePhase.SuspendLayout()
        Me.gbParallelConnectMode.SuspendLayout()
        Me.gbStringInverterL1.SuspendLayout()
        Me.gbStringInverter_L4.SuspendLayout()
        Me.gbStringInverter_L3.SuspendLayout()
        Me.gbStringInverter_L2.SuspendLayout()
        Me.gbDcCoupling.SuspendLayout()
        Me.gbGenericAcCoupling.SuspendLayout()
        Me.gbTime.SuspendLayout()
        Me.gbAlarm.SuspendLayout()
        Me.gbAutoFaultRecovery.SuspendLayout()
        Me.gbCommunication.SuspendLayout()
        'tabSystem
        Me.tabSystem.Controls.Add(Me.PnlSystemTab)
        Me.tabSystem.Location = New System.Drawing.Point(4, 22)
        Me.tabSystem.Name = "tabSystem"
        Me.tabSystem.Size = New System.Drawing.Size(978, 442)
        Me.tabSystem.Text = "System"
        'PnlSystemTab
        Me.PnlSystemTab.AutoScroll = True
        Me.PnlSystemTab.Controls.Add(Me.gbPowerUpMode)
        Me.PnlSystemTab.Controls.Add(Me.gbKacoMode)
        Me.PnlSystemTab.Controls.Add(Me.gbMultipleChargers)
        Me.PnlSystemTab.Controls.Add(Me.gbMultiplePhase)
        Me.PnlSystemTab.Controls.Add(Me.gbParallelConnectMode)
        Me.PnlSystemTab.Controls.Add(Me.gbStringInverterL1)
        Me.PnlSystemTab.Controls.Add(Me.gbStringInverter_L4)
        Me.PnlSystemTab.Controls.Add(Me.gbStringInverter_L3)
        Me.PnlSystemTab.Controls.Add(Me.gbStringInverter_L2)
        Me.PnlSystemTab.Controls.Add(Me.gbDcCoupling)
        Me.PnlSystemTab.Controls.Add(Me.gbGenericAcCoupling)
        Me.PnlSystemTab.Controls.Add(Me.gbTime)
        Me.PnlSystemTab.Controls.Add(Me.gbAlarm)
        Me.PnlSystemTab.Controls.Add(Me.gbAutoFaultRecovery)
        Me.PnlSystemTab.Controls.Add(Me.gbCommunication)
        Me.PnlSystemTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlSystemTab.Location = New System.Drawing.Point(0, 0)
        Me.PnlSystemTab.Name = "PnlSystemTab"
        Me.PnlSystemTab.Size = New System.Drawing.Size(978, 442)
        Me.PnlSystemTab.TabIndex = 0
        'gbPowerUpMode
        Me.gbPowerUpMode.Controls.Add(Me.lblPowerUpMode)
        Me.gbPowerUpMode.Controls.Add(Me.cbPowerUpMode)
        Me.gbPowerUpMode.Location = New System.Drawing.Point(3, 3)
        Me.gbPowerUpMode.Name = "gbPowerUpMode"
        Me.gbPowerUpMode.Size = New System.Drawing.Size(202, 49)
        Me.gbPowerUpMode.TabIndex = 0
        Me.gbPowerUpMode.Text = "Power Up Mode"
        'lblPowerUpMode
        Me.lblPowerUpMode.AutoSize = True
        Me.lblPowerUpMode.Location = New System.Drawing.Point(8, 24)
        Me.lblPowerUpMode.Name = "lblPowerUpMode"
        Me.lblPowerUpMode.Text = "Power Up Mode"
        'cbPowerUpMode
        Me.cbPowerUpMode.Items.AddRange(New Object() {"Idle", "On"})
        Me.cbPowerUpMode.Location = New System.Drawing.Point(104, 20)
        Me.cbPowerUpMode.Name = "cbPowerUpMode"
        Me.cbPowerUpMode.Size = New System.Drawing.Size(90, 21)
        Me.cbPowerUpMode.TabIndex = 1
        'gbKacoMode
        Me.gbKacoMode.Controls.Add(Me.lblIslandingPowerLimitRange)
        Me.gbKacoMode.Controls.Add(Me.cbIslandingPowerLimitUnits)
        Me.gbKacoMode.Controls.Add(Me.nudIslandingPowerLimit)
        Me.gbKacoMode.Controls.Add(Me.gbKacoExportPreTrip)
        Me.gbKacoMode.Controls.Add(Me.lblIslandingPowerLimit)
        Me.gbKacoMode.Location = New System.Drawing.Point(205, 80)
        Me.gbKacoMode.Name = "gbKacoMode"
        Me.gbKacoMode.Size = New System.Drawing.Size(580, 155)
        Me.gbKacoMode.TabIndex = 1
        Me.gbKacoMode.Text = "AC Coupled Inverter"
        'lblIslandingPowerLimitRange
        Me.lblIslandingPowerLimitRange.AutoSize = True
        Me.lblIslandingPowerLimitRange.Location = New System.Drawing.Point(334, 24)
        Me.lblIslandingPowerLimitRange.Name = "lblIslandingPowerLimitRange"
        Me.lblIslandingPowerLimitRange.Text = "[0.0 - 1000.0 kW]"
        'cbIslandingPowerLimitUnits
        Me.cbIslandingPowerLimitUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIslandingPowerLimitUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbIslandingPowerLimitUnits.Location = New System.Drawing.Point(238, 20)
        Me.cbIslandingPowerLimitUnits.Name = "cbIslandingPowerLimitUnits"
        Me.cbIslandingPowerLimitUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbIslandingPowerLimitUnits.TabIndex = 1
        'nudIslandingPowerLimit
        Me.nudIslandingPowerLimit.DecimalPlaces = 1
        Me.nudIslandingPowerLimit.Increment = 0.1D
        Me.nudIslandingPowerLimit.Location = New System.Drawing.Point(157, 20)
        Me.nudIslandingPowerLimit.Maximum = 1000D
        Me.nudIslandingPowerLimit.Name = "nudIslandingPowerLimit"
        Me.nudIslandingPowerLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudIslandingPowerLimit.TabIndex = 2
        'gbKacoExportPreTrip
        Me.gbKacoExportPreTrip.Controls.Add(Me.cbKacoExportPreTripPowerLimitUnits)
        Me.gbKacoExportPreTrip.Controls.Add(Me.lblKacoExportPreTripPowerLimitRange)
        Me.gbKacoExportPreTrip.Controls.Add(Me.cbKacoExportPreTripDirection)
        Me.gbKacoExportPreTrip.Controls.Add(Me.lblKacoExportPreTripDirection)
        Me.gbKacoExportPreTrip.Controls.Add(Me.lblKacoExportPreTripPowerLimit)
        Me.gbKacoExportPreTrip.Controls.Add(Me.nudKacoExportPreTripPowerLimit)
        Me.gbKacoExportPreTrip.Controls.Add(Me.lblKacoExportPreTripTime)
        Me.gbKacoExportPreTrip.Controls.Add(Me.nudKacoExportPreTripTime)
        Me.gbKacoExportPreTrip.Location = New System.Drawing.Point(8, 47)
        Me.gbKacoExportPreTrip.Name = "gbKacoExportPreTrip"
        Me.gbKacoExportPreTrip.Size = New System.Drawing.Size(564, 100)
        Me.gbKacoExportPreTrip.TabIndex = 3
        Me.gbKacoExportPreTrip.Text = "AC Coupled Export Pre Trip"
        'cbKacoExportPreTripPowerLimitUnits
        Me.cbKacoExportPreTripPowerLimitUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKacoExportPreTripPowerLimitUnits.Items.AddRange(New Object() {"kW", "A", "kVA"})
        Me.cbKacoExportPreTripPowerLimitUnits.Location = New System.Drawing.Point(350, 20)
        Me.cbKacoExportPreTripPowerLimitUnits.Name = "cbKacoExportPreTripPowerLimitUnits"
        Me.cbKacoExportPreTripPowerLimitUnits.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoExportPreTripPowerLimitUnits.TabIndex = 0
        'lblKacoExportPreTripPowerLimitRange
        Me.lblKacoExportPreTripPowerLimitRange.AutoSize = True
        Me.lblKacoExportPreTripPowerLimitRange.Location = New System.Drawing.Point(446, 24)
        Me.lblKacoExportPreTripPowerLimitRange.Name = "lblKacoExportPreTripPowerLimitRange"
        Me.lblKacoExportPreTripPowerLimitRange.Text = "[0.0 - 250.0 kW]"
        'cbKacoExportPreTripDirection
        Me.cbKacoExportPreTripDirection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKacoExportPreTripDirection.Items.AddRange(New Object() {"Export", "Import"})
        Me.cbKacoExportPreTripDirection.Location = New System.Drawing.Point(269, 46)
        Me.cbKacoExportPreTripDirection.Name = "cbKacoExportPreTripDirection"
        Me.cbKacoExportPreTripDirection.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoExportPreTripDirection.TabIndex = 2
        'lblKacoExportPreTripDirection
        Me.lblKacoExportPreTripDirection.AutoSize = True
        Me.lblKacoExportPreTripDirection.Location = New System.Drawing.Point(8, 50)
        Me.lblKacoExportPreTripDirection.Name = "lblKacoExportPreTripDirection"
        Me.lblKacoExportPreTripDirection.Text = "AC Coupled Export Pre Trip Direction"
        'lblKacoExportPreTripPowerLimit
        Me.lblKacoExportPreTripPowerLimit.AutoSize = True
        Me.lblKacoExportPreTripPowerLimit.Location = New System.Drawing.Point(8, 24)
        Me.lblKacoExportPreTripPowerLimit.Name = "lblKacoExportPreTripPowerLimit"
        Me.lblKacoExportPreTripPowerLimit.Text = "AC Coupled Export Pre Trip Power Limit"
        'nudKacoExportPreTripPowerLimit
        Me.nudKacoExportPreTripPowerLimit.DecimalPlaces = 1
        Me.nudKacoExportPreTripPowerLimit.Increment = 0.1D
        Me.nudKacoExportPreTripPowerLimit.Location = New System.Drawing.Point(269, 20)
        Me.nudKacoExportPreTripPowerLimit.Maximum = 250D
        Me.nudKacoExportPreTripPowerLimit.Name = "nudKacoExportPreTripPowerLimit"
        Me.nudKacoExportPreTripPowerLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudKacoExportPreTripPowerLimit.TabIndex = 5
        'lblKacoExportPreTripTime
        Me.lblKacoExportPreTripTime.AutoSize = True
        Me.lblKacoExportPreTripTime.Location = New System.Drawing.Point(8, 75)
        Me.lblKacoExportPreTripTime.Name = "lblKacoExportPreTripTime"
        Me.lblKacoExportPreTripTime.Text = "AC Coupled Export Pre Trip Time"
        'nudKacoExportPreTripTime
        Me.nudKacoExportPreTripTime.Location = New System.Drawing.Point(269, 72)
        Me.nudKacoExportPreTripTime.Maximum = 600D
        Me.nudKacoExportPreTripTime.Name = "nudKacoExportPreTripTime"
        Me.nudKacoExportPreTripTime.Size = New System.Drawing.Size(75, 20)
        Me.nudKacoExportPreTripTime.TabIndex = 7
        'lblIslandingPowerLimit
        Me.lblIslandingPowerLimit.AutoSize = True
        Me.lblIslandingPowerLimit.Location = New System.Drawing.Point(8, 24)
        Me.lblIslandingPowerLimit.Name = "lblIslandingPowerLimit"
        Me.lblIslandingPowerLimit.Text = "Islanding Power Limit"
        'gbMultipleChargers
        Me.gbMultipleChargers.Controls.Add(Me.lblMultipleChargers)
        Me.gbMultipleChargers.Controls.Add(Me.cbMultipleChargers)
        Me.gbMultipleChargers.Location = New System.Drawing.Point(3, 241)
        Me.gbMultipleChargers.Name = "gbMultipleChargers"
        Me.gbMultipleChargers.Size = New System.Drawing.Size(229, 49)
        Me.gbMultipleChargers.TabIndex = 2
        Me.gbMultipleChargers.Text = "Multiple Chargers"
        'lblMultipleChargers
        Me.lblMultipleChargers.AutoSize = True
        Me.lblMultipleChargers.Location = New System.Drawing.Point(8, 24)
        Me.lblMultipleChargers.Name = "lblMultipleChargers"
        Me.lblMultipleChargers.Text = "Multiple Chargers"
        'cbMultipleChargers
        Me.cbMultipleChargers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMultipleChargers.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbMultipleChargers.Location = New System.Drawing.Point(131, 20)
        Me.cbMultipleChargers.Name = "cbMultipleChargers"
        Me.cbMultipleChargers.Size = New System.Drawing.Size(90, 21)
        Me.cbMultipleChargers.TabIndex = 1
        'gbMultiplePhase
        Me.gbMultiplePhase.Controls.Add(Me.lblMultiplePhase)
        Me.gbMultiplePhase.Controls.Add(Me.lblPhaseLabel)
        Me.gbMultiplePhase.Controls.Add(Me.cbMultiplePhase)
        Me.gbMultiplePhase.Location = New System.Drawing.Point(232, 241)
        Me.gbMultiplePhase.Name = "gbMultiplePhase"
        Me.gbMultiplePhase.Size = New System.Drawing.Size(231, 67)
        Me.gbMultiplePhase.TabIndex = 3
        Me.gbMultiplePhase.Text = "Multiple Phase"
        'lblMultiplePhase
        Me.lblMultiplePhase.AutoSize = True
        Me.lblMultiplePhase.Location = New System.Drawing.Point(8, 24)
        Me.lblMultiplePhase.Name = "lblMultiplePhase"
        Me.lblMultiplePhase.Text = "Multiple Phase"
        'lblPhaseLabel
        Me.lblPhaseLabel.AutoSize = True
        Me.lblPhaseLabel.Location = New System.Drawing.Point(8, 46)
        Me.lblPhaseLabel.Name = "lblPhaseLabel"
        Me.lblPhaseLabel.Text = "Phase Label"
        'cbMultiplePhase
        Me.cbMultiplePhase.Items.AddRange(New Object() {"Disabled", "L1-Primary", "L2-Secondary", "L3-Secondary"})
        Me.cbMultiplePhase.Location = New System.Drawing.Point(111, 20)
        Me.cbMultiplePhase.Name = "cbMultiplePhase"
        Me.cbMultiplePhase.Size = New System.Drawing.Size(112, 21)
        Me.cbMultiplePhase.TabIndex = 2
        'gbParallelConnectMode
        Me.gbParallelConnectMode.Controls.Add(Me.cbParallelConnectMode)
        Me.gbParallelConnectMode.Controls.Add(Me.lblParallelConnectMode)
        Me.gbParallelConnectMode.Location = New System.Drawing.Point(463, 241)
        Me.gbParallelConnectMode.Name = "gbParallelConnectMode"
        Me.gbParallelConnectMode.Size = New System.Drawing.Size(310, 49)
        Me.gbParallelConnectMode.TabIndex = 4
        Me.gbParallelConnectMode.Text = "Parallel Connect Mode"
        'cbParallelConnectMode
        Me.cbParallelConnectMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbParallelConnectMode.Items.AddRange(New Object() {"Disabled", "Master", "Slave L1", "Slave L2", "Slave L3", "Slave Split Phase"})
        Me.cbParallelConnectMode.Location = New System.Drawing.Point(157, 20)
        Me.cbParallelConnectMode.Name = "cbParallelConnectMode"
        Me.cbParallelConnectMode.Size = New System.Drawing.Size(145, 21)
        Me.cbParallelConnectMode.TabIndex = 0
        'lblParallelConnectMode
        Me.lblParallelConnectMode.AutoSize = True
        Me.lblParallelConnectMode.Location = New System.Drawing.Point(8, 24)
        Me.lblParallelConnectMode.Name = "lblParallelConnectMode"
        Me.lblParallelConnectMode.Text = "Parallel Connect Mode"
        'gbStringInverterL1
        Me.gbStringInverterL1.Controls.Add(Me.lblKacoPort)
        Me.gbStringInverterL1.Controls.Add(Me.cbKacoPort)
        Me.gbStringInverterL1.Controls.Add(Me.cbKacoFallback)
        Me.gbStringInverterL1.Controls.Add(Me.lblKacoFallback)
        Me.gbStringInverterL1.Controls.Add(Me.lblNumberOfKacocsConnectedRange)
        Me.gbStringInverterL1.Controls.Add(Me.lblNumberOfKacosConnected)
        Me.gbStringInverterL1.Controls.Add(Me.nudNumberOfKacosConnected)
        Me.gbStringInverterL1.Location = New System.Drawing.Point(463, 296)
        Me.gbStringInverterL1.Name = "gbStringInverterL1"
        Me.gbStringInverterL1.Size = New System.Drawing.Size(422, 100)
        Me.gbStringInverterL1.TabIndex = 5
        Me.gbStringInverterL1.Text = "String Inverter L1"
        'lblKacoPort
        Me.lblKacoPort.AutoSize = True
        Me.lblKacoPort.Location = New System.Drawing.Point(8, 24)
        Me.lblKacoPort.Name = "lblKacoPort"
        Me.lblKacoPort.Text = "AC Coupled Port"
        'cbKacoPort
        Me.cbKacoPort.Items.AddRange(New Object() {"Disabled"})
        Me.cbKacoPort.Location = New System.Drawing.Point(282, 20)
        Me.cbKacoPort.Name = "cbKacoPort"
        Me.cbKacoPort.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoPort.TabIndex = 1
        'cbKacoFallback
        Me.cbKacoFallback.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKacoFallback.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbKacoFallback.Location = New System.Drawing.Point(282, 46)
        Me.cbKacoFallback.Name = "cbKacoFallback"
        Me.cbKacoFallback.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoFallback.TabIndex = 2
        'lblKacoFallback
        Me.lblKacoFallback.AutoSize = True
        Me.lblKacoFallback.Location = New System.Drawing.Point(8, 50)
        Me.lblKacoFallback.Name = "lblKacoFallback"
        Me.lblKacoFallback.Text = "AC Coupled Fallback"
        'lblNumberOfKacocsConnectedRange
        Me.lblNumberOfKacocsConnectedRange.AutoSize = True
        Me.lblNumberOfKacocsConnectedRange.Location = New System.Drawing.Point(363, 75)
        Me.lblNumberOfKacocsConnectedRange.Name = "lblNumberOfKacocsConnectedRange"
        Me.lblNumberOfKacocsConnectedRange.Text = "[0 - 5]"
        'lblNumberOfKacosConnected
        Me.lblNumberOfKacosConnected.AutoSize = True
        Me.lblNumberOfKacosConnected.Location = New System.Drawing.Point(8, 75)
        Me.lblNumberOfKacosConnected.Name = "lblNumberOfKacosConnected"
        Me.lblNumberOfKacosConnected.Text = "Number Of AC Coupled Inverters Connected"
        'nudNumberOfKacosConnected
        Me.nudNumberOfKacosConnected.Location = New System.Drawing.Point(282, 72)
        Me.nudNumberOfKacosConnected.Maximum = 5D
        Me.nudNumberOfKacosConnected.Name = "nudNumberOfKacosConnected"
        Me.nudNumberOfKacosConnected.Size = New System.Drawing.Size(75, 20)
        Me.nudNumberOfKacosConnected.TabIndex = 6
        'gbStringInverter_L4
        Me.gbStringInverter_L4.Controls.Add(Me.lblKacoPort_L4)
        Me.gbStringInverter_L4.Controls.Add(Me.cbKacoPort_L4)
        Me.gbStringInverter_L4.Controls.Add(Me.cbKacoFallback_L4)
        Me.gbStringInverter_L4.Controls.Add(Me.nudNumberOfKacosConnected_L4)
        Me.gbStringInverter_L4.Controls.Add(Me.lblNumberOfKacosConnected_L4)
        Me.gbStringInverter_L4.Controls.Add(Me.lblKacoFallback_L4)
        Me.gbStringInverter_L4.Controls.Add(Me.lblNumberOfKacocsConnectedRange_L4)
        Me.gbStringInverter_L4.Location = New System.Drawing.Point(3, 314)
        Me.gbStringInverter_L4.Name = "gbStringInverter_L4"
        Me.gbStringInverter_L4.Size = New System.Drawing.Size(442, 100)
        Me.gbStringInverter_L4.TabIndex = 6
        Me.gbStringInverter_L4.Text = "String Inverter L4"
        'lblKacoPort_L4
        Me.lblKacoPort_L4.AutoSize = True
        Me.lblKacoPort_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblKacoPort_L4.Name = "lblKacoPort_L4"
        Me.lblKacoPort_L4.Text = "AC Coupled Port L4"
        'cbKacoPort_L4
        Me.cbKacoPort_L4.Items.AddRange(New Object() {"Disabled"})
        Me.cbKacoPort_L4.Location = New System.Drawing.Point(302, 20)
        Me.cbKacoPort_L4.Name = "cbKacoPort_L4"
        Me.cbKacoPort_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoPort_L4.TabIndex = 1
        'cbKacoFallback_L4
        Me.cbKacoFallback_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKacoFallback_L4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbKacoFallback_L4.Location = New System.Drawing.Point(302, 46)
        Me.cbKacoFallback_L4.Name = "cbKacoFallback_L4"
        Me.cbKacoFallback_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoFallback_L4.TabIndex = 2
        'nudNumberOfKacosConnected_L4
        Me.nudNumberOfKacosConnected_L4.Location = New System.Drawing.Point(302, 72)
        Me.nudNumberOfKacosConnected_L4.Maximum = 5D
        Me.nudNumberOfKacosConnected_L4.Name = "nudNumberOfKacosConnected_L4"
        Me.nudNumberOfKacosConnected_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudNumberOfKacosConnected_L4.TabIndex = 3
        'lblNumberOfKacosConnected_L4
        Me.lblNumberOfKacosConnected_L4.AutoSize = True
        Me.lblNumberOfKacosConnected_L4.Location = New System.Drawing.Point(8, 75)
        Me.lblNumberOfKacosConnected_L4.Name = "lblNumberOfKacosConnected_L4"
        Me.lblNumberOfKacosConnected_L4.Text = "Number Of AC Coupled Inverters Connected L4"
        'lblKacoFallback_L4
        Me.lblKacoFallback_L4.AutoSize = True
        Me.lblKacoFallback_L4.Location = New System.Drawing.Point(8, 50)
        Me.lblKacoFallback_L4.Name = "lblKacoFallback_L4"
        Me.lblKacoFallback_L4.Text = "AC Coupled Fallback L4"
        'lblNumberOfKacocsConnectedRange_L4
        Me.lblNumberOfKacocsConnectedRange_L4.AutoSize = True
        Me.lblNumberOfKacocsConnectedRange_L4.Location = New System.Drawing.Point(383, 75)
        Me.lblNumberOfKacocsConnectedRange_L4.Name = "lblNumberOfKacocsConnectedRange_L4"
        Me.lblNumberOfKacocsConnectedRange_L4.Text = "[0 - 5]"
        'gbStringInverter_L3
        Me.gbStringInverter_L3.Controls.Add(Me.lblKacoPort_L3)
        Me.gbStringInverter_L3.Controls.Add(Me.cbKacoPort_L3)
        Me.gbStringInverter_L3.Controls.Add(Me.nudNumberOfKacosConnected_L3)
        Me.gbStringInverter_L3.Controls.Add(Me.lblKacoFallback_L3)
        Me.gbStringInverter_L3.Controls.Add(Me.lblNumberOfKacocsConnectedRange_L3)
        Me.gbStringInverter_L3.Controls.Add(Me.lblNumberOfKacosConnected_L3)
        Me.gbStringInverter_L3.Controls.Add(Me.cbKacoFallback_L3)
        Me.gbStringInverter_L3.Location = New System.Drawing.Point(445, 402)
        Me.gbStringInverter_L3.Name = "gbStringInverter_L3"
        Me.gbStringInverter_L3.Size = New System.Drawing.Size(442, 100)
        Me.gbStringInverter_L3.TabIndex = 7
        Me.gbStringInverter_L3.Text = "String Inverter L3"
        'lblKacoPort_L3
        Me.lblKacoPort_L3.AutoSize = True
        Me.lblKacoPort_L3.Location = New System.Drawing.Point(8, 24)
        Me.lblKacoPort_L3.Name = "lblKacoPort_L3"
        Me.lblKacoPort_L3.Text = "AC Coupled Port L3"
        'cbKacoPort_L3
        Me.cbKacoPort_L3.Items.AddRange(New Object() {"Disabled"})
        Me.cbKacoPort_L3.Location = New System.Drawing.Point(302, 20)
        Me.cbKacoPort_L3.Name = "cbKacoPort_L3"
        Me.cbKacoPort_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoPort_L3.TabIndex = 1
        'nudNumberOfKacosConnected_L3
        Me.nudNumberOfKacosConnected_L3.Location = New System.Drawing.Point(302, 46)
        Me.nudNumberOfKacosConnected_L3.Maximum = 5D
        Me.nudNumberOfKacosConnected_L3.Name = "nudNumberOfKacosConnected_L3"
        Me.nudNumberOfKacosConnected_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudNumberOfKacosConnected_L3.TabIndex = 2
        'lblKacoFallback_L3
        Me.lblKacoFallback_L3.AutoSize = True
        Me.lblKacoFallback_L3.Location = New System.Drawing.Point(8, 75)
        Me.lblKacoFallback_L3.Name = "lblKacoFallback_L3"
        Me.lblKacoFallback_L3.Text = "AC Coupled Fallback L3"
        'lblNumberOfKacocsConnectedRange_L3
        Me.lblNumberOfKacocsConnectedRange_L3.AutoSize = True
        Me.lblNumberOfKacocsConnectedRange_L3.Location = New System.Drawing.Point(383, 49)
        Me.lblNumberOfKacocsConnectedRange_L3.Name = "lblNumberOfKacocsConnectedRange_L3"
        Me.lblNumberOfKacocsConnectedRange_L3.Text = "[0 - 5]"
        'lblNumberOfKacosConnected_L3
        Me.lblNumberOfKacosConnected_L3.AutoSize = True
        Me.lblNumberOfKacosConnected_L3.Location = New System.Drawing.Point(8, 49)
        Me.lblNumberOfKacosConnected_L3.Name = "lblNumberOfKacosConnected_L3"
        Me.lblNumberOfKacosConnected_L3.Text = "Number Of AC Coupled Inverters Connected L3"
        'cbKacoFallback_L3
        Me.cbKacoFallback_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKacoFallback_L3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbKacoFallback_L3.Location = New System.Drawing.Point(302, 71)
        Me.cbKacoFallback_L3.Name = "cbKacoFallback_L3"
        Me.cbKacoFallback_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoFallback_L3.TabIndex = 6
        'gbStringInverter_L2
        Me.gbStringInverter_L2.Controls.Add(Me.lblKacoPort_L2)
        Me.gbStringInverter_L2.Controls.Add(Me.cbKacoPort_L2)
        Me.gbStringInverter_L2.Controls.Add(Me.lblKacoFallback_L2)
        Me.gbStringInverter_L2.Controls.Add(Me.lblNumberOfKacosConnected_L2)
        Me.gbStringInverter_L2.Controls.Add(Me.cbKacoFallback_L2)
        Me.gbStringInverter_L2.Controls.Add(Me.lblNumberOfKacocsConnectedRange_L2)
        Me.gbStringInverter_L2.Controls.Add(Me.nudNumberOfKacosConnected_L2)
        Me.gbStringInverter_L2.Location = New System.Drawing.Point(3, 420)
        Me.gbStringInverter_L2.Name = "gbStringInverter_L2"
        Me.gbStringInverter_L2.Size = New System.Drawing.Size(442, 100)
        Me.gbStringInverter_L2.TabIndex = 8
        Me.gbStringInverter_L2.Text = "String Inverter L2"
        'lblKacoPort_L2
        Me.lblKacoPort_L2.AutoSize = True
        Me.lblKacoPort_L2.Location = New System.Drawing.Point(8, 24)
        Me.lblKacoPort_L2.Name = "lblKacoPort_L2"
        Me.lblKacoPort_L2.Text = "AC Coupled Port L2"
        'cbKacoPort_L2
        Me.cbKacoPort_L2.Items.AddRange(New Object() {"Disabled"})
        Me.cbKacoPort_L2.Location = New System.Drawing.Point(302, 20)
        Me.cbKacoPort_L2.Name = "cbKacoPort_L2"
        Me.cbKacoPort_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoPort_L2.TabIndex = 1
        'lblKacoFallback_L2
        Me.lblKacoFallback_L2.AutoSize = True
        Me.lblKacoFallback_L2.Location = New System.Drawing.Point(8, 50)
        Me.lblKacoFallback_L2.Name = "lblKacoFallback_L2"
        Me.lblKacoFallback_L2.Text = "AC Coupled Fallback L2"
        'lblNumberOfKacosConnected_L2
        Me.lblNumberOfKacosConnected_L2.AutoSize = True
        Me.lblNumberOfKacosConnected_L2.Location = New System.Drawing.Point(8, 75)
        Me.lblNumberOfKacosConnected_L2.Name = "lblNumberOfKacosConnected_L2"
        Me.lblNumberOfKacosConnected_L2.Text = "Number Of AC Coupled Inverters Connected L2"
        'cbKacoFallback_L2
        Me.cbKacoFallback_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKacoFallback_L2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbKacoFallback_L2.Location = New System.Drawing.Point(302, 46)
        Me.cbKacoFallback_L2.Name = "cbKacoFallback_L2"
        Me.cbKacoFallback_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbKacoFallback_L2.TabIndex = 4
        'lblNumberOfKacocsConnectedRange_L2
        Me.lblNumberOfKacocsConnectedRange_L2.AutoSize = True
        Me.lblNumberOfKacocsConnectedRange_L2.Location = New System.Drawing.Point(383, 75)
        Me.lblNumberOfKacocsConnectedRange_L2.Name = "lblNumberOfKacocsConnectedRange_L2"
        Me.lblNumberOfKacocsConnectedRange_L2.Text = "[0 - 5]"
        'nudNumberOfKacosConnected_L2
        Me.nudNumberOfKacosConnected_L2.Location = New System.Drawing.Point(302, 72)
        Me.nudNumberOfKacosConnected_L2.Maximum = 5D
        Me.nudNumberOfKacosConnected_L2.Name = "nudNumberOfKacosConnected_L2"
        Me.nudNumberOfKacosConnected_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudNumberOfKacosConnected_L2.TabIndex = 6
        'gbDcCoupling
        Me.gbDcCoupling.Controls.Add(Me.lblMpptNumberRange)
        Me.gbDcCoupling.Controls.Add(Me.lblMpptModel)
        Me.gbDcCoupling.Controls.Add(Me.lblMpptNumber)
        Me.gbDcCoupling.Controls.Add(Me.nudMpptNumber)
        Me.gbDcCoupling.Controls.Add(Me.cbMpptModel)
        Me.gbDcCoupling.Location = New System.Drawing.Point(205, 3)
        Me.gbDcCoupling.Name = "gbDcCoupling"
        Me.gbDcCoupling.Size = New System.Drawing.Size(237, 74)
        Me.gbDcCoupling.TabIndex = 9
        Me.gbDcCoupling.Text = "DC Coupling"
        'lblMpptNumberRange
        Me.lblMpptNumberRange.AutoSize = True
        Me.lblMpptNumberRange.Location = New System.Drawing.Point(172, 23)
        Me.lblMpptNumberRange.Name = "lblMpptNumberRange"
        Me.lblMpptNumberRange.Text = "[0 - 10]"
        'lblMpptModel
        Me.lblMpptModel.AutoSize = True
        Me.lblMpptModel.Location = New System.Drawing.Point(8, 49)
        Me.lblMpptModel.Name = "lblMpptModel"
        Me.lblMpptModel.Text = "MPPT Model"
        'lblMpptNumber
        Me.lblMpptNumber.AutoSize = True
        Me.lblMpptNumber.Location = New System.Drawing.Point(8, 23)
        Me.lblMpptNumber.Name = "lblMpptNumber"
        Me.lblMpptNumber.Text = "MPPT Number"
        'nudMpptNumber
        Me.nudMpptNumber.Location = New System.Drawing.Point(91, 20)
        Me.nudMpptNumber.Maximum = 10D
        Me.nudMpptNumber.Name = "nudMpptNumber"
        Me.nudMpptNumber.Size = New System.Drawing.Size(75, 20)
        Me.nudMpptNumber.TabIndex = 3
        'cbMpptModel
        Me.cbMpptModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMpptModel.Items.AddRange(New Object() {"Disabled", "Morningstar"})
        Me.cbMpptModel.Location = New System.Drawing.Point(91, 45)
        Me.cbMpptModel.Name = "cbMpptModel"
        Me.cbMpptModel.Size = New System.Drawing.Size(105, 21)
        Me.cbMpptModel.TabIndex = 4
        'gbGenericAcCoupling
        Me.gbGenericAcCoupling.Controls.Add(Me.cbGenericAcCoupling)
        Me.gbGenericAcCoupling.Controls.Add(Me.lblGenericAcCoupling)
        Me.gbGenericAcCoupling.Location = New System.Drawing.Point(682, 508)
        Me.gbGenericAcCoupling.Name = "gbGenericAcCoupling"
        Me.gbGenericAcCoupling.Size = New System.Drawing.Size(242, 49)
        Me.gbGenericAcCoupling.TabIndex = 10
        Me.gbGenericAcCoupling.Text = "Generic AC Coupling"
        'cbGenericAcCoupling
        Me.cbGenericAcCoupling.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGenericAcCoupling.Location = New System.Drawing.Point(144, 20)
        Me.cbGenericAcCoupling.Name = "cbGenericAcCoupling"
        Me.cbGenericAcCoupling.Size = New System.Drawing.Size(90, 21)
        Me.cbGenericAcCoupling.TabIndex = 0
        'lblGenericAcCoupling
        Me.lblGenericAcCoupling.AutoSize = True
        Me.lblGenericAcCoupling.Location = New System.Drawing.Point(8, 24)
        Me.lblGenericAcCoupling.Name = "lblGenericAcCoupling"
        Me.lblGenericAcCoupling.Text = "Generic AC Coupling"
        'gbTime
        Me.gbTime.Controls.Add(Me.cbDetailedDataLogInterval)
        Me.gbTime.Controls.Add(Me.dtpYearToDateRollOverDate)
        Me.gbTime.Controls.Add(Me.lblYearToDateRollOverDate)
        Me.gbTime.Controls.Add(Me.lblDetailedDataLogInterval)
        Me.gbTime.Controls.Add(Me.lblYearToDateRollOverDateRange)
        Me.gbTime.Location = New System.Drawing.Point(3, 526)
        Me.gbTime.Name = "gbTime"
        Me.gbTime.Size = New System.Drawing.Size(315, 74)
        Me.gbTime.TabIndex = 11
        Me.gbTime.Text = "Time"
        'cbDetailedDataLogInterval
        Me.cbDetailedDataLogInterval.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDetailedDataLogInterval.Items.AddRange(New Object() {"1 min", "5 min", "10 min", "15 min", "30 min"})
        Me.cbDetailedDataLogInterval.Location = New System.Drawing.Point(197, 20)
        Me.cbDetailedDataLogInterval.Name = "cbDetailedDataLogInterval"
        Me.cbDetailedDataLogInterval.Size = New System.Drawing.Size(90, 21)
        Me.cbDetailedDataLogInterval.TabIndex = 0
        'dtpYearToDateRollOverDate
        Me.dtpYearToDateRollOverDate.CustomFormat = "dd MMMM"
        Me.dtpYearToDateRollOverDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpYearToDateRollOverDate.Location = New System.Drawing.Point(197, 46)
        Me.dtpYearToDateRollOverDate.Name = "dtpYearToDateRollOverDate"
        Me.dtpYearToDateRollOverDate.Size = New System.Drawing.Size(100, 20)
        Me.dtpYearToDateRollOverDate.TabIndex = 1
        'lblYearToDateRollOverDate
        Me.lblYearToDateRollOverDate.AutoSize = True
        Me.lblYearToDateRollOverDate.Location = New System.Drawing.Point(8, 49)
        Me.lblYearToDateRollOverDate.Name = "lblYearToDateRollOverDate"
        Me.lblYearToDateRollOverDate.Text = "Year To Date Roll Over Date"
        'lblDetailedDataLogInterval
        Me.lblDetailedDataLogInterval.AutoSize = True
        Me.lblDetailedDataLogInterval.Location = New System.Drawing.Point(8, 24)
        Me.lblDetailedDataLogInterval.Name = "lblDetailedDataLogInterval"
        Me.lblDetailedDataLogInterval.Text = "Detailed Data Log Interval"
        'lblYearToDateRollOverDateRange
        Me.lblYearToDateRollOverDateRange.AutoSize = True
        Me.lblYearToDateRollOverDateRange.Location = New System.Drawing.Point(303, 49)
        Me.lblYearToDateRollOverDateRange.Name = "lblYearToDateRollOverDateRange"
        'gbAlarm
        Me.gbAlarm.Controls.Add(Me.lblGridFailBeeper)
        Me.gbAlarm.Controls.Add(Me.cbBeeperControl)
        Me.gbAlarm.Controls.Add(Me.cbGridFailBeeper)
        Me.gbAlarm.Controls.Add(Me.dtpBeeperLockoutStartTime)
        Me.gbAlarm.Controls.Add(Me.dtpBeeperLockoutStopTime)
        Me.gbAlarm.Controls.Add(Me.lblBeeperLockoutStopTime)
        Me.gbAlarm.Controls.Add(Me.lblBeeperLockoutStartTime)
        Me.gbAlarm.Controls.Add(Me.lblBeeperControl)
        Me.gbAlarm.Controls.Add(Me.Label360)
        Me.gbAlarm.Controls.Add(Me.Label363)
        Me.gbAlarm.Location = New System.Drawing.Point(318, 588)
        Me.gbAlarm.Name = "gbAlarm"
        Me.gbAlarm.Size = New System.Drawing.Size(289, 125)
        Me.gbAlarm.TabIndex = 12
        Me.gbAlarm.Text = "Alarm"
        'lblGridFailBeeper
        Me.lblGridFailBeeper.AutoSize = True
        Me.lblGridFailBeeper.Location = New System.Drawing.Point(8, 24)
        Me.lblGridFailBeeper.Name = "lblGridFailBeeper"
        Me.lblGridFailBeeper.Text = "Grid Fail Beeper"
        'cbBeeperControl
        Me.cbBeeperControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBeeperControl.Items.AddRange(New Object() {"Disabled", "Enabled", "Locked Out"})
        Me.cbBeeperControl.Location = New System.Drawing.Point(183, 46)
        Me.cbBeeperControl.Name = "cbBeeperControl"
        Me.cbBeeperControl.Size = New System.Drawing.Size(98, 21)
        Me.cbBeeperControl.TabIndex = 1
        'cbGridFailBeeper
        Me.cbGridFailBeeper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGridFailBeeper.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbGridFailBeeper.Location = New System.Drawing.Point(183, 20)
        Me.cbGridFailBeeper.Name = "cbGridFailBeeper"
        Me.cbGridFailBeeper.Size = New System.Drawing.Size(90, 21)
        Me.cbGridFailBeeper.TabIndex = 2
        'dtpBeeperLockoutStartTime
        Me.dtpBeeperLockoutStartTime.CustomFormat = "HH:mm"
        Me.dtpBeeperLockoutStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBeeperLockoutStartTime.Location = New System.Drawing.Point(183, 72)
        Me.dtpBeeperLockoutStartTime.Name = "dtpBeeperLockoutStartTime"
        Me.dtpBeeperLockoutStartTime.ShowUpDown = True
        Me.dtpBeeperLockoutStartTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpBeeperLockoutStartTime.TabIndex = 3
        'dtpBeeperLockoutStopTime
        Me.dtpBeeperLockoutStopTime.CustomFormat = "HH:mm"
        Me.dtpBeeperLockoutStopTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBeeperLockoutStopTime.Location = New System.Drawing.Point(183, 97)
        Me.dtpBeeperLockoutStopTime.Name = "dtpBeeperLockoutStopTime"
        Me.dtpBeeperLockoutStopTime.ShowUpDown = True
        Me.dtpBeeperLockoutStopTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpBeeperLockoutStopTime.TabIndex = 4
        'lblBeeperLockoutStopTime
        Me.lblBeeperLockoutStopTime.AutoSize = True
        Me.lblBeeperLockoutStopTime.Location = New System.Drawing.Point(8, 100)
        Me.lblBeeperLockoutStopTime.Name = "lblBeeperLockoutStopTime"
        Me.lblBeeperLockoutStopTime.Text = "Beeper Lockout Stop Time"
        'lblBeeperLockoutStartTime
        Me.lblBeeperLockoutStartTime.AutoSize = True
        Me.lblBeeperLockoutStartTime.Location = New System.Drawing.Point(8, 75)
        Me.lblBeeperLockoutStartTime.Name = "lblBeeperLockoutStartTime"
        Me.lblBeeperLockoutStartTime.Text = "Beeper Lockout Start Time"
        'lblBeeperControl
        Me.lblBeeperControl.AutoSize = True
        Me.lblBeeperControl.Location = New System.Drawing.Point(8, 50)
        Me.lblBeeperControl.Name = "lblBeeperControl"
        Me.lblBeeperControl.Text = "Beeper Control"
        'Label360
        Me.Label360.AutoSize = True
        Me.Label360.Location = New System.Drawing.Point(3, 3)
        Me.Label360.Name = "Label360"
        Me.Label360.Visible = False
        'Label363
        Me.Label363.AutoSize = True
        Me.Label363.Location = New System.Drawing.Point(3, 3)
        Me.Label363.Name = "Label363"
        Me.Label363.Visible = False
        'gbAutoFaultRecovery
        Me.gbAutoFaultRecovery.Controls.Add(Me.cbUnitFaultRecovery)
        Me.gbAutoFaultRecovery.Controls.Add(Me.cbSystemFaultRecovery)
        Me.gbAutoFaultRecovery.Controls.Add(Me.lblUnitFaultRecovery)
        Me.gbAutoFaultRecovery.Controls.Add(Me.lblSystemFaultRecovery)
        Me.gbAutoFaultRecovery.Location = New System.Drawing.Point(682, 563)
        Me.gbAutoFaultRecovery.Name = "gbAutoFaultRecovery"
        Me.gbAutoFaultRecovery.Size = New System.Drawing.Size(255, 75)
        Me.gbAutoFaultRecovery.TabIndex = 13
        Me.gbAutoFaultRecovery.Text = "Auto Fault Recovery"
        'cbUnitFaultRecovery
        Me.cbUnitFaultRecovery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbUnitFaultRecovery.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbUnitFaultRecovery.Location = New System.Drawing.Point(157, 20)
        Me.cbUnitFaultRecovery.Name = "cbUnitFaultRecovery"
        Me.cbUnitFaultRecovery.Size = New System.Drawing.Size(90, 21)
        Me.cbUnitFaultRecovery.TabIndex = 0
        'cbSystemFaultRecovery
        Me.cbSystemFaultRecovery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSystemFaultRecovery.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbSystemFaultRecovery.Location = New System.Drawing.Point(157, 46)
        Me.cbSystemFaultRecovery.Name = "cbSystemFaultRecovery"
        Me.cbSystemFaultRecovery.Size = New System.Drawing.Size(90, 21)
        Me.cbSystemFaultRecovery.TabIndex = 1
        'lblUnitFaultRecovery
        Me.lblUnitFaultRecovery.AutoSize = True
        Me.lblUnitFaultRecovery.Location = New System.Drawing.Point(8, 24)
        Me.lblUnitFaultRecovery.Name = "lblUnitFaultRecovery"
        Me.lblUnitFaultRecovery.Text = "Unit Fault Recovery"
        'lblSystemFaultRecovery
        Me.lblSystemFaultRecovery.AutoSize = True
        Me.lblSystemFaultRecovery.Location = New System.Drawing.Point(8, 50)
        Me.lblSystemFaultRecovery.Name = "lblSystemFaultRecovery"
        Me.lblSystemFaultRecovery.Text = "System Fault Recovery"
        'gbCommunication
        Me.gbCommunication.Controls.Add(Me.cbPort2Baudrate)
        Me.gbCommunication.Controls.Add(Me.cbPort2DTRDCD)
        Me.gbCommunication.Controls.Add(Me.cbPort1Baudrate)
        Me.gbCommunication.Controls.Add(Me.cbPort1DTRDCD)
        Me.gbCommunication.Controls.Add(Me.cbPort1AccInput)
        Me.gbCommunication.Controls.Add(Me.lblPort1AccInput)
        Me.gbCommunication.Controls.Add(Me.lblPort2Baudrate_L2)
        Me.gbCommunication.Controls.Add(Me.cbPort2Baudrate_L2)
        Me.gbCommunication.Controls.Add(Me.lblPort2Baudrate_L3)
        Me.gbCommunication.Controls.Add(Me.cbPort2Baudrate_L3)
        Me.gbCommunication.Controls.Add(Me.lblPort2Baudrate_L4)
        Me.gbCommunication.Controls.Add(Me.cbPort2Baudrate_L4)
        Me.gbCommunication.Controls.Add(Me.lblPort2DTRDCD_L2)
        Me.gbCommunication.Controls.Add(Me.cbPort2DTRDCD_L2)
        Me.gbCommunication.Controls.Add(Me.lblPort2DTRDCD_L3)
        Me.gbCommunication.Controls.Add(Me.cbPort2DTRDCD_L3)
        Me.gbCommunication.Controls.Add(Me.lblPort2DTRDCD_L4)
        Me.gbCommunication.Controls.Add(Me.cbPort2DTRDCD_L4)
        Me.gbCommunication.Controls.Add(Me.lblPort2DTRDCD)
        Me.gbCommunication.Controls.Add(Me.lblPort2Baudrate)
        Me.gbCommunication.Controls.Add(Me.lblPort1DTRDCD)
        Me.gbCommunication.Controls.Add(Me.lblPort1Baudrate)
        Me.gbCommunication.Location = New System.Drawing.Point(3, 606)
        Me.gbCommunication.Name = "gbCommunication"
        Me.gbCommunication.Size = New System.Drawing.Size(276, 309)
        Me.gbCommunication.TabIndex = 14
        Me.gbCommunication.Text = "Communication"
        'cbPort2Baudrate
        Me.cbPort2Baudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2Baudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "128000", "230400", "Auto"})
        Me.cbPort2Baudrate.Location = New System.Drawing.Point(137, 20)
        Me.cbPort2Baudrate.Name = "cbPort2Baudrate"
        Me.cbPort2Baudrate.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2Baudrate.TabIndex = 0
        'cbPort2DTRDCD
        Me.cbPort2DTRDCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2DTRDCD.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPort2DTRDCD.Location = New System.Drawing.Point(137, 46)
        Me.cbPort2DTRDCD.Name = "cbPort2DTRDCD"
        Me.cbPort2DTRDCD.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2DTRDCD.TabIndex = 1
        'cbPort1Baudrate
        Me.cbPort1Baudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort1Baudrate.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "128000", "230400", "Auto"})
        Me.cbPort1Baudrate.Location = New System.Drawing.Point(137, 72)
        Me.cbPort1Baudrate.Name = "cbPort1Baudrate"
        Me.cbPort1Baudrate.Size = New System.Drawing.Size(90, 21)
        Me.cbPort1Baudrate.TabIndex = 2
        'cbPort1DTRDCD
        Me.cbPort1DTRDCD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort1DTRDCD.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPort1DTRDCD.Location = New System.Drawing.Point(137, 98)
        Me.cbPort1DTRDCD.Name = "cbPort1DTRDCD"
        Me.cbPort1DTRDCD.Size = New System.Drawing.Size(90, 21)
        Me.cbPort1DTRDCD.TabIndex = 3
        'cbPort1AccInput
        Me.cbPort1AccInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort1AccInput.Items.AddRange(New Object() {"External (DB9)", "Internal (RJ45)"})
        Me.cbPort1AccInput.Location = New System.Drawing.Point(137, 124)
        Me.cbPort1AccInput.Name = "cbPort1AccInput"
        Me.cbPort1AccInput.Size = New System.Drawing.Size(131, 21)
        Me.cbPort1AccInput.TabIndex = 4
        'lblPort1AccInput
        Me.lblPort1AccInput.AutoSize = True
        Me.lblPort1AccInput.Location = New System.Drawing.Point(8, 128)
        Me.lblPort1AccInput.Name = "lblPort1AccInput"
        Me.lblPort1AccInput.Text = "Port 1 Input:"
        'lblPort2Baudrate_L2
        Me.lblPort2Baudrate_L2.AutoSize = True
        Me.lblPort2Baudrate_L2.Location = New System.Drawing.Point(8, 154)
        Me.lblPort2Baudrate_L2.Name = "lblPort2Baudrate_L2"
        Me.lblPort2Baudrate_L2.Text = "Port 2 Baudrate L2"
        'cbPort2Baudrate_L2
        Me.cbPort2Baudrate_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2Baudrate_L2.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "128000", "230400", "Auto"})
        Me.cbPort2Baudrate_L2.Location = New System.Drawing.Point(137, 150)
        Me.cbPort2Baudrate_L2.Name = "cbPort2Baudrate_L2"
        Me.cbPort2Baudrate_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2Baudrate_L2.TabIndex = 7
        'lblPort2Baudrate_L3
        Me.lblPort2Baudrate_L3.AutoSize = True
        Me.lblPort2Baudrate_L3.Location = New System.Drawing.Point(8, 180)
        Me.lblPort2Baudrate_L3.Name = "lblPort2Baudrate_L3"
        Me.lblPort2Baudrate_L3.Text = "Port 2 Baudrate L3"
        'cbPort2Baudrate_L3
        Me.cbPort2Baudrate_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2Baudrate_L3.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "128000", "230400", "Auto"})
        Me.cbPort2Baudrate_L3.Location = New System.Drawing.Point(137, 176)
        Me.cbPort2Baudrate_L3.Name = "cbPort2Baudrate_L3"
        Me.cbPort2Baudrate_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2Baudrate_L3.TabIndex = 9
        'lblPort2Baudrate_L4
        Me.lblPort2Baudrate_L4.AutoSize = True
        Me.lblPort2Baudrate_L4.Location = New System.Drawing.Point(8, 206)
        Me.lblPort2Baudrate_L4.Name = "lblPort2Baudrate_L4"
        Me.lblPort2Baudrate_L4.Text = "Port 2 Baudrate L4"
        'cbPort2Baudrate_L4
        Me.cbPort2Baudrate_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2Baudrate_L4.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "128000", "230400", "Auto"})
        Me.cbPort2Baudrate_L4.Location = New System.Drawing.Point(137, 202)
        Me.cbPort2Baudrate_L4.Name = "cbPort2Baudrate_L4"
        Me.cbPort2Baudrate_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2Baudrate_L4.TabIndex = 11
        'lblPort2DTRDCD_L2
        Me.lblPort2DTRDCD_L2.AutoSize = True
        Me.lblPort2DTRDCD_L2.Location = New System.Drawing.Point(8, 232)
        Me.lblPort2DTRDCD_L2.Name = "lblPort2DTRDCD_L2"
        Me.lblPort2DTRDCD_L2.Text = "Port 2 DTRDCD L2"
        'cbPort2DTRDCD_L2
        Me.cbPort2DTRDCD_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2DTRDCD_L2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPort2DTRDCD_L2.Location = New System.Drawing.Point(137, 228)
        Me.cbPort2DTRDCD_L2.Name = "cbPort2DTRDCD_L2"
        Me.cbPort2DTRDCD_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2DTRDCD_L2.TabIndex = 13
        'lblPort2DTRDCD_L3
        Me.lblPort2DTRDCD_L3.AutoSize = True
        Me.lblPort2DTRDCD_L3.Location = New System.Drawing.Point(8, 258)
        Me.lblPort2DTRDCD_L3.Name = "lblPort2DTRDCD_L3"
        Me.lblPort2DTRDCD_L3.Text = "Port 2 DTRDCD L3"
        'cbPort2DTRDCD_L3
        Me.cbPort2DTRDCD_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2DTRDCD_L3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPort2DTRDCD_L3.Location = New System.Drawing.Point(137, 254)
        Me.cbPort2DTRDCD_L3.Name = "cbPort2DTRDCD_L3"
        Me.cbPort2DTRDCD_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2DTRDCD_L3.TabIndex = 15
        'lblPort2DTRDCD_L4
        Me.lblPort2DTRDCD_L4.AutoSize = True
        Me.lblPort2DTRDCD_L4.Location = New System.Drawing.Point(8, 284)
        Me.lblPort2DTRDCD_L4.Name = "lblPort2DTRDCD_L4"
        Me.lblPort2DTRDCD_L4.Text = "Port 2 DTRDCD L4"
        'cbPort2DTRDCD_L4
        Me.cbPort2DTRDCD_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPort2DTRDCD_L4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbPort2DTRDCD_L4.Location = New System.Drawing.Point(137, 280)
        Me.cbPort2DTRDCD_L4.Name = "cbPort2DTRDCD_L4"
        Me.cbPort2DTRDCD_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbPort2DTRDCD_L4.TabIndex = 17
        'lblPort2DTRDCD
        Me.lblPort2DTRDCD.AutoSize = True
        Me.lblPort2DTRDCD.Location = New System.Drawing.Point(8, 50)
        Me.lblPort2DTRDCD.Name = "lblPort2DTRDCD"
        Me.lblPort2DTRDCD.Text = "Port 2 DTRDCD"
        'lblPort2Baudrate
        Me.lblPort2Baudrate.AutoSize = True
        Me.lblPort2Baudrate.Location = New System.Drawing.Point(8, 24)
        Me.lblPort2Baudrate.Name = "lblPort2Baudrate"
        Me.lblPort2Baudrate.Text = "Port 2 Baudrate"
        'lblPort1DTRDCD
        Me.lblPort1DTRDCD.AutoSize = True
        Me.lblPort1DTRDCD.Location = New System.Drawing.Point(8, 102)
        Me.lblPort1DTRDCD.Name = "lblPort1DTRDCD"
        Me.lblPort1DTRDCD.Text = "Port 1 DTRDCD"
        'lblPort1Baudrate
        Me.lblPort1Baudrate.AutoSize = True
        Me.lblPort1Baudrate.Location = New System.Drawing.Point(8, 76)
        Me.lblPort1Baudrate.Name = "lblPort1Baudrate"
        Me.lblPort1Baudrate.Text = "Port 1 Baudrate"
        Me.gbCommunication.ResumeLayout(False)
        Me.gbCommunication.PerformLayout()
        Me.gbAutoFaultRecovery.ResumeLayout(False)
        Me.gbAutoFaultRecovery.PerformLayout()
        Me.gbAlarm.ResumeLayout(False)
        Me.gbAlarm.PerformLayout()
        Me.gbTime.ResumeLayout(False)
        Me.gbTime.PerformLayout()
        Me.gbGenericAcCoupling.ResumeLayout(False)
        Me.gbGenericAcCoupling.PerformLayout()
        Me.gbDcCoupling.ResumeLayout(False)
        Me.gbDcCoupling.PerformLayout()
        Me.gbStringInverter_L2.ResumeLayout(False)
        Me.gbStringInverter_L2.PerformLayout()
        Me.gbStringInverter_L3.ResumeLayout(False)
        Me.gbStringInverter_L3.PerformLayout()
        Me.gbStringInverter_L4.ResumeLayout(False)
        Me.gbStringInverter_L4.PerformLayout()
        Me.gbStringInverterL1.ResumeLayout(False)
        Me.gbStringInverterL1.PerformLayout()
        Me.gbParallelConnectMode.ResumeLayout(False)
        Me.gbParallelConnectMode.PerformLayout()
        Me.gbMultiplePhase.ResumeLayout(False)
        Me.gbMultiplePhase.PerformLayout()
        Me.gbMultipleChargers.ResumeLayout(False)
        Me.gbMultipleChargers.PerformLayout()
        Me.gbKacoExportPreTrip.ResumeLayout(False)
        Me.gbKacoExportPreTrip.PerformLayout()
        Me.gbKacoMode.ResumeLayout(False)
        Me.gbKacoMode.PerformLayout()
        Me.gbPowerUpMode.ResumeLayout(False)
        Me.gbPowerUpMode.PerformLayout()
        Me.PnlSystemTab.ResumeLayout(False)
        Me.PnlSystemTab.PerformLayout()
        Me.tabSystem.ResumeLayout(False)
        Me.tabSystem.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabIO page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabIO()
        Me.tabIO.SuspendLayout()
        Me.PnlInputsOutputsTab.SuspendLayout()
        Me.tabcontIO.SuspendLayout()
        Me.tabIoControl.SuspendLayout()
        Me.tabIoBattery.SuspendLayout()
        Me.tabIoSchedule.SuspendLayout()
        Me.TabShunts.SuspendLayout()
        Me.InitializeTabIoControl()
        Me.InitializeTabIoBattery()
        Me.InitializeTabIoSchedule()
        Me.InitializeTabShunts()
        'tabIO
        Me.tabIO.Controls.Add(Me.PnlInputsOutputsTab)
        Me.tabIO.Location = New System.Drawing.Point(4, 22)
        Me.tabIO.Name = "tabIO"
        Me.tabIO.Size = New System.Drawing.Size(978, 442)
        Me.tabIO.Text = "Inputs / Outputs"
        'PnlInputsOutputsTab
        Me.PnlInputsOutputsTab.Controls.Add(Me.tabcontIO)
        Me.PnlInputsOutputsTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlInputsOutputsTab.Location = New System.Drawing.Point(0, 0)
        Me.PnlInputsOutputsTab.Name = "PnlInputsOutputsTab"
        Me.PnlInputsOutputsTab.Size = New System.Drawing.Size(978, 442)
        Me.PnlInputsOutputsTab.TabIndex = 0
        'tabcontIO
        Me.tabcontIO.Controls.Add(Me.tabIoControl)
        Me.tabcontIO.Controls.Add(Me.tabIoBattery)
        Me.tabcontIO.Controls.Add(Me.tabIoSchedule)
        Me.tabcontIO.Controls.Add(Me.TabShunts)
        Me.tabcontIO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabcontIO.Location = New System.Drawing.Point(0, 0)
        Me.tabcontIO.Name = "tabcontIO"
        Me.tabcontIO.Size = New System.Drawing.Size(978, 442)
        Me.tabcontIO.TabIndex = 0
        Me.TabShunts.ResumeLayout(False)
        Me.TabShunts.PerformLayout()
        Me.tabIoSchedule.ResumeLayout(False)
        Me.tabIoSchedule.PerformLayout()
        Me.tabIoBattery.ResumeLayout(False)
        Me.tabIoBattery.PerformLayout()
        Me.tabIoControl.ResumeLayout(False)
        Me.tabIoControl.PerformLayout()
        Me.tabcontIO.ResumeLayout(False)
        Me.PnlInputsOutputsTab.ResumeLayout(False)
        Me.PnlInputsOutputsTab.PerformLayout()
        Me.tabIO.ResumeLayout(False)
        Me.tabIO.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabIoControl page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabIoControl()
        Me.tabIoControl.SuspendLayout()
        Me.gbGeneratorInputs.SuspendLayout()
        Me.gbAnalogControl.SuspendLayout()
        Me.gbDigIn.SuspendLayout()
        Me.gbDigitalControl.SuspendLayout()
        Me.gbAcCoupledInverterControl.SuspendLayout()
        Me.gbACLoadOutputs.SuspendLayout()
        Me.gbGeneratorOutputs.SuspendLayout()
        Me.gbAlarmType.SuspendLayout()
        Me.gbExtRegulatorOutputs.SuspendLayout()
        Me.gbPowerOverride.SuspendLayout()
        Me.gbAnalogControl_L4.SuspendLayout()
        Me.gbAnalogControl_L3.SuspendLayout()
        Me.gbAnalogControl_L2.SuspendLayout()
        Me.gbABBGroundFault.SuspendLayout()
        Me.gbACLoadOutputs_L4.SuspendLayout()
        Me.gbACLoadOutputs_L3.SuspendLayout()
        Me.gbACLoadOutputs_L2.SuspendLayout()
        Me.gbRemoteAcInputContactor.SuspendLayout()
        'tabIoControl
        Me.tabIoControl.AutoScroll = True
        Me.tabIoControl.Controls.Add(Me.gbGeneratorInputs)
        Me.tabIoControl.Controls.Add(Me.gbAnalogControl)
        Me.tabIoControl.Controls.Add(Me.gbDigIn)
        Me.tabIoControl.Controls.Add(Me.gbDigitalControl)
        Me.tabIoControl.Controls.Add(Me.gbAcCoupledInverterControl)
        Me.tabIoControl.Controls.Add(Me.gbACLoadOutputs)
        Me.tabIoControl.Controls.Add(Me.gbGeneratorOutputs)
        Me.tabIoControl.Controls.Add(Me.gbAlarmType)
        Me.tabIoControl.Controls.Add(Me.gbExtRegulatorOutputs)
        Me.tabIoControl.Controls.Add(Me.gbPowerOverride)
        Me.tabIoControl.Controls.Add(Me.gbAnalogControl_L4)
        Me.tabIoControl.Controls.Add(Me.gbAnalogControl_L3)
        Me.tabIoControl.Controls.Add(Me.gbAnalogControl_L2)
        Me.tabIoControl.Controls.Add(Me.gbABBGroundFault)
        Me.tabIoControl.Controls.Add(Me.gbACLoadOutputs_L4)
        Me.tabIoControl.Controls.Add(Me.gbACLoadOutputs_L3)
        Me.tabIoControl.Controls.Add(Me.gbACLoadOutputs_L2)
        Me.tabIoControl.Controls.Add(Me.gbRemoteAcInputContactor)
        Me.tabIoControl.Controls.Add(Me.gbGridFailGeneratorBackup)
        Me.tabIoControl.Location = New System.Drawing.Point(4, 22)
        Me.tabIoControl.Name = "tabIoControl"
        Me.tabIoControl.Size = New System.Drawing.Size(970, 416)
        Me.tabIoControl.Text = "Control"
        'gbGeneratorInputs
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorAvailableInput)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorLowFuelInput)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorFaultInput)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorNoFuelInput)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorAvailableInput)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorLowFuelInput)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorFaultInput)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorNoFuelInput)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorFaultInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorFaultInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorAvailableInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorAvailableInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorNoFuelInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorNoFuelInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorLowFuelInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorLowFuelInputEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorRemoteStartEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorRemoteStartEdge)
        Me.gbGeneratorInputs.Controls.Add(Me.lblGeneratorRemoteStart)
        Me.gbGeneratorInputs.Controls.Add(Me.cbGeneratorRemoteStart)
        Me.gbGeneratorInputs.Location = New System.Drawing.Point(3, 3)
        Me.gbGeneratorInputs.Name = "gbGeneratorInputs"
        Me.gbGeneratorInputs.Size = New System.Drawing.Size(408, 283)
        Me.gbGeneratorInputs.TabIndex = 0
        Me.gbGeneratorInputs.Text = "Generator Inputs"
        'lblGeneratorAvailableInput
        Me.lblGeneratorAvailableInput.AutoSize = True
        Me.lblGeneratorAvailableInput.Location = New System.Drawing.Point(8, 24)
        Me.lblGeneratorAvailableInput.Name = "lblGeneratorAvailableInput"
        Me.lblGeneratorAvailableInput.Text = "Generator Available Input:"
        'lblGeneratorLowFuelInput
        Me.lblGeneratorLowFuelInput.AutoSize = True
        Me.lblGeneratorLowFuelInput.Location = New System.Drawing.Point(8, 50)
        Me.lblGeneratorLowFuelInput.Name = "lblGeneratorLowFuelInput"
        Me.lblGeneratorLowFuelInput.Text = "Generator Low Fuel Input:"
        'lblGeneratorFaultInput
        Me.lblGeneratorFaultInput.AutoSize = True
        Me.lblGeneratorFaultInput.Location = New System.Drawing.Point(8, 76)
        Me.lblGeneratorFaultInput.Name = "lblGeneratorFaultInput"
        Me.lblGeneratorFaultInput.Text = "Generator Fault Input:"
        'lblGeneratorNoFuelInput
        Me.lblGeneratorNoFuelInput.AutoSize = True
        Me.lblGeneratorNoFuelInput.Location = New System.Drawing.Point(8, 102)
        Me.lblGeneratorNoFuelInput.Name = "lblGeneratorNoFuelInput"
        Me.lblGeneratorNoFuelInput.Text = "Generator No Fuel Input:"
        'cbGeneratorAvailableInput
        Me.cbGeneratorAvailableInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorAvailableInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbGeneratorAvailableInput.Location = New System.Drawing.Point(216, 20)
        Me.cbGeneratorAvailableInput.Name = "cbGeneratorAvailableInput"
        Me.cbGeneratorAvailableInput.Size = New System.Drawing.Size(184, 21)
        Me.cbGeneratorAvailableInput.TabIndex = 4
        'cbGeneratorLowFuelInput
        Me.cbGeneratorLowFuelInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorLowFuelInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbGeneratorLowFuelInput.Location = New System.Drawing.Point(216, 46)
        Me.cbGeneratorLowFuelInput.Name = "cbGeneratorLowFuelInput"
        Me.cbGeneratorLowFuelInput.Size = New System.Drawing.Size(184, 21)
        Me.cbGeneratorLowFuelInput.TabIndex = 5
        'cbGeneratorFaultInput
        Me.cbGeneratorFaultInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorFaultInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbGeneratorFaultInput.Location = New System.Drawing.Point(216, 72)
        Me.cbGeneratorFaultInput.Name = "cbGeneratorFaultInput"
        Me.cbGeneratorFaultInput.Size = New System.Drawing.Size(184, 21)
        Me.cbGeneratorFaultInput.TabIndex = 6
        'cbGeneratorNoFuelInput
        Me.cbGeneratorNoFuelInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorNoFuelInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbGeneratorNoFuelInput.Location = New System.Drawing.Point(216, 98)
        Me.cbGeneratorNoFuelInput.Name = "cbGeneratorNoFuelInput"
        Me.cbGeneratorNoFuelInput.Size = New System.Drawing.Size(184, 21)
        Me.cbGeneratorNoFuelInput.TabIndex = 7
        'lblGeneratorFaultInputEdge
        Me.lblGeneratorFaultInputEdge.AutoSize = True
        Me.lblGeneratorFaultInputEdge.Location = New System.Drawing.Point(8, 128)
        Me.lblGeneratorFaultInputEdge.Name = "lblGeneratorFaultInputEdge"
        Me.lblGeneratorFaultInputEdge.Text = "Generator Fault Input Edge"
        'cbGeneratorFaultInputEdge
        Me.cbGeneratorFaultInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorFaultInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbGeneratorFaultInputEdge.Location = New System.Drawing.Point(216, 124)
        Me.cbGeneratorFaultInputEdge.Name = "cbGeneratorFaultInputEdge"
        Me.cbGeneratorFaultInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorFaultInputEdge.TabIndex = 9
        'lblGeneratorAvailableInputEdge
        Me.lblGeneratorAvailableInputEdge.AutoSize = True
        Me.lblGeneratorAvailableInputEdge.Location = New System.Drawing.Point(8, 154)
        Me.lblGeneratorAvailableInputEdge.Name = "lblGeneratorAvailableInputEdge"
        Me.lblGeneratorAvailableInputEdge.Text = "Generator Available Input Edge"
        'cbGeneratorAvailableInputEdge
        Me.cbGeneratorAvailableInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorAvailableInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbGeneratorAvailableInputEdge.Location = New System.Drawing.Point(216, 150)
        Me.cbGeneratorAvailableInputEdge.Name = "cbGeneratorAvailableInputEdge"
        Me.cbGeneratorAvailableInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorAvailableInputEdge.TabIndex = 11
        'lblGeneratorNoFuelInputEdge
        Me.lblGeneratorNoFuelInputEdge.AutoSize = True
        Me.lblGeneratorNoFuelInputEdge.Location = New System.Drawing.Point(8, 180)
        Me.lblGeneratorNoFuelInputEdge.Name = "lblGeneratorNoFuelInputEdge"
        Me.lblGeneratorNoFuelInputEdge.Text = "Generator No Fuel Input Edge"
        'cbGeneratorNoFuelInputEdge
        Me.cbGeneratorNoFuelInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorNoFuelInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbGeneratorNoFuelInputEdge.Location = New System.Drawing.Point(216, 176)
        Me.cbGeneratorNoFuelInputEdge.Name = "cbGeneratorNoFuelInputEdge"
        Me.cbGeneratorNoFuelInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorNoFuelInputEdge.TabIndex = 13
        'lblGeneratorLowFuelInputEdge
        Me.lblGeneratorLowFuelInputEdge.AutoSize = True
        Me.lblGeneratorLowFuelInputEdge.Location = New System.Drawing.Point(8, 206)
        Me.lblGeneratorLowFuelInputEdge.Name = "lblGeneratorLowFuelInputEdge"
        Me.lblGeneratorLowFuelInputEdge.Text = "Generator Low Fuel Input Edge"
        'cbGeneratorLowFuelInputEdge
        Me.cbGeneratorLowFuelInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorLowFuelInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbGeneratorLowFuelInputEdge.Location = New System.Drawing.Point(216, 202)
        Me.cbGeneratorLowFuelInputEdge.Name = "cbGeneratorLowFuelInputEdge"
        Me.cbGeneratorLowFuelInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorLowFuelInputEdge.TabIndex = 15
        'lblGeneratorRemoteStartEdge
        Me.lblGeneratorRemoteStartEdge.AutoSize = True
        Me.lblGeneratorRemoteStartEdge.Location = New System.Drawing.Point(8, 232)
        Me.lblGeneratorRemoteStartEdge.Name = "lblGeneratorRemoteStartEdge"
        Me.lblGeneratorRemoteStartEdge.Text = "Generator Remote Start Edge"
        'cbGeneratorRemoteStartEdge
        Me.cbGeneratorRemoteStartEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorRemoteStartEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbGeneratorRemoteStartEdge.Location = New System.Drawing.Point(216, 228)
        Me.cbGeneratorRemoteStartEdge.Name = "cbGeneratorRemoteStartEdge"
        Me.cbGeneratorRemoteStartEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbGeneratorRemoteStartEdge.TabIndex = 17
        'lblGeneratorRemoteStart
        Me.lblGeneratorRemoteStart.AutoSize = True
        Me.lblGeneratorRemoteStart.Location = New System.Drawing.Point(8, 258)
        Me.lblGeneratorRemoteStart.Name = "lblGeneratorRemoteStart"
        Me.lblGeneratorRemoteStart.Text = "Generator Remote Start"
        'cbGeneratorRemoteStart
        Me.cbGeneratorRemoteStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorRemoteStart.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbGeneratorRemoteStart.Location = New System.Drawing.Point(216, 254)
        Me.cbGeneratorRemoteStart.Name = "cbGeneratorRemoteStart"
        Me.cbGeneratorRemoteStart.Size = New System.Drawing.Size(184, 21)
        Me.cbGeneratorRemoteStart.TabIndex = 19
        'gbAnalogControl
        Me.gbAnalogControl.Controls.Add(Me.nudAnalogControlAssertLevel)
        Me.gbAnalogControl.Controls.Add(Me.lblAnalogControlInput)
        Me.gbAnalogControl.Controls.Add(Me.Label400)
        Me.gbAnalogControl.Controls.Add(Me.nudAnalogControlDeassertLevel)
        Me.gbAnalogControl.Controls.Add(Me.Label401)
        Me.gbAnalogControl.Controls.Add(Me.lblAnalogControlAssertLevel)
        Me.gbAnalogControl.Controls.Add(Me.lblAnalogControlDeassertLevel)
        Me.gbAnalogControl.Controls.Add(Me.cbAnalogControlInput)
        Me.gbAnalogControl.Location = New System.Drawing.Point(411, 3)
        Me.gbAnalogControl.Name = "gbAnalogControl"
        Me.gbAnalogControl.Size = New System.Drawing.Size(356, 99)
        Me.gbAnalogControl.TabIndex = 1
        Me.gbAnalogControl.Text = "Analog Control"
        'nudAnalogControlAssertLevel
        Me.nudAnalogControlAssertLevel.DecimalPlaces = 1
        Me.nudAnalogControlAssertLevel.Increment = 0.1D
        Me.nudAnalogControlAssertLevel.Location = New System.Drawing.Point(210, 20)
        Me.nudAnalogControlAssertLevel.Name = "nudAnalogControlAssertLevel"
        Me.nudAnalogControlAssertLevel.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlAssertLevel.TabIndex = 0
        'lblAnalogControlInput
        Me.lblAnalogControlInput.AutoSize = True
        Me.lblAnalogControlInput.Location = New System.Drawing.Point(8, 49)
        Me.lblAnalogControlInput.Name = "lblAnalogControlInput"
        Me.lblAnalogControlInput.Text = "Analog Control Input:"
        'Label400
        Me.Label400.AutoSize = True
        Me.Label400.Location = New System.Drawing.Point(3, 3)
        Me.Label400.Name = "Label400"
        Me.Label400.Visible = False
        'nudAnalogControlDeassertLevel
        Me.nudAnalogControlDeassertLevel.DecimalPlaces = 1
        Me.nudAnalogControlDeassertLevel.Increment = 0.1D
        Me.nudAnalogControlDeassertLevel.Location = New System.Drawing.Point(210, 71)
        Me.nudAnalogControlDeassertLevel.Name = "nudAnalogControlDeassertLevel"
        Me.nudAnalogControlDeassertLevel.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlDeassertLevel.TabIndex = 3
        'Label401
        Me.Label401.AutoSize = True
        Me.Label401.Location = New System.Drawing.Point(3, 3)
        Me.Label401.Name = "Label401"
        Me.Label401.Visible = False
        'lblAnalogControlAssertLevel
        Me.lblAnalogControlAssertLevel.AutoSize = True
        Me.lblAnalogControlAssertLevel.Location = New System.Drawing.Point(8, 23)
        Me.lblAnalogControlAssertLevel.Name = "lblAnalogControlAssertLevel"
        Me.lblAnalogControlAssertLevel.Text = "Analog Control Assert Level"
        'lblAnalogControlDeassertLevel
        Me.lblAnalogControlDeassertLevel.AutoSize = True
        Me.lblAnalogControlDeassertLevel.Location = New System.Drawing.Point(8, 74)
        Me.lblAnalogControlDeassertLevel.Name = "lblAnalogControlDeassertLevel"
        Me.lblAnalogControlDeassertLevel.Text = "Analog Control Deassert Level"
        'cbAnalogControlInput
        Me.cbAnalogControlInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlInput.Items.AddRange(New Object() {"None", "Analogue Input 1", "Analogue Input 2"})
        Me.cbAnalogControlInput.Location = New System.Drawing.Point(210, 45)
        Me.cbAnalogControlInput.Name = "cbAnalogControlInput"
        Me.cbAnalogControlInput.Size = New System.Drawing.Size(138, 21)
        Me.cbAnalogControlInput.TabIndex = 7
        'gbDigIn
        Me.gbDigIn.Controls.Add(Me.lblAcInputPowerLevelInput)
        Me.gbDigIn.Controls.Add(Me.lblAllowExportInput)
        Me.gbDigIn.Controls.Add(Me.cbAcInputPowerLevelInput)
        Me.gbDigIn.Controls.Add(Me.lblAcInputPowerLevelInputEdge)
        Me.gbDigIn.Controls.Add(Me.cbAcInputPowerLevelInputEdge)
        Me.gbDigIn.Controls.Add(Me.lblGridAvailableInput)
        Me.gbDigIn.Controls.Add(Me.cbGridAvailableInput)
        Me.gbDigIn.Controls.Add(Me.cbAllowExportInput)
        Me.gbDigIn.Controls.Add(Me.cbAllowExportInputEdge)
        Me.gbDigIn.Controls.Add(Me.cbGridAvailableInputEdge)
        Me.gbDigIn.Controls.Add(Me.lblAllowExportInputEdge)
        Me.gbDigIn.Controls.Add(Me.lblGridAvailableInputEdge)
        Me.gbDigIn.Controls.Add(Me.lblInverterLockoutInput)
        Me.gbDigIn.Controls.Add(Me.cbInverterLockoutInput)
        Me.gbDigIn.Controls.Add(Me.lblInverterLockoutInputEdge)
        Me.gbDigIn.Controls.Add(Me.cbInverterLockoutInputEdge)
        Me.gbDigIn.Location = New System.Drawing.Point(411, 108)
        Me.gbDigIn.Name = "gbDigIn"
        Me.gbDigIn.Size = New System.Drawing.Size(415, 231)
        Me.gbDigIn.TabIndex = 2
        Me.gbDigIn.Text = "Dig In"
        'lblAcInputPowerLevelInput
        Me.lblAcInputPowerLevelInput.AutoSize = True
        Me.lblAcInputPowerLevelInput.Location = New System.Drawing.Point(8, 24)
        Me.lblAcInputPowerLevelInput.Name = "lblAcInputPowerLevelInput"
        Me.lblAcInputPowerLevelInput.Text = "AC Input Power Level Input:"
        'lblAllowExportInput
        Me.lblAllowExportInput.AutoSize = True
        Me.lblAllowExportInput.Location = New System.Drawing.Point(8, 50)
        Me.lblAllowExportInput.Name = "lblAllowExportInput"
        Me.lblAllowExportInput.Text = "Allow Export Input:"
        'cbAcInputPowerLevelInput
        Me.cbAcInputPowerLevelInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputPowerLevelInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbAcInputPowerLevelInput.Location = New System.Drawing.Point(223, 20)
        Me.cbAcInputPowerLevelInput.Name = "cbAcInputPowerLevelInput"
        Me.cbAcInputPowerLevelInput.Size = New System.Drawing.Size(184, 21)
        Me.cbAcInputPowerLevelInput.TabIndex = 2
        'lblAcInputPowerLevelInputEdge
        Me.lblAcInputPowerLevelInputEdge.AutoSize = True
        Me.lblAcInputPowerLevelInputEdge.Location = New System.Drawing.Point(8, 76)
        Me.lblAcInputPowerLevelInputEdge.Name = "lblAcInputPowerLevelInputEdge"
        Me.lblAcInputPowerLevelInputEdge.Text = "AC Input Power Level Input Edge"
        'cbAcInputPowerLevelInputEdge
        Me.cbAcInputPowerLevelInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcInputPowerLevelInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbAcInputPowerLevelInputEdge.Location = New System.Drawing.Point(223, 72)
        Me.cbAcInputPowerLevelInputEdge.Name = "cbAcInputPowerLevelInputEdge"
        Me.cbAcInputPowerLevelInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbAcInputPowerLevelInputEdge.TabIndex = 4
        'lblGridAvailableInput
        Me.lblGridAvailableInput.AutoSize = True
        Me.lblGridAvailableInput.Location = New System.Drawing.Point(8, 102)
        Me.lblGridAvailableInput.Name = "lblGridAvailableInput"
        Me.lblGridAvailableInput.Text = "Grid Available Input:"
        'cbGridAvailableInput
        Me.cbGridAvailableInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGridAvailableInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbGridAvailableInput.Location = New System.Drawing.Point(223, 98)
        Me.cbGridAvailableInput.Name = "cbGridAvailableInput"
        Me.cbGridAvailableInput.Size = New System.Drawing.Size(184, 21)
        Me.cbGridAvailableInput.TabIndex = 6
        'cbAllowExportInput
        Me.cbAllowExportInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAllowExportInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbAllowExportInput.Location = New System.Drawing.Point(223, 46)
        Me.cbAllowExportInput.Name = "cbAllowExportInput"
        Me.cbAllowExportInput.Size = New System.Drawing.Size(184, 21)
        Me.cbAllowExportInput.TabIndex = 7
        'cbAllowExportInputEdge
        Me.cbAllowExportInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAllowExportInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbAllowExportInputEdge.Location = New System.Drawing.Point(223, 124)
        Me.cbAllowExportInputEdge.Name = "cbAllowExportInputEdge"
        Me.cbAllowExportInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbAllowExportInputEdge.TabIndex = 8
        'cbGridAvailableInputEdge
        Me.cbGridAvailableInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGridAvailableInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbGridAvailableInputEdge.Location = New System.Drawing.Point(223, 150)
        Me.cbGridAvailableInputEdge.Name = "cbGridAvailableInputEdge"
        Me.cbGridAvailableInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbGridAvailableInputEdge.TabIndex = 9
        'lblAllowExportInputEdge
        Me.lblAllowExportInputEdge.AutoSize = True
        Me.lblAllowExportInputEdge.Location = New System.Drawing.Point(8, 128)
        Me.lblAllowExportInputEdge.Name = "lblAllowExportInputEdge"
        Me.lblAllowExportInputEdge.Text = "Allow Export Input Edge"
        'lblGridAvailableInputEdge
        Me.lblGridAvailableInputEdge.AutoSize = True
        Me.lblGridAvailableInputEdge.Location = New System.Drawing.Point(8, 154)
        Me.lblGridAvailableInputEdge.Name = "lblGridAvailableInputEdge"
        Me.lblGridAvailableInputEdge.Text = "Grid Available Input Edge"
        'lblInverterLockoutInput
        Me.lblInverterLockoutInput.AutoSize = True
        Me.lblInverterLockoutInput.Location = New System.Drawing.Point(8, 180)
        Me.lblInverterLockoutInput.Name = "lblInverterLockoutInput"
        Me.lblInverterLockoutInput.Text = "Inverter Lockout Input:"
        'cbInverterLockoutInput
        Me.cbInverterLockoutInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockoutInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbInverterLockoutInput.Location = New System.Drawing.Point(223, 176)
        Me.cbInverterLockoutInput.Name = "cbInverterLockoutInput"
        Me.cbInverterLockoutInput.Size = New System.Drawing.Size(184, 21)
        Me.cbInverterLockoutInput.TabIndex = 13
        'lblInverterLockoutInputEdge
        Me.lblInverterLockoutInputEdge.AutoSize = True
        Me.lblInverterLockoutInputEdge.Location = New System.Drawing.Point(8, 206)
        Me.lblInverterLockoutInputEdge.Name = "lblInverterLockoutInputEdge"
        Me.lblInverterLockoutInputEdge.Text = "Inverter Lockout Input Edge"
        'cbInverterLockoutInputEdge
        Me.cbInverterLockoutInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInverterLockoutInputEdge.Items.AddRange(New Object() {"Active High", "Active Low"})
        Me.cbInverterLockoutInputEdge.Location = New System.Drawing.Point(223, 202)
        Me.cbInverterLockoutInputEdge.Name = "cbInverterLockoutInputEdge"
        Me.cbInverterLockoutInputEdge.Size = New System.Drawing.Size(105, 21)
        Me.cbInverterLockoutInputEdge.TabIndex = 15
        'gbDigitalControl
        Me.gbDigitalControl.Controls.Add(Me.lblDigitalControlInput)
        Me.gbDigitalControl.Controls.Add(Me.lblDigitalControlState)
        Me.gbDigitalControl.Controls.Add(Me.lblLowBattShdwnOverrride)
        Me.gbDigitalControl.Controls.Add(Me.cbLowBattShdwnOverrride)
        Me.gbDigitalControl.Controls.Add(Me.cbDigitalControlInput)
        Me.gbDigitalControl.Controls.Add(Me.cbDigitalControlState)
        Me.gbDigitalControl.Controls.Add(Me.lblDigitalControlInputEdge)
        Me.gbDigitalControl.Controls.Add(Me.cbDigitalControlInputEdge)
        Me.gbDigitalControl.Controls.Add(Me.lblLowBattShdwnOverrrideEdge)
        Me.gbDigitalControl.Controls.Add(Me.cbLowBattShdwnOverrrideEdge)
        Me.gbDigitalControl.Location = New System.Drawing.Point(3, 345)
        Me.gbDigitalControl.Name = "gbDigitalControl"
        Me.gbDigitalControl.Size = New System.Drawing.Size(435, 153)
        Me.gbDigitalControl.TabIndex = 3
        Me.gbDigitalControl.Text = "Digital Control"
        'lblDigitalControlInput
        Me.lblDigitalControlInput.AutoSize = True
        Me.lblDigitalControlInput.Location = New System.Drawing.Point(8, 24)
        Me.lblDigitalControlInput.Name = "lblDigitalControlInput"
        Me.lblDigitalControlInput.Text = "Digital Control Input:"
        'lblDigitalControlState
        Me.lblDigitalControlState.AutoSize = True
        Me.lblDigitalControlState.Location = New System.Drawing.Point(8, 50)
        Me.lblDigitalControlState.Name = "lblDigitalControlState"
        Me.lblDigitalControlState.Text = "Digital Control State"
        'lblLowBattShdwnOverrride
        Me.lblLowBattShdwnOverrride.AutoSize = True
        Me.lblLowBattShdwnOverrride.Location = New System.Drawing.Point(8, 76)
        Me.lblLowBattShdwnOverrride.Name = "lblLowBattShdwnOverrride"
        Me.lblLowBattShdwnOverrride.Text = "Low Battery Shutdown Override"
        'cbLowBattShdwnOverrride
        Me.cbLowBattShdwnOverrride.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLowBattShdwnOverrride.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbLowBattShdwnOverrride.Location = New System.Drawing.Point(243, 72)
        Me.cbLowBattShdwnOverrride.Name = "cbLowBattShdwnOverrride"
        Me.cbLowBattShdwnOverrride.Size = New System.Drawing.Size(184, 21)
        Me.cbLowBattShdwnOverrride.TabIndex = 3
        'cbDigitalControlInput
        Me.cbDigitalControlInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDigitalControlInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbDigitalControlInput.Location = New System.Drawing.Point(243, 20)
        Me.cbDigitalControlInput.Name = "cbDigitalControlInput"
        Me.cbDigitalControlInput.Size = New System.Drawing.Size(184, 21)
        Me.cbDigitalControlInput.TabIndex = 4
        'cbDigitalControlState
        Me.cbDigitalControlState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDigitalControlState.Items.AddRange(New Object() {"Follow", "Opposite"})
        Me.cbDigitalControlState.Location = New System.Drawing.Point(243, 46)
        Me.cbDigitalControlState.Name = "cbDigitalControlState"
        Me.cbDigitalControlState.Size = New System.Drawing.Size(90, 21)
        Me.cbDigitalControlState.TabIndex = 5
        'lblDigitalControlInputEdge
        Me.lblDigitalControlInputEdge.AutoSize = True
        Me.lblDigitalControlInputEdge.Location = New System.Drawing.Point(8, 102)
        Me.lblDigitalControlInputEdge.Name = "lblDigitalControlInputEdge"
        Me.lblDigitalControlInputEdge.Text = "Digital Control Input Edge"
        'cbDigitalControlInputEdge
        Me.cbDigitalControlInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDigitalControlInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbDigitalControlInputEdge.Location = New System.Drawing.Point(243, 98)
        Me.cbDigitalControlInputEdge.Name = "cbDigitalControlInputEdge"
        Me.cbDigitalControlInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbDigitalControlInputEdge.TabIndex = 7
        'lblLowBattShdwnOverrrideEdge
        Me.lblLowBattShdwnOverrrideEdge.AutoSize = True
        Me.lblLowBattShdwnOverrrideEdge.Location = New System.Drawing.Point(8, 128)
        Me.lblLowBattShdwnOverrrideEdge.Name = "lblLowBattShdwnOverrrideEdge"
        Me.lblLowBattShdwnOverrrideEdge.Text = "Low Battery Shutdown Override Edge"
        'cbLowBattShdwnOverrrideEdge
        Me.cbLowBattShdwnOverrrideEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbLowBattShdwnOverrrideEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbLowBattShdwnOverrrideEdge.Location = New System.Drawing.Point(243, 124)
        Me.cbLowBattShdwnOverrrideEdge.Name = "cbLowBattShdwnOverrrideEdge"
        Me.cbLowBattShdwnOverrrideEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbLowBattShdwnOverrrideEdge.TabIndex = 9
        'gbAcCoupledInverterControl
        Me.gbAcCoupledInverterControl.Controls.Add(Me.lblAcCoupledInverterControl)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.cbAcCoupledAlarmOutput)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.lblAcCoupledAlarmOutput_L4)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.lblAcCoupledAlarmOutput_L3)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.cbAcCoupledAlarmOutput_L4)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.lblAcCoupledAlarmOutput_L2)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.cbAcCoupledAlarmOutput_L3)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.cbAcCoupledAlarmOutput_L2)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.cbAcCoupledInverterControl)
        Me.gbAcCoupledInverterControl.Controls.Add(Me.lblAcCoupledAlarmOutput)
        Me.gbAcCoupledInverterControl.Location = New System.Drawing.Point(438, 345)
        Me.gbAcCoupledInverterControl.Name = "gbAcCoupledInverterControl"
        Me.gbAcCoupledInverterControl.Size = New System.Drawing.Size(396, 153)
        Me.gbAcCoupledInverterControl.TabIndex = 4
        Me.gbAcCoupledInverterControl.Text = "AC Coupled Inverter Control"
        'lblAcCoupledInverterControl
        Me.lblAcCoupledInverterControl.AutoSize = True
        Me.lblAcCoupledInverterControl.Location = New System.Drawing.Point(8, 24)
        Me.lblAcCoupledInverterControl.Name = "lblAcCoupledInverterControl"
        Me.lblAcCoupledInverterControl.Text = "AC Coupled Inverter Control"
        'cbAcCoupledAlarmOutput
        Me.cbAcCoupledAlarmOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcCoupledAlarmOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcCoupledAlarmOutput.Location = New System.Drawing.Point(197, 46)
        Me.cbAcCoupledAlarmOutput.Name = "cbAcCoupledAlarmOutput"
        Me.cbAcCoupledAlarmOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAcCoupledAlarmOutput.TabIndex = 1
        'lblAcCoupledAlarmOutput_L4
        Me.lblAcCoupledAlarmOutput_L4.AutoSize = True
        Me.lblAcCoupledAlarmOutput_L4.Location = New System.Drawing.Point(8, 76)
        Me.lblAcCoupledAlarmOutput_L4.Name = "lblAcCoupledAlarmOutput_L4"
        Me.lblAcCoupledAlarmOutput_L4.Text = "AC Coupled Alarm Output L4"
        'lblAcCoupledAlarmOutput_L3
        Me.lblAcCoupledAlarmOutput_L3.AutoSize = True
        Me.lblAcCoupledAlarmOutput_L3.Location = New System.Drawing.Point(8, 102)
        Me.lblAcCoupledAlarmOutput_L3.Name = "lblAcCoupledAlarmOutput_L3"
        Me.lblAcCoupledAlarmOutput_L3.Text = "AC Coupled Alarm Output L3"
        'cbAcCoupledAlarmOutput_L4
        Me.cbAcCoupledAlarmOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcCoupledAlarmOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcCoupledAlarmOutput_L4.Location = New System.Drawing.Point(197, 72)
        Me.cbAcCoupledAlarmOutput_L4.Name = "cbAcCoupledAlarmOutput_L4"
        Me.cbAcCoupledAlarmOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbAcCoupledAlarmOutput_L4.TabIndex = 4
        'lblAcCoupledAlarmOutput_L2
        Me.lblAcCoupledAlarmOutput_L2.AutoSize = True
        Me.lblAcCoupledAlarmOutput_L2.Location = New System.Drawing.Point(8, 128)
        Me.lblAcCoupledAlarmOutput_L2.Name = "lblAcCoupledAlarmOutput_L2"
        Me.lblAcCoupledAlarmOutput_L2.Text = "AC Coupled Alarm Output L2"
        'cbAcCoupledAlarmOutput_L3
        Me.cbAcCoupledAlarmOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcCoupledAlarmOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcCoupledAlarmOutput_L3.Location = New System.Drawing.Point(197, 98)
        Me.cbAcCoupledAlarmOutput_L3.Name = "cbAcCoupledAlarmOutput_L3"
        Me.cbAcCoupledAlarmOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbAcCoupledAlarmOutput_L3.TabIndex = 6
        'cbAcCoupledAlarmOutput_L2
        Me.cbAcCoupledAlarmOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcCoupledAlarmOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcCoupledAlarmOutput_L2.Location = New System.Drawing.Point(197, 124)
        Me.cbAcCoupledAlarmOutput_L2.Name = "cbAcCoupledAlarmOutput_L2"
        Me.cbAcCoupledAlarmOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbAcCoupledAlarmOutput_L2.TabIndex = 7
        'cbAcCoupledInverterControl
        Me.cbAcCoupledInverterControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcCoupledInverterControl.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcCoupledInverterControl.Location = New System.Drawing.Point(197, 20)
        Me.cbAcCoupledInverterControl.Name = "cbAcCoupledInverterControl"
        Me.cbAcCoupledInverterControl.Size = New System.Drawing.Size(191, 21)
        Me.cbAcCoupledInverterControl.TabIndex = 8
        'lblAcCoupledAlarmOutput
        Me.lblAcCoupledAlarmOutput.AutoSize = True
        Me.lblAcCoupledAlarmOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblAcCoupledAlarmOutput.Name = "lblAcCoupledAlarmOutput"
        Me.lblAcCoupledAlarmOutput.Text = "AC Coupled Alarm Output"
        'gbACLoadOutputs
        Me.gbACLoadOutputs.Controls.Add(Me.cbAcLoadKwCtrlOutput)
        Me.gbACLoadOutputs.Controls.Add(Me.cbAcLoadKwhCtrlOutput)
        Me.gbACLoadOutputs.Controls.Add(Me.nudAcLoadKwCtrlAssertThreshold)
        Me.gbACLoadOutputs.Controls.Add(Me.lblAcLoadKwCtrlAssertThresholdLabel)
        Me.gbACLoadOutputs.Controls.Add(Me.lblAcLoadKwCtrlAssertThreshold)
        Me.gbACLoadOutputs.Controls.Add(Me.nudAcLoadKwhCtrlAssertThreshold)
        Me.gbACLoadOutputs.Controls.Add(Me.lblAcLoadKwhCtrlAssertThreshold)
        Me.gbACLoadOutputs.Controls.Add(Me.lblAcLoadKwCtrlOutput)
        Me.gbACLoadOutputs.Controls.Add(Me.lblAcLoadKwhCtrlOutput)
        Me.gbACLoadOutputs.Controls.Add(Me.lblAcLoadHoldOn)
        Me.gbACLoadOutputs.Controls.Add(Me.nudAcLoadHoldOn)
        Me.gbACLoadOutputs.Location = New System.Drawing.Point(3, 504)
        Me.gbACLoadOutputs.Name = "gbACLoadOutputs"
        Me.gbACLoadOutputs.Size = New System.Drawing.Size(580, 150)
        Me.gbACLoadOutputs.TabIndex = 5
        Me.gbACLoadOutputs.Text = "AC Load Outputs"
        'cbAcLoadKwCtrlOutput
        Me.cbAcLoadKwCtrlOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwCtrlOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwCtrlOutput.Location = New System.Drawing.Point(236, 20)
        Me.cbAcLoadKwCtrlOutput.Name = "cbAcLoadKwCtrlOutput"
        Me.cbAcLoadKwCtrlOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwCtrlOutput.TabIndex = 0
        'cbAcLoadKwhCtrlOutput
        Me.cbAcLoadKwhCtrlOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwhCtrlOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwhCtrlOutput.Location = New System.Drawing.Point(236, 46)
        Me.cbAcLoadKwhCtrlOutput.Name = "cbAcLoadKwhCtrlOutput"
        Me.cbAcLoadKwhCtrlOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwhCtrlOutput.TabIndex = 1
        'nudAcLoadKwCtrlAssertThreshold
        Me.nudAcLoadKwCtrlAssertThreshold.DecimalPlaces = 1
        Me.nudAcLoadKwCtrlAssertThreshold.Increment = 0.1D
        Me.nudAcLoadKwCtrlAssertThreshold.Location = New System.Drawing.Point(236, 72)
        Me.nudAcLoadKwCtrlAssertThreshold.Name = "nudAcLoadKwCtrlAssertThreshold"
        Me.nudAcLoadKwCtrlAssertThreshold.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwCtrlAssertThreshold.TabIndex = 2
        'lblAcLoadKwCtrlAssertThresholdLabel
        Me.lblAcLoadKwCtrlAssertThresholdLabel.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThresholdLabel.Location = New System.Drawing.Point(317, 75)
        Me.lblAcLoadKwCtrlAssertThresholdLabel.Name = "lblAcLoadKwCtrlAssertThresholdLabel"
        Me.lblAcLoadKwCtrlAssertThresholdLabel.Text = "[0.1 - 15.0 kW]"
        'lblAcLoadKwCtrlAssertThreshold
        Me.lblAcLoadKwCtrlAssertThreshold.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThreshold.Location = New System.Drawing.Point(8, 75)
        Me.lblAcLoadKwCtrlAssertThreshold.Name = "lblAcLoadKwCtrlAssertThreshold"
        Me.lblAcLoadKwCtrlAssertThreshold.Text = "AC Load kW Ctrl Assert Threshold"
        'nudAcLoadKwhCtrlAssertThreshold
        Me.nudAcLoadKwhCtrlAssertThreshold.Location = New System.Drawing.Point(236, 97)
        Me.nudAcLoadKwhCtrlAssertThreshold.Maximum = 10000D
        Me.nudAcLoadKwhCtrlAssertThreshold.Name = "nudAcLoadKwhCtrlAssertThreshold"
        Me.nudAcLoadKwhCtrlAssertThreshold.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold.TabIndex = 5
        'lblAcLoadKwhCtrlAssertThreshold
        Me.lblAcLoadKwhCtrlAssertThreshold.AutoSize = True
        Me.lblAcLoadKwhCtrlAssertThreshold.Location = New System.Drawing.Point(8, 100)
        Me.lblAcLoadKwhCtrlAssertThreshold.Name = "lblAcLoadKwhCtrlAssertThreshold"
        Me.lblAcLoadKwhCtrlAssertThreshold.Text = "AC Load kWh Ctrl Assert Threshold"
        'lblAcLoadKwCtrlOutput
        Me.lblAcLoadKwCtrlOutput.AutoSize = True
        Me.lblAcLoadKwCtrlOutput.Location = New System.Drawing.Point(8, 24)
        Me.lblAcLoadKwCtrlOutput.Name = "lblAcLoadKwCtrlOutput"
        Me.lblAcLoadKwCtrlOutput.Text = "AC Load kW Ctrl Output"
        'lblAcLoadKwhCtrlOutput
        Me.lblAcLoadKwhCtrlOutput.AutoSize = True
        Me.lblAcLoadKwhCtrlOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblAcLoadKwhCtrlOutput.Name = "lblAcLoadKwhCtrlOutput"
        Me.lblAcLoadKwhCtrlOutput.Text = "AC Load kWh Ctrl Output"
        'lblAcLoadHoldOn
        Me.lblAcLoadHoldOn.AutoSize = True
        Me.lblAcLoadHoldOn.Location = New System.Drawing.Point(8, 125)
        Me.lblAcLoadHoldOn.Name = "lblAcLoadHoldOn"
        Me.lblAcLoadHoldOn.Text = "AC Load Hold On"
        'nudAcLoadHoldOn
        Me.nudAcLoadHoldOn.Location = New System.Drawing.Point(236, 122)
        Me.nudAcLoadHoldOn.Maximum = 1440D
        Me.nudAcLoadHoldOn.Name = "nudAcLoadHoldOn"
        Me.nudAcLoadHoldOn.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadHoldOn.TabIndex = 10
        'gbGeneratorOutputs
        Me.gbGeneratorOutputs.Controls.Add(Me.cbGeneratorStartOutput)
        Me.gbGeneratorOutputs.Controls.Add(Me.cbGeneratorRunOutput)
        Me.gbGeneratorOutputs.Controls.Add(Me.lblGeneratorStartOutput)
        Me.gbGeneratorOutputs.Controls.Add(Me.lblGeneratorRunOutput)
        Me.gbGeneratorOutputs.Location = New System.Drawing.Point(583, 504)
        Me.gbGeneratorOutputs.Name = "gbGeneratorOutputs"
        Me.gbGeneratorOutputs.Size = New System.Drawing.Size(363, 75)
        Me.gbGeneratorOutputs.TabIndex = 6
        Me.gbGeneratorOutputs.Text = "Generator Outputs"
        'cbGeneratorStartOutput
        Me.cbGeneratorStartOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorStartOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbGeneratorStartOutput.Location = New System.Drawing.Point(164, 20)
        Me.cbGeneratorStartOutput.Name = "cbGeneratorStartOutput"
        Me.cbGeneratorStartOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbGeneratorStartOutput.TabIndex = 0
        'cbGeneratorRunOutput
        Me.cbGeneratorRunOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGeneratorRunOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbGeneratorRunOutput.Location = New System.Drawing.Point(164, 46)
        Me.cbGeneratorRunOutput.Name = "cbGeneratorRunOutput"
        Me.cbGeneratorRunOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbGeneratorRunOutput.TabIndex = 1
        'lblGeneratorStartOutput
        Me.lblGeneratorStartOutput.AutoSize = True
        Me.lblGeneratorStartOutput.Location = New System.Drawing.Point(8, 24)
        Me.lblGeneratorStartOutput.Name = "lblGeneratorStartOutput"
        Me.lblGeneratorStartOutput.Text = "Generator Start Output"
        'lblGeneratorRunOutput
        Me.lblGeneratorRunOutput.AutoSize = True
        Me.lblGeneratorRunOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblGeneratorRunOutput.Name = "lblGeneratorRunOutput"
        Me.lblGeneratorRunOutput.Text = "Generator Run Output"
        'gbAlarmType
        Me.gbAlarmType.Controls.Add(Me.cbAlarmOutput)
        Me.gbAlarmType.Controls.Add(Me.cbAlarmType)
        Me.gbAlarmType.Controls.Add(Me.lblAlarmOutput)
        Me.gbAlarmType.Controls.Add(Me.lblAlarmType)
        Me.gbAlarmType.Controls.Add(Me.Label724)
        Me.gbAlarmType.Location = New System.Drawing.Point(583, 585)
        Me.gbAlarmType.Name = "gbAlarmType"
        Me.gbAlarmType.Size = New System.Drawing.Size(297, 75)
        Me.gbAlarmType.TabIndex = 7
        Me.gbAlarmType.Text = "Alarm Type"
        'cbAlarmOutput
        Me.cbAlarmOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAlarmOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAlarmOutput.Location = New System.Drawing.Point(98, 20)
        Me.cbAlarmOutput.Name = "cbAlarmOutput"
        Me.cbAlarmOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAlarmOutput.TabIndex = 0
        'cbAlarmType
        Me.cbAlarmType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAlarmType.Items.AddRange(New Object() {"Alert", "Shutdown", "Alert + Shutdown"})
        Me.cbAlarmType.Location = New System.Drawing.Point(98, 46)
        Me.cbAlarmType.Name = "cbAlarmType"
        Me.cbAlarmType.Size = New System.Drawing.Size(138, 21)
        Me.cbAlarmType.TabIndex = 1
        'lblAlarmOutput
        Me.lblAlarmOutput.AutoSize = True
        Me.lblAlarmOutput.Location = New System.Drawing.Point(8, 24)
        Me.lblAlarmOutput.Name = "lblAlarmOutput"
        Me.lblAlarmOutput.Text = "Alarm Output"
        'lblAlarmType
        Me.lblAlarmType.AutoSize = True
        Me.lblAlarmType.Location = New System.Drawing.Point(8, 50)
        Me.lblAlarmType.Name = "lblAlarmType"
        Me.lblAlarmType.Text = "Alarm Type"
        'Label724
        Me.Label724.AutoSize = True
        Me.Label724.Location = New System.Drawing.Point(3, 3)
        Me.Label724.Name = "Label724"
        Me.Label724.Visible = False
        'gbExtRegulatorOutputs
        Me.gbExtRegulatorOutputs.Controls.Add(Me.cbExternalRegulatorBypass)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.cbAnalogControlOutput)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.cbDigitalControlOutput)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.cbExternalRegulatorControl)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.lblExternalRegulatorBypass)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.lblAnalogControlOutput)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.lblDigitalControlOutput)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.lblExternalRegulatorControl)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label710)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label711)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label702)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label703)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label694)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label695)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label684)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.Label685)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.lblExternalMaximumPowerPoint)
        Me.gbExtRegulatorOutputs.Controls.Add(Me.cbExternalMaximumPowerPoint)
        Me.gbExtRegulatorOutputs.Location = New System.Drawing.Point(3, 660)
        Me.gbExtRegulatorOutputs.Name = "gbExtRegulatorOutputs"
        Me.gbExtRegulatorOutputs.Size = New System.Drawing.Size(402, 153)
        Me.gbExtRegulatorOutputs.TabIndex = 8
        Me.gbExtRegulatorOutputs.Text = "Ext Regulator Outputs"
        'cbExternalRegulatorBypass
        Me.cbExternalRegulatorBypass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExternalRegulatorBypass.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbExternalRegulatorBypass.Location = New System.Drawing.Point(203, 20)
        Me.cbExternalRegulatorBypass.Name = "cbExternalRegulatorBypass"
        Me.cbExternalRegulatorBypass.Size = New System.Drawing.Size(191, 21)
        Me.cbExternalRegulatorBypass.TabIndex = 0
        'cbAnalogControlOutput
        Me.cbAnalogControlOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAnalogControlOutput.Location = New System.Drawing.Point(203, 46)
        Me.cbAnalogControlOutput.Name = "cbAnalogControlOutput"
        Me.cbAnalogControlOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAnalogControlOutput.TabIndex = 1
        'cbDigitalControlOutput
        Me.cbDigitalControlOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDigitalControlOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbDigitalControlOutput.Location = New System.Drawing.Point(203, 72)
        Me.cbDigitalControlOutput.Name = "cbDigitalControlOutput"
        Me.cbDigitalControlOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbDigitalControlOutput.TabIndex = 2
        'cbExternalRegulatorControl
        Me.cbExternalRegulatorControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExternalRegulatorControl.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbExternalRegulatorControl.Location = New System.Drawing.Point(203, 98)
        Me.cbExternalRegulatorControl.Name = "cbExternalRegulatorControl"
        Me.cbExternalRegulatorControl.Size = New System.Drawing.Size(191, 21)
        Me.cbExternalRegulatorControl.TabIndex = 3
        'lblExternalRegulatorBypass
        Me.lblExternalRegulatorBypass.AutoSize = True
        Me.lblExternalRegulatorBypass.Location = New System.Drawing.Point(8, 24)
        Me.lblExternalRegulatorBypass.Name = "lblExternalRegulatorBypass"
        Me.lblExternalRegulatorBypass.Text = "External Regulator Bypass"
        'lblAnalogControlOutput
        Me.lblAnalogControlOutput.AutoSize = True
        Me.lblAnalogControlOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblAnalogControlOutput.Name = "lblAnalogControlOutput"
        Me.lblAnalogControlOutput.Text = "Analog Control Output"
        'lblDigitalControlOutput
        Me.lblDigitalControlOutput.AutoSize = True
        Me.lblDigitalControlOutput.Location = New System.Drawing.Point(8, 76)
        Me.lblDigitalControlOutput.Name = "lblDigitalControlOutput"
        Me.lblDigitalControlOutput.Text = "Digital Control Output"
        'lblExternalRegulatorControl
        Me.lblExternalRegulatorControl.AutoSize = True
        Me.lblExternalRegulatorControl.Location = New System.Drawing.Point(8, 102)
        Me.lblExternalRegulatorControl.Name = "lblExternalRegulatorControl"
        Me.lblExternalRegulatorControl.Text = "External Regulator Control"
        'Label710
        Me.Label710.AutoSize = True
        Me.Label710.Location = New System.Drawing.Point(3, 3)
        Me.Label710.Name = "Label710"
        Me.Label710.Visible = False
        'Label711
        Me.Label711.AutoSize = True
        Me.Label711.Location = New System.Drawing.Point(3, 3)
        Me.Label711.Name = "Label711"
        Me.Label711.Visible = False
        'Label702
        Me.Label702.AutoSize = True
        Me.Label702.Location = New System.Drawing.Point(3, 3)
        Me.Label702.Name = "Label702"
        Me.Label702.Visible = False
        'Label703
        Me.Label703.AutoSize = True
        Me.Label703.Location = New System.Drawing.Point(3, 3)
        Me.Label703.Name = "Label703"
        Me.Label703.Visible = False
        'Label694
        Me.Label694.AutoSize = True
        Me.Label694.Location = New System.Drawing.Point(3, 3)
        Me.Label694.Name = "Label694"
        Me.Label694.Visible = False
        'Label695
        Me.Label695.AutoSize = True
        Me.Label695.Location = New System.Drawing.Point(3, 3)
        Me.Label695.Name = "Label695"
        Me.Label695.Visible = False
        'Label684
        Me.Label684.AutoSize = True
        Me.Label684.Location = New System.Drawing.Point(3, 3)
        Me.Label684.Name = "Label684"
        Me.Label684.Visible = False
        'Label685
        Me.Label685.AutoSize = True
        Me.Label685.Location = New System.Drawing.Point(3, 3)
        Me.Label685.Name = "Label685"
        Me.Label685.Visible = False
        'lblExternalMaximumPowerPoint
        Me.lblExternalMaximumPowerPoint.AutoSize = True
        Me.lblExternalMaximumPowerPoint.Location = New System.Drawing.Point(8, 128)
        Me.lblExternalMaximumPowerPoint.Name = "lblExternalMaximumPowerPoint"
        Me.lblExternalMaximumPowerPoint.Text = "External Maximum Power Point"
        'cbExternalMaximumPowerPoint
        Me.cbExternalMaximumPowerPoint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExternalMaximumPowerPoint.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbExternalMaximumPowerPoint.Location = New System.Drawing.Point(203, 124)
        Me.cbExternalMaximumPowerPoint.Name = "cbExternalMaximumPowerPoint"
        Me.cbExternalMaximumPowerPoint.Size = New System.Drawing.Size(191, 21)
        Me.cbExternalMaximumPowerPoint.TabIndex = 17
        'gbPowerOverride
        Me.gbPowerOverride.Controls.Add(Me.lblPowerOverrideInput)
        Me.gbPowerOverride.Controls.Add(Me.lblPowerOverrideInputEdgeRange)
        Me.gbPowerOverride.Controls.Add(Me.lblPowerOverrideInputEdge)
        Me.gbPowerOverride.Controls.Add(Me.cbPowerOverrideInput)
        Me.gbPowerOverride.Controls.Add(Me.cbPowerOverrideInputEdge)
        Me.gbPowerOverride.Location = New System.Drawing.Point(405, 666)
        Me.gbPowerOverride.Name = "gbPowerOverride"
        Me.gbPowerOverride.Size = New System.Drawing.Size(443, 75)
        Me.gbPowerOverride.TabIndex = 9
        Me.gbPowerOverride.Text = "Power Override"
        'lblPowerOverrideInput
        Me.lblPowerOverrideInput.AutoSize = True
        Me.lblPowerOverrideInput.Location = New System.Drawing.Point(8, 24)
        Me.lblPowerOverrideInput.Name = "lblPowerOverrideInput"
        Me.lblPowerOverrideInput.Text = "Power Override Input:"
        'lblPowerOverrideInputEdgeRange
        Me.lblPowerOverrideInputEdgeRange.AutoSize = True
        Me.lblPowerOverrideInputEdgeRange.Location = New System.Drawing.Point(279, 50)
        Me.lblPowerOverrideInputEdgeRange.Name = "lblPowerOverrideInputEdgeRange"
        Me.lblPowerOverrideInputEdgeRange.Text = "[Rising, Falling, Both]"
        'lblPowerOverrideInputEdge
        Me.lblPowerOverrideInputEdge.AutoSize = True
        Me.lblPowerOverrideInputEdge.Location = New System.Drawing.Point(8, 50)
        Me.lblPowerOverrideInputEdge.Name = "lblPowerOverrideInputEdge"
        Me.lblPowerOverrideInputEdge.Text = "Power Override Input Edge"
        'cbPowerOverrideInput
        Me.cbPowerOverrideInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPowerOverrideInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbPowerOverrideInput.Location = New System.Drawing.Point(183, 20)
        Me.cbPowerOverrideInput.Name = "cbPowerOverrideInput"
        Me.cbPowerOverrideInput.Size = New System.Drawing.Size(184, 21)
        Me.cbPowerOverrideInput.TabIndex = 3
        'cbPowerOverrideInputEdge
        Me.cbPowerOverrideInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPowerOverrideInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbPowerOverrideInputEdge.Location = New System.Drawing.Point(183, 46)
        Me.cbPowerOverrideInputEdge.Name = "cbPowerOverrideInputEdge"
        Me.cbPowerOverrideInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbPowerOverrideInputEdge.TabIndex = 4
        'gbAnalogControl_L4
        Me.gbAnalogControl_L4.Controls.Add(Me.lblAnalogControlOutput_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.cbAnalogControlOutput_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.nudAnalogControlAssertLevel_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.lblAnalogControlInput_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.cbAnalogControlInput_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.Label34)
        Me.gbAnalogControl_L4.Controls.Add(Me.nudAnalogControlDeassertLevel_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.Label36)
        Me.gbAnalogControl_L4.Controls.Add(Me.lblAnalogControlAssertLevel_L4)
        Me.gbAnalogControl_L4.Controls.Add(Me.lblAnalogControlDeassertLevel_L4)
        Me.gbAnalogControl_L4.Location = New System.Drawing.Point(405, 747)
        Me.gbAnalogControl_L4.Name = "gbAnalogControl_L4"
        Me.gbAnalogControl_L4.Size = New System.Drawing.Size(429, 125)
        Me.gbAnalogControl_L4.TabIndex = 10
        Me.gbAnalogControl_L4.Text = "Analog Control L4"
        'lblAnalogControlOutput_L4
        Me.lblAnalogControlOutput_L4.AutoSize = True
        Me.lblAnalogControlOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblAnalogControlOutput_L4.Name = "lblAnalogControlOutput_L4"
        Me.lblAnalogControlOutput_L4.Text = "Analog Control Output L4"
        'cbAnalogControlOutput_L4
        Me.cbAnalogControlOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAnalogControlOutput_L4.Location = New System.Drawing.Point(230, 20)
        Me.cbAnalogControlOutput_L4.Name = "cbAnalogControlOutput_L4"
        Me.cbAnalogControlOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbAnalogControlOutput_L4.TabIndex = 1
        'nudAnalogControlAssertLevel_L4
        Me.nudAnalogControlAssertLevel_L4.DecimalPlaces = 1
        Me.nudAnalogControlAssertLevel_L4.Increment = 0.1D
        Me.nudAnalogControlAssertLevel_L4.Location = New System.Drawing.Point(230, 46)
        Me.nudAnalogControlAssertLevel_L4.Name = "nudAnalogControlAssertLevel_L4"
        Me.nudAnalogControlAssertLevel_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlAssertLevel_L4.TabIndex = 2
        'lblAnalogControlInput_L4
        Me.lblAnalogControlInput_L4.AutoSize = True
        Me.lblAnalogControlInput_L4.Location = New System.Drawing.Point(8, 75)
        Me.lblAnalogControlInput_L4.Name = "lblAnalogControlInput_L4"
        Me.lblAnalogControlInput_L4.Text = "Analog Control Input L4"
        'cbAnalogControlInput_L4
        Me.cbAnalogControlInput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlInput_L4.Items.AddRange(New Object() {"None", "Analogue Input 1", "Analogue Input 2"})
        Me.cbAnalogControlInput_L4.Location = New System.Drawing.Point(230, 71)
        Me.cbAnalogControlInput_L4.Name = "cbAnalogControlInput_L4"
        Me.cbAnalogControlInput_L4.Size = New System.Drawing.Size(138, 21)
        Me.cbAnalogControlInput_L4.TabIndex = 4
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(3, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Visible = False
        'nudAnalogControlDeassertLevel_L4
        Me.nudAnalogControlDeassertLevel_L4.DecimalPlaces = 1
        Me.nudAnalogControlDeassertLevel_L4.Increment = 0.1D
        Me.nudAnalogControlDeassertLevel_L4.Location = New System.Drawing.Point(230, 97)
        Me.nudAnalogControlDeassertLevel_L4.Name = "nudAnalogControlDeassertLevel_L4"
        Me.nudAnalogControlDeassertLevel_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlDeassertLevel_L4.TabIndex = 6
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(3, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Visible = False
        'lblAnalogControlAssertLevel_L4
        Me.lblAnalogControlAssertLevel_L4.AutoSize = True
        Me.lblAnalogControlAssertLevel_L4.Location = New System.Drawing.Point(8, 49)
        Me.lblAnalogControlAssertLevel_L4.Name = "lblAnalogControlAssertLevel_L4"
        Me.lblAnalogControlAssertLevel_L4.Text = "Analog Control Assert Level L4"
        'lblAnalogControlDeassertLevel_L4
        Me.lblAnalogControlDeassertLevel_L4.AutoSize = True
        Me.lblAnalogControlDeassertLevel_L4.Location = New System.Drawing.Point(8, 100)
        Me.lblAnalogControlDeassertLevel_L4.Name = "lblAnalogControlDeassertLevel_L4"
        Me.lblAnalogControlDeassertLevel_L4.Text = "Analog Control Deassert Level L4"
        'gbAnalogControl_L3
        Me.gbAnalogControl_L3.Controls.Add(Me.lblAnalogControlOutput_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.cbAnalogControlOutput_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.nudAnalogControlAssertLevel_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.lblAnalogControlInput_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.cbAnalogControlInput_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.Label27)
        Me.gbAnalogControl_L3.Controls.Add(Me.nudAnalogControlDeassertLevel_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.Label28)
        Me.gbAnalogControl_L3.Controls.Add(Me.lblAnalogControlAssertLevel_L3)
        Me.gbAnalogControl_L3.Controls.Add(Me.lblAnalogControlDeassertLevel_L3)
        Me.gbAnalogControl_L3.Location = New System.Drawing.Point(3, 878)
        Me.gbAnalogControl_L3.Name = "gbAnalogControl_L3"
        Me.gbAnalogControl_L3.Size = New System.Drawing.Size(429, 125)
        Me.gbAnalogControl_L3.TabIndex = 11
        Me.gbAnalogControl_L3.Text = "Analog Control L3"
        'lblAnalogControlOutput_L3
        Me.lblAnalogControlOutput_L3.AutoSize = True
        Me.lblAnalogControlOutput_L3.Location = New System.Drawing.Point(8, 24)
        Me.lblAnalogControlOutput_L3.Name = "lblAnalogControlOutput_L3"
        Me.lblAnalogControlOutput_L3.Text = "Analog Control Output L3"
        'cbAnalogControlOutput_L3
        Me.cbAnalogControlOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAnalogControlOutput_L3.Location = New System.Drawing.Point(230, 20)
        Me.cbAnalogControlOutput_L3.Name = "cbAnalogControlOutput_L3"
        Me.cbAnalogControlOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbAnalogControlOutput_L3.TabIndex = 1
        'nudAnalogControlAssertLevel_L3
        Me.nudAnalogControlAssertLevel_L3.DecimalPlaces = 1
        Me.nudAnalogControlAssertLevel_L3.Increment = 0.1D
        Me.nudAnalogControlAssertLevel_L3.Location = New System.Drawing.Point(230, 46)
        Me.nudAnalogControlAssertLevel_L3.Name = "nudAnalogControlAssertLevel_L3"
        Me.nudAnalogControlAssertLevel_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlAssertLevel_L3.TabIndex = 2
        'lblAnalogControlInput_L3
        Me.lblAnalogControlInput_L3.AutoSize = True
        Me.lblAnalogControlInput_L3.Location = New System.Drawing.Point(8, 75)
        Me.lblAnalogControlInput_L3.Name = "lblAnalogControlInput_L3"
        Me.lblAnalogControlInput_L3.Text = "Analog Control Input L3"
        'cbAnalogControlInput_L3
        Me.cbAnalogControlInput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlInput_L3.Items.AddRange(New Object() {"None", "Analogue Input 1", "Analogue Input 2"})
        Me.cbAnalogControlInput_L3.Location = New System.Drawing.Point(230, 71)
        Me.cbAnalogControlInput_L3.Name = "cbAnalogControlInput_L3"
        Me.cbAnalogControlInput_L3.Size = New System.Drawing.Size(138, 21)
        Me.cbAnalogControlInput_L3.TabIndex = 4
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Visible = False
        'nudAnalogControlDeassertLevel_L3
        Me.nudAnalogControlDeassertLevel_L3.DecimalPlaces = 1
        Me.nudAnalogControlDeassertLevel_L3.Increment = 0.1D
        Me.nudAnalogControlDeassertLevel_L3.Location = New System.Drawing.Point(230, 97)
        Me.nudAnalogControlDeassertLevel_L3.Name = "nudAnalogControlDeassertLevel_L3"
        Me.nudAnalogControlDeassertLevel_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlDeassertLevel_L3.TabIndex = 6
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(3, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Visible = False
        'lblAnalogControlAssertLevel_L3
        Me.lblAnalogControlAssertLevel_L3.AutoSize = True
        Me.lblAnalogControlAssertLevel_L3.Location = New System.Drawing.Point(8, 49)
        Me.lblAnalogControlAssertLevel_L3.Name = "lblAnalogControlAssertLevel_L3"
        Me.lblAnalogControlAssertLevel_L3.Text = "Analog Control Assert Level L3"
        'lblAnalogControlDeassertLevel_L3
        Me.lblAnalogControlDeassertLevel_L3.AutoSize = True
        Me.lblAnalogControlDeassertLevel_L3.Location = New System.Drawing.Point(8, 100)
        Me.lblAnalogControlDeassertLevel_L3.Name = "lblAnalogControlDeassertLevel_L3"
        Me.lblAnalogControlDeassertLevel_L3.Text = "Analog Control Deassert Level L3"
        'gbAnalogControl_L2
        Me.gbAnalogControl_L2.Controls.Add(Me.lblAnalogControlOutput_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.cbAnalogControlOutput_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.nudAnalogControlAssertLevel_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.lblAnalogControlInput_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.cbAnalogControlInput_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.Label21)
        Me.gbAnalogControl_L2.Controls.Add(Me.nudAnalogControlDeassertLevel_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.Label22)
        Me.gbAnalogControl_L2.Controls.Add(Me.lblAnalogControlAssertLevel_L2)
        Me.gbAnalogControl_L2.Controls.Add(Me.lblAnalogControlDeassertLevel_L2)
        Me.gbAnalogControl_L2.Location = New System.Drawing.Point(432, 878)
        Me.gbAnalogControl_L2.Name = "gbAnalogControl_L2"
        Me.gbAnalogControl_L2.Size = New System.Drawing.Size(429, 125)
        Me.gbAnalogControl_L2.TabIndex = 12
        Me.gbAnalogControl_L2.Text = "Analog Control L2"
        'lblAnalogControlOutput_L2
        Me.lblAnalogControlOutput_L2.AutoSize = True
        Me.lblAnalogControlOutput_L2.Location = New System.Drawing.Point(8, 24)
        Me.lblAnalogControlOutput_L2.Name = "lblAnalogControlOutput_L2"
        Me.lblAnalogControlOutput_L2.Text = "Analog Control Output L2"
        'cbAnalogControlOutput_L2
        Me.cbAnalogControlOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAnalogControlOutput_L2.Location = New System.Drawing.Point(230, 20)
        Me.cbAnalogControlOutput_L2.Name = "cbAnalogControlOutput_L2"
        Me.cbAnalogControlOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbAnalogControlOutput_L2.TabIndex = 1
        'nudAnalogControlAssertLevel_L2
        Me.nudAnalogControlAssertLevel_L2.DecimalPlaces = 1
        Me.nudAnalogControlAssertLevel_L2.Increment = 0.1D
        Me.nudAnalogControlAssertLevel_L2.Location = New System.Drawing.Point(230, 46)
        Me.nudAnalogControlAssertLevel_L2.Name = "nudAnalogControlAssertLevel_L2"
        Me.nudAnalogControlAssertLevel_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlAssertLevel_L2.TabIndex = 2
        'lblAnalogControlInput_L2
        Me.lblAnalogControlInput_L2.AutoSize = True
        Me.lblAnalogControlInput_L2.Location = New System.Drawing.Point(8, 75)
        Me.lblAnalogControlInput_L2.Name = "lblAnalogControlInput_L2"
        Me.lblAnalogControlInput_L2.Text = "Analog Control Input L2"
        'cbAnalogControlInput_L2
        Me.cbAnalogControlInput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAnalogControlInput_L2.Items.AddRange(New Object() {"None", "Analogue Input 1", "Analogue Input 2"})
        Me.cbAnalogControlInput_L2.Location = New System.Drawing.Point(230, 71)
        Me.cbAnalogControlInput_L2.Name = "cbAnalogControlInput_L2"
        Me.cbAnalogControlInput_L2.Size = New System.Drawing.Size(138, 21)
        Me.cbAnalogControlInput_L2.TabIndex = 4
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(3, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Visible = False
        'nudAnalogControlDeassertLevel_L2
        Me.nudAnalogControlDeassertLevel_L2.DecimalPlaces = 1
        Me.nudAnalogControlDeassertLevel_L2.Increment = 0.1D
        Me.nudAnalogControlDeassertLevel_L2.Location = New System.Drawing.Point(230, 97)
        Me.nudAnalogControlDeassertLevel_L2.Name = "nudAnalogControlDeassertLevel_L2"
        Me.nudAnalogControlDeassertLevel_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudAnalogControlDeassertLevel_L2.TabIndex = 6
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(3, 3)
        Me.Label22.Name = "Label22"
        Me.Label22.Visible = False
        'lblAnalogControlAssertLevel_L2
        Me.lblAnalogControlAssertLevel_L2.AutoSize = True
        Me.lblAnalogControlAssertLevel_L2.Location = New System.Drawing.Point(8, 49)
        Me.lblAnalogControlAssertLevel_L2.Name = "lblAnalogControlAssertLevel_L2"
        Me.lblAnalogControlAssertLevel_L2.Text = "Analog Control Assert Level L2"
        'lblAnalogControlDeassertLevel_L2
        Me.lblAnalogControlDeassertLevel_L2.AutoSize = True
        Me.lblAnalogControlDeassertLevel_L2.Location = New System.Drawing.Point(8, 100)
        Me.lblAnalogControlDeassertLevel_L2.Name = "lblAnalogControlDeassertLevel_L2"
        Me.lblAnalogControlDeassertLevel_L2.Text = "Analog Control Deassert Level L2"
        'gbABBGroundFault
        Me.gbABBGroundFault.Controls.Add(Me.cbZeroPercentAcCoupledOutput)
        Me.gbABBGroundFault.Controls.Add(Me.lblZeroPercentAcCoupledOutput)
        Me.gbABBGroundFault.Controls.Add(Me.lblZeroPercentAcCoupledOutput_L2)
        Me.gbABBGroundFault.Controls.Add(Me.lblZeroPercentAcCoupledOutput_L4)
        Me.gbABBGroundFault.Controls.Add(Me.lblZeroPercentAcCoupledOutput_L3)
        Me.gbABBGroundFault.Controls.Add(Me.cbZeroPercentAcCoupledOutput_L4)
        Me.gbABBGroundFault.Controls.Add(Me.cbZeroPercentAcCoupledOutput_L3)
        Me.gbABBGroundFault.Controls.Add(Me.cbZeroPercentAcCoupledOutput_L2)
        Me.gbABBGroundFault.Controls.Add(Me.lblAcSourceInToleranceOutput_L4)
        Me.gbABBGroundFault.Controls.Add(Me.lblAcSourceInToleranceOutput_L2)
        Me.gbABBGroundFault.Controls.Add(Me.lblAcSourceInToleranceOutput_L3)
        Me.gbABBGroundFault.Controls.Add(Me.cbAcSourceInToleranceOutput_L4)
        Me.gbABBGroundFault.Controls.Add(Me.cbAcSourceInToleranceOutput_L3)
        Me.gbABBGroundFault.Controls.Add(Me.cbAcSourceInToleranceOutput_L2)
        Me.gbABBGroundFault.Controls.Add(Me.lblAcSourceInToleranceOutput)
        Me.gbABBGroundFault.Controls.Add(Me.cbAcSourceInToleranceOutput)
        Me.gbABBGroundFault.Location = New System.Drawing.Point(3, 1009)
        Me.gbABBGroundFault.Name = "gbABBGroundFault"
        Me.gbABBGroundFault.Size = New System.Drawing.Size(429, 231)
        Me.gbABBGroundFault.TabIndex = 13
        Me.gbABBGroundFault.Text = "ABB Ground Fault"
        'cbZeroPercentAcCoupledOutput
        Me.cbZeroPercentAcCoupledOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZeroPercentAcCoupledOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbZeroPercentAcCoupledOutput.Location = New System.Drawing.Point(230, 20)
        Me.cbZeroPercentAcCoupledOutput.Name = "cbZeroPercentAcCoupledOutput"
        Me.cbZeroPercentAcCoupledOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbZeroPercentAcCoupledOutput.TabIndex = 0
        'lblZeroPercentAcCoupledOutput
        Me.lblZeroPercentAcCoupledOutput.AutoSize = True
        Me.lblZeroPercentAcCoupledOutput.Location = New System.Drawing.Point(8, 24)
        Me.lblZeroPercentAcCoupledOutput.Name = "lblZeroPercentAcCoupledOutput"
        Me.lblZeroPercentAcCoupledOutput.Text = "Zero % AC Coupled Output"
        'lblZeroPercentAcCoupledOutput_L2
        Me.lblZeroPercentAcCoupledOutput_L2.AutoSize = True
        Me.lblZeroPercentAcCoupledOutput_L2.Location = New System.Drawing.Point(8, 50)
        Me.lblZeroPercentAcCoupledOutput_L2.Name = "lblZeroPercentAcCoupledOutput_L2"
        Me.lblZeroPercentAcCoupledOutput_L2.Text = "Zero % AC Coupled Output L2"
        'lblZeroPercentAcCoupledOutput_L4
        Me.lblZeroPercentAcCoupledOutput_L4.AutoSize = True
        Me.lblZeroPercentAcCoupledOutput_L4.Location = New System.Drawing.Point(8, 76)
        Me.lblZeroPercentAcCoupledOutput_L4.Name = "lblZeroPercentAcCoupledOutput_L4"
        Me.lblZeroPercentAcCoupledOutput_L4.Text = "Zero % AC Coupled Output L4"
        'lblZeroPercentAcCoupledOutput_L3
        Me.lblZeroPercentAcCoupledOutput_L3.AutoSize = True
        Me.lblZeroPercentAcCoupledOutput_L3.Location = New System.Drawing.Point(8, 102)
        Me.lblZeroPercentAcCoupledOutput_L3.Name = "lblZeroPercentAcCoupledOutput_L3"
        Me.lblZeroPercentAcCoupledOutput_L3.Text = "Zero % AC Coupled Output L3"
        'cbZeroPercentAcCoupledOutput_L4
        Me.cbZeroPercentAcCoupledOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZeroPercentAcCoupledOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbZeroPercentAcCoupledOutput_L4.Location = New System.Drawing.Point(230, 72)
        Me.cbZeroPercentAcCoupledOutput_L4.Name = "cbZeroPercentAcCoupledOutput_L4"
        Me.cbZeroPercentAcCoupledOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbZeroPercentAcCoupledOutput_L4.TabIndex = 5
        'cbZeroPercentAcCoupledOutput_L3
        Me.cbZeroPercentAcCoupledOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZeroPercentAcCoupledOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbZeroPercentAcCoupledOutput_L3.Location = New System.Drawing.Point(230, 98)
        Me.cbZeroPercentAcCoupledOutput_L3.Name = "cbZeroPercentAcCoupledOutput_L3"
        Me.cbZeroPercentAcCoupledOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbZeroPercentAcCoupledOutput_L3.TabIndex = 6
        'cbZeroPercentAcCoupledOutput_L2
        Me.cbZeroPercentAcCoupledOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbZeroPercentAcCoupledOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbZeroPercentAcCoupledOutput_L2.Location = New System.Drawing.Point(230, 46)
        Me.cbZeroPercentAcCoupledOutput_L2.Name = "cbZeroPercentAcCoupledOutput_L2"
        Me.cbZeroPercentAcCoupledOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbZeroPercentAcCoupledOutput_L2.TabIndex = 7
        'lblAcSourceInToleranceOutput_L4
        Me.lblAcSourceInToleranceOutput_L4.AutoSize = True
        Me.lblAcSourceInToleranceOutput_L4.Location = New System.Drawing.Point(8, 128)
        Me.lblAcSourceInToleranceOutput_L4.Name = "lblAcSourceInToleranceOutput_L4"
        Me.lblAcSourceInToleranceOutput_L4.Text = "AC Source In Tolerance Output L4"
        'lblAcSourceInToleranceOutput_L2
        Me.lblAcSourceInToleranceOutput_L2.AutoSize = True
        Me.lblAcSourceInToleranceOutput_L2.Location = New System.Drawing.Point(8, 154)
        Me.lblAcSourceInToleranceOutput_L2.Name = "lblAcSourceInToleranceOutput_L2"
        Me.lblAcSourceInToleranceOutput_L2.Text = "AC Source In Tolerance Output L2"
        'lblAcSourceInToleranceOutput_L3
        Me.lblAcSourceInToleranceOutput_L3.AutoSize = True
        Me.lblAcSourceInToleranceOutput_L3.Location = New System.Drawing.Point(8, 180)
        Me.lblAcSourceInToleranceOutput_L3.Name = "lblAcSourceInToleranceOutput_L3"
        Me.lblAcSourceInToleranceOutput_L3.Text = "AC Source In Tolerance Output L3"
        'cbAcSourceInToleranceOutput_L4
        Me.cbAcSourceInToleranceOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcSourceInToleranceOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcSourceInToleranceOutput_L4.Location = New System.Drawing.Point(230, 124)
        Me.cbAcSourceInToleranceOutput_L4.Name = "cbAcSourceInToleranceOutput_L4"
        Me.cbAcSourceInToleranceOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbAcSourceInToleranceOutput_L4.TabIndex = 11
        'cbAcSourceInToleranceOutput_L3
        Me.cbAcSourceInToleranceOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcSourceInToleranceOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcSourceInToleranceOutput_L3.Location = New System.Drawing.Point(230, 176)
        Me.cbAcSourceInToleranceOutput_L3.Name = "cbAcSourceInToleranceOutput_L3"
        Me.cbAcSourceInToleranceOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbAcSourceInToleranceOutput_L3.TabIndex = 12
        'cbAcSourceInToleranceOutput_L2
        Me.cbAcSourceInToleranceOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcSourceInToleranceOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcSourceInToleranceOutput_L2.Location = New System.Drawing.Point(230, 150)
        Me.cbAcSourceInToleranceOutput_L2.Name = "cbAcSourceInToleranceOutput_L2"
        Me.cbAcSourceInToleranceOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbAcSourceInToleranceOutput_L2.TabIndex = 13
        'lblAcSourceInToleranceOutput
        Me.lblAcSourceInToleranceOutput.AutoSize = True
        Me.lblAcSourceInToleranceOutput.Location = New System.Drawing.Point(8, 206)
        Me.lblAcSourceInToleranceOutput.Name = "lblAcSourceInToleranceOutput"
        Me.lblAcSourceInToleranceOutput.Text = "AC Source In Tolerance Output"
        'cbAcSourceInToleranceOutput
        Me.cbAcSourceInToleranceOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcSourceInToleranceOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcSourceInToleranceOutput.Location = New System.Drawing.Point(230, 202)
        Me.cbAcSourceInToleranceOutput.Name = "cbAcSourceInToleranceOutput"
        Me.cbAcSourceInToleranceOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAcSourceInToleranceOutput.TabIndex = 15
        'gbACLoadOutputs_L4
        Me.gbACLoadOutputs_L4.Controls.Add(Me.nudAcLoadKwhCtrlAssertThreshold_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.lblAcLoadKwhCtrlAssertThreshold_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.lblAcLoadKwCtrlOutput_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.cbAcLoadKwCtrlOutput_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.lblAcLoadKwhCtrlOutput_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.cbAcLoadKwhCtrlOutput_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.nudAcLoadKwCtrlAssertThreshold_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.lblAcLoadKwCtrlAssertThreshold_L4)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.Label45)
        Me.gbACLoadOutputs_L4.Controls.Add(Me.lblAcLoadKwCtrlAssertThresholdLabel_L4)
        Me.gbACLoadOutputs_L4.Location = New System.Drawing.Point(3, 1246)
        Me.gbACLoadOutputs_L4.Name = "gbACLoadOutputs_L4"
        Me.gbACLoadOutputs_L4.Size = New System.Drawing.Size(620, 125)
        Me.gbACLoadOutputs_L4.TabIndex = 14
        Me.gbACLoadOutputs_L4.Text = "AC Load Outputs L4"
        'nudAcLoadKwhCtrlAssertThreshold_L4
        Me.nudAcLoadKwhCtrlAssertThreshold_L4.Location = New System.Drawing.Point(256, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold_L4.Maximum = 10000D
        Me.nudAcLoadKwhCtrlAssertThreshold_L4.Name = "nudAcLoadKwhCtrlAssertThreshold_L4"
        Me.nudAcLoadKwhCtrlAssertThreshold_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold_L4.TabIndex = 0
        'lblAcLoadKwhCtrlAssertThreshold_L4
        Me.lblAcLoadKwhCtrlAssertThreshold_L4.AutoSize = True
        Me.lblAcLoadKwhCtrlAssertThreshold_L4.Location = New System.Drawing.Point(8, 23)
        Me.lblAcLoadKwhCtrlAssertThreshold_L4.Name = "lblAcLoadKwhCtrlAssertThreshold_L4"
        Me.lblAcLoadKwhCtrlAssertThreshold_L4.Text = "AC Load kWh Ctrl Assert Threshold L4"
        'lblAcLoadKwCtrlOutput_L4
        Me.lblAcLoadKwCtrlOutput_L4.AutoSize = True
        Me.lblAcLoadKwCtrlOutput_L4.Location = New System.Drawing.Point(8, 49)
        Me.lblAcLoadKwCtrlOutput_L4.Name = "lblAcLoadKwCtrlOutput_L4"
        Me.lblAcLoadKwCtrlOutput_L4.Text = "AC Load kW Ctrl Output L4"
        'cbAcLoadKwCtrlOutput_L4
        Me.cbAcLoadKwCtrlOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwCtrlOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwCtrlOutput_L4.Location = New System.Drawing.Point(256, 45)
        Me.cbAcLoadKwCtrlOutput_L4.Name = "cbAcLoadKwCtrlOutput_L4"
        Me.cbAcLoadKwCtrlOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwCtrlOutput_L4.TabIndex = 3
        'lblAcLoadKwhCtrlOutput_L4
        Me.lblAcLoadKwhCtrlOutput_L4.AutoSize = True
        Me.lblAcLoadKwhCtrlOutput_L4.Location = New System.Drawing.Point(8, 75)
        Me.lblAcLoadKwhCtrlOutput_L4.Name = "lblAcLoadKwhCtrlOutput_L4"
        Me.lblAcLoadKwhCtrlOutput_L4.Text = "AC Load kWh Ctrl Output L4"
        'cbAcLoadKwhCtrlOutput_L4
        Me.cbAcLoadKwhCtrlOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwhCtrlOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwhCtrlOutput_L4.Location = New System.Drawing.Point(256, 71)
        Me.cbAcLoadKwhCtrlOutput_L4.Name = "cbAcLoadKwhCtrlOutput_L4"
        Me.cbAcLoadKwhCtrlOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwhCtrlOutput_L4.TabIndex = 5
        'nudAcLoadKwCtrlAssertThreshold_L4
        Me.nudAcLoadKwCtrlAssertThreshold_L4.DecimalPlaces = 1
        Me.nudAcLoadKwCtrlAssertThreshold_L4.Increment = 0.1D
        Me.nudAcLoadKwCtrlAssertThreshold_L4.Location = New System.Drawing.Point(256, 97)
        Me.nudAcLoadKwCtrlAssertThreshold_L4.Name = "nudAcLoadKwCtrlAssertThreshold_L4"
        Me.nudAcLoadKwCtrlAssertThreshold_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwCtrlAssertThreshold_L4.TabIndex = 6
        'lblAcLoadKwCtrlAssertThreshold_L4
        Me.lblAcLoadKwCtrlAssertThreshold_L4.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThreshold_L4.Location = New System.Drawing.Point(8, 100)
        Me.lblAcLoadKwCtrlAssertThreshold_L4.Name = "lblAcLoadKwCtrlAssertThreshold_L4"
        Me.lblAcLoadKwCtrlAssertThreshold_L4.Text = "AC Load kW Ctrl Assert Threshold L4"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(3, 3)
        Me.Label45.Name = "Label45"
        Me.Label45.Visible = False
        'lblAcLoadKwCtrlAssertThresholdLabel_L4
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L4.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L4.Location = New System.Drawing.Point(337, 100)
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L4.Name = "lblAcLoadKwCtrlAssertThresholdLabel_L4"
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L4.Text = "[0.0 - 100.0 kW]"
        'gbACLoadOutputs_L3
        Me.gbACLoadOutputs_L3.Controls.Add(Me.nudAcLoadKwhCtrlAssertThreshold_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.lblAcLoadKwhCtrlAssertThreshold_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.lblAcLoadKwCtrlOutput_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.cbAcLoadKwCtrlOutput_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.lblAcLoadKwhCtrlOutput_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.cbAcLoadKwhCtrlOutput_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.nudAcLoadKwCtrlAssertThreshold_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.lblAcLoadKwCtrlAssertThreshold_L3)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.Label37)
        Me.gbACLoadOutputs_L3.Controls.Add(Me.lblAcLoadKwCtrlAssertThresholdLabel_L3)
        Me.gbACLoadOutputs_L3.Location = New System.Drawing.Point(3, 1377)
        Me.gbACLoadOutputs_L3.Name = "gbACLoadOutputs_L3"
        Me.gbACLoadOutputs_L3.Size = New System.Drawing.Size(620, 125)
        Me.gbACLoadOutputs_L3.TabIndex = 15
        Me.gbACLoadOutputs_L3.Text = "AC Load Outputs L3"
        'nudAcLoadKwhCtrlAssertThreshold_L3
        Me.nudAcLoadKwhCtrlAssertThreshold_L3.Location = New System.Drawing.Point(256, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold_L3.Maximum = 10000D
        Me.nudAcLoadKwhCtrlAssertThreshold_L3.Name = "nudAcLoadKwhCtrlAssertThreshold_L3"
        Me.nudAcLoadKwhCtrlAssertThreshold_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold_L3.TabIndex = 0
        'lblAcLoadKwhCtrlAssertThreshold_L3
        Me.lblAcLoadKwhCtrlAssertThreshold_L3.AutoSize = True
        Me.lblAcLoadKwhCtrlAssertThreshold_L3.Location = New System.Drawing.Point(8, 23)
        Me.lblAcLoadKwhCtrlAssertThreshold_L3.Name = "lblAcLoadKwhCtrlAssertThreshold_L3"
        Me.lblAcLoadKwhCtrlAssertThreshold_L3.Text = "AC Load kWh Ctrl Assert Threshold L3"
        'lblAcLoadKwCtrlOutput_L3
        Me.lblAcLoadKwCtrlOutput_L3.AutoSize = True
        Me.lblAcLoadKwCtrlOutput_L3.Location = New System.Drawing.Point(8, 49)
        Me.lblAcLoadKwCtrlOutput_L3.Name = "lblAcLoadKwCtrlOutput_L3"
        Me.lblAcLoadKwCtrlOutput_L3.Text = "AC Load kW Ctrl Output L3"
        'cbAcLoadKwCtrlOutput_L3
        Me.cbAcLoadKwCtrlOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwCtrlOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwCtrlOutput_L3.Location = New System.Drawing.Point(256, 45)
        Me.cbAcLoadKwCtrlOutput_L3.Name = "cbAcLoadKwCtrlOutput_L3"
        Me.cbAcLoadKwCtrlOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwCtrlOutput_L3.TabIndex = 3
        'lblAcLoadKwhCtrlOutput_L3
        Me.lblAcLoadKwhCtrlOutput_L3.AutoSize = True
        Me.lblAcLoadKwhCtrlOutput_L3.Location = New System.Drawing.Point(8, 75)
        Me.lblAcLoadKwhCtrlOutput_L3.Name = "lblAcLoadKwhCtrlOutput_L3"
        Me.lblAcLoadKwhCtrlOutput_L3.Text = "AC Load kWh Ctrl Output L3"
        'cbAcLoadKwhCtrlOutput_L3
        Me.cbAcLoadKwhCtrlOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwhCtrlOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwhCtrlOutput_L3.Location = New System.Drawing.Point(256, 71)
        Me.cbAcLoadKwhCtrlOutput_L3.Name = "cbAcLoadKwhCtrlOutput_L3"
        Me.cbAcLoadKwhCtrlOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwhCtrlOutput_L3.TabIndex = 5
        'nudAcLoadKwCtrlAssertThreshold_L3
        Me.nudAcLoadKwCtrlAssertThreshold_L3.DecimalPlaces = 1
        Me.nudAcLoadKwCtrlAssertThreshold_L3.Increment = 0.1D
        Me.nudAcLoadKwCtrlAssertThreshold_L3.Location = New System.Drawing.Point(256, 97)
        Me.nudAcLoadKwCtrlAssertThreshold_L3.Name = "nudAcLoadKwCtrlAssertThreshold_L3"
        Me.nudAcLoadKwCtrlAssertThreshold_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwCtrlAssertThreshold_L3.TabIndex = 6
        'lblAcLoadKwCtrlAssertThreshold_L3
        Me.lblAcLoadKwCtrlAssertThreshold_L3.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThreshold_L3.Location = New System.Drawing.Point(8, 100)
        Me.lblAcLoadKwCtrlAssertThreshold_L3.Name = "lblAcLoadKwCtrlAssertThreshold_L3"
        Me.lblAcLoadKwCtrlAssertThreshold_L3.Text = "AC Load kW Ctrl Assert Threshold L3"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(3, 3)
        Me.Label37.Name = "Label37"
        Me.Label37.Visible = False
        'lblAcLoadKwCtrlAssertThresholdLabel_L3
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L3.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L3.Location = New System.Drawing.Point(337, 100)
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L3.Name = "lblAcLoadKwCtrlAssertThresholdLabel_L3"
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L3.Text = "[0.0 - 100.0 kW]"
        'gbACLoadOutputs_L2
        Me.gbACLoadOutputs_L2.Controls.Add(Me.nudAcLoadKwhCtrlAssertThreshold_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.lblAcLoadKwhCtrlAssertThreshold_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.lblAcLoadKwCtrlOutput_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.cbAcLoadKwCtrlOutput_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.lblAcLoadKwhCtrlOutput_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.cbAcLoadKwhCtrlOutput_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.nudAcLoadKwCtrlAssertThreshold_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.lblAcLoadKwCtrlAssertThreshold_L2)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.Label25)
        Me.gbACLoadOutputs_L2.Controls.Add(Me.lblAcLoadKwCtrlAssertThresholdLabel_L2)
        Me.gbACLoadOutputs_L2.Location = New System.Drawing.Point(3, 1508)
        Me.gbACLoadOutputs_L2.Name = "gbACLoadOutputs_L2"
        Me.gbACLoadOutputs_L2.Size = New System.Drawing.Size(620, 125)
        Me.gbACLoadOutputs_L2.TabIndex = 16
        Me.gbACLoadOutputs_L2.Text = "AC Load Outputs L2"
        'nudAcLoadKwhCtrlAssertThreshold_L2
        Me.nudAcLoadKwhCtrlAssertThreshold_L2.Location = New System.Drawing.Point(256, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold_L2.Maximum = 10000D
        Me.nudAcLoadKwhCtrlAssertThreshold_L2.Name = "nudAcLoadKwhCtrlAssertThreshold_L2"
        Me.nudAcLoadKwhCtrlAssertThreshold_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwhCtrlAssertThreshold_L2.TabIndex = 0
        'lblAcLoadKwhCtrlAssertThreshold_L2
        Me.lblAcLoadKwhCtrlAssertThreshold_L2.AutoSize = True
        Me.lblAcLoadKwhCtrlAssertThreshold_L2.Location = New System.Drawing.Point(8, 23)
        Me.lblAcLoadKwhCtrlAssertThreshold_L2.Name = "lblAcLoadKwhCtrlAssertThreshold_L2"
        Me.lblAcLoadKwhCtrlAssertThreshold_L2.Text = "AC Load kWh Ctrl Assert Threshold L2"
        'lblAcLoadKwCtrlOutput_L2
        Me.lblAcLoadKwCtrlOutput_L2.AutoSize = True
        Me.lblAcLoadKwCtrlOutput_L2.Location = New System.Drawing.Point(8, 49)
        Me.lblAcLoadKwCtrlOutput_L2.Name = "lblAcLoadKwCtrlOutput_L2"
        Me.lblAcLoadKwCtrlOutput_L2.Text = "AC Load kW Ctrl Output L2"
        'cbAcLoadKwCtrlOutput_L2
        Me.cbAcLoadKwCtrlOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwCtrlOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwCtrlOutput_L2.Location = New System.Drawing.Point(256, 45)
        Me.cbAcLoadKwCtrlOutput_L2.Name = "cbAcLoadKwCtrlOutput_L2"
        Me.cbAcLoadKwCtrlOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwCtrlOutput_L2.TabIndex = 3
        'lblAcLoadKwhCtrlOutput_L2
        Me.lblAcLoadKwhCtrlOutput_L2.AutoSize = True
        Me.lblAcLoadKwhCtrlOutput_L2.Location = New System.Drawing.Point(8, 75)
        Me.lblAcLoadKwhCtrlOutput_L2.Name = "lblAcLoadKwhCtrlOutput_L2"
        Me.lblAcLoadKwhCtrlOutput_L2.Text = "AC Load kWh Ctrl Output L2"
        'cbAcLoadKwhCtrlOutput_L2
        Me.cbAcLoadKwhCtrlOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAcLoadKwhCtrlOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAcLoadKwhCtrlOutput_L2.Location = New System.Drawing.Point(256, 71)
        Me.cbAcLoadKwhCtrlOutput_L2.Name = "cbAcLoadKwhCtrlOutput_L2"
        Me.cbAcLoadKwhCtrlOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbAcLoadKwhCtrlOutput_L2.TabIndex = 5
        'nudAcLoadKwCtrlAssertThreshold_L2
        Me.nudAcLoadKwCtrlAssertThreshold_L2.DecimalPlaces = 1
        Me.nudAcLoadKwCtrlAssertThreshold_L2.Increment = 0.1D
        Me.nudAcLoadKwCtrlAssertThreshold_L2.Location = New System.Drawing.Point(256, 97)
        Me.nudAcLoadKwCtrlAssertThreshold_L2.Name = "nudAcLoadKwCtrlAssertThreshold_L2"
        Me.nudAcLoadKwCtrlAssertThreshold_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudAcLoadKwCtrlAssertThreshold_L2.TabIndex = 6
        'lblAcLoadKwCtrlAssertThreshold_L2
        Me.lblAcLoadKwCtrlAssertThreshold_L2.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThreshold_L2.Location = New System.Drawing.Point(8, 100)
        Me.lblAcLoadKwCtrlAssertThreshold_L2.Name = "lblAcLoadKwCtrlAssertThreshold_L2"
        Me.lblAcLoadKwCtrlAssertThreshold_L2.Text = "AC Load kW Ctrl Assert Threshold L2"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(3, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Visible = False
        'lblAcLoadKwCtrlAssertThresholdLabel_L2
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L2.AutoSize = True
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L2.Location = New System.Drawing.Point(337, 100)
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L2.Name = "lblAcLoadKwCtrlAssertThresholdLabel_L2"
        Me.lblAcLoadKwCtrlAssertThresholdLabel_L2.Text = "[0.0 - 100.0 kW]"
        'gbRemoteAcInputContactor
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblRemoteAcInputContactor)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.cbRemoteAcInputContactor)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblRemoteAcInputContactor_L4)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblRemoteAcInputContactor_L3)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblRemoteAcInputContactor_L2)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.cbRemoteAcInputContactor_L4)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.cbRemoteAcInputContactor_L3)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.cbRemoteAcInputContactor_L2)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblExternalContactorCT)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.cbExternalContactorCT)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblExternalCTRatioRange)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblExternalCTRatio)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.nudExternalCTRatio)
        Me.gbRemoteAcInputContactor.Controls.Add(Me.lblExternalCTRatioRatio)
        Me.gbRemoteAcInputContactor.Location = New System.Drawing.Point(3, 1639)
        Me.gbRemoteAcInputContactor.Name = "gbRemoteAcInputContactor"
        Me.gbRemoteAcInputContactor.Size = New System.Drawing.Size(412, 178)
        Me.gbRemoteAcInputContactor.TabIndex = 17
        Me.gbRemoteAcInputContactor.Text = "Remote AC Input Contactor"
        'lblRemoteAcInputContactor
        Me.lblRemoteAcInputContactor.AutoSize = True
        Me.lblRemoteAcInputContactor.Location = New System.Drawing.Point(8, 24)
        Me.lblRemoteAcInputContactor.Name = "lblRemoteAcInputContactor"
        Me.lblRemoteAcInputContactor.Text = "Remote AC Input Contactor"
        'cbRemoteAcInputContactor
        Me.cbRemoteAcInputContactor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRemoteAcInputContactor.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbRemoteAcInputContactor.Location = New System.Drawing.Point(203, 20)
        Me.cbRemoteAcInputContactor.Name = "cbRemoteAcInputContactor"
        Me.cbRemoteAcInputContactor.Size = New System.Drawing.Size(191, 21)
        Me.cbRemoteAcInputContactor.TabIndex = 1
        'lblRemoteAcInputContactor_L4
        Me.lblRemoteAcInputContactor_L4.AutoSize = True
        Me.lblRemoteAcInputContactor_L4.Location = New System.Drawing.Point(8, 50)
        Me.lblRemoteAcInputContactor_L4.Name = "lblRemoteAcInputContactor_L4"
        Me.lblRemoteAcInputContactor_L4.Text = "Remote AC Input Contactor L4"
        'lblRemoteAcInputContactor_L3
        Me.lblRemoteAcInputContactor_L3.AutoSize = True
        Me.lblRemoteAcInputContactor_L3.Location = New System.Drawing.Point(8, 76)
        Me.lblRemoteAcInputContactor_L3.Name = "lblRemoteAcInputContactor_L3"
        Me.lblRemoteAcInputContactor_L3.Text = "Remote AC Input Contactor L3"
        'lblRemoteAcInputContactor_L2
        Me.lblRemoteAcInputContactor_L2.AutoSize = True
        Me.lblRemoteAcInputContactor_L2.Location = New System.Drawing.Point(8, 102)
        Me.lblRemoteAcInputContactor_L2.Name = "lblRemoteAcInputContactor_L2"
        Me.lblRemoteAcInputContactor_L2.Text = "Remote AC Input Contactor L2"
        'cbRemoteAcInputContactor_L4
        Me.cbRemoteAcInputContactor_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRemoteAcInputContactor_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbRemoteAcInputContactor_L4.Location = New System.Drawing.Point(203, 46)
        Me.cbRemoteAcInputContactor_L4.Name = "cbRemoteAcInputContactor_L4"
        Me.cbRemoteAcInputContactor_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbRemoteAcInputContactor_L4.TabIndex = 5
        'cbRemoteAcInputContactor_L3
        Me.cbRemoteAcInputContactor_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRemoteAcInputContactor_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbRemoteAcInputContactor_L3.Location = New System.Drawing.Point(203, 72)
        Me.cbRemoteAcInputContactor_L3.Name = "cbRemoteAcInputContactor_L3"
        Me.cbRemoteAcInputContactor_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbRemoteAcInputContactor_L3.TabIndex = 6
        'cbRemoteAcInputContactor_L2
        Me.cbRemoteAcInputContactor_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRemoteAcInputContactor_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbRemoteAcInputContactor_L2.Location = New System.Drawing.Point(203, 98)
        Me.cbRemoteAcInputContactor_L2.Name = "cbRemoteAcInputContactor_L2"
        Me.cbRemoteAcInputContactor_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbRemoteAcInputContactor_L2.TabIndex = 7
        'lblExternalContactorCT
        Me.lblExternalContactorCT.AutoSize = True
        Me.lblExternalContactorCT.Location = New System.Drawing.Point(8, 128)
        Me.lblExternalContactorCT.Name = "lblExternalContactorCT"
        Me.lblExternalContactorCT.Text = "External Contactor CT"
        'cbExternalContactorCT
        Me.cbExternalContactorCT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbExternalContactorCT.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbExternalContactorCT.Location = New System.Drawing.Point(203, 124)
        Me.cbExternalContactorCT.Name = "cbExternalContactorCT"
        Me.cbExternalContactorCT.Size = New System.Drawing.Size(90, 21)
        Me.cbExternalContactorCT.TabIndex = 9
        'lblExternalCTRatioRange
        Me.lblExternalCTRatioRange.AutoSize = True
        Me.lblExternalCTRatioRange.Location = New System.Drawing.Point(314, 153)
        Me.lblExternalCTRatioRange.Name = "lblExternalCTRatioRange"
        Me.lblExternalCTRatioRange.Text = "[50 - 1000 A]"
        'lblExternalCTRatio
        Me.lblExternalCTRatio.AutoSize = True
        Me.lblExternalCTRatio.Location = New System.Drawing.Point(8, 153)
        Me.lblExternalCTRatio.Name = "lblExternalCTRatio"
        Me.lblExternalCTRatio.Text = "External CT Ratio"
        'nudExternalCTRatio
        Me.nudExternalCTRatio.Increment = 5D
        Me.nudExternalCTRatio.Location = New System.Drawing.Point(203, 150)
        Me.nudExternalCTRatio.Maximum = 1000D
        Me.nudExternalCTRatio.Minimum = 50D
        Me.nudExternalCTRatio.Name = "nudExternalCTRatio"
        Me.nudExternalCTRatio.Size = New System.Drawing.Size(75, 20)
        Me.nudExternalCTRatio.TabIndex = 12
        'lblExternalCTRatioRatio
        Me.lblExternalCTRatioRatio.AutoSize = True
        Me.lblExternalCTRatioRatio.Location = New System.Drawing.Point(284, 153)
        Me.lblExternalCTRatioRatio.Name = "lblExternalCTRatioRatio"
        Me.lblExternalCTRatioRatio.Text = ": 5"
        Me.gbRemoteAcInputContactor.ResumeLayout(False)
        Me.gbRemoteAcInputContactor.PerformLayout()
        Me.gbACLoadOutputs_L2.ResumeLayout(False)
        Me.gbACLoadOutputs_L2.PerformLayout()
        Me.gbACLoadOutputs_L3.ResumeLayout(False)
        Me.gbACLoadOutputs_L3.PerformLayout()
        Me.gbACLoadOutputs_L4.ResumeLayout(False)
        Me.gbACLoadOutputs_L4.PerformLayout()
        Me.gbABBGroundFault.ResumeLayout(False)
        Me.gbABBGroundFault.PerformLayout()
        Me.gbAnalogControl_L2.ResumeLayout(False)
        Me.gbAnalogControl_L2.PerformLayout()
        Me.gbAnalogControl_L3.ResumeLayout(False)
        Me.gbAnalogControl_L3.PerformLayout()
        Me.gbAnalogControl_L4.ResumeLayout(False)
        Me.gbAnalogControl_L4.PerformLayout()
        Me.gbPowerOverride.ResumeLayout(False)
        Me.gbPowerOverride.PerformLayout()
        Me.gbExtRegulatorOutputs.ResumeLayout(False)
        Me.gbExtRegulatorOutputs.PerformLayout()
        Me.gbAlarmType.ResumeLayout(False)
        Me.gbAlarmType.PerformLayout()
        Me.gbGeneratorOutputs.ResumeLayout(False)
        Me.gbGeneratorOutputs.PerformLayout()
        Me.gbACLoadOutputs.ResumeLayout(False)
        Me.gbACLoadOutputs.PerformLayout()
        Me.gbAcCoupledInverterControl.ResumeLayout(False)
        Me.gbAcCoupledInverterControl.PerformLayout()
        Me.gbDigitalControl.ResumeLayout(False)
        Me.gbDigitalControl.PerformLayout()
        Me.gbDigIn.ResumeLayout(False)
        Me.gbDigIn.PerformLayout()
        Me.gbAnalogControl.ResumeLayout(False)
        Me.gbAnalogControl.PerformLayout()
        Me.gbGeneratorInputs.ResumeLayout(False)
        Me.gbGeneratorInputs.PerformLayout()
        Me.tabIoControl.ResumeLayout(False)
        Me.tabIoControl.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabIoBattery page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabIoBattery()
        Me.tabIoBattery.SuspendLayout()
        Me.gbBatterChargerInhibit.SuspendLayout()
        Me.gbBatteryOutput.SuspendLayout()
        Me.gbBatteryChargerOutputs_L4.SuspendLayout()
        Me.gbBatteryChargerOutputs_L3.SuspendLayout()
        Me.gbBatteryChargerOutputs_L2.SuspendLayout()
        Me.gbBatteryChargerInputs.SuspendLayout()
        Me.gbBatteryChargerOutputs.SuspendLayout()
        Me.gbBatteryOutput_L2.SuspendLayout()
        Me.gbBatteryOutput_L3.SuspendLayout()
        Me.gbBatteryOutput_L4.SuspendLayout()
        'tabIoBattery
        Me.tabIoBattery.AutoScroll = True
        Me.tabIoBattery.Controls.Add(Me.gbBatterChargerInhibit)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryOutput)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryChargerOutputs_L4)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryChargerOutputs_L3)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryChargerOutputs_L2)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryChargerInputs)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryChargerOutputs)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryOutput_L2)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryOutput_L3)
        Me.tabIoBattery.Controls.Add(Me.gbBatteryOutput_L4)
        Me.tabIoBattery.Location = New System.Drawing.Point(4, 22)
        Me.tabIoBattery.Name = "tabIoBattery"
        Me.tabIoBattery.Size = New System.Drawing.Size(970, 416)
        Me.tabIoBattery.Text = "Battery"
        'gbBatterChargerInhibit
        Me.gbBatterChargerInhibit.Location = New System.Drawing.Point(3, 3)
        Me.gbBatterChargerInhibit.Name = "gbBatterChargerInhibit"
        Me.gbBatterChargerInhibit.Size = New System.Drawing.Size(178, 28)
        Me.gbBatterChargerInhibit.TabIndex = 0
        Me.gbBatterChargerInhibit.Text = "Batter Charger Inhibit"
        'gbBatteryOutput
        Me.gbBatteryOutput.Controls.Add(Me.cbHighBatteryAlert)
        Me.gbBatteryOutput.Controls.Add(Me.cbBatteryVoltageOutput)
        Me.gbBatteryOutput.Controls.Add(Me.cbSoCOutput)
        Me.gbBatteryOutput.Controls.Add(Me.lblHighBatteryAlert)
        Me.gbBatteryOutput.Controls.Add(Me.lblBatteryVoltageOutput)
        Me.gbBatteryOutput.Controls.Add(Me.nudBatteryVoltageAssertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblBatteryVoltageDeassertLevelRange)
        Me.gbBatteryOutput.Controls.Add(Me.nudBatteryVoltageDeassertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblBatteryVoltageAssertLevelRange)
        Me.gbBatteryOutput.Controls.Add(Me.lblBatteryVoltageAssertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblBatteryVoltageDeassertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.nudSocAssertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblSocDeassertLevelRange)
        Me.gbBatteryOutput.Controls.Add(Me.nudSocDeassertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblSocAssertLevelRange)
        Me.gbBatteryOutput.Controls.Add(Me.lblSocAssertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblSocDeassertLevel)
        Me.gbBatteryOutput.Controls.Add(Me.lblSoCOutput)
        Me.gbBatteryOutput.Location = New System.Drawing.Point(181, 3)
        Me.gbBatteryOutput.Name = "gbBatteryOutput"
        Me.gbBatteryOutput.Size = New System.Drawing.Size(415, 201)
        Me.gbBatteryOutput.TabIndex = 1
        Me.gbBatteryOutput.Text = "Battery Output"
        'cbHighBatteryAlert
        Me.cbHighBatteryAlert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHighBatteryAlert.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbHighBatteryAlert.Location = New System.Drawing.Point(216, 20)
        Me.cbHighBatteryAlert.Name = "cbHighBatteryAlert"
        Me.cbHighBatteryAlert.Size = New System.Drawing.Size(191, 21)
        Me.cbHighBatteryAlert.TabIndex = 0
        'cbBatteryVoltageOutput
        Me.cbBatteryVoltageOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBatteryVoltageOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBatteryVoltageOutput.Location = New System.Drawing.Point(216, 46)
        Me.cbBatteryVoltageOutput.Name = "cbBatteryVoltageOutput"
        Me.cbBatteryVoltageOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbBatteryVoltageOutput.TabIndex = 1
        'cbSoCOutput
        Me.cbSoCOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSoCOutput.Location = New System.Drawing.Point(216, 72)
        Me.cbSoCOutput.Name = "cbSoCOutput"
        Me.cbSoCOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbSoCOutput.TabIndex = 2
        'lblHighBatteryAlert
        Me.lblHighBatteryAlert.AutoSize = True
        Me.lblHighBatteryAlert.Location = New System.Drawing.Point(8, 24)
        Me.lblHighBatteryAlert.Name = "lblHighBatteryAlert"
        Me.lblHighBatteryAlert.Text = "High Battery Alert"
        'lblBatteryVoltageOutput
        Me.lblBatteryVoltageOutput.AutoSize = True
        Me.lblBatteryVoltageOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblBatteryVoltageOutput.Name = "lblBatteryVoltageOutput"
        Me.lblBatteryVoltageOutput.Text = "Battery Voltage Output"
        'nudBatteryVoltageAssertLevel
        Me.nudBatteryVoltageAssertLevel.DecimalPlaces = 1
        Me.nudBatteryVoltageAssertLevel.Increment = 0.1D
        Me.nudBatteryVoltageAssertLevel.Location = New System.Drawing.Point(216, 98)
        Me.nudBatteryVoltageAssertLevel.Maximum = 700.1D
        Me.nudBatteryVoltageAssertLevel.Name = "nudBatteryVoltageAssertLevel"
        Me.nudBatteryVoltageAssertLevel.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageAssertLevel.TabIndex = 5
        'lblBatteryVoltageDeassertLevelRange
        Me.lblBatteryVoltageDeassertLevelRange.AutoSize = True
        Me.lblBatteryVoltageDeassertLevelRange.Location = New System.Drawing.Point(297, 126)
        Me.lblBatteryVoltageDeassertLevelRange.Name = "lblBatteryVoltageDeassertLevelRange"
        Me.lblBatteryVoltageDeassertLevelRange.Text = "[0.0 - 700.1 V]"
        'nudBatteryVoltageDeassertLevel
        Me.nudBatteryVoltageDeassertLevel.DecimalPlaces = 1
        Me.nudBatteryVoltageDeassertLevel.Increment = 0.1D
        Me.nudBatteryVoltageDeassertLevel.Location = New System.Drawing.Point(216, 123)
        Me.nudBatteryVoltageDeassertLevel.Maximum = 700.1D
        Me.nudBatteryVoltageDeassertLevel.Name = "nudBatteryVoltageDeassertLevel"
        Me.nudBatteryVoltageDeassertLevel.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageDeassertLevel.TabIndex = 7
        'lblBatteryVoltageAssertLevelRange
        Me.lblBatteryVoltageAssertLevelRange.AutoSize = True
        Me.lblBatteryVoltageAssertLevelRange.Location = New System.Drawing.Point(297, 101)
        Me.lblBatteryVoltageAssertLevelRange.Name = "lblBatteryVoltageAssertLevelRange"
        Me.lblBatteryVoltageAssertLevelRange.Text = "[0.0 - 700.1 V]"
        'lblBatteryVoltageAssertLevel
        Me.lblBatteryVoltageAssertLevel.AutoSize = True
        Me.lblBatteryVoltageAssertLevel.Location = New System.Drawing.Point(8, 101)
        Me.lblBatteryVoltageAssertLevel.Name = "lblBatteryVoltageAssertLevel"
        Me.lblBatteryVoltageAssertLevel.Text = "Battery Voltage Assert Level"
        'lblBatteryVoltageDeassertLevel
        Me.lblBatteryVoltageDeassertLevel.AutoSize = True
        Me.lblBatteryVoltageDeassertLevel.Location = New System.Drawing.Point(8, 126)
        Me.lblBatteryVoltageDeassertLevel.Name = "lblBatteryVoltageDeassertLevel"
        Me.lblBatteryVoltageDeassertLevel.Text = "Battery Voltage Deassert Level"
        'nudSocAssertLevel
        Me.nudSocAssertLevel.Location = New System.Drawing.Point(216, 148)
        Me.nudSocAssertLevel.Name = "nudSocAssertLevel"
        Me.nudSocAssertLevel.Size = New System.Drawing.Size(75, 20)
        Me.nudSocAssertLevel.TabIndex = 11
        'lblSocDeassertLevelRange
        Me.lblSocDeassertLevelRange.AutoSize = True
        Me.lblSocDeassertLevelRange.Location = New System.Drawing.Point(297, 176)
        Me.lblSocDeassertLevelRange.Name = "lblSocDeassertLevelRange"
        Me.lblSocDeassertLevelRange.Text = "[0 - 100 %]"
        'nudSocDeassertLevel
        Me.nudSocDeassertLevel.Location = New System.Drawing.Point(216, 173)
        Me.nudSocDeassertLevel.Name = "nudSocDeassertLevel"
        Me.nudSocDeassertLevel.Size = New System.Drawing.Size(75, 20)
        Me.nudSocDeassertLevel.TabIndex = 13
        'lblSocAssertLevelRange
        Me.lblSocAssertLevelRange.AutoSize = True
        Me.lblSocAssertLevelRange.Location = New System.Drawing.Point(297, 151)
        Me.lblSocAssertLevelRange.Name = "lblSocAssertLevelRange"
        Me.lblSocAssertLevelRange.Text = "[0 - 100 %]"
        'lblSocAssertLevel
        Me.lblSocAssertLevel.AutoSize = True
        Me.lblSocAssertLevel.Location = New System.Drawing.Point(8, 151)
        Me.lblSocAssertLevel.Name = "lblSocAssertLevel"
        Me.lblSocAssertLevel.Text = "SoC Assert Level"
        'lblSocDeassertLevel
        Me.lblSocDeassertLevel.AutoSize = True
        Me.lblSocDeassertLevel.Location = New System.Drawing.Point(8, 176)
        Me.lblSocDeassertLevel.Name = "lblSocDeassertLevel"
        Me.lblSocDeassertLevel.Text = "SoC Deassert Level"
        'lblSoCOutput
        Me.lblSoCOutput.AutoSize = True
        Me.lblSoCOutput.Location = New System.Drawing.Point(8, 76)
        Me.lblSoCOutput.Name = "lblSoCOutput"
        Me.lblSoCOutput.Text = "SoC Output"
        'gbBatteryChargerOutputs_L4
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.lblBulkOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.cbBulkOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.lblInitialOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.cbInitialOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.lblEqualiseOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.cbEqualiseOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.lblFloatOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.cbFloatOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.lblAbsorbOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Controls.Add(Me.cbAbsorbOutput_L4)
        Me.gbBatteryChargerOutputs_L4.Location = New System.Drawing.Point(596, 3)
        Me.gbBatteryChargerOutputs_L4.Name = "gbBatteryChargerOutputs_L4"
        Me.gbBatteryChargerOutputs_L4.Size = New System.Drawing.Size(336, 153)
        Me.gbBatteryChargerOutputs_L4.TabIndex = 2
        Me.gbBatteryChargerOutputs_L4.Text = "Battery Charger Outputs L4"
        'lblBulkOutput_L4
        Me.lblBulkOutput_L4.AutoSize = True
        Me.lblBulkOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblBulkOutput_L4.Name = "lblBulkOutput_L4"
        Me.lblBulkOutput_L4.Text = "Bulk Output L4"
        'cbBulkOutput_L4
        Me.cbBulkOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBulkOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBulkOutput_L4.Location = New System.Drawing.Point(137, 20)
        Me.cbBulkOutput_L4.Name = "cbBulkOutput_L4"
        Me.cbBulkOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbBulkOutput_L4.TabIndex = 1
        'lblInitialOutput_L4
        Me.lblInitialOutput_L4.AutoSize = True
        Me.lblInitialOutput_L4.Location = New System.Drawing.Point(8, 50)
        Me.lblInitialOutput_L4.Name = "lblInitialOutput_L4"
        Me.lblInitialOutput_L4.Text = "Initial Output L4"
        'cbInitialOutput_L4
        Me.cbInitialOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInitialOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbInitialOutput_L4.Location = New System.Drawing.Point(137, 46)
        Me.cbInitialOutput_L4.Name = "cbInitialOutput_L4"
        Me.cbInitialOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbInitialOutput_L4.TabIndex = 3
        'lblEqualiseOutput_L4
        Me.lblEqualiseOutput_L4.AutoSize = True
        Me.lblEqualiseOutput_L4.Location = New System.Drawing.Point(8, 76)
        Me.lblEqualiseOutput_L4.Name = "lblEqualiseOutput_L4"
        Me.lblEqualiseOutput_L4.Text = "Equalise Output L4"
        'cbEqualiseOutput_L4
        Me.cbEqualiseOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqualiseOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbEqualiseOutput_L4.Location = New System.Drawing.Point(137, 72)
        Me.cbEqualiseOutput_L4.Name = "cbEqualiseOutput_L4"
        Me.cbEqualiseOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbEqualiseOutput_L4.TabIndex = 5
        'lblFloatOutput_L4
        Me.lblFloatOutput_L4.AutoSize = True
        Me.lblFloatOutput_L4.Location = New System.Drawing.Point(8, 102)
        Me.lblFloatOutput_L4.Name = "lblFloatOutput_L4"
        Me.lblFloatOutput_L4.Text = "Float Output L4"
        'cbFloatOutput_L4
        Me.cbFloatOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFloatOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbFloatOutput_L4.Location = New System.Drawing.Point(137, 98)
        Me.cbFloatOutput_L4.Name = "cbFloatOutput_L4"
        Me.cbFloatOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbFloatOutput_L4.TabIndex = 7
        'lblAbsorbOutput_L4
        Me.lblAbsorbOutput_L4.AutoSize = True
        Me.lblAbsorbOutput_L4.Location = New System.Drawing.Point(8, 128)
        Me.lblAbsorbOutput_L4.Name = "lblAbsorbOutput_L4"
        Me.lblAbsorbOutput_L4.Text = "Absorb Output L4"
        'cbAbsorbOutput_L4
        Me.cbAbsorbOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbsorbOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAbsorbOutput_L4.Location = New System.Drawing.Point(137, 124)
        Me.cbAbsorbOutput_L4.Name = "cbAbsorbOutput_L4"
        Me.cbAbsorbOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbAbsorbOutput_L4.TabIndex = 9
        'gbBatteryChargerOutputs_L3
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.lblBulkOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.cbBulkOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.lblInitialOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.cbInitialOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.lblEqualiseOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.cbEqualiseOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.lblFloatOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.cbFloatOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.lblAbsorbOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Controls.Add(Me.cbAbsorbOutput_L3)
        Me.gbBatteryChargerOutputs_L3.Location = New System.Drawing.Point(596, 162)
        Me.gbBatteryChargerOutputs_L3.Name = "gbBatteryChargerOutputs_L3"
        Me.gbBatteryChargerOutputs_L3.Size = New System.Drawing.Size(336, 153)
        Me.gbBatteryChargerOutputs_L3.TabIndex = 3
        Me.gbBatteryChargerOutputs_L3.Text = "Battery Charger Outputs L3"
        'lblBulkOutput_L3
        Me.lblBulkOutput_L3.AutoSize = True
        Me.lblBulkOutput_L3.Location = New System.Drawing.Point(8, 24)
        Me.lblBulkOutput_L3.Name = "lblBulkOutput_L3"
        Me.lblBulkOutput_L3.Text = "Bulk Output L3"
        'cbBulkOutput_L3
        Me.cbBulkOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBulkOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBulkOutput_L3.Location = New System.Drawing.Point(137, 20)
        Me.cbBulkOutput_L3.Name = "cbBulkOutput_L3"
        Me.cbBulkOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbBulkOutput_L3.TabIndex = 1
        'lblInitialOutput_L3
        Me.lblInitialOutput_L3.AutoSize = True
        Me.lblInitialOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblInitialOutput_L3.Name = "lblInitialOutput_L3"
        Me.lblInitialOutput_L3.Text = "Initial Output L3"
        'cbInitialOutput_L3
        Me.cbInitialOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInitialOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbInitialOutput_L3.Location = New System.Drawing.Point(137, 46)
        Me.cbInitialOutput_L3.Name = "cbInitialOutput_L3"
        Me.cbInitialOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbInitialOutput_L3.TabIndex = 3
        'lblEqualiseOutput_L3
        Me.lblEqualiseOutput_L3.AutoSize = True
        Me.lblEqualiseOutput_L3.Location = New System.Drawing.Point(8, 76)
        Me.lblEqualiseOutput_L3.Name = "lblEqualiseOutput_L3"
        Me.lblEqualiseOutput_L3.Text = "Equalise Output L3"
        'cbEqualiseOutput_L3
        Me.cbEqualiseOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqualiseOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbEqualiseOutput_L3.Location = New System.Drawing.Point(137, 72)
        Me.cbEqualiseOutput_L3.Name = "cbEqualiseOutput_L3"
        Me.cbEqualiseOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbEqualiseOutput_L3.TabIndex = 5
        'lblFloatOutput_L3
        Me.lblFloatOutput_L3.AutoSize = True
        Me.lblFloatOutput_L3.Location = New System.Drawing.Point(8, 102)
        Me.lblFloatOutput_L3.Name = "lblFloatOutput_L3"
        Me.lblFloatOutput_L3.Text = "Float Output L3"
        'cbFloatOutput_L3
        Me.cbFloatOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFloatOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbFloatOutput_L3.Location = New System.Drawing.Point(137, 98)
        Me.cbFloatOutput_L3.Name = "cbFloatOutput_L3"
        Me.cbFloatOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbFloatOutput_L3.TabIndex = 7
        'lblAbsorbOutput_L3
        Me.lblAbsorbOutput_L3.AutoSize = True
        Me.lblAbsorbOutput_L3.Location = New System.Drawing.Point(8, 128)
        Me.lblAbsorbOutput_L3.Name = "lblAbsorbOutput_L3"
        Me.lblAbsorbOutput_L3.Text = "Absorb Output L3"
        'cbAbsorbOutput_L3
        Me.cbAbsorbOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbsorbOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAbsorbOutput_L3.Location = New System.Drawing.Point(137, 124)
        Me.cbAbsorbOutput_L3.Name = "cbAbsorbOutput_L3"
        Me.cbAbsorbOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbAbsorbOutput_L3.TabIndex = 9
        'gbBatteryChargerOutputs_L2
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.lblBulkOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.cbBulkOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.lblInitialOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.cbInitialOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.lblEqualiseOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.cbEqualiseOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.lblFloatOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.cbFloatOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.lblAbsorbOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Controls.Add(Me.cbAbsorbOutput_L2)
        Me.gbBatteryChargerOutputs_L2.Location = New System.Drawing.Point(3, 210)
        Me.gbBatteryChargerOutputs_L2.Name = "gbBatteryChargerOutputs_L2"
        Me.gbBatteryChargerOutputs_L2.Size = New System.Drawing.Size(336, 153)
        Me.gbBatteryChargerOutputs_L2.TabIndex = 4
        Me.gbBatteryChargerOutputs_L2.Text = "Battery Charger Outputs L2"
        'lblBulkOutput_L2
        Me.lblBulkOutput_L2.AutoSize = True
        Me.lblBulkOutput_L2.Location = New System.Drawing.Point(8, 24)
        Me.lblBulkOutput_L2.Name = "lblBulkOutput_L2"
        Me.lblBulkOutput_L2.Text = "Bulk Output L2"
        'cbBulkOutput_L2
        Me.cbBulkOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBulkOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBulkOutput_L2.Location = New System.Drawing.Point(137, 20)
        Me.cbBulkOutput_L2.Name = "cbBulkOutput_L2"
        Me.cbBulkOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbBulkOutput_L2.TabIndex = 1
        'lblInitialOutput_L2
        Me.lblInitialOutput_L2.AutoSize = True
        Me.lblInitialOutput_L2.Location = New System.Drawing.Point(8, 50)
        Me.lblInitialOutput_L2.Name = "lblInitialOutput_L2"
        Me.lblInitialOutput_L2.Text = "Initial Output L2"
        'cbInitialOutput_L2
        Me.cbInitialOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInitialOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbInitialOutput_L2.Location = New System.Drawing.Point(137, 46)
        Me.cbInitialOutput_L2.Name = "cbInitialOutput_L2"
        Me.cbInitialOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbInitialOutput_L2.TabIndex = 3
        'lblEqualiseOutput_L2
        Me.lblEqualiseOutput_L2.AutoSize = True
        Me.lblEqualiseOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblEqualiseOutput_L2.Name = "lblEqualiseOutput_L2"
        Me.lblEqualiseOutput_L2.Text = "Equalise Output L2"
        'cbEqualiseOutput_L2
        Me.cbEqualiseOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqualiseOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbEqualiseOutput_L2.Location = New System.Drawing.Point(137, 72)
        Me.cbEqualiseOutput_L2.Name = "cbEqualiseOutput_L2"
        Me.cbEqualiseOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbEqualiseOutput_L2.TabIndex = 5
        'lblFloatOutput_L2
        Me.lblFloatOutput_L2.AutoSize = True
        Me.lblFloatOutput_L2.Location = New System.Drawing.Point(8, 102)
        Me.lblFloatOutput_L2.Name = "lblFloatOutput_L2"
        Me.lblFloatOutput_L2.Text = "Float Output L2"
        'cbFloatOutput_L2
        Me.cbFloatOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFloatOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbFloatOutput_L2.Location = New System.Drawing.Point(137, 98)
        Me.cbFloatOutput_L2.Name = "cbFloatOutput_L2"
        Me.cbFloatOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbFloatOutput_L2.TabIndex = 7
        'lblAbsorbOutput_L2
        Me.lblAbsorbOutput_L2.AutoSize = True
        Me.lblAbsorbOutput_L2.Location = New System.Drawing.Point(8, 128)
        Me.lblAbsorbOutput_L2.Name = "lblAbsorbOutput_L2"
        Me.lblAbsorbOutput_L2.Text = "Absorb Output L2"
        'cbAbsorbOutput_L2
        Me.cbAbsorbOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbsorbOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAbsorbOutput_L2.Location = New System.Drawing.Point(137, 124)
        Me.cbAbsorbOutput_L2.Name = "cbAbsorbOutput_L2"
        Me.cbAbsorbOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbAbsorbOutput_L2.TabIndex = 9
        'gbBatteryChargerInputs
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblAbsorbInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblAbsorbInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblEqualiseInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblEqualiseInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblInitialInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblInitialInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblBulkInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblBulkInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblFloatReturnInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblFloatReturnInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbAbsorbInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbEqualiseInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbInitialInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbBulkInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbFloatReturnInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblChargerLockoutInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbChargerLockoutInput)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbAbsorbInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbBulkInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.lblChargerLockoutInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbChargerLockoutInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbEqualiseInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbFloatReturnInputEdge)
        Me.gbBatteryChargerInputs.Controls.Add(Me.cbInitialInputEdge)
        Me.gbBatteryChargerInputs.Location = New System.Drawing.Point(339, 321)
        Me.gbBatteryChargerInputs.Name = "gbBatteryChargerInputs"
        Me.gbBatteryChargerInputs.Size = New System.Drawing.Size(382, 335)
        Me.gbBatteryChargerInputs.TabIndex = 5
        Me.gbBatteryChargerInputs.Text = "Battery Charger Inputs"
        'lblAbsorbInputEdge
        Me.lblAbsorbInputEdge.AutoSize = True
        Me.lblAbsorbInputEdge.Location = New System.Drawing.Point(8, 24)
        Me.lblAbsorbInputEdge.Name = "lblAbsorbInputEdge"
        Me.lblAbsorbInputEdge.Text = "Absorb Input Edge"
        'lblAbsorbInput
        Me.lblAbsorbInput.AutoSize = True
        Me.lblAbsorbInput.Location = New System.Drawing.Point(8, 50)
        Me.lblAbsorbInput.Name = "lblAbsorbInput"
        Me.lblAbsorbInput.Text = "Absorb Input:"
        'lblEqualiseInputEdge
        Me.lblEqualiseInputEdge.AutoSize = True
        Me.lblEqualiseInputEdge.Location = New System.Drawing.Point(8, 76)
        Me.lblEqualiseInputEdge.Name = "lblEqualiseInputEdge"
        Me.lblEqualiseInputEdge.Text = "Equalise Input Edge"
        'lblEqualiseInput
        Me.lblEqualiseInput.AutoSize = True
        Me.lblEqualiseInput.Location = New System.Drawing.Point(8, 102)
        Me.lblEqualiseInput.Name = "lblEqualiseInput"
        Me.lblEqualiseInput.Text = "Equalise Input:"
        'lblInitialInputEdge
        Me.lblInitialInputEdge.AutoSize = True
        Me.lblInitialInputEdge.Location = New System.Drawing.Point(8, 128)
        Me.lblInitialInputEdge.Name = "lblInitialInputEdge"
        Me.lblInitialInputEdge.Text = "Initial Input Edge"
        'lblInitialInput
        Me.lblInitialInput.AutoSize = True
        Me.lblInitialInput.Location = New System.Drawing.Point(8, 154)
        Me.lblInitialInput.Name = "lblInitialInput"
        Me.lblInitialInput.Text = "Initial Input:"
        'lblBulkInputEdge
        Me.lblBulkInputEdge.AutoSize = True
        Me.lblBulkInputEdge.Location = New System.Drawing.Point(8, 180)
        Me.lblBulkInputEdge.Name = "lblBulkInputEdge"
        Me.lblBulkInputEdge.Text = "Bulk Input Edge"
        'lblBulkInput
        Me.lblBulkInput.AutoSize = True
        Me.lblBulkInput.Location = New System.Drawing.Point(8, 206)
        Me.lblBulkInput.Name = "lblBulkInput"
        Me.lblBulkInput.Text = "Bulk Input:"
        'lblFloatReturnInputEdge
        Me.lblFloatReturnInputEdge.AutoSize = True
        Me.lblFloatReturnInputEdge.Location = New System.Drawing.Point(8, 232)
        Me.lblFloatReturnInputEdge.Name = "lblFloatReturnInputEdge"
        Me.lblFloatReturnInputEdge.Text = "Float Return Input Edge"
        'lblFloatReturnInput
        Me.lblFloatReturnInput.AutoSize = True
        Me.lblFloatReturnInput.Location = New System.Drawing.Point(8, 258)
        Me.lblFloatReturnInput.Name = "lblFloatReturnInput"
        Me.lblFloatReturnInput.Text = "Float Return Input:"
        'cbAbsorbInput
        Me.cbAbsorbInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbsorbInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbAbsorbInput.Location = New System.Drawing.Point(190, 46)
        Me.cbAbsorbInput.Name = "cbAbsorbInput"
        Me.cbAbsorbInput.Size = New System.Drawing.Size(184, 21)
        Me.cbAbsorbInput.TabIndex = 10
        'cbEqualiseInput
        Me.cbEqualiseInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqualiseInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbEqualiseInput.Location = New System.Drawing.Point(190, 98)
        Me.cbEqualiseInput.Name = "cbEqualiseInput"
        Me.cbEqualiseInput.Size = New System.Drawing.Size(184, 21)
        Me.cbEqualiseInput.TabIndex = 11
        'cbInitialInput
        Me.cbInitialInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInitialInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbInitialInput.Location = New System.Drawing.Point(190, 150)
        Me.cbInitialInput.Name = "cbInitialInput"
        Me.cbInitialInput.Size = New System.Drawing.Size(184, 21)
        Me.cbInitialInput.TabIndex = 12
        'cbBulkInput
        Me.cbBulkInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBulkInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbBulkInput.Location = New System.Drawing.Point(190, 202)
        Me.cbBulkInput.Name = "cbBulkInput"
        Me.cbBulkInput.Size = New System.Drawing.Size(184, 21)
        Me.cbBulkInput.TabIndex = 13
        'cbFloatReturnInput
        Me.cbFloatReturnInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFloatReturnInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbFloatReturnInput.Location = New System.Drawing.Point(190, 254)
        Me.cbFloatReturnInput.Name = "cbFloatReturnInput"
        Me.cbFloatReturnInput.Size = New System.Drawing.Size(184, 21)
        Me.cbFloatReturnInput.TabIndex = 14
        'lblChargerLockoutInput
        Me.lblChargerLockoutInput.AutoSize = True
        Me.lblChargerLockoutInput.Location = New System.Drawing.Point(8, 284)
        Me.lblChargerLockoutInput.Name = "lblChargerLockoutInput"
        Me.lblChargerLockoutInput.Text = "Charger Lockout Input:"
        'cbChargerLockoutInput
        Me.cbChargerLockoutInput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChargerLockoutInput.Items.AddRange(New Object() {"None", "Digital Control Input 1", "Digital Control Input 2", "Digital Control Input 3", "Digital Control Input 4", "Follow Backup Select"})
        Me.cbChargerLockoutInput.Location = New System.Drawing.Point(190, 280)
        Me.cbChargerLockoutInput.Name = "cbChargerLockoutInput"
        Me.cbChargerLockoutInput.Size = New System.Drawing.Size(184, 21)
        Me.cbChargerLockoutInput.TabIndex = 16
        'cbAbsorbInputEdge
        Me.cbAbsorbInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbsorbInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbAbsorbInputEdge.Location = New System.Drawing.Point(190, 20)
        Me.cbAbsorbInputEdge.Name = "cbAbsorbInputEdge"
        Me.cbAbsorbInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbAbsorbInputEdge.TabIndex = 17
        'cbBulkInputEdge
        Me.cbBulkInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBulkInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbBulkInputEdge.Location = New System.Drawing.Point(190, 176)
        Me.cbBulkInputEdge.Name = "cbBulkInputEdge"
        Me.cbBulkInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbBulkInputEdge.TabIndex = 18
        'lblChargerLockoutInputEdge
        Me.lblChargerLockoutInputEdge.AutoSize = True
        Me.lblChargerLockoutInputEdge.Location = New System.Drawing.Point(8, 310)
        Me.lblChargerLockoutInputEdge.Name = "lblChargerLockoutInputEdge"
        Me.lblChargerLockoutInputEdge.Text = "Charger Lockout Input Edge"
        'cbChargerLockoutInputEdge
        Me.cbChargerLockoutInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbChargerLockoutInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbChargerLockoutInputEdge.Location = New System.Drawing.Point(190, 306)
        Me.cbChargerLockoutInputEdge.Name = "cbChargerLockoutInputEdge"
        Me.cbChargerLockoutInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbChargerLockoutInputEdge.TabIndex = 20
        'cbEqualiseInputEdge
        Me.cbEqualiseInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqualiseInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbEqualiseInputEdge.Location = New System.Drawing.Point(190, 72)
        Me.cbEqualiseInputEdge.Name = "cbEqualiseInputEdge"
        Me.cbEqualiseInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbEqualiseInputEdge.TabIndex = 21
        'cbFloatReturnInputEdge
        Me.cbFloatReturnInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFloatReturnInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbFloatReturnInputEdge.Location = New System.Drawing.Point(190, 228)
        Me.cbFloatReturnInputEdge.Name = "cbFloatReturnInputEdge"
        Me.cbFloatReturnInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbFloatReturnInputEdge.TabIndex = 22
        'cbInitialInputEdge
        Me.cbInitialInputEdge.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInitialInputEdge.Items.AddRange(New Object() {"Rising", "Falling", "Both"})
        Me.cbInitialInputEdge.Location = New System.Drawing.Point(190, 124)
        Me.cbInitialInputEdge.Name = "cbInitialInputEdge"
        Me.cbInitialInputEdge.Size = New System.Drawing.Size(90, 21)
        Me.cbInitialInputEdge.TabIndex = 23
        'gbBatteryChargerOutputs
        Me.gbBatteryChargerOutputs.Controls.Add(Me.lblBulkOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.lblInitialOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.lblEqualiseOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.lblFloatOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.lblAbsorbOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.cbAbsorbOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.cbBulkOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.cbEqualiseOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.cbFloatOutput)
        Me.gbBatteryChargerOutputs.Controls.Add(Me.cbInitialOutput)
        Me.gbBatteryChargerOutputs.Location = New System.Drawing.Point(3, 369)
        Me.gbBatteryChargerOutputs.Name = "gbBatteryChargerOutputs"
        Me.gbBatteryChargerOutputs.Size = New System.Drawing.Size(316, 153)
        Me.gbBatteryChargerOutputs.TabIndex = 6
        Me.gbBatteryChargerOutputs.Text = "Battery Charger Outputs"
        'lblBulkOutput
        Me.lblBulkOutput.AutoSize = True
        Me.lblBulkOutput.Location = New System.Drawing.Point(8, 24)
        Me.lblBulkOutput.Name = "lblBulkOutput"
        Me.lblBulkOutput.Text = "Bulk Output"
        'lblInitialOutput
        Me.lblInitialOutput.AutoSize = True
        Me.lblInitialOutput.Location = New System.Drawing.Point(8, 50)
        Me.lblInitialOutput.Name = "lblInitialOutput"
        Me.lblInitialOutput.Text = "Initial Output"
        'lblEqualiseOutput
        Me.lblEqualiseOutput.AutoSize = True
        Me.lblEqualiseOutput.Location = New System.Drawing.Point(8, 76)
        Me.lblEqualiseOutput.Name = "lblEqualiseOutput"
        Me.lblEqualiseOutput.Text = "Equalise Output"
        'lblFloatOutput
        Me.lblFloatOutput.AutoSize = True
        Me.lblFloatOutput.Location = New System.Drawing.Point(8, 102)
        Me.lblFloatOutput.Name = "lblFloatOutput"
        Me.lblFloatOutput.Text = "Float Output"
        'lblAbsorbOutput
        Me.lblAbsorbOutput.AutoSize = True
        Me.lblAbsorbOutput.Location = New System.Drawing.Point(8, 128)
        Me.lblAbsorbOutput.Name = "lblAbsorbOutput"
        Me.lblAbsorbOutput.Text = "Absorb Output"
        'cbAbsorbOutput
        Me.cbAbsorbOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAbsorbOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbAbsorbOutput.Location = New System.Drawing.Point(117, 124)
        Me.cbAbsorbOutput.Name = "cbAbsorbOutput"
        Me.cbAbsorbOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbAbsorbOutput.TabIndex = 5
        'cbBulkOutput
        Me.cbBulkOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBulkOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBulkOutput.Location = New System.Drawing.Point(117, 20)
        Me.cbBulkOutput.Name = "cbBulkOutput"
        Me.cbBulkOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbBulkOutput.TabIndex = 6
        'cbEqualiseOutput
        Me.cbEqualiseOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEqualiseOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbEqualiseOutput.Location = New System.Drawing.Point(117, 72)
        Me.cbEqualiseOutput.Name = "cbEqualiseOutput"
        Me.cbEqualiseOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbEqualiseOutput.TabIndex = 7
        'cbFloatOutput
        Me.cbFloatOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFloatOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbFloatOutput.Location = New System.Drawing.Point(117, 98)
        Me.cbFloatOutput.Name = "cbFloatOutput"
        Me.cbFloatOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbFloatOutput.TabIndex = 8
        'cbInitialOutput
        Me.cbInitialOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInitialOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbInitialOutput.Location = New System.Drawing.Point(117, 46)
        Me.cbInitialOutput.Name = "cbInitialOutput"
        Me.cbInitialOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbInitialOutput.TabIndex = 9
        'gbBatteryOutput_L2
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblHighBatteryAlert_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.cbHighBatteryAlert_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblBatteryVoltageOutput_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.cbBatteryVoltageOutput_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblSoCOutput_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.cbSoCOutput_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblBatteryVoltageAssertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.nudBatteryVoltageAssertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblBatteryVoltageDeassertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.nudBatteryVoltageDeassertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblSocAssertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.nudSocAssertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.lblSocDeassertLevel_L2)
        Me.gbBatteryOutput_L2.Controls.Add(Me.nudSocDeassertLevel_L2)
        Me.gbBatteryOutput_L2.Location = New System.Drawing.Point(3, 662)
        Me.gbBatteryOutput_L2.Name = "gbBatteryOutput_L2"
        Me.gbBatteryOutput_L2.Size = New System.Drawing.Size(435, 201)
        Me.gbBatteryOutput_L2.TabIndex = 7
        Me.gbBatteryOutput_L2.Text = "Battery Output L2"
        'lblHighBatteryAlert_L2
        Me.lblHighBatteryAlert_L2.AutoSize = True
        Me.lblHighBatteryAlert_L2.Location = New System.Drawing.Point(8, 24)
        Me.lblHighBatteryAlert_L2.Name = "lblHighBatteryAlert_L2"
        Me.lblHighBatteryAlert_L2.Text = "High Battery Alert L2"
        'cbHighBatteryAlert_L2
        Me.cbHighBatteryAlert_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHighBatteryAlert_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbHighBatteryAlert_L2.Location = New System.Drawing.Point(236, 20)
        Me.cbHighBatteryAlert_L2.Name = "cbHighBatteryAlert_L2"
        Me.cbHighBatteryAlert_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbHighBatteryAlert_L2.TabIndex = 1
        'lblBatteryVoltageOutput_L2
        Me.lblBatteryVoltageOutput_L2.AutoSize = True
        Me.lblBatteryVoltageOutput_L2.Location = New System.Drawing.Point(8, 50)
        Me.lblBatteryVoltageOutput_L2.Name = "lblBatteryVoltageOutput_L2"
        Me.lblBatteryVoltageOutput_L2.Text = "Battery Voltage Output L2"
        'cbBatteryVoltageOutput_L2
        Me.cbBatteryVoltageOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBatteryVoltageOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBatteryVoltageOutput_L2.Location = New System.Drawing.Point(236, 46)
        Me.cbBatteryVoltageOutput_L2.Name = "cbBatteryVoltageOutput_L2"
        Me.cbBatteryVoltageOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbBatteryVoltageOutput_L2.TabIndex = 3
        'lblSoCOutput_L2
        Me.lblSoCOutput_L2.AutoSize = True
        Me.lblSoCOutput_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblSoCOutput_L2.Name = "lblSoCOutput_L2"
        Me.lblSoCOutput_L2.Text = "SoC Output L2"
        'cbSoCOutput_L2
        Me.cbSoCOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSoCOutput_L2.Location = New System.Drawing.Point(236, 72)
        Me.cbSoCOutput_L2.Name = "cbSoCOutput_L2"
        Me.cbSoCOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbSoCOutput_L2.TabIndex = 5
        'lblBatteryVoltageAssertLevel_L2
        Me.lblBatteryVoltageAssertLevel_L2.AutoSize = True
        Me.lblBatteryVoltageAssertLevel_L2.Location = New System.Drawing.Point(8, 101)
        Me.lblBatteryVoltageAssertLevel_L2.Name = "lblBatteryVoltageAssertLevel_L2"
        Me.lblBatteryVoltageAssertLevel_L2.Text = "Battery Voltage Assert Level L2"
        'nudBatteryVoltageAssertLevel_L2
        Me.nudBatteryVoltageAssertLevel_L2.DecimalPlaces = 1
        Me.nudBatteryVoltageAssertLevel_L2.Increment = 0.1D
        Me.nudBatteryVoltageAssertLevel_L2.Location = New System.Drawing.Point(236, 98)
        Me.nudBatteryVoltageAssertLevel_L2.Maximum = 700.1D
        Me.nudBatteryVoltageAssertLevel_L2.Name = "nudBatteryVoltageAssertLevel_L2"
        Me.nudBatteryVoltageAssertLevel_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageAssertLevel_L2.TabIndex = 7
        'lblBatteryVoltageDeassertLevel_L2
        Me.lblBatteryVoltageDeassertLevel_L2.AutoSize = True
        Me.lblBatteryVoltageDeassertLevel_L2.Location = New System.Drawing.Point(8, 126)
        Me.lblBatteryVoltageDeassertLevel_L2.Name = "lblBatteryVoltageDeassertLevel_L2"
        Me.lblBatteryVoltageDeassertLevel_L2.Text = "Battery Voltage Deassert Level L2"
        'nudBatteryVoltageDeassertLevel_L2
        Me.nudBatteryVoltageDeassertLevel_L2.DecimalPlaces = 1
        Me.nudBatteryVoltageDeassertLevel_L2.Increment = 0.1D
        Me.nudBatteryVoltageDeassertLevel_L2.Location = New System.Drawing.Point(236, 123)
        Me.nudBatteryVoltageDeassertLevel_L2.Maximum = 700.1D
        Me.nudBatteryVoltageDeassertLevel_L2.Name = "nudBatteryVoltageDeassertLevel_L2"
        Me.nudBatteryVoltageDeassertLevel_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageDeassertLevel_L2.TabIndex = 9
        'lblSocAssertLevel_L2
        Me.lblSocAssertLevel_L2.AutoSize = True
        Me.lblSocAssertLevel_L2.Location = New System.Drawing.Point(8, 151)
        Me.lblSocAssertLevel_L2.Name = "lblSocAssertLevel_L2"
        Me.lblSocAssertLevel_L2.Text = "SoC Assert Level L2"
        'nudSocAssertLevel_L2
        Me.nudSocAssertLevel_L2.Location = New System.Drawing.Point(236, 148)
        Me.nudSocAssertLevel_L2.Name = "nudSocAssertLevel_L2"
        Me.nudSocAssertLevel_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudSocAssertLevel_L2.TabIndex = 11
        'lblSocDeassertLevel_L2
        Me.lblSocDeassertLevel_L2.AutoSize = True
        Me.lblSocDeassertLevel_L2.Location = New System.Drawing.Point(8, 176)
        Me.lblSocDeassertLevel_L2.Name = "lblSocDeassertLevel_L2"
        Me.lblSocDeassertLevel_L2.Text = "SoC Deassert Level L2"
        'nudSocDeassertLevel_L2
        Me.nudSocDeassertLevel_L2.Location = New System.Drawing.Point(236, 173)
        Me.nudSocDeassertLevel_L2.Name = "nudSocDeassertLevel_L2"
        Me.nudSocDeassertLevel_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudSocDeassertLevel_L2.TabIndex = 13
        'gbBatteryOutput_L3
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblHighBatteryAlert_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.cbHighBatteryAlert_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblBatteryVoltageOutput_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.cbBatteryVoltageOutput_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblSoCOutput_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.cbSoCOutput_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblBatteryVoltageAssertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.nudBatteryVoltageAssertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblBatteryVoltageDeassertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.nudBatteryVoltageDeassertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblSocAssertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.nudSocAssertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.lblSocDeassertLevel_L3)
        Me.gbBatteryOutput_L3.Controls.Add(Me.nudSocDeassertLevel_L3)
        Me.gbBatteryOutput_L3.Location = New System.Drawing.Point(438, 662)
        Me.gbBatteryOutput_L3.Name = "gbBatteryOutput_L3"
        Me.gbBatteryOutput_L3.Size = New System.Drawing.Size(435, 201)
        Me.gbBatteryOutput_L3.TabIndex = 8
        Me.gbBatteryOutput_L3.Text = "Battery Output L3"
        'lblHighBatteryAlert_L3
        Me.lblHighBatteryAlert_L3.AutoSize = True
        Me.lblHighBatteryAlert_L3.Location = New System.Drawing.Point(8, 24)
        Me.lblHighBatteryAlert_L3.Name = "lblHighBatteryAlert_L3"
        Me.lblHighBatteryAlert_L3.Text = "High Battery Alert L3"
        'cbHighBatteryAlert_L3
        Me.cbHighBatteryAlert_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHighBatteryAlert_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbHighBatteryAlert_L3.Location = New System.Drawing.Point(236, 20)
        Me.cbHighBatteryAlert_L3.Name = "cbHighBatteryAlert_L3"
        Me.cbHighBatteryAlert_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbHighBatteryAlert_L3.TabIndex = 1
        'lblBatteryVoltageOutput_L3
        Me.lblBatteryVoltageOutput_L3.AutoSize = True
        Me.lblBatteryVoltageOutput_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblBatteryVoltageOutput_L3.Name = "lblBatteryVoltageOutput_L3"
        Me.lblBatteryVoltageOutput_L3.Text = "Battery Voltage Output L3"
        'cbBatteryVoltageOutput_L3
        Me.cbBatteryVoltageOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBatteryVoltageOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBatteryVoltageOutput_L3.Location = New System.Drawing.Point(236, 46)
        Me.cbBatteryVoltageOutput_L3.Name = "cbBatteryVoltageOutput_L3"
        Me.cbBatteryVoltageOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbBatteryVoltageOutput_L3.TabIndex = 3
        'lblSoCOutput_L3
        Me.lblSoCOutput_L3.AutoSize = True
        Me.lblSoCOutput_L3.Location = New System.Drawing.Point(8, 76)
        Me.lblSoCOutput_L3.Name = "lblSoCOutput_L3"
        Me.lblSoCOutput_L3.Text = "SoC Output L3"
        'cbSoCOutput_L3
        Me.cbSoCOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSoCOutput_L3.Location = New System.Drawing.Point(236, 72)
        Me.cbSoCOutput_L3.Name = "cbSoCOutput_L3"
        Me.cbSoCOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbSoCOutput_L3.TabIndex = 5
        'lblBatteryVoltageAssertLevel_L3
        Me.lblBatteryVoltageAssertLevel_L3.AutoSize = True
        Me.lblBatteryVoltageAssertLevel_L3.Location = New System.Drawing.Point(8, 101)
        Me.lblBatteryVoltageAssertLevel_L3.Name = "lblBatteryVoltageAssertLevel_L3"
        Me.lblBatteryVoltageAssertLevel_L3.Text = "Battery Voltage Assert Level L3"
        'nudBatteryVoltageAssertLevel_L3
        Me.nudBatteryVoltageAssertLevel_L3.DecimalPlaces = 1
        Me.nudBatteryVoltageAssertLevel_L3.Increment = 0.1D
        Me.nudBatteryVoltageAssertLevel_L3.Location = New System.Drawing.Point(236, 98)
        Me.nudBatteryVoltageAssertLevel_L3.Maximum = 700.1D
        Me.nudBatteryVoltageAssertLevel_L3.Name = "nudBatteryVoltageAssertLevel_L3"
        Me.nudBatteryVoltageAssertLevel_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageAssertLevel_L3.TabIndex = 7
        'lblBatteryVoltageDeassertLevel_L3
        Me.lblBatteryVoltageDeassertLevel_L3.AutoSize = True
        Me.lblBatteryVoltageDeassertLevel_L3.Location = New System.Drawing.Point(8, 126)
        Me.lblBatteryVoltageDeassertLevel_L3.Name = "lblBatteryVoltageDeassertLevel_L3"
        Me.lblBatteryVoltageDeassertLevel_L3.Text = "Battery Voltage Deassert Level L3"
        'nudBatteryVoltageDeassertLevel_L3
        Me.nudBatteryVoltageDeassertLevel_L3.DecimalPlaces = 1
        Me.nudBatteryVoltageDeassertLevel_L3.Increment = 0.1D
        Me.nudBatteryVoltageDeassertLevel_L3.Location = New System.Drawing.Point(236, 123)
        Me.nudBatteryVoltageDeassertLevel_L3.Maximum = 700.1D
        Me.nudBatteryVoltageDeassertLevel_L3.Name = "nudBatteryVoltageDeassertLevel_L3"
        Me.nudBatteryVoltageDeassertLevel_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageDeassertLevel_L3.TabIndex = 9
        'lblSocAssertLevel_L3
        Me.lblSocAssertLevel_L3.AutoSize = True
        Me.lblSocAssertLevel_L3.Location = New System.Drawing.Point(8, 151)
        Me.lblSocAssertLevel_L3.Name = "lblSocAssertLevel_L3"
        Me.lblSocAssertLevel_L3.Text = "SoC Assert Level L3"
        'nudSocAssertLevel_L3
        Me.nudSocAssertLevel_L3.Location = New System.Drawing.Point(236, 148)
        Me.nudSocAssertLevel_L3.Name = "nudSocAssertLevel_L3"
        Me.nudSocAssertLevel_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudSocAssertLevel_L3.TabIndex = 11
        'lblSocDeassertLevel_L3
        Me.lblSocDeassertLevel_L3.AutoSize = True
        Me.lblSocDeassertLevel_L3.Location = New System.Drawing.Point(8, 176)
        Me.lblSocDeassertLevel_L3.Name = "lblSocDeassertLevel_L3"
        Me.lblSocDeassertLevel_L3.Text = "SoC Deassert Level L3"
        'nudSocDeassertLevel_L3
        Me.nudSocDeassertLevel_L3.Location = New System.Drawing.Point(236, 173)
        Me.nudSocDeassertLevel_L3.Name = "nudSocDeassertLevel_L3"
        Me.nudSocDeassertLevel_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudSocDeassertLevel_L3.TabIndex = 13
        'gbBatteryOutput_L4
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblHighBatteryAlert_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.cbHighBatteryAlert_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblBatteryVoltageOutput_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.cbBatteryVoltageOutput_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblSoCOutput_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.cbSoCOutput_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblBatteryVoltageAssertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.nudBatteryVoltageAssertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblBatteryVoltageDeassertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.nudBatteryVoltageDeassertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblSocAssertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.nudSocAssertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.lblSocDeassertLevel_L4)
        Me.gbBatteryOutput_L4.Controls.Add(Me.nudSocDeassertLevel_L4)
        Me.gbBatteryOutput_L4.Location = New System.Drawing.Point(3, 869)
        Me.gbBatteryOutput_L4.Name = "gbBatteryOutput_L4"
        Me.gbBatteryOutput_L4.Size = New System.Drawing.Size(435, 201)
        Me.gbBatteryOutput_L4.TabIndex = 9
        Me.gbBatteryOutput_L4.Text = "Battery Output L4"
        'lblHighBatteryAlert_L4
        Me.lblHighBatteryAlert_L4.AutoSize = True
        Me.lblHighBatteryAlert_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblHighBatteryAlert_L4.Name = "lblHighBatteryAlert_L4"
        Me.lblHighBatteryAlert_L4.Text = "High Battery Alert L4"
        'cbHighBatteryAlert_L4
        Me.cbHighBatteryAlert_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHighBatteryAlert_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbHighBatteryAlert_L4.Location = New System.Drawing.Point(236, 20)
        Me.cbHighBatteryAlert_L4.Name = "cbHighBatteryAlert_L4"
        Me.cbHighBatteryAlert_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbHighBatteryAlert_L4.TabIndex = 1
        'lblBatteryVoltageOutput_L4
        Me.lblBatteryVoltageOutput_L4.AutoSize = True
        Me.lblBatteryVoltageOutput_L4.Location = New System.Drawing.Point(8, 50)
        Me.lblBatteryVoltageOutput_L4.Name = "lblBatteryVoltageOutput_L4"
        Me.lblBatteryVoltageOutput_L4.Text = "Battery Voltage Output L4"
        'cbBatteryVoltageOutput_L4
        Me.cbBatteryVoltageOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBatteryVoltageOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbBatteryVoltageOutput_L4.Location = New System.Drawing.Point(236, 46)
        Me.cbBatteryVoltageOutput_L4.Name = "cbBatteryVoltageOutput_L4"
        Me.cbBatteryVoltageOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbBatteryVoltageOutput_L4.TabIndex = 3
        'lblSoCOutput_L4
        Me.lblSoCOutput_L4.AutoSize = True
        Me.lblSoCOutput_L4.Location = New System.Drawing.Point(8, 76)
        Me.lblSoCOutput_L4.Name = "lblSoCOutput_L4"
        Me.lblSoCOutput_L4.Text = "SoC Output L4"
        'cbSoCOutput_L4
        Me.cbSoCOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoCOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbSoCOutput_L4.Location = New System.Drawing.Point(236, 72)
        Me.cbSoCOutput_L4.Name = "cbSoCOutput_L4"
        Me.cbSoCOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbSoCOutput_L4.TabIndex = 5
        'lblBatteryVoltageAssertLevel_L4
        Me.lblBatteryVoltageAssertLevel_L4.AutoSize = True
        Me.lblBatteryVoltageAssertLevel_L4.Location = New System.Drawing.Point(8, 101)
        Me.lblBatteryVoltageAssertLevel_L4.Name = "lblBatteryVoltageAssertLevel_L4"
        Me.lblBatteryVoltageAssertLevel_L4.Text = "Battery Voltage Assert Level L4"
        'nudBatteryVoltageAssertLevel_L4
        Me.nudBatteryVoltageAssertLevel_L4.DecimalPlaces = 1
        Me.nudBatteryVoltageAssertLevel_L4.Increment = 0.1D
        Me.nudBatteryVoltageAssertLevel_L4.Location = New System.Drawing.Point(236, 98)
        Me.nudBatteryVoltageAssertLevel_L4.Maximum = 700.1D
        Me.nudBatteryVoltageAssertLevel_L4.Name = "nudBatteryVoltageAssertLevel_L4"
        Me.nudBatteryVoltageAssertLevel_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageAssertLevel_L4.TabIndex = 7
        'lblBatteryVoltageDeassertLevel_L4
        Me.lblBatteryVoltageDeassertLevel_L4.AutoSize = True
        Me.lblBatteryVoltageDeassertLevel_L4.Location = New System.Drawing.Point(8, 126)
        Me.lblBatteryVoltageDeassertLevel_L4.Name = "lblBatteryVoltageDeassertLevel_L4"
        Me.lblBatteryVoltageDeassertLevel_L4.Text = "Battery Voltage Deassert Level L4"
        'nudBatteryVoltageDeassertLevel_L4
        Me.nudBatteryVoltageDeassertLevel_L4.DecimalPlaces = 1
        Me.nudBatteryVoltageDeassertLevel_L4.Increment = 0.1D
        Me.nudBatteryVoltageDeassertLevel_L4.Location = New System.Drawing.Point(236, 123)
        Me.nudBatteryVoltageDeassertLevel_L4.Maximum = 700.1D
        Me.nudBatteryVoltageDeassertLevel_L4.Name = "nudBatteryVoltageDeassertLevel_L4"
        Me.nudBatteryVoltageDeassertLevel_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryVoltageDeassertLevel_L4.TabIndex = 9
        'lblSocAssertLevel_L4
        Me.lblSocAssertLevel_L4.AutoSize = True
        Me.lblSocAssertLevel_L4.Location = New System.Drawing.Point(8, 151)
        Me.lblSocAssertLevel_L4.Name = "lblSocAssertLevel_L4"
        Me.lblSocAssertLevel_L4.Text = "SoC Assert Level L4"
        'nudSocAssertLevel_L4
        Me.nudSocAssertLevel_L4.Location = New System.Drawing.Point(236, 148)
        Me.nudSocAssertLevel_L4.Name = "nudSocAssertLevel_L4"
        Me.nudSocAssertLevel_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudSocAssertLevel_L4.TabIndex = 11
        'lblSocDeassertLevel_L4
        Me.lblSocDeassertLevel_L4.AutoSize = True
        Me.lblSocDeassertLevel_L4.Location = New System.Drawing.Point(8, 176)
        Me.lblSocDeassertLevel_L4.Name = "lblSocDeassertLevel_L4"
        Me.lblSocDeassertLevel_L4.Text = "SoC Deassert Level L4"
        'nudSocDeassertLevel_L4
        Me.nudSocDeassertLevel_L4.Location = New System.Drawing.Point(236, 173)
        Me.nudSocDeassertLevel_L4.Name = "nudSocDeassertLevel_L4"
        Me.nudSocDeassertLevel_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudSocDeassertLevel_L4.TabIndex = 13
        Me.gbBatteryOutput_L4.ResumeLayout(False)
        Me.gbBatteryOutput_L4.PerformLayout()
        Me.gbBatteryOutput_L3.ResumeLayout(False)
        Me.gbBatteryOutput_L3.PerformLayout()
        Me.gbBatteryOutput_L2.ResumeLayout(False)
        Me.gbBatteryOutput_L2.PerformLayout()
        Me.gbBatteryChargerOutputs.ResumeLayout(False)
        Me.gbBatteryChargerOutputs.PerformLayout()
        Me.gbBatteryChargerInputs.ResumeLayout(False)
        Me.gbBatteryChargerInputs.PerformLayout()
        Me.gbBatteryChargerOutputs_L2.ResumeLayout(False)
        Me.gbBatteryChargerOutputs_L2.PerformLayout()
        Me.gbBatteryChargerOutputs_L3.ResumeLayout(False)
        Me.gbBatteryChargerOutputs_L3.PerformLayout()
        Me.gbBatteryChargerOutputs_L4.ResumeLayout(False)
        Me.gbBatteryChargerOutputs_L4.PerformLayout()
        Me.gbBatteryOutput.ResumeLayout(False)
        Me.gbBatteryOutput.PerformLayout()
        Me.gbBatterChargerInhibit.ResumeLayout(False)
        Me.gbBatterChargerInhibit.PerformLayout()
        Me.tabIoBattery.ResumeLayout(False)
        Me.tabIoBattery.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabIoSchedule page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabIoSchedule()
        Me.tabIoSchedule.SuspendLayout()
        Me.gbTimedAssertOutput.SuspendLayout()
        Me.gbTimedAssertOutput_L2.SuspendLayout()
        Me.gbTimedAssertOutput_L4.SuspendLayout()
        Me.gbTimedAssertOutput_L3.SuspendLayout()
        'tabIoSchedule
        Me.tabIoSchedule.AutoScroll = True
        Me.tabIoSchedule.Controls.Add(Me.gbTimedAssertOutput)
        Me.tabIoSchedule.Controls.Add(Me.gbTimedAssertOutput_L2)
        Me.tabIoSchedule.Controls.Add(Me.gbTimedAssertOutput_L4)
        Me.tabIoSchedule.Controls.Add(Me.gbTimedAssertOutput_L3)
        Me.tabIoSchedule.Location = New System.Drawing.Point(4, 22)
        Me.tabIoSchedule.Name = "tabIoSchedule"
        Me.tabIoSchedule.Size = New System.Drawing.Size(970, 416)
        Me.tabIoSchedule.Text = "Timed Outputs"
        'gbTimedAssertOutput
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimedAssertOutput)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule4Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule4)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule1Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule1)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule3Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule3)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule2Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.cbTimeSchedule2)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimedAssertOutput)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule4DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule4AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule4Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule4)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule1DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule1AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule1Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule1)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule3DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule3AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule3Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule3)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule2DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule2AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule2Day)
        Me.gbTimedAssertOutput.Controls.Add(Me.lblTimeSchedule2)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule1AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule1DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule2AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule2DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule3AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule3DeassertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule4AssertTime)
        Me.gbTimedAssertOutput.Controls.Add(Me.dtpTimeSchedule4DeassertTime)
        Me.gbTimedAssertOutput.Location = New System.Drawing.Point(3, 3)
        Me.gbTimedAssertOutput.Name = "gbTimedAssertOutput"
        Me.gbTimedAssertOutput.Size = New System.Drawing.Size(409, 457)
        Me.gbTimedAssertOutput.TabIndex = 0
        Me.gbTimedAssertOutput.Text = "Timed Assert Output"
        'cbTimedAssertOutput
        Me.cbTimedAssertOutput.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimedAssertOutput.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbTimedAssertOutput.Location = New System.Drawing.Point(210, 20)
        Me.cbTimedAssertOutput.Name = "cbTimedAssertOutput"
        Me.cbTimedAssertOutput.Size = New System.Drawing.Size(191, 21)
        Me.cbTimedAssertOutput.TabIndex = 0
        'cbTimeSchedule4Day
        Me.cbTimeSchedule4Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule4Day.Location = New System.Drawing.Point(210, 378)
        Me.cbTimeSchedule4Day.Name = "cbTimeSchedule4Day"
        Me.cbTimeSchedule4Day.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule4Day.TabIndex = 1
        'cbTimeSchedule4
        Me.cbTimeSchedule4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule4.Location = New System.Drawing.Point(210, 352)
        Me.cbTimeSchedule4.Name = "cbTimeSchedule4"
        Me.cbTimeSchedule4.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule4.TabIndex = 2
        'cbTimeSchedule1Day
        Me.cbTimeSchedule1Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule1Day.Location = New System.Drawing.Point(210, 72)
        Me.cbTimeSchedule1Day.Name = "cbTimeSchedule1Day"
        Me.cbTimeSchedule1Day.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule1Day.TabIndex = 3
        'cbTimeSchedule1
        Me.cbTimeSchedule1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule1.Location = New System.Drawing.Point(210, 46)
        Me.cbTimeSchedule1.Name = "cbTimeSchedule1"
        Me.cbTimeSchedule1.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule1.TabIndex = 4
        'cbTimeSchedule3Day
        Me.cbTimeSchedule3Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule3Day.Location = New System.Drawing.Point(210, 276)
        Me.cbTimeSchedule3Day.Name = "cbTimeSchedule3Day"
        Me.cbTimeSchedule3Day.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule3Day.TabIndex = 5
        'cbTimeSchedule3
        Me.cbTimeSchedule3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule3.Location = New System.Drawing.Point(210, 250)
        Me.cbTimeSchedule3.Name = "cbTimeSchedule3"
        Me.cbTimeSchedule3.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule3.TabIndex = 6
        'cbTimeSchedule2Day
        Me.cbTimeSchedule2Day.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2Day.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule2Day.Location = New System.Drawing.Point(210, 174)
        Me.cbTimeSchedule2Day.Name = "cbTimeSchedule2Day"
        Me.cbTimeSchedule2Day.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule2Day.TabIndex = 7
        'cbTimeSchedule2
        Me.cbTimeSchedule2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule2.Location = New System.Drawing.Point(210, 148)
        Me.cbTimeSchedule2.Name = "cbTimeSchedule2"
        Me.cbTimeSchedule2.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule2.TabIndex = 8
        'lblTimedAssertOutput
        Me.lblTimedAssertOutput.AutoSize = True
        Me.lblTimedAssertOutput.Location = New System.Drawing.Point(8, 24)
        Me.lblTimedAssertOutput.Name = "lblTimedAssertOutput"
        Me.lblTimedAssertOutput.Text = "Timed Assert Output"
        'lblTimeSchedule4DeassertTime
        Me.lblTimeSchedule4DeassertTime.AutoSize = True
        Me.lblTimeSchedule4DeassertTime.Location = New System.Drawing.Point(8, 432)
        Me.lblTimeSchedule4DeassertTime.Name = "lblTimeSchedule4DeassertTime"
        Me.lblTimeSchedule4DeassertTime.Text = "Time Schedule 4 Deassert Time"
        'lblTimeSchedule4AssertTime
        Me.lblTimeSchedule4AssertTime.AutoSize = True
        Me.lblTimeSchedule4AssertTime.Location = New System.Drawing.Point(8, 407)
        Me.lblTimeSchedule4AssertTime.Name = "lblTimeSchedule4AssertTime"
        Me.lblTimeSchedule4AssertTime.Text = "Time Schedule 4 Assert Time"
        'lblTimeSchedule4Day
        Me.lblTimeSchedule4Day.AutoSize = True
        Me.lblTimeSchedule4Day.Location = New System.Drawing.Point(8, 382)
        Me.lblTimeSchedule4Day.Name = "lblTimeSchedule4Day"
        Me.lblTimeSchedule4Day.Text = "Time Schedule 4 Day"
        'lblTimeSchedule4
        Me.lblTimeSchedule4.AutoSize = True
        Me.lblTimeSchedule4.Location = New System.Drawing.Point(8, 356)
        Me.lblTimeSchedule4.Name = "lblTimeSchedule4"
        Me.lblTimeSchedule4.Text = "Time Schedule 4"
        'lblTimeSchedule1DeassertTime
        Me.lblTimeSchedule1DeassertTime.AutoSize = True
        Me.lblTimeSchedule1DeassertTime.Location = New System.Drawing.Point(8, 126)
        Me.lblTimeSchedule1DeassertTime.Name = "lblTimeSchedule1DeassertTime"
        Me.lblTimeSchedule1DeassertTime.Text = "Time Schedule 1 Deassert Time"
        'lblTimeSchedule1AssertTime
        Me.lblTimeSchedule1AssertTime.AutoSize = True
        Me.lblTimeSchedule1AssertTime.Location = New System.Drawing.Point(8, 101)
        Me.lblTimeSchedule1AssertTime.Name = "lblTimeSchedule1AssertTime"
        Me.lblTimeSchedule1AssertTime.Text = "Time Schedule 1 Assert Time"
        'lblTimeSchedule1Day
        Me.lblTimeSchedule1Day.AutoSize = True
        Me.lblTimeSchedule1Day.Location = New System.Drawing.Point(8, 76)
        Me.lblTimeSchedule1Day.Name = "lblTimeSchedule1Day"
        Me.lblTimeSchedule1Day.Text = "Time Schedule 1 Day"
        'lblTimeSchedule1
        Me.lblTimeSchedule1.AutoSize = True
        Me.lblTimeSchedule1.Location = New System.Drawing.Point(8, 50)
        Me.lblTimeSchedule1.Name = "lblTimeSchedule1"
        Me.lblTimeSchedule1.Text = "Time Schedule 1"
        'lblTimeSchedule3DeassertTime
        Me.lblTimeSchedule3DeassertTime.AutoSize = True
        Me.lblTimeSchedule3DeassertTime.Location = New System.Drawing.Point(8, 330)
        Me.lblTimeSchedule3DeassertTime.Name = "lblTimeSchedule3DeassertTime"
        Me.lblTimeSchedule3DeassertTime.Text = "Time Schedule 3 Deassert Time"
        'lblTimeSchedule3AssertTime
        Me.lblTimeSchedule3AssertTime.AutoSize = True
        Me.lblTimeSchedule3AssertTime.Location = New System.Drawing.Point(8, 305)
        Me.lblTimeSchedule3AssertTime.Name = "lblTimeSchedule3AssertTime"
        Me.lblTimeSchedule3AssertTime.Text = "Time Schedule 3 Assert Time"
        'lblTimeSchedule3Day
        Me.lblTimeSchedule3Day.AutoSize = True
        Me.lblTimeSchedule3Day.Location = New System.Drawing.Point(8, 280)
        Me.lblTimeSchedule3Day.Name = "lblTimeSchedule3Day"
        Me.lblTimeSchedule3Day.Text = "Time Schedule 3 Day"
        'lblTimeSchedule3
        Me.lblTimeSchedule3.AutoSize = True
        Me.lblTimeSchedule3.Location = New System.Drawing.Point(8, 254)
        Me.lblTimeSchedule3.Name = "lblTimeSchedule3"
        Me.lblTimeSchedule3.Text = "Time Schedule 3"
        'lblTimeSchedule2DeassertTime
        Me.lblTimeSchedule2DeassertTime.AutoSize = True
        Me.lblTimeSchedule2DeassertTime.Location = New System.Drawing.Point(8, 228)
        Me.lblTimeSchedule2DeassertTime.Name = "lblTimeSchedule2DeassertTime"
        Me.lblTimeSchedule2DeassertTime.Text = "Time Schedule 2 Deassert Time"
        'lblTimeSchedule2AssertTime
        Me.lblTimeSchedule2AssertTime.AutoSize = True
        Me.lblTimeSchedule2AssertTime.Location = New System.Drawing.Point(8, 203)
        Me.lblTimeSchedule2AssertTime.Name = "lblTimeSchedule2AssertTime"
        Me.lblTimeSchedule2AssertTime.Text = "Time Schedule 2 Assert Time"
        'lblTimeSchedule2Day
        Me.lblTimeSchedule2Day.AutoSize = True
        Me.lblTimeSchedule2Day.Location = New System.Drawing.Point(8, 178)
        Me.lblTimeSchedule2Day.Name = "lblTimeSchedule2Day"
        Me.lblTimeSchedule2Day.Text = "Time Schedule 2 Day"
        'lblTimeSchedule2
        Me.lblTimeSchedule2.AutoSize = True
        Me.lblTimeSchedule2.Location = New System.Drawing.Point(8, 152)
        Me.lblTimeSchedule2.Name = "lblTimeSchedule2"
        Me.lblTimeSchedule2.Text = "Time Schedule 2"
        'dtpTimeSchedule1AssertTime
        Me.dtpTimeSchedule1AssertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1AssertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1AssertTime.Location = New System.Drawing.Point(210, 98)
        Me.dtpTimeSchedule1AssertTime.Name = "dtpTimeSchedule1AssertTime"
        Me.dtpTimeSchedule1AssertTime.ShowUpDown = True
        Me.dtpTimeSchedule1AssertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1AssertTime.TabIndex = 26
        'dtpTimeSchedule1DeassertTime
        Me.dtpTimeSchedule1DeassertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1DeassertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1DeassertTime.Location = New System.Drawing.Point(210, 123)
        Me.dtpTimeSchedule1DeassertTime.Name = "dtpTimeSchedule1DeassertTime"
        Me.dtpTimeSchedule1DeassertTime.ShowUpDown = True
        Me.dtpTimeSchedule1DeassertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1DeassertTime.TabIndex = 27
        'dtpTimeSchedule2AssertTime
        Me.dtpTimeSchedule2AssertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2AssertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2AssertTime.Location = New System.Drawing.Point(210, 200)
        Me.dtpTimeSchedule2AssertTime.Name = "dtpTimeSchedule2AssertTime"
        Me.dtpTimeSchedule2AssertTime.ShowUpDown = True
        Me.dtpTimeSchedule2AssertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2AssertTime.TabIndex = 28
        'dtpTimeSchedule2DeassertTime
        Me.dtpTimeSchedule2DeassertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2DeassertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2DeassertTime.Location = New System.Drawing.Point(210, 225)
        Me.dtpTimeSchedule2DeassertTime.Name = "dtpTimeSchedule2DeassertTime"
        Me.dtpTimeSchedule2DeassertTime.ShowUpDown = True
        Me.dtpTimeSchedule2DeassertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2DeassertTime.TabIndex = 29
        'dtpTimeSchedule3AssertTime
        Me.dtpTimeSchedule3AssertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3AssertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3AssertTime.Location = New System.Drawing.Point(210, 302)
        Me.dtpTimeSchedule3AssertTime.Name = "dtpTimeSchedule3AssertTime"
        Me.dtpTimeSchedule3AssertTime.ShowUpDown = True
        Me.dtpTimeSchedule3AssertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3AssertTime.TabIndex = 30
        'dtpTimeSchedule3DeassertTime
        Me.dtpTimeSchedule3DeassertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3DeassertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3DeassertTime.Location = New System.Drawing.Point(210, 327)
        Me.dtpTimeSchedule3DeassertTime.Name = "dtpTimeSchedule3DeassertTime"
        Me.dtpTimeSchedule3DeassertTime.ShowUpDown = True
        Me.dtpTimeSchedule3DeassertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3DeassertTime.TabIndex = 31
        'dtpTimeSchedule4AssertTime
        Me.dtpTimeSchedule4AssertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4AssertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4AssertTime.Location = New System.Drawing.Point(210, 404)
        Me.dtpTimeSchedule4AssertTime.Name = "dtpTimeSchedule4AssertTime"
        Me.dtpTimeSchedule4AssertTime.ShowUpDown = True
        Me.dtpTimeSchedule4AssertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4AssertTime.TabIndex = 32
        'dtpTimeSchedule4DeassertTime
        Me.dtpTimeSchedule4DeassertTime.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4DeassertTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4DeassertTime.Location = New System.Drawing.Point(210, 429)
        Me.dtpTimeSchedule4DeassertTime.Name = "dtpTimeSchedule4DeassertTime"
        Me.dtpTimeSchedule4DeassertTime.ShowUpDown = True
        Me.dtpTimeSchedule4DeassertTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4DeassertTime.TabIndex = 33
        'gbTimedAssertOutput_L2
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule4DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule4AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule3DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule3AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule2DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule2AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule1DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.dtpTimeSchedule1AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule4DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule4AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule4Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule4Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule4_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule4_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule1DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule1AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule1Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule1Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule1_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule1_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule3DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule3AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule3Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule3Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule3_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule3_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule2DeassertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule2AssertTime_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule2Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule2Day_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimeSchedule2_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimeSchedule2_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.lblTimedAssertOutput_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.cbTimedAssertOutput_L2)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label49)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label50)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label51)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label52)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label53)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label54)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label55)
        Me.gbTimedAssertOutput_L2.Controls.Add(Me.Label56)
        Me.gbTimedAssertOutput_L2.Location = New System.Drawing.Point(412, 3)
        Me.gbTimedAssertOutput_L2.Name = "gbTimedAssertOutput_L2"
        Me.gbTimedAssertOutput_L2.Size = New System.Drawing.Size(429, 457)
        Me.gbTimedAssertOutput_L2.TabIndex = 1
        Me.gbTimedAssertOutput_L2.Text = "Timed Assert Output L2"
        'dtpTimeSchedule4DeassertTime_L2
        Me.dtpTimeSchedule4DeassertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4DeassertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4DeassertTime_L2.Location = New System.Drawing.Point(230, 429)
        Me.dtpTimeSchedule4DeassertTime_L2.Name = "dtpTimeSchedule4DeassertTime_L2"
        Me.dtpTimeSchedule4DeassertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule4DeassertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4DeassertTime_L2.TabIndex = 0
        'dtpTimeSchedule4AssertTime_L2
        Me.dtpTimeSchedule4AssertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4AssertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4AssertTime_L2.Location = New System.Drawing.Point(230, 404)
        Me.dtpTimeSchedule4AssertTime_L2.Name = "dtpTimeSchedule4AssertTime_L2"
        Me.dtpTimeSchedule4AssertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule4AssertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4AssertTime_L2.TabIndex = 1
        'dtpTimeSchedule3DeassertTime_L2
        Me.dtpTimeSchedule3DeassertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3DeassertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3DeassertTime_L2.Location = New System.Drawing.Point(230, 327)
        Me.dtpTimeSchedule3DeassertTime_L2.Name = "dtpTimeSchedule3DeassertTime_L2"
        Me.dtpTimeSchedule3DeassertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule3DeassertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3DeassertTime_L2.TabIndex = 2
        'dtpTimeSchedule3AssertTime_L2
        Me.dtpTimeSchedule3AssertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3AssertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3AssertTime_L2.Location = New System.Drawing.Point(230, 302)
        Me.dtpTimeSchedule3AssertTime_L2.Name = "dtpTimeSchedule3AssertTime_L2"
        Me.dtpTimeSchedule3AssertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule3AssertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3AssertTime_L2.TabIndex = 3
        'dtpTimeSchedule2DeassertTime_L2
        Me.dtpTimeSchedule2DeassertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2DeassertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2DeassertTime_L2.Location = New System.Drawing.Point(230, 225)
        Me.dtpTimeSchedule2DeassertTime_L2.Name = "dtpTimeSchedule2DeassertTime_L2"
        Me.dtpTimeSchedule2DeassertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule2DeassertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2DeassertTime_L2.TabIndex = 4
        'dtpTimeSchedule2AssertTime_L2
        Me.dtpTimeSchedule2AssertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2AssertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2AssertTime_L2.Location = New System.Drawing.Point(230, 200)
        Me.dtpTimeSchedule2AssertTime_L2.Name = "dtpTimeSchedule2AssertTime_L2"
        Me.dtpTimeSchedule2AssertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule2AssertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2AssertTime_L2.TabIndex = 5
        'dtpTimeSchedule1DeassertTime_L2
        Me.dtpTimeSchedule1DeassertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1DeassertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1DeassertTime_L2.Location = New System.Drawing.Point(230, 123)
        Me.dtpTimeSchedule1DeassertTime_L2.Name = "dtpTimeSchedule1DeassertTime_L2"
        Me.dtpTimeSchedule1DeassertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule1DeassertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1DeassertTime_L2.TabIndex = 6
        'dtpTimeSchedule1AssertTime_L2
        Me.dtpTimeSchedule1AssertTime_L2.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1AssertTime_L2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1AssertTime_L2.Location = New System.Drawing.Point(230, 98)
        Me.dtpTimeSchedule1AssertTime_L2.Name = "dtpTimeSchedule1AssertTime_L2"
        Me.dtpTimeSchedule1AssertTime_L2.ShowUpDown = True
        Me.dtpTimeSchedule1AssertTime_L2.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1AssertTime_L2.TabIndex = 7
        'lblTimeSchedule4DeassertTime_L2
        Me.lblTimeSchedule4DeassertTime_L2.AutoSize = True
        Me.lblTimeSchedule4DeassertTime_L2.Location = New System.Drawing.Point(8, 432)
        Me.lblTimeSchedule4DeassertTime_L2.Name = "lblTimeSchedule4DeassertTime_L2"
        Me.lblTimeSchedule4DeassertTime_L2.Text = "Time Schedule 4 Deassert Time L2"
        'lblTimeSchedule4AssertTime_L2
        Me.lblTimeSchedule4AssertTime_L2.AutoSize = True
        Me.lblTimeSchedule4AssertTime_L2.Location = New System.Drawing.Point(8, 407)
        Me.lblTimeSchedule4AssertTime_L2.Name = "lblTimeSchedule4AssertTime_L2"
        Me.lblTimeSchedule4AssertTime_L2.Text = "Time Schedule 4 Assert Time L2"
        'cbTimeSchedule4Day_L2
        Me.cbTimeSchedule4Day_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4Day_L2.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule4Day_L2.Location = New System.Drawing.Point(230, 378)
        Me.cbTimeSchedule4Day_L2.Name = "cbTimeSchedule4Day_L2"
        Me.cbTimeSchedule4Day_L2.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule4Day_L2.TabIndex = 10
        'lblTimeSchedule4Day_L2
        Me.lblTimeSchedule4Day_L2.AutoSize = True
        Me.lblTimeSchedule4Day_L2.Location = New System.Drawing.Point(8, 382)
        Me.lblTimeSchedule4Day_L2.Name = "lblTimeSchedule4Day_L2"
        Me.lblTimeSchedule4Day_L2.Text = "Time Schedule 4 Day L2"
        'lblTimeSchedule4_L2
        Me.lblTimeSchedule4_L2.AutoSize = True
        Me.lblTimeSchedule4_L2.Location = New System.Drawing.Point(8, 356)
        Me.lblTimeSchedule4_L2.Name = "lblTimeSchedule4_L2"
        Me.lblTimeSchedule4_L2.Text = "Time Schedule 4 L2"
        'cbTimeSchedule4_L2
        Me.cbTimeSchedule4_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4_L2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule4_L2.Location = New System.Drawing.Point(230, 352)
        Me.cbTimeSchedule4_L2.Name = "cbTimeSchedule4_L2"
        Me.cbTimeSchedule4_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule4_L2.TabIndex = 13
        'lblTimeSchedule1DeassertTime_L2
        Me.lblTimeSchedule1DeassertTime_L2.AutoSize = True
        Me.lblTimeSchedule1DeassertTime_L2.Location = New System.Drawing.Point(8, 126)
        Me.lblTimeSchedule1DeassertTime_L2.Name = "lblTimeSchedule1DeassertTime_L2"
        Me.lblTimeSchedule1DeassertTime_L2.Text = "Time Schedule 1 Deassert Time L2"
        'lblTimeSchedule1AssertTime_L2
        Me.lblTimeSchedule1AssertTime_L2.AutoSize = True
        Me.lblTimeSchedule1AssertTime_L2.Location = New System.Drawing.Point(8, 101)
        Me.lblTimeSchedule1AssertTime_L2.Name = "lblTimeSchedule1AssertTime_L2"
        Me.lblTimeSchedule1AssertTime_L2.Text = "Time Schedule 1 Assert Time L2"
        'cbTimeSchedule1Day_L2
        Me.cbTimeSchedule1Day_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1Day_L2.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule1Day_L2.Location = New System.Drawing.Point(230, 72)
        Me.cbTimeSchedule1Day_L2.Name = "cbTimeSchedule1Day_L2"
        Me.cbTimeSchedule1Day_L2.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule1Day_L2.TabIndex = 16
        'lblTimeSchedule1Day_L2
        Me.lblTimeSchedule1Day_L2.AutoSize = True
        Me.lblTimeSchedule1Day_L2.Location = New System.Drawing.Point(8, 76)
        Me.lblTimeSchedule1Day_L2.Name = "lblTimeSchedule1Day_L2"
        Me.lblTimeSchedule1Day_L2.Text = "Time Schedule 1 Day L2"
        'lblTimeSchedule1_L2
        Me.lblTimeSchedule1_L2.AutoSize = True
        Me.lblTimeSchedule1_L2.Location = New System.Drawing.Point(8, 50)
        Me.lblTimeSchedule1_L2.Name = "lblTimeSchedule1_L2"
        Me.lblTimeSchedule1_L2.Text = "Time Schedule 1 L2"
        'cbTimeSchedule1_L2
        Me.cbTimeSchedule1_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1_L2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule1_L2.Location = New System.Drawing.Point(230, 46)
        Me.cbTimeSchedule1_L2.Name = "cbTimeSchedule1_L2"
        Me.cbTimeSchedule1_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule1_L2.TabIndex = 19
        'lblTimeSchedule3DeassertTime_L2
        Me.lblTimeSchedule3DeassertTime_L2.AutoSize = True
        Me.lblTimeSchedule3DeassertTime_L2.Location = New System.Drawing.Point(8, 330)
        Me.lblTimeSchedule3DeassertTime_L2.Name = "lblTimeSchedule3DeassertTime_L2"
        Me.lblTimeSchedule3DeassertTime_L2.Text = "Time Schedule 3 Deassert Time L2"
        'lblTimeSchedule3AssertTime_L2
        Me.lblTimeSchedule3AssertTime_L2.AutoSize = True
        Me.lblTimeSchedule3AssertTime_L2.Location = New System.Drawing.Point(8, 305)
        Me.lblTimeSchedule3AssertTime_L2.Name = "lblTimeSchedule3AssertTime_L2"
        Me.lblTimeSchedule3AssertTime_L2.Text = "Time Schedule 3 Assert Time L2"
        'cbTimeSchedule3Day_L2
        Me.cbTimeSchedule3Day_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3Day_L2.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule3Day_L2.Location = New System.Drawing.Point(230, 276)
        Me.cbTimeSchedule3Day_L2.Name = "cbTimeSchedule3Day_L2"
        Me.cbTimeSchedule3Day_L2.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule3Day_L2.TabIndex = 22
        'lblTimeSchedule3Day_L2
        Me.lblTimeSchedule3Day_L2.AutoSize = True
        Me.lblTimeSchedule3Day_L2.Location = New System.Drawing.Point(8, 280)
        Me.lblTimeSchedule3Day_L2.Name = "lblTimeSchedule3Day_L2"
        Me.lblTimeSchedule3Day_L2.Text = "Time Schedule 3 Day L2"
        'lblTimeSchedule3_L2
        Me.lblTimeSchedule3_L2.AutoSize = True
        Me.lblTimeSchedule3_L2.Location = New System.Drawing.Point(8, 254)
        Me.lblTimeSchedule3_L2.Name = "lblTimeSchedule3_L2"
        Me.lblTimeSchedule3_L2.Text = "Time Schedule 3 L2"
        'cbTimeSchedule3_L2
        Me.cbTimeSchedule3_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3_L2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule3_L2.Location = New System.Drawing.Point(230, 250)
        Me.cbTimeSchedule3_L2.Name = "cbTimeSchedule3_L2"
        Me.cbTimeSchedule3_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule3_L2.TabIndex = 25
        'lblTimeSchedule2DeassertTime_L2
        Me.lblTimeSchedule2DeassertTime_L2.AutoSize = True
        Me.lblTimeSchedule2DeassertTime_L2.Location = New System.Drawing.Point(8, 228)
        Me.lblTimeSchedule2DeassertTime_L2.Name = "lblTimeSchedule2DeassertTime_L2"
        Me.lblTimeSchedule2DeassertTime_L2.Text = "Time Schedule 2 Deassert Time L2"
        'lblTimeSchedule2AssertTime_L2
        Me.lblTimeSchedule2AssertTime_L2.AutoSize = True
        Me.lblTimeSchedule2AssertTime_L2.Location = New System.Drawing.Point(8, 203)
        Me.lblTimeSchedule2AssertTime_L2.Name = "lblTimeSchedule2AssertTime_L2"
        Me.lblTimeSchedule2AssertTime_L2.Text = "Time Schedule 2 Assert Time L2"
        'cbTimeSchedule2Day_L2
        Me.cbTimeSchedule2Day_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2Day_L2.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule2Day_L2.Location = New System.Drawing.Point(230, 174)
        Me.cbTimeSchedule2Day_L2.Name = "cbTimeSchedule2Day_L2"
        Me.cbTimeSchedule2Day_L2.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule2Day_L2.TabIndex = 28
        'lblTimeSchedule2Day_L2
        Me.lblTimeSchedule2Day_L2.AutoSize = True
        Me.lblTimeSchedule2Day_L2.Location = New System.Drawing.Point(8, 178)
        Me.lblTimeSchedule2Day_L2.Name = "lblTimeSchedule2Day_L2"
        Me.lblTimeSchedule2Day_L2.Text = "Time Schedule 2 Day L2"
        'lblTimeSchedule2_L2
        Me.lblTimeSchedule2_L2.AutoSize = True
        Me.lblTimeSchedule2_L2.Location = New System.Drawing.Point(8, 152)
        Me.lblTimeSchedule2_L2.Name = "lblTimeSchedule2_L2"
        Me.lblTimeSchedule2_L2.Text = "Time Schedule 2 L2"
        'cbTimeSchedule2_L2
        Me.cbTimeSchedule2_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2_L2.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule2_L2.Location = New System.Drawing.Point(230, 148)
        Me.cbTimeSchedule2_L2.Name = "cbTimeSchedule2_L2"
        Me.cbTimeSchedule2_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule2_L2.TabIndex = 31
        'lblTimedAssertOutput_L2
        Me.lblTimedAssertOutput_L2.AutoSize = True
        Me.lblTimedAssertOutput_L2.Location = New System.Drawing.Point(8, 24)
        Me.lblTimedAssertOutput_L2.Name = "lblTimedAssertOutput_L2"
        Me.lblTimedAssertOutput_L2.Text = "Timed Assert Output L2"
        'cbTimedAssertOutput_L2
        Me.cbTimedAssertOutput_L2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimedAssertOutput_L2.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbTimedAssertOutput_L2.Location = New System.Drawing.Point(230, 20)
        Me.cbTimedAssertOutput_L2.Name = "cbTimedAssertOutput_L2"
        Me.cbTimedAssertOutput_L2.Size = New System.Drawing.Size(191, 21)
        Me.cbTimedAssertOutput_L2.TabIndex = 33
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(3, 3)
        Me.Label49.Name = "Label49"
        Me.Label49.Visible = False
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(3, 3)
        Me.Label50.Name = "Label50"
        Me.Label50.Visible = False
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(3, 3)
        Me.Label51.Name = "Label51"
        Me.Label51.Visible = False
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(3, 3)
        Me.Label52.Name = "Label52"
        Me.Label52.Visible = False
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(3, 3)
        Me.Label53.Name = "Label53"
        Me.Label53.Visible = False
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(3, 3)
        Me.Label54.Name = "Label54"
        Me.Label54.Visible = False
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(3, 3)
        Me.Label55.Name = "Label55"
        Me.Label55.Visible = False
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(3, 3)
        Me.Label56.Name = "Label56"
        Me.Label56.Visible = False
        'gbTimedAssertOutput_L4
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule4DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule4AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule3DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule3AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule2DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule2AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule1DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.dtpTimeSchedule1AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule4DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule4AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule4Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule4Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule4_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule4_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule1DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule1AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule1Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule1Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule1_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule1_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule3DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule3AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule3Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule3Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule3_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule3_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule2DeassertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule2AssertTime_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule2Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule2Day_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimeSchedule2_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimeSchedule2_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.lblTimedAssertOutput_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.cbTimedAssertOutput_L4)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label103)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label104)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label105)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label106)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label108)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label109)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label110)
        Me.gbTimedAssertOutput_L4.Controls.Add(Me.Label111)
        Me.gbTimedAssertOutput_L4.Location = New System.Drawing.Point(3, 466)
        Me.gbTimedAssertOutput_L4.Name = "gbTimedAssertOutput_L4"
        Me.gbTimedAssertOutput_L4.Size = New System.Drawing.Size(429, 457)
        Me.gbTimedAssertOutput_L4.TabIndex = 2
        Me.gbTimedAssertOutput_L4.Text = "Timed Assert Output L4"
        'dtpTimeSchedule4DeassertTime_L4
        Me.dtpTimeSchedule4DeassertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4DeassertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4DeassertTime_L4.Location = New System.Drawing.Point(230, 429)
        Me.dtpTimeSchedule4DeassertTime_L4.Name = "dtpTimeSchedule4DeassertTime_L4"
        Me.dtpTimeSchedule4DeassertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule4DeassertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4DeassertTime_L4.TabIndex = 0
        'dtpTimeSchedule4AssertTime_L4
        Me.dtpTimeSchedule4AssertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4AssertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4AssertTime_L4.Location = New System.Drawing.Point(230, 404)
        Me.dtpTimeSchedule4AssertTime_L4.Name = "dtpTimeSchedule4AssertTime_L4"
        Me.dtpTimeSchedule4AssertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule4AssertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4AssertTime_L4.TabIndex = 1
        'dtpTimeSchedule3DeassertTime_L4
        Me.dtpTimeSchedule3DeassertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3DeassertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3DeassertTime_L4.Location = New System.Drawing.Point(230, 327)
        Me.dtpTimeSchedule3DeassertTime_L4.Name = "dtpTimeSchedule3DeassertTime_L4"
        Me.dtpTimeSchedule3DeassertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule3DeassertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3DeassertTime_L4.TabIndex = 2
        'dtpTimeSchedule3AssertTime_L4
        Me.dtpTimeSchedule3AssertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3AssertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3AssertTime_L4.Location = New System.Drawing.Point(230, 302)
        Me.dtpTimeSchedule3AssertTime_L4.Name = "dtpTimeSchedule3AssertTime_L4"
        Me.dtpTimeSchedule3AssertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule3AssertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3AssertTime_L4.TabIndex = 3
        'dtpTimeSchedule2DeassertTime_L4
        Me.dtpTimeSchedule2DeassertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2DeassertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2DeassertTime_L4.Location = New System.Drawing.Point(230, 225)
        Me.dtpTimeSchedule2DeassertTime_L4.Name = "dtpTimeSchedule2DeassertTime_L4"
        Me.dtpTimeSchedule2DeassertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule2DeassertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2DeassertTime_L4.TabIndex = 4
        'dtpTimeSchedule2AssertTime_L4
        Me.dtpTimeSchedule2AssertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2AssertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2AssertTime_L4.Location = New System.Drawing.Point(230, 200)
        Me.dtpTimeSchedule2AssertTime_L4.Name = "dtpTimeSchedule2AssertTime_L4"
        Me.dtpTimeSchedule2AssertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule2AssertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2AssertTime_L4.TabIndex = 5
        'dtpTimeSchedule1DeassertTime_L4
        Me.dtpTimeSchedule1DeassertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1DeassertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1DeassertTime_L4.Location = New System.Drawing.Point(230, 123)
        Me.dtpTimeSchedule1DeassertTime_L4.Name = "dtpTimeSchedule1DeassertTime_L4"
        Me.dtpTimeSchedule1DeassertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule1DeassertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1DeassertTime_L4.TabIndex = 6
        'dtpTimeSchedule1AssertTime_L4
        Me.dtpTimeSchedule1AssertTime_L4.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1AssertTime_L4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1AssertTime_L4.Location = New System.Drawing.Point(230, 98)
        Me.dtpTimeSchedule1AssertTime_L4.Name = "dtpTimeSchedule1AssertTime_L4"
        Me.dtpTimeSchedule1AssertTime_L4.ShowUpDown = True
        Me.dtpTimeSchedule1AssertTime_L4.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1AssertTime_L4.TabIndex = 7
        'lblTimeSchedule4DeassertTime_L4
        Me.lblTimeSchedule4DeassertTime_L4.AutoSize = True
        Me.lblTimeSchedule4DeassertTime_L4.Location = New System.Drawing.Point(8, 432)
        Me.lblTimeSchedule4DeassertTime_L4.Name = "lblTimeSchedule4DeassertTime_L4"
        Me.lblTimeSchedule4DeassertTime_L4.Text = "Time Schedule 4 Deassert Time L4"
        'lblTimeSchedule4AssertTime_L4
        Me.lblTimeSchedule4AssertTime_L4.AutoSize = True
        Me.lblTimeSchedule4AssertTime_L4.Location = New System.Drawing.Point(8, 407)
        Me.lblTimeSchedule4AssertTime_L4.Name = "lblTimeSchedule4AssertTime_L4"
        Me.lblTimeSchedule4AssertTime_L4.Text = "Time Schedule 4 Assert Time L4"
        'cbTimeSchedule4Day_L4
        Me.cbTimeSchedule4Day_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4Day_L4.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule4Day_L4.Location = New System.Drawing.Point(230, 378)
        Me.cbTimeSchedule4Day_L4.Name = "cbTimeSchedule4Day_L4"
        Me.cbTimeSchedule4Day_L4.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule4Day_L4.TabIndex = 10
        'lblTimeSchedule4Day_L4
        Me.lblTimeSchedule4Day_L4.AutoSize = True
        Me.lblTimeSchedule4Day_L4.Location = New System.Drawing.Point(8, 382)
        Me.lblTimeSchedule4Day_L4.Name = "lblTimeSchedule4Day_L4"
        Me.lblTimeSchedule4Day_L4.Text = "Time Schedule 4 Day L4"
        'lblTimeSchedule4_L4
        Me.lblTimeSchedule4_L4.AutoSize = True
        Me.lblTimeSchedule4_L4.Location = New System.Drawing.Point(8, 356)
        Me.lblTimeSchedule4_L4.Name = "lblTimeSchedule4_L4"
        Me.lblTimeSchedule4_L4.Text = "Time Schedule 4 L4"
        'cbTimeSchedule4_L4
        Me.cbTimeSchedule4_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4_L4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule4_L4.Location = New System.Drawing.Point(230, 352)
        Me.cbTimeSchedule4_L4.Name = "cbTimeSchedule4_L4"
        Me.cbTimeSchedule4_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule4_L4.TabIndex = 13
        'lblTimeSchedule1DeassertTime_L4
        Me.lblTimeSchedule1DeassertTime_L4.AutoSize = True
        Me.lblTimeSchedule1DeassertTime_L4.Location = New System.Drawing.Point(8, 126)
        Me.lblTimeSchedule1DeassertTime_L4.Name = "lblTimeSchedule1DeassertTime_L4"
        Me.lblTimeSchedule1DeassertTime_L4.Text = "Time Schedule 1 Deassert Time L4"
        'lblTimeSchedule1AssertTime_L4
        Me.lblTimeSchedule1AssertTime_L4.AutoSize = True
        Me.lblTimeSchedule1AssertTime_L4.Location = New System.Drawing.Point(8, 101)
        Me.lblTimeSchedule1AssertTime_L4.Name = "lblTimeSchedule1AssertTime_L4"
        Me.lblTimeSchedule1AssertTime_L4.Text = "Time Schedule 1 Assert Time L4"
        'cbTimeSchedule1Day_L4
        Me.cbTimeSchedule1Day_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1Day_L4.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule1Day_L4.Location = New System.Drawing.Point(230, 72)
        Me.cbTimeSchedule1Day_L4.Name = "cbTimeSchedule1Day_L4"
        Me.cbTimeSchedule1Day_L4.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule1Day_L4.TabIndex = 16
        'lblTimeSchedule1Day_L4
        Me.lblTimeSchedule1Day_L4.AutoSize = True
        Me.lblTimeSchedule1Day_L4.Location = New System.Drawing.Point(8, 76)
        Me.lblTimeSchedule1Day_L4.Name = "lblTimeSchedule1Day_L4"
        Me.lblTimeSchedule1Day_L4.Text = "Time Schedule 1 Day L4"
        'lblTimeSchedule1_L4
        Me.lblTimeSchedule1_L4.AutoSize = True
        Me.lblTimeSchedule1_L4.Location = New System.Drawing.Point(8, 50)
        Me.lblTimeSchedule1_L4.Name = "lblTimeSchedule1_L4"
        Me.lblTimeSchedule1_L4.Text = "Time Schedule 1 L4"
        'cbTimeSchedule1_L4
        Me.cbTimeSchedule1_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1_L4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule1_L4.Location = New System.Drawing.Point(230, 46)
        Me.cbTimeSchedule1_L4.Name = "cbTimeSchedule1_L4"
        Me.cbTimeSchedule1_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule1_L4.TabIndex = 19
        'lblTimeSchedule3DeassertTime_L4
        Me.lblTimeSchedule3DeassertTime_L4.AutoSize = True
        Me.lblTimeSchedule3DeassertTime_L4.Location = New System.Drawing.Point(8, 330)
        Me.lblTimeSchedule3DeassertTime_L4.Name = "lblTimeSchedule3DeassertTime_L4"
        Me.lblTimeSchedule3DeassertTime_L4.Text = "Time Schedule 3 Deassert Time L4"
        'lblTimeSchedule3AssertTime_L4
        Me.lblTimeSchedule3AssertTime_L4.AutoSize = True
        Me.lblTimeSchedule3AssertTime_L4.Location = New System.Drawing.Point(8, 305)
        Me.lblTimeSchedule3AssertTime_L4.Name = "lblTimeSchedule3AssertTime_L4"
        Me.lblTimeSchedule3AssertTime_L4.Text = "Time Schedule 3 Assert Time L4"
        'cbTimeSchedule3Day_L4
        Me.cbTimeSchedule3Day_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3Day_L4.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule3Day_L4.Location = New System.Drawing.Point(230, 276)
        Me.cbTimeSchedule3Day_L4.Name = "cbTimeSchedule3Day_L4"
        Me.cbTimeSchedule3Day_L4.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule3Day_L4.TabIndex = 22
        'lblTimeSchedule3Day_L4
        Me.lblTimeSchedule3Day_L4.AutoSize = True
        Me.lblTimeSchedule3Day_L4.Location = New System.Drawing.Point(8, 280)
        Me.lblTimeSchedule3Day_L4.Name = "lblTimeSchedule3Day_L4"
        Me.lblTimeSchedule3Day_L4.Text = "Time Schedule 3 Day L4"
        'lblTimeSchedule3_L4
        Me.lblTimeSchedule3_L4.AutoSize = True
        Me.lblTimeSchedule3_L4.Location = New System.Drawing.Point(8, 254)
        Me.lblTimeSchedule3_L4.Name = "lblTimeSchedule3_L4"
        Me.lblTimeSchedule3_L4.Text = "Time Schedule 3 L4"
        'cbTimeSchedule3_L4
        Me.cbTimeSchedule3_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3_L4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule3_L4.Location = New System.Drawing.Point(230, 250)
        Me.cbTimeSchedule3_L4.Name = "cbTimeSchedule3_L4"
        Me.cbTimeSchedule3_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule3_L4.TabIndex = 25
        'lblTimeSchedule2DeassertTime_L4
        Me.lblTimeSchedule2DeassertTime_L4.AutoSize = True
        Me.lblTimeSchedule2DeassertTime_L4.Location = New System.Drawing.Point(8, 228)
        Me.lblTimeSchedule2DeassertTime_L4.Name = "lblTimeSchedule2DeassertTime_L4"
        Me.lblTimeSchedule2DeassertTime_L4.Text = "Time Schedule 2 Deassert Time L4"
        'lblTimeSchedule2AssertTime_L4
        Me.lblTimeSchedule2AssertTime_L4.AutoSize = True
        Me.lblTimeSchedule2AssertTime_L4.Location = New System.Drawing.Point(8, 203)
        Me.lblTimeSchedule2AssertTime_L4.Name = "lblTimeSchedule2AssertTime_L4"
        Me.lblTimeSchedule2AssertTime_L4.Text = "Time Schedule 2 Assert Time L4"
        'cbTimeSchedule2Day_L4
        Me.cbTimeSchedule2Day_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2Day_L4.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule2Day_L4.Location = New System.Drawing.Point(230, 174)
        Me.cbTimeSchedule2Day_L4.Name = "cbTimeSchedule2Day_L4"
        Me.cbTimeSchedule2Day_L4.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule2Day_L4.TabIndex = 28
        'lblTimeSchedule2Day_L4
        Me.lblTimeSchedule2Day_L4.AutoSize = True
        Me.lblTimeSchedule2Day_L4.Location = New System.Drawing.Point(8, 178)
        Me.lblTimeSchedule2Day_L4.Name = "lblTimeSchedule2Day_L4"
        Me.lblTimeSchedule2Day_L4.Text = "Time Schedule 2 Day L4"
        'lblTimeSchedule2_L4
        Me.lblTimeSchedule2_L4.AutoSize = True
        Me.lblTimeSchedule2_L4.Location = New System.Drawing.Point(8, 152)
        Me.lblTimeSchedule2_L4.Name = "lblTimeSchedule2_L4"
        Me.lblTimeSchedule2_L4.Text = "Time Schedule 2 L4"
        'cbTimeSchedule2_L4
        Me.cbTimeSchedule2_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2_L4.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule2_L4.Location = New System.Drawing.Point(230, 148)
        Me.cbTimeSchedule2_L4.Name = "cbTimeSchedule2_L4"
        Me.cbTimeSchedule2_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule2_L4.TabIndex = 31
        'lblTimedAssertOutput_L4
        Me.lblTimedAssertOutput_L4.AutoSize = True
        Me.lblTimedAssertOutput_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblTimedAssertOutput_L4.Name = "lblTimedAssertOutput_L4"
        Me.lblTimedAssertOutput_L4.Text = "Timed Assert Output L4"
        'cbTimedAssertOutput_L4
        Me.cbTimedAssertOutput_L4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimedAssertOutput_L4.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbTimedAssertOutput_L4.Location = New System.Drawing.Point(230, 20)
        Me.cbTimedAssertOutput_L4.Name = "cbTimedAssertOutput_L4"
        Me.cbTimedAssertOutput_L4.Size = New System.Drawing.Size(191, 21)
        Me.cbTimedAssertOutput_L4.TabIndex = 33
        'Label103
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(3, 3)
        Me.Label103.Name = "Label103"
        Me.Label103.Visible = False
        'Label104
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(3, 3)
        Me.Label104.Name = "Label104"
        Me.Label104.Visible = False
        'Label105
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(3, 3)
        Me.Label105.Name = "Label105"
        Me.Label105.Visible = False
        'Label106
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(3, 3)
        Me.Label106.Name = "Label106"
        Me.Label106.Visible = False
        'Label108
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(3, 3)
        Me.Label108.Name = "Label108"
        Me.Label108.Visible = False
        'Label109
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(3, 3)
        Me.Label109.Name = "Label109"
        Me.Label109.Visible = False
        'Label110
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(3, 3)
        Me.Label110.Name = "Label110"
        Me.Label110.Visible = False
        'Label111
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(3, 3)
        Me.Label111.Name = "Label111"
        Me.Label111.Visible = False
        'gbTimedAssertOutput_L3
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule4DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule4AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule3DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule3AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule2DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule2AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule1DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.dtpTimeSchedule1AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule4DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule4AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule4Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule4Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule4_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule4_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule1DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule1AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule1Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule1Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule1_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule1_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule3DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule3AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule3Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule3Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule3_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule3_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule2DeassertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule2AssertTime_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule2Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule2Day_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimeSchedule2_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimeSchedule2_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.lblTimedAssertOutput_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.cbTimedAssertOutput_L3)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label57)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label58)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label60)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label61)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label62)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label63)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label64)
        Me.gbTimedAssertOutput_L3.Controls.Add(Me.Label65)
        Me.gbTimedAssertOutput_L3.Location = New System.Drawing.Point(432, 466)
        Me.gbTimedAssertOutput_L3.Name = "gbTimedAssertOutput_L3"
        Me.gbTimedAssertOutput_L3.Size = New System.Drawing.Size(429, 457)
        Me.gbTimedAssertOutput_L3.TabIndex = 3
        Me.gbTimedAssertOutput_L3.Text = "Timed Assert Output L3"
        'dtpTimeSchedule4DeassertTime_L3
        Me.dtpTimeSchedule4DeassertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4DeassertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4DeassertTime_L3.Location = New System.Drawing.Point(230, 429)
        Me.dtpTimeSchedule4DeassertTime_L3.Name = "dtpTimeSchedule4DeassertTime_L3"
        Me.dtpTimeSchedule4DeassertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule4DeassertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4DeassertTime_L3.TabIndex = 0
        'dtpTimeSchedule4AssertTime_L3
        Me.dtpTimeSchedule4AssertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule4AssertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule4AssertTime_L3.Location = New System.Drawing.Point(230, 404)
        Me.dtpTimeSchedule4AssertTime_L3.Name = "dtpTimeSchedule4AssertTime_L3"
        Me.dtpTimeSchedule4AssertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule4AssertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule4AssertTime_L3.TabIndex = 1
        'dtpTimeSchedule3DeassertTime_L3
        Me.dtpTimeSchedule3DeassertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3DeassertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3DeassertTime_L3.Location = New System.Drawing.Point(230, 327)
        Me.dtpTimeSchedule3DeassertTime_L3.Name = "dtpTimeSchedule3DeassertTime_L3"
        Me.dtpTimeSchedule3DeassertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule3DeassertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3DeassertTime_L3.TabIndex = 2
        'dtpTimeSchedule3AssertTime_L3
        Me.dtpTimeSchedule3AssertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule3AssertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule3AssertTime_L3.Location = New System.Drawing.Point(230, 302)
        Me.dtpTimeSchedule3AssertTime_L3.Name = "dtpTimeSchedule3AssertTime_L3"
        Me.dtpTimeSchedule3AssertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule3AssertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule3AssertTime_L3.TabIndex = 3
        'dtpTimeSchedule2DeassertTime_L3
        Me.dtpTimeSchedule2DeassertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2DeassertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2DeassertTime_L3.Location = New System.Drawing.Point(230, 225)
        Me.dtpTimeSchedule2DeassertTime_L3.Name = "dtpTimeSchedule2DeassertTime_L3"
        Me.dtpTimeSchedule2DeassertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule2DeassertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2DeassertTime_L3.TabIndex = 4
        'dtpTimeSchedule2AssertTime_L3
        Me.dtpTimeSchedule2AssertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule2AssertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule2AssertTime_L3.Location = New System.Drawing.Point(230, 200)
        Me.dtpTimeSchedule2AssertTime_L3.Name = "dtpTimeSchedule2AssertTime_L3"
        Me.dtpTimeSchedule2AssertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule2AssertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule2AssertTime_L3.TabIndex = 5
        'dtpTimeSchedule1DeassertTime_L3
        Me.dtpTimeSchedule1DeassertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1DeassertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1DeassertTime_L3.Location = New System.Drawing.Point(230, 123)
        Me.dtpTimeSchedule1DeassertTime_L3.Name = "dtpTimeSchedule1DeassertTime_L3"
        Me.dtpTimeSchedule1DeassertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule1DeassertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1DeassertTime_L3.TabIndex = 6
        'dtpTimeSchedule1AssertTime_L3
        Me.dtpTimeSchedule1AssertTime_L3.CustomFormat = "HH:mm"
        Me.dtpTimeSchedule1AssertTime_L3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTimeSchedule1AssertTime_L3.Location = New System.Drawing.Point(230, 98)
        Me.dtpTimeSchedule1AssertTime_L3.Name = "dtpTimeSchedule1AssertTime_L3"
        Me.dtpTimeSchedule1AssertTime_L3.ShowUpDown = True
        Me.dtpTimeSchedule1AssertTime_L3.Size = New System.Drawing.Size(70, 20)
        Me.dtpTimeSchedule1AssertTime_L3.TabIndex = 7
        'lblTimeSchedule4DeassertTime_L3
        Me.lblTimeSchedule4DeassertTime_L3.AutoSize = True
        Me.lblTimeSchedule4DeassertTime_L3.Location = New System.Drawing.Point(8, 432)
        Me.lblTimeSchedule4DeassertTime_L3.Name = "lblTimeSchedule4DeassertTime_L3"
        Me.lblTimeSchedule4DeassertTime_L3.Text = "Time Schedule 4 Deassert Time L3"
        'lblTimeSchedule4AssertTime_L3
        Me.lblTimeSchedule4AssertTime_L3.AutoSize = True
        Me.lblTimeSchedule4AssertTime_L3.Location = New System.Drawing.Point(8, 407)
        Me.lblTimeSchedule4AssertTime_L3.Name = "lblTimeSchedule4AssertTime_L3"
        Me.lblTimeSchedule4AssertTime_L3.Text = "Time Schedule 4 Assert Time L3"
        'cbTimeSchedule4Day_L3
        Me.cbTimeSchedule4Day_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4Day_L3.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule4Day_L3.Location = New System.Drawing.Point(230, 378)
        Me.cbTimeSchedule4Day_L3.Name = "cbTimeSchedule4Day_L3"
        Me.cbTimeSchedule4Day_L3.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule4Day_L3.TabIndex = 10
        'lblTimeSchedule4Day_L3
        Me.lblTimeSchedule4Day_L3.AutoSize = True
        Me.lblTimeSchedule4Day_L3.Location = New System.Drawing.Point(8, 382)
        Me.lblTimeSchedule4Day_L3.Name = "lblTimeSchedule4Day_L3"
        Me.lblTimeSchedule4Day_L3.Text = "Time Schedule 4 Day L3"
        'lblTimeSchedule4_L3
        Me.lblTimeSchedule4_L3.AutoSize = True
        Me.lblTimeSchedule4_L3.Location = New System.Drawing.Point(8, 356)
        Me.lblTimeSchedule4_L3.Name = "lblTimeSchedule4_L3"
        Me.lblTimeSchedule4_L3.Text = "Time Schedule 4 L3"
        'cbTimeSchedule4_L3
        Me.cbTimeSchedule4_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule4_L3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule4_L3.Location = New System.Drawing.Point(230, 352)
        Me.cbTimeSchedule4_L3.Name = "cbTimeSchedule4_L3"
        Me.cbTimeSchedule4_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule4_L3.TabIndex = 13
        'lblTimeSchedule1DeassertTime_L3
        Me.lblTimeSchedule1DeassertTime_L3.AutoSize = True
        Me.lblTimeSchedule1DeassertTime_L3.Location = New System.Drawing.Point(8, 126)
        Me.lblTimeSchedule1DeassertTime_L3.Name = "lblTimeSchedule1DeassertTime_L3"
        Me.lblTimeSchedule1DeassertTime_L3.Text = "Time Schedule 1 Deassert Time L3"
        'lblTimeSchedule1AssertTime_L3
        Me.lblTimeSchedule1AssertTime_L3.AutoSize = True
        Me.lblTimeSchedule1AssertTime_L3.Location = New System.Drawing.Point(8, 101)
        Me.lblTimeSchedule1AssertTime_L3.Name = "lblTimeSchedule1AssertTime_L3"
        Me.lblTimeSchedule1AssertTime_L3.Text = "Time Schedule 1 Assert Time L3"
        'cbTimeSchedule1Day_L3
        Me.cbTimeSchedule1Day_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1Day_L3.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule1Day_L3.Location = New System.Drawing.Point(230, 72)
        Me.cbTimeSchedule1Day_L3.Name = "cbTimeSchedule1Day_L3"
        Me.cbTimeSchedule1Day_L3.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule1Day_L3.TabIndex = 16
        'lblTimeSchedule1Day_L3
        Me.lblTimeSchedule1Day_L3.AutoSize = True
        Me.lblTimeSchedule1Day_L3.Location = New System.Drawing.Point(8, 76)
        Me.lblTimeSchedule1Day_L3.Name = "lblTimeSchedule1Day_L3"
        Me.lblTimeSchedule1Day_L3.Text = "Time Schedule 1 Day L3"
        'lblTimeSchedule1_L3
        Me.lblTimeSchedule1_L3.AutoSize = True
        Me.lblTimeSchedule1_L3.Location = New System.Drawing.Point(8, 50)
        Me.lblTimeSchedule1_L3.Name = "lblTimeSchedule1_L3"
        Me.lblTimeSchedule1_L3.Text = "Time Schedule 1 L3"
        'cbTimeSchedule1_L3
        Me.cbTimeSchedule1_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule1_L3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule1_L3.Location = New System.Drawing.Point(230, 46)
        Me.cbTimeSchedule1_L3.Name = "cbTimeSchedule1_L3"
        Me.cbTimeSchedule1_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule1_L3.TabIndex = 19
        'lblTimeSchedule3DeassertTime_L3
        Me.lblTimeSchedule3DeassertTime_L3.AutoSize = True
        Me.lblTimeSchedule3DeassertTime_L3.Location = New System.Drawing.Point(8, 330)
        Me.lblTimeSchedule3DeassertTime_L3.Name = "lblTimeSchedule3DeassertTime_L3"
        Me.lblTimeSchedule3DeassertTime_L3.Text = "Time Schedule 3 Deassert Time L3"
        'lblTimeSchedule3AssertTime_L3
        Me.lblTimeSchedule3AssertTime_L3.AutoSize = True
        Me.lblTimeSchedule3AssertTime_L3.Location = New System.Drawing.Point(8, 305)
        Me.lblTimeSchedule3AssertTime_L3.Name = "lblTimeSchedule3AssertTime_L3"
        Me.lblTimeSchedule3AssertTime_L3.Text = "Time Schedule 3 Assert Time L3"
        'cbTimeSchedule3Day_L3
        Me.cbTimeSchedule3Day_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3Day_L3.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule3Day_L3.Location = New System.Drawing.Point(230, 276)
        Me.cbTimeSchedule3Day_L3.Name = "cbTimeSchedule3Day_L3"
        Me.cbTimeSchedule3Day_L3.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule3Day_L3.TabIndex = 22
        'lblTimeSchedule3Day_L3
        Me.lblTimeSchedule3Day_L3.AutoSize = True
        Me.lblTimeSchedule3Day_L3.Location = New System.Drawing.Point(8, 280)
        Me.lblTimeSchedule3Day_L3.Name = "lblTimeSchedule3Day_L3"
        Me.lblTimeSchedule3Day_L3.Text = "Time Schedule 3 Day L3"
        'lblTimeSchedule3_L3
        Me.lblTimeSchedule3_L3.AutoSize = True
        Me.lblTimeSchedule3_L3.Location = New System.Drawing.Point(8, 254)
        Me.lblTimeSchedule3_L3.Name = "lblTimeSchedule3_L3"
        Me.lblTimeSchedule3_L3.Text = "Time Schedule 3 L3"
        'cbTimeSchedule3_L3
        Me.cbTimeSchedule3_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule3_L3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule3_L3.Location = New System.Drawing.Point(230, 250)
        Me.cbTimeSchedule3_L3.Name = "cbTimeSchedule3_L3"
        Me.cbTimeSchedule3_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule3_L3.TabIndex = 25
        'lblTimeSchedule2DeassertTime_L3
        Me.lblTimeSchedule2DeassertTime_L3.AutoSize = True
        Me.lblTimeSchedule2DeassertTime_L3.Location = New System.Drawing.Point(8, 228)
        Me.lblTimeSchedule2DeassertTime_L3.Name = "lblTimeSchedule2DeassertTime_L3"
        Me.lblTimeSchedule2DeassertTime_L3.Text = "Time Schedule 2 Deassert Time L3"
        'lblTimeSchedule2AssertTime_L3
        Me.lblTimeSchedule2AssertTime_L3.AutoSize = True
        Me.lblTimeSchedule2AssertTime_L3.Location = New System.Drawing.Point(8, 203)
        Me.lblTimeSchedule2AssertTime_L3.Name = "lblTimeSchedule2AssertTime_L3"
        Me.lblTimeSchedule2AssertTime_L3.Text = "Time Schedule 2 Assert Time L3"
        'cbTimeSchedule2Day_L3
        Me.cbTimeSchedule2Day_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2Day_L3.Items.AddRange(New Object() {"All", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday", "Monday to Friday", "Saturday to Sunday"})
        Me.cbTimeSchedule2Day_L3.Location = New System.Drawing.Point(230, 174)
        Me.cbTimeSchedule2Day_L3.Name = "cbTimeSchedule2Day_L3"
        Me.cbTimeSchedule2Day_L3.Size = New System.Drawing.Size(151, 21)
        Me.cbTimeSchedule2Day_L3.TabIndex = 28
        'lblTimeSchedule2Day_L3
        Me.lblTimeSchedule2Day_L3.AutoSize = True
        Me.lblTimeSchedule2Day_L3.Location = New System.Drawing.Point(8, 178)
        Me.lblTimeSchedule2Day_L3.Name = "lblTimeSchedule2Day_L3"
        Me.lblTimeSchedule2Day_L3.Text = "Time Schedule 2 Day L3"
        'lblTimeSchedule2_L3
        Me.lblTimeSchedule2_L3.AutoSize = True
        Me.lblTimeSchedule2_L3.Location = New System.Drawing.Point(8, 152)
        Me.lblTimeSchedule2_L3.Name = "lblTimeSchedule2_L3"
        Me.lblTimeSchedule2_L3.Text = "Time Schedule 2 L3"
        'cbTimeSchedule2_L3
        Me.cbTimeSchedule2_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimeSchedule2_L3.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbTimeSchedule2_L3.Location = New System.Drawing.Point(230, 148)
        Me.cbTimeSchedule2_L3.Name = "cbTimeSchedule2_L3"
        Me.cbTimeSchedule2_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbTimeSchedule2_L3.TabIndex = 31
        'lblTimedAssertOutput_L3
        Me.lblTimedAssertOutput_L3.AutoSize = True
        Me.lblTimedAssertOutput_L3.Location = New System.Drawing.Point(8, 24)
        Me.lblTimedAssertOutput_L3.Name = "lblTimedAssertOutput_L3"
        Me.lblTimedAssertOutput_L3.Text = "Timed Assert Output L3"
        'cbTimedAssertOutput_L3
        Me.cbTimedAssertOutput_L3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTimedAssertOutput_L3.Items.AddRange(New Object() {"None", "Digital Control Output 1", "Digital Control Output 2", "Digital Control Output 3", "Relay Output 1", "Relay Output 2", "Relay Output 3", "Relay Output 4"})
        Me.cbTimedAssertOutput_L3.Location = New System.Drawing.Point(230, 20)
        Me.cbTimedAssertOutput_L3.Name = "cbTimedAssertOutput_L3"
        Me.cbTimedAssertOutput_L3.Size = New System.Drawing.Size(191, 21)
        Me.cbTimedAssertOutput_L3.TabIndex = 33
        'Label57
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(3, 3)
        Me.Label57.Name = "Label57"
        Me.Label57.Visible = False
        'Label58
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(3, 3)
        Me.Label58.Name = "Label58"
        Me.Label58.Visible = False
        'Label60
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(3, 3)
        Me.Label60.Name = "Label60"
        Me.Label60.Visible = False
        'Label61
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(3, 3)
        Me.Label61.Name = "Label61"
        Me.Label61.Visible = False
        'Label62
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(3, 3)
        Me.Label62.Name = "Label62"
        Me.Label62.Visible = False
        'Label63
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(3, 3)
        Me.Label63.Name = "Label63"
        Me.Label63.Visible = False
        'Label64
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(3, 3)
        Me.Label64.Name = "Label64"
        Me.Label64.Visible = False
        'Label65
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(3, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Visible = False
        Me.gbTimedAssertOutput_L3.ResumeLayout(False)
        Me.gbTimedAssertOutput_L3.PerformLayout()
        Me.gbTimedAssertOutput_L4.ResumeLayout(False)
        Me.gbTimedAssertOutput_L4.PerformLayout()
        Me.gbTimedAssertOutput_L2.ResumeLayout(False)
        Me.gbTimedAssertOutput_L2.PerformLayout()
        Me.gbTimedAssertOutput.ResumeLayout(False)
        Me.gbTimedAssertOutput.PerformLayout()
        Me.tabIoSchedule.ResumeLayout(False)
        Me.tabIoSchedule.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the TabShunts page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabShunts()
        Me.TabShunts.SuspendLayout()
        Me.gbShunt1_L4.SuspendLayout()
        Me.gbShunt1_L3.SuspendLayout()
        Me.gbShunt1_L2.SuspendLayout()
        Me.gbShunt1.SuspendLayout()
        Me.gbShunt2_L2.SuspendLayout()
        Me.gbShunt2_L3.SuspendLayout()
        Me.gbShunt2_L4.SuspendLayout()
        Me.gbShunt2.SuspendLayout()
        'TabShunts
        Me.TabShunts.AutoScroll = True
        Me.TabShunts.Controls.Add(Me.gbShunt1_L4)
        Me.TabShunts.Controls.Add(Me.gbShunt1_L3)
        Me.TabShunts.Controls.Add(Me.gbShunt1_L2)
        Me.TabShunts.Controls.Add(Me.gbShunt1)
        Me.TabShunts.Controls.Add(Me.gbShunt2_L2)
        Me.TabShunts.Controls.Add(Me.gbShunt2_L3)
        Me.TabShunts.Controls.Add(Me.gbShunt2_L4)
        Me.TabShunts.Controls.Add(Me.gbShunt2)
        Me.TabShunts.Location = New System.Drawing.Point(4, 22)
        Me.TabShunts.Name = "TabShunts"
        Me.TabShunts.Size = New System.Drawing.Size(970, 416)
        Me.TabShunts.Text = "Shunts"
        'gbShunt1_L4
        Me.gbShunt1_L4.Controls.Add(Me.nudScalingShunt1MaxCurrent_L4)
        Me.gbShunt1_L4.Controls.Add(Me.lblScalingShunt1MaxCurrent_L4)
        Me.gbShunt1_L4.Controls.Add(Me.nudScalingShunt1MaxVoltage_L4)
        Me.gbShunt1_L4.Controls.Add(Me.lblScalingShunt1MaxVoltage_L4)
        Me.gbShunt1_L4.Controls.Add(Me.lblShunt1Name_L4)
        Me.gbShunt1_L4.Controls.Add(Me.cbShunt1Name_L4)
        Me.gbShunt1_L4.Controls.Add(Me.lblScalingShunt1MaxCurrentRange_L4)
        Me.gbShunt1_L4.Controls.Add(Me.lblScalingShunt1MaxVoltageRange_L4)
        Me.gbShunt1_L4.Location = New System.Drawing.Point(3, 3)
        Me.gbShunt1_L4.Name = "gbShunt1_L4"
        Me.gbShunt1_L4.Size = New System.Drawing.Size(395, 99)
        Me.gbShunt1_L4.TabIndex = 0
        Me.gbShunt1_L4.Text = "Shunt 1 L4"
        'nudScalingShunt1MaxCurrent_L4
        Me.nudScalingShunt1MaxCurrent_L4.Location = New System.Drawing.Point(216, 20)
        Me.nudScalingShunt1MaxCurrent_L4.Maximum = 1000D
        Me.nudScalingShunt1MaxCurrent_L4.Minimum = 25D
        Me.nudScalingShunt1MaxCurrent_L4.Name = "nudScalingShunt1MaxCurrent_L4"
        Me.nudScalingShunt1MaxCurrent_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxCurrent_L4.TabIndex = 0
        'lblScalingShunt1MaxCurrent_L4
        Me.lblScalingShunt1MaxCurrent_L4.AutoSize = True
        Me.lblScalingShunt1MaxCurrent_L4.Location = New System.Drawing.Point(8, 23)
        Me.lblScalingShunt1MaxCurrent_L4.Name = "lblScalingShunt1MaxCurrent_L4"
        Me.lblScalingShunt1MaxCurrent_L4.Text = "Scaling Shunt 1 Max Current L4"
        'nudScalingShunt1MaxVoltage_L4
        Me.nudScalingShunt1MaxVoltage_L4.Location = New System.Drawing.Point(216, 45)
        Me.nudScalingShunt1MaxVoltage_L4.Maximum = 1000D
        Me.nudScalingShunt1MaxVoltage_L4.Name = "nudScalingShunt1MaxVoltage_L4"
        Me.nudScalingShunt1MaxVoltage_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxVoltage_L4.TabIndex = 2
        'lblScalingShunt1MaxVoltage_L4
        Me.lblScalingShunt1MaxVoltage_L4.AutoSize = True
        Me.lblScalingShunt1MaxVoltage_L4.Location = New System.Drawing.Point(8, 48)
        Me.lblScalingShunt1MaxVoltage_L4.Name = "lblScalingShunt1MaxVoltage_L4"
        Me.lblScalingShunt1MaxVoltage_L4.Text = "Scaling Shunt 1 Max Voltage L4"
        'lblShunt1Name_L4
        Me.lblShunt1Name_L4.AutoSize = True
        Me.lblShunt1Name_L4.Location = New System.Drawing.Point(8, 74)
        Me.lblShunt1Name_L4.Name = "lblShunt1Name_L4"
        Me.lblShunt1Name_L4.Text = "Shunt 1 Name L4"
        'cbShunt1Name_L4
        Me.cbShunt1Name_L4.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual"})
        Me.cbShunt1Name_L4.Location = New System.Drawing.Point(216, 70)
        Me.cbShunt1Name_L4.Name = "cbShunt1Name_L4"
        Me.cbShunt1Name_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbShunt1Name_L4.TabIndex = 5
        'lblScalingShunt1MaxCurrentRange_L4
        Me.lblScalingShunt1MaxCurrentRange_L4.AutoSize = True
        Me.lblScalingShunt1MaxCurrentRange_L4.Location = New System.Drawing.Point(297, 23)
        Me.lblScalingShunt1MaxCurrentRange_L4.Name = "lblScalingShunt1MaxCurrentRange_L4"
        Me.lblScalingShunt1MaxCurrentRange_L4.Text = "[25 - 1000 A]"
        'lblScalingShunt1MaxVoltageRange_L4
        Me.lblScalingShunt1MaxVoltageRange_L4.AutoSize = True
        Me.lblScalingShunt1MaxVoltageRange_L4.Location = New System.Drawing.Point(297, 48)
        Me.lblScalingShunt1MaxVoltageRange_L4.Name = "lblScalingShunt1MaxVoltageRange_L4"
        Me.lblScalingShunt1MaxVoltageRange_L4.Text = "[0 - 1000 mV]"
        'gbShunt1_L3
        Me.gbShunt1_L3.Controls.Add(Me.nudScalingShunt1MaxCurrent_L3)
        Me.gbShunt1_L3.Controls.Add(Me.lblScalingShunt1MaxCurrent_L3)
        Me.gbShunt1_L3.Controls.Add(Me.nudScalingShunt1MaxVoltage_L3)
        Me.gbShunt1_L3.Controls.Add(Me.lblScalingShunt1MaxVoltage_L3)
        Me.gbShunt1_L3.Controls.Add(Me.lblShunt1Name_L3)
        Me.gbShunt1_L3.Controls.Add(Me.cbShunt1Name_L3)
        Me.gbShunt1_L3.Controls.Add(Me.lblScalingShunt1MaxCurrentRange_L3)
        Me.gbShunt1_L3.Controls.Add(Me.lblScalingShunt1MaxVoltageRange_L3)
        Me.gbShunt1_L3.Location = New System.Drawing.Point(398, 3)
        Me.gbShunt1_L3.Name = "gbShunt1_L3"
        Me.gbShunt1_L3.Size = New System.Drawing.Size(395, 99)
        Me.gbShunt1_L3.TabIndex = 1
        Me.gbShunt1_L3.Text = "Shunt 1 L3"
        'nudScalingShunt1MaxCurrent_L3
        Me.nudScalingShunt1MaxCurrent_L3.Location = New System.Drawing.Point(216, 20)
        Me.nudScalingShunt1MaxCurrent_L3.Maximum = 1000D
        Me.nudScalingShunt1MaxCurrent_L3.Minimum = 25D
        Me.nudScalingShunt1MaxCurrent_L3.Name = "nudScalingShunt1MaxCurrent_L3"
        Me.nudScalingShunt1MaxCurrent_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxCurrent_L3.TabIndex = 0
        'lblScalingShunt1MaxCurrent_L3
        Me.lblScalingShunt1MaxCurrent_L3.AutoSize = True
        Me.lblScalingShunt1MaxCurrent_L3.Location = New System.Drawing.Point(8, 23)
        Me.lblScalingShunt1MaxCurrent_L3.Name = "lblScalingShunt1MaxCurrent_L3"
        Me.lblScalingShunt1MaxCurrent_L3.Text = "Scaling Shunt 1 Max Current L3"
        'nudScalingShunt1MaxVoltage_L3
        Me.nudScalingShunt1MaxVoltage_L3.Location = New System.Drawing.Point(216, 45)
        Me.nudScalingShunt1MaxVoltage_L3.Maximum = 1000D
        Me.nudScalingShunt1MaxVoltage_L3.Name = "nudScalingShunt1MaxVoltage_L3"
        Me.nudScalingShunt1MaxVoltage_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxVoltage_L3.TabIndex = 2
        'lblScalingShunt1MaxVoltage_L3
        Me.lblScalingShunt1MaxVoltage_L3.AutoSize = True
        Me.lblScalingShunt1MaxVoltage_L3.Location = New System.Drawing.Point(8, 48)
        Me.lblScalingShunt1MaxVoltage_L3.Name = "lblScalingShunt1MaxVoltage_L3"
        Me.lblScalingShunt1MaxVoltage_L3.Text = "Scaling Shunt 1 Max Voltage L3"
        'lblShunt1Name_L3
        Me.lblShunt1Name_L3.AutoSize = True
        Me.lblShunt1Name_L3.Location = New System.Drawing.Point(8, 74)
        Me.lblShunt1Name_L3.Name = "lblShunt1Name_L3"
        Me.lblShunt1Name_L3.Text = "Shunt 1 Name L3"
        'cbShunt1Name_L3
        Me.cbShunt1Name_L3.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual"})
        Me.cbShunt1Name_L3.Location = New System.Drawing.Point(216, 70)
        Me.cbShunt1Name_L3.Name = "cbShunt1Name_L3"
        Me.cbShunt1Name_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbShunt1Name_L3.TabIndex = 5
        'lblScalingShunt1MaxCurrentRange_L3
        Me.lblScalingShunt1MaxCurrentRange_L3.AutoSize = True
        Me.lblScalingShunt1MaxCurrentRange_L3.Location = New System.Drawing.Point(297, 23)
        Me.lblScalingShunt1MaxCurrentRange_L3.Name = "lblScalingShunt1MaxCurrentRange_L3"
        Me.lblScalingShunt1MaxCurrentRange_L3.Text = "[25 - 1000 A]"
        'lblScalingShunt1MaxVoltageRange_L3
        Me.lblScalingShunt1MaxVoltageRange_L3.AutoSize = True
        Me.lblScalingShunt1MaxVoltageRange_L3.Location = New System.Drawing.Point(297, 48)
        Me.lblScalingShunt1MaxVoltageRange_L3.Name = "lblScalingShunt1MaxVoltageRange_L3"
        Me.lblScalingShunt1MaxVoltageRange_L3.Text = "[0 - 1000 mV]"
        'gbShunt1_L2
        Me.gbShunt1_L2.Controls.Add(Me.nudScalingShunt1MaxCurrent_L2)
        Me.gbShunt1_L2.Controls.Add(Me.lblScalingShunt1MaxCurrent_L2)
        Me.gbShunt1_L2.Controls.Add(Me.nudScalingShunt1MaxVoltage_L2)
        Me.gbShunt1_L2.Controls.Add(Me.lblScalingShunt1MaxVoltage_L2)
        Me.gbShunt1_L2.Controls.Add(Me.lblShunt1Name_L2)
        Me.gbShunt1_L2.Controls.Add(Me.cbShunt1Name_L2)
        Me.gbShunt1_L2.Controls.Add(Me.lblScalingShunt1MaxCurrentRange_L2)
        Me.gbShunt1_L2.Controls.Add(Me.lblScalingShunt1MaxVoltageRange_L2)
        Me.gbShunt1_L2.Location = New System.Drawing.Point(3, 108)
        Me.gbShunt1_L2.Name = "gbShunt1_L2"
        Me.gbShunt1_L2.Size = New System.Drawing.Size(395, 99)
        Me.gbShunt1_L2.TabIndex = 2
        Me.gbShunt1_L2.Text = "Shunt 1 L2"
        'nudScalingShunt1MaxCurrent_L2
        Me.nudScalingShunt1MaxCurrent_L2.Location = New System.Drawing.Point(216, 20)
        Me.nudScalingShunt1MaxCurrent_L2.Maximum = 1000D
        Me.nudScalingShunt1MaxCurrent_L2.Minimum = 25D
        Me.nudScalingShunt1MaxCurrent_L2.Name = "nudScalingShunt1MaxCurrent_L2"
        Me.nudScalingShunt1MaxCurrent_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxCurrent_L2.TabIndex = 0
        'lblScalingShunt1MaxCurrent_L2
        Me.lblScalingShunt1MaxCurrent_L2.AutoSize = True
        Me.lblScalingShunt1MaxCurrent_L2.Location = New System.Drawing.Point(8, 23)
        Me.lblScalingShunt1MaxCurrent_L2.Name = "lblScalingShunt1MaxCurrent_L2"
        Me.lblScalingShunt1MaxCurrent_L2.Text = "Scaling Shunt 1 Max Current L2"
        'nudScalingShunt1MaxVoltage_L2
        Me.nudScalingShunt1MaxVoltage_L2.Location = New System.Drawing.Point(216, 45)
        Me.nudScalingShunt1MaxVoltage_L2.Maximum = 1000D
        Me.nudScalingShunt1MaxVoltage_L2.Name = "nudScalingShunt1MaxVoltage_L2"
        Me.nudScalingShunt1MaxVoltage_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxVoltage_L2.TabIndex = 2
        'lblScalingShunt1MaxVoltage_L2
        Me.lblScalingShunt1MaxVoltage_L2.AutoSize = True
        Me.lblScalingShunt1MaxVoltage_L2.Location = New System.Drawing.Point(8, 48)
        Me.lblScalingShunt1MaxVoltage_L2.Name = "lblScalingShunt1MaxVoltage_L2"
        Me.lblScalingShunt1MaxVoltage_L2.Text = "Scaling Shunt 1 Max Voltage L2"
        'lblShunt1Name_L2
        Me.lblShunt1Name_L2.AutoSize = True
        Me.lblShunt1Name_L2.Location = New System.Drawing.Point(8, 74)
        Me.lblShunt1Name_L2.Name = "lblShunt1Name_L2"
        Me.lblShunt1Name_L2.Text = "Shunt 1 Name L2"
        'cbShunt1Name_L2
        Me.cbShunt1Name_L2.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual"})
        Me.cbShunt1Name_L2.Location = New System.Drawing.Point(216, 70)
        Me.cbShunt1Name_L2.Name = "cbShunt1Name_L2"
        Me.cbShunt1Name_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbShunt1Name_L2.TabIndex = 5
        'lblScalingShunt1MaxCurrentRange_L2
        Me.lblScalingShunt1MaxCurrentRange_L2.AutoSize = True
        Me.lblScalingShunt1MaxCurrentRange_L2.Location = New System.Drawing.Point(297, 23)
        Me.lblScalingShunt1MaxCurrentRange_L2.Name = "lblScalingShunt1MaxCurrentRange_L2"
        Me.lblScalingShunt1MaxCurrentRange_L2.Text = "[25 - 1000 A]"
        'lblScalingShunt1MaxVoltageRange_L2
        Me.lblScalingShunt1MaxVoltageRange_L2.AutoSize = True
        Me.lblScalingShunt1MaxVoltageRange_L2.Location = New System.Drawing.Point(297, 48)
        Me.lblScalingShunt1MaxVoltageRange_L2.Name = "lblScalingShunt1MaxVoltageRange_L2"
        Me.lblScalingShunt1MaxVoltageRange_L2.Text = "[0 - 1000 mV]"
        'gbShunt1
        Me.gbShunt1.Controls.Add(Me.cbShunt1Name)
        Me.gbShunt1.Controls.Add(Me.nudScalingShunt1MaxCurrent)
        Me.gbShunt1.Controls.Add(Me.lblScalingShunt1MaxCurrentRange)
        Me.gbShunt1.Controls.Add(Me.lblScalingShunt1MaxCurrent)
        Me.gbShunt1.Controls.Add(Me.nudScalingShunt1MaxVoltage)
        Me.gbShunt1.Controls.Add(Me.lblScalingShunt1MaxVoltageRange)
        Me.gbShunt1.Controls.Add(Me.lblScalingShunt1MaxVoltage)
        Me.gbShunt1.Controls.Add(Me.lblShunt1Name)
        Me.gbShunt1.Location = New System.Drawing.Point(398, 108)
        Me.gbShunt1.Name = "gbShunt1"
        Me.gbShunt1.Size = New System.Drawing.Size(376, 99)
        Me.gbShunt1.TabIndex = 3
        Me.gbShunt1.Text = "Shunt 1"
        'cbShunt1Name
        Me.cbShunt1Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShunt1Name.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual", "Multiple SP PROs", "Log Only", "System SoC", "Direct SoC Input"})
        Me.cbShunt1Name.Location = New System.Drawing.Point(197, 20)
        Me.cbShunt1Name.Name = "cbShunt1Name"
        Me.cbShunt1Name.Size = New System.Drawing.Size(138, 21)
        Me.cbShunt1Name.TabIndex = 0
        'nudScalingShunt1MaxCurrent
        Me.nudScalingShunt1MaxCurrent.Location = New System.Drawing.Point(197, 46)
        Me.nudScalingShunt1MaxCurrent.Maximum = 1000D
        Me.nudScalingShunt1MaxCurrent.Minimum = 25D
        Me.nudScalingShunt1MaxCurrent.Name = "nudScalingShunt1MaxCurrent"
        Me.nudScalingShunt1MaxCurrent.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxCurrent.TabIndex = 1
        'lblScalingShunt1MaxCurrentRange
        Me.lblScalingShunt1MaxCurrentRange.AutoSize = True
        Me.lblScalingShunt1MaxCurrentRange.Location = New System.Drawing.Point(278, 49)
        Me.lblScalingShunt1MaxCurrentRange.Name = "lblScalingShunt1MaxCurrentRange"
        Me.lblScalingShunt1MaxCurrentRange.Text = "[25 - 1000 A]"
        'lblScalingShunt1MaxCurrent
        Me.lblScalingShunt1MaxCurrent.AutoSize = True
        Me.lblScalingShunt1MaxCurrent.Location = New System.Drawing.Point(8, 49)
        Me.lblScalingShunt1MaxCurrent.Name = "lblScalingShunt1MaxCurrent"
        Me.lblScalingShunt1MaxCurrent.Text = "Scaling Shunt 1 Max Current"
        'nudScalingShunt1MaxVoltage
        Me.nudScalingShunt1MaxVoltage.Location = New System.Drawing.Point(197, 71)
        Me.nudScalingShunt1MaxVoltage.Maximum = 1000D
        Me.nudScalingShunt1MaxVoltage.Name = "nudScalingShunt1MaxVoltage"
        Me.nudScalingShunt1MaxVoltage.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt1MaxVoltage.TabIndex = 4
        'lblScalingShunt1MaxVoltageRange
        Me.lblScalingShunt1MaxVoltageRange.AutoSize = True
        Me.lblScalingShunt1MaxVoltageRange.Location = New System.Drawing.Point(278, 74)
        Me.lblScalingShunt1MaxVoltageRange.Name = "lblScalingShunt1MaxVoltageRange"
        Me.lblScalingShunt1MaxVoltageRange.Text = "[0 - 1000 mV]"
        'lblScalingShunt1MaxVoltage
        Me.lblScalingShunt1MaxVoltage.AutoSize = True
        Me.lblScalingShunt1MaxVoltage.Location = New System.Drawing.Point(8, 74)
        Me.lblScalingShunt1MaxVoltage.Name = "lblScalingShunt1MaxVoltage"
        Me.lblScalingShunt1MaxVoltage.Text = "Scaling Shunt 1 Max Voltage"
        'lblShunt1Name
        Me.lblShunt1Name.AutoSize = True
        Me.lblShunt1Name.Location = New System.Drawing.Point(8, 24)
        Me.lblShunt1Name.Name = "lblShunt1Name"
        Me.lblShunt1Name.Text = "Shunt 1 Name"
        'gbShunt2_L2
        Me.gbShunt2_L2.Controls.Add(Me.lblScalingShunt2MaxVoltage_L2)
        Me.gbShunt2_L2.Controls.Add(Me.lblShunt2Name_L2)
        Me.gbShunt2_L2.Controls.Add(Me.cbShunt2Name_L2)
        Me.gbShunt2_L2.Controls.Add(Me.lblScalingShunt2MaxCurrentRange_L2)
        Me.gbShunt2_L2.Controls.Add(Me.lblScalingShunt2MaxVoltageRange_L2)
        Me.gbShunt2_L2.Controls.Add(Me.lblScalingShunt2MaxCurrent_L2)
        Me.gbShunt2_L2.Controls.Add(Me.nudScalingShunt2MaxCurrent_L2)
        Me.gbShunt2_L2.Controls.Add(Me.nudScalingShunt2MaxVoltage_L2)
        Me.gbShunt2_L2.Location = New System.Drawing.Point(3, 213)
        Me.gbShunt2_L2.Name = "gbShunt2_L2"
        Me.gbShunt2_L2.Size = New System.Drawing.Size(395, 99)
        Me.gbShunt2_L2.TabIndex = 4
        Me.gbShunt2_L2.Text = "Shunt 2 L2"
        'lblScalingShunt2MaxVoltage_L2
        Me.lblScalingShunt2MaxVoltage_L2.AutoSize = True
        Me.lblScalingShunt2MaxVoltage_L2.Location = New System.Drawing.Point(8, 23)
        Me.lblScalingShunt2MaxVoltage_L2.Name = "lblScalingShunt2MaxVoltage_L2"
        Me.lblScalingShunt2MaxVoltage_L2.Text = "Scaling Shunt 2 Max Voltage L2"
        'lblShunt2Name_L2
        Me.lblShunt2Name_L2.AutoSize = True
        Me.lblShunt2Name_L2.Location = New System.Drawing.Point(8, 49)
        Me.lblShunt2Name_L2.Name = "lblShunt2Name_L2"
        Me.lblShunt2Name_L2.Text = "Shunt 2 Name L2"
        'cbShunt2Name_L2
        Me.cbShunt2Name_L2.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual"})
        Me.cbShunt2Name_L2.Location = New System.Drawing.Point(216, 45)
        Me.cbShunt2Name_L2.Name = "cbShunt2Name_L2"
        Me.cbShunt2Name_L2.Size = New System.Drawing.Size(90, 21)
        Me.cbShunt2Name_L2.TabIndex = 2
        'lblScalingShunt2MaxCurrentRange_L2
        Me.lblScalingShunt2MaxCurrentRange_L2.AutoSize = True
        Me.lblScalingShunt2MaxCurrentRange_L2.Location = New System.Drawing.Point(297, 74)
        Me.lblScalingShunt2MaxCurrentRange_L2.Name = "lblScalingShunt2MaxCurrentRange_L2"
        Me.lblScalingShunt2MaxCurrentRange_L2.Text = "[25 - 1000 A]"
        'lblScalingShunt2MaxVoltageRange_L2
        Me.lblScalingShunt2MaxVoltageRange_L2.AutoSize = True
        Me.lblScalingShunt2MaxVoltageRange_L2.Location = New System.Drawing.Point(297, 23)
        Me.lblScalingShunt2MaxVoltageRange_L2.Name = "lblScalingShunt2MaxVoltageRange_L2"
        Me.lblScalingShunt2MaxVoltageRange_L2.Text = "[0 - 1000 mV]"
        'lblScalingShunt2MaxCurrent_L2
        Me.lblScalingShunt2MaxCurrent_L2.AutoSize = True
        Me.lblScalingShunt2MaxCurrent_L2.Location = New System.Drawing.Point(8, 74)
        Me.lblScalingShunt2MaxCurrent_L2.Name = "lblScalingShunt2MaxCurrent_L2"
        Me.lblScalingShunt2MaxCurrent_L2.Text = "Scaling Shunt 2 Max Current L2"
        'nudScalingShunt2MaxCurrent_L2
        Me.nudScalingShunt2MaxCurrent_L2.Location = New System.Drawing.Point(216, 71)
        Me.nudScalingShunt2MaxCurrent_L2.Maximum = 1000D
        Me.nudScalingShunt2MaxCurrent_L2.Minimum = 25D
        Me.nudScalingShunt2MaxCurrent_L2.Name = "nudScalingShunt2MaxCurrent_L2"
        Me.nudScalingShunt2MaxCurrent_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxCurrent_L2.TabIndex = 6
        'nudScalingShunt2MaxVoltage_L2
        Me.nudScalingShunt2MaxVoltage_L2.Location = New System.Drawing.Point(216, 20)
        Me.nudScalingShunt2MaxVoltage_L2.Maximum = 1000D
        Me.nudScalingShunt2MaxVoltage_L2.Name = "nudScalingShunt2MaxVoltage_L2"
        Me.nudScalingShunt2MaxVoltage_L2.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxVoltage_L2.TabIndex = 7
        'gbShunt2_L3
        Me.gbShunt2_L3.Controls.Add(Me.lblShunt2Name_L3)
        Me.gbShunt2_L3.Controls.Add(Me.cbShunt2Name_L3)
        Me.gbShunt2_L3.Controls.Add(Me.lblScalingShunt2MaxCurrent_L3)
        Me.gbShunt2_L3.Controls.Add(Me.nudScalingShunt2MaxCurrent_L3)
        Me.gbShunt2_L3.Controls.Add(Me.lblScalingShunt2MaxVoltage_L3)
        Me.gbShunt2_L3.Controls.Add(Me.nudScalingShunt2MaxVoltage_L3)
        Me.gbShunt2_L3.Location = New System.Drawing.Point(398, 213)
        Me.gbShunt2_L3.Name = "gbShunt2_L3"
        Me.gbShunt2_L3.Size = New System.Drawing.Size(314, 99)
        Me.gbShunt2_L3.TabIndex = 5
        Me.gbShunt2_L3.Text = "Shunt 2 L3"
        'lblShunt2Name_L3
        Me.lblShunt2Name_L3.AutoSize = True
        Me.lblShunt2Name_L3.Location = New System.Drawing.Point(8, 24)
        Me.lblShunt2Name_L3.Name = "lblShunt2Name_L3"
        Me.lblShunt2Name_L3.Text = "Shunt 2 Name L3"
        'cbShunt2Name_L3
        Me.cbShunt2Name_L3.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual"})
        Me.cbShunt2Name_L3.Location = New System.Drawing.Point(216, 20)
        Me.cbShunt2Name_L3.Name = "cbShunt2Name_L3"
        Me.cbShunt2Name_L3.Size = New System.Drawing.Size(90, 21)
        Me.cbShunt2Name_L3.TabIndex = 1
        'lblScalingShunt2MaxCurrent_L3
        Me.lblScalingShunt2MaxCurrent_L3.AutoSize = True
        Me.lblScalingShunt2MaxCurrent_L3.Location = New System.Drawing.Point(8, 49)
        Me.lblScalingShunt2MaxCurrent_L3.Name = "lblScalingShunt2MaxCurrent_L3"
        Me.lblScalingShunt2MaxCurrent_L3.Text = "Scaling Shunt 2 Max Current L3"
        'nudScalingShunt2MaxCurrent_L3
        Me.nudScalingShunt2MaxCurrent_L3.Location = New System.Drawing.Point(216, 46)
        Me.nudScalingShunt2MaxCurrent_L3.Maximum = 1000D
        Me.nudScalingShunt2MaxCurrent_L3.Minimum = 25D
        Me.nudScalingShunt2MaxCurrent_L3.Name = "nudScalingShunt2MaxCurrent_L3"
        Me.nudScalingShunt2MaxCurrent_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxCurrent_L3.TabIndex = 3
        'lblScalingShunt2MaxVoltage_L3
        Me.lblScalingShunt2MaxVoltage_L3.AutoSize = True
        Me.lblScalingShunt2MaxVoltage_L3.Location = New System.Drawing.Point(8, 74)
        Me.lblScalingShunt2MaxVoltage_L3.Name = "lblScalingShunt2MaxVoltage_L3"
        Me.lblScalingShunt2MaxVoltage_L3.Text = "Scaling Shunt 2 Max Voltage L3"
        'nudScalingShunt2MaxVoltage_L3
        Me.nudScalingShunt2MaxVoltage_L3.Location = New System.Drawing.Point(216, 71)
        Me.nudScalingShunt2MaxVoltage_L3.Maximum = 1000D
        Me.nudScalingShunt2MaxVoltage_L3.Name = "nudScalingShunt2MaxVoltage_L3"
        Me.nudScalingShunt2MaxVoltage_L3.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxVoltage_L3.TabIndex = 5
        'gbShunt2_L4
        Me.gbShunt2_L4.Controls.Add(Me.lblShunt2Name_L4)
        Me.gbShunt2_L4.Controls.Add(Me.cbShunt2Name_L4)
        Me.gbShunt2_L4.Controls.Add(Me.lblScalingShunt2MaxCurrent_L4)
        Me.gbShunt2_L4.Controls.Add(Me.nudScalingShunt2MaxCurrent_L4)
        Me.gbShunt2_L4.Controls.Add(Me.lblScalingShunt2MaxVoltage_L4)
        Me.gbShunt2_L4.Controls.Add(Me.nudScalingShunt2MaxVoltage_L4)
        Me.gbShunt2_L4.Location = New System.Drawing.Point(3, 318)
        Me.gbShunt2_L4.Name = "gbShunt2_L4"
        Me.gbShunt2_L4.Size = New System.Drawing.Size(314, 99)
        Me.gbShunt2_L4.TabIndex = 6
        Me.gbShunt2_L4.Text = "Shunt 2 L4"
        'lblShunt2Name_L4
        Me.lblShunt2Name_L4.AutoSize = True
        Me.lblShunt2Name_L4.Location = New System.Drawing.Point(8, 24)
        Me.lblShunt2Name_L4.Name = "lblShunt2Name_L4"
        Me.lblShunt2Name_L4.Text = "Shunt 2 Name L4"
        'cbShunt2Name_L4
        Me.cbShunt2Name_L4.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual"})
        Me.cbShunt2Name_L4.Location = New System.Drawing.Point(216, 20)
        Me.cbShunt2Name_L4.Name = "cbShunt2Name_L4"
        Me.cbShunt2Name_L4.Size = New System.Drawing.Size(90, 21)
        Me.cbShunt2Name_L4.TabIndex = 1
        'lblScalingShunt2MaxCurrent_L4
        Me.lblScalingShunt2MaxCurrent_L4.AutoSize = True
        Me.lblScalingShunt2MaxCurrent_L4.Location = New System.Drawing.Point(8, 49)
        Me.lblScalingShunt2MaxCurrent_L4.Name = "lblScalingShunt2MaxCurrent_L4"
        Me.lblScalingShunt2MaxCurrent_L4.Text = "Scaling Shunt 2 Max Current L4"
        'nudScalingShunt2MaxCurrent_L4
        Me.nudScalingShunt2MaxCurrent_L4.Location = New System.Drawing.Point(216, 46)
        Me.nudScalingShunt2MaxCurrent_L4.Maximum = 1000D
        Me.nudScalingShunt2MaxCurrent_L4.Minimum = 25D
        Me.nudScalingShunt2MaxCurrent_L4.Name = "nudScalingShunt2MaxCurrent_L4"
        Me.nudScalingShunt2MaxCurrent_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxCurrent_L4.TabIndex = 3
        'lblScalingShunt2MaxVoltage_L4
        Me.lblScalingShunt2MaxVoltage_L4.AutoSize = True
        Me.lblScalingShunt2MaxVoltage_L4.Location = New System.Drawing.Point(8, 74)
        Me.lblScalingShunt2MaxVoltage_L4.Name = "lblScalingShunt2MaxVoltage_L4"
        Me.lblScalingShunt2MaxVoltage_L4.Text = "Scaling Shunt 2 Max Voltage L4"
        'nudScalingShunt2MaxVoltage_L4
        Me.nudScalingShunt2MaxVoltage_L4.Location = New System.Drawing.Point(216, 71)
        Me.nudScalingShunt2MaxVoltage_L4.Maximum = 1000D
        Me.nudScalingShunt2MaxVoltage_L4.Name = "nudScalingShunt2MaxVoltage_L4"
        Me.nudScalingShunt2MaxVoltage_L4.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxVoltage_L4.TabIndex = 5
        'gbShunt2
        Me.gbShunt2.Controls.Add(Me.cbShunt2Name)
        Me.gbShunt2.Controls.Add(Me.nudScalingShunt2MaxCurrent)
        Me.gbShunt2.Controls.Add(Me.lblScalingShunt2MaxCurrent)
        Me.gbShunt2.Controls.Add(Me.nudScalingShunt2MaxVoltage)
        Me.gbShunt2.Controls.Add(Me.lblScalingShunt2MaxVoltage)
        Me.gbShunt2.Controls.Add(Me.lblShunt2Name)
        Me.gbShunt2.Controls.Add(Me.lblScalingShunt2MaxCurrentRange)
        Me.gbShunt2.Controls.Add(Me.lblScalingShunt2MaxVoltageRange)
        Me.gbShunt2.Location = New System.Drawing.Point(317, 318)
        Me.gbShunt2.Name = "gbShunt2"
        Me.gbShunt2.Size = New System.Drawing.Size(376, 99)
        Me.gbShunt2.TabIndex = 7
        Me.gbShunt2.Text = "Shunt 2"
        'cbShunt2Name
        Me.cbShunt2Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbShunt2Name.Items.AddRange(New Object() {"None", "Solar", "Wind", "Hydro", "Charger", "Load", "Dual", "Multiple SP PROs", "Log Only", "System SoC", "Direct SoC Input"})
        Me.cbShunt2Name.Location = New System.Drawing.Point(197, 20)
        Me.cbShunt2Name.Name = "cbShunt2Name"
        Me.cbShunt2Name.Size = New System.Drawing.Size(138, 21)
        Me.cbShunt2Name.TabIndex = 0
        'nudScalingShunt2MaxCurrent
        Me.nudScalingShunt2MaxCurrent.Location = New System.Drawing.Point(197, 46)
        Me.nudScalingShunt2MaxCurrent.Maximum = 1000D
        Me.nudScalingShunt2MaxCurrent.Minimum = 25D
        Me.nudScalingShunt2MaxCurrent.Name = "nudScalingShunt2MaxCurrent"
        Me.nudScalingShunt2MaxCurrent.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxCurrent.TabIndex = 1
        'lblScalingShunt2MaxCurrent
        Me.lblScalingShunt2MaxCurrent.AutoSize = True
        Me.lblScalingShunt2MaxCurrent.Location = New System.Drawing.Point(8, 49)
        Me.lblScalingShunt2MaxCurrent.Name = "lblScalingShunt2MaxCurrent"
        Me.lblScalingShunt2MaxCurrent.Text = "Scaling Shunt 2 Max Current"
        'nudScalingShunt2MaxVoltage
        Me.nudScalingShunt2MaxVoltage.Location = New System.Drawing.Point(197, 71)
        Me.nudScalingShunt2MaxVoltage.Maximum = 1000D
        Me.nudScalingShunt2MaxVoltage.Name = "nudScalingShunt2MaxVoltage"
        Me.nudScalingShunt2MaxVoltage.Size = New System.Drawing.Size(75, 20)
        Me.nudScalingShunt2MaxVoltage.TabIndex = 3
        'lblScalingShunt2MaxVoltage
        Me.lblScalingShunt2MaxVoltage.AutoSize = True
        Me.lblScalingShunt2MaxVoltage.Location = New System.Drawing.Point(8, 74)
        Me.lblScalingShunt2MaxVoltage.Name = "lblScalingShunt2MaxVoltage"
        Me.lblScalingShunt2MaxVoltage.Text = "Scaling Shunt 2 Max Voltage"
        'lblShunt2Name
        Me.lblShunt2Name.AutoSize = True
        Me.lblShunt2Name.Location = New System.Drawing.Point(8, 24)
        Me.lblShunt2Name.Name = "lblShunt2Name"
        Me.lblShunt2Name.Text = "Shunt 2 Name"
        'lblScalingShunt2MaxCurrentRange
        Me.lblScalingShunt2MaxCurrentRange.AutoSize = True
        Me.lblScalingShunt2MaxCurrentRange.Location = New System.Drawing.Point(278, 49)
        Me.lblScalingShunt2MaxCurrentRange.Name = "lblScalingShunt2MaxCurrentRange"
        Me.lblScalingShunt2MaxCurrentRange.Text = "[25 - 1000 A]"
        'lblScalingShunt2MaxVoltageRange
        Me.lblScalingShunt2MaxVoltageRange.AutoSize = True
        Me.lblScalingShunt2MaxVoltageRange.Location = New System.Drawing.Point(278, 74)
        Me.lblScalingShunt2MaxVoltageRange.Name = "lblScalingShunt2MaxVoltageRange"
        Me.lblScalingShunt2MaxVoltageRange.Text = "[0 - 1000 mV]"
        Me.gbShunt2.ResumeLayout(False)
        Me.gbShunt2.PerformLayout()
        Me.gbShunt2_L4.ResumeLayout(False)
        Me.gbShunt2_L4.PerformLayout()
        Me.gbShunt2_L3.ResumeLayout(False)
        Me.gbShunt2_L3.PerformLayout()
        Me.gbShunt2_L2.ResumeLayout(False)
        Me.gbShunt2_L2.PerformLayout()
        Me.gbShunt1.ResumeLayout(False)
        Me.gbShunt1.PerformLayout()
        Me.gbShunt1_L2.ResumeLayout(False)
        Me.gbShunt1_L2.PerformLayout()
        Me.gbShunt1_L3.ResumeLayout(False)
        Me.gbShunt1_L3.PerformLayout()
        Me.gbShunt1_L4.ResumeLayout(False)
        Me.gbShunt1_L4.PerformLayout()
        Me.TabShunts.ResumeLayout(False)
        Me.TabShunts.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabServiceSettings page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabServiceSettings()
        Me.tabServiceSettings.SuspendLayout()
        Me.gbACInputSafetyMonitor.SuspendLayout()
        Me.PanelACISM.SuspendLayout()
        Me.gbUserPassword.SuspendLayout()
        Me.gbExportLimit.SuspendLayout()
        Me.gbActiveAntiIslandingSensitivityPercent.SuspendLayout()
        Me.gbBatteryPlusKacoSupportLimit.SuspendLayout()
        Me.gbSynchOverloadShutdownCountTrips.SuspendLayout()
        Me.gbKacoLinkTest.SuspendLayout()
        Me.gbResetSchedule.SuspendLayout()
        Me.gbMpptID.SuspendLayout()
        Me.gbAllowPowerOverride.SuspendLayout()
        Me.gbIndependentGridDisconnect.SuspendLayout()
        Me.gbChargeEfficiencyIndexSS.SuspendLayout()
        Me.gbEmulatedInductancePercent.SuspendLayout()
        Me.gbEqualiseRequest.SuspendLayout()
        Me.gbSettingsPasscode.SuspendLayout()
        Me.gbRevAndModeSettings.SuspendLayout()
        Me.pnlPM2ModStatPlaceHolder.SuspendLayout()
        Me.pnlPM1ModStatPlaceHolder.SuspendLayout()
        Me.pnlControlPCAModStatPlaceHolder.SuspendLayout()
        Me.pnlUnitModStatPlaceHolder.SuspendLayout()
        Me.gbSetDateTime.SuspendLayout()
        Me.gbServiceZeroShunts.SuspendLayout()
        Me.gbFan.SuspendLayout()
        Me.gbResetSoC.SuspendLayout()
        Me.gbExpansionCard.SuspendLayout()
        'tabServiceSettings
        Me.tabServiceSettings.AutoScroll = True
        Me.tabServiceSettings.Controls.Add(Me.gbACInputSafetyMonitor)
        Me.tabServiceSettings.Controls.Add(Me.gbUserPassword)
        Me.tabServiceSettings.Controls.Add(Me.gbExportLimit)
        Me.tabServiceSettings.Controls.Add(Me.gbActiveAntiIslandingSensitivityPercent)
        Me.tabServiceSettings.Controls.Add(Me.gbBatteryPlusKacoSupportLimit)
        Me.tabServiceSettings.Controls.Add(Me.tbInstallerOnlySS)
        Me.tabServiceSettings.Controls.Add(Me.btnInstallerOnlySS)
        Me.tabServiceSettings.Controls.Add(Me.lblInstallerOnlySS_CodeIncorrect)
        Me.tabServiceSettings.Controls.Add(Me.gbSynchOverloadShutdownCountTrips)
        Me.tabServiceSettings.Controls.Add(Me.gbKacoLinkTest)
        Me.tabServiceSettings.Controls.Add(Me.gbResetSchedule)
        Me.tabServiceSettings.Controls.Add(Me.gbMpptID)
        Me.tabServiceSettings.Controls.Add(Me.gbAllowPowerOverride)
        Me.tabServiceSettings.Controls.Add(Me.gbIndependentGridDisconnect)
        Me.tabServiceSettings.Controls.Add(Me.gbChargeEfficiencyIndexSS)
        Me.tabServiceSettings.Controls.Add(Me.gbEmulatedInductancePercent)
        Me.tabServiceSettings.Controls.Add(Me.gbEqualiseRequest)
        Me.tabServiceSettings.Controls.Add(Me.gbSettingsPasscode)
        Me.tabServiceSettings.Controls.Add(Me.gbRevAndModeSettings)
        Me.tabServiceSettings.Controls.Add(Me.gbSetDateTime)
        Me.tabServiceSettings.Controls.Add(Me.gbServiceZeroShunts)
        Me.tabServiceSettings.Controls.Add(Me.gbFan)
        Me.tabServiceSettings.Controls.Add(Me.gbResetSoC)
        Me.tabServiceSettings.Controls.Add(Me.gbExpansionCard)
        Me.tabServiceSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabServiceSettings.Name = "tabServiceSettings"
        Me.tabServiceSettings.Size = New System.Drawing.Size(992, 628)
        Me.tabServiceSettings.Text = "Service"
        'gbACInputSafetyMonitor
        Me.gbACInputSafetyMonitor.Controls.Add(Me.lblACInputSafetyMonitorPresentState)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.tbPresentACInputDisconnection)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.btnSetACInputSafetyMonitorState)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.lblE_N_Warning)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.lblStateOfActualSwitch)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.tbStateOfACInputSafetyMonitorSwitch)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.lblACInputSafetyMonitorNewState)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.cbACInputDisconnection)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.acismMultiPhaseACISM)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.PanelACISM)
        Me.gbACInputSafetyMonitor.Controls.Add(Me.btnACInputSafetyMonitorGetState)
        Me.gbACInputSafetyMonitor.Location = New System.Drawing.Point(210, 3)
        Me.gbACInputSafetyMonitor.Name = "gbACInputSafetyMonitor"
        Me.gbACInputSafetyMonitor.Size = New System.Drawing.Size(724, 265)
        Me.gbACInputSafetyMonitor.TabIndex = 0
        Me.gbACInputSafetyMonitor.Text = "AC Input Safety Monitor"
        'lblACInputSafetyMonitorPresentState
        Me.lblACInputSafetyMonitorPresentState.AutoSize = True
        Me.lblACInputSafetyMonitorPresentState.Location = New System.Drawing.Point(8, 25)
        Me.lblACInputSafetyMonitorPresentState.Name = "lblACInputSafetyMonitorPresentState"
        Me.lblACInputSafetyMonitorPresentState.Text = "AC Input Safety Monitor Present State"
        'tbPresentACInputDisconnection
        Me.tbPresentACInputDisconnection.Location = New System.Drawing.Point(263, 20)
        Me.tbPresentACInputDisconnection.Name = "tbPresentACInputDisconnection"
        Me.tbPresentACInputDisconnection.Size = New System.Drawing.Size(90, 20)
        Me.tbPresentACInputDisconnection.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbPresentACInputDisconnection, "Present AC Input Disconnection")
        'btnSetACInputSafetyMonitorState
        Me.btnSetACInputSafetyMonitorState.Location = New System.Drawing.Point(359, 73)
        Me.btnSetACInputSafetyMonitorState.Name = "btnSetACInputSafetyMonitorState"
        Me.btnSetACInputSafetyMonitorState.Size = New System.Drawing.Size(236, 23)
        Me.btnSetACInputSafetyMonitorState.TabIndex = 2
        Me.btnSetACInputSafetyMonitorState.Text = "Set AC Input Safety Monitor State"
        'lblE_N_Warning
        Me.lblE_N_Warning.AutoSize = True
        Me.lblE_N_Warning.Location = New System.Drawing.Point(8, 101)
        Me.lblE_N_Warning.Name = "lblE_N_Warning"
        Me.lblE_N_Warning.Text = "E N Warning"
        'lblStateOfActualSwitch
        Me.lblStateOfActualSwitch.AutoSize = True
        Me.lblStateOfActualSwitch.Location = New System.Drawing.Point(8, 51)
        Me.lblStateOfActualSwitch.Name = "lblStateOfActualSwitch"
        Me.lblStateOfActualSwitch.Text = "State Of Actual Switch"
        'tbStateOfACInputSafetyMonitorSwitch
        Me.tbStateOfACInputSafetyMonitorSwitch.Location = New System.Drawing.Point(263, 48)
        Me.tbStateOfACInputSafetyMonitorSwitch.Name = "tbStateOfACInputSafetyMonitorSwitch"
        Me.tbStateOfACInputSafetyMonitorSwitch.Size = New System.Drawing.Size(90, 20)
        Me.tbStateOfACInputSafetyMonitorSwitch.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbStateOfACInputSafetyMonitorSwitch, "State Of AC Input Safety Monitor Switch")
        'lblACInputSafetyMonitorNewState
        Me.lblACInputSafetyMonitorNewState.AutoSize = True
        Me.lblACInputSafetyMonitorNewState.Location = New System.Drawing.Point(8, 78)
        Me.lblACInputSafetyMonitorNewState.Name = "lblACInputSafetyMonitorNewState"
        Me.lblACInputSafetyMonitorNewState.Text = "AC Input Safety Monitor New State"
        'cbACInputDisconnection
        Me.cbACInputDisconnection.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbACInputDisconnection.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbACInputDisconnection.Location = New System.Drawing.Point(263, 73)
        Me.cbACInputDisconnection.Name = "cbACInputDisconnection"
        Me.cbACInputDisconnection.Size = New System.Drawing.Size(90, 21)
        Me.cbACInputDisconnection.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cbACInputDisconnection, "AC Input Disconnection")
        'acismMultiPhaseACISM
        Me.acismMultiPhaseACISM.Location = New System.Drawing.Point(8, 190)
        Me.acismMultiPhaseACISM.Name = "acismMultiPhaseACISM"
        Me.acismMultiPhaseACISM.Size = New System.Drawing.Size(300, 64)
        Me.acismMultiPhaseACISM.TabIndex = 8
        'PanelACISM
        Me.PanelACISM.Location = New System.Drawing.Point(8, 190)
        Me.PanelACISM.Name = "PanelACISM"
        Me.PanelACISM.Size = New System.Drawing.Size(300, 64)
        Me.PanelACISM.TabIndex = 9
        'btnACInputSafetyMonitorGetState
        Me.btnACInputSafetyMonitorGetState.Location = New System.Drawing.Point(359, 20)
        Me.btnACInputSafetyMonitorGetState.Name = "btnACInputSafetyMonitorGetState"
        Me.btnACInputSafetyMonitorGetState.Size = New System.Drawing.Size(236, 23)
        Me.btnACInputSafetyMonitorGetState.TabIndex = 10
        Me.btnACInputSafetyMonitorGetState.Text = "AC Input Safety Monitor Get State"
        'gbUserPassword
        Me.gbUserPassword.Controls.Add(Me.tbNewPassword)
        Me.gbUserPassword.Controls.Add(Me.lblNewUserPassword)
        Me.gbUserPassword.Controls.Add(Me.btnSetLoginPassword)
        Me.gbUserPassword.Controls.Add(Me.lblNewUserPasswordRange)
        Me.gbUserPassword.Location = New System.Drawing.Point(3, 274)
        Me.gbUserPassword.Name = "gbUserPassword"
        Me.gbUserPassword.Size = New System.Drawing.Size(239, 76)
        Me.gbUserPassword.TabIndex = 1
        Me.gbUserPassword.Text = "User Password"
        'tbNewPassword
        Me.tbNewPassword.Location = New System.Drawing.Point(131, 20)
        Me.tbNewPassword.Name = "tbNewPassword"
        Me.tbNewPassword.Size = New System.Drawing.Size(90, 20)
        Me.tbNewPassword.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbNewPassword, "New Password")
        'lblNewUserPassword
        Me.lblNewUserPassword.AutoSize = True
        Me.lblNewUserPassword.Location = New System.Drawing.Point(8, 23)
        Me.lblNewUserPassword.Name = "lblNewUserPassword"
        Me.lblNewUserPassword.Text = "New User Password"
        'btnSetLoginPassword
        Me.btnSetLoginPassword.Location = New System.Drawing.Point(8, 45)
        Me.btnSetLoginPassword.Name = "btnSetLoginPassword"
        Me.btnSetLoginPassword.Size = New System.Drawing.Size(137, 23)
        Me.btnSetLoginPassword.TabIndex = 2
        Me.btnSetLoginPassword.Text = "Set Login Password"
        'lblNewUserPasswordRange
        Me.lblNewUserPasswordRange.AutoSize = True
        Me.lblNewUserPasswordRange.Location = New System.Drawing.Point(227, 23)
        Me.lblNewUserPasswordRange.Name = "lblNewUserPasswordRange"
        'gbExportLimit
        Me.gbExportLimit.Controls.Add(Me.nudExportLimit)
        Me.gbExportLimit.Controls.Add(Me.btnExportLimit)
        Me.gbExportLimit.Controls.Add(Me.lblExportLimitNew)
        Me.gbExportLimit.Controls.Add(Me.lblExportLimitNewRange)
        Me.gbExportLimit.Controls.Add(Me.lblExportLimitPresent)
        Me.gbExportLimit.Controls.Add(Me.tbExportLimit)
        Me.gbExportLimit.Location = New System.Drawing.Point(242, 274)
        Me.gbExportLimit.Name = "gbExportLimit"
        Me.gbExportLimit.Size = New System.Drawing.Size(460, 76)
        Me.gbExportLimit.TabIndex = 2
        Me.gbExportLimit.Text = "Export Limit"
        'nudExportLimit
        Me.nudExportLimit.DecimalPlaces = 1
        Me.nudExportLimit.Increment = 0.1D
        Me.nudExportLimit.Location = New System.Drawing.Point(150, 20)
        Me.nudExportLimit.Maximum = 1000D
        Me.nudExportLimit.Name = "nudExportLimit"
        Me.nudExportLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudExportLimit.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudExportLimit, "Export Limit")
        'btnExportLimit
        Me.btnExportLimit.Location = New System.Drawing.Point(354, 20)
        Me.btnExportLimit.Name = "btnExportLimit"
        Me.btnExportLimit.Size = New System.Drawing.Size(98, 23)
        Me.btnExportLimit.TabIndex = 1
        Me.btnExportLimit.Text = "Export Limit"
        'lblExportLimitNew
        Me.lblExportLimitNew.AutoSize = True
        Me.lblExportLimitNew.Location = New System.Drawing.Point(8, 25)
        Me.lblExportLimitNew.Name = "lblExportLimitNew"
        Me.lblExportLimitNew.Text = "Export Limit New"
        'lblExportLimitNewRange
        Me.lblExportLimitNewRange.AutoSize = True
        Me.lblExportLimitNewRange.Location = New System.Drawing.Point(231, 25)
        Me.lblExportLimitNewRange.Name = "lblExportLimitNewRange"
        Me.lblExportLimitNewRange.Text = "[0.0 - 1000.0 kW]"
        'lblExportLimitPresent
        Me.lblExportLimitPresent.AutoSize = True
        Me.lblExportLimitPresent.Location = New System.Drawing.Point(8, 51)
        Me.lblExportLimitPresent.Name = "lblExportLimitPresent"
        Me.lblExportLimitPresent.Text = "Export Limit Present"
        'tbExportLimit
        Me.tbExportLimit.Location = New System.Drawing.Point(150, 48)
        Me.tbExportLimit.Name = "tbExportLimit"
        Me.tbExportLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbExportLimit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbExportLimit, "Export Limit")
        'gbActiveAntiIslandingSensitivityPercent
        Me.gbActiveAntiIslandingSensitivityPercent.Controls.Add(Me.nudActiveAntiIslandingSensitivityPercent)
        Me.gbActiveAntiIslandingSensitivityPercent.Controls.Add(Me.btnActiveAntiIslandingSensitivityPercent)
        Me.gbActiveAntiIslandingSensitivityPercent.Controls.Add(Me.lblActiveAntiIslandingSensitivityPercentNew)
        Me.gbActiveAntiIslandingSensitivityPercent.Controls.Add(Me.lblActiveAntiIslandingSensitivityPercentNewRange)
        Me.gbActiveAntiIslandingSensitivityPercent.Controls.Add(Me.lblActiveAntiIslandingSensitivityPercentPresent)
        Me.gbActiveAntiIslandingSensitivityPercent.Controls.Add(Me.tbActiveAntiIslandingSensitivityPercent)
        Me.gbActiveAntiIslandingSensitivityPercent.Location = New System.Drawing.Point(3, 356)
        Me.gbActiveAntiIslandingSensitivityPercent.Name = "gbActiveAntiIslandingSensitivityPercent"
        Me.gbActiveAntiIslandingSensitivityPercent.Size = New System.Drawing.Size(723, 76)
        Me.gbActiveAntiIslandingSensitivityPercent.TabIndex = 3
        Me.gbActiveAntiIslandingSensitivityPercent.Text = "Active Anti Islanding Sensitivity %"
        'nudActiveAntiIslandingSensitivityPercent
        Me.nudActiveAntiIslandingSensitivityPercent.Location = New System.Drawing.Point(302, 20)
        Me.nudActiveAntiIslandingSensitivityPercent.Name = "nudActiveAntiIslandingSensitivityPercent"
        Me.nudActiveAntiIslandingSensitivityPercent.Size = New System.Drawing.Size(75, 20)
        Me.nudActiveAntiIslandingSensitivityPercent.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudActiveAntiIslandingSensitivityPercent, "Active Anti Islanding Sensitivity %")
        'btnActiveAntiIslandingSensitivityPercent
        Me.btnActiveAntiIslandingSensitivityPercent.Location = New System.Drawing.Point(466, 20)
        Me.btnActiveAntiIslandingSensitivityPercent.Name = "btnActiveAntiIslandingSensitivityPercent"
        Me.btnActiveAntiIslandingSensitivityPercent.Size = New System.Drawing.Size(249, 23)
        Me.btnActiveAntiIslandingSensitivityPercent.TabIndex = 1
        Me.btnActiveAntiIslandingSensitivityPercent.Text = "Active Anti Islanding Sensitivity %"
        'lblActiveAntiIslandingSensitivityPercentNew
        Me.lblActiveAntiIslandingSensitivityPercentNew.AutoSize = True
        Me.lblActiveAntiIslandingSensitivityPercentNew.Location = New System.Drawing.Point(8, 25)
        Me.lblActiveAntiIslandingSensitivityPercentNew.Name = "lblActiveAntiIslandingSensitivityPercentNew"
        Me.lblActiveAntiIslandingSensitivityPercentNew.Text = "Active Anti Islanding Sensitivity % New"
        'lblActiveAntiIslandingSensitivityPercentNewRange
        Me.lblActiveAntiIslandingSensitivityPercentNewRange.AutoSize = True
        Me.lblActiveAntiIslandingSensitivityPercentNewRange.Location = New System.Drawing.Point(383, 25)
        Me.lblActiveAntiIslandingSensitivityPercentNewRange.Name = "lblActiveAntiIslandingSensitivityPercentNewRange"
        Me.lblActiveAntiIslandingSensitivityPercentNewRange.Text = "[0 - 100 %]"
        'lblActiveAntiIslandingSensitivityPercentPresent
        Me.lblActiveAntiIslandingSensitivityPercentPresent.AutoSize = True
        Me.lblActiveAntiIslandingSensitivityPercentPresent.Location = New System.Drawing.Point(8, 51)
        Me.lblActiveAntiIslandingSensitivityPercentPresent.Name = "lblActiveAntiIslandingSensitivityPercentPresent"
        Me.lblActiveAntiIslandingSensitivityPercentPresent.Text = "Active Anti Islanding Sensitivity % Present"
        'tbActiveAntiIslandingSensitivityPercent
        Me.tbActiveAntiIslandingSensitivityPercent.Location = New System.Drawing.Point(302, 48)
        Me.tbActiveAntiIslandingSensitivityPercent.Name = "tbActiveAntiIslandingSensitivityPercent"
        Me.tbActiveAntiIslandingSensitivityPercent.Size = New System.Drawing.Size(90, 20)
        Me.tbActiveAntiIslandingSensitivityPercent.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbActiveAntiIslandingSensitivityPercent, "Active Anti Islanding Sensitivity %")
        'gbBatteryPlusKacoSupportLimit
        Me.gbBatteryPlusKacoSupportLimit.Controls.Add(Me.nudBatteryPlusKacoSupportLimit)
        Me.gbBatteryPlusKacoSupportLimit.Controls.Add(Me.btnBatteryPlusKacoSupportLimit)
        Me.gbBatteryPlusKacoSupportLimit.Controls.Add(Me.lblBatteryPlusKacoSupportLimitNew)
        Me.gbBatteryPlusKacoSupportLimit.Controls.Add(Me.lblBatteryPlusKacoSupportLimitNewRange)
        Me.gbBatteryPlusKacoSupportLimit.Controls.Add(Me.lblBatteryPlusKacoSupportLimitPresent)
        Me.gbBatteryPlusKacoSupportLimit.Controls.Add(Me.tbBatteryPlusKacoSupportLimit)
        Me.gbBatteryPlusKacoSupportLimit.Location = New System.Drawing.Point(3, 438)
        Me.gbBatteryPlusKacoSupportLimit.Name = "gbBatteryPlusKacoSupportLimit"
        Me.gbBatteryPlusKacoSupportLimit.Size = New System.Drawing.Size(789, 76)
        Me.gbBatteryPlusKacoSupportLimit.TabIndex = 4
        Me.gbBatteryPlusKacoSupportLimit.Text = "Battery Plus AC Coupled Support Limit"
        'nudBatteryPlusKacoSupportLimit
        Me.nudBatteryPlusKacoSupportLimit.DecimalPlaces = 1
        Me.nudBatteryPlusKacoSupportLimit.Increment = 0.1D
        Me.nudBatteryPlusKacoSupportLimit.Location = New System.Drawing.Point(314, 20)
        Me.nudBatteryPlusKacoSupportLimit.Maximum = 1000D
        Me.nudBatteryPlusKacoSupportLimit.Name = "nudBatteryPlusKacoSupportLimit"
        Me.nudBatteryPlusKacoSupportLimit.Size = New System.Drawing.Size(75, 20)
        Me.nudBatteryPlusKacoSupportLimit.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudBatteryPlusKacoSupportLimit, "Battery Plus AC Coupled Support Limit")
        'btnBatteryPlusKacoSupportLimit
        Me.btnBatteryPlusKacoSupportLimit.Location = New System.Drawing.Point(518, 20)
        Me.btnBatteryPlusKacoSupportLimit.Name = "btnBatteryPlusKacoSupportLimit"
        Me.btnBatteryPlusKacoSupportLimit.Size = New System.Drawing.Size(263, 23)
        Me.btnBatteryPlusKacoSupportLimit.TabIndex = 1
        Me.btnBatteryPlusKacoSupportLimit.Text = "Battery Plus AC Coupled Support Limit"
        'lblBatteryPlusKacoSupportLimitNew
        Me.lblBatteryPlusKacoSupportLimitNew.AutoSize = True
        Me.lblBatteryPlusKacoSupportLimitNew.Location = New System.Drawing.Point(8, 25)
        Me.lblBatteryPlusKacoSupportLimitNew.Name = "lblBatteryPlusKacoSupportLimitNew"
        Me.lblBatteryPlusKacoSupportLimitNew.Text = "Battery Plus AC Coupled Support Limit New"
        'lblBatteryPlusKacoSupportLimitNewRange
        Me.lblBatteryPlusKacoSupportLimitNewRange.AutoSize = True
        Me.lblBatteryPlusKacoSupportLimitNewRange.Location = New System.Drawing.Point(395, 25)
        Me.lblBatteryPlusKacoSupportLimitNewRange.Name = "lblBatteryPlusKacoSupportLimitNewRange"
        Me.lblBatteryPlusKacoSupportLimitNewRange.Text = "[0.0 - 1000.0 kW]"
        'lblBatteryPlusKacoSupportLimitPresent
        Me.lblBatteryPlusKacoSupportLimitPresent.AutoSize = True
        Me.lblBatteryPlusKacoSupportLimitPresent.Location = New System.Drawing.Point(8, 51)
        Me.lblBatteryPlusKacoSupportLimitPresent.Name = "lblBatteryPlusKacoSupportLimitPresent"
        Me.lblBatteryPlusKacoSupportLimitPresent.Text = "Battery Plus AC Coupled Support Limit Present"
        'tbBatteryPlusKacoSupportLimit
        Me.tbBatteryPlusKacoSupportLimit.Location = New System.Drawing.Point(314, 48)
        Me.tbBatteryPlusKacoSupportLimit.Name = "tbBatteryPlusKacoSupportLimit"
        Me.tbBatteryPlusKacoSupportLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryPlusKacoSupportLimit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbBatteryPlusKacoSupportLimit, "Battery Plus AC Coupled Support Limit")
        'tbInstallerOnlySS
        Me.tbInstallerOnlySS.Location = New System.Drawing.Point(3, 3)
        Me.tbInstallerOnlySS.Name = "tbInstallerOnlySS"
        Me.tbInstallerOnlySS.Size = New System.Drawing.Size(90, 20)
        Me.tbInstallerOnlySS.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbInstallerOnlySS, "Installer Only")
        'btnInstallerOnlySS
        Me.btnInstallerOnlySS.Location = New System.Drawing.Point(99, 3)
        Me.btnInstallerOnlySS.Name = "btnInstallerOnlySS"
        Me.btnInstallerOnlySS.Size = New System.Drawing.Size(111, 23)
        Me.btnInstallerOnlySS.TabIndex = 6
        Me.btnInstallerOnlySS.Text = "Installer Only"
        'lblInstallerOnlySS_CodeIncorrect
        Me.lblInstallerOnlySS_CodeIncorrect.AutoSize = True
        Me.lblInstallerOnlySS_CodeIncorrect.Location = New System.Drawing.Point(3, 31)
        Me.lblInstallerOnlySS_CodeIncorrect.Name = "lblInstallerOnlySS_CodeIncorrect"
        Me.lblInstallerOnlySS_CodeIncorrect.Text = "Installer Only Code Incorrect"
        Me.lblInstallerOnlySS_CodeIncorrect.Visible = False
        'gbSynchOverloadShutdownCountTrips
        Me.gbSynchOverloadShutdownCountTrips.Controls.Add(Me.lblSynchOverloadShutdownCountTripPresent)
        Me.gbSynchOverloadShutdownCountTrips.Controls.Add(Me.tbSynchOverloadShutdownCountTrips)
        Me.gbSynchOverloadShutdownCountTrips.Controls.Add(Me.lblSynchOverloadShutdownCountTripNew)
        Me.gbSynchOverloadShutdownCountTrips.Controls.Add(Me.btnSynchOverloadShutdownCountTrips)
        Me.gbSynchOverloadShutdownCountTrips.Controls.Add(Me.lblSynchOverloadShutdownCountTripNewRange)
        Me.gbSynchOverloadShutdownCountTrips.Controls.Add(Me.cbSynchOverloadShutdownCountTrips)
        Me.gbSynchOverloadShutdownCountTrips.Location = New System.Drawing.Point(3, 520)
        Me.gbSynchOverloadShutdownCountTrips.Name = "gbSynchOverloadShutdownCountTrips"
        Me.gbSynchOverloadShutdownCountTrips.Size = New System.Drawing.Size(752, 76)
        Me.gbSynchOverloadShutdownCountTrips.TabIndex = 8
        Me.gbSynchOverloadShutdownCountTrips.Text = "Synch Overload Shutdown Count Trips"
        'lblSynchOverloadShutdownCountTripPresent
        Me.lblSynchOverloadShutdownCountTripPresent.AutoSize = True
        Me.lblSynchOverloadShutdownCountTripPresent.Location = New System.Drawing.Point(8, 23)
        Me.lblSynchOverloadShutdownCountTripPresent.Name = "lblSynchOverloadShutdownCountTripPresent"
        Me.lblSynchOverloadShutdownCountTripPresent.Text = "Synch Overload Shutdown Count Trip Present"
        'tbSynchOverloadShutdownCountTrips
        Me.tbSynchOverloadShutdownCountTrips.Location = New System.Drawing.Point(296, 20)
        Me.tbSynchOverloadShutdownCountTrips.Name = "tbSynchOverloadShutdownCountTrips"
        Me.tbSynchOverloadShutdownCountTrips.Size = New System.Drawing.Size(90, 20)
        Me.tbSynchOverloadShutdownCountTrips.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbSynchOverloadShutdownCountTrips, "Synch Overload Shutdown Count Trips")
        'lblSynchOverloadShutdownCountTripNew
        Me.lblSynchOverloadShutdownCountTripNew.AutoSize = True
        Me.lblSynchOverloadShutdownCountTripNew.Location = New System.Drawing.Point(8, 50)
        Me.lblSynchOverloadShutdownCountTripNew.Name = "lblSynchOverloadShutdownCountTripNew"
        Me.lblSynchOverloadShutdownCountTripNew.Text = "Synch Overload Shutdown Count Trip New"
        'btnSynchOverloadShutdownCountTrips
        Me.btnSynchOverloadShutdownCountTrips.Location = New System.Drawing.Point(495, 45)
        Me.btnSynchOverloadShutdownCountTrips.Name = "btnSynchOverloadShutdownCountTrips"
        Me.btnSynchOverloadShutdownCountTrips.Size = New System.Drawing.Size(249, 23)
        Me.btnSynchOverloadShutdownCountTrips.TabIndex = 3
        Me.btnSynchOverloadShutdownCountTrips.Text = "Synch Overload Shutdown Count Trips"
        'lblSynchOverloadShutdownCountTripNewRange
        Me.lblSynchOverloadShutdownCountTripNewRange.AutoSize = True
        Me.lblSynchOverloadShutdownCountTripNewRange.Location = New System.Drawing.Point(392, 50)
        Me.lblSynchOverloadShutdownCountTripNewRange.Name = "lblSynchOverloadShutdownCountTripNewRange"
        Me.lblSynchOverloadShutdownCountTripNewRange.Text = "[Normal, Poor]"
        'cbSynchOverloadShutdownCountTrips
        Me.cbSynchOverloadShutdownCountTrips.Items.AddRange(New Object() {"Normal", "Poor"})
        Me.cbSynchOverloadShutdownCountTrips.Location = New System.Drawing.Point(296, 45)
        Me.cbSynchOverloadShutdownCountTrips.Name = "cbSynchOverloadShutdownCountTrips"
        Me.cbSynchOverloadShutdownCountTrips.Size = New System.Drawing.Size(90, 21)
        Me.cbSynchOverloadShutdownCountTrips.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cbSynchOverloadShutdownCountTrips, "Synch Overload Shutdown Count Trips")
        'gbKacoLinkTest
        Me.gbKacoLinkTest.Controls.Add(Me.btnKacoLinkReset)
        Me.gbKacoLinkTest.Controls.Add(Me.lblKacoLink5)
        Me.gbKacoLinkTest.Controls.Add(Me.lblKacoLink4)
        Me.gbKacoLinkTest.Controls.Add(Me.lblKacoLink3)
        Me.gbKacoLinkTest.Controls.Add(Me.lblKacoLink2)
        Me.gbKacoLinkTest.Controls.Add(Me.lblKacoLink1)
        Me.gbKacoLinkTest.Controls.Add(Me.tbKacoLink5)
        Me.gbKacoLinkTest.Controls.Add(Me.tbKacoLink4)
        Me.gbKacoLinkTest.Controls.Add(Me.tbKacoLink3)
        Me.gbKacoLinkTest.Controls.Add(Me.tbKacoLink2)
        Me.gbKacoLinkTest.Controls.Add(Me.tbKacoLink1)
        Me.gbKacoLinkTest.Controls.Add(Me.lblKacoLinkTest)
        Me.gbKacoLinkTest.Controls.Add(Me.picServiceWarning)
        Me.gbKacoLinkTest.Location = New System.Drawing.Point(3, 602)
        Me.gbKacoLinkTest.Name = "gbKacoLinkTest"
        Me.gbKacoLinkTest.Size = New System.Drawing.Size(229, 231)
        Me.gbKacoLinkTest.TabIndex = 9
        Me.gbKacoLinkTest.Text = "AC Coupled Link Test"
        'btnKacoLinkReset
        Me.btnKacoLinkReset.Location = New System.Drawing.Point(8, 20)
        Me.btnKacoLinkReset.Name = "btnKacoLinkReset"
        Me.btnKacoLinkReset.Size = New System.Drawing.Size(157, 23)
        Me.btnKacoLinkReset.TabIndex = 0
        Me.btnKacoLinkReset.Text = "AC Coupled Link Reset"
        'lblKacoLink5
        Me.lblKacoLink5.AutoSize = True
        Me.lblKacoLink5.Location = New System.Drawing.Point(8, 51)
        Me.lblKacoLink5.Name = "lblKacoLink5"
        Me.lblKacoLink5.Text = "AC Coupled Link 5"
        'lblKacoLink4
        Me.lblKacoLink4.AutoSize = True
        Me.lblKacoLink4.Location = New System.Drawing.Point(8, 76)
        Me.lblKacoLink4.Name = "lblKacoLink4"
        Me.lblKacoLink4.Text = "AC Coupled Link 4"
        'lblKacoLink3
        Me.lblKacoLink3.AutoSize = True
        Me.lblKacoLink3.Location = New System.Drawing.Point(8, 101)
        Me.lblKacoLink3.Name = "lblKacoLink3"
        Me.lblKacoLink3.Text = "AC Coupled Link 3"
        'lblKacoLink2
        Me.lblKacoLink2.AutoSize = True
        Me.lblKacoLink2.Location = New System.Drawing.Point(8, 126)
        Me.lblKacoLink2.Name = "lblKacoLink2"
        Me.lblKacoLink2.Text = "AC Coupled Link 2"
        'lblKacoLink1
        Me.lblKacoLink1.AutoSize = True
        Me.lblKacoLink1.Location = New System.Drawing.Point(8, 151)
        Me.lblKacoLink1.Name = "lblKacoLink1"
        Me.lblKacoLink1.Text = "AC Coupled Link 1"
        'tbKacoLink5
        Me.tbKacoLink5.Location = New System.Drawing.Point(131, 48)
        Me.tbKacoLink5.Name = "tbKacoLink5"
        Me.tbKacoLink5.Size = New System.Drawing.Size(90, 20)
        Me.tbKacoLink5.TabIndex = 6
        'tbKacoLink4
        Me.tbKacoLink4.Location = New System.Drawing.Point(131, 73)
        Me.tbKacoLink4.Name = "tbKacoLink4"
        Me.tbKacoLink4.Size = New System.Drawing.Size(90, 20)
        Me.tbKacoLink4.TabIndex = 7
        'tbKacoLink3
        Me.tbKacoLink3.Location = New System.Drawing.Point(131, 98)
        Me.tbKacoLink3.Name = "tbKacoLink3"
        Me.tbKacoLink3.Size = New System.Drawing.Size(90, 20)
        Me.tbKacoLink3.TabIndex = 8
        'tbKacoLink2
        Me.tbKacoLink2.Location = New System.Drawing.Point(131, 123)
        Me.tbKacoLink2.Name = "tbKacoLink2"
        Me.tbKacoLink2.Size = New System.Drawing.Size(90, 20)
        Me.tbKacoLink2.TabIndex = 9
        'tbKacoLink1
        Me.tbKacoLink1.Location = New System.Drawing.Point(131, 148)
        Me.tbKacoLink1.Name = "tbKacoLink1"
        Me.tbKacoLink1.Size = New System.Drawing.Size(90, 20)
        Me.tbKacoLink1.TabIndex = 10
        'lblKacoLinkTest
        Me.lblKacoLinkTest.AutoSize = True
        Me.lblKacoLinkTest.Location = New System.Drawing.Point(8, 173)
        Me.lblKacoLinkTest.Name = "lblKacoLinkTest"
        Me.lblKacoLinkTest.Text = "AC Coupled Link Test"
        'picServiceWarning
        Me.picServiceWarning.Location = New System.Drawing.Point(8, 191)
        Me.picServiceWarning.Name = "picServiceWarning"
        Me.picServiceWarning.Size = New System.Drawing.Size(32, 32)
        'gbResetSchedule
        Me.gbResetSchedule.Controls.Add(Me.lblResetSchedulePresent)
        Me.gbResetSchedule.Controls.Add(Me.tbPresentResetSchedule)
        Me.gbResetSchedule.Controls.Add(Me.lblResetScheduleNew)
        Me.gbResetSchedule.Controls.Add(Me.btnResetSchedule)
        Me.gbResetSchedule.Controls.Add(Me.lblResetScheduleNewRange)
        Me.gbResetSchedule.Controls.Add(Me.dtpResetSchedule)
        Me.gbResetSchedule.Location = New System.Drawing.Point(232, 602)
        Me.gbResetSchedule.Name = "gbResetSchedule"
        Me.gbResetSchedule.Size = New System.Drawing.Size(468, 76)
        Me.gbResetSchedule.TabIndex = 10
        Me.gbResetSchedule.Text = "Reset Schedule"
        'lblResetSchedulePresent
        Me.lblResetSchedulePresent.AutoSize = True
        Me.lblResetSchedulePresent.Location = New System.Drawing.Point(8, 23)
        Me.lblResetSchedulePresent.Name = "lblResetSchedulePresent"
        Me.lblResetSchedulePresent.Text = "Reset Schedule Present"
        'tbPresentResetSchedule
        Me.tbPresentResetSchedule.Location = New System.Drawing.Point(164, 20)
        Me.tbPresentResetSchedule.Name = "tbPresentResetSchedule"
        Me.tbPresentResetSchedule.Size = New System.Drawing.Size(90, 20)
        Me.tbPresentResetSchedule.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbPresentResetSchedule, "Present Reset Schedule")
        'lblResetScheduleNew
        Me.lblResetScheduleNew.AutoSize = True
        Me.lblResetScheduleNew.Location = New System.Drawing.Point(8, 50)
        Me.lblResetScheduleNew.Name = "lblResetScheduleNew"
        Me.lblResetScheduleNew.Text = "Reset Schedule New"
        'btnResetSchedule
        Me.btnResetSchedule.Location = New System.Drawing.Point(349, 45)
        Me.btnResetSchedule.Name = "btnResetSchedule"
        Me.btnResetSchedule.Size = New System.Drawing.Size(111, 23)
        Me.btnResetSchedule.TabIndex = 3
        Me.btnResetSchedule.Text = "Reset Schedule"
        'lblResetScheduleNewRange
        Me.lblResetScheduleNewRange.AutoSize = True
        Me.lblResetScheduleNewRange.Location = New System.Drawing.Point(240, 50)
        Me.lblResetScheduleNewRange.Name = "lblResetScheduleNewRange"
        Me.lblResetScheduleNewRange.Text = "[00:00 - 23:59]"
        'dtpResetSchedule
        Me.dtpResetSchedule.CustomFormat = "HH:mm"
        Me.dtpResetSchedule.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpResetSchedule.Location = New System.Drawing.Point(164, 45)
        Me.dtpResetSchedule.Name = "dtpResetSchedule"
        Me.dtpResetSchedule.ShowUpDown = True
        Me.dtpResetSchedule.Size = New System.Drawing.Size(70, 20)
        Me.dtpResetSchedule.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.dtpResetSchedule, "Reset Schedule")
        'gbMpptID
        Me.gbMpptID.Controls.Add(Me.lblMpptID)
        Me.gbMpptID.Controls.Add(Me.nudMpptID)
        Me.gbMpptID.Controls.Add(Me.lblMpptIDRange)
        Me.gbMpptID.Controls.Add(Me.btnMpptID)
        Me.gbMpptID.Location = New System.Drawing.Point(232, 684)
        Me.gbMpptID.Name = "gbMpptID"
        Me.gbMpptID.Size = New System.Drawing.Size(292, 51)
        Me.gbMpptID.TabIndex = 11
        Me.gbMpptID.Text = "MPPT ID"
        'lblMpptID
        Me.lblMpptID.AutoSize = True
        Me.lblMpptID.Location = New System.Drawing.Point(8, 25)
        Me.lblMpptID.Name = "lblMpptID"
        Me.lblMpptID.Text = "MPPT ID"
        'nudMpptID
        Me.nudMpptID.Location = New System.Drawing.Point(65, 20)
        Me.nudMpptID.Maximum = 10D
        Me.nudMpptID.Name = "nudMpptID"
        Me.nudMpptID.Size = New System.Drawing.Size(75, 20)
        Me.nudMpptID.TabIndex = 1
        'lblMpptIDRange
        Me.lblMpptIDRange.AutoSize = True
        Me.lblMpptIDRange.Location = New System.Drawing.Point(146, 25)
        Me.lblMpptIDRange.Name = "lblMpptIDRange"
        Me.lblMpptIDRange.Text = "[0 - 10]"
        'btnMpptID
        Me.btnMpptID.Location = New System.Drawing.Point(209, 20)
        Me.btnMpptID.Name = "btnMpptID"
        Me.btnMpptID.Size = New System.Drawing.Size(75, 23)
        Me.btnMpptID.TabIndex = 3
        Me.btnMpptID.Text = "MPPT ID"
        'gbAllowPowerOverride
        Me.gbAllowPowerOverride.Controls.Add(Me.lblAllowPowerOverridePresent)
        Me.gbAllowPowerOverride.Controls.Add(Me.cbAllowPowerOverride)
        Me.gbAllowPowerOverride.Controls.Add(Me.tbAllowPowerOverride)
        Me.gbAllowPowerOverride.Controls.Add(Me.lblAllowPowerOverrideNew)
        Me.gbAllowPowerOverride.Controls.Add(Me.btnAllowPowerOverride)
        Me.gbAllowPowerOverride.Controls.Add(Me.lblAllowPowerOverrideNewRange)
        Me.gbAllowPowerOverride.Location = New System.Drawing.Point(232, 741)
        Me.gbAllowPowerOverride.Name = "gbAllowPowerOverride"
        Me.gbAllowPowerOverride.Size = New System.Drawing.Size(593, 76)
        Me.gbAllowPowerOverride.TabIndex = 12
        Me.gbAllowPowerOverride.Text = "Allow Power Override"
        'lblAllowPowerOverridePresent
        Me.lblAllowPowerOverridePresent.AutoSize = True
        Me.lblAllowPowerOverridePresent.Location = New System.Drawing.Point(8, 23)
        Me.lblAllowPowerOverridePresent.Name = "lblAllowPowerOverridePresent"
        Me.lblAllowPowerOverridePresent.Text = "Allow Power Override Present"
        'cbAllowPowerOverride
        Me.cbAllowPowerOverride.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAllowPowerOverride.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbAllowPowerOverride.Location = New System.Drawing.Point(203, 45)
        Me.cbAllowPowerOverride.Name = "cbAllowPowerOverride"
        Me.cbAllowPowerOverride.Size = New System.Drawing.Size(90, 21)
        Me.cbAllowPowerOverride.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cbAllowPowerOverride, "Allow Power Override")
        'tbAllowPowerOverride
        Me.tbAllowPowerOverride.Location = New System.Drawing.Point(203, 20)
        Me.tbAllowPowerOverride.Name = "tbAllowPowerOverride"
        Me.tbAllowPowerOverride.Size = New System.Drawing.Size(90, 20)
        Me.tbAllowPowerOverride.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbAllowPowerOverride, "Allow Power Override")
        'lblAllowPowerOverrideNew
        Me.lblAllowPowerOverrideNew.AutoSize = True
        Me.lblAllowPowerOverrideNew.Location = New System.Drawing.Point(8, 50)
        Me.lblAllowPowerOverrideNew.Name = "lblAllowPowerOverrideNew"
        Me.lblAllowPowerOverrideNew.Text = "Allow Power Override New"
        'btnAllowPowerOverride
        Me.btnAllowPowerOverride.Location = New System.Drawing.Point(435, 45)
        Me.btnAllowPowerOverride.Name = "btnAllowPowerOverride"
        Me.btnAllowPowerOverride.Size = New System.Drawing.Size(150, 23)
        Me.btnAllowPowerOverride.TabIndex = 4
        Me.btnAllowPowerOverride.Text = "Allow Power Override"
        'lblAllowPowerOverrideNewRange
        Me.lblAllowPowerOverrideNewRange.AutoSize = True
        Me.lblAllowPowerOverrideNewRange.Location = New System.Drawing.Point(299, 50)
        Me.lblAllowPowerOverrideNewRange.Name = "lblAllowPowerOverrideNewRange"
        Me.lblAllowPowerOverrideNewRange.Text = "[Disabled, Enabled]"
        'gbIndependentGridDisconnect
        Me.gbIndependentGridDisconnect.Controls.Add(Me.lblIndependentGridDisconnectPresent)
        Me.gbIndependentGridDisconnect.Controls.Add(Me.cbIndependentGridDisconnect)
        Me.gbIndependentGridDisconnect.Controls.Add(Me.tbIndependentGridDisconnect)
        Me.gbIndependentGridDisconnect.Controls.Add(Me.lblIndependentGridDisconnectNew)
        Me.gbIndependentGridDisconnect.Controls.Add(Me.btnIndependentGridDisconnect)
        Me.gbIndependentGridDisconnect.Controls.Add(Me.lblIndependentGridDisconnectNewRange)
        Me.gbIndependentGridDisconnect.Location = New System.Drawing.Point(232, 823)
        Me.gbIndependentGridDisconnect.Name = "gbIndependentGridDisconnect"
        Me.gbIndependentGridDisconnect.Size = New System.Drawing.Size(686, 76)
        Me.gbIndependentGridDisconnect.TabIndex = 13
        Me.gbIndependentGridDisconnect.Text = "Independent Grid Disconnect"
        'lblIndependentGridDisconnectPresent
        Me.lblIndependentGridDisconnectPresent.AutoSize = True
        Me.lblIndependentGridDisconnectPresent.Location = New System.Drawing.Point(8, 23)
        Me.lblIndependentGridDisconnectPresent.Name = "lblIndependentGridDisconnectPresent"
        Me.lblIndependentGridDisconnectPresent.Text = "Independent Grid Disconnect Present"
        'cbIndependentGridDisconnect
        Me.cbIndependentGridDisconnect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIndependentGridDisconnect.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbIndependentGridDisconnect.Location = New System.Drawing.Point(249, 45)
        Me.cbIndependentGridDisconnect.Name = "cbIndependentGridDisconnect"
        Me.cbIndependentGridDisconnect.Size = New System.Drawing.Size(90, 21)
        Me.cbIndependentGridDisconnect.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cbIndependentGridDisconnect, "Independent Grid Disconnect")
        'tbIndependentGridDisconnect
        Me.tbIndependentGridDisconnect.Location = New System.Drawing.Point(249, 20)
        Me.tbIndependentGridDisconnect.Name = "tbIndependentGridDisconnect"
        Me.tbIndependentGridDisconnect.Size = New System.Drawing.Size(90, 20)
        Me.tbIndependentGridDisconnect.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbIndependentGridDisconnect, "Independent Grid Disconnect")
        'lblIndependentGridDisconnectNew
        Me.lblIndependentGridDisconnectNew.AutoSize = True
        Me.lblIndependentGridDisconnectNew.Location = New System.Drawing.Point(8, 50)
        Me.lblIndependentGridDisconnectNew.Name = "lblIndependentGridDisconnectNew"
        Me.lblIndependentGridDisconnectNew.Text = "Independent Grid Disconnect New"
        'btnIndependentGridDisconnect
        Me.btnIndependentGridDisconnect.Location = New System.Drawing.Point(481, 45)
        Me.btnIndependentGridDisconnect.Name = "btnIndependentGridDisconnect"
        Me.btnIndependentGridDisconnect.Size = New System.Drawing.Size(197, 23)
        Me.btnIndependentGridDisconnect.TabIndex = 4
        Me.btnIndependentGridDisconnect.Text = "Independent Grid Disconnect"
        'lblIndependentGridDisconnectNewRange
        Me.lblIndependentGridDisconnectNewRange.AutoSize = True
        Me.lblIndependentGridDisconnectNewRange.Location = New System.Drawing.Point(345, 50)
        Me.lblIndependentGridDisconnectNewRange.Name = "lblIndependentGridDisconnectNewRange"
        Me.lblIndependentGridDisconnectNewRange.Text = "[Disabled, Enabled]"
        'gbChargeEfficiencyIndexSS
        Me.gbChargeEfficiencyIndexSS.Controls.Add(Me.nudChargeEfficiencySS)
        Me.gbChargeEfficiencyIndexSS.Controls.Add(Me.btnSetChargeEfficiencyIndex)
        Me.gbChargeEfficiencyIndexSS.Controls.Add(Me.tbChargeEfficiencySS)
        Me.gbChargeEfficiencyIndexSS.Location = New System.Drawing.Point(3, 839)
        Me.gbChargeEfficiencyIndexSS.Name = "gbChargeEfficiencyIndexSS"
        Me.gbChargeEfficiencyIndexSS.Size = New System.Drawing.Size(213, 76)
        Me.gbChargeEfficiencyIndexSS.TabIndex = 14
        Me.gbChargeEfficiencyIndexSS.Text = "Charge Efficiency Index"
        'nudChargeEfficiencySS
        Me.nudChargeEfficiencySS.DecimalPlaces = 3
        Me.nudChargeEfficiencySS.Increment = 0.001D
        Me.nudChargeEfficiencySS.Location = New System.Drawing.Point(8, 20)
        Me.nudChargeEfficiencySS.Maximum = 1D
        Me.nudChargeEfficiencySS.Name = "nudChargeEfficiencySS"
        Me.nudChargeEfficiencySS.Size = New System.Drawing.Size(75, 20)
        Me.nudChargeEfficiencySS.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudChargeEfficiencySS, "Charge Efficiency")
        'btnSetChargeEfficiencyIndex
        Me.btnSetChargeEfficiencyIndex.Location = New System.Drawing.Point(8, 45)
        Me.btnSetChargeEfficiencyIndex.Name = "btnSetChargeEfficiencyIndex"
        Me.btnSetChargeEfficiencyIndex.Size = New System.Drawing.Size(197, 23)
        Me.btnSetChargeEfficiencyIndex.TabIndex = 1
        Me.btnSetChargeEfficiencyIndex.Text = "Set Charge Efficiency Index"
        'tbChargeEfficiencySS
        Me.tbChargeEfficiencySS.Location = New System.Drawing.Point(89, 20)
        Me.tbChargeEfficiencySS.Name = "tbChargeEfficiencySS"
        Me.tbChargeEfficiencySS.Size = New System.Drawing.Size(90, 20)
        Me.tbChargeEfficiencySS.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbChargeEfficiencySS, "Charge Efficiency")
        'gbEmulatedInductancePercent
        Me.gbEmulatedInductancePercent.Controls.Add(Me.nudEmulatedInductancePercent)
        Me.gbEmulatedInductancePercent.Controls.Add(Me.btnEmulatedInductancePercent)
        Me.gbEmulatedInductancePercent.Controls.Add(Me.lblEmulatedInductancePercentNew)
        Me.gbEmulatedInductancePercent.Controls.Add(Me.lblEmulatedInductancePercentNewRange)
        Me.gbEmulatedInductancePercent.Controls.Add(Me.lblEmulatedInductancePercentPresent)
        Me.gbEmulatedInductancePercent.Controls.Add(Me.tbEmulatedInductancePercent)
        Me.gbEmulatedInductancePercent.Location = New System.Drawing.Point(216, 905)
        Me.gbEmulatedInductancePercent.Name = "gbEmulatedInductancePercent"
        Me.gbEmulatedInductancePercent.Size = New System.Drawing.Size(539, 76)
        Me.gbEmulatedInductancePercent.TabIndex = 15
        Me.gbEmulatedInductancePercent.Text = "Emulated Inductance %"
        'nudEmulatedInductancePercent
        Me.nudEmulatedInductancePercent.Location = New System.Drawing.Point(210, 20)
        Me.nudEmulatedInductancePercent.Name = "nudEmulatedInductancePercent"
        Me.nudEmulatedInductancePercent.Size = New System.Drawing.Size(75, 20)
        Me.nudEmulatedInductancePercent.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.nudEmulatedInductancePercent, "Emulated Inductance %")
        'btnEmulatedInductancePercent
        Me.btnEmulatedInductancePercent.Location = New System.Drawing.Point(374, 20)
        Me.btnEmulatedInductancePercent.Name = "btnEmulatedInductancePercent"
        Me.btnEmulatedInductancePercent.Size = New System.Drawing.Size(157, 23)
        Me.btnEmulatedInductancePercent.TabIndex = 1
        Me.btnEmulatedInductancePercent.Text = "Emulated Inductance %"
        'lblEmulatedInductancePercentNew
        Me.lblEmulatedInductancePercentNew.AutoSize = True
        Me.lblEmulatedInductancePercentNew.Location = New System.Drawing.Point(8, 25)
        Me.lblEmulatedInductancePercentNew.Name = "lblEmulatedInductancePercentNew"
        Me.lblEmulatedInductancePercentNew.Text = "Emulated Inductance % New"
        'lblEmulatedInductancePercentNewRange
        Me.lblEmulatedInductancePercentNewRange.AutoSize = True
        Me.lblEmulatedInductancePercentNewRange.Location = New System.Drawing.Point(291, 25)
        Me.lblEmulatedInductancePercentNewRange.Name = "lblEmulatedInductancePercentNewRange"
        Me.lblEmulatedInductancePercentNewRange.Text = "[0 - 100 %]"
        'lblEmulatedInductancePercentPresent
        Me.lblEmulatedInductancePercentPresent.AutoSize = True
        Me.lblEmulatedInductancePercentPresent.Location = New System.Drawing.Point(8, 51)
        Me.lblEmulatedInductancePercentPresent.Name = "lblEmulatedInductancePercentPresent"
        Me.lblEmulatedInductancePercentPresent.Text = "Emulated Inductance % Present"
        'tbEmulatedInductancePercent
        Me.tbEmulatedInductancePercent.Location = New System.Drawing.Point(210, 48)
        Me.tbEmulatedInductancePercent.Name = "tbEmulatedInductancePercent"
        Me.tbEmulatedInductancePercent.Size = New System.Drawing.Size(90, 20)
        Me.tbEmulatedInductancePercent.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbEmulatedInductancePercent, "Emulated Inductance %")
        'gbEqualiseRequest
        Me.gbEqualiseRequest.Controls.Add(Me.btnChangeEqualiseState_InServiceTab)
        Me.gbEqualiseRequest.Controls.Add(Me.lblPresentEqualiseStatus)
        Me.gbEqualiseRequest.Controls.Add(Me.tbPresentEqualiseStatus)
        Me.gbEqualiseRequest.Location = New System.Drawing.Point(3, 987)
        Me.gbEqualiseRequest.Name = "gbEqualiseRequest"
        Me.gbEqualiseRequest.Size = New System.Drawing.Size(268, 76)
        Me.gbEqualiseRequest.TabIndex = 16
        Me.gbEqualiseRequest.Text = "Equalise Request"
        'btnChangeEqualiseState_InServiceTab
        Me.btnChangeEqualiseState_InServiceTab.Location = New System.Drawing.Point(8, 20)
        Me.btnChangeEqualiseState_InServiceTab.Name = "btnChangeEqualiseState_InServiceTab"
        Me.btnChangeEqualiseState_InServiceTab.Size = New System.Drawing.Size(157, 23)
        Me.btnChangeEqualiseState_InServiceTab.TabIndex = 0
        Me.btnChangeEqualiseState_InServiceTab.Text = "Change Equalise State"
        'lblPresentEqualiseStatus
        Me.lblPresentEqualiseStatus.AutoSize = True
        Me.lblPresentEqualiseStatus.Location = New System.Drawing.Point(8, 51)
        Me.lblPresentEqualiseStatus.Name = "lblPresentEqualiseStatus"
        Me.lblPresentEqualiseStatus.Text = "Present Equalise Status"
        'tbPresentEqualiseStatus
        Me.tbPresentEqualiseStatus.Location = New System.Drawing.Point(170, 48)
        Me.tbPresentEqualiseStatus.Name = "tbPresentEqualiseStatus"
        Me.tbPresentEqualiseStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbPresentEqualiseStatus.TabIndex = 2
        'gbSettingsPasscode
        Me.gbSettingsPasscode.Controls.Add(Me.tbNewPasscode)
        Me.gbSettingsPasscode.Controls.Add(Me.tbNewPasscodeReTyped)
        Me.gbSettingsPasscode.Controls.Add(Me.btnSetPasscode)
        Me.gbSettingsPasscode.Location = New System.Drawing.Point(271, 987)
        Me.gbSettingsPasscode.Name = "gbSettingsPasscode"
        Me.gbSettingsPasscode.Size = New System.Drawing.Size(306, 51)
        Me.gbSettingsPasscode.TabIndex = 17
        Me.gbSettingsPasscode.Text = "Settings Passcode"
        'tbNewPasscode
        Me.tbNewPasscode.Location = New System.Drawing.Point(8, 20)
        Me.tbNewPasscode.Name = "tbNewPasscode"
        Me.tbNewPasscode.Size = New System.Drawing.Size(90, 20)
        Me.tbNewPasscode.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbNewPasscode, "New Passcode")
        'tbNewPasscodeReTyped
        Me.tbNewPasscodeReTyped.Location = New System.Drawing.Point(104, 20)
        Me.tbNewPasscodeReTyped.Name = "tbNewPasscodeReTyped"
        Me.tbNewPasscodeReTyped.Size = New System.Drawing.Size(90, 20)
        Me.tbNewPasscodeReTyped.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbNewPasscodeReTyped, "New Passcode Re Typed")
        'btnSetPasscode
        Me.btnSetPasscode.Location = New System.Drawing.Point(200, 20)
        Me.btnSetPasscode.Name = "btnSetPasscode"
        Me.btnSetPasscode.Size = New System.Drawing.Size(98, 23)
        Me.btnSetPasscode.TabIndex = 2
        Me.btnSetPasscode.Text = "Set Passcode"
        'gbRevAndModeSettings
        Me.gbRevAndModeSettings.Controls.Add(Me.tbPresentUnitRevision)
        Me.gbRevAndModeSettings.Controls.Add(Me.mscPowerModule2PcaModStatus)
        Me.gbRevAndModeSettings.Controls.Add(Me.pnlPM2ModStatPlaceHolder)
        Me.gbRevAndModeSettings.Controls.Add(Me.mscPowerModule1PcaModStatus)
        Me.gbRevAndModeSettings.Controls.Add(Me.pnlPM1ModStatPlaceHolder)
        Me.gbRevAndModeSettings.Controls.Add(Me.mscControlBoardPcaModStatus)
        Me.gbRevAndModeSettings.Controls.Add(Me.pnlControlPCAModStatPlaceHolder)
        Me.gbRevAndModeSettings.Controls.Add(Me.mscUnitModStatus)
        Me.gbRevAndModeSettings.Controls.Add(Me.pnlUnitModStatPlaceHolder)
        Me.gbRevAndModeSettings.Location = New System.Drawing.Point(577, 987)
        Me.gbRevAndModeSettings.Name = "gbRevAndModeSettings"
        Me.gbRevAndModeSettings.Size = New System.Drawing.Size(337, 164)
        Me.gbRevAndModeSettings.TabIndex = 18
        Me.gbRevAndModeSettings.Text = "Revision And Mode Settings"
        'tbPresentUnitRevision
        Me.tbPresentUnitRevision.Location = New System.Drawing.Point(8, 20)
        Me.tbPresentUnitRevision.Name = "tbPresentUnitRevision"
        Me.tbPresentUnitRevision.Size = New System.Drawing.Size(90, 20)
        Me.tbPresentUnitRevision.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbPresentUnitRevision, "Present Unit Revision")
        'mscPowerModule2PcaModStatus
        Me.mscPowerModule2PcaModStatus.Location = New System.Drawing.Point(8, 132)
        Me.mscPowerModule2PcaModStatus.Name = "mscPowerModule2PcaModStatus"
        Me.mscPowerModule2PcaModStatus.Size = New System.Drawing.Size(161, 19)
        Me.mscPowerModule2PcaModStatus.TabIndex = 1
        'pnlPM2ModStatPlaceHolder
        Me.pnlPM2ModStatPlaceHolder.Location = New System.Drawing.Point(8, 132)
        Me.pnlPM2ModStatPlaceHolder.Name = "pnlPM2ModStatPlaceHolder"
        Me.pnlPM2ModStatPlaceHolder.Size = New System.Drawing.Size(161, 19)
        Me.pnlPM2ModStatPlaceHolder.TabIndex = 2
        'mscPowerModule1PcaModStatus
        Me.mscPowerModule1PcaModStatus.Location = New System.Drawing.Point(8, 103)
        Me.mscPowerModule1PcaModStatus.Name = "mscPowerModule1PcaModStatus"
        Me.mscPowerModule1PcaModStatus.Size = New System.Drawing.Size(161, 19)
        Me.mscPowerModule1PcaModStatus.TabIndex = 3
        'pnlPM1ModStatPlaceHolder
        Me.pnlPM1ModStatPlaceHolder.Location = New System.Drawing.Point(8, 103)
        Me.pnlPM1ModStatPlaceHolder.Name = "pnlPM1ModStatPlaceHolder"
        Me.pnlPM1ModStatPlaceHolder.Size = New System.Drawing.Size(161, 19)
        Me.pnlPM1ModStatPlaceHolder.TabIndex = 4
        'mscControlBoardPcaModStatus
        Me.mscControlBoardPcaModStatus.Location = New System.Drawing.Point(8, 74)
        Me.mscControlBoardPcaModStatus.Name = "mscControlBoardPcaModStatus"
        Me.mscControlBoardPcaModStatus.Size = New System.Drawing.Size(161, 19)
        Me.mscControlBoardPcaModStatus.TabIndex = 5
        'pnlControlPCAModStatPlaceHolder
        Me.pnlControlPCAModStatPlaceHolder.Location = New System.Drawing.Point(8, 74)
        Me.pnlControlPCAModStatPlaceHolder.Name = "pnlControlPCAModStatPlaceHolder"
        Me.pnlControlPCAModStatPlaceHolder.Size = New System.Drawing.Size(161, 19)
        Me.pnlControlPCAModStatPlaceHolder.TabIndex = 6
        'mscUnitModStatus
        Me.mscUnitModStatus.Location = New System.Drawing.Point(8, 45)
        Me.mscUnitModStatus.Name = "mscUnitModStatus"
        Me.mscUnitModStatus.Size = New System.Drawing.Size(321, 19)
        Me.mscUnitModStatus.TabIndex = 7
        'pnlUnitModStatPlaceHolder
        Me.pnlUnitModStatPlaceHolder.Location = New System.Drawing.Point(8, 45)
        Me.pnlUnitModStatPlaceHolder.Name = "pnlUnitModStatPlaceHolder"
        Me.pnlUnitModStatPlaceHolder.Size = New System.Drawing.Size(321, 19)
        Me.pnlUnitModStatPlaceHolder.TabIndex = 8
        'gbSetDateTime
        Me.gbSetDateTime.Controls.Add(Me.rbComputerTime)
        Me.gbSetDateTime.Controls.Add(Me.rbManualTime)
        Me.gbSetDateTime.Controls.Add(Me.btnSetInverterTime)
        Me.gbSetDateTime.Controls.Add(Me.lblOffset)
        Me.gbSetDateTime.Controls.Add(Me.lblPresentDateTime)
        Me.gbSetDateTime.Controls.Add(Me.tbInverterDate)
        Me.gbSetDateTime.Controls.Add(Me.lblPresentDateTimeRange)
        Me.gbSetDateTime.Controls.Add(Me.tbInverterTime)
        Me.gbSetDateTime.Controls.Add(Me.lblPresentTimeRange)
        Me.gbSetDateTime.Controls.Add(Me.lblOffsetRange)
        Me.gbSetDateTime.Controls.Add(Me.lblInverterDate)
        Me.gbSetDateTime.Controls.Add(Me.lblInverterDateRange)
        Me.gbSetDateTime.Controls.Add(Me.lblInverterTimeRange)
        Me.gbSetDateTime.Controls.Add(Me.dtpInverterDate)
        Me.gbSetDateTime.Controls.Add(Me.lblInverterTime)
        Me.gbSetDateTime.Controls.Add(Me.dtpInverterTime)
        Me.gbSetDateTime.Controls.Add(Me.cbOffset)
        Me.gbSetDateTime.Controls.Add(Me.cbDisableAutoTimeSetting)
        Me.gbSetDateTime.Location = New System.Drawing.Point(3, 1069)
        Me.gbSetDateTime.Name = "gbSetDateTime"
        Me.gbSetDateTime.Size = New System.Drawing.Size(424, 174)
        Me.gbSetDateTime.TabIndex = 19
        Me.gbSetDateTime.Text = "Set Date Time"
        'rbComputerTime
        Me.rbComputerTime.AutoSize = True
        Me.rbComputerTime.Location = New System.Drawing.Point(8, 20)
        Me.rbComputerTime.Name = "rbComputerTime"
        Me.rbComputerTime.TabIndex = 0
        Me.rbComputerTime.Text = "Computer Time"
        'rbManualTime
        Me.rbManualTime.AutoSize = True
        Me.rbManualTime.Location = New System.Drawing.Point(124, 20)
        Me.rbManualTime.Name = "rbManualTime"
        Me.rbManualTime.TabIndex = 1
        Me.rbManualTime.Text = "Manual Time"
        'btnSetInverterTime
        Me.btnSetInverterTime.Location = New System.Drawing.Point(8, 143)
        Me.btnSetInverterTime.Name = "btnSetInverterTime"
        Me.btnSetInverterTime.Size = New System.Drawing.Size(131, 23)
        Me.btnSetInverterTime.TabIndex = 2
        Me.btnSetInverterTime.Text = "Set Inverter Time"
        'lblOffset
        Me.lblOffset.AutoSize = True
        Me.lblOffset.Location = New System.Drawing.Point(8, 121)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Text = "Offset"
        'lblPresentDateTime
        Me.lblPresentDateTime.AutoSize = True
        Me.lblPresentDateTime.Location = New System.Drawing.Point(8, 43)
        Me.lblPresentDateTime.Name = "lblPresentDateTime"
        Me.lblPresentDateTime.Text = "Present Date Time"
        'tbInverterDate
        Me.tbInverterDate.Location = New System.Drawing.Point(131, 42)
        Me.tbInverterDate.Name = "tbInverterDate"
        Me.tbInverterDate.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDate.TabIndex = 5
        'lblPresentDateTimeRange
        Me.lblPresentDateTimeRange.AutoSize = True
        Me.lblPresentDateTimeRange.Location = New System.Drawing.Point(227, 45)
        Me.lblPresentDateTimeRange.Name = "lblPresentDateTimeRange"
        'tbInverterTime
        Me.tbInverterTime.Location = New System.Drawing.Point(237, 42)
        Me.tbInverterTime.Name = "tbInverterTime"
        Me.tbInverterTime.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterTime.TabIndex = 7
        'lblPresentTimeRange
        Me.lblPresentTimeRange.AutoSize = True
        Me.lblPresentTimeRange.Location = New System.Drawing.Point(333, 45)
        Me.lblPresentTimeRange.Name = "lblPresentTimeRange"
        'lblOffsetRange
        Me.lblOffsetRange.AutoSize = True
        Me.lblOffsetRange.Location = New System.Drawing.Point(227, 121)
        Me.lblOffsetRange.Name = "lblOffsetRange"
        'lblInverterDate
        Me.lblInverterDate.AutoSize = True
        Me.lblInverterDate.Location = New System.Drawing.Point(8, 70)
        Me.lblInverterDate.Name = "lblInverterDate"
        Me.lblInverterDate.Text = "Inverter Date"
        'lblInverterDateRange
        Me.lblInverterDateRange.AutoSize = True
        Me.lblInverterDateRange.Location = New System.Drawing.Point(247, 70)
        Me.lblInverterDateRange.Name = "lblInverterDateRange"
        'lblInverterTimeRange
        Me.lblInverterTimeRange.AutoSize = True
        Me.lblInverterTimeRange.Location = New System.Drawing.Point(207, 95)
        Me.lblInverterTimeRange.Name = "lblInverterTimeRange"
        Me.lblInverterTimeRange.Text = "[00:00 - 23:59]"
        'dtpInverterDate
        Me.dtpInverterDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpInverterDate.Location = New System.Drawing.Point(131, 67)
        Me.dtpInverterDate.Name = "dtpInverterDate"
        Me.dtpInverterDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpInverterDate.TabIndex = 13
        'lblInverterTime
        Me.lblInverterTime.AutoSize = True
        Me.lblInverterTime.Location = New System.Drawing.Point(8, 95)
        Me.lblInverterTime.Name = "lblInverterTime"
        Me.lblInverterTime.Text = "Inverter Time"
        'dtpInverterTime
        Me.dtpInverterTime.CustomFormat = "HH:mm"
        Me.dtpInverterTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpInverterTime.Location = New System.Drawing.Point(131, 92)
        Me.dtpInverterTime.Name = "dtpInverterTime"
        Me.dtpInverterTime.ShowUpDown = True
        Me.dtpInverterTime.Size = New System.Drawing.Size(70, 20)
        Me.dtpInverterTime.TabIndex = 15
        'cbOffset
        Me.cbOffset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOffset.Items.AddRange(New Object() {"+02:00", "+01:30", "+01:00", "+00:30", "00:00", "-00:30", "-01:00", "-01:30", "-02:00"})
        Me.cbOffset.Location = New System.Drawing.Point(131, 117)
        Me.cbOffset.Name = "cbOffset"
        Me.cbOffset.Size = New System.Drawing.Size(90, 21)
        Me.cbOffset.TabIndex = 16
        'cbDisableAutoTimeSetting
        Me.cbDisableAutoTimeSetting.AutoSize = True
        Me.cbDisableAutoTimeSetting.Location = New System.Drawing.Point(227, 20)
        Me.cbDisableAutoTimeSetting.Name = "cbDisableAutoTimeSetting"
        Me.cbDisableAutoTimeSetting.TabIndex = 17
        Me.cbDisableAutoTimeSetting.Text = "Disable Auto Time Setting"
        'gbServiceZeroShunts
        Me.gbServiceZeroShunts.Controls.Add(Me.tbIShunt1InServiceTab)
        Me.gbServiceZeroShunts.Controls.Add(Me.tbIShunt2InServiceTab)
        Me.gbServiceZeroShunts.Controls.Add(Me.btnZeroShunt2_InServiceTab)
        Me.gbServiceZeroShunts.Controls.Add(Me.btnZeroShunt1_InServiceTab)
        Me.gbServiceZeroShunts.Location = New System.Drawing.Point(427, 1157)
        Me.gbServiceZeroShunts.Name = "gbServiceZeroShunts"
        Me.gbServiceZeroShunts.Size = New System.Drawing.Size(210, 79)
        Me.gbServiceZeroShunts.TabIndex = 20
        Me.gbServiceZeroShunts.Text = "Service Zero Shunts"
        'tbIShunt1InServiceTab
        Me.tbIShunt1InServiceTab.Location = New System.Drawing.Point(8, 20)
        Me.tbIShunt1InServiceTab.Name = "tbIShunt1InServiceTab"
        Me.tbIShunt1InServiceTab.Size = New System.Drawing.Size(90, 20)
        Me.tbIShunt1InServiceTab.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbIShunt1InServiceTab, "I Shunt 1")
        'tbIShunt2InServiceTab
        Me.tbIShunt2InServiceTab.Location = New System.Drawing.Point(8, 48)
        Me.tbIShunt2InServiceTab.Name = "tbIShunt2InServiceTab"
        Me.tbIShunt2InServiceTab.Size = New System.Drawing.Size(90, 20)
        Me.tbIShunt2InServiceTab.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbIShunt2InServiceTab, "I Shunt 2")
        'btnZeroShunt2_InServiceTab
        Me.btnZeroShunt2_InServiceTab.Location = New System.Drawing.Point(104, 48)
        Me.btnZeroShunt2_InServiceTab.Name = "btnZeroShunt2_InServiceTab"
        Me.btnZeroShunt2_InServiceTab.Size = New System.Drawing.Size(98, 23)
        Me.btnZeroShunt2_InServiceTab.TabIndex = 2
        Me.btnZeroShunt2_InServiceTab.Text = "Zero Shunt 2"
        'btnZeroShunt1_InServiceTab
        Me.btnZeroShunt1_InServiceTab.Location = New System.Drawing.Point(104, 20)
        Me.btnZeroShunt1_InServiceTab.Name = "btnZeroShunt1_InServiceTab"
        Me.btnZeroShunt1_InServiceTab.Size = New System.Drawing.Size(98, 23)
        Me.btnZeroShunt1_InServiceTab.TabIndex = 3
        Me.btnZeroShunt1_InServiceTab.Text = "Zero Shunt 1"
        'gbFan
        Me.gbFan.Controls.Add(Me.btnResetFanLife)
        Me.gbFan.Controls.Add(Me.lblServiceFanLife)
        Me.gbFan.Controls.Add(Me.tbFanLifeInServiceTab)
        Me.gbFan.Controls.Add(Me.tbCurrentFanType)
        Me.gbFan.Controls.Add(Me.lblNewFanType)
        Me.gbFan.Controls.Add(Me.btnSetFanType)
        Me.gbFan.Controls.Add(Me.nudFanType)
        Me.gbFan.Controls.Add(Me.lblPresentFanType)
        Me.gbFan.Controls.Add(Me.lblNewFanTypeRange)
        Me.gbFan.Location = New System.Drawing.Point(427, 1242)
        Me.gbFan.Name = "gbFan"
        Me.gbFan.Size = New System.Drawing.Size(374, 104)
        Me.gbFan.TabIndex = 21
        Me.gbFan.Text = "Fan"
        'btnResetFanLife
        Me.btnResetFanLife.Location = New System.Drawing.Point(220, 20)
        Me.btnResetFanLife.Name = "btnResetFanLife"
        Me.btnResetFanLife.Size = New System.Drawing.Size(111, 23)
        Me.btnResetFanLife.TabIndex = 0
        Me.btnResetFanLife.Text = "Reset Fan Life"
        'lblServiceFanLife
        Me.lblServiceFanLife.AutoSize = True
        Me.lblServiceFanLife.Location = New System.Drawing.Point(8, 25)
        Me.lblServiceFanLife.Name = "lblServiceFanLife"
        Me.lblServiceFanLife.Text = "Service Fan Life"
        'tbFanLifeInServiceTab
        Me.tbFanLifeInServiceTab.Location = New System.Drawing.Point(124, 20)
        Me.tbFanLifeInServiceTab.Name = "tbFanLifeInServiceTab"
        Me.tbFanLifeInServiceTab.Size = New System.Drawing.Size(90, 20)
        Me.tbFanLifeInServiceTab.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbFanLifeInServiceTab, "Fan Life")
        'tbCurrentFanType
        Me.tbCurrentFanType.Location = New System.Drawing.Point(124, 48)
        Me.tbCurrentFanType.Name = "tbCurrentFanType"
        Me.tbCurrentFanType.Size = New System.Drawing.Size(90, 20)
        Me.tbCurrentFanType.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbCurrentFanType, "Current Fan Type")
        'lblNewFanType
        Me.lblNewFanType.AutoSize = True
        Me.lblNewFanType.Location = New System.Drawing.Point(8, 78)
        Me.lblNewFanType.Name = "lblNewFanType"
        Me.lblNewFanType.Text = "New Fan Type"
        'btnSetFanType
        Me.btnSetFanType.Location = New System.Drawing.Point(268, 73)
        Me.btnSetFanType.Name = "btnSetFanType"
        Me.btnSetFanType.Size = New System.Drawing.Size(98, 23)
        Me.btnSetFanType.TabIndex = 5
        Me.btnSetFanType.Text = "Set Fan Type"
        'nudFanType
        Me.nudFanType.Location = New System.Drawing.Point(124, 73)
        Me.nudFanType.Maximum = 10D
        Me.nudFanType.Name = "nudFanType"
        Me.nudFanType.Size = New System.Drawing.Size(75, 20)
        Me.nudFanType.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.nudFanType, "Fan Type")
        'lblPresentFanType
        Me.lblPresentFanType.AutoSize = True
        Me.lblPresentFanType.Location = New System.Drawing.Point(8, 51)
        Me.lblPresentFanType.Name = "lblPresentFanType"
        Me.lblPresentFanType.Text = "Present Fan Type"
        'lblNewFanTypeRange
        Me.lblNewFanTypeRange.AutoSize = True
        Me.lblNewFanTypeRange.Location = New System.Drawing.Point(205, 78)
        Me.lblNewFanTypeRange.Name = "lblNewFanTypeRange"
        Me.lblNewFanTypeRange.Text = "[0 - 10]"
        'gbResetSoC
        Me.gbResetSoC.Controls.Add(Me.btnSetInitialSoC)
        Me.gbResetSoC.Controls.Add(Me.nudInitialSoC)
        Me.gbResetSoC.Controls.Add(Me.lblInitialSoC)
        Me.gbResetSoC.Controls.Add(Me.lblInitialSoCRange)
        Me.gbResetSoC.Controls.Add(Me.lblPresentSoc)
        Me.gbResetSoC.Controls.Add(Me.tbBattSocPercent_inServiceTab)
        Me.gbResetSoC.Location = New System.Drawing.Point(3, 1249)
        Me.gbResetSoC.Name = "gbResetSoC"
        Me.gbResetSoC.Size = New System.Drawing.Size(380, 76)
        Me.gbResetSoC.TabIndex = 22
        Me.gbResetSoC.Text = "Reset SoC"
        'btnSetInitialSoC
        Me.btnSetInitialSoC.Location = New System.Drawing.Point(255, 45)
        Me.btnSetInitialSoC.Name = "btnSetInitialSoC"
        Me.btnSetInitialSoC.Size = New System.Drawing.Size(117, 23)
        Me.btnSetInitialSoC.TabIndex = 0
        Me.btnSetInitialSoC.Text = "Set Initial SoC"
        'nudInitialSoC
        Me.nudInitialSoC.Location = New System.Drawing.Point(91, 45)
        Me.nudInitialSoC.Name = "nudInitialSoC"
        Me.nudInitialSoC.Size = New System.Drawing.Size(75, 20)
        Me.nudInitialSoC.TabIndex = 1
        'lblInitialSoC
        Me.lblInitialSoC.AutoSize = True
        Me.lblInitialSoC.Location = New System.Drawing.Point(8, 50)
        Me.lblInitialSoC.Name = "lblInitialSoC"
        Me.lblInitialSoC.Text = "Initial SoC"
        'lblInitialSoCRange
        Me.lblInitialSoCRange.AutoSize = True
        Me.lblInitialSoCRange.Location = New System.Drawing.Point(172, 50)
        Me.lblInitialSoCRange.Name = "lblInitialSoCRange"
        Me.lblInitialSoCRange.Text = "[0 - 100 %]"
        'lblPresentSoc
        Me.lblPresentSoc.AutoSize = True
        Me.lblPresentSoc.Location = New System.Drawing.Point(8, 23)
        Me.lblPresentSoc.Name = "lblPresentSoc"
        Me.lblPresentSoc.Text = "Present SoC"
        'tbBattSocPercent_inServiceTab
        Me.tbBattSocPercent_inServiceTab.Location = New System.Drawing.Point(91, 20)
        Me.tbBattSocPercent_inServiceTab.Name = "tbBattSocPercent_inServiceTab"
        Me.tbBattSocPercent_inServiceTab.Size = New System.Drawing.Size(90, 20)
        Me.tbBattSocPercent_inServiceTab.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbBattSocPercent_inServiceTab, "Battery SoC % in Service Tab")
        'gbExpansionCard
        Me.gbExpansionCard.Controls.Add(Me.cbNewExpansionCardEnabled)
        Me.gbExpansionCard.Controls.Add(Me.lblExpansionNewStateRange)
        Me.gbExpansionCard.Controls.Add(Me.lblExpansionNewState)
        Me.gbExpansionCard.Controls.Add(Me.lblExpansionPresentState)
        Me.gbExpansionCard.Controls.Add(Me.btnSetExpansionState)
        Me.gbExpansionCard.Controls.Add(Me.tbPresentExpansionCardEnabled)
        Me.gbExpansionCard.Location = New System.Drawing.Point(3, 1352)
        Me.gbExpansionCard.Name = "gbExpansionCard"
        Me.gbExpansionCard.Size = New System.Drawing.Size(554, 76)
        Me.gbExpansionCard.TabIndex = 23
        Me.gbExpansionCard.Text = "Expansion Card"
        'cbNewExpansionCardEnabled
        Me.cbNewExpansionCardEnabled.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNewExpansionCardEnabled.Items.AddRange(New Object() {"Disabled", "Enabled"})
        Me.cbNewExpansionCardEnabled.Location = New System.Drawing.Point(170, 45)
        Me.cbNewExpansionCardEnabled.Name = "cbNewExpansionCardEnabled"
        Me.cbNewExpansionCardEnabled.Size = New System.Drawing.Size(90, 21)
        Me.cbNewExpansionCardEnabled.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cbNewExpansionCardEnabled, "New Expansion Card Enabled")
        'lblExpansionNewStateRange
        Me.lblExpansionNewStateRange.AutoSize = True
        Me.lblExpansionNewStateRange.Location = New System.Drawing.Point(266, 50)
        Me.lblExpansionNewStateRange.Name = "lblExpansionNewStateRange"
        Me.lblExpansionNewStateRange.Text = "[Disabled, Enabled]"
        'lblExpansionNewState
        Me.lblExpansionNewState.AutoSize = True
        Me.lblExpansionNewState.Location = New System.Drawing.Point(8, 50)
        Me.lblExpansionNewState.Name = "lblExpansionNewState"
        Me.lblExpansionNewState.Text = "Expansion New State"
        'lblExpansionPresentState
        Me.lblExpansionPresentState.AutoSize = True
        Me.lblExpansionPresentState.Location = New System.Drawing.Point(8, 23)
        Me.lblExpansionPresentState.Name = "lblExpansionPresentState"
        Me.lblExpansionPresentState.Text = "Expansion Present State"
        'btnSetExpansionState
        Me.btnSetExpansionState.Location = New System.Drawing.Point(402, 45)
        Me.btnSetExpansionState.Name = "btnSetExpansionState"
        Me.btnSetExpansionState.Size = New System.Drawing.Size(144, 23)
        Me.btnSetExpansionState.TabIndex = 4
        Me.btnSetExpansionState.Text = "Set Expansion State"
        'tbPresentExpansionCardEnabled
        Me.tbPresentExpansionCardEnabled.Location = New System.Drawing.Point(170, 20)
        Me.tbPresentExpansionCardEnabled.Name = "tbPresentExpansionCardEnabled"
        Me.tbPresentExpansionCardEnabled.Size = New System.Drawing.Size(90, 20)
        Me.tbPresentExpansionCardEnabled.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbPresentExpansionCardEnabled, "Present Expansion Card Enabled")
        Me.gbExpansionCard.ResumeLayout(False)
        Me.gbExpansionCard.PerformLayout()
        Me.gbResetSoC.ResumeLayout(False)
        Me.gbResetSoC.PerformLayout()
        Me.gbFan.ResumeLayout(False)
        Me.gbFan.PerformLayout()
        Me.gbServiceZeroShunts.ResumeLayout(False)
        Me.gbServiceZeroShunts.PerformLayout()
        Me.gbSetDateTime.ResumeLayout(False)
        Me.gbSetDateTime.PerformLayout()
        Me.pnlUnitModStatPlaceHolder.ResumeLayout(False)
        Me.pnlUnitModStatPlaceHolder.PerformLayout()
        Me.pnlControlPCAModStatPlaceHolder.ResumeLayout(False)
        Me.pnlControlPCAModStatPlaceHolder.PerformLayout()
        Me.pnlPM1ModStatPlaceHolder.ResumeLayout(False)
        Me.pnlPM1ModStatPlaceHolder.PerformLayout()
        Me.pnlPM2ModStatPlaceHolder.ResumeLayout(False)
        Me.pnlPM2ModStatPlaceHolder.PerformLayout()
        Me.gbRevAndModeSettings.ResumeLayout(False)
        Me.gbRevAndModeSettings.PerformLayout()
        Me.gbSettingsPasscode.ResumeLayout(False)
        Me.gbSettingsPasscode.PerformLayout()
        Me.gbEqualiseRequest.ResumeLayout(False)
        Me.gbEqualiseRequest.PerformLayout()
        Me.gbEmulatedInductancePercent.ResumeLayout(False)
        Me.gbEmulatedInductancePercent.PerformLayout()
        Me.gbChargeEfficiencyIndexSS.ResumeLayout(False)
        Me.gbChargeEfficiencyIndexSS.PerformLayout()
        Me.gbIndependentGridDisconnect.ResumeLayout(False)
        Me.gbIndependentGridDisconnect.PerformLayout()
        Me.gbAllowPowerOverride.ResumeLayout(False)
        Me.gbAllowPowerOverride.PerformLayout()
        Me.gbMpptID.ResumeLayout(False)
        Me.gbMpptID.PerformLayout()
        Me.gbResetSchedule.ResumeLayout(False)
        Me.gbResetSchedule.PerformLayout()
        Me.gbKacoLinkTest.ResumeLayout(False)
        Me.gbKacoLinkTest.PerformLayout()
        Me.gbSynchOverloadShutdownCountTrips.ResumeLayout(False)
        Me.gbSynchOverloadShutdownCountTrips.PerformLayout()
        Me.gbBatteryPlusKacoSupportLimit.ResumeLayout(False)
        Me.gbBatteryPlusKacoSupportLimit.PerformLayout()
        Me.gbActiveAntiIslandingSensitivityPercent.ResumeLayout(False)
        Me.gbActiveAntiIslandingSensitivityPercent.PerformLayout()
        Me.gbExportLimit.ResumeLayout(False)
        Me.gbExportLimit.PerformLayout()
        Me.gbUserPassword.ResumeLayout(False)
        Me.gbUserPassword.PerformLayout()
        Me.PanelACISM.ResumeLayout(False)
        Me.PanelACISM.PerformLayout()
        Me.gbACInputSafetyMonitor.ResumeLayout(False)
        Me.gbACInputSafetyMonitor.PerformLayout()
        Me.tabServiceSettings.ResumeLayout(False)
        Me.tabServiceSettings.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabQuickView page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabQuickView()
        Me.tabQuickView.SuspendLayout()
        Me.pnlDisplayDataInQuickViewTab.SuspendLayout()
        Me.pnlFrontPanelEmulator.SuspendLayout()
        'tabQuickView
        Me.tabQuickView.AutoScroll = True
        Me.tabQuickView.Controls.Add(Me.pnlDisplayDataInQuickViewTab)
        Me.tabQuickView.Controls.Add(Me.pnlFrontPanelEmulator)
        Me.tabQuickView.Location = New System.Drawing.Point(4, 22)
        Me.tabQuickView.Name = "tabQuickView"
        Me.tabQuickView.Size = New System.Drawing.Size(992, 628)
        Me.tabQuickView.Text = "Quick View"
        'pnlDisplayDataInQuickViewTab
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl8_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb8_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl9_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb9_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb4_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb3_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb2_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb1_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl4_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl3_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl1_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl2_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl10_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb10_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl5_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb5_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb7_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.tb6_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl7_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Controls.Add(Me.lbl6_inQuickView)
        Me.pnlDisplayDataInQuickViewTab.Location = New System.Drawing.Point(3, 3)
        Me.pnlDisplayDataInQuickViewTab.Name = "pnlDisplayDataInQuickViewTab"
        Me.pnlDisplayDataInQuickViewTab.Size = New System.Drawing.Size(120, 251)
        Me.pnlDisplayDataInQuickViewTab.TabIndex = 0
        'lbl8_inQuickView
        Me.lbl8_inQuickView.AutoSize = True
        Me.lbl8_inQuickView.Location = New System.Drawing.Point(3, 6)
        Me.lbl8_inQuickView.Name = "lbl8_inQuickView"
        Me.lbl8_inQuickView.Text = "8"
        'tb8_inQuickView
        Me.tb8_inQuickView.Location = New System.Drawing.Point(27, 3)
        Me.tb8_inQuickView.Name = "tb8_inQuickView"
        Me.tb8_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb8_inQuickView.TabIndex = 1
        'lbl9_inQuickView
        Me.lbl9_inQuickView.AutoSize = True
        Me.lbl9_inQuickView.Location = New System.Drawing.Point(3, 31)
        Me.lbl9_inQuickView.Name = "lbl9_inQuickView"
        Me.lbl9_inQuickView.Text = "9"
        'tb9_inQuickView
        Me.tb9_inQuickView.Location = New System.Drawing.Point(27, 28)
        Me.tb9_inQuickView.Name = "tb9_inQuickView"
        Me.tb9_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb9_inQuickView.TabIndex = 3
        'tb4_inQuickView
        Me.tb4_inQuickView.Location = New System.Drawing.Point(27, 53)
        Me.tb4_inQuickView.Name = "tb4_inQuickView"
        Me.tb4_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb4_inQuickView.TabIndex = 4
        'tb3_inQuickView
        Me.tb3_inQuickView.Location = New System.Drawing.Point(27, 78)
        Me.tb3_inQuickView.Name = "tb3_inQuickView"
        Me.tb3_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb3_inQuickView.TabIndex = 5
        'tb2_inQuickView
        Me.tb2_inQuickView.Location = New System.Drawing.Point(27, 103)
        Me.tb2_inQuickView.Name = "tb2_inQuickView"
        Me.tb2_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb2_inQuickView.TabIndex = 6
        'tb1_inQuickView
        Me.tb1_inQuickView.Location = New System.Drawing.Point(27, 128)
        Me.tb1_inQuickView.Name = "tb1_inQuickView"
        Me.tb1_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb1_inQuickView.TabIndex = 7
        'lbl4_inQuickView
        Me.lbl4_inQuickView.AutoSize = True
        Me.lbl4_inQuickView.Location = New System.Drawing.Point(3, 56)
        Me.lbl4_inQuickView.Name = "lbl4_inQuickView"
        Me.lbl4_inQuickView.Text = "4"
        'lbl3_inQuickView
        Me.lbl3_inQuickView.AutoSize = True
        Me.lbl3_inQuickView.Location = New System.Drawing.Point(3, 81)
        Me.lbl3_inQuickView.Name = "lbl3_inQuickView"
        Me.lbl3_inQuickView.Text = "3"
        'lbl1_inQuickView
        Me.lbl1_inQuickView.AutoSize = True
        Me.lbl1_inQuickView.Location = New System.Drawing.Point(3, 131)
        Me.lbl1_inQuickView.Name = "lbl1_inQuickView"
        Me.lbl1_inQuickView.Text = "1"
        'lbl2_inQuickView
        Me.lbl2_inQuickView.AutoSize = True
        Me.lbl2_inQuickView.Location = New System.Drawing.Point(3, 106)
        Me.lbl2_inQuickView.Name = "lbl2_inQuickView"
        Me.lbl2_inQuickView.Text = "2"
        'lbl10_inQuickView
        Me.lbl10_inQuickView.AutoSize = True
        Me.lbl10_inQuickView.Location = New System.Drawing.Point(3, 156)
        Me.lbl10_inQuickView.Name = "lbl10_inQuickView"
        Me.lbl10_inQuickView.Text = "10"
        'tb10_inQuickView
        Me.tb10_inQuickView.Location = New System.Drawing.Point(27, 153)
        Me.tb10_inQuickView.Name = "tb10_inQuickView"
        Me.tb10_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb10_inQuickView.TabIndex = 13
        'lbl5_inQuickView
        Me.lbl5_inQuickView.AutoSize = True
        Me.lbl5_inQuickView.Location = New System.Drawing.Point(3, 181)
        Me.lbl5_inQuickView.Name = "lbl5_inQuickView"
        Me.lbl5_inQuickView.Text = "5"
        'tb5_inQuickView
        Me.tb5_inQuickView.Location = New System.Drawing.Point(27, 178)
        Me.tb5_inQuickView.Name = "tb5_inQuickView"
        Me.tb5_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb5_inQuickView.TabIndex = 15
        'tb7_inQuickView
        Me.tb7_inQuickView.Location = New System.Drawing.Point(27, 203)
        Me.tb7_inQuickView.Name = "tb7_inQuickView"
        Me.tb7_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb7_inQuickView.TabIndex = 16
        'tb6_inQuickView
        Me.tb6_inQuickView.Location = New System.Drawing.Point(27, 228)
        Me.tb6_inQuickView.Name = "tb6_inQuickView"
        Me.tb6_inQuickView.Size = New System.Drawing.Size(90, 20)
        Me.tb6_inQuickView.TabIndex = 17
        'lbl7_inQuickView
        Me.lbl7_inQuickView.AutoSize = True
        Me.lbl7_inQuickView.Location = New System.Drawing.Point(3, 206)
        Me.lbl7_inQuickView.Name = "lbl7_inQuickView"
        Me.lbl7_inQuickView.Text = "7"
        'lbl6_inQuickView
        Me.lbl6_inQuickView.AutoSize = True
        Me.lbl6_inQuickView.Location = New System.Drawing.Point(3, 231)
        Me.lbl6_inQuickView.Name = "lbl6_inQuickView"
        Me.lbl6_inQuickView.Text = "6"
        'pnlFrontPanelEmulator
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Generator)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Absorption)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Equalize)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Float)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Initial)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_OverTemp)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_ShutDown)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_ChrgSourceRenew)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_ChrgSourceAC)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator7)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator6)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator5)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator4)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator3)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator2)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_BattIndicator1)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbBUTTON_Generator)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_ACSource)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbBUTTON_OutputMode)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbFrontPanelTabDisableFilter)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbBUTTON_AlarmSilence)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_ServiceRequired)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_OutputMode)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Export)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_ACLoad)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_off_Transfer)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_Generator)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_OutputMode)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_Export)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_OverTemp)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_ShutDown)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_ServiceRequired)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_Absorption)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_Equalize)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_Float)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_Initial)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_ChrgSourceRenew)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_ChrgSourceAC)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator7)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator6)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator5)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator4)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator3)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator2)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_BattIndicator1)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_Absorption)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_Equalize)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_Float)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_Initial)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_ChrgSourceRenew)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_ChrgSourceAC)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator7)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator6)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator5)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator4)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator3)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator2)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_BattIndicator1)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_Absorption)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_Equalize)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_Float)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_Initial)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_ChrgSourceRenew)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_ChrgSourceAC)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator7)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator6)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator5)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator4)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator3)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator2)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_red_BattIndicator1)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_Generator)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_Generator)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_blue_ACLoad)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_blue_Transfer)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_blue_ACSource)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_OutputMode)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_Export)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_OverTemp)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_ShutDown)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_green_ServiceRequired)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_OutputMode)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_Export)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_OverTemp)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_ShutDown)
        Me.pnlFrontPanelEmulator.Controls.Add(Me.picbLED_yellow_ServiceRequired)
        Me.pnlFrontPanelEmulator.Location = New System.Drawing.Point(3, 260)
        Me.pnlFrontPanelEmulator.Name = "pnlFrontPanelEmulator"
        Me.pnlFrontPanelEmulator.Size = New System.Drawing.Size(950, 149)
        Me.pnlFrontPanelEmulator.TabIndex = 1
        'picbLED_off_Generator
        Me.picbLED_off_Generator.Location = New System.Drawing.Point(3, 3)
        Me.picbLED_off_Generator.Name = "picbLED_off_Generator"
        Me.picbLED_off_Generator.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_Absorption
        Me.picbLED_off_Absorption.Location = New System.Drawing.Point(41, 3)
        Me.picbLED_off_Absorption.Name = "picbLED_off_Absorption"
        Me.picbLED_off_Absorption.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_Equalize
        Me.picbLED_off_Equalize.Location = New System.Drawing.Point(79, 3)
        Me.picbLED_off_Equalize.Name = "picbLED_off_Equalize"
        Me.picbLED_off_Equalize.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_Float
        Me.picbLED_off_Float.Location = New System.Drawing.Point(117, 3)
        Me.picbLED_off_Float.Name = "picbLED_off_Float"
        Me.picbLED_off_Float.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_Initial
        Me.picbLED_off_Initial.Location = New System.Drawing.Point(155, 3)
        Me.picbLED_off_Initial.Name = "picbLED_off_Initial"
        Me.picbLED_off_Initial.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_OverTemp
        Me.picbLED_off_OverTemp.Location = New System.Drawing.Point(193, 3)
        Me.picbLED_off_OverTemp.Name = "picbLED_off_OverTemp"
        Me.picbLED_off_OverTemp.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_ShutDown
        Me.picbLED_off_ShutDown.Location = New System.Drawing.Point(231, 3)
        Me.picbLED_off_ShutDown.Name = "picbLED_off_ShutDown"
        Me.picbLED_off_ShutDown.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_ChrgSourceRenew
        Me.picbLED_off_ChrgSourceRenew.Location = New System.Drawing.Point(269, 3)
        Me.picbLED_off_ChrgSourceRenew.Name = "picbLED_off_ChrgSourceRenew"
        Me.picbLED_off_ChrgSourceRenew.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_ChrgSourceAC
        Me.picbLED_off_ChrgSourceAC.Location = New System.Drawing.Point(307, 3)
        Me.picbLED_off_ChrgSourceAC.Name = "picbLED_off_ChrgSourceAC"
        Me.picbLED_off_ChrgSourceAC.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator7
        Me.picbLED_off_BattIndicator7.Location = New System.Drawing.Point(345, 3)
        Me.picbLED_off_BattIndicator7.Name = "picbLED_off_BattIndicator7"
        Me.picbLED_off_BattIndicator7.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator6
        Me.picbLED_off_BattIndicator6.Location = New System.Drawing.Point(383, 3)
        Me.picbLED_off_BattIndicator6.Name = "picbLED_off_BattIndicator6"
        Me.picbLED_off_BattIndicator6.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator5
        Me.picbLED_off_BattIndicator5.Location = New System.Drawing.Point(421, 3)
        Me.picbLED_off_BattIndicator5.Name = "picbLED_off_BattIndicator5"
        Me.picbLED_off_BattIndicator5.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator4
        Me.picbLED_off_BattIndicator4.Location = New System.Drawing.Point(459, 3)
        Me.picbLED_off_BattIndicator4.Name = "picbLED_off_BattIndicator4"
        Me.picbLED_off_BattIndicator4.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator3
        Me.picbLED_off_BattIndicator3.Location = New System.Drawing.Point(497, 3)
        Me.picbLED_off_BattIndicator3.Name = "picbLED_off_BattIndicator3"
        Me.picbLED_off_BattIndicator3.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator2
        Me.picbLED_off_BattIndicator2.Location = New System.Drawing.Point(535, 3)
        Me.picbLED_off_BattIndicator2.Name = "picbLED_off_BattIndicator2"
        Me.picbLED_off_BattIndicator2.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_BattIndicator1
        Me.picbLED_off_BattIndicator1.Location = New System.Drawing.Point(573, 3)
        Me.picbLED_off_BattIndicator1.Name = "picbLED_off_BattIndicator1"
        Me.picbLED_off_BattIndicator1.Size = New System.Drawing.Size(32, 32)
        'picbBUTTON_Generator
        Me.picbBUTTON_Generator.Location = New System.Drawing.Point(611, 3)
        Me.picbBUTTON_Generator.Name = "picbBUTTON_Generator"
        Me.picbBUTTON_Generator.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_ACSource
        Me.picbLED_off_ACSource.Location = New System.Drawing.Point(649, 3)
        Me.picbLED_off_ACSource.Name = "picbLED_off_ACSource"
        Me.picbLED_off_ACSource.Size = New System.Drawing.Size(32, 32)
        'picbBUTTON_OutputMode
        Me.picbBUTTON_OutputMode.Location = New System.Drawing.Point(687, 3)
        Me.picbBUTTON_OutputMode.Name = "picbBUTTON_OutputMode"
        Me.picbBUTTON_OutputMode.Size = New System.Drawing.Size(32, 32)
        'picbFrontPanelTabDisableFilter
        Me.picbFrontPanelTabDisableFilter.Location = New System.Drawing.Point(725, 3)
        Me.picbFrontPanelTabDisableFilter.Name = "picbFrontPanelTabDisableFilter"
        Me.picbFrontPanelTabDisableFilter.Size = New System.Drawing.Size(32, 32)
        'picbBUTTON_AlarmSilence
        Me.picbBUTTON_AlarmSilence.Location = New System.Drawing.Point(763, 3)
        Me.picbBUTTON_AlarmSilence.Name = "picbBUTTON_AlarmSilence"
        Me.picbBUTTON_AlarmSilence.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_ServiceRequired
        Me.picbLED_off_ServiceRequired.Location = New System.Drawing.Point(801, 3)
        Me.picbLED_off_ServiceRequired.Name = "picbLED_off_ServiceRequired"
        Me.picbLED_off_ServiceRequired.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_OutputMode
        Me.picbLED_off_OutputMode.Location = New System.Drawing.Point(839, 3)
        Me.picbLED_off_OutputMode.Name = "picbLED_off_OutputMode"
        Me.picbLED_off_OutputMode.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_Export
        Me.picbLED_off_Export.Location = New System.Drawing.Point(877, 3)
        Me.picbLED_off_Export.Name = "picbLED_off_Export"
        Me.picbLED_off_Export.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_ACLoad
        Me.picbLED_off_ACLoad.Location = New System.Drawing.Point(915, 3)
        Me.picbLED_off_ACLoad.Name = "picbLED_off_ACLoad"
        Me.picbLED_off_ACLoad.Size = New System.Drawing.Size(32, 32)
        'picbLED_off_Transfer
        Me.picbLED_off_Transfer.Location = New System.Drawing.Point(3, 40)
        Me.picbLED_off_Transfer.Name = "picbLED_off_Transfer"
        Me.picbLED_off_Transfer.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_Generator
        Me.picbLED_red_Generator.Location = New System.Drawing.Point(41, 40)
        Me.picbLED_red_Generator.Name = "picbLED_red_Generator"
        Me.picbLED_red_Generator.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_OutputMode
        Me.picbLED_red_OutputMode.Location = New System.Drawing.Point(79, 40)
        Me.picbLED_red_OutputMode.Name = "picbLED_red_OutputMode"
        Me.picbLED_red_OutputMode.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_Export
        Me.picbLED_red_Export.Location = New System.Drawing.Point(117, 40)
        Me.picbLED_red_Export.Name = "picbLED_red_Export"
        Me.picbLED_red_Export.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_OverTemp
        Me.picbLED_red_OverTemp.Location = New System.Drawing.Point(155, 40)
        Me.picbLED_red_OverTemp.Name = "picbLED_red_OverTemp"
        Me.picbLED_red_OverTemp.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_ShutDown
        Me.picbLED_red_ShutDown.Location = New System.Drawing.Point(193, 40)
        Me.picbLED_red_ShutDown.Name = "picbLED_red_ShutDown"
        Me.picbLED_red_ShutDown.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_ServiceRequired
        Me.picbLED_red_ServiceRequired.Location = New System.Drawing.Point(231, 40)
        Me.picbLED_red_ServiceRequired.Name = "picbLED_red_ServiceRequired"
        Me.picbLED_red_ServiceRequired.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_Absorption
        Me.picbLED_green_Absorption.Location = New System.Drawing.Point(269, 40)
        Me.picbLED_green_Absorption.Name = "picbLED_green_Absorption"
        Me.picbLED_green_Absorption.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_Equalize
        Me.picbLED_green_Equalize.Location = New System.Drawing.Point(307, 40)
        Me.picbLED_green_Equalize.Name = "picbLED_green_Equalize"
        Me.picbLED_green_Equalize.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_Float
        Me.picbLED_green_Float.Location = New System.Drawing.Point(345, 40)
        Me.picbLED_green_Float.Name = "picbLED_green_Float"
        Me.picbLED_green_Float.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_Initial
        Me.picbLED_green_Initial.Location = New System.Drawing.Point(383, 40)
        Me.picbLED_green_Initial.Name = "picbLED_green_Initial"
        Me.picbLED_green_Initial.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_ChrgSourceRenew
        Me.picbLED_green_ChrgSourceRenew.Location = New System.Drawing.Point(421, 40)
        Me.picbLED_green_ChrgSourceRenew.Name = "picbLED_green_ChrgSourceRenew"
        Me.picbLED_green_ChrgSourceRenew.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_ChrgSourceAC
        Me.picbLED_green_ChrgSourceAC.Location = New System.Drawing.Point(459, 40)
        Me.picbLED_green_ChrgSourceAC.Name = "picbLED_green_ChrgSourceAC"
        Me.picbLED_green_ChrgSourceAC.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator7
        Me.picbLED_green_BattIndicator7.Location = New System.Drawing.Point(497, 40)
        Me.picbLED_green_BattIndicator7.Name = "picbLED_green_BattIndicator7"
        Me.picbLED_green_BattIndicator7.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator6
        Me.picbLED_green_BattIndicator6.Location = New System.Drawing.Point(535, 40)
        Me.picbLED_green_BattIndicator6.Name = "picbLED_green_BattIndicator6"
        Me.picbLED_green_BattIndicator6.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator5
        Me.picbLED_green_BattIndicator5.Location = New System.Drawing.Point(573, 40)
        Me.picbLED_green_BattIndicator5.Name = "picbLED_green_BattIndicator5"
        Me.picbLED_green_BattIndicator5.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator4
        Me.picbLED_green_BattIndicator4.Location = New System.Drawing.Point(611, 40)
        Me.picbLED_green_BattIndicator4.Name = "picbLED_green_BattIndicator4"
        Me.picbLED_green_BattIndicator4.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator3
        Me.picbLED_green_BattIndicator3.Location = New System.Drawing.Point(649, 40)
        Me.picbLED_green_BattIndicator3.Name = "picbLED_green_BattIndicator3"
        Me.picbLED_green_BattIndicator3.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator2
        Me.picbLED_green_BattIndicator2.Location = New System.Drawing.Point(687, 40)
        Me.picbLED_green_BattIndicator2.Name = "picbLED_green_BattIndicator2"
        Me.picbLED_green_BattIndicator2.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_BattIndicator1
        Me.picbLED_green_BattIndicator1.Location = New System.Drawing.Point(725, 40)
        Me.picbLED_green_BattIndicator1.Name = "picbLED_green_BattIndicator1"
        Me.picbLED_green_BattIndicator1.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_Absorption
        Me.picbLED_yellow_Absorption.Location = New System.Drawing.Point(763, 40)
        Me.picbLED_yellow_Absorption.Name = "picbLED_yellow_Absorption"
        Me.picbLED_yellow_Absorption.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_Equalize
        Me.picbLED_yellow_Equalize.Location = New System.Drawing.Point(801, 40)
        Me.picbLED_yellow_Equalize.Name = "picbLED_yellow_Equalize"
        Me.picbLED_yellow_Equalize.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_Float
        Me.picbLED_yellow_Float.Location = New System.Drawing.Point(839, 40)
        Me.picbLED_yellow_Float.Name = "picbLED_yellow_Float"
        Me.picbLED_yellow_Float.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_Initial
        Me.picbLED_yellow_Initial.Location = New System.Drawing.Point(877, 40)
        Me.picbLED_yellow_Initial.Name = "picbLED_yellow_Initial"
        Me.picbLED_yellow_Initial.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_ChrgSourceRenew
        Me.picbLED_yellow_ChrgSourceRenew.Location = New System.Drawing.Point(915, 40)
        Me.picbLED_yellow_ChrgSourceRenew.Name = "picbLED_yellow_ChrgSourceRenew"
        Me.picbLED_yellow_ChrgSourceRenew.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_ChrgSourceAC
        Me.picbLED_yellow_ChrgSourceAC.Location = New System.Drawing.Point(3, 77)
        Me.picbLED_yellow_ChrgSourceAC.Name = "picbLED_yellow_ChrgSourceAC"
        Me.picbLED_yellow_ChrgSourceAC.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator7
        Me.picbLED_yellow_BattIndicator7.Location = New System.Drawing.Point(41, 77)
        Me.picbLED_yellow_BattIndicator7.Name = "picbLED_yellow_BattIndicator7"
        Me.picbLED_yellow_BattIndicator7.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator6
        Me.picbLED_yellow_BattIndicator6.Location = New System.Drawing.Point(79, 77)
        Me.picbLED_yellow_BattIndicator6.Name = "picbLED_yellow_BattIndicator6"
        Me.picbLED_yellow_BattIndicator6.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator5
        Me.picbLED_yellow_BattIndicator5.Location = New System.Drawing.Point(117, 77)
        Me.picbLED_yellow_BattIndicator5.Name = "picbLED_yellow_BattIndicator5"
        Me.picbLED_yellow_BattIndicator5.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator4
        Me.picbLED_yellow_BattIndicator4.Location = New System.Drawing.Point(155, 77)
        Me.picbLED_yellow_BattIndicator4.Name = "picbLED_yellow_BattIndicator4"
        Me.picbLED_yellow_BattIndicator4.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator3
        Me.picbLED_yellow_BattIndicator3.Location = New System.Drawing.Point(193, 77)
        Me.picbLED_yellow_BattIndicator3.Name = "picbLED_yellow_BattIndicator3"
        Me.picbLED_yellow_BattIndicator3.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator2
        Me.picbLED_yellow_BattIndicator2.Location = New System.Drawing.Point(231, 77)
        Me.picbLED_yellow_BattIndicator2.Name = "picbLED_yellow_BattIndicator2"
        Me.picbLED_yellow_BattIndicator2.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_BattIndicator1
        Me.picbLED_yellow_BattIndicator1.Location = New System.Drawing.Point(269, 77)
        Me.picbLED_yellow_BattIndicator1.Name = "picbLED_yellow_BattIndicator1"
        Me.picbLED_yellow_BattIndicator1.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_Absorption
        Me.picbLED_red_Absorption.Location = New System.Drawing.Point(307, 77)
        Me.picbLED_red_Absorption.Name = "picbLED_red_Absorption"
        Me.picbLED_red_Absorption.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_Equalize
        Me.picbLED_red_Equalize.Location = New System.Drawing.Point(345, 77)
        Me.picbLED_red_Equalize.Name = "picbLED_red_Equalize"
        Me.picbLED_red_Equalize.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_Float
        Me.picbLED_red_Float.Location = New System.Drawing.Point(383, 77)
        Me.picbLED_red_Float.Name = "picbLED_red_Float"
        Me.picbLED_red_Float.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_Initial
        Me.picbLED_red_Initial.Location = New System.Drawing.Point(421, 77)
        Me.picbLED_red_Initial.Name = "picbLED_red_Initial"
        Me.picbLED_red_Initial.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_ChrgSourceRenew
        Me.picbLED_red_ChrgSourceRenew.Location = New System.Drawing.Point(459, 77)
        Me.picbLED_red_ChrgSourceRenew.Name = "picbLED_red_ChrgSourceRenew"
        Me.picbLED_red_ChrgSourceRenew.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_ChrgSourceAC
        Me.picbLED_red_ChrgSourceAC.Location = New System.Drawing.Point(497, 77)
        Me.picbLED_red_ChrgSourceAC.Name = "picbLED_red_ChrgSourceAC"
        Me.picbLED_red_ChrgSourceAC.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator7
        Me.picbLED_red_BattIndicator7.Location = New System.Drawing.Point(535, 77)
        Me.picbLED_red_BattIndicator7.Name = "picbLED_red_BattIndicator7"
        Me.picbLED_red_BattIndicator7.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator6
        Me.picbLED_red_BattIndicator6.Location = New System.Drawing.Point(573, 77)
        Me.picbLED_red_BattIndicator6.Name = "picbLED_red_BattIndicator6"
        Me.picbLED_red_BattIndicator6.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator5
        Me.picbLED_red_BattIndicator5.Location = New System.Drawing.Point(611, 77)
        Me.picbLED_red_BattIndicator5.Name = "picbLED_red_BattIndicator5"
        Me.picbLED_red_BattIndicator5.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator4
        Me.picbLED_red_BattIndicator4.Location = New System.Drawing.Point(649, 77)
        Me.picbLED_red_BattIndicator4.Name = "picbLED_red_BattIndicator4"
        Me.picbLED_red_BattIndicator4.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator3
        Me.picbLED_red_BattIndicator3.Location = New System.Drawing.Point(687, 77)
        Me.picbLED_red_BattIndicator3.Name = "picbLED_red_BattIndicator3"
        Me.picbLED_red_BattIndicator3.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator2
        Me.picbLED_red_BattIndicator2.Location = New System.Drawing.Point(725, 77)
        Me.picbLED_red_BattIndicator2.Name = "picbLED_red_BattIndicator2"
        Me.picbLED_red_BattIndicator2.Size = New System.Drawing.Size(32, 32)
        'picbLED_red_BattIndicator1
        Me.picbLED_red_BattIndicator1.Location = New System.Drawing.Point(763, 77)
        Me.picbLED_red_BattIndicator1.Name = "picbLED_red_BattIndicator1"
        Me.picbLED_red_BattIndicator1.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_Generator
        Me.picbLED_green_Generator.Location = New System.Drawing.Point(801, 77)
        Me.picbLED_green_Generator.Name = "picbLED_green_Generator"
        Me.picbLED_green_Generator.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_Generator
        Me.picbLED_yellow_Generator.Location = New System.Drawing.Point(839, 77)
        Me.picbLED_yellow_Generator.Name = "picbLED_yellow_Generator"
        Me.picbLED_yellow_Generator.Size = New System.Drawing.Size(32, 32)
        'picbLED_blue_ACLoad
        Me.picbLED_blue_ACLoad.Location = New System.Drawing.Point(877, 77)
        Me.picbLED_blue_ACLoad.Name = "picbLED_blue_ACLoad"
        Me.picbLED_blue_ACLoad.Size = New System.Drawing.Size(32, 32)
        'picbLED_blue_Transfer
        Me.picbLED_blue_Transfer.Location = New System.Drawing.Point(915, 77)
        Me.picbLED_blue_Transfer.Name = "picbLED_blue_Transfer"
        Me.picbLED_blue_Transfer.Size = New System.Drawing.Size(32, 32)
        'picbLED_blue_ACSource
        Me.picbLED_blue_ACSource.Location = New System.Drawing.Point(3, 114)
        Me.picbLED_blue_ACSource.Name = "picbLED_blue_ACSource"
        Me.picbLED_blue_ACSource.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_OutputMode
        Me.picbLED_green_OutputMode.Location = New System.Drawing.Point(41, 114)
        Me.picbLED_green_OutputMode.Name = "picbLED_green_OutputMode"
        Me.picbLED_green_OutputMode.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_Export
        Me.picbLED_green_Export.Location = New System.Drawing.Point(79, 114)
        Me.picbLED_green_Export.Name = "picbLED_green_Export"
        Me.picbLED_green_Export.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_OverTemp
        Me.picbLED_green_OverTemp.Location = New System.Drawing.Point(117, 114)
        Me.picbLED_green_OverTemp.Name = "picbLED_green_OverTemp"
        Me.picbLED_green_OverTemp.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_ShutDown
        Me.picbLED_green_ShutDown.Location = New System.Drawing.Point(155, 114)
        Me.picbLED_green_ShutDown.Name = "picbLED_green_ShutDown"
        Me.picbLED_green_ShutDown.Size = New System.Drawing.Size(32, 32)
        'picbLED_green_ServiceRequired
        Me.picbLED_green_ServiceRequired.Location = New System.Drawing.Point(193, 114)
        Me.picbLED_green_ServiceRequired.Name = "picbLED_green_ServiceRequired"
        Me.picbLED_green_ServiceRequired.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_OutputMode
        Me.picbLED_yellow_OutputMode.Location = New System.Drawing.Point(231, 114)
        Me.picbLED_yellow_OutputMode.Name = "picbLED_yellow_OutputMode"
        Me.picbLED_yellow_OutputMode.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_Export
        Me.picbLED_yellow_Export.Location = New System.Drawing.Point(269, 114)
        Me.picbLED_yellow_Export.Name = "picbLED_yellow_Export"
        Me.picbLED_yellow_Export.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_OverTemp
        Me.picbLED_yellow_OverTemp.Location = New System.Drawing.Point(307, 114)
        Me.picbLED_yellow_OverTemp.Name = "picbLED_yellow_OverTemp"
        Me.picbLED_yellow_OverTemp.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_ShutDown
        Me.picbLED_yellow_ShutDown.Location = New System.Drawing.Point(345, 114)
        Me.picbLED_yellow_ShutDown.Name = "picbLED_yellow_ShutDown"
        Me.picbLED_yellow_ShutDown.Size = New System.Drawing.Size(32, 32)
        'picbLED_yellow_ServiceRequired
        Me.picbLED_yellow_ServiceRequired.Location = New System.Drawing.Point(383, 114)
        Me.picbLED_yellow_ServiceRequired.Name = "picbLED_yellow_ServiceRequired"
        Me.picbLED_yellow_ServiceRequired.Size = New System.Drawing.Size(32, 32)
        Me.pnlFrontPanelEmulator.ResumeLayout(False)
        Me.pnlFrontPanelEmulator.PerformLayout()
        Me.pnlDisplayDataInQuickViewTab.ResumeLayout(False)
        Me.pnlDisplayDataInQuickViewTab.PerformLayout()
        Me.tabQuickView.ResumeLayout(False)
        Me.tabQuickView.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabDisplayData page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabDisplayData()
        Me.tabDisplayData.SuspendLayout()
        Me.DataViewTabControl.SuspendLayout()
        Me.tabNow.SuspendLayout()
        Me.tabToday.SuspendLayout()
        Me.gbToday_AcSolar.SuspendLayout()
        Me.gbToday_DCPeak.SuspendLayout()
        Me.gbToday_DCTotals.SuspendLayout()
        Me.tabDCHistory.SuspendLayout()
        Me.tabACHistory.SuspendLayout()
        Me.tabTechData.SuspendLayout()
        Me.tabInverterDetails.SuspendLayout()
        Me.tabBMS.SuspendLayout()
        Me.tabMultiPhase.SuspendLayout()
        Me.tabWiringDiagram.SuspendLayout()
        Me.pnlWiringDiagram.SuspendLayout()
        Me.pnlWiringDiagramPicture.SuspendLayout()
        Me.tabRAndDOnlyData.SuspendLayout()
        Me.gbRandDVersion.SuspendLayout()
        Me.InitializeTabNow()
        Me.InitializeTabDCHistory()
        Me.InitializeTabACHistory()
        Me.InitializeTabTechData()
        Me.InitializeTabInverterDetails()
        Me.InitializeTabBMS()
        Me.InitializeTabMultiPhase()
        'tabDisplayData
        Me.tabDisplayData.Controls.Add(Me.DataViewTabControl)
        Me.tabDisplayData.Location = New System.Drawing.Point(4, 22)
        Me.tabDisplayData.Name = "tabDisplayData"
        Me.tabDisplayData.Size = New System.Drawing.Size(992, 628)
        Me.tabDisplayData.Text = "Data View"
        'DataViewTabControl
        Me.DataViewTabControl.Controls.Add(Me.tabNow)
        Me.DataViewTabControl.Controls.Add(Me.tabToday)
        Me.DataViewTabControl.Controls.Add(Me.tabDCHistory)
        Me.DataViewTabControl.Controls.Add(Me.tabACHistory)
        Me.DataViewTabControl.Controls.Add(Me.tabTechData)
        Me.DataViewTabControl.Controls.Add(Me.tabInverterDetails)
        Me.DataViewTabControl.Controls.Add(Me.tabBMS)
        Me.DataViewTabControl.Controls.Add(Me.tabMultiPhase)
        Me.DataViewTabControl.Controls.Add(Me.tabWiringDiagram)
        Me.DataViewTabControl.Controls.Add(Me.tabRAndDOnlyData)
        Me.DataViewTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataViewTabControl.Location = New System.Drawing.Point(0, 0)
        Me.DataViewTabControl.Name = "DataViewTabControl"
        Me.DataViewTabControl.Size = New System.Drawing.Size(992, 628)
        Me.DataViewTabControl.TabIndex = 0
        'tabToday
        Me.tabToday.AutoScroll = True
        Me.tabToday.Controls.Add(Me.gbToday_AcSolar)
        Me.tabToday.Controls.Add(Me.gbToday_DCPeak)
        Me.tabToday.Controls.Add(Me.gbToday_DCTotals)
        Me.tabToday.Controls.Add(Me.tbAcExportAccumulatedToday)
        Me.tabToday.Controls.Add(Me.tbInverterRunHrsAcc)
        Me.tabToday.Controls.Add(Me.tbTimeFloatAchieved)
        Me.tabToday.Controls.Add(Me.tbTimeFloatAchievedPrevious)
        Me.tabToday.Location = New System.Drawing.Point(4, 22)
        Me.tabToday.Name = "tabToday"
        Me.tabToday.Size = New System.Drawing.Size(984, 602)
        Me.tabToday.TabIndex = 1
        Me.tabToday.Text = "Today"
        'gbToday_AcSolar
        Me.gbToday_AcSolar.Controls.Add(Me.lblTodayAcEnergyKaco1)
        Me.gbToday_AcSolar.Controls.Add(Me.lblTodayAcEnergyKaco2)
        Me.gbToday_AcSolar.Controls.Add(Me.lblTodayAcEnergyKaco3)
        Me.gbToday_AcSolar.Controls.Add(Me.lblTodayAcEnergyKaco4)
        Me.gbToday_AcSolar.Controls.Add(Me.lblTodayAcEnergyKaco5)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayAcEnergyKaco1)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayAcEnergyKaco2)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayAcEnergyKaco3)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayAcEnergyKaco4)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayAcEnergyKaco5)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayTotalAcEnergyKaco)
        Me.gbToday_AcSolar.Controls.Add(Me.tbTodayTotalAcPeakKaco)
        Me.gbToday_AcSolar.Location = New System.Drawing.Point(93, 3)
        Me.gbToday_AcSolar.Name = "gbToday_AcSolar"
        Me.gbToday_AcSolar.Size = New System.Drawing.Size(301, 198)
        Me.gbToday_AcSolar.TabIndex = 0
        Me.gbToday_AcSolar.Text = "Today AC Solar"
        'lblTodayAcEnergyKaco1
        Me.lblTodayAcEnergyKaco1.AutoSize = True
        Me.lblTodayAcEnergyKaco1.Location = New System.Drawing.Point(8, 23)
        Me.lblTodayAcEnergyKaco1.Name = "lblTodayAcEnergyKaco1"
        Me.lblTodayAcEnergyKaco1.Text = "Today AC Energy AC Coupled 1"
        'lblTodayAcEnergyKaco2
        Me.lblTodayAcEnergyKaco2.AutoSize = True
        Me.lblTodayAcEnergyKaco2.Location = New System.Drawing.Point(8, 48)
        Me.lblTodayAcEnergyKaco2.Name = "lblTodayAcEnergyKaco2"
        Me.lblTodayAcEnergyKaco2.Text = "Today AC Energy AC Coupled 2"
        'lblTodayAcEnergyKaco3
        Me.lblTodayAcEnergyKaco3.AutoSize = True
        Me.lblTodayAcEnergyKaco3.Location = New System.Drawing.Point(8, 73)
        Me.lblTodayAcEnergyKaco3.Name = "lblTodayAcEnergyKaco3"
        Me.lblTodayAcEnergyKaco3.Text = "Today AC Energy AC Coupled 3"
        'lblTodayAcEnergyKaco4
        Me.lblTodayAcEnergyKaco4.AutoSize = True
        Me.lblTodayAcEnergyKaco4.Location = New System.Drawing.Point(8, 98)
        Me.lblTodayAcEnergyKaco4.Name = "lblTodayAcEnergyKaco4"
        Me.lblTodayAcEnergyKaco4.Text = "Today AC Energy AC Coupled 4"
        'lblTodayAcEnergyKaco5
        Me.lblTodayAcEnergyKaco5.AutoSize = True
        Me.lblTodayAcEnergyKaco5.Location = New System.Drawing.Point(8, 123)
        Me.lblTodayAcEnergyKaco5.Name = "lblTodayAcEnergyKaco5"
        Me.lblTodayAcEnergyKaco5.Text = "Today AC Energy AC Coupled 5"
        'tbTodayAcEnergyKaco1
        Me.tbTodayAcEnergyKaco1.Location = New System.Drawing.Point(203, 20)
        Me.tbTodayAcEnergyKaco1.Name = "tbTodayAcEnergyKaco1"
        Me.tbTodayAcEnergyKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayAcEnergyKaco1.TabIndex = 5
        'tbTodayAcEnergyKaco2
        Me.tbTodayAcEnergyKaco2.Location = New System.Drawing.Point(203, 45)
        Me.tbTodayAcEnergyKaco2.Name = "tbTodayAcEnergyKaco2"
        Me.tbTodayAcEnergyKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayAcEnergyKaco2.TabIndex = 6
        'tbTodayAcEnergyKaco3
        Me.tbTodayAcEnergyKaco3.Location = New System.Drawing.Point(203, 70)
        Me.tbTodayAcEnergyKaco3.Name = "tbTodayAcEnergyKaco3"
        Me.tbTodayAcEnergyKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayAcEnergyKaco3.TabIndex = 7
        'tbTodayAcEnergyKaco4
        Me.tbTodayAcEnergyKaco4.Location = New System.Drawing.Point(203, 95)
        Me.tbTodayAcEnergyKaco4.Name = "tbTodayAcEnergyKaco4"
        Me.tbTodayAcEnergyKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayAcEnergyKaco4.TabIndex = 8
        'tbTodayAcEnergyKaco5
        Me.tbTodayAcEnergyKaco5.Location = New System.Drawing.Point(203, 120)
        Me.tbTodayAcEnergyKaco5.Name = "tbTodayAcEnergyKaco5"
        Me.tbTodayAcEnergyKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayAcEnergyKaco5.TabIndex = 9
        'tbTodayTotalAcEnergyKaco
        Me.tbTodayTotalAcEnergyKaco.Location = New System.Drawing.Point(8, 145)
        Me.tbTodayTotalAcEnergyKaco.Name = "tbTodayTotalAcEnergyKaco"
        Me.tbTodayTotalAcEnergyKaco.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayTotalAcEnergyKaco.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbTodayTotalAcEnergyKaco, "Today Total AC Energy AC Coupled")
        'tbTodayTotalAcPeakKaco
        Me.tbTodayTotalAcPeakKaco.Location = New System.Drawing.Point(8, 170)
        Me.tbTodayTotalAcPeakKaco.Name = "tbTodayTotalAcPeakKaco"
        Me.tbTodayTotalAcPeakKaco.Size = New System.Drawing.Size(90, 20)
        Me.tbTodayTotalAcPeakKaco.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbTodayTotalAcPeakKaco, "Today Total AC Peak AC Coupled")
        'gbToday_DCPeak
        Me.gbToday_DCPeak.Controls.Add(Me.tbDCShunt1PeakPowerPrevious)
        Me.gbToday_DCPeak.Controls.Add(Me.tbDCShunt2PeakPowerPrevious)
        Me.gbToday_DCPeak.Controls.Add(Me.tbShunt1PeakPowerToday)
        Me.gbToday_DCPeak.Controls.Add(Me.tbShunt2PeakPowerToday)
        Me.gbToday_DCPeak.Location = New System.Drawing.Point(394, 3)
        Me.gbToday_DCPeak.Name = "gbToday_DCPeak"
        Me.gbToday_DCPeak.Size = New System.Drawing.Size(118, 123)
        Me.gbToday_DCPeak.TabIndex = 1
        Me.gbToday_DCPeak.Text = "Today DC Peak"
        'tbDCShunt1PeakPowerPrevious
        Me.tbDCShunt1PeakPowerPrevious.Location = New System.Drawing.Point(8, 20)
        Me.tbDCShunt1PeakPowerPrevious.Name = "tbDCShunt1PeakPowerPrevious"
        Me.tbDCShunt1PeakPowerPrevious.Size = New System.Drawing.Size(90, 20)
        Me.tbDCShunt1PeakPowerPrevious.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbDCShunt1PeakPowerPrevious, "DC Shunt 1 Peak Power Previous")
        'tbDCShunt2PeakPowerPrevious
        Me.tbDCShunt2PeakPowerPrevious.Location = New System.Drawing.Point(8, 45)
        Me.tbDCShunt2PeakPowerPrevious.Name = "tbDCShunt2PeakPowerPrevious"
        Me.tbDCShunt2PeakPowerPrevious.Size = New System.Drawing.Size(90, 20)
        Me.tbDCShunt2PeakPowerPrevious.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbDCShunt2PeakPowerPrevious, "DC Shunt 2 Peak Power Previous")
        'tbShunt1PeakPowerToday
        Me.tbShunt1PeakPowerToday.Location = New System.Drawing.Point(8, 70)
        Me.tbShunt1PeakPowerToday.Name = "tbShunt1PeakPowerToday"
        Me.tbShunt1PeakPowerToday.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1PeakPowerToday.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbShunt1PeakPowerToday, "Shunt 1 Peak Power Today")
        'tbShunt2PeakPowerToday
        Me.tbShunt2PeakPowerToday.Location = New System.Drawing.Point(8, 95)
        Me.tbShunt2PeakPowerToday.Name = "tbShunt2PeakPowerToday"
        Me.tbShunt2PeakPowerToday.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2PeakPowerToday.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbShunt2PeakPowerToday, "Shunt 2 Peak Power Today")
        'gbToday_DCTotals
        Me.gbToday_DCTotals.Controls.Add(Me.tbBattInkWhAcc)
        Me.gbToday_DCTotals.Controls.Add(Me.tbBattNetkWh)
        Me.gbToday_DCTotals.Controls.Add(Me.tbBattOutkWhAcc)
        Me.gbToday_DCTotals.Controls.Add(Me.tbDCkWhInToday)
        Me.gbToday_DCTotals.Controls.Add(Me.tbDCkWhNETToday)
        Me.gbToday_DCTotals.Controls.Add(Me.tbDCkWhOutToday)
        Me.gbToday_DCTotals.Location = New System.Drawing.Point(512, 3)
        Me.gbToday_DCTotals.Name = "gbToday_DCTotals"
        Me.gbToday_DCTotals.Size = New System.Drawing.Size(131, 173)
        Me.gbToday_DCTotals.TabIndex = 2
        Me.gbToday_DCTotals.Text = "Today DC Totals"
        'tbBattInkWhAcc
        Me.tbBattInkWhAcc.Location = New System.Drawing.Point(8, 20)
        Me.tbBattInkWhAcc.Name = "tbBattInkWhAcc"
        Me.tbBattInkWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInkWhAcc.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbBattInkWhAcc, "Battery In kWh")
        'tbBattNetkWh
        Me.tbBattNetkWh.Location = New System.Drawing.Point(8, 45)
        Me.tbBattNetkWh.Name = "tbBattNetkWh"
        Me.tbBattNetkWh.Size = New System.Drawing.Size(90, 20)
        Me.tbBattNetkWh.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbBattNetkWh, "Battery Net kWh")
        'tbBattOutkWhAcc
        Me.tbBattOutkWhAcc.Location = New System.Drawing.Point(8, 70)
        Me.tbBattOutkWhAcc.Name = "tbBattOutkWhAcc"
        Me.tbBattOutkWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutkWhAcc.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbBattOutkWhAcc, "Battery Out kWh")
        'tbDCkWhInToday
        Me.tbDCkWhInToday.Location = New System.Drawing.Point(8, 95)
        Me.tbDCkWhInToday.Name = "tbDCkWhInToday"
        Me.tbDCkWhInToday.Size = New System.Drawing.Size(90, 20)
        Me.tbDCkWhInToday.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbDCkWhInToday, "DC kWh In Today")
        'tbDCkWhNETToday
        Me.tbDCkWhNETToday.Location = New System.Drawing.Point(8, 120)
        Me.tbDCkWhNETToday.Name = "tbDCkWhNETToday"
        Me.tbDCkWhNETToday.Size = New System.Drawing.Size(90, 20)
        Me.tbDCkWhNETToday.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbDCkWhNETToday, "DC kWh NET Today")
        'tbDCkWhOutToday
        Me.tbDCkWhOutToday.Location = New System.Drawing.Point(8, 145)
        Me.tbDCkWhOutToday.Name = "tbDCkWhOutToday"
        Me.tbDCkWhOutToday.Size = New System.Drawing.Size(90, 20)
        Me.tbDCkWhOutToday.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbDCkWhOutToday, "DC kWh Out Today")
        'tbAcExportAccumulatedToday
        Me.tbAcExportAccumulatedToday.Location = New System.Drawing.Point(3, 3)
        Me.tbAcExportAccumulatedToday.Name = "tbAcExportAccumulatedToday"
        Me.tbAcExportAccumulatedToday.Size = New System.Drawing.Size(90, 20)
        Me.tbAcExportAccumulatedToday.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbAcExportAccumulatedToday, "AC Export Accumulated Today")
        'tbInverterRunHrsAcc
        Me.tbInverterRunHrsAcc.Location = New System.Drawing.Point(3, 28)
        Me.tbInverterRunHrsAcc.Name = "tbInverterRunHrsAcc"
        Me.tbInverterRunHrsAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterRunHrsAcc.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbInverterRunHrsAcc, "Inverter Run Hours")
        'tbTimeFloatAchieved
        Me.tbTimeFloatAchieved.Location = New System.Drawing.Point(3, 53)
        Me.tbTimeFloatAchieved.Name = "tbTimeFloatAchieved"
        Me.tbTimeFloatAchieved.Size = New System.Drawing.Size(90, 20)
        Me.tbTimeFloatAchieved.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTimeFloatAchieved, "Time Float Achieved")
        'tbTimeFloatAchievedPrevious
        Me.tbTimeFloatAchievedPrevious.Location = New System.Drawing.Point(3, 78)
        Me.tbTimeFloatAchievedPrevious.Name = "tbTimeFloatAchievedPrevious"
        Me.tbTimeFloatAchievedPrevious.Size = New System.Drawing.Size(90, 20)
        Me.tbTimeFloatAchievedPrevious.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTimeFloatAchievedPrevious, "Time Float Achieved Previous")
        'tabWiringDiagram
        Me.tabWiringDiagram.AutoScroll = True
        Me.tabWiringDiagram.Controls.Add(Me.pnlWiringDiagram)
        Me.tabWiringDiagram.Location = New System.Drawing.Point(4, 22)
        Me.tabWiringDiagram.Name = "tabWiringDiagram"
        Me.tabWiringDiagram.Size = New System.Drawing.Size(984, 602)
        Me.tabWiringDiagram.TabIndex = 8
        Me.tabWiringDiagram.Text = "Wiring Diagram"
        'pnlWiringDiagram
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto3Input)
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto4Input)
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto1Input)
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto2Input)
        Me.pnlWiringDiagram.Controls.Add(Me.tbRelay1Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbRelay2Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbRelay3Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbRelay4Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto2Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto1Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbOpto3Output)
        Me.pnlWiringDiagram.Controls.Add(Me.tbAnalog2Input)
        Me.pnlWiringDiagram.Controls.Add(Me.tbAnalog1Input)
        Me.pnlWiringDiagram.Controls.Add(Me.tbShunt2AssignedFunct_InDataDispTab)
        Me.pnlWiringDiagram.Controls.Add(Me.tbNoOutputAssigned)
        Me.pnlWiringDiagram.Controls.Add(Me.tbShunt1AssignedFunct_InDataDispTab)
        Me.pnlWiringDiagram.Controls.Add(Me.tbBatteryTempSensor)
        Me.pnlWiringDiagram.Controls.Add(Me.lblUnusedFeatures)
        Me.pnlWiringDiagram.Controls.Add(Me.btnChangeExpansionCardType)
        Me.pnlWiringDiagram.Controls.Add(Me.pnlWiringDiagramPicture)
        Me.pnlWiringDiagram.Controls.Add(Me.picbExpansionCardDisabledFilter)
        Me.pnlWiringDiagram.Location = New System.Drawing.Point(3, 3)
        Me.pnlWiringDiagram.Name = "pnlWiringDiagram"
        Me.pnlWiringDiagram.Size = New System.Drawing.Size(340, 251)
        Me.pnlWiringDiagram.TabIndex = 0
        'tbOpto3Input
        Me.tbOpto3Input.Location = New System.Drawing.Point(3, 3)
        Me.tbOpto3Input.Name = "tbOpto3Input"
        Me.tbOpto3Input.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto3Input.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbOpto3Input, "Opto 3 Input")
        'tbOpto4Input
        Me.tbOpto4Input.Location = New System.Drawing.Point(3, 28)
        Me.tbOpto4Input.Name = "tbOpto4Input"
        Me.tbOpto4Input.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto4Input.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbOpto4Input, "Opto 4 Input")
        'tbOpto1Input
        Me.tbOpto1Input.Location = New System.Drawing.Point(3, 53)
        Me.tbOpto1Input.Name = "tbOpto1Input"
        Me.tbOpto1Input.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto1Input.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbOpto1Input, "Opto 1 Input")
        'tbOpto2Input
        Me.tbOpto2Input.Location = New System.Drawing.Point(3, 78)
        Me.tbOpto2Input.Name = "tbOpto2Input"
        Me.tbOpto2Input.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto2Input.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbOpto2Input, "Opto 2 Input")
        'tbRelay1Output
        Me.tbRelay1Output.Location = New System.Drawing.Point(3, 103)
        Me.tbRelay1Output.Name = "tbRelay1Output"
        Me.tbRelay1Output.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay1Output.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbRelay1Output, "Relay 1 Output")
        'tbRelay2Output
        Me.tbRelay2Output.Location = New System.Drawing.Point(3, 128)
        Me.tbRelay2Output.Name = "tbRelay2Output"
        Me.tbRelay2Output.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay2Output.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbRelay2Output, "Relay 2 Output")
        'tbRelay3Output
        Me.tbRelay3Output.Location = New System.Drawing.Point(3, 153)
        Me.tbRelay3Output.Name = "tbRelay3Output"
        Me.tbRelay3Output.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay3Output.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbRelay3Output, "Relay 3 Output")
        'tbRelay4Output
        Me.tbRelay4Output.Location = New System.Drawing.Point(3, 178)
        Me.tbRelay4Output.Name = "tbRelay4Output"
        Me.tbRelay4Output.Size = New System.Drawing.Size(90, 20)
        Me.tbRelay4Output.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbRelay4Output, "Relay 4 Output")
        'tbOpto2Output
        Me.tbOpto2Output.Location = New System.Drawing.Point(3, 203)
        Me.tbOpto2Output.Name = "tbOpto2Output"
        Me.tbOpto2Output.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto2Output.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbOpto2Output, "Opto 2 Output")
        'tbOpto1Output
        Me.tbOpto1Output.Location = New System.Drawing.Point(3, 228)
        Me.tbOpto1Output.Name = "tbOpto1Output"
        Me.tbOpto1Output.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto1Output.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbOpto1Output, "Opto 1 Output")
        'tbOpto3Output
        Me.tbOpto3Output.Location = New System.Drawing.Point(93, 3)
        Me.tbOpto3Output.Name = "tbOpto3Output"
        Me.tbOpto3Output.Size = New System.Drawing.Size(90, 20)
        Me.tbOpto3Output.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbOpto3Output, "Opto 3 Output")
        'tbAnalog2Input
        Me.tbAnalog2Input.Location = New System.Drawing.Point(93, 28)
        Me.tbAnalog2Input.Name = "tbAnalog2Input"
        Me.tbAnalog2Input.Size = New System.Drawing.Size(90, 20)
        Me.tbAnalog2Input.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbAnalog2Input, "Analog 2 Input")
        'tbAnalog1Input
        Me.tbAnalog1Input.Location = New System.Drawing.Point(93, 53)
        Me.tbAnalog1Input.Name = "tbAnalog1Input"
        Me.tbAnalog1Input.Size = New System.Drawing.Size(90, 20)
        Me.tbAnalog1Input.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbAnalog1Input, "Analog 1 Input")
        'tbShunt2AssignedFunct_InDataDispTab
        Me.tbShunt2AssignedFunct_InDataDispTab.Location = New System.Drawing.Point(93, 78)
        Me.tbShunt2AssignedFunct_InDataDispTab.Name = "tbShunt2AssignedFunct_InDataDispTab"
        Me.tbShunt2AssignedFunct_InDataDispTab.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2AssignedFunct_InDataDispTab.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbShunt2AssignedFunct_InDataDispTab, "Shunt 2 Assigned Funct")
        'tbNoOutputAssigned
        Me.tbNoOutputAssigned.Location = New System.Drawing.Point(93, 103)
        Me.tbNoOutputAssigned.Name = "tbNoOutputAssigned"
        Me.tbNoOutputAssigned.Size = New System.Drawing.Size(90, 20)
        Me.tbNoOutputAssigned.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbNoOutputAssigned, "No Output Assigned")
        'tbShunt1AssignedFunct_InDataDispTab
        Me.tbShunt1AssignedFunct_InDataDispTab.Location = New System.Drawing.Point(93, 128)
        Me.tbShunt1AssignedFunct_InDataDispTab.Name = "tbShunt1AssignedFunct_InDataDispTab"
        Me.tbShunt1AssignedFunct_InDataDispTab.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1AssignedFunct_InDataDispTab.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbShunt1AssignedFunct_InDataDispTab, "Shunt 1 Assigned Funct")
        'tbBatteryTempSensor
        Me.tbBatteryTempSensor.Location = New System.Drawing.Point(93, 153)
        Me.tbBatteryTempSensor.Name = "tbBatteryTempSensor"
        Me.tbBatteryTempSensor.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryTempSensor.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.tbBatteryTempSensor, "Battery Temperature Sensor")
        'lblUnusedFeatures
        Me.lblUnusedFeatures.AutoSize = True
        Me.lblUnusedFeatures.Location = New System.Drawing.Point(93, 178)
        Me.lblUnusedFeatures.Name = "lblUnusedFeatures"
        Me.lblUnusedFeatures.Text = "Unused Features"
        'btnChangeExpansionCardType
        Me.btnChangeExpansionCardType.Location = New System.Drawing.Point(93, 196)
        Me.btnChangeExpansionCardType.Name = "btnChangeExpansionCardType"
        Me.btnChangeExpansionCardType.Size = New System.Drawing.Size(190, 23)
        Me.btnChangeExpansionCardType.TabIndex = 18
        Me.btnChangeExpansionCardType.Text = "Change Expansion Card Type"
        'pnlWiringDiagramPicture
        Me.pnlWiringDiagramPicture.Location = New System.Drawing.Point(321, 3)
        Me.pnlWiringDiagramPicture.Name = "pnlWiringDiagramPicture"
        Me.pnlWiringDiagramPicture.Size = New System.Drawing.Size(16, 16)
        Me.pnlWiringDiagramPicture.TabIndex = 19
        'picbExpansionCardDisabledFilter
        Me.picbExpansionCardDisabledFilter.Location = New System.Drawing.Point(289, 196)
        Me.picbExpansionCardDisabledFilter.Name = "picbExpansionCardDisabledFilter"
        Me.picbExpansionCardDisabledFilter.Size = New System.Drawing.Size(32, 32)
        'tabRAndDOnlyData
        Me.tabRAndDOnlyData.AutoScroll = True
        Me.tabRAndDOnlyData.Controls.Add(Me.gbRandDVersion)
        Me.tabRAndDOnlyData.Location = New System.Drawing.Point(4, 22)
        Me.tabRAndDOnlyData.Name = "tabRAndDOnlyData"
        Me.tabRAndDOnlyData.Size = New System.Drawing.Size(984, 602)
        Me.tabRAndDOnlyData.TabIndex = 9
        Me.tabRAndDOnlyData.Text = "R&D Data"
        'gbRandDVersion
        Me.gbRandDVersion.Controls.Add(Me.lblVersionNumberInRD)
        Me.gbRandDVersion.Controls.Add(Me.tbVersionNumberInRD)
        Me.gbRandDVersion.Controls.Add(Me.lblInverterServiceSettingsVersion)
        Me.gbRandDVersion.Controls.Add(Me.tbInverterServiceSettingsVersion)
        Me.gbRandDVersion.Controls.Add(Me.tbInverterCommsCardAttached)
        Me.gbRandDVersion.Controls.Add(Me.lblInverterMemoryMapVersion)
        Me.gbRandDVersion.Controls.Add(Me.tbInverterMemoryMapVersion)
        Me.gbRandDVersion.Controls.Add(Me.lblInverterConfigVersion)
        Me.gbRandDVersion.Controls.Add(Me.tbInverterConfigVersion)
        Me.gbRandDVersion.Location = New System.Drawing.Point(3, 3)
        Me.gbRandDVersion.Name = "gbRandDVersion"
        Me.gbRandDVersion.Size = New System.Drawing.Size(334, 148)
        Me.gbRandDVersion.TabIndex = 0
        Me.gbRandDVersion.Text = "Rand D Version"
        'lblVersionNumberInRD
        Me.lblVersionNumberInRD.AutoSize = True
        Me.lblVersionNumberInRD.Location = New System.Drawing.Point(8, 23)
        Me.lblVersionNumberInRD.Name = "lblVersionNumberInRD"
        Me.lblVersionNumberInRD.Text = "Version Number"
        'tbVersionNumberInRD
        Me.tbVersionNumberInRD.Location = New System.Drawing.Point(236, 20)
        Me.tbVersionNumberInRD.Name = "tbVersionNumberInRD"
        Me.tbVersionNumberInRD.Size = New System.Drawing.Size(90, 20)
        Me.tbVersionNumberInRD.TabIndex = 1
        'lblInverterServiceSettingsVersion
        Me.lblInverterServiceSettingsVersion.AutoSize = True
        Me.lblInverterServiceSettingsVersion.Location = New System.Drawing.Point(8, 48)
        Me.lblInverterServiceSettingsVersion.Name = "lblInverterServiceSettingsVersion"
        Me.lblInverterServiceSettingsVersion.Text = "Inverter Service Settings Version"
        'tbInverterServiceSettingsVersion
        Me.tbInverterServiceSettingsVersion.Location = New System.Drawing.Point(236, 45)
        Me.tbInverterServiceSettingsVersion.Name = "tbInverterServiceSettingsVersion"
        Me.tbInverterServiceSettingsVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterServiceSettingsVersion.TabIndex = 3
        'tbInverterCommsCardAttached
        Me.tbInverterCommsCardAttached.Location = New System.Drawing.Point(8, 70)
        Me.tbInverterCommsCardAttached.Name = "tbInverterCommsCardAttached"
        Me.tbInverterCommsCardAttached.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterCommsCardAttached.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbInverterCommsCardAttached, "Inverter Comms Card Attached")
        'lblInverterMemoryMapVersion
        Me.lblInverterMemoryMapVersion.AutoSize = True
        Me.lblInverterMemoryMapVersion.Location = New System.Drawing.Point(8, 98)
        Me.lblInverterMemoryMapVersion.Name = "lblInverterMemoryMapVersion"
        Me.lblInverterMemoryMapVersion.Text = "Inverter Memory Map Version"
        'tbInverterMemoryMapVersion
        Me.tbInverterMemoryMapVersion.Location = New System.Drawing.Point(236, 95)
        Me.tbInverterMemoryMapVersion.Name = "tbInverterMemoryMapVersion"
        Me.tbInverterMemoryMapVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterMemoryMapVersion.TabIndex = 6
        'lblInverterConfigVersion
        Me.lblInverterConfigVersion.AutoSize = True
        Me.lblInverterConfigVersion.Location = New System.Drawing.Point(8, 123)
        Me.lblInverterConfigVersion.Name = "lblInverterConfigVersion"
        Me.lblInverterConfigVersion.Text = "Inverter Config Version"
        'tbInverterConfigVersion
        Me.tbInverterConfigVersion.Location = New System.Drawing.Point(236, 120)
        Me.tbInverterConfigVersion.Name = "tbInverterConfigVersion"
        Me.tbInverterConfigVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterConfigVersion.TabIndex = 8
        Me.gbRandDVersion.ResumeLayout(False)
        Me.gbRandDVersion.PerformLayout()
        Me.tabRAndDOnlyData.ResumeLayout(False)
        Me.tabRAndDOnlyData.PerformLayout()
        Me.pnlWiringDiagramPicture.ResumeLayout(False)
        Me.pnlWiringDiagramPicture.PerformLayout()
        Me.pnlWiringDiagram.ResumeLayout(False)
        Me.pnlWiringDiagram.PerformLayout()
        Me.tabWiringDiagram.ResumeLayout(False)
        Me.tabWiringDiagram.PerformLayout()
        Me.tabMultiPhase.ResumeLayout(False)
        Me.tabMultiPhase.PerformLayout()
        Me.tabBMS.ResumeLayout(False)
        Me.tabBMS.PerformLayout()
        Me.tabInverterDetails.ResumeLayout(False)
        Me.tabInverterDetails.PerformLayout()
        Me.tabTechData.ResumeLayout(False)
        Me.tabTechData.PerformLayout()
        Me.tabACHistory.ResumeLayout(False)
        Me.tabACHistory.PerformLayout()
        Me.tabDCHistory.ResumeLayout(False)
        Me.tabDCHistory.PerformLayout()
        Me.gbToday_DCTotals.ResumeLayout(False)
        Me.gbToday_DCTotals.PerformLayout()
        Me.gbToday_DCPeak.ResumeLayout(False)
        Me.gbToday_DCPeak.PerformLayout()
        Me.gbToday_AcSolar.ResumeLayout(False)
        Me.gbToday_AcSolar.PerformLayout()
        Me.tabToday.ResumeLayout(False)
        Me.tabToday.PerformLayout()
        Me.tabNow.ResumeLayout(False)
        Me.tabNow.PerformLayout()
        Me.DataViewTabControl.ResumeLayout(False)
        Me.tabDisplayData.ResumeLayout(False)
        Me.tabDisplayData.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabNow page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabNow()
        Me.tabNow.SuspendLayout()
        Me.gbNow_SystemRegulationStatus.SuspendLayout()
        Me.gbNow_ACSolar.SuspendLayout()
        Me.gbNow_DcSolar.SuspendLayout()
        Me.gbNOW_InverterAC.SuspendLayout()
        'tabNow
        Me.tabNow.AutoScroll = True
        Me.tabNow.Controls.Add(Me.gbNow_SystemRegulationStatus)
        Me.tabNow.Controls.Add(Me.tbNetworkPowerMeter)
        Me.tabNow.Controls.Add(Me.lblNetworkPowerMeter)
        Me.tabNow.Controls.Add(Me.gbNow_ACSolar)
        Me.tabNow.Controls.Add(Me.gbNow_DcSolar)
        Me.tabNow.Controls.Add(Me.gbNOW_InverterAC)
        Me.tabNow.Controls.Add(Me.lbl15MinBattLoad)
        Me.tabNow.Controls.Add(Me.lbl5MinBattLoad)
        Me.tabNow.Controls.Add(Me.lblACSourceStatus)
        Me.tabNow.Controls.Add(Me.lblBatteryVolts)
        Me.tabNow.Controls.Add(Me.lblBattSocPercent)
        Me.tabNow.Controls.Add(Me.lblChargeStatusNow)
        Me.tabNow.Controls.Add(Me.lblDCBatteryCurrent)
        Me.tabNow.Controls.Add(Me.lblDCCurrent)
        Me.tabNow.Controls.Add(Me.lblGeneratorRunningReason)
        Me.tabNow.Controls.Add(Me.lblGeneratorStartReason)
        Me.tabNow.Controls.Add(Me.lblGeneratorStatusFromLed)
        Me.tabNow.Controls.Add(Me.lblShunt1CurrentAndPower_InDataDispTab)
        Me.tabNow.Controls.Add(Me.lblShunt2CurrentAndPower_InDataDispTab)
        Me.tabNow.Controls.Add(Me.tb15MinBattLoad)
        Me.tabNow.Controls.Add(Me.tb5MinBattLoad)
        Me.tabNow.Controls.Add(Me.tbACGeneratorPower)
        Me.tabNow.Controls.Add(Me.tbACGeneratorPower5minAvg)
        Me.tabNow.Controls.Add(Me.tbACGeneratorRmsAmps)
        Me.tabNow.Controls.Add(Me.tbACGeneratorRmsVolts)
        Me.tabNow.Controls.Add(Me.tbAcSourceStatus)
        Me.tabNow.Controls.Add(Me.tbBatteryVolts)
        Me.tabNow.Controls.Add(Me.tbBattSocPercent)
        Me.tabNow.Controls.Add(Me.tbChargeStatusNow)
        Me.tabNow.Controls.Add(Me.tbDCBatteryCurrent)
        Me.tabNow.Controls.Add(Me.tbDCCurrent)
        Me.tabNow.Controls.Add(Me.tbGeneratorRunningReason)
        Me.tabNow.Controls.Add(Me.tbGeneratorStartReason)
        Me.tabNow.Controls.Add(Me.tbGeneratorStatusFromLed)
        Me.tabNow.Controls.Add(Me.tbInputACHz)
        Me.tabNow.Controls.Add(Me.tbMaxAvailableInputkW)
        Me.tabNow.Controls.Add(Me.tbServiceRequiredReason)
        Me.tabNow.Controls.Add(Me.tbShunt1Amps)
        Me.tabNow.Controls.Add(Me.tbShunt1Power)
        Me.tabNow.Controls.Add(Me.tbShunt2Amps)
        Me.tabNow.Controls.Add(Me.tbShunt2Power)
        Me.tabNow.Location = New System.Drawing.Point(4, 22)
        Me.tabNow.Name = "tabNow"
        Me.tabNow.Size = New System.Drawing.Size(984, 602)
        Me.tabNow.Text = "Now"
        'gbNow_SystemRegulationStatus
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegSourceDisconnectStatus)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegSourceDisconnectStatus)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegInverterLockoutStatus)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegInverterLockoutStatus)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegChargerStatus)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegActiveSchedule)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegChargerStatus)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegChargePowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegInputPowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegSupportPowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegInputPowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegChargePowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegSupportPowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegExportPowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegActiveSchedule)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegExportPowerLimit)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.tbSysRegExportOnDemandTarget)
        Me.gbNow_SystemRegulationStatus.Controls.Add(Me.lblSysRegExportOnDemandTarget)
        Me.gbNow_SystemRegulationStatus.Location = New System.Drawing.Point(578, 3)
        Me.gbNow_SystemRegulationStatus.Name = "gbNow_SystemRegulationStatus"
        Me.gbNow_SystemRegulationStatus.Size = New System.Drawing.Size(328, 248)
        Me.gbNow_SystemRegulationStatus.TabIndex = 0
        Me.gbNow_SystemRegulationStatus.Text = "Now System Regulation Status"
        'tbSysRegSourceDisconnectStatus
        Me.tbSysRegSourceDisconnectStatus.Location = New System.Drawing.Point(230, 20)
        Me.tbSysRegSourceDisconnectStatus.Name = "tbSysRegSourceDisconnectStatus"
        Me.tbSysRegSourceDisconnectStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegSourceDisconnectStatus.TabIndex = 0
        'lblSysRegSourceDisconnectStatus
        Me.lblSysRegSourceDisconnectStatus.AutoSize = True
        Me.lblSysRegSourceDisconnectStatus.Location = New System.Drawing.Point(8, 23)
        Me.lblSysRegSourceDisconnectStatus.Name = "lblSysRegSourceDisconnectStatus"
        Me.lblSysRegSourceDisconnectStatus.Text = "Sys Reg Source Disconnect Status"
        'tbSysRegInverterLockoutStatus
        Me.tbSysRegInverterLockoutStatus.Location = New System.Drawing.Point(230, 45)
        Me.tbSysRegInverterLockoutStatus.Name = "tbSysRegInverterLockoutStatus"
        Me.tbSysRegInverterLockoutStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegInverterLockoutStatus.TabIndex = 2
        'lblSysRegInverterLockoutStatus
        Me.lblSysRegInverterLockoutStatus.AutoSize = True
        Me.lblSysRegInverterLockoutStatus.Location = New System.Drawing.Point(8, 48)
        Me.lblSysRegInverterLockoutStatus.Name = "lblSysRegInverterLockoutStatus"
        Me.lblSysRegInverterLockoutStatus.Text = "Sys Reg Inverter Lockout Status"
        'tbSysRegChargerStatus
        Me.tbSysRegChargerStatus.Location = New System.Drawing.Point(230, 70)
        Me.tbSysRegChargerStatus.Name = "tbSysRegChargerStatus"
        Me.tbSysRegChargerStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegChargerStatus.TabIndex = 4
        'lblSysRegActiveSchedule
        Me.lblSysRegActiveSchedule.AutoSize = True
        Me.lblSysRegActiveSchedule.Location = New System.Drawing.Point(8, 98)
        Me.lblSysRegActiveSchedule.Name = "lblSysRegActiveSchedule"
        Me.lblSysRegActiveSchedule.Text = "Sys Reg Active Schedule"
        'lblSysRegChargerStatus
        Me.lblSysRegChargerStatus.AutoSize = True
        Me.lblSysRegChargerStatus.Location = New System.Drawing.Point(8, 73)
        Me.lblSysRegChargerStatus.Name = "lblSysRegChargerStatus"
        Me.lblSysRegChargerStatus.Text = "Sys Reg Charger Status"
        'lblSysRegChargePowerLimit
        Me.lblSysRegChargePowerLimit.AutoSize = True
        Me.lblSysRegChargePowerLimit.Location = New System.Drawing.Point(8, 123)
        Me.lblSysRegChargePowerLimit.Name = "lblSysRegChargePowerLimit"
        Me.lblSysRegChargePowerLimit.Text = "Sys Reg Charge Power Limit"
        'tbSysRegInputPowerLimit
        Me.tbSysRegInputPowerLimit.Location = New System.Drawing.Point(230, 145)
        Me.tbSysRegInputPowerLimit.Name = "tbSysRegInputPowerLimit"
        Me.tbSysRegInputPowerLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegInputPowerLimit.TabIndex = 8
        'lblSysRegSupportPowerLimit
        Me.lblSysRegSupportPowerLimit.AutoSize = True
        Me.lblSysRegSupportPowerLimit.Location = New System.Drawing.Point(8, 173)
        Me.lblSysRegSupportPowerLimit.Name = "lblSysRegSupportPowerLimit"
        Me.lblSysRegSupportPowerLimit.Text = "Sys Reg Support Power Limit"
        'lblSysRegInputPowerLimit
        Me.lblSysRegInputPowerLimit.AutoSize = True
        Me.lblSysRegInputPowerLimit.Location = New System.Drawing.Point(8, 148)
        Me.lblSysRegInputPowerLimit.Name = "lblSysRegInputPowerLimit"
        Me.lblSysRegInputPowerLimit.Text = "Sys Reg Input Power Limit"
        'tbSysRegChargePowerLimit
        Me.tbSysRegChargePowerLimit.Location = New System.Drawing.Point(230, 120)
        Me.tbSysRegChargePowerLimit.Name = "tbSysRegChargePowerLimit"
        Me.tbSysRegChargePowerLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegChargePowerLimit.TabIndex = 11
        'tbSysRegSupportPowerLimit
        Me.tbSysRegSupportPowerLimit.Location = New System.Drawing.Point(230, 170)
        Me.tbSysRegSupportPowerLimit.Name = "tbSysRegSupportPowerLimit"
        Me.tbSysRegSupportPowerLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegSupportPowerLimit.TabIndex = 12
        'tbSysRegExportPowerLimit
        Me.tbSysRegExportPowerLimit.Location = New System.Drawing.Point(230, 195)
        Me.tbSysRegExportPowerLimit.Name = "tbSysRegExportPowerLimit"
        Me.tbSysRegExportPowerLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegExportPowerLimit.TabIndex = 13
        'tbSysRegActiveSchedule
        Me.tbSysRegActiveSchedule.Location = New System.Drawing.Point(230, 95)
        Me.tbSysRegActiveSchedule.Name = "tbSysRegActiveSchedule"
        Me.tbSysRegActiveSchedule.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegActiveSchedule.TabIndex = 14
        'lblSysRegExportPowerLimit
        Me.lblSysRegExportPowerLimit.AutoSize = True
        Me.lblSysRegExportPowerLimit.Location = New System.Drawing.Point(8, 198)
        Me.lblSysRegExportPowerLimit.Name = "lblSysRegExportPowerLimit"
        Me.lblSysRegExportPowerLimit.Text = "Sys Reg Export Power Limit"
        'tbSysRegExportOnDemandTarget
        Me.tbSysRegExportOnDemandTarget.Location = New System.Drawing.Point(230, 220)
        Me.tbSysRegExportOnDemandTarget.Name = "tbSysRegExportOnDemandTarget"
        Me.tbSysRegExportOnDemandTarget.Size = New System.Drawing.Size(90, 20)
        Me.tbSysRegExportOnDemandTarget.TabIndex = 16
        'lblSysRegExportOnDemandTarget
        Me.lblSysRegExportOnDemandTarget.AutoSize = True
        Me.lblSysRegExportOnDemandTarget.Location = New System.Drawing.Point(8, 223)
        Me.lblSysRegExportOnDemandTarget.Name = "lblSysRegExportOnDemandTarget"
        Me.lblSysRegExportOnDemandTarget.Text = "Sys Reg Export On Demand Target"
        'tbNetworkPowerMeter
        Me.tbNetworkPowerMeter.Location = New System.Drawing.Point(178, 3)
        Me.tbNetworkPowerMeter.Name = "tbNetworkPowerMeter"
        Me.tbNetworkPowerMeter.Size = New System.Drawing.Size(90, 20)
        Me.tbNetworkPowerMeter.TabIndex = 1
        'lblNetworkPowerMeter
        Me.lblNetworkPowerMeter.AutoSize = True
        Me.lblNetworkPowerMeter.Location = New System.Drawing.Point(3, 6)
        Me.lblNetworkPowerMeter.Name = "lblNetworkPowerMeter"
        Me.lblNetworkPowerMeter.Text = "Network Power Meter"
        'gbNow_ACSolar
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowKacoTargetPower)
        Me.gbNow_ACSolar.Controls.Add(Me.lblNowAcPowerKaco1)
        Me.gbNow_ACSolar.Controls.Add(Me.lblNowAcPowerKaco2)
        Me.gbNow_ACSolar.Controls.Add(Me.lblNowAcPowerKaco3)
        Me.gbNow_ACSolar.Controls.Add(Me.lblNowAcPowerKaco4)
        Me.gbNow_ACSolar.Controls.Add(Me.lblNowAcPowerKaco5)
        Me.gbNow_ACSolar.Controls.Add(Me.lblNowKacoTotalCapacity)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowAcPowerKaco1)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowAcPowerKaco2)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowAcPowerKaco3)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowAcPowerKaco4)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowAcPowerKaco5)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowKacoTotalCapacity)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowPercentKaco)
        Me.gbNow_ACSolar.Controls.Add(Me.tbNowTotalAcPowerKaco)
        Me.gbNow_ACSolar.Location = New System.Drawing.Point(578, 257)
        Me.gbNow_ACSolar.Name = "gbNow_ACSolar"
        Me.gbNow_ACSolar.Size = New System.Drawing.Size(308, 248)
        Me.gbNow_ACSolar.TabIndex = 3
        Me.gbNow_ACSolar.Text = "Now AC Solar"
        'tbNowKacoTargetPower
        Me.tbNowKacoTargetPower.Location = New System.Drawing.Point(8, 20)
        Me.tbNowKacoTargetPower.Name = "tbNowKacoTargetPower"
        Me.tbNowKacoTargetPower.Size = New System.Drawing.Size(90, 20)
        Me.tbNowKacoTargetPower.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbNowKacoTargetPower, "Now AC Coupled Target Power")
        'lblNowAcPowerKaco1
        Me.lblNowAcPowerKaco1.AutoSize = True
        Me.lblNowAcPowerKaco1.Location = New System.Drawing.Point(8, 48)
        Me.lblNowAcPowerKaco1.Name = "lblNowAcPowerKaco1"
        Me.lblNowAcPowerKaco1.Text = "Now AC Power AC Coupled 1"
        'lblNowAcPowerKaco2
        Me.lblNowAcPowerKaco2.AutoSize = True
        Me.lblNowAcPowerKaco2.Location = New System.Drawing.Point(8, 73)
        Me.lblNowAcPowerKaco2.Name = "lblNowAcPowerKaco2"
        Me.lblNowAcPowerKaco2.Text = "Now AC Power AC Coupled 2"
        'lblNowAcPowerKaco3
        Me.lblNowAcPowerKaco3.AutoSize = True
        Me.lblNowAcPowerKaco3.Location = New System.Drawing.Point(8, 98)
        Me.lblNowAcPowerKaco3.Name = "lblNowAcPowerKaco3"
        Me.lblNowAcPowerKaco3.Text = "Now AC Power AC Coupled 3"
        'lblNowAcPowerKaco4
        Me.lblNowAcPowerKaco4.AutoSize = True
        Me.lblNowAcPowerKaco4.Location = New System.Drawing.Point(8, 123)
        Me.lblNowAcPowerKaco4.Name = "lblNowAcPowerKaco4"
        Me.lblNowAcPowerKaco4.Text = "Now AC Power AC Coupled 4"
        'lblNowAcPowerKaco5
        Me.lblNowAcPowerKaco5.AutoSize = True
        Me.lblNowAcPowerKaco5.Location = New System.Drawing.Point(8, 148)
        Me.lblNowAcPowerKaco5.Name = "lblNowAcPowerKaco5"
        Me.lblNowAcPowerKaco5.Text = "Now AC Power AC Coupled 5"
        'lblNowKacoTotalCapacity
        Me.lblNowKacoTotalCapacity.AutoSize = True
        Me.lblNowKacoTotalCapacity.Location = New System.Drawing.Point(8, 173)
        Me.lblNowKacoTotalCapacity.Name = "lblNowKacoTotalCapacity"
        Me.lblNowKacoTotalCapacity.Text = "Now AC Coupled Total Capacity"
        'tbNowAcPowerKaco1
        Me.tbNowAcPowerKaco1.Location = New System.Drawing.Point(210, 45)
        Me.tbNowAcPowerKaco1.Name = "tbNowAcPowerKaco1"
        Me.tbNowAcPowerKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbNowAcPowerKaco1.TabIndex = 7
        'tbNowAcPowerKaco2
        Me.tbNowAcPowerKaco2.Location = New System.Drawing.Point(210, 70)
        Me.tbNowAcPowerKaco2.Name = "tbNowAcPowerKaco2"
        Me.tbNowAcPowerKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbNowAcPowerKaco2.TabIndex = 8
        'tbNowAcPowerKaco3
        Me.tbNowAcPowerKaco3.Location = New System.Drawing.Point(210, 95)
        Me.tbNowAcPowerKaco3.Name = "tbNowAcPowerKaco3"
        Me.tbNowAcPowerKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbNowAcPowerKaco3.TabIndex = 9
        'tbNowAcPowerKaco4
        Me.tbNowAcPowerKaco4.Location = New System.Drawing.Point(210, 120)
        Me.tbNowAcPowerKaco4.Name = "tbNowAcPowerKaco4"
        Me.tbNowAcPowerKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbNowAcPowerKaco4.TabIndex = 10
        'tbNowAcPowerKaco5
        Me.tbNowAcPowerKaco5.Location = New System.Drawing.Point(210, 145)
        Me.tbNowAcPowerKaco5.Name = "tbNowAcPowerKaco5"
        Me.tbNowAcPowerKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbNowAcPowerKaco5.TabIndex = 11
        'tbNowKacoTotalCapacity
        Me.tbNowKacoTotalCapacity.Location = New System.Drawing.Point(210, 170)
        Me.tbNowKacoTotalCapacity.Name = "tbNowKacoTotalCapacity"
        Me.tbNowKacoTotalCapacity.Size = New System.Drawing.Size(90, 20)
        Me.tbNowKacoTotalCapacity.TabIndex = 12
        'tbNowPercentKaco
        Me.tbNowPercentKaco.Location = New System.Drawing.Point(8, 195)
        Me.tbNowPercentKaco.Name = "tbNowPercentKaco"
        Me.tbNowPercentKaco.Size = New System.Drawing.Size(90, 20)
        Me.tbNowPercentKaco.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbNowPercentKaco, "Now % AC Coupled")
        'tbNowTotalAcPowerKaco
        Me.tbNowTotalAcPowerKaco.Location = New System.Drawing.Point(8, 220)
        Me.tbNowTotalAcPowerKaco.Name = "tbNowTotalAcPowerKaco"
        Me.tbNowTotalAcPowerKaco.Size = New System.Drawing.Size(90, 20)
        Me.tbNowTotalAcPowerKaco.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbNowTotalAcPowerKaco, "Now Total AC Power AC Coupled")
        'gbNow_DcSolar
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps5)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps4)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps3)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps2)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps10)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps9)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps8)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps7)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps6)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptAmps1)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower1)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower10)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower2)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower3)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower4)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower5)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower6)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower7)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower8)
        Me.gbNow_DcSolar.Controls.Add(Me.lblNowMpptPower9)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower1)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower10)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower2)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower3)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower4)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower5)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower6)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower7)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower8)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptPower9)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptTotalCapacity)
        Me.gbNow_DcSolar.Controls.Add(Me.tbNowMpptTotalPower)
        Me.gbNow_DcSolar.Location = New System.Drawing.Point(3, 322)
        Me.gbNow_DcSolar.Name = "gbNow_DcSolar"
        Me.gbNow_DcSolar.Size = New System.Drawing.Size(442, 298)
        Me.gbNow_DcSolar.TabIndex = 4
        Me.gbNow_DcSolar.Text = "Now DC Solar"
        'tbNowMpptAmps5
        Me.tbNowMpptAmps5.Location = New System.Drawing.Point(227, 120)
        Me.tbNowMpptAmps5.Name = "tbNowMpptAmps5"
        Me.tbNowMpptAmps5.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps5.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps5, "Now MPPT Amps 5")
        'tbNowMpptAmps4
        Me.tbNowMpptAmps4.Location = New System.Drawing.Point(227, 95)
        Me.tbNowMpptAmps4.Name = "tbNowMpptAmps4"
        Me.tbNowMpptAmps4.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps4.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps4, "Now MPPT Amps 4")
        'tbNowMpptAmps3
        Me.tbNowMpptAmps3.Location = New System.Drawing.Point(227, 70)
        Me.tbNowMpptAmps3.Name = "tbNowMpptAmps3"
        Me.tbNowMpptAmps3.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps3, "Now MPPT Amps 3")
        'tbNowMpptAmps2
        Me.tbNowMpptAmps2.Location = New System.Drawing.Point(227, 45)
        Me.tbNowMpptAmps2.Name = "tbNowMpptAmps2"
        Me.tbNowMpptAmps2.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps2, "Now MPPT Amps 2")
        'tbNowMpptAmps10
        Me.tbNowMpptAmps10.Location = New System.Drawing.Point(227, 245)
        Me.tbNowMpptAmps10.Name = "tbNowMpptAmps10"
        Me.tbNowMpptAmps10.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps10.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps10, "Now MPPT Amps 10")
        'tbNowMpptAmps9
        Me.tbNowMpptAmps9.Location = New System.Drawing.Point(227, 220)
        Me.tbNowMpptAmps9.Name = "tbNowMpptAmps9"
        Me.tbNowMpptAmps9.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps9.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps9, "Now MPPT Amps 9")
        'tbNowMpptAmps8
        Me.tbNowMpptAmps8.Location = New System.Drawing.Point(227, 195)
        Me.tbNowMpptAmps8.Name = "tbNowMpptAmps8"
        Me.tbNowMpptAmps8.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps8.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps8, "Now MPPT Amps 8")
        'tbNowMpptAmps7
        Me.tbNowMpptAmps7.Location = New System.Drawing.Point(227, 170)
        Me.tbNowMpptAmps7.Name = "tbNowMpptAmps7"
        Me.tbNowMpptAmps7.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps7.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps7, "Now MPPT Amps 7")
        'tbNowMpptAmps6
        Me.tbNowMpptAmps6.Location = New System.Drawing.Point(227, 145)
        Me.tbNowMpptAmps6.Name = "tbNowMpptAmps6"
        Me.tbNowMpptAmps6.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps6.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps6, "Now MPPT Amps 6")
        'tbNowMpptAmps1
        Me.tbNowMpptAmps1.Location = New System.Drawing.Point(227, 20)
        Me.tbNowMpptAmps1.Name = "tbNowMpptAmps1"
        Me.tbNowMpptAmps1.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptAmps1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbNowMpptAmps1, "Now MPPT Amps 1")
        'lblNowMpptPower1
        Me.lblNowMpptPower1.AutoSize = True
        Me.lblNowMpptPower1.Location = New System.Drawing.Point(8, 23)
        Me.lblNowMpptPower1.Name = "lblNowMpptPower1"
        Me.lblNowMpptPower1.Text = "Now MPPT Power 1"
        'lblNowMpptPower10
        Me.lblNowMpptPower10.AutoSize = True
        Me.lblNowMpptPower10.Location = New System.Drawing.Point(8, 248)
        Me.lblNowMpptPower10.Name = "lblNowMpptPower10"
        Me.lblNowMpptPower10.Text = "Now MPPT Power 10"
        'lblNowMpptPower2
        Me.lblNowMpptPower2.AutoSize = True
        Me.lblNowMpptPower2.Location = New System.Drawing.Point(8, 48)
        Me.lblNowMpptPower2.Name = "lblNowMpptPower2"
        Me.lblNowMpptPower2.Text = "Now MPPT Power 2"
        'lblNowMpptPower3
        Me.lblNowMpptPower3.AutoSize = True
        Me.lblNowMpptPower3.Location = New System.Drawing.Point(8, 73)
        Me.lblNowMpptPower3.Name = "lblNowMpptPower3"
        Me.lblNowMpptPower3.Text = "Now MPPT Power 3"
        'lblNowMpptPower4
        Me.lblNowMpptPower4.AutoSize = True
        Me.lblNowMpptPower4.Location = New System.Drawing.Point(8, 98)
        Me.lblNowMpptPower4.Name = "lblNowMpptPower4"
        Me.lblNowMpptPower4.Text = "Now MPPT Power 4"
        'lblNowMpptPower5
        Me.lblNowMpptPower5.AutoSize = True
        Me.lblNowMpptPower5.Location = New System.Drawing.Point(8, 123)
        Me.lblNowMpptPower5.Name = "lblNowMpptPower5"
        Me.lblNowMpptPower5.Text = "Now MPPT Power 5"
        'lblNowMpptPower6
        Me.lblNowMpptPower6.AutoSize = True
        Me.lblNowMpptPower6.Location = New System.Drawing.Point(8, 148)
        Me.lblNowMpptPower6.Name = "lblNowMpptPower6"
        Me.lblNowMpptPower6.Text = "Now MPPT Power 6"
        'lblNowMpptPower7
        Me.lblNowMpptPower7.AutoSize = True
        Me.lblNowMpptPower7.Location = New System.Drawing.Point(8, 173)
        Me.lblNowMpptPower7.Name = "lblNowMpptPower7"
        Me.lblNowMpptPower7.Text = "Now MPPT Power 7"
        'lblNowMpptPower8
        Me.lblNowMpptPower8.AutoSize = True
        Me.lblNowMpptPower8.Location = New System.Drawing.Point(8, 198)
        Me.lblNowMpptPower8.Name = "lblNowMpptPower8"
        Me.lblNowMpptPower8.Text = "Now MPPT Power 8"
        'lblNowMpptPower9
        Me.lblNowMpptPower9.AutoSize = True
        Me.lblNowMpptPower9.Location = New System.Drawing.Point(8, 223)
        Me.lblNowMpptPower9.Name = "lblNowMpptPower9"
        Me.lblNowMpptPower9.Text = "Now MPPT Power 9"
        'tbNowMpptPower1
        Me.tbNowMpptPower1.Location = New System.Drawing.Point(131, 20)
        Me.tbNowMpptPower1.Name = "tbNowMpptPower1"
        Me.tbNowMpptPower1.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower1.TabIndex = 20
        'tbNowMpptPower10
        Me.tbNowMpptPower10.Location = New System.Drawing.Point(131, 245)
        Me.tbNowMpptPower10.Name = "tbNowMpptPower10"
        Me.tbNowMpptPower10.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower10.TabIndex = 21
        'tbNowMpptPower2
        Me.tbNowMpptPower2.Location = New System.Drawing.Point(131, 45)
        Me.tbNowMpptPower2.Name = "tbNowMpptPower2"
        Me.tbNowMpptPower2.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower2.TabIndex = 22
        'tbNowMpptPower3
        Me.tbNowMpptPower3.Location = New System.Drawing.Point(131, 70)
        Me.tbNowMpptPower3.Name = "tbNowMpptPower3"
        Me.tbNowMpptPower3.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower3.TabIndex = 23
        'tbNowMpptPower4
        Me.tbNowMpptPower4.Location = New System.Drawing.Point(131, 95)
        Me.tbNowMpptPower4.Name = "tbNowMpptPower4"
        Me.tbNowMpptPower4.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower4.TabIndex = 24
        'tbNowMpptPower5
        Me.tbNowMpptPower5.Location = New System.Drawing.Point(131, 120)
        Me.tbNowMpptPower5.Name = "tbNowMpptPower5"
        Me.tbNowMpptPower5.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower5.TabIndex = 25
        'tbNowMpptPower6
        Me.tbNowMpptPower6.Location = New System.Drawing.Point(131, 145)
        Me.tbNowMpptPower6.Name = "tbNowMpptPower6"
        Me.tbNowMpptPower6.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower6.TabIndex = 26
        'tbNowMpptPower7
        Me.tbNowMpptPower7.Location = New System.Drawing.Point(131, 170)
        Me.tbNowMpptPower7.Name = "tbNowMpptPower7"
        Me.tbNowMpptPower7.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower7.TabIndex = 27
        'tbNowMpptPower8
        Me.tbNowMpptPower8.Location = New System.Drawing.Point(131, 195)
        Me.tbNowMpptPower8.Name = "tbNowMpptPower8"
        Me.tbNowMpptPower8.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower8.TabIndex = 28
        'tbNowMpptPower9
        Me.tbNowMpptPower9.Location = New System.Drawing.Point(131, 220)
        Me.tbNowMpptPower9.Name = "tbNowMpptPower9"
        Me.tbNowMpptPower9.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptPower9.TabIndex = 29
        'tbNowMpptTotalCapacity
        Me.tbNowMpptTotalCapacity.Location = New System.Drawing.Point(227, 270)
        Me.tbNowMpptTotalCapacity.Name = "tbNowMpptTotalCapacity"
        Me.tbNowMpptTotalCapacity.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptTotalCapacity.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.tbNowMpptTotalCapacity, "Now MPPT Total Capacity")
        'tbNowMpptTotalPower
        Me.tbNowMpptTotalPower.Location = New System.Drawing.Point(131, 270)
        Me.tbNowMpptTotalPower.Name = "tbNowMpptTotalPower"
        Me.tbNowMpptTotalPower.Size = New System.Drawing.Size(90, 20)
        Me.tbNowMpptTotalPower.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.tbNowMpptTotalPower, "Now MPPT Total Power")
        'gbNOW_InverterAC
        Me.gbNOW_InverterAC.Controls.Add(Me.tbACInverterPower)
        Me.gbNOW_InverterAC.Controls.Add(Me.tbACInverterRmsAmps)
        Me.gbNOW_InverterAC.Controls.Add(Me.tbACInverterRmsVolts)
        Me.gbNOW_InverterAC.Controls.Add(Me.tbACOutStatus)
        Me.gbNOW_InverterAC.Controls.Add(Me.tbInvFreq)
        Me.gbNOW_InverterAC.Controls.Add(Me.tbLoadAcPower)
        Me.gbNOW_InverterAC.Location = New System.Drawing.Point(445, 322)
        Me.gbNOW_InverterAC.Name = "gbNOW_InverterAC"
        Me.gbNOW_InverterAC.Size = New System.Drawing.Size(131, 173)
        Me.gbNOW_InverterAC.TabIndex = 5
        Me.gbNOW_InverterAC.Text = "NOW Inverter AC"
        'tbACInverterPower
        Me.tbACInverterPower.Location = New System.Drawing.Point(8, 20)
        Me.tbACInverterPower.Name = "tbACInverterPower"
        Me.tbACInverterPower.Size = New System.Drawing.Size(90, 20)
        Me.tbACInverterPower.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbACInverterPower, "AC Inverter Power")
        'tbACInverterRmsAmps
        Me.tbACInverterRmsAmps.Location = New System.Drawing.Point(8, 45)
        Me.tbACInverterRmsAmps.Name = "tbACInverterRmsAmps"
        Me.tbACInverterRmsAmps.Size = New System.Drawing.Size(90, 20)
        Me.tbACInverterRmsAmps.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbACInverterRmsAmps, "AC Inverter RMS Amps")
        'tbACInverterRmsVolts
        Me.tbACInverterRmsVolts.Location = New System.Drawing.Point(8, 70)
        Me.tbACInverterRmsVolts.Name = "tbACInverterRmsVolts"
        Me.tbACInverterRmsVolts.Size = New System.Drawing.Size(90, 20)
        Me.tbACInverterRmsVolts.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbACInverterRmsVolts, "AC Inverter RMS Volts")
        'tbACOutStatus
        Me.tbACOutStatus.Location = New System.Drawing.Point(8, 95)
        Me.tbACOutStatus.Name = "tbACOutStatus"
        Me.tbACOutStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbACOutStatus.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbACOutStatus, "AC Out Status")
        'tbInvFreq
        Me.tbInvFreq.Location = New System.Drawing.Point(8, 120)
        Me.tbInvFreq.Name = "tbInvFreq"
        Me.tbInvFreq.Size = New System.Drawing.Size(90, 20)
        Me.tbInvFreq.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbInvFreq, "Inv Freq")
        'tbLoadAcPower
        Me.tbLoadAcPower.Location = New System.Drawing.Point(8, 145)
        Me.tbLoadAcPower.Name = "tbLoadAcPower"
        Me.tbLoadAcPower.Size = New System.Drawing.Size(90, 20)
        Me.tbLoadAcPower.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbLoadAcPower, "Load AC Power")
        'lbl15MinBattLoad
        Me.lbl15MinBattLoad.AutoSize = True
        Me.lbl15MinBattLoad.Location = New System.Drawing.Point(3, 31)
        Me.lbl15MinBattLoad.Name = "lbl15MinBattLoad"
        Me.lbl15MinBattLoad.Text = "15 Min Battery Load"
        'lbl5MinBattLoad
        Me.lbl5MinBattLoad.AutoSize = True
        Me.lbl5MinBattLoad.Location = New System.Drawing.Point(3, 56)
        Me.lbl5MinBattLoad.Name = "lbl5MinBattLoad"
        Me.lbl5MinBattLoad.Text = "5 Min Battery Load"
        'lblACSourceStatus
        Me.lblACSourceStatus.AutoSize = True
        Me.lblACSourceStatus.Location = New System.Drawing.Point(3, 78)
        Me.lblACSourceStatus.Name = "lblACSourceStatus"
        Me.lblACSourceStatus.Text = "AC Source Status"
        'lblBatteryVolts
        Me.lblBatteryVolts.AutoSize = True
        Me.lblBatteryVolts.Location = New System.Drawing.Point(3, 99)
        Me.lblBatteryVolts.Name = "lblBatteryVolts"
        Me.lblBatteryVolts.Text = "Battery Volts"
        'lblBattSocPercent
        Me.lblBattSocPercent.AutoSize = True
        Me.lblBattSocPercent.Location = New System.Drawing.Point(3, 124)
        Me.lblBattSocPercent.Name = "lblBattSocPercent"
        Me.lblBattSocPercent.Text = "Battery SoC %"
        'lblChargeStatusNow
        Me.lblChargeStatusNow.AutoSize = True
        Me.lblChargeStatusNow.Location = New System.Drawing.Point(3, 149)
        Me.lblChargeStatusNow.Name = "lblChargeStatusNow"
        Me.lblChargeStatusNow.Text = "Charge Status Now"
        'lblDCBatteryCurrent
        Me.lblDCBatteryCurrent.AutoSize = True
        Me.lblDCBatteryCurrent.Location = New System.Drawing.Point(3, 174)
        Me.lblDCBatteryCurrent.Name = "lblDCBatteryCurrent"
        Me.lblDCBatteryCurrent.Text = "DC Battery Current"
        'lblDCCurrent
        Me.lblDCCurrent.AutoSize = True
        Me.lblDCCurrent.Location = New System.Drawing.Point(3, 199)
        Me.lblDCCurrent.Name = "lblDCCurrent"
        Me.lblDCCurrent.Text = "DC Current"
        'lblGeneratorRunningReason
        Me.lblGeneratorRunningReason.AutoSize = True
        Me.lblGeneratorRunningReason.Location = New System.Drawing.Point(3, 224)
        Me.lblGeneratorRunningReason.Name = "lblGeneratorRunningReason"
        Me.lblGeneratorRunningReason.Text = "Generator Running Reason"
        'lblGeneratorStartReason
        Me.lblGeneratorStartReason.AutoSize = True
        Me.lblGeneratorStartReason.Location = New System.Drawing.Point(3, 249)
        Me.lblGeneratorStartReason.Name = "lblGeneratorStartReason"
        Me.lblGeneratorStartReason.Text = "Generator Start Reason"
        'lblGeneratorStatusFromLed
        Me.lblGeneratorStatusFromLed.AutoSize = True
        Me.lblGeneratorStatusFromLed.Location = New System.Drawing.Point(3, 274)
        Me.lblGeneratorStatusFromLed.Name = "lblGeneratorStatusFromLed"
        Me.lblGeneratorStatusFromLed.Text = "Generator Status From Led"
        'lblShunt1CurrentAndPower_InDataDispTab
        Me.lblShunt1CurrentAndPower_InDataDispTab.AutoSize = True
        Me.lblShunt1CurrentAndPower_InDataDispTab.Location = New System.Drawing.Point(3, 296)
        Me.lblShunt1CurrentAndPower_InDataDispTab.Name = "lblShunt1CurrentAndPower_InDataDispTab"
        Me.lblShunt1CurrentAndPower_InDataDispTab.Text = "Shunt 1 Current And Power"
        'lblShunt2CurrentAndPower_InDataDispTab
        Me.lblShunt2CurrentAndPower_InDataDispTab.AutoSize = True
        Me.lblShunt2CurrentAndPower_InDataDispTab.Location = New System.Drawing.Point(378, 3)
        Me.lblShunt2CurrentAndPower_InDataDispTab.Name = "lblShunt2CurrentAndPower_InDataDispTab"
        Me.lblShunt2CurrentAndPower_InDataDispTab.Text = "Shunt 2 Current And Power"
        'tb15MinBattLoad
        Me.tb15MinBattLoad.Location = New System.Drawing.Point(178, 28)
        Me.tb15MinBattLoad.Name = "tb15MinBattLoad"
        Me.tb15MinBattLoad.Size = New System.Drawing.Size(90, 20)
        Me.tb15MinBattLoad.TabIndex = 19
        'tb5MinBattLoad
        Me.tb5MinBattLoad.Location = New System.Drawing.Point(178, 53)
        Me.tb5MinBattLoad.Name = "tb5MinBattLoad"
        Me.tb5MinBattLoad.Size = New System.Drawing.Size(90, 20)
        Me.tb5MinBattLoad.TabIndex = 20
        'tbACGeneratorPower
        Me.tbACGeneratorPower.Location = New System.Drawing.Point(378, 21)
        Me.tbACGeneratorPower.Name = "tbACGeneratorPower"
        Me.tbACGeneratorPower.Size = New System.Drawing.Size(90, 20)
        Me.tbACGeneratorPower.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.tbACGeneratorPower, "AC Generator Power")
        'tbACGeneratorPower5minAvg
        Me.tbACGeneratorPower5minAvg.Location = New System.Drawing.Point(378, 46)
        Me.tbACGeneratorPower5minAvg.Name = "tbACGeneratorPower5minAvg"
        Me.tbACGeneratorPower5minAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACGeneratorPower5minAvg.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.tbACGeneratorPower5minAvg, "AC Generator Power 5min Average")
        'tbACGeneratorRmsAmps
        Me.tbACGeneratorRmsAmps.Location = New System.Drawing.Point(378, 71)
        Me.tbACGeneratorRmsAmps.Name = "tbACGeneratorRmsAmps"
        Me.tbACGeneratorRmsAmps.Size = New System.Drawing.Size(90, 20)
        Me.tbACGeneratorRmsAmps.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.tbACGeneratorRmsAmps, "AC Generator RMS Amps")
        'tbACGeneratorRmsVolts
        Me.tbACGeneratorRmsVolts.Location = New System.Drawing.Point(378, 96)
        Me.tbACGeneratorRmsVolts.Name = "tbACGeneratorRmsVolts"
        Me.tbACGeneratorRmsVolts.Size = New System.Drawing.Size(90, 20)
        Me.tbACGeneratorRmsVolts.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.tbACGeneratorRmsVolts, "AC Generator RMS Volts")
        'tbAcSourceStatus
        Me.tbAcSourceStatus.Location = New System.Drawing.Point(378, 121)
        Me.tbAcSourceStatus.Name = "tbAcSourceStatus"
        Me.tbAcSourceStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbAcSourceStatus.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.tbAcSourceStatus, "AC Source Status")
        'tbBatteryVolts
        Me.tbBatteryVolts.Location = New System.Drawing.Point(178, 96)
        Me.tbBatteryVolts.Name = "tbBatteryVolts"
        Me.tbBatteryVolts.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryVolts.TabIndex = 26
        'tbBattSocPercent
        Me.tbBattSocPercent.Location = New System.Drawing.Point(178, 121)
        Me.tbBattSocPercent.Name = "tbBattSocPercent"
        Me.tbBattSocPercent.Size = New System.Drawing.Size(90, 20)
        Me.tbBattSocPercent.TabIndex = 27
        'tbChargeStatusNow
        Me.tbChargeStatusNow.Location = New System.Drawing.Point(178, 146)
        Me.tbChargeStatusNow.Name = "tbChargeStatusNow"
        Me.tbChargeStatusNow.Size = New System.Drawing.Size(90, 20)
        Me.tbChargeStatusNow.TabIndex = 28
        'tbDCBatteryCurrent
        Me.tbDCBatteryCurrent.Location = New System.Drawing.Point(178, 171)
        Me.tbDCBatteryCurrent.Name = "tbDCBatteryCurrent"
        Me.tbDCBatteryCurrent.Size = New System.Drawing.Size(90, 20)
        Me.tbDCBatteryCurrent.TabIndex = 29
        'tbDCCurrent
        Me.tbDCCurrent.Location = New System.Drawing.Point(178, 196)
        Me.tbDCCurrent.Name = "tbDCCurrent"
        Me.tbDCCurrent.Size = New System.Drawing.Size(90, 20)
        Me.tbDCCurrent.TabIndex = 30
        'tbGeneratorRunningReason
        Me.tbGeneratorRunningReason.Location = New System.Drawing.Point(178, 221)
        Me.tbGeneratorRunningReason.Name = "tbGeneratorRunningReason"
        Me.tbGeneratorRunningReason.Size = New System.Drawing.Size(200, 20)
        Me.tbGeneratorRunningReason.TabIndex = 31
        'tbGeneratorStartReason
        Me.tbGeneratorStartReason.Location = New System.Drawing.Point(178, 246)
        Me.tbGeneratorStartReason.Name = "tbGeneratorStartReason"
        Me.tbGeneratorStartReason.Size = New System.Drawing.Size(200, 20)
        Me.tbGeneratorStartReason.TabIndex = 32
        'tbGeneratorStatusFromLed
        Me.tbGeneratorStatusFromLed.Location = New System.Drawing.Point(178, 271)
        Me.tbGeneratorStatusFromLed.Name = "tbGeneratorStatusFromLed"
        Me.tbGeneratorStatusFromLed.Size = New System.Drawing.Size(90, 20)
        Me.tbGeneratorStatusFromLed.TabIndex = 33
        'tbInputACHz
        Me.tbInputACHz.Location = New System.Drawing.Point(378, 146)
        Me.tbInputACHz.Name = "tbInputACHz"
        Me.tbInputACHz.Size = New System.Drawing.Size(90, 20)
        Me.tbInputACHz.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.tbInputACHz, "Input AC Hz")
        'tbMaxAvailableInputkW
        Me.tbMaxAvailableInputkW.Location = New System.Drawing.Point(378, 171)
        Me.tbMaxAvailableInputkW.Name = "tbMaxAvailableInputkW"
        Me.tbMaxAvailableInputkW.Size = New System.Drawing.Size(90, 20)
        Me.tbMaxAvailableInputkW.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.tbMaxAvailableInputkW, "Max Available InputkW")
        'tbServiceRequiredReason
        Me.tbServiceRequiredReason.Location = New System.Drawing.Point(378, 196)
        Me.tbServiceRequiredReason.Name = "tbServiceRequiredReason"
        Me.tbServiceRequiredReason.Size = New System.Drawing.Size(200, 20)
        Me.tbServiceRequiredReason.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.tbServiceRequiredReason, "Service Required Reason")
        'tbShunt1Amps
        Me.tbShunt1Amps.Location = New System.Drawing.Point(378, 221)
        Me.tbShunt1Amps.Name = "tbShunt1Amps"
        Me.tbShunt1Amps.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1Amps.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.tbShunt1Amps, "Shunt 1 Amps")
        'tbShunt1Power
        Me.tbShunt1Power.Location = New System.Drawing.Point(378, 246)
        Me.tbShunt1Power.Name = "tbShunt1Power"
        Me.tbShunt1Power.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1Power.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.tbShunt1Power, "Shunt 1 Power")
        'tbShunt2Amps
        Me.tbShunt2Amps.Location = New System.Drawing.Point(378, 271)
        Me.tbShunt2Amps.Name = "tbShunt2Amps"
        Me.tbShunt2Amps.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2Amps.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.tbShunt2Amps, "Shunt 2 Amps")
        'tbShunt2Power
        Me.tbShunt2Power.Location = New System.Drawing.Point(378, 296)
        Me.tbShunt2Power.Name = "tbShunt2Power"
        Me.tbShunt2Power.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2Power.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.tbShunt2Power, "Shunt 2 Power")
        Me.gbNOW_InverterAC.ResumeLayout(False)
        Me.gbNOW_InverterAC.PerformLayout()
        Me.gbNow_DcSolar.ResumeLayout(False)
        Me.gbNow_DcSolar.PerformLayout()
        Me.gbNow_ACSolar.ResumeLayout(False)
        Me.gbNow_ACSolar.PerformLayout()
        Me.gbNow_SystemRegulationStatus.ResumeLayout(False)
        Me.gbNow_SystemRegulationStatus.PerformLayout()
        Me.tabNow.ResumeLayout(False)
        Me.tabNow.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabDCHistory page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabDCHistory()
        Me.tabDCHistory.SuspendLayout()
        Me.PanelDcHistory.SuspendLayout()
        Me.gbDCHistory_DCInverterEnergy_YTD.SuspendLayout()
        Me.gbDCHistory_HoursOfFloat.SuspendLayout()
        Me.gbDCHistory_HoursOfFloat_YTD.SuspendLayout()
        Me.gbDCHistory_BatteryInputEnergy.SuspendLayout()
        Me.gbDCHistory_BatteryOutputEnergy.SuspendLayout()
        Me.gbShunt1EnergyHistory_InDataDispTab.SuspendLayout()
        Me.gbShunt2EnergyHistory_InDataDispTab.SuspendLayout()
        Me.gbDCHistory_DCInverterEnergy.SuspendLayout()
        Me.gbDCHistory_DCInverterEnergy_Resettable.SuspendLayout()
        Me.gbDCHistory_DCEnergyTotals.SuspendLayout()
        'tabDCHistory
        Me.tabDCHistory.Controls.Add(Me.PanelDcHistory)
        Me.tabDCHistory.Location = New System.Drawing.Point(4, 22)
        Me.tabDCHistory.Name = "tabDCHistory"
        Me.tabDCHistory.Size = New System.Drawing.Size(984, 602)
        Me.tabDCHistory.Text = "DC History"
        'PanelDcHistory
        Me.PanelDcHistory.AutoScroll = True
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_DCInverterEnergy_YTD)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_HoursOfFloat)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_HoursOfFloat_YTD)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_BatteryInputEnergy)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_BatteryOutputEnergy)
        Me.PanelDcHistory.Controls.Add(Me.gbShunt1EnergyHistory_InDataDispTab)
        Me.PanelDcHistory.Controls.Add(Me.gbShunt2EnergyHistory_InDataDispTab)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_DCInverterEnergy)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_DCInverterEnergy_Resettable)
        Me.PanelDcHistory.Controls.Add(Me.gbDCHistory_DCEnergyTotals)
        Me.PanelDcHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDcHistory.Location = New System.Drawing.Point(0, 0)
        Me.PanelDcHistory.Name = "PanelDcHistory"
        Me.PanelDcHistory.Size = New System.Drawing.Size(984, 602)
        Me.PanelDcHistory.TabIndex = 0
        'gbDCHistory_DCInverterEnergy_YTD
        Me.gbDCHistory_DCInverterEnergy_YTD.Controls.Add(Me.lblYearStartingOn0)
        Me.gbDCHistory_DCInverterEnergy_YTD.Controls.Add(Me.Label80)
        Me.gbDCHistory_DCInverterEnergy_YTD.Controls.Add(Me.tbInverterDCkWhYearAccAvg)
        Me.gbDCHistory_DCInverterEnergy_YTD.Controls.Add(Me.lblInverterDCkWhYearAccAvg)
        Me.gbDCHistory_DCInverterEnergy_YTD.Controls.Add(Me.tbInverterDCkWhYearAcc)
        Me.gbDCHistory_DCInverterEnergy_YTD.Controls.Add(Me.lblInverterDCkWhYearAcc)
        Me.gbDCHistory_DCInverterEnergy_YTD.Location = New System.Drawing.Point(3, 3)
        Me.gbDCHistory_DCInverterEnergy_YTD.Name = "gbDCHistory_DCInverterEnergy_YTD"
        Me.gbDCHistory_DCInverterEnergy_YTD.Size = New System.Drawing.Size(344, 84)
        Me.gbDCHistory_DCInverterEnergy_YTD.TabIndex = 0
        Me.gbDCHistory_DCInverterEnergy_YTD.Text = "DC History DC Inverter Energy YTD"
        'lblYearStartingOn0
        Me.lblYearStartingOn0.AutoSize = True
        Me.lblYearStartingOn0.Location = New System.Drawing.Point(8, 20)
        Me.lblYearStartingOn0.Name = "lblYearStartingOn0"
        Me.lblYearStartingOn0.Text = "Year Starting On 0"
        'Label80
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(3, 3)
        Me.Label80.Name = "Label80"
        Me.Label80.Visible = False
        'tbInverterDCkWhYearAccAvg
        Me.tbInverterDCkWhYearAccAvg.Location = New System.Drawing.Point(150, 38)
        Me.tbInverterDCkWhYearAccAvg.Name = "tbInverterDCkWhYearAccAvg"
        Me.tbInverterDCkWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhYearAccAvg.TabIndex = 2
        'lblInverterDCkWhYearAccAvg
        Me.lblInverterDCkWhYearAccAvg.AutoSize = True
        Me.lblInverterDCkWhYearAccAvg.Location = New System.Drawing.Point(8, 63)
        Me.lblInverterDCkWhYearAccAvg.Name = "lblInverterDCkWhYearAccAvg"
        Me.lblInverterDCkWhYearAccAvg.Text = "Inverter DC kWh Year Average"
        'tbInverterDCkWhYearAcc
        Me.tbInverterDCkWhYearAcc.Location = New System.Drawing.Point(246, 38)
        Me.tbInverterDCkWhYearAcc.Name = "tbInverterDCkWhYearAcc"
        Me.tbInverterDCkWhYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhYearAcc.TabIndex = 4
        'lblInverterDCkWhYearAcc
        Me.lblInverterDCkWhYearAcc.AutoSize = True
        Me.lblInverterDCkWhYearAcc.Location = New System.Drawing.Point(8, 41)
        Me.lblInverterDCkWhYearAcc.Name = "lblInverterDCkWhYearAcc"
        Me.lblInverterDCkWhYearAcc.Text = "Inverter DC kWh Year"
        'gbDCHistory_HoursOfFloat
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrs30DayAccAvg)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrs365DayAccAvg)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.lblFloatHrs365DayAccAvg)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.lblFloatHrs30DayAccAvg)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrs7DayAccAvg)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.lblFloatHrs7DayAccAvg)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrs30DayAcc)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrs365DayAcc)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrs7DayAcc)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrsAcc)
        Me.gbDCHistory_HoursOfFloat.Controls.Add(Me.tbFloatHrsPreviousAcc)
        Me.gbDCHistory_HoursOfFloat.Location = New System.Drawing.Point(347, 3)
        Me.gbDCHistory_HoursOfFloat.Name = "gbDCHistory_HoursOfFloat"
        Me.gbDCHistory_HoursOfFloat.Size = New System.Drawing.Size(202, 202)
        Me.gbDCHistory_HoursOfFloat.TabIndex = 1
        Me.gbDCHistory_HoursOfFloat.Text = "DC History Hours Of Float"
        'tbFloatHrs30DayAccAvg
        Me.tbFloatHrs30DayAccAvg.Location = New System.Drawing.Point(8, 20)
        Me.tbFloatHrs30DayAccAvg.Name = "tbFloatHrs30DayAccAvg"
        Me.tbFloatHrs30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrs30DayAccAvg.TabIndex = 0
        'tbFloatHrs365DayAccAvg
        Me.tbFloatHrs365DayAccAvg.Location = New System.Drawing.Point(8, 45)
        Me.tbFloatHrs365DayAccAvg.Name = "tbFloatHrs365DayAccAvg"
        Me.tbFloatHrs365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrs365DayAccAvg.TabIndex = 1
        'lblFloatHrs365DayAccAvg
        Me.lblFloatHrs365DayAccAvg.AutoSize = True
        Me.lblFloatHrs365DayAccAvg.Location = New System.Drawing.Point(8, 70)
        Me.lblFloatHrs365DayAccAvg.Name = "lblFloatHrs365DayAccAvg"
        Me.lblFloatHrs365DayAccAvg.Text = "Float Hours 365 Day Average"
        'lblFloatHrs30DayAccAvg
        Me.lblFloatHrs30DayAccAvg.AutoSize = True
        Me.lblFloatHrs30DayAccAvg.Location = New System.Drawing.Point(8, 88)
        Me.lblFloatHrs30DayAccAvg.Name = "lblFloatHrs30DayAccAvg"
        Me.lblFloatHrs30DayAccAvg.Text = "Float Hours 30 Day Average"
        'tbFloatHrs7DayAccAvg
        Me.tbFloatHrs7DayAccAvg.Location = New System.Drawing.Point(8, 106)
        Me.tbFloatHrs7DayAccAvg.Name = "tbFloatHrs7DayAccAvg"
        Me.tbFloatHrs7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrs7DayAccAvg.TabIndex = 4
        'lblFloatHrs7DayAccAvg
        Me.lblFloatHrs7DayAccAvg.AutoSize = True
        Me.lblFloatHrs7DayAccAvg.Location = New System.Drawing.Point(8, 131)
        Me.lblFloatHrs7DayAccAvg.Name = "lblFloatHrs7DayAccAvg"
        Me.lblFloatHrs7DayAccAvg.Text = "Float Hours 7 Day Average"
        'tbFloatHrs30DayAcc
        Me.tbFloatHrs30DayAcc.Location = New System.Drawing.Point(104, 20)
        Me.tbFloatHrs30DayAcc.Name = "tbFloatHrs30DayAcc"
        Me.tbFloatHrs30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrs30DayAcc.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbFloatHrs30DayAcc, "Float Hours 30 Day")
        'tbFloatHrs365DayAcc
        Me.tbFloatHrs365DayAcc.Location = New System.Drawing.Point(104, 45)
        Me.tbFloatHrs365DayAcc.Name = "tbFloatHrs365DayAcc"
        Me.tbFloatHrs365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrs365DayAcc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbFloatHrs365DayAcc, "Float Hours 365 Day")
        'tbFloatHrs7DayAcc
        Me.tbFloatHrs7DayAcc.Location = New System.Drawing.Point(104, 106)
        Me.tbFloatHrs7DayAcc.Name = "tbFloatHrs7DayAcc"
        Me.tbFloatHrs7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrs7DayAcc.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbFloatHrs7DayAcc, "Float Hours 7 Day")
        'tbFloatHrsAcc
        Me.tbFloatHrsAcc.Location = New System.Drawing.Point(8, 149)
        Me.tbFloatHrsAcc.Name = "tbFloatHrsAcc"
        Me.tbFloatHrsAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrsAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbFloatHrsAcc, "Float Hours")
        'tbFloatHrsPreviousAcc
        Me.tbFloatHrsPreviousAcc.Location = New System.Drawing.Point(8, 174)
        Me.tbFloatHrsPreviousAcc.Name = "tbFloatHrsPreviousAcc"
        Me.tbFloatHrsPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrsPreviousAcc.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbFloatHrsPreviousAcc, "Float Hours Previous")
        'gbDCHistory_HoursOfFloat_YTD
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.lblYearStartingOn5)
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.Label849)
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.tbFloatHrsYearAccAvg)
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.lblFloatHrsYearAccAvg)
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.tbFloatHrsYearAcc)
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.lblFloatHrsYearAcc)
        Me.gbDCHistory_HoursOfFloat_YTD.Controls.Add(Me.Label482)
        Me.gbDCHistory_HoursOfFloat_YTD.Location = New System.Drawing.Point(549, 3)
        Me.gbDCHistory_HoursOfFloat_YTD.Name = "gbDCHistory_HoursOfFloat_YTD"
        Me.gbDCHistory_HoursOfFloat_YTD.Size = New System.Drawing.Size(318, 84)
        Me.gbDCHistory_HoursOfFloat_YTD.TabIndex = 2
        Me.gbDCHistory_HoursOfFloat_YTD.Text = "DC History Hours Of Float YTD"
        'lblYearStartingOn5
        Me.lblYearStartingOn5.AutoSize = True
        Me.lblYearStartingOn5.Location = New System.Drawing.Point(8, 20)
        Me.lblYearStartingOn5.Name = "lblYearStartingOn5"
        Me.lblYearStartingOn5.Text = "Year Starting On 5"
        'Label849
        Me.Label849.AutoSize = True
        Me.Label849.Location = New System.Drawing.Point(3, 3)
        Me.Label849.Name = "Label849"
        Me.Label849.Visible = False
        'tbFloatHrsYearAccAvg
        Me.tbFloatHrsYearAccAvg.Location = New System.Drawing.Point(124, 38)
        Me.tbFloatHrsYearAccAvg.Name = "tbFloatHrsYearAccAvg"
        Me.tbFloatHrsYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrsYearAccAvg.TabIndex = 2
        'lblFloatHrsYearAccAvg
        Me.lblFloatHrsYearAccAvg.AutoSize = True
        Me.lblFloatHrsYearAccAvg.Location = New System.Drawing.Point(8, 63)
        Me.lblFloatHrsYearAccAvg.Name = "lblFloatHrsYearAccAvg"
        Me.lblFloatHrsYearAccAvg.Text = "Float Hours Year Average"
        'tbFloatHrsYearAcc
        Me.tbFloatHrsYearAcc.Location = New System.Drawing.Point(220, 38)
        Me.tbFloatHrsYearAcc.Name = "tbFloatHrsYearAcc"
        Me.tbFloatHrsYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbFloatHrsYearAcc.TabIndex = 4
        'lblFloatHrsYearAcc
        Me.lblFloatHrsYearAcc.AutoSize = True
        Me.lblFloatHrsYearAcc.Location = New System.Drawing.Point(8, 41)
        Me.lblFloatHrsYearAcc.Name = "lblFloatHrsYearAcc"
        Me.lblFloatHrsYearAcc.Text = "Float Hours Year"
        'Label482
        Me.Label482.AutoSize = True
        Me.Label482.Location = New System.Drawing.Point(3, 3)
        Me.Label482.Name = "Label482"
        Me.Label482.Visible = False
        'gbDCHistory_BatteryInputEnergy
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.btnResetBattInEnergy)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.lblBattInkWhDateofReset)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.lblYearStartingOn1)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWH30DayAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWH30DayAccAvg)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWH365DayAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWH365DayAccAvg)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWH7DayAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWH7DayAccAvg)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWHPreviousAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWHResetableAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWHResetableAccAvg)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWHTotalAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWHYearAcc)
        Me.gbDCHistory_BatteryInputEnergy.Controls.Add(Me.tbBattInKWHYearAccAvg)
        Me.gbDCHistory_BatteryInputEnergy.Location = New System.Drawing.Point(3, 93)
        Me.gbDCHistory_BatteryInputEnergy.Name = "gbDCHistory_BatteryInputEnergy"
        Me.gbDCHistory_BatteryInputEnergy.Size = New System.Drawing.Size(237, 262)
        Me.gbDCHistory_BatteryInputEnergy.TabIndex = 3
        Me.gbDCHistory_BatteryInputEnergy.Text = "DC History Battery Input Energy"
        'btnResetBattInEnergy
        Me.btnResetBattInEnergy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetBattInEnergy.Name = "btnResetBattInEnergy"
        Me.btnResetBattInEnergy.Size = New System.Drawing.Size(170, 23)
        Me.btnResetBattInEnergy.TabIndex = 0
        Me.btnResetBattInEnergy.Text = "Reset Battery In Energy"
        'lblBattInkWhDateofReset
        Me.lblBattInkWhDateofReset.AutoSize = True
        Me.lblBattInkWhDateofReset.Location = New System.Drawing.Point(8, 48)
        Me.lblBattInkWhDateofReset.Name = "lblBattInkWhDateofReset"
        Me.lblBattInkWhDateofReset.Text = "Battery In kWh Date of Reset"
        'lblYearStartingOn1
        Me.lblYearStartingOn1.AutoSize = True
        Me.lblYearStartingOn1.Location = New System.Drawing.Point(8, 66)
        Me.lblYearStartingOn1.Name = "lblYearStartingOn1"
        Me.lblYearStartingOn1.Text = "Year Starting On 1"
        'tbBattInKWH30DayAcc
        Me.tbBattInKWH30DayAcc.Location = New System.Drawing.Point(8, 84)
        Me.tbBattInKWH30DayAcc.Name = "tbBattInKWH30DayAcc"
        Me.tbBattInKWH30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWH30DayAcc.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbBattInKWH30DayAcc, "Battery In kWh 30 Day")
        'tbBattInKWH30DayAccAvg
        Me.tbBattInKWH30DayAccAvg.Location = New System.Drawing.Point(104, 84)
        Me.tbBattInKWH30DayAccAvg.Name = "tbBattInKWH30DayAccAvg"
        Me.tbBattInKWH30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWH30DayAccAvg.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbBattInKWH30DayAccAvg, "Battery In kWh 30 Day Average")
        'tbBattInKWH365DayAcc
        Me.tbBattInKWH365DayAcc.Location = New System.Drawing.Point(8, 109)
        Me.tbBattInKWH365DayAcc.Name = "tbBattInKWH365DayAcc"
        Me.tbBattInKWH365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWH365DayAcc.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbBattInKWH365DayAcc, "Battery In kWh 365 Day")
        'tbBattInKWH365DayAccAvg
        Me.tbBattInKWH365DayAccAvg.Location = New System.Drawing.Point(104, 109)
        Me.tbBattInKWH365DayAccAvg.Name = "tbBattInKWH365DayAccAvg"
        Me.tbBattInKWH365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWH365DayAccAvg.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbBattInKWH365DayAccAvg, "Battery In kWh 365 Day Average")
        'tbBattInKWH7DayAcc
        Me.tbBattInKWH7DayAcc.Location = New System.Drawing.Point(8, 134)
        Me.tbBattInKWH7DayAcc.Name = "tbBattInKWH7DayAcc"
        Me.tbBattInKWH7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWH7DayAcc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbBattInKWH7DayAcc, "Battery In kWh 7 Day")
        'tbBattInKWH7DayAccAvg
        Me.tbBattInKWH7DayAccAvg.Location = New System.Drawing.Point(104, 134)
        Me.tbBattInKWH7DayAccAvg.Name = "tbBattInKWH7DayAccAvg"
        Me.tbBattInKWH7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWH7DayAccAvg.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbBattInKWH7DayAccAvg, "Battery In kWh 7 Day Average")
        'tbBattInKWHPreviousAcc
        Me.tbBattInKWHPreviousAcc.Location = New System.Drawing.Point(8, 159)
        Me.tbBattInKWHPreviousAcc.Name = "tbBattInKWHPreviousAcc"
        Me.tbBattInKWHPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWHPreviousAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbBattInKWHPreviousAcc, "Battery In kWh Previous")
        'tbBattInKWHResetableAcc
        Me.tbBattInKWHResetableAcc.Location = New System.Drawing.Point(8, 184)
        Me.tbBattInKWHResetableAcc.Name = "tbBattInKWHResetableAcc"
        Me.tbBattInKWHResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWHResetableAcc.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbBattInKWHResetableAcc, "Battery In kWh Resettable")
        'tbBattInKWHResetableAccAvg
        Me.tbBattInKWHResetableAccAvg.Location = New System.Drawing.Point(104, 184)
        Me.tbBattInKWHResetableAccAvg.Name = "tbBattInKWHResetableAccAvg"
        Me.tbBattInKWHResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWHResetableAccAvg.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbBattInKWHResetableAccAvg, "Battery In kWh Resettable Average")
        'tbBattInKWHTotalAcc
        Me.tbBattInKWHTotalAcc.Location = New System.Drawing.Point(8, 209)
        Me.tbBattInKWHTotalAcc.Name = "tbBattInKWHTotalAcc"
        Me.tbBattInKWHTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWHTotalAcc.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbBattInKWHTotalAcc, "Battery In kWh Total")
        'tbBattInKWHYearAcc
        Me.tbBattInKWHYearAcc.Location = New System.Drawing.Point(8, 234)
        Me.tbBattInKWHYearAcc.Name = "tbBattInKWHYearAcc"
        Me.tbBattInKWHYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWHYearAcc.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbBattInKWHYearAcc, "Battery In kWh Year")
        'tbBattInKWHYearAccAvg
        Me.tbBattInKWHYearAccAvg.Location = New System.Drawing.Point(104, 234)
        Me.tbBattInKWHYearAccAvg.Name = "tbBattInKWHYearAccAvg"
        Me.tbBattInKWHYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattInKWHYearAccAvg.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbBattInKWHYearAccAvg, "Battery In kWh Year Average")
        'gbDCHistory_BatteryOutputEnergy
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.btnResetBattOutEnergy)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.lblBattOutkWhDateofReset)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.lblYearStartingOn2)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWH30DayAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWH30DayAccAvg)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWH365DayAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWH365DayAccAvg)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWH7DayAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWH7DayAccAvg)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWHPreviousAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWHResetableAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWHResetableAccAvg)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWHTotalAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWHYearAcc)
        Me.gbDCHistory_BatteryOutputEnergy.Controls.Add(Me.tbBattOutKWHYearAccAvg)
        Me.gbDCHistory_BatteryOutputEnergy.Location = New System.Drawing.Point(549, 93)
        Me.gbDCHistory_BatteryOutputEnergy.Name = "gbDCHistory_BatteryOutputEnergy"
        Me.gbDCHistory_BatteryOutputEnergy.Size = New System.Drawing.Size(244, 262)
        Me.gbDCHistory_BatteryOutputEnergy.TabIndex = 4
        Me.gbDCHistory_BatteryOutputEnergy.Text = "DC History Battery Output Energy"
        'btnResetBattOutEnergy
        Me.btnResetBattOutEnergy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetBattOutEnergy.Name = "btnResetBattOutEnergy"
        Me.btnResetBattOutEnergy.Size = New System.Drawing.Size(177, 23)
        Me.btnResetBattOutEnergy.TabIndex = 0
        Me.btnResetBattOutEnergy.Text = "Reset Battery Out Energy"
        'lblBattOutkWhDateofReset
        Me.lblBattOutkWhDateofReset.AutoSize = True
        Me.lblBattOutkWhDateofReset.Location = New System.Drawing.Point(8, 48)
        Me.lblBattOutkWhDateofReset.Name = "lblBattOutkWhDateofReset"
        Me.lblBattOutkWhDateofReset.Text = "Battery Out kWh Date of Reset"
        'lblYearStartingOn2
        Me.lblYearStartingOn2.AutoSize = True
        Me.lblYearStartingOn2.Location = New System.Drawing.Point(8, 66)
        Me.lblYearStartingOn2.Name = "lblYearStartingOn2"
        Me.lblYearStartingOn2.Text = "Year Starting On 2"
        'tbBattOutKWH30DayAcc
        Me.tbBattOutKWH30DayAcc.Location = New System.Drawing.Point(8, 84)
        Me.tbBattOutKWH30DayAcc.Name = "tbBattOutKWH30DayAcc"
        Me.tbBattOutKWH30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWH30DayAcc.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWH30DayAcc, "Battery Out kWh 30 Day")
        'tbBattOutKWH30DayAccAvg
        Me.tbBattOutKWH30DayAccAvg.Location = New System.Drawing.Point(104, 84)
        Me.tbBattOutKWH30DayAccAvg.Name = "tbBattOutKWH30DayAccAvg"
        Me.tbBattOutKWH30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWH30DayAccAvg.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWH30DayAccAvg, "Battery Out kWh 30 Day Average")
        'tbBattOutKWH365DayAcc
        Me.tbBattOutKWH365DayAcc.Location = New System.Drawing.Point(8, 109)
        Me.tbBattOutKWH365DayAcc.Name = "tbBattOutKWH365DayAcc"
        Me.tbBattOutKWH365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWH365DayAcc.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWH365DayAcc, "Battery Out kWh 365 Day")
        'tbBattOutKWH365DayAccAvg
        Me.tbBattOutKWH365DayAccAvg.Location = New System.Drawing.Point(104, 109)
        Me.tbBattOutKWH365DayAccAvg.Name = "tbBattOutKWH365DayAccAvg"
        Me.tbBattOutKWH365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWH365DayAccAvg.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWH365DayAccAvg, "Battery Out kWh 365 Day Average")
        'tbBattOutKWH7DayAcc
        Me.tbBattOutKWH7DayAcc.Location = New System.Drawing.Point(8, 134)
        Me.tbBattOutKWH7DayAcc.Name = "tbBattOutKWH7DayAcc"
        Me.tbBattOutKWH7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWH7DayAcc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWH7DayAcc, "Battery Out kWh 7 Day")
        'tbBattOutKWH7DayAccAvg
        Me.tbBattOutKWH7DayAccAvg.Location = New System.Drawing.Point(104, 134)
        Me.tbBattOutKWH7DayAccAvg.Name = "tbBattOutKWH7DayAccAvg"
        Me.tbBattOutKWH7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWH7DayAccAvg.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWH7DayAccAvg, "Battery Out kWh 7 Day Average")
        'tbBattOutKWHPreviousAcc
        Me.tbBattOutKWHPreviousAcc.Location = New System.Drawing.Point(8, 159)
        Me.tbBattOutKWHPreviousAcc.Name = "tbBattOutKWHPreviousAcc"
        Me.tbBattOutKWHPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWHPreviousAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWHPreviousAcc, "Battery Out kWh Previous")
        'tbBattOutKWHResetableAcc
        Me.tbBattOutKWHResetableAcc.Location = New System.Drawing.Point(8, 184)
        Me.tbBattOutKWHResetableAcc.Name = "tbBattOutKWHResetableAcc"
        Me.tbBattOutKWHResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWHResetableAcc.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWHResetableAcc, "Battery Out kWh Resettable")
        'tbBattOutKWHResetableAccAvg
        Me.tbBattOutKWHResetableAccAvg.Location = New System.Drawing.Point(104, 184)
        Me.tbBattOutKWHResetableAccAvg.Name = "tbBattOutKWHResetableAccAvg"
        Me.tbBattOutKWHResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWHResetableAccAvg.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWHResetableAccAvg, "Battery Out kWh Resettable Average")
        'tbBattOutKWHTotalAcc
        Me.tbBattOutKWHTotalAcc.Location = New System.Drawing.Point(8, 209)
        Me.tbBattOutKWHTotalAcc.Name = "tbBattOutKWHTotalAcc"
        Me.tbBattOutKWHTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWHTotalAcc.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWHTotalAcc, "Battery Out kWh Total")
        'tbBattOutKWHYearAcc
        Me.tbBattOutKWHYearAcc.Location = New System.Drawing.Point(8, 234)
        Me.tbBattOutKWHYearAcc.Name = "tbBattOutKWHYearAcc"
        Me.tbBattOutKWHYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWHYearAcc.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWHYearAcc, "Battery Out kWh Year")
        'tbBattOutKWHYearAccAvg
        Me.tbBattOutKWHYearAccAvg.Location = New System.Drawing.Point(104, 234)
        Me.tbBattOutKWHYearAccAvg.Name = "tbBattOutKWHYearAccAvg"
        Me.tbBattOutKWHYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBattOutKWHYearAccAvg.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbBattOutKWHYearAccAvg, "Battery Out kWh Year Average")
        'gbShunt1EnergyHistory_InDataDispTab
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.btnResetDCShunt1Energy)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.lblShunt1kWhDateofReset)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.lblYearStartingOn3)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWh30DayAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWh30DayAccAvg)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWh365DayAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWh365DayAccAvg)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWh7DayAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWh7DayAccAvg)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhPreviousAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhResetableAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhResetableAccAvg)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhTotalAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhYearAcc)
        Me.gbShunt1EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt1kWhYearAccAvg)
        Me.gbShunt1EnergyHistory_InDataDispTab.Location = New System.Drawing.Point(240, 211)
        Me.gbShunt1EnergyHistory_InDataDispTab.Name = "gbShunt1EnergyHistory_InDataDispTab"
        Me.gbShunt1EnergyHistory_InDataDispTab.Size = New System.Drawing.Size(202, 287)
        Me.gbShunt1EnergyHistory_InDataDispTab.TabIndex = 5
        Me.gbShunt1EnergyHistory_InDataDispTab.Text = "Shunt 1 Energy History"
        'btnResetDCShunt1Energy
        Me.btnResetDCShunt1Energy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetDCShunt1Energy.Name = "btnResetDCShunt1Energy"
        Me.btnResetDCShunt1Energy.Size = New System.Drawing.Size(170, 23)
        Me.btnResetDCShunt1Energy.TabIndex = 0
        Me.btnResetDCShunt1Energy.Text = "Reset DC Shunt 1 Energy"
        'lblShunt1kWhDateofReset
        Me.lblShunt1kWhDateofReset.AutoSize = True
        Me.lblShunt1kWhDateofReset.Location = New System.Drawing.Point(8, 48)
        Me.lblShunt1kWhDateofReset.Name = "lblShunt1kWhDateofReset"
        Me.lblShunt1kWhDateofReset.Text = "Shunt 1 kWh Date of Reset"
        'lblYearStartingOn3
        Me.lblYearStartingOn3.AutoSize = True
        Me.lblYearStartingOn3.Location = New System.Drawing.Point(8, 66)
        Me.lblYearStartingOn3.Name = "lblYearStartingOn3"
        Me.lblYearStartingOn3.Text = "Year Starting On 3"
        'tbShunt1kWh30DayAcc
        Me.tbShunt1kWh30DayAcc.Location = New System.Drawing.Point(8, 84)
        Me.tbShunt1kWh30DayAcc.Name = "tbShunt1kWh30DayAcc"
        Me.tbShunt1kWh30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWh30DayAcc.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWh30DayAcc, "Shunt 1 kWh 30 Day")
        'tbShunt1kWh30DayAccAvg
        Me.tbShunt1kWh30DayAccAvg.Location = New System.Drawing.Point(104, 84)
        Me.tbShunt1kWh30DayAccAvg.Name = "tbShunt1kWh30DayAccAvg"
        Me.tbShunt1kWh30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWh30DayAccAvg.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWh30DayAccAvg, "Shunt 1 kWh 30 Day Average")
        'tbShunt1kWh365DayAcc
        Me.tbShunt1kWh365DayAcc.Location = New System.Drawing.Point(8, 109)
        Me.tbShunt1kWh365DayAcc.Name = "tbShunt1kWh365DayAcc"
        Me.tbShunt1kWh365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWh365DayAcc.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWh365DayAcc, "Shunt 1 kWh 365 Day")
        'tbShunt1kWh365DayAccAvg
        Me.tbShunt1kWh365DayAccAvg.Location = New System.Drawing.Point(104, 109)
        Me.tbShunt1kWh365DayAccAvg.Name = "tbShunt1kWh365DayAccAvg"
        Me.tbShunt1kWh365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWh365DayAccAvg.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWh365DayAccAvg, "Shunt 1 kWh 365 Day Average")
        'tbShunt1kWh7DayAcc
        Me.tbShunt1kWh7DayAcc.Location = New System.Drawing.Point(8, 134)
        Me.tbShunt1kWh7DayAcc.Name = "tbShunt1kWh7DayAcc"
        Me.tbShunt1kWh7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWh7DayAcc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWh7DayAcc, "Shunt 1 kWh 7 Day")
        'tbShunt1kWh7DayAccAvg
        Me.tbShunt1kWh7DayAccAvg.Location = New System.Drawing.Point(104, 134)
        Me.tbShunt1kWh7DayAccAvg.Name = "tbShunt1kWh7DayAccAvg"
        Me.tbShunt1kWh7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWh7DayAccAvg.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWh7DayAccAvg, "Shunt 1 kWh 7 Day Average")
        'tbShunt1kWhAcc
        Me.tbShunt1kWhAcc.Location = New System.Drawing.Point(8, 159)
        Me.tbShunt1kWhAcc.Name = "tbShunt1kWhAcc"
        Me.tbShunt1kWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhAcc, "Shunt 1 kWh")
        'tbShunt1kWhPreviousAcc
        Me.tbShunt1kWhPreviousAcc.Location = New System.Drawing.Point(8, 184)
        Me.tbShunt1kWhPreviousAcc.Name = "tbShunt1kWhPreviousAcc"
        Me.tbShunt1kWhPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhPreviousAcc.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhPreviousAcc, "Shunt 1 kWh Previous")
        'tbShunt1kWhResetableAcc
        Me.tbShunt1kWhResetableAcc.Location = New System.Drawing.Point(8, 209)
        Me.tbShunt1kWhResetableAcc.Name = "tbShunt1kWhResetableAcc"
        Me.tbShunt1kWhResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhResetableAcc.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhResetableAcc, "Shunt 1 kWh Resettable")
        'tbShunt1kWhResetableAccAvg
        Me.tbShunt1kWhResetableAccAvg.Location = New System.Drawing.Point(104, 209)
        Me.tbShunt1kWhResetableAccAvg.Name = "tbShunt1kWhResetableAccAvg"
        Me.tbShunt1kWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhResetableAccAvg.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhResetableAccAvg, "Shunt 1 kWh Resettable Average")
        'tbShunt1kWhTotalAcc
        Me.tbShunt1kWhTotalAcc.Location = New System.Drawing.Point(8, 234)
        Me.tbShunt1kWhTotalAcc.Name = "tbShunt1kWhTotalAcc"
        Me.tbShunt1kWhTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhTotalAcc.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhTotalAcc, "Shunt 1 kWh Total")
        'tbShunt1kWhYearAcc
        Me.tbShunt1kWhYearAcc.Location = New System.Drawing.Point(8, 259)
        Me.tbShunt1kWhYearAcc.Name = "tbShunt1kWhYearAcc"
        Me.tbShunt1kWhYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhYearAcc.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhYearAcc, "Shunt 1 kWh Year")
        'tbShunt1kWhYearAccAvg
        Me.tbShunt1kWhYearAccAvg.Location = New System.Drawing.Point(104, 259)
        Me.tbShunt1kWhYearAccAvg.Name = "tbShunt1kWhYearAccAvg"
        Me.tbShunt1kWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt1kWhYearAccAvg.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbShunt1kWhYearAccAvg, "Shunt 1 kWh Year Average")
        'gbShunt2EnergyHistory_InDataDispTab
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.btnResetDCShunt2Energy)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.lblShunt2kWhDateofReset)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.lblYearStartingOn4)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWh30DayAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWh30DayAccAvg)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWh365DayAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWh365DayAccAvg)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWh7DayAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWh7DayAccAvg)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhPreviousAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhResetableAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhResetableAccAvg)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhTotalAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhYearAcc)
        Me.gbShunt2EnergyHistory_InDataDispTab.Controls.Add(Me.tbShunt2kWhYearAccAvg)
        Me.gbShunt2EnergyHistory_InDataDispTab.Location = New System.Drawing.Point(3, 361)
        Me.gbShunt2EnergyHistory_InDataDispTab.Name = "gbShunt2EnergyHistory_InDataDispTab"
        Me.gbShunt2EnergyHistory_InDataDispTab.Size = New System.Drawing.Size(202, 287)
        Me.gbShunt2EnergyHistory_InDataDispTab.TabIndex = 6
        Me.gbShunt2EnergyHistory_InDataDispTab.Text = "Shunt 2 Energy History"
        'btnResetDCShunt2Energy
        Me.btnResetDCShunt2Energy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetDCShunt2Energy.Name = "btnResetDCShunt2Energy"
        Me.btnResetDCShunt2Energy.Size = New System.Drawing.Size(170, 23)
        Me.btnResetDCShunt2Energy.TabIndex = 0
        Me.btnResetDCShunt2Energy.Text = "Reset DC Shunt 2 Energy"
        'lblShunt2kWhDateofReset
        Me.lblShunt2kWhDateofReset.AutoSize = True
        Me.lblShunt2kWhDateofReset.Location = New System.Drawing.Point(8, 48)
        Me.lblShunt2kWhDateofReset.Name = "lblShunt2kWhDateofReset"
        Me.lblShunt2kWhDateofReset.Text = "Shunt 2 kWh Date of Reset"
        'lblYearStartingOn4
        Me.lblYearStartingOn4.AutoSize = True
        Me.lblYearStartingOn4.Location = New System.Drawing.Point(8, 66)
        Me.lblYearStartingOn4.Name = "lblYearStartingOn4"
        Me.lblYearStartingOn4.Text = "Year Starting On 4"
        'tbShunt2kWh30DayAcc
        Me.tbShunt2kWh30DayAcc.Location = New System.Drawing.Point(8, 84)
        Me.tbShunt2kWh30DayAcc.Name = "tbShunt2kWh30DayAcc"
        Me.tbShunt2kWh30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWh30DayAcc.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWh30DayAcc, "Shunt 2 kWh 30 Day")
        'tbShunt2kWh30DayAccAvg
        Me.tbShunt2kWh30DayAccAvg.Location = New System.Drawing.Point(104, 84)
        Me.tbShunt2kWh30DayAccAvg.Name = "tbShunt2kWh30DayAccAvg"
        Me.tbShunt2kWh30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWh30DayAccAvg.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWh30DayAccAvg, "Shunt 2 kWh 30 Day Average")
        'tbShunt2kWh365DayAcc
        Me.tbShunt2kWh365DayAcc.Location = New System.Drawing.Point(8, 109)
        Me.tbShunt2kWh365DayAcc.Name = "tbShunt2kWh365DayAcc"
        Me.tbShunt2kWh365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWh365DayAcc.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWh365DayAcc, "Shunt 2 kWh 365 Day")
        'tbShunt2kWh365DayAccAvg
        Me.tbShunt2kWh365DayAccAvg.Location = New System.Drawing.Point(104, 109)
        Me.tbShunt2kWh365DayAccAvg.Name = "tbShunt2kWh365DayAccAvg"
        Me.tbShunt2kWh365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWh365DayAccAvg.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWh365DayAccAvg, "Shunt 2 kWh 365 Day Average")
        'tbShunt2kWh7DayAcc
        Me.tbShunt2kWh7DayAcc.Location = New System.Drawing.Point(8, 134)
        Me.tbShunt2kWh7DayAcc.Name = "tbShunt2kWh7DayAcc"
        Me.tbShunt2kWh7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWh7DayAcc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWh7DayAcc, "Shunt 2 kWh 7 Day")
        'tbShunt2kWh7DayAccAvg
        Me.tbShunt2kWh7DayAccAvg.Location = New System.Drawing.Point(104, 134)
        Me.tbShunt2kWh7DayAccAvg.Name = "tbShunt2kWh7DayAccAvg"
        Me.tbShunt2kWh7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWh7DayAccAvg.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWh7DayAccAvg, "Shunt 2 kWh 7 Day Average")
        'tbShunt2kWhAcc
        Me.tbShunt2kWhAcc.Location = New System.Drawing.Point(8, 159)
        Me.tbShunt2kWhAcc.Name = "tbShunt2kWhAcc"
        Me.tbShunt2kWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhAcc, "Shunt 2 kWh")
        'tbShunt2kWhPreviousAcc
        Me.tbShunt2kWhPreviousAcc.Location = New System.Drawing.Point(8, 184)
        Me.tbShunt2kWhPreviousAcc.Name = "tbShunt2kWhPreviousAcc"
        Me.tbShunt2kWhPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhPreviousAcc.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhPreviousAcc, "Shunt 2 kWh Previous")
        'tbShunt2kWhResetableAcc
        Me.tbShunt2kWhResetableAcc.Location = New System.Drawing.Point(8, 209)
        Me.tbShunt2kWhResetableAcc.Name = "tbShunt2kWhResetableAcc"
        Me.tbShunt2kWhResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhResetableAcc.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhResetableAcc, "Shunt 2 kWh Resettable")
        'tbShunt2kWhResetableAccAvg
        Me.tbShunt2kWhResetableAccAvg.Location = New System.Drawing.Point(104, 209)
        Me.tbShunt2kWhResetableAccAvg.Name = "tbShunt2kWhResetableAccAvg"
        Me.tbShunt2kWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhResetableAccAvg.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhResetableAccAvg, "Shunt 2 kWh Resettable Average")
        'tbShunt2kWhTotalAcc
        Me.tbShunt2kWhTotalAcc.Location = New System.Drawing.Point(8, 234)
        Me.tbShunt2kWhTotalAcc.Name = "tbShunt2kWhTotalAcc"
        Me.tbShunt2kWhTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhTotalAcc.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhTotalAcc, "Shunt 2 kWh Total")
        'tbShunt2kWhYearAcc
        Me.tbShunt2kWhYearAcc.Location = New System.Drawing.Point(8, 259)
        Me.tbShunt2kWhYearAcc.Name = "tbShunt2kWhYearAcc"
        Me.tbShunt2kWhYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhYearAcc.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhYearAcc, "Shunt 2 kWh Year")
        'tbShunt2kWhYearAccAvg
        Me.tbShunt2kWhYearAccAvg.Location = New System.Drawing.Point(104, 259)
        Me.tbShunt2kWhYearAccAvg.Name = "tbShunt2kWhYearAccAvg"
        Me.tbShunt2kWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbShunt2kWhYearAccAvg.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbShunt2kWhYearAccAvg, "Shunt 2 kWh Year Average")
        'gbDCHistory_DCInverterEnergy
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWhAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWhTotalAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWh30DayAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWh7DayAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWh365DayAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWhPreviousAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWhTotalAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWh365DayAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWh30DayAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWh7DayAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.Label514)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWhPreviousAcc)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWh30DayAccAvg)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWh365DayAccAvg)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWh365DayAccAvg)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWh30DayAccAvg)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.tbInverterDCkWh7DayAccAvg)
        Me.gbDCHistory_DCInverterEnergy.Controls.Add(Me.lblInverterDCkWh7DayAccAvg)
        Me.gbDCHistory_DCInverterEnergy.Location = New System.Drawing.Point(442, 361)
        Me.gbDCHistory_DCInverterEnergy.Name = "gbDCHistory_DCInverterEnergy"
        Me.gbDCHistory_DCInverterEnergy.Size = New System.Drawing.Size(371, 227)
        Me.gbDCHistory_DCInverterEnergy.TabIndex = 7
        Me.gbDCHistory_DCInverterEnergy.Text = "DC History DC Inverter Energy"
        'tbInverterDCkWhAcc
        Me.tbInverterDCkWhAcc.Location = New System.Drawing.Point(8, 20)
        Me.tbInverterDCkWhAcc.Name = "tbInverterDCkWhAcc"
        Me.tbInverterDCkWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhAcc.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbInverterDCkWhAcc, "Inverter DC kWh")
        'tbInverterDCkWhTotalAcc
        Me.tbInverterDCkWhTotalAcc.Location = New System.Drawing.Point(177, 45)
        Me.tbInverterDCkWhTotalAcc.Name = "tbInverterDCkWhTotalAcc"
        Me.tbInverterDCkWhTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhTotalAcc.TabIndex = 1
        'tbInverterDCkWh30DayAcc
        Me.tbInverterDCkWh30DayAcc.Location = New System.Drawing.Point(177, 70)
        Me.tbInverterDCkWh30DayAcc.Name = "tbInverterDCkWh30DayAcc"
        Me.tbInverterDCkWh30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWh30DayAcc.TabIndex = 2
        'tbInverterDCkWh7DayAcc
        Me.tbInverterDCkWh7DayAcc.Location = New System.Drawing.Point(177, 95)
        Me.tbInverterDCkWh7DayAcc.Name = "tbInverterDCkWh7DayAcc"
        Me.tbInverterDCkWh7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWh7DayAcc.TabIndex = 3
        'tbInverterDCkWh365DayAcc
        Me.tbInverterDCkWh365DayAcc.Location = New System.Drawing.Point(177, 120)
        Me.tbInverterDCkWh365DayAcc.Name = "tbInverterDCkWh365DayAcc"
        Me.tbInverterDCkWh365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWh365DayAcc.TabIndex = 4
        'tbInverterDCkWhPreviousAcc
        Me.tbInverterDCkWhPreviousAcc.Location = New System.Drawing.Point(177, 145)
        Me.tbInverterDCkWhPreviousAcc.Name = "tbInverterDCkWhPreviousAcc"
        Me.tbInverterDCkWhPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhPreviousAcc.TabIndex = 5
        'lblInverterDCkWhTotalAcc
        Me.lblInverterDCkWhTotalAcc.AutoSize = True
        Me.lblInverterDCkWhTotalAcc.Location = New System.Drawing.Point(8, 48)
        Me.lblInverterDCkWhTotalAcc.Name = "lblInverterDCkWhTotalAcc"
        Me.lblInverterDCkWhTotalAcc.Text = "Inverter DC kWh Total"
        'lblInverterDCkWh365DayAcc
        Me.lblInverterDCkWh365DayAcc.AutoSize = True
        Me.lblInverterDCkWh365DayAcc.Location = New System.Drawing.Point(8, 123)
        Me.lblInverterDCkWh365DayAcc.Name = "lblInverterDCkWh365DayAcc"
        Me.lblInverterDCkWh365DayAcc.Text = "Inverter DC kWh 365 Day"
        'lblInverterDCkWh30DayAcc
        Me.lblInverterDCkWh30DayAcc.AutoSize = True
        Me.lblInverterDCkWh30DayAcc.Location = New System.Drawing.Point(8, 73)
        Me.lblInverterDCkWh30DayAcc.Name = "lblInverterDCkWh30DayAcc"
        Me.lblInverterDCkWh30DayAcc.Text = "Inverter DC kWh 30 Day"
        'lblInverterDCkWh7DayAcc
        Me.lblInverterDCkWh7DayAcc.AutoSize = True
        Me.lblInverterDCkWh7DayAcc.Location = New System.Drawing.Point(8, 98)
        Me.lblInverterDCkWh7DayAcc.Name = "lblInverterDCkWh7DayAcc"
        Me.lblInverterDCkWh7DayAcc.Text = "Inverter DC kWh 7 Day"
        'Label514
        Me.Label514.AutoSize = True
        Me.Label514.Location = New System.Drawing.Point(3, 3)
        Me.Label514.Name = "Label514"
        Me.Label514.Visible = False
        'lblInverterDCkWhPreviousAcc
        Me.lblInverterDCkWhPreviousAcc.AutoSize = True
        Me.lblInverterDCkWhPreviousAcc.Location = New System.Drawing.Point(8, 148)
        Me.lblInverterDCkWhPreviousAcc.Name = "lblInverterDCkWhPreviousAcc"
        Me.lblInverterDCkWhPreviousAcc.Text = "Inverter DC kWh Previous"
        'tbInverterDCkWh30DayAccAvg
        Me.tbInverterDCkWh30DayAccAvg.Location = New System.Drawing.Point(273, 70)
        Me.tbInverterDCkWh30DayAccAvg.Name = "tbInverterDCkWh30DayAccAvg"
        Me.tbInverterDCkWh30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWh30DayAccAvg.TabIndex = 12
        'tbInverterDCkWh365DayAccAvg
        Me.tbInverterDCkWh365DayAccAvg.Location = New System.Drawing.Point(273, 120)
        Me.tbInverterDCkWh365DayAccAvg.Name = "tbInverterDCkWh365DayAccAvg"
        Me.tbInverterDCkWh365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWh365DayAccAvg.TabIndex = 13
        'lblInverterDCkWh365DayAccAvg
        Me.lblInverterDCkWh365DayAccAvg.AutoSize = True
        Me.lblInverterDCkWh365DayAccAvg.Location = New System.Drawing.Point(8, 170)
        Me.lblInverterDCkWh365DayAccAvg.Name = "lblInverterDCkWh365DayAccAvg"
        Me.lblInverterDCkWh365DayAccAvg.Text = "Inverter DC kWh 365 Day Average"
        'lblInverterDCkWh30DayAccAvg
        Me.lblInverterDCkWh30DayAccAvg.AutoSize = True
        Me.lblInverterDCkWh30DayAccAvg.Location = New System.Drawing.Point(8, 188)
        Me.lblInverterDCkWh30DayAccAvg.Name = "lblInverterDCkWh30DayAccAvg"
        Me.lblInverterDCkWh30DayAccAvg.Text = "Inverter DC kWh 30 Day Average"
        'tbInverterDCkWh7DayAccAvg
        Me.tbInverterDCkWh7DayAccAvg.Location = New System.Drawing.Point(273, 95)
        Me.tbInverterDCkWh7DayAccAvg.Name = "tbInverterDCkWh7DayAccAvg"
        Me.tbInverterDCkWh7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWh7DayAccAvg.TabIndex = 16
        'lblInverterDCkWh7DayAccAvg
        Me.lblInverterDCkWh7DayAccAvg.AutoSize = True
        Me.lblInverterDCkWh7DayAccAvg.Location = New System.Drawing.Point(8, 206)
        Me.lblInverterDCkWh7DayAccAvg.Name = "lblInverterDCkWh7DayAccAvg"
        Me.lblInverterDCkWh7DayAccAvg.Text = "Inverter DC kWh 7 Day Average"
        'gbDCHistory_DCInverterEnergy_Resettable
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.Label410)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.btnResetDCInverterEnergy)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.Label411)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.tbInverterDCkWhResetableAccAvg)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.lblInverterDCkWhResetableAccAvg)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.lblInverterDCkWhResetableDateofReset)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.tbInverterDCkWhResetableAcc)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Controls.Add(Me.lblInverterDCkWhResetableAcc)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Location = New System.Drawing.Point(205, 594)
        Me.gbDCHistory_DCInverterEnergy_Resettable.Name = "gbDCHistory_DCInverterEnergy_Resettable"
        Me.gbDCHistory_DCInverterEnergy_Resettable.Size = New System.Drawing.Size(384, 112)
        Me.gbDCHistory_DCInverterEnergy_Resettable.TabIndex = 8
        Me.gbDCHistory_DCInverterEnergy_Resettable.Text = "DC History DC Inverter Energy Resettable"
        'Label410
        Me.Label410.AutoSize = True
        Me.Label410.Location = New System.Drawing.Point(3, 3)
        Me.Label410.Name = "Label410"
        Me.Label410.Visible = False
        'btnResetDCInverterEnergy
        Me.btnResetDCInverterEnergy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetDCInverterEnergy.Name = "btnResetDCInverterEnergy"
        Me.btnResetDCInverterEnergy.Size = New System.Drawing.Size(177, 23)
        Me.btnResetDCInverterEnergy.TabIndex = 1
        Me.btnResetDCInverterEnergy.Text = "Reset DC Inverter Energy"
        'Label411
        Me.Label411.AutoSize = True
        Me.Label411.Location = New System.Drawing.Point(3, 3)
        Me.Label411.Name = "Label411"
        Me.Label411.Visible = False
        'tbInverterDCkWhResetableAccAvg
        Me.tbInverterDCkWhResetableAccAvg.Location = New System.Drawing.Point(190, 48)
        Me.tbInverterDCkWhResetableAccAvg.Name = "tbInverterDCkWhResetableAccAvg"
        Me.tbInverterDCkWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhResetableAccAvg.TabIndex = 3
        'lblInverterDCkWhResetableAccAvg
        Me.lblInverterDCkWhResetableAccAvg.AutoSize = True
        Me.lblInverterDCkWhResetableAccAvg.Location = New System.Drawing.Point(8, 73)
        Me.lblInverterDCkWhResetableAccAvg.Name = "lblInverterDCkWhResetableAccAvg"
        Me.lblInverterDCkWhResetableAccAvg.Text = "Inverter DC kWh Resettable Average"
        'lblInverterDCkWhResetableDateofReset
        Me.lblInverterDCkWhResetableDateofReset.AutoSize = True
        Me.lblInverterDCkWhResetableDateofReset.Location = New System.Drawing.Point(8, 91)
        Me.lblInverterDCkWhResetableDateofReset.Name = "lblInverterDCkWhResetableDateofReset"
        Me.lblInverterDCkWhResetableDateofReset.Text = "Inverter DC kWh Resettable Date of Reset"
        'tbInverterDCkWhResetableAcc
        Me.tbInverterDCkWhResetableAcc.Location = New System.Drawing.Point(286, 48)
        Me.tbInverterDCkWhResetableAcc.Name = "tbInverterDCkWhResetableAcc"
        Me.tbInverterDCkWhResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterDCkWhResetableAcc.TabIndex = 6
        'lblInverterDCkWhResetableAcc
        Me.lblInverterDCkWhResetableAcc.AutoSize = True
        Me.lblInverterDCkWhResetableAcc.Location = New System.Drawing.Point(8, 51)
        Me.lblInverterDCkWhResetableAcc.Name = "lblInverterDCkWhResetableAcc"
        Me.lblInverterDCkWhResetableAcc.Text = "Inverter DC kWh Resettable"
        'gbDCHistory_DCEnergyTotals
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.Label434)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.btnResetDCEnergyTotals)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.Label436)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.tbDCkWhOut)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.lblDCkWhOut)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.tbDCkWhIn)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.lblDCkWhIn)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.tbDCkWhNET)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.lblDCkWhNET)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.lblDCkWhDateofReset)
        Me.gbDCHistory_DCEnergyTotals.Controls.Add(Me.Label486)
        Me.gbDCHistory_DCEnergyTotals.Location = New System.Drawing.Point(589, 594)
        Me.gbDCHistory_DCEnergyTotals.Name = "gbDCHistory_DCEnergyTotals"
        Me.gbDCHistory_DCEnergyTotals.Size = New System.Drawing.Size(211, 144)
        Me.gbDCHistory_DCEnergyTotals.TabIndex = 9
        Me.gbDCHistory_DCEnergyTotals.Text = "DC History DC Energy Totals"
        'Label434
        Me.Label434.AutoSize = True
        Me.Label434.Location = New System.Drawing.Point(3, 3)
        Me.Label434.Name = "Label434"
        Me.Label434.Visible = False
        'btnResetDCEnergyTotals
        Me.btnResetDCEnergyTotals.Location = New System.Drawing.Point(8, 20)
        Me.btnResetDCEnergyTotals.Name = "btnResetDCEnergyTotals"
        Me.btnResetDCEnergyTotals.Size = New System.Drawing.Size(164, 23)
        Me.btnResetDCEnergyTotals.TabIndex = 1
        Me.btnResetDCEnergyTotals.Text = "Reset DC Energy Totals"
        'Label436
        Me.Label436.AutoSize = True
        Me.Label436.Location = New System.Drawing.Point(3, 3)
        Me.Label436.Name = "Label436"
        Me.Label436.Visible = False
        'tbDCkWhOut
        Me.tbDCkWhOut.Location = New System.Drawing.Point(84, 48)
        Me.tbDCkWhOut.Name = "tbDCkWhOut"
        Me.tbDCkWhOut.Size = New System.Drawing.Size(90, 20)
        Me.tbDCkWhOut.TabIndex = 3
        'lblDCkWhOut
        Me.lblDCkWhOut.AutoSize = True
        Me.lblDCkWhOut.Location = New System.Drawing.Point(8, 51)
        Me.lblDCkWhOut.Name = "lblDCkWhOut"
        Me.lblDCkWhOut.Text = "DC kWh Out"
        'tbDCkWhIn
        Me.tbDCkWhIn.Location = New System.Drawing.Point(84, 73)
        Me.tbDCkWhIn.Name = "tbDCkWhIn"
        Me.tbDCkWhIn.Size = New System.Drawing.Size(90, 20)
        Me.tbDCkWhIn.TabIndex = 5
        'lblDCkWhIn
        Me.lblDCkWhIn.AutoSize = True
        Me.lblDCkWhIn.Location = New System.Drawing.Point(8, 76)
        Me.lblDCkWhIn.Name = "lblDCkWhIn"
        Me.lblDCkWhIn.Text = "DC kWh In"
        'tbDCkWhNET
        Me.tbDCkWhNET.Location = New System.Drawing.Point(84, 98)
        Me.tbDCkWhNET.Name = "tbDCkWhNET"
        Me.tbDCkWhNET.Size = New System.Drawing.Size(90, 20)
        Me.tbDCkWhNET.TabIndex = 7
        'lblDCkWhNET
        Me.lblDCkWhNET.AutoSize = True
        Me.lblDCkWhNET.Location = New System.Drawing.Point(8, 101)
        Me.lblDCkWhNET.Name = "lblDCkWhNET"
        Me.lblDCkWhNET.Text = "DC kWh NET"
        'lblDCkWhDateofReset
        Me.lblDCkWhDateofReset.AutoSize = True
        Me.lblDCkWhDateofReset.Location = New System.Drawing.Point(8, 123)
        Me.lblDCkWhDateofReset.Name = "lblDCkWhDateofReset"
        Me.lblDCkWhDateofReset.Text = "DC kWh Date of Reset"
        'Label486
        Me.Label486.AutoSize = True
        Me.Label486.Location = New System.Drawing.Point(3, 3)
        Me.Label486.Name = "Label486"
        Me.Label486.Visible = False
        Me.gbDCHistory_DCEnergyTotals.ResumeLayout(False)
        Me.gbDCHistory_DCEnergyTotals.PerformLayout()
        Me.gbDCHistory_DCInverterEnergy_Resettable.ResumeLayout(False)
        Me.gbDCHistory_DCInverterEnergy_Resettable.PerformLayout()
        Me.gbDCHistory_DCInverterEnergy.ResumeLayout(False)
        Me.gbDCHistory_DCInverterEnergy.PerformLayout()
        Me.gbShunt2EnergyHistory_InDataDispTab.ResumeLayout(False)
        Me.gbShunt2EnergyHistory_InDataDispTab.PerformLayout()
        Me.gbShunt1EnergyHistory_InDataDispTab.ResumeLayout(False)
        Me.gbShunt1EnergyHistory_InDataDispTab.PerformLayout()
        Me.gbDCHistory_BatteryOutputEnergy.ResumeLayout(False)
        Me.gbDCHistory_BatteryOutputEnergy.PerformLayout()
        Me.gbDCHistory_BatteryInputEnergy.ResumeLayout(False)
        Me.gbDCHistory_BatteryInputEnergy.PerformLayout()
        Me.gbDCHistory_HoursOfFloat_YTD.ResumeLayout(False)
        Me.gbDCHistory_HoursOfFloat_YTD.PerformLayout()
        Me.gbDCHistory_HoursOfFloat.ResumeLayout(False)
        Me.gbDCHistory_HoursOfFloat.PerformLayout()
        Me.gbDCHistory_DCInverterEnergy_YTD.ResumeLayout(False)
        Me.gbDCHistory_DCInverterEnergy_YTD.PerformLayout()
        Me.PanelDcHistory.ResumeLayout(False)
        Me.PanelDcHistory.PerformLayout()
        Me.tabDCHistory.ResumeLayout(False)
        Me.tabDCHistory.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabACHistory page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabACHistory()
        Me.tabACHistory.SuspendLayout()
        Me.gbACLoad.SuspendLayout()
        Me.gbACHistory_ACSolar.SuspendLayout()
        'tabACHistory
        Me.tabACHistory.AutoScroll = True
        Me.tabACHistory.Controls.Add(Me.gbACLoad)
        Me.tabACHistory.Controls.Add(Me.btnResetACExportEnergy)
        Me.tabACHistory.Controls.Add(Me.btnResetACInputEnergy)
        Me.tabACHistory.Controls.Add(Me.btnResetACInputHrs)
        Me.tabACHistory.Controls.Add(Me.gbACHistory_ACSolar)
        Me.tabACHistory.Controls.Add(Me.lblACExportkWhDateofReset)
        Me.tabACHistory.Controls.Add(Me.lblACInputHrsDateofReset)
        Me.tabACHistory.Controls.Add(Me.lblACInputkWhDateofReset)
        Me.tabACHistory.Controls.Add(Me.lblYearStartingOn6)
        Me.tabACHistory.Controls.Add(Me.lblYearStartingOn7)
        Me.tabACHistory.Controls.Add(Me.lblYearStartingOn8)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWh30DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWh30DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWh365DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWh365DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWh7DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWh7DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWhPrevious)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWhResetableAcc)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWhResetableAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWhTotalAcc)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWhYearAcc)
        Me.tabACHistory.Controls.Add(Me.tbACExportkWhYearAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrs30DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrs30DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrs365DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrs365DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrs7DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrs7DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsPreviousAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsResetableAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsResetableAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsTotalAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsYearAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputHrsYearAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWH30DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWH30DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWH365DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWH365DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWH7DayAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWH7DayAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputkWhAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputkWhPrevious)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWHResetableAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputkWhResetableAccAvg)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWHTotalAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputKWHYearAcc)
        Me.tabACHistory.Controls.Add(Me.tbACInputkWhYearAccAvg)
        Me.tabACHistory.Location = New System.Drawing.Point(4, 22)
        Me.tabACHistory.Name = "tabACHistory"
        Me.tabACHistory.Size = New System.Drawing.Size(984, 602)
        Me.tabACHistory.Text = "AC History"
        'gbACLoad
        Me.gbACLoad.Controls.Add(Me.btnResetACLoadEnergy)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWhResetableAccAvg)
        Me.gbACLoad.Controls.Add(Me.lblACLoadkWhResetableAccAvg)
        Me.gbACLoad.Controls.Add(Me.lblACLoadkWhDateofReset)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWhResetableAcc)
        Me.gbACLoad.Controls.Add(Me.lblACLoadkWhResetableAcc)
        Me.gbACLoad.Controls.Add(Me.lblYearStartingOn9)
        Me.gbACLoad.Controls.Add(Me.tbACLoadKWH30DayAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWh30DayAccAvg)
        Me.gbACLoad.Controls.Add(Me.tbACLoadKWH365DayAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadKWH365DayAccAvg)
        Me.gbACLoad.Controls.Add(Me.tbACLoadKWH7DayAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWh7DayAccAvg)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWhAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWhPreviousAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadKWHTotalAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWhYearAcc)
        Me.gbACLoad.Controls.Add(Me.tbACLoadkWhYearAccAvg)
        Me.gbACLoad.Location = New System.Drawing.Point(486, 3)
        Me.gbACLoad.Name = "gbACLoad"
        Me.gbACLoad.Size = New System.Drawing.Size(358, 355)
        Me.gbACLoad.TabIndex = 0
        Me.gbACLoad.Text = "AC Load"
        'btnResetACLoadEnergy
        Me.btnResetACLoadEnergy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetACLoadEnergy.Name = "btnResetACLoadEnergy"
        Me.btnResetACLoadEnergy.Size = New System.Drawing.Size(150, 23)
        Me.btnResetACLoadEnergy.TabIndex = 0
        Me.btnResetACLoadEnergy.Text = "Reset AC Load Energy"
        'tbACLoadkWhResetableAccAvg
        Me.tbACLoadkWhResetableAccAvg.Location = New System.Drawing.Point(164, 48)
        Me.tbACLoadkWhResetableAccAvg.Name = "tbACLoadkWhResetableAccAvg"
        Me.tbACLoadkWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWhResetableAccAvg.TabIndex = 1
        'lblACLoadkWhResetableAccAvg
        Me.lblACLoadkWhResetableAccAvg.AutoSize = True
        Me.lblACLoadkWhResetableAccAvg.Location = New System.Drawing.Point(8, 73)
        Me.lblACLoadkWhResetableAccAvg.Name = "lblACLoadkWhResetableAccAvg"
        Me.lblACLoadkWhResetableAccAvg.Text = "AC Load kWh Resettable Average"
        'lblACLoadkWhDateofReset
        Me.lblACLoadkWhDateofReset.AutoSize = True
        Me.lblACLoadkWhDateofReset.Location = New System.Drawing.Point(8, 91)
        Me.lblACLoadkWhDateofReset.Name = "lblACLoadkWhDateofReset"
        Me.lblACLoadkWhDateofReset.Text = "AC Load kWh Date of Reset"
        'tbACLoadkWhResetableAcc
        Me.tbACLoadkWhResetableAcc.Location = New System.Drawing.Point(260, 48)
        Me.tbACLoadkWhResetableAcc.Name = "tbACLoadkWhResetableAcc"
        Me.tbACLoadkWhResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWhResetableAcc.TabIndex = 4
        'lblACLoadkWhResetableAcc
        Me.lblACLoadkWhResetableAcc.AutoSize = True
        Me.lblACLoadkWhResetableAcc.Location = New System.Drawing.Point(8, 51)
        Me.lblACLoadkWhResetableAcc.Name = "lblACLoadkWhResetableAcc"
        Me.lblACLoadkWhResetableAcc.Text = "AC Load kWh Resettable"
        'lblYearStartingOn9
        Me.lblYearStartingOn9.AutoSize = True
        Me.lblYearStartingOn9.Location = New System.Drawing.Point(8, 109)
        Me.lblYearStartingOn9.Name = "lblYearStartingOn9"
        Me.lblYearStartingOn9.Text = "Year Starting On 9"
        'tbACLoadKWH30DayAcc
        Me.tbACLoadKWH30DayAcc.Location = New System.Drawing.Point(8, 127)
        Me.tbACLoadKWH30DayAcc.Name = "tbACLoadKWH30DayAcc"
        Me.tbACLoadKWH30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadKWH30DayAcc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbACLoadKWH30DayAcc, "AC Load kWh 30 Day")
        'tbACLoadkWh30DayAccAvg
        Me.tbACLoadkWh30DayAccAvg.Location = New System.Drawing.Point(8, 152)
        Me.tbACLoadkWh30DayAccAvg.Name = "tbACLoadkWh30DayAccAvg"
        Me.tbACLoadkWh30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWh30DayAccAvg.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbACLoadkWh30DayAccAvg, "AC Load kWh 30 Day Average")
        'tbACLoadKWH365DayAcc
        Me.tbACLoadKWH365DayAcc.Location = New System.Drawing.Point(8, 177)
        Me.tbACLoadKWH365DayAcc.Name = "tbACLoadKWH365DayAcc"
        Me.tbACLoadKWH365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadKWH365DayAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbACLoadKWH365DayAcc, "AC Load kWh 365 Day")
        'tbACLoadKWH365DayAccAvg
        Me.tbACLoadKWH365DayAccAvg.Location = New System.Drawing.Point(104, 177)
        Me.tbACLoadKWH365DayAccAvg.Name = "tbACLoadKWH365DayAccAvg"
        Me.tbACLoadKWH365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadKWH365DayAccAvg.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbACLoadKWH365DayAccAvg, "AC Load kWh 365 Day Average")
        'tbACLoadKWH7DayAcc
        Me.tbACLoadKWH7DayAcc.Location = New System.Drawing.Point(8, 202)
        Me.tbACLoadKWH7DayAcc.Name = "tbACLoadKWH7DayAcc"
        Me.tbACLoadKWH7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadKWH7DayAcc.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbACLoadKWH7DayAcc, "AC Load kWh 7 Day")
        'tbACLoadkWh7DayAccAvg
        Me.tbACLoadkWh7DayAccAvg.Location = New System.Drawing.Point(8, 227)
        Me.tbACLoadkWh7DayAccAvg.Name = "tbACLoadkWh7DayAccAvg"
        Me.tbACLoadkWh7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWh7DayAccAvg.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbACLoadkWh7DayAccAvg, "AC Load kWh 7 Day Average")
        'tbACLoadkWhAcc
        Me.tbACLoadkWhAcc.Location = New System.Drawing.Point(8, 252)
        Me.tbACLoadkWhAcc.Name = "tbACLoadkWhAcc"
        Me.tbACLoadkWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWhAcc.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbACLoadkWhAcc, "AC Load kWh")
        'tbACLoadkWhPreviousAcc
        Me.tbACLoadkWhPreviousAcc.Location = New System.Drawing.Point(8, 277)
        Me.tbACLoadkWhPreviousAcc.Name = "tbACLoadkWhPreviousAcc"
        Me.tbACLoadkWhPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWhPreviousAcc.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbACLoadkWhPreviousAcc, "AC Load kWh Previous")
        'tbACLoadKWHTotalAcc
        Me.tbACLoadKWHTotalAcc.Location = New System.Drawing.Point(8, 302)
        Me.tbACLoadKWHTotalAcc.Name = "tbACLoadKWHTotalAcc"
        Me.tbACLoadKWHTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadKWHTotalAcc.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbACLoadKWHTotalAcc, "AC Load kWh Total")
        'tbACLoadkWhYearAcc
        Me.tbACLoadkWhYearAcc.Location = New System.Drawing.Point(8, 327)
        Me.tbACLoadkWhYearAcc.Name = "tbACLoadkWhYearAcc"
        Me.tbACLoadkWhYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWhYearAcc.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.tbACLoadkWhYearAcc, "AC Load kWh Year")
        'tbACLoadkWhYearAccAvg
        Me.tbACLoadkWhYearAccAvg.Location = New System.Drawing.Point(104, 327)
        Me.tbACLoadkWhYearAccAvg.Name = "tbACLoadkWhYearAccAvg"
        Me.tbACLoadkWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACLoadkWhYearAccAvg.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.tbACLoadkWhYearAccAvg, "AC Load kWh Year Average")
        'btnResetACExportEnergy
        Me.btnResetACExportEnergy.Location = New System.Drawing.Point(3, 3)
        Me.btnResetACExportEnergy.Name = "btnResetACExportEnergy"
        Me.btnResetACExportEnergy.Size = New System.Drawing.Size(164, 23)
        Me.btnResetACExportEnergy.TabIndex = 1
        Me.btnResetACExportEnergy.Text = "Reset AC Export Energy"
        'btnResetACInputEnergy
        Me.btnResetACInputEnergy.Location = New System.Drawing.Point(173, 3)
        Me.btnResetACInputEnergy.Name = "btnResetACInputEnergy"
        Me.btnResetACInputEnergy.Size = New System.Drawing.Size(157, 23)
        Me.btnResetACInputEnergy.TabIndex = 2
        Me.btnResetACInputEnergy.Text = "Reset AC Input Energy"
        'btnResetACInputHrs
        Me.btnResetACInputHrs.Location = New System.Drawing.Point(336, 3)
        Me.btnResetACInputHrs.Name = "btnResetACInputHrs"
        Me.btnResetACInputHrs.Size = New System.Drawing.Size(150, 23)
        Me.btnResetACInputHrs.TabIndex = 3
        Me.btnResetACInputHrs.Text = "Reset AC Input Hours"
        'gbACHistory_ACSolar
        Me.gbACHistory_ACSolar.Controls.Add(Me.btnResetACSolarKacoEnergy)
        Me.gbACHistory_ACSolar.Controls.Add(Me.lblACSolarKacokWhDateofReset)
        Me.gbACHistory_ACSolar.Controls.Add(Me.lblYearStartingOn10)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWh30DayAcc)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWh30DayAccAvg)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWh365DayAcc)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWh365DayAccAvg)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWh7DayAcc)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWh7DayAccAvg)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWhPrevious)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWhResetableAcc)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWhResetableAccAvg)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWhTotalAcc)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWhYearAcc)
        Me.gbACHistory_ACSolar.Controls.Add(Me.tbACSolarKacokWhYearAccAvg)
        Me.gbACHistory_ACSolar.Location = New System.Drawing.Point(486, 364)
        Me.gbACHistory_ACSolar.Name = "gbACHistory_ACSolar"
        Me.gbACHistory_ACSolar.Size = New System.Drawing.Size(265, 262)
        Me.gbACHistory_ACSolar.TabIndex = 4
        Me.gbACHistory_ACSolar.Text = "AC History AC Solar"
        'btnResetACSolarKacoEnergy
        Me.btnResetACSolarKacoEnergy.Location = New System.Drawing.Point(8, 20)
        Me.btnResetACSolarKacoEnergy.Name = "btnResetACSolarKacoEnergy"
        Me.btnResetACSolarKacoEnergy.Size = New System.Drawing.Size(164, 23)
        Me.btnResetACSolarKacoEnergy.TabIndex = 0
        Me.btnResetACSolarKacoEnergy.Text = "Reset AC Solar Energy"
        'lblACSolarKacokWhDateofReset
        Me.lblACSolarKacokWhDateofReset.AutoSize = True
        Me.lblACSolarKacokWhDateofReset.Location = New System.Drawing.Point(8, 48)
        Me.lblACSolarKacokWhDateofReset.Name = "lblACSolarKacokWhDateofReset"
        Me.lblACSolarKacokWhDateofReset.Text = "AC Solar AC Coupled kWh Date of Reset"
        'lblYearStartingOn10
        Me.lblYearStartingOn10.AutoSize = True
        Me.lblYearStartingOn10.Location = New System.Drawing.Point(8, 66)
        Me.lblYearStartingOn10.Name = "lblYearStartingOn10"
        Me.lblYearStartingOn10.Text = "Year Starting On 10"
        'tbACSolarKacokWh30DayAcc
        Me.tbACSolarKacokWh30DayAcc.Location = New System.Drawing.Point(8, 84)
        Me.tbACSolarKacokWh30DayAcc.Name = "tbACSolarKacokWh30DayAcc"
        Me.tbACSolarKacokWh30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWh30DayAcc.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWh30DayAcc, "AC Solar AC Coupled kWh 30 Day")
        'tbACSolarKacokWh30DayAccAvg
        Me.tbACSolarKacokWh30DayAccAvg.Location = New System.Drawing.Point(104, 84)
        Me.tbACSolarKacokWh30DayAccAvg.Name = "tbACSolarKacokWh30DayAccAvg"
        Me.tbACSolarKacokWh30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWh30DayAccAvg.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWh30DayAccAvg, "AC Solar AC Coupled kWh 30 Day Average")
        'tbACSolarKacokWh365DayAcc
        Me.tbACSolarKacokWh365DayAcc.Location = New System.Drawing.Point(8, 109)
        Me.tbACSolarKacokWh365DayAcc.Name = "tbACSolarKacokWh365DayAcc"
        Me.tbACSolarKacokWh365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWh365DayAcc.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWh365DayAcc, "AC Solar AC Coupled kWh 365 Day")
        'tbACSolarKacokWh365DayAccAvg
        Me.tbACSolarKacokWh365DayAccAvg.Location = New System.Drawing.Point(104, 109)
        Me.tbACSolarKacokWh365DayAccAvg.Name = "tbACSolarKacokWh365DayAccAvg"
        Me.tbACSolarKacokWh365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWh365DayAccAvg.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWh365DayAccAvg, "AC Solar AC Coupled kWh 365 Day Average")
        'tbACSolarKacokWh7DayAcc
        Me.tbACSolarKacokWh7DayAcc.Location = New System.Drawing.Point(8, 134)
        Me.tbACSolarKacokWh7DayAcc.Name = "tbACSolarKacokWh7DayAcc"
        Me.tbACSolarKacokWh7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWh7DayAcc.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWh7DayAcc, "AC Solar AC Coupled kWh 7 Day")
        'tbACSolarKacokWh7DayAccAvg
        Me.tbACSolarKacokWh7DayAccAvg.Location = New System.Drawing.Point(104, 134)
        Me.tbACSolarKacokWh7DayAccAvg.Name = "tbACSolarKacokWh7DayAccAvg"
        Me.tbACSolarKacokWh7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWh7DayAccAvg.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWh7DayAccAvg, "AC Solar AC Coupled kWh 7 Day Average")
        'tbACSolarKacokWhPrevious
        Me.tbACSolarKacokWhPrevious.Location = New System.Drawing.Point(8, 159)
        Me.tbACSolarKacokWhPrevious.Name = "tbACSolarKacokWhPrevious"
        Me.tbACSolarKacokWhPrevious.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWhPrevious.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWhPrevious, "AC Solar AC Coupled kWh Previous")
        'tbACSolarKacokWhResetableAcc
        Me.tbACSolarKacokWhResetableAcc.Location = New System.Drawing.Point(8, 184)
        Me.tbACSolarKacokWhResetableAcc.Name = "tbACSolarKacokWhResetableAcc"
        Me.tbACSolarKacokWhResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWhResetableAcc.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWhResetableAcc, "AC Solar AC Coupled kWh Resettable")
        'tbACSolarKacokWhResetableAccAvg
        Me.tbACSolarKacokWhResetableAccAvg.Location = New System.Drawing.Point(104, 184)
        Me.tbACSolarKacokWhResetableAccAvg.Name = "tbACSolarKacokWhResetableAccAvg"
        Me.tbACSolarKacokWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWhResetableAccAvg.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWhResetableAccAvg, "AC Solar AC Coupled kWh Resettable Average")
        'tbACSolarKacokWhTotalAcc
        Me.tbACSolarKacokWhTotalAcc.Location = New System.Drawing.Point(8, 209)
        Me.tbACSolarKacokWhTotalAcc.Name = "tbACSolarKacokWhTotalAcc"
        Me.tbACSolarKacokWhTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWhTotalAcc.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWhTotalAcc, "AC Solar AC Coupled kWh Total")
        'tbACSolarKacokWhYearAcc
        Me.tbACSolarKacokWhYearAcc.Location = New System.Drawing.Point(8, 234)
        Me.tbACSolarKacokWhYearAcc.Name = "tbACSolarKacokWhYearAcc"
        Me.tbACSolarKacokWhYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWhYearAcc.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWhYearAcc, "AC Solar AC Coupled kWh Year")
        'tbACSolarKacokWhYearAccAvg
        Me.tbACSolarKacokWhYearAccAvg.Location = New System.Drawing.Point(104, 234)
        Me.tbACSolarKacokWhYearAccAvg.Name = "tbACSolarKacokWhYearAccAvg"
        Me.tbACSolarKacokWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACSolarKacokWhYearAccAvg.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbACSolarKacokWhYearAccAvg, "AC Solar AC Coupled kWh Year Average")
        'lblACExportkWhDateofReset
        Me.lblACExportkWhDateofReset.AutoSize = True
        Me.lblACExportkWhDateofReset.Location = New System.Drawing.Point(3, 31)
        Me.lblACExportkWhDateofReset.Name = "lblACExportkWhDateofReset"
        Me.lblACExportkWhDateofReset.Text = "AC Export kWh Date of Reset"
        'lblACInputHrsDateofReset
        Me.lblACInputHrsDateofReset.AutoSize = True
        Me.lblACInputHrsDateofReset.Location = New System.Drawing.Point(3, 49)
        Me.lblACInputHrsDateofReset.Name = "lblACInputHrsDateofReset"
        Me.lblACInputHrsDateofReset.Text = "AC Input Hours Date of Reset"
        'lblACInputkWhDateofReset
        Me.lblACInputkWhDateofReset.AutoSize = True
        Me.lblACInputkWhDateofReset.Location = New System.Drawing.Point(3, 67)
        Me.lblACInputkWhDateofReset.Name = "lblACInputkWhDateofReset"
        Me.lblACInputkWhDateofReset.Text = "AC Input kWh Date of Reset"
        'lblYearStartingOn6
        Me.lblYearStartingOn6.AutoSize = True
        Me.lblYearStartingOn6.Location = New System.Drawing.Point(3, 85)
        Me.lblYearStartingOn6.Name = "lblYearStartingOn6"
        Me.lblYearStartingOn6.Text = "Year Starting On 6"
        'lblYearStartingOn7
        Me.lblYearStartingOn7.AutoSize = True
        Me.lblYearStartingOn7.Location = New System.Drawing.Point(3, 103)
        Me.lblYearStartingOn7.Name = "lblYearStartingOn7"
        Me.lblYearStartingOn7.Text = "Year Starting On 7"
        'lblYearStartingOn8
        Me.lblYearStartingOn8.AutoSize = True
        Me.lblYearStartingOn8.Location = New System.Drawing.Point(3, 121)
        Me.lblYearStartingOn8.Name = "lblYearStartingOn8"
        Me.lblYearStartingOn8.Text = "Year Starting On 8"
        'tbACExportkWh30DayAcc
        Me.tbACExportkWh30DayAcc.Location = New System.Drawing.Point(3, 139)
        Me.tbACExportkWh30DayAcc.Name = "tbACExportkWh30DayAcc"
        Me.tbACExportkWh30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWh30DayAcc.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbACExportkWh30DayAcc, "AC Export kWh 30 Day")
        'tbACExportkWh30DayAccAvg
        Me.tbACExportkWh30DayAccAvg.Location = New System.Drawing.Point(99, 139)
        Me.tbACExportkWh30DayAccAvg.Name = "tbACExportkWh30DayAccAvg"
        Me.tbACExportkWh30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWh30DayAccAvg.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbACExportkWh30DayAccAvg, "AC Export kWh 30 Day Average")
        'tbACExportkWh365DayAcc
        Me.tbACExportkWh365DayAcc.Location = New System.Drawing.Point(3, 164)
        Me.tbACExportkWh365DayAcc.Name = "tbACExportkWh365DayAcc"
        Me.tbACExportkWh365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWh365DayAcc.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbACExportkWh365DayAcc, "AC Export kWh 365 Day")
        'tbACExportkWh365DayAccAvg
        Me.tbACExportkWh365DayAccAvg.Location = New System.Drawing.Point(99, 164)
        Me.tbACExportkWh365DayAccAvg.Name = "tbACExportkWh365DayAccAvg"
        Me.tbACExportkWh365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWh365DayAccAvg.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbACExportkWh365DayAccAvg, "AC Export kWh 365 Day Average")
        'tbACExportkWh7DayAcc
        Me.tbACExportkWh7DayAcc.Location = New System.Drawing.Point(3, 189)
        Me.tbACExportkWh7DayAcc.Name = "tbACExportkWh7DayAcc"
        Me.tbACExportkWh7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWh7DayAcc.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbACExportkWh7DayAcc, "AC Export kWh 7 Day")
        'tbACExportkWh7DayAccAvg
        Me.tbACExportkWh7DayAccAvg.Location = New System.Drawing.Point(99, 189)
        Me.tbACExportkWh7DayAccAvg.Name = "tbACExportkWh7DayAccAvg"
        Me.tbACExportkWh7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWh7DayAccAvg.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.tbACExportkWh7DayAccAvg, "AC Export kWh 7 Day Average")
        'tbACExportkWhPrevious
        Me.tbACExportkWhPrevious.Location = New System.Drawing.Point(3, 214)
        Me.tbACExportkWhPrevious.Name = "tbACExportkWhPrevious"
        Me.tbACExportkWhPrevious.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWhPrevious.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.tbACExportkWhPrevious, "AC Export kWh Previous")
        'tbACExportkWhResetableAcc
        Me.tbACExportkWhResetableAcc.Location = New System.Drawing.Point(3, 239)
        Me.tbACExportkWhResetableAcc.Name = "tbACExportkWhResetableAcc"
        Me.tbACExportkWhResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWhResetableAcc.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.tbACExportkWhResetableAcc, "AC Export kWh Resettable")
        'tbACExportkWhResetableAccAvg
        Me.tbACExportkWhResetableAccAvg.Location = New System.Drawing.Point(99, 239)
        Me.tbACExportkWhResetableAccAvg.Name = "tbACExportkWhResetableAccAvg"
        Me.tbACExportkWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWhResetableAccAvg.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.tbACExportkWhResetableAccAvg, "AC Export kWh Resettable Average")
        'tbACExportkWhTotalAcc
        Me.tbACExportkWhTotalAcc.Location = New System.Drawing.Point(3, 264)
        Me.tbACExportkWhTotalAcc.Name = "tbACExportkWhTotalAcc"
        Me.tbACExportkWhTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWhTotalAcc.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.tbACExportkWhTotalAcc, "AC Export kWh Total")
        'tbACExportkWhYearAcc
        Me.tbACExportkWhYearAcc.Location = New System.Drawing.Point(3, 289)
        Me.tbACExportkWhYearAcc.Name = "tbACExportkWhYearAcc"
        Me.tbACExportkWhYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWhYearAcc.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.tbACExportkWhYearAcc, "AC Export kWh Year")
        'tbACExportkWhYearAccAvg
        Me.tbACExportkWhYearAccAvg.Location = New System.Drawing.Point(99, 289)
        Me.tbACExportkWhYearAccAvg.Name = "tbACExportkWhYearAccAvg"
        Me.tbACExportkWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACExportkWhYearAccAvg.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.tbACExportkWhYearAccAvg, "AC Export kWh Year Average")
        'tbACInputHrs30DayAcc
        Me.tbACInputHrs30DayAcc.Location = New System.Drawing.Point(3, 314)
        Me.tbACInputHrs30DayAcc.Name = "tbACInputHrs30DayAcc"
        Me.tbACInputHrs30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrs30DayAcc.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.tbACInputHrs30DayAcc, "AC Input Hours 30 Day")
        'tbACInputHrs30DayAccAvg
        Me.tbACInputHrs30DayAccAvg.Location = New System.Drawing.Point(99, 314)
        Me.tbACInputHrs30DayAccAvg.Name = "tbACInputHrs30DayAccAvg"
        Me.tbACInputHrs30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrs30DayAccAvg.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.tbACInputHrs30DayAccAvg, "AC Input Hours 30 Day Average")
        'tbACInputHrs365DayAcc
        Me.tbACInputHrs365DayAcc.Location = New System.Drawing.Point(3, 339)
        Me.tbACInputHrs365DayAcc.Name = "tbACInputHrs365DayAcc"
        Me.tbACInputHrs365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrs365DayAcc.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.tbACInputHrs365DayAcc, "AC Input Hours 365 Day")
        'tbACInputHrs365DayAccAvg
        Me.tbACInputHrs365DayAccAvg.Location = New System.Drawing.Point(99, 339)
        Me.tbACInputHrs365DayAccAvg.Name = "tbACInputHrs365DayAccAvg"
        Me.tbACInputHrs365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrs365DayAccAvg.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.tbACInputHrs365DayAccAvg, "AC Input Hours 365 Day Average")
        'tbACInputHrs7DayAcc
        Me.tbACInputHrs7DayAcc.Location = New System.Drawing.Point(3, 364)
        Me.tbACInputHrs7DayAcc.Name = "tbACInputHrs7DayAcc"
        Me.tbACInputHrs7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrs7DayAcc.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.tbACInputHrs7DayAcc, "AC Input Hours 7 Day")
        'tbACInputHrs7DayAccAvg
        Me.tbACInputHrs7DayAccAvg.Location = New System.Drawing.Point(99, 364)
        Me.tbACInputHrs7DayAccAvg.Name = "tbACInputHrs7DayAccAvg"
        Me.tbACInputHrs7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrs7DayAccAvg.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.tbACInputHrs7DayAccAvg, "AC Input Hours 7 Day Average")
        'tbACInputHrsAcc
        Me.tbACInputHrsAcc.Location = New System.Drawing.Point(3, 389)
        Me.tbACInputHrsAcc.Name = "tbACInputHrsAcc"
        Me.tbACInputHrsAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsAcc.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsAcc, "AC Input Hours")
        'tbACInputHrsPreviousAcc
        Me.tbACInputHrsPreviousAcc.Location = New System.Drawing.Point(3, 414)
        Me.tbACInputHrsPreviousAcc.Name = "tbACInputHrsPreviousAcc"
        Me.tbACInputHrsPreviousAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsPreviousAcc.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsPreviousAcc, "AC Input Hours Previous")
        'tbACInputHrsResetableAcc
        Me.tbACInputHrsResetableAcc.Location = New System.Drawing.Point(3, 439)
        Me.tbACInputHrsResetableAcc.Name = "tbACInputHrsResetableAcc"
        Me.tbACInputHrsResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsResetableAcc.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsResetableAcc, "AC Input Hours Resettable")
        'tbACInputHrsResetableAccAvg
        Me.tbACInputHrsResetableAccAvg.Location = New System.Drawing.Point(99, 439)
        Me.tbACInputHrsResetableAccAvg.Name = "tbACInputHrsResetableAccAvg"
        Me.tbACInputHrsResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsResetableAccAvg.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsResetableAccAvg, "AC Input Hours Resettable Average")
        'tbACInputHrsTotalAcc
        Me.tbACInputHrsTotalAcc.Location = New System.Drawing.Point(3, 464)
        Me.tbACInputHrsTotalAcc.Name = "tbACInputHrsTotalAcc"
        Me.tbACInputHrsTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsTotalAcc.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsTotalAcc, "AC Input Hours Total")
        'tbACInputHrsYearAcc
        Me.tbACInputHrsYearAcc.Location = New System.Drawing.Point(3, 489)
        Me.tbACInputHrsYearAcc.Name = "tbACInputHrsYearAcc"
        Me.tbACInputHrsYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsYearAcc.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsYearAcc, "AC Input Hours Year")
        'tbACInputHrsYearAccAvg
        Me.tbACInputHrsYearAccAvg.Location = New System.Drawing.Point(99, 489)
        Me.tbACInputHrsYearAccAvg.Name = "tbACInputHrsYearAccAvg"
        Me.tbACInputHrsYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputHrsYearAccAvg.TabIndex = 35
        Me.ToolTip1.SetToolTip(Me.tbACInputHrsYearAccAvg, "AC Input Hours Year Average")
        'tbACInputKWH30DayAcc
        Me.tbACInputKWH30DayAcc.Location = New System.Drawing.Point(3, 514)
        Me.tbACInputKWH30DayAcc.Name = "tbACInputKWH30DayAcc"
        Me.tbACInputKWH30DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWH30DayAcc.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.tbACInputKWH30DayAcc, "AC Input kWh 30 Day")
        'tbACInputKWH30DayAccAvg
        Me.tbACInputKWH30DayAccAvg.Location = New System.Drawing.Point(99, 514)
        Me.tbACInputKWH30DayAccAvg.Name = "tbACInputKWH30DayAccAvg"
        Me.tbACInputKWH30DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWH30DayAccAvg.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.tbACInputKWH30DayAccAvg, "AC Input kWh 30 Day Average")
        'tbACInputKWH365DayAcc
        Me.tbACInputKWH365DayAcc.Location = New System.Drawing.Point(3, 539)
        Me.tbACInputKWH365DayAcc.Name = "tbACInputKWH365DayAcc"
        Me.tbACInputKWH365DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWH365DayAcc.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.tbACInputKWH365DayAcc, "AC Input kWh 365 Day")
        'tbACInputKWH365DayAccAvg
        Me.tbACInputKWH365DayAccAvg.Location = New System.Drawing.Point(99, 539)
        Me.tbACInputKWH365DayAccAvg.Name = "tbACInputKWH365DayAccAvg"
        Me.tbACInputKWH365DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWH365DayAccAvg.TabIndex = 39
        Me.ToolTip1.SetToolTip(Me.tbACInputKWH365DayAccAvg, "AC Input kWh 365 Day Average")
        'tbACInputKWH7DayAcc
        Me.tbACInputKWH7DayAcc.Location = New System.Drawing.Point(3, 564)
        Me.tbACInputKWH7DayAcc.Name = "tbACInputKWH7DayAcc"
        Me.tbACInputKWH7DayAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWH7DayAcc.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.tbACInputKWH7DayAcc, "AC Input kWh 7 Day")
        'tbACInputKWH7DayAccAvg
        Me.tbACInputKWH7DayAccAvg.Location = New System.Drawing.Point(99, 564)
        Me.tbACInputKWH7DayAccAvg.Name = "tbACInputKWH7DayAccAvg"
        Me.tbACInputKWH7DayAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWH7DayAccAvg.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.tbACInputKWH7DayAccAvg, "AC Input kWh 7 Day Average")
        'tbACInputkWhAcc
        Me.tbACInputkWhAcc.Location = New System.Drawing.Point(3, 589)
        Me.tbACInputkWhAcc.Name = "tbACInputkWhAcc"
        Me.tbACInputkWhAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputkWhAcc.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.tbACInputkWhAcc, "AC Input kWh")
        'tbACInputkWhPrevious
        Me.tbACInputkWhPrevious.Location = New System.Drawing.Point(3, 614)
        Me.tbACInputkWhPrevious.Name = "tbACInputkWhPrevious"
        Me.tbACInputkWhPrevious.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputkWhPrevious.TabIndex = 43
        Me.ToolTip1.SetToolTip(Me.tbACInputkWhPrevious, "AC Input kWh Previous")
        'tbACInputKWHResetableAcc
        Me.tbACInputKWHResetableAcc.Location = New System.Drawing.Point(3, 639)
        Me.tbACInputKWHResetableAcc.Name = "tbACInputKWHResetableAcc"
        Me.tbACInputKWHResetableAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWHResetableAcc.TabIndex = 44
        Me.ToolTip1.SetToolTip(Me.tbACInputKWHResetableAcc, "AC Input kWh Resettable")
        'tbACInputkWhResetableAccAvg
        Me.tbACInputkWhResetableAccAvg.Location = New System.Drawing.Point(3, 664)
        Me.tbACInputkWhResetableAccAvg.Name = "tbACInputkWhResetableAccAvg"
        Me.tbACInputkWhResetableAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputkWhResetableAccAvg.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.tbACInputkWhResetableAccAvg, "AC Input kWh Resettable Average")
        'tbACInputKWHTotalAcc
        Me.tbACInputKWHTotalAcc.Location = New System.Drawing.Point(3, 689)
        Me.tbACInputKWHTotalAcc.Name = "tbACInputKWHTotalAcc"
        Me.tbACInputKWHTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWHTotalAcc.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.tbACInputKWHTotalAcc, "AC Input kWh Total")
        'tbACInputKWHYearAcc
        Me.tbACInputKWHYearAcc.Location = New System.Drawing.Point(3, 714)
        Me.tbACInputKWHYearAcc.Name = "tbACInputKWHYearAcc"
        Me.tbACInputKWHYearAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputKWHYearAcc.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.tbACInputKWHYearAcc, "AC Input kWh Year")
        'tbACInputkWhYearAccAvg
        Me.tbACInputkWhYearAccAvg.Location = New System.Drawing.Point(3, 739)
        Me.tbACInputkWhYearAccAvg.Name = "tbACInputkWhYearAccAvg"
        Me.tbACInputkWhYearAccAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbACInputkWhYearAccAvg.TabIndex = 48
        Me.ToolTip1.SetToolTip(Me.tbACInputkWhYearAccAvg, "AC Input kWh Year Average")
        Me.gbACHistory_ACSolar.ResumeLayout(False)
        Me.gbACHistory_ACSolar.PerformLayout()
        Me.gbACLoad.ResumeLayout(False)
        Me.gbACLoad.PerformLayout()
        Me.tabACHistory.ResumeLayout(False)
        Me.tabACHistory.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabTechData page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabTechData()
        Me.tabTechData.SuspendLayout()
        Me.PanelTech.SuspendLayout()
        Me.gbKaco_1.SuspendLayout()
        Me.gbTechData_DRM.SuspendLayout()
        Me.panelActiveDrms.SuspendLayout()
        Me.gbKaco_2.SuspendLayout()
        Me.gbKaco_3.SuspendLayout()
        Me.gbKaco_4.SuspendLayout()
        Me.gbKaco_5.SuspendLayout()
        Me.gbTechData_Bms.SuspendLayout()
        Me.gbTechData_Outputs.SuspendLayout()
        Me.gbTechMppt1.SuspendLayout()
        Me.gbTechMppt10.SuspendLayout()
        Me.gbTechMppt2.SuspendLayout()
        Me.gbTechMppt3.SuspendLayout()
        Me.gbTechMppt4.SuspendLayout()
        Me.gbTechMppt5.SuspendLayout()
        Me.gbTechMppt6.SuspendLayout()
        Me.gbTechMppt7.SuspendLayout()
        Me.gbTechMppt8.SuspendLayout()
        Me.gbTechMppt9.SuspendLayout()
        Me.gbTechData_TempControl.SuspendLayout()
        Me.gbTechData_Battery.SuspendLayout()
        Me.gbTechData_Power.SuspendLayout()
        'tabTechData
        Me.tabTechData.AutoScroll = True
        Me.tabTechData.Controls.Add(Me.PanelTech)
        Me.tabTechData.Controls.Add(Me.tbChargerLockoutRequested)
        Me.tabTechData.Controls.Add(Me.tbTargetChargeCurrent)
        Me.tabTechData.Controls.Add(Me.tbTargetChargeVolts)
        Me.tabTechData.Controls.Add(Me.lblChargerLockoutRequested)
        Me.tabTechData.Controls.Add(Me.lblTargetChargeCurrent)
        Me.tabTechData.Controls.Add(Me.lblTargetChargeVolts)
        Me.tabTechData.Controls.Add(Me.lblAccModStatus)
        Me.tabTechData.Controls.Add(Me.lblAccRevisionNumber)
        Me.tabTechData.Controls.Add(Me.lblAccSerialNumber)
        Me.tabTechData.Controls.Add(Me.lblAccSoftwareVersion)
        Me.tabTechData.Controls.Add(Me.lblBuildDate)
        Me.tabTechData.Controls.Add(Me.lblBuildTime)
        Me.tabTechData.Controls.Add(Me.tbAccModStatus)
        Me.tabTechData.Controls.Add(Me.tbAccRevisionNumber)
        Me.tabTechData.Controls.Add(Me.tbAccSerialNumber)
        Me.tabTechData.Controls.Add(Me.tbAccSoftwareVersion)
        Me.tabTechData.Controls.Add(Me.tbBuildDate)
        Me.tabTechData.Controls.Add(Me.tbBuildTime)
        Me.tabTechData.Controls.Add(Me.tbDCVolts)
        Me.tabTechData.Controls.Add(Me.tbBatteryCableLoss)
        Me.tabTechData.Controls.Add(Me.lblBatteryCableLoss)
        Me.tabTechData.Location = New System.Drawing.Point(4, 22)
        Me.tabTechData.Name = "tabTechData"
        Me.tabTechData.Size = New System.Drawing.Size(984, 602)
        Me.tabTechData.Text = "Technical Data"
        'PanelTech
        Me.PanelTech.Controls.Add(Me.gbKaco_1)
        Me.PanelTech.Controls.Add(Me.gbTechData_DRM)
        Me.PanelTech.Controls.Add(Me.gbKaco_2)
        Me.PanelTech.Controls.Add(Me.gbKaco_3)
        Me.PanelTech.Controls.Add(Me.gbKaco_4)
        Me.PanelTech.Controls.Add(Me.gbKaco_5)
        Me.PanelTech.Controls.Add(Me.gbTechData_Bms)
        Me.PanelTech.Controls.Add(Me.gbTechData_Outputs)
        Me.PanelTech.Controls.Add(Me.gbTechMppt1)
        Me.PanelTech.Controls.Add(Me.gbTechMppt10)
        Me.PanelTech.Controls.Add(Me.gbTechMppt2)
        Me.PanelTech.Controls.Add(Me.gbTechMppt3)
        Me.PanelTech.Controls.Add(Me.gbTechMppt4)
        Me.PanelTech.Controls.Add(Me.gbTechMppt5)
        Me.PanelTech.Controls.Add(Me.gbTechMppt6)
        Me.PanelTech.Controls.Add(Me.gbTechMppt7)
        Me.PanelTech.Controls.Add(Me.gbTechMppt8)
        Me.PanelTech.Controls.Add(Me.gbTechMppt9)
        Me.PanelTech.Controls.Add(Me.gbTechData_TempControl)
        Me.PanelTech.Controls.Add(Me.gbTechData_Battery)
        Me.PanelTech.Controls.Add(Me.gbTechData_Power)
        Me.PanelTech.Location = New System.Drawing.Point(3, 279)
        Me.PanelTech.Name = "PanelTech"
        Me.PanelTech.Size = New System.Drawing.Size(3544, 840)
        Me.PanelTech.TabIndex = 0
        'gbKaco_1
        Me.gbKaco_1.Controls.Add(Me.tbTechDataDcCurrentKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataDcCurrentKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataDcVoltsKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataDcVoltsKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataDcPowerKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataDcPowerKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataAcCurrentKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataAcCurrentKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataAcVoltsKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataAcPowerKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataAcPowerPeakKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataAcVoltsKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataEnergyTodayKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataKacoModel1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataTemperatureKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataAcPowerKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataAcPowerPeakKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataEnergyTodayKaco1)
        Me.gbKaco_1.Controls.Add(Me.tbTechDataTemperatureKaco1)
        Me.gbKaco_1.Controls.Add(Me.lblTechDataKacoDeviceAddress1)
        Me.gbKaco_1.Location = New System.Drawing.Point(604, 3)
        Me.gbKaco_1.Name = "gbKaco_1"
        Me.gbKaco_1.Size = New System.Drawing.Size(288, 284)
        Me.gbKaco_1.TabIndex = 0
        Me.gbKaco_1.Text = "AC Coupled 1"
        'tbTechDataDcCurrentKaco1
        Me.tbTechDataDcCurrentKaco1.Location = New System.Drawing.Point(104, 20)
        Me.tbTechDataDcCurrentKaco1.Name = "tbTechDataDcCurrentKaco1"
        Me.tbTechDataDcCurrentKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcCurrentKaco1.TabIndex = 0
        'lblTechDataDcCurrentKaco1
        Me.lblTechDataDcCurrentKaco1.AutoSize = True
        Me.lblTechDataDcCurrentKaco1.Location = New System.Drawing.Point(8, 23)
        Me.lblTechDataDcCurrentKaco1.Name = "lblTechDataDcCurrentKaco1"
        Me.lblTechDataDcCurrentKaco1.Text = "DC Current"
        'tbTechDataDcVoltsKaco1
        Me.tbTechDataDcVoltsKaco1.Location = New System.Drawing.Point(104, 45)
        Me.tbTechDataDcVoltsKaco1.Name = "tbTechDataDcVoltsKaco1"
        Me.tbTechDataDcVoltsKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcVoltsKaco1.TabIndex = 2
        'lblTechDataDcVoltsKaco1
        Me.lblTechDataDcVoltsKaco1.AutoSize = True
        Me.lblTechDataDcVoltsKaco1.Location = New System.Drawing.Point(8, 48)
        Me.lblTechDataDcVoltsKaco1.Name = "lblTechDataDcVoltsKaco1"
        Me.lblTechDataDcVoltsKaco1.Text = "DC Volts"
        'tbTechDataDcPowerKaco1
        Me.tbTechDataDcPowerKaco1.Location = New System.Drawing.Point(104, 70)
        Me.tbTechDataDcPowerKaco1.Name = "tbTechDataDcPowerKaco1"
        Me.tbTechDataDcPowerKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcPowerKaco1.TabIndex = 4
        'lblTechDataDcPowerKaco1
        Me.lblTechDataDcPowerKaco1.AutoSize = True
        Me.lblTechDataDcPowerKaco1.Location = New System.Drawing.Point(8, 73)
        Me.lblTechDataDcPowerKaco1.Name = "lblTechDataDcPowerKaco1"
        Me.lblTechDataDcPowerKaco1.Text = "DC Power"
        'tbTechDataAcCurrentKaco1
        Me.tbTechDataAcCurrentKaco1.Location = New System.Drawing.Point(104, 95)
        Me.tbTechDataAcCurrentKaco1.Name = "tbTechDataAcCurrentKaco1"
        Me.tbTechDataAcCurrentKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcCurrentKaco1.TabIndex = 6
        'lblTechDataAcCurrentKaco1
        Me.lblTechDataAcCurrentKaco1.AutoSize = True
        Me.lblTechDataAcCurrentKaco1.Location = New System.Drawing.Point(8, 98)
        Me.lblTechDataAcCurrentKaco1.Name = "lblTechDataAcCurrentKaco1"
        Me.lblTechDataAcCurrentKaco1.Text = "AC Current"
        'tbTechDataAcVoltsKaco1
        Me.tbTechDataAcVoltsKaco1.Location = New System.Drawing.Point(104, 120)
        Me.tbTechDataAcVoltsKaco1.Name = "tbTechDataAcVoltsKaco1"
        Me.tbTechDataAcVoltsKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcVoltsKaco1.TabIndex = 8
        'lblTechDataAcPowerKaco1
        Me.lblTechDataAcPowerKaco1.AutoSize = True
        Me.lblTechDataAcPowerKaco1.Location = New System.Drawing.Point(8, 148)
        Me.lblTechDataAcPowerKaco1.Name = "lblTechDataAcPowerKaco1"
        Me.lblTechDataAcPowerKaco1.Text = "AC Power"
        'lblTechDataAcPowerPeakKaco1
        Me.lblTechDataAcPowerPeakKaco1.AutoSize = True
        Me.lblTechDataAcPowerPeakKaco1.Location = New System.Drawing.Point(8, 173)
        Me.lblTechDataAcPowerPeakKaco1.Name = "lblTechDataAcPowerPeakKaco1"
        Me.lblTechDataAcPowerPeakKaco1.Text = "AC Power Peak"
        'lblTechDataAcVoltsKaco1
        Me.lblTechDataAcVoltsKaco1.AutoSize = True
        Me.lblTechDataAcVoltsKaco1.Location = New System.Drawing.Point(8, 123)
        Me.lblTechDataAcVoltsKaco1.Name = "lblTechDataAcVoltsKaco1"
        Me.lblTechDataAcVoltsKaco1.Text = "AC Volts"
        'lblTechDataEnergyTodayKaco1
        Me.lblTechDataEnergyTodayKaco1.AutoSize = True
        Me.lblTechDataEnergyTodayKaco1.Location = New System.Drawing.Point(8, 198)
        Me.lblTechDataEnergyTodayKaco1.Name = "lblTechDataEnergyTodayKaco1"
        Me.lblTechDataEnergyTodayKaco1.Text = "Energy Today"
        'lblTechDataKacoModel1
        Me.lblTechDataKacoModel1.AutoSize = True
        Me.lblTechDataKacoModel1.Location = New System.Drawing.Point(8, 220)
        Me.lblTechDataKacoModel1.Name = "lblTechDataKacoModel1"
        Me.lblTechDataKacoModel1.Text = "Tech Data AC Coupled Model 1"
        'lblTechDataTemperatureKaco1
        Me.lblTechDataTemperatureKaco1.AutoSize = True
        Me.lblTechDataTemperatureKaco1.Location = New System.Drawing.Point(8, 241)
        Me.lblTechDataTemperatureKaco1.Name = "lblTechDataTemperatureKaco1"
        Me.lblTechDataTemperatureKaco1.Text = "Temperature"
        'tbTechDataAcPowerKaco1
        Me.tbTechDataAcPowerKaco1.Location = New System.Drawing.Point(104, 145)
        Me.tbTechDataAcPowerKaco1.Name = "tbTechDataAcPowerKaco1"
        Me.tbTechDataAcPowerKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerKaco1.TabIndex = 15
        'tbTechDataAcPowerPeakKaco1
        Me.tbTechDataAcPowerPeakKaco1.Location = New System.Drawing.Point(104, 170)
        Me.tbTechDataAcPowerPeakKaco1.Name = "tbTechDataAcPowerPeakKaco1"
        Me.tbTechDataAcPowerPeakKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerPeakKaco1.TabIndex = 16
        'tbTechDataEnergyTodayKaco1
        Me.tbTechDataEnergyTodayKaco1.Location = New System.Drawing.Point(104, 195)
        Me.tbTechDataEnergyTodayKaco1.Name = "tbTechDataEnergyTodayKaco1"
        Me.tbTechDataEnergyTodayKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataEnergyTodayKaco1.TabIndex = 17
        'tbTechDataTemperatureKaco1
        Me.tbTechDataTemperatureKaco1.Location = New System.Drawing.Point(104, 238)
        Me.tbTechDataTemperatureKaco1.Name = "tbTechDataTemperatureKaco1"
        Me.tbTechDataTemperatureKaco1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataTemperatureKaco1.TabIndex = 18
        'lblTechDataKacoDeviceAddress1
        Me.lblTechDataKacoDeviceAddress1.AutoSize = True
        Me.lblTechDataKacoDeviceAddress1.Location = New System.Drawing.Point(8, 263)
        Me.lblTechDataKacoDeviceAddress1.Name = "lblTechDataKacoDeviceAddress1"
        Me.lblTechDataKacoDeviceAddress1.Text = "Tech Data AC Coupled Device Address 1"
        'gbTechData_DRM
        Me.gbTechData_DRM.Controls.Add(Me.ActiveDrmDisplay)
        Me.gbTechData_DRM.Controls.Add(Me.panelActiveDrms)
        Me.gbTechData_DRM.Controls.Add(Me.lblActiveDrms)
        Me.gbTechData_DRM.Controls.Add(Me.tbActiveDrmSupportLimit)
        Me.gbTechData_DRM.Controls.Add(Me.lblActiveDrmSupportLimit)
        Me.gbTechData_DRM.Controls.Add(Me.tbActiveDrmExportLimit)
        Me.gbTechData_DRM.Controls.Add(Me.tbGenerationManagementExportTarget)
        Me.gbTechData_DRM.Controls.Add(Me.lblGenerationManagementExportTarget)
        Me.gbTechData_DRM.Controls.Add(Me.lblActiveDrmExportLimit)
        Me.gbTechData_DRM.Location = New System.Drawing.Point(3, 3)
        Me.gbTechData_DRM.Name = "gbTechData_DRM"
        Me.gbTechData_DRM.Size = New System.Drawing.Size(347, 162)
        Me.gbTechData_DRM.TabIndex = 1
        Me.gbTechData_DRM.Text = "Tech Data DRM"
        'ActiveDrmDisplay
        Me.ActiveDrmDisplay.Location = New System.Drawing.Point(8, 114)
        Me.ActiveDrmDisplay.Name = "ActiveDrmDisplay"
        Me.ActiveDrmDisplay.Size = New System.Drawing.Size(300, 40)
        Me.ActiveDrmDisplay.TabIndex = 0
        'panelActiveDrms
        Me.panelActiveDrms.Location = New System.Drawing.Point(8, 114)
        Me.panelActiveDrms.Name = "panelActiveDrms"
        Me.panelActiveDrms.Size = New System.Drawing.Size(300, 40)
        Me.panelActiveDrms.TabIndex = 1
        'lblActiveDrms
        Me.lblActiveDrms.AutoSize = True
        Me.lblActiveDrms.Location = New System.Drawing.Point(8, 20)
        Me.lblActiveDrms.Name = "lblActiveDrms"
        Me.lblActiveDrms.Text = "Active Drms"
        'tbActiveDrmSupportLimit
        Me.tbActiveDrmSupportLimit.Location = New System.Drawing.Point(249, 38)
        Me.tbActiveDrmSupportLimit.Name = "tbActiveDrmSupportLimit"
        Me.tbActiveDrmSupportLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbActiveDrmSupportLimit.TabIndex = 3
        'lblActiveDrmSupportLimit
        Me.lblActiveDrmSupportLimit.AutoSize = True
        Me.lblActiveDrmSupportLimit.Location = New System.Drawing.Point(8, 41)
        Me.lblActiveDrmSupportLimit.Name = "lblActiveDrmSupportLimit"
        Me.lblActiveDrmSupportLimit.Text = "Active DRM Support Limit"
        'tbActiveDrmExportLimit
        Me.tbActiveDrmExportLimit.Location = New System.Drawing.Point(249, 63)
        Me.tbActiveDrmExportLimit.Name = "tbActiveDrmExportLimit"
        Me.tbActiveDrmExportLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbActiveDrmExportLimit.TabIndex = 5
        'tbGenerationManagementExportTarget
        Me.tbGenerationManagementExportTarget.Location = New System.Drawing.Point(249, 88)
        Me.tbGenerationManagementExportTarget.Name = "tbGenerationManagementExportTarget"
        Me.tbGenerationManagementExportTarget.Size = New System.Drawing.Size(90, 20)
        Me.tbGenerationManagementExportTarget.TabIndex = 6
        'lblGenerationManagementExportTarget
        Me.lblGenerationManagementExportTarget.AutoSize = True
        Me.lblGenerationManagementExportTarget.Location = New System.Drawing.Point(8, 91)
        Me.lblGenerationManagementExportTarget.Name = "lblGenerationManagementExportTarget"
        Me.lblGenerationManagementExportTarget.Text = "Generation Management Export Target"
        'lblActiveDrmExportLimit
        Me.lblActiveDrmExportLimit.AutoSize = True
        Me.lblActiveDrmExportLimit.Location = New System.Drawing.Point(8, 66)
        Me.lblActiveDrmExportLimit.Name = "lblActiveDrmExportLimit"
        Me.lblActiveDrmExportLimit.Text = "Active DRM Export Limit"
        'gbKaco_2
        Me.gbKaco_2.Controls.Add(Me.lblTechDataKacoModel2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataAcCurrentKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataAcPowerKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataAcPowerPeakKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataAcVoltsKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataDcCurrentKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataDcPowerKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataDcVoltsKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataEnergyTodayKaco2)
        Me.gbKaco_2.Controls.Add(Me.tbTechDataTemperatureKaco2)
        Me.gbKaco_2.Controls.Add(Me.lblTechDataKacoDeviceAddress2)
        Me.gbKaco_2.Location = New System.Drawing.Point(898, 3)
        Me.gbKaco_2.Name = "gbKaco_2"
        Me.gbKaco_2.Size = New System.Drawing.Size(288, 284)
        Me.gbKaco_2.TabIndex = 2
        Me.gbKaco_2.Text = "AC Coupled 2"
        'lblTechDataKacoModel2
        Me.lblTechDataKacoModel2.AutoSize = True
        Me.lblTechDataKacoModel2.Location = New System.Drawing.Point(8, 220)
        Me.lblTechDataKacoModel2.Name = "lblTechDataKacoModel2"
        Me.lblTechDataKacoModel2.Text = "Tech Data AC Coupled Model 2"
        'tbTechDataAcCurrentKaco2
        Me.tbTechDataAcCurrentKaco2.Location = New System.Drawing.Point(104, 95)
        Me.tbTechDataAcCurrentKaco2.Name = "tbTechDataAcCurrentKaco2"
        Me.tbTechDataAcCurrentKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcCurrentKaco2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcCurrentKaco2, "AC Current")
        'tbTechDataAcPowerKaco2
        Me.tbTechDataAcPowerKaco2.Location = New System.Drawing.Point(104, 145)
        Me.tbTechDataAcPowerKaco2.Name = "tbTechDataAcPowerKaco2"
        Me.tbTechDataAcPowerKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerKaco2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerKaco2, "AC Power")
        'tbTechDataAcPowerPeakKaco2
        Me.tbTechDataAcPowerPeakKaco2.Location = New System.Drawing.Point(104, 170)
        Me.tbTechDataAcPowerPeakKaco2.Name = "tbTechDataAcPowerPeakKaco2"
        Me.tbTechDataAcPowerPeakKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerPeakKaco2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerPeakKaco2, "AC Power Peak")
        'tbTechDataAcVoltsKaco2
        Me.tbTechDataAcVoltsKaco2.Location = New System.Drawing.Point(104, 120)
        Me.tbTechDataAcVoltsKaco2.Name = "tbTechDataAcVoltsKaco2"
        Me.tbTechDataAcVoltsKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcVoltsKaco2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcVoltsKaco2, "AC Volts")
        'tbTechDataDcCurrentKaco2
        Me.tbTechDataDcCurrentKaco2.Location = New System.Drawing.Point(104, 20)
        Me.tbTechDataDcCurrentKaco2.Name = "tbTechDataDcCurrentKaco2"
        Me.tbTechDataDcCurrentKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcCurrentKaco2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcCurrentKaco2, "DC Current")
        'tbTechDataDcPowerKaco2
        Me.tbTechDataDcPowerKaco2.Location = New System.Drawing.Point(104, 70)
        Me.tbTechDataDcPowerKaco2.Name = "tbTechDataDcPowerKaco2"
        Me.tbTechDataDcPowerKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcPowerKaco2.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcPowerKaco2, "DC Power")
        'tbTechDataDcVoltsKaco2
        Me.tbTechDataDcVoltsKaco2.Location = New System.Drawing.Point(104, 45)
        Me.tbTechDataDcVoltsKaco2.Name = "tbTechDataDcVoltsKaco2"
        Me.tbTechDataDcVoltsKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcVoltsKaco2.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcVoltsKaco2, "DC Volts")
        'tbTechDataEnergyTodayKaco2
        Me.tbTechDataEnergyTodayKaco2.Location = New System.Drawing.Point(104, 195)
        Me.tbTechDataEnergyTodayKaco2.Name = "tbTechDataEnergyTodayKaco2"
        Me.tbTechDataEnergyTodayKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataEnergyTodayKaco2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbTechDataEnergyTodayKaco2, "Energy Today")
        'tbTechDataTemperatureKaco2
        Me.tbTechDataTemperatureKaco2.Location = New System.Drawing.Point(104, 238)
        Me.tbTechDataTemperatureKaco2.Name = "tbTechDataTemperatureKaco2"
        Me.tbTechDataTemperatureKaco2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataTemperatureKaco2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbTechDataTemperatureKaco2, "Temperature")
        'lblTechDataKacoDeviceAddress2
        Me.lblTechDataKacoDeviceAddress2.AutoSize = True
        Me.lblTechDataKacoDeviceAddress2.Location = New System.Drawing.Point(8, 263)
        Me.lblTechDataKacoDeviceAddress2.Name = "lblTechDataKacoDeviceAddress2"
        Me.lblTechDataKacoDeviceAddress2.Text = "Tech Data AC Coupled Device Address 2"
        'gbKaco_3
        Me.gbKaco_3.Controls.Add(Me.lblTechDataKacoDeviceAddress3)
        Me.gbKaco_3.Controls.Add(Me.lblTechDataKacoModel3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataAcCurrentKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataAcPowerKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataAcPowerPeakKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataAcVoltsKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataDcCurrentKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataDcPowerKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataDcVoltsKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataEnergyTodayKaco3)
        Me.gbKaco_3.Controls.Add(Me.tbTechDataTemperatureKaco3)
        Me.gbKaco_3.Location = New System.Drawing.Point(1192, 3)
        Me.gbKaco_3.Name = "gbKaco_3"
        Me.gbKaco_3.Size = New System.Drawing.Size(288, 284)
        Me.gbKaco_3.TabIndex = 3
        Me.gbKaco_3.Text = "AC Coupled 3"
        'lblTechDataKacoDeviceAddress3
        Me.lblTechDataKacoDeviceAddress3.AutoSize = True
        Me.lblTechDataKacoDeviceAddress3.Location = New System.Drawing.Point(8, 263)
        Me.lblTechDataKacoDeviceAddress3.Name = "lblTechDataKacoDeviceAddress3"
        Me.lblTechDataKacoDeviceAddress3.Text = "Tech Data AC Coupled Device Address 3"
        'lblTechDataKacoModel3
        Me.lblTechDataKacoModel3.AutoSize = True
        Me.lblTechDataKacoModel3.Location = New System.Drawing.Point(8, 220)
        Me.lblTechDataKacoModel3.Name = "lblTechDataKacoModel3"
        Me.lblTechDataKacoModel3.Text = "Tech Data AC Coupled Model 3"
        'tbTechDataAcCurrentKaco3
        Me.tbTechDataAcCurrentKaco3.Location = New System.Drawing.Point(104, 95)
        Me.tbTechDataAcCurrentKaco3.Name = "tbTechDataAcCurrentKaco3"
        Me.tbTechDataAcCurrentKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcCurrentKaco3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcCurrentKaco3, "AC Current")
        'tbTechDataAcPowerKaco3
        Me.tbTechDataAcPowerKaco3.Location = New System.Drawing.Point(104, 145)
        Me.tbTechDataAcPowerKaco3.Name = "tbTechDataAcPowerKaco3"
        Me.tbTechDataAcPowerKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerKaco3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerKaco3, "AC Power")
        'tbTechDataAcPowerPeakKaco3
        Me.tbTechDataAcPowerPeakKaco3.Location = New System.Drawing.Point(104, 170)
        Me.tbTechDataAcPowerPeakKaco3.Name = "tbTechDataAcPowerPeakKaco3"
        Me.tbTechDataAcPowerPeakKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerPeakKaco3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerPeakKaco3, "AC Power Peak")
        'tbTechDataAcVoltsKaco3
        Me.tbTechDataAcVoltsKaco3.Location = New System.Drawing.Point(104, 120)
        Me.tbTechDataAcVoltsKaco3.Name = "tbTechDataAcVoltsKaco3"
        Me.tbTechDataAcVoltsKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcVoltsKaco3.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcVoltsKaco3, "AC Volts")
        'tbTechDataDcCurrentKaco3
        Me.tbTechDataDcCurrentKaco3.Location = New System.Drawing.Point(104, 20)
        Me.tbTechDataDcCurrentKaco3.Name = "tbTechDataDcCurrentKaco3"
        Me.tbTechDataDcCurrentKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcCurrentKaco3.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcCurrentKaco3, "DC Current")
        'tbTechDataDcPowerKaco3
        Me.tbTechDataDcPowerKaco3.Location = New System.Drawing.Point(104, 70)
        Me.tbTechDataDcPowerKaco3.Name = "tbTechDataDcPowerKaco3"
        Me.tbTechDataDcPowerKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcPowerKaco3.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcPowerKaco3, "DC Power")
        'tbTechDataDcVoltsKaco3
        Me.tbTechDataDcVoltsKaco3.Location = New System.Drawing.Point(104, 45)
        Me.tbTechDataDcVoltsKaco3.Name = "tbTechDataDcVoltsKaco3"
        Me.tbTechDataDcVoltsKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcVoltsKaco3.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcVoltsKaco3, "DC Volts")
        'tbTechDataEnergyTodayKaco3
        Me.tbTechDataEnergyTodayKaco3.Location = New System.Drawing.Point(104, 195)
        Me.tbTechDataEnergyTodayKaco3.Name = "tbTechDataEnergyTodayKaco3"
        Me.tbTechDataEnergyTodayKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataEnergyTodayKaco3.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbTechDataEnergyTodayKaco3, "Energy Today")
        'tbTechDataTemperatureKaco3
        Me.tbTechDataTemperatureKaco3.Location = New System.Drawing.Point(104, 238)
        Me.tbTechDataTemperatureKaco3.Name = "tbTechDataTemperatureKaco3"
        Me.tbTechDataTemperatureKaco3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataTemperatureKaco3.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbTechDataTemperatureKaco3, "Temperature")
        'gbKaco_4
        Me.gbKaco_4.Controls.Add(Me.lblTechDataKacoDeviceAddress4)
        Me.gbKaco_4.Controls.Add(Me.lblTechDataKacoModel4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataAcCurrentKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataAcPowerKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataAcPowerPeakKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataAcVoltsKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataDcCurrentKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataDcPowerKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataDcVoltsKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataEnergyTodayKaco4)
        Me.gbKaco_4.Controls.Add(Me.tbTechDataTemperatureKaco4)
        Me.gbKaco_4.Location = New System.Drawing.Point(1486, 3)
        Me.gbKaco_4.Name = "gbKaco_4"
        Me.gbKaco_4.Size = New System.Drawing.Size(288, 284)
        Me.gbKaco_4.TabIndex = 4
        Me.gbKaco_4.Text = "AC Coupled 4"
        'lblTechDataKacoDeviceAddress4
        Me.lblTechDataKacoDeviceAddress4.AutoSize = True
        Me.lblTechDataKacoDeviceAddress4.Location = New System.Drawing.Point(8, 263)
        Me.lblTechDataKacoDeviceAddress4.Name = "lblTechDataKacoDeviceAddress4"
        Me.lblTechDataKacoDeviceAddress4.Text = "Tech Data AC Coupled Device Address 4"
        'lblTechDataKacoModel4
        Me.lblTechDataKacoModel4.AutoSize = True
        Me.lblTechDataKacoModel4.Location = New System.Drawing.Point(8, 220)
        Me.lblTechDataKacoModel4.Name = "lblTechDataKacoModel4"
        Me.lblTechDataKacoModel4.Text = "Tech Data AC Coupled Model 4"
        'tbTechDataAcCurrentKaco4
        Me.tbTechDataAcCurrentKaco4.Location = New System.Drawing.Point(104, 95)
        Me.tbTechDataAcCurrentKaco4.Name = "tbTechDataAcCurrentKaco4"
        Me.tbTechDataAcCurrentKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcCurrentKaco4.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcCurrentKaco4, "AC Current")
        'tbTechDataAcPowerKaco4
        Me.tbTechDataAcPowerKaco4.Location = New System.Drawing.Point(104, 145)
        Me.tbTechDataAcPowerKaco4.Name = "tbTechDataAcPowerKaco4"
        Me.tbTechDataAcPowerKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerKaco4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerKaco4, "AC Power")
        'tbTechDataAcPowerPeakKaco4
        Me.tbTechDataAcPowerPeakKaco4.Location = New System.Drawing.Point(104, 170)
        Me.tbTechDataAcPowerPeakKaco4.Name = "tbTechDataAcPowerPeakKaco4"
        Me.tbTechDataAcPowerPeakKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerPeakKaco4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerPeakKaco4, "AC Power Peak")
        'tbTechDataAcVoltsKaco4
        Me.tbTechDataAcVoltsKaco4.Location = New System.Drawing.Point(104, 120)
        Me.tbTechDataAcVoltsKaco4.Name = "tbTechDataAcVoltsKaco4"
        Me.tbTechDataAcVoltsKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcVoltsKaco4.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcVoltsKaco4, "AC Volts")
        'tbTechDataDcCurrentKaco4
        Me.tbTechDataDcCurrentKaco4.Location = New System.Drawing.Point(104, 20)
        Me.tbTechDataDcCurrentKaco4.Name = "tbTechDataDcCurrentKaco4"
        Me.tbTechDataDcCurrentKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcCurrentKaco4.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcCurrentKaco4, "DC Current")
        'tbTechDataDcPowerKaco4
        Me.tbTechDataDcPowerKaco4.Location = New System.Drawing.Point(104, 70)
        Me.tbTechDataDcPowerKaco4.Name = "tbTechDataDcPowerKaco4"
        Me.tbTechDataDcPowerKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcPowerKaco4.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcPowerKaco4, "DC Power")
        'tbTechDataDcVoltsKaco4
        Me.tbTechDataDcVoltsKaco4.Location = New System.Drawing.Point(104, 45)
        Me.tbTechDataDcVoltsKaco4.Name = "tbTechDataDcVoltsKaco4"
        Me.tbTechDataDcVoltsKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcVoltsKaco4.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcVoltsKaco4, "DC Volts")
        'tbTechDataEnergyTodayKaco4
        Me.tbTechDataEnergyTodayKaco4.Location = New System.Drawing.Point(104, 195)
        Me.tbTechDataEnergyTodayKaco4.Name = "tbTechDataEnergyTodayKaco4"
        Me.tbTechDataEnergyTodayKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataEnergyTodayKaco4.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbTechDataEnergyTodayKaco4, "Energy Today")
        'tbTechDataTemperatureKaco4
        Me.tbTechDataTemperatureKaco4.Location = New System.Drawing.Point(104, 238)
        Me.tbTechDataTemperatureKaco4.Name = "tbTechDataTemperatureKaco4"
        Me.tbTechDataTemperatureKaco4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataTemperatureKaco4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbTechDataTemperatureKaco4, "Temperature")
        'gbKaco_5
        Me.gbKaco_5.Controls.Add(Me.lblTechDataKacoDeviceAddress5)
        Me.gbKaco_5.Controls.Add(Me.lblTechDataKacoModel5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataAcCurrentKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataAcPowerKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataAcPowerPeakKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataAcVoltsKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataDcCurrentKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataDcPowerKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataDcVoltsKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataEnergyTodayKaco5)
        Me.gbKaco_5.Controls.Add(Me.tbTechDataTemperatureKaco5)
        Me.gbKaco_5.Location = New System.Drawing.Point(1780, 3)
        Me.gbKaco_5.Name = "gbKaco_5"
        Me.gbKaco_5.Size = New System.Drawing.Size(288, 284)
        Me.gbKaco_5.TabIndex = 5
        Me.gbKaco_5.Text = "AC Coupled 5"
        'lblTechDataKacoDeviceAddress5
        Me.lblTechDataKacoDeviceAddress5.AutoSize = True
        Me.lblTechDataKacoDeviceAddress5.Location = New System.Drawing.Point(8, 263)
        Me.lblTechDataKacoDeviceAddress5.Name = "lblTechDataKacoDeviceAddress5"
        Me.lblTechDataKacoDeviceAddress5.Text = "Tech Data AC Coupled Device Address 5"
        'lblTechDataKacoModel5
        Me.lblTechDataKacoModel5.AutoSize = True
        Me.lblTechDataKacoModel5.Location = New System.Drawing.Point(8, 220)
        Me.lblTechDataKacoModel5.Name = "lblTechDataKacoModel5"
        Me.lblTechDataKacoModel5.Text = "Tech Data AC Coupled Model 5"
        'tbTechDataAcCurrentKaco5
        Me.tbTechDataAcCurrentKaco5.Location = New System.Drawing.Point(104, 95)
        Me.tbTechDataAcCurrentKaco5.Name = "tbTechDataAcCurrentKaco5"
        Me.tbTechDataAcCurrentKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcCurrentKaco5.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcCurrentKaco5, "AC Current")
        'tbTechDataAcPowerKaco5
        Me.tbTechDataAcPowerKaco5.Location = New System.Drawing.Point(104, 145)
        Me.tbTechDataAcPowerKaco5.Name = "tbTechDataAcPowerKaco5"
        Me.tbTechDataAcPowerKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerKaco5.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerKaco5, "AC Power")
        'tbTechDataAcPowerPeakKaco5
        Me.tbTechDataAcPowerPeakKaco5.Location = New System.Drawing.Point(104, 170)
        Me.tbTechDataAcPowerPeakKaco5.Name = "tbTechDataAcPowerPeakKaco5"
        Me.tbTechDataAcPowerPeakKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcPowerPeakKaco5.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcPowerPeakKaco5, "AC Power Peak")
        'tbTechDataAcVoltsKaco5
        Me.tbTechDataAcVoltsKaco5.Location = New System.Drawing.Point(104, 120)
        Me.tbTechDataAcVoltsKaco5.Name = "tbTechDataAcVoltsKaco5"
        Me.tbTechDataAcVoltsKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataAcVoltsKaco5.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechDataAcVoltsKaco5, "AC Volts")
        'tbTechDataDcCurrentKaco5
        Me.tbTechDataDcCurrentKaco5.Location = New System.Drawing.Point(104, 20)
        Me.tbTechDataDcCurrentKaco5.Name = "tbTechDataDcCurrentKaco5"
        Me.tbTechDataDcCurrentKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcCurrentKaco5.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcCurrentKaco5, "DC Current")
        'tbTechDataDcPowerKaco5
        Me.tbTechDataDcPowerKaco5.Location = New System.Drawing.Point(104, 70)
        Me.tbTechDataDcPowerKaco5.Name = "tbTechDataDcPowerKaco5"
        Me.tbTechDataDcPowerKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcPowerKaco5.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcPowerKaco5, "DC Power")
        'tbTechDataDcVoltsKaco5
        Me.tbTechDataDcVoltsKaco5.Location = New System.Drawing.Point(104, 45)
        Me.tbTechDataDcVoltsKaco5.Name = "tbTechDataDcVoltsKaco5"
        Me.tbTechDataDcVoltsKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataDcVoltsKaco5.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbTechDataDcVoltsKaco5, "DC Volts")
        'tbTechDataEnergyTodayKaco5
        Me.tbTechDataEnergyTodayKaco5.Location = New System.Drawing.Point(104, 195)
        Me.tbTechDataEnergyTodayKaco5.Name = "tbTechDataEnergyTodayKaco5"
        Me.tbTechDataEnergyTodayKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataEnergyTodayKaco5.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbTechDataEnergyTodayKaco5, "Energy Today")
        'tbTechDataTemperatureKaco5
        Me.tbTechDataTemperatureKaco5.Location = New System.Drawing.Point(104, 238)
        Me.tbTechDataTemperatureKaco5.Name = "tbTechDataTemperatureKaco5"
        Me.tbTechDataTemperatureKaco5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechDataTemperatureKaco5.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbTechDataTemperatureKaco5, "Temperature")
        'gbTechData_Bms
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsAlarms)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsBatteryCurrent)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsBatteryVoltage)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsChargeILimit)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsChargeVLimit)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsDischargeILimit)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsModel)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsSerial)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsSoC)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsSoH)
        Me.gbTechData_Bms.Controls.Add(Me.tbTechBmsWarnings)
        Me.gbTechData_Bms.Location = New System.Drawing.Point(356, 3)
        Me.gbTechData_Bms.Name = "gbTechData_Bms"
        Me.gbTechData_Bms.Size = New System.Drawing.Size(118, 298)
        Me.gbTechData_Bms.TabIndex = 6
        Me.gbTechData_Bms.Text = "Tech Data BMS"
        'tbTechBmsAlarms
        Me.tbTechBmsAlarms.Location = New System.Drawing.Point(8, 20)
        Me.tbTechBmsAlarms.Name = "tbTechBmsAlarms"
        Me.tbTechBmsAlarms.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsAlarms.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbTechBmsAlarms, "Tech BMS Alarms")
        'tbTechBmsBatteryCurrent
        Me.tbTechBmsBatteryCurrent.Location = New System.Drawing.Point(8, 45)
        Me.tbTechBmsBatteryCurrent.Name = "tbTechBmsBatteryCurrent"
        Me.tbTechBmsBatteryCurrent.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsBatteryCurrent.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbTechBmsBatteryCurrent, "Tech BMS Battery Current")
        'tbTechBmsBatteryVoltage
        Me.tbTechBmsBatteryVoltage.Location = New System.Drawing.Point(8, 70)
        Me.tbTechBmsBatteryVoltage.Name = "tbTechBmsBatteryVoltage"
        Me.tbTechBmsBatteryVoltage.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsBatteryVoltage.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbTechBmsBatteryVoltage, "Tech BMS Battery Voltage")
        'tbTechBmsChargeILimit
        Me.tbTechBmsChargeILimit.Location = New System.Drawing.Point(8, 95)
        Me.tbTechBmsChargeILimit.Name = "tbTechBmsChargeILimit"
        Me.tbTechBmsChargeILimit.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsChargeILimit.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechBmsChargeILimit, "Tech BMS Charge Current Limit")
        'tbTechBmsChargeVLimit
        Me.tbTechBmsChargeVLimit.Location = New System.Drawing.Point(8, 120)
        Me.tbTechBmsChargeVLimit.Name = "tbTechBmsChargeVLimit"
        Me.tbTechBmsChargeVLimit.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsChargeVLimit.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechBmsChargeVLimit, "Tech BMS Charge Voltage Limit")
        'tbTechBmsDischargeILimit
        Me.tbTechBmsDischargeILimit.Location = New System.Drawing.Point(8, 145)
        Me.tbTechBmsDischargeILimit.Name = "tbTechBmsDischargeILimit"
        Me.tbTechBmsDischargeILimit.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsDischargeILimit.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechBmsDischargeILimit, "Tech BMS Discharge Current Limit")
        'tbTechBmsModel
        Me.tbTechBmsModel.Location = New System.Drawing.Point(8, 170)
        Me.tbTechBmsModel.Name = "tbTechBmsModel"
        Me.tbTechBmsModel.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsModel.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbTechBmsModel, "Tech BMS Model")
        'tbTechBmsSerial
        Me.tbTechBmsSerial.Location = New System.Drawing.Point(8, 195)
        Me.tbTechBmsSerial.Name = "tbTechBmsSerial"
        Me.tbTechBmsSerial.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsSerial.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbTechBmsSerial, "Tech BMS Serial")
        'tbTechBmsSoC
        Me.tbTechBmsSoC.Location = New System.Drawing.Point(8, 220)
        Me.tbTechBmsSoC.Name = "tbTechBmsSoC"
        Me.tbTechBmsSoC.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsSoC.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbTechBmsSoC, "Tech BMS SoC")
        'tbTechBmsSoH
        Me.tbTechBmsSoH.Location = New System.Drawing.Point(8, 245)
        Me.tbTechBmsSoH.Name = "tbTechBmsSoH"
        Me.tbTechBmsSoH.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsSoH.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbTechBmsSoH, "Tech BMS So H")
        'tbTechBmsWarnings
        Me.tbTechBmsWarnings.Location = New System.Drawing.Point(8, 270)
        Me.tbTechBmsWarnings.Name = "tbTechBmsWarnings"
        Me.tbTechBmsWarnings.Size = New System.Drawing.Size(90, 20)
        Me.tbTechBmsWarnings.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbTechBmsWarnings, "Tech BMS Warnings")
        'gbTechData_Outputs
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalInStatus1)
        Me.gbTechData_Outputs.Controls.Add(Me.lblDigitalInStatus1)
        Me.gbTechData_Outputs.Controls.Add(Me.lblGeneralPurpose1)
        Me.gbTechData_Outputs.Controls.Add(Me.lblGeneralPurpose2)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalInStatus2)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalInStatus3)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalInStatus4)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus1)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus2)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus3)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus4)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus5)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus6)
        Me.gbTechData_Outputs.Controls.Add(Me.tbDigitalOutStatus7)
        Me.gbTechData_Outputs.Controls.Add(Me.tbGeneralPurpose1)
        Me.gbTechData_Outputs.Controls.Add(Me.tbGeneralPurpose2)
        Me.gbTechData_Outputs.Location = New System.Drawing.Point(356, 486)
        Me.gbTechData_Outputs.Name = "gbTechData_Outputs"
        Me.gbTechData_Outputs.Size = New System.Drawing.Size(242, 348)
        Me.gbTechData_Outputs.TabIndex = 7
        Me.gbTechData_Outputs.Text = "Tech Data Outputs"
        'tbDigitalInStatus1
        Me.tbDigitalInStatus1.Location = New System.Drawing.Point(144, 20)
        Me.tbDigitalInStatus1.Name = "tbDigitalInStatus1"
        Me.tbDigitalInStatus1.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalInStatus1.TabIndex = 0
        'lblDigitalInStatus1
        Me.lblDigitalInStatus1.AutoSize = True
        Me.lblDigitalInStatus1.Location = New System.Drawing.Point(8, 23)
        Me.lblDigitalInStatus1.Name = "lblDigitalInStatus1"
        Me.lblDigitalInStatus1.Text = "Digital In Status 1"
        'lblGeneralPurpose1
        Me.lblGeneralPurpose1.AutoSize = True
        Me.lblGeneralPurpose1.Location = New System.Drawing.Point(8, 48)
        Me.lblGeneralPurpose1.Name = "lblGeneralPurpose1"
        Me.lblGeneralPurpose1.Text = "General Purpose 1"
        'lblGeneralPurpose2
        Me.lblGeneralPurpose2.AutoSize = True
        Me.lblGeneralPurpose2.Location = New System.Drawing.Point(8, 73)
        Me.lblGeneralPurpose2.Name = "lblGeneralPurpose2"
        Me.lblGeneralPurpose2.Text = "General Purpose 2"
        'tbDigitalInStatus2
        Me.tbDigitalInStatus2.Location = New System.Drawing.Point(8, 95)
        Me.tbDigitalInStatus2.Name = "tbDigitalInStatus2"
        Me.tbDigitalInStatus2.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalInStatus2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbDigitalInStatus2, "Digital In Status 2")
        'tbDigitalInStatus3
        Me.tbDigitalInStatus3.Location = New System.Drawing.Point(8, 120)
        Me.tbDigitalInStatus3.Name = "tbDigitalInStatus3"
        Me.tbDigitalInStatus3.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalInStatus3.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbDigitalInStatus3, "Digital In Status 3")
        'tbDigitalInStatus4
        Me.tbDigitalInStatus4.Location = New System.Drawing.Point(8, 145)
        Me.tbDigitalInStatus4.Name = "tbDigitalInStatus4"
        Me.tbDigitalInStatus4.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalInStatus4.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbDigitalInStatus4, "Digital In Status 4")
        'tbDigitalOutStatus1
        Me.tbDigitalOutStatus1.Location = New System.Drawing.Point(8, 170)
        Me.tbDigitalOutStatus1.Name = "tbDigitalOutStatus1"
        Me.tbDigitalOutStatus1.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus1, "Digital Out Status 1")
        'tbDigitalOutStatus2
        Me.tbDigitalOutStatus2.Location = New System.Drawing.Point(8, 195)
        Me.tbDigitalOutStatus2.Name = "tbDigitalOutStatus2"
        Me.tbDigitalOutStatus2.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus2, "Digital Out Status 2")
        'tbDigitalOutStatus3
        Me.tbDigitalOutStatus3.Location = New System.Drawing.Point(8, 220)
        Me.tbDigitalOutStatus3.Name = "tbDigitalOutStatus3"
        Me.tbDigitalOutStatus3.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus3.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus3, "Digital Out Status 3")
        'tbDigitalOutStatus4
        Me.tbDigitalOutStatus4.Location = New System.Drawing.Point(8, 245)
        Me.tbDigitalOutStatus4.Name = "tbDigitalOutStatus4"
        Me.tbDigitalOutStatus4.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus4, "Digital Out Status 4")
        'tbDigitalOutStatus5
        Me.tbDigitalOutStatus5.Location = New System.Drawing.Point(8, 270)
        Me.tbDigitalOutStatus5.Name = "tbDigitalOutStatus5"
        Me.tbDigitalOutStatus5.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus5.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus5, "Digital Out Status 5")
        'tbDigitalOutStatus6
        Me.tbDigitalOutStatus6.Location = New System.Drawing.Point(8, 295)
        Me.tbDigitalOutStatus6.Name = "tbDigitalOutStatus6"
        Me.tbDigitalOutStatus6.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus6.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus6, "Digital Out Status 6")
        'tbDigitalOutStatus7
        Me.tbDigitalOutStatus7.Location = New System.Drawing.Point(8, 320)
        Me.tbDigitalOutStatus7.Name = "tbDigitalOutStatus7"
        Me.tbDigitalOutStatus7.Size = New System.Drawing.Size(90, 20)
        Me.tbDigitalOutStatus7.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbDigitalOutStatus7, "Digital Out Status 7")
        'tbGeneralPurpose1
        Me.tbGeneralPurpose1.Location = New System.Drawing.Point(144, 45)
        Me.tbGeneralPurpose1.Name = "tbGeneralPurpose1"
        Me.tbGeneralPurpose1.Size = New System.Drawing.Size(90, 20)
        Me.tbGeneralPurpose1.TabIndex = 14
        'tbGeneralPurpose2
        Me.tbGeneralPurpose2.Location = New System.Drawing.Point(144, 70)
        Me.tbGeneralPurpose2.Name = "tbGeneralPurpose2"
        Me.tbGeneralPurpose2.Size = New System.Drawing.Size(90, 20)
        Me.tbGeneralPurpose2.TabIndex = 15
        'gbTechMppt1
        Me.gbTechMppt1.Controls.Add(Me.lblTechMpptBattVolts1)
        Me.gbTechMppt1.Controls.Add(Me.tbTechMpptBattVolts1)
        Me.gbTechMppt1.Controls.Add(Me.lblTechMpptModel1)
        Me.gbTechMppt1.Controls.Add(Me.tbTechMpptAmps1)
        Me.gbTechMppt1.Controls.Add(Me.tbTechMpptPower1)
        Me.gbTechMppt1.Controls.Add(Me.tbTechMpptVolts1)
        Me.gbTechMppt1.Location = New System.Drawing.Point(2074, 3)
        Me.gbTechMppt1.Name = "gbTechMppt1"
        Me.gbTechMppt1.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt1.TabIndex = 8
        Me.gbTechMppt1.Text = "Tech MPPT 1"
        'lblTechMpptBattVolts1
        Me.lblTechMpptBattVolts1.AutoSize = True
        Me.lblTechMpptBattVolts1.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts1.Name = "lblTechMpptBattVolts1"
        Me.lblTechMpptBattVolts1.Text = "Tech MPPT Battery Volts 1"
        'tbTechMpptBattVolts1
        Me.tbTechMpptBattVolts1.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts1.Name = "tbTechMpptBattVolts1"
        Me.tbTechMpptBattVolts1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts1.TabIndex = 1
        'lblTechMpptModel1
        Me.lblTechMpptModel1.AutoSize = True
        Me.lblTechMpptModel1.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel1.Name = "lblTechMpptModel1"
        Me.lblTechMpptModel1.Text = "Tech MPPT Model 1"
        'tbTechMpptAmps1
        Me.tbTechMpptAmps1.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps1.Name = "tbTechMpptAmps1"
        Me.tbTechMpptAmps1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps1, "Tech MPPT Amps 1")
        'tbTechMpptPower1
        Me.tbTechMpptPower1.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower1.Name = "tbTechMpptPower1"
        Me.tbTechMpptPower1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower1, "Tech MPPT Power 1")
        'tbTechMpptVolts1
        Me.tbTechMpptVolts1.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts1.Name = "tbTechMpptVolts1"
        Me.tbTechMpptVolts1.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts1.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts1, "Tech MPPT Volts 1")
        'gbTechMppt10
        Me.gbTechMppt10.Controls.Add(Me.lblTechMpptBattVolts10)
        Me.gbTechMppt10.Controls.Add(Me.tbTechMpptBattVolts10)
        Me.gbTechMppt10.Controls.Add(Me.lblTechMpptModel10)
        Me.gbTechMppt10.Controls.Add(Me.tbTechMpptAmps10)
        Me.gbTechMppt10.Controls.Add(Me.tbTechMpptPower10)
        Me.gbTechMppt10.Controls.Add(Me.tbTechMpptVolts10)
        Me.gbTechMppt10.Location = New System.Drawing.Point(3250, 150)
        Me.gbTechMppt10.Name = "gbTechMppt10"
        Me.gbTechMppt10.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt10.TabIndex = 9
        Me.gbTechMppt10.Text = "Tech MPPT 10"
        'lblTechMpptBattVolts10
        Me.lblTechMpptBattVolts10.AutoSize = True
        Me.lblTechMpptBattVolts10.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts10.Name = "lblTechMpptBattVolts10"
        Me.lblTechMpptBattVolts10.Text = "Tech MPPT Battery Volts 10"
        'tbTechMpptBattVolts10
        Me.tbTechMpptBattVolts10.Location = New System.Drawing.Point(190, 20)
        Me.tbTechMpptBattVolts10.Name = "tbTechMpptBattVolts10"
        Me.tbTechMpptBattVolts10.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts10.TabIndex = 1
        'lblTechMpptModel10
        Me.lblTechMpptModel10.AutoSize = True
        Me.lblTechMpptModel10.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel10.Name = "lblTechMpptModel10"
        Me.lblTechMpptModel10.Text = "Tech MPPT Model 10"
        'tbTechMpptAmps10
        Me.tbTechMpptAmps10.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps10.Name = "tbTechMpptAmps10"
        Me.tbTechMpptAmps10.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps10.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps10, "Tech MPPT Amps 10")
        'tbTechMpptPower10
        Me.tbTechMpptPower10.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower10.Name = "tbTechMpptPower10"
        Me.tbTechMpptPower10.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower10.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower10, "Tech MPPT Power 10")
        'tbTechMpptVolts10
        Me.tbTechMpptVolts10.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts10.Name = "tbTechMpptVolts10"
        Me.tbTechMpptVolts10.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts10.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts10, "Tech MPPT Volts 10")
        'gbTechMppt2
        Me.gbTechMppt2.Controls.Add(Me.lblTechMpptBattVolts2)
        Me.gbTechMppt2.Controls.Add(Me.tbTechMpptBattVolts2)
        Me.gbTechMppt2.Controls.Add(Me.lblTechMpptModel2)
        Me.gbTechMppt2.Controls.Add(Me.tbTechMpptAmps2)
        Me.gbTechMppt2.Controls.Add(Me.tbTechMpptPower2)
        Me.gbTechMppt2.Controls.Add(Me.tbTechMpptVolts2)
        Me.gbTechMppt2.Location = New System.Drawing.Point(2074, 150)
        Me.gbTechMppt2.Name = "gbTechMppt2"
        Me.gbTechMppt2.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt2.TabIndex = 10
        Me.gbTechMppt2.Text = "Tech MPPT 2"
        'lblTechMpptBattVolts2
        Me.lblTechMpptBattVolts2.AutoSize = True
        Me.lblTechMpptBattVolts2.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts2.Name = "lblTechMpptBattVolts2"
        Me.lblTechMpptBattVolts2.Text = "Tech MPPT Battery Volts 2"
        'tbTechMpptBattVolts2
        Me.tbTechMpptBattVolts2.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts2.Name = "tbTechMpptBattVolts2"
        Me.tbTechMpptBattVolts2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts2.TabIndex = 1
        'lblTechMpptModel2
        Me.lblTechMpptModel2.AutoSize = True
        Me.lblTechMpptModel2.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel2.Name = "lblTechMpptModel2"
        Me.lblTechMpptModel2.Text = "Tech MPPT Model 2"
        'tbTechMpptAmps2
        Me.tbTechMpptAmps2.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps2.Name = "tbTechMpptAmps2"
        Me.tbTechMpptAmps2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps2, "Tech MPPT Amps 2")
        'tbTechMpptPower2
        Me.tbTechMpptPower2.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower2.Name = "tbTechMpptPower2"
        Me.tbTechMpptPower2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower2, "Tech MPPT Power 2")
        'tbTechMpptVolts2
        Me.tbTechMpptVolts2.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts2.Name = "tbTechMpptVolts2"
        Me.tbTechMpptVolts2.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts2.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts2, "Tech MPPT Volts 2")
        'gbTechMppt3
        Me.gbTechMppt3.Controls.Add(Me.lblTechMpptBattVolts3)
        Me.gbTechMppt3.Controls.Add(Me.tbTechMpptBattVolts3)
        Me.gbTechMppt3.Controls.Add(Me.lblTechMpptModel3)
        Me.gbTechMppt3.Controls.Add(Me.tbTechMpptAmps3)
        Me.gbTechMppt3.Controls.Add(Me.tbTechMpptPower3)
        Me.gbTechMppt3.Controls.Add(Me.tbTechMpptVolts3)
        Me.gbTechMppt3.Location = New System.Drawing.Point(2368, 3)
        Me.gbTechMppt3.Name = "gbTechMppt3"
        Me.gbTechMppt3.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt3.TabIndex = 11
        Me.gbTechMppt3.Text = "Tech MPPT 3"
        'lblTechMpptBattVolts3
        Me.lblTechMpptBattVolts3.AutoSize = True
        Me.lblTechMpptBattVolts3.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts3.Name = "lblTechMpptBattVolts3"
        Me.lblTechMpptBattVolts3.Text = "Tech MPPT Battery Volts 3"
        'tbTechMpptBattVolts3
        Me.tbTechMpptBattVolts3.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts3.Name = "tbTechMpptBattVolts3"
        Me.tbTechMpptBattVolts3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts3.TabIndex = 1
        'lblTechMpptModel3
        Me.lblTechMpptModel3.AutoSize = True
        Me.lblTechMpptModel3.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel3.Name = "lblTechMpptModel3"
        Me.lblTechMpptModel3.Text = "Tech MPPT Model 3"
        'tbTechMpptAmps3
        Me.tbTechMpptAmps3.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps3.Name = "tbTechMpptAmps3"
        Me.tbTechMpptAmps3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps3, "Tech MPPT Amps 3")
        'tbTechMpptPower3
        Me.tbTechMpptPower3.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower3.Name = "tbTechMpptPower3"
        Me.tbTechMpptPower3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower3, "Tech MPPT Power 3")
        'tbTechMpptVolts3
        Me.tbTechMpptVolts3.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts3.Name = "tbTechMpptVolts3"
        Me.tbTechMpptVolts3.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts3.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts3, "Tech MPPT Volts 3")
        'gbTechMppt4
        Me.gbTechMppt4.Controls.Add(Me.lblTechMpptBattVolts4)
        Me.gbTechMppt4.Controls.Add(Me.tbTechMpptBattVolts4)
        Me.gbTechMppt4.Controls.Add(Me.lblTechMpptModel4)
        Me.gbTechMppt4.Controls.Add(Me.tbTechMpptAmps4)
        Me.gbTechMppt4.Controls.Add(Me.tbTechMpptPower4)
        Me.gbTechMppt4.Controls.Add(Me.tbTechMpptVolts4)
        Me.gbTechMppt4.Location = New System.Drawing.Point(2368, 150)
        Me.gbTechMppt4.Name = "gbTechMppt4"
        Me.gbTechMppt4.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt4.TabIndex = 12
        Me.gbTechMppt4.Text = "Tech MPPT 4"
        'lblTechMpptBattVolts4
        Me.lblTechMpptBattVolts4.AutoSize = True
        Me.lblTechMpptBattVolts4.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts4.Name = "lblTechMpptBattVolts4"
        Me.lblTechMpptBattVolts4.Text = "Tech MPPT Battery Volts 4"
        'tbTechMpptBattVolts4
        Me.tbTechMpptBattVolts4.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts4.Name = "tbTechMpptBattVolts4"
        Me.tbTechMpptBattVolts4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts4.TabIndex = 1
        'lblTechMpptModel4
        Me.lblTechMpptModel4.AutoSize = True
        Me.lblTechMpptModel4.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel4.Name = "lblTechMpptModel4"
        Me.lblTechMpptModel4.Text = "Tech MPPT Model 4"
        'tbTechMpptAmps4
        Me.tbTechMpptAmps4.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps4.Name = "tbTechMpptAmps4"
        Me.tbTechMpptAmps4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps4, "Tech MPPT Amps 4")
        'tbTechMpptPower4
        Me.tbTechMpptPower4.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower4.Name = "tbTechMpptPower4"
        Me.tbTechMpptPower4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower4, "Tech MPPT Power 4")
        'tbTechMpptVolts4
        Me.tbTechMpptVolts4.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts4.Name = "tbTechMpptVolts4"
        Me.tbTechMpptVolts4.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts4.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts4, "Tech MPPT Volts 4")
        'gbTechMppt5
        Me.gbTechMppt5.Controls.Add(Me.lblTechMpptBattVolts5)
        Me.gbTechMppt5.Controls.Add(Me.tbTechMpptBattVolts5)
        Me.gbTechMppt5.Controls.Add(Me.lblTechMpptModel5)
        Me.gbTechMppt5.Controls.Add(Me.tbTechMpptAmps5)
        Me.gbTechMppt5.Controls.Add(Me.tbTechMpptPower5)
        Me.gbTechMppt5.Controls.Add(Me.tbTechMpptVolts5)
        Me.gbTechMppt5.Location = New System.Drawing.Point(2662, 3)
        Me.gbTechMppt5.Name = "gbTechMppt5"
        Me.gbTechMppt5.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt5.TabIndex = 13
        Me.gbTechMppt5.Text = "Tech MPPT 5"
        'lblTechMpptBattVolts5
        Me.lblTechMpptBattVolts5.AutoSize = True
        Me.lblTechMpptBattVolts5.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts5.Name = "lblTechMpptBattVolts5"
        Me.lblTechMpptBattVolts5.Text = "Tech MPPT Battery Volts 5"
        'tbTechMpptBattVolts5
        Me.tbTechMpptBattVolts5.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts5.Name = "tbTechMpptBattVolts5"
        Me.tbTechMpptBattVolts5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts5.TabIndex = 1
        'lblTechMpptModel5
        Me.lblTechMpptModel5.AutoSize = True
        Me.lblTechMpptModel5.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel5.Name = "lblTechMpptModel5"
        Me.lblTechMpptModel5.Text = "Tech MPPT Model 5"
        'tbTechMpptAmps5
        Me.tbTechMpptAmps5.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps5.Name = "tbTechMpptAmps5"
        Me.tbTechMpptAmps5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps5.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps5, "Tech MPPT Amps 5")
        'tbTechMpptPower5
        Me.tbTechMpptPower5.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower5.Name = "tbTechMpptPower5"
        Me.tbTechMpptPower5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower5.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower5, "Tech MPPT Power 5")
        'tbTechMpptVolts5
        Me.tbTechMpptVolts5.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts5.Name = "tbTechMpptVolts5"
        Me.tbTechMpptVolts5.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts5.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts5, "Tech MPPT Volts 5")
        'gbTechMppt6
        Me.gbTechMppt6.Controls.Add(Me.lblTechMpptBattVolts6)
        Me.gbTechMppt6.Controls.Add(Me.tbTechMpptBattVolts6)
        Me.gbTechMppt6.Controls.Add(Me.lblTechMpptModel6)
        Me.gbTechMppt6.Controls.Add(Me.tbTechMpptAmps6)
        Me.gbTechMppt6.Controls.Add(Me.tbTechMpptPower6)
        Me.gbTechMppt6.Controls.Add(Me.tbTechMpptVolts6)
        Me.gbTechMppt6.Location = New System.Drawing.Point(2662, 150)
        Me.gbTechMppt6.Name = "gbTechMppt6"
        Me.gbTechMppt6.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt6.TabIndex = 14
        Me.gbTechMppt6.Text = "Tech MPPT 6"
        'lblTechMpptBattVolts6
        Me.lblTechMpptBattVolts6.AutoSize = True
        Me.lblTechMpptBattVolts6.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts6.Name = "lblTechMpptBattVolts6"
        Me.lblTechMpptBattVolts6.Text = "Tech MPPT Battery Volts 6"
        'tbTechMpptBattVolts6
        Me.tbTechMpptBattVolts6.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts6.Name = "tbTechMpptBattVolts6"
        Me.tbTechMpptBattVolts6.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts6.TabIndex = 1
        'lblTechMpptModel6
        Me.lblTechMpptModel6.AutoSize = True
        Me.lblTechMpptModel6.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel6.Name = "lblTechMpptModel6"
        Me.lblTechMpptModel6.Text = "Tech MPPT Model 6"
        'tbTechMpptAmps6
        Me.tbTechMpptAmps6.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps6.Name = "tbTechMpptAmps6"
        Me.tbTechMpptAmps6.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps6.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps6, "Tech MPPT Amps 6")
        'tbTechMpptPower6
        Me.tbTechMpptPower6.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower6.Name = "tbTechMpptPower6"
        Me.tbTechMpptPower6.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower6.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower6, "Tech MPPT Power 6")
        'tbTechMpptVolts6
        Me.tbTechMpptVolts6.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts6.Name = "tbTechMpptVolts6"
        Me.tbTechMpptVolts6.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts6.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts6, "Tech MPPT Volts 6")
        'gbTechMppt7
        Me.gbTechMppt7.Controls.Add(Me.lblTechMpptBattVolts7)
        Me.gbTechMppt7.Controls.Add(Me.tbTechMpptBattVolts7)
        Me.gbTechMppt7.Controls.Add(Me.lblTechMpptModel7)
        Me.gbTechMppt7.Controls.Add(Me.tbTechMpptAmps7)
        Me.gbTechMppt7.Controls.Add(Me.tbTechMpptPower7)
        Me.gbTechMppt7.Controls.Add(Me.tbTechMpptVolts7)
        Me.gbTechMppt7.Location = New System.Drawing.Point(2956, 3)
        Me.gbTechMppt7.Name = "gbTechMppt7"
        Me.gbTechMppt7.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt7.TabIndex = 15
        Me.gbTechMppt7.Text = "Tech MPPT 7"
        'lblTechMpptBattVolts7
        Me.lblTechMpptBattVolts7.AutoSize = True
        Me.lblTechMpptBattVolts7.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts7.Name = "lblTechMpptBattVolts7"
        Me.lblTechMpptBattVolts7.Text = "Tech MPPT Battery Volts 7"
        'tbTechMpptBattVolts7
        Me.tbTechMpptBattVolts7.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts7.Name = "tbTechMpptBattVolts7"
        Me.tbTechMpptBattVolts7.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts7.TabIndex = 1
        'lblTechMpptModel7
        Me.lblTechMpptModel7.AutoSize = True
        Me.lblTechMpptModel7.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel7.Name = "lblTechMpptModel7"
        Me.lblTechMpptModel7.Text = "Tech MPPT Model 7"
        'tbTechMpptAmps7
        Me.tbTechMpptAmps7.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps7.Name = "tbTechMpptAmps7"
        Me.tbTechMpptAmps7.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps7.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps7, "Tech MPPT Amps 7")
        'tbTechMpptPower7
        Me.tbTechMpptPower7.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower7.Name = "tbTechMpptPower7"
        Me.tbTechMpptPower7.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower7.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower7, "Tech MPPT Power 7")
        'tbTechMpptVolts7
        Me.tbTechMpptVolts7.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts7.Name = "tbTechMpptVolts7"
        Me.tbTechMpptVolts7.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts7.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts7, "Tech MPPT Volts 7")
        'gbTechMppt8
        Me.gbTechMppt8.Controls.Add(Me.lblTechMpptBattVolts8)
        Me.gbTechMppt8.Controls.Add(Me.tbTechMpptBattVolts8)
        Me.gbTechMppt8.Controls.Add(Me.lblTechMpptModel8)
        Me.gbTechMppt8.Controls.Add(Me.tbTechMpptAmps8)
        Me.gbTechMppt8.Controls.Add(Me.tbTechMpptPower8)
        Me.gbTechMppt8.Controls.Add(Me.tbTechMpptVolts8)
        Me.gbTechMppt8.Location = New System.Drawing.Point(2956, 150)
        Me.gbTechMppt8.Name = "gbTechMppt8"
        Me.gbTechMppt8.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt8.TabIndex = 16
        Me.gbTechMppt8.Text = "Tech MPPT 8"
        'lblTechMpptBattVolts8
        Me.lblTechMpptBattVolts8.AutoSize = True
        Me.lblTechMpptBattVolts8.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts8.Name = "lblTechMpptBattVolts8"
        Me.lblTechMpptBattVolts8.Text = "Tech MPPT Battery Volts 8"
        'tbTechMpptBattVolts8
        Me.tbTechMpptBattVolts8.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts8.Name = "tbTechMpptBattVolts8"
        Me.tbTechMpptBattVolts8.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts8.TabIndex = 1
        'lblTechMpptModel8
        Me.lblTechMpptModel8.AutoSize = True
        Me.lblTechMpptModel8.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel8.Name = "lblTechMpptModel8"
        Me.lblTechMpptModel8.Text = "Tech MPPT Model 8"
        'tbTechMpptAmps8
        Me.tbTechMpptAmps8.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps8.Name = "tbTechMpptAmps8"
        Me.tbTechMpptAmps8.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps8.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps8, "Tech MPPT Amps 8")
        'tbTechMpptPower8
        Me.tbTechMpptPower8.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower8.Name = "tbTechMpptPower8"
        Me.tbTechMpptPower8.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower8.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower8, "Tech MPPT Power 8")
        'tbTechMpptVolts8
        Me.tbTechMpptVolts8.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts8.Name = "tbTechMpptVolts8"
        Me.tbTechMpptVolts8.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts8.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts8, "Tech MPPT Volts 8")
        'gbTechMppt9
        Me.gbTechMppt9.Controls.Add(Me.lblTechMpptBattVolts9)
        Me.gbTechMppt9.Controls.Add(Me.tbTechMpptBattVolts9)
        Me.gbTechMppt9.Controls.Add(Me.lblTechMpptModel9)
        Me.gbTechMppt9.Controls.Add(Me.tbTechMpptAmps9)
        Me.gbTechMppt9.Controls.Add(Me.tbTechMpptPower9)
        Me.gbTechMppt9.Controls.Add(Me.tbTechMpptVolts9)
        Me.gbTechMppt9.Location = New System.Drawing.Point(3250, 3)
        Me.gbTechMppt9.Name = "gbTechMppt9"
        Me.gbTechMppt9.Size = New System.Drawing.Size(288, 141)
        Me.gbTechMppt9.TabIndex = 17
        Me.gbTechMppt9.Text = "Tech MPPT 9"
        'lblTechMpptBattVolts9
        Me.lblTechMpptBattVolts9.AutoSize = True
        Me.lblTechMpptBattVolts9.Location = New System.Drawing.Point(8, 23)
        Me.lblTechMpptBattVolts9.Name = "lblTechMpptBattVolts9"
        Me.lblTechMpptBattVolts9.Text = "Tech MPPT Battery Volts 9"
        'tbTechMpptBattVolts9
        Me.tbTechMpptBattVolts9.Location = New System.Drawing.Point(183, 20)
        Me.tbTechMpptBattVolts9.Name = "tbTechMpptBattVolts9"
        Me.tbTechMpptBattVolts9.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptBattVolts9.TabIndex = 1
        'lblTechMpptModel9
        Me.lblTechMpptModel9.AutoSize = True
        Me.lblTechMpptModel9.Location = New System.Drawing.Point(8, 45)
        Me.lblTechMpptModel9.Name = "lblTechMpptModel9"
        Me.lblTechMpptModel9.Text = "Tech MPPT Model 9"
        'tbTechMpptAmps9
        Me.tbTechMpptAmps9.Location = New System.Drawing.Point(8, 63)
        Me.tbTechMpptAmps9.Name = "tbTechMpptAmps9"
        Me.tbTechMpptAmps9.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptAmps9.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbTechMpptAmps9, "Tech MPPT Amps 9")
        'tbTechMpptPower9
        Me.tbTechMpptPower9.Location = New System.Drawing.Point(8, 88)
        Me.tbTechMpptPower9.Name = "tbTechMpptPower9"
        Me.tbTechMpptPower9.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptPower9.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbTechMpptPower9, "Tech MPPT Power 9")
        'tbTechMpptVolts9
        Me.tbTechMpptVolts9.Location = New System.Drawing.Point(8, 113)
        Me.tbTechMpptVolts9.Name = "tbTechMpptVolts9"
        Me.tbTechMpptVolts9.Size = New System.Drawing.Size(90, 20)
        Me.tbTechMpptVolts9.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbTechMpptVolts9, "Tech MPPT Volts 9")
        'gbTechData_TempControl
        Me.gbTechData_TempControl.Controls.Add(Me.tbHeatsinkTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.lblHeatsinkTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.tbTransformerTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.lblTransformerTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.tbBatteryTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.lblBatteryTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.tbInletAirTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.lblInletAirTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.tbControlBoardTemperature)
        Me.gbTechData_TempControl.Controls.Add(Me.lblControlBoardTemperature)
        Me.gbTechData_TempControl.Location = New System.Drawing.Point(3, 171)
        Me.gbTechData_TempControl.Name = "gbTechData_TempControl"
        Me.gbTechData_TempControl.Size = New System.Drawing.Size(281, 148)
        Me.gbTechData_TempControl.TabIndex = 18
        Me.gbTechData_TempControl.Text = "Tech Data Temperature Control"
        'tbHeatsinkTemperature
        Me.tbHeatsinkTemperature.Location = New System.Drawing.Point(183, 20)
        Me.tbHeatsinkTemperature.Name = "tbHeatsinkTemperature"
        Me.tbHeatsinkTemperature.Size = New System.Drawing.Size(90, 20)
        Me.tbHeatsinkTemperature.TabIndex = 0
        'lblHeatsinkTemperature
        Me.lblHeatsinkTemperature.AutoSize = True
        Me.lblHeatsinkTemperature.Location = New System.Drawing.Point(8, 23)
        Me.lblHeatsinkTemperature.Name = "lblHeatsinkTemperature"
        Me.lblHeatsinkTemperature.Text = "Heatsink Temperature"
        'tbTransformerTemperature
        Me.tbTransformerTemperature.Location = New System.Drawing.Point(183, 45)
        Me.tbTransformerTemperature.Name = "tbTransformerTemperature"
        Me.tbTransformerTemperature.Size = New System.Drawing.Size(90, 20)
        Me.tbTransformerTemperature.TabIndex = 2
        'lblTransformerTemperature
        Me.lblTransformerTemperature.AutoSize = True
        Me.lblTransformerTemperature.Location = New System.Drawing.Point(8, 48)
        Me.lblTransformerTemperature.Name = "lblTransformerTemperature"
        Me.lblTransformerTemperature.Text = "Transformer Temperature"
        'tbBatteryTemperature
        Me.tbBatteryTemperature.Location = New System.Drawing.Point(183, 70)
        Me.tbBatteryTemperature.Name = "tbBatteryTemperature"
        Me.tbBatteryTemperature.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryTemperature.TabIndex = 4
        'lblBatteryTemperature
        Me.lblBatteryTemperature.AutoSize = True
        Me.lblBatteryTemperature.Location = New System.Drawing.Point(8, 73)
        Me.lblBatteryTemperature.Name = "lblBatteryTemperature"
        Me.lblBatteryTemperature.Text = "Battery Temperature"
        'tbInletAirTemperature
        Me.tbInletAirTemperature.Location = New System.Drawing.Point(183, 95)
        Me.tbInletAirTemperature.Name = "tbInletAirTemperature"
        Me.tbInletAirTemperature.Size = New System.Drawing.Size(90, 20)
        Me.tbInletAirTemperature.TabIndex = 6
        'lblInletAirTemperature
        Me.lblInletAirTemperature.AutoSize = True
        Me.lblInletAirTemperature.Location = New System.Drawing.Point(8, 98)
        Me.lblInletAirTemperature.Name = "lblInletAirTemperature"
        Me.lblInletAirTemperature.Text = "Inlet Air Temperature"
        'tbControlBoardTemperature
        Me.tbControlBoardTemperature.Location = New System.Drawing.Point(183, 120)
        Me.tbControlBoardTemperature.Name = "tbControlBoardTemperature"
        Me.tbControlBoardTemperature.Size = New System.Drawing.Size(90, 20)
        Me.tbControlBoardTemperature.TabIndex = 8
        'lblControlBoardTemperature
        Me.lblControlBoardTemperature.AutoSize = True
        Me.lblControlBoardTemperature.Location = New System.Drawing.Point(8, 123)
        Me.lblControlBoardTemperature.Name = "lblControlBoardTemperature"
        Me.lblControlBoardTemperature.Text = "Control Board Temperature"
        'gbTechData_Battery
        Me.gbTechData_Battery.Controls.Add(Me.tbBatteryVolts_InTechTab)
        Me.gbTechData_Battery.Controls.Add(Me.tbChargeIndex)
        Me.gbTechData_Battery.Controls.Add(Me.lblChargeIndex)
        Me.gbTechData_Battery.Controls.Add(Me.tbChargeStatus)
        Me.gbTechData_Battery.Controls.Add(Me.lblChargeStatus)
        Me.gbTechData_Battery.Controls.Add(Me.tbDaysSinceEqualise)
        Me.gbTechData_Battery.Controls.Add(Me.lblDaysSinceEqualise)
        Me.gbTechData_Battery.Controls.Add(Me.tbDaystoEqualise)
        Me.gbTechData_Battery.Controls.Add(Me.lblDaystoEqualise)
        Me.gbTechData_Battery.Controls.Add(Me.tbBatteryMidPoint)
        Me.gbTechData_Battery.Location = New System.Drawing.Point(356, 307)
        Me.gbTechData_Battery.Name = "gbTechData_Battery"
        Me.gbTechData_Battery.Size = New System.Drawing.Size(242, 173)
        Me.gbTechData_Battery.TabIndex = 19
        Me.gbTechData_Battery.Text = "Tech Data Battery"
        'tbBatteryVolts_InTechTab
        Me.tbBatteryVolts_InTechTab.Location = New System.Drawing.Point(8, 20)
        Me.tbBatteryVolts_InTechTab.Name = "tbBatteryVolts_InTechTab"
        Me.tbBatteryVolts_InTechTab.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryVolts_InTechTab.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbBatteryVolts_InTechTab, "Battery Volts In Tech Tab")
        'tbChargeIndex
        Me.tbChargeIndex.Location = New System.Drawing.Point(144, 45)
        Me.tbChargeIndex.Name = "tbChargeIndex"
        Me.tbChargeIndex.Size = New System.Drawing.Size(90, 20)
        Me.tbChargeIndex.TabIndex = 1
        'lblChargeIndex
        Me.lblChargeIndex.AutoSize = True
        Me.lblChargeIndex.Location = New System.Drawing.Point(8, 48)
        Me.lblChargeIndex.Name = "lblChargeIndex"
        Me.lblChargeIndex.Text = "Charge Index"
        'tbChargeStatus
        Me.tbChargeStatus.Location = New System.Drawing.Point(144, 70)
        Me.tbChargeStatus.Name = "tbChargeStatus"
        Me.tbChargeStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbChargeStatus.TabIndex = 3
        'lblChargeStatus
        Me.lblChargeStatus.AutoSize = True
        Me.lblChargeStatus.Location = New System.Drawing.Point(8, 73)
        Me.lblChargeStatus.Name = "lblChargeStatus"
        Me.lblChargeStatus.Text = "Charge Status"
        'tbDaysSinceEqualise
        Me.tbDaysSinceEqualise.Location = New System.Drawing.Point(144, 95)
        Me.tbDaysSinceEqualise.Name = "tbDaysSinceEqualise"
        Me.tbDaysSinceEqualise.Size = New System.Drawing.Size(90, 20)
        Me.tbDaysSinceEqualise.TabIndex = 5
        'lblDaysSinceEqualise
        Me.lblDaysSinceEqualise.AutoSize = True
        Me.lblDaysSinceEqualise.Location = New System.Drawing.Point(8, 98)
        Me.lblDaysSinceEqualise.Name = "lblDaysSinceEqualise"
        Me.lblDaysSinceEqualise.Text = "Days Since Equalise"
        'tbDaystoEqualise
        Me.tbDaystoEqualise.Location = New System.Drawing.Point(144, 120)
        Me.tbDaystoEqualise.Name = "tbDaystoEqualise"
        Me.tbDaystoEqualise.Size = New System.Drawing.Size(90, 20)
        Me.tbDaystoEqualise.TabIndex = 7
        'lblDaystoEqualise
        Me.lblDaystoEqualise.AutoSize = True
        Me.lblDaystoEqualise.Location = New System.Drawing.Point(8, 123)
        Me.lblDaystoEqualise.Name = "lblDaystoEqualise"
        Me.lblDaystoEqualise.Text = "Daysto Equalise"
        'tbBatteryMidPoint
        Me.tbBatteryMidPoint.Location = New System.Drawing.Point(8, 145)
        Me.tbBatteryMidPoint.Name = "tbBatteryMidPoint"
        Me.tbBatteryMidPoint.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryMidPoint.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbBatteryMidPoint, "Battery Mid Point")
        'gbTechData_Power
        Me.gbTechData_Power.Controls.Add(Me.tbInverterApparentPower)
        Me.gbTechData_Power.Controls.Add(Me.lblInverterReactivePower)
        Me.gbTechData_Power.Controls.Add(Me.lblACInverterRmsVolts_Tech)
        Me.gbTechData_Power.Controls.Add(Me.lblLoadVoltsHighFrequencyRipple)
        Me.gbTechData_Power.Controls.Add(Me.tbACInverterRmsVolts_Tech)
        Me.gbTechData_Power.Controls.Add(Me.tbLoadVoltsHighFrequencyRipple)
        Me.gbTechData_Power.Controls.Add(Me.lblCpuLoad)
        Me.gbTechData_Power.Controls.Add(Me.tbCpuLoad)
        Me.gbTechData_Power.Controls.Add(Me.tbAcSourcePower)
        Me.gbTechData_Power.Controls.Add(Me.tbAcSourceReactivePower)
        Me.gbTechData_Power.Controls.Add(Me.lblAcSourcePower)
        Me.gbTechData_Power.Controls.Add(Me.lblAcSourceReactivePower)
        Me.gbTechData_Power.Controls.Add(Me.tbDCBatteryPower)
        Me.gbTechData_Power.Controls.Add(Me.tbInverterReactivePower)
        Me.gbTechData_Power.Controls.Add(Me.tbInverterACPower)
        Me.gbTechData_Power.Controls.Add(Me.lblInverterACPower)
        Me.gbTechData_Power.Controls.Add(Me.lblInverterPowerFactor)
        Me.gbTechData_Power.Controls.Add(Me.tbInverterPowerFactor)
        Me.gbTechData_Power.Controls.Add(Me.tbBatteryCurrent)
        Me.gbTechData_Power.Controls.Add(Me.tbBatterySocTech)
        Me.gbTechData_Power.Controls.Add(Me.lblBatterySocTech)
        Me.gbTechData_Power.Controls.Add(Me.lblBatteryCurrent)
        Me.gbTechData_Power.Controls.Add(Me.tbBatteryCableLossPercent)
        Me.gbTechData_Power.Controls.Add(Me.lblBatteryCableLossPercent)
        Me.gbTechData_Power.Location = New System.Drawing.Point(3, 325)
        Me.gbTechData_Power.Name = "gbTechData_Power"
        Me.gbTechData_Power.Size = New System.Drawing.Size(328, 348)
        Me.gbTechData_Power.TabIndex = 20
        Me.gbTechData_Power.Text = "Tech Data Power"
        'tbInverterApparentPower
        Me.tbInverterApparentPower.Location = New System.Drawing.Point(8, 20)
        Me.tbInverterApparentPower.Name = "tbInverterApparentPower"
        Me.tbInverterApparentPower.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterApparentPower.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbInverterApparentPower, "Inverter Apparent Power")
        'lblInverterReactivePower
        Me.lblInverterReactivePower.AutoSize = True
        Me.lblInverterReactivePower.Location = New System.Drawing.Point(8, 48)
        Me.lblInverterReactivePower.Name = "lblInverterReactivePower"
        Me.lblInverterReactivePower.Text = "Inverter Reactive Power"
        'lblACInverterRmsVolts_Tech
        Me.lblACInverterRmsVolts_Tech.AutoSize = True
        Me.lblACInverterRmsVolts_Tech.Location = New System.Drawing.Point(8, 73)
        Me.lblACInverterRmsVolts_Tech.Name = "lblACInverterRmsVolts_Tech"
        Me.lblACInverterRmsVolts_Tech.Text = "AC Inverter RMS Volts Tech"
        Me.lblACInverterRmsVolts_Tech.Visible = False
        'lblLoadVoltsHighFrequencyRipple
        Me.lblLoadVoltsHighFrequencyRipple.AutoSize = True
        Me.lblLoadVoltsHighFrequencyRipple.Location = New System.Drawing.Point(8, 98)
        Me.lblLoadVoltsHighFrequencyRipple.Name = "lblLoadVoltsHighFrequencyRipple"
        Me.lblLoadVoltsHighFrequencyRipple.Text = "Load Volts High Frequency Ripple"
        Me.lblLoadVoltsHighFrequencyRipple.Visible = False
        'tbACInverterRmsVolts_Tech
        Me.tbACInverterRmsVolts_Tech.Location = New System.Drawing.Point(230, 70)
        Me.tbACInverterRmsVolts_Tech.Name = "tbACInverterRmsVolts_Tech"
        Me.tbACInverterRmsVolts_Tech.Size = New System.Drawing.Size(90, 20)
        Me.tbACInverterRmsVolts_Tech.TabIndex = 4
        Me.tbACInverterRmsVolts_Tech.Visible = False
        'tbLoadVoltsHighFrequencyRipple
        Me.tbLoadVoltsHighFrequencyRipple.Location = New System.Drawing.Point(230, 95)
        Me.tbLoadVoltsHighFrequencyRipple.Name = "tbLoadVoltsHighFrequencyRipple"
        Me.tbLoadVoltsHighFrequencyRipple.Size = New System.Drawing.Size(90, 20)
        Me.tbLoadVoltsHighFrequencyRipple.TabIndex = 5
        Me.tbLoadVoltsHighFrequencyRipple.Visible = False
        'lblCpuLoad
        Me.lblCpuLoad.AutoSize = True
        Me.lblCpuLoad.Location = New System.Drawing.Point(8, 123)
        Me.lblCpuLoad.Name = "lblCpuLoad"
        Me.lblCpuLoad.Text = "Cpu Load"
        Me.lblCpuLoad.Visible = False
        'tbCpuLoad
        Me.tbCpuLoad.Location = New System.Drawing.Point(230, 120)
        Me.tbCpuLoad.Name = "tbCpuLoad"
        Me.tbCpuLoad.Size = New System.Drawing.Size(90, 20)
        Me.tbCpuLoad.TabIndex = 7
        Me.tbCpuLoad.Visible = False
        'tbAcSourcePower
        Me.tbAcSourcePower.Location = New System.Drawing.Point(230, 145)
        Me.tbAcSourcePower.Name = "tbAcSourcePower"
        Me.tbAcSourcePower.Size = New System.Drawing.Size(90, 20)
        Me.tbAcSourcePower.TabIndex = 8
        Me.tbAcSourcePower.Visible = False
        'tbAcSourceReactivePower
        Me.tbAcSourceReactivePower.Location = New System.Drawing.Point(230, 170)
        Me.tbAcSourceReactivePower.Name = "tbAcSourceReactivePower"
        Me.tbAcSourceReactivePower.Size = New System.Drawing.Size(90, 20)
        Me.tbAcSourceReactivePower.TabIndex = 9
        Me.tbAcSourceReactivePower.Visible = False
        'lblAcSourcePower
        Me.lblAcSourcePower.AutoSize = True
        Me.lblAcSourcePower.Location = New System.Drawing.Point(8, 148)
        Me.lblAcSourcePower.Name = "lblAcSourcePower"
        Me.lblAcSourcePower.Text = "AC Source Power"
        Me.lblAcSourcePower.Visible = False
        'lblAcSourceReactivePower
        Me.lblAcSourceReactivePower.AutoSize = True
        Me.lblAcSourceReactivePower.Location = New System.Drawing.Point(8, 173)
        Me.lblAcSourceReactivePower.Name = "lblAcSourceReactivePower"
        Me.lblAcSourceReactivePower.Text = "AC Source Reactive Power"
        Me.lblAcSourceReactivePower.Visible = False
        'tbDCBatteryPower
        Me.tbDCBatteryPower.Location = New System.Drawing.Point(8, 195)
        Me.tbDCBatteryPower.Name = "tbDCBatteryPower"
        Me.tbDCBatteryPower.Size = New System.Drawing.Size(90, 20)
        Me.tbDCBatteryPower.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbDCBatteryPower, "DC Battery Power")
        'tbInverterReactivePower
        Me.tbInverterReactivePower.Location = New System.Drawing.Point(230, 45)
        Me.tbInverterReactivePower.Name = "tbInverterReactivePower"
        Me.tbInverterReactivePower.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterReactivePower.TabIndex = 13
        'tbInverterACPower
        Me.tbInverterACPower.Location = New System.Drawing.Point(230, 220)
        Me.tbInverterACPower.Name = "tbInverterACPower"
        Me.tbInverterACPower.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterACPower.TabIndex = 14
        'lblInverterACPower
        Me.lblInverterACPower.AutoSize = True
        Me.lblInverterACPower.Location = New System.Drawing.Point(8, 223)
        Me.lblInverterACPower.Name = "lblInverterACPower"
        Me.lblInverterACPower.Text = "Inverter AC Power"
        'lblInverterPowerFactor
        Me.lblInverterPowerFactor.AutoSize = True
        Me.lblInverterPowerFactor.Location = New System.Drawing.Point(8, 248)
        Me.lblInverterPowerFactor.Name = "lblInverterPowerFactor"
        Me.lblInverterPowerFactor.Text = "Inverter Power Factor"
        'tbInverterPowerFactor
        Me.tbInverterPowerFactor.Location = New System.Drawing.Point(230, 245)
        Me.tbInverterPowerFactor.Name = "tbInverterPowerFactor"
        Me.tbInverterPowerFactor.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterPowerFactor.TabIndex = 17
        'tbBatteryCurrent
        Me.tbBatteryCurrent.Location = New System.Drawing.Point(230, 270)
        Me.tbBatteryCurrent.Name = "tbBatteryCurrent"
        Me.tbBatteryCurrent.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryCurrent.TabIndex = 18
        'tbBatterySocTech
        Me.tbBatterySocTech.Location = New System.Drawing.Point(230, 295)
        Me.tbBatterySocTech.Name = "tbBatterySocTech"
        Me.tbBatterySocTech.Size = New System.Drawing.Size(90, 20)
        Me.tbBatterySocTech.TabIndex = 19
        'lblBatterySocTech
        Me.lblBatterySocTech.AutoSize = True
        Me.lblBatterySocTech.Location = New System.Drawing.Point(8, 298)
        Me.lblBatterySocTech.Name = "lblBatterySocTech"
        Me.lblBatterySocTech.Text = "Battery SoC Tech"
        'lblBatteryCurrent
        Me.lblBatteryCurrent.AutoSize = True
        Me.lblBatteryCurrent.Location = New System.Drawing.Point(8, 273)
        Me.lblBatteryCurrent.Name = "lblBatteryCurrent"
        Me.lblBatteryCurrent.Text = "Battery Current"
        'tbBatteryCableLossPercent
        Me.tbBatteryCableLossPercent.Location = New System.Drawing.Point(230, 320)
        Me.tbBatteryCableLossPercent.Name = "tbBatteryCableLossPercent"
        Me.tbBatteryCableLossPercent.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryCableLossPercent.TabIndex = 22
        'lblBatteryCableLossPercent
        Me.lblBatteryCableLossPercent.AutoSize = True
        Me.lblBatteryCableLossPercent.Location = New System.Drawing.Point(8, 323)
        Me.lblBatteryCableLossPercent.Name = "lblBatteryCableLossPercent"
        Me.lblBatteryCableLossPercent.Text = "Battery Cable Loss %"
        'tbChargerLockoutRequested
        Me.tbChargerLockoutRequested.Location = New System.Drawing.Point(178, 3)
        Me.tbChargerLockoutRequested.Name = "tbChargerLockoutRequested"
        Me.tbChargerLockoutRequested.Size = New System.Drawing.Size(90, 20)
        Me.tbChargerLockoutRequested.TabIndex = 1
        'tbTargetChargeCurrent
        Me.tbTargetChargeCurrent.Location = New System.Drawing.Point(178, 28)
        Me.tbTargetChargeCurrent.Name = "tbTargetChargeCurrent"
        Me.tbTargetChargeCurrent.Size = New System.Drawing.Size(90, 20)
        Me.tbTargetChargeCurrent.TabIndex = 2
        'tbTargetChargeVolts
        Me.tbTargetChargeVolts.Location = New System.Drawing.Point(178, 53)
        Me.tbTargetChargeVolts.Name = "tbTargetChargeVolts"
        Me.tbTargetChargeVolts.Size = New System.Drawing.Size(90, 20)
        Me.tbTargetChargeVolts.TabIndex = 3
        'lblChargerLockoutRequested
        Me.lblChargerLockoutRequested.AutoSize = True
        Me.lblChargerLockoutRequested.Location = New System.Drawing.Point(3, 6)
        Me.lblChargerLockoutRequested.Name = "lblChargerLockoutRequested"
        Me.lblChargerLockoutRequested.Text = "Charger Lockout Requested"
        'lblTargetChargeCurrent
        Me.lblTargetChargeCurrent.AutoSize = True
        Me.lblTargetChargeCurrent.Location = New System.Drawing.Point(3, 31)
        Me.lblTargetChargeCurrent.Name = "lblTargetChargeCurrent"
        Me.lblTargetChargeCurrent.Text = "Target Charge Current"
        'lblTargetChargeVolts
        Me.lblTargetChargeVolts.AutoSize = True
        Me.lblTargetChargeVolts.Location = New System.Drawing.Point(3, 56)
        Me.lblTargetChargeVolts.Name = "lblTargetChargeVolts"
        Me.lblTargetChargeVolts.Text = "Target Charge Volts"
        'lblAccModStatus
        Me.lblAccModStatus.AutoSize = True
        Me.lblAccModStatus.Location = New System.Drawing.Point(3, 81)
        Me.lblAccModStatus.Name = "lblAccModStatus"
        Me.lblAccModStatus.Text = "Modification Status"
        'lblAccRevisionNumber
        Me.lblAccRevisionNumber.AutoSize = True
        Me.lblAccRevisionNumber.Location = New System.Drawing.Point(3, 106)
        Me.lblAccRevisionNumber.Name = "lblAccRevisionNumber"
        Me.lblAccRevisionNumber.Text = "Revision Number"
        'lblAccSerialNumber
        Me.lblAccSerialNumber.AutoSize = True
        Me.lblAccSerialNumber.Location = New System.Drawing.Point(3, 131)
        Me.lblAccSerialNumber.Name = "lblAccSerialNumber"
        Me.lblAccSerialNumber.Text = "Serial Number"
        'lblAccSoftwareVersion
        Me.lblAccSoftwareVersion.AutoSize = True
        Me.lblAccSoftwareVersion.Location = New System.Drawing.Point(3, 156)
        Me.lblAccSoftwareVersion.Name = "lblAccSoftwareVersion"
        Me.lblAccSoftwareVersion.Text = "Software Version"
        'lblBuildDate
        Me.lblBuildDate.AutoSize = True
        Me.lblBuildDate.Location = New System.Drawing.Point(3, 181)
        Me.lblBuildDate.Name = "lblBuildDate"
        Me.lblBuildDate.Text = "Build Date"
        'lblBuildTime
        Me.lblBuildTime.AutoSize = True
        Me.lblBuildTime.Location = New System.Drawing.Point(3, 206)
        Me.lblBuildTime.Name = "lblBuildTime"
        Me.lblBuildTime.Text = "Build Time"
        'tbAccModStatus
        Me.tbAccModStatus.Location = New System.Drawing.Point(178, 78)
        Me.tbAccModStatus.Name = "tbAccModStatus"
        Me.tbAccModStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbAccModStatus.TabIndex = 13
        'tbAccRevisionNumber
        Me.tbAccRevisionNumber.Location = New System.Drawing.Point(178, 103)
        Me.tbAccRevisionNumber.Name = "tbAccRevisionNumber"
        Me.tbAccRevisionNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbAccRevisionNumber.TabIndex = 14
        'tbAccSerialNumber
        Me.tbAccSerialNumber.Location = New System.Drawing.Point(178, 128)
        Me.tbAccSerialNumber.Name = "tbAccSerialNumber"
        Me.tbAccSerialNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbAccSerialNumber.TabIndex = 15
        'tbAccSoftwareVersion
        Me.tbAccSoftwareVersion.Location = New System.Drawing.Point(178, 153)
        Me.tbAccSoftwareVersion.Name = "tbAccSoftwareVersion"
        Me.tbAccSoftwareVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbAccSoftwareVersion.TabIndex = 16
        'tbBuildDate
        Me.tbBuildDate.Location = New System.Drawing.Point(178, 178)
        Me.tbBuildDate.Name = "tbBuildDate"
        Me.tbBuildDate.Size = New System.Drawing.Size(90, 20)
        Me.tbBuildDate.TabIndex = 17
        'tbBuildTime
        Me.tbBuildTime.Location = New System.Drawing.Point(178, 203)
        Me.tbBuildTime.Name = "tbBuildTime"
        Me.tbBuildTime.Size = New System.Drawing.Size(90, 20)
        Me.tbBuildTime.TabIndex = 18
        'tbDCVolts
        Me.tbDCVolts.Location = New System.Drawing.Point(3, 228)
        Me.tbDCVolts.Name = "tbDCVolts"
        Me.tbDCVolts.Size = New System.Drawing.Size(90, 20)
        Me.tbDCVolts.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.tbDCVolts, "DC Volts")
        'tbBatteryCableLoss
        Me.tbBatteryCableLoss.Location = New System.Drawing.Point(178, 253)
        Me.tbBatteryCableLoss.Name = "tbBatteryCableLoss"
        Me.tbBatteryCableLoss.Size = New System.Drawing.Size(90, 20)
        Me.tbBatteryCableLoss.TabIndex = 20
        'lblBatteryCableLoss
        Me.lblBatteryCableLoss.AutoSize = True
        Me.lblBatteryCableLoss.Location = New System.Drawing.Point(3, 256)
        Me.lblBatteryCableLoss.Name = "lblBatteryCableLoss"
        Me.lblBatteryCableLoss.Text = "Battery Cable Loss"
        Me.gbTechData_Power.ResumeLayout(False)
        Me.gbTechData_Power.PerformLayout()
        Me.gbTechData_Battery.ResumeLayout(False)
        Me.gbTechData_Battery.PerformLayout()
        Me.gbTechData_TempControl.ResumeLayout(False)
        Me.gbTechData_TempControl.PerformLayout()
        Me.gbTechMppt9.ResumeLayout(False)
        Me.gbTechMppt9.PerformLayout()
        Me.gbTechMppt8.ResumeLayout(False)
        Me.gbTechMppt8.PerformLayout()
        Me.gbTechMppt7.ResumeLayout(False)
        Me.gbTechMppt7.PerformLayout()
        Me.gbTechMppt6.ResumeLayout(False)
        Me.gbTechMppt6.PerformLayout()
        Me.gbTechMppt5.ResumeLayout(False)
        Me.gbTechMppt5.PerformLayout()
        Me.gbTechMppt4.ResumeLayout(False)
        Me.gbTechMppt4.PerformLayout()
        Me.gbTechMppt3.ResumeLayout(False)
        Me.gbTechMppt3.PerformLayout()
        Me.gbTechMppt2.ResumeLayout(False)
        Me.gbTechMppt2.PerformLayout()
        Me.gbTechMppt10.ResumeLayout(False)
        Me.gbTechMppt10.PerformLayout()
        Me.gbTechMppt1.ResumeLayout(False)
        Me.gbTechMppt1.PerformLayout()
        Me.gbTechData_Outputs.ResumeLayout(False)
        Me.gbTechData_Outputs.PerformLayout()
        Me.gbTechData_Bms.ResumeLayout(False)
        Me.gbTechData_Bms.PerformLayout()
        Me.gbKaco_5.ResumeLayout(False)
        Me.gbKaco_5.PerformLayout()
        Me.gbKaco_4.ResumeLayout(False)
        Me.gbKaco_4.PerformLayout()
        Me.gbKaco_3.ResumeLayout(False)
        Me.gbKaco_3.PerformLayout()
        Me.gbKaco_2.ResumeLayout(False)
        Me.gbKaco_2.PerformLayout()
        Me.panelActiveDrms.ResumeLayout(False)
        Me.panelActiveDrms.PerformLayout()
        Me.gbTechData_DRM.ResumeLayout(False)
        Me.gbTechData_DRM.PerformLayout()
        Me.gbKaco_1.ResumeLayout(False)
        Me.gbKaco_1.PerformLayout()
        Me.PanelTech.ResumeLayout(False)
        Me.PanelTech.PerformLayout()
        Me.tabTechData.ResumeLayout(False)
        Me.tabTechData.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabInverterDetails page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabInverterDetails()
        Me.tabInverterDetails.SuspendLayout()
        Me.gbTechData_FactorySettings.SuspendLayout()
        Me.gbTechData_Inverter.SuspendLayout()
        Me.gbTechData_ComponentLife.SuspendLayout()
        'tabInverterDetails
        Me.tabInverterDetails.AutoScroll = True
        Me.tabInverterDetails.Controls.Add(Me.gbTechData_FactorySettings)
        Me.tabInverterDetails.Controls.Add(Me.gbTechData_Inverter)
        Me.tabInverterDetails.Controls.Add(Me.gbTechData_ComponentLife)
        Me.tabInverterDetails.Location = New System.Drawing.Point(4, 22)
        Me.tabInverterDetails.Name = "tabInverterDetails"
        Me.tabInverterDetails.Size = New System.Drawing.Size(984, 602)
        Me.tabInverterDetails.Text = "Inverter Details"
        'gbTechData_FactorySettings
        Me.gbTechData_FactorySettings.Controls.Add(Me.lblCountryCode)
        Me.gbTechData_FactorySettings.Controls.Add(Me.tbDisableSPLINKLoginPassword)
        Me.gbTechData_FactorySettings.Controls.Add(Me.lblDisableSPLINKLoginPassword)
        Me.gbTechData_FactorySettings.Controls.Add(Me.tbCountryCode)
        Me.gbTechData_FactorySettings.Controls.Add(Me.lblPowerControlModeEnabled)
        Me.gbTechData_FactorySettings.Controls.Add(Me.tbPowerControlModeEnabled)
        Me.gbTechData_FactorySettings.Location = New System.Drawing.Point(3, 3)
        Me.gbTechData_FactorySettings.Name = "gbTechData_FactorySettings"
        Me.gbTechData_FactorySettings.Size = New System.Drawing.Size(321, 98)
        Me.gbTechData_FactorySettings.TabIndex = 0
        Me.gbTechData_FactorySettings.Text = "Tech Data Factory Settings"
        'lblCountryCode
        Me.lblCountryCode.AutoSize = True
        Me.lblCountryCode.Location = New System.Drawing.Point(8, 23)
        Me.lblCountryCode.Name = "lblCountryCode"
        Me.lblCountryCode.Text = "Country Code"
        'tbDisableSPLINKLoginPassword
        Me.tbDisableSPLINKLoginPassword.Location = New System.Drawing.Point(223, 45)
        Me.tbDisableSPLINKLoginPassword.Name = "tbDisableSPLINKLoginPassword"
        Me.tbDisableSPLINKLoginPassword.Size = New System.Drawing.Size(90, 20)
        Me.tbDisableSPLINKLoginPassword.TabIndex = 1
        'lblDisableSPLINKLoginPassword
        Me.lblDisableSPLINKLoginPassword.AutoSize = True
        Me.lblDisableSPLINKLoginPassword.Location = New System.Drawing.Point(8, 41)
        Me.lblDisableSPLINKLoginPassword.Name = "lblDisableSPLINKLoginPassword"
        Me.lblDisableSPLINKLoginPassword.Text = "Disable Inverter Login Password"
        'tbCountryCode
        Me.tbCountryCode.Location = New System.Drawing.Point(223, 20)
        Me.tbCountryCode.Name = "tbCountryCode"
        Me.tbCountryCode.Size = New System.Drawing.Size(90, 20)
        Me.tbCountryCode.TabIndex = 3
        'lblPowerControlModeEnabled
        Me.lblPowerControlModeEnabled.AutoSize = True
        Me.lblPowerControlModeEnabled.Location = New System.Drawing.Point(8, 73)
        Me.lblPowerControlModeEnabled.Name = "lblPowerControlModeEnabled"
        Me.lblPowerControlModeEnabled.Text = "Power Control Mode Enabled"
        'tbPowerControlModeEnabled
        Me.tbPowerControlModeEnabled.Location = New System.Drawing.Point(223, 70)
        Me.tbPowerControlModeEnabled.Name = "tbPowerControlModeEnabled"
        Me.tbPowerControlModeEnabled.Size = New System.Drawing.Size(90, 20)
        Me.tbPowerControlModeEnabled.TabIndex = 5
        'gbTechData_Inverter
        Me.gbTechData_Inverter.Controls.Add(Me.lblStringInverterSupport)
        Me.gbTechData_Inverter.Controls.Add(Me.lblGridSoftwareVersion)
        Me.gbTechData_Inverter.Controls.Add(Me.tbStringInverterSupport)
        Me.gbTechData_Inverter.Controls.Add(Me.tbGridSoftwareVersion)
        Me.gbTechData_Inverter.Controls.Add(Me.tbInverterRunHrsTotalAcc)
        Me.gbTechData_Inverter.Controls.Add(Me.tbUnitModelRatings)
        Me.gbTechData_Inverter.Controls.Add(Me.lblUnitModelRatings)
        Me.gbTechData_Inverter.Controls.Add(Me.lblControlPCARevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbControlPCARevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblInverterRunHrsTotalAcc)
        Me.gbTechData_Inverter.Controls.Add(Me.tbUnitModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.tbControlPCAModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.lblUnitModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.lblControlPCAModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.tbUnitRevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblUnitRevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbUnitSerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblUnitSerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbUnitModelNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblUnitModelNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblPM2ModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.tbPM2ModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.lblPM2RevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblVersionNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbPM2RevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblPM2SerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbPM2SerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblPM1ModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.tbVersionNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbPM1ModStatus)
        Me.gbTechData_Inverter.Controls.Add(Me.lblPM1RevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbPM1RevNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblPM1SerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbPM1SerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.lblControlPCASerialNumber)
        Me.gbTechData_Inverter.Controls.Add(Me.tbControlPCASerialNumber)
        Me.gbTechData_Inverter.Location = New System.Drawing.Point(324, 3)
        Me.gbTechData_Inverter.Name = "gbTechData_Inverter"
        Me.gbTechData_Inverter.Size = New System.Drawing.Size(626, 248)
        Me.gbTechData_Inverter.TabIndex = 1
        Me.gbTechData_Inverter.Text = "Tech Data Inverter"
        'lblStringInverterSupport
        Me.lblStringInverterSupport.AutoSize = True
        Me.lblStringInverterSupport.Location = New System.Drawing.Point(8, 23)
        Me.lblStringInverterSupport.Name = "lblStringInverterSupport"
        Me.lblStringInverterSupport.Text = "String Inverter Support"
        'lblGridSoftwareVersion
        Me.lblGridSoftwareVersion.AutoSize = True
        Me.lblGridSoftwareVersion.Location = New System.Drawing.Point(8, 48)
        Me.lblGridSoftwareVersion.Name = "lblGridSoftwareVersion"
        Me.lblGridSoftwareVersion.Text = "Grid Software Version"
        'tbStringInverterSupport
        Me.tbStringInverterSupport.Location = New System.Drawing.Point(223, 20)
        Me.tbStringInverterSupport.Name = "tbStringInverterSupport"
        Me.tbStringInverterSupport.Size = New System.Drawing.Size(90, 20)
        Me.tbStringInverterSupport.TabIndex = 2
        'tbGridSoftwareVersion
        Me.tbGridSoftwareVersion.Location = New System.Drawing.Point(223, 45)
        Me.tbGridSoftwareVersion.Name = "tbGridSoftwareVersion"
        Me.tbGridSoftwareVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbGridSoftwareVersion.TabIndex = 3
        'tbInverterRunHrsTotalAcc
        Me.tbInverterRunHrsTotalAcc.Location = New System.Drawing.Point(223, 70)
        Me.tbInverterRunHrsTotalAcc.Name = "tbInverterRunHrsTotalAcc"
        Me.tbInverterRunHrsTotalAcc.Size = New System.Drawing.Size(90, 20)
        Me.tbInverterRunHrsTotalAcc.TabIndex = 4
        'tbUnitModelRatings
        Me.tbUnitModelRatings.Location = New System.Drawing.Point(223, 95)
        Me.tbUnitModelRatings.Name = "tbUnitModelRatings"
        Me.tbUnitModelRatings.Size = New System.Drawing.Size(90, 20)
        Me.tbUnitModelRatings.TabIndex = 5
        'lblUnitModelRatings
        Me.lblUnitModelRatings.AutoSize = True
        Me.lblUnitModelRatings.Location = New System.Drawing.Point(8, 98)
        Me.lblUnitModelRatings.Name = "lblUnitModelRatings"
        Me.lblUnitModelRatings.Text = "Unit Model Ratings"
        'lblControlPCARevNumber
        Me.lblControlPCARevNumber.AutoSize = True
        Me.lblControlPCARevNumber.Location = New System.Drawing.Point(8, 123)
        Me.lblControlPCARevNumber.Name = "lblControlPCARevNumber"
        Me.lblControlPCARevNumber.Text = "Control PCA Revision Number"
        'tbControlPCARevNumber
        Me.tbControlPCARevNumber.Location = New System.Drawing.Point(223, 120)
        Me.tbControlPCARevNumber.Name = "tbControlPCARevNumber"
        Me.tbControlPCARevNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbControlPCARevNumber.TabIndex = 8
        'lblInverterRunHrsTotalAcc
        Me.lblInverterRunHrsTotalAcc.AutoSize = True
        Me.lblInverterRunHrsTotalAcc.Location = New System.Drawing.Point(8, 73)
        Me.lblInverterRunHrsTotalAcc.Name = "lblInverterRunHrsTotalAcc"
        Me.lblInverterRunHrsTotalAcc.Text = "Inverter Run Hours Total"
        'tbUnitModStatus
        Me.tbUnitModStatus.Location = New System.Drawing.Point(223, 145)
        Me.tbUnitModStatus.Name = "tbUnitModStatus"
        Me.tbUnitModStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbUnitModStatus.TabIndex = 10
        'tbControlPCAModStatus
        Me.tbControlPCAModStatus.Location = New System.Drawing.Point(223, 170)
        Me.tbControlPCAModStatus.Name = "tbControlPCAModStatus"
        Me.tbControlPCAModStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbControlPCAModStatus.TabIndex = 11
        'lblUnitModStatus
        Me.lblUnitModStatus.AutoSize = True
        Me.lblUnitModStatus.Location = New System.Drawing.Point(8, 148)
        Me.lblUnitModStatus.Name = "lblUnitModStatus"
        Me.lblUnitModStatus.Text = "Unit Modification Status"
        'lblControlPCAModStatus
        Me.lblControlPCAModStatus.AutoSize = True
        Me.lblControlPCAModStatus.Location = New System.Drawing.Point(8, 173)
        Me.lblControlPCAModStatus.Name = "lblControlPCAModStatus"
        Me.lblControlPCAModStatus.Text = "Control PCA Modification Status"
        'tbUnitRevNumber
        Me.tbUnitRevNumber.Location = New System.Drawing.Point(223, 195)
        Me.tbUnitRevNumber.Name = "tbUnitRevNumber"
        Me.tbUnitRevNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbUnitRevNumber.TabIndex = 14
        'lblUnitRevNumber
        Me.lblUnitRevNumber.AutoSize = True
        Me.lblUnitRevNumber.Location = New System.Drawing.Point(8, 198)
        Me.lblUnitRevNumber.Name = "lblUnitRevNumber"
        Me.lblUnitRevNumber.Text = "Unit Revision Number"
        'tbUnitSerialNumber
        Me.tbUnitSerialNumber.Location = New System.Drawing.Point(223, 220)
        Me.tbUnitSerialNumber.Name = "tbUnitSerialNumber"
        Me.tbUnitSerialNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbUnitSerialNumber.TabIndex = 16
        'lblUnitSerialNumber
        Me.lblUnitSerialNumber.AutoSize = True
        Me.lblUnitSerialNumber.Location = New System.Drawing.Point(8, 223)
        Me.lblUnitSerialNumber.Name = "lblUnitSerialNumber"
        Me.lblUnitSerialNumber.Text = "Unit Serial Number"
        'tbUnitModelNumber
        Me.tbUnitModelNumber.Location = New System.Drawing.Point(528, 20)
        Me.tbUnitModelNumber.Name = "tbUnitModelNumber"
        Me.tbUnitModelNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbUnitModelNumber.TabIndex = 18
        'lblUnitModelNumber
        Me.lblUnitModelNumber.AutoSize = True
        Me.lblUnitModelNumber.Location = New System.Drawing.Point(313, 23)
        Me.lblUnitModelNumber.Name = "lblUnitModelNumber"
        Me.lblUnitModelNumber.Text = "Unit Model Number"
        'lblPM2ModStatus
        Me.lblPM2ModStatus.AutoSize = True
        Me.lblPM2ModStatus.Location = New System.Drawing.Point(313, 48)
        Me.lblPM2ModStatus.Name = "lblPM2ModStatus"
        Me.lblPM2ModStatus.Text = "PM2 Modification Status"
        'tbPM2ModStatus
        Me.tbPM2ModStatus.Location = New System.Drawing.Point(528, 45)
        Me.tbPM2ModStatus.Name = "tbPM2ModStatus"
        Me.tbPM2ModStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbPM2ModStatus.TabIndex = 21
        'lblPM2RevNumber
        Me.lblPM2RevNumber.AutoSize = True
        Me.lblPM2RevNumber.Location = New System.Drawing.Point(313, 73)
        Me.lblPM2RevNumber.Name = "lblPM2RevNumber"
        Me.lblPM2RevNumber.Text = "PM2 Revision Number"
        'lblVersionNumber
        Me.lblVersionNumber.AutoSize = True
        Me.lblVersionNumber.Location = New System.Drawing.Point(313, 98)
        Me.lblVersionNumber.Name = "lblVersionNumber"
        Me.lblVersionNumber.Text = "Version Number"
        'tbPM2RevNumber
        Me.tbPM2RevNumber.Location = New System.Drawing.Point(528, 70)
        Me.tbPM2RevNumber.Name = "tbPM2RevNumber"
        Me.tbPM2RevNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbPM2RevNumber.TabIndex = 24
        'lblPM2SerialNumber
        Me.lblPM2SerialNumber.AutoSize = True
        Me.lblPM2SerialNumber.Location = New System.Drawing.Point(313, 123)
        Me.lblPM2SerialNumber.Name = "lblPM2SerialNumber"
        Me.lblPM2SerialNumber.Text = "PM2 Serial Number"
        'tbPM2SerialNumber
        Me.tbPM2SerialNumber.Location = New System.Drawing.Point(528, 120)
        Me.tbPM2SerialNumber.Name = "tbPM2SerialNumber"
        Me.tbPM2SerialNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbPM2SerialNumber.TabIndex = 26
        'lblPM1ModStatus
        Me.lblPM1ModStatus.AutoSize = True
        Me.lblPM1ModStatus.Location = New System.Drawing.Point(313, 148)
        Me.lblPM1ModStatus.Name = "lblPM1ModStatus"
        Me.lblPM1ModStatus.Text = "PM1 Modification Status"
        'tbVersionNumber
        Me.tbVersionNumber.Location = New System.Drawing.Point(528, 95)
        Me.tbVersionNumber.Name = "tbVersionNumber"
        Me.tbVersionNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbVersionNumber.TabIndex = 28
        'tbPM1ModStatus
        Me.tbPM1ModStatus.Location = New System.Drawing.Point(528, 145)
        Me.tbPM1ModStatus.Name = "tbPM1ModStatus"
        Me.tbPM1ModStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbPM1ModStatus.TabIndex = 29
        'lblPM1RevNumber
        Me.lblPM1RevNumber.AutoSize = True
        Me.lblPM1RevNumber.Location = New System.Drawing.Point(313, 173)
        Me.lblPM1RevNumber.Name = "lblPM1RevNumber"
        Me.lblPM1RevNumber.Text = "PM1 Revision Number"
        'tbPM1RevNumber
        Me.tbPM1RevNumber.Location = New System.Drawing.Point(528, 170)
        Me.tbPM1RevNumber.Name = "tbPM1RevNumber"
        Me.tbPM1RevNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbPM1RevNumber.TabIndex = 31
        'lblPM1SerialNumber
        Me.lblPM1SerialNumber.AutoSize = True
        Me.lblPM1SerialNumber.Location = New System.Drawing.Point(313, 198)
        Me.lblPM1SerialNumber.Name = "lblPM1SerialNumber"
        Me.lblPM1SerialNumber.Text = "PM1 Serial Number"
        'tbPM1SerialNumber
        Me.tbPM1SerialNumber.Location = New System.Drawing.Point(528, 195)
        Me.tbPM1SerialNumber.Name = "tbPM1SerialNumber"
        Me.tbPM1SerialNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbPM1SerialNumber.TabIndex = 33
        'lblControlPCASerialNumber
        Me.lblControlPCASerialNumber.AutoSize = True
        Me.lblControlPCASerialNumber.Location = New System.Drawing.Point(313, 223)
        Me.lblControlPCASerialNumber.Name = "lblControlPCASerialNumber"
        Me.lblControlPCASerialNumber.Text = "Control PCA Serial Number"
        'tbControlPCASerialNumber
        Me.tbControlPCASerialNumber.Location = New System.Drawing.Point(528, 220)
        Me.tbControlPCASerialNumber.Name = "tbControlPCASerialNumber"
        Me.tbControlPCASerialNumber.Size = New System.Drawing.Size(90, 20)
        Me.tbControlPCASerialNumber.TabIndex = 35
        'gbTechData_ComponentLife
        Me.gbTechData_ComponentLife.Controls.Add(Me.lblCapacitorLifeConsumedPM2)
        Me.gbTechData_ComponentLife.Controls.Add(Me.tbCapacitorLifeConsumedPM2)
        Me.gbTechData_ComponentLife.Controls.Add(Me.Label413)
        Me.gbTechData_ComponentLife.Controls.Add(Me.lblCapacitorLifeConsumedPM1)
        Me.gbTechData_ComponentLife.Controls.Add(Me.lblFanLife)
        Me.gbTechData_ComponentLife.Controls.Add(Me.tbCapacitorLifeConsumedPM1)
        Me.gbTechData_ComponentLife.Controls.Add(Me.tbFanLife)
        Me.gbTechData_ComponentLife.Controls.Add(Me.lblLiveDataRefreshRate)
        Me.gbTechData_ComponentLife.Controls.Add(Me.nudLiveReadingsRefreshRate)
        Me.gbTechData_ComponentLife.Controls.Add(Me.lblCapacitorLifeConsumedFilter)
        Me.gbTechData_ComponentLife.Controls.Add(Me.tbCapacitorLifeConsumedFilter)
        Me.gbTechData_ComponentLife.Controls.Add(Me.tbFanSpeed)
        Me.gbTechData_ComponentLife.Controls.Add(Me.lblFanSpeed)
        Me.gbTechData_ComponentLife.Location = New System.Drawing.Point(3, 107)
        Me.gbTechData_ComponentLife.Name = "gbTechData_ComponentLife"
        Me.gbTechData_ComponentLife.Size = New System.Drawing.Size(314, 191)
        Me.gbTechData_ComponentLife.TabIndex = 2
        Me.gbTechData_ComponentLife.Text = "Tech Data Component Life"
        'lblCapacitorLifeConsumedPM2
        Me.lblCapacitorLifeConsumedPM2.AutoSize = True
        Me.lblCapacitorLifeConsumedPM2.Location = New System.Drawing.Point(8, 23)
        Me.lblCapacitorLifeConsumedPM2.Name = "lblCapacitorLifeConsumedPM2"
        Me.lblCapacitorLifeConsumedPM2.Text = "Capacitor Life Consumed PM2"
        'tbCapacitorLifeConsumedPM2
        Me.tbCapacitorLifeConsumedPM2.Location = New System.Drawing.Point(216, 20)
        Me.tbCapacitorLifeConsumedPM2.Name = "tbCapacitorLifeConsumedPM2"
        Me.tbCapacitorLifeConsumedPM2.Size = New System.Drawing.Size(90, 20)
        Me.tbCapacitorLifeConsumedPM2.TabIndex = 1
        'Label413
        Me.Label413.AutoSize = True
        Me.Label413.Location = New System.Drawing.Point(3, 3)
        Me.Label413.Name = "Label413"
        Me.Label413.Visible = False
        'lblCapacitorLifeConsumedPM1
        Me.lblCapacitorLifeConsumedPM1.AutoSize = True
        Me.lblCapacitorLifeConsumedPM1.Location = New System.Drawing.Point(8, 48)
        Me.lblCapacitorLifeConsumedPM1.Name = "lblCapacitorLifeConsumedPM1"
        Me.lblCapacitorLifeConsumedPM1.Text = "Capacitor Life Consumed PM1"
        'lblFanLife
        Me.lblFanLife.AutoSize = True
        Me.lblFanLife.Location = New System.Drawing.Point(8, 73)
        Me.lblFanLife.Name = "lblFanLife"
        Me.lblFanLife.Text = "Fan Life"
        'tbCapacitorLifeConsumedPM1
        Me.tbCapacitorLifeConsumedPM1.Location = New System.Drawing.Point(216, 45)
        Me.tbCapacitorLifeConsumedPM1.Name = "tbCapacitorLifeConsumedPM1"
        Me.tbCapacitorLifeConsumedPM1.Size = New System.Drawing.Size(90, 20)
        Me.tbCapacitorLifeConsumedPM1.TabIndex = 5
        'tbFanLife
        Me.tbFanLife.Location = New System.Drawing.Point(216, 70)
        Me.tbFanLife.Name = "tbFanLife"
        Me.tbFanLife.Size = New System.Drawing.Size(90, 20)
        Me.tbFanLife.TabIndex = 6
        'lblLiveDataRefreshRate
        Me.lblLiveDataRefreshRate.AutoSize = True
        Me.lblLiveDataRefreshRate.Location = New System.Drawing.Point(8, 95)
        Me.lblLiveDataRefreshRate.Name = "lblLiveDataRefreshRate"
        Me.lblLiveDataRefreshRate.Text = "Live Data Refresh Rate"
        'nudLiveReadingsRefreshRate
        Me.nudLiveReadingsRefreshRate.Location = New System.Drawing.Point(8, 113)
        Me.nudLiveReadingsRefreshRate.Maximum = 60D
        Me.nudLiveReadingsRefreshRate.Minimum = 1D
        Me.nudLiveReadingsRefreshRate.Name = "nudLiveReadingsRefreshRate"
        Me.nudLiveReadingsRefreshRate.Size = New System.Drawing.Size(75, 20)
        Me.nudLiveReadingsRefreshRate.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.nudLiveReadingsRefreshRate, "Live Readings Refresh Rate")
        'lblCapacitorLifeConsumedFilter
        Me.lblCapacitorLifeConsumedFilter.AutoSize = True
        Me.lblCapacitorLifeConsumedFilter.Location = New System.Drawing.Point(8, 141)
        Me.lblCapacitorLifeConsumedFilter.Name = "lblCapacitorLifeConsumedFilter"
        Me.lblCapacitorLifeConsumedFilter.Text = "Capacitor Life Consumed Filter"
        Me.lblCapacitorLifeConsumedFilter.Visible = False
        'tbCapacitorLifeConsumedFilter
        Me.tbCapacitorLifeConsumedFilter.Location = New System.Drawing.Point(216, 138)
        Me.tbCapacitorLifeConsumedFilter.Name = "tbCapacitorLifeConsumedFilter"
        Me.tbCapacitorLifeConsumedFilter.Size = New System.Drawing.Size(90, 20)
        Me.tbCapacitorLifeConsumedFilter.TabIndex = 10
        Me.tbCapacitorLifeConsumedFilter.Visible = False
        'tbFanSpeed
        Me.tbFanSpeed.Location = New System.Drawing.Point(216, 163)
        Me.tbFanSpeed.Name = "tbFanSpeed"
        Me.tbFanSpeed.Size = New System.Drawing.Size(90, 20)
        Me.tbFanSpeed.TabIndex = 11
        'lblFanSpeed
        Me.lblFanSpeed.AutoSize = True
        Me.lblFanSpeed.Location = New System.Drawing.Point(8, 166)
        Me.lblFanSpeed.Name = "lblFanSpeed"
        Me.lblFanSpeed.Text = "Fan Speed"
        Me.gbTechData_ComponentLife.ResumeLayout(False)
        Me.gbTechData_ComponentLife.PerformLayout()
        Me.gbTechData_Inverter.ResumeLayout(False)
        Me.gbTechData_Inverter.PerformLayout()
        Me.gbTechData_FactorySettings.ResumeLayout(False)
        Me.gbTechData_FactorySettings.PerformLayout()
        Me.tabInverterDetails.ResumeLayout(False)
        Me.tabInverterDetails.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabBMS page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabBMS()
        Me.tabBMS.SuspendLayout()
        Me.gbBmsStatus.SuspendLayout()
        Me.gbBmsSelect.SuspendLayout()
        Me.gbBmsReadings.SuspendLayout()
        Me.pnlBmsCellBalance.SuspendLayout()
        'tabBMS
        Me.tabBMS.AutoScroll = True
        Me.tabBMS.Controls.Add(Me.gbBmsStatus)
        Me.tabBMS.Controls.Add(Me.gbBmsSelect)
        Me.tabBMS.Controls.Add(Me.gbBmsReadings)
        Me.tabBMS.Location = New System.Drawing.Point(4, 22)
        Me.tabBMS.Name = "tabBMS"
        Me.tabBMS.Size = New System.Drawing.Size(984, 602)
        Me.tabBMS.Text = "BMS"
        'gbBmsStatus
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus1)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus10)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus2)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus3)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus4)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus5)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus6)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus7)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus8)
        Me.gbBmsStatus.Controls.Add(Me.picBmsStatus9)
        Me.gbBmsStatus.Location = New System.Drawing.Point(3, 3)
        Me.gbBmsStatus.Name = "gbBmsStatus"
        Me.gbBmsStatus.Size = New System.Drawing.Size(390, 60)
        Me.gbBmsStatus.TabIndex = 0
        Me.gbBmsStatus.Text = "BMS Status"
        'picBmsStatus1
        Me.picBmsStatus1.Location = New System.Drawing.Point(8, 20)
        Me.picBmsStatus1.Name = "picBmsStatus1"
        Me.picBmsStatus1.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus10
        Me.picBmsStatus10.Location = New System.Drawing.Point(350, 20)
        Me.picBmsStatus10.Name = "picBmsStatus10"
        Me.picBmsStatus10.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus2
        Me.picBmsStatus2.Location = New System.Drawing.Point(46, 20)
        Me.picBmsStatus2.Name = "picBmsStatus2"
        Me.picBmsStatus2.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus3
        Me.picBmsStatus3.Location = New System.Drawing.Point(84, 20)
        Me.picBmsStatus3.Name = "picBmsStatus3"
        Me.picBmsStatus3.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus4
        Me.picBmsStatus4.Location = New System.Drawing.Point(122, 20)
        Me.picBmsStatus4.Name = "picBmsStatus4"
        Me.picBmsStatus4.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus5
        Me.picBmsStatus5.Location = New System.Drawing.Point(160, 20)
        Me.picBmsStatus5.Name = "picBmsStatus5"
        Me.picBmsStatus5.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus6
        Me.picBmsStatus6.Location = New System.Drawing.Point(198, 20)
        Me.picBmsStatus6.Name = "picBmsStatus6"
        Me.picBmsStatus6.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus7
        Me.picBmsStatus7.Location = New System.Drawing.Point(236, 20)
        Me.picBmsStatus7.Name = "picBmsStatus7"
        Me.picBmsStatus7.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus8
        Me.picBmsStatus8.Location = New System.Drawing.Point(274, 20)
        Me.picBmsStatus8.Name = "picBmsStatus8"
        Me.picBmsStatus8.Size = New System.Drawing.Size(32, 32)
        'picBmsStatus9
        Me.picBmsStatus9.Location = New System.Drawing.Point(312, 20)
        Me.picBmsStatus9.Name = "picBmsStatus9"
        Me.picBmsStatus9.Size = New System.Drawing.Size(32, 32)
        'gbBmsSelect
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect1)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect2)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect3)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect4)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect5)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect6)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect7)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect8)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect9)
        Me.gbBmsSelect.Controls.Add(Me.btnBmsDisplaySelect10)
        Me.gbBmsSelect.Location = New System.Drawing.Point(3, 69)
        Me.gbBmsSelect.Name = "gbBmsSelect"
        Me.gbBmsSelect.Size = New System.Drawing.Size(820, 51)
        Me.gbBmsSelect.TabIndex = 1
        Me.gbBmsSelect.Text = "BMS Select"
        'btnBmsDisplaySelect10
        Me.btnBmsDisplaySelect10.Location = New System.Drawing.Point(737, 20)
        Me.btnBmsDisplaySelect10.Name = "btnBmsDisplaySelect10"
        Me.btnBmsDisplaySelect10.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect10.TabIndex = 9
        Me.btnBmsDisplaySelect10.Text = "10"
        'btnBmsDisplaySelect1
        Me.btnBmsDisplaySelect1.Location = New System.Drawing.Point(8, 20)
        Me.btnBmsDisplaySelect1.Name = "btnBmsDisplaySelect1"
        Me.btnBmsDisplaySelect1.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect1.TabIndex = 0
        Me.btnBmsDisplaySelect1.Text = "1"
        'btnBmsDisplaySelect2
        Me.btnBmsDisplaySelect2.Location = New System.Drawing.Point(89, 20)
        Me.btnBmsDisplaySelect2.Name = "btnBmsDisplaySelect2"
        Me.btnBmsDisplaySelect2.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect2.TabIndex = 1
        Me.btnBmsDisplaySelect2.Text = "2"
        'btnBmsDisplaySelect3
        Me.btnBmsDisplaySelect3.Location = New System.Drawing.Point(170, 20)
        Me.btnBmsDisplaySelect3.Name = "btnBmsDisplaySelect3"
        Me.btnBmsDisplaySelect3.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect3.TabIndex = 2
        Me.btnBmsDisplaySelect3.Text = "3"
        'btnBmsDisplaySelect4
        Me.btnBmsDisplaySelect4.Location = New System.Drawing.Point(251, 20)
        Me.btnBmsDisplaySelect4.Name = "btnBmsDisplaySelect4"
        Me.btnBmsDisplaySelect4.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect4.TabIndex = 3
        Me.btnBmsDisplaySelect4.Text = "4"
        'btnBmsDisplaySelect5
        Me.btnBmsDisplaySelect5.Location = New System.Drawing.Point(332, 20)
        Me.btnBmsDisplaySelect5.Name = "btnBmsDisplaySelect5"
        Me.btnBmsDisplaySelect5.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect5.TabIndex = 4
        Me.btnBmsDisplaySelect5.Text = "5"
        'btnBmsDisplaySelect6
        Me.btnBmsDisplaySelect6.Location = New System.Drawing.Point(413, 20)
        Me.btnBmsDisplaySelect6.Name = "btnBmsDisplaySelect6"
        Me.btnBmsDisplaySelect6.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect6.TabIndex = 5
        Me.btnBmsDisplaySelect6.Text = "6"
        'btnBmsDisplaySelect7
        Me.btnBmsDisplaySelect7.Location = New System.Drawing.Point(494, 20)
        Me.btnBmsDisplaySelect7.Name = "btnBmsDisplaySelect7"
        Me.btnBmsDisplaySelect7.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect7.TabIndex = 6
        Me.btnBmsDisplaySelect7.Text = "7"
        'btnBmsDisplaySelect8
        Me.btnBmsDisplaySelect8.Location = New System.Drawing.Point(575, 20)
        Me.btnBmsDisplaySelect8.Name = "btnBmsDisplaySelect8"
        Me.btnBmsDisplaySelect8.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect8.TabIndex = 7
        Me.btnBmsDisplaySelect8.Text = "8"
        'btnBmsDisplaySelect9
        Me.btnBmsDisplaySelect9.Location = New System.Drawing.Point(656, 20)
        Me.btnBmsDisplaySelect9.Name = "btnBmsDisplaySelect9"
        Me.btnBmsDisplaySelect9.Size = New System.Drawing.Size(75, 23)
        Me.btnBmsDisplaySelect9.TabIndex = 8
        Me.btnBmsDisplaySelect9.Text = "9"
        'gbBmsReadings
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleAlarm)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleAlarms)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleCFET)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleCharge)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleCurrent)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleDFET)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleDischarge)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleFan)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleFault1)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleFault2)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleFaults)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleHardwareVersion)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleHotswap)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleLimitChargeI)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleLimitChargeW)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleLimitDischargeI)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleLimitDischargeW)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModulePFET)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleSerial)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleSoC)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleSoftwareVersion)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleSoH)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleTemp1)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleTemp2)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleTempAvg)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleType)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleVoltage)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleVoltageCellAvg)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleVoltageCellMax)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleVoltageCellMin)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleWarning)
        Me.gbBmsReadings.Controls.Add(Me.tbBmsModuleWarnings)
        Me.gbBmsReadings.Controls.Add(Me.mscBmsModuleCellBalance)
        Me.gbBmsReadings.Controls.Add(Me.pnlBmsCellBalance)
        Me.gbBmsReadings.Location = New System.Drawing.Point(3, 126)
        Me.gbBmsReadings.Name = "gbBmsReadings"
        Me.gbBmsReadings.Size = New System.Drawing.Size(477, 423)
        Me.gbBmsReadings.TabIndex = 2
        Me.gbBmsReadings.Text = "BMS Readings"
        'tbBmsModuleAlarm
        Me.tbBmsModuleAlarm.Location = New System.Drawing.Point(8, 20)
        Me.tbBmsModuleAlarm.Name = "tbBmsModuleAlarm"
        Me.tbBmsModuleAlarm.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleAlarm.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleAlarm, "BMS Module Alarm")
        'tbBmsModuleAlarms
        Me.tbBmsModuleAlarms.Location = New System.Drawing.Point(8, 45)
        Me.tbBmsModuleAlarms.Name = "tbBmsModuleAlarms"
        Me.tbBmsModuleAlarms.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleAlarms.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleAlarms, "BMS Module Alarms")
        'tbBmsModuleCFET
        Me.tbBmsModuleCFET.Location = New System.Drawing.Point(8, 70)
        Me.tbBmsModuleCFET.Name = "tbBmsModuleCFET"
        Me.tbBmsModuleCFET.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleCFET.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleCFET, "BMS Module CFET")
        'tbBmsModuleCharge
        Me.tbBmsModuleCharge.Location = New System.Drawing.Point(8, 95)
        Me.tbBmsModuleCharge.Name = "tbBmsModuleCharge"
        Me.tbBmsModuleCharge.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleCharge.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleCharge, "BMS Module Charge")
        'tbBmsModuleCurrent
        Me.tbBmsModuleCurrent.Location = New System.Drawing.Point(8, 120)
        Me.tbBmsModuleCurrent.Name = "tbBmsModuleCurrent"
        Me.tbBmsModuleCurrent.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleCurrent.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleCurrent, "BMS Module Current")
        'tbBmsModuleDFET
        Me.tbBmsModuleDFET.Location = New System.Drawing.Point(8, 145)
        Me.tbBmsModuleDFET.Name = "tbBmsModuleDFET"
        Me.tbBmsModuleDFET.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleDFET.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleDFET, "BMS Module DFET")
        'tbBmsModuleDischarge
        Me.tbBmsModuleDischarge.Location = New System.Drawing.Point(8, 170)
        Me.tbBmsModuleDischarge.Name = "tbBmsModuleDischarge"
        Me.tbBmsModuleDischarge.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleDischarge.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleDischarge, "BMS Module Discharge")
        'tbBmsModuleFan
        Me.tbBmsModuleFan.Location = New System.Drawing.Point(8, 195)
        Me.tbBmsModuleFan.Name = "tbBmsModuleFan"
        Me.tbBmsModuleFan.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleFan.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleFan, "BMS Module Fan")
        'tbBmsModuleFault1
        Me.tbBmsModuleFault1.Location = New System.Drawing.Point(8, 220)
        Me.tbBmsModuleFault1.Name = "tbBmsModuleFault1"
        Me.tbBmsModuleFault1.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleFault1.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleFault1, "BMS Module Fault 1")
        'tbBmsModuleFault2
        Me.tbBmsModuleFault2.Location = New System.Drawing.Point(8, 245)
        Me.tbBmsModuleFault2.Name = "tbBmsModuleFault2"
        Me.tbBmsModuleFault2.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleFault2.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleFault2, "BMS Module Fault 2")
        'tbBmsModuleFaults
        Me.tbBmsModuleFaults.Location = New System.Drawing.Point(8, 270)
        Me.tbBmsModuleFaults.Name = "tbBmsModuleFaults"
        Me.tbBmsModuleFaults.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleFaults.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleFaults, "BMS Module Faults")
        'tbBmsModuleHardwareVersion
        Me.tbBmsModuleHardwareVersion.Location = New System.Drawing.Point(8, 295)
        Me.tbBmsModuleHardwareVersion.Name = "tbBmsModuleHardwareVersion"
        Me.tbBmsModuleHardwareVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleHardwareVersion.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleHardwareVersion, "BMS Module Hardware Version")
        'tbBmsModuleHotswap
        Me.tbBmsModuleHotswap.Location = New System.Drawing.Point(8, 320)
        Me.tbBmsModuleHotswap.Name = "tbBmsModuleHotswap"
        Me.tbBmsModuleHotswap.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleHotswap.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleHotswap, "BMS Module Hotswap")
        'tbBmsModuleLimitChargeI
        Me.tbBmsModuleLimitChargeI.Location = New System.Drawing.Point(8, 345)
        Me.tbBmsModuleLimitChargeI.Name = "tbBmsModuleLimitChargeI"
        Me.tbBmsModuleLimitChargeI.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleLimitChargeI.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleLimitChargeI, "BMS Module Limit Charge Current")
        'tbBmsModuleLimitChargeW
        Me.tbBmsModuleLimitChargeW.Location = New System.Drawing.Point(8, 370)
        Me.tbBmsModuleLimitChargeW.Name = "tbBmsModuleLimitChargeW"
        Me.tbBmsModuleLimitChargeW.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleLimitChargeW.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleLimitChargeW, "BMS Module Limit Charge W")
        'tbBmsModuleLimitDischargeI
        Me.tbBmsModuleLimitDischargeI.Location = New System.Drawing.Point(8, 395)
        Me.tbBmsModuleLimitDischargeI.Name = "tbBmsModuleLimitDischargeI"
        Me.tbBmsModuleLimitDischargeI.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleLimitDischargeI.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleLimitDischargeI, "BMS Module Limit Discharge Current")
        'tbBmsModuleLimitDischargeW
        Me.tbBmsModuleLimitDischargeW.Location = New System.Drawing.Point(98, 20)
        Me.tbBmsModuleLimitDischargeW.Name = "tbBmsModuleLimitDischargeW"
        Me.tbBmsModuleLimitDischargeW.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleLimitDischargeW.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleLimitDischargeW, "BMS Module Limit Discharge W")
        'tbBmsModulePFET
        Me.tbBmsModulePFET.Location = New System.Drawing.Point(98, 45)
        Me.tbBmsModulePFET.Name = "tbBmsModulePFET"
        Me.tbBmsModulePFET.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModulePFET.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.tbBmsModulePFET, "BMS Module PFET")
        'tbBmsModuleSerial
        Me.tbBmsModuleSerial.Location = New System.Drawing.Point(98, 70)
        Me.tbBmsModuleSerial.Name = "tbBmsModuleSerial"
        Me.tbBmsModuleSerial.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleSerial.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleSerial, "BMS Module Serial")
        'tbBmsModuleSoC
        Me.tbBmsModuleSoC.Location = New System.Drawing.Point(98, 95)
        Me.tbBmsModuleSoC.Name = "tbBmsModuleSoC"
        Me.tbBmsModuleSoC.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleSoC.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleSoC, "BMS Module SoC")
        'tbBmsModuleSoftwareVersion
        Me.tbBmsModuleSoftwareVersion.Location = New System.Drawing.Point(98, 120)
        Me.tbBmsModuleSoftwareVersion.Name = "tbBmsModuleSoftwareVersion"
        Me.tbBmsModuleSoftwareVersion.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleSoftwareVersion.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleSoftwareVersion, "BMS Module Software Version")
        'tbBmsModuleSoH
        Me.tbBmsModuleSoH.Location = New System.Drawing.Point(98, 145)
        Me.tbBmsModuleSoH.Name = "tbBmsModuleSoH"
        Me.tbBmsModuleSoH.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleSoH.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleSoH, "BMS Module So H")
        'tbBmsModuleTemp1
        Me.tbBmsModuleTemp1.Location = New System.Drawing.Point(98, 170)
        Me.tbBmsModuleTemp1.Name = "tbBmsModuleTemp1"
        Me.tbBmsModuleTemp1.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleTemp1.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleTemp1, "BMS Module Temperature 1")
        'tbBmsModuleTemp2
        Me.tbBmsModuleTemp2.Location = New System.Drawing.Point(98, 195)
        Me.tbBmsModuleTemp2.Name = "tbBmsModuleTemp2"
        Me.tbBmsModuleTemp2.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleTemp2.TabIndex = 23
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleTemp2, "BMS Module Temperature 2")
        'tbBmsModuleTempAvg
        Me.tbBmsModuleTempAvg.Location = New System.Drawing.Point(98, 220)
        Me.tbBmsModuleTempAvg.Name = "tbBmsModuleTempAvg"
        Me.tbBmsModuleTempAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleTempAvg.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleTempAvg, "BMS Module Temperature Average")
        'tbBmsModuleType
        Me.tbBmsModuleType.Location = New System.Drawing.Point(98, 245)
        Me.tbBmsModuleType.Name = "tbBmsModuleType"
        Me.tbBmsModuleType.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleType.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleType, "BMS Module Type")
        'tbBmsModuleVoltage
        Me.tbBmsModuleVoltage.Location = New System.Drawing.Point(98, 270)
        Me.tbBmsModuleVoltage.Name = "tbBmsModuleVoltage"
        Me.tbBmsModuleVoltage.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleVoltage.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleVoltage, "BMS Module Voltage")
        'tbBmsModuleVoltageCellAvg
        Me.tbBmsModuleVoltageCellAvg.Location = New System.Drawing.Point(98, 295)
        Me.tbBmsModuleVoltageCellAvg.Name = "tbBmsModuleVoltageCellAvg"
        Me.tbBmsModuleVoltageCellAvg.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleVoltageCellAvg.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleVoltageCellAvg, "BMS Module Voltage Cell Average")
        'tbBmsModuleVoltageCellMax
        Me.tbBmsModuleVoltageCellMax.Location = New System.Drawing.Point(98, 320)
        Me.tbBmsModuleVoltageCellMax.Name = "tbBmsModuleVoltageCellMax"
        Me.tbBmsModuleVoltageCellMax.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleVoltageCellMax.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleVoltageCellMax, "BMS Module Voltage Cell Max")
        'tbBmsModuleVoltageCellMin
        Me.tbBmsModuleVoltageCellMin.Location = New System.Drawing.Point(98, 345)
        Me.tbBmsModuleVoltageCellMin.Name = "tbBmsModuleVoltageCellMin"
        Me.tbBmsModuleVoltageCellMin.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleVoltageCellMin.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleVoltageCellMin, "BMS Module Voltage Cell Min")
        'tbBmsModuleWarning
        Me.tbBmsModuleWarning.Location = New System.Drawing.Point(98, 370)
        Me.tbBmsModuleWarning.Name = "tbBmsModuleWarning"
        Me.tbBmsModuleWarning.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleWarning.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleWarning, "BMS Module Warning")
        'tbBmsModuleWarnings
        Me.tbBmsModuleWarnings.Location = New System.Drawing.Point(98, 395)
        Me.tbBmsModuleWarnings.Name = "tbBmsModuleWarnings"
        Me.tbBmsModuleWarnings.Size = New System.Drawing.Size(90, 20)
        Me.tbBmsModuleWarnings.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.tbBmsModuleWarnings, "BMS Module Warnings")
        'mscBmsModuleCellBalance
        Me.mscBmsModuleCellBalance.Location = New System.Drawing.Point(188, 20)
        Me.mscBmsModuleCellBalance.Name = "mscBmsModuleCellBalance"
        Me.mscBmsModuleCellBalance.Size = New System.Drawing.Size(281, 19)
        Me.mscBmsModuleCellBalance.TabIndex = 32
        'pnlBmsCellBalance
        Me.pnlBmsCellBalance.Location = New System.Drawing.Point(188, 20)
        Me.pnlBmsCellBalance.Name = "pnlBmsCellBalance"
        Me.pnlBmsCellBalance.Size = New System.Drawing.Size(281, 19)
        Me.pnlBmsCellBalance.TabIndex = 33
        Me.pnlBmsCellBalance.ResumeLayout(False)
        Me.pnlBmsCellBalance.PerformLayout()
        Me.gbBmsReadings.ResumeLayout(False)
        Me.gbBmsReadings.PerformLayout()
        Me.gbBmsSelect.ResumeLayout(False)
        Me.gbBmsSelect.PerformLayout()
        Me.gbBmsStatus.ResumeLayout(False)
        Me.gbBmsStatus.PerformLayout()
        Me.tabBMS.ResumeLayout(False)
        Me.tabBMS.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabMultiPhase page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabMultiPhase()
        Me.tabMultiPhase.SuspendLayout()
        Me.gbMultiPhaseDCL4.SuspendLayout()
        Me.gbMultiPhaseDCL3.SuspendLayout()
        Me.gbMultiPhaseAcSolarL4.SuspendLayout()
        Me.gbMultiPhaseAcL4.SuspendLayout()
        Me.gbMultiPhaseAcSolarL3.SuspendLayout()
        Me.gbMultiPhaseAcL3.SuspendLayout()
        Me.gbMultiPhaseAcSolarL2.SuspendLayout()
        Me.gbMultiPhaseAcL2.SuspendLayout()
        Me.gbMultiPhaseAcSolarL1.SuspendLayout()
        Me.gbMultiPhaseAcL1.SuspendLayout()
        Me.gbMultiPhaseACSolarTotal.SuspendLayout()
        Me.gbMultiPhaseAcTotal.SuspendLayout()
        Me.gbMultiPhaseDcTotal.SuspendLayout()
        Me.gbMultiPhaseDCL1.SuspendLayout()
        Me.gbMultiPhaseDCL2.SuspendLayout()
        Me.gbMultiPhaseSystem.SuspendLayout()
        'tabMultiPhase
        Me.tabMultiPhase.AutoScroll = True
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseDCL4)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseDCL3)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcSolarL4)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcL4)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcSolarL3)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcL3)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcSolarL2)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcL2)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcSolarL1)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcL1)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseACSolarTotal)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseAcTotal)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseDcTotal)
        Me.tabMultiPhase.Controls.Add(Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseDCL1)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseDCL2)
        Me.tabMultiPhase.Controls.Add(Me.gbMultiPhaseSystem)
        Me.tabMultiPhase.Controls.Add(Me.lblAdvancedMultiPhaseThreePhaseACSourceBalanced)
        Me.tabMultiPhase.Location = New System.Drawing.Point(4, 22)
        Me.tabMultiPhase.Name = "tabMultiPhase"
        Me.tabMultiPhase.Size = New System.Drawing.Size(984, 602)
        Me.tabMultiPhase.Text = "Multi Phase"
        'gbMultiPhaseDCL4
        Me.gbMultiPhaseDCL4.Controls.Add(Me.tbMultiBatteryCurrentL4)
        Me.gbMultiPhaseDCL4.Controls.Add(Me.lblMultiBatteryCurrentL4)
        Me.gbMultiPhaseDCL4.Controls.Add(Me.lblMultiDCSolarL4)
        Me.gbMultiPhaseDCL4.Controls.Add(Me.tbMultiDCSolarPowerL4)
        Me.gbMultiPhaseDCL4.Controls.Add(Me.tbMultiDCSolarAmpsL4)
        Me.gbMultiPhaseDCL4.Location = New System.Drawing.Point(467, 3)
        Me.gbMultiPhaseDCL4.Name = "gbMultiPhaseDCL4"
        Me.gbMultiPhaseDCL4.Size = New System.Drawing.Size(275, 116)
        Me.gbMultiPhaseDCL4.TabIndex = 0
        Me.gbMultiPhaseDCL4.Text = "Multi Phase DCL4"
        'tbMultiBatteryCurrentL4
        Me.tbMultiBatteryCurrentL4.Location = New System.Drawing.Point(177, 20)
        Me.tbMultiBatteryCurrentL4.Name = "tbMultiBatteryCurrentL4"
        Me.tbMultiBatteryCurrentL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryCurrentL4.TabIndex = 0
        'lblMultiBatteryCurrentL4
        Me.lblMultiBatteryCurrentL4.AutoSize = True
        Me.lblMultiBatteryCurrentL4.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiBatteryCurrentL4.Name = "lblMultiBatteryCurrentL4"
        Me.lblMultiBatteryCurrentL4.Text = "Multi Battery Current L4"
        'lblMultiDCSolarL4
        Me.lblMultiDCSolarL4.AutoSize = True
        Me.lblMultiDCSolarL4.Location = New System.Drawing.Point(8, 45)
        Me.lblMultiDCSolarL4.Name = "lblMultiDCSolarL4"
        Me.lblMultiDCSolarL4.Text = "Multi DC Solar L4"
        'tbMultiDCSolarPowerL4
        Me.tbMultiDCSolarPowerL4.Location = New System.Drawing.Point(8, 63)
        Me.tbMultiDCSolarPowerL4.Name = "tbMultiDCSolarPowerL4"
        Me.tbMultiDCSolarPowerL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarPowerL4.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarPowerL4, "Multi DC Solar Power L4")
        'tbMultiDCSolarAmpsL4
        Me.tbMultiDCSolarAmpsL4.Location = New System.Drawing.Point(8, 88)
        Me.tbMultiDCSolarAmpsL4.Name = "tbMultiDCSolarAmpsL4"
        Me.tbMultiDCSolarAmpsL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarAmpsL4.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarAmpsL4, "Multi DC Solar Amps L4")
        'gbMultiPhaseDCL3
        Me.gbMultiPhaseDCL3.Controls.Add(Me.tbMultiBatteryCurrentL3)
        Me.gbMultiPhaseDCL3.Controls.Add(Me.lblMultiBatteryCurrentL3)
        Me.gbMultiPhaseDCL3.Controls.Add(Me.lblMultiDCSolarL3)
        Me.gbMultiPhaseDCL3.Controls.Add(Me.tbMultiDCSolarPowerL3)
        Me.gbMultiPhaseDCL3.Controls.Add(Me.tbMultiDCSolarAmpsL3)
        Me.gbMultiPhaseDCL3.Location = New System.Drawing.Point(3, 30)
        Me.gbMultiPhaseDCL3.Name = "gbMultiPhaseDCL3"
        Me.gbMultiPhaseDCL3.Size = New System.Drawing.Size(275, 116)
        Me.gbMultiPhaseDCL3.TabIndex = 1
        Me.gbMultiPhaseDCL3.Text = "Multi Phase DCL3"
        'tbMultiBatteryCurrentL3
        Me.tbMultiBatteryCurrentL3.Location = New System.Drawing.Point(177, 20)
        Me.tbMultiBatteryCurrentL3.Name = "tbMultiBatteryCurrentL3"
        Me.tbMultiBatteryCurrentL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryCurrentL3.TabIndex = 0
        'lblMultiBatteryCurrentL3
        Me.lblMultiBatteryCurrentL3.AutoSize = True
        Me.lblMultiBatteryCurrentL3.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiBatteryCurrentL3.Name = "lblMultiBatteryCurrentL3"
        Me.lblMultiBatteryCurrentL3.Text = "Multi Battery Current L3"
        'lblMultiDCSolarL3
        Me.lblMultiDCSolarL3.AutoSize = True
        Me.lblMultiDCSolarL3.Location = New System.Drawing.Point(8, 45)
        Me.lblMultiDCSolarL3.Name = "lblMultiDCSolarL3"
        Me.lblMultiDCSolarL3.Text = "Multi DC Solar L3"
        'tbMultiDCSolarPowerL3
        Me.tbMultiDCSolarPowerL3.Location = New System.Drawing.Point(8, 63)
        Me.tbMultiDCSolarPowerL3.Name = "tbMultiDCSolarPowerL3"
        Me.tbMultiDCSolarPowerL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarPowerL3.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarPowerL3, "Multi DC Solar Power L3")
        'tbMultiDCSolarAmpsL3
        Me.tbMultiDCSolarAmpsL3.Location = New System.Drawing.Point(8, 88)
        Me.tbMultiDCSolarAmpsL3.Name = "tbMultiDCSolarAmpsL3"
        Me.tbMultiDCSolarAmpsL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarAmpsL3.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarAmpsL3, "Multi DC Solar Amps L3")
        'gbMultiPhaseAcSolarL4
        Me.gbMultiPhaseAcSolarL4.Controls.Add(Me.tbMultiAcCoupledTargetPowerL4)
        Me.gbMultiPhaseAcSolarL4.Controls.Add(Me.tbMultiAcCoupledPercentL4)
        Me.gbMultiPhaseAcSolarL4.Controls.Add(Me.tbMultiAcCoupledTotalPowerL4)
        Me.gbMultiPhaseAcSolarL4.Location = New System.Drawing.Point(742, 3)
        Me.gbMultiPhaseAcSolarL4.Name = "gbMultiPhaseAcSolarL4"
        Me.gbMultiPhaseAcSolarL4.Size = New System.Drawing.Size(184, 98)
        Me.gbMultiPhaseAcSolarL4.TabIndex = 2
        Me.gbMultiPhaseAcSolarL4.Text = "Multi Phase AC Solar L4"
        'tbMultiAcCoupledTargetPowerL4
        Me.tbMultiAcCoupledTargetPowerL4.Location = New System.Drawing.Point(8, 20)
        Me.tbMultiAcCoupledTargetPowerL4.Name = "tbMultiAcCoupledTargetPowerL4"
        Me.tbMultiAcCoupledTargetPowerL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTargetPowerL4.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTargetPowerL4, "Multi AC Coupled Target Power L4")
        'tbMultiAcCoupledPercentL4
        Me.tbMultiAcCoupledPercentL4.Location = New System.Drawing.Point(8, 45)
        Me.tbMultiAcCoupledPercentL4.Name = "tbMultiAcCoupledPercentL4"
        Me.tbMultiAcCoupledPercentL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledPercentL4.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledPercentL4, "Multi AC Coupled % L4")
        'tbMultiAcCoupledTotalPowerL4
        Me.tbMultiAcCoupledTotalPowerL4.Location = New System.Drawing.Point(8, 70)
        Me.tbMultiAcCoupledTotalPowerL4.Name = "tbMultiAcCoupledTotalPowerL4"
        Me.tbMultiAcCoupledTotalPowerL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTotalPowerL4.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTotalPowerL4, "Multi AC Coupled Total Power L4")
        'gbMultiPhaseAcL4
        Me.gbMultiPhaseAcL4.Controls.Add(Me.tbMultiAcInverterPowerL4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.tbMultiAcSourcePowerL4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.tbMultiLoadPowerL4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.lblMultiLoadPowerL4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.lblMultiAcInverterPowerL4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.lblMultiAcSourcePowerL4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.lblMultiPhaseAcSourceVolts_L4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.lblMultiPhaseLoadAcVolts_L4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.tbMultiPhaseAcSourceVolts_L4)
        Me.gbMultiPhaseAcL4.Controls.Add(Me.tbMultiPhaseLoadAcVolts_L4)
        Me.gbMultiPhaseAcL4.Location = New System.Drawing.Point(278, 125)
        Me.gbMultiPhaseAcL4.Name = "gbMultiPhaseAcL4"
        Me.gbMultiPhaseAcL4.Size = New System.Drawing.Size(314, 148)
        Me.gbMultiPhaseAcL4.TabIndex = 3
        Me.gbMultiPhaseAcL4.Text = "Multi Phase AC L4"
        'tbMultiAcInverterPowerL4
        Me.tbMultiAcInverterPowerL4.Location = New System.Drawing.Point(216, 20)
        Me.tbMultiAcInverterPowerL4.Name = "tbMultiAcInverterPowerL4"
        Me.tbMultiAcInverterPowerL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcInverterPowerL4.TabIndex = 0
        'tbMultiAcSourcePowerL4
        Me.tbMultiAcSourcePowerL4.Location = New System.Drawing.Point(216, 45)
        Me.tbMultiAcSourcePowerL4.Name = "tbMultiAcSourcePowerL4"
        Me.tbMultiAcSourcePowerL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcSourcePowerL4.TabIndex = 1
        'tbMultiLoadPowerL4
        Me.tbMultiLoadPowerL4.Location = New System.Drawing.Point(216, 70)
        Me.tbMultiLoadPowerL4.Name = "tbMultiLoadPowerL4"
        Me.tbMultiLoadPowerL4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiLoadPowerL4.TabIndex = 2
        'lblMultiLoadPowerL4
        Me.lblMultiLoadPowerL4.AutoSize = True
        Me.lblMultiLoadPowerL4.Location = New System.Drawing.Point(8, 73)
        Me.lblMultiLoadPowerL4.Name = "lblMultiLoadPowerL4"
        Me.lblMultiLoadPowerL4.Text = "Multi Load Power L4"
        'lblMultiAcInverterPowerL4
        Me.lblMultiAcInverterPowerL4.AutoSize = True
        Me.lblMultiAcInverterPowerL4.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiAcInverterPowerL4.Name = "lblMultiAcInverterPowerL4"
        Me.lblMultiAcInverterPowerL4.Text = "Multi AC Inverter Power L4"
        'lblMultiAcSourcePowerL4
        Me.lblMultiAcSourcePowerL4.AutoSize = True
        Me.lblMultiAcSourcePowerL4.Location = New System.Drawing.Point(8, 48)
        Me.lblMultiAcSourcePowerL4.Name = "lblMultiAcSourcePowerL4"
        Me.lblMultiAcSourcePowerL4.Text = "Multi AC Source Power L4"
        'lblMultiPhaseAcSourceVolts_L4
        Me.lblMultiPhaseAcSourceVolts_L4.AutoSize = True
        Me.lblMultiPhaseAcSourceVolts_L4.Location = New System.Drawing.Point(8, 98)
        Me.lblMultiPhaseAcSourceVolts_L4.Name = "lblMultiPhaseAcSourceVolts_L4"
        Me.lblMultiPhaseAcSourceVolts_L4.Text = "Multi Phase AC Source Volts L4"
        'lblMultiPhaseLoadAcVolts_L4
        Me.lblMultiPhaseLoadAcVolts_L4.AutoSize = True
        Me.lblMultiPhaseLoadAcVolts_L4.Location = New System.Drawing.Point(8, 123)
        Me.lblMultiPhaseLoadAcVolts_L4.Name = "lblMultiPhaseLoadAcVolts_L4"
        Me.lblMultiPhaseLoadAcVolts_L4.Text = "Multi Phase Load AC Volts L4"
        'tbMultiPhaseAcSourceVolts_L4
        Me.tbMultiPhaseAcSourceVolts_L4.Location = New System.Drawing.Point(216, 95)
        Me.tbMultiPhaseAcSourceVolts_L4.Name = "tbMultiPhaseAcSourceVolts_L4"
        Me.tbMultiPhaseAcSourceVolts_L4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseAcSourceVolts_L4.TabIndex = 8
        'tbMultiPhaseLoadAcVolts_L4
        Me.tbMultiPhaseLoadAcVolts_L4.Location = New System.Drawing.Point(216, 120)
        Me.tbMultiPhaseLoadAcVolts_L4.Name = "tbMultiPhaseLoadAcVolts_L4"
        Me.tbMultiPhaseLoadAcVolts_L4.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseLoadAcVolts_L4.TabIndex = 9
        'gbMultiPhaseAcSolarL3
        Me.gbMultiPhaseAcSolarL3.Controls.Add(Me.tbMultiAcCoupledTargetPowerL3)
        Me.gbMultiPhaseAcSolarL3.Controls.Add(Me.tbMultiAcCoupledPercentL3)
        Me.gbMultiPhaseAcSolarL3.Controls.Add(Me.tbMultiAcCoupledTotalPowerL3)
        Me.gbMultiPhaseAcSolarL3.Location = New System.Drawing.Point(742, 107)
        Me.gbMultiPhaseAcSolarL3.Name = "gbMultiPhaseAcSolarL3"
        Me.gbMultiPhaseAcSolarL3.Size = New System.Drawing.Size(184, 98)
        Me.gbMultiPhaseAcSolarL3.TabIndex = 4
        Me.gbMultiPhaseAcSolarL3.Text = "Multi Phase AC Solar L3"
        'tbMultiAcCoupledTargetPowerL3
        Me.tbMultiAcCoupledTargetPowerL3.Location = New System.Drawing.Point(8, 20)
        Me.tbMultiAcCoupledTargetPowerL3.Name = "tbMultiAcCoupledTargetPowerL3"
        Me.tbMultiAcCoupledTargetPowerL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTargetPowerL3.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTargetPowerL3, "Multi AC Coupled Target Power L3")
        'tbMultiAcCoupledPercentL3
        Me.tbMultiAcCoupledPercentL3.Location = New System.Drawing.Point(8, 45)
        Me.tbMultiAcCoupledPercentL3.Name = "tbMultiAcCoupledPercentL3"
        Me.tbMultiAcCoupledPercentL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledPercentL3.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledPercentL3, "Multi AC Coupled % L3")
        'tbMultiAcCoupledTotalPowerL3
        Me.tbMultiAcCoupledTotalPowerL3.Location = New System.Drawing.Point(8, 70)
        Me.tbMultiAcCoupledTotalPowerL3.Name = "tbMultiAcCoupledTotalPowerL3"
        Me.tbMultiAcCoupledTotalPowerL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTotalPowerL3.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTotalPowerL3, "Multi AC Coupled Total Power L3")
        'gbMultiPhaseAcL3
        Me.gbMultiPhaseAcL3.Controls.Add(Me.tbMultiAcInverterPowerL3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.tbMultiAcSourcePowerL3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.lblMultiLoadPowerL3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.tbMultiLoadPowerL3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.lblMultiAcInverterPowerL3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.lblMultiAcSourcePowerL3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.lblMultiPhaseAcSourceVolts_L3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.lblMultiPhaseLoadAcVolts_L3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.tbMultiPhaseAcSourceVolts_L3)
        Me.gbMultiPhaseAcL3.Controls.Add(Me.tbMultiPhaseLoadAcVolts_L3)
        Me.gbMultiPhaseAcL3.Location = New System.Drawing.Point(592, 211)
        Me.gbMultiPhaseAcL3.Name = "gbMultiPhaseAcL3"
        Me.gbMultiPhaseAcL3.Size = New System.Drawing.Size(314, 148)
        Me.gbMultiPhaseAcL3.TabIndex = 5
        Me.gbMultiPhaseAcL3.Text = "Multi Phase AC L3"
        'tbMultiAcInverterPowerL3
        Me.tbMultiAcInverterPowerL3.Location = New System.Drawing.Point(216, 20)
        Me.tbMultiAcInverterPowerL3.Name = "tbMultiAcInverterPowerL3"
        Me.tbMultiAcInverterPowerL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcInverterPowerL3.TabIndex = 0
        'tbMultiAcSourcePowerL3
        Me.tbMultiAcSourcePowerL3.Location = New System.Drawing.Point(216, 45)
        Me.tbMultiAcSourcePowerL3.Name = "tbMultiAcSourcePowerL3"
        Me.tbMultiAcSourcePowerL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcSourcePowerL3.TabIndex = 1
        'lblMultiLoadPowerL3
        Me.lblMultiLoadPowerL3.AutoSize = True
        Me.lblMultiLoadPowerL3.Location = New System.Drawing.Point(8, 73)
        Me.lblMultiLoadPowerL3.Name = "lblMultiLoadPowerL3"
        Me.lblMultiLoadPowerL3.Text = "Multi Load Power L3"
        'tbMultiLoadPowerL3
        Me.tbMultiLoadPowerL3.Location = New System.Drawing.Point(216, 70)
        Me.tbMultiLoadPowerL3.Name = "tbMultiLoadPowerL3"
        Me.tbMultiLoadPowerL3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiLoadPowerL3.TabIndex = 3
        'lblMultiAcInverterPowerL3
        Me.lblMultiAcInverterPowerL3.AutoSize = True
        Me.lblMultiAcInverterPowerL3.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiAcInverterPowerL3.Name = "lblMultiAcInverterPowerL3"
        Me.lblMultiAcInverterPowerL3.Text = "Multi AC Inverter Power L3"
        'lblMultiAcSourcePowerL3
        Me.lblMultiAcSourcePowerL3.AutoSize = True
        Me.lblMultiAcSourcePowerL3.Location = New System.Drawing.Point(8, 48)
        Me.lblMultiAcSourcePowerL3.Name = "lblMultiAcSourcePowerL3"
        Me.lblMultiAcSourcePowerL3.Text = "Multi AC Source Power L3"
        'lblMultiPhaseAcSourceVolts_L3
        Me.lblMultiPhaseAcSourceVolts_L3.AutoSize = True
        Me.lblMultiPhaseAcSourceVolts_L3.Location = New System.Drawing.Point(8, 98)
        Me.lblMultiPhaseAcSourceVolts_L3.Name = "lblMultiPhaseAcSourceVolts_L3"
        Me.lblMultiPhaseAcSourceVolts_L3.Text = "Multi Phase AC Source Volts L3"
        'lblMultiPhaseLoadAcVolts_L3
        Me.lblMultiPhaseLoadAcVolts_L3.AutoSize = True
        Me.lblMultiPhaseLoadAcVolts_L3.Location = New System.Drawing.Point(8, 123)
        Me.lblMultiPhaseLoadAcVolts_L3.Name = "lblMultiPhaseLoadAcVolts_L3"
        Me.lblMultiPhaseLoadAcVolts_L3.Text = "Multi Phase Load AC Volts L3"
        'tbMultiPhaseAcSourceVolts_L3
        Me.tbMultiPhaseAcSourceVolts_L3.Location = New System.Drawing.Point(216, 95)
        Me.tbMultiPhaseAcSourceVolts_L3.Name = "tbMultiPhaseAcSourceVolts_L3"
        Me.tbMultiPhaseAcSourceVolts_L3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseAcSourceVolts_L3.TabIndex = 8
        'tbMultiPhaseLoadAcVolts_L3
        Me.tbMultiPhaseLoadAcVolts_L3.Location = New System.Drawing.Point(216, 120)
        Me.tbMultiPhaseLoadAcVolts_L3.Name = "tbMultiPhaseLoadAcVolts_L3"
        Me.tbMultiPhaseLoadAcVolts_L3.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseLoadAcVolts_L3.TabIndex = 9
        'gbMultiPhaseAcSolarL2
        Me.gbMultiPhaseAcSolarL2.Controls.Add(Me.tbMultiAcCoupledTargetPowerL2)
        Me.gbMultiPhaseAcSolarL2.Controls.Add(Me.tbMultiAcCoupledPercentL2)
        Me.gbMultiPhaseAcSolarL2.Controls.Add(Me.tbMultiAcCoupledTotalPowerL2)
        Me.gbMultiPhaseAcSolarL2.Location = New System.Drawing.Point(3, 152)
        Me.gbMultiPhaseAcSolarL2.Name = "gbMultiPhaseAcSolarL2"
        Me.gbMultiPhaseAcSolarL2.Size = New System.Drawing.Size(184, 98)
        Me.gbMultiPhaseAcSolarL2.TabIndex = 6
        Me.gbMultiPhaseAcSolarL2.Text = "Multi Phase AC Solar L2"
        'tbMultiAcCoupledTargetPowerL2
        Me.tbMultiAcCoupledTargetPowerL2.Location = New System.Drawing.Point(8, 20)
        Me.tbMultiAcCoupledTargetPowerL2.Name = "tbMultiAcCoupledTargetPowerL2"
        Me.tbMultiAcCoupledTargetPowerL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTargetPowerL2.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTargetPowerL2, "Multi AC Coupled Target Power L2")
        'tbMultiAcCoupledPercentL2
        Me.tbMultiAcCoupledPercentL2.Location = New System.Drawing.Point(8, 45)
        Me.tbMultiAcCoupledPercentL2.Name = "tbMultiAcCoupledPercentL2"
        Me.tbMultiAcCoupledPercentL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledPercentL2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledPercentL2, "Multi AC Coupled % L2")
        'tbMultiAcCoupledTotalPowerL2
        Me.tbMultiAcCoupledTotalPowerL2.Location = New System.Drawing.Point(8, 70)
        Me.tbMultiAcCoupledTotalPowerL2.Name = "tbMultiAcCoupledTotalPowerL2"
        Me.tbMultiAcCoupledTotalPowerL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTotalPowerL2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTotalPowerL2, "Multi AC Coupled Total Power L2")
        'gbMultiPhaseAcL2
        Me.gbMultiPhaseAcL2.Controls.Add(Me.tbMultiAcInverterPowerL2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.tbMultiAcSourcePowerL2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.lblMultiLoadPowerL2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.tbMultiLoadPowerL2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.lblMultiAcInverterPowerL2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.lblMultiAcSourcePowerL2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.lblMultiPhaseLoadAcVolts_L2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.tbMultiPhaseLoadAcVolts_L2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.lblMultiPhaseAcSourceVolts_L2)
        Me.gbMultiPhaseAcL2.Controls.Add(Me.tbMultiPhaseAcSourceVolts_L2)
        Me.gbMultiPhaseAcL2.Location = New System.Drawing.Point(3, 279)
        Me.gbMultiPhaseAcL2.Name = "gbMultiPhaseAcL2"
        Me.gbMultiPhaseAcL2.Size = New System.Drawing.Size(314, 148)
        Me.gbMultiPhaseAcL2.TabIndex = 7
        Me.gbMultiPhaseAcL2.Text = "Multi Phase AC L2"
        'tbMultiAcInverterPowerL2
        Me.tbMultiAcInverterPowerL2.Location = New System.Drawing.Point(216, 20)
        Me.tbMultiAcInverterPowerL2.Name = "tbMultiAcInverterPowerL2"
        Me.tbMultiAcInverterPowerL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcInverterPowerL2.TabIndex = 0
        'tbMultiAcSourcePowerL2
        Me.tbMultiAcSourcePowerL2.Location = New System.Drawing.Point(216, 45)
        Me.tbMultiAcSourcePowerL2.Name = "tbMultiAcSourcePowerL2"
        Me.tbMultiAcSourcePowerL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcSourcePowerL2.TabIndex = 1
        'lblMultiLoadPowerL2
        Me.lblMultiLoadPowerL2.AutoSize = True
        Me.lblMultiLoadPowerL2.Location = New System.Drawing.Point(8, 73)
        Me.lblMultiLoadPowerL2.Name = "lblMultiLoadPowerL2"
        Me.lblMultiLoadPowerL2.Text = "Multi Load Power L2"
        'tbMultiLoadPowerL2
        Me.tbMultiLoadPowerL2.Location = New System.Drawing.Point(216, 70)
        Me.tbMultiLoadPowerL2.Name = "tbMultiLoadPowerL2"
        Me.tbMultiLoadPowerL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiLoadPowerL2.TabIndex = 3
        'lblMultiAcInverterPowerL2
        Me.lblMultiAcInverterPowerL2.AutoSize = True
        Me.lblMultiAcInverterPowerL2.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiAcInverterPowerL2.Name = "lblMultiAcInverterPowerL2"
        Me.lblMultiAcInverterPowerL2.Text = "Multi AC Inverter Power L2"
        'lblMultiAcSourcePowerL2
        Me.lblMultiAcSourcePowerL2.AutoSize = True
        Me.lblMultiAcSourcePowerL2.Location = New System.Drawing.Point(8, 48)
        Me.lblMultiAcSourcePowerL2.Name = "lblMultiAcSourcePowerL2"
        Me.lblMultiAcSourcePowerL2.Text = "Multi AC Source Power L2"
        'lblMultiPhaseLoadAcVolts_L2
        Me.lblMultiPhaseLoadAcVolts_L2.AutoSize = True
        Me.lblMultiPhaseLoadAcVolts_L2.Location = New System.Drawing.Point(8, 98)
        Me.lblMultiPhaseLoadAcVolts_L2.Name = "lblMultiPhaseLoadAcVolts_L2"
        Me.lblMultiPhaseLoadAcVolts_L2.Text = "Multi Phase Load AC Volts L2"
        'tbMultiPhaseLoadAcVolts_L2
        Me.tbMultiPhaseLoadAcVolts_L2.Location = New System.Drawing.Point(216, 95)
        Me.tbMultiPhaseLoadAcVolts_L2.Name = "tbMultiPhaseLoadAcVolts_L2"
        Me.tbMultiPhaseLoadAcVolts_L2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseLoadAcVolts_L2.TabIndex = 7
        'lblMultiPhaseAcSourceVolts_L2
        Me.lblMultiPhaseAcSourceVolts_L2.AutoSize = True
        Me.lblMultiPhaseAcSourceVolts_L2.Location = New System.Drawing.Point(8, 123)
        Me.lblMultiPhaseAcSourceVolts_L2.Name = "lblMultiPhaseAcSourceVolts_L2"
        Me.lblMultiPhaseAcSourceVolts_L2.Text = "Multi Phase AC Source Volts L2"
        'tbMultiPhaseAcSourceVolts_L2
        Me.tbMultiPhaseAcSourceVolts_L2.Location = New System.Drawing.Point(216, 120)
        Me.tbMultiPhaseAcSourceVolts_L2.Name = "tbMultiPhaseAcSourceVolts_L2"
        Me.tbMultiPhaseAcSourceVolts_L2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseAcSourceVolts_L2.TabIndex = 9
        'gbMultiPhaseAcSolarL1
        Me.gbMultiPhaseAcSolarL1.Controls.Add(Me.lblMultiAcCoupledPercentL1)
        Me.gbMultiPhaseAcSolarL1.Controls.Add(Me.tbMultiAcCoupledPercentL1)
        Me.gbMultiPhaseAcSolarL1.Controls.Add(Me.tbMultiAcCoupledTargetPowerL1)
        Me.gbMultiPhaseAcSolarL1.Controls.Add(Me.lblMultiAcCoupledTotalPowerL1)
        Me.gbMultiPhaseAcSolarL1.Controls.Add(Me.tbMultiAcCoupledTotalPowerL1)
        Me.gbMultiPhaseAcSolarL1.Location = New System.Drawing.Point(317, 365)
        Me.gbMultiPhaseAcSolarL1.Name = "gbMultiPhaseAcSolarL1"
        Me.gbMultiPhaseAcSolarL1.Size = New System.Drawing.Size(321, 98)
        Me.gbMultiPhaseAcSolarL1.TabIndex = 8
        Me.gbMultiPhaseAcSolarL1.Text = "Multi Phase AC Solar L1"
        'lblMultiAcCoupledPercentL1
        Me.lblMultiAcCoupledPercentL1.AutoSize = True
        Me.lblMultiAcCoupledPercentL1.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiAcCoupledPercentL1.Name = "lblMultiAcCoupledPercentL1"
        Me.lblMultiAcCoupledPercentL1.Text = "Multi AC Coupled % L1"
        'tbMultiAcCoupledPercentL1
        Me.tbMultiAcCoupledPercentL1.Location = New System.Drawing.Point(223, 20)
        Me.tbMultiAcCoupledPercentL1.Name = "tbMultiAcCoupledPercentL1"
        Me.tbMultiAcCoupledPercentL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledPercentL1.TabIndex = 1
        'tbMultiAcCoupledTargetPowerL1
        Me.tbMultiAcCoupledTargetPowerL1.Location = New System.Drawing.Point(8, 45)
        Me.tbMultiAcCoupledTargetPowerL1.Name = "tbMultiAcCoupledTargetPowerL1"
        Me.tbMultiAcCoupledTargetPowerL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTargetPowerL1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTargetPowerL1, "Multi AC Coupled Target Power L1")
        'lblMultiAcCoupledTotalPowerL1
        Me.lblMultiAcCoupledTotalPowerL1.AutoSize = True
        Me.lblMultiAcCoupledTotalPowerL1.Location = New System.Drawing.Point(8, 73)
        Me.lblMultiAcCoupledTotalPowerL1.Name = "lblMultiAcCoupledTotalPowerL1"
        Me.lblMultiAcCoupledTotalPowerL1.Text = "Multi AC Coupled Total Power L1"
        'tbMultiAcCoupledTotalPowerL1
        Me.tbMultiAcCoupledTotalPowerL1.Location = New System.Drawing.Point(223, 70)
        Me.tbMultiAcCoupledTotalPowerL1.Name = "tbMultiAcCoupledTotalPowerL1"
        Me.tbMultiAcCoupledTotalPowerL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTotalPowerL1.TabIndex = 4
        'gbMultiPhaseAcL1
        Me.gbMultiPhaseAcL1.Controls.Add(Me.lblMultiLoadPowerL1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.tbMultiLoadPowerL1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.tbMultiACInverterPowerL1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.lblMultiACSourcePowerL1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.tbMultiACSourcePowerL1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.lblMultiACInverterPowerL1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.tbMultiPhaseAcSourceVolts_L1)
        Me.gbMultiPhaseAcL1.Controls.Add(Me.tbMultiPhaseLoadAcVolts_L1)
        Me.gbMultiPhaseAcL1.Location = New System.Drawing.Point(638, 365)
        Me.gbMultiPhaseAcL1.Name = "gbMultiPhaseAcL1"
        Me.gbMultiPhaseAcL1.Size = New System.Drawing.Size(288, 148)
        Me.gbMultiPhaseAcL1.TabIndex = 9
        Me.gbMultiPhaseAcL1.Text = "Multi Phase AC L1"
        'lblMultiLoadPowerL1
        Me.lblMultiLoadPowerL1.AutoSize = True
        Me.lblMultiLoadPowerL1.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiLoadPowerL1.Name = "lblMultiLoadPowerL1"
        Me.lblMultiLoadPowerL1.Text = "Multi Load Power L1"
        'tbMultiLoadPowerL1
        Me.tbMultiLoadPowerL1.Location = New System.Drawing.Point(190, 20)
        Me.tbMultiLoadPowerL1.Name = "tbMultiLoadPowerL1"
        Me.tbMultiLoadPowerL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiLoadPowerL1.TabIndex = 1
        'tbMultiACInverterPowerL1
        Me.tbMultiACInverterPowerL1.Location = New System.Drawing.Point(190, 45)
        Me.tbMultiACInverterPowerL1.Name = "tbMultiACInverterPowerL1"
        Me.tbMultiACInverterPowerL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiACInverterPowerL1.TabIndex = 2
        'lblMultiACSourcePowerL1
        Me.lblMultiACSourcePowerL1.AutoSize = True
        Me.lblMultiACSourcePowerL1.Location = New System.Drawing.Point(8, 73)
        Me.lblMultiACSourcePowerL1.Name = "lblMultiACSourcePowerL1"
        Me.lblMultiACSourcePowerL1.Text = "Multi AC Source Power L1"
        'tbMultiACSourcePowerL1
        Me.tbMultiACSourcePowerL1.Location = New System.Drawing.Point(190, 70)
        Me.tbMultiACSourcePowerL1.Name = "tbMultiACSourcePowerL1"
        Me.tbMultiACSourcePowerL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiACSourcePowerL1.TabIndex = 4
        'lblMultiACInverterPowerL1
        Me.lblMultiACInverterPowerL1.AutoSize = True
        Me.lblMultiACInverterPowerL1.Location = New System.Drawing.Point(8, 48)
        Me.lblMultiACInverterPowerL1.Name = "lblMultiACInverterPowerL1"
        Me.lblMultiACInverterPowerL1.Text = "Multi AC Inverter Power L1"
        'tbMultiPhaseAcSourceVolts_L1
        Me.tbMultiPhaseAcSourceVolts_L1.Location = New System.Drawing.Point(8, 95)
        Me.tbMultiPhaseAcSourceVolts_L1.Name = "tbMultiPhaseAcSourceVolts_L1"
        Me.tbMultiPhaseAcSourceVolts_L1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseAcSourceVolts_L1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.tbMultiPhaseAcSourceVolts_L1, "Multi Phase AC Source Volts L1")
        'tbMultiPhaseLoadAcVolts_L1
        Me.tbMultiPhaseLoadAcVolts_L1.Location = New System.Drawing.Point(8, 120)
        Me.tbMultiPhaseLoadAcVolts_L1.Name = "tbMultiPhaseLoadAcVolts_L1"
        Me.tbMultiPhaseLoadAcVolts_L1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiPhaseLoadAcVolts_L1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.tbMultiPhaseLoadAcVolts_L1, "Multi Phase Load AC Volts L1")
        'gbMultiPhaseACSolarTotal
        Me.gbMultiPhaseACSolarTotal.Controls.Add(Me.lblMultiAcCoupledCapacityTotal)
        Me.gbMultiPhaseACSolarTotal.Controls.Add(Me.tbMultiAcCoupledTotalCapacity)
        Me.gbMultiPhaseACSolarTotal.Controls.Add(Me.tbMultiAcCoupledTotalPowerTotal)
        Me.gbMultiPhaseACSolarTotal.Location = New System.Drawing.Point(3, 433)
        Me.gbMultiPhaseACSolarTotal.Name = "gbMultiPhaseACSolarTotal"
        Me.gbMultiPhaseACSolarTotal.Size = New System.Drawing.Size(225, 91)
        Me.gbMultiPhaseACSolarTotal.TabIndex = 10
        Me.gbMultiPhaseACSolarTotal.Text = "Multi Phase AC Solar Total"
        'lblMultiAcCoupledCapacityTotal
        Me.lblMultiAcCoupledCapacityTotal.AutoSize = True
        Me.lblMultiAcCoupledCapacityTotal.Location = New System.Drawing.Point(8, 20)
        Me.lblMultiAcCoupledCapacityTotal.Name = "lblMultiAcCoupledCapacityTotal"
        Me.lblMultiAcCoupledCapacityTotal.Text = "Multi AC Coupled Capacity Total"
        'tbMultiAcCoupledTotalCapacity
        Me.tbMultiAcCoupledTotalCapacity.Location = New System.Drawing.Point(8, 38)
        Me.tbMultiAcCoupledTotalCapacity.Name = "tbMultiAcCoupledTotalCapacity"
        Me.tbMultiAcCoupledTotalCapacity.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTotalCapacity.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTotalCapacity, "Multi AC Coupled Total Capacity")
        'tbMultiAcCoupledTotalPowerTotal
        Me.tbMultiAcCoupledTotalPowerTotal.Location = New System.Drawing.Point(8, 63)
        Me.tbMultiAcCoupledTotalPowerTotal.Name = "tbMultiAcCoupledTotalPowerTotal"
        Me.tbMultiAcCoupledTotalPowerTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcCoupledTotalPowerTotal.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiAcCoupledTotalPowerTotal, "Multi AC Coupled Total Power Total")
        'gbMultiPhaseAcTotal
        Me.gbMultiPhaseAcTotal.Controls.Add(Me.tbMultiACInverterPowerTotal)
        Me.gbMultiPhaseAcTotal.Controls.Add(Me.tbMultiACSourcePowerTotal)
        Me.gbMultiPhaseAcTotal.Controls.Add(Me.tbMultiLoadPowerTotal)
        Me.gbMultiPhaseAcTotal.Location = New System.Drawing.Point(228, 469)
        Me.gbMultiPhaseAcTotal.Name = "gbMultiPhaseAcTotal"
        Me.gbMultiPhaseAcTotal.Size = New System.Drawing.Size(164, 98)
        Me.gbMultiPhaseAcTotal.TabIndex = 11
        Me.gbMultiPhaseAcTotal.Text = "Multi Phase AC Total"
        'tbMultiACInverterPowerTotal
        Me.tbMultiACInverterPowerTotal.Location = New System.Drawing.Point(8, 20)
        Me.tbMultiACInverterPowerTotal.Name = "tbMultiACInverterPowerTotal"
        Me.tbMultiACInverterPowerTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiACInverterPowerTotal.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMultiACInverterPowerTotal, "Multi AC Inverter Power Total")
        'tbMultiACSourcePowerTotal
        Me.tbMultiACSourcePowerTotal.Location = New System.Drawing.Point(8, 45)
        Me.tbMultiACSourcePowerTotal.Name = "tbMultiACSourcePowerTotal"
        Me.tbMultiACSourcePowerTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiACSourcePowerTotal.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbMultiACSourcePowerTotal, "Multi AC Source Power Total")
        'tbMultiLoadPowerTotal
        Me.tbMultiLoadPowerTotal.Location = New System.Drawing.Point(8, 70)
        Me.tbMultiLoadPowerTotal.Name = "tbMultiLoadPowerTotal"
        Me.tbMultiLoadPowerTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiLoadPowerTotal.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiLoadPowerTotal, "Multi Load Power Total")
        'gbMultiPhaseDcTotal
        Me.gbMultiPhaseDcTotal.Controls.Add(Me.lblMultiDCSolarTotal)
        Me.gbMultiPhaseDcTotal.Controls.Add(Me.tbMultiDCSolarPowerTotal)
        Me.gbMultiPhaseDcTotal.Controls.Add(Me.tbMultiDCSolarAmpsTotal)
        Me.gbMultiPhaseDcTotal.Controls.Add(Me.tbMultiBatteryCurrentTotal)
        Me.gbMultiPhaseDcTotal.Location = New System.Drawing.Point(392, 469)
        Me.gbMultiPhaseDcTotal.Name = "gbMultiPhaseDcTotal"
        Me.gbMultiPhaseDcTotal.Size = New System.Drawing.Size(164, 116)
        Me.gbMultiPhaseDcTotal.TabIndex = 12
        Me.gbMultiPhaseDcTotal.Text = "Multi Phase DC Total"
        'lblMultiDCSolarTotal
        Me.lblMultiDCSolarTotal.AutoSize = True
        Me.lblMultiDCSolarTotal.Location = New System.Drawing.Point(8, 20)
        Me.lblMultiDCSolarTotal.Name = "lblMultiDCSolarTotal"
        Me.lblMultiDCSolarTotal.Text = "Multi DC Solar Total"
        'tbMultiDCSolarPowerTotal
        Me.tbMultiDCSolarPowerTotal.Location = New System.Drawing.Point(8, 38)
        Me.tbMultiDCSolarPowerTotal.Name = "tbMultiDCSolarPowerTotal"
        Me.tbMultiDCSolarPowerTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarPowerTotal.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarPowerTotal, "Multi DC Solar Power Total")
        'tbMultiDCSolarAmpsTotal
        Me.tbMultiDCSolarAmpsTotal.Location = New System.Drawing.Point(8, 63)
        Me.tbMultiDCSolarAmpsTotal.Name = "tbMultiDCSolarAmpsTotal"
        Me.tbMultiDCSolarAmpsTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarAmpsTotal.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarAmpsTotal, "Multi DC Solar Amps Total")
        'tbMultiBatteryCurrentTotal
        Me.tbMultiBatteryCurrentTotal.Location = New System.Drawing.Point(8, 88)
        Me.tbMultiBatteryCurrentTotal.Name = "tbMultiBatteryCurrentTotal"
        Me.tbMultiBatteryCurrentTotal.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryCurrentTotal.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbMultiBatteryCurrentTotal, "Multi Battery Current Total")
        'cbAdvancedMultiPhaseThreePhaseACSourceBalanced
        Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Items.AddRange(New Object() {"Disabled", "Balanced within 10%", "Balanced within 5%"})
        Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Location = New System.Drawing.Point(318, 3)
        Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Name = "cbAdvancedMultiPhaseThreePhaseACSourceBalanced"
        Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced.Size = New System.Drawing.Size(145, 21)
        Me.cbAdvancedMultiPhaseThreePhaseACSourceBalanced.TabIndex = 13
        'gbMultiPhaseDCL1
        Me.gbMultiPhaseDCL1.Controls.Add(Me.lblMultiBatteryCurrentL1)
        Me.gbMultiPhaseDCL1.Controls.Add(Me.tbMultiBatteryCurrentL1)
        Me.gbMultiPhaseDCL1.Controls.Add(Me.lblMultiDCSolarL1)
        Me.gbMultiPhaseDCL1.Controls.Add(Me.tbMultiDCSolarPowerL1)
        Me.gbMultiPhaseDCL1.Controls.Add(Me.tbMultiDCSolarAmpsL1)
        Me.gbMultiPhaseDCL1.Location = New System.Drawing.Point(556, 519)
        Me.gbMultiPhaseDCL1.Name = "gbMultiPhaseDCL1"
        Me.gbMultiPhaseDCL1.Size = New System.Drawing.Size(275, 116)
        Me.gbMultiPhaseDCL1.TabIndex = 14
        Me.gbMultiPhaseDCL1.Text = "Multi Phase DCL1"
        'lblMultiBatteryCurrentL1
        Me.lblMultiBatteryCurrentL1.AutoSize = True
        Me.lblMultiBatteryCurrentL1.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiBatteryCurrentL1.Name = "lblMultiBatteryCurrentL1"
        Me.lblMultiBatteryCurrentL1.Text = "Multi Battery Current L1"
        'tbMultiBatteryCurrentL1
        Me.tbMultiBatteryCurrentL1.Location = New System.Drawing.Point(177, 20)
        Me.tbMultiBatteryCurrentL1.Name = "tbMultiBatteryCurrentL1"
        Me.tbMultiBatteryCurrentL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryCurrentL1.TabIndex = 1
        'lblMultiDCSolarL1
        Me.lblMultiDCSolarL1.AutoSize = True
        Me.lblMultiDCSolarL1.Location = New System.Drawing.Point(8, 45)
        Me.lblMultiDCSolarL1.Name = "lblMultiDCSolarL1"
        Me.lblMultiDCSolarL1.Text = "Multi DC Solar L1"
        'tbMultiDCSolarPowerL1
        Me.tbMultiDCSolarPowerL1.Location = New System.Drawing.Point(8, 63)
        Me.tbMultiDCSolarPowerL1.Name = "tbMultiDCSolarPowerL1"
        Me.tbMultiDCSolarPowerL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarPowerL1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarPowerL1, "Multi DC Solar Power L1")
        'tbMultiDCSolarAmpsL1
        Me.tbMultiDCSolarAmpsL1.Location = New System.Drawing.Point(8, 88)
        Me.tbMultiDCSolarAmpsL1.Name = "tbMultiDCSolarAmpsL1"
        Me.tbMultiDCSolarAmpsL1.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarAmpsL1.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarAmpsL1, "Multi DC Solar Amps L1")
        'gbMultiPhaseDCL2
        Me.gbMultiPhaseDCL2.Controls.Add(Me.tbMultiBatteryCurrentL2)
        Me.gbMultiPhaseDCL2.Controls.Add(Me.lblMultiBatteryCurrentL2)
        Me.gbMultiPhaseDCL2.Controls.Add(Me.lblMultiDCSolarL2)
        Me.gbMultiPhaseDCL2.Controls.Add(Me.tbMultiDCSolarPowerL2)
        Me.gbMultiPhaseDCL2.Controls.Add(Me.tbMultiDCSolarAmpsL2)
        Me.gbMultiPhaseDCL2.Location = New System.Drawing.Point(3, 573)
        Me.gbMultiPhaseDCL2.Name = "gbMultiPhaseDCL2"
        Me.gbMultiPhaseDCL2.Size = New System.Drawing.Size(275, 116)
        Me.gbMultiPhaseDCL2.TabIndex = 15
        Me.gbMultiPhaseDCL2.Text = "Multi Phase DCL2"
        'tbMultiBatteryCurrentL2
        Me.tbMultiBatteryCurrentL2.Location = New System.Drawing.Point(177, 20)
        Me.tbMultiBatteryCurrentL2.Name = "tbMultiBatteryCurrentL2"
        Me.tbMultiBatteryCurrentL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryCurrentL2.TabIndex = 0
        'lblMultiBatteryCurrentL2
        Me.lblMultiBatteryCurrentL2.AutoSize = True
        Me.lblMultiBatteryCurrentL2.Location = New System.Drawing.Point(8, 23)
        Me.lblMultiBatteryCurrentL2.Name = "lblMultiBatteryCurrentL2"
        Me.lblMultiBatteryCurrentL2.Text = "Multi Battery Current L2"
        'lblMultiDCSolarL2
        Me.lblMultiDCSolarL2.AutoSize = True
        Me.lblMultiDCSolarL2.Location = New System.Drawing.Point(8, 45)
        Me.lblMultiDCSolarL2.Name = "lblMultiDCSolarL2"
        Me.lblMultiDCSolarL2.Text = "Multi DC Solar L2"
        'tbMultiDCSolarPowerL2
        Me.tbMultiDCSolarPowerL2.Location = New System.Drawing.Point(8, 63)
        Me.tbMultiDCSolarPowerL2.Name = "tbMultiDCSolarPowerL2"
        Me.tbMultiDCSolarPowerL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarPowerL2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarPowerL2, "Multi DC Solar Power L2")
        'tbMultiDCSolarAmpsL2
        Me.tbMultiDCSolarAmpsL2.Location = New System.Drawing.Point(8, 88)
        Me.tbMultiDCSolarAmpsL2.Name = "tbMultiDCSolarAmpsL2"
        Me.tbMultiDCSolarAmpsL2.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiDCSolarAmpsL2.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.tbMultiDCSolarAmpsL2, "Multi DC Solar Amps L2")
        'gbMultiPhaseSystem
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiBatteryVoltage)
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiBatteryChargerStage)
        Me.gbMultiPhaseSystem.Controls.Add(Me.lblMultiBatteryChargerStage)
        Me.gbMultiPhaseSystem.Controls.Add(Me.lblMultiBatterySoC)
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiACSourceStatus)
        Me.gbMultiPhaseSystem.Controls.Add(Me.lblMultiACSourceStatus)
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiAcOutStatus)
        Me.gbMultiPhaseSystem.Controls.Add(Me.lblMultiAcOutStatus)
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiBatterySoC)
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiInputAcHz)
        Me.gbMultiPhaseSystem.Controls.Add(Me.tbMultiInvFreq)
        Me.gbMultiPhaseSystem.Location = New System.Drawing.Point(278, 641)
        Me.gbMultiPhaseSystem.Name = "gbMultiPhaseSystem"
        Me.gbMultiPhaseSystem.Size = New System.Drawing.Size(295, 198)
        Me.gbMultiPhaseSystem.TabIndex = 16
        Me.gbMultiPhaseSystem.Text = "Multi Phase System"
        'tbMultiBatteryVoltage
        Me.tbMultiBatteryVoltage.Location = New System.Drawing.Point(8, 20)
        Me.tbMultiBatteryVoltage.Name = "tbMultiBatteryVoltage"
        Me.tbMultiBatteryVoltage.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryVoltage.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.tbMultiBatteryVoltage, "Multi Battery Voltage")
        'tbMultiBatteryChargerStage
        Me.tbMultiBatteryChargerStage.Location = New System.Drawing.Point(197, 45)
        Me.tbMultiBatteryChargerStage.Name = "tbMultiBatteryChargerStage"
        Me.tbMultiBatteryChargerStage.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatteryChargerStage.TabIndex = 1
        'lblMultiBatteryChargerStage
        Me.lblMultiBatteryChargerStage.AutoSize = True
        Me.lblMultiBatteryChargerStage.Location = New System.Drawing.Point(8, 48)
        Me.lblMultiBatteryChargerStage.Name = "lblMultiBatteryChargerStage"
        Me.lblMultiBatteryChargerStage.Text = "Multi Battery Charger Stage"
        'lblMultiBatterySoC
        Me.lblMultiBatterySoC.AutoSize = True
        Me.lblMultiBatterySoC.Location = New System.Drawing.Point(8, 73)
        Me.lblMultiBatterySoC.Name = "lblMultiBatterySoC"
        Me.lblMultiBatterySoC.Text = "Multi Battery SoC"
        'tbMultiACSourceStatus
        Me.tbMultiACSourceStatus.Location = New System.Drawing.Point(197, 95)
        Me.tbMultiACSourceStatus.Name = "tbMultiACSourceStatus"
        Me.tbMultiACSourceStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiACSourceStatus.TabIndex = 4
        'lblMultiACSourceStatus
        Me.lblMultiACSourceStatus.AutoSize = True
        Me.lblMultiACSourceStatus.Location = New System.Drawing.Point(8, 98)
        Me.lblMultiACSourceStatus.Name = "lblMultiACSourceStatus"
        Me.lblMultiACSourceStatus.Text = "Multi AC Source Status"
        'tbMultiAcOutStatus
        Me.tbMultiAcOutStatus.Location = New System.Drawing.Point(197, 120)
        Me.tbMultiAcOutStatus.Name = "tbMultiAcOutStatus"
        Me.tbMultiAcOutStatus.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiAcOutStatus.TabIndex = 6
        'lblMultiAcOutStatus
        Me.lblMultiAcOutStatus.AutoSize = True
        Me.lblMultiAcOutStatus.Location = New System.Drawing.Point(8, 123)
        Me.lblMultiAcOutStatus.Name = "lblMultiAcOutStatus"
        Me.lblMultiAcOutStatus.Text = "Multi AC Out Status"
        'tbMultiBatterySoC
        Me.tbMultiBatterySoC.Location = New System.Drawing.Point(197, 70)
        Me.tbMultiBatterySoC.Name = "tbMultiBatterySoC"
        Me.tbMultiBatterySoC.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiBatterySoC.TabIndex = 8
        'tbMultiInputAcHz
        Me.tbMultiInputAcHz.Location = New System.Drawing.Point(8, 145)
        Me.tbMultiInputAcHz.Name = "tbMultiInputAcHz"
        Me.tbMultiInputAcHz.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiInputAcHz.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.tbMultiInputAcHz, "Multi Input AC Hz")
        'tbMultiInvFreq
        Me.tbMultiInvFreq.Location = New System.Drawing.Point(8, 170)
        Me.tbMultiInvFreq.Name = "tbMultiInvFreq"
        Me.tbMultiInvFreq.Size = New System.Drawing.Size(90, 20)
        Me.tbMultiInvFreq.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.tbMultiInvFreq, "Multi Inv Freq")
        'lblAdvancedMultiPhaseThreePhaseACSourceBalanced
        Me.lblAdvancedMultiPhaseThreePhaseACSourceBalanced.AutoSize = True
        Me.lblAdvancedMultiPhaseThreePhaseACSourceBalanced.Location = New System.Drawing.Point(3, 7)
        Me.lblAdvancedMultiPhaseThreePhaseACSourceBalanced.Name = "lblAdvancedMultiPhaseThreePhaseACSourceBalanced"
        Me.lblAdvancedMultiPhaseThreePhaseACSourceBalanced.Text = "Advanced Multi Phase Three Phase AC Source Balanced"
        Me.gbMultiPhaseSystem.ResumeLayout(False)
        Me.gbMultiPhaseSystem.PerformLayout()
        Me.gbMultiPhaseDCL2.ResumeLayout(False)
        Me.gbMultiPhaseDCL2.PerformLayout()
        Me.gbMultiPhaseDCL1.ResumeLayout(False)
        Me.gbMultiPhaseDCL1.PerformLayout()
        Me.gbMultiPhaseDcTotal.ResumeLayout(False)
        Me.gbMultiPhaseDcTotal.PerformLayout()
        Me.gbMultiPhaseAcTotal.ResumeLayout(False)
        Me.gbMultiPhaseAcTotal.PerformLayout()
        Me.gbMultiPhaseACSolarTotal.ResumeLayout(False)
        Me.gbMultiPhaseACSolarTotal.PerformLayout()
        Me.gbMultiPhaseAcL1.ResumeLayout(False)
        Me.gbMultiPhaseAcL1.PerformLayout()
        Me.gbMultiPhaseAcSolarL1.ResumeLayout(False)
        Me.gbMultiPhaseAcSolarL1.PerformLayout()
        Me.gbMultiPhaseAcL2.ResumeLayout(False)
        Me.gbMultiPhaseAcL2.PerformLayout()
        Me.gbMultiPhaseAcSolarL2.ResumeLayout(False)
        Me.gbMultiPhaseAcSolarL2.PerformLayout()
        Me.gbMultiPhaseAcL3.ResumeLayout(False)
        Me.gbMultiPhaseAcL3.PerformLayout()
        Me.gbMultiPhaseAcSolarL3.ResumeLayout(False)
        Me.gbMultiPhaseAcSolarL3.PerformLayout()
        Me.gbMultiPhaseAcL4.ResumeLayout(False)
        Me.gbMultiPhaseAcL4.PerformLayout()
        Me.gbMultiPhaseAcSolarL4.ResumeLayout(False)
        Me.gbMultiPhaseAcSolarL4.PerformLayout()
        Me.gbMultiPhaseDCL3.ResumeLayout(False)
        Me.gbMultiPhaseDCL3.PerformLayout()
        Me.gbMultiPhaseDCL4.ResumeLayout(False)
        Me.gbMultiPhaseDCL4.PerformLayout()
        Me.tabMultiPhase.ResumeLayout(False)
        Me.tabMultiPhase.PerformLayout()
    End Sub

    ''' <summary>
    ''' Creates and places the controls of the tabRAndDOnlyMode page.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeTabRAndDOnlyMode()
        Me.tabRAndDOnlyMode.SuspendLayout()
        Me.gbOpLength.SuspendLayout()
        'tabRAndDOnlyMode
        Me.tabRAndDOnlyMode.AutoScroll = True
        Me.tabRAndDOnlyMode.Controls.Add(Me.btnStopStartComms)
        Me.tabRAndDOnlyMode.Controls.Add(Me.btnCommsSystemPerformanceLaunch)
        Me.tabRAndDOnlyMode.Controls.Add(Me.nudFactoryPasscode)
        Me.tabRAndDOnlyMode.Controls.Add(Me.chkFactoryPasscode)
        Me.tabRAndDOnlyMode.Controls.Add(Me.nudMainFormTimer)
        Me.tabRAndDOnlyMode.Controls.Add(Me.gbOpLength)
        Me.tabRAndDOnlyMode.Controls.Add(Me.btnDebugWrite)
        Me.tabRAndDOnlyMode.Controls.Add(Me.cbAlwaysAllowKaco)
        Me.tabRAndDOnlyMode.Controls.Add(Me.cbUseDebugMemory)
        Me.tabRAndDOnlyMode.Controls.Add(Me.nudAddressPerBlock)
        Me.tabRAndDOnlyMode.Controls.Add(Me.nudNumberOfBlocks)
        Me.tabRAndDOnlyMode.Controls.Add(Me.rbDiaplayDebugInDecimal)
        Me.tabRAndDOnlyMode.Controls.Add(Me.rbDiaplayDebugInHex)
        Me.tabRAndDOnlyMode.Controls.Add(Me.rtbDebugDataWindow)
        Me.tabRAndDOnlyMode.Controls.Add(Me.tbStartAddress)
        Me.tabRAndDOnlyMode.Controls.Add(Me.tbWriteAddress)
        Me.tabRAndDOnlyMode.Controls.Add(Me.tbWriteData)
        Me.tabRAndDOnlyMode.Controls.Add(Me.lblDecimalPlacesInRDMode)
        Me.tabRAndDOnlyMode.Controls.Add(Me.nudDecimalPlacesInRDMode)
        Me.tabRAndDOnlyMode.Controls.Add(Me.rbDisplayDebugInDecimalSigned)
        Me.tabRAndDOnlyMode.Controls.Add(Me.btnEnablePowerControlMode)
        Me.tabRAndDOnlyMode.Controls.Add(Me.btnDisablePowerControlMode)
        Me.tabRAndDOnlyMode.Location = New System.Drawing.Point(4, 22)
        Me.tabRAndDOnlyMode.Name = "tabRAndDOnlyMode"
        Me.tabRAndDOnlyMode.Size = New System.Drawing.Size(992, 628)
        Me.tabRAndDOnlyMode.Text = "R&D"
        'btnStopStartComms
        Me.btnStopStartComms.Location = New System.Drawing.Point(3, 3)
        Me.btnStopStartComms.Name = "btnStopStartComms"
        Me.btnStopStartComms.Size = New System.Drawing.Size(124, 23)
        Me.btnStopStartComms.TabIndex = 0
        Me.btnStopStartComms.Text = "Stop Start Comms"
        'btnCommsSystemPerformanceLaunch
        Me.btnCommsSystemPerformanceLaunch.Location = New System.Drawing.Point(84, 55)
        Me.btnCommsSystemPerformanceLaunch.Name = "btnCommsSystemPerformanceLaunch"
        Me.btnCommsSystemPerformanceLaunch.Size = New System.Drawing.Size(124, 23)
        Me.btnCommsSystemPerformanceLaunch.TabIndex = 18
        Me.btnCommsSystemPerformanceLaunch.Text = "Comms Performance"
        'nudFactoryPasscode
        Me.nudFactoryPasscode.Location = New System.Drawing.Point(3, 31)
        Me.nudFactoryPasscode.Maximum = 65535D
        Me.nudFactoryPasscode.Name = "nudFactoryPasscode"
        Me.nudFactoryPasscode.Size = New System.Drawing.Size(75, 20)
        Me.nudFactoryPasscode.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.nudFactoryPasscode, "Factory Passcode")
        'chkFactoryPasscode
        Me.chkFactoryPasscode.AutoSize = True
        Me.chkFactoryPasscode.Location = New System.Drawing.Point(84, 32)
        Me.chkFactoryPasscode.Name = "chkFactoryPasscode"
        Me.chkFactoryPasscode.TabIndex = 2
        Me.chkFactoryPasscode.Text = "Factory Passcode"
        'nudMainFormTimer
        Me.nudMainFormTimer.Location = New System.Drawing.Point(3, 56)
        Me.nudMainFormTimer.Maximum = 10000D
        Me.nudMainFormTimer.Minimum = 1D
        Me.nudMainFormTimer.Name = "nudMainFormTimer"
        Me.nudMainFormTimer.Value = 125D
        Me.nudMainFormTimer.Size = New System.Drawing.Size(75, 20)
        Me.nudMainFormTimer.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.nudMainFormTimer, "Main Form Timer")
        'gbOpLength
        Me.gbOpLength.Controls.Add(Me.rbDebugDwordOdd)
        Me.gbOpLength.Controls.Add(Me.rbDebugDWordEven)
        Me.gbOpLength.Controls.Add(Me.rbDebugWord)
        Me.gbOpLength.Location = New System.Drawing.Point(634, 3)
        Me.gbOpLength.Name = "gbOpLength"
        Me.gbOpLength.Size = New System.Drawing.Size(245, 89)
        Me.gbOpLength.TabIndex = 4
        Me.gbOpLength.Text = "Op Length"
        'rbDebugDwordOdd
        Me.rbDebugDwordOdd.AutoSize = True
        Me.rbDebugDwordOdd.Location = New System.Drawing.Point(8, 20)
        Me.rbDebugDwordOdd.Name = "rbDebugDwordOdd"
        Me.rbDebugDwordOdd.TabIndex = 0
        Me.rbDebugDwordOdd.Text = "Debug Dword Odd"
        'rbDebugDWordEven
        Me.rbDebugDWordEven.AutoSize = True
        Me.rbDebugDWordEven.Location = New System.Drawing.Point(8, 42)
        Me.rbDebugDWordEven.Name = "rbDebugDWordEven"
        Me.rbDebugDWordEven.TabIndex = 1
        Me.rbDebugDWordEven.Text = "Debug D Word Even"
        'rbDebugWord
        Me.rbDebugWord.AutoSize = True
        Me.rbDebugWord.Checked = True
        Me.rbDebugWord.Location = New System.Drawing.Point(8, 64)
        Me.rbDebugWord.Name = "rbDebugWord"
        Me.rbDebugWord.TabIndex = 2
        Me.rbDebugWord.TabStop = True
        Me.rbDebugWord.Text = "Debug Word"
        'btnDebugWrite
        Me.btnDebugWrite.Location = New System.Drawing.Point(3, 81)
        Me.btnDebugWrite.Name = "btnDebugWrite"
        Me.btnDebugWrite.Size = New System.Drawing.Size(91, 23)
        Me.btnDebugWrite.TabIndex = 5
        Me.btnDebugWrite.Text = "Debug Write"
        'cbAlwaysAllowKaco
        Me.cbAlwaysAllowKaco.AutoSize = True
        Me.cbAlwaysAllowKaco.Location = New System.Drawing.Point(3, 109)
        Me.cbAlwaysAllowKaco.Name = "cbAlwaysAllowKaco"
        Me.cbAlwaysAllowKaco.TabIndex = 6
        Me.cbAlwaysAllowKaco.Text = "Always Allow AC Coupled"
        'cbUseDebugMemory
        Me.cbUseDebugMemory.AutoSize = True
        Me.cbUseDebugMemory.Location = New System.Drawing.Point(3, 131)
        Me.cbUseDebugMemory.Name = "cbUseDebugMemory"
        Me.cbUseDebugMemory.TabIndex = 7
        Me.cbUseDebugMemory.Text = "Use Debug Memory"
        'nudAddressPerBlock
        Me.nudAddressPerBlock.Location = New System.Drawing.Point(3, 153)
        Me.nudAddressPerBlock.Maximum = 256D
        Me.nudAddressPerBlock.Minimum = 1D
        Me.nudAddressPerBlock.Name = "nudAddressPerBlock"
        Me.nudAddressPerBlock.Size = New System.Drawing.Size(75, 20)
        Me.nudAddressPerBlock.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.nudAddressPerBlock, "Address Per Block")
        'nudNumberOfBlocks
        Me.nudNumberOfBlocks.Location = New System.Drawing.Point(3, 178)
        Me.nudNumberOfBlocks.Maximum = 256D
        Me.nudNumberOfBlocks.Minimum = 1D
        Me.nudNumberOfBlocks.Name = "nudNumberOfBlocks"
        Me.nudNumberOfBlocks.Size = New System.Drawing.Size(75, 20)
        Me.nudNumberOfBlocks.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.nudNumberOfBlocks, "Number Of Blocks")
        'rbDiaplayDebugInDecimal
        Me.rbDiaplayDebugInDecimal.AutoSize = True
        Me.rbDiaplayDebugInDecimal.Location = New System.Drawing.Point(214, 3)
        Me.rbDiaplayDebugInDecimal.Name = "rbDiaplayDebugInDecimal"
        Me.rbDiaplayDebugInDecimal.TabIndex = 10
        Me.rbDiaplayDebugInDecimal.Text = "Display Debug In Decimal"
        'rbDiaplayDebugInHex
        Me.rbDiaplayDebugInHex.AutoSize = True
        Me.rbDiaplayDebugInHex.Location = New System.Drawing.Point(214, 25)
        Me.rbDiaplayDebugInHex.Name = "rbDiaplayDebugInHex"
        Me.rbDiaplayDebugInHex.TabIndex = 11
        Me.rbDiaplayDebugInHex.Text = "Display Debug In Hex"
        'rtbDebugDataWindow
        Me.rtbDebugDataWindow.Location = New System.Drawing.Point(214, 47)
        Me.rtbDebugDataWindow.Name = "rtbDebugDataWindow"
        Me.rtbDebugDataWindow.Size = New System.Drawing.Size(420, 160)
        Me.rtbDebugDataWindow.TabIndex = 12
        'tbStartAddress
        Me.tbStartAddress.Location = New System.Drawing.Point(214, 212)
        Me.tbStartAddress.Name = "tbStartAddress"
        Me.tbStartAddress.Size = New System.Drawing.Size(200, 20)
        Me.tbStartAddress.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.tbStartAddress, "Start Address")
        'tbWriteAddress
        Me.tbWriteAddress.Location = New System.Drawing.Point(214, 237)
        Me.tbWriteAddress.Name = "tbWriteAddress"
        Me.tbWriteAddress.Size = New System.Drawing.Size(200, 20)
        Me.tbWriteAddress.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.tbWriteAddress, "Write Address")
        'tbWriteData
        Me.tbWriteData.Location = New System.Drawing.Point(214, 262)
        Me.tbWriteData.Name = "tbWriteData"
        Me.tbWriteData.Size = New System.Drawing.Size(90, 20)
        Me.tbWriteData.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.tbWriteData, "Write Data")
        'lblDecimalPlacesInRDMode
        Me.lblDecimalPlacesInRDMode.AutoSize = True
        Me.lblDecimalPlacesInRDMode.Location = New System.Drawing.Point(214, 290)
        Me.lblDecimalPlacesInRDMode.Name = "lblDecimalPlacesInRDMode"
        Me.lblDecimalPlacesInRDMode.Text = "Decimal Places"
        'nudDecimalPlacesInRDMode
        Me.nudDecimalPlacesInRDMode.Location = New System.Drawing.Point(317, 287)
        Me.nudDecimalPlacesInRDMode.Maximum = 6D
        Me.nudDecimalPlacesInRDMode.Name = "nudDecimalPlacesInRDMode"
        Me.nudDecimalPlacesInRDMode.Size = New System.Drawing.Size(75, 20)
        Me.nudDecimalPlacesInRDMode.TabIndex = 17
        'rbDisplayDebugInDecimalSigned
        Me.rbDisplayDebugInDecimalSigned.AutoSize = True
        Me.rbDisplayDebugInDecimalSigned.Location = New System.Drawing.Point(400, 3)
        Me.rbDisplayDebugInDecimalSigned.Name = "rbDisplayDebugInDecimalSigned"
        Me.rbDisplayDebugInDecimalSigned.TabIndex = 19
        Me.rbDisplayDebugInDecimalSigned.Text = "Display Debug In Decimal Signed"
        'btnEnablePowerControlMode
        Me.btnEnablePowerControlMode.Location = New System.Drawing.Point(3, 203)
        Me.btnEnablePowerControlMode.Name = "btnEnablePowerControlMode"
        Me.btnEnablePowerControlMode.Size = New System.Drawing.Size(205, 23)
        Me.btnEnablePowerControlMode.TabIndex = 20
        Me.btnEnablePowerControlMode.Text = "Enable Power Control Mode"
        'btnDisablePowerControlMode
        Me.btnDisablePowerControlMode.Location = New System.Drawing.Point(3, 232)
        Me.btnDisablePowerControlMode.Name = "btnDisablePowerControlMode"
        Me.btnDisablePowerControlMode.Size = New System.Drawing.Size(205, 23)
        Me.btnDisablePowerControlMode.TabIndex = 21
        Me.btnDisablePowerControlMode.Text = "Disable Power Control Mode"
        Me.gbOpLength.ResumeLayout(False)
        Me.gbOpLength.PerformLayout()
        Me.tabRAndDOnlyMode.ResumeLayout(False)
        Me.tabRAndDOnlyMode.PerformLayout()
    End Sub
End Class
