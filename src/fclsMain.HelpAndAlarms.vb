Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Help"

    ''' <summary>
    ''' Opens the help viewer (mGLOBALS.objHelpView) at a named destination of the SP LINK manual,
    ''' such as ".indd:tpSite". The viewer is created again once it has been closed; showing it runs
    ''' its Load, which DisplayDoc needs first.
    ''' </summary>
    Friend Sub DisplayHelpDoc(ByVal NamedDestination As String)
        If objHelpView Is Nothing OrElse objHelpView.IsDisposed Then
            objHelpView = New fclsPDFHelpViewer
        End If
        objHelpView.Show()
        objHelpView.DisplayDoc(NamedDestination)
        objHelpView.Activate()
    End Sub

#End Region

#Region "Status bar and alarms"

    ''' <summary>
    ''' Mirrors the inverter's alarm beeper (InverterAlarmBeeperState) on the PC speaker. Called on
    ''' every main timer tick (125 ms) while connected: state 1, an alert, beeps once every 16 ticks
    ''' (2 s); any other nonzero state, a shutdown alarm, beeps once every 4 ticks (0.5 s). The first
    ''' beep comes on the first tick, and both counts restart once the beeper is quiet.
    ''' </summary>
    Private Sub MakePCProduceInverterAlarmBeepersound()
        Select Case InverterAlarmBeeperState
            Case 0
                AlertDividerCounter = 0
                ShutdownAlarmDividerCounter = 0
            Case 1
                If AlertDividerCounter = 0 Then Beep(2000, 100)
                AlertDividerCounter = (AlertDividerCounter + 1) Mod 16
            Case Else
                If ShutdownAlarmDividerCounter = 0 Then Beep(2000, 100)
                ShutdownAlarmDividerCounter = (ShutdownAlarmDividerCounter + 1) Mod 4
        End Select
    End Sub

    ''' <summary>
    ''' Blinks lblServiceRequiredStatusBar while the inverter reports service required
    ''' (ServiceIsRequired): shown for 4 main timer ticks, hidden for 4, so about once a second.
    ''' Hidden otherwise.
    ''' </summary>
    Private Sub MakeServiceRequiredLabelInStatusBarFlash()
        If ServiceIsRequired Then
            lblServiceRequiredStatusBar.Visible = (ServiceRequiredDividerCounter < 4)
            ServiceRequiredDividerCounter = (ServiceRequiredDividerCounter + 1) Mod 8
        Else
            lblServiceRequiredStatusBar.Visible = False
            ServiceRequiredDividerCounter = 0
        End If
    End Sub

#End Region

#Region "Firmware dependent settings"

    ''' <summary>
    ''' Called on every disconnect, right after ConnectedToNonSGBFirmware is cleared. No setting on
    ''' the form is tied to SGB firmware in this program (nothing sets ConnectedToNonSGBFirmware, and
    ''' SPPRORevisionThatAllowsSGB / SPPROFirmwareThatAllowsSGB are not read), so there is nothing
    ''' left for it to disable.
    ''' </summary>
    Private Sub DisableSGBSettings()
    End Sub

#End Region

