' Copies the choices made on the EasyStart wizard form into the detailed controls of the main
' configuration form, reached through the default fclsMain instance. The single method first
' rounds the wizard's numeric inputs. It then resets the main form if a site is already loaded and
' loads application and battery defaults from file. Only after that does it overwrite or scale the
' loaded values with the wizard's answers, so the order of its steps matters. The shared flags
' InteractWithUserRegardingConfigSettingChanges and SuppressConfigConflictWarningMessages are held
' off while the writes happen, and values kept outside the method (MaxGridKW, MaxTransferKW,
' SelectedBatteryKit) feed the schedules, AC-coupled ports, shunt scaling and generator settings.
Partial Public Class EasyStart
    Inherits Form

    ''' <summary>
    ''' Works purely by side effect on control values. Later assignments deliberately override
    ''' earlier ones, for example the general schedule SoC thresholds, the primary power units, the
    ''' float return input and the generator inputs. Moving a block earlier can silently change the
    ''' final configuration.
    ''' </summary>
    Public Sub TransferSettingsToMainForm()
        ' The four locals are working values that are each computed once and then copied into
        ' several schedule controls. decChargeCapacity is reused in both the self-consume block
        ' and the lithium-module block.
        Dim decChargeCapacity As Decimal
        Dim decSoCStartCharging As Decimal
        Dim decSoCStopCharging As Decimal
        Dim decDefaultDcToAcSupportCapacity As Decimal

        ' These lines truncate the wizard's own inputs before use, so the main form receives the
        ' same value the wizard shows afterwards. Whole-number fields drop any fraction. The
        ' one-decimal fields use Int(x*10)/10, for example 12.37 -> Int(123.7)=123 -> 12.3, which
        ' truncates rather than rounds.
        nudBattCapacity.Value = Int(nudBattCapacity.Value)
        nudChargePercent.Value = Int(nudChargePercent.Value * 10) / 10
        nudShutdownSoC.Value = Int(nudShutdownSoC.Value)
        nudNoKacos.Value = Int(nudNoKacos.Value)
        nudDCShuntAmps.Value = Int(nudDCShuntAmps.Value)
        nudDCShuntVolts.Value = Int(nudDCShuntVolts.Value)
        nudMaxSupport.Value = Int(nudMaxSupport.Value * 10) / 10
        nudMaxGrid.Value = Int(nudMaxGrid.Value * 10) / 10
        ' When the grid limit box is unchecked, the import allowance falls back to MaxTransferKW.
        ' MaxGridKW then feeds the primary max power and every schedule's AC input and export
        ' capacity.
        If chkMaxGrid.Checked = True Then
            MaxGridKW = nudMaxGrid.Value
        Else
            MaxGridKW = MaxTransferKW
        End If

        ' In VB, naming a form class as a value gives its default instance, so these writes land
        ' on the same main form the application shows, not on a new copy.
        Dim frmMainForm As fclsMain = fclsMain ' Assign the instance of the target form to an object variable
        ' InitSite and InitConfig run only when the main form already holds a site name, before
        ' any new value is written. A fresh main form with an empty name skips them.
        If frmMainForm.tbSiteName.Text <> "" Then
            InitSite()
            InitConfig()
        End If

        ' The interaction flag is cleared here and again after each defaults load further down.
        ' This keeps it False for the whole transfer until it is turned back on near the end.
        InteractWithUserRegardingConfigSettingChanges = False
        frmMainForm.tbSiteName.Text = Me.tbSiteName.Text
        frmMainForm.cbInverterModel.Text = Me.cbInverterModels.Text
        If Me.rbOffGrid.Checked = True Then
            frmMainForm.cbApplicationType.Text = "Off Grid"
        Else
            frmMainForm.cbApplicationType.Text = "Solar Hybrid (On Grid)"
        End If

        frmMainForm.cbSoCMonitor.Text = "Enabled"

        ' Conflict warnings are suppressed only around the application-defaults load and the
        ' multi-phase structure write, then re-enabled before the battery type is set.
        SuppressConfigConflictWarningMessages = True
        ' This loads defaults for the application type chosen just above. Everything written to
        ' the main form afterwards overrides those defaults, so the load must stay before the
        ' individual settings.
        subLoadUnitAppDefaultsFromFile(frmMainForm.cbApplicationType.Text, True)
        InteractWithUserRegardingConfigSettingChanges = False
        If Me.rbMultiPhase.Checked = True Then
            frmMainForm.cbAdvancedMultiPhaseStructure.Text = Me.cbMultiPhase.Text
        Else
            frmMainForm.cbAdvancedMultiPhaseStructure.Text = "Disabled"
        End If

        SuppressConfigConflictWarningMessages = False
        InteractWithUserRegardingConfigSettingChanges = False
        ' The battery type is decided by successive Ifs, so the last match wins. Any recognised
        ' kit overrides the sealed or flooded choice, and the plain lithium type applies only when
        ' no kit is selected. The myGrid kit matches none of these lines, so its type comes from
        ' the radio buttons alone.
        If Me.rbSealed.Checked = True Then frmMainForm.cbBatteryType.Text = "Lead Acid Sealed"
        If Me.rbFlooded.Checked = True Then frmMainForm.cbBatteryType.Text = "Lead Acid Flooded"
        If Me.rbLithium.Checked And SelectedBatteryKit = BatteryKit.None Then frmMainForm.cbBatteryType.Text = "Lithium LiFePO4"
        If SelectedBatteryKit = BatteryKit.LG_RESU Then frmMainForm.cbBatteryType.Text = "BMS - LG Chem"
        If SelectedBatteryKit = BatteryKit.LG_Rackmount Then frmMainForm.cbBatteryType.Text = "BMS - LG Chem"
        If SelectedBatteryKit = BatteryKit.BYD Then frmMainForm.cbBatteryType.Text = "BMS - BYD"
        If SelectedBatteryKit = BatteryKit.Sonnenschein Then frmMainForm.cbBatteryType.Text = "BMS - Sonnenschein"
        If SelectedBatteryKit = BatteryKit.ZCell Then frmMainForm.cbBatteryType.Text = "BMS - RedFlow ZBM2"
        If SelectedBatteryKit = BatteryKit.Pylontech Then frmMainForm.cbBatteryType.Text = "BMS - Pylontech"
        If SelectedBatteryKit = BatteryKit.GenZ Then frmMainForm.cbBatteryType.Text = "Lithium genZ"
        ' This loads defaults for the battery type just chosen. The myGrid scaling below
        ' multiplies these loaded values, so it must run after this call and only once per load.
        subLoadBatteryTypeDefaultsFromFile(frmMainForm.cbBatteryType.Text, True)

        frmMainForm.cbPrimaryMaxPowerUnits.Text = "kW"
        ' For off-grid sites this value is later replaced by the generator size in kVA. For every
        ' mode, the units selection is finally replaced by the index stored in the registry.
        frmMainForm.nudPrimaryMaxPower.Value = MaxGridKW
        frmMainForm.nudBatterySize.Value = Me.nudBattCapacity.Value
        frmMainForm.nudMaximumChargeCapability.Value = Me.nudChargePercent.Value
        frmMainForm.cbStateOfChargeShutdown.Text = "Enabled"
        frmMainForm.nudStatOfChargeShutdownSoC.Value = Me.nudShutdownSoC.Value

        ' Runs only for the myGrid kit option. The Select handles the myGrid, rack and residential
        ' kit cases; any other kit falls through without changes here.
        If Me.rbMyGrid.Checked = True Then              'myGrid specifics
            Select Case SelectedBatteryKit
                Case BatteryKit.myGrid
                    ' Each voltage limit is rescaled by a fixed ratio of the value just loaded
                    ' from file, so a loaded 61.2 becomes 64.0. Running this again without
                    ' reloading would compound the scaling. Each result must also stay within its
                    ' control's Minimum and Maximum, because NumericUpDown.Value throws outside
                    ' that range.
                    frmMainForm.nudAbsoluteVoltageLimit.Value = CDbl(frmMainForm.nudAbsoluteVoltageLimit.Value) * 64 / 61.2
                    frmMainForm.nudHighDcAlert.Value = CDbl(frmMainForm.nudHighDcAlert.Value) * 66 / 61.7
                    frmMainForm.nudHighDcAlertClear.Value = CDbl(frmMainForm.nudHighDcAlertClear.Value) * 65 / 61.2

                    frmMainForm.nudPeukertsExponent.Value = 1


                    ' This repeats the earlier assignment of the wizard's charge percentage, so
                    ' the myGrid path ends with the same value.
                    frmMainForm.nudMaximumChargeCapability.Value = Me.nudChargePercent.Value

                    ' The charge-stage voltages are scaled the same way, so a loaded initial
                    ' charge of 55.2 becomes 56.4 and a float of 54.0 becomes 55.2. Equalise
                    ' current, time and the temperature values are set as fixed numbers rather
                    ' than scaled.
                    frmMainForm.nudInitialChargeV.Value = CDbl(frmMainForm.nudInitialChargeV.Value) * 56.4 / 55.2
                    frmMainForm.nudInitialReturnVoltage.Value = CDbl(frmMainForm.nudInitialReturnVoltage.Value) * 52.4 / 50.4
                    frmMainForm.nudBulkChargeV.Value = CDbl(frmMainForm.nudBulkChargeV.Value) * 57.6 / 56.4
                    frmMainForm.nudAbsorbChargeV.Value = CDbl(frmMainForm.nudAbsorbChargeV.Value) * 58.8 / 57.6
                    frmMainForm.nudFloatV.Value = CDbl(frmMainForm.nudFloatV.Value) * 55.2 / 54.0
                    frmMainForm.nudFloatReturn.Value = CDbl(frmMainForm.nudFloatReturn.Value) * 55.2 / 53.4
                    frmMainForm.nudEqualiseV.Value = CDbl(frmMainForm.nudEqualiseV.Value) * 60 / 58.8
                    frmMainForm.nudEqualiseI.Value = 8
                    frmMainForm.nudEqualiseTime.Value = 3
                    frmMainForm.nudMaximumCompensationTemperature.Value = 50
                    frmMainForm.nudReferenceATemperatureCoefficent.Value = -4
                    frmMainForm.nudReferenceBTemperatureCoefficent.Value = -4

                ' Both rack and residential kit variants enable multiple chargers. The rack
                ' variant also zeroes the BMS float voltage scale.
                Case BatteryKit.LG_RESU
                    frmMainForm.cbMultipleChargers.Text = "Enabled"
                Case BatteryKit.LG_Rackmount
                    frmMainForm.cbMultipleChargers.Text = "Enabled"
                    frmMainForm.nudBMSBatteryFloatVoltageScale.Value = 0

            End Select
        End If

        ' Multi-phase always enables multiple chargers, whatever battery or kit was chosen.
        If Me.rbMultiPhase.Checked = True Then
            frmMainForm.cbMultipleChargers.Text = "Enabled"
        End If

        ' Lithium disables periodic equalise and both midpoint settings. Otherwise periodic
        ' equalise is enabled, and midpoint monitoring is enabled only when the box is ticked. An
        ' unticked box leaves whatever the defaults load set, and the midpoint equalise request is
        ' not touched.
        If Me.rbLithium.Checked = True Then
            frmMainForm.cbPeriodicEqualise.Text = "Disabled"
            frmMainForm.cbMidpointMonitoringEnable.Text = "Disabled"
            frmMainForm.cbMidpointEqualiseRequest.Text = "Disabled"
        Else
            frmMainForm.cbPeriodicEqualise.Text = "Enabled"

            If Me.ckBatteryUseMidpoint.Checked = True Then
                frmMainForm.cbMidpointMonitoringEnable.Text = "Enabled"
            End If
        End If

        ' This block covers managed AC-coupled inverters. The port text is chosen by the inverter
        ' brand option. The ABB option also sets the alarm relay on each phase whose inverter
        ' count is above zero.
        If Me.rbACManaged.Checked = True Then
            If Me.rbACKaco.Checked = True Then
                frmMainForm.cbKacoPort.Text = "Powador"
            End If

            If Me.rbACAbb.Checked Then
                If Me.nudNoKacos.Value > 0 Then
                    frmMainForm.cbAcCoupledAlarmOutput.Text = "Relay Output 3"
                End If
                If Me.nudNoKacosL2.Value > 0 Then
                    frmMainForm.cbAcCoupledAlarmOutput_L2.Text = "Relay Output 3"
                End If
                If Me.nudNoKacosL3.Value > 0 Then
                    frmMainForm.cbAcCoupledAlarmOutput_L3.Text = "Relay Output 3"
                End If
                If Me.nudNoKacosL4.Value > 0 Then
                    frmMainForm.cbAcCoupledAlarmOutput_L4.Text = "Relay Output 3"
                End If
                frmMainForm.cbKacoPort.Text = "ABB Solar"
            End If

            ' A Fronius option with neither phase option checked leaves the port text unchanged.
            If Me.rbACFronius.Checked = True Then
                If Me.rbACPhaseSingle.Checked Then
                    frmMainForm.cbKacoPort.Text = "Fronius Primo"

                End If
                If Me.rbACPhaseThree.Checked Then
                    frmMainForm.cbKacoPort.Text = "Fronius Symo"

                End If
            End If


            If Me.rbACSelectSun.Checked = True Then frmMainForm.cbAcCoupledAlarmOutput.Text = "Relay Output 3"
            If Me.rbACSelectSun.Checked = True Then frmMainForm.cbKacoPort.Text = "SelectSun"

            ' Phase 1 always receives the wizard's count, including zero.
            frmMainForm.nudNumberOfKacosConnected.Value = Me.nudNoKacos.Value              '----> SP3

            ' In multi-phase systems, phases L2 to L4 copy phase 1's port and count only where
            ' their own count is above zero. The SelectSun option and three-phase Fronius skip
            ' this copy and leave the extra phases unchanged.
            If Me.rbMultiPhase.Checked = True Then
                If Me.rbACSelectSun.Checked = True Or (Me.rbACFronius.Checked = True And Me.rbACPhaseThree.Checked = True) Then
                    'nothing
                Else
                    If Me.nudNoKacosL2.Value > 0 Then
                        frmMainForm.cbKacoPort_L2.Text = frmMainForm.cbKacoPort.Text
                        frmMainForm.nudNumberOfKacosConnected_L2.Value = Me.nudNoKacosL2.Value
                    End If
                    If Me.nudNoKacosL3.Value > 0 Then
                        frmMainForm.cbKacoPort_L3.Text = frmMainForm.cbKacoPort.Text
                        frmMainForm.nudNumberOfKacosConnected_L3.Value = Me.nudNoKacosL3.Value
                    End If
                    If Me.nudNoKacosL4.Value > 0 Then
                        frmMainForm.cbKacoPort_L4.Text = frmMainForm.cbKacoPort.Text
                        frmMainForm.nudNumberOfKacosConnected_L4.Value = Me.nudNoKacosL4.Value
                    End If
                End If

            End If
            If Me.rbACKaco.Checked = True Then
                If Me.rbACKaco2014.Checked = True Then
                    frmMainForm.cbKacoFallback.Text = "Enabled"
                End If

            End If
            ' Islanding is capped at MaxACSolar on the wizard itself before it is copied, so with
            ' 8 and 5 both the wizard and the main form end up with 5.
            If Me.Islanding > Me.MaxACSolar Then Me.Islanding = Me.MaxACSolar
            frmMainForm.cbIslandingPowerLimitUnits.Text = "kW"
            frmMainForm.nudIslandingPowerLimit.Value = Me.Islanding

            ' For lead-acid batteries the high DC alert and clear levels are only ever raised to a
            ' floor, never lowered. With Volts = 48 the floors are 48*1.3333 = 63.9984 and 48*1.32
            ' = 63.36.
            If Me.rbSealed.Checked Or Me.rbFlooded.Checked Then
                If frmMainForm.nudHighDcAlert.Value < Volts * 1.3333F Then frmMainForm.nudHighDcAlert.Value = Volts * 1.3333F
                If frmMainForm.nudHighDcAlertClear.Value < Volts * 1.32F Then frmMainForm.nudHighDcAlertClear.Value = Volts * 1.32F
            End If

        End If
        ' Generic AC coupling is checked separately from the managed block, so it is not limited
        ' to the managed case. It also sets the export ramp time to zero.
        If Me.rbACGeneric.Checked = True Then
            frmMainForm.cbGenericAcCoupling.Text = "Enabled"
            frmMainForm.nudExportRampTime.Value = 0
        End If


        ' DC solar names shunt 1 and divides the shunt current across
        ' NumberOfPhasesWithUnmanagedDCSolar, so a 200 A shunt over 2 phases gives 100 A per
        ' phase. That count must be above zero here. The voltage is copied unchanged.
        If Me.rbDC.Checked = True Then
            frmMainForm.cbShunt1Name.Text = "Solar"
            frmMainForm.nudScalingShunt1MaxCurrent.Value = Me.nudDCShuntAmps.Value / NumberOfPhasesWithUnmanagedDCSolar  'split across the phases with solar on DC
            frmMainForm.nudScalingShunt1MaxVoltage.Value = Me.nudDCShuntVolts.Value      '----> SP3
            ' The three Selects overlap by design. Two Phase fills L2, Three Phase fills L2 and
            ' L3, and both split options fill only L4. Multi Single Phase adds nothing.
            If Me.rbMultiPhase.Checked = True Then
                Select Case cbMultiPhase.Text
                    Case "Multi Single Phase"
                        'nothing to do
                    Case "Two Phase (120°)", "Three Phase"
                        frmMainForm.cbShunt1Name_L2.Text = "Solar"
                        frmMainForm.nudScalingShunt1MaxCurrent_L2.Value = Me.nudDCShuntAmps.Value / NumberOfPhasesWithUnmanagedDCSolar  'split across the phases with solar on DC
                        frmMainForm.nudScalingShunt1MaxVoltage_L2.Value = Me.nudDCShuntVolts.Value      '----> SP3
                End Select
                Select Case cbMultiPhase.Text
                    Case "Three Phase"
                        frmMainForm.cbShunt1Name_L3.Text = "Solar"
                        frmMainForm.nudScalingShunt1MaxCurrent_L3.Value = Me.nudDCShuntAmps.Value / NumberOfPhasesWithUnmanagedDCSolar  'split across the phases with solar on DC
                        frmMainForm.nudScalingShunt1MaxVoltage_L3.Value = Me.nudDCShuntVolts.Value      '----> SP3
                End Select
                Select Case cbMultiPhase.Text
                    Case "Three Phase + Split", "Split Phase (180°)"
                        frmMainForm.cbShunt1Name_L4.Text = "Solar"
                        frmMainForm.nudScalingShunt1MaxCurrent_L4.Value = Me.nudDCShuntAmps.Value / NumberOfPhasesWithUnmanagedDCSolar 'split across the phases with solar on DC
                        frmMainForm.nudScalingShunt1MaxVoltage_L4.Value = Me.nudDCShuntVolts.Value      '----> SP3
                End Select

            End If
        Else
            ' This assignment is repeated unconditionally further down, where DC sources get a
            ' digital input instead.
            frmMainForm.cbFloatReturnInput.Text = "None"
        End If
        ' These lines clear the external regulator, analog control and generator inputs so no
        ' value left from the loaded defaults stays mapped. The generator run output and control
        ' are set later.
        frmMainForm.cbExternalRegulatorBypass.Text = "None"
        frmMainForm.cbExternalRegulatorControl.Text = "None"
        frmMainForm.cbAnalogControlInput.Text = "None"

        frmMainForm.cbGeneratorStartOutput.Text = "None"
        frmMainForm.cbGeneratorAvailableInput.Text = "None"
        frmMainForm.cbGeneratorFaultInput.Text = "None"
        ' The external CT option enables the contactor CT, copies its ratio and maps the remote AC
        ' input contactor to relay 2. When unchecked, these settings keep their defaults.
        If Me.chkExtCT.Checked = True Then
            frmMainForm.cbExternalContactorCT.Text = "Enabled"
            frmMainForm.nudExternalCTRatio.Value = Me.nudExtCTRatio.Value
            frmMainForm.cbRemoteAcInputContactor.Text = "Relay Output 2"
        End If

        ' All eight schedules get kW units before their values are set, so the numbers are read as
        ' kW. Charge capacities take MaxTransferKW, and AC input and export take MaxGridKW.
        frmMainForm.cbSystemSchedule1InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule2InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule3InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule4InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule5InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule6InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule7InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule8InvDcChargeCapacityUnits.Text = "kW"
        frmMainForm.nudSystemSchedule1InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule2InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule3InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule4InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule5InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule6InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule7InvDcChargeCapacity.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule8InvDcChargeCapacity.Value = MaxTransferKW

        frmMainForm.cbSystemSchedule1InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule2InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule3InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule4InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule5InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule6InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule7InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Text = "kW"
        frmMainForm.nudSystemSchedule1InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule2InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule3InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule4InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule5InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule6InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule7InvDcChargeCapacityViaSoC.Value = MaxTransferKW
        frmMainForm.nudSystemSchedule8InvDcChargeCapacityViaSoC.Value = MaxTransferKW

        frmMainForm.cbSystemSchedule1AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule2AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule3AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule4AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule5AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule6AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule7AcInputCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule8AcInputCapacityUnits.Text = "kW"
        frmMainForm.nudSystemSchedule1AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule2AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule3AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule4AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule5AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule6AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule7AcInputCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule8AcInputCapacity.Value = MaxGridKW

        frmMainForm.cbSystemSchedule1AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule2AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule3AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule4AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule5AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule6AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule7AcExportCapacityUnits.Text = "kW"
        frmMainForm.cbSystemSchedule8AcExportCapacityUnits.Text = "kW"
        frmMainForm.nudSystemSchedule1AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule2AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule3AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule4AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule5AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule6AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule7AcExportCapacity.Value = MaxGridKW
        frmMainForm.nudSystemSchedule8AcExportCapacity.Value = MaxGridKW
        ' These lines derive common charging thresholds around the support SoC. Lithium: support
        ' 30 -> start 29.1, stop 30 + 70/10 = 37, and support 100 gives stop 100. Other batteries:
        ' support 30 -> start 25, stop 40.
        If Me.rbLithium.Checked = True Then
            decSoCStartCharging = nudSupportSoC.Value - 0.9
            decSoCStopCharging = nudSupportSoC.Value + (100 - nudSupportSoC.Value) / 10
        Else
            decSoCStartCharging = nudSupportSoC.Value - 5
            decSoCStopCharging = nudSupportSoC.Value + 10
        End If
        ' Every schedule gets the same support SoC and thresholds here. The self-consume block
        ' later overrides schedule 8, and schedule 7 for lead acid.
        frmMainForm.nudSystemSchedule1MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule2MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule3MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule4MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule5MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule6MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule7MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule8MinSoCToSupportLoad.Value = nudSupportSoC.Value
        frmMainForm.nudSystemSchedule1SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule2SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule3SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule4SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule5SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule6SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule7SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule8SoCStartCharging.Value = decSoCStartCharging
        frmMainForm.nudSystemSchedule1SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule2SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule3SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule4SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule5SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule6SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule7SoCStopCharging.Value = decSoCStopCharging
        frmMainForm.nudSystemSchedule8SoCStopCharging.Value = decSoCStopCharging
        ' This repeats the clearing of the generator inputs done above. The generator-backup
        ' option later relies on them being None.
        frmMainForm.cbGeneratorAvailableInput.Text = "None"
        frmMainForm.cbGeneratorFaultInput.Text = "None"

        ' Support capacity defaults to MaxTransferKW. Off-grid sites leave the schedules' support
        ' capacity and units untouched through the empty branch. Peak demand uses 120% of
        ' Max25Rating, so 10 kW gives 12 kW.
        decDefaultDcToAcSupportCapacity = MaxTransferKW
        If Me.rbOffGrid.Checked = True Then
        Else
            If Me.rbSelfConsume.Checked = True Then decDefaultDcToAcSupportCapacity = Me.nudMaxSupport.Value
            If Me.rbBackupPower.Checked = True Then decDefaultDcToAcSupportCapacity = Me.SupportRatingAtCRating
            If Me.rbPeakDemandLimit.Checked = True Then decDefaultDcToAcSupportCapacity = Me.Max25Rating * 1.2
            frmMainForm.cbSystemSchedule1InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule2InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule3InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule4InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule5InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule6InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule7InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.cbSystemSchedule8InvDcSupportCapacityUnits.Text = "kW"
            frmMainForm.nudSystemSchedule1InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule2InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule3InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule4InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule5InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule6InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule7InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
            frmMainForm.nudSystemSchedule8InvDcSupportCapacity.Value = decDefaultDcToAcSupportCapacity
        End If

        ' Self-consume enables schedule 8 as a solar-only charger with zero AC input. For sealed
        ' or flooded batteries it also enables schedule 7 as a grid recharge window.
        If Me.rbSelfConsume.Checked = True Then                                  'Use the MidPoint schedules as the CHARGERconfigured schedules
            'Peak demand identical to self consume
            If Me.rbSealed.Checked Or Me.rbFlooded.Checked Then            'use midpoint schedule for high voltage batt
                frmMainForm.cbSystemSchedule7Enable.Text = "Enabled"
                frmMainForm.cbSystemSchedule7Day.Text = Me.cbRechargeDay.Text
                frmMainForm.dtpSystemSchedule7StartTime.Value = Me.dtpRechargeTime.Value
                ' The stop time is six hours after the start, so a 22:00 recharge start stops at
                ' 04:00. The DateTimePicker value then falls on the following day.
                frmMainForm.dtpSystemSchedule7StopTime.Value = Me.dtpRechargeTime.Value.AddHours(6)     'Schedule running overnight from recharge start for 6 hours
                frmMainForm.cbSystemSchedule7AcInputCapacityUnits.Text = "kW"
                frmMainForm.nudSystemSchedule7AcInputCapacity.Value = MaxGridKW   'Use full import allowance
                frmMainForm.nudSystemSchedule7MinSoCToSupportLoad.Value = Me.nudSupportSoC.Value            'Use defined support SoC as condition for charging
                frmMainForm.cbSystemSchedule7ChargerLockout.Text = "Charging On"          'ensure that import power can be used condition does not apply to DC source charging
                frmMainForm.cbSystemSchedule7ChargerLockoutViaSoC.Text = "Charging On"          'ensure that import power can be used condition does not apply to DC source charging
            End If
            frmMainForm.cbSystemSchedule8Enable.Text = "Enabled"
            frmMainForm.nudSystemSchedule8AcInputCapacity.Value = 0
            frmMainForm.nudSystemSchedule8MinSoCToSupportLoad.Value = Me.nudSupportSoC.Value            'Use defined support SoC as condition for charging
            frmMainForm.cbSystemSchedule8ChargerLockout.Text = "Renewable Only"          'ensure that all solar power can be used. 
            frmMainForm.cbSystemSchedule8ChargerLockoutViaSoC.Text = "Charging On"          'ensure that all solar power can be used. 

            ' The self-consume thresholds sit just under the support SoC, so support 30 gives
            ' start 29 and stop 29.1. This band replaces the wider general band for schedule 8,
            ' and for schedule 7 when it is used.
            decSoCStartCharging = Me.nudSupportSoC.Value - 1                                  '1% below support soc
            decSoCStopCharging = Me.nudSupportSoC.Value - 0.9


            ' Charge capacity grows with battery capacity and the inverter's nominal AC voltage.
            ' For capacity 400 at 230 V: 0.006*400*230/1000 = 0.552, plus 0.15 gives 0.702,
            ' truncated to 0.7. The result is then capped at MaxTransferKW.
            decChargeCapacity = 0.006 * Me.nudBattCapacity.Value * GetInvertersNominalACVoltageInV(Me.cbInverterModels.Text) / 1000 + 0.15
            decChargeCapacity = Int(decChargeCapacity * 10) / 10
            If decChargeCapacity > MaxTransferKW Then decChargeCapacity = MaxTransferKW 'limited to the maximum transfer power

            ' For lithium modules on the myGrid option, GetBatterySpecs receives decChargeCapacity
            ' and the value it holds afterwards is multiplied by the module count. For example,
            ' 2.4 per module times 3 modules gives 7.2.
            If rbMyGrid.Checked = True And SelectedBatteryIsLithiumModule = True Then
                GetBatterySpecs(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, decChargeCapacity)
                decChargeCapacity = decChargeCapacity * Me.nudBatteryCount.Value

            End If

            ' Clamping to the control's Maximum avoids the exception NumericUpDown.Value raises
            ' above its range. Only the upper bound is clamped.
            decChargeCapacity = Math.Min(decChargeCapacity, frmMainForm.nudSystemSchedule8InvDcChargeCapacityViaSoC.Maximum)
            frmMainForm.nudSystemSchedule8InvDcChargeCapacityViaSoC.Value = decChargeCapacity
            frmMainForm.nudSystemSchedule8SoCStartCharging.Value = decSoCStartCharging
            frmMainForm.nudSystemSchedule8SoCStopCharging.Value = decSoCStopCharging
            frmMainForm.cbSystemSchedule8ChargeOverrideACSource.Text = "AC Source Power"

            ' For lead acid, schedule 7 mirrors schedule 8's charge capacity, thresholds and
            ' override source, so both schedules charge in the same way.
            If Me.rbSealed.Checked Or Me.rbFlooded.Checked Then            'use midpoint schedule for high voltage batt
                frmMainForm.nudSystemSchedule7InvDcChargeCapacityViaSoC.Value = decChargeCapacity
                frmMainForm.nudSystemSchedule7SoCStartCharging.Value = decSoCStartCharging
                frmMainForm.nudSystemSchedule7SoCStopCharging.Value = decSoCStopCharging
                frmMainForm.cbSystemSchedule7ChargeOverrideACSource.Text = "AC Source Power"
            End If

        End If
        ' Backup power and peak demand limit both enable schedule 8 with the support SoC and
        ' unrestricted charging. Their AC input and charge capacity keep the general values set
        ' above.
        If Me.rbBackupPower.Checked = True Then
            frmMainForm.cbSystemSchedule8Enable.Text = "Enabled"
            frmMainForm.nudSystemSchedule8MinSoCToSupportLoad.Value = Me.nudSupportSoC.Value            'Use defined support SoC as condition for charging
            frmMainForm.cbSystemSchedule8ChargerLockout.Text = "Charging On"          'ensure that import power can be used condition does not apply to DC source charging
            frmMainForm.cbSystemSchedule8ChargerLockoutViaSoC.Text = "Charging On"
        End If
        If Me.rbPeakDemandLimit.Checked = True Then
            frmMainForm.cbSystemSchedule8Enable.Text = "Enabled"
            frmMainForm.nudSystemSchedule8MinSoCToSupportLoad.Value = Me.nudSupportSoC.Value            'Use defined support SoC as condition for charging
            frmMainForm.cbSystemSchedule8ChargerLockout.Text = "Charging On"          'ensure that import power can be used condition does not apply to DC source charging
            frmMainForm.cbSystemSchedule8ChargerLockoutViaSoC.Text = "Charging On"
        End If
        ' This runs for every application mode whenever lithium modules are used with the myGrid
        ' option. It starts from the value currently in schedule 8, passes it through
        ' GetBatterySpecs, multiplies by the module count and clamps to the control's Maximum.
        If rbMyGrid.Checked = True And SelectedBatteryIsLithiumModule = True Then
            frmMainForm.cbSystemSchedule8ChargerLockoutViaSoC.Text = "Charging On"
            frmMainForm.cbSystemSchedule8InvDcChargeCapacityViaSoCUnits.Text = "kW"
            decChargeCapacity = frmMainForm.nudSystemSchedule8InvDcChargeCapacityViaSoC.Value

            GetBatterySpecs(Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, decChargeCapacity)
            decChargeCapacity = decChargeCapacity * Me.nudBatteryCount.Value
            decChargeCapacity = Math.Min(decChargeCapacity, frmMainForm.nudSystemSchedule8InvDcChargeCapacityViaSoC.Maximum)
            frmMainForm.nudSystemSchedule8InvDcChargeCapacityViaSoC.Value = decChargeCapacity
            frmMainForm.cbSystemSchedule8ChargeOverrideACSource.Text = "AC Source Power"

        End If
        ' Only automatic generator control copies the start and stop SoC here. The manual option
        ' changes nothing in this block.
        If Me.rbGenAuto.Checked = True Or (Me.rbGenManual.Checked = True) Then 'EZ Start Automatic Generator Control option
            If Me.rbGenAuto.Checked = True Then
                frmMainForm.nudNormalPeriodStartSoC.Value = Me.nudGenStartSoC.Value
                frmMainForm.nudNormalPeriodStopSoC.Value = Me.nudGenStopSoC.Value

            End If

        End If
        '''''''''''''''''''''''''''''''''''''''''''''GENSET CONFIG CHANGES STARTS HERE'''''''''''''''''''''''''''''''''' 
        If Me.rbOffGrid.Checked = True Then     'Genset config
            ' Off-grid sites express primary power per generator phase in kVA, so a 30 kVA
            ' generator over 3 phases gives 10. The value goes through FitNumericUpDown rather
            ' than direct assignment.
            frmMainForm.cbPrimaryMaxPowerUnits.Text = "kVA"
            FitNumericUpDown(frmMainForm.nudPrimaryMaxPower, Me.nudGenSize.Value / NumberOfPhasesInGenerator) 'current measured in kVA - needs angle phase to convert to kw
            ' Lithium off-grid sites get fixed start and stop SoC pairs for the night-assist,
            ' renewable-preferred and renewable-assist periods. Other chemistries keep the loaded
            ' defaults.
            If Me.rbLithium.Checked = True Then
                frmMainForm.nudSoCNightAssistPeriodStartSoC.Value = 60
                frmMainForm.nudSoCNightAssistPeriodStopSoC.Value = 80
                frmMainForm.nudSoCRenewPrefferedPeriodStartSoC.Value = 30
                frmMainForm.nudSoCRenewPrefferedPeriodStopSoC.Value = 40
                frmMainForm.nudSoCRenewAssistPeriodStartSoC.Value = 30
                frmMainForm.nudSoCRenewAssistPeriodStopSoC.Value = 50


            End If

            ' Any battery that is not a lithium module enables the partial SoC stop override,
            ' including plain lithium chosen without a module.
            If Not SelectedBatteryIsLithiumModule Then
                frmMainForm.cbOveridePartialSoCStop.Text = "Enabled"

            End If

            ''''''''''''''''''''''''''''''''KACO GENSET CONFIGURATION'''''''''''''''''''''''''''''''
            If Me.rbACManaged.Checked = True Then
                ' The pre-trip power limit is one twentieth of the per-phase generator size, so 30
                ' kVA over 3 phases gives 30/3/20 = 0.5.
                frmMainForm.nudKacoExportPreTripTime.Value = 5
                frmMainForm.cbKacoExportPreTripDirection.Text = "Import"
                FitNumericUpDown(frmMainForm.nudKacoExportPreTripPowerLimit, Me.nudGenSize.Value / NumberOfPhasesInGenerator / 20) 'max 5% of genset power
                'ensure that the kaco requests on battery power.
            End If

            ''''''''''''''''''''''DISABLING RESTORE POWER OS UPON AC SOURCE''''''''''''''''''''''
            frmMainForm.nudSourceRmsVoltage10MinDisconnectTrip.Value = frmMainForm.nudSourceRmsVoltage10MinDisconnectTrip.Maximum
        End If

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''GENSET CONFIG CHANGES ENDS'''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''


        frmMainForm.cbPrimaryMaxPowerUnits.SelectedIndex = GetRegistryValueDWord("LastACSourceUnits", 0, "")


        ' This final decision on the float return input overrides the earlier assignment. DC
        ' sources always use digital input 1, and every other source gets None.
        If Me.rbDC.Checked = True Then          'float return input needed for DC source regardless of battery technology
            frmMainForm.cbFloatReturnInput.Text = "Digital Control Input 1"   'shunt CT to indicate any source
        Else
            frmMainForm.cbFloatReturnInput.Text = "None"
        End If

        ' Automatic generator control maps the run output to relay 1 and enables generator
        ' control. Otherwise both are cleared, though the backup option below can enable them
        ' again.
        If Me.rbGenAuto.Checked = True Then

            frmMainForm.cbGeneratorRunOutput.Text = "Relay Output 1"
            frmMainForm.cbGeneratorControl.Text = "Enabled"
        Else
            frmMainForm.cbGeneratorRunOutput.Text = "None"
            frmMainForm.cbGeneratorControl.Text = "Disabled"
        End If

        ' Grid-fail backup enables generator control even without automatic mode. It sets the
        ' alternate power per phase in kVA and overwrites the normal period SoCs, whichever
        ' generator option was chosen.
        If Me.chkGFGB.Checked = True Then
            frmMainForm.cbGeneratorControl.Text = "Enabled"
            subUpdateGeneratorAvailableSetting(frmMainForm.cbGeneratorAvailable, 0, False)

            frmMainForm.cbAlternateMaxPowerUnits.Text = "kVA"
            frmMainForm.nudAlternateMaxPower.Value = Me.nudGenSize.Value / NumberOfPhasesInGenerator
            frmMainForm.nudNormalPeriodStartSoC.Value = Me.nudGenStartSoC.Value
            frmMainForm.nudNormalPeriodStopSoC.Value = Me.nudGenStopSoC.Value
            frmMainForm.cbAcInputPowerLevelInput.Text = "Follow Backup Select"
            InteractWithUserRegardingConfigSettingChanges = False 'becasue the Go Off Grid function will occur after the BACKUP select is set to follow, the AC source power level is not updated
            frmMainForm.cbAllowExportInput.Text = "Follow Backup Select"
            frmMainForm.cbGridFailBackupEnable.Text = "Enabled"
            frmMainForm.cbGridAvailableInput.Text = "Digital Control Input 4"
            frmMainForm.cbBackupSelectOutput.Text = "Relay Output 3"
            ' Backup select relays are added per phase. Two Phase adds L2, and Three Phase and
            ' Three Phase + Split add L2 and L3. Split Phase and Multi Single Phase add nothing
            ' beyond phase 1.
            If Me.rbMultiPhase.Checked = True Then
                Select Case cbMultiPhase.Text
                    Case "Multi Single Phase"
                    'nothing to do
                    Case "Two Phase (120°)"
                        frmMainForm.cbBackupSelectOutput_L2.Text = "Relay Output 3"
                    Case "Three Phase"
                        frmMainForm.cbBackupSelectOutput_L2.Text = "Relay Output 3"
                        frmMainForm.cbBackupSelectOutput_L3.Text = "Relay Output 3"
                    Case "Three Phase + Split"
                        frmMainForm.cbBackupSelectOutput_L2.Text = "Relay Output 3"
                        frmMainForm.cbBackupSelectOutput_L3.Text = "Relay Output 3"
                    Case "Split Phase (180°)"
                End Select
            End If
            ' These repeat the generator output mapping so the backup option ends with relay 1 as
            ' the run output and no start output.
            frmMainForm.cbGeneratorStartOutput.Text = "None"  'genset control is autostart
            frmMainForm.cbGeneratorRunOutput.Text = "Relay Output 1"
        End If
        ' The lockout window copies its start and stop times and the no-load and full-load
        ' low-battery levels. It also enables a low-SoC start whose own start and stop SoC come
        ' from the lockout override fields.
        If Me.chkGenLockout.Checked = True Then

            frmMainForm.cbGenLockOut.Text = "Enabled"
            frmMainForm.dtpGenLockOutStartTime.Value = Me.dtpGenLockoutStartHour.Value
            frmMainForm.dtpGenLockOutStopTime.Value = Me.dtpGenLockoutStopHour.Value
            frmMainForm.nudLowBatteryToStartGenNoLoad.Value = Me.nudGen_LowBatteryToStartGenNoLoad.Value     'Zero Load LOx Level
            frmMainForm.nudLowBatteryToStartGenFullLoad.Value = Me.nudGen_LowBatteryToStartGenFullLoad.Value      'Full Load LOx Level
            frmMainForm.cbLowSoCToStartGen.Text = "Enabled"
            'all should be okay if we schedule these parameters differently so enable day ahead will not require the LOx level be changed @5pm to the LD level.
            'this will e needed as the LO is required to switch at 5pm for a day ahead supply requirement.
            frmMainForm.nudLowSoCToStartGenStartSoC.Value = Me.nudGenLockoutOverrideStartSoC.Value
            frmMainForm.nudLowSoCToStartGenStopSoC.Value = Me.nudGenLockoutOverrideStopSoC.Value
        Else
            frmMainForm.cbGenLockOut.Text = "Disabled"
        End If
        ' User interaction with setting changes is turned back on only after every write above, so
        ' none of those writes prompted the user.
        InteractWithUserRegardingConfigSettingChanges = True
        ' This leaves the main form on its first main tab and second site tab.
        frmMainForm.MainTabControl.SelectTab(0)
        frmMainForm.SiteTabControl.SelectTab(1)
        ' The connection type and USB device are set only for USB configuration. Other connection
        ' choices leave the main form's connection settings unchanged.
        If Me.rbUSBConfig.Checked = True Then
            frmMainForm.cbConnectionType.Text = "USB"
            frmMainForm.cbUsbDevices.Text = Me.cbUSBdevices.Text
        End If


        ' This changes only the wizard's own password field, filling a blank entry with a fixed
        ' default. It runs after the transfer, so nothing above reads the new value.
        If Me.tbUserAccessPassword.Text = "" Then           'default password of "Dalsalio SP PRO" is assigned in the account tab of EasyStart if the password field is blank.
            Me.tbUserAccessPassword.Text = "Dalsalio SP PRO"
        End If

        ' This clears only the local variable. The default instance of the main form keeps all the
        ' values written above.
        frmMainForm = Nothing
    End Sub


End Class
