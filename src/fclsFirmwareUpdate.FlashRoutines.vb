Option Explicit On

Imports SP_LINK.FirmwareGlobals

Imports SP_LINK.mGLOBALS


Partial Public Class fclsFirmwareUpdate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB "And" does not short-circuit, so every condition is evaluated, including the serial
    ''' port's baud rate.
    ''' </summary>
    Private Sub EnableZmodemIfAllowed()
        'Activate the "RS232 Zmodem transfer" button if we are in R&D mode, and have updated the inverter's firmware to RS232 download capable
        If RAndDModeEnabled And SP_PROComportWeAreTalkingTo = 1 And GetCurrentConnectionType() = enConnectionType.Serial And fclsMain.SerialPort.BaudRate = 57600 _
         And FirmwareGlobals.ConnectedToZmodemOnlyFirmware = False And InverterCommsCardAttached = 0 _
         And rbOpenSPPROFlashFile.Checked Then

            ' The 57600 baud required here matches the rate ReflashWithZmodem sets on its own
            ' port.
            btnProgramZmodem.Enabled = True
        Else
            btnProgramZmodem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Asks the device to recompute its flash CRC, polls until the status word reads 0, then
    ''' matches the CRC against the blank-flash signature. Returns False on a lost connection or an
    ''' unknown target.
    ''' </summary>
    Public Function CheckForBlankFlash(ByVal Target As UInt16) As Boolean
        Dim ReadData(0) As UInt16
        Dim MyMsg As New clsMessage
        Dim MyMsgStatusReg As New clsMessage
        Dim ReadStartAddress As UInteger
        Dim FlashCrcStatusRegisterAddress As UInteger
        ReadData(0) = 1

        ReDim FirmwareCRC32Status(10)
        ' The poll loop below exits only once the receive handler has set this element to 0. Apart
        ' from a dropped connection, nothing else ends the loop.
        FirmwareCRC32Status(4) = 65535 'Element 4 is the status; 65535 until the status has been read back
        FirmwareCRC32Status = FirmwareCRC32Status

        Select Case Target
            Case 0 'SP PRO
                ' The status register is 4 words below the request register for both targets, and
                ' the erase registers are each one word above these.
                ReadStartAddress = 41980
                FlashCrcStatusRegisterAddress = 41976
                lblFirmwareStatus.Text = "Checking SP PRO Memory"

                'Comms Card
            Case 1
                ReadStartAddress = 57340
                FlashCrcStatusRegisterAddress = 57336
                lblFirmwareStatus.Text = "Checking Comms Card Memory"

            Case Else
                Return False
        End Select

        ' In debug mode the flash is always reported blank and no request is sent.
        If Debug_DontActuallyWriteFirmware = True Then
            Return True
        End If

        'Start Verify program
        'first reset the verify status
        Call MyMsg.SetWithCreatedWriteRequest(ReadStartAddress, ReadData, enFrom.Write_FirmwareUpdate_RequestCrc32Update)
        If Debug_DontActuallyWriteFirmware = False Then
            TXBuffer.AddRequestToEnd(MyMsg)
        End If
        pbFirmwareProgress.PerformStep()
        Application.DoEvents()
        Do
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If
            If Debug_DontActuallyWriteFirmware = True Then
                Exit Do
            End If
            If TXBuffer.IsInBuffer(MyMsg.GetRequest) = False Then
                Application.DoEvents()
                Exit Do
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
        If Not Debug_DontActuallyWriteFirmware Then
            ' A fixed 7 s wait gives the device time to compute the CRC before the first status
            ' read.
            Call WaitAWhile(7000, False)
        End If

        'secondly check if the verify is complete
        Call MyMsgStatusReg.SetWithCreatedReadRequest(FlashCrcStatusRegisterAddress, 4, enFrom.Read_FirmwareUpdate_Crc32UpdateStatus)
        TXBuffer.AddRequestToEnd(MyMsgStatusReg)

        Do
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If
            If Debug_DontActuallyWriteFirmware = True Then
                Exit Do
            End If
            If TXBuffer.IsInBuffer(MyMsgStatusReg.GetRequest) = False Then
                ' The same status read also refreshes elements 0 to 3, which are tested below.
                If FirmwareCRC32Status(4) = 0 Then
                    Application.DoEvents()
                    Exit Do
                End If
                'If flash is busy re-read the status
                Call MyMsgStatusReg.SetWithCreatedReadRequest(FlashCrcStatusRegisterAddress, 4, enFrom.Read_FirmwareUpdate_Crc32UpdateStatus)
                TXBuffer.AddRequestToEnd(MyMsgStatusReg)
            End If
            WaitAWhile(200, False)
        Loop

        pbFirmwareProgress.PerformStep()
        Application.DoEvents()

        'Blank flash is recognised by a known CRC in words 0 and 1
        'and blank words (65535) in words 2 and 3

        Select Case Target
            Case 0 'SP PRO
                If FirmwareCRC32Status(0) = 4965 And FirmwareCRC32Status(1) = 62042 And FirmwareCRC32Status(2) = 65535 And FirmwareCRC32Status(3) = 65535 Then
                    lblFirmwareStatus.Text = "SP PRO Memory is blank"
                    Return True
                Else
                    lblFirmwareStatus.Text = "SP PRO Memory is not blank"
                    Return False
                End If

            Case 1 'Comms Card
                If FirmwareCRC32Status(0) = 48207 And FirmwareCRC32Status(1) = 23896 And FirmwareCRC32Status(2) = 65535 And FirmwareCRC32Status(3) = 65535 Then
                    'Blank
                    Return True
                Else
                    'Not Blank
                    Return False
                End If

            Case Else
                Return Nothing
        End Select

    End Function

    ''' <summary>
    ''' Erases the target's program memory. It then polls until FirmwareFlashBlankStatus reaches 0
    ''' and returns False if the connection leaves Connected_BusyDownloading.
    ''' </summary>
    Public Function BlankFlash(ByVal Target As UInt16) As Boolean
        Dim FlashEraseAddress As UInteger

        Dim WriteData(0) As UInt16
        WriteData(0) = 43981 'This is the bit mask for the "erase user code" operation

        Dim MyMsgErase As New clsMessage
        Dim MyMsgEraseStatusReg As New clsMessage

        Select Case Target
            Case 0 'SP PRO
                FlashEraseAddress = 41981 'Erase Address
                lblFirmwareStatus.Text = "Erasing SP PRO Firmware Buffer"

            Case 1 'Comms Card
                FlashEraseAddress = 57341       'Erase Address
                lblFirmwareStatus.Text = "Erasing Comms Card Firmware Buffer"
                ' Stops the keep-alive timer and waits one full interval, so no keep-alive is in
                ' progress while the erase runs. It is re-enabled only on the success path at the
                ' end.
                tmrKeepCommsAliveTimer.Enabled = False
                WaitAWhile(tmrKeepCommsAliveTimer.Interval, False)

            Case Else
                Return Nothing
        End Select

        Application.DoEvents()
        Application.DoEvents()

        If Target = 1 Then
            ' The poll loop below waits for the receive handler to bring this flag to 0.
            FirmwareFlashBlankStatus = 1 'When this number is 0, we'll know that the operation has completed
        End If

        ' This is a temporary bug fix for the issue where the inverter shows an incorrect version number immediately after a firmware update
        ' the reason it shows is because whilst we are clearing the existing firmare we clear the version number too

        If InvertermInverterMemoryMapVersionNumber >= 20 Then
            Select Case Target
                Case 0 'SP PRO
                    TXBuffer.AddWriteRequestToEnd(41973, New UInt16() {0}, enFrom.Write_FirmwareUpdate_StoredSoftware)
                    CurrentStoredVersionNumber = 0 'This means we clear the reported stored version number

                Case 1
                    TXBuffer.AddWriteRequestToEnd(40988, New UInt16() {0}, enFrom.Write_FirmwareUpdate_StoredSoftware)
                    CurrentCommsCardStoredVersionNumber = 0 'This means we clear the reported stored version number
            End Select
        End If


        MyMsgErase.SetWithCreatedWriteRequest(FlashEraseAddress, WriteData, enFrom.Write_FirmwareUpdate_BlankFlash)
        If Debug_DontActuallyWriteFirmware = False Then
            Call TXBuffer.AddRequestToEnd(MyMsgErase)
        End If
        pbFirmwareProgress.PerformStep()
        Application.DoEvents()

        Do
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If

            If Debug_DontActuallyWriteFirmware = True Then
                Exit Do
            End If

            If TXBuffer.IsInBuffer(MyMsgErase.GetRequest) = False Then
                Application.DoEvents()
                Exit Do
            End If

            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop

        If Not Debug_DontActuallyWriteFirmware Then
            ' A fixed 7 s wait before the first erase status read.
            WaitAWhile(7000, False)
        End If

        ' Called again after the long wait so the PC does not sleep during the erase.
        fclsMain.KeepComputerAwake()

        Call MyMsgEraseStatusReg.SetWithCreatedReadRequest(FlashEraseAddress, 0, enFrom.Read_FirmwareUpdate_BlankFlashStatus)
        If Debug_DontActuallyWriteFirmware = False Then
            TXBuffer.AddRequestToEnd(MyMsgEraseStatusReg)
        End If

        Do
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If

            If Debug_DontActuallyWriteFirmware = True Then
                Exit Do
            End If

            If TXBuffer.IsInBuffer(MyMsgEraseStatusReg.GetRequest) = False Then

                If FirmwareFlashBlankStatus = 0 Then
                    'erase operation accomplished
                    Application.DoEvents()
                    Exit Do
                Else
                    Call MyMsgEraseStatusReg.SetWithCreatedReadRequest(FlashEraseAddress, 0, enFrom.Read_FirmwareUpdate_BlankFlashStatus)
                    TXBuffer.AddRequestToEnd(MyMsgEraseStatusReg)
                End If
            End If

            WaitAWhile(200, False)
        Loop

        If Target = 1 Then
            tmrKeepCommsAliveTimer.Enabled = True
        End If

        ' When gateway ID is 1 in spray mode, this gives the other units that took the same erase
        ' time to finish.
        Call WaitForSprayAndPrayTargetsToComplete(2000)

        pbFirmwareProgress.PerformStep()
        Application.DoEvents()
        lblFirmwareStatus.Text &= " Success"

        Return True
    End Function

    ''' <summary>
    ''' Returns -1 on a mismatch. Otherwise it returns the word offset where the flash first reads
    ''' blank (all 65535), or the full length if every block matched; that offset can be passed to
    ''' WriteFlash as WriteCounter to resume. Returns 0 for a missing image, an unknown target or a
    ''' lost connection.
    ''' </summary>
    Private Function CompareFlash(ByVal Target As FirmwareDestination, ByVal SilentCheckLastBlock As Boolean) As Integer
        Dim FlashAddress As UInteger
        Dim PacketLength As Integer 'each write packet has at least 256 words or 512 bytes
        Dim ReadAllowed As Boolean 'I only want to read the next data after the previous read has completed
        Dim FirmwareLength As Integer 'length of our firmware file
        Dim SizeOfPacketSent As Integer = 8
        Dim ByteCounter As Integer  'used to figure out which words to send in the next packet
        Dim MyMsg As clsMessage
        Dim FirmwareByteArray() As UInt16

        Select Case Target
            Case FirmwareDestination.SPPRO
                If BinaryAsUShorts Is Nothing Then Return 0
                FirmwareByteArray = BinaryAsUShorts
                FlashAddress = 2097152 '0x200000, transfer start address given it's not 0x300000
                PacketLength = 256
                lblFirmwareStatus.Text = "Comparing Firmware in SP PRO"

            Case FirmwareDestination.ACC 'Comms Card
                If AccBinaryAsUshorts Is Nothing Then Return 0
                FlashAddress = 3145728 ' 0x300000 Transfer start address 3145728/0x300000 given it's not 0x200000
                FirmwareByteArray = AccBinaryAsUshorts
                PacketLength = 192
                lblFirmwareStatus.Text = "Comparing Firmware in Comms Card"

            Case Else
                Return 0
        End Select

        FirmwareLength = FirmwareByteArray.Length
        Dim MyData(PacketLength - 1) As UInt16

        ByteCounter = 0 'reset byte counter

        MyMsg = New clsMessage()
        ReadAllowed = True

        fclsMain.KeepAliveConnection(True)

        ' Silent mode reads only the last packet-sized block. It returns that block's offset if
        ' the block reads blank and -1 if it holds any data; the contents are not compared.
        If SilentCheckLastBlock Then
            'Go to the end of the file to establish if an error has occured
            'Writing does not always report an error even though there was an error while writing
            ByteCounter = FirmwareLength - PacketLength
            FlashAddress += ByteCounter
        Else
            lblTransferPercent.Text = "0%"
            OperationsCount += 1
            If OperationsQty < 1 Then
                OperationsQty = 1
            End If
            If OperationsCount < 1 Then
                OperationsCount = 1
            End If
        End If

        Application.DoEvents()

        If GetCurrentConnectionType = enConnectionType.Modem Then
            SlowDownPacingWithModemAndFirmwareUpdate = True
        End If

        Do Until ByteCounter >= FirmwareLength
            fclsMain.KeepComputerAwake()

            If ByteCounter < FirmwareLength And ReadAllowed Then
                'This code transfers the segment of binary code to be compared, 256 words for the SP PRO
                'or 192 words for the Acc, or fewer for the last packet
                If FirmwareLength - ByteCounter < PacketLength Then
                    PacketLength = FirmwareLength - ByteCounter
                    ReDim MyData(PacketLength - 1) 'sets the length to the packet size
                End If

                'The code below transfers from the firmware file into the comparison buffer
                Call Array.Copy(FirmwareByteArray, ByteCounter, MyData, 0, PacketLength)
                ' Cleared so a reply from an earlier block is never compared. If no reply arrives,
                ' ByteCounter does not advance and the same block is requested again.
                FirmwareComparisonPacket = Nothing  'This is the data recieved back from the response
                ReadAllowed = False
                Call MyMsg.SetWithCreatedReadRequest(FlashAddress, SizeOfPacketSent - 1, enFrom.Read_FirmwareUpdate_CompareFirmwareDataPacket)
                Call TXBuffer.AddRequestToEnd(MyMsg)

                'Let the user know we are comparing Flash
                If SilentCheckLastBlock = False Then
                    Dim CurrentPercentageProgress As Integer
                    CurrentPercentageProgress = ((ByteCounter / FirmwareLength) * 100)
                    Dim PercentPerOperation As Integer = CInt(100 / OperationsQty)
                    Dim TotalProgressForPreviousOperations As Integer = ((OperationsCount - 1) * PercentPerOperation)
                    Dim fraction As Single
                    fraction = 1 / OperationsQty
                    ' Each operation covers 8% to 96% of its own share of the bar. For example,
                    ' with 2 operations, the 2nd operation at 50%: share 50, earlier total 50,
                    ' ((50*88/100)+8)*0.5 = 26, so the bar shows 76.
                    Dim CurrentProgressValue As Integer = CInt(((CurrentPercentageProgress * 88 / 100) + 8) * fraction) + TotalProgressForPreviousOperations
                    If CurrentProgressValue < 0 Then
                        CurrentProgressValue = 0
                    End If
                    If CurrentProgressValue > 100 Then
                        CurrentProgressValue = 100
                    End If
                    pbFirmwareProgress.Value = CurrentProgressValue

                    lblTransferPercent.Text = CurrentPercentageProgress & "%"
                End If

            End If

            Do
                If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                    'ceases firmware download due to a disconnected event
                    Application.DoEvents()
                    Return 0
                End If

                'If the read is complete and buffer is empty then proceed to the next block
                If TXBuffer.IsInBuffer(MyMsg.GetRequest) = False Then
                    Application.DoEvents()
                    ReadAllowed = True
                    Exit Do
                End If

                'Need the next line to process recieve events
                Application.DoEvents()
            Loop

            If Not FirmwareComparisonPacket Is Nothing Then
                'Test to see if the returned information is data or 0xFFFF's
                Dim Result As Boolean = True
                For I As Integer = 0 To FirmwareComparisonPacket.Length - 1
                    If FirmwareComparisonPacket(I) <> 65535 Then
                        Result = False
                        Exit For
                    End If
                Next
                If SilentCheckLastBlock Then
                    If Result Then
                        Return ByteCounter
                    Else
                        Return -1
                    End If
                Else

                    ' A blank block means writing stopped here; ByteCounter is the offset from
                    ' which WriteFlash can continue.
                    If Result Then
                        'We have not updated the flash yet, so we return an "all good" value
                        If SilentCheckLastBlock = False Then
                            ' Undoes the increment made at the start, so the next operation's
                            ' progress is placed in the same slot.
                            OperationsCount -= 1
                        End If
                        Return ByteCounter
                    End If

                    'Compare good data to bad data
                    Dim isCorrect As Boolean
                    isCorrect = fnCompareUShortArray(FirmwareComparisonPacket, MyData, False)
                    If isCorrect = False Then
                        If SilentCheckLastBlock = False Then
                            OperationsCount -= 1
                        End If
                        Return -1
                    Else
                        ByteCounter += PacketLength
                        FlashAddress += PacketLength
                    End If
                End If

            End If

        Loop

        lblTransferPercent.Text = ""  'Once complete remove the % sign
        'SilentCheckLastBlock does not allow us to fire up the progress bar
        If SilentCheckLastBlock = False Then
            Application.DoEvents()
            ' Balances the increment made at the start, as on the early returns.
            OperationsCount -= 1
        End If

        Return ByteCounter
    End Function

    ''' <summary>
    ''' WriteCounter is a word offset into the image. Both the array index and the flash address
    ''' start from it; for example, 512 on the SP PRO starts writing at 2097152+512 = 2097664.
    ''' </summary>
    Public Function WriteFlash(ByVal Target As UInt16, Optional ByVal WriteCounter As Integer = 0) As Boolean
        'This handles reconnections whilst programming devices
        fclsMain.KeepAliveConnection(True)

        Dim FlashAddress As UInteger = 2097152 '0x200000, transfer start address given it's not 0x300000
        Dim ReadAllowed As Boolean = True 'I only want to write the next data after the previous write has completed
        Dim PacketLength As Integer = 256 'each write packet has at least 256 words or 512 bytes

        ' Overwritten with the image length before the loop.
        Dim FirmwareLength As Integer = 131200 'length of our firmware file

        Dim MyMsg As New clsMessage

        OperationsCount += 1
        If OperationsQty < 1 Then
            OperationsQty = 1
        End If
        If OperationsCount < 1 Then
            OperationsCount = 1
        End If

        Dim FirmwareByteArray() As UInt16
        Select Case Target
            Case 0 'SP PRO
                If BinaryAsUShorts Is Nothing Then Return False
                FirmwareByteArray = BinaryAsUShorts
                FlashAddress = 2097152 '0x200000, transfer start address given it's not 0x300000
                PacketLength = 256
                lblFirmwareStatus.Text = "Transferring Firmware to SP PRO"

            Case 1 'Comms Card
                If AccBinaryAsUshorts Is Nothing Then Return False
                FlashAddress = 3145728 ' 0x300000 Transfer start address 3145728/0x300000 given it's not 0x200000
                FirmwareByteArray = AccBinaryAsUshorts
                PacketLength = 192
                lblFirmwareStatus.Text = "Transferring Firmware to Comms Card"

                ' The comms keep-alive timer is stopped for the comms-card transfer, and the short
                ' wait lets a tick already in progress finish. WriteFlash does not re-enable it.
                tmrKeepCommsAliveTimer.Enabled = False
                WaitAWhile(100, False)

            Case Else
                Return False
        End Select

        lblTransferPercent.Text = "0%"
        Application.DoEvents()

        Dim MyData(PacketLength - 1) As UInt16

        If GetCurrentConnectionType() = enConnectionType.Modem Then
            SlowDownPacingWithModemAndFirmwareUpdate = True
        End If

        'Here is where we check to see if we are starting a flash mid way
        FlashAddress = FlashAddress + WriteCounter
        'Exit at FirmwareLength
        FirmwareLength = FirmwareByteArray.Length
        Do Until WriteCounter >= FirmwareLength
            fclsMain.KeepComputerAwake()

            If WriteCounter < FirmwareLength And ReadAllowed Then
                'This code transfers the segment of binary code to be sent, 256 words for the SP PRO
                'or 192 words for the Acc, or fewer for the last packet
                If FirmwareLength - WriteCounter < PacketLength Then
                    'prepare for the last packet which may not always 256 or 192 words
                    PacketLength = FirmwareLength - WriteCounter
                    ReDim MyData(PacketLength - 1) 'sets the length to the packet size
                End If

                'The code below transfers from the firmware file into the message
                Call Array.Copy(FirmwareByteArray, WriteCounter, MyData, 0, PacketLength)
                ReadAllowed = False

                Call MyMsg.SetWithCreatedWriteRequest(FlashAddress, MyData, enFrom.Write_FirmwareUpdate_FirmwareDataPacket1) 'creates a write request with register count and data + CRC

                If Debug_DontActuallyWriteFirmware = False Then
                    TXBuffer.AddRequestToEnd(MyMsg)
                End If

                ' The counters advance once the packet is queued. The inner loop then waits until
                ' it has left TXBuffer, so only one data packet is outstanding at a time.
                WriteCounter += PacketLength
                FlashAddress += PacketLength 'update the write address

                'Let the user know we are writing Flash
                Dim CurrentPercentageProgress As Integer = ((WriteCounter / FirmwareLength) * 100)
                Dim PercentPerOperation As Integer = CInt(100 / OperationsQty)
                Dim TotalProgressForPreviousOperations As Integer = ((OperationsCount - 1) * PercentPerOperation)
                Dim fraction As Single
                fraction = 1 / OperationsQty
                ' Same scaling as in CompareFlash. For example, with 1 operation at 100%, the bar
                ' shows 88+8 = 96; the rest is filled by the later PerformStep calls.
                Dim CurrentProgressValue As Integer = CInt(((CurrentPercentageProgress * 88 / 100) + 8) * fraction) + TotalProgressForPreviousOperations
                If CurrentProgressValue < 0 Then
                    CurrentProgressValue = 0
                End If
                If CurrentProgressValue > 100 Then
                    CurrentProgressValue = 100
                End If
                pbFirmwareProgress.Value = CurrentProgressValue
                lblTransferPercent.Text = CurrentPercentageProgress & "%"
            End If

            ' The only exit other than the packet leaving the buffer is the connection status
            ' changing; that aborts the whole write with False.
            Do
                If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                    'ceases firmware download due to a disconnected event
                    Application.DoEvents()
                    Return False
                End If

                'If the firmware upload is complete and buffer is empty then proceed upload the next block
                If Debug_DontActuallyWriteFirmware = True Then
                    Threading.Thread.Sleep(1)
                    Application.DoEvents()
                    ReadAllowed = True
                    Exit Do
                Else
                    If TXBuffer.IsInBuffer(MyMsg.GetRequest) = False Then
                        Application.DoEvents()
                        ReadAllowed = True
                        Exit Do
                    End If
                End If

                Application.DoEvents()
                System.Threading.Thread.Sleep(30)
                Application.DoEvents()
            Loop
            ' When spraying to several units, gateway ID 1 pauses after every packet.
            If MultiPhaseSprayAndPray = True And mMultiPhase.CurrentMultiPhaseSplinkGatewayID = 1 Then
                WaitAWhile(100, False)
            End If

        Loop

        lblTransferPercent.Text = ""  'Once complete remove the % sign
        Application.DoEvents()

        Return True
    End Function

    ''' <summary>
    ''' Requests a CRC check of the written image, waits, and polls the status. It passes when the
    ''' current CRC words 0 and 1 equal words 2 and 3.
    ''' </summary>
    Public Function CheckForFullyProgrammedFlash(ByVal Target As UInt16, Optional ByVal QuickReadVerifyResultsOnly As Boolean = False) As Boolean
        Dim ReadData(0) As UInt16
        Dim MyMsg As New clsMessage
        Dim MyMsgStatusReg As New clsMessage
        Dim ReadStartAddress As UInteger
        Dim FlashCrcStatusRegisterAddress As UInteger

        Dim MultiPhaseStringExtra As String
        Dim txtComment As String

        ReadData(0) = 1

        If OperationsQty < 1 Then
            OperationsQty = 1
        End If

        If OperationsCount < 1 Then
            OperationsCount = 1
        End If

        MultiPhaseStringExtra = ""
        ' QuickReadVerifyResultsOnly skips the CRC request and the waits, and only reads back the
        ' result of an earlier check.
        If RAndDModeEnabled And QuickReadVerifyResultsOnly _
      And chkSprayAndPray.Checked And CurrentMultiPhaseSplinkGatewayID > 0 Then
            ' Assumes MultiPhaseListOfSerials has an entry at the current gateway ID.
            MultiPhaseStringExtra = "[ID " & CurrentMultiPhaseSplinkGatewayID.ToString & "=" & MultiPhaseListOfSerials(CurrentMultiPhaseSplinkGatewayID) & "] "
        End If

        ReDim FirmwareCRC32Status(10)
        FirmwareCRC32Status(4) = 65535 'Element 4 is the status; 65535 until the status has been read back
        FirmwareCRC32Status = FirmwareCRC32Status

        txtComment = ""
        Select Case Target
            Case 0 'SP PRO
                ReadStartAddress = 41980
                FlashCrcStatusRegisterAddress = 41976
                txtComment = "Verifying Program in SP PRO" & MultiPhaseStringExtra & "... "
                'Comms Card
            Case 1
                ReadStartAddress = 57340
                FlashCrcStatusRegisterAddress = 57336
                txtComment = "Verifying Program in Comms Card" & MultiPhaseStringExtra & "... "
            Case Else
                Return False
        End Select

        lblFirmwareStatus.Text = txtComment

        pbFirmwareProgress.PerformStep()
        Application.DoEvents()

        ' Forced to Connected_BusyDownloading so the status checks in the loops below do not stop
        ' at once.
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)


        'Start Verify program
        'first reset the verify status
        Call MyMsg.SetWithCreatedWriteRequest(ReadStartAddress, ReadData, enFrom.Write_FirmwareUpdate_RequestCrc32Update)

        If Not Debug_DontActuallyWriteFirmware And Not QuickReadVerifyResultsOnly Then
            TXBuffer.AddRequestToEnd(MyMsg)
        End If
        ' The buffer test comes first, so when the request was never queued (quick or debug mode)
        ' the loop exits on its first pass.
        Do
            If TXBuffer.IsInBuffer(MyMsg.GetRequest) = False Then
                Application.DoEvents()
                Exit Do
            End If
            If Debug_DontActuallyWriteFirmware = True Then
                Exit Do
            End If
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                lblFirmwareStatus.Text = CONNECTION_LOST
                Return False
            End If
            Application.DoEvents()
            System.Threading.Thread.Sleep(10)
        Loop
        'secondly check if the verify is complete
        If Debug_DontActuallyWriteFirmware = True Then
            WaitAWhile(1000, False)
        Else
            If QuickReadVerifyResultsOnly = True Then
                ' Pass for now
            Else
                ' 10 s in total, or 30 s when the SP PRO is busy modulating.
                WaitAWhile(10000, False)
                'Give the SP PRO longer while it is busy modulating
                If Target = 0 And SPPROIsBusyModulating = True Then
                    lblFirmwareStatus.Text = txtComment & "20 seconds remaining..."
                    WaitAWhile(10000, False)
                    lblFirmwareStatus.Text = txtComment & "10 seconds remaining..."
                    WaitAWhile(10000, False)
                End If
            End If

        End If

        Call MyMsgStatusReg.SetWithCreatedReadRequest(FlashCrcStatusRegisterAddress, 4, enFrom.Read_FirmwareUpdate_Crc32UpdateStatus)

        TXBuffer.AddRequestToEnd(MyMsgStatusReg)

        Do
            Application.DoEvents()
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                Application.DoEvents()
                Return False
            End If


            If TXBuffer.IsInBuffer(MyMsgStatusReg.GetRequest) = False Then
                If FirmwareCRC32Status(4) = 0 Then

                    Application.DoEvents()
                    Exit Do
                End If
                'If flash is busy re-read the status
                Call MyMsgStatusReg.SetWithCreatedReadRequest(FlashCrcStatusRegisterAddress, 4, enFrom.Read_FirmwareUpdate_Crc32UpdateStatus)
                TXBuffer.AddRequestToEnd(MyMsgStatusReg)
            End If
            ' This loop polls every 500 ms until the status word is 0. Only a dropped connection
            ' ends it otherwise.
            WaitAWhile(500, False)
        Loop

        pbFirmwareProgress.PerformStep()

        If Debug_DontActuallyWriteFirmware Then
            Return True
        End If

        'If the operation completed succesfully we will know by
        'Current CRC 0  = Original CRC 0
        'Current CRC 1  = Original CRC 1

        If FirmwareCRC32Status(0) = FirmwareCRC32Status(2) And FirmwareCRC32Status(1) = FirmwareCRC32Status(3) Then
            'Good
            Return True
        Else
            'Error bad CRC bits
            Return False
        End If

    End Function

    Public Sub WaitForSprayAndPrayTargetsToComplete(Optional ByVal WaitTime As Integer = 2000)
        'Check if spray and pray mode is active and we are current Id = 1
        If MultiPhaseSprayAndPray = True And mMultiPhase.CurrentMultiPhaseSplinkGatewayID = 1 Then
            'Wait for targets to finish
            lblFirmwareStatus.Text = "Waiting for all targets to complete"
            WaitAWhile(WaitTime, False)
        End If

    End Sub

    ''' <summary>
    ''' Sends the firmware file over the selected COM port with ZModem, at 57600 baud and no
    ''' handshake.
    ''' </summary>
    Private Sub ReflashWithZmodem()
        Dim ZmodemExample As ZModem.ZModemSender = Nothing
        lblFirmwareStatus.Text = "Loading DLL"
        Try
            ZmodemExample = New ZModem.ZModemSender(FirmwareFileAndPath)
        Catch ex As Exception
            MsgBox("Could not open firmware file")
        Finally
            ' The Finally block also runs when the constructor failed; the null check then skips
            ' the transfer.
            If Not ZmodemExample Is Nothing Then
                lblFirmwareStatus.Text = "Setting DLL Port"
                ZmodemExample.mySerial.PortName = fclsMain.cbComPort.Text
                ZmodemExample.mySerial.BaudRate = 57600
                ZmodemExample.mySerial.Handshake = IO.Ports.Handshake.None

                Try
                    lblFirmwareStatus.Text = "Opening DLL Port"
                    ZmodemExample.mySerial.Open()
                Catch ex As Exception
                    MsgBox("Could not open Com Port for ZModem")
                End Try

                ' Start runs only when the port actually opened; a failed Open shows a message and
                ' falls through.
                If ZmodemExample.mySerial.IsOpen Then
                    ZmodemExample._MessageOutput = lblFirmwareStatus
                    ZmodemExample._ZmodemProgressbar = pbFirmwareProgress

                    lblFirmwareStatus.Text = "Executing DLL"
                    Call ZmodemExample.Start()
                End If
            End If

        End Try
        If Not ZmodemExample Is Nothing Then
            ZmodemExample = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The button's caption holds the state: cancel when it shows DisableResetScheduleText, set
    ''' otherwise. Outside R&amp;D mode the caption never changes to the cancel text, so each click
    ''' sets the schedule.
    ''' </summary>
    Private Sub btnResetInverterScheduled_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetInverterScheduled.Click
        lblFirmwareStatus.Text = "Processing Scheduled Restart ..."

        If btnResetInverterScheduled.Text = DisableResetScheduleText Then
            'We should now disable the restart timer

            'Added for multi phase units
            If Not MultiPhaseListOfSerials Is Nothing Then
                If MultiPhaseListOfSerials.Length > 1 Then
                    PreviousMultiPhaseSPlinkGatewayID = CurrentMultiPhaseSplinkGatewayID 'store the current ID before we go through all ids
                    ' Walks the unit IDs from highest to 0 and writes to a unit only when
                    ' switching to it succeeded. The ID active before the loop is restored
                    ' afterwards.
                    For I As Integer = MultiPhaseListOfSerials.Length - 1 To 0 Step -1
                        If mMultiPhase.ChangeDestinationSPProByID(I, False) = True Then
                            SetResetSchedule(False)
                        End If
                    Next
                    mMultiPhase.ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
                Else
                    SetResetSchedule(False)
                End If
            Else
                SetResetSchedule(False)
            End If

            lblFirmwareStatus.Text = "Scheduled Restart has been cancelled"
            btnResetInverterScheduled.Text = EnableResetScheduleText
        Else
            'We should now enable the restart timer
            If Not MultiPhaseListOfSerials Is Nothing Then
                If MultiPhaseListOfSerials.Length > 1 Then
                    PreviousMultiPhaseSPlinkGatewayID = CurrentMultiPhaseSplinkGatewayID 'store the current ID before we go through all ids
                    For I As Integer = MultiPhaseListOfSerials.Length - 1 To 0 Step -1
                        If mMultiPhase.ChangeDestinationSPProByID(I, False) = True Then
                            SetResetSchedule(True)
                        End If
                    Next
                    mMultiPhase.ChangeDestinationSPProByID(PreviousMultiPhaseSPlinkGatewayID, False)
                Else
                    SetResetSchedule(True)
                End If
            Else
                SetResetSchedule(True)
            End If

            lblFirmwareStatus.Text = "Scheduled Restart has been set"
            If RAndDModeEnabled = True Then
                btnResetInverterScheduled.Text = DisableResetScheduleText
            End If

            btnClose.Text = "Close"
        End If

        Exit Sub
    End Sub
    ''' <summary>
    ''' Always writes the restart time first, then the enable word; cancelling writes 0 to the
    ''' enable word.
    ''' </summary>
    Private Sub SetResetSchedule(ByVal ResetEnabled As Boolean)
        Dim ResetDataArray() As UInt16 = {176}
        Dim WriteDataEnableReset() As UInt16 = {45141}
        Dim WriteDataDisableReset() As UInt16 = {0}
        Dim MyMsgEnable As New clsMessage
        Dim MyMsgDisable As New clsMessage

        ' The initial array value is replaced with the time from the picker.
        ResetDataArray(0) = fnGetTimeValue(dtpFirmwareResetTime)
        fnWriteServiceSetting(41975, ResetDataArray, enFrom.Write_FirmwareUpdate_ResetScheduleTime)
        If ResetEnabled Then
            fnWriteServiceSetting(41974, WriteDataEnableReset, enFrom.Write_FirmwareUpdate_ResetEnableScheduleTime)
        Else
            fnWriteServiceSetting(41974, WriteDataDisableReset, enFrom.Write_FirmwareUpdate_ResetEnableScheduleTime)
        End If
    End Sub
    Private Sub btnResetInverterNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetInverterNow.Click
        ResetInverterNow(True)
    End Sub

    Private Sub btnResetJustOneNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetJustOneNow.Click
        ResetInverterNow(False)
    End Sub
End Class