#Region "R&D mode"

    ''' <summary>
    ''' Takes the R&amp;D-only pages off the form unless R&amp;D mode is on (RAndDModeEnabled, set
    ''' once at start-up): tabRAndDOnlyMode from the main tabs and tabRAndDOnlyData from the data
    ''' view tabs. A page off its tab control has no Parent, which is how the tab code tests it.
    ''' In R&amp;D mode the factory features are switched on instead, the factory passcode among them.
    ''' </summary>
    Private Sub subInitRandDOnlyMode()
        If Not RAndDModeEnabled Then
            tabRAndDOnlyMode.Parent = Nothing
            DataViewTabControl.TabPages.RemoveByKey("tabRAndDOnlyData")
        Else
            EnableFactoryExtraFeatures()
        End If
    End Sub

#End Region

#Region "AC Input Safety Monitor"

    ''' <summary>
    ''' Reads the AC Input Safety Monitor setting (&amp;HC205) and the state of its switch
    ''' (&amp;HA231) from every unit in MultiPhaseListOfSerials, switching the gateway to each in
    ''' turn as the serial scan does, and shows them in acismMultiPhaseACISM. The results go to
    ''' MultiPhaseListOfACISMonitorStates / ...SwitchStates at the unit's phase slot (phase number
    ''' minus 1: L1 to L4, then the followers), or at its list index in spray-and-pray mode, where
    ''' phases are unknown. Skipped while a phase assignment blocks scans.
    ''' </summary>
    Friend Sub Update_ACInputSafetyMonitorScanResults()
        Const NumberOfPhaseSlots As Integer = 16
        Const NOT_RESPONDING As String = "Not Responding"

        If Multiphase_BlockAcismScanOrSerialScan Then Exit Sub
        If MultiPhaseListOfSerials Is Nothing OrElse MultiPhaseListOfSerials(0) = "" Then Exit Sub

        Dim States(NumberOfPhaseSlots - 1) As String
        Dim SwitchStates(NumberOfPhaseSlots - 1) As String
        Dim Value As UShort
        Dim Slot As Integer

        Dim ShowProgress As New splashShowProgress
        ShowProgress.ReportGenericProgress("Reading AC Input Safety Monitor", "Please wait a moment...", 20)
        ShowProgress.Show(Me)

        PreviousMultiPhaseSPlinkGatewayID = CurrentMultiPhaseSplinkGatewayID
        For Index As Integer = 0 To MultiPhaseListOfSerials.Length - 1
            ShowProgress.ReportGenericProgress("Reading AC Input Safety Monitor", "Serial " & MultiPhaseListOfSerials(Index), 20)
            Dim Reached As Boolean = ChangeDestinationSPProByID(CUShort(Index), True)

            ' Index 0 is always L1, as in UpdateSerialScanResults. The others report their phase
            ' (1 to 16) at 49390; a unit that is unassigned or does not answer has no slot.
            Slot = Index
            If Not MultiPhaseSprayAndPray And Index > 0 Then
                If Not (Reached AndAlso MultiPhaseRemoteInverterGetOneValue(49390, Value) AndAlso Value >= 1 AndAlso Value <= NumberOfPhaseSlots) Then Continue For
                Slot = Value - 1
            End If
            If Slot >= NumberOfPhaseSlots Then Continue For

            States(Slot) = NOT_RESPONDING
            SwitchStates(Slot) = NOT_RESPONDING
            If Reached Then
                If MultiPhaseRemoteInverterGetOneValue(AddACInputDisconnectionMonitor, Value) Then States(Slot) = ReturnEnabledSlashDisabledDisplayString(Value)
                If MultiPhaseRemoteInverterGetOneValue(AddACInputSafetyMonitorStatus, Value) Then SwitchStates(Slot) = If(Value = 0, "Open", "Closed")
            End If
        Next
        ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID)

        MultiPhaseListOfACISMonitorStates = States
        MultiPhaseListOfACISMonitorSwitchStates = SwitchStates
        MultiPhase_ACISMScanHasResults = True
        btnACInputSafetyMonitorGetState.Enabled = True
        acismMultiPhaseACISM.Invalidate()

        ShowProgress.Close()
    End Sub

#End Region

#Region "Printing"

    ''' <summary>
    ''' The wiring diagram page that btnPrintWiringDiagramConfig_Click captures and builds, and
    ''' PrintDoc_PrintPage draws.
    ''' </summary>
    Private PrintImg As Bitmap

#End Region

#Region "Connection"

    ''' <summary>
    ''' Longest round trip, in ms, allowed to a Select.live meter; the TLS stream's read timeout
    ''' adds 2 s to it. Read from the registry value "MaxRoundTripWaitSelectLive" at each use;
    ''' 1000 ms, the delay a network link is given when no ping comes back, when it is absent.
    ''' </summary>
    Friend ReadOnly Property MaxWaitTimeSelectLive As Integer
        Get
            Return GetRegistryValueDWord(RegMaxRoundTripWaitSelectLive, 1000, "")
        End Get
    End Property

#End Region

End Class
