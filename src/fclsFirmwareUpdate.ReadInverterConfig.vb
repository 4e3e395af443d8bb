' Reads the connected inverter's configuration and decides whether the loaded inverter and comms
' card firmware images may be programmed, keeping the form's controls in step with that decision.
' GetSPPROConfigurationDetails resets the Current* fields, queues read requests, then pumps UI
' events until those fields are filled in, as subGetSerialNumberAndModelNumber does from a
' received value array, and shows the results in the "old firmware" labels.
' CheckFirmwareDetailsMatchInverter then compares header words of BinaryAsUShorts and
' AccBinaryAsUshorts against those fields and sets AllowProgramSPPRO, AllowProgramACC, the update
' checkboxes and the program button, so the configuration must be read first. A timer keeps the
' serial link awake and disables controls once the connection leaves the busy-downloading state,
' and the remaining handlers open help topics on right-click.
Option Strict On
Option Explicit On

Imports System.IO.Ports
Imports System.Threading
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Partial Public Class fclsFirmwareUpdate
    Inherits System.Windows.Forms.Form

#Region "Read Inverter Config"

    ''' <summary>
    ''' Each loaded image is read as a header of UShorts: word 2 is the minimum version, word 3 the
    ''' model, words 4 and 5 a serial number and word 6 the match mode; the inverter image also
    ''' carries a string inverter support mask in word 7. The checks run in order, and most later
    ''' ones act only while btnProgramSPPRO is still enabled, so a check that has already blocked
    ''' programming hides the warnings after it. SupressPopups silences only the message boxes;
    ''' every enable flag and label change still happens.
    ''' </summary>
    Private Sub CheckFirmwareDetailsMatchInverter(Optional ByVal SupressPopups As Boolean = False)

        Dim bMustWaitToInstallFirmwareForSPPRO As Boolean

        ' With no inverter image loaded, inverter programming is refused and only the comms card
        ' path below can allow anything.
        If BinaryAsUShorts IsNot Nothing Then

            Dim NewMinimumSPPROFWVersionNumberRequired As UShort = BinaryAsUShorts(2)

            Dim NewSPPROFWSerial As UInteger = fnConvert2UShortsInto1Uint(BinaryAsUShorts(4), BinaryAsUShorts(5))
            Dim NewSPPROModelNumber As UShort = BinaryAsUShorts(3)
            ' Modes 0 and 1 always allow, mode 2 needs the control PCA serial to match, mode 3 the
            ' model, and mode 4 both. Any other value changes nothing, leaving the flags from an
            ' earlier call.
            Select Case BinaryAsUShorts(6)
                Case 0
                    'for any
                    btnProgramSPPRO.Enabled = True
                    chkAutoReset.Enabled = True
                    AllowProgramSPPRO = True
                Case 1
                    'series only
                    btnProgramSPPRO.Enabled = True
                    chkAutoReset.Enabled = True
                    AllowProgramSPPRO = True
                Case 2
                    'serial only match
                    If NewSPPROFWSerial = CurrentControlPCASerialNumber Then
                        btnProgramSPPRO.Enabled = True
                        chkAutoReset.Enabled = True
                        AllowProgramSPPRO = True
                    Else
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False
                        lblFirmwareStatus.Text = "Serial Numbers do not match!"
                    End If
                Case 3
                    'model only match
                    If NewSPPROModelNumber = CurrentModelNumber Then
                        btnProgramSPPRO.Enabled = True
                        chkAutoReset.Enabled = True
                        AllowProgramSPPRO = True
                    Else
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False
                        lblFirmwareStatus.Text = "Models do not match!"
                    End If
                Case 4
                    'serial and model match
                    If NewSPPROModelNumber = CurrentModelNumber And NewSPPROFWSerial = CurrentControlPCASerialNumber Then
                        btnProgramSPPRO.Enabled = True
                        chkAutoReset.Enabled = True
                        AllowProgramSPPRO = True
                    ElseIf NewSPPROModelNumber <> CurrentModelNumber And NewSPPROFWSerial = CurrentControlPCASerialNumber Then
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False
                        lblFirmwareStatus.Text = "Models do not match!"
                    ElseIf NewSPPROModelNumber = CurrentModelNumber And NewSPPROFWSerial <> CurrentControlPCASerialNumber Then
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False
                        lblFirmwareStatus.Text = "Serial Numbers do not match!"
                    ElseIf NewSPPROModelNumber <> CurrentModelNumber And NewSPPROFWSerial <> CurrentControlPCASerialNumber Then
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False
                        lblFirmwareStatus.Text = "Model and Serial Numbers do not match!"
                    End If
            End Select

            ' This runs after the match decision but before the downgrade blocks below, some of
            ' which disable btnProgramZmodem again.
            EnableZmodemIfAllowed()

            ' The mask comparison only means something when both the new minimum and the running
            ' version are at or above this threshold. Example: new mask 2 and current mask 1 give
            ' And = 0 and differ, so the warning shows; new mask 3 and current mask 1 give And =
            ' 1, so no warning; both 0 are equal, so no warning.
            If NewMinimumSPPROFWVersionNumberRequired >= SPPROFirmwareVersionNumberThatRequiresStringInverterSupport And CurrentVersionNumber >= SPPROFirmwareVersionNumberThatRequiresStringInverterSupport Then
                ' This is a bitwise test: it warns only when the new and current support masks
                ' differ and share no bit.
                If (BinaryAsUShorts(7) And CurrentStringInverterSupport) = 0 And BinaryAsUShorts(7) <> CurrentStringInverterSupport Then
                    If Not SupressPopups Then
                        MsgBox("WARNING: The new firmware supports Managed AC coupling to different grid inverters than the previous firmware. " & vbCrLf & _
                               "Ensure that the correct firmware is selected before continuing.", MsgBoxStyle.Information)
                    End If
                End If
            End If

            ' Warns only when the update crosses the scheduler threshold upward (running version
            ' below it, new one at or above), and only if programming is still enabled.
            If CurrentVersionNumber < SPPROFirmwareVersionNumberThatAllowsSystemScheduler And NewMinimumSPPROFWVersionNumberRequired >= SPPROFirmwareVersionNumberThatAllowsSystemScheduler Then
                If btnProgramSPPRO.Enabled = True Then

                    If Not SupressPopups Then
                        MsgBox("WARNING: The new firmware includes Solar Hybrid schedule with new settings not in previous firmware. Some previous settings may be lost." & vbCrLf & vbCrLf & _
                               "Be sure you have read the documentation in ""Help"", ""Migrating Legacy Settings"" before continuing.", MsgBoxStyle.Information)
                    End If
                End If
            End If

            ' Only string inverter configuration values 1 and 2 get this warning, and again only
            ' when the update crosses the threshold upward.
            If CurrentStringInverterInConfig = 1 Or CurrentStringInverterInConfig = 2 Then
                If CurrentVersionNumber < SPPROFirmwareVersionNumberThatRemovesRS232 And NewMinimumSPPROFWVersionNumberRequired >= SPPROFirmwareVersionNumberThatRemovesRS232 Then
                    If btnProgramSPPRO.Enabled Then
                        If Not SupressPopups Then
                            MsgBox("WARNING: The new firmware removes support for Managed AC Coupling of single Powador inverters over RS232 connections. " & vbCrLf & vbCrLf & _
                                   "If you upgrade, you must migrate to the new method of Managed AC Coupling over RS485. See our website for details.", MsgBoxStyle.Information)
                        End If
                    End If
                End If
            End If

            ' GetSPPROConfigurationDetails forces this setting to 0 in multiphase, factory
            ' batteryless, nonzero ActualSP_PROKacoMode and SPLC-model cases, so those units never
            ' see this warning.
            If LegacyEconoModeSetting > 0 Then
                If CurrentVersionNumber < SPPROFirmwareVersionNumberThatRemovesEconoMode And NewMinimumSPPROFWVersionNumberRequired >= SPPROFirmwareVersionNumberThatRemovesEconoMode Then
                    If btnProgramSPPRO.Enabled = True Then
                        If Not SupressPopups Then
                            MsgBox("WARNING: The new firmware removes support for Econo Mode, which is currently configured. " & vbCrLf & vbCrLf & _
                                    "If you upgrade, Econo Mode will be disabled.", MsgBoxStyle.Information)
                        End If
                    End If
                End If
            End If

            ' A unit with factory batteryless mode or a nonempty factory export limit must not
            ' receive firmware below the threshold. In R&D mode this only warns; otherwise it
            ' blocks inverter programming and the Zmodem button.
            If (ActualSP_PROFactoryBatterylessEnabled = TriBool.StateTrue) Or (ActualSP_PROFactoryExportLimitValue <> "") Then
                'DONT remove factory batteryless mode, as it would reduce grid stabilisation reliability
                If (NewMinimumSPPROFWVersionNumberRequired < SPPROFirmwareVersionNumberThatAllowsFactoryExportLimitOrBatteryless) Then
                    If RAndDModeEnabled Then
                        If Not SupressPopups Then
                            MsgBox("RED FACE WARNING: Downgrading firmware to version below " & fnConvertSoftwareVersionNumberValueToString(SPPROFirmwareVersionNumberThatAllowsFactoryExportLimitOrBatteryless, 2) & ", the minimum this model supports.", MsgBoxStyle.Exclamation, "Factory Mode Message")
                        End If
                    Else
                        btnProgramZmodem.Enabled = False
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False

                        If Not SupressPopups Then
                            MsgBox("The connected SP PRO has one or more Factory set limits that are not compatible with the selected firmware." & vbCrLf & vbCrLf & _
                                    "Downgrading to a firmware version lower than " & fnConvertSoftwareVersionNumberValueToString(SPPROFirmwareVersionNumberThatAllowsFactoryExportLimitOrBatteryless, 2) & " has been prevented as it would cause the SP PRO to fail its startup tests.", MsgBoxStyle.Critical)
                        End If
                    End If
                End If
            End If

            ' Blocks any image older than the minimum that GetInvertersMinimumFirmwareVersion
            ' gives for the connected model, but only if programming was still enabled.
            If NewMinimumSPPROFWVersionNumberRequired < GetInvertersMinimumFirmwareVersion(CurrentInverterModel) Then
                If btnProgramSPPRO.Enabled Then
                    btnProgramZmodem.Enabled = False
                    btnProgramSPPRO.Enabled = False
                    chkAutoReset.Enabled = False
                    AllowProgramSPPRO = False

                    If Not SupressPopups Then
                        MsgBox("The selected firmware does not support the connected SP PRO." & vbCrLf & vbCrLf & _
                                    "Downgrading the firmware to a version lower than " & fnConvertSoftwareVersionNumberValueToString(GetInvertersMinimumFirmwareVersion(CurrentInverterModel), 2) & " has been prevented as it would cause the SP PRO to fail its startup tests.", MsgBoxStyle.Critical)
                    End If
                End If
            End If

            'for Ricochet comms cards
            If InverterCommsCardAttached >= 1 Then
                ' With a comms card attached, an inverter image below
                ' SPPROFirmwareVersionNumberThatAllowsACC is blocked, including the Zmodem button.
                If NewMinimumSPPROFWVersionNumberRequired < SPPROFirmwareVersionNumberThatAllowsACC Then
                    If btnProgramSPPRO.Enabled Then
                        btnProgramZmodem.Enabled = False
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False

                        If Not SupressPopups Then
                            MsgBox("The connected SP PRO contains hardware that is not compatible with the selected firmware." & vbCrLf & vbCrLf & _
                                    "Downgrading to firmware lower than " & fnConvertSoftwareVersionNumberValueToString(911, 2) & " has been prevented as it would prevent all communication with the SP PRO.", MsgBoxStyle.Critical)
                        End If
                    End If
                End If
            End If

            ' Unlike the blocks above, this one tests AllowProgramSPPRO rather than the button and
            ' leaves btnProgramZmodem untouched.
            If ActualSP_PROMultiPhaseStructure > 0 Then
                If NewMinimumSPPROFWVersionNumberRequired < SPPROFirmwareVersionNumberThatAllowsAMP Then
                    If AllowProgramSPPRO Then
                        btnProgramSPPRO.Enabled = False
                        chkAutoReset.Enabled = False
                        AllowProgramSPPRO = False

                        If Not SupressPopups Then
                            MsgBox("Downgrading to firmware lower than V" & fnConvertSoftwareVersionNumberValueToString(SPPROFirmwareVersionNumberThatAllowsAMP, 2) & " has been prevented as it does not support Advanced Multiphase.", MsgBoxStyle.Critical)
                        End If

                    End If
                End If
            End If

            If CurrentStringInverterSupport > 0 Then
            End If

            ' A downgrade that is still allowed is shown in red with " (Downgrade)" appended to
            ' the label. When the image is not older, only the colour is reset.
            If NewMinimumSPPROFWVersionNumberRequired < CurrentVersionNumber Then
                If btnProgramSPPRO.Enabled Then

                    lblVersionInfo.ForeColor = Color.Red
                    lblVersionInfo.Text &= " (Downgrade)"

                    If Not SupressPopups Then
                        MsgBox("WARNING: The selected firmware is older than the current firmware.", MsgBoxStyle.Information)
                    End If

                End If
            Else
                lblVersionInfo.ForeColor = System.Drawing.SystemColors.ControlText
            End If

        Else
            AllowProgramSPPRO = False
        End If


        ' The comms card image uses the same header layout as the inverter image, so words 2 to 6
        ' are read the same way.
        If AccBinaryAsUshorts IsNot Nothing Then
            Dim NewMinimumCommsCardFWVersionNumberRequired As UShort = AccBinaryAsUshorts(2)
            Dim NewModelNumber As UShort = AccBinaryAsUshorts(3)
            Dim NewSerialNumber As UInteger = fnConvert2UShortsInto1Uint(AccBinaryAsUshorts(4), AccBinaryAsUshorts(5))

            If InverterCommsCardAttached > 0 Then
                ' Modes 3 and 4 and any value above 4 leave AllowProgramACC as it was before this
                ' call.
                Select Case AccBinaryAsUshorts(6)
                    Case 0
                        'for any
                        AllowProgramACC = True
                    Case 1
                        'series only
                        AllowProgramACC = True
                    Case 2
                        'serial only match
                        If NewSerialNumber = CurrentCommsCardSerialNumber Then
                            AllowProgramACC = True
                        Else
                            AllowProgramACC = False
                            lblFirmwareStatus.Text = "ACC Serial Numbers do not match!"
                        End If
                    Case 3
                        'model only match NSI

                    Case 4
                        'serial or model match
                End Select

                ' Cards running below version 5 cannot be programmed at all. This is the same
                ' threshold that marks them "(Not Programmable)" in GetSPPROConfigurationDetails.
                If CurrentCommsCardVersionNumber < 5 Then
                    AllowProgramACC = False
                End If

                ' An image below version 5 is blocked whatever the earlier checks decided, and the
                ' popup shows each time.
                If NewMinimumCommsCardFWVersionNumberRequired < 5 Then
                    AllowProgramACC = False

                    If Not SupressPopups Then
                        MsgBox("Downgrading to firmware lower than " & fnConvertSoftwareVersionNumberValueToString(5, 2) & " has been prevented as it could prevent proper communication with the SP PRO.", MsgBoxStyle.Critical)
                    End If
                End If

                ' When connected through the FTDI USB path, card programming is withdrawn; the
                ' popup shows only if it had been allowed.
                If UseFTDI_USB Then
                    'NSI FTDIREV
                    If AllowProgramACC Then
                        AllowProgramACC = False
                        If Not SupressPopups Then
                            MsgBox("It appears that the SP PRO has multiple types of Comms Card attached,  and you are connected via a device that does not support update." & vbCrLf & vbCrLf & _
                                    "Therefore firmware update of the Comms Card has been disallowed.", MsgBoxStyle.Critical)
                        End If
                    End If
                End If

                ' Multiphase units need a card image of at least version 200.
                If ActualSP_PROMultiPhaseStructure > 0 Then
                    If NewMinimumCommsCardFWVersionNumberRequired < 200 Then
                        If AllowProgramACC Then
                            AllowProgramACC = False

                            If Not SupressPopups Then
                                MsgBox("Downgrading to firmware lower than V" & fnConvertSoftwareVersionNumberValueToString(200, 2) & " has been prevented as it does not support Advanced Multiphase.", MsgBoxStyle.Critical)
                            End If
                        End If
                    End If
                End If

                ' This mirrors the inverter downgrade marking, but uses the comms card version
                ' label.
                If NewMinimumCommsCardFWVersionNumberRequired < CurrentCommsCardVersionNumber Then
                    If AllowProgramACC Then

                        lblCommsVersionInfo.ForeColor = Color.Red
                        lblCommsVersionInfo.Text &= " (Downgrade)"

                        If Not SupressPopups Then
                            MsgBox("WARNING: The selected firmware is older than the current firmware.", MsgBoxStyle.Information)
                        End If

                    End If
                Else
                    lblCommsVersionInfo.ForeColor = System.Drawing.SystemColors.ControlText
                End If

            Else
                ' Without an attached card nothing can be sent to it, even when an image is
                ' loaded.
                AllowProgramACC = False
            End If
        Else
            AllowProgramACC = False
        End If

        ' Set when a stored image is already at or above the new minimum, meaning only a restart
        ' is needed. The final button logic uses it to keep the program button enabled.
        bMustWaitToInstallFirmwareForSPPRO = False

        ' Only while lblAdvanced shows SWITCH_TO_ADVANCED are the flags trimmed to drop updates
        ' that would change nothing; otherwise the match and downgrade results above stand.
        If (AllowProgramSPPRO Or AllowProgramACC) And lblAdvanced.Text = SWITCH_TO_ADVANCED Then

            Dim SPPROVersionsAreTheSame As Boolean = False
            Dim ACCVersionsAreTheSame As Boolean = False

            ' With several inverters, send-to-all leaves both flags "not the same" so everything
            ' flashes. Otherwise doAnyInvertersRequireUpdate decides for both images together.
            If (MultiPhaseListOfSerials IsNot Nothing) AndAlso MultiPhaseListOfSerials.Length > 1 Then
                'Multiple inverter mode, such as SPP, SPLC, MultiPhase, Alleged SPP
                If chkSendToAll.Checked = True Then
                    'flash everything
                    'version checking is done during flash operation, as well
                Else
                    If doAnyInvertersRequireUpdate() = True Then
                        'at least one inverter is not up to date, dont block a firmware operation
                        'version checking is done during flash operation, as well
                    Else
                        SPPROVersionsAreTheSame = True
                        ACCVersionsAreTheSame = True
                    End If
                End If
            Else

                Dim lOldStringInverterSupport As UShort = CurrentStringInverterSupport
                Dim lNewStringInverterSupport As UShort = CUShort(BinaryAsUShorts(7))
                Dim lCurrentStringInverterInConfig As UShort = CUShort(fnConvertStringInverterConfigToStringInverterSupportRequired(CurrentStringInverterInConfig))
                Dim lNewMinimumSPPROVersionNumberRequired As UShort = CUShort(BinaryAsUShorts(2))
                Dim lNewSISMatch As Boolean = CBool((lOldStringInverterSupport And lCurrentStringInverterInConfig) = lCurrentStringInverterInConfig)

                ' An image already stored and waiting counts first. If it is at or above the new
                ' minimum, nothing more is needed but a restart. If it is lower but nonzero, an
                ' update is needed. If it is zero, the running version decides. Example: running
                ' 1200 and new 1100 counts as the same, so the older image is not offered; running
                ' 1100 and new 1100 counts as the same only if the support masks are equal.
                If CurrentStoredVersionNumber >= lNewMinimumSPPROVersionNumberRequired Then
                    SPPROVersionsAreTheSame = True
                    bMustWaitToInstallFirmwareForSPPRO = True
                    ' The form-level flag is only ever set here, never cleared by this method.
                    MustWaitToInstallFirmwareForSPPRO = True
                ElseIf CurrentStoredVersionNumber > 0 Then
                    SPPROVersionsAreTheSame = False
                Else
                    'NEW BEHAVIOUR, ignore SIS
                    SPPROVersionsAreTheSame = CBool((lNewMinimumSPPROVersionNumberRequired = CurrentVersionNumber And lNewStringInverterSupport = lOldStringInverterSupport) Or (CurrentVersionNumber > lNewMinimumSPPROVersionNumberRequired))
                End If

                ' The local variable is reused for the card image's minimum version. With no
                ' stored card image the running card version is compared instead, taken from
                ' InverterCommsCardSoftwareVersion rather than CurrentCommsCardVersionNumber.
                If InverterCommsCardAttached >= 1 And Not (AccBinaryAsUshorts Is Nothing) Then
                    lNewMinimumSPPROVersionNumberRequired = CUShort(AccBinaryAsUshorts(2))
                    If CurrentCommsCardStoredVersionNumber >= lNewMinimumSPPROVersionNumberRequired Then
                        ACCVersionsAreTheSame = True
                        bMustWaitToInstallFirmwareForSPPRO = True
                        MustWaitToInstallFirmwareForACC = True
                    ElseIf CurrentCommsCardStoredVersionNumber > 0 Then
                        ACCVersionsAreTheSame = False
                    Else
                        ACCVersionsAreTheSame = CBool(InverterCommsCardSoftwareVersion >= lNewMinimumSPPROVersionNumberRequired)
                    End If
                Else
                    ' With no card or no card image, the card side counts as the same so it does
                    ' not keep an update alive on its own.
                    ACCVersionsAreTheSame = True
                End If
            End If
            'be sure to optionally not block upgrading everything, or downgrading everything, but attmping to downgrade SOME is not allowed

            If SPPROVersionsAreTheSame And ACCVersionsAreTheSame Then
                ' A pending restart takes priority over the "up to date" messages, and the wording
                ' depends on whether several inverters are in the list.
                If bMustWaitToInstallFirmwareForSPPRO Then
                    lblFirmwareStatus.Text = "A restart is required to finish installing firmware."
                ElseIf (MultiPhaseListOfSerials IsNot Nothing) AndAlso MultiPhaseListOfSerials.Length > 1 Then
                    lblFirmwareStatus.Text = "The firmware for all inverters is already up to date."
                Else
                    lblFirmwareStatus.Text = "The firmware is already up to date."
                End If
            End If

            ' Example: a single inverter whose image differs while its card is current keeps only
            ' the inverter update. Send-to-all keeps both flags as they are.
            If chkSendToAll.Checked = True Then
                'keep as above
                AllowProgramSPPRO = AllowProgramSPPRO
                AllowProgramACC = AllowProgramACC
            Else
                AllowProgramSPPRO = AllowProgramSPPRO And Not (SPPROVersionsAreTheSame)
                AllowProgramACC = AllowProgramACC And Not (ACCVersionsAreTheSame)
            End If

        End If

        ' The update checkboxes mirror the final flags but can be changed only when the embedded
        ' firmware option is selected.
        chkUpdateSPPRO.Checked = AllowProgramSPPRO
        chkUpdateACC.Checked = AllowProgramACC

        chkUpdateSPPRO.Enabled = AllowProgramSPPRO And rbOpenSPPROFlashEmbedded.Checked
        chkUpdateACC.Enabled = AllowProgramACC And rbOpenSPPROFlashEmbedded.Checked

        UpdateIndexButtonsAndDisplay()

        ' Identify is offered only for memory map version 20 or later.
        btnIdentify.Enabled = (InvertermInverterMemoryMapVersionNumber >= 20)

        ' This overrides earlier disabling: the program button is re-enabled whenever either
        ' update is allowed or a stored image is waiting for a restart.
        If AllowProgramSPPRO Or AllowProgramACC Or bMustWaitToInstallFirmwareForSPPRO Then
            btnProgramSPPRO.Enabled = True
            chkAutoReset.Enabled = True
        Else
            btnProgramSPPRO.Enabled = False
            chkAutoReset.Enabled = False
        End If

        ' When updating over Zmodem-only firmware, the user is warned that the update must not be
        ' interrupted.
        If chkUpdateSPPRO.Checked = True Then
            If ConnectedToZmodemOnlyFirmware = True Then
                lblFirmwareStep3.Text = ("Once started, the update must not be cancelled, or damage may occur.")
                lblFirmwareStep3.Visible = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Values still at 0 or at the 65534 marker mean "not yet received". The read requests are
    ''' queued, and the method then stays on the UI thread, pumping events, until every awaited
    ''' value has arrived or the connection status becomes Disconnected. The "old firmware" labels
    ''' and the R&amp;D-only controls are then filled from those values.
    ''' </summary>
    Private Sub GetSPPROConfigurationDetails()
        CurrentVersionNumber = 0
        CurrentUnitSerialNumber = 0
        CurrentControlPCASerialNumber = 0
        UnitRevisionNumber = 0
        ' 65534 marks the stored version as not yet read, and the wait loop below holds until it
        ' changes. The card's stored version gets the same marker but is not waited on.
        CurrentStoredVersionNumber = 65534
        CurrentCommsCardStoredVersionNumber = 65534

        LegacyMultiplePhaseSetting = 65534
        LegacyEconoModeSetting = 65534

        ' This default stands until subGetSerialNumberAndModelNumber replaces it from the
        ' configuration word, which it does only on memory map version 13 or later.
        StringInverterToSupportInLoadedFirmware = 4

        If CurrentMultiPhaseSplinkGatewayID > 0 Then
            'this is a Splink setting, can not be read from inverter settings
        End If

        ' Lets pending UI and receive work run briefly before the new requests are queued.
        System.Windows.Forms.Application.DoEvents()
        Thread.Sleep(20)

        Dim lMessage_ReadTechDataPage As New clsMessage
        ' Queues one 153-word read starting at 40981, tagged so that its reply is handled as the
        ' tech data page. subGetSerialNumberAndModelNumber indexes up to word 78, which lies
        ' inside this range.
        lMessage_ReadTechDataPage.SetWithCreatedReadRequest(40981, 153, enFrom.Read_FirmwareUpdate_TechDataPage)
        TXBuffer.AddRequestToEnd(lMessage_ReadTechDataPage)

        ' Older memory maps have no stored-software read, so the stored version is set to 0 here
        ' to keep the loop from waiting for it.
        If InvertermInverterMemoryMapVersionNumber >= 20 Then
            TXBuffer.AddReadRequestToEnd(41973, 0, enFrom.Read_FirmwareUpdate_StoredSoftware)
        Else
            CurrentStoredVersionNumber = 0
        End If

        If LegacyMultiplePhaseSetting = 65534 Then
            LegacyMultiplePhaseSetting = 0
        End If

        ' The econo setting is forced to 0 for multiphase, factory batteryless, nonzero
        ' ActualSP_PROKacoMode and SPLC-model units. Only if none of these apply is it fetched
        ' from the unit.
        If ActualSP_PROMultiPhaseStructure > 0 Then
            'dont allow econo in MultiPhase situations
            LegacyEconoModeSetting = 0
        End If

        If ActualSP_PROFactoryBatterylessEnabled = TriBool.StateTrue Then
            'OK at any time
            LegacyEconoModeSetting = 0
        End If

        If ActualSP_PROKacoMode > 0 Then
            'dont allow econo mode in Kaco mode
            LegacyEconoModeSetting = 0
        End If

        If ActualSP_PROModelLongString.Contains("SPLC") Then
            'dont allow econo mode
            LegacyEconoModeSetting = 0
        End If

        ' The value is read through MultiPhaseRemoteInverterGetOneValue only while it is still the
        ' 65534 marker.
        If LegacyEconoModeSetting = 65534 Then
            MultiPhaseRemoteInverterGetOneValue(49425, LegacyEconoModeSetting)
        End If

        Do
            ' On disconnect, the form hides, tells the main form to disconnect, then closes, and
            ' the loop ends.
            If ConnectionStatus = enConnectionStatus.Disconnected Then
                'stop waiting, port is closed.
                Me.Hide()
                fclsMain.subDisConnect(False, False) 'updates display etc
                Me.Close()
                Exit Do
            Else
                ' Every awaited field has to leave its marker. ReceivedKacoPortConfig is set on
                ' both memory map paths in subGetSerialNumberAndModelNumber, so it clears as soon
                ' as that array is handled.
                Dim bAllDataDisplayedSuccessfully As Boolean = True

                If CurrentVersionNumber = 0 Then
                    bAllDataDisplayedSuccessfully = False
                End If
                If CurrentUnitSerialNumber = 0 Then
                    bAllDataDisplayedSuccessfully = False
                End If
                If CurrentControlPCASerialNumber = 0 Then
                    bAllDataDisplayedSuccessfully = False
                End If
                If Not ReceivedKacoPortConfig Then
                    bAllDataDisplayedSuccessfully = False
                End If
                If UnitRevisionNumber = 0 Then
                    bAllDataDisplayedSuccessfully = False
                End If

                If InverterCommsCardAttached > 0 Then
                End If

                If CurrentStoredVersionNumber = 65534 Then
                    bAllDataDisplayedSuccessfully = False
                End If

                If bAllDataDisplayedSuccessfully = True Then
                    Exit Do
                End If
            End If

            ' DoEvents lets the responses be processed on this thread while the loop waits,
            ' checking every 10 ms.
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(10)
        Loop

        lblOldVersionInfo.Text = fnConvertSoftwareVersionAndSringInverterSupportValueToString(CurrentVersionNumber, CurrentStringInverterSupport)

        ' R&D users see the build date and time in the label itself. Everyone else gets it as a
        ' tooltip that lblOldVersionInfo_Click attaches, so the tooltip is cleared here.
        If RAndDModeEnabled Then
            'this label displays "T654, SIS-815 Sept 2011 1132"
            With lblOldVersionInfo
                .Text &= ", " & CurrentVersionBuildDate & " " & CurrentVersionBuildTime
            End With
        Else
            CurrentVersionTooltip = "Build Date: " & CurrentVersionBuildDate & " " & CurrentVersionBuildTime
            Me.ToolTip1.SetToolTip(lblOldVersionInfo, "")
        End If

        ' A nonzero stored version means an image is already loaded and waiting, and the label
        ' shows it as "Ready for".
        If CurrentStoredVersionNumber > 0 Then
            With lblOldVersionInfo
                .Text &= " (Ready for " & fnConvertSoftwareVersionNumberValueToString(CurrentStoredVersionNumber, 2) & ")"
            End With
        End If

        lblOldSisInfo.Text = fnConvertStringInverterSupportValueToString(CurrentVersionNumber, CurrentStringInverterSupport)

        lblOldModelInfo.Text = fnConvertInverterModelValueToModelNumberString(CurrentModelNumber, False) & ", " & fnConvertInverterModelValueToModelDescriptionString(CurrentModelNumber, UnitRevisionNumber)

        lblOldUnitSerialInfo.Text = Format(CurrentUnitSerialNumber, "0")
        lblOldControlPCASerialInfo.Text = Format(CurrentControlPCASerialNumber, "0")

        If InverterCommsCardAttached > 0 Then
            lblOldCommsVersionInfo.Text = fnConvertSoftwareVersionNumberValueToString(CurrentCommsCardVersionNumber, 2)
            lblOldCommsSerialInfo.Text = Format(CurrentCommsCardSerialNumber, "0")
            ' Below version 5 the card is labelled not programmable, matching the check in
            ' CheckFirmwareDetailsMatchInverter. Only programmable cards show a waiting stored
            ' version.
            If CurrentCommsCardVersionNumber < 5 Then
                lblOldCommsVersionInfo.Text &= " (Not Programmable)"
            Else
                If CurrentCommsCardStoredVersionNumber > 0 Then
                    lblOldCommsVersionInfo.Text &= " (Ready for " & fnConvertSoftwareVersionNumberValueToString(CurrentCommsCardStoredVersionNumber, 2) & ")"
                End If
            End If
        Else
            lblOldCommsVersionInfo.Text = "Not Present"
            lblOldCommsSerialInfo.Text = "Not Present"
        End If


        ' The option is shown only in R&D mode and is enabled only with at least two serials and
        ' card software of 350 or higher, otherwise it is unchecked. With no serial list its state
        ' is left as it was.
        chkSprayAndPray.Visible = RAndDModeEnabled
        If RAndDModeEnabled Then
            If MultiPhaseListOfSerials IsNot Nothing Then
                If MultiPhaseListOfSerials.Length >= 2 Then
                    'minimum of two inverters in array
                    If InverterCommsCardSoftwareVersion >= 350 Then
                        chkSprayAndPray.Enabled = True
                    Else
                        chkSprayAndPray.Enabled = False
                        chkSprayAndPray.Checked = False
                    End If
                Else
                    chkSprayAndPray.Enabled = False
                    chkSprayAndPray.Checked = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unpacks the tech data page by fixed word positions, so the array needs at least 79 elements.
    ''' Word 29 holds the version, words 30 to 32 the build date and time in BCD, word 72 the model,
    ''' words 73 to 74 and 77 to 78 two serials, word 75 the revision, and words 2, 3, 6 and 7 the
    ''' comms card data. Which words are used also depends on
    ''' InvertermInverterMemoryMapVersionNumber. Filling these fields is what ends the wait loop in
    ''' GetSPPROConfigurationDetails.
    ''' </summary>
    Friend Sub subGetSerialNumberAndModelNumber(ByVal ValueArray() As UShort)

        CurrentVersionNumber = ValueArray(29)
        CurrentVersionBuildDate = fnConvertDateThatWasStoredInBCDToString(ValueArray(30), ValueArray(31), True)
        CurrentVersionBuildTime = fnConvertTimeThatWasStoredInBCDToString(ValueArray(32))

        CurrentModelNumber = ValueArray(72)
        CurrentUnitSerialNumber = fnConvert2UShortsInto1Uint(ValueArray(73), ValueArray(74))
        CurrentControlPCASerialNumber = fnConvert2UShortsInto1Uint(ValueArray(77), ValueArray(78))
        UnitRevisionNumber = ValueArray(75)


        CurrentCommsCardVersionNumber = ValueArray(6)
        CurrentCommsCardSerialNumber = fnConvert2UShortsInto1Uint(ValueArray(2), ValueArray(3))
        ' A stored card version exists only from memory map 20. 0 means none, which
        ' CheckFirmwareDetailsMatchInverter treats as "compare the running version".
        If InvertermInverterMemoryMapVersionNumber >= 20 Then
            CurrentCommsCardStoredVersionNumber = ValueArray(7)
        Else
            CurrentCommsCardStoredVersionNumber = 0
        End If

        ' From memory map 13, word 14 gives the string inverter configuration, and the support
        ' value to select in the loaded firmware is derived from it.
        If InvertermInverterMemoryMapVersionNumber >= 13 Then
            CurrentStringInverterInConfig = ValueArray(14) 'String Inverter W select!
            StringInverterToSupportInLoadedFirmware = CUShort(fnConvertStringInverterConfigToStringInverterSupportToSelect(CurrentStringInverterInConfig))
            ReceivedKacoPortConfig = True
        Else
            ReceivedKacoPortConfig = True
        End If

        ' Maps before 17 carry no support mask, so it becomes 0. With a 0 mask, the And test in
        ' CheckFirmwareDetailsMatchInverter shares no bit with any new mask.
        If InvertermInverterMemoryMapVersionNumber >= 17 Then
            CurrentStringInverterSupport = ValueArray(0)
        Else
            CurrentStringInverterSupport = 0
        End If

        SuccessfulDataRead = True
    End Sub

    Private Sub get_ActualSP_PROStringInverterSupportBitsInConfig()
    End Sub

