' Selects firmware images embedded in the assembly's manifest resources, checks their length, CRC
' and destination word, and then drives their transfer to the inverter and its comms card.
' LoadEmbeddededFirmware fills BinaryAsUShorts and AccBinaryAsUshorts, and the programming
' routines later read these arrays for the version word that is written back after a transfer.
' btnProgramSPPRO_Click either hands over to ZModem, loops over the multi-phase gateway IDs, or
' programs the single connected unit. In each case it calls FullyProgramOneSPPRO and
' FullyProgramOneACC, which blank, write and optionally verify flash. Shared form fields carry
' progress and state between these routines: OperationsQty, OperationsCount,
' MultiPhaseSprayAndPray and the per-ID needs-updating arrays. EnableProgrammingAndReset restores
' the controls that the click handlers disable.
Imports System.IO
Imports System.Threading
Imports System.Reflection
Imports System.Array
Imports System.BitConverter
Imports System.Math

Partial Public Class fclsFirmwareUpdate
    Inherits Form

#Region "Embedded Firmware Selection"

    ''' <summary>
    ''' Chooses one inverter image and at most one comms card image from the manifest resources and
    ''' validates each in turn: exact byte length, then the CRC held in words 0 and 1, then the
    ''' destination word at index 8. Readiness is reported, and CheckFirmwareDetailsMatchInverter is
    ''' called with SuppressPopups, only when the inverter image passes and the comms card image
    ''' either passes or is not needed. Every failure sets a status message and clears the shown
    ''' firmware details.
    ''' </summary>
    Private Sub LoadEmbeddededFirmware(Optional ByVal SuppressPopups As Boolean = False)
        ' Cleared before any early exit, so later code sees the embedded source even when nothing
        ' gets loaded.
        FirmwareIsLoadedFromFile = False
        ' Use ZModem only if connected to ZModem firmware.
        If ConnectedToZmodemOnlyFirmware = True Then
            ' With ZModem-only firmware connected, nothing is loaded; the embedded option only
            ' gets a caption built from fnConvertSoftwareVersionNumberValueToString(153, 2).
            rbOpenSPPROFlashEmbedded.Text = "Included firmware option requires at least V" & _
                    fnConvertSoftwareVersionNumberValueToString(153, 2).ToString _
                    & " be installed."
            ' Since we are connected to a firmware engine with ZModem, the Zmodem path should be shown
            Exit Sub
        End If
        ' Both flags feed the final readiness test; they start False and are set only by an image
        ' that passes every check.
        Dim AccIsAppropriate As Boolean = False
        Dim SPProIsAppropriate As Boolean = False
        Dim fsResourceFile As FileStream = Nothing
        Dim brResourceLoader As BinaryReader = Nothing
        Dim FirmwareBytesFromEngine As Boolean = False
        ' Send-to-all is switched off on every load that gets past the ZModem check, and nothing
        ' in this method turns it back on.
        chkSendToAll.Enabled = False
        chkSendToAll.Checked = False
        '
        Dim thisAssembly As Assembly = Assembly.GetExecutingAssembly()
        Dim ResourceList As String() = Nothing
        Dim EmbeddedSP_PROMatch As String = Nothing
        Dim EmbeddedAccMatch As String = Nothing
        ' Both word arrays are reset before searching, so an earlier image does not survive when
        ' no matching resource is found.
        BinaryAsUShorts = Nothing
        AccBinaryAsUshorts = Nothing

        ' Resource names containing this text, compared case-insensitively, are inverter
        ' candidates; its length is also used below to find the board number inside each name.
        Dim TextStreamOfFirmwareSPPRO As String = "g3usingbios"
        ' One pass collects every inverter candidate into ResourceList in manifest order, growing
        ' the array by one slot per hit. It also records the comms card resource; if several names
        ' contain acc.bin, the last one seen wins.
        For Each strResourceName As String In thisAssembly.GetManifestResourceNames
            Const ACCSearchString As String = "acc.bin"
            If strResourceName.ToLower.Contains(TextStreamOfFirmwareSPPRO.ToLower) Then
                If ResourceList Is Nothing Then
                    ReDim ResourceList(0)
                Else
                    ReDim Preserve ResourceList(ResourceList.Length)
                End If
                ResourceList(ResourceList.Length - 1) = strResourceName
            End If
            '
            If strResourceName.ToLower.Contains(ACCSearchString) Then
                EmbeddedAccMatch = strResourceName
            End If
        Next
        '
        If ResourceList IsNot Nothing Then
            For Each strResourceName In ResourceList
                ' Mid is 1-based, so the number is read after skipping the first Length + 8
                ' characters of the name, and Val keeps only the leading digits. A name with no
                ' digits at that point gives 0 and matches no bit; a value of 5, for example, has
                ' bits 1 and 4 set.
                Dim HexBoardNumber As Integer = Val(Mid(strResourceName, TextStreamOfFirmwareSPPRO.Length + 9))
                ' The first candidate in manifest order whose number shares a bit with
                ' StringInverterToSupportInLoadedFirmware is taken; later matches are ignored
                ' because EmbeddedSP_PROMatch is already set.
                If (HexBoardNumber And StringInverterToSupportInLoadedFirmware) > 0 AndAlso EmbeddedSP_PROMatch = Nothing Then
                    EmbeddedSP_PROMatch = strResourceName
                End If
            Next
        End If
        '
        Select Case CurrentStringInverterInConfig
            ' When the configuration fixes no string inverter, each of the four radio buttons is
            ' enabled if any candidate carries its bit (1, 2, 4, 8 in the order tested). This
            ' branch only enables buttons and never disables them.
            Case 0
                If ResourceList IsNot Nothing Then
                    For Each strResourceName In ResourceList
                        Dim HexBoardNumber As Integer = Val(Mid(strResourceName, TextStreamOfFirmwareSPPRO.Length + 9))
                        If (HexBoardNumber And 1) > 0 Then rbPowador.Enabled = True
                        If (HexBoardNumber And 2) > 0 Then rbABB.Enabled = True
                        If (HexBoardNumber And 4) > 0 Then rbFronius.Enabled = True
                        If (HexBoardNumber And 8) > 0 Then rbSelectSun.Enabled = True
                    Next
                End If
                lblEmbeddedSisLocked.Visible = False
            ' A nonzero configured value locks the choice: all four buttons are disabled and the
            ' locked label is shown, and the radio handlers ignore changes in this state.
            Case Else
                rbPowador.Enabled = False
                rbABB.Enabled = False
                rbFronius.Enabled = False
                rbSelectSun.Enabled = False
                lblEmbeddedSisLocked.Visible = True
        End Select

        '
        If EmbeddedSP_PROMatch Is Nothing Then
            ' Without a match the embedded option is disabled and the file option is selected, so
            ' the comms card resource is never examined.
            rbOpenSPPROFlashEmbedded.Enabled = False
            rbOpenSPPROFlashEmbedded.Text = "No included SP PRO firmware found to match configuration."
            rbOpenSPPROFlashFile.Select()
            Exit Sub
        End If

        'load firmware
        Dim StreamToFirmware As Stream = thisAssembly.GetManifestResourceStream(EmbeddedSP_PROMatch)
        ' The inverter image must be exactly 262400 bytes; any other length is reported as invalid
        ' and the method stops.
        If StreamToFirmware.Length = 262400 Then
            Try
                brResourceLoader = New BinaryReader(StreamToFirmware)
                ' The whole stream length is read into FirmwareBinary, which the comms card load
                ' below reuses and overwrites.
                FirmwareBinary = brResourceLoader.ReadBytes(StreamToFirmware.Length)
            Catch ex As Exception
                ' Handle the error
                ClearNewFirmwareDetailsFromScreen()
                lblFirmwareStatus.Text = "Included SP PRO firmware cannot be accessed"
                ' Here the flag marks a failed read, and it makes the validation below skip the
                ' conversion and checks.
                FirmwareBytesFromEngine = True
            Finally
                ' Close the reader and underlying stream.
                If Not (fsResourceFile Is Nothing) Then fsResourceFile.Close()
                If Not (brResourceLoader Is Nothing) Then brResourceLoader.Close()
            End Try
            '
            If FirmwareBytesFromEngine = False Then
                ' Bytes are paired into little-endian 16-bit words. Words 0 and 1 carry the
                ' expected CRC; word 2 is compared with inverter versions and later written back
                ' as the stored version; word 8 names the destination.
                BinaryAsUShorts = fnConvertByteArrayToUShortArray_LittleEndian(FirmwareBinary)
                ' Check binary file integrity.
                If (1 = 1 AndAlso fnConvert2UShortsInto1Uint _
                    (BinaryAsUShorts(0), BinaryAsUShorts(1)) = ToUInt32 _
                    (GetBytes(GetCRC32(FirmwareBinary)), 0)) Then
                    ' If SP PRO firmware is sent to toothed board it can brick it!
                    If BinaryAsUShorts(8) = 0 Then
                        ' CRC fine. Firmware good.
                        UpdateNewFirmwareDetailsToScreen(BinaryAsUShorts)
                        ' Only this path marks the inverter image usable for the readiness test at
                        ' the end.
                        SPProIsAppropriate = True
                    Else
                        ' A CRC-valid image whose word 8 is not 0 is rejected, but the method goes
                        ' on to the comms card section instead of exiting.
                        lblFirmwareStatus.Text = "Included SP PRO Firmware is not marked for SP PRO destination."
                        ClearNewFirmwareDetailsFromScreen()
                    End If
                Else
                    ' A CRC mismatch ends the method, unlike a wrong destination word.
                    lblFirmwareStatus.Text = "Included SP PRO Firmware failed CRC check."
                    ClearNewFirmwareDetailsFromScreen()
                    Exit Sub
                End If
            End If
        Else
            lblFirmwareStatus.Text = "Included SP PRO Firmware is invalid."
            ClearNewFirmwareDetailsFromScreen()
            Exit Sub
        End If
        '
        lblFirmwareFileName.Text = ""
        '
        If EmbeddedAccMatch IsNot Nothing Then
            'If Comms Card is present,
            If InverterCommsCardAttached >= 1 Then
                'load firmware
                StreamToFirmware = thisAssembly.GetManifestResourceStream(EmbeddedAccMatch)
                ' The comms card image is loaded only when InverterCommsCardAttached is 1 or more,
                ' and it must be exactly 254976 bytes. A wrong length exits even though the
                ' inverter image was already accepted, so the ready message is not shown.
                If StreamToFirmware.Length = 254976 Then
                    Try
                        ' Reset so that, if creating the new reader throws, the Finally block does
                        ' not act on the reader already used for the inverter stream.
                        brResourceLoader = Nothing
                        brResourceLoader = New BinaryReader(StreamToFirmware)
                        FirmwareBinary = brResourceLoader.ReadBytes(StreamToFirmware.Length)
                    Catch ex As Exception
                        ' Handle the error
                        ClearNewFirmwareDetailsFromScreen()
                        lblFirmwareStatus.Text = "Included Comms Card firmware cannot be accessed"
                        FirmwareBytesFromEngine = True
                    Finally
                        ' Close the reader and underlying stream.
                        If Not (fsResourceFile Is Nothing) Then fsResourceFile.Close()
                        If Not (brResourceLoader Is Nothing) Then brResourceLoader.Close()
                    End Try
                    '
                    If FirmwareBytesFromEngine = False Then
                        ' Kept in its own array, so BinaryAsUShorts still holds the inverter words
                        ' after this load.
                        AccBinaryAsUshorts = fnConvertByteArrayToUShortArray_LittleEndian(FirmwareBinary)
                        ' Check binary file integrity.
                        If (1 = 1 AndAlso fnConvert2UShortsInto1Uint _
                            (AccBinaryAsUshorts(0), AccBinaryAsUshorts(1)) = ToUInt32 _
                            (GetBytes(GetCRC32(FirmwareBinary)), 0)) Then
                            ' The comms card image uses the same word layout as the inverter
                            ' image, but its destination word at index 8 must be 1.
                            If AccBinaryAsUshorts(8) = 1 Then
                                ' CRC fine. Firmware good.
                                UpdateNewFirmwareDetailsToScreen(AccBinaryAsUshorts)
                                ' This screen update runs after the inverter one, so when both
                                ' images pass, the screen ends up showing the comms card details.
                                AccIsAppropriate = True
                            Else
                                lblFirmwareStatus.Text = "Included Comms Card Firmware is not marked for Comms Card destination."
                                ClearNewFirmwareDetailsFromScreen()
                            End If
                        Else
                            lblFirmwareStatus.Text = "Included Comms Card Firmware failed CRC check."
                            ClearNewFirmwareDetailsFromScreen()
                        End If
                    End If
                Else
                    lblFirmwareStatus.Text = "Included Comms Card Firmware is invalid."
                    ClearNewFirmwareDetailsFromScreen()
                    Exit Sub
                End If
            End If
        End If
        '
        If (InverterCommsCardAttached = 0 Or (EmbeddedAccMatch Is Nothing) Or (AccIsAppropriate)) And (SPProIsAppropriate) Then
            rbOpenSPPROFlashEmbedded.Text = "Use the firmware included in SP LINK"
            lblFirmwareStatus.Text = "Firmware loaded. Ready to send to SP PRO."
            '
            CheckFirmwareDetailsMatchInverter(SuppressPopups)
        End If

    End Sub

    ''' <summary>
    ''' Selecting the embedded option discards the shown details and reloads with popups suppressed;
    ''' the FormIsLoaded guard prevents a reload while the form is still being built.
    ''' </summary>
    Private Sub rbOpenSPPROFlashEmbedded_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOpenSPPROFlashEmbedded.CheckedChanged
        If rbOpenSPPROFlashEmbedded.Checked = True Then

            ClearNewFirmwareDetailsFromScreen()

            If FormIsLoaded Then LoadEmbeddededFirmware(True)
        End If
    End Sub

    ''' <summary>
    ''' Each of the four string inverter handlers works the same way. A configuration that already
    ''' fixes the inverter is ignored; otherwise, on becoming checked, the handler stores its bit
    ''' and reloads. FormIsLoaded is passed as SuppressPopups, so popups are suppressed once the
    ''' form has loaded.
    ''' </summary>
    Private Sub rbPowador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPowador.CheckedChanged
        If CurrentStringInverterInConfig <> 0 Then Exit Sub
        If rbPowador.Checked Then
            StringInverterToSupportInLoadedFirmware = 1
            LoadEmbeddededFirmware(FormIsLoaded)
        End If
    End Sub

    ''' <summary>
    ''' Same as rbPowador_CheckedChanged, storing bit 2.
    ''' </summary>
    Private Sub rbABB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbABB.CheckedChanged
        If CurrentStringInverterInConfig <> 0 Then Exit Sub
        If rbABB.Checked Then
            StringInverterToSupportInLoadedFirmware = 2
            LoadEmbeddededFirmware(FormIsLoaded)
        End If
    End Sub

    ''' <summary>
    ''' Same as rbPowador_CheckedChanged, storing bit 4.
    ''' </summary>
    Private Sub rbFronius_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFronius.CheckedChanged
        If CurrentStringInverterInConfig <> 0 Then Exit Sub
        If rbFronius.Checked Then
            StringInverterToSupportInLoadedFirmware = 4
            LoadEmbeddededFirmware(FormIsLoaded)
        End If
    End Sub

    ''' <summary>
    ''' Same as rbPowador_CheckedChanged, storing bit 8.
    ''' </summary>
    Private Sub rbSelectSun_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSelectSun.CheckedChanged
        If CurrentStringInverterInConfig <> 0 Then Exit Sub
        If rbSelectSun.Checked Then
            StringInverterToSupportInLoadedFirmware = 8
            LoadEmbeddededFirmware(FormIsLoaded)
        End If
    End Sub

#End Region

#Region "Actually programming SP_PRO"

    ''' <summary>
    ''' Runs the whole transfer from the Program button. It disables the controls and optionally
    ''' commissions the unit, then takes one of three paths: ZModem for ZModem-only firmware, a loop
    ''' over gateway IDs when several serials are known and advanced mode or send-to-all applies, or
    ''' a single-unit transfer of inverter then comms card. A failed step exits early and leaves
    ''' cleanup to the routine that failed.
    ''' </summary>
    Private Sub btnProgramSPPRO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProgramSPPRO.Click
        ' Snapshot of the four option checkboxes' Enabled states; they are restored at the end
        ' only when the connection is still busy downloading.
        Dim ACCWasEnabled, SPPROWasEnabled, SingleSendWasEnabled, SprayWasEnabled As Boolean

        ' And and AndAlso share precedence and group left to right, so this returns only when both
        ' update boxes are unchecked and the advanced label reads SWITCH_TO_BASIC.
        If chkUpdateACC.Checked = False And
           chkUpdateSPPRO.Checked = False AndAlso
           lblAdvanced.Text = SWITCH_TO_BASIC Then Exit Sub

        ' The simulate box is copied into Debug_DontActuallyWriteFirmware, which the programming
        ' routines read to insert pauses.
        Debug_DontActuallyWriteFirmware = chkSimulate.Checked
        If Debug_DontActuallyWriteFirmware = True Then chkSprayAndPray_CheckedChanged(Nothing, Nothing)
        '
        btnOpenSPPROFlashFile.Enabled = False
        rbOpenSPPROFlashEmbedded.Enabled = False
        gbStringInverterSupport.Enabled = False
        rbOpenSPPROFlashFile.Enabled = False
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        btnIdentify.Enabled = False
        btnProgramSPPRO.Enabled = False
        SPPROWasEnabled = chkUpdateSPPRO.Enabled
        ACCWasEnabled = chkUpdateACC.Enabled
        SingleSendWasEnabled = chkSendToAll.Enabled
        SprayWasEnabled = chkSprayAndPray.Enabled
        chkUpdateSPPRO.Enabled = False
        chkUpdateACC.Enabled = False
        chkSendToAll.Enabled = False
        chkSprayAndPray.Enabled = False
        lblAdvanced.Enabled = False
        btnResetInverterNow.Enabled = False
        btnResetInverterScheduled.Enabled = False
        ProgramFirmwareButtonWasPressed = True
        btnProgramZmodem.Enabled = False
        pbFirmwareProgress.Value = 0
        ' OperationsCount restarts at zero; the final cleanup runs only if it reaches
        ' OperationsQty.
        OperationsCount = 0
        '
        'If Inverter is not commissioned, commission it.
        '
        If AllowProgramSPPRO = True AndAlso
                CurrentVersionNumber < 813 AndAlso
                BinaryAsUShorts(2) >= 813 AndAlso
                ActualSP_PROIsCommissioned = TriBool.StateFalse Then
            ' Commissioning runs only when programming is allowed, the installed version is below
            ' 813, word 2 of the new image is 813 or more, and the unit reports as not
            ' commissioned. On failure the controls stay disabled and the handler leaves with the
            ' connection-lost status.
            lblFirmwareStatus.Text = "Commissioning SP PRO"
            If fnCommissionInverter() = False Then
                lblFirmwareStatus.Text = CONNECTION_LOST
                btnOpenSPPROFlashFile.Enabled = False
                rbOpenSPPROFlashEmbedded.Enabled = False
                rbOpenSPPROFlashFile.Enabled = False
                btnNext.Enabled = False
                btnPrevious.Enabled = False
                btnIdentify.Enabled = False
                btnProgramSPPRO.Enabled = False
                chkAutoReset.Enabled = False
                btnResetInverterNow.Enabled = False
                btnResetInverterScheduled.Enabled = False
                btnProgramZmodem.Enabled = False
                Exit Sub
            Else
                lblFirmwareStatus.Text = "Commissioning SP PRO succeeded"
                Application.DoEvents()
                System.Threading.Thread.Sleep(100)
            End If
        End If
        '
        'If connected to an early SP_PRO, (initial firmware), go straight to ZModem
        '
        If ConnectedToZmodemOnlyFirmware = True Then
            ' The ZModem-only path skips all block transfers: it releases the serial port, forces
            ' a reset, runs ZModem and then marks the main form disconnected.
            IsNowProgrammingByZmodem = True
            '
            lblFirmwareStatus.Text = "Releasing Port"
            fclsMain.subReleaseSerialComms()
            Application.DoEvents()
            System.Threading.Thread.Sleep(100)
            '
            Application.DoEvents()
            lblFirmwareStatus.Text = "Restarting"
            ForceReset()
            System.Threading.Thread.Sleep(100)
            '
            Application.DoEvents()
            lblFirmwareStatus.Text = "Invoking ZModem"
            ReflashWithZmodem()
            '
            btnClose.Text = "Close"
            fclsMain.ChangeConnectionStatus(enConnectionStatus.Disconnected)
            Exit Sub
        End If
        '
        'If the checkbox "Send to All" is checked, then set all appropriate arrays to True.
        '
        If chkSendToAll.Checked = True Then
            Dim i As Integer
            '
            If AllowProgramSPPRO = True And chkUpdateSPPRO.Checked = True Then
                ' Send-to-all marks every gateway ID as needing the update for each destination
                ' that is both allowed and ticked; the multi-ID loop below then handles them.
                If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO IsNot Nothing Then
                    For i = 0 To MultiPhaseListOfFirmwareNeedsUpdating_SPPRO.Length - 1
                        MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(i) = True
                    Next
                End If
            End If
            If AllowProgramACC = True And chkUpdateACC.Checked = True Then
                If MultiPhaseListOfFirmwareNeedsUpdating_ACC IsNot Nothing Then
                    For i = 0 To MultiPhaseListOfFirmwareNeedsUpdating_ACC.Length - 1
                        MultiPhaseListOfFirmwareNeedsUpdating_ACC(i) = True
                    Next
                End If
            End If
        End If
        '
        'Work out how many things we are going to have to do, for the progress bar.
        '
        OperationsQty = 0
        ' This first count is one per destination; the multi-ID path below recounts it per ID.
        If AllowProgramSPPRO = True And chkUpdateSPPRO.Checked = True Then OperationsQty += 1
        If AllowProgramACC = True And chkUpdateACC.Checked = True Then OperationsQty += 1
        '
        Dim Count As Integer
        ' Count is 1 only when more than one serial is known.
        If MultiPhaseListOfSerials IsNot Nothing AndAlso MultiPhaseListOfSerials.Length > 1 Then
            Count = 1
        Else
            Count = 0
        End If
        'Do this if and only if there are multiple inverters detected.
        'Or we are in advanced mode.
        If Count = 1 And (lblAdvanced.Text = SWITCH_TO_ADVANCED Or chkSendToAll.Checked = True) Then
            Dim b, SpromTarget As Integer
            'Calculate the amount of times we do operation.
            OperationsQty = 0
            ' In spray mode only IDs 0 and 1 are counted, matching the loop below, which visits
            ' only those two IDs in spray mode. Example: inverter flags True, True, True and comms
            ' card flags True, False, False give 4 without spray and 3 with it.
            If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO IsNot Nothing Then
                If chkSprayAndPray.Checked = True Then
                    For b = 0 To 1
                        If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(b) = True Then OperationsQty += 1
                    Next
                Else
                    'Work out true number of Transfers for individual processing.
                    For b1 As Int32 = 0 To MultiPhaseListOfFirmwareNeedsUpdating_SPPRO.Length - 1
                        If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(b1) = True Then OperationsQty += 1
                    Next
                End If
            End If
            If MultiPhaseListOfFirmwareNeedsUpdating_ACC IsNot Nothing Then
                If chkSprayAndPray.Checked = True Then
                    For b = 0 To 1
                        If MultiPhaseListOfFirmwareNeedsUpdating_ACC(b) = True Then OperationsQty += 1
                    Next
                Else
                    'Work out true number of Transfers for individual processing.
                    For b2 As Int32 = 0 To MultiPhaseListOfFirmwareNeedsUpdating_ACC.Length - 1
                        If MultiPhaseListOfFirmwareNeedsUpdating_ACC(b2) = True Then OperationsQty += 1
                    Next
                End If
            End If
            '
            If OperationsQty > 0 Then pbFirmwareProgress.Step = 2 / OperationsQty
            '
            tmrKeepCommsAliveTimer.Enabled = False
            ' The keep-alive timer is stopped, and one full timer interval is waited out before
            ' the first transfer starts.
            WaitAWhile(tmrKeepCommsAliveTimer.Interval, False)
            '
            SpromTarget = MultiPhaseListOfSerials.Length - 1
            ' In spray mode the loop stops at ID 1; the remaining IDs are verified one by one
            ' afterwards.
            If MultiPhaseSprayAndPray = True Then
                SpromTarget = 1
            End If
            ' For each ID needing an update, the destination is switched, its configuration reread
            ' and matching firmware reloaded before programming, so each unit gets the image that
            ' fits its own configuration. Any failure exits the whole handler.
            For SpromID As Integer = 0 To SpromTarget
                If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(SpromID) = True Then
                    ChangeDestinationSPProByID(SpromID, False)
                    'Confirm settings from destination inverter.
                    GetSPPROConfigurationDetails()
                    'And load the firmware that matches the inverter.
                    ReloadTheRightFirmware()
                    '
                    btnNext.Enabled = False
                    btnPrevious.Enabled = False
                    btnIdentify.Enabled = False
                    btnProgramSPPRO.Enabled = False
                    '
                    If FullyProgramOneSPPRO() = False Then
                        Exit Sub
                    End If
                    ' In spray mode the stored version for ID 1 is left to the verification loop
                    ' below, which writes it after its check passes.
                    If MultiPhaseSprayAndPray = False Or SpromID <> 1 Then
                        UpdateStoredSoftwareVersion(0)
                    End If
                End If
                If MultiPhaseListOfFirmwareNeedsUpdating_ACC(SpromID) = True Then
                    ChangeDestinationSPProByID(SpromID, False)
                    'Confirm settings from destination inverter.
                    GetSPPROConfigurationDetails()
                    'And load the firmware that matches the inverter.
                    ReloadTheRightFirmware()
                    '
                    btnProgramSPPRO.Enabled = False
                    If FullyProgramOneACC() = False Then
                        Exit Sub
                    End If
                    If MultiPhaseSprayAndPray = False Or SpromID <> 1 Then
                        UpdateStoredSoftwareVersion(1)
                    End If
                End If
            Next
            ' After a spray transfer, each inverter from ID 1 up is checked on its own with
            ' MultiPhaseSprayAndPray turned off. It is turned back on before leaving this loop.
            If chkSprayAndPray.Checked = True Then
                ' Verification runs with MultiPhaseSprayAndPray off, so each ID from 1 up is
                ' switched to and checked on its own. The flag is set back to True on every way
                ' out of this block, including the early failure exits.
                lblFirmwareStatus.Text = "Starting individual verification..."
                WaitAWhile(2000, False)
                'Loading individual confirm values in preparation for single inverter code.
                Dim ID As Integer
                MultiPhaseSprayAndPray = False
                For ID = 1 To MultiPhaseListOfSerials.Length - 1
                    If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(ID) = True Then
                        ChangeDestinationSPProByID(ID, True)
                        GetSPPROConfigurationDetails()
                        UpdateIndexButtonsAndDisplay()
                        ' A failed check exits the handler without the final cleanup.
                        If CheckForFullyProgrammedFlash(0, True) = False Then
                            'Update of stored software version already handled at end of section in the check routine
                            MultiPhaseSprayAndPray = True
                            Exit Sub
                        Else
                            UpdateStoredSoftwareVersion(0)
                        End If
                    End If
                    If MultiPhaseListOfFirmwareNeedsUpdating_ACC(ID) = True Then
                        ChangeDestinationSPProByID(ID, True)
                        GetSPPROConfigurationDetails()
                        UpdateIndexButtonsAndDisplay()
                        If CheckForFullyProgrammedFlash(1, True) = False Then
                            'Update of stored software version already handled at end of section in the check routine
                            MultiPhaseSprayAndPray = True
                            Exit Sub
                        Else
                            UpdateStoredSoftwareVersion(1)
                        End If
                    End If
                Next
                MultiPhaseSprayAndPray = True
            End If
            '
        Else
            'From here on throughout this sub is for single inverters only but can work for sendtoall in which
            'case we simply invoke MultiPhase by setting all firmware required to update in MultiPhase arrays
            If OperationsQty > 0 Then pbFirmwareProgress.Step = 2 / OperationsQty
            ' Single-unit path: the inverter is programmed first with the keep-alive timer
            ' stopped, then the comms card; the stored version is written after each success.
            If AllowProgramSPPRO = True And chkUpdateSPPRO.Checked = True Then
                tmrKeepCommsAliveTimer.Enabled = False
                WaitAWhile(tmrKeepCommsAliveTimer.Interval, False)
                '
                If FullyProgramOneSPPRO() = False Then
                    Exit Sub
                Else
                    UpdateStoredSoftwareVersion(0)
                End If
            End If
            ' If a transfer left the connection in any state other than busy downloading, the
            ' comms card step and all later steps are skipped.
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then Exit Sub
            If AllowProgramACC = True And chkUpdateACC.Checked = True Then
                lblTransferPercent.Text = ""
                '
                If FullyProgramOneACC() = False Then
                    Exit Sub
                Else
                    UpdateStoredSoftwareVersion(1)
                End If
            End If
        End If
        '
        'All Finished, Do clean up
        '
        If OperationsCount = OperationsQty Then

            ' Controls, keep-alive and the Close caption come back only when every counted
            ' operation completed, as tracked by OperationsCount.
            EnableProgrammingAndReset(True)
            '
            tmrKeepCommsAliveTimer.Enabled = True
            btnClose.Text = "Close"
            lblFirmwareStatus.Text &= "  Proceed with Step 3."
        End If
        '
        If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
            Application.DoEvents() ' Unsure why we are doing a doevents. Applied here for safety.
            Exit Sub
        End If
        ' Checkbox states are restored only while still connected and busy downloading; auto reset
        ' then calls the reset-now handler directly.
        chkUpdateSPPRO.Enabled = SPPROWasEnabled
        chkUpdateACC.Enabled = ACCWasEnabled
        chkSendToAll.Enabled = SingleSendWasEnabled
        chkSprayAndPray.Enabled = SprayWasEnabled
        If chkAutoReset.Checked = True Then
            btnResetInverterNow_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Programs destination 0: compares flash, erases only when needed, writes from the resume
    ''' point, waits for spray targets, optionally verifies, then flags the new firmware as awaiting
    ''' install. Returns False on any failure after setting the status text.
    ''' </summary>
    Function FullyProgramOneSPPRO() As Boolean
        ' Run an idenify cycle before erasing the SP_PRO’s program memory.
        '
        If RAndDModeEnabled = True Then
            IdentifyFrontPanelLeds(20000)
        End If
        '
        Dim FirmwareSendStatus As Integer
        ' CompareFlash runs with True first and, only if that result is not negative, again with
        ' False. A final result of zero or less erases the flash and writes from 0; a positive
        ' result skips the erase and goes to WriteFlash unchanged. Both branches step the progress
        ' bar twice, so it advances equally either way.
        FirmwareSendStatus = CompareFlash(FirmwareDestination.SPPRO, True)
        '
        If FirmwareSendStatus >= 0 Then
            FirmwareSendStatus = CompareFlash(FirmwareDestination.SPPRO, False)
        End If
        '
        If FirmwareSendStatus <= 0 Then 'Block does not exist on inverter
            '
            FirmwareSendStatus = 0 'Blank all the global flash before we start
            '
            pbFirmwareProgress.PerformStep()
            pbFirmwareProgress.PerformStep()
            '
            If BlankFlash(0) = False Then
                ' A failed erase re-enables the controls and keep-alive timer, unlike a failed
                ' write below, which leaves the controls disabled.
                lblFirmwareStatus.Text = "SP PRO Flash Blank failed"
                EnableProgrammingAndReset(True)
                '
                tmrKeepCommsAliveTimer.Enabled = True
                btnClose.Text = "Close"
                Return False
            End If
        Else
            pbFirmwareProgress.PerformStep()
            pbFirmwareProgress.PerformStep()
            Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
        End If
        '
        If Debug_DontActuallyWriteFirmware = True Then
            WaitAWhile(500, False)
        End If
        '
        'To maximise speed we send the blocks in a loop until such time as an NAK or a reset is received.
        If WriteFlash(0, FirmwareSendStatus) = False Then
            ' A failed write is treated as a lost connection, and EnableProgrammingAndReset(False)
            ' keeps every control disabled.
            lblFirmwareStatus.Text = CONNECTION_LOST
            EnableProgrammingAndReset(False)
            Return False
        End If
        '
        'If we are simulating only then wait a short while to allow for the two-stage progress bar to be shown
        If Debug_DontActuallyWriteFirmware = True Then
            WaitAWhile(500, False)
        End If
        ' Spray targets get up to 2000 to finish before verification starts.
        WaitForSprayAndPrayTargetsToComplete(2000)
        '
        'Actually a partial check. Just checks that the last frame is correct, but in doing so,
        'if showing commands, will request and display the entire flash.
        If chkDoNotVerify.Checked = True Then
        Else
            ' Destination 0 is verified unless the do-not-verify box is ticked.
            If CheckForFullyProgrammedFlash(0, False) = False Then
                lblFirmwareStatus.Text = "SP PROFirmware Transfer Failed Integrity Check"
                EnableProgrammingAndReset(True)
                '
                tmrKeepCommsAliveTimer.Enabled = True
                btnClose.Text = "Close"
                Return False
            End If
        End If
        '
        pbFirmwareProgress.Value = Min(pbFirmwareProgress.Maximum, CInt(OperationsCount / OperationsQty * 100))
        ' The bar value above is OperationsCount as a percentage of OperationsQty, capped at the
        ' bar maximum; for example, 1 of 2 operations gives 50. OperationsQty must be above zero
        ' when this runs.
        Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
        lblFirmwareStatus.Text = "Firmware Transferred to SP PRO."
        '
        MustWaitToInstallFirmwareForSPPRO = True
        '
        Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
        '
        Return True
    End Function


    ''' <summary>
    ''' Programs the comms card, destination 1. Unlike the inverter routine, it turns the keep-alive
    ''' timer on, erases only when CheckForBlankFlash reports non-blank flash, and always writes
    ''' from 0.
    ''' </summary>
    Function FullyProgramOneACC() As Boolean
        ' Blank the comms card
        tmrKeepCommsAliveTimer.Enabled = True
        ' When the flash is already blank, the erase is skipped and the bar is stepped twice here
        ' instead.
        If CheckForBlankFlash(1) = False Then
            If BlankFlash(1) = False Then
                lblFirmwareStatus.Text = "Comms Card Flash Blank failed"
                EnableProgrammingAndReset(True)
                btnClose.Text = "Close"
                Return False
            End If
        Else
            pbFirmwareProgress.PerformStep()
            pbFirmwareProgress.PerformStep()
            Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
        End If
        '
        If Debug_DontActuallyWriteFirmware = True Then
            WaitAWhile(500, False)
        End If
        '
        'To maximise speed we send the blocks in a loop until such time as an NAK or a reset is received.
        If WriteFlash(1, 0) = False Then
            ' Same failure handling as the inverter write: connection lost, controls left
            ' disabled.
            lblFirmwareStatus.Text = CONNECTION_LOST
            EnableProgrammingAndReset(False)
            Return False
        End If
        '
        'If we are simulating only then wait a short while to allow for the two-stage progress bar to be shown
        If Debug_DontActuallyWriteFirmware = True Then
            WaitAWhile(500, False)
        End If
        WaitForSprayAndPrayTargetsToComplete(2000)
        '
        'Actually a partial check. Just checks that the last frame is correct, but in doing so,
        'if showing commands, will request and display the entire flash.
        If chkDoNotVerify.Checked = True Then
        Else
            If CheckForFullyProgrammedFlash(1, False) = False Then
                lblFirmwareStatus.Text = "Comms Card Firmware Transfer Failed Integrity Check"
                EnableProgrammingAndReset(True)
                btnClose.Text = "Close"
                Return False
            End If
        End If
        ' Same capped percentage as in the inverter routine.
        pbFirmwareProgress.Value = Min(pbFirmwareProgress.Maximum, CInt(OperationsCount / OperationsQty * 100))
        Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
        '
        If Debug_DontActuallyWriteFirmware = True Then
            WaitAWhile(500, False)
        End If
        lblFirmwareStatus.Text = "Firmware Transferred to Comms Card."
        ' Flags that the comms card firmware is awaiting install.
        MustWaitToInstallFirmwareForACC = True
        Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
        Return True
        '
    End Function

    ''' <summary>
    ''' Writes word 2 of the new image back to the connected unit as its stored version and clears
    ''' the needs-updating flag for the current gateway ID, so later loops skip that ID. Nothing is
    ''' written when the memory map version is below 20; a Target other than 0 or 1 only pumps
    ''' messages.
    ''' </summary>
    Sub UpdateStoredSoftwareVersion(ByVal Target As UShort)
        'Updating VersionNumber stored in ICS
        If InvertermInverterMemoryMapVersionNumber < 20 Then Exit Sub
        '
        Select Case Target
            Case 0  '0 = SP_PRO,  1 = ACC
                ' The write is queued at the end of TXBuffer rather than sent here.
                TXBuffer.AddWriteRequestToEnd(&HA3F5, New UShort() {BinaryAsUShorts(2)}, enFrom.Write_FirmwareUpdate_StoredSoftware)
                ' The current gateway ID indexes the list, so ChangeDestinationSPProByID must
                ' already have selected the right ID when this is called.
                If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO IsNot Nothing Then MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(CInt(CurrentMultiPhaseSplinkGatewayID)) = False
            Case 1  '0 = SP_PRO,  1 = ACC
                TXBuffer.AddWriteRequestToEnd(&HA01C, New UShort() {AccBinaryAsUshorts(2)}, enFrom.Write_FirmwareUpdate_StoredSoftware)
                If MultiPhaseListOfFirmwareNeedsUpdating_ACC IsNot Nothing Then MultiPhaseListOfFirmwareNeedsUpdating_ACC(CInt(CurrentMultiPhaseSplinkGatewayID)) = False
        End Select
        Application.DoEvents()          ' Unsure why we are doing a doevents. Applied here for safety.
    End Sub

    ''' <summary>
    ''' Reflashes through the external ZModem library. It checks that the DLL exists beside the
    ''' executable and disables every programming control. It then releases the port, resets the
    ''' unit and runs ZModem, and finishes with the main form's disconnect cleanup.
    ''' </summary>
    Private Sub btnProgramZmodem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProgramZmodem.Click
        '
        If File.Exists(Path.Combine(Application.StartupPath, Zmodem_dll)) = False Then
            MessageBox.Show("ZModem.dll is missing." & vbCrLf & "Please reinstall SP LINK.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        '
        btnOpenSPPROFlashFile.Enabled = False
        rbOpenSPPROFlashEmbedded.Enabled = False
        rbOpenSPPROFlashFile.Enabled = False
        gbStringInverterSupport.Enabled = False
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        btnIdentify.Enabled = False
        btnProgramSPPRO.Enabled = False
        lblAdvanced.Enabled = False
        chkAutoReset.Enabled = False
        btnProgramZmodem.Enabled = False
        btnResetInverterNow.Enabled = False
        btnResetInverterScheduled.Enabled = False
        ProgramFirmwareButtonWasPressed = True
        pbFirmwareProgress.Value = 0
        lblTransferPercent.Text = ""
        '
        IsNowProgrammingByZmodem = True
        '
        lblFirmwareStatus.Text = "Releasing Port"
        ' Order matters here: the port is released through fclsMain before the reset and before
        ' ZModem runs, and the DoEvents calls and short sleeps let the status label repaint
        ' between steps.
        fclsMain.subReleaseSerialComms()
        Application.DoEvents()
        System.Threading.Thread.Sleep(100)
        '
        Application.DoEvents()
        lblFirmwareStatus.Text = "Restarting"
        '
        ForceReset()
        Application.DoEvents()
        System.Threading.Thread.Sleep(100)
        '
        Application.DoEvents()
        lblFirmwareStatus.Text = "Invoking ZModem"
        '
        ReflashWithZmodem()
        '
        fclsMain.subCleanUpSerialDisconnect()
    End Sub

    ''' <summary>
    ''' Sets all programming and reset controls to one state. Previous and Next also need a
    ''' neighbour: with 3 serials and gateway ID 2, Previous is enabled but Next is not, because 3
    ''' &lt; 3 fails. AndAlso stops Length from being read when the serial list is Nothing. The
    ''' ZModem button is reconsidered only when enabling.
    ''' </summary>
    Private Sub EnableProgrammingAndReset(ByVal IsEnabled As Boolean)
        btnOpenSPPROFlashFile.Enabled = IsEnabled
        rbOpenSPPROFlashEmbedded.Enabled = IsEnabled
        gbStringInverterSupport.Enabled = IsEnabled
        rbOpenSPPROFlashFile.Enabled = IsEnabled
        btnPrevious.Enabled = IsEnabled And (CurrentMultiPhaseSplinkGatewayID + 1 > 1)
        btnNext.Enabled = IsEnabled And MultiPhaseListOfSerials IsNot Nothing AndAlso CurrentMultiPhaseSplinkGatewayID + 1 < MultiPhaseListOfSerials.Length
        btnIdentify.Enabled = IsEnabled
        btnProgramSPPRO.Enabled = IsEnabled
        chkAutoReset.Enabled = IsEnabled
        btnResetInverterNow.Enabled = IsEnabled
        btnResetInverterScheduled.Enabled = IsEnabled
        If IsEnabled = True Then Me.EnableZmodemIfAllowed()
    End Sub

#End Region

End Class
