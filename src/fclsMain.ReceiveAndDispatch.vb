Option Explicit On

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Receive side"

    ''' <summary>
    ''' Takes the bytes that arrived, cuts them into frames and hands each whole frame on. A frame
    ''' starts with 'Q' or 'W' (anything else, such as a keep-alive null, is skipped), has 8 header
    ''' bytes whose CRC must check, then for a read the words read, for a write the words written,
    ''' and a CRC over those words: 10 + 2 * (header byte 1 + 1) bytes in all. A header that fails
    ''' its CRC, or a body that fails its CRC, moves the search on by one byte; the request whose
    ''' reply was lost is sent again when its time runs out.
    ''' </summary>
    Friend Sub DataReceivedRoutine()
        If StopReadingNetwork Then Exit Sub
        subTakeReceivedBytesIntoRXBuffer()

        Dim Position As Integer = 0
        Do
            Select Case CurrentCommsRxState
                Case enCommsRxState.LookingForStart
                    Do While Position < RXBuffer.Length AndAlso RXBuffer(Position) <> enRequestType.Read AndAlso RXBuffer(Position) <> enRequestType.Write
                        Position += 1
                    Loop
                    If Position >= RXBuffer.Length Then Exit Do
                    CurrentCommsRxState = enCommsRxState.GetHeader
                    RecieveTimeOutTimer.Stop()
                    RecieveTimeOutTimer.Start()

                Case enCommsRxState.GetHeader
                    If RXBuffer.Length - Position < 8 Then Exit Do
                    If fnCrcChecks(Position, 8) Then
                        HeaderCRCSuccesses += 1
                        MessageLength = 10 + 2 * (RXBuffer(Position + 1) + 1)
                        CurrentCommsRxState = enCommsRxState.GetBody
                    Else
                        HeaderCRCFailures += 1
                        Position += 1
                        CurrentCommsRxState = enCommsRxState.LookingForStart
                    End If

                Case enCommsRxState.GetBody
                    If RXBuffer.Length - Position < MessageLength Then Exit Do
                    RecieveTimeOutTimer.Stop()
                    CurrentCommsRxState = enCommsRxState.LookingForStart
                    If fnCrcChecks(Position + 8, MessageLength - 8) Then
                        BodyCRCSuccesses += 1
                        Dim Response(MessageLength - 1) As Byte
                        Array.Copy(RXBuffer, Position, Response, 0, MessageLength)
                        Position += MessageLength
                        subHandleResponse(Response)
                    Else
                        BodyCRCFailures += 1
                        Position += 1
                    End If
            End Select
        Loop

        ' The bytes of a frame not yet complete wait for the next call.
        RXBuffer = RXBuffer.Skip(Position).ToArray()
    End Sub

    ''' <summary>
    ''' Appends to RXBuffer what the port, the USB device or the socket has received since the last
    ''' call. Network and USB bytes are collected in SocketReadData first.
    ''' </summary>
    Private Sub subTakeReceivedBytesIntoRXBuffer()
        Dim NewBytes() As Byte = New Byte() {}
        If UseSerial Then
            If SerialPort.IsOpen AndAlso SerialPort.BytesToRead > 0 Then
                ReDim NewBytes(SerialPort.BytesToRead - 1)
                ReDim Preserve NewBytes(SerialPort.Read(NewBytes, 0, NewBytes.Length) - 1)
            End If
        Else
            If UseFTDI_USB Then USBCheckSocketReceive()
            If SocketReadData IsNot Nothing Then NewBytes = SocketReadData
            SocketReadData = Nothing
        End If
        RXBuffer = If(RXBuffer, New Byte() {}).Concat(NewBytes).ToArray()
    End Sub

    ''' <summary>
    ''' A block that ends in its own CRC (low byte first) leaves a CRC of 0.
    ''' </summary>
    Private Function fnCrcChecks(ByVal Start As Integer, ByVal Length As Integer) As Boolean
        Dim Block(Length - 1) As Byte
        Array.Copy(RXBuffer, Start, Block, 0, Length)
        Dim Crc() As Byte = CalculateCRC(Block)
        Return Crc(0) = 0 And Crc(1) = 0
    End Function

    ''' <summary>
    ''' Takes the request a whole frame answers out of TXBuffer (that is what ends every wait for
    ''' it) and passes the reply to the code that made the request. A reply that answers nothing
    ''' sent, such as a late one to a request already answered after a resend, is dropped.
    ''' </summary>
    Private Sub subHandleResponse(ByVal Response() As Byte)
        Dim Request As clsMessage = TXBuffer.TakeMatchingSentRequest(Response)
        If Request Is Nothing Then
            TimeOfLastReceivedDataMisAlignment = Now
            If (Now - LastDisplayedDataMisAllignmentMessageNow).TotalMilliseconds > MisalignmentRepeatMilliseconds Then
                LastDisplayedDataMisAllignmentMessageNow = Now
                fclsCommunicationsSystemPerformance.AddMessage("DataReceived: reply matches no request sent")
            End If
            Exit Sub
        End If

        UpdateRoundTripDisplays(Request)
        subAutoDisconect()
        fclsCommunicationsSystemPerformance.AddMessage("       Resp: " & Request.GetFrom.ToString)

        ' The data words, low byte first, between the header and the last CRC.
        Dim Words() As UShort = fnConvertByteArrayToUShortArray_LittleEndian(Response.Skip(8).Take(Response.Length - 10).ToArray())
        CheckForEntirelyFFFF(Words, Request.GetFrom.ToString)
        ' A reply that upsets the display code must not stop the receiving of the next ones.
        Try
            subDispatchResponse(Request, Response, Words)
        Catch ex As Exception
            fclsCommunicationsSystemPerformance.AddMessage("DataReceived: " & Request.GetFrom.ToString & ": " & ex.Message)
        End Try
    End Sub

