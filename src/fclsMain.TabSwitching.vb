' Sets up the main form for a chosen software mode and keeps its layout in step with tab changes
' and window resizing. subChangeSoftwareMode moves status and Quick Start controls into their
' group boxes at the positions of hidden placeholder panels. It then loads images, starts the
' site, config, comms and service modules, sets the menu state from the current tab, and finishes
' with one resize pass. Tab changes, resizes, maximize, restore and title-bar double-clicks hide
' the Quick View panels, arm tmrRe_enableQvPanel and call subDoResizingTasksForAllOfSPLink. That
' method scales only the tab that is showing.
Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised to the front over the front panel emulator while the mode is being set up.
    ''' </summary>
    Friend WithEvents picbFrontPanelTabDisableFilter As System.Windows.Forms.PictureBox
    Friend WithEvents picbBUTTON_AlarmSilence As System.Windows.Forms.PictureBox
    Friend WithEvents gbRevAndModeSettings As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each of these placeholder panels only gives its status control a location; once the location
    ''' is copied, subChangeSoftwareMode hides the panel.
    ''' </summary>
    Friend WithEvents pnlPM2ModStatPlaceHolder As System.Windows.Forms.Panel
    Friend WithEvents pnlPM1ModStatPlaceHolder As System.Windows.Forms.Panel
    Friend WithEvents pnlControlPCAModStatPlaceHolder As System.Windows.Forms.Panel
    Friend WithEvents pnlUnitModStatPlaceHolder As System.Windows.Forms.Panel
    ''' <summary>
    ''' Hidden together with pnlFrontPanelEmulator whenever the window is resized, maximized or
    ''' restored.
    ''' </summary>
    Friend WithEvents pnlDisplayDataInQuickViewTab As System.Windows.Forms.Panel
    Friend WithEvents pnlFrontPanelEmulator As System.Windows.Forms.Panel
    ''' <summary>
    ''' Enabled each time the two Quick View panels are hidden for a window size change.
    ''' </summary>
    Friend WithEvents tmrRe_enableQvPanel As System.Windows.Forms.Timer
    ''' <summary>
    ''' Disabled in subChangeSoftwareMode in step with clearing the unsaved-config flag.
    ''' </summary>
    Friend WithEvents btnReloadConfig As System.Windows.Forms.Button
    Friend WithEvents tbBatterySize As System.Windows.Forms.TextBox
    Friend WithEvents gbBmsReadings As System.Windows.Forms.GroupBox
    Friend WithEvents pnlBmsCellBalance As System.Windows.Forms.Panel
    Friend WithEvents lblAdvancedMultiPhaseStructure As System.Windows.Forms.Label

#Region "TAB SWITCHING "

   ''' <summary>
   ''' Each step works on the form's own controls and module state, so calling it again repeats the
   ''' whole set-up.
   ''' </summary>
   Public Sub subChangeSoftwareMode(ByVal SoftwareModeToChangeInto As enSoftwareMode)

      ' Paired with ResumeLayout at the end, so the many parent and location changes below cause
      ' one layout pass, not one per change.
      Me.SuspendLayout()

      mGLOBALS.SoftwareMode = SoftwareModeToChangeInto

      'Place the status objects back on their respective screens
      mscUnitModStatus.Parent = gbRevAndModeSettings
      ' Each status control is moved into the same group box, so the placeholder locations copied
      ' below are read in that group box's coordinates.
      mscControlBoardPcaModStatus.Parent = gbRevAndModeSettings
      mscPowerModule1PcaModStatus.Parent = gbRevAndModeSettings
      mscPowerModule2PcaModStatus.Parent = gbRevAndModeSettings

      'anchor them back to their placeholders
      mscUnitModStatus.location = pnlUnitModStatPlaceHolder.Location
      mscControlBoardPcaModStatus.location = pnlControlPCAModStatPlaceHolder.Location
      mscPowerModule1PcaModStatus.location = pnlPM1ModStatPlaceHolder.Location
      mscPowerModule2PcaModStatus.location = pnlPM2ModStatPlaceHolder.Location

      'Make their placeholders invisible
      pnlUnitModStatPlaceHolder.Visible = False
      pnlControlPCAModStatPlaceHolder.Visible = False
      pnlPM1ModStatPlaceHolder.Visible = False
      pnlPM2ModStatPlaceHolder.Visible = False


      'Place the status objects back on their respective screens
      mscBmsModuleCellBalance.Parent = gbBmsReadings

      'anchor them back to their placeholders
      mscBmsModuleCellBalance.location = pnlBmsCellBalance.Location

      'Make their placeholders invisible
      pnlBmsCellBalance.Visible = False

      ' The serial list takes the IP scan results' position so the two share the same spot on
      ' screen.
      lbSelectLiveSerials.Location = IPScanResults.Location

      'Changes the status of the Menu options' checked -ness
      If mRegistry.GetRegistryValueDWord("DisplayHelpOnStartUp", 1, "") = 1 Then
         ' The registry read falls back to 1, so if the value is missing the help-on-startup menu
         ' item shows as checked.
         mnuShowHelpOnStartUp.Checked = True
      Else
         mnuShowHelpOnStartUp.Checked = False
      End If

      ' Clearing the unsaved flag and disabling the reload button together makes a fresh start
      ' show no pending config changes.
      mConfig.ConfigSettingChangeHasNotBeenSavedToFile = False
      btnReloadConfig.Enabled = False

      Text = "SP LINK"


      ' Runs before any of the bitmap fields below are assigned to controls.
      mGLOBALS.subExtractEmbeddedImagesFromResources()
      pnlFrontPanelEmulator.BackgroundImage = bmpFrontPanel

      ' The emulator goes behind its siblings while the disable filter picture comes to the front,
      ' so the filter draws on top of the emulator.
      pnlFrontPanelEmulator.SendToBack()
      picbFrontPanelTabDisableFilter.BringToFront()

      picbBUTTON_Generator.Image = bmpGenUp_Btn
      picbBUTTON_OutputMode.Image = bmpOutModeUp_Btn
      picbBUTTON_AlarmSilence.Image = bmpAlarmUp_Btn

      mQuickView.subInitFrontPanelLeds()

      pnlWiringDiagramPicture.BackgroundImage = mGLOBALS.bmpwiringDiagram
      pnlWiringDiagramPictureConfig.BackgroundImage = mGLOBALS.bmpwiringDiagram
      picbExpansionCardDisabledFilter.Image = bmpDisabledScreenDisableFilter

      subInitRandDOnlyMode()

      ShowOrHideUnreleasedAMPFeatures()

      '*****************************
      '*    MULTIPHASE'D ACISM     *
      '*****************************
      acismMultiPhaseACISM.Parent = gbACInputSafetyMonitor
      acismMultiPhaseACISM.location = PanelACISM.Location
      PanelACISM.Visible = False

      '*****************************
      '*    ACTIVE DRM DISPLAY     *
      '*****************************
      ActiveDrmDisplay.Parent = gbTechData_DRM
      ActiveDrmDisplay.Location = panelActiveDrms.Location
      panelActiveDrms.Visible = False

      ' In R&D mode the easy-start guide is switched off, whatever its earlier setting was.
      If RAndDModeEnabled = True Then
         ShowEasyStartGuideOnStartup = False
      End If

      ' These three limits fit together: 50 kW is 0.8 of 62.5 kVA.
      ACSourcePowerExtensibleMaxA = 208.3D
      ACSourcePowerExtensibleMaxKW = 50D
      ACSourcePowerExtensibleMaxKVA = 62.5D

      cbPrimaryMaxPowerUnits.Text = "kW"
      ' The control's range of 0.1 to 50 matches the range shown in lblPrimaryMaxPowerRange and
      ' the kW unit set just above.
      nudPrimaryMaxPower.Maximum = 50
      nudPrimaryMaxPower.Minimum = 0.1D
      lblPrimaryMaxPowerRange.Text = "[0.1 - 50.0kW]"

      ' The flag is cleared both before and after InitSite and InitConfig, so it ends as False
      ' whatever those calls set it to.
      mConfig.UserConfigFileLoadedOk = False

      mSite.InitSite()

      mConfig.InitConfig()

      mConfig.UserConfigFileLoadedOk = False

      mRawDataDownload.InitialiseMenu()

      subInitComs()

      ' Starting as Disconnected matters to the tab-change handler, which only turns on site menu
      ' options while disconnected.
      ChangeConnectionStatus(enConnectionStatus.Disconnected)

      mServiceTab.subInitServiceTab()

      'Set the Tab State Machine
      '------------------------------------------------------
      InitialisingTabStateMachine()

      '********************************************************************
      '***   MAKE FINAL ADJUSTMENTS PART OF FORM INITIALISATION         ***
      '********************************************************************

      'Show the MenuStrip
      '------------------------------------------------------
      MenuStrip1.Visible = True

      ' The two labels get the warning colour before they move into gbQuickStart below.
      lblApplicationType.ForeColor = Colour_DisplayTextWarning
      lblBatteryType.ForeColor = Colour_DisplayTextWarning

      '********************************************************************
      '***       MOVE PRIMARY INVERTER ITEMS FROM G.B TO G.B.             ***
      '********************************************************************

      lblApplicationType.Parent = gbQuickStart
      ' Once these controls are in gbQuickStart, ScaleConfigTab sizes and places them relative to
      ' that group box.
      cbApplicationType.Parent = gbQuickStart
      lblBatteryType.Parent = gbQuickStart
      cbBatteryType.Parent = gbQuickStart
      lblPrimaryMaxPower.Parent = gbQuickStart
      lblPrimaryMaxPowerRange.Parent = gbQuickStart
      nudPrimaryMaxPower.Parent = gbQuickStart
      cbPrimaryMaxPowerUnits.Parent = gbQuickStart
      lblSoCMonitor.Parent = gbQuickStart
      cbSoCMonitor.Parent = gbQuickStart
      lblBatterySize.Parent = gbQuickStart
      lblBatterySizeRange.Parent = gbQuickStart
      nudBatterySize.Parent = gbQuickStart

      ' The wiring diagram panel now belongs to the data-view tab, which is where
      ' subDoResizingTasksForAllOfSPLink scales it when tabWiringDiagram is selected.
      pnlWiringDiagram.Parent = tabWiringDiagram

      ' Runs after all the reparenting, so scaling sees each control in its final container.
      subDoResizingTasksForAllOfSPLink()

      CheckLastOpenTabRegKey()

      ' Ends the layout suspension begun at the top, then repaints the whole form once.
      Me.ResumeLayout()
      Me.Refresh()

   End Sub

   ''' <summary>
   ''' The selected tab is matched by each tab control's Name. A tab that matches no case leaves the
   ''' menu options as they were. On the config tab, config options are only turned on when no
   ''' config file is linked to the site; otherwise they keep their current state.
   ''' </summary>
   Public Sub InitialisingTabStateMachine()
      'Set the Tab State Machine
      '------------------------------------------------------
      Select Case MainTabControl.SelectedTab.Name
         Case tabSite.Name
            EnableSlashDisableSiteMenuOptions(True)
            EnableSlashDisableConfigMenuOptions(False)
         Case tabConfig.Name
            EnableSlashDisableSiteMenuOptions(False)
            'For new sites there is no associated config file so we should enable
            If tbConfigFileWhichIsAssociatedToCurrentSite.Text = "" Then
               EnableSlashDisableConfigMenuOptions(True)
            End If
         Case tabServiceSettings.Name
            EnableSlashDisableSiteMenuOptions(False)
            EnableSlashDisableConfigMenuOptions(False)
         Case tabQuickView.Name
            EnableSlashDisableSiteMenuOptions(False)
            EnableSlashDisableConfigMenuOptions(False)
         Case tabDisplayData.Name
            EnableSlashDisableSiteMenuOptions(False)
            EnableSlashDisableConfigMenuOptions(False)
      End Select

   End Sub

   Public Sub EnableSlashDisableSiteMenuOptions(ByVal bool As Boolean)

   End Sub
   Public Sub EnableSlashDisableConfigMenuOptions(ByVal bool As Boolean)

   End Sub

   ''' <summary>
   ''' The steps run in this order: rescale for the new tab, ask for instant filter updates, drop
   ''' queued Quick View reads if Quick View was left, set menu options, then update the multiphase
   ''' selector.
   ''' </summary>
   Private Sub MainTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MainTabControl.SelectedIndexChanged
      '------------------------------
      '   OnTabChange the following hapens:
      '       -Screen Resize if the window has been resized while on another tab
      '------------------------------

      subDoResizingTasksForAllOfSPLink()

      CancelAllTimeConstants()

      '------------------------------
      '   Stop the Ajax request
      '------------------------------
      Select Case MainTabControl.SelectedTab.Name
         ' This case is empty, so Quick View read requests stay queued only while Quick View is
         ' the selected tab.
         Case tabQuickView.Name

         Case Else
            TXBuffer.RemoveRequests(mGLOBALS.enFrom.Read_QuickView_mainData)
      End Select

      '------------------------------
      '   Change Menu stuff to suit the tab youve just switched to
      '------------------------------
      Select Case MainTabControl.SelectedTab.Name
         ' These cases match literal name strings, not the .Name properties used in
         ' InitialisingTabStateMachine, so a renamed tab stops matching here only.
         Case "tabSite"
            ' Unlike InitialisingTabStateMachine, site menu options are only turned on here while
            ' disconnected.
            If mGLOBALS.ConnectionStatus = enConnectionStatus.Disconnected Then
               EnableSlashDisableSiteMenuOptions(True)
            End If
            EnableSlashDisableConfigMenuOptions(False)
         Case "tabConfig"
            EnableSlashDisableSiteMenuOptions(False)
            If tbConfigFileWhichIsAssociatedToCurrentSite.Text = "" Then
               EnableSlashDisableConfigMenuOptions(True)
            End If
         Case "tabServiceSettings"
            EnableSlashDisableSiteMenuOptions(False)
            EnableSlashDisableConfigMenuOptions(False)
         Case "tabQuickView"
            EnableSlashDisableSiteMenuOptions(False)
            EnableSlashDisableConfigMenuOptions(False)
            ' A write of three zero words is queued, tagged as clearing button pushes. Emulated
            ' port 1 writes to 41236 and port 2 writes to 41239. Any other value queues nothing.
            Select Case mGLOBALS.SP_PROComportWeAreEmulating
               Case 1
                  TXBuffer.AddWriteRequestToEnd(41236, New UShort() {0, 0, 0}, enFrom.Write_QuickView_ClearingButtonPushes)
               Case 2
                  TXBuffer.AddWriteRequestToEnd(41239, New UShort() {0, 0, 0}, enFrom.Write_QuickView_ClearingButtonPushes)
            End Select

         Case "tabDisplayData"
            EnableSlashDisableSiteMenuOptions(False)
            EnableSlashDisableConfigMenuOptions(False)
      End Select

      ShowOrHideMultiPhaseSelector()

   End Sub


   '---Property-Change-on-Maximize-or-Minimizse------------------------------------------------------------
   Const SC_RESTORE As Integer = &HF120  '61728
   ''' <summary>
   ''' Standard Win32 system-command and message identifiers; the trailing comments give their
   ''' decimal values.
   ''' </summary>
   Const SC_MINIMIZE As Integer = &HF020 '61472
   Const SC_MAXIMIZE As Integer = &HF030 '61488
   Const WM_SYSCOMMAND As Integer = &H112 '274
   Const WM_NCLBUTTONDBLCLK As Integer = &HA3 '163

   ''' <summary>
   ''' Watches window messages before default handling, so the Quick View panels are hidden before
   ''' the size change takes effect. Every message, including these, still reaches MyBase.WndProc at
   ''' the end.
   ''' </summary>
   Protected Overloads Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)


      Select Case m.Msg
         Case WM_SYSCOMMAND
            ' The system command is compared in full against each SC_ constant.
            Dim wordparam As Integer = m.WParam.ToInt32()
            Select Case wordparam
               Case SC_RESTORE
                  pnlFrontPanelEmulator.Visible = False
                  pnlDisplayDataInQuickViewTab.Visible = False
                  tmrRe_enableQvPanel.Enabled = True
                  ' Processes pending messages so the hidden panels are repainted away before the
                  ' base handler resizes the window.
                  Application.DoEvents()
               Case SC_MAXIMIZE
                  pnlFrontPanelEmulator.Visible = False
                  pnlDisplayDataInQuickViewTab.Visible = False
                  tmrRe_enableQvPanel.Enabled = True
                  Application.DoEvents()
               ' Minimizing matches this case but does nothing.
               Case SC_MINIMIZE
            End Select
         ' A double-click on the window frame gets the same hide, timer and repaint treatment as
         ' maximize and restore.
         Case WM_NCLBUTTONDBLCLK
            pnlFrontPanelEmulator.Visible = False
            pnlDisplayDataInQuickViewTab.Visible = False
            tmrRe_enableQvPanel.Enabled = True
            Application.DoEvents()
      End Select

      MyBase.WndProc(m)

   End Sub

   Private Sub fclsMain_ResizeBegin(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ResizeBegin
   End Sub
   ''' <summary>
   ''' Fires on every size change, including those caused by maximize and restore. It hides the
   ''' panels, arms the timer and then rescales the current tab straight away.
   ''' </summary>
   Private Sub fclsMain_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
      pnlFrontPanelEmulator.Visible = False
      pnlDisplayDataInQuickViewTab.Visible = False
      tmrRe_enableQvPanel.Enabled = True
      subDoResizingTasksForAllOfSPLink()
   End Sub

   ''' <summary>
   ''' A sub-tab change inside Display Data gets the same rescale and filter reset as a main tab
   ''' change. It also hides the Kaco group boxes and updates the multiphase selector.
   ''' </summary>
   Private Sub DataViewTabControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataViewTabControl.SelectedIndexChanged
      subDoResizingTasksForAllOfSPLink()
      ShowOrHideKacoDataviewGroupBoxes(False)
      ShowOrHideMultiPhaseSelector()
      CancelAllTimeConstants()
   End Sub

   ''' <summary>
   ''' Sets all three instant-update flags in mDataDisplay at once, for Quick View, the data-view
   ''' now screen and the multiphase data view.
   ''' </summary>
   Public Sub CancelAllTimeConstants()
      mDataDisplay.InstantFilterUpdate_QV = True
      mDataDisplay.InstantFilterUpdate_DV_Now = True
      mDataDisplay.InstantFilterUpdate_DV_MultiPhase = True
   End Sub

   ''' <summary>
   ''' Only the full-version mode does any work here; any other SoftwareMode returns without
   ''' scaling. Site and service tabs only repaint. Quick View scales the emulator without a
   ''' repaint. Display Data scales only when its wiring diagram sub-tab is shown.
   ''' </summary>
   Public Sub subDoResizingTasksForAllOfSPLink()

      Select Case mGLOBALS.SoftwareMode
       Case enSoftwareMode.SPLink_FullVersion
            Select Case MainTabControl.SelectedTab.Name
               Case "tabSite"
                  Me.Refresh()
               Case "tabConfig"
                  ScaleConfigTab()
                  ScaleConfigExpansionWiringDiagram()
                  Me.Refresh()
               Case "tabServiceSettings"
                  Me.Refresh()
               Case "tabQuickView"
                  ScaleFrontPanelEmulator()
               Case "tabDisplayData"
                  Select Case Me.DataViewTabControl.SelectedTab.Name
                     Case "tabWiringDiagram"
                        ScaleDataViewWiringDiagram()
                  End Select

            End Select

      End Select

   End Sub

   Public Sub ScaleConfigTab()

      Dim bln_BatteryIsDashlessAndCustomPackEnabled As Boolean = True

      ' Layout is suspended for the tab so the many control moves below cause one layout pass at
      ' ResumeLayout.
      tabConfig.SuspendLayout()

      ' STEP 1: Scale Quick Start
      If cbBatterylessMode.Visible = True _
      Or bln_BatteryIsDashlessAndCustomPackEnabled Then

         ' Each label shares a row value with its input control, passed as the label's third
         ' argument and the control's fourth: here 0.015 for both lblApplicationType and
         ' cbApplicationType.
         Scale_Label_ControlWithItsContainer(lblApplicationType, 0.115, 0.015, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbApplicationType, 0.115, 0.145, 0.292, 0.015, 0.625)

         Scale_Label_ControlWithItsContainer(lblAdvancedMultiPhaseStructure, 0.115, 0.171, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbAdvancedMultiPhaseStructure, 0.115, 0.137, 0.292, 0.171, 0.625)

         Scale_Label_ControlWithItsContainer(lblBatteryType, 0.115, 0.32, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbBatteryType, 0.115, 0.142, 0.292, 0.32, 0.625)
         ' The cell count label takes 0.68 as its last argument, where the other row labels take
         ' 0.222.
         Scale_Label_ControlWithItsContainer(lblBatteryCellCount, 0.115, 0.464, 0.68)

         Scale_Label_ControlWithItsContainer(lblPrimaryMaxPower, 0.115, 0.53, 0.222)
         ' Range labels use 0.104 and 0.417, while their captions use 0.115 and 0.222 on the same
         ' row value.
         Scale_Label_ControlWithItsContainer(lblPrimaryMaxPowerRange, 0.104, 0.53, 0.417)
         ScaleControlAndItsTextWithItsContainer(nudPrimaryMaxPower, 0.115, 0.069, 0.292, 0.53, 0.625)
         ' The units combo box sits at 0.605, a value between the max power row at 0.53 and the
         ' SoC monitor row at 0.679.
         ScaleControlAndItsTextWithItsContainer(cbPrimaryMaxPowerUnits, 0.115, 0.06, 0.292, 0.605, 0.625)

         Scale_Label_ControlWithItsContainer(lblSoCMonitor, 0.115, 0.679, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbSoCMonitor, 0.115, 0.132, 0.292, 0.679, 0.625)

         Scale_Label_ControlWithItsContainer(lblBatterySize, 0.115, 0.825, 0.222)
         Scale_Label_ControlWithItsContainer(lblBatterySizeRange, 0.104, 0.825, 0.417)
         ScaleControlAndItsTextWithItsContainer(nudBatterySize, 0.115, 0.07, 0.292, 0.825, 0.625)
         ' The text box takes row value 0.902, below nudBatterySize at 0.825, but uses the same
         ' outer arguments of 0.115, 0.292 and 0.625.
         ScaleControlAndItsTextWithItsContainer(tbBatterySize, 0.115, 0.085, 0.292, 0.902, 0.625)

      Else

         Scale_Label_ControlWithItsContainer(lblApplicationType, 0.115, 0.02, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbApplicationType, 0.115, 0.164, 0.292, 0.02, 0.625)

         Scale_Label_ControlWithItsContainer(lblBatteryType, 0.115, 0.21, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbBatteryType, 0.115, 0.16, 0.292, 0.21, 0.625)
         Scale_Label_ControlWithItsContainer(lblBatteryCellCount, 0.115, 0.373, 0.68)

         Scale_Label_ControlWithItsContainer(lblPrimaryMaxPower, 0.115, 0.44, 0.222)
         Scale_Label_ControlWithItsContainer(lblPrimaryMaxPowerRange, 0.104, 0.44, 0.417)
         ScaleControlAndItsTextWithItsContainer(nudPrimaryMaxPower, 0.115, 0.08, 0.292, 0.44, 0.625)
         ScaleControlAndItsTextWithItsContainer(cbPrimaryMaxPowerUnits, 0.115, 0.06, 0.292, 0.53, 0.625)

         Scale_Label_ControlWithItsContainer(lblSoCMonitor, 0.115, 0.62, 0.222)
         ScaleControlAndItsTextWithItsContainer(cbSoCMonitor, 0.115, 0.16, 0.292, 0.62, 0.625)

         Scale_Label_ControlWithItsContainer(lblBatterySize, 0.115, 0.81, 0.222)
         Scale_Label_ControlWithItsContainer(lblBatterySizeRange, 0.104, 0.81, 0.417)
         ScaleControlAndItsTextWithItsContainer(nudBatterySize, 0.115, 0.08, 0.292, 0.81, 0.625)
         ScaleControlAndItsTextWithItsContainer(tbBatterySize, 0.115, 0.085, 0.292, 0.9, 0.625)

      End If

      tabConfig.ResumeLayout()

   End Sub

#End Region

End Class
