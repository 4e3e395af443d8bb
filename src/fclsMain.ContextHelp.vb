Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Context Help"

    ''' <summary>
    ''' A right click on a setting's label, box or group, or on a tab, opens the help document at
    ''' that control's topic, named like the group topics: ".indd:" and the control's name. A tab
    ''' control opens its selected page's topic, "tp" and the page's name after "tab", as
    ''' ".indd:tpSite" for tabSite.
    ''' </summary>
    Private Sub SettingHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        DataViewTabControl.MouseDown, MainTabControl.MouseDown, SiteTabControl.MouseDown, cbComPort.MouseDown, cbComRate.MouseDown, cbConnectionType.MouseDown, _
        gb100PercentCharge.MouseDown, gbACInputLockout.MouseDown, gbACInputSafetyMonitor.MouseDown, gbACLoadOutputs.MouseDown, gbACLoadOutputs_L2.MouseDown, gbACLoadOutputs_L3.MouseDown, _
        gbACLoadOutputs_L4.MouseDown, gbACOutput.MouseDown, gbACSourcePowerControlSysSched7.MouseDown, gbACSourcePowerControlSysSched8.MouseDown, gbAbsorbptionStage.MouseDown, gbAbsorpFloatTransition.MouseDown, _
        gbAcCoupledInverterControl.MouseDown, gbAcSourceLogging.MouseDown, gbAcceptableRange.MouseDown, gbActivationSysSched1.MouseDown, gbActivationSysSched2.MouseDown, gbActivationSysSched3.MouseDown, _
        gbActivationSysSched4.MouseDown, gbActivationSysSched5.MouseDown, gbActivationSysSched6.MouseDown, gbAlarm.MouseDown, gbAlarmType.MouseDown, gbAllowPowerOverride.MouseDown, _
        gbAnalogControl.MouseDown, gbAnalogControl_L2.MouseDown, gbAnalogControl_L3.MouseDown, gbAnalogControl_L4.MouseDown, gbAutoFaultRecovery.MouseDown, gbBatteryChargerOutputs_L2.MouseDown, _
        gbBatteryChargerOutputs_L3.MouseDown, gbBatteryChargerOutputs_L4.MouseDown, gbBatteryOutput.MouseDown, gbBmsSelect.MouseDown, gbBmsStatus.MouseDown, gbBulkStage.MouseDown, _
        gbChargeSettings.MouseDown, gbChargeTempComp.MouseDown, gbChargingControlSysSched7.MouseDown, gbChargingControlSysSched8.MouseDown, gbCommunication.MouseDown, gbDCHistory_DCEnergyTotals.MouseDown, _
        gbDCHistory_DCInverterEnergy.MouseDown, gbDCHistory_HoursOfFloat.MouseDown, gbDCShutdown.MouseDown, gbDateControlSysSched1.MouseDown, gbDateControlSysSched2.MouseDown, gbDateControlSysSched3.MouseDown, _
        gbDateControlSysSched4.MouseDown, gbDateControlSysSched5.MouseDown, gbDateControlSysSched6.MouseDown, gbDateControlSysSched7.MouseDown, gbDateControlSysSched8.MouseDown, gbDcCoupling.MouseDown, _
        gbDigIn.MouseDown, gbDigitalControl.MouseDown, gbDigitalControlSysSched1.MouseDown, gbDigitalControlSysSched2.MouseDown, gbDigitalControlSysSched3.MouseDown, gbDigitalControlSysSched4.MouseDown, _
        gbDigitalControlSysSched5.MouseDown, gbDigitalControlSysSched6.MouseDown, gbDigitalControlSysSched7.MouseDown, gbDigitalControlSysSched8.MouseDown, gbDigitalOutputSysSched1.MouseDown, gbDigitalOutputSysSched2.MouseDown, _
        gbDigitalOutputSysSched3.MouseDown, gbDigitalOutputSysSched4.MouseDown, gbDigitalOutputSysSched5.MouseDown, gbDigitalOutputSysSched6.MouseDown, gbDigitalOutputSysSched7.MouseDown, gbDigitalOutputSysSched8.MouseDown, _
        gbEconoMode.MouseDown, gbEqualiseStage.MouseDown, gbExpansionCard.MouseDown, gbExportOnDemandSysSched7.MouseDown, gbExportOnDemandSysSched8.MouseDown, gbExtRegulatorOutputs.MouseDown, _
        gbFallBackSchedule.MouseDown, gbFan.MouseDown, gbFloatStage.MouseDown, gbGeneratorControl.MouseDown, gbGeneratorInputs.MouseDown, gbGeneratorOutputs.MouseDown, _
        gbGeneratorSignalTiming.MouseDown, gbIndependentGridDisconnect.MouseDown, gbInitialStage.MouseDown, gbInverterLockout.MouseDown, gbKacoLinkTest.MouseDown, gbKacoMode.MouseDown, _
        gbKaco_1.MouseDown, gbLimits.MouseDown, gbMidPointMonitoring.MouseDown, gbMpptID.MouseDown, gbMultiPhaseACSolarTotal.MouseDown, gbMultiPhaseAcL1.MouseDown, _
        gbMultiPhaseAcL2.MouseDown, gbMultiPhaseAcL3.MouseDown, gbMultiPhaseAcL4.MouseDown, gbMultiPhaseAcSolarL1.MouseDown, gbMultiPhaseAcSolarL2.MouseDown, gbMultiPhaseAcSolarL3.MouseDown, _
        gbMultiPhaseAcSolarL4.MouseDown, gbMultiPhaseAcTotal.MouseDown, gbMultiPhaseDCL3.MouseDown, gbMultiPhaseDCL4.MouseDown, gbMultiPhaseDcTotal.MouseDown, gbMultipleChargers.MouseDown, _
        gbMultiplePhase.MouseDown, gbNow_SystemRegulationStatus.MouseDown, gbOn15Min.MouseDown, gbOn5Min.MouseDown, gbOnMidPoint.MouseDown, gbOnSOCRenewableAssist.MouseDown, _
        gbOnSoCNightAssist.MouseDown, gbOnSoCNormal.MouseDown, gbOnSoCRenewablePreffered.MouseDown, gbOverTempProtection.MouseDown, gbParallelConnectMode.MouseDown, gbPower.MouseDown, _
        gbPowerQualityCos.MouseDown, gbPowerQualityDrm.MouseDown, gbPowerQualityFrequency.MouseDown, gbPowerQualityGenerationManagement.MouseDown, gbPowerQualityMinChargeV.MouseDown, gbPowerQualityPowerFactor.MouseDown, _
        gbPowerQualityRampRate.MouseDown, gbPowerQualityVoltVar.MouseDown, gbPowerQualityVoltageBalance.MouseDown, gbPowerUpMode.MouseDown, gbResetSchedule.MouseDown, gbResetSoC.MouseDown, _
        gbRunSchedule.MouseDown, gbServiceZeroShunts.MouseDown, gbSetDateTime.MouseDown, gbShunt1.MouseDown, gbShunt1_L2.MouseDown, gbShunt1_L3.MouseDown, _
        gbShunt1_L4.MouseDown, gbShunt2.MouseDown, gbSpProPowerControlSysSched7.MouseDown, gbSpProPowerControlSysSched8.MouseDown, gbSynchOverloadShutdownCountTrips.MouseDown, gbTechData_Battery.MouseDown, _
        gbTechData_ComponentLife.MouseDown, gbTechData_DRM.MouseDown, gbTechData_FactorySettings.MouseDown, gbTechData_Inverter.MouseDown, gbTechData_Power.MouseDown, gbTechData_TempControl.MouseDown, _
        gbTime.MouseDown, gbTimedAssertOutput.MouseDown, gbTimedAssertOutput_L2.MouseDown, gbTimedAssertOutput_L3.MouseDown, gbTimedAssertOutput_L4.MouseDown, gbUserPassword.MouseDown, _
        lbl15MinuteAverageBatteryToStartGenerator.MouseDown, lbl5MinuteAverageBatteryToStartGenerator.MouseDown, lblACFreqMax.MouseDown, lblACFreqMin.MouseDown, lblACInputLockout.MouseDown, lblACInputSafetyMonitorNewState.MouseDown, _
        lblACInputSafetyMonitorPresentState.MouseDown, lblACInputStartTime.MouseDown, lblACInputStopTime.MouseDown, lblACInverterRmsVolts_Tech.MouseDown, lblACLoadkWhDateofReset.MouseDown, lblACLoadkWhResetableAcc.MouseDown, _
        lblACLoadkWhResetableAccAvg.MouseDown, lblACVMax.MouseDown, lblACVMin.MouseDown, lblAbsoluteVoltageLimit.MouseDown, lblAbsorbChangeTime.MouseDown, lblAbsorbChargeI.MouseDown, _
        lblAbsorbChargeV.MouseDown, lblAbsorbIChange.MouseDown, lblAbsorbInput.MouseDown, lblAbsorbInputEdge.MouseDown, lblAbsorbMaxTime.MouseDown, lblAbsorbOutput.MouseDown, _
        lblAbsorbOutput_L2.MouseDown, lblAbsorbOutput_L3.MouseDown, lblAbsorbOutput_L4.MouseDown, lblAcChargerLockoutScheduleMode.MouseDown, lblAcCoupledAlarmOutput.MouseDown, lblAcCoupledAlarmOutput_L2.MouseDown, _
        lblAcCoupledAlarmOutput_L3.MouseDown, lblAcCoupledAlarmOutput_L4.MouseDown, lblAcCoupledHiBatteryInstantTripV.MouseDown, lblAcCoupledInverterControl.MouseDown, lblAcInputPowerLevelInput.MouseDown, lblAcLoadKwCtrlAssertThreshold.MouseDown, _
        lblAcLoadKwCtrlAssertThreshold_L2.MouseDown, lblAcLoadKwCtrlAssertThreshold_L3.MouseDown, lblAcLoadKwCtrlAssertThreshold_L4.MouseDown, lblAcLoadKwCtrlOutput.MouseDown, lblAcLoadKwCtrlOutput_L2.MouseDown, lblAcLoadKwCtrlOutput_L3.MouseDown, _
        lblAcLoadKwCtrlOutput_L4.MouseDown, lblAcLoadKwhCtrlAssertThreshold.MouseDown, lblAcLoadKwhCtrlAssertThreshold_L2.MouseDown, lblAcLoadKwhCtrlAssertThreshold_L3.MouseDown, lblAcLoadKwhCtrlAssertThreshold_L4.MouseDown, lblAcLoadKwhCtrlOutput.MouseDown, _
        lblAcLoadKwhCtrlOutput_L2.MouseDown, lblAcLoadKwhCtrlOutput_L3.MouseDown, lblAcLoadKwhCtrlOutput_L4.MouseDown, lblAcSourcePower.MouseDown, lblAcSourceReactivePower.MouseDown, lblActiveDrmExportLimit.MouseDown, _
        lblActiveDrmSupportLimit.MouseDown, lblActiveDrms.MouseDown, lblAlarmOutput.MouseDown, lblAlarmType.MouseDown, lblAllowExportInput.MouseDown, lblAllowPowerOverrideNew.MouseDown, _
        lblAllowPowerOverrideNewRange.MouseDown, lblAllowPowerOverridePresent.MouseDown, lblAlternateMaxPower.MouseDown, lblAlternativeACFreqMax.MouseDown, lblAlternativeACFreqMin.MouseDown, lblAlternativeACVMax.MouseDown, _
        lblAlternativeACVMin.MouseDown, lblAnalogControlAssertLevel.MouseDown, lblAnalogControlAssertLevel_L2.MouseDown, lblAnalogControlAssertLevel_L3.MouseDown, lblAnalogControlAssertLevel_L4.MouseDown, lblAnalogControlDeassertLevel.MouseDown, _
        lblAnalogControlDeassertLevel_L2.MouseDown, lblAnalogControlDeassertLevel_L3.MouseDown, lblAnalogControlDeassertLevel_L4.MouseDown, lblAnalogControlInput.MouseDown, lblAnalogControlInput_L2.MouseDown, lblAnalogControlInput_L3.MouseDown, _
        lblAnalogControlInput_L4.MouseDown, lblAnalogControlOutput.MouseDown, lblAnalogControlOutput_L2.MouseDown, lblAnalogControlOutput_L3.MouseDown, lblAnalogControlOutput_L4.MouseDown, lblApplicationType.MouseDown, _
        lblBackOffRate.MouseDown, lblBackOffTemperature.MouseDown, lblBackupSelectOutput_L2.MouseDown, lblBackupSelectOutput_L3.MouseDown, lblBackupSelectOutput_L4.MouseDown, lblBattMidPointStartGenerator.MouseDown, _
        lblBatteryCableLoss.MouseDown, lblBatteryCableLossPercent.MouseDown, lblBatteryCurrent.MouseDown, lblBatteryMidpointError.MouseDown, lblBatterySize.MouseDown, lblBatterySocTech.MouseDown, _
        lblBatteryTemperature.MouseDown, lblBatteryType.MouseDown, lblBatteryVoltageAssertLevel.MouseDown, lblBatteryVoltageDeassertLevel.MouseDown, lblBatteryVoltageOutput.MouseDown, lblBatterylessMode.MouseDown, _
        lblBeeperControl.MouseDown, lblBeeperLockoutStartTime.MouseDown, lblBeeperLockoutStopTime.MouseDown, lblBulkChargeI.MouseDown, lblBulkChargeTime.MouseDown, lblBulkChargeV.MouseDown, _
        lblBulkInput.MouseDown, lblBulkInputEdge.MouseDown, lblBulkOutput.MouseDown, lblBulkOutput_L2.MouseDown, lblBulkOutput_L3.MouseDown, lblBulkOutput_L4.MouseDown, _
        lblCapacitorLifeConsumedFilter.MouseDown, lblCapacitorLifeConsumedPM1.MouseDown, lblCapacitorLifeConsumedPM2.MouseDown, lblChargeIndex.MouseDown, lblChargeLowFrequencyRampEnd.MouseDown, lblChargeLowFrequencyRampEndRange.MouseDown, _
        lblChargeReductionMode.MouseDown, lblChargeStatus.MouseDown, lblChargerLockoutRequested.MouseDown, lblConectionStatusStatusBar.MouseDown, lblConectionTimeStatusBar.MouseDown, lblConnectionType.MouseDown, _
        lblConstantVarPercent.MouseDown, lblControlBoardTemperature.MouseDown, lblControlPCAModStatus.MouseDown, lblControlPCARevNumber.MouseDown, lblControlPCASerialNumber.MouseDown, lblCosMode.MouseDown, _
        lblCosPowerFactorEnd.MouseDown, lblCosPowerFactorEndRange.MouseDown, lblCountryCode.MouseDown, lblDCkWhDateofReset.MouseDown, lblDCkWhIn.MouseDown, lblDCkWhNET.MouseDown, _
        lblDCkWhOut.MouseDown, lblDaysSinceEqualise.MouseDown, lblDaysSinceRecharge.MouseDown, lblDaystoEqualise.MouseDown, lblDaystoRecharge.MouseDown, lblDetailedDataLogInterval.MouseDown, _
        lblDigitalControlInput.MouseDown, lblDigitalControlOutput.MouseDown, lblDigitalControlState.MouseDown, lblDigitalInStatus1.MouseDown, lblDisableSPLINKLoginPassword.MouseDown, lblDrm3ReactivePower.MouseDown, _
        lblDrm3ReactivePowerRange.MouseDown, lblDrm7ReactivePower.MouseDown, lblDrm7ReactivePowerRange.MouseDown, lblDrmMode.MouseDown, lblDrmSource.MouseDown, lblEcono.MouseDown, _
        lblEconoThreshold.MouseDown, lblEqualiseI.MouseDown, lblEqualiseInput.MouseDown, lblEqualiseInputEdge.MouseDown, lblEqualiseOutput.MouseDown, lblEqualiseOutput_L2.MouseDown, _
        lblEqualiseOutput_L3.MouseDown, lblEqualiseOutput_L4.MouseDown, lblEqualiseTime.MouseDown, lblEqualiseV.MouseDown, lblExpansionNewState.MouseDown, lblExpansionPresentState.MouseDown, _
        lblExportRampTime.MouseDown, lblExportReductionMode.MouseDown, lblExternalRegulatorBypass.MouseDown, lblExternalRegulatorControl.MouseDown, lblFanLife.MouseDown, lblFanSpeed.MouseDown, _
        lblFloatHrs30DayAccAvg.MouseDown, lblFloatHrs365DayAccAvg.MouseDown, lblFloatHrs7DayAccAvg.MouseDown, lblFloatHrsYearAcc.MouseDown, lblFloatHrsYearAccAvg.MouseDown, lblFloatI.MouseDown, _
        lblFloatOutput.MouseDown, lblFloatOutput_L2.MouseDown, lblFloatOutput_L3.MouseDown, lblFloatOutput_L4.MouseDown, lblFloatReturn.MouseDown, lblFloatReturnInput.MouseDown, _
        lblFloatReturnInputEdge.MouseDown, lblFloatV.MouseDown, lblGenerationManagementExportTarget.MouseDown, lblGenerationManagementMaximumExportPower.MouseDown, lblGenerationManagementMaximumExportPowerRange.MouseDown, lblGenerationManagementMinimumSoc.MouseDown, _
        lblGenerationManagementMinimumSocRange.MouseDown, lblGenerationManagementMode.MouseDown, lblGenerationManagementRampDown.MouseDown, lblGenerationManagementRampDownRange.MouseDown, lblGenerationManagementRampUp.MouseDown, lblGenerationManagementRampUpRange.MouseDown, _
        lblGeneratorAvailable.MouseDown, lblGeneratorAvailableInput.MouseDown, lblGeneratorControl.MouseDown, lblGeneratorFaultInput.MouseDown, lblGeneratorLowFuelInput.MouseDown, lblGeneratorNoFuelInput.MouseDown, _
        lblGeneratorRunOutput.MouseDown, lblGeneratorStartDelay.MouseDown, lblGeneratorStartOutput.MouseDown, lblGeneratorStartTime.MouseDown, lblGridFailBackupEnable.MouseDown, lblGridFailBeeper.MouseDown, _
        lblGridSoftwareVersion.MouseDown, lblHeatsinkTemperature.MouseDown, lblHighBatteryAlert.MouseDown, lblHighBatteryAlert_L2.MouseDown, lblHighBatteryAlert_L3.MouseDown, lblHighBatteryAlert_L4.MouseDown, _
        lblHighBatteryTempProtectionLimit.MouseDown, lblHighDcAlert.MouseDown, lblHighDcAlertClear.MouseDown, lblIndependentGridDisconnectNew.MouseDown, lblIndependentGridDisconnectNewRange.MouseDown, lblIndependentGridDisconnectPresent.MouseDown, _
        lblInitialChargeI.MouseDown, lblInitialChargeTime.MouseDown, lblInitialChargeV.MouseDown, lblInitialInput.MouseDown, lblInitialInputEdge.MouseDown, lblInitialOutput.MouseDown, _
        lblInitialOutput_L2.MouseDown, lblInitialOutput_L3.MouseDown, lblInitialOutput_L4.MouseDown, lblInitialReturnVoltage.MouseDown, lblInitialSoC.MouseDown, lblInletAirTemperature.MouseDown, _
        lblInverterACPower.MouseDown, lblInverterAcVolts.MouseDown, lblInverterDCkWh30DayAcc.MouseDown, lblInverterDCkWh30DayAccAvg.MouseDown, lblInverterDCkWh365DayAcc.MouseDown, lblInverterDCkWh365DayAccAvg.MouseDown, _
        lblInverterDCkWh7DayAcc.MouseDown, lblInverterDCkWh7DayAccAvg.MouseDown, lblInverterDCkWhPreviousAcc.MouseDown, lblInverterDCkWhResetableAcc.MouseDown, lblInverterDCkWhResetableAccAvg.MouseDown, lblInverterDCkWhResetableDateofReset.MouseDown, _
        lblInverterDCkWhTotalAcc.MouseDown, lblInverterDCkWhYearAcc.MouseDown, lblInverterDCkWhYearAccAvg.MouseDown, lblInverterDateAndTimeStatusBar.MouseDown, lblInverterLockOutSchedule1.MouseDown, lblInverterLockoutInput.MouseDown, _
        lblInverterLockoutInputEdge.MouseDown, lblInverterLockoutSchedule1StartTime.MouseDown, lblInverterLockoutSchedule1StopTime.MouseDown, lblInverterPowerFactor.MouseDown, lblInverterReactivePower.MouseDown, lblInverterRunHrsTotalAcc.MouseDown, _
        lblKacoFallback.MouseDown, lblKacoFallback_L2.MouseDown, lblKacoFallback_L3.MouseDown, lblKacoFallback_L4.MouseDown, lblKacoLinkTest.MouseDown, lblKacoPort.MouseDown, _
        lblKacoPort_L2.MouseDown, lblKacoPort_L3.MouseDown, lblKacoPort_L4.MouseDown, lblLaggingVarMax.MouseDown, lblLaggingVarMaxRange.MouseDown, lblLeadingVarMax.MouseDown, _
        lblLeadingVarMaxRange.MouseDown, lblLoadVoltsHighFrequencyRipple.MouseDown, lblLowBattShdwnOverrride.MouseDown, lblLowDcShutDown0PercentLoad.MouseDown, lblLowDcShutDown100PercentLoad.MouseDown, lblLowDcShutDownRecovery.MouseDown, _
        lblMaxDaysBetweenPeriodicRecharge.MouseDown, lblMaxPeakACVoltage.MouseDown, lblMaximumChargeCapability.MouseDown, lblMaximumCompensationTemperature.MouseDown, lblMidPointRange.MouseDown, lblMidpointEqualiseRequest.MouseDown, _
        lblMidpointMonitoringEnable.MouseDown, lblMinimumCompensationTemperature.MouseDown, lblModemInit.MouseDown, lblModemPhoneNumber.MouseDown, lblMpptID.MouseDown, lblMpptIDRange.MouseDown, _
        lblMpptModel.MouseDown, lblMpptNumber.MouseDown, lblMultiACSourceStatus.MouseDown, lblMultiAcInverterPowerL3.MouseDown, lblMultiAcInverterPowerL4.MouseDown, lblMultiAcOutStatus.MouseDown, _
        lblMultiAcSourcePowerL3.MouseDown, lblMultiAcSourcePowerL4.MouseDown, lblMultiBatteryChargerStage.MouseDown, lblMultiBatteryCurrentL1.MouseDown, lblMultiBatteryCurrentL2.MouseDown, lblMultiBatteryCurrentL3.MouseDown, _
        lblMultiBatteryCurrentL4.MouseDown, lblMultiBatterySoC.MouseDown, lblMultiDCSolarL1.MouseDown, lblMultiDCSolarL2.MouseDown, lblMultiDCSolarL3.MouseDown, lblMultiDCSolarL4.MouseDown, _
        lblMultiDCSolarTotal.MouseDown, lblMultiDragDrop.MouseDown, lblMultiInverterPlan.MouseDown, lblMultiL1.MouseDown, lblMultiL2.MouseDown, lblMultiL3.MouseDown, _
        lblMultiL4.MouseDown, lblMultiLoadPowerL1.MouseDown, lblMultiLoadPowerL2.MouseDown, lblMultiLoadPowerL3.MouseDown, lblMultiLoadPowerL4.MouseDown, lblMultiPhaseControllers.MouseDown, _
        lblMultiPhaseFollowers.MouseDown, lblMultiSave.MouseDown, lblMultiUnassigned.MouseDown, lblMultipleChargers.MouseDown, lblMultiplePhase.MouseDown, lblNetworkPowerMeter.MouseDown, _
        lblNewUserPassword.MouseDown, lblNominalFrequency.MouseDown, lblNormalPeriodStartSoC.MouseDown, lblNormalPeriodStopSoC.MouseDown, lblNumberOfKacosConnected_L2.MouseDown, lblNumberOfKacosConnected_L3.MouseDown, _
        lblNumberOfKacosConnected_L4.MouseDown, lblOutputModeStatusBar.MouseDown, lblOveridePartialSoCStop.MouseDown, lblPM1ModStatus.MouseDown, lblPM1RevNumber.MouseDown, lblPM1SerialNumber.MouseDown, _
        lblPM2ModStatus.MouseDown, lblPM2RevNumber.MouseDown, lblPM2SerialNumber.MouseDown, lblParallelConnectMode.MouseDown, lblPeriodicRecharge.MouseDown, lblPort1AccInput.MouseDown, _
        lblPort1Baudrate.MouseDown, lblPort1DTRDCD.MouseDown, lblPort2Baudrate.MouseDown, lblPort2DTRDCD.MouseDown, lblPowerControlModeEnabled.MouseDown, lblPowerOverrideInput.MouseDown, _
        lblPowerUpMode.MouseDown, lblPreSynchGeneratorWarmUp.MouseDown, lblPresentDateTime.MouseDown, lblPresentSoc.MouseDown, lblPrimaryMaxPower.MouseDown, lblReferenceATemperatureCoefficent.MouseDown, _
        lblReferenceBTemperatureCoefficent.MouseDown, lblReferenceTemperatureA.MouseDown, lblReferenceTemperatureB.MouseDown, lblRemoteAcInputContactor_L2.MouseDown, lblRemoteAcInputContactor_L3.MouseDown, lblRemoteAcInputContactor_L4.MouseDown, _
        lblResetScheduleNew.MouseDown, lblResetScheduleNewRange.MouseDown, lblResetSchedulePresent.MouseDown, lblResyncDelay.MouseDown, lblScalingShunt1MaxCurrent.MouseDown, lblScalingShunt1MaxCurrent_L2.MouseDown, _
        lblScalingShunt1MaxCurrent_L3.MouseDown, lblScalingShunt1MaxCurrent_L4.MouseDown, lblScalingShunt1MaxVoltage.MouseDown, lblScalingShunt1MaxVoltage_L2.MouseDown, lblScalingShunt1MaxVoltage_L3.MouseDown, lblScalingShunt1MaxVoltage_L4.MouseDown, _
        lblScalingShunt2MaxCurrent.MouseDown, lblScalingShunt2MaxVoltage.MouseDown, lblScalingShunt2MaxVoltage_L2.MouseDown, lblSelectLivePassword.MouseDown, lblServiceFanLife.MouseDown, lblServiceRequiredStatusBar.MouseDown, _
        lblShunt1Name.MouseDown, lblShunt1Name_L2.MouseDown, lblShunt1Name_L3.MouseDown, lblShunt1Name_L4.MouseDown, lblShunt2Name.MouseDown, lblShunt2Name_L2.MouseDown, _
        lblShutdownTimeSchedule1.MouseDown, lblShutdownTimeSchedule1Day.MouseDown, lblShutdownTimeSchedule1StartTime.MouseDown, lblShutdownTimeSchedule1StopTime.MouseDown, lblShutdownTimeSchedule2.MouseDown, lblShutdownTimeSchedule2Day.MouseDown, _
        lblShutdownTimeSchedule2StartTime.MouseDown, lblShutdownTimeSchedule2StopTime.MouseDown, lblShutdownTimeSchedule3.MouseDown, lblShutdownTimeSchedule3Day.MouseDown, lblShutdownTimeSchedule3StartTime.MouseDown, lblShutdownTimeSchedule3StopTime.MouseDown, _
        lblShutdownTimeSchedule4.MouseDown, lblShutdownTimeSchedule4Day.MouseDown, lblShutdownTimeSchedule4StartTime.MouseDown, lblShutdownTimeSchedule4StopTime.MouseDown, lblSoCMonitor.MouseDown, lblSoCNightAssistPeriod.MouseDown, _
        lblSoCNightAssistPeriodStartSoC.MouseDown, lblSoCNightAssistPeriodStartTime.MouseDown, lblSoCNightAssistPeriodStopSoC.MouseDown, lblSoCNightAssistPeriodStopTime.MouseDown, lblSoCOutput.MouseDown, lblSoCRenewPrefferedPeriod.MouseDown, _
        lblSoCRenewPrefferedPeriodStartSoC.MouseDown, lblSoCRenewPrefferedPeriodStartTime.MouseDown, lblSoCRenewPrefferedPeriodStopSoC.MouseDown, lblSoCRenewPrefferedPeriodStopTime.MouseDown, lblSocAssertLevel.MouseDown, lblSocDeassertLevel.MouseDown, _
        lblSoftBattery.MouseDown, lblStatOfChargeShutdownSoC.MouseDown, lblStateOfChargeShutdown.MouseDown, lblStopSoCOverridePeriodicFloat.MouseDown, lblStringInverterSupport.MouseDown, lblSynchOverloadShutdownCountTripNew.MouseDown, _
        lblSynchOverloadShutdownCountTripPresent.MouseDown, lblSysRegActiveSchedule.MouseDown, lblSysRegChargePowerLimit.MouseDown, lblSysRegChargerStatus.MouseDown, lblSysRegExportOnDemandTarget.MouseDown, lblSysRegExportPowerLimit.MouseDown, _
        lblSysRegInputPowerLimit.MouseDown, lblSysRegInverterLockoutStatus.MouseDown, lblSysRegSourceDisconnectStatus.MouseDown, lblSysRegSupportPowerLimit.MouseDown, lblSystemFaultRecovery.MouseDown, lblSystemSchedule1AcSourceDisconnect.MouseDown, _
        lblSystemSchedule1ChargeOverrideACSource.MouseDown, lblSystemSchedule1Day.MouseDown, lblSystemSchedule1DigitalInput.MouseDown, lblSystemSchedule1DigitalInputEdge.MouseDown, lblSystemSchedule1DigitalOutput.MouseDown, lblSystemSchedule1DigitalOutput_L2.MouseDown, _
        lblSystemSchedule1DigitalOutput_L3.MouseDown, lblSystemSchedule1DigitalOutput_L4.MouseDown, lblSystemSchedule1Enable.MouseDown, lblSystemSchedule1InvDcChargeCapacity.MouseDown, lblSystemSchedule1InvDcChargeCapacityViaSoC.MouseDown, lblSystemSchedule1InverterLockout.MouseDown, _
        lblSystemSchedule1StartDate.MouseDown, lblSystemSchedule1StartTime.MouseDown, lblSystemSchedule1StopDate.MouseDown, lblSystemSchedule1StopTime.MouseDown, lblSystemSchedule2ChargeOverrideACSource.MouseDown, lblSystemSchedule2Day.MouseDown, _
        lblSystemSchedule2DigitalInput.MouseDown, lblSystemSchedule2DigitalInputEdge.MouseDown, lblSystemSchedule2DigitalOutput.MouseDown, lblSystemSchedule2DigitalOutput_L2.MouseDown, lblSystemSchedule2DigitalOutput_L3.MouseDown, lblSystemSchedule2DigitalOutput_L4.MouseDown, _
        lblSystemSchedule2Enable.MouseDown, lblSystemSchedule2StartDate.MouseDown, lblSystemSchedule2StartTime.MouseDown, lblSystemSchedule2StopDate.MouseDown, lblSystemSchedule2StopTime.MouseDown, lblSystemSchedule3ChargeOverrideACSource.MouseDown, _
        lblSystemSchedule3Day.MouseDown, lblSystemSchedule3DigitalInput.MouseDown, lblSystemSchedule3DigitalInputEdge.MouseDown, lblSystemSchedule3DigitalOutput.MouseDown, lblSystemSchedule3DigitalOutput_L2.MouseDown, lblSystemSchedule3DigitalOutput_L3.MouseDown, _
        lblSystemSchedule3DigitalOutput_L4.MouseDown, lblSystemSchedule3Enable.MouseDown, lblSystemSchedule3StartDate.MouseDown, lblSystemSchedule3StartTime.MouseDown, lblSystemSchedule3StopDate.MouseDown, lblSystemSchedule3StopTime.MouseDown, _
        lblSystemSchedule4ChargeOverrideACSource.MouseDown, lblSystemSchedule4Day.MouseDown, lblSystemSchedule4DigitalInput.MouseDown, lblSystemSchedule4DigitalInputEdge.MouseDown, lblSystemSchedule4DigitalOutput.MouseDown, lblSystemSchedule4DigitalOutput_L2.MouseDown, _
        lblSystemSchedule4DigitalOutput_L3.MouseDown, lblSystemSchedule4DigitalOutput_L4.MouseDown, lblSystemSchedule4Enable.MouseDown, lblSystemSchedule4StartDate.MouseDown, lblSystemSchedule4StartTime.MouseDown, lblSystemSchedule4StopDate.MouseDown, _
        lblSystemSchedule4StopTime.MouseDown, lblSystemSchedule5ChargeOverrideACSource.MouseDown, lblSystemSchedule5ChargerLockoutViaSoC.MouseDown, lblSystemSchedule5Day.MouseDown, lblSystemSchedule5DigitalInput.MouseDown, lblSystemSchedule5DigitalInputEdge.MouseDown, _
        lblSystemSchedule5DigitalOutput.MouseDown, lblSystemSchedule5DigitalOutput_L2.MouseDown, lblSystemSchedule5DigitalOutput_L3.MouseDown, lblSystemSchedule5DigitalOutput_L4.MouseDown, lblSystemSchedule5Enable.MouseDown, lblSystemSchedule5StartDate.MouseDown, _
        lblSystemSchedule5StartTime.MouseDown, lblSystemSchedule5StopDate.MouseDown, lblSystemSchedule5StopTime.MouseDown, lblSystemSchedule6AcInputCapacity.MouseDown, lblSystemSchedule6ChargeOverrideACSource.MouseDown, lblSystemSchedule6ChargerLockoutViaSoC.MouseDown, _
        lblSystemSchedule6Day.MouseDown, lblSystemSchedule6DigitalInput.MouseDown, lblSystemSchedule6DigitalInputEdge.MouseDown, lblSystemSchedule6DigitalOutput.MouseDown, lblSystemSchedule6DigitalOutput_L2.MouseDown, lblSystemSchedule6DigitalOutput_L3.MouseDown, _
        lblSystemSchedule6DigitalOutput_L4.MouseDown, lblSystemSchedule6Enable.MouseDown, lblSystemSchedule6StartDate.MouseDown, lblSystemSchedule6StartTime.MouseDown, lblSystemSchedule6StopDate.MouseDown, lblSystemSchedule6StopTime.MouseDown, _
        lblSystemSchedule7AcExportCapacity.MouseDown, lblSystemSchedule7AcInputCapacity.MouseDown, lblSystemSchedule7ChargeOverrideACSource.MouseDown, lblSystemSchedule7ChargerLockout.MouseDown, lblSystemSchedule7ChargerLockoutViaSoC.MouseDown, lblSystemSchedule7Day.MouseDown, _
        lblSystemSchedule7DigitalInput.MouseDown, lblSystemSchedule7DigitalInputEdge.MouseDown, lblSystemSchedule7DigitalOutput.MouseDown, lblSystemSchedule7DigitalOutput_L2.MouseDown, lblSystemSchedule7DigitalOutput_L3.MouseDown, lblSystemSchedule7DigitalOutput_L4.MouseDown, _
        lblSystemSchedule7Enable.MouseDown, lblSystemSchedule7ExportOnDemand.MouseDown, lblSystemSchedule7InvDcChargeCapacity.MouseDown, lblSystemSchedule7InvDcSupportCapacity.MouseDown, lblSystemSchedule7InverterLockout.MouseDown, lblSystemSchedule7MinSoCToSupportLoad.MouseDown, _
        lblSystemSchedule7SoCStartCharging.MouseDown, lblSystemSchedule7SoCStopCharging.MouseDown, lblSystemSchedule7StartDate.MouseDown, lblSystemSchedule7StartTime.MouseDown, lblSystemSchedule7StopDate.MouseDown, lblSystemSchedule7StopTime.MouseDown, _
        lblSystemSchedule8AcExportCapacity.MouseDown, lblSystemSchedule8AcInputCapacity.MouseDown, lblSystemSchedule8ChargeOverrideACSource.MouseDown, lblSystemSchedule8ChargerLockout.MouseDown, lblSystemSchedule8ChargerLockoutViaSoC.MouseDown, lblSystemSchedule8Day.MouseDown, _
        lblSystemSchedule8DigitalInput.MouseDown, lblSystemSchedule8DigitalInputEdge.MouseDown, lblSystemSchedule8DigitalOutput.MouseDown, lblSystemSchedule8DigitalOutput_L2.MouseDown, lblSystemSchedule8DigitalOutput_L3.MouseDown, lblSystemSchedule8DigitalOutput_L4.MouseDown, _
        lblSystemSchedule8Enable.MouseDown, lblSystemSchedule8ExportOnDemand.MouseDown, lblSystemSchedule8InvDcChargeCapacity.MouseDown, lblSystemSchedule8InvDcSupportCapacity.MouseDown, lblSystemSchedule8InverterLockout.MouseDown, lblSystemSchedule8MinSoCToSupportLoad.MouseDown, _
        lblSystemSchedule8SoCStartCharging.MouseDown, lblSystemSchedule8SoCStopCharging.MouseDown, lblSystemSchedule8StartDate.MouseDown, lblSystemSchedule8StartTime.MouseDown, lblSystemSchedule8StopDate.MouseDown, lblSystemSchedule8StopTime.MouseDown, _
        lblTargetChargeCurrent.MouseDown, lblTargetChargeVolts.MouseDown, lblTechDataAcCurrentKaco1.MouseDown, lblTechDataDcCurrentKaco1.MouseDown, lblTechDataDcPowerKaco1.MouseDown, lblTechDataDcVoltsKaco1.MouseDown, _
        lblTechDataKacoDeviceAddress1.MouseDown, lblTechDataKacoDeviceAddress2.MouseDown, lblTimeSchedule1.MouseDown, lblTimeSchedule1AssertTime.MouseDown, lblTimeSchedule1AssertTime_L2.MouseDown, lblTimeSchedule1AssertTime_L3.MouseDown, _
        lblTimeSchedule1AssertTime_L4.MouseDown, lblTimeSchedule1Day.MouseDown, lblTimeSchedule1Day_L2.MouseDown, lblTimeSchedule1Day_L3.MouseDown, lblTimeSchedule1Day_L4.MouseDown, lblTimeSchedule1DeassertTime.MouseDown, _
        lblTimeSchedule1DeassertTime_L2.MouseDown, lblTimeSchedule1DeassertTime_L3.MouseDown, lblTimeSchedule1DeassertTime_L4.MouseDown, lblTimeSchedule1_L2.MouseDown, lblTimeSchedule1_L3.MouseDown, lblTimeSchedule1_L4.MouseDown, _
        lblTimeSchedule2.MouseDown, lblTimeSchedule2AssertTime.MouseDown, lblTimeSchedule2AssertTime_L2.MouseDown, lblTimeSchedule2AssertTime_L3.MouseDown, lblTimeSchedule2AssertTime_L4.MouseDown, lblTimeSchedule2Day.MouseDown, _
        lblTimeSchedule2Day_L2.MouseDown, lblTimeSchedule2Day_L3.MouseDown, lblTimeSchedule2Day_L4.MouseDown, lblTimeSchedule2DeassertTime.MouseDown, lblTimeSchedule2DeassertTime_L2.MouseDown, lblTimeSchedule2DeassertTime_L3.MouseDown, _
        lblTimeSchedule2DeassertTime_L4.MouseDown, lblTimeSchedule2_L2.MouseDown, lblTimeSchedule2_L3.MouseDown, lblTimeSchedule2_L4.MouseDown, lblTimeSchedule3.MouseDown, lblTimeSchedule3AssertTime.MouseDown, _
        lblTimeSchedule3AssertTime_L2.MouseDown, lblTimeSchedule3AssertTime_L3.MouseDown, lblTimeSchedule3AssertTime_L4.MouseDown, lblTimeSchedule3Day.MouseDown, lblTimeSchedule3Day_L2.MouseDown, lblTimeSchedule3Day_L3.MouseDown, _
        lblTimeSchedule3Day_L4.MouseDown, lblTimeSchedule3DeassertTime.MouseDown, lblTimeSchedule3DeassertTime_L2.MouseDown, lblTimeSchedule3DeassertTime_L3.MouseDown, lblTimeSchedule3DeassertTime_L4.MouseDown, lblTimeSchedule3_L2.MouseDown, _
        lblTimeSchedule3_L3.MouseDown, lblTimeSchedule3_L4.MouseDown, lblTimeSchedule4.MouseDown, lblTimeSchedule4AssertTime.MouseDown, lblTimeSchedule4AssertTime_L2.MouseDown, lblTimeSchedule4AssertTime_L3.MouseDown, _
        lblTimeSchedule4AssertTime_L4.MouseDown, lblTimeSchedule4Day.MouseDown, lblTimeSchedule4Day_L2.MouseDown, lblTimeSchedule4Day_L3.MouseDown, lblTimeSchedule4Day_L4.MouseDown, lblTimeSchedule4DeassertTime.MouseDown, _
        lblTimeSchedule4DeassertTime_L2.MouseDown, lblTimeSchedule4DeassertTime_L3.MouseDown, lblTimeSchedule4DeassertTime_L4.MouseDown, lblTimeSchedule4_L2.MouseDown, lblTimeSchedule4_L3.MouseDown, lblTimeSchedule4_L4.MouseDown, _
        lblTimedAssertOutput.MouseDown, lblTimedAssertOutput_L2.MouseDown, lblTimedAssertOutput_L3.MouseDown, lblTimedAssertOutput_L4.MouseDown, lblTransformerTemperature.MouseDown, lblUnitFaultRecovery.MouseDown, _
        lblUnitModStatus.MouseDown, lblUnitModelNumber.MouseDown, lblUnitModelRatings.MouseDown, lblUnitRevNumber.MouseDown, lblUnitSerialNumber.MouseDown, lblUserAccessPassword.MouseDown, _
        lblVacBatteryCharging0Percent.MouseDown, lblVacBatteryCharging0PercentRange.MouseDown, lblVacBatteryCharging100Percent.MouseDown, lblVacBatteryCharging100PercentRange.MouseDown, lblVersionNumber.MouseDown, lblVoltVarHighVoltageStart.MouseDown, _
        lblVoltVarHighVoltageStartRange.MouseDown, lblVoltVarHighVoltageStop.MouseDown, lblVoltVarHighVoltageStopRange.MouseDown, lblVoltVarLowVoltageStart.MouseDown, lblVoltVarLowVoltageStartRange.MouseDown, lblVoltVarLowVoltageStop.MouseDown, _
        lblVoltVarLowVoltageStopRange.MouseDown, lblVoltVarMode.MouseDown, lblVoltWattMode.MouseDown, lblVoltWattVoltageStart.MouseDown, lblVoltWattVoltageStartRange.MouseDown, lblVoltWattVoltageStop.MouseDown, _
        lblVoltWattVoltageStopRange.MouseDown, lblVoltageBalanceMode.MouseDown, lblVoltageReductionMode.MouseDown, lblYearToDateRollOverDate.MouseDown, picbExpansionCardDisabledFilter.MouseDown, pnlWiringDiagram.MouseDown, _
        pnlWiringDiagramPicture.MouseDown, rbComputerTime.MouseDown, rbManualTime.MouseDown, tabcontIO.MouseDown, tabcontSettings.MouseDown, tabcontrolACSource.MouseDown, _
        tbIPAddress.MouseDown, tbIPPort.MouseDown, tbModemInit.MouseDown, tbModemNumber.MouseDown, tbMultiACInverterPowerL1.MouseDown, tbMultiACSourcePowerL1.MouseDown, _
        tbMultiAcCoupledPercentL1.MouseDown, tbMultiAcCoupledTargetPowerL1.MouseDown, tbMultiAcCoupledTargetPowerL2.MouseDown, tbMultiAcCoupledTargetPowerL3.MouseDown, tbMultiAcCoupledTargetPowerL4.MouseDown, tbMultiAcCoupledTotalCapacity.MouseDown, _
        tbMultiAcInverterPowerL2.MouseDown, tbMultiAcSourcePowerL2.MouseDown, tbMultiPhaseAcSourceVolts_L2.MouseDown, tbMultiPhaseAcSourceVolts_L3.MouseDown, tbMultiPhaseAcSourceVolts_L4.MouseDown, tbMultiPhaseLoadAcVolts_L2.MouseDown, _
        tbMultiPhaseLoadAcVolts_L3.MouseDown, tbMultiPhaseLoadAcVolts_L4.MouseDown, tbSelectLivePassword.MouseDown, tbSelectLiveUsername.MouseDown, tbUserAccessPassword.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If TypeOf sender Is TabControl Then
                DisplayHelpDoc(".indd:tp" & Mid(DirectCast(sender, TabControl).SelectedTab.Name, 4))
            Else
                DisplayHelpDoc(".indd:" & DirectCast(sender, Control).Name)
            End If
        End If
    End Sub

#End Region

End Class
