Imports System.Threading

Module mMultiPhase

    'GENERAL
    Friend Const MultiPhaseRetriesForNonrequiredMessages As Integer = 3
    '-----

    'Changing the Splink ID:
    Friend CurrentMultiPhaseSplinkGatewayID As UShort = 0
    Friend PreviousMultiPhaseSPlinkGatewayID As UShort = 0
    Friend CurrentMultiPhaseSplinkisAlive As TriBool = TriBool.StateUndefined
    Friend CurrentMultiPhaseGatewayAnswered As Boolean = False
    Friend MultiPhaseSplinkTimeout As Integer = 5000        '5000ms
    ''' <summary>
    ''' This holds two 16 bit words, and VerifiedSPPROSerialNumber joins them into one serial.
    ''' </summary>
    Friend MultiPhaseSerialForVerifying() As UShort = Nothing '32 bit serial number.


    'When reading one value, can be reported from another thread
    Friend CurrentMultiPhaseOneResult As UShort = 65534 '65534 = empty/unknown
    Friend CurrentMultiPhaseSiteStructure As UShort '65534 = empty/unknown
    Friend CurrentMultiPhaseConfigPhase As UShort '65534 = empty/unknown

    Friend MultiPhase_SerialScanResultsReady As Boolean = False     'This variable is only changed by SP_Link system after the initial Serial scan has been completed
    Friend Multiphase_BlockAcismScanOrSerialScan As Boolean = False ' This variable is only set to True by fclsPhaseAssignment when it is about to carry out the phase assignment. It is used to block any unexpected searchs whilst assignment is in progress.

    'For Identifying Slaves in Multiphase
    '   an array containing the serial numbers of all inverters in network attached to ACCs on a multiphase site
    '   - all serials in array = Empty
    '       - No need to add zeros so dont.
    '   As soon as one serial number available in list = ""
    '       - behind the scene a manual ACC scan is initiated so that the list can be made available
    '   Once the list has been made available - ""
    '       - the rest of the system can work out which phases are in use and disable and uncheck radio boxes accordingly.
    '       - warnings displayed if features from slaves are selected and list changed to zeros
    'Once ACC has started working out which slaves to add, even though there could be zeros inbetween - list = ""  
    '       - do not extend.
    '   When user is looking at dialog as soon as list changes to NOTHING (beginning of list of serials change to "")- set everything back to greyed.
    '       EX: L1 has scanned its list of serials. Everything comes ok. 
    '       - system sees the list has serials. Replica buttons are enabled No 2 Replica Disabled. L1 L2 L3 L4 enabled because we know L1 is OK.
    '       THE SLAVES MIGHT NOT SHOW UP BECAUSE THE L2 L3 LIST OF SERIALS ISN"T AVAILABLE YET
    '       - L2 then finishes and WHAM the topology is changed. No slaves on L2. Remove slaves from L2 - remove them from list
    '       - THIS CAN'T HAPPEN WITH TWO COMMISSIONED SLAVES    - look at attached list for slaves. Remove slaves from the list accordingly    
    Friend MultiPhaseListOfSerialsInAccIncludingZeros() As String 'list or reported serials.

    ' Takes list of serials from ACC and purgs 000000
    Friend MultiPhaseListOfSerials() As String 'list of reported serials.
    'Here after the graybox on the serial tab the internal list is checked to see if the serial appears in it. If it does the relevant element is used to derive the connected status
    Friend MultiPhaseListOfInverterIsCommisioned() As TriBool
    Friend MultiPhaseListOfModels() As UShort

    'Derived from inverter read Phase
    Friend MultiPhaseListOfInverterIsAssigned() As Boolean  '.True. for L1,L2,L3 or L4 assigned to inverter

    Friend MultiPhaseListOfACISMonitorStates() As String
    Friend MultiPhaseListOfACISMonitorSwitchStates() As String

    Friend MultiPhaseListOfSoftwareVersion() As UShort
    Friend MultiPhaseListOfStoredSoftwareVersion() As UShort
    Friend MultiPhaseListOfACCSoftwareVersion() As UShort
    Friend MultiPhaseListOfACCStoredSoftwareVersion() As UShort
    ''' <summary>
    ''' Starts with one zero entry, so index 0 can be read before any scan resizes the array.
    ''' </summary>
    Friend MultiPhaseListOfStringInverterSupported() As UShort = New UShort() {0}
    Friend MultiPhaseListOfStringInverterConfigured() As UShort

    Friend MultiPhase_SerialScanResultsPending As Boolean = False      'This variable is set to Pending when a request to scan for inverters on ACC is requested but the list is not yet present.
    Friend MultiPhase_ACISMScanHasResults As Boolean = False


    ''' <summary>
    ''' Counter for slave firmware resad purposes
    ''' </summary>
    ''' <remarks></remarks>
    Friend MultiPhaseListOfFirmwareNeedsUpdating_SPPRO() As Boolean
    Friend MultiPhaseListOfFirmwareNeedsUpdating_ACC() As Boolean
    Friend MultiPhaseAllFirmwareNotSame_SPPRO As Boolean
    Friend MultiPhaseAllFirmwareNotSame_ACC As Boolean


    ' Flag which will indicate if ACISM monitored or not defines if acism switch labels have P1 P2 or L1 L2
    ' Appears to be used to try and be sure whether the system is allowed to switch off the switch.
    ' All sorts of checks were thought to be carried out before slave 'off' switches were manipulated in other modules of the code
    Friend MultiPhaseSprayAndPray As Boolean = False

    Private Const DefaultTimeToIdentifyLEDS As Integer = 3000
    Friend Const ANALYSING_CONNECTED_INVERTER As String = "Analysing connected inverter"
    Friend Const MULTIPHASE_INVERTER_MISSING As String = "One of the Multiphase inverters could not be contacted"


    ''' <summary>
    ''' This value is written in place of gateway ID 1 while MultiPhaseSprayAndPray is set.
    ''' </summary>
    Friend Const SprayAndPrayGatewayID As UShort = 767

    ''' <summary>
    ''' State 3 enables the controls only if the version checks pass. State 6 also clears the
    ''' results and leaves spray-and-pray mode. State 4 only disables the controls. Other states
    ''' change nothing.
    ''' </summary>
    Public Sub SetState(ByVal state As Byte)

        With fclsMain
            If (state = 3) And _
               (InverterConfigurationSettingsVersionNumber >= 38) And _
               (InverterCommsCardAttached >= 1) And _
               (InverterCommsCardSoftwareVersion >= 200) Then
                'GTO version number and just before the lunchbreak
                EnableMultiPhaseControls(True)
            ElseIf (state = 6) Then
                ClearScanResults()
                EnableMultiPhaseControls(False)
                mMultiPhase.MultiPhaseSprayAndPray = False
            ElseIf (state = 4) Then
                EnableMultiPhaseControls(False)
            End If
        End With

    End Sub

    Public Sub ClearScanResults()

        With fclsMain
            .tbSiteMultiPhase.Text = "Disabled"
            .ListBoxMultiPhaseDetected.Items.Clear()
            .ListBoxMasterL1.Items.Clear()
            .ListBoxMasterL2.Items.Clear()
            .ListBoxMasterL3.Items.Clear()
            .ListBoxMasterL4.Items.Clear()
            .ListBoxSlaveL1.Items.Clear()
            .ListBoxSlaveL2.Items.Clear()
            .ListBoxSlaveL3.Items.Clear()
            .ListBoxSlaveL4.Items.Clear()
            .ListBoxMultiPhaseNoResponse.Items.Clear()
            .lblMultiPhaseError.Visible = False
            .Refresh()
        End With

    End Sub

    Public Sub EnableMultiPhaseControls(ByVal Enabled As Boolean)

        With fclsMain
            ' The scan button also needs AllowManualScanForSerials. That flag is cleared while a
            ' serial list is being built and set again when a scan finishes.
            .btnMultiPhaseScan.Enabled = Enabled And AllowManualScanForSerials
            .btnMultiPhaseSave.Enabled = Enabled
            .ListBoxMultiPhaseDetected.Enabled = Enabled
            .ListBoxMasterL1.Enabled = Enabled
            .ListBoxMasterL2.Enabled = Enabled
            .ListBoxMasterL3.Enabled = Enabled
            .ListBoxMasterL4.Enabled = Enabled
            .ListBoxSlaveL1.Enabled = Enabled
            .ListBoxSlaveL2.Enabled = Enabled
            .ListBoxSlaveL3.Enabled = Enabled
            .ListBoxSlaveL4.Enabled = Enabled
        End With

    End Sub

    ''' <summary>
    ''' The gateway ID is only the serial's position in MultiPhaseListOfSerials. After switching,
    ''' the serial is read back to confirm the device that answers is the one asked for.
    ''' </summary>
    Public Function ChangeDestinationSPProBySerial(ByVal Serial As String) As Boolean
        Dim GatewayID As UShort
        Dim OldSPPProId As UShort

        'Get SP_PRO ID
        GatewayID = GetMultiPhaseIdFromAccListOfSerials(Serial)
        ' 65534 is the module's not-found or unknown value, and is never a valid gateway ID.
        If GatewayID = 65534 Then Return False

        'Set SP_PRO
        OldSPPProId = mMultiPhase.CurrentMultiPhaseSplinkGatewayID
        If ChangeDestinationSPProByID(GatewayID) = False Then Return False

        ' Check SP_PRO Serial without rescan
        If VerifiedSPPROSerialNumber(Serial) = False Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Check the serial of the SP_PRO and ends a request. Warning!!! Not io welcome. Return false if SP_PRO cant be reached or serial no.
    ''' </summary>
    ''' <param name="Serial"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function VerifiedSPPROSerialNumber(ByVal Serial As String) As Boolean
        Const TimeoutOnReadingSerialNo As Integer = 5000
        Dim WasWriting As Boolean

        'Read serial number from SP_PRO
        mMultiPhase.CurrentMultiPhaseSplinkisAlive = TriBool.StateUndefined
        ' Cleared before the request, so a serial left from an earlier verification cannot match
        ' this one.
        mMultiPhase.MultiPhaseSerialForVerifying = Nothing

        'Dont search for SP_PRO if disconnected
        If ConnectionStatus = enConnectionStatus.Disconnected Then Return False

        'Add request here.
        WasWriting = TXBuffer.Required
        TXBuffer.Required = False
        TXBuffer.AddReadRequestToEnd(41054, 1, enFrom.Read_MultiPhaseVerifySerial)

        'Wait for a reply:
        Dim start As DateTime = Now
        Dim Elapsed As TimeSpan

        ' Polls until the reply handling moves CurrentMultiPhaseSplinkisAlive off StateUndefined,
        ' or until MultiPhaseSplinkTimeout (5000 ms) passes. DoEvents keeps the form responsive
        ' meanwhile.
        Do Until mMultiPhase.CurrentMultiPhaseSplinkisAlive <> TriBool.StateUndefined
            If ConnectionStatus = enConnectionStatus.Disconnected Then
                TXBuffer.Required = WasWriting
                Return False
            End If
            Elapsed = Now - start
            If Elapsed.TotalMilliseconds > MultiPhaseSplinkTimeout Then Exit Do 'exit do loop
            Application.DoEvents()
        Loop
        TXBuffer.Required = WasWriting

        Dim GatewayNum As UShort

        'Check SP_PRO serial:
        Dim SplinkSerial As String
        If mMultiPhase.CurrentMultiPhaseSplinkisAlive = TriBool.StateTrue And MultiPhaseSerialForVerifying IsNot Nothing Then
            'Serial received:
            SplinkSerial = fnConvert32BitSerialNumberValueToString(MultiPhaseSerialForVerifying(0), MultiPhaseSerialForVerifying(1))
            If SplinkSerial <> Serial Then
                'Serial not match with eater GetMultiPhaseIdFromAccListOfSerials() is not the same or increase frequency of scanning for serial No
                Return False
            Else
                'Serial Matched!
                Return True
            End If

        Else
            mMultiPhase.CurrentMultiPhaseSplinkisAlive = TriBool.StateFalse
            ' Drops the unanswered request so it does not stay queued behind later work.
            TXBuffer.RemoveRequests(enFrom.Read_MultiPhaseVerifySerial)
            Return False
        End If

    End Function


    ''' <summary>
    ''' Return the SP_PRO Gateway ID from provided serial List. Return a of if index out of range (65534). SP_PRO still map from o - x even though SP_PRO in AMP has not 0
    ''' </summary>
    ''' <param name="Serial"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetMultiPhaseIdFromAccListOfSerials(ByVal Serial As String) As UShort

        ' The first match wins, so a duplicate serial always maps to its lowest position.
        For SerialIndex As Integer = 0 To MultiPhaseListOfSerials.Length - 1
            If MultiPhaseListOfSerials(SerialIndex) = Serial Then
                Return CType(SerialIndex, UShort)
            End If
        Next

        Return 65534

    End Function


    ''' <summary>
    ''' gets the next Gateway ID from MultiPhaseLIstOfSerials. Change the current SP_PRO to a new one and return it.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ChangeDestinationSPPproToNext() As Boolean
        Dim ToGatewayID As UShort

    End Function

    Public Function ChangeDestinationSPProByID(ByVal ID As UShort, Optional ByVal Force As Boolean = False) As Boolean
        Const TimeOutOnSettingSplink As Integer = 5000
        Dim WaitingForACC As DateTime
        Dim Elapsed As TimeSpan

        ' In spray-and-pray mode ID 1 is sent to the gateway as SprayAndPrayGatewayID.
        ' CurrentMultiPhaseSplinkGatewayID still records 1.
        If mMultiPhase.MultiPhaseSprayAndPray And ID = 1 Then
            fclsCommunicationsSystemPerformance.AddMessage("Changing SP PRO from " & CType(CurrentMultiPhaseSplinkGatewayID, UInt32) & " to " & CType(ID, UInt32) & " as " & CType(mMultiPhase.SprayAndPrayGatewayID, UInt32) & "...")
        Else
            fclsCommunicationsSystemPerformance.AddMessage("Changing SP PRO from " & CType(CurrentMultiPhaseSplinkGatewayID, UInt32) & " to " & CType(ID, UInt32) & "...")
        End If

        ' The write is skipped if the destination is already ID, unless Force is set.
        ' Spray-and-pray ID 1 is always resent, because the stored ID does not show whether 1 or
        ' 767 was last written.
        If (Not Force) AndAlso CurrentMultiPhaseSplinkGatewayID = ID AndAlso Not (mMultiPhase.MultiPhaseSprayAndPray And ID = 1) Then
            fclsCommunicationsSystemPerformance.AddMessage("Nothing to do!")
            Return True
        ElseIf mMultiPhase.MultiPhaseListOfSerials Is Nothing Then
            fclsCommunicationsSystemPerformance.AddMessage("No list of serials!")
            Return False
        ElseIf ID > mMultiPhase.MultiPhaseListOfSerials.Length - 1 AndAlso mGLOBALS.InverterCommsCardSoftwareVersion >= 350 AndAlso ID <> 767 Then
            fclsCommunicationsSystemPerformance.AddMessage("Index too high!")
            Return False
        End If

        'Stopping the timer started by GoLive(),it will be not in the way while checking the firmware
        mGLOBALS.TXBuffer.FlushTxBuffer(0)

        'Everything is fine if the code is here, make the jobs now
        mMultiPhase.CurrentMultiPhaseGatewayAnswered = False

        If mMultiPhase.MultiPhaseSprayAndPray And ID = 1 Then
            TXBuffer.AddWriteRequestToEnd(57310, New UShort() {mMultiPhase.SprayAndPrayGatewayID}, enFrom.Write_MultiPhaseSplinkGatewayNumber)
        Else
            TXBuffer.AddWriteRequestToEnd(57310, New UShort() {ID}, enFrom.Write_MultiPhaseSplinkGatewayNumber)
        End If

        'Wait before sending request
        Do While TXBuffer.IsInBuffer(enFrom.Write_MultiPhaseSplinkGatewayNumber)
            If ConnectionStatus = enConnectionStatus.Disconnected Then Return False
            Application.DoEvents()
            Thread.Sleep(10)
        Loop

        WaitingForACC = Now
        Do Until mMultiPhase.CurrentMultiPhaseGatewayAnswered
            Elapsed = Now - WaitingForACC
            If Elapsed.TotalMilliseconds > MultiPhaseSplinkTimeout Then Exit Do

            Application.DoEvents()
            Thread.Sleep(10)
        Loop

        If mMultiPhase.CurrentMultiPhaseGatewayAnswered Then
            Thread.Sleep(50)
            ' The ID is stored only after the gateway answers. On failure
            ' CurrentMultiPhaseSplinkGatewayID still names the previous destination.
            mMultiPhase.CurrentMultiPhaseSplinkGatewayID = ID 'Store the current ID
            If MultiPhaseSprayAndPray And ID = 1 Then
                fclsCommunicationsSystemPerformance.AddMessage("Changing SP PRO to " & CType(ID, UInt32) & " as " & CType(mMultiPhase.SprayAndPrayGatewayID, UInt32) & ": Ok!")
            Else
                fclsCommunicationsSystemPerformance.AddMessage("Changing SP PRO to " & CType(ID, UInt32) & ": Ok!")
            End If
            Return True

        Else
            'We could not change the gateway ID
            TXBuffer.RemoveRequests(enFrom.Write_MultiPhaseSplinkGatewayNumber)
            fclsCommunicationsSystemPerformance.AddMessage("Changing SP PRO Failed!")
            Return False
        End If

    End Function

    ''' <summary>
    ''' Reads one word from the current destination. On any failure Result is 65534, which callers
    ''' treat as unknown.
    ''' </summary>
    Public Function MultiPhaseRemoteInverterGetOneValue(ByVal ThisAddress As UInteger, ByRef Result As UShort) As Boolean
        Const TimeoutOnReadingOneValue As Integer = 5000
        Dim WaitingForACC As DateTime
        Dim Elapsed As TimeSpan
        Dim WasWriting As Boolean

        mMultiPhase.CurrentMultiPhaseSplinkisAlive = TriBool.StateUndefined
        mMultiPhase.CurrentMultiPhaseOneResult = 65534
        Result = 65534

        'Dont search for SP_PRO if disconnected
        If ConnectionStatus = enConnectionStatus.Disconnected Then Return False

        'Add request here.
        WasWriting = TXBuffer.Required
        TXBuffer.Required = False
        TXBuffer.AddReadRequestToEnd(ThisAddress, 0, enFrom.Read_MultiPhaseOneResult)

        'Wait for a reply:
        WaitingForACC = Now
        Do Until mMultiPhase.CurrentMultiPhaseSplinkisAlive <> TriBool.StateUndefined
            If ConnectionStatus = enConnectionStatus.Disconnected Then
                ' TXBuffer.Required is restored on this early return as well as after the loop.
                TXBuffer.Required = WasWriting
                Return False
            Else
                Elapsed = Now - WaitingForACC
                If Elapsed.TotalMilliseconds > MultiPhaseSplinkTimeout Then Exit Do
            End If

            Application.DoEvents()
        Loop

        TXBuffer.Required = WasWriting
        ' StateTrue is taken as a successful read. CurrentMultiPhaseSplinkisAlive is left showing
        ' whether this last read succeeded, and the scans check it afterwards.
        If mMultiPhase.CurrentMultiPhaseSplinkisAlive = TriBool.StateTrue Then
            Result = mMultiPhase.CurrentMultiPhaseOneResult
            Return True
        Else
            mMultiPhase.CurrentMultiPhaseSplinkisAlive = TriBool.StateFalse
            TXBuffer.RemoveRequests(enFrom.Read_MultiPhaseOneResult)
            Return False
        End If

    End Function

    Public Sub IdentifyFrontPanelLeds(ByVal ID As UShort, _
                                      Optional ByVal Milliseconds As Integer = DefaultTimeToIdentifyLEDS)
        Dim TimeOnFrontPanelLedsInTicks As UShort
        Dim OldGatewayID As UShort
        Dim ChangeSerial As Boolean

        If InvertermInverterMemoryMapVersionNumber < 20 Then
            Exit Sub
        End If

        ' The conversion is 20 ms per tick, capped at 999 ticks. For example, the default 3000 ms
        ' gives 150 ticks, and anything above 19980 ms gives 999.
        TimeOnFrontPanelLedsInTicks = Math.Min(CType(Milliseconds / 20, Integer), 999)

        ' Save current gateway ID
        OldGatewayID = mMultiPhase.CurrentMultiPhaseSplinkGatewayID
        ' The gateway is switched only when the target differs, and then restored afterwards. When
        ' the target is already current, nothing is switched.
        ChangeSerial = (ID <> OldGatewayID)

        ' Update SP_PROfrom ACC
        If ID <> 65534 Then
            ' Changing SP PRO Id
            If ChangeSerial Then
                If ChangeDestinationSPProByID(ID) = False Then Exit Sub
            End If

            ' Run code
            TXBuffer.Required = False
            TXBuffer.AddWriteRequestToEnd(41865, New UShort() {TimeOnFrontPanelLedsInTicks}, enFrom.Write_MultiPhaseFlashBattLeds)
            ' Leaves 500 ms for the flash request to go out before the gateway is switched back.
            WaitAWhile(500, False)
            TXBuffer.Required = True

            ' Restore
            If ChangeSerial Then
                ChangeDestinationSPProByID(OldGatewayID)
                TXBuffer.Open = True
            End If
        End If

    End Sub

    Public Sub IdentifyFrontPanelLeds(ByVal Serial As String, _
                                      Optional ByVal Milliseconds As Integer = DefaultTimeToIdentifyLEDS)
        Dim TimeOnFrontPanelLedsInTicks As UShort
        Dim OldGatewayID As UShort, NewGateWayID As UShort
        Dim ChangeSerial As Boolean

        If InvertermInverterMemoryMapVersionNumber < 20 Then
            Exit Sub
        End If

        TimeOnFrontPanelLedsInTicks = Math.Min(CType(Milliseconds / 20, Integer), 999)

        ' Update SP_PROfrom ACC
        NewGateWayID = GetMultiPhaseIdFromAccListOfSerials(Serial)
        If NewGateWayID <> 65534 Then

            ' Update Serial
            OldGatewayID = mMultiPhase.CurrentMultiPhaseSplinkGatewayID
            ChangeSerial = (NewGateWayID <> OldGatewayID)

            ' Changing SP PRO Id, if dont in function else.
            If NewGateWayID <> 65534 Then
                If ChangeSerial Then
                    If ChangeDestinationSPProByID(NewGateWayID) = False Then Exit Sub
                End If

                ' Verifiy serials
                If VerifiedSPPROSerialNumber(Serial) Then
                    ' Run code
                    TXBuffer.Required = False
                    TXBuffer.AddWriteRequestToEnd(41865, New UShort() {TimeOnFrontPanelLedsInTicks}, enFrom.Write_MultiPhaseFlashBattLeds)
                    WaitAWhile(500, False)
                    TXBuffer.Required = True
                End If

                ' Restore
                If ChangeSerial Then
                    ChangeDestinationSPProByID(OldGatewayID)
                    TXBuffer.Open = True
                End If
            End If


        End If

    End Sub


    ''' <summary>
    ''' Sends to whatever destination is current, without switching or verifying.
    ''' </summary>
    Public Sub IdentifyFrontPanelLeds(Optional ByVal Milliseconds As Integer = DefaultTimeToIdentifyLEDS)
        Dim TimeOnFrontPanelLedsInTicks As UShort

        If InvertermInverterMemoryMapVersionNumber < 20 Then
            Exit Sub
        End If

        TimeOnFrontPanelLedsInTicks = Math.Min(CType(Milliseconds / 20, Integer), 999)
        ' The below line gets the system to identify ALL the connected inverters attached to an SP_PRO, when a SERIAL is not specified.
        ' There is no need to fetch the serial number of the SP_PRO here, as this process is currently completed before the code arives in this routine 
        TXBuffer.AddWriteRequestToEnd(41865, New UShort() {TimeOnFrontPanelLedsInTicks}, enFrom.Write_MultiPhaseFlashBattLeds)

    End Sub

    ''' <summary>
    ''' Fetch 128 serial numbers from the SP_PRO 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub UpdateSerialScanResults()
        Dim LabelBoxForResultsStatus As String
        Dim Number As Integer
        Dim ShowProgress As splashShowProgress
        Dim Index As Integer
        Dim GatewayNum As UShort
        Dim Serial As String
        Dim Phase As UShort
        Dim Model As UShort
        Dim IsConnected As UShort
        Dim IsAhead As UShort
        Dim IsBehind As UShort
        Dim MultiPhaseSlaveIssues As Boolean
        Dim MultiPhaseStringInverterSupported2 As UShort

        ' Phase assignment sets this flag so that a scan cannot move the gateway in the middle of
        ' its writes.
        If Multiphase_BlockAcismScanOrSerialScan Then Exit Sub

        ' Clear all the stored variables
        MultiPhase_SerialScanResultsReady = False
        ClearScanResults()
        If MultiPhaseListOfSerials Is Nothing Then Exit Sub
        ' A first entry of Nothing or "" means the gateway's serial list is not ready, and no scan
        ' is made. "" also re-enables the manual scan button.
        If MultiPhaseListOfSerials(0) Is Nothing Then
            'Do nothing
            If RAndDModeEnabled Then MsgBox("Tell Sam! MultiPhaseListOfSerials(0) is NOTHING!")
        ElseIf MultiPhaseListOfSerials(0) = "" Then
            'Still working to build the list of serials
            AllowManualScanForSerials = True
        ElseIf ConnectionStatus = enConnectionStatus.Disconnected Then
        Else
            Try
                start = Now
                MultiPhase_SlavesInUse = False 'This flag is set if slave inverters are found during the multiphase scan.
                If MultiPhaseListOfSerials.Length > 0 Then
                    ShowProgress = New splashShowProgress
                    LabelBoxForResultsStatus = "Analysing connected inverter"
                    MultiPhaseSlaveIssues = False
                    ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Please wait a moment...", 20)
                    ShowProgress.Show(fclsMain)
                    mMultiPhase.PreviousMultiPhaseSPlinkGatewayID = mMultiPhase.CurrentMultiPhaseSplinkGatewayID 'Store the current ID
                    ChangeDestinationSPProByID(0, True)
                    ' if 2 L1's of same model number are being used. Until ACC is updated NO SCANNING IS LIKELEY TO WORK!!!! 
                    WaitAWhile(100, False)
                    mGLOBALS.TXBuffer.FlushTxBuffer(mMultiPhase.MultiPhaseSplinkTimeout)


                    If MultiPhaseListOfSerials Is Nothing Then
                        ShowProgress.Close()
                        mGLOBALS.AllowManualScanForSerials = True
                        Exit Sub
                    End If

                    ' Do a scan only if there is something at the first position (else the list is not there)
                    ' Loop to check all connected inverter
                    Number = MultiPhaseListOfSerials.Length - 1
                    ' ReDim sizes the per-inverter arrays to the current serial list and clears
                    ' them. Inverters that do not answer keep the default values.
                    ReDim MultiPhaseListOfInverterIsCommisioned(Number)
                    ReDim MultiPhaseListOfModels(Number)
                    ReDim MultiPhaseListOfInverterIsAssigned(Number)
                    ReDim MultiPhaseListOfStringInverterSupported(Number)

                    For Index = 0 To Number

                        Serial = MultiPhaseListOfSerials(Index)

                        ' Clear all variable
                        GatewayNum = 65534
                        Phase = 65534
                        Model = 65534
                        IsConnected = 65534
                        IsAhead = 65534
                        IsBehind = 65534
                        MultiPhaseStringInverterSupported2 = 65534

                        ' Change the gateway id of the SP_PRO according with the serial number
                        If ChangeDestinationSPProBySerial(Serial) Then


                            ' Update the Phase
                            ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Inspecting Serial " & Serial, 20)
                            If MultiPhaseRemoteInverterGetOneValue(51720, IsConnected) = False Then
                                MultiPhaseSlaveIssues = True
                                ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Inspecting Serial " & Serial & ": Not Responding!", 400)
                                fclsCommunicationsSystemPerformance.AddMessage("Inspecting Serial " & Serial & ": Not Responding!")
                            End If
                            ' 1 and 65535 both count as commissioned. 65534 is the failed-read
                            ' value and maps to StateUndefined. Any other value leaves the entry
                            ' at its ReDim default.
                            Select Case IsConnected
                                Case 0 : MultiPhaseListOfInverterIsCommisioned(Index) = TriBool.StateFalse
                                Case 1 : MultiPhaseListOfInverterIsCommisioned(Index) = TriBool.StateTrue
                                Case 65535 : MultiPhaseListOfInverterIsCommisioned(Index) = TriBool.StateTrue
                                Case 65534 : MultiPhaseListOfInverterIsCommisioned(Index) = TriBool.StateUndefined
                            End Select

                            If CurrentMultiPhaseSplinkisAlive = TriBool.StateTrue Then

                                ' Read good, so the serial number is the one selected
                                '
                                If Index = 0 Then
                                    'Serial is for master L1
                                    fclsMain.ListBoxMasterL1.Items.Add(Serial)
                                    ' Add to list of scan
                                    '          - if there is one L1 the system will force L1 = 1 so results will be useless
                                    Phase = 1
                                ElseIf MultiPhaseRemoteInverterGetOneValue(49390, Phase) Then
                                    'Phase = 0 inverter not assigned
                                    'Phase = 65535 inverter selected but in error mode
                                    Select Case Phase
                                        ' Unassigned or faulted inverters go to the detected list
                                        ' and set MultiPhaseSlaveIssues. That later opens the
                                        ' multiphase tab for the user.
                                        Case 0, 65535
                                            fclsMain.ListBoxMultiPhaseDetected.Items.Add(Serial)
                                            MultiPhaseSlaveIssues = True

                                        Case 1 : fclsMain.ListBoxMasterL1.Items.Add(Serial)
                                        Case 2 : fclsMain.ListBoxMasterL2.Items.Add(Serial)
                                        Case 3 : fclsMain.ListBoxMasterL3.Items.Add(Serial)
                                        Case 4 : fclsMain.ListBoxMasterL4.Items.Add(Serial)
                                        Case 5, 9, 13
                                            ' Phases 5 to 16 are followers. (Phase - 1) Mod 4
                                            ' picks the line and (Phase - 5) \ 4 picks the
                                            ' follower position. For example, 9 gives position 1
                                            ' on L1, and 14 gives position 2 on L2. The division
                                            ' here is exact because only the listed phases reach
                                            ' it.
                                            mMultiPhase.AddSerialtoListbox(fclsMain.ListBoxSlaveL1, Serial, CType((Phase - 5) / 4, Integer))
                                        Case 6, 10, 14
                                            mMultiPhase.AddSerialtoListbox(fclsMain.ListBoxSlaveL2, Serial, CType((Phase - 6) / 4, Integer))
                                        Case 7, 11, 15
                                            mMultiPhase.AddSerialtoListbox(fclsMain.ListBoxSlaveL3, Serial, CType((Phase - 7) / 4, Integer))
                                        Case 8, 12, 16
                                            mMultiPhase.AddSerialtoListbox(fclsMain.ListBoxSlaveL4, Serial, CType((Phase - 8) / 4, Integer))
                                    End Select
                                Else
                                    fclsCommunicationsSystemPerformance.AddMessage("Inspecting Serial " & Serial & ": Not reporting Phase!")
                                End If


                                ' Set variable to say there is a slave amongst us.
                                Select Case Phase
                                    ' Finding any follower turns AllowPhaseFollowers on for the
                                    ' session. Nothing in this module turns it off again.
                                    Case 5 To 16
                                        mGLOBALS.MultiPhase_SlavesInUse = True
                                        ' to a user interface can be displayed to user.
                                        If Not mGLOBALS.AllowPhaseFollowers = True Then
                                            mGLOBALS.AllowPhaseFollowers = True
                                            fclsMain.ShowOrHideUnreleasedAMPFeatures()
                                        End If

                                End Select


                                ' Update the model ID
                                If MultiPhaseRemoteInverterGetOneValue(41053, Model) Then
                                    MultiPhaseListOfModels(Index) = Model
                                Else
                                    fclsCommunicationsSystemPerformance.AddMessage("Inspecting Serial " & Serial & ": Not reporting Model!")
                                    MultiPhaseListOfModels(Index) = 65534 'Undefined
                                End If

                                ' Update validity of inverter found at the corresponing location
                                Select Case Phase
                                    Case 0, 65535
                                        MultiPhaseListOfInverterIsAssigned(Index) = False
                                    Case Else
                                        MultiPhaseListOfInverterIsAssigned(Index) = True
                                End Select


                                ' Check if string inverters are supported
                                If MultiPhaseRemoteInverterGetOneValue(40981, MultiPhaseStringInverterSupported2) Then
                                    MultiPhaseListOfStringInverterSupported(Index) = MultiPhaseStringInverterSupported2
                                Else
                                    MultiPhaseListOfStringInverterSupported(Index) = 0
                                    fclsCommunicationsSystemPerformance.AddMessage("Inspecting Serial " & Serial & ": Not reporting SIS!")
                                End If

                            Else
                                'This is the serial if nobody responded
                                fclsMain.ListBoxMultiPhaseNoResponse.Items.Add(Serial)
                            End If
                        Else
                            'This is the serial if nobody responded
                            fclsMain.ListBoxMultiPhaseNoResponse.Items.Add(Serial)
                            fclsCommunicationsSystemPerformance.AddMessage("Could Not Change Serial: " & Serial)
                        End If
                    Next

                    ' Restore the old gateway id from the SP_PRO
                    ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID)
                    TXBuffer.Open = True
                    ' MultiPhaseCheckOk is only evaluated when there were no slave issues. Either
                    ' condition sends the user to the multiphase tab.
                    If MultiPhaseSlaveIssues Or Not MultiPhaseCheckOk() Then
                        'show user the assign window

                        fclsMain.MainTabControl.SelectTab(fclsMain.tabSite.Name)
                        fclsMain.SiteTabControl.SelectTab(fclsMain.TabMulti.Name)
                    End If

                    ShowProgress.Close()
                End If

                ' Job is finish now
                finish = Now
                elapsed = finish - start
                mGLOBALS.AllowManualScanForSerials = True
                MultiPhase_SerialScanResultsPending = False
                fclsMain.ShowOrHideMultiPhaseSelector()


                'Bring serial number buffer back to live.
                TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)

            Catch ex As Exception


                If mGLOBALS.RAndDModeEnabled = True Then
                    MsgBox("Tell Sam! UpdateSerialScanResults is still chucking a tantrum!" & vbNewLine & ex.ToString)
                End If
                mGLOBALS.AllowManualScanForSerials = True

            End Try
        End If 'Mult_BlockAcismScanOrSerialScan = true
    End Sub

    Public Sub ScanAllInverterFirmwareVersions()
        Dim Index As UShort

        ' MultiPhaseLowestSSPProVersion ends as the largest nonzero version read, and
        ' MultiPhaseMinimumThatMustUpdateSSPROs as the smallest. For example, 210, 0 and 215 give
        ' 215 and 210, so the versions are flagged as not all the same.
        Dim MultiPhaseLowestSSPProVersion As UShort = 0
        Dim MultiPhaseMinimumThatMustUpdateSSPROs As UShort = 65535
        Dim MultiPhaseLowestACCVersion As UShort = 0
        Dim MultiPhaseMinimumThatMustUpdateACCs As UShort = 65535
        Dim LabelBoxForResultsStatus As String
        Dim Number As Integer

        Dim Serial As String
        Dim Phase As UShort
        Dim ThisConnectedInverter As UShort
        Dim Step1 As UShort
        Dim Model As UShort
        Dim IsConnected As UShort
        Dim ThisStringSupport As UShort
        Dim ThisStringConfig As UShort
        Dim ThisStringConfigured As UShort
        Dim ShowProgress As splashShowProgress

        If MultiPhaseListOfSerials Is Nothing Then Exit Sub
        If MultiPhaseListOfSerials(0) = "" Then Exit Sub

        'Set to false with new scanning
        MultiPhaseAllFirmwareNotSame_SPPRO = False 'In case a device missing, we do not want to report that they are broken
        MultiPhaseAllFirmwareNotSame_ACC = False

        start = Now

        If MultiPhaseListOfSerials.Length > 0 Then
            ShowProgress = New splashShowProgress
            Try
                Number = MultiPhaseListOfSerials.Length - 1

                LabelBoxForResultsStatus = "Analysing Firmware Versions"
                ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Please wait a moment...", 20)
                ShowProgress.Show(fclsMain)
                'In case we have a spray and pray gateway

                ' Store current gateway ID
                PreviousMultiPhaseSPlinkGatewayID = mMultiPhase.CurrentMultiPhaseSplinkGatewayID

                ' Change the SP_PRO in Spray and pray mode ( SP_PRO gateway ID =0 ), and F5 flag is up to also change this if in spray and pray mode already
                ChangeDestinationSPProByID(0, True)
                mGLOBALS.TXBuffer.FlushTxBuffer(mMultiPhase.MultiPhaseSplinkTimeout)

                ReDim MultiPhaseListOfSoftwareVersion(Number)
                ReDim MultiPhaseListOfStoredSoftwareVersion(Number)
                ReDim MultiPhaseListOfACCSoftwareVersion(Number)
                ReDim MultiPhaseListOfACCStoredSoftwareVersion(Number)
                ReDim MultiPhaseListOfStringInverterConfigured(Number)
                ReDim MultiPhaseListOfStringInverterSupported(Number)

                ReDim MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(Number)
                ReDim MultiPhaseListOfFirmwareNeedsUpdating_ACC(Number)

                For Index = 0 To Number

                    Serial = MultiPhaseListOfSerials(CType(Index, Integer))

                    Step1 = 65534
                    ThisConnectedInverter = 65534

                    Phase = 65534
                    Model = 65534
                    IsConnected = 65534
                    ThisStringConfig = 65534
                    ThisStringConfigured = 65534
                    ThisStringSupport = 65534

                    'Force change SP_PRO
                    If ChangeDestinationSPProByID(Index, True) Then
                        ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Serial " & Serial & "...", 20)

                        If MultiPhaseRemoteInverterGetOneValue(41010, ThisStringConfig) Then
                            MultiPhaseListOfSoftwareVersion(CType(Index, Integer)) = ThisStringConfig
                            If ThisStringConfig > 0 Then
                                If ThisStringConfig < MultiPhaseMinimumThatMustUpdateSSPROs Then MultiPhaseMinimumThatMustUpdateSSPROs = ThisStringConfig
                                If ThisStringConfig > MultiPhaseLowestSSPProVersion Then MultiPhaseLowestSSPProVersion = ThisStringConfig
                            End If

                        Else
                            MultiPhaseListOfSoftwareVersion(CType(Index, Integer)) = 0
                        End If
                        'Store the remote stored software version

                        'DSOLVE-289 - The system must stop assigning the most recent of software version found on SP_PRO in ACC despite this
                        ' “just starting to work”. (28feb13)
                        ' If the versions differ give warning. 

                        If CurrentMultiPhaseSplinkisAlive = TriBool.StateTrue Then
                            'Does the SP_PRO have firmware loaded on it?
                            If MultiPhaseRemoteInverterGetOneValue(41973, ThisStringConfig) Then
                                MultiPhaseListOfStoredSoftwareVersion(CType(Index, Integer)) = ThisStringConfig
                                If ThisStringConfig > 0 Then
                                    ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Serial " & Serial & " ready for update", 20)
                                End If

                            Else
                                MultiPhaseListOfStoredSoftwareVersion(CType(Index, Integer)) = 0
                            End If
                            'Store the remote stored communication software version
                            If MultiPhaseRemoteInverterGetOneValue(40987, ThisStringConfig) Then
                                MultiPhaseListOfACCSoftwareVersion(CType(Index, Integer)) = ThisStringConfig
                                ' Unlike the SP PRO versions, a 0 read here takes part in the
                                ' comparison.
                                If ThisStringConfig < MultiPhaseMinimumThatMustUpdateACCs Then MultiPhaseMinimumThatMustUpdateACCs = ThisStringConfig
                                If ThisStringConfig > MultiPhaseLowestACCVersion Then MultiPhaseLowestACCVersion = ThisStringConfig
                            Else
                                MultiPhaseListOfACCSoftwareVersion(CType(Index, Integer)) = 0
                            End If

                            'Does the acc have firmware loaded onto it that is bigger than the memory of th SP_PRO.
                            If MultiPhaseRemoteInverterGetOneValue(40988, ThisStringConfig) Then
                                MultiPhaseListOfACCStoredSoftwareVersion(CType(Index, Integer)) = ThisStringConfig
                                If ThisStringConfig > 0 Then
                                    ShowProgress.ReportGenericProgress(LabelBoxForResultsStatus, "Serial " & Serial & " ready for Comms Card update", 20)
                                End If
                            Else
                                MultiPhaseListOfACCStoredSoftwareVersion(CType(Index, Integer)) = 0
                            End If

                            ' Check string inverter
                            'Store is it configured
                            If MultiPhaseRemoteInverterGetOneValue(49474, ThisStringConfigured) Then
                                MultiPhaseListOfStringInverterConfigured(CType(Index, Integer)) = ThisStringConfigured
                            Else
                                MultiPhaseListOfStringInverterConfigured(CType(Index, Integer)) = 0
                            End If
                            'Store is it supported
                            If MultiPhaseRemoteInverterGetOneValue(40981, ThisStringSupport) Then
                                MultiPhaseListOfStringInverterSupported(CType(Index, Integer)) = ThisStringSupport
                            Else
                                MultiPhaseListOfStringInverterSupported(CType(Index, Integer)) = 0
                            End If
                        End If
                    End If
                Next
                'Restore the SPL link to its previous Gateway number/ID
                ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID)
                TXBuffer.Open = True
                MultiPhaseCheckOk()
            Catch ex As Exception
            Finally
                ' The progress window closes even when the scan throws. The exception is swallowed
                ' and the flags below are still computed.
                ShowProgress.Close()
            End Try
        End If

        ' If no version is read at all, the pair stays at 0 and 65535 and the flag is set.
        If MultiPhaseLowestSSPProVersion <> MultiPhaseMinimumThatMustUpdateSSPROs Then MultiPhaseAllFirmwareNotSame_SPPRO = True
        If MultiPhaseLowestACCVersion <> MultiPhaseMinimumThatMustUpdateACCs Then MultiPhaseAllFirmwareNotSame_ACC = True

        finish = Now
        elapsed = finish - start
        mGLOBALS.AllowManualScanForSerials = True
        MultiPhase_SerialScanResultsPending = False
        fclsMain.ShowOrHideMultiPhaseSelector()


    End Sub

    ''' <summary>
    ''' Validate the setup of the phases on a SP_PRO installation to see if everythink is well configured or not
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MultiPhaseCheckOk() As Boolean

        Dim MasterL1canExpandTo As Integer
        Dim MasterL2canExpandTo As Integer
        Dim MasterL3canExpandTo As Integer
        Dim MasterL4CanExpandTo As Integer
        Dim SlaveL1canExpandTo As Integer = 0
        Dim SlaveL2canExpandTo As Integer = 0
        Dim SlaveL3canExpandTo As Integer = 0
        Dim SlaveL4canExpandTo As Integer = 0
        Dim MultiPhaseSettingIsOk As Boolean = True
        Dim Index As Integer
        Dim SlaveL2Index As Integer
        Dim SlaveL3Index As Integer
        Dim SlaveL4Index As Integer

        With fclsMain
            MasterL1canExpandTo = .ListBoxMasterL1.Items.Count
            MasterL2canExpandTo = .ListBoxMasterL2.Items.Count
            MasterL3canExpandTo = .ListBoxMasterL3.Items.Count
            MasterL4CanExpandTo = .ListBoxMasterL4.Items.Count

            SlaveL1canExpandTo = .ListBoxSlaveL1.Items.Count
            SlaveL2canExpandTo = .ListBoxSlaveL2.Items.Count
            SlaveL3canExpandTo = .ListBoxSlaveL3.Items.Count
            SlaveL4canExpandTo = .ListBoxSlaveL4.Items.Count

            'Master combination logic 
            If MasterL1canExpandTo = 0 Then
                'L1 not selected check if any other selected
                If (MasterL2canExpandTo + SlaveL2canExpandTo) > 0 Then
                    MultiPhaseSettingIsOk = False
                End If
                If (MasterL3canExpandTo + SlaveL3canExpandTo) > 0 Then
                    MultiPhaseSettingIsOk = False
                End If
                If (MasterL4CanExpandTo + SlaveL4canExpandTo) > 0 Then
                    MultiPhaseSettingIsOk = False
                End If
            Else
                'L1 master is selected
                If (MasterL2canExpandTo + SlaveL2canExpandTo) = 0 Then
                    'L2 not selected
                    If (MasterL3canExpandTo + SlaveL3canExpandTo) > 0 Then
                        'L2 not selected but L3 selected
                        MultiPhaseSettingIsOk = False
                    End If
                Else
                    'L2 is selected
                    If (MasterL3canExpandTo + SlaveL3canExpandTo = 0) And (MasterL4CanExpandTo + SlaveL4canExpandTo > 0) Then
                        'L2 is selected but L3 is not selected and L4 is selected
                        MultiPhaseSettingIsOk = False
                    End If
                End If
            End If

            .lblMultiPhaseError.Text = ""

            ' The ElseIf order matters. The first match sets CurrentMultiPhaseSiteStructure, which
            ' is then written to every inverter by AssignOneInverter and drives
            ' UpdateWhichPhasesAreInUse. The values 0 to 5 here must stay in step with the cases
            ' there.
            If SlaveL1canExpandTo = 0 And (MasterL2canExpandTo + MasterL3canExpandTo + MasterL4CanExpandTo + SlaveL2canExpandTo + SlaveL3canExpandTo + SlaveL4canExpandTo) = 0 Then
                'only single phase site
                .tbSiteMultiPhase.Text = "Disabled"
                CurrentMultiPhaseSiteStructure = 0
            ElseIf MasterL1canExpandTo = 1 And SlaveL1canExpandTo > 0 And (MasterL2canExpandTo + MasterL3canExpandTo + MasterL4CanExpandTo + SlaveL2canExpandTo + SlaveL3canExpandTo + SlaveL4canExpandTo) = 0 And AllowPhaseFollowers Then
                'multiphase with multiple inverters but only one phase
                .tbSiteMultiPhase.Text = "Multi Single Phase"
                CurrentMultiPhaseSiteStructure = 1
            ElseIf MasterL1canExpandTo = 1 And MasterL2canExpandTo = 1 And MasterL3canExpandTo = 0 And MasterL4CanExpandTo = 0 Then
                .tbSiteMultiPhase.Text = "Two Phase (120°)"
                CurrentMultiPhaseSiteStructure = 2
            ElseIf MasterL1canExpandTo = 1 And MasterL2canExpandTo = 1 And MasterL3canExpandTo = 1 And MasterL4CanExpandTo = 0 Then
                .tbSiteMultiPhase.Text = "Three Phase"
                CurrentMultiPhaseSiteStructure = 3
            ElseIf MasterL1canExpandTo = 1 And MasterL2canExpandTo = 1 And MasterL3canExpandTo = 1 And MasterL4CanExpandTo = 1 And AllowPhaseConverter Then
                .tbSiteMultiPhase.Text = "Three Phase + Split"
                CurrentMultiPhaseSiteStructure = 4
            ElseIf MasterL1canExpandTo = 1 And MasterL2canExpandTo = 0 And MasterL3canExpandTo = 0 And MasterL4CanExpandTo = 1 Then
                .tbSiteMultiPhase.Text = "Split Phase (180°)"
                CurrentMultiPhaseSiteStructure = 5
            Else
                MultiPhaseSettingIsOk = False     'Not allowed site configuration
                If AllowPhaseConverter Then
                    .lblMultiPhaseError.Text = "Please arrange: L1 or L1,L2 or L1,L2,L3 or L1,L2,L3,Split or L1,Split."
                Else
                    .lblMultiPhaseError.Text = "Please arrange: L1 or L1,L2 or L1,L2,L3 or L1,Split."
                End If
            End If

            'Phase follower logic
            If MasterL1canExpandTo = 0 And SlaveL1canExpandTo > 0 Or _
                MasterL2canExpandTo = 0 And SlaveL2canExpandTo > 0 Or _
                MasterL3canExpandTo = 0 And SlaveL3canExpandTo > 0 Or _
                MasterL4CanExpandTo = 0 And SlaveL4canExpandTo > 0 Then
                MultiPhaseSettingIsOk = False
                .lblMultiPhaseError.Text += vbNewLine & "Phase followers cannot be used without phase controllers."
            End If

            'For multi slaves, no gap is possible
            If MultiPhaseSettingIsOk = True Then
                ' A "" entry is a follower position that no inverter reported, so any placeholder
                ' fails the check. A list with one entry always holds its serial at position 0, so
                ' it never contains a placeholder.
                If SlaveL1canExpandTo > 1 Then
                    'L1 has multi slave
                    For Index = 0 To .ListBoxSlaveL1.Items.Count - 1
                        If .ListBoxSlaveL1.Items(Index).ToString = "" Then MultiPhaseSettingIsOk = False
                    Next
                End If
                If SlaveL2canExpandTo > 1 Then
                    'L2 has multi slave
                    For SlaveL2Index = 0 To .ListBoxSlaveL2.Items.Count - 1
                        If .ListBoxSlaveL2.Items(SlaveL2Index).ToString = "" Then MultiPhaseSettingIsOk = False
                    Next
                End If
                If SlaveL3canExpandTo > 1 Then
                    'L3 has multi slave
                    For SlaveL3Index = 0 To .ListBoxSlaveL3.Items.Count - 1
                        If .ListBoxSlaveL3.Items(SlaveL3Index).ToString = "" Then MultiPhaseSettingIsOk = False
                    Next
                End If
                If SlaveL4canExpandTo > 1 Then
                    'L4 has multi slave
                    For SlaveL4Index = 0 To .ListBoxSlaveL4.Items.Count - 1
                        If .ListBoxSlaveL4.Items(SlaveL4Index).ToString = "" Then MultiPhaseSettingIsOk = False
                    Next
                End If
                If MultiPhaseSettingIsOk = False Then
                    .lblMultiPhaseError.Text += vbNewLine & "Phase followers cannot have gaps in the list."
                End If
            End If

            ' Allows phase assignment of all SP_PRO' attached to an ACC
            '------------------------------------------------------------------------------------------------------
            Dim MultiPhaseModelNumber As Integer

            'Dont process the model number tests if we have disabled them within the registry.
            If (mRegistry.GetRegistryValueDWord("AllowAMPModelDiversity", 0, "") <> 1) Then

                ' Instance to test that all selected SP’s are the same model type 
                ' Note – the configure phases screen can only support P’s of identical models. In the case that P’s of different models need to be 
                ' supported the screen must only allow to connect P’s of identical models to the same type of P and the user must confirm that the 
                ' “Follower” P’s models are identical to the “Main” P’s model, you best to verify if you want an extra instance to check on the models 
                ' or if you have this well in your design.

                For MultiPhaseModelNumber = 1 To MultiPhaseListOfModels.Length - 1

                    ' Every model is compared with element 0, which is the inverter at gateway ID
                    ' 0 that the scan lists as master L1. An entry whose model was never read
                    ' holds 65534, or 0 from the ReDim, and also fails this test.
                    If MultiPhaseListOfModels(MultiPhaseModelNumber) <> MultiPhaseListOfModels(0) Then
                        MultiPhaseSettingIsOk = False
                        .lblMultiPhaseError.Text += vbNewLine & "One or more SP PRO models detected do not match L1."
                    End If
                Next

            End If

            ' -------------------------------------------------------------------------------------------------------------

            .lblMultiPhaseError.Visible = Not MultiPhaseSettingIsOk
            .btnMultiPhaseSave.Enabled = MultiPhaseSettingIsOk

        End With
        Return MultiPhaseSettingIsOk

    End Function

    ''' <summary>
    ''' Places Serial at position Index and pads with "" placeholders, so followers keep their
    ''' numbered position even when they are found out of order. For example, Index 2 on an empty
    ''' list gives "", "", S2. A later Index 0 replaces the first placeholder, giving S0, "", S2. If
    ''' the slot already holds a serial, the new one is inserted before it and the old one moves
    ''' down one place.
    ''' </summary>
    Public Sub AddSerialtoListbox(ByVal TheListbox As ListBox, ByVal Serial As String, ByVal Index As Integer)

        'Currently Index below = -4 doesent raise an exception
        Dim ItemCount As Integer = TheListbox.Items.Count
        ' Only a "" placeholder is removed. This keeps a real serial that already sits at this
        ' position.
        If ItemCount > Index Then
            If TheListbox.Items(Index).ToString = "" Then TheListbox.Items.RemoveAt(Index)
        End If
        ' Pads until the list has at least Index entries, so Insert at Index stays within range.
        Do Until Index <= TheListbox.Items.Count
            TheListbox.Items.Add("")
        Loop
        TheListbox.Items.Insert(Index, Serial)

    End Sub

    Public Function AssignAllPhasesFromSite() As Boolean
        ' Structure 0 is a single phase site, so there is nothing to assign.
        If CurrentMultiPhaseSiteStructure = 0 Then
            Return False
        End If

        With fclsMain


            Dim SlaveL1Index As Integer
            Dim SlaveL2Index As Integer
            Dim SlaveL3Index As Integer
            Dim SlaveL4Index As Integer

            fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)
            Dim result As Boolean = True
            ' VB's And evaluates both sides, so every inverter is still attempted after an earlier
            ' one fails. result only records that at least one failed.
            If .ListBoxMasterL1.Items.Count = 1 Then
                result = result And AssignOneInverter(.ListBoxMasterL1.Items(0).ToString, CurrentMultiPhaseSiteStructure, 1, False)  ' Added False because we do not wish to commission the inverter just yet.
            End If
            If .ListBoxMasterL2.Items.Count = 1 Then
                result = result And AssignOneInverter(.ListBoxMasterL2.Items(0).ToString, CurrentMultiPhaseSiteStructure, 2, False)  ' Added False because we do not wish to commission the inverter just yet.
            End If
            If .ListBoxMasterL3.Items.Count = 1 Then
                result = result And AssignOneInverter(.ListBoxMasterL3.Items(0).ToString, CurrentMultiPhaseSiteStructure, 3, False)  ' Added False because we do not wish to commission the inverter just yet.
            End If
            If .ListBoxMasterL4.Items.Count = 1 Then
                result = result And AssignOneInverter(.ListBoxMasterL4.Items(0).ToString, CurrentMultiPhaseSiteStructure, 4, False)  ' Added False because we do not wish to commission the inverter just yet.
            End If
            For SlaveL1Index = 0 To .ListBoxSlaveL1.Items.Count - 1
                ' This encodes the follower position back into a phase value and is the inverse of
                ' the decoding in UpdateSerialScanResults. For example, position 2 on L1 gives 5 +
                ' 2 * 4 = 13, named "Replica 3 L1". Only positions 0 to 2 map to a name in
                ' AssignOneInverter.
                result = result And AssignOneInverter(.ListBoxSlaveL1.Items(SlaveL1Index).ToString, CurrentMultiPhaseSiteStructure, CType((5 + SlaveL1Index * 4), UShort), True)    ' Added "True" because we need to commission the inverter in addtion to the phase and structure (MstoneOCT011)
            Next
            For SlaveL2Index = 0 To .ListBoxSlaveL2.Items.Count - 1
                result = result And AssignOneInverter(.ListBoxSlaveL2.Items(SlaveL2Index).ToString, CurrentMultiPhaseSiteStructure, CType((6 + SlaveL2Index * 4), UShort), True)    ' Added "True" because we need to commission the inverter in addtion to the phase and structure (MstoneOCT011)
            Next
            For SlaveL3Index = 0 To .ListBoxSlaveL3.Items.Count - 1
                result = result And AssignOneInverter(.ListBoxSlaveL3.Items(SlaveL3Index).ToString, CurrentMultiPhaseSiteStructure, CType((7 + SlaveL3Index * 4), UShort), True)    ' Added "True" because we need to commission the inverter in addtion to the phase and structure (MstoneOCT011)
            Next
            For SlaveL4Index = 0 To .ListBoxSlaveL4.Items.Count - 1
                result = result And AssignOneInverter(.ListBoxSlaveL4.Items(SlaveL4Index).ToString, CurrentMultiPhaseSiteStructure, CType((8 + SlaveL4Index * 4), UShort), True)    ' Added "True" because we need to commission the inverter in addtion to the phase and structure (MstoneOCT011)
            Next

            ' Sending of writes to inverter by this function ends here with the following function Change Destination SPPro By ID, no comissioning takes place 

            'Now change SP PRO back to original state!
            ChangeDestinationSPProByID(0)
            TXBuffer.Open = True

            fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)

            'OCTMstone011 - Commission action takes place in the AssignOneInverter function, DO NOT repeat it in here, as this code is designed to work on all inverter in the system not just one.
            If result Then
                'Show toast CommissionedSuccessfully
                ActualSP_PROMultiPhaseStructure = CurrentMultiPhaseSiteStructure
                UpdateWhichPhasesAreInUse(CurrentMultiPhaseSiteStructure)
            Else
                'show toast PhasesFailedToAssignCorrectly
                msgboxOnNewThread.show("One or more inverters failed to assign. Rescan to review present assignments.", MessageBoxIcon.Exclamation)
            End If

            Return result

        End With

    End Function


    ''' <summary>
    ''' Writes the structure and phase to the inverter behind the given serial and optionally
    ''' commissions it. The caller must set ConnectionStatus to Connected_BusyDownloading first. The
    ''' wait below treats any other status as a comms failure, so without it the call returns False
    ''' at once. AssignAllPhasesFromSite sets that status before calling.
    ''' </summary>
    Public Function AssignOneInverter(ByVal Serial As String, ByVal MultiPhaseStructure As UShort, ByVal MultiPhasePhase As UShort, ByVal Commission As Boolean) As Boolean
        Dim message As clsMessage
        Dim NameOfStructure As String = ""
        Dim LabelBoxForCommissionStatus As String
        Dim ShowProgress As splashShowProgress

        ' An empty serial is a gap placeholder left by AddSerialtoListbox. It counts as success so
        ' that one gap does not fail the whole AssignAllPhasesFromSite batch.
        If Serial = "" Then Return True
        If ChangeDestinationSPProBySerial(Serial) Then
            ShowProgress = New splashShowProgress
            ' Hide always
            ShowProgress.pbProgressBar.Hide()
            ShowProgress.Show(fclsMain)

            'Password:
            If fclsMain.fnAskForAndVerifyPasscode(ShowProgress) = False Then Return False
            message = New clsMessage


            'Added switch because it's cleaner than series if elseif
            ' there were no spaces or characters between these word ... so there were different that confuse user with same message like flow 1 and link 1 or flow 1 and sensor 1
            Select Case MultiPhasePhase
                Case 1 : NameOfStructure = "L1"
                Case 2 : NameOfStructure = "L2 (120°)"
                Case 3 : NameOfStructure = "L3 (240°)"
                Case 4 : NameOfStructure = "Split (180°)"
                Case 5 : NameOfStructure = "Replica L1"
                Case 6 : NameOfStructure = "Replica L2"
                Case 7 : NameOfStructure = "Replica L3"
                Case 8 : NameOfStructure = "Replica Split"
                Case 9 : NameOfStructure = "Replica 2 L1"
                Case 10 : NameOfStructure = "Replica 2 L2"
                Case 11 : NameOfStructure = "Replica 2 L3"
                Case 12 : NameOfStructure = "Replica 2 Split"
                Case 13 : NameOfStructure = "Replica 3 L1"
                Case 14 : NameOfStructure = "Replica 3 L2"
                Case 15 : NameOfStructure = "Replica 3 L3"
                Case 16 : NameOfStructure = "Replica 3 Split"
            End Select

            LabelBoxForCommissionStatus = "Assigning Multi Phase for serial " & Serial
            ShowProgress.ReportConfigOrServiceSettingProgress(LabelBoxForCommissionStatus, "Assigning Phase to " & NameOfStructure, 20)
            message.SetWithCreatedWriteRequest(49389, New UShort() {MultiPhaseStructure, MultiPhasePhase}, enFrom.Write_InverterMultiPhaseStructureAndPhase)
            mGLOBALS.TXBuffer.AddRequestToEnd(message)

            ' This loop ends when the write leaves the TX buffer or when ConnectionStatus stops
            ' being Connected_BusyDownloading. The check after it tells the two cases apart.
            Do Until ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading
                If TXBuffer.IsInBuffer(message.GetRequest()) = False Then Exit Do

                Application.DoEvents()
                Thread.Sleep(10)
            Loop

            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                ShowProgress.ReportConfigOrServiceSettingFailure(LabelBoxForCommissionStatus, "Assigning Phase to " & NameOfStructure & " failed")
                ShowProgress.Close()
                Return False   'comms error
            Else
                'OK
                Application.DoEvents()
            End If

            ShowProgress.ReportConfigOrServiceSettingProgress(LabelBoxForCommissionStatus, "Assigning Phase " & NameOfStructure & " succeeded", 20)


            If Commission Then
                ShowProgress.ReportConfigOrServiceSettingProgress(LabelBoxForCommissionStatus, "Commissioning Inverter", 20)
                If mServiceTab.fnCommissionInverter() = False Then
                    ShowProgress.ReportConfigOrServiceSettingFailure(LabelBoxForCommissionStatus, "Commissioning Inverter failed")
                    ShowProgress.Close()
                    Return False
                Else
                    ShowProgress.ReportConfigOrServiceSettingProgress(LabelBoxForCommissionStatus, "Commissioning Inverter succeeded", 20)
                End If
            End If

            ShowProgress.Close()

            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' Temp function to get all the ACC inverters ...
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Temp_ManualScanForMultiPhaseACCs()
        Dim start As DateTime

        'Note [20111102]: Ok.. the risk is that this code is only tested in DevGUI.. to keeps in mind that phase may not be ""
        'Note [20111102]: Problem: In the last newest ACC code at time of writing [20111102] calling Read_AutoScanResults = 40974   2 times with 400ms delay was not enough ...
        TXBuffer.AddReadRequestToEnd(57168, 127, enFrom.Read_MultPhaseGetSerialList)

        start = Now
        'Wait for completion
        Do While (Not MultiPhase_SerialScanResultsReady) AndAlso (Now - start).TotalMilliseconds < MultiPhaseSplinkTimeout
            Application.DoEvents()
        Loop

    End Sub

    ''' <summary>
    ''' Check if ACC is already scanning for serials if not build the list
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CheckAccForExistingMultiPhaseList()

        ' ACC testing - in G2 we do not need to do anything since there is no ACC
        If (InvertermInverterMemoryMapVersionNumber >= 20) And (InverterCommsCardSoftwareVersion >= 200) Then

            ' Check if a scan was already done on the Multi Phase ACC, the first time
            If (MultiPhaseListOfSerials Is Nothing) Then
                ' If no then do a scan
                Temp_ManualScanForMultiPhaseACCs()

            ElseIf MultiPhaseListOfSerials(0) Is Nothing Then
                ' Presuma the wors - ACC has been powered off
                Temp_ManualScanForMultiPhaseACCs()

            ElseIf MultiPhaseListOfSerials(0) = "0" Then
                ' If scan is running then clear the result
                fclsMain.acismMultiPhaseACISM.Clear()

                'Build up serial number list attached to ACCs on a multiphase site
                TXBuffer.AddWriteRequestToEnd(57311, New UShort() {1}, enFrom.Write_MultPhaseBuildSerialList)

                'Block next scan
                fclsMain.btnMultiPhaseScan.Enabled = False
                AllowManualScanForSerials = False

                ' Indicate to serial number status that not ready yet
                mGLOBALS.DateTimeThatWeAskedForMultiPhaseSerials = Now

                mGLOBALS.MustRebuildMultiPhaseSerialList = True
            Else
                mGLOBALS.MustRebuildMultiPhaseSerialList = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Request Auto Scan of inverters on ACC
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RequestAccScanForMultiPhaseSerials()

        ' ACC testing - in G2 we do not need to do anything since there is no ACC
        If (InvertermInverterMemoryMapVersionNumber >= 20) And (InverterCommsCardSoftwareVersion >= 200) Then

            ' Block next scan
            fclsMain.btnMultiPhaseScan.Enabled = False
            AllowManualScanForSerials = False

            ' Indicate to serial number status that not ready yet
            DateTimeThatWeAskedForMultiPhaseSerials = Now

        End If

    End Sub

    Friend Sub UpdateWhichPhasesAreInUse(ByVal StructureValue As UShort)

        With fclsMain

            'Store updated configuration
            Select Case StructureValue
                Case 0, 1 'Single Phase
                    MultiPhase_L2InUse = False
                    MultiPhase_L3InUse = False
                    MultiPhase_L4InUse = False
                Case 2 '2 Phase
                    MultiPhase_L2InUse = True
                    MultiPhase_L3InUse = False
                    MultiPhase_L4InUse = False
                Case 3 '3 Phase
                    MultiPhase_L2InUse = True
                    MultiPhase_L3InUse = True
                    MultiPhase_L4InUse = False
                Case 4 '3 Phase and split phase
                    MultiPhase_L2InUse = True
                    MultiPhase_L3InUse = True
                    MultiPhase_L4InUse = True
                Case 5 'Split Phase
                    MultiPhase_L2InUse = False
                    MultiPhase_L3InUse = False
                    MultiPhase_L4InUse = True
            End Select

            .btnSelectL1.Enabled = True
            .btnSelectL2.Enabled = MultiPhase_L2InUse
            .btnSelectL3.Enabled = MultiPhase_L3InUse
            .btnSelectL4.Enabled = MultiPhase_L4InUse

            .L1ToolStripMenuItem.Visible = True
            .L2ToolStripMenuItem.Visible = MultiPhase_L2InUse
            .L3ToolStripMenuItem.Visible = MultiPhase_L3InUse
            .L4ToolStripMenuItem.Visible = MultiPhase_L4InUse

            'For Phase 2 to configure, see the select phase box if it is enabled to know which phase to configure

            If MultiPhase_L2InUse Then .btnSelectL2.Text = "L2" Else .btnSelectL2.Text = " "
            If MultiPhase_L3InUse Then .btnSelectL3.Text = "L3" Else .btnSelectL3.Text = " "
            If MultiPhase_L4InUse Then .btnSelectL4.Text = "Split" Else .btnSelectL4.Text = " "

            .ShowOrHideMultiPhaseSelector()

        End With
    End Sub

End Module
