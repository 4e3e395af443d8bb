' Derives limits and defaults for a setup wizard form from the chosen inverter model, battery type
' and solar options, and pushes them into numeric controls and explanatory labels.
' UpdateInverterSpecs is the hub: it fills shared fields such as Volts, MaxTransferKW,
' MinimumBatteryAH, MaxACSolar and Max25Rating. UpdateMaxGridKW, UpdateIslandingDetails,
' CheckMinBatterySize, UpdateMaxDCManagedLabel and UpdateMaxDCLabel then read those fields, so
' their results are stale until it has run for the current model. The form also computes the
' minimum configuration version the chosen options need. It refreshes the USB device lists on a
' timer, and on a right click it opens help for the visible panel.
Partial Public Class EasyStart

    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Exits without changes while the model box shows the prompt text or text that matches no
    ''' item, so every lookup below only ever receives a listed model name.
    ''' </summary>
    Private Sub UpdateInverterSpecs()

        If cbInverterModels.Text = ComboSelectText Then Exit Sub
        If ComboTextIsNotAnOption(cbInverterModels) Then Exit Sub


        NominalInverterVoltage = GetInvertersNominalBatteryVoltage(cbInverterModels.Text)
        Volts = NominalInverterVoltage

        ' For lithium managed by the grid with a module kit, Volts is handed to GetBatterySpecs
        ' instead of being scaled. Otherwise the nominal voltage is raised by 1/16, e.g. 48 V
        ' becomes 51.0 V.
        If rbLithium.Checked Then     'Manage Lithium Inverter's charge voltage if Managed by Grid
            If rbMyGrid.Checked And SelectedBatteryIsLithiumModule = True Then
                GetBatterySpecs(Volts, 0, Nothing, Nothing, Nothing, Nothing, Nothing) 'Get battery specs
            Else    'if managed by solar, user ACOS to control charge voltage.
                Volts = Volts * 1.0625
            End If
        End If


        ' This truncates to one decimal place.
        Volts = Int(Volts * 10) / 10

        MaxACSolar = GetInvertersMaxACSolar(cbInverterModels.Text)  'Max solar that can be connected to this inverter
        Max25Rating = GetInverters25DegPowerRatingInkW(cbInverterModels.Text) 'Get 25 deg power rating kW.
        Max40Rating = GetInverters40DegPowerRatingInKW(cbInverterModels.Text) 'Get 40 deg power rating kW.

        ' With a battery kit chosen, the minimum is pinned to the capacity already entered.
        ' Otherwise the per-phase minimum for the chemistry is scaled by the phase count.
        If SelectedBatteryKit <> BatteryKit.None Then
            MinimumBatteryAH = nudBattCapacity.Value
        ElseIf rbLithium.Checked Then
            MinimumBatteryAH = GetInvertersMinimumBatterySizeLithiumCustom(cbInverterModels.Text) * NumberOfPhasesInSystem
        Else
            MinimumBatteryAH = GetInvertersMinimumBatterySizeLeadAcid(cbInverterModels.Text) * NumberOfPhasesInSystem
        End If
        MaximumBatteryAH = GetInvertersMaximumBatterySize(cbInverterModels.Text) * NumberOfPhasesInSystem
        ' The total maximum is capped at 10000 Ah whatever the phase count produces.
        MaximumBatteryAH = System.Math.Min(MaximumBatteryAH, 10000)

        MaxTransferKW = GetInvertersMaxTransfer(cbInverterModels.Text) 'get Max AC pass through rating of transfer relay.

        FitNumericUpDown(nudMaxGrid, MaxTransferKW)
        ' The minimum is set before the maximum on the same control, so the range is widened or
        ' narrowed in a fixed order.
        SafelySetNudMinimum(nudBattCapacity, MinimumBatteryAH)
        SafelySetNudMaximum(nudBattCapacity, MaximumBatteryAH)

        Dim GenSizeRecommended As Single
        Volts = Int(Volts * 10) / 10    'round down the battery voltage to the nearest 10th

        ' The recommendation is 1.5 times the 25-degree rating, times PowerFactor and the
        ' generator phase count, then floored to a 0.5 step. For example, 7.3 gives Int(14.6) / 2
        ' = 7.0.
        GenSizeRecommended = GetInverters25DegPowerRatingInkW(cbInverterModels.Text) * 1.5 _
                            * PowerFactor
        GenSizeRecommended *= NumberOfPhasesInGenerator
        GenSizeRecommended = Int(GenSizeRecommended * 2) / 2   'round down to the nearest 0.5kVA

        If NumberOfPhasesInGenerator = 3 Then
            lblGenRecommended.Text = "For the " & cbInverterModels.Text & " in three phase, the recommended generator size is around " & GenSizeRecommended.ToString & " kVA."
        Else
            lblGenRecommended.Text = "For the " & cbInverterModels.Text & ", the recommended generator size is around " & GenSizeRecommended.ToString & " kVA."
        End If


        SafelySetNudValue(nudGenSize, GenSizeRecommended)


        ' The generator ceiling follows the transfer relay rating, not the inverter power rating,
        ' so the recommended size can be clipped by it.
        MaxGenSize = MaxTransferKW * PowerFactor * NumberOfPhasesInGenerator
        SafelySetNudMaximum(nudGenSize, MaxGenSize)


        '=================================================================================================
        'Set the generator low battery alarm Volts for generator based on Nominal Battery Volts of inverter
        '=================================================================================================
        SafelySetNudMinimum(nudGen_LowBatteryToStartGenNoLoad, NominalInverterVoltage * 0.825)
        SafelySetNudMinimum(nudGen_LowBatteryToStartGenFullLoad, NominalInverterVoltage * 0.825)
        SafelySetNudMaximum(nudGen_LowBatteryToStartGenNoLoad, Volts)
        SafelySetNudMaximum(nudGen_LowBatteryToStartGenFullLoad, Volts)
        '=================================================================================================
        Dim DefaultSetting_BatteryTypeList_Selection As Integer = 2
        If rbFlooded.Checked Then
            DefaultSetting_BatteryTypeList_Selection = 1
        ElseIf rbSealed.Checked Then
            DefaultSetting_BatteryTypeList_Selection = 2
        ElseIf rbLithium.Checked Then
            DefaultSetting_BatteryTypeList_Selection = 3

            ' Kit-specific columns apply only for grid-managed lithium modules. Any other lithium
            ' setup uses column 3.
            If rbMyGrid.Checked And SelectedBatteryIsLithiumModule Then

                ' LG RESU and LG Rackmount share column 5. A kit not listed here keeps the lithium
                ' column 3.
                Select Case SelectedBatteryKit
                    Case BatteryKit.LG_RESU     'LG RESU
                        DefaultSetting_BatteryTypeList_Selection = 5
                    Case BatteryKit.LG_Rackmount
                        DefaultSetting_BatteryTypeList_Selection = 5
                    Case BatteryKit.BYD 'BYD
                        DefaultSetting_BatteryTypeList_Selection = 6
                    Case BatteryKit.Sonnenschein    'sonnenchein
                        DefaultSetting_BatteryTypeList_Selection = 7
                    Case BatteryKit.ZCell    'ZCell
                        DefaultSetting_BatteryTypeList_Selection = 8
                    Case BatteryKit.Pylontech    'Pylontech
                        DefaultSetting_BatteryTypeList_Selection = 9
                    Case BatteryKit.GenZ
                        DefaultSetting_BatteryTypeList_Selection = 10
                End Select
            End If
        End If

        '=========================================================================================================
        'Set the default gen low battery alarm volts for generator operation automatic-mode
        '  Generator low battery voltage - No Load start
        Dim Vlow_Gen_off As Decimal = New Decimal(DefaultSettingsTemplate.BatterySettingDefaults(38, DefaultSetting_BatteryTypeList_Selection) * GetInvertersBatteryCellCount(cbInverterModels.Text) / 1000)
        Dim Vlow_Gen_on As Decimal = New Decimal(DefaultSettingsTemplate.BatterySettingDefaults(39, DefaultSetting_BatteryTypeList_Selection) * GetInvertersBatteryCellCount(cbInverterModels.Text) / 1000)
        ' The row 38 value goes to the no-load control and the row 39 value to the full-load
        ' control.
        SafelySetNudValue(nudGen_LowBatteryToStartGenNoLoad, Vlow_Gen_off)

        '  Generator low battery voltage - Full load start
        SafelySetNudValue(nudGen_LowBatteryToStartGenFullLoad, Vlow_Gen_on)


        ' Runs last, after every field and control above has been refreshed.
        AdjustChargeCurrent()

    End Sub


    ''' <summary>
    ''' Skips polling while the form is hidden.
    ''' </summary>
    Private Sub tmrRefreshUSB_Tick(sender As Object, e As EventArgs) Handles tmrRefreshUSB.Tick
        If Me.Visible = False Then Exit Sub
        RefreshUSBList()
    End Sub


    Private Sub RefreshUSBList()
        ' Guards against re-entry while a refresh is still in progress.
        If USBRefreshing = True Then Exit Sub
        USBRefreshing = True

        ' The connection type on the main form is set to USB before both device lists are rebuilt
        ' from it.
        fclsMain.cbConnectionType.Text = "USB"
        fclsMain.UpdateUsbDeviceComboBoxFromUsbDeviceList(cbUSBdevices, True, False)
        fclsMain.UpdateUsbDeviceComboBoxFromUsbDeviceList(cbUSBDevicesFU, True, True)

        Try

            ' The "DC must be on" warning shows only when no device is found and USB configuration
            ' is selected. The firmware-update page shows its warning on the device check alone.
            lblDCMustBeOn.Visible = cbUSBdevices.Text = NoDevicesText And rbUSBConfig.Checked = True
            lblDCMustBeOnFU.Visible = (cbUSBDevicesFU.Text = NoDevicesText)

            lblUserAccessPasswordFU.Enabled = (cbUSBDevicesFU.Text <> NoDevicesText)
            tbUserAccessPasswordFU.Enabled = cbUSBDevicesFU.Text <> NoDevicesText
            btnConnectAndUpdate.Enabled = (cbUSBDevicesFU.Text <> NoDevicesText)

        Catch
        End Try
        ' Cleared after the Try block, so an error in the label updates does not leave later ticks
        ' blocked.
        USBRefreshing = False
    End Sub

    Private Sub UpdateNoKACOSLabel()

        ' The warning shows only when all four phase counts are zero. Any one non-zero count
        ' clears it for every control.
        If (nudNoKacos.Value + nudNoKacosL2.Value + nudNoKacosL3.Value + nudNoKacosL4.Value) = 0 Then
            nudNoKacos.ForeColor = COLOUR_BAD
            nudNoKacosL2.ForeColor = COLOUR_BAD
            nudNoKacosL3.ForeColor = COLOUR_BAD
            nudNoKacosL4.ForeColor = COLOUR_BAD
            lblAcManagedPhaseError.Visible = True
        Else
            nudNoKacos.ForeColor = COLOUR_NORMAL
            nudNoKacosL2.ForeColor = COLOUR_NORMAL
            nudNoKacosL3.ForeColor = COLOUR_NORMAL
            nudNoKacosL4.ForeColor = COLOUR_NORMAL
            lblAcManagedPhaseError.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' With an external CT, the grid limit is the CT ratio times 240 divided by 1000, e.g. a ratio
    ''' of 100 gives 24 kW. Otherwise it is the transfer relay rating.
    ''' </summary>
    Private Sub UpdateMaxGridKW(sender As Object, e As EventArgs)
        Dim MaxGridSize As Decimal

        If chkExtCT.Checked Then
            MaxGridSize = nudExtCTRatio.Value * 240 / 1000
        Else
            MaxGridSize = MaxTransferKW
        End If

        ' A zero transfer rating leaves the current maximum of nudMaxGrid untouched.
        If MaxTransferKW > 0 Then
            SafelySetNudMaximum(nudMaxGrid, MaxGridSize)
        End If

        ' A manual limit takes the control's value. Automatic mode takes the computed size even
        ' when that exceeds the control's maximum.
        If chkMaxGrid.Checked Then
            MaxGridKW = nudMaxGrid.Value
        Else                       'set automatically
            MaxGridKW = MaxGridSize
        End If
    End Sub

    Private Sub UpdateIslandingDetails()

        lblMaxACManaged.Visible = (rbACManaged.Checked)

        ' The battery power is shared across the phases that carry AC solar.
        Islanding = MaxBatterykW / NumberOfPhasesWithACSolar   '(2kW per phase assumes Single or 3Phase on one Inverter)

        If rbMyGrid.Checked And SelectedBatteryIsLithiumModule = True Then
            Islanding = Islanding * 1   'handle it all now above in update inverter specs
        ElseIf rbACAbb.Checked And rbACAbbPvi.Checked = True Then
            ' This solar family is held to half the per-phase battery share.
            Islanding = Islanding * 0.5F    'limit AC Solar Managed.
        End If

        'Adjust the maximum if battery is smaller to suit.
        Islanding = System.Math.Min(Islanding, MaxACSolar)

        ' The islanding limit is the smallest of the battery share, MaxACSolar and twice the
        ' 25-degree rating.
        Islanding = System.Math.Min(Islanding, Max25Rating * 2)   'limit managed by size of inverter.

        'OK, lets round these numbers to 1 decimal place.
        MaxACSolar = CInt(MaxACSolar * 10) / 10
        Islanding = CInt(Islanding * 10) / 10

        lblMaxACManaged.Text = "On Grid, the total rated AC power output of the "
        If rbACKaco.Checked = True Then lblMaxACManaged.Text &= rbACKaco.Text
        If rbACAbb.Checked = True Then lblMaxACManaged.Text &= rbACAbb.Text
        If rbACFronius.Checked = True Then lblMaxACManaged.Text &= rbACFronius.Text
        If rbACSelectSun.Checked = True Then lblMaxACManaged.Text &= rbACSelectSun.Text

        lblMaxACManaged.Text &= " inverters must not exceed " & MaxACSolar & " kW" & _PER_PHASE & "."

        ' The islanded limit line is added only when the battery holds solar below the on-grid
        ' maximum.
        If Islanding < MaxACSolar Then
            lblMaxACManaged.Text &= vbNewLine & "Due to battery capacity, when Islanded or Off Grid, the " & ModelName & " will limit solar to " & Islanding & " kW" & _PER_PHASE & "."
        End If

    End Sub

    Private Sub CheckMinBatterySize()
        ' Both labels get the same shortfall message. When capacity is adequate, only the colour
        ' is reset and any earlier text stays.
        If nudBattCapacity.Value < MinimumBatteryAH Then
            lblMaxACManaged.Text = "To select this option the " & cbInverterModels.Text & " requires a Battery Capacity of at least " & MinimumBatteryAH & " Ah."
            lblMaxGeneric.Text = lblMaxACManaged.Text
            lblMaxACManaged.ForeColor = COLOUR_BAD
            lblMaxGeneric.ForeColor = COLOUR_BAD

        Else
            lblMaxACManaged.ForeColor = COLOUR_BLUE
            lblMaxGeneric.ForeColor = COLOUR_BLUE

        End If

    End Sub

    Private Sub UpdateMaxDCManagedLabel()
        Dim Capacity As Decimal = 1  'capacity that eache inverter gets percentage of kW based on how many inverters

        ' The excess point is twice the 25-degree rating plus the charger power, rounded to the
        ' nearest tenth.
        MpptExcessDCkW = Max25Rating * 2 + MaxChargekW
        MpptExcessDCkW = MpptExcessDCkW * Capacity

        MpptExcessDCkW = CInt(MpptExcessDCkW * 10) / 10

        lblMaxDCManaged.Text = "PV solar in excess of " & MpptExcessDCkW & " kW will not be used." & vbNewLine & "(Limited by " & cbInverterModels.Text & " capacity plus charge current)"

    End Sub

    Private Sub UpdateMaxDCLabel()
        Dim Capacity As Decimal = 1.1D

        ' The DC limit is battery volts times shunt amps in kW plus 10%. For example, 48 V and 100
        ' A give 5.28 kW.
        MaxDCkW = Volts * nudDCShuntAmps.Value / 1000 * Capacity

        ' The smaller of the shunt-based figure and 110% of charger power wins, and the label
        ' names whichever limit applied.
        If MaxChargekW * Capacity < MaxDCkW Then   'if the calculated DC solar is greater than the charger rating 
            MaxDCkW = MaxChargekW * Capacity
            MaxDCkW = CInt(MaxDCkW * 10) / 10    'round MAX DC to nearest 100Watts.

            lblMaxDC.Text = "Maximum allowable PV solar array size: " & MaxDCkW & " kW." & vbNewLine & "(Limited by charge current)"

        Else
            MaxDCkW = CInt(MaxDCkW * 10) / 10    'round MAX DC to nearest 100Watts.
            lblMaxDC.Text = "Maximum allowable PV solar array size: " & MaxDCkW & " kW." & vbNewLine & "(Limited by shunt current)"
        End If


    End Sub


    Private Sub GetMinimumSpproSpec()

        If cbInverterModels.Text = ComboSelectText Then Exit Sub
        If ComboTextIsNotAnOption(cbInverterModels) = True Then Exit Sub


        ' Later checks overwrite earlier ones, and they rise from 22 to 39 in order, so the last
        ' match is the highest version any chosen option needs.
        ConfigVersionMinimumRequired = 22 'general

        If rbACManaged.Checked And rbACAbb.Checked Then
            ConfigVersionMinimumRequired = 28
        End If

        If rbLithium.Checked Then
            ConfigVersionMinimumRequired = 29
        End If

        If rbACManaged.Checked And rbACFronius.Checked Then   'Fronius
            ConfigVersionMinimumRequired = 31
        End If

        If nudBattCapacity.Value < GetInvertersMinimumBatterySizeLeadAcid(cbInverterModels.Text) Then
            ConfigVersionMinimumRequired = 31
        End If

        'New Battery Kits 
        If SelectedBatteryKit >= BatteryKit.Sonnenschein Then
            ConfigVersionMinimumRequired = 32
        End If

        If SelectedBatteryKit >= BatteryKit.Pylontech Then
            ConfigVersionMinimumRequired = 36
        End If

        'Multi phase that uses the standard demand response
        If rbMultiPhase.Checked Then
            ConfigVersionMinimumRequired = 38
        End If

        'Multi phase that uses the IOTA select sun inveters
        If rbACManaged.Checked And rbACSelectSun.Checked Then 'Select Sun
            ConfigVersionMinimumRequired = 38
        End If

        If rbDCManaged.Checked Then
            ConfigVersionMinimumRequired = 38
        End If


        'New Battery Kit
        If SelectedBatteryKit >= BatteryKit.GenZ Then
            ConfigVersionMinimumRequired = 39
        End If


        'Config version 30 is for compatibility with hybrid GTX3000 and GTM1000... nothing in the system changed
        lblMinConfigRequired.Text = "Minimum Config = " & ConfigVersionMinimumRequired.ToString

        ' The version label is only ever shown here, in R&D mode away from the first panel. It is
        ' never hidden here.
        If RAndDModeEnabled And Not Panel0.Visible Then lblMinConfigRequired.Visible = True

    End Sub

    ''' <summary>
    ''' An exact, case-sensitive match against each item. An empty item list returns True.
    ''' </summary>
    Friend Function ComboTextIsNotAnOption(ThisComboBox As ComboBox) As Boolean
        For Each Item As String In ThisComboBox.Items
            If ThisComboBox.Text = Item Then Return False
        Next Item
        Return True
    End Function

    Private Sub Panel0_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, lblHeading.MouseDown, Panel1.MouseDown, lblStep1.MouseDown, Panel2.MouseDown, lblStep2.MouseDown, Panel3.MouseDown, rbDC.MouseDown, rbACGeneric.MouseDown, rbACManaged.MouseDown, lblStep3.MouseDown, rbCustom.MouseDown, rbMyGrid.MouseDown, Panel5.MouseDown, lblStep5.MouseDown, rbSelfConsume.MouseDown, rbBackupPower.MouseDown, rbPeakDemandLimit.MouseDown, rbManualConfig.MouseDown, rbUSBConfig.MouseDown, rbOffGrid.MouseDown, Panel0.MouseDown, rbNoRenew.MouseDown, gbSoC.MouseDown, gbBatteryConfig.MouseDown, rbACAbb.MouseDown, rbACKaco.MouseDown, PanelCC.MouseDown, lblStepCC.MouseDown, Panel9.MouseDown, lblStep9.MouseDown, rbACFronius.MouseDown, PanelFU.MouseDown, lblStepFU.MouseDown, rbACSelectSun.MouseDown, Panel4.MouseDown, gbACGridInvertersPerPhase.MouseDown, gbACGridPhases.MouseDown, rbACPhaseSingle.MouseDown, rbACPhaseThree.MouseDown, gbACGridInverterFamily.MouseDown, lblStep4.MouseDown, rbDCManaged.MouseDown, gbACKacoYearOfManufacture.MouseDown, rbACKaco2014.MouseDown, rbACKaco2013.MouseDown, rbACAbbUno.MouseDown, rbACAbbPvi.MouseDown, Panel6.MouseDown, chkGFGB.MouseDown, lblStep6.MouseDown, chkExtCT.MouseDown, gbGenLockout.MouseDown, chkGenLockout.MouseDown, rbGenNone.MouseDown, rbGenManual.MouseDown, rbGenAuto.MouseDown, Panel8.MouseDown, Panel7.MouseDown, lblStep7.MouseDown, chkMaxGrid.MouseDown
        ' Each visible panel opens its own help document, so several calls are made if more than
        ' one panel is visible.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Panel0.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel0")
            If Panel1.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel1")
            If Panel2.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel2")
            If Panel3.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel3")
            If Panel4.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel4")
            If Panel5.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel5")
            If Panel6.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel6")
            If Panel7.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel7")
            If Panel8.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel8")
            If Panel9.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanel9")
            If PanelFU.Visible Then fclsMain.DisplayHelpDoc(".indd:EasyStartPanelFU")

            ' After opening help, the form's X position is set to the main form's width minus this
            ' form's width, and Y is kept.
            Me.Location = New System.Drawing.Point(fclsMain.Width - Me.Width, Me.Location.Y)
        End If
    End Sub

End Class
