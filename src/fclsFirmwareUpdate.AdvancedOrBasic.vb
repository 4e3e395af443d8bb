' Switches the firmware update window between a compact basic layout and a full advanced layout,
' sends right-clicks to context help pages, and picks which firmware image to load after each
' switch. The text of lblAdvanced is both the toggle and the record of the current mode: it reads
' SWITCH_TO_ADVANCED while the form is basic, and the help and click handlers branch on it. Both
' layout switches end by calling ReloadTheRightFirmware. That method either reopens the chosen
' file or selects the embedded image matching the string inverter configuration. Multi-phase
' navigation works on a zero-based gateway ID but shows a one-based index to the user, and a
' module below holds firmware state shared across the program.
Imports SP_LINK.mGLOBALS
Imports SP_LINK.Zmodem
Imports SP_LINK.Zmodem.DataObjects
Partial Public Class fclsFirmwareUpdate
    Inherits System.Windows.Forms.Form

#Region "Context Help"
    ''' <summary>
    ''' Right-clicking the step 2 label or the auto reset checkbox opens the same step 2 help page.
    ''' </summary>
    Private Sub lblFirmwareStep2_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles chkAutoReset.MouseDown, lblFirmwareStep2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            fclsMain.DisplayHelpDoc(".indd:FirmwareStep2")
        End If
    End Sub

    ''' <summary>
    ''' The help page depends on mode. In basic mode, where the label offers Advanced, the program
    ''' button opens the details page; in advanced mode it opens the step 2 page.
    ''' </summary>
    Private Sub btnProgramSPPRO_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnProgramSPPRO.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lblAdvanced.Text = SWITCH_TO_ADVANCED Then
                fclsMain.DisplayHelpDoc(".indd:FirmwareDetails")
            Else
                fclsMain.DisplayHelpDoc(".indd:FirmwareStep2")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same mode test as the program button. Basic mode shows the details page because the step 3
    ''' controls are hidden there; advanced mode shows the step 3 page.
    ''' </summary>
    Private Sub lblFirmwareStep3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblFirmwareStep3.MouseDown, lblResetWarning.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lblAdvanced.Text = SWITCH_TO_ADVANCED Then
                fclsMain.DisplayHelpDoc(".indd:FirmwareDetails")
            Else
                fclsMain.DisplayHelpDoc(".indd:FirmwareStep3")
            End If
        End If
    End Sub

    Private Sub btnResetInverterNow_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnResetInverterNow.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            fclsMain.DisplayHelpDoc(".indd:FirmwareResetNow")
        End If
    End Sub

    ''' <summary>
    ''' Three controls share one help page because they all belong to the scheduled reset choice.
    ''' </summary>
    Private Sub dtpFirmwareResetTime_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dtpFirmwareResetTime.MouseDown, lblFirmwareResetTime.MouseDown, btnResetInverterScheduled.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            fclsMain.DisplayHelpDoc(".indd:FirmwareResetTime")
        End If
    End Sub


    Private Sub btnCloseFirmwareWindow_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles btnClose.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            fclsMain.DisplayHelpDoc(".indd:btnCloseFirmwareWindow")
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shows all three steps, widens the form to 790 by 563 and moves the firmware detail boxes to
    ''' the right-hand column at x 395. Layout is suspended for the whole rearrangement and resumed
    ''' before the firmware is reloaded.
    ''' </summary>
    Public Sub SwitchToAdvanced()
        SuspendLayout()
        Me.Text = ADVANCED_TITLE

        Me.lblFirmwareStep1.Visible = True
        Me.gbStringInverterSupport.Visible = True
        Me.rbOpenSPPROFlashEmbedded.Visible = True
        Me.rbOpenSPPROFlashFile.Visible = True
        Me.btnOpenSPPROFlashFile.Visible = True
        Me.lblFirmwareFileName.Visible = True
        ' The update checkboxes sit under step 1 here, while basic mode moves them to the bottom
        ' of the form at y 365.
        Me.chkUpdateSPPRO.Location = New Point(34, 180)
        Me.chkUpdateACC.Location = New Point(168, 180)
        Me.chkUpdateSPPRO.Visible = True
        Me.chkUpdateACC.Visible = True
        Me.chkSprayAndPray.Location = New Point(572, 394)

        Me.lblFirmwareStep2.Visible = True
        Me.chkAutoReset.Visible = True
        ' Advanced mode clears auto reset and shows the step 3 reset buttons, so the user picks
        ' when to reset. Basic mode checks it and hides those buttons.
        Me.chkAutoReset.Checked = False

        Me.lblFirmwareStep3.Visible = True
        Me.lblResetWarning.Location = New Point(34, 340)
        Me.lblResetWarning.Text = RESET_WARNING_ADVANCED
        Me.lblFirmwareResetTime.Visible = True
        Me.lblFirmwareResetTimeRange.Visible = True
        Me.dtpFirmwareResetTime.Visible = True
        Me.lblStep3Or.Visible = True
        Me.btnResetInverterNow.Visible = True
        Me.btnResetInverterScheduled.Visible = True

        ' Flipping the label text makes the next click return to basic. It also makes the help
        ' handlers choose the advanced-mode pages.
        Me.lblAdvanced.Text = SWITCH_TO_BASIC

        ' The phase selector only makes sense with more than one unit, so a missing list or a
        ' single serial hides it.
        If SP_LINK.MultiPhaseListOfSerials IsNot Nothing AndAlso SP_LINK.MultiPhaseListOfSerials.Length > 1 Then
            Me.gbSelectMultiPhase.Visible = True
        Else
            Me.gbSelectMultiPhase.Visible = False
        End If
        Me.chkSimulate.Location = New Point(572, 414)
        Me.chkDoNotVerify.Location = New Point(572, 437)

        ' These buttons that force every unit to need an update appear only when R&D mode is on.
        Me.btnMakeAllSpproNeedUpdate.Visible = SP_LINK.RAndDModeEnabled
        Me.btnMakeAllAccNeedUpdate.Visible = SP_LINK.RAndDModeEnabled


        Me.Size = New Size(790, 563)
        Me.gbOldFirmwareDetails.Location = New Point(395, 10)
        Me.gbFirmwareDetails.Location = New Point(395, 148)

        Me.btnProgramSPPRO.Location = New Point(34, 235)
        Me.btnProgramSPPRO.Size = New Size(140, 30)
        Me.btnProgramSPPRO.Text = PROGRAM_TEXT_ADVANCED

        Me.btnClose.Location = New Point(413, 440)
        ' The close button copies the program button's size, so it must follow the resize a few
        ' lines above to match it.
        Me.btnClose.Size = Me.btnProgramSPPRO.Size


        Me.gbStatus.Size = New Size(637, 36)
        Me.gbStatus.Location = New Point(3, 496)
        Me.pbFirmwareProgress.Size = New Size(100, 16)
        Me.pbFirmwareProgress.Location = New Point(646, 515)

        ' ResumeLayout comes before the reload so the firmware details are filled into the final
        ' layout.
        ResumeLayout()
        ReloadTheRightFirmware()
    End Sub

    ''' <summary>
    ''' Hides the step 1, 2 and 3 controls, shrinks the form to 407 by 484 and moves the detail
    ''' boxes back to the left column at x 12, then reloads the firmware like the advanced switch.
    ''' </summary>
    Public Sub SwitchToBasic()
        SuspendLayout()
        Me.Text = "SP PRO Firmware Update"

        Me.lblFirmwareStep1.Visible = False
        Me.gbStringInverterSupport.Visible = False
        Me.rbOpenSPPROFlashEmbedded.Visible = False
        Me.rbOpenSPPROFlashFile.Visible = False
        Me.btnOpenSPPROFlashFile.Visible = False
        Me.lblFirmwareFileName.Visible = False
        Me.chkUpdateSPPRO.Location = New Point(30, 365)
        Me.chkUpdateACC.Location = New Point(135, 365)
        ' In basic mode the update checkboxes stay hidden unless R&D mode is on.
        Me.chkUpdateSPPRO.Visible = RAndDModeEnabled
        Me.chkUpdateACC.Visible = RAndDModeEnabled
        Me.chkSprayAndPray.Location = New Point(240, 365)


        Me.lblFirmwareStep2.Visible = False
        Me.chkAutoReset.Visible = False
        ' With the step 3 reset controls hidden, auto reset is forced on so the unit still
        ' restarts after programming.
        Me.chkAutoReset.Checked = True


        Me.lblFirmwareStep3.Visible = False
        Me.lblResetWarning.Location = New Point(30, 275)
        Me.lblResetWarning.Text = RESET_WARNING_BASIC

        Me.lblFirmwareResetTime.Visible = False
        Me.lblFirmwareResetTimeRange.Visible = False
        Me.dtpFirmwareResetTime.Visible = False
        Me.lblStep3Or.Visible = False
        Me.btnResetInverterNow.Visible = False
        Me.btnResetInverterScheduled.Visible = False


        Me.lblAdvanced.Text = SWITCH_TO_ADVANCED


        ' Basic mode always hides the phase selector, whatever the number of serials.
        Me.gbSelectMultiPhase.Visible = False

        Me.Size = New Size(407, 484)
        Me.gbOldFirmwareDetails.Location = New Point(12, 10)
        Me.gbFirmwareDetails.Location = New Point(12, 148)

        Me.btnProgramSPPRO.Location = New Point(30, 310)
        Me.btnProgramSPPRO.Size = New Size(140, 53)
        Me.btnProgramSPPRO.Text = PROGRAM_TEXT_BASIC
        Me.chkSimulate.Location = New Point(135, 380)
        Me.chkDoNotVerify.Location = New Point(30, 380)

        Me.btnClose.Location = New Point(225, 310)
        Me.btnClose.Size = Me.btnProgramSPPRO.Size

        Me.gbStatus.Size = New Size(395, 36)
        Me.gbStatus.Location = New Point(3, 394)
        Me.pbFirmwareProgress.Size = New Size(400, 23)
        Me.pbFirmwareProgress.Location = New Point(0, 432)
        ResumeLayout()
        ReloadTheRightFirmware()
    End Sub

    ''' <summary>
    ''' Acts only when the connected firmware version is below 153. It marks the connection as
    ''' Zmodem-only, disables the embedded firmware option and hides the reset, mode and multi-phase
    ''' controls. It then allows a firmware file only over serial or USB on port 1 at 57600 baud;
    ''' for versions 153 and up nothing changes.
    ''' </summary>
    Private Sub SwitchToZmodem()

        If CurrentVersionNumber < 153 Then


            Me.rbOpenSPPROFlashEmbedded.Text = "Included firmware option requires at least V" & fnConvertSoftwareVersionNumberValueToString(153, 2).ToString & " be installed."
            ConnectedToZmodemOnlyFirmware = True

            ' The embedded image cannot be used below version 153, so only the file option can
            ' remain.
            Me.rbOpenSPPROFlashEmbedded.Enabled = False
            Me.rbOpenSPPROFlashEmbedded.Checked = False
            Me.gbStringInverterSupport.Enabled = False
            Me.chkUpdateSPPRO.Enabled = False
            Me.chkUpdateACC.Enabled = False
            Me.chkUpdateACC.Visible = False

            Me.btnProgramSPPRO.Size = New Size(140, 53)
            Me.btnProgramSPPRO.Text = ZMODEM_PROGRAM_TEXT
            Me.btnClose.Size = Me.btnProgramSPPRO.Size
            ' The close button takes over the Zmodem button's place, and that button is then
            ' hidden.
            Me.btnClose.Location = Me.btnProgramZmodem.Location
            Me.btnProgramZmodem.Visible = False

            Me.chkAutoReset.Enabled = False
            Me.chkAutoReset.Visible = False
            Me.lblFirmwareStep3.Visible = False
            Me.btnResetInverterNow.Visible = False
            Me.lblResetWarning.Visible = False
            Me.lblFirmwareResetTime.Visible = False
            Me.lblFirmwareResetTimeRange.Visible = False
            Me.dtpFirmwareResetTime.Visible = False
            Me.btnResetInverterScheduled.Visible = False
            Me.lblTransferPercent.Visible = False
            Me.lblStep3Or.Visible = False
            Me.gbSelectMultiPhase.Visible = False
            ' Hiding the mode label stops a switch to basic or advanced from re-showing the
            ' controls hidden here.
            Me.lblAdvanced.Visible = False
            Me.btnResetJustOneNow.Visible = False
            Me.btnResetAccNow_RD_ONLY.Visible = False
            Me.chkSimulate.Visible = False


            ' The test is true only when the connection is neither serial nor USB. For example, a
            ' network connection disables the file controls and the program button and reports why
            ' in the status label.
            If Not (GetCurrentConnectionType() = enConnectionType.Serial) And (Not GetCurrentConnectionType() = enConnectionType.USB) Then
                Me.rbOpenSPPROFlashFile.Enabled = False
                Me.rbOpenSPPROFlashFile.Checked = False
                Me.btnOpenSPPROFlashFile.Enabled = False
                Me.btnProgramSPPRO.Enabled = False

                Select Case GetCurrentConnectionType()
                    Case enConnectionType.Modem : Me.lblFirmwareStatus.Text = "Cannot program the SP PRO via a dial up modem"
                    Case enConnectionType.Network : Me.lblFirmwareStatus.Text = "Cannot program the SP PRO via a Network connection"
                    Case enConnectionType.USB : Me.lblFirmwareStatus.Text = "Cannot program the SP PRO via a USB"
                    Case enConnectionType.Wireless : Me.lblFirmwareStatus.Text = "Cannot program the SP PRO via a Wireless connection"
                    Case enConnectionType.SelectLive : Me.lblFirmwareStatus.Text = "Cannot program the SP PRO via Select.live connection"
                    Case enConnectionType.Arvio : Me.lblFirmwareStatus.Text = "Cannot program the SP PRO via E-Maxx connection"
                End Select

            Else
                ' Serial port 1 is accepted only at 57600 baud, and port 2 is always refused. Any
                ' other port value leaves the file controls as they were.
                Select Case SP_PROComportWeAreTalkingTo
                    Case 1
                        If fclsMain.SerialPort.BaudRate = 57600 Then
                            Me.rbOpenSPPROFlashFile.Enabled = True
                            Me.rbOpenSPPROFlashFile.Checked = True
                            Me.btnOpenSPPROFlashFile.Enabled = True
                            Me.lblFirmwareStatus.Text = "Ready to select a firmware from file."
                        Else
                            Me.rbOpenSPPROFlashFile.Enabled = False
                            Me.rbOpenSPPROFlashFile.Checked = False
                            Me.btnOpenSPPROFlashFile.Enabled = False
                            Me.btnProgramSPPRO.Enabled = False
                            Me.lblFirmwareStatus.Text = "Cannot program the SP PRO except at 57600bps.  Change the baud rate on port 1."
                        End If
                    Case 2
                        Me.rbOpenSPPROFlashFile.Enabled = False
                        Me.rbOpenSPPROFlashFile.Checked = False
                        Me.btnOpenSPPROFlashFile.Enabled = False
                        Me.btnProgramSPPRO.Enabled = False
                        Me.lblFirmwareStatus.Text = "Cannot program the SP PRO on its serial port 2.  Change to port 1."
                End Select
            End If
        End If

    End Sub

    Private Sub ReloadTheRightFirmware()
        'Only bother to reload it if the user is intending to do a send to all
        If chkSendToAll.Checked And (Not FirmwareFileAndPath = "") Then
            Call OpenFlashFile(True)

        Else
            ' Kept as an Integer and combined with a Boolean by the bitwise And below. True
            ' converts to -1, so 1 And -1 gives 1 (true) and 1 And 0 gives 0 (false).
            Dim MultiPhaseEnabled As Integer
            If SP_LINK.MultiPhaseListOfSerials Is Nothing OrElse SP_LINK.MultiPhaseListOfSerials.Length <= 1 Then
                MultiPhaseEnabled = 0
            Else
                MultiPhaseEnabled = 1
            End If
            If MultiPhaseEnabled And (Not SP_LINK.MultiPhaseListOfStringInverterConfigured Is Nothing) Then
                ' In multi-phase mode the string inverter configuration of the currently selected
                ' gateway ID is used; otherwise the single unit's configuration is used.
                StringInverterToSupportInLoadedFirmware = fnConvertStringInverterConfigToStringInverterSupportToSelect(SP_LINK.MultiPhaseListOfStringInverterConfigured(CurrentMultiPhaseSplinkGatewayID))
            Else
                StringInverterToSupportInLoadedFirmware = fnConvertStringInverterConfigToStringInverterSupportToSelect(CurrentStringInverterInConfig)
            End If


            ' Ticks the radio button for the chosen inverter support. A value matching none of
            ' these cases leaves the radio buttons unchanged.
            Select Case StringInverterToSupportInLoadedFirmware
                Case enStringInverterSupport.Powador : rbPowador.Checked = True
                Case enStringInverterSupport.ABB : rbABB.Checked = True
                Case enStringInverterSupport.Fronius : rbFronius.Checked = True
                Case enStringInverterSupport.SelectSun : Me.rbSelectSun.Checked = True
            End Select

            ' The embedded option is ticked before the load so the form shows the source actually
            ' being loaded.
            Me.rbOpenSPPROFlashEmbedded.Checked = True
            Call LoadEmbeddededFirmware(True)
        End If
    End Sub

#Region "Switch GUI to advanced or basic"
    ''' <summary>
    ''' The label text tells the current mode, so clicking it always moves to the other layout.
    ''' </summary>
    Private Sub lblAdvanced_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblAdvanced.Click
        If lblAdvanced.Text = SWITCH_TO_ADVANCED Then
            SwitchToAdvanced()
        Else
            SwitchToBasic()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' A countdown timer displayed to the user because the user left the auto restart
    ''' option ticked, so the inverter will restart
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tmrRestartTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRestartTimer.Tick

        ' Rebuilt from TimeToRestart on each tick, so the display follows the clock even if ticks
        ' arrive late. For example, 90 seconds left shows "01:30". Once the remaining time reaches
        ' zero or less, the timer stops and the form closes.
        Dim TimeRemaining As TimeSpan = TimeToRestart - Now
        lblFirmwareStatus.Text = "Please wait before reconnecting... "
        lblFirmwareStatus.Text &= Format(TimeRemaining.Minutes, "00") & ":" & Format(TimeRemaining.Seconds, "00")
        If TimeRemaining.TotalSeconds <= 0 Then
            tmrRestartTimer.Stop()
            Me.Close()
        End If

    End Sub



    ''' <summary>
    ''' Ignores a missing list and any ID outside 0 to Length - 1. When the destination change
    ''' succeeds, it queues a read of the phase label and reruns the form's Load handler to refresh
    ''' everything for the new unit. TXBuffer is reopened and the index buttons are refreshed
    ''' whether or not the change succeeded.
    ''' </summary>
    Private Sub ChangeIndexPhase(ByVal NewID As Integer)
        If MultiPhaseListOfSerials Is Nothing Then Exit Sub
        If NewID > MultiPhaseListOfSerials.Length - 1 Then Exit Sub
        If NewID < 0 Then Exit Sub
        If ChangeDestinationSPProByID(NewID, False) Then
            TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
            fclsFirmwareUpdate_Load(Nothing, Nothing)
        End If
        TXBuffer.Open = True
        UpdateIndexButtonsAndDisplay()

    End Sub

    Private Sub UpdateIndexButtonsAndDisplay()
        If MultiPhaseListOfSerials Is Nothing Then Exit Sub
        ' The gateway ID is zero-based, so the text box shows it plus one. With three units, ID 2
        ' shows 3 of 3.
        tbThisIndex.Text = CurrentMultiPhaseSplinkGatewayID + 1

        tbTotalCount.Text = MultiPhaseListOfSerials.Length
        ' Previous is enabled for any ID above 0, and Next for any ID below Length - 1. At ID 2 of
        ' 3, Next is disabled.
        btnPrevious.Enabled = (CurrentMultiPhaseSplinkGatewayID + 1 > 1)
        btnNext.Enabled = (CurrentMultiPhaseSplinkGatewayID + 1 < MultiPhaseListOfSerials.Length)

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' The box shows ID + 1, so subtracting 2 gives the previous ID. For example, a shown value
        ' of 2 moves to ID 0.
        ChangeIndexPhase(Val(tbThisIndex.Text) - 2)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The shown value equals ID + 1, so passing it unchanged moves to the next ID.
        ChangeIndexPhase(Val(tbThisIndex.Text))
    End Sub

    Private Sub btnIdentify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIdentify.Click
        ' Flashes the selected unit's front panel LEDs only while the connection is in the
        ' busy-downloading state.
        If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            IdentifyFrontPanelLeds(CurrentMultiPhaseSplinkGatewayID, 3000)
        End If
    End Sub

    Private Sub btnMakeAllSpproNeedUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeAllSpproNeedUpdate.Click
        ' The button is disabled before the null check, so it stays one-shot even when the list is
        ' missing.
        btnMakeAllSpproNeedUpdate.Enabled = False
        If MultiPhaseListOfFirmwareNeedsUpdating_SPPRO Is Nothing Then Exit Sub
        For i As Integer = 0 To MultiPhaseListOfFirmwareNeedsUpdating_SPPRO.Length - 1
            MultiPhaseListOfFirmwareNeedsUpdating_SPPRO(i) = True
        Next
    End Sub

    Private Sub btnMakeAllAccNeedUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeAllAccNeedUpdate.Click
        ' One-shot like the SP PRO button: every ACC entry is flagged as needing an update.
        btnMakeAllAccNeedUpdate.Enabled = False
        If MultiPhaseListOfFirmwareNeedsUpdating_ACC Is Nothing Then Exit Sub
        For i As Integer = 0 To MultiPhaseListOfFirmwareNeedsUpdating_ACC.Length - 1
            MultiPhaseListOfFirmwareNeedsUpdating_ACC(i) = True
        Next
    End Sub

    Private Sub chkSprayAndPray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSprayAndPray.CheckedChanged
        ' Copies the checkbox state into the shared multi-phase flag. When gateway ID 1 is
        ' selected, its destination is set again with the second argument True.
        MultiPhaseSprayAndPray = chkSprayAndPray.Checked
        If CurrentMultiPhaseSplinkGatewayID = 1 Then ChangeDestinationSPProByID(1, True)
    End Sub
End Class


''' <summary>
''' Holds firmware, model, serial number and string inverter state that is shared between this form
''' and other parts of the program.
''' </summary>
Module FirmwareGlobals
#Region "Firmware Variables"
    Friend CurrentVersionNumber As UInt16
    Friend CurrentStoredVersionNumber As UInt16
    Friend CurrentVersionBuildDate As String
    Friend CurrentVersionBuildTime As String
    Friend CurrentVersionTooltip As String
    Friend CurrentModelNumber As UInt16
    Friend CurrentUnitSerialNumber As UInt32
    Friend CurrentControlPCASerialNumber As UInt32
    Friend UnitRevisionNumber As UInt16
    Friend SuccessfulDataRead As Boolean
    Friend ReceivedKacoPortConfig As Boolean
    Friend ConnectedToZmodemOnlyFirmware As Boolean
    Friend FirmwareFileAndPath As String
    Friend ProgramFirmwareButtonWasPressed As Boolean
    Friend FirmwareIsLoadedFromFile As Boolean
    Friend SocValueBeforeResetAsString As String
    Friend SocValueBeforeReset As UInt16
    Friend MustUpdateFirmware As Boolean
    ''' <summary>
    ''' Starts false so no Zmodem transfer is assumed until one begins.
    ''' </summary>
    Friend IsNowProgrammingByZmodem As Boolean = False

    Friend CurrentStringInverterInConfig As UInt16
    Friend CurrentStringInverterSupport As UInt16
    Friend StringInverterToSupportInLoadedFirmware As UInt16

    Friend CurrentCommsCardVersionNumber As UInt16
    Friend CurrentCommsCardSerialNumber As UInt32
    Friend CurrentCommsCardStoredVersionNumber As UInt16

    ''' <summary>
    ''' Chooses the target of a firmware transfer: 0 for the SP PRO and 1 for the ACC.
    ''' </summary>
    Enum FirmwareDestination As UInt16
        SPPRO = 0
        ACC = 1
    End Enum


#End Region
    ''' <summary>
    ''' Status value zero under the name CRC32_OK.
    ''' </summary>
    Friend Const CRC32_OK As UInt16 = &H0
    Friend SPPROIsBusyModulating As Boolean
    Friend FirmwareComparisonPacket() As UInt16

End Module