#End Region

#Region "Dispatch of the replies"

    ''' <summary>
    ''' Passes a reply to what its request's origin needs: the globals that the wait loops poll,
    ''' the unpacking of logged data and configuration blocks, and the display routines. Replies
    ''' whose origin needs nothing more than the request leaving TXBuffer (most writes) stop here.
    ''' </summary>
    Private Sub subDispatchResponse(ByVal Request As clsMessage, ByVal Response() As Byte, ByVal Words() As UShort)
        Select Case Request.GetFrom

            ' ---- Connecting ----
            Case enFrom.Read_QuantisingEffectsOfLinkDelays
                ' The round trip of this longest reply has been measured, so the link test passed.
                ChangeConnectionStatus(enConnectionStatus.Connecting_TestingConnection)
            Case enFrom.Read_InterfaceVersionNumbers
                InverterConfigurationSettingsVersionNumber = Words(0)
                InverterServiceSettingsVersionNumber = Words(1)
                InvertermInverterMemoryMapVersionNumber = Words(2)
                InverterEventLoggedDataFormatVersionNumber = Words(3)
                InverterDetailedLoggedDataFormatVersionNumber = Words(4)
                InverterDailySummaryLoggedDataFormatVersionNumber = Words(5)
                InverterStringInverterSupportNumber = Words(14)
                InverterCommsCardAttached = Words(15)
                InverterCommsCardRevision = Words(18)
                InverterCommsCardSoftwareVersion = Words(20)
            Case enFrom.Read_ConfigSentinel
                ConfigSentinelValue = Words(0)
            Case enFrom.Read_ServiceTab_DateTime_For_Checking_The_Clock
                InverterTime = fnInverterClock(Words)
                GotFirstReadOfClockToCheckTheTimeWith = True
            Case enFrom.Read_ServiceTab_DateTime_ForDisplay
                InverterTime = fnInverterClock(Words)
                lblInverterDateAndTimeStatusBar.Text = InverterTime.ToString()
                tbInverterDate.Text = InverterTime.ToShortDateString()
                tbInverterTime.Text = InverterTime.ToLongTimeString()
            Case enFrom.Read_InverterEmbededSoftwareVersionOnlyInfo, enFrom.Read_InverterEmbededSoftwareVersionInfo
                ' Version, then the BCD build date (2 words) and, in the longer read, build time.
                InverterEmbededSoftwareBuildDateAndTime = fnConvertDateThatWasStoredInBCDToString(Words(1), Words(2), True)
                If Words.Length > 3 Then InverterEmbededSoftwareBuildDateAndTime &= " " & fnConvertTimeThatWasStoredInBCDToString(Words(3))
                InverterEmbededSoftwareVersion = fnConvertSoftwareVersionNumberValueToString(Words(0), 2)
                HaveReadTheSoftwareVersion = True
            Case enFrom.Read_InverterFactorySetExportLimitAndBatteryless
                ActualSP_PROFactoryBatterylessEnabled = fnTriBool(Words(0))
                ActualSP_PROFactoryExportLimitValue = fnFactoryExportLimitText(Words(1))
            Case enFrom.Read_InverterCommissionedState
                ActualSP_PROIsCommissioned = fnTriBool(Words(0))
            Case enFrom.Read_InverterSerialNoAndModel
                ' Model, serial low and high words, hardware revision.
                ActualSP_PROModelInteger = Words(0)
                ActualSP_PROModelShortString = fnConvertInverterModelValueToModelNumberString(Words(0), False)
                ActualSP_PROModelLongString = fnConvertInverterModelValueToModelDescriptionString(Words(0), Words(3))
                ActualSP_PROSerialNumberString = fnConvert32BitSerialNumberValueToString(Words(1), Words(2))
                ActualSP_PROHardwareRevision = Words(3)
                InverterHardwareRevision = Words(3)
                SelectFrontPanelType(InverterHardwareRevision)
            Case enFrom.Read_InverterHardwareVersionInfo
                ' Unit, control board, power module 1 and 2: serial (2 words), revision, mod status.
                UnitModelNumber = fnConvertInverterModelValueToModelNumberString(Words(0), False)
                UnitSerialNumber = fnConvert32BitSerialNumberValueToString(Words(1), Words(2))
                UnitRevNumber = Words(3).ToString()
                UnitModStatus = fnConvertModStatusNumberToString(Words(4))
                ControlPCASerialNumber = fnConvert32BitSerialNumberValueToString(Words(5), Words(6))
                ControlPCARevNumber = Words(7).ToString()
                ControlPCAModStatus = fnConvertModStatusNumberToString(Words(8))
                PM1SerialNumber = fnConvert32BitSerialNumberValueToString(Words(9), Words(10))
                PM1RevNumber = Words(11).ToString()
                PM1ModStatus = fnConvertModStatusNumberToString(Words(12))
                PM2SerialNumber = fnConvert32BitSerialNumberValueToString(Words(13), Words(14))
                PM2RevNumber = Words(15).ToString()
                PM2ModStatus = fnConvertModStatusNumberToString(Words(16))
                HaveReadTheHardwareVersion = True
            Case enFrom.Read_CommsCardHardwareVersionInfo
                UnitCommsCardRevNumber = Words(2).ToString()
                UnitCommsCardModStatus = fnConvertModStatusNumberToString(Words(3))
                UnitCommsCardEmbededSoftwareVersion = fnConvertSoftwareVersionNumberValueToString(Words(4), 2)
                UnitCommsCardSerialNumber = fnConvert32BitSerialNumberValueToString(Words(0), Words(1))
            Case enFrom.Read_DealerTab_RevAndModStatusInfo
                ' Unit revision and mod status, then serial, revision and mod status of the control
                ' board and of each power module.
                tbPresentUnitRevision.Text = Words(0).ToString()
                mscUnitModStatus.Value = Words(1)
                mscControlBoardPcaModStatus.Value = Words(5)
                mscPowerModule1PcaModStatus.Value = Words(9)
                mscPowerModule2PcaModStatus.Value = Words(13)
            Case enFrom.Read_PhaseLabel
                subShowPhaseLabel(Request.GetAddress, Words(0))
            Case enFrom.Read_CommonScaleFactors
                subStoreCommonScaleFactors(Words, 0)
            Case enFrom.Read_CommonScaleFactorsWithConfigData
                ' Copies of the factory export limit and of configuration settings, then the scales.
                ActualSP_PROFactoryExportLimitValue = fnFactoryExportLimitText(Words(0))
                ActualSP_PROKacoMode = Words(1)
                NumberOfKacosConnected = Words(2)
                ExpansionCardEnabled = Words(4) <> 0
                UnitApplicationType = Words(5)
                subStoreCommonScaleFactors(Words, 6)

            ' ---- Handshakes ----
            Case enFrom.Read_SPLINKWritingToken
                SPLINKWritingTokenValue = Words(0)
            Case enFrom.PasscodeVerification
                PasscodeWasCorrect = Words(0) <> 0
            Case enFrom.Read_ServiceTab_ValueUsedForZeroingShunt1
                ValueUsedForZeroingShunt1 = Words(0)
            Case enFrom.Read_ServiceTab_ValueUsedForZeroingShunt2
                ValueUsedForZeroingShunt2 = Words(0)
            Case enFrom.Read_QuickView_GeneratorBtnAcknowledgment
                GeneratorBtnPress_local = Words(0)
            Case enFrom.Read_QuickView_OutputModeBtnAcknowledgment
                OutputModeBtnPress_local = Words(0)
            Case enFrom.Read_QuickView_AlarmSilenceBtnAcknowledgment
                AlarmSilenceBtnPress_local = Words(0)
            Case enFrom.Write_ConfigTab_CommonConfigSettings_PartA, enFrom.Write_ConfigTab_CommonConfigSettings_PartB, enFrom.Write_ConfigTab_CommonConfigSettings_PartC,
                 enFrom.Write_ConfigTab_AppTypeConfigSettings, enFrom.Write_ConfigTab_BattTypeConfigSettings, enFrom.Write_ConfigTab_SystemSchedulerConfigSettings
                ' The inverter echoes the values it kept, so a changed echo means it refused some.
                If Not Response.SequenceEqual(Request.GetRequest) Then OneOrMoreConfigSettingWasOutOfRange = True
            Case enFrom.Write_write_ServiceTab_Write
                If Not Response.SequenceEqual(Request.GetRequest) Then OneOrMoreServiceSettingWasOutOfRange = True

            ' ---- Configuration blocks, into the phase being downloaded ----
            Case enFrom.Read_ConfigTab_CommonConfigSettingsPart1
                subStoreConfigBlock(TempBufferCommonConfigSettings, 224, Words)
            Case enFrom.Read_ConfigTab_CommonConfigSettingsPart2
                subStoreConfigBlock(TempBufferCommonConfigSettingsPart2, 11, Words)
            Case enFrom.Read_ConfigTab_AppTypeConfigSettings
                subStoreConfigBlock(TempBufferApplicationConfigSettings, 128, Words)
            Case enFrom.Read_ConfigTab_BattTypeConfigSettings
                subStoreConfigBlock(TempBufferBatteryConfigSettings, 128, Words)
            Case enFrom.Read_ConfigTab_SystemSchedulerConfigSettings
                subStoreConfigBlock(TempBuffeSystemSchedulerSettings, 256, Words)

            ' ---- Logged data downloads ----
            Case enFrom.Read_OperationalEvents_InfoRegardingLogging
                subStoreLogInfo(Words, OperationalEvents_NumberOfSectorsUsed, OperationalEvents_SizeOfEachLogEntry, OperationalEvents_AddressOfCurrentLog, OperationalEvents_NumberOfEntries)
            Case enFrom.Read_AlertEvents_InfoRegardingLogging
                subStoreLogInfo(Words, AlertEvents_NumberOfSectorsUsed, AlertEvents_SizeOfEachLogEntry, AlertEvents_AddressOfCurrentLog, AlertEvents_NumberOfEntries)
            Case enFrom.Read_DetailedLoggedData_InfoRegardingLogging
                subStoreLogInfo(Words, DetailedLoggedData_NumberOfSectorsUsed, DetailedLoggedData_SizeOfEachLogEntry, DetailedLoggedData_AddressOfCurrentLog, DetailedLoggedData_NumberOfEntries)
            Case enFrom.Read_DailySummaryLoggedData_InfoRegardingLogging
                subStoreLogInfo(Words, DailySummaryLoggedData_NumberOfSectorsUsed, DailySummaryLoggedData_SizeOfEachLogEntry, DailySummaryLoggedData_AddressOfCurrentLog, DailySummaryLoggedData_NumberOfEntries)
            Case enFrom.Read_OperationalEvents_SectorAddresses
                OperationalEvents_SectorStartAndFinishAddresses = fnAddressPairs(Words)
            Case enFrom.Read_AlertEvents_SectorAddresses
                AlertEvents_SectorStartAndFinishAddresses = fnAddressPairs(Words)
            Case enFrom.Read_DetailedLoggedData_SectorAddresses
                DetailedLoggedData_SectorStartAndFinishAddresses = fnAddressPairs(Words)
            Case enFrom.Read_DailySummaryLoggedData_SectorAddresses
                DailySummaryLoggedData_SectorStartAndFinishAddresses = fnAddressPairs(Words)
            Case enFrom.Read_OperationalEvents_SearchStatusAndFoundAddresses
                subStoreLogSearch(Words, OperationalEvents_SearchStatus, OperationalEvents_StartAddressOfFoundRange, OperationalEvents_EndAddressOfFoundRange, OperationalEvents_NumberOfFoundEntries)
            Case enFrom.Read_AlertEvents_SearchStatusAndFoundAddresses
                subStoreLogSearch(Words, AlertEvents_SearchStatus, AlertEvents_StartAddressOfFoundRange, AlertEvents_EndAddressOfFoundRange, AlertEvents_NumberOfFoundEntries)
            Case enFrom.Read_DetailedLoggedData_SearchStatusAndFoundAddresses
                subStoreLogSearch(Words, DetailedLoggedData_SearchStatus, DetailedLoggedData_StartAddressOfFoundRange, DetailedLoggedData_EndAddressOfFoundRange, DetailedLoggedData_NumberOfFoundEntries)
            Case enFrom.Read_DailySummaryLoggedData_SearchStatusAndFoundAddresses
                subStoreLogSearch(Words, DailySummaryLoggedData_SearchStatus, DailySummaryLoggedData_StartAddressOfFoundRange, DailySummaryLoggedData_EndAddressOfFoundRange, DailySummaryLoggedData_NumberOfFoundEntries)
            Case enFrom.Read_OperationalEvents_MainData
                subUnPackLogRecords(Words, OperationalEvents_SizeOfEachLogEntry, OperationalEvent_ArrayOfLogedDataRecords, enLoggedDataType.OperationalEvents)
            Case enFrom.Read_AlertEvents_MainData
                subUnPackLogRecords(Words, AlertEvents_SizeOfEachLogEntry, AlertEvent_ArrayOfLogedDataRecords, enLoggedDataType.AlertEvents)
            Case enFrom.Read_DetailedLoggedData_MainData
                subUnPackLogRecords(Words, DetailedLoggedData_SizeOfEachLogEntry, ShortTerm_ArrayOfLoggedDataRecords, enLoggedDataType.DetailedData)
            Case enFrom.Read_DailySummaryLoggedData_MainData
                subUnPackLogRecords(Words, DailySummaryLoggedData_SizeOfEachLogEntry, LongTerm_ArrayOfLoggedDataRecords, enLoggedDataType.DailySummaryData)

            ' ---- Firmware update ----
            Case enFrom.Read_FirmwareUpdate_Crc32UpdateStatus
                Array.Copy(Words, FirmwareCRC32Status, Words.Length)
            Case enFrom.Read_FirmwareUpdate_BlankFlashStatus
                FirmwareFlashBlankStatus = Words(0)
            Case enFrom.Read_FirmwareUpdate_CompareFirmwareDataPacket
                FirmwareComparisonPacket = Words
            Case enFrom.Read_FirmwareUpdate_TechDataPage
                ' The firmware update form is made with New, so the open one is looked up.
                Application.OpenForms.OfType(Of fclsFirmwareUpdate)().First().subGetSerialNumberAndModelNumber(Words)
            Case enFrom.Read_FirmwareUpdate_StoredSoftware
                CurrentStoredVersionNumber = Words(0)
            Case enFrom.Read_FirmwareUpdate_PresentSoC
                SocValueBeforeReset = Words(0)
                SocValueBeforeResetAsString = fnConvertUnSignedSOCPercentageValueToString(Words(0), False, 1)

            ' ---- Multi-phase ----
            Case enFrom.Read_InverterMultiPhaseStructure
                ActualSP_PROMultiPhaseStructure = Words(0)
            Case enFrom.Read_MultPhaseGetSerialList
                subStoreMultiPhaseSerials(Words)
            Case enFrom.Read_MultiPhaseVerifySerial
                MultiPhaseSerialForVerifying = Words
                CurrentMultiPhaseSplinkisAlive = TriBool.StateTrue
            Case enFrom.Read_MultiPhaseOneResult
                CurrentMultiPhaseOneResult = Words(0)
                CurrentMultiPhaseSplinkisAlive = TriBool.StateTrue
            Case enFrom.Write_MultiPhaseSplinkGatewayNumber, enFrom.Write_MultiPhaseResetInverter
                CurrentMultiPhaseGatewayAnswered = True

            ' ---- Regular polling: alarms, names and settings shown ----
            Case enFrom.Read_InverterRxBufferSlotsAndAlarmBeeperStatus
                ' Message slots of both ports, alarm beeper, both shunt units, emergency override.
                InverterAlarmBeeperState = Words(2)
                SeoIsActive = Words(5) <> 0
                subDisplayData_NowSeoStatus(Words(5))
            Case enFrom.Read_ShuntNames
                Shunt1Name = ReturnShuntDisplayString(Words(0))
                Shunt2Name = ReturnShuntDisplayString(Words(1))
            Case enFrom.Read_ServiceTab_PresentExpansionCardEnabled
                ExpansionCardEnabled = Words(0) <> 0
            Case enFrom.Read_DisplayedDataTab_ApplicationType
                UnitApplicationType = Words(0)
            Case enFrom.Read_ServiceTab_AllSettings
                subDisplayServiceSettings(Words, False)
            Case enFrom.Read_ServiceTab_Readings1
                subDisplayServiceReadings1(Words, False)
            Case enFrom.Read_ServiceTab_EqualiseStateForDisplay
                tbPresentEqualiseStatus.Text = ReturnEqualisePendingDisplayString(Words(0))
            Case enFrom.Read_ServiceTab_EfficiencyIndex
                tbChargeEfficiencySS.Text = fnConvertChargeIndexValueToString(Words(0), 3)
            Case enFrom.Read_ServiceTab_ResetSchedule
                ' The enable word (Reset = &HB055), then the time in minutes from midnight.
                tbPresentResetSchedule.Text = If(Words(0) = &HB055, fnConvertTimethatfloatwasachievedToString(Words(1)), "None")
            Case enFrom.Read_ServiceTab_KacoErrorCounts
                Dim KacoLinks() As TextBox = {tbKacoLink1, tbKacoLink2, tbKacoLink3, tbKacoLink4, tbKacoLink5}
                For Index As Integer = 0 To KacoLinks.Length - 1
                    KacoLinks(Index).Text = Words(Index).ToString()
                Next
            Case enFrom.Read_QuickView_mainData
                SubUpdateDataForDisplayInQuickViewTab(Words)
            Case enFrom.Read_RandDReadDebug
                UpdateDebugDisplay(Words)
            Case enFrom.Write_EnableRandDReadDebug
                ' The memory view passcode (StartMemView) or a debug write has been taken, so
                ' DebugReadMemory may read again.
                RAndDDebugReadIsEnabled = True

            ' ---- Data view tabs ----
            Case enFrom.Read_DisplayedDataTab_NowTab
                subDisplayData_NowSubTab(Words, False)
            Case enFrom.Read_DisplayedDataTab_NowTabNetworkPower
                subDisplayData_NowNetworkPowerSubTab(Words, False)
            Case enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels
                subDisplayData_Now_Today_Tech_KacoModelsCapacityAndOEM(Words, False)
            Case enFrom.Read_DisplayedDataTab_NowTab_ServiceRequired
                subDisplayServiceRequiredValues(tbServiceRequiredReason, Words)
            Case enFrom.Read_DisplayedDataTab_TodayTab
                subDisplayData_TodaySubTab(Words, False)
            Case enFrom.Read_DisplayedDataTab_DCHistoryTab
                subDisplayData_DCHistorySubTab(Words, False)
            Case enFrom.Read_DisplayedDataTab_ACHistoryTab
                subDisplayData_ACHistorySubTab(Words, False)
            Case enFrom.Read_DisplayedDataTab_YearToDateRollOverDate
                subDisplayData_ACAndDCHistorySubTabs_YearToDateRolloverDate(Words)
            Case enFrom.Read_DisplayedDataTab_TechDataTab
                subDisplayData_TechnicalDataSubTab(Words, False)
            Case enFrom.Read_DisplayedDataTab_TechDataTab2_Kaco
                subDisplayData_TechnicalDataSubTab2_Kaco(Words, False)
            Case enFrom.Read_DisplayedDataTab_TechDataTab3_Charger
                subDisplayData_TechnicalDataSubTab3_Charger(Words, False)
            Case enFrom.Read_DisplayedDataTab_TechDataTab4_DRM
                subDisplayData_TechnicalDataSubTab4_DRM(Words, False)
            Case enFrom.Read_DisplayedDataTab_Now_Tech_MPPT
                subDisplayData_Now_Tech_MPPT(Words, False)
            Case enFrom.Read_DisplayedDataTab_BMS
                ' Word 0 is the BMS watchdog, which runs while a BMS talks to the inverter.
                InverterBmsIsAttached = fnTriBool(Words(0))
                subDisplayData_Bms(Words, False)
            Case enFrom.Read_DisplayedDataTab_BMS_Module
                subDisplayData_BmsModules(Words, False)
            Case enFrom.Read_DisplayedDataTab_WiringDiagramTab
                ' Queued after pages 2 and 3, so it shows the port texts they have added to.
                subDisplayData_PortDesignationSubTab(Words)
            Case enFrom.Read_DisplayedDataTab_WiringDiagramTab2
                subDisplayData_PortDesignationSubTab2(Words)
            Case enFrom.Read_DisplayedDataTab_WiringDiagramTab3
                subDisplayData_PortDesignationSubTab3(Words)
            Case enFrom.Read_DisplayedDataTab_MultiPhase1
                subDisplayDataMultiPhase1(Words, False)
            Case enFrom.Read_DisplayedDataTab_MultiPhase2
                subDisplayDataMultiPhase2(Words, False)
            Case enFrom.Read_DisplayedDataTab_RAndDOnlyTab
                subDisplayData_RAndDOnlyDataSubTab(Words, False)
        End Select
    End Sub

#End Region

#Region "Helpers of the dispatch"

    ''' <summary>
    ''' The inverter clock of the 8-word read at &amp;H1D0000, laid out as it is written at
    ''' &amp;H1D0011: each value BCD in the high byte of its word, in the order seconds, minutes,
    ''' hours, day of week, day, month (bit 15 adds a century) and year within the century.
    ''' </summary>
    Private Shared Function fnInverterClock(ByVal Words() As UShort) As Date
        Dim Bcd As Func(Of Integer, Integer) = Function(Word) ((Word >> 12) And 15) * 10 + ((Word >> 8) And 15)
        ' DateSerial rolls values out of range over instead of failing on an unset clock.
        Return DateSerial(2000 + ((Words(5) >> 15) And 1) * 100 + Bcd(Words(6)), Bcd(Words(5) And &H7FFF), Bcd(Words(4))) _
            .AddSeconds(Bcd(Words(2)) * 3600 + Bcd(Words(1)) * 60 + Bcd(Words(0)))
    End Function

    ''' <summary>
    ''' 0 is False, anything else True, so a reply always leaves StateUndefined.
    ''' </summary>
    Private Shared Function fnTriBool(ByVal Word As UShort) As TriBool
        Return If(Word = 0, TriBool.StateFalse, TriBool.StateTrue)
    End Function

    ''' <summary>
    ''' The factory export limit in kW, held in tenths: "" when there is none, else e.g. "5.0".
    ''' </summary>
    Private Shared Function fnFactoryExportLimitText(ByVal Word As UShort) As String
        Return If(Word = 0, "", (Word / 10).ToString("0.0"))
    End Function

    ''' <summary>
    ''' The six common scale factors (AC volts, AC current, DC volts, DC current, temperature,
    ''' internal voltages) starting at word First, kept as the inverter sends them.
    ''' </summary>
    Private Shared Sub subStoreCommonScaleFactors(ByVal Words() As UShort, ByVal First As Integer)
        DispDataCommonScaleForAcVolts = Words(First)
        DispDataCommonScaleForAcCurrent = Words(First + 1)
        DispDataCommonScaleForDcVolts = Words(First + 2)
        DispDataCommonScaleForDcCurrent = Words(First + 3)
        DispDataCommonScaleForTemperature = Words(First + 4)
        DispDataCommonScaleForInternalVoltages = Words(First + 5)
    End Sub

    ''' <summary>
    ''' Shows the phase read from &amp;HC145 (0 none, 1 to 4 L1, L2, L3, split) or from
    ''' &amp;HC0EE (0 none, 1 to 4 the masters, 5 to 16 their replicas; 65535 a unit in error).
    ''' </summary>
    Private Sub subShowPhaseLabel(ByVal Address As UInt32, ByVal Phase As UShort)
        Dim PhaseNames() As String
        If Address = AddMultiplePhase Then
            PhaseNames = {optPhaseL1, optPhaseL2, optPhaseL3, optPhaseSplitSec}
        Else
            PhaseNames = {optMultiPhaseMasterL1, optMultiPhaseMasterL2, optMultiPhaseMasterL3, optMultiPhaseMasterL4,
                          optMultiPhaseSlaveL1, optMultiPhaseSlaveL2, optMultiPhaseSlaveL3, optMultiPhaseSlaveL4,
                          optMultiPhaseSlave2L1, optMultiPhaseSlave2L2, optMultiPhaseSlave2L3, optMultiPhaseSlave2L4,
                          optMultiPhaseSlave3L1, optMultiPhaseSlave3L2, optMultiPhaseSlave3L3, optMultiPhaseSlave3L4}
        End If
        ConnectedInverterPhase = Phase
        ' Visible reads False while the label's parent is hidden, so the test is kept apart.
        Dim Known As Boolean = Phase >= 1 AndAlso Phase <= PhaseNames.Length
        lblPhaseLabel.Visible = Known
        lblPhaseLabel.Text = If(Known, PhaseNames(Phase - 1), "")
    End Sub

    ''' <summary>
    ''' Puts a configuration block into its buffer at the phase being downloaded
    ''' (CurrentMultiPhaseConfigPhase). The buffer is made on first use, 4 phases by Entries, the
    ''' size of the arrays the same settings are loaded into from a file.
    ''' </summary>
    Private Shared Sub subStoreConfigBlock(ByRef Buffer(,) As UShort, ByVal Entries As Integer, ByVal Words() As UShort)
        If Buffer Is Nothing Then ReDim Buffer(3, Entries - 1)
        Insert1DimConfigArrayInto2DimConfigArray(Buffer, CurrentMultiPhaseConfigPhase, Words)
    End Sub

    ''' <summary>
    ''' A log's information block: sectors used, words per entry, address of the newest entry (2
    ''' words) and number of entries. The sector count, which the download waits on, goes last.
    ''' </summary>
    Private Shared Sub subStoreLogInfo(ByVal Words() As UShort, ByRef NumberOfSectorsUsed As Integer, ByRef SizeOfEachLogEntry As Integer, ByRef AddressOfCurrentLog As UInteger, ByRef NumberOfEntries As Integer)
        SizeOfEachLogEntry = Words(1)
        AddressOfCurrentLog = fnConvert2UShortsInto1Uint(Words(2), Words(3))
        NumberOfEntries = Words(4)
        NumberOfSectorsUsed = Words(0)
    End Sub

    ''' <summary>
    ''' Consecutive low/high word pairs as addresses: a log's sector start and finish addresses.
    ''' </summary>
    Private Shared Function fnAddressPairs(ByVal Words() As UShort) As UInteger()
        Dim Addresses(Words.Length \ 2 - 1) As UInteger
        For Index As Integer = 0 To Addresses.Length - 1
            Addresses(Index) = fnConvert2UShortsInto1Uint(Words(2 * Index), Words(2 * Index + 1))
        Next
        Return Addresses
    End Function

    ''' <summary>
    ''' A log search's state: status (1 busy, 3 found, 4 none), first and last address found and
    ''' number of entries found.
    ''' </summary>
    Private Shared Sub subStoreLogSearch(ByVal Words() As UShort, ByRef SearchStatus As UInteger, ByRef StartAddressOfFoundRange As UInteger, ByRef EndAddressOfFoundRange As UInteger, ByRef NumberOfFoundEntries As UInteger)
        StartAddressOfFoundRange = fnConvert2UShortsInto1Uint(Words(1), Words(2))
        EndAddressOfFoundRange = fnConvert2UShortsInto1Uint(Words(3), Words(4))
        NumberOfFoundEntries = Words(5)
        SearchStatus = Words(0)
    End Sub

    ''' <summary>
    ''' Appends the entries of a logged-data reply to a typed record array; subUnPackMainData grows
    ''' an Object array, which is cast back here.
    ''' </summary>
    Private Shared Sub subUnPackLogRecords(Of T)(ByVal Words() As UShort, ByVal SizeOfEachLogEntry As Integer, ByRef Records() As T, ByVal DataType As enLoggedDataType)
        Dim Unpacked() As Object = Records.Cast(Of Object)().ToArray()
        subUnPackMainData(Words, SizeOfEachLogEntry, Unpacked, DataType)
        Records = Unpacked.Cast(Of T)().ToArray()
    End Sub

    ''' <summary>
    ''' The comms card's list of 64 serials (low/high word pairs, 0 for none). The list of units is
    ''' the serials up to the first 0; "0" alone means the card is still building it.
    ''' </summary>
    Private Shared Sub subStoreMultiPhaseSerials(ByVal Words() As UShort)
        ReDim MultiPhaseListOfSerialsInAccIncludingZeros(63)
        For Index As Integer = 0 To 63
            MultiPhaseListOfSerialsInAccIncludingZeros(Index) = fnConvert32BitSerialNumberValueToString(Words(2 * Index), Words(2 * Index + 1))
        Next
        Dim Serials() As String = MultiPhaseListOfSerialsInAccIncludingZeros.TakeWhile(Function(Serial) Serial <> "0").ToArray()
        MultiPhaseListOfSerials = If(Serials.Length = 0, New String() {"0"}, Serials)
        DateTimeThatWeCheckedForMultiPhaseSerials = Now
        MultiPhase_SerialScanResultsReady = Serials.Length > 0
    End Sub

#End Region

End Class