#End Region

#Region "Form Behaviour"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Lets pending UI events run before the form closes.
        System.Windows.Forms.Application.DoEvents()
        Me.Close()
    End Sub

    ''' <summary>
    ''' The static divider starts at 1 and counts only while the form is visible, so the keep-alive
    ''' work first runs on the 24th visible tick and then every 25th tick.
    ''' </summary>
    Private Sub tmrKeepCommsAliveTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrKeepCommsAliveTimer.Tick
        Static tmrKeepCommsAliveDivider As Integer = 1
        Dim i, j As Integer

        ' Selecting the embedded firmware is put off until the form has loaded, and this check
        ' runs on every tick, visible or not.
        If ReadyToLoadEmbeddedFW = True And FormIsLoaded = True Then
            ReadyToLoadEmbeddedFW = False
            rbOpenSPPROFlashEmbedded.Checked = True
        End If

        If Me.Visible Then

            tmrKeepCommsAliveDivider += 1
            If tmrKeepCommsAliveDivider >= 25 Then
                tmrKeepCommsAliveDivider = 0
            Else
                Exit Sub
            End If

            Try
                ' Network reading is paused around the keep-alive write. Up to 12 leftover serial
                ' bytes are drained, but only when no request is queued, leaving pending bytes
                ' alone while a request waits for its reply.
                If fclsMain.SerialPort_IsOpen = True Then
                    StopReadingNetwork = True
                    SocketReadData = Nothing
                    fclsMain.KeepAliveConnection(False) 'send a null char to keep system awake and responsive
                    If TXBuffer.PeekAtFrontRequest Is Nothing Then
                        i = 0
                        Do While fclsMain.SerialPort_BytesToRead(0) > 0 And i < 12
                            j = fclsMain.SerialPort_ReadByte(0)
                            i += 1
                        Loop
                    End If
                    StopReadingNetwork = False
                End If

                ' Any state other than busy downloading disables every control. If the status
                ' already reports completion it becomes "Programming complete" with a Close
                ' button; otherwise it shows CONNECTION_LOST.
                If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                    If lblFirmwareStatus.Text.Contains("omplete") Then
                        'stop changing the text on the user
                        lblFirmwareStatus.Text = "Programming complete"
                        btnClose.Text = "Close"
                    Else
                        lblFirmwareStatus.Text = CONNECTION_LOST
                    End If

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
                End If

            Catch ex As Exception
                ' Resumes network reading even when the keep-alive fails, so reading is not left
                ' paused.
                StopReadingNetwork = False
                If RAndDModeEnabled Then
                    MsgBox("Comms Alive timer: " & ex.ToString)
                End If
            End Try

        End If
    End Sub

    Private Sub lblOldVersionInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOldVersionInfo.Click
        ' The tooltip text comes from CurrentVersionTooltip, which GetSPPROConfigurationDetails
        ' fills outside R&D mode.
        ToolTip1.SetToolTip(lblOldVersionInfo, CurrentVersionTooltip)
    End Sub

