Partial Public Class fclsFirmwareUpdate
    Inherits System.Windows.Forms.Form


	Private Sub fclsFirmwareUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'Read the current device and select the appropriate firmware


		lblFirmwareFileName.Text = ""
		lblFirmwareStatus.Text = ""
		ConnectedToZmodemOnlyFirmware = False
		ProgramFirmwareButtonWasPressed = False
		IsNowProgrammingByZmodem = False
		CurrentVersionNumber = 0	'If this remains zero, then check this
		CurrentVersionBuildDate = ""
        StringInverterToSupportInLoadedFirmware = 4 '4 and 0 work the same so both can be used, default to 4 
		MustUpdateFirmware = False
		CurrentStringInverterInConfig = 0

		Me.Text = "SP PRO Firmware Update"
		btnResetInverterNow.Text = RESET_TEXT
		btnResetInverterScheduled.Text = EnableResetScheduleText

        gbOldFirmwareDetails.Text = "Current SP PRO Firmware Information"
		chkAutoReset.Text = "Automatically restart SP PRO if firmware update is successful"
        lblEmbeddedSisLocked.Text = "Selection is defined by current SP PRO configuration"
        chkUpdateSPPRO.Text = "Update SP PRO"
		chkUpdateACC.Text = "Update Comms Card"
		lblFirmwareStep2.Text = "Step 2: Program SP PRO"
		lblFirmwareStep3.Text = "Step 3: Restart SP PRO for Firmware to take effect"


		Call ClearOldFirmwareDetailsFromScreen()
		Call ClearNewFirmwareDetailsFromScreen()

		pbFirmwareProgress.Value = 0
		pbFirmwareProgress.Step = 4
		lblTransferPercent.Text = ""

		btnProgramZmodem.Enabled = False
		btnProgramZmodem.Visible = RAndDModeEnabled
		chkSimulate.Visible = RAndDModeEnabled
		chkDoNotVerify.Visible = RAndDModeEnabled
		btnResetJustOneNow.Visible = RAndDModeEnabled
		btnResetAccNow_RD_ONLY.Visible = RAndDModeEnabled
		chkSprayAndPray.Visible = RAndDModeEnabled

		fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

		'We know at this point that we have already ACCs read, and a cofig database
        'Decide which phase is connected.
        If FormIsLoaded = False And Not (MultiPhaseListOfSerials Is Nothing) AndAlso MultiPhaseListOfSerials.Length > 1 Then
            ' A call with both arguments Nothing skips the gateway switch.
            If sender Is Nothing And e Is Nothing Then
                'Do nothing
            Else
                'A multiphase option was selected from the dropdown, the rest of 
                'the code wasn't executed
                If CurrentMultiPhaseSplinkGatewayID > 0 Then
                    ' Kept so closing the form can switch back to this gateway.
                    MultiPhaseGatewayIdOnFormLoad = CurrentMultiPhaseSplinkGatewayID
                    ChangeDestinationSPProByID(0, False)
                    TXBuffer.Open = True
                End If
                Call UpdateIndexButtonsAndDisplay()
            End If
        End If
        Call GetSPPROConfigurationDetails()
		btnProgramSPPRO.Enabled = False
		chkAutoReset.Enabled = False
		btnProgramZmodem.Enabled = False

		lblFirmwareStatus.Text = ""

		' Units below version 153 accept only Zmodem programming. CurrentVersionNumber was reset
		' to 0, so if the configuration read does not set it, the Zmodem path is taken.
		If CurrentVersionNumber < 153 Then		  'Prior to 1.53 Only ZModem allowed
			ConnectedToZmodemOnlyFirmware = True
		Else
			rbOpenSPPROFlashEmbedded.Enabled = True
			ReadyToLoadEmbeddedFW = True
			rbOpenSPPROFlashFile.Enabled = True
			lblFirmwareStep3.Visible = True
			btnResetInverterNow.Visible = True
			lblFirmwareResetTime.Visible = True
			lblFirmwareResetTimeRange.Visible = True
			dtpFirmwareResetTime.Visible = True
			btnResetInverterScheduled.Visible = True
			lblTransferPercent.Visible = True
			lblStep3Or.Visible = True
		End If

		If ConnectedToZmodemOnlyFirmware = False Then
			btnProgramSPPRO.Text = PROGRAM_TEXT_ADVANCED
		Else
			btnProgramSPPRO.Text = ZMODEM_PROGRAM_TEXT
		End If

		' Ticks every 100 ms while the form is open and is stopped on closing.
		tmrKeepCommsAliveTimer.Interval = 100
		tmrKeepCommsAliveTimer.Enabled = True

		' The first load picks the mode from the firmware and R&D setting. Later loads keep the
		' mode on screen. The link reading SWITCH_TO_BASIC means advanced mode is showing.
		If FormIsLoaded = False Then
			If ConnectedToZmodemOnlyFirmware = True Then
				Call SwitchToZmodem()
			ElseIf RAndDModeEnabled = True Then
				Call SwitchToAdvanced()
			Else
				Call SwitchToBasic()
			End If
		Else
			If lblAdvanced.Text = SWITCH_TO_BASIC Then
				Call SwitchToAdvanced()
			Else
				Call SwitchToBasic()
			End If
		End If
		' Set last so the first-load branches above run only once.
		FormIsLoaded = True

	End Sub


	Private Sub fclsFirmwareUpdate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		SlowDownPacingWithModemAndFirmwareUpdate = False
		If ConnectionStatus = enConnectionStatus.Disconnected Then
            Call ReloadAConfigThatWasChangedDueToIncompatibility()
		End If
		' Only when still connected: switch back to the gateway used on opening and leave the
		' busy-downloading status.
		If ConnectionStatus <> enConnectionStatus.Disconnected Then
			MultiPhaseSprayAndPray = False
			If ChangeDestinationSPProByID(MultiPhaseGatewayIdOnFormLoad, True) Then
				' Queued only if the switch back succeeded.
				TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
			End If
			TXBuffer.Open = True
			fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
		End If
		If ConnectedToZmodemOnlyFirmware = True And ProgramFirmwareButtonWasPressed = True Then
			'Allows us to try again with SIS Programming
			Call fclsMain.subCleanUpSerialDisconnect()
		End If

		tmrKeepCommsAliveTimer.Enabled = False

		System.Windows.Forms.Application.DoEvents()
		
		StopReadingNetwork = False

	End Sub


    Private Sub rbOpenSPPROFlashFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOpenSPPROFlashFile.CheckedChanged
		If rbOpenSPPROFlashFile.Checked = True Then
			Call ClearNewFirmwareDetailsFromScreen()
			lblFirmwareStatus.Text = "No File Selected"
		End If
    End Sub

    Private Sub btnOpenSPPROFlashFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenSPPROFlashFile.Click
		'DO NOT REMOVE. Used when they choose from file rather than embedded resource
		'1. If successfully read from file, Confirm the CRC 32.
		'2. If CRC fails, Return that, and do not offer software reset option.
		'Should only attempt to program firmware if the serial number matches
		'Must programatically read the radio button. Once checked, the checked handlers take over
		rbOpenSPPROFlashFile.Checked = True
		' Cleared so the button always opens the dialog, even with send-to-all checked.
		FirmwareFileAndPath = Nothing
		Call OpenFlashFile(False)

    End Sub

	''' <summary>
	''' SuppressPopups is passed on to CheckFirmwareDetailsMatchInverter. Leaves the image in
	''' BinaryAsUShorts or AccBinaryAsUshorts only if the size, CRC and destination checks pass.
	''' </summary>
	Private Sub OpenFlashFile(ByVal SuppressPopups As Boolean)

		'This is easy
		Dim OFD As New OpenFileDialog
		Dim StreamOFD As System.IO.FileStream = Nothing
		Dim BinaryOFD As System.IO.BinaryReader = Nothing
		Dim FileLen1 As System.IO.FileInfo
		Dim CancelOpenFlashFileDueToFileAccessError As Boolean

		CancelOpenFlashFileDueToFileAccessError = False

        If Me.chkSendToAll.Checked = False Or Me.chkSendToAll.Visible = False Then
            FirmwareFileAndPath = Nothing
        End If
        Call ClearNewFirmwareDetailsFromScreen()

		If CurrentSiteFileNameAndLoc <> "" Then
			OFD.InitialDirectory = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc)
		ElseIf CurrentSiteFolderRootDirectory <> "" Then
			OFD.InitialDirectory = CurrentSiteFolderRootDirectory
		Else
			OFD.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
		End If

		OFD.InitialDirectory = Application.StartupPath & "\Resources"
		OFD.Title = "Please Select A Firmware File To Load"
		OFD.Filter = "SP LINK Firmware Files (*.bin)|*.bin" 'Files will be *.bin, as *.hex corresponds to unicontroller programming mode, however, sounds as if they cannot
		OFD.FilterIndex = 1
		OFD.FileName = ""

		FirmwareIsLoadedFromFile = True

		' Send-to-all reuses the path already held, so the same file goes to each phase without a
		' dialog. A path of Nothing compares equal to "", so the dialog is shown.
		If Me.chkSendToAll.Checked = False Or FirmwareFileAndPath = "" Then
			If OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then '!Exit subroutine if user selects cancel.
				Me.lblFirmwareStatus.Text = "No File Selected"
                ' Unchecked on cancel so the next call cannot reuse a path that was never chosen.
                Me.chkSendToAll.Checked = False
                OFD.Dispose()
				Exit Sub
			End If

			FirmwareFileAndPath = OFD.FileName
			OFD.Dispose()
		End If
        '!Verify File Length

        FileLen1 = New System.IO.FileInfo(FirmwareFileAndPath)


		' Only the two image sizes are accepted, and the length is checked before anything is
		' read.
		If FileLen1.Length = 262400 Or FileLen1.Length = 254976 Then
			'262,400 or 254,976 bytes? OK
		Else
			'INVALID FILE LENGTH
			lblFirmwareStatus.Text = ERROR_FAILED_LENGTH
			Exit Sub
		End If

        '!Begin Verifying Correct File Type...


        Try
            StreamOFD = New System.IO.FileStream(FirmwareFileAndPath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            BinaryOFD = New System.IO.BinaryReader(StreamOFD)

            FirmwareBinary = BinaryOFD.ReadBytes(FileLen1.Length)
        Catch ex As Exception
            Call ClearNewFirmwareDetailsFromScreen()
            MsgBox("The file cannot be opened")

            lblFirmwareStatus.Text = "File is in use by another program"
            CancelOpenFlashFileDueToFileAccessError = True

        Finally
            If StreamOFD IsNot Nothing Then StreamOFD.Close()
            If BinaryOFD IsNot Nothing Then BinaryOFD.Close()
        End Try

		' The status label already explains the read failure.
		If CancelOpenFlashFileDueToFileAccessError = True Then Exit Sub

		'!End Verifying Correct File Type...

		FirmwareIsLoadedFromFile = True
		rbOpenSPPROFlashFile.Checked = True
        lblFirmwareFileName.Text = GetTruncatedFilename(FirmwareFileAndPath, 55, False)

        ' Each pair of bytes becomes one word, low byte first: bytes 34h, 12h give 1234h. Word n
        ' is bytes 2n and 2n+1.
        LoadedBinaryAsUShorts = fnConvertByteArrayToUShortArray_LittleEndian(FirmwareBinary)

		' The first two 16-bit words (bytes 0 to 3) hold a checksum that must equal the CRC32
		' computed over the whole byte array; any other file stops here with the CRC error.
		If LoadedBinaryAsUShorts IsNot Nothing AndAlso (fnConvert2UShortsInto1Uint(LoadedBinaryAsUShorts(0), LoadedBinaryAsUShorts(1)) = BitConverter.ToUInt32(BitConverter.GetBytes(GetCRC32(FirmwareBinary)), 0)) Then

            Call UpdateNewFirmwareDetailsToScreen(LoadedBinaryAsUShorts)
			Me.Refresh()

            ' Word 8 (bytes 16 and 17) names the destination: 0 is SP PRO and must be 262400
            ' bytes, 1 is Comms Card and must be 254976 bytes. Either length passed the first
            ' check, so each case checks its own size again.
            Select Case LoadedBinaryAsUShorts(8)
                Case 0
                    If FileLen1.Length = 262400 Then
						lblFirmwareStatus.Text = "Firmware loaded. Ready to send to SP PRO."
                        ' Only one target image is held at a time. Loading an SP PRO image drops
                        ' any card image, and case 1 does the reverse.
                        BinaryAsUShorts = LoadedBinaryAsUShorts
                        AccBinaryAsUshorts = Nothing
                        Call CheckFirmwareDetailsMatchInverter(SuppressPopups)
					Else
						lblFirmwareStatus.Text = ERROR_FAILED_LENGTH
                    End If
                Case 1
                    'ACC CHECK
                    If FileLen1.Length = 254976 Then
                        AccBinaryAsUshorts = LoadedBinaryAsUShorts
                        BinaryAsUShorts = Nothing
                        Call CheckFirmwareDetailsMatchInverter(SuppressPopups)
                        ' A card image is loaded even with no card fitted, but the status tells
                        ' the user it cannot be sent.
                        If InverterCommsCardAttached = 0 Then
							lblFirmwareStatus.Text = "Comms Card not present. Firmware cannot be sent to SP PRO."
                        Else
							lblFirmwareStatus.Text = "Firmware loaded. Ready to send to Comms Card."
                        End If
                    Else
                        lblFirmwareStatus.Text = ERROR_FAILED_LENGTH
                    End If

                Case Else
                    'The file is a valid SP Pro file, but we do not have information about the serial number of the inverter this firmware is suitable for
                    lblFirmwareStatus.Text = "ERROR: Firmware file has unknown destination index."
            End Select
            ' Send-to-all is offered only in R&D advanced mode with a multiphase serial list and
            ' something programmable. It is enabled only for more than one unit.
            If (AllowProgramSPPRO = True Or AllowProgramACC = True) And lblAdvanced.Text = SWITCH_TO_BASIC And RAndDModeEnabled = True And Not (MultiPhaseListOfSerials Is Nothing) Then
                Me.chkSendToAll.Visible = True
                'Do not enable if we don't know which version we are going to yet . . . Do not enable if we have less than one version.
                If MultiPhaseListOfSerials.Length > 1 Then
                    chkSendToAll.Enabled = rbOpenSPPROFlashFile.Enabled
                Else
                    chkSendToAll.Enabled = False
                    chkSendToAll.Checked = False
                End If

            End If


        Else

			lblFirmwareStatus.Text = ERROR_FAILED_CRC32

		End If

	End Sub
	''' <summary>
	''' Lists embedded images whose names contain "g3usingbios" as SP PRO firmware, and one
	''' containing "acc.bin" as the Comms Card image.
	''' </summary>
	Private Sub LoadEmbeddedFirmwareResourceNames()
		Dim ARN As System.Reflection.Assembly

		Dim StreamOFD As System.IO.FileStream = Nothing
		Dim BinaryOFD As System.IO.BinaryReader = Nothing

		Dim CancelOpenFlashFileDueToFileAccessError As Boolean
		CancelOpenFlashFileDueToFileAccessError = False
		' We will get the list of all resources AND run in the list of resources to select the correct file
		ARN = System.Reflection.Assembly.GetExecutingAssembly

		For Each Resource As String In ARN.GetManifestResourceNames
			If Resource.ToLower.Contains("g3usingbios") Then
				' it is one of the real firmware images
				If AllBiosResourceNames Is Nothing Then
					ReDim AllBiosResourceNames(0)
				Else
					' Grows the list by one slot for each matching name, keeping earlier entries.
					ReDim Preserve AllBiosResourceNames(AllBiosResourceNames.Length)
				End If
				AllBiosResourceNames(AllBiosResourceNames.Length - 1) = Resource
			End If

			If Resource.ToLower.Contains("acc.bin") Then
				' If several names contain "acc.bin", the last one listed is used.
				AccBiosResourceName = Resource
			End If
		Next Resource
		If AllBiosResourceNames IsNot Nothing Then
			For Each Resource As String In AllBiosResourceNames
				Dim biosversion As UShort
				' Ignoring the HIGH 16 numbers, parse the LOW 16
				biosversion = Val(Mid(Resource, 20))
			Next Resource
		End If

	End Sub
	''' <summary>
	''' Returns header word 2 of the first embedded SP PRO image matching the SIS target, and leaves
	''' its bytes in FirmwareBinary. A return of 0 means nothing usable was found.
	''' </summary>
	Private Function FindAnEmbeddedFirmwareVersionToMatchSIS(ByVal Target_SIS_Value As UShort) As UShort
		If AllBiosResourceNames Is Nothing Then LoadEmbeddedFirmwareResourceNames()
		If AllBiosResourceNames Is Nothing Then Return 0

		Dim PRO_ResourceName As String = Nothing
		Dim StreamOFD As System.IO.FileStream = Nothing
		Dim BinaryOFD As System.IO.BinaryReader = Nothing

		Dim ARN As System.Reflection.Assembly
		ARN = System.Reflection.Assembly.GetExecutingAssembly
		' Now, we will run through the list of related resources to find the one that matches our flasg
		Dim M As IO.Stream
		Dim CancelOpenFlashFileDueToFileAccessError As Boolean

		CancelOpenFlashFileDueToFileAccessError = False

		Dim VersionNumber As UShort
		Dim LoadedBinaryAsUShorts() As UShort = Nothing

		For Each Resource As String In AllBiosResourceNames
			' Ignoring the HIGH 16 numbers, parse the LOW 16
			VersionNumber = Val(Mid(Resource, 20))

			' A target of 0 is treated as 4, since both mean the same configuration.
			If Target_SIS_Value = 0 Then
				Target_SIS_Value = &H4
			End If
			' Val reads the leading number from character 20 of the resource name. It is used as a
			' bit mask against the target, and the first overlapping name wins. With target 4, a
			' name number of 6 matches because 6 And 4 = 4.
			If (CInt(Val(Mid(Resource, 20))) And Target_SIS_Value) > 0 Then
				PRO_ResourceName = Resource
				Exit For
			End If
		Next Resource

		If PRO_ResourceName Is Nothing Then
			rbOpenSPPROFlashEmbedded.Enabled = False
			rbOpenSPPROFlashEmbedded.Text = "No included SP PRO firmware found to match configuration."
			rbOpenSPPROFlashFile.Select()
			Return 0
		End If

		M = ARN.GetManifestResourceStream(PRO_ResourceName)
		' Only an embedded image of exactly the SP PRO size is read.
		If M.Length <> 262400 Then Return 0

		Try
			BinaryOFD = New System.IO.BinaryReader(M)
			FirmwareBinary = BinaryOFD.ReadBytes(M.Length)
		Catch ex As Exception
			Call ClearNewFirmwareDetailsFromScreen()

			lblFirmwareStatus.Text = "Included SP PRO firmware cannot be accessed"
			CancelOpenFlashFileDueToFileAccessError = True

		Finally
			If StreamOFD IsNot Nothing Then StreamOFD.Close()
			If BinaryOFD IsNot Nothing Then BinaryOFD.Close()
		End Try

		If CancelOpenFlashFileDueToFileAccessError = True Then Return 0

		LoadedBinaryAsUShorts = fnConvertByteArrayToUShortArray_LittleEndian(FirmwareBinary)
		If (fnConvert2UShortsInto1Uint(LoadedBinaryAsUShorts(0), LoadedBinaryAsUShorts(1)) = BitConverter.ToUInt32(BitConverter.GetBytes(GetCRC32(FirmwareBinary)), 0)) Then
			If LoadedBinaryAsUShorts(8) = 0 Then 'This is for SPPRO
				Dim NewVersion As UShort
				Dim NewSisCode As UShort
				NewVersion = LoadedBinaryAsUShorts(2)
				NewSisCode = LoadedBinaryAsUShorts(7)
				' The image's own header word 7 must also share a bit with the target. Otherwise
				' the function returns 0 even though the name matched.
				If (Target_SIS_Value And NewSisCode) > 0 Then Return NewVersion
			Else '2 = userguide firmware 3 == diag firmware
				lblFirmwareStatus.Text = "Included SP PRO Firmware is not marked for SP PRO destination."
			End If
		Else
			lblFirmwareStatus.Text = "Included SP PRO Firmware failed CRC check."

		End If
		Return 0	'Failed to find a version


	End Function
	''' <summary>
	''' Returns header word 2 of the embedded Comms Card image and leaves it in AccBinaryAsUshorts.
	''' A return of 0 means no card is attached, the size is wrong, the image could not be read, or
	''' it failed a check.
	''' </summary>
	Private Function FindAnEmbeddedFirmwareVersionToSuitACC() As UShort


		If AccBiosResourceName Is Nothing Then LoadEmbeddedFirmwareResourceNames()
		If AccBiosResourceName Is Nothing Then Return 0

		Dim AlreadySelected As Boolean = False

		Dim StreamOFD As System.IO.FileStream = Nothing
		Dim BinaryOFD As System.IO.BinaryReader = Nothing
		Dim ARN As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
		Dim ARS As System.IO.Stream = Nothing

		Dim CancelOpenFlashFileDueToFileAccessError As Boolean

		' Cleared first so a failed search leaves no earlier card image loaded.
		AccBinaryAsUshorts = Nothing

		'Determine if an ACC is attached, and/or if the ACC just programmed exists in the inverter. 


		If InverterCommsCardAttached < 1 Then Exit Function

		ARS = ARN.GetManifestResourceStream(AccBiosResourceName)

		' Only an embedded image of exactly the Comms Card size is read.
		If ARS.Length <> 254976 Then Exit Function

		CancelOpenFlashFileDueToFileAccessError = False
		Try
			BinaryOFD = Nothing
			BinaryOFD = New IO.BinaryReader(ARS)
			FirmwareBinary = BinaryOFD.ReadBytes(ARS.Length)
		Catch ex As Exception
			lblFirmwareStatus.Text = "Included Comms Card firmware cannot be accessed"
			CancelOpenFlashFileDueToFileAccessError = True

		Finally
			If StreamOFD IsNot Nothing Then StreamOFD.Close()
			If BinaryOFD IsNot Nothing Then BinaryOFD.Close()
		End Try

		If CancelOpenFlashFileDueToFileAccessError = True Then Exit Function

		AccBinaryAsUshorts = fnConvertByteArrayToUShortArray_LittleEndian(FirmwareBinary)

		If (fnConvert2UShortsInto1Uint(AccBinaryAsUshorts(0), AccBinaryAsUshorts(1)) = BitConverter.ToUInt32(BitConverter.GetBytes(GetCRC32(FirmwareBinary)), 0)) Then


			If AccBinaryAsUshorts(8) = 1 Then
				Dim NewVersion As UShort
				NewVersion = AccBinaryAsUshorts(2)
				Return NewVersion
			Else '2 = userguide firmware 3 == diag firmware
				lblFirmwareStatus.Text = "Included Comms Card Firmware is not marked for Comms Card destination."
			End If
		Else
			lblFirmwareStatus.Text = "Included Comms Card Firmware failed CRC check."
		End If
		Return 0	'Failed to find a version
	End Function




#Region " Member Variables "

#End Region

End Class
