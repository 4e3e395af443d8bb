' Queues periodic read requests onto TXBuffer for whichever form tab is in view, so the values on
' screen keep refreshing while a connection is up. Each call first advances
' CommsTimerDividerCounter through a 60-call cycle. In the full-version mode it then picks one of
' two schedules: when SampleReadingsByWallTime is True, static timestamps decide whether each
' group of requests is due; otherwise the counter value alone picks which groups fire on this
' call. Both schedules choose the same start addresses and lengths from the MainTabControl and
' DataViewTabControl selections and from the inverter memory-map, configuration-settings and
' comms-card version numbers. Both queue nothing unless ConnectionStatus is Connected and the
' buffer was open on entry. Some tab branches also enable or disable the multi-phase group boxes
' directly.
Imports System.Data.OleDb

Imports SP_LINK.mGLOBALS
Imports SP_LINK.mProperty
Imports SP_LINK.fclsMain
Imports SP_LINK.mFile

Imports SP_LINK.mDataDisplay
Imports SP_LINK.mMath

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    '=================================================================================================
    Public Sub subAddRegularRequestsToTheTXBuffer()

        ' TXBuffer.Open is sampled once here, and every later branch tests this copy. So each
        ' group that is due on this call is either queued or skipped against the open state seen
        ' at entry, even if that state changes while requests are being added.
        Dim blnAT_YET_ANOTHER_WORKAROUND_Is_TXBuffer_Open_At_Entry_Log As Boolean = TXBuffer.Open

        ' Shows the queue length before this call adds anything, so the performance form always
        ' lags this call's additions by one pass.
        fclsCommunicationsSystemPerformance.tbNumberOfTxBufferMsgs.Text = TXBuffer.GetLength.ToString

        'Increment the 10ms counter
        If CommsTimerDividerCounter < 59 Then
            ' The counter runs 0 through 59 and then wraps, giving a 60-call cycle that the
            ' counter-driven schedule below keys its slots to. Example: 58 becomes 59, and 59
            ' becomes 0, so the call after that takes the slot-0 requests.
            CommsTimerDividerCounter += 1
        Else
            CommsTimerDividerCounter = 0
        End If

        Dim intNumberOfMessagesPropper As Integer
        Dim intMessagesPer10ms As Integer
        Dim MessagesPer10ms_As_Int As Integer

        Select Case SoftwareMode
            Case enSoftwareMode.SPLink_FullVersion

                intNumberOfMessagesPropper = 2400
                intMessagesPer10ms = 4800
                MessagesPer10ms_As_Int = 9600

                ' True selects the wall-time schedule, where each request group compares elapsed
                ' time against its own refresh-rate TimeSpan. False falls through to the
                ' counter-slot schedule further down. Only one of the two runs on any given call.
                If SampleReadingsByWallTime = True Then

                    'Request live logging screens to decouple live data from comms cycle speed.
                    If ConnectionStatus = enConnectionStatus.Connected And blnAT_YET_ANOTHER_WORKAROUND_Is_TXBuffer_Open_At_Entry_Log = True Then
                        ' These static locals keep their values between calls for this form
                        ' instance. They start as Nothing, which is DateTime.MinValue, so Now
                        ' minus them is a huge TimeSpan and every group whose tab condition is met
                        ' fires on the first connected call. Each timestamp is reset only inside
                        ' its own branch, so a group that is skipped stays due and fires as soon
                        ' as its condition allows.
                        Static dtTimeOfLastLiveLogKeepAlive_Now As DateTime = Nothing
                        Static dtTimeOfLastLiveLogKeepAlive_Today As DateTime = Nothing
                        Static dtTimeOfLastL1KeepAlive_ServiceReg As DateTime = Nothing
                        Static dtTimeOfLastLiveLogKeepAlive_History As DateTime = Nothing
                        Static dtTimeOfLastL1KeepAlive As DateTime = Nothing

                        ' The group from subAddRequestsForDataToBeRequestedEvery3360ms runs
                        ' whenever RefreshRateForReadingAlways has passed since it last ran,
                        ' whatever tab is showing.
                        If Now - dtTimeOfLastL1KeepAlive > RefreshRateForReadingAlways Then
                            subAddRequestsForDataToBeRequestedEvery3360ms()
                            dtTimeOfLastL1KeepAlive = Now
                        End If

                        ' LED status requests only go out while tabQuickView is the selected main
                        ' tab, and the timestamp is updated only in that case. After switching to
                        ' QuickView from another tab, the LEDs are therefore requested on the very
                        ' next call if the interval elapsed in the meantime.
                        If Now - dtTimeOfLastLiveLogKeepAlive_Now > RefreshRateForLeds Then
                            Select Case MainTabControl.SelectedTab.Name
                                Case "tabQuickView"
                                    subAddRequestsForLEDStatuses()
                                    dtTimeOfLastLiveLogKeepAlive_Now = Now
                            End Select
                        End If

                        ' The group from subAddRequestsForDataToBeRequestedEvery560ms does not
                        ' depend on the tab and is paced by RefreshRateForClockAndAlarms.
                        If Now - dtTimeOfLastLiveLogKeepAlive_Today > RefreshRateForClockAndAlarms Then
                            subAddRequestsForDataToBeRequestedEvery560ms()
                            dtTimeOfLastLiveLogKeepAlive_Today = Now
                            ' TimeOfLastL1KeepAlive is shared state outside this method. It is
                            ' stamped here and after the service-required read below, but not
                            ' after the 3360ms group at the top.
                            TimeOfLastL1KeepAlive = Now 'KLS-7
                        End If

                        'Queue up a service required requirement for visual notification of a Service Request icon.
                        If Now - dtTimeOfLastL1KeepAlive_ServiceReg > RefreshRateForServiceRequired Then
                            ' This read is queued on every RefreshRateForServiceRequired interval
                            ' regardless of the selected tab, so the value keeps updating on every
                            ' screen.
                            TXBuffer.AddReadRequestToEnd(41533, 19, enFrom.Read_DisplayedDataTab_NowTab_ServiceRequired) 'updating the Service Required value
                            dtTimeOfLastL1KeepAlive_ServiceReg = Now
                            TimeOfLastL1KeepAlive = Now 'KLS-7
                        End If

                        ' Tab-specific data is paced by RefreshRateForLiveReadings. The timestamp
                        ' is reset after the whole Select whatever tab is chosen, so tabs that
                        ' queue nothing, such as tabSite and tabConfig, still use up the interval.
                        If Now - dtTimeOfLastLiveLogKeepAlive_History > RefreshRateForLiveReadings Then 'KLS-35

                            ' Matching is on the tab Name strings and there is no Case Else, so a
                            ' tab whose Name matches none of these cases queues no periodic reads.
                            Select Case MainTabControl.SelectedTab.Name
                                Case "tabSite"
                                Case "tabConfig"
                                Case "tabServiceSettings"
                                    ' Memory map version 13 and later read one block of length 11
                                    ' at 40994. Older maps read length 5 at 41000 instead. In
                                    ' every data tab the scale-factor read is queued ahead of that
                                    ' tab's own reads.
                                    If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 13 Then
                                        TXBuffer.AddReadRequestToEnd(40994, 11, enFrom.Read_CommonScaleFactorsWithConfigData)
                                    Else
                                        TXBuffer.AddReadRequestToEnd(41000, 5, enFrom.Read_CommonScaleFactors)
                                    End If
                                    ' The service tab's own reads come from
                                    ' subAddRequestsForDataDisplayedInServiceTab and are queued
                                    ' after the scale factors.
                                    subAddRequestsForDataDisplayedInServiceTab()

                                Case "tabQuickView"
                                    ' For maps older than 13, QuickView also queues three separate
                                    ' zero-length reads (generator control, expansion card enabled
                                    ' and application type). From version 13 on, only the block at
                                    ' 40994 is queued.
                                    If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 13 Then
                                        TXBuffer.AddReadRequestToEnd(40994, 11, enFrom.Read_CommonScaleFactorsWithConfigData)
                                    Else
                                        TXBuffer.AddReadRequestToEnd(41000, 5, enFrom.Read_CommonScaleFactors)
                                        TXBuffer.AddReadRequestToEnd(49409, 0, enFrom.Read_DisplayedDataTab_GeneratorControl)
                                        TXBuffer.AddReadRequestToEnd(49670, 0, enFrom.Read_ServiceTab_PresentExpansionCardEnabled)
                                        TXBuffer.AddReadRequestToEnd(49152, 0, enFrom.Read_DisplayedDataTab_ApplicationType)
                                    End If
                                    ' This test is separate from the one above, so a version 15
                                    ' map gets both the 40994 block and this batteryless-mode
                                    ' read.
                                    If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 15 Then
                                        TXBuffer.AddReadRequestToEnd(49385, 0, enFrom.Read_QuickView_UserBatterylessMode)
                                    End If
                                    Select Case CommsTimerDividerCounter
                                        Case 0, 20, 40
                                    End Select

                                Case "tabDisplayData"
                                    If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 13 Then
                                        TXBuffer.AddReadRequestToEnd(40994, 11, enFrom.Read_CommonScaleFactorsWithConfigData)
                                    Else
                                        ' For maps older than 13, the display-data tab queues
                                        ' expansion card enabled, the 41000 scale factors and
                                        ' application type in that order. Generator control is
                                        ' added later by the Now case only.
                                        TXBuffer.AddReadRequestToEnd(49670, 0, enFrom.Read_ServiceTab_PresentExpansionCardEnabled)
                                        TXBuffer.AddReadRequestToEnd(41000, 5, enFrom.Read_CommonScaleFactors)
                                        TXBuffer.AddReadRequestToEnd(49152, 0, enFrom.Read_DisplayedDataTab_ApplicationType)
                                    End If
                                    ' The nested DataViewTabControl selection decides which blocks
                                    ' are read, and they always follow the scale-factor reads
                                    ' above.
                                    Select Case DataViewTabControl.SelectedTab.Name
                                        Case "tabNow"
                                            ' The Now tab always queues the 84-length block at
                                            ' 41048, network power at 41963 and generator control.
                                            ' The 41862 block depends on configuration-settings
                                            ' version 26, and the MPPT block depends on map
                                            ' version 20 together with comms card software 200.
                                            TXBuffer.AddReadRequestToEnd(41048, 84, enFrom.Read_DisplayedDataTab_NowTab) 'updating the Now values
                                            TXBuffer.AddReadRequestToEnd(41963, 9, enFrom.Read_DisplayedDataTab_NowTabNetworkPower)
                                            TXBuffer.AddReadRequestToEnd(49409, 0, enFrom.Read_DisplayedDataTab_GeneratorControl)
                                            If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                            End If
                                            ' Both conditions must hold. A map at version 20 with
                                            ' comms card software 199 skips MPPT entirely: it
                                            ' neither queues the read nor calls the display
                                            ' routine. VB's And evaluates both operands here.
                                            If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 Then
                                                If Include_MPPT Then
                                                    TXBuffer.AddReadRequestToEnd(57088, 47, enFrom.Read_DisplayedDataTab_Now_Tech_MPPT)
                                                Else
                                                    ' With Include_MPPT False, no read is queued.
                                                    ' Instead subDisplayData_Now_Tech_MPPT is called at
                                                    ' once with Nothing and False, and this happens on
                                                    ' every pass that reaches this branch.
                                                    subDisplayData_Now_Tech_MPPT(Nothing, False)
                                                End If
                                            End If
                                        Case "tabToday"
                                            ' The Today tab reads length 28 at 41135. From
                                            ' configuration version 26 it also shares the 41862
                                            ' block with the Now, Tech Data and Inverter Details
                                            ' tabs.
                                            TXBuffer.AddReadRequestToEnd(41135, 28, enFrom.Read_DisplayedDataTab_TodayTab) 'updating the Today values
                                            If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                            End If
                                        Case "tabDCHistory"
                                            ' Both history tabs also read the value at 49307, so
                                            ' it refreshes whichever history tab is open.
                                            TXBuffer.AddReadRequestToEnd(41255, 139, enFrom.Read_DisplayedDataTab_DCHistoryTab) 'updating the DC History values
                                            TXBuffer.AddReadRequestToEnd(49307, 1, enFrom.Read_DisplayedDataTab_YearToDateRollOverDate) 'updating the YearToDateRollOverDate value
                                        Case "tabACHistory"
                                            TXBuffer.AddReadRequestToEnd(41418, 102, enFrom.Read_DisplayedDataTab_ACHistoryTab) 'updating the AC History values
                                            TXBuffer.AddReadRequestToEnd(49307, 1, enFrom.Read_DisplayedDataTab_YearToDateRollOverDate) 'updating the YearToDateRollOverDate value
                                        Case "tabTechData"
                                            If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                            End If

                                            ' Tech Data queues the widest set: the 153-length
                                            ' block from 40981, fixed blocks at 41912 and 41556,
                                            ' and then the version-gated MPPT and DRM reads. Here
                                            ' the 41862 block is queued first, whereas the Now tab
                                            ' queues it after its fixed reads.
                                            TXBuffer.AddReadRequestToEnd(40981, 153, enFrom.Read_DisplayedDataTab_TechDataTab) 'updating the Tech Data values
                                            TXBuffer.AddReadRequestToEnd(41912, 60, enFrom.Read_DisplayedDataTab_TechDataTab2_Kaco) 'updating the Tech Data 2 ELLENIA specific values
                                            TXBuffer.AddReadRequestToEnd(41556, 3, enFrom.Read_DisplayedDataTab_TechDataTab3_Charger) 'updating the Tech Data 3 Charger specific values.

                                            If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 Then
                                                If Include_MPPT Then
                                                    TXBuffer.AddReadRequestToEnd(57088, 47, enFrom.Read_DisplayedDataTab_Now_Tech_MPPT)
                                                Else
                                                    subDisplayData_Now_Tech_MPPT(Nothing, False)
                                                End If
                                            End If
                                            ' This read needs map version 21. A version 20 map can
                                            ' still get MPPT, if the comms card is at 200 or
                                            ' later, but does not get this read.
                                            If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 21 Then
                                                TXBuffer.AddReadRequestToEnd(41632, 5, enFrom.Read_DisplayedDataTab_TechDataTab4_DRM) 'KLS-854 The DRM Demand response bytes
                                            End If
                                        Case "tabInverterDetails"
                                            ' Inverter Details reuses the same 153-length block at
                                            ' 40981, with the same enFrom value as the Tech Data
                                            ' tab.
                                            TXBuffer.AddReadRequestToEnd(40981, 153, enFrom.Read_DisplayedDataTab_TechDataTab) 'updating the values
                                            If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                            End If

                                        Case "tabBMS"
                                            ' BMS reads need map version 18 or later and an
                                            ' InverterCommsCardAttached value of at least 1.
                                            ' Otherwise this tab queues nothing beyond the scale
                                            ' factors.
                                            If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 18 And mGLOBALS.InverterCommsCardAttached >= 1 Then 'General BMS information - irrespective of how many batteries are attached.

                                                'Get latest BMS status data from RAM memory map
                                                TXBuffer.AddReadRequestToEnd(41589, 19, enFrom.Read_DisplayedDataTab_BMS) 'Get latest BMS status data before jumping onto reading individual battery data

                                                'And now get latest battery data...
                                                Dim intTempIntegerForBatteryModuleNumber As Integer

                                                ' This is the selected module's offset from the
                                                ' first module's block. For example, BMSModuleToRead
                                                ' 1 gives 0, 3 gives 64 and 11 gives 320.
                                                intTempIntegerForBatteryModuleNumber = (BMSModuleToRead - 1) * 32 'Battery modules are stored 32 bytes apart
                                                ' A module number of 0 or below would give a
                                                ' negative offset, so it is pulled back to module
                                                ' 1's offset.
                                                If intTempIntegerForBatteryModuleNumber < 0 Then intTempIntegerForBatteryModuleNumber = 0
                                                ' Offsets past 320 also fall back to 0; for example,
                                                ' module 12 gives 352. So only modules 1 through 11
                                                ' can be addressed, and any out-of-range selection
                                                ' reads module 1.
                                                If intTempIntegerForBatteryModuleNumber > 320 Then intTempIntegerForBatteryModuleNumber = 0

                                                ' The sum is done as a Long and then converted with
                                                ' CUInt. Example: module 3 reads length 26 from
                                                ' 53248 + 64 = 53312.
                                                TXBuffer.AddReadRequestToEnd(CUInt(53248L + intTempIntegerForBatteryModuleNumber), 26, enFrom.Read_DisplayedDataTab_BMS_Module)
                                            End If

                                        ' Unlike the string cases, this one compares against the
                                        ' control's Name property at run time, so it keeps
                                        ' matching if tabMultiPhase is renamed.
                                        Case tabMultiPhase.Name 'KLS-940 Changes: 8 'KLS-708'
                                            ' All three conditions must hold: map 20 or later,
                                            ' comms card software 200 or later, and a positive
                                            ' ActualSP_PROMultiPhaseStructure. If any one fails,
                                            ' the group boxes are disabled and no multi-phase
                                            ' reads are queued.
                                            If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 And mGLOBALS.ActualSP_PROMultiPhaseStructure > 0 Then
                                                ' The system, total and L1 groups are enabled while
                                                ' disconnected, when CurrentMultiPhaseSiteStructure
                                                ' is positive, or when L2, L3 or L4 is in use.
                                                ' Example: connected, structure 0 and only L3 in use
                                                ' gives True, so L1 and the totals stay enabled.
                                                Dim blnMultiPhaseSystemEnabled As Boolean = (ConnectionStatus = enConnectionStatus.Disconnected Or CurrentMultiPhaseSiteStructure > 0 Or mGLOBALS.MultiPhase_L2InUse Or mGLOBALS.MultiPhase_L3InUse Or mGLOBALS.MultiPhase_L4InUse) 'KLS-940 Changes: 8 'KLS-731
                                                gbMultiPhaseSystem.Enabled = blnMultiPhaseSystemEnabled

                                                gbMultiPhaseDcTotal.Enabled = blnMultiPhaseSystemEnabled
                                                gbMultiPhaseAcTotal.Enabled = blnMultiPhaseSystemEnabled

                                                gbMultiPhaseDCL1.Enabled = blnMultiPhaseSystemEnabled
                                                gbMultiPhaseAcL1.Enabled = blnMultiPhaseSystemEnabled

                                                ' Each further phase's DC and AC groups follow only
                                                ' that phase's in-use flag, or are enabled outright
                                                ' while disconnected. With only L3 in use and a
                                                ' connection up, the L3 groups are enabled while the
                                                ' L2 and L4 groups are disabled.
                                                gbMultiPhaseDCL2.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L2InUse)
                                                gbMultiPhaseDCL2.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L2InUse)
                                                gbMultiPhaseAcL2.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L2InUse)

                                                gbMultiPhaseDCL3.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L3InUse)
                                                gbMultiPhaseDCL3.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L3InUse)
                                                gbMultiPhaseAcL3.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L3InUse)

                                                gbMultiPhaseDCL4.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L4InUse)
                                                gbMultiPhaseDCL4.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L4InUse)
                                                gbMultiPhaseAcL4.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L4InUse)

                                                'Now data
                                                TXBuffer.AddReadRequestToEnd(41048, 84, enFrom.Read_DisplayedDataTab_NowTab) 'updating the Now values
                                                ' On this tab the 41862 block is queued under the
                                                ' multi-phase version conditions above, not under
                                                ' the configuration-version test used on the other
                                                ' tabs. After it come the two multi-phase blocks at
                                                ' 41652 and 41085.
                                                TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883

                                                'Multi phase details page
                                                TXBuffer.AddReadRequestToEnd(41652, 106, enFrom.Read_DisplayedDataTab_MultiPhase1) 'updating the first lot of values. Also covers L1 data
                                                TXBuffer.AddReadRequestToEnd(41085, 21, enFrom.Read_DisplayedDataTab_MultiPhase2) 'updating the second lot of values.
                                            Else
                                                ' When the conditions fail, every multi-phase group
                                                ' box is disabled, including the four AC solar
                                                ' boxes, and the tab queues no reads.
                                                gbMultiPhaseSystem.Enabled = False 'KLS-731 The tab should become inactive.
                                                gbMultiPhaseDCL1.Enabled = False
                                                gbMultiPhaseDCL2.Enabled = False
                                                gbMultiPhaseDCL3.Enabled = False
                                                gbMultiPhaseDCL4.Enabled = False
                                                gbMultiPhaseAcL1.Enabled = False
                                                gbMultiPhaseAcL2.Enabled = False
                                                gbMultiPhaseAcL3.Enabled = False
                                                gbMultiPhaseAcL4.Enabled = False
                                                gbMultiPhaseAcSolarL1.Enabled = False
                                                gbMultiPhaseAcSolarL2.Enabled = False
                                                gbMultiPhaseAcSolarL3.Enabled = False
                                                gbMultiPhaseAcSolarL4.Enabled = False
                                            End If

                                        Case "tabWiringDiagram"
                                            ' The wiring diagram reads three blocks from separate
                                            ' areas, queued in this order: length 193 at 51200,
                                            ' length 88 at 49412 and length 166 at 49222.
                                            TXBuffer.AddReadRequestToEnd(51200, 193, enFrom.Read_DisplayedDataTab_WiringDiagramTab3)
                                            TXBuffer.AddReadRequestToEnd(49412, 88, enFrom.Read_DisplayedDataTab_WiringDiagramTab2) 'KLS-1299 -Read page 2 (2 entries per block) up to and including '49472, which covers InverterANPCMachineState'
                                            TXBuffer.AddReadRequestToEnd(49222, 166, enFrom.Read_DisplayedDataTab_WiringDiagramTab)
                                        Case "tabRAndDOnlyData"
                                            ' This reads a 32-length slice from the same 40981
                                            ' start as Tech Data, under its own enFrom value, plus
                                            ' length 13 at 41056.
                                            TXBuffer.AddReadRequestToEnd(40981, 32, enFrom.Read_DisplayedDataTab_RAndDOnlyTab) 'updating the values
                                            TXBuffer.AddReadRequestToEnd(41056, 13, enFrom.Read_DealerTab_RevAndModStatusInfo) 'SVN version number of firmware in the inverter's microprocessors and Software Modification Number (visible only)

                                    End Select
                                Case "tabRAndDOnlyMode"
                                    ' This tab hands over entirely to DebugReadMemory and queues
                                    ' no scale factors first.
                                    DebugReadMemory()
                            End Select

                            ' The timestamp is stamped once after the whole tab Select, so all
                            ' tabs share one interval and switching tabs does not make the new
                            ' tab's data due early.
                            dtTimeOfLastLiveLogKeepAlive_History = Now
                        End If
                    End If
                Else
                    ' In the counter schedule the counter value alone picks the groups. Over one
                    ' 60-call cycle, the slots 0, 10, 20, 30, 40 and 50 fire 6 times, slot 1 fires
                    ' once, and the twelve listed multiples of 4 fire once each. Every other slot
                    ' queues nothing.
                    Select Case CommsTimerDividerCounter
                        Case 0, 10, 20, 30, 40, 50  'This is syncronised to the minute

                            ' This is the same guard as the wall-time path: connected, and the
                            ' buffer open at entry.
                            If ConnectionStatus = enConnectionStatus.Connected And blnAT_YET_ANOTHER_WORKAROUND_Is_TXBuffer_Open_At_Entry_Log = True Then
                                ' These tab cases mirror the wall-time branch case for case, apart
                                ' from the QuickView LED call. A change to one set of reads
                                ' normally needs the same change in the other.
                                Select Case MainTabControl.SelectedTab.Name
                                    Case "tabSite"
                                    Case "tabConfig"
                                    Case "tabServiceSettings"
                                        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 13 Then
                                            TXBuffer.AddReadRequestToEnd(40994, 11, enFrom.Read_CommonScaleFactorsWithConfigData)
                                        Else
                                            TXBuffer.AddReadRequestToEnd(41000, 5, enFrom.Read_CommonScaleFactors)
                                        End If
                                        subAddRequestsForDataDisplayedInServiceTab()

                                    Case "tabQuickView"
                                        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 13 Then
                                            TXBuffer.AddReadRequestToEnd(40994, 11, enFrom.Read_CommonScaleFactorsWithConfigData)
                                        Else
                                            TXBuffer.AddReadRequestToEnd(41000, 5, enFrom.Read_CommonScaleFactors)
                                            TXBuffer.AddReadRequestToEnd(49409, 0, enFrom.Read_DisplayedDataTab_GeneratorControl)
                                            TXBuffer.AddReadRequestToEnd(49670, 0, enFrom.Read_ServiceTab_PresentExpansionCardEnabled)
                                            TXBuffer.AddReadRequestToEnd(49152, 0, enFrom.Read_DisplayedDataTab_ApplicationType)
                                        End If
                                        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 15 Then
                                            TXBuffer.AddReadRequestToEnd(49385, 0, enFrom.Read_QuickView_UserBatterylessMode)
                                        End If
                                        ' QuickView LED requests come from two places in this
                                        ' schedule: here on slots 0, 20 and 40, and below on 4, 8,
                                        ' 12, 16, 24, 28, 32, 36, 44, 48, 52 and 56. Together
                                        ' these are every multiple of 4 from 0 to 56, so the LEDs
                                        ' are requested every fourth call, 15 times per cycle.
                                        ' Slots 10, 30 and 50 skip them.
                                        Select Case CommsTimerDividerCounter
                                            Case 0, 20, 40
                                                subAddRequestsForLEDStatuses()
                                        End Select

                                    Case "tabDisplayData"
                                        If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 13 Then
                                            TXBuffer.AddReadRequestToEnd(40994, 11, enFrom.Read_CommonScaleFactorsWithConfigData)
                                        Else
                                            TXBuffer.AddReadRequestToEnd(49670, 0, enFrom.Read_ServiceTab_PresentExpansionCardEnabled)
                                            TXBuffer.AddReadRequestToEnd(41000, 5, enFrom.Read_CommonScaleFactors)
                                            TXBuffer.AddReadRequestToEnd(49152, 0, enFrom.Read_DisplayedDataTab_ApplicationType)
                                        End If
                                        ' The selected sub-tab therefore refreshes 6 times per
                                        ' 60-call cycle, on slots 0, 10, 20, 30, 40 and 50.
                                        Select Case DataViewTabControl.SelectedTab.Name
                                            Case "tabNow"
                                                TXBuffer.AddReadRequestToEnd(41048, 84, enFrom.Read_DisplayedDataTab_NowTab) 'updating the Now values
                                                TXBuffer.AddReadRequestToEnd(41963, 9, enFrom.Read_DisplayedDataTab_NowTabNetworkPower)
                                                TXBuffer.AddReadRequestToEnd(49409, 0, enFrom.Read_DisplayedDataTab_GeneratorControl)
                                                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                    TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                                End If
                                                If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 Then
                                                    If Include_MPPT Then
                                                        TXBuffer.AddReadRequestToEnd(57088, 47, enFrom.Read_DisplayedDataTab_Now_Tech_MPPT)
                                                    Else
                                                        subDisplayData_Now_Tech_MPPT(Nothing, False)
                                                    End If
                                                End If
                                            Case "tabToday"
                                                TXBuffer.AddReadRequestToEnd(41135, 28, enFrom.Read_DisplayedDataTab_TodayTab) 'updating the Today values
                                                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                    TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                                End If
                                            Case "tabDCHistory"
                                                TXBuffer.AddReadRequestToEnd(41255, 139, enFrom.Read_DisplayedDataTab_DCHistoryTab) 'updating the DC History values
                                                TXBuffer.AddReadRequestToEnd(49307, 1, enFrom.Read_DisplayedDataTab_YearToDateRollOverDate) 'updating the YearToDateRollOverDate value
                                            Case "tabACHistory"
                                                TXBuffer.AddReadRequestToEnd(41418, 102, enFrom.Read_DisplayedDataTab_ACHistoryTab) 'updating the AC History values
                                                TXBuffer.AddReadRequestToEnd(49307, 1, enFrom.Read_DisplayedDataTab_YearToDateRollOverDate) 'updating the YearToDateRollOverDate value
                                            Case "tabTechData"
                                                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                    TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                                End If

                                                TXBuffer.AddReadRequestToEnd(40981, 153, enFrom.Read_DisplayedDataTab_TechDataTab) 'updating the Tech Data values
                                                TXBuffer.AddReadRequestToEnd(41912, 60, enFrom.Read_DisplayedDataTab_TechDataTab2_Kaco) 'updating the Tech Data 2 ELLENIA specific values
                                                TXBuffer.AddReadRequestToEnd(41556, 3, enFrom.Read_DisplayedDataTab_TechDataTab3_Charger) 'updating the Tech Data 3 Charger specific values.

                                                If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 Then
                                                    If Include_MPPT Then
                                                        TXBuffer.AddReadRequestToEnd(57088, 47, enFrom.Read_DisplayedDataTab_Now_Tech_MPPT)
                                                    Else
                                                        subDisplayData_Now_Tech_MPPT(Nothing, False)
                                                    End If
                                                End If
                                                If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 21 Then
                                                    TXBuffer.AddReadRequestToEnd(41632, 5, enFrom.Read_DisplayedDataTab_TechDataTab4_DRM) 'KLS-854 The DRM Demand response bytes
                                                End If
                                            Case "tabInverterDetails"
                                                TXBuffer.AddReadRequestToEnd(40981, 153, enFrom.Read_DisplayedDataTab_TechDataTab) 'updating the values
                                                If mGLOBALS.InverterConfigurationSettingsVersionNumber >= 26 Then        'This is where we make the assumption. Assume that new memory map exists in further releases.
                                                    TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883
                                                End If

                                            Case "tabBMS"
                                                If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 18 And mGLOBALS.InverterCommsCardAttached >= 1 Then 'General BMS information - irrespective of how many batteries are attached.

                                                    'Get latest BMS status data from RAM memory map
                                                    TXBuffer.AddReadRequestToEnd(41589, 19, enFrom.Read_DisplayedDataTab_BMS) 'Get latest BMS status data before jumping onto reading individual battery data

                                                    'And now get latest battery data...
                                                    Dim intTempIntegerForBatteryModuleNumber As Integer

                                                    ' The same clamping applies as above: offsets
                                                    ' outside 0 to 320 fall back to module 1's block at
                                                    ' 53248.
                                                    intTempIntegerForBatteryModuleNumber = (BMSModuleToRead - 1) * 32 'Battery modules are stored 32 bytes apart
                                                    If intTempIntegerForBatteryModuleNumber < 0 Then intTempIntegerForBatteryModuleNumber = 0
                                                    If intTempIntegerForBatteryModuleNumber > 320 Then intTempIntegerForBatteryModuleNumber = 0

                                                    TXBuffer.AddReadRequestToEnd(CUInt(53248L + intTempIntegerForBatteryModuleNumber), 26, enFrom.Read_DisplayedDataTab_BMS_Module)
                                                End If

                                            Case tabMultiPhase.Name 'KLS-940 Changes: 8 'KLS-708'
                                                If mGLOBALS.InvertermInverterMemoryMapVersionNumber >= 20 And mGLOBALS.InverterCommsCardSoftwareVersion >= 200 And mGLOBALS.ActualSP_PROMultiPhaseStructure > 0 Then
                                                    Dim blnMultiPhaseSystemEnabled As Boolean = (ConnectionStatus = enConnectionStatus.Disconnected Or CurrentMultiPhaseSiteStructure > 0 Or mGLOBALS.MultiPhase_L2InUse Or mGLOBALS.MultiPhase_L3InUse Or mGLOBALS.MultiPhase_L4InUse) 'KLS-940 Changes: 8 'KLS-731
                                                    gbMultiPhaseSystem.Enabled = blnMultiPhaseSystemEnabled

                                                    gbMultiPhaseDcTotal.Enabled = blnMultiPhaseSystemEnabled
                                                    gbMultiPhaseAcTotal.Enabled = blnMultiPhaseSystemEnabled

                                                    gbMultiPhaseDCL1.Enabled = blnMultiPhaseSystemEnabled
                                                    gbMultiPhaseAcL1.Enabled = blnMultiPhaseSystemEnabled

                                                    gbMultiPhaseDCL2.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L2InUse)
                                                    gbMultiPhaseDCL2.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L2InUse)
                                                    gbMultiPhaseAcL2.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L2InUse)

                                                    gbMultiPhaseDCL3.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L3InUse)
                                                    gbMultiPhaseDCL3.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L3InUse)
                                                    gbMultiPhaseAcL3.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L3InUse)

                                                    gbMultiPhaseDCL4.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L4InUse)
                                                    gbMultiPhaseDCL4.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L4InUse)
                                                    gbMultiPhaseAcL4.Enabled = (ConnectionStatus = enConnectionStatus.Disconnected Or mGLOBALS.MultiPhase_L4InUse)

                                                    'Now data
                                                    TXBuffer.AddReadRequestToEnd(41048, 84, enFrom.Read_DisplayedDataTab_NowTab) 'updating the Now values
                                                    TXBuffer.AddReadRequestToEnd(41862, 25, enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels) 'KLS-883

                                                    'Multi phase details page
                                                    TXBuffer.AddReadRequestToEnd(41652, 106, enFrom.Read_DisplayedDataTab_MultiPhase1) 'updating the first lot of values. Also covers L1 data
                                                    TXBuffer.AddReadRequestToEnd(41085, 21, enFrom.Read_DisplayedDataTab_MultiPhase2) 'updating the second lot of values.
                                                Else
                                                    gbMultiPhaseSystem.Enabled = False 'KLS-731 The tab should become inactive.
                                                    gbMultiPhaseDCL1.Enabled = False
                                                    gbMultiPhaseDCL2.Enabled = False
                                                    gbMultiPhaseDCL3.Enabled = False
                                                    gbMultiPhaseDCL4.Enabled = False
                                                    gbMultiPhaseAcL1.Enabled = False
                                                    gbMultiPhaseAcL2.Enabled = False
                                                    gbMultiPhaseAcL3.Enabled = False
                                                    gbMultiPhaseAcL4.Enabled = False
                                                    gbMultiPhaseAcSolarL1.Enabled = False
                                                    gbMultiPhaseAcSolarL2.Enabled = False
                                                    gbMultiPhaseAcSolarL3.Enabled = False
                                                    gbMultiPhaseAcSolarL4.Enabled = False
                                                End If

                                            Case "tabWiringDiagram"
                                                TXBuffer.AddReadRequestToEnd(51200, 193, enFrom.Read_DisplayedDataTab_WiringDiagramTab3)
                                                TXBuffer.AddReadRequestToEnd(49412, 88, enFrom.Read_DisplayedDataTab_WiringDiagramTab2) 'KLS-1299 -Read page 2 (2 entries per block) up to and including '49472, which covers InverterANPCMachineState'
                                                TXBuffer.AddReadRequestToEnd(49222, 166, enFrom.Read_DisplayedDataTab_WiringDiagramTab)
                                            Case "tabRAndDOnlyData"
                                                TXBuffer.AddReadRequestToEnd(40981, 32, enFrom.Read_DisplayedDataTab_RAndDOnlyTab) 'updating the values
                                                TXBuffer.AddReadRequestToEnd(41056, 13, enFrom.Read_DealerTab_RevAndModStatusInfo) 'SVN version number of firmware in the inverter's microprocessors and Software Modification Number (visible only)

                                        End Select
                                    Case "tabRAndDOnlyMode"
                                        DebugReadMemory()
                                End Select

                                ' The 560ms group is queued after this slot's tab reads, on the
                                ' same six slots per cycle. It is skipped with them whenever the
                                ' guard fails.
                                subAddRequestsForDataToBeRequestedEvery560ms()
                            End If

                        Case 1
                            If ConnectionStatus = enConnectionStatus.Connected And blnAT_YET_ANOTHER_WORKAROUND_Is_TXBuffer_Open_At_Entry_Log = True Then
                                ' Slot 1 is the only slot for this group, so it runs once per
                                ' 60-call cycle. If the connection is down or the buffer is closed
                                ' on that one call, the group is skipped until the counter comes
                                ' round again.
                                subAddRequestsForDataToBeRequestedEvery3360ms()
                            End If

                        ' These twelve slots are the multiples of 4 that are not also multiples of
                        ' 10. Slots 0, 20 and 40 are handled by the first case.
                        Case 4, 8, 12, 16, 24, 28, 32, 36, 44, 48, 52, 56
                            'Request live logging screens to decouple live data from comms cycle speed.
                            If ConnectionStatus = enConnectionStatus.Connected And blnAT_YET_ANOTHER_WORKAROUND_Is_TXBuffer_Open_At_Entry_Log = True Then
                                ' In these slots only tabQuickView does anything. The other listed
                                ' tabs match and queue nothing.
                                Select Case MainTabControl.SelectedTab.Name
                                    Case "tabSite"
                                    Case "tabConfig"
                                    Case "tabServiceSettings"
                                    Case "tabQuickView"
                                        subAddRequestsForLEDStatuses()
                                    Case "tabDisplayData"
                                End Select
                            End If

                    End Select
                End If

            ' In SoftwareShutdown, and in any mode without a case, the counter and the
            ' queue-length display still update at the top, but nothing is queued.
            Case enSoftwareMode.SoftwareShutdown

        End Select

    End Sub

End Class