#End Region

    Private Sub gbFirmwareDetails_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gbFirmwareDetails.MouseDown, gbOldFirmwareDetails.MouseDown
        ' Right-clicking opens the details help topic while lblAdvanced shows SWITCH_TO_ADVANCED,
        ' and the step 1 topic otherwise.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If lblAdvanced.Text = SWITCH_TO_ADVANCED Then
                fclsMain.DisplayHelpDoc(".indd:FirmwareDetails")
            Else
                fclsMain.DisplayHelpDoc(".indd:FirmwareStep1")
            End If
        End If
    End Sub

    Private Sub lblFirmwareStep1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblFirmwareStep1.MouseDown, rbOpenSPPROFlashEmbedded.MouseDown, rbSelectSun.MouseDown, rbPowador.MouseDown, rbABB.MouseDown, rbFronius.MouseDown, gbStringInverterSupport.MouseDown
        ' All these step 1 controls share one help topic on right-click.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            fclsMain.DisplayHelpDoc(".indd:FirmwareStep1")
        End If
    End Sub

    Private Sub btnOpenSPPROFlashFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnOpenSPPROFlashFile.MouseDown
        ' The file button opens the same step 1 help topic.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            fclsMain.DisplayHelpDoc(".indd:FirmwareStep1")
        End If
    End Sub

End Class
