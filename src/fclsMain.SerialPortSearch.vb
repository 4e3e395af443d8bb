' Keeps the configuration tab's battery-voltage controls consistent with the selected inverter
' model and battery type, and finds and opens serial links to the inverter. The controls hold
' per-cell volts multiplied by the model's cell count.
' subChangeBatteryVoltageSubservienciesInConfigTab picks per-cell limits and passes each control
' to DoBattVConversionAndSetNewRangeAndRangeLabel, which rescales the value from the old cell
' count to the new one and resets the range and its label. The connection routines sweep baud
' rates, and for each rate TryConnectingToInverter walks every serial port, reporting each step to
' a splash form whose Cancel button is polled between attempts. ScanSerialPortConnectionBaudRate
' probes rates on the form's shared SerialPort, subInitComs and subCloseComs load and store the
' auto-disconnect menu setting, and GetUsbDeviceIndex maps a combo selection to a USB device
' index.
Option Explicit On

Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports SP_LINK.mlogfile
Imports SP_LINK.clsInverters
Imports SP_LINK.mSkinObjects

Partial Friend Class fclsMain
    Inherits Form

#Region "subInverterModelChangesToVoltagesInConfigTab"
    ''' <summary>
    ''' Chooses per-cell limits for each battery-voltage control and passes them, with the old and
    ''' new cell counts, to DoBattVConversionAndSetNewRangeAndRangeLabel, which multiplies them by
    ''' the new count; a per-cell ceiling of 2.6 on a 24-cell model becomes a 62.4 range ceiling.
    ''' Passing the same model as both arguments leaves values unconverted and only refreshes ranges
    ''' and labels.
    ''' </summary>
    Public Sub subChangeBatteryVoltageSubservienciesInConfigTab(ByVal OldInverterModel As String, ByVal NewInverterModel As String)
        'when the inverter model or battery type changes, convert the battery voltage settings and their ranges
        'to the cell count of the new inverter model

        Const decMinVoltageControlDefault As Decimal = 0D
        ' These two limits are used only for the assert and deassert controls; like the others
        ' they are per-cell figures, so a 12-cell model gets a 0 to 350.04 range.
        Const decMaxVoltageControlDefault As Decimal = 29.17D

        Dim intOldCellCount As Integer
        Dim intNewCellCount As Integer

        'get the cell count for the two inverter models
        intOldCellCount = GetInvertersBatteryCellCount(OldInverterModel)
        ' A zero old count makes the helper skip conversion and only apply the new range.
        intNewCellCount = GetInvertersBatteryCellCount(NewInverterModel)

        ' Each default below is a per-cell figure, and the trailing comments show the product the
        ' helper forms. A variable's name does not say which end of the range it sets:
        ' decMinBulkChargeV, for example, is passed as the upper limit at its call.
        Dim decMaxLowDcShutDown0PercentLoad As Decimal = 2D '2 * intNewCellCount
        Dim decMinLowDcShutDown100PercentLoad As Decimal = 2D '2 * intNewCellCount
        Dim decMinLowDcAlert As Decimal = 2.2D '2.2 * intNewCellCount

        Dim decMaxInitialReturn As Decimal = 2.375D  '2.375 * intNewCellCount
        Dim decMinInitialChargeV As Decimal = 2.5D '2.5 * intNewCellCount
        Dim decMinBulkChargeV As Decimal = 2.5D  '2.5 * intNewCellCount
        Dim decMinAbsorbChargeV As Decimal = 2.6D  '2.6 * intNewCellCount
        Dim decMinFloatV As Decimal = 2.5D  '2.5 * intNewCellCount
        Dim decMinFloatReturn As Decimal = 2.5D  '2.5 * intNewCellCount
        Dim decMinEqualiseV As Decimal = 2.7D  '2.7 * intNewCellCount

        Dim decMinLowDcAlertRelease As Decimal = 2D '2 * intNewCellCount
        Dim decMinLowBatteryToStartGenFullLoad As Decimal = 2D '2 * intNewCellCount

        ' Configuration versions below 29 keep the defaults above for every battery type; from 29
        ' on, the type selected in cbBatteryType adjusts them in three passes.
        If InverterConfigurationSettingsVersionNumber >= 29 Then
            Select Case cbBatteryType.Text
                ' The two lithium types raise the charge-stage ceilings, for example bulk from 2.5
                ' to 2.6 V per cell, while equalise stays at 2.7.
                Case "Lithium LiFePO4", "Lithium genZ"
                    decMaxInitialReturn = 2.4D   '2.4 * intNewCellCount
                    decMinInitialChargeV = 2.6D  '2.6 * intNewCellCount
                    decMinBulkChargeV = 2.6D     '2.6 * intNewCellCount
                    decMinAbsorbChargeV = 2.6D   '2.6 * intNewCellCount
                    decMinFloatV = 2.6D          '2.6 * intNewCellCount
                    decMinFloatReturn = 2.6D     '2.6 * intNewCellCount
                    decMinEqualiseV = 2.7D       '2.7 * intNewCellCount
                ' These two types get 2.85 V per cell for every charge-stage ceiling, the same
                ' figure used for the fixed high-DC and absolute-limit ceilings below.
                Case "Custom", "BMS - Sonnenschein"
                    decMaxInitialReturn = 2.85D  '2.85 * intNewCellCount
                    decMinInitialChargeV = 2.85D '2.85 * intNewCellCount
                    decMinBulkChargeV = 2.85D    '2.85 * intNewCellCount
                    decMinAbsorbChargeV = 2.85D  '2.85 * intNewCellCount
                    decMinFloatV = 2.85D         '2.85 * intNewCellCount
                    decMinFloatReturn = 2.85D    '2.85 * intNewCellCount
                    decMinEqualiseV = 2.85D      '2.85 * intNewCellCount
            End Select

            ' Only the two lead-acid types keep the 2.0/2.2 low-voltage ceilings; every other
            ' type, including the lithium and custom ones, is raised to 2.2/2.3.
            Select Case cbBatteryType.Text
                Case "Lead Acid Sealed", "Lead Acid Flooded"
                    decMaxLowDcShutDown0PercentLoad = 2D
                    decMinLowDcShutDown100PercentLoad = 2D
                    decMinLowDcAlert = 2.2D
                    decMinLowDcAlertRelease = 2D
                    decMinLowBatteryToStartGenFullLoad = 2D
                Case Else
                    decMaxLowDcShutDown0PercentLoad = 2.2D
                    decMinLowDcShutDown100PercentLoad = 2.2D
                    decMinLowDcAlert = 2.3D
                    decMinLowDcAlertRelease = 2.3D
                    decMinLowBatteryToStartGenFullLoad = 2.3D
            End Select

            ' This runs after the previous Select, so Custom ends with 2.45 rather than the 2.3
            ' just set. decMinLowDcAlert is the ceiling for the low-DC shutdown recovery control.
            Select Case cbBatteryType.Text
                Case "Custom"
                    decMinLowDcAlert = 2.45D   '2.45 * intNewCellCount

            End Select
        End If


        'THE NUMBERS ARE VOLTS PER CELL BUT THEY ARE CONVERTED INTO SP VOLTAGES IN THE CALLED SUBROUTINE
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudBatteryVoltageAssertLevel, Me.lblBatteryVoltageAssertLevelRange, intOldCellCount, intNewCellCount, decMinVoltageControlDefault, decMaxVoltageControlDefault, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudBatteryVoltageDeassertLevel, Me.lblBatteryVoltageDeassertLevelRange, intOldCellCount, intNewCellCount, decMinVoltageControlDefault, decMaxVoltageControlDefault, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudLowDcShutDown0PercentLoad, Me.lblLowDcShutDown0PercentLoadRange, intOldCellCount, intNewCellCount, 1.65D, decMaxLowDcShutDown0PercentLoad, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudLowDcShutDown100PercentLoad, Me.lblLowDcShutDown100PercentLoadRange, intOldCellCount, intNewCellCount, 1.65D, decMinLowDcShutDown100PercentLoad, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudLowDcShutDownRecovery, Me.lblLowDcShutDownRecoveryRange, intOldCellCount, intNewCellCount, 1.9D, decMinLowDcAlert, False)
        ' The high-DC alert, alert clear and absolute-limit controls use fixed per-cell bounds
        ' that do not depend on battery type or configuration version.
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudHighDcAlert, Me.lblHighDcAlertRange, intOldCellCount, intNewCellCount, 2.25D, 2.85D, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudHighDcAlertClear, Me.lblHighDcAlertClearRange, intOldCellCount, intNewCellCount, 2.25D, 2.85D, False)
        ' The True flag makes the label show the float voltage as the upper bound instead of a
        ' number. The control itself is still capped at decMaxInitialReturn times the cell count.
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudInitialReturnVoltage, Me.lblInitialReturnVoltageRange, intOldCellCount, intNewCellCount, 1.9D, decMaxInitialReturn, True)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudInitialChargeV, Me.lblInitialChargeVRange, intOldCellCount, intNewCellCount, 2, decMinInitialChargeV, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudBulkChargeV, Me.lblBulkChargeVRange, intOldCellCount, intNewCellCount, 2, decMinBulkChargeV, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudAbsorbChargeV, Me.lblAbsorbChargeVRange, intOldCellCount, intNewCellCount, 2, decMinAbsorbChargeV, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudFloatV, Me.lblFloatVRange, intOldCellCount, intNewCellCount, 2, decMinFloatV, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudFloatReturn, Me.lblFloatReturnRange, intOldCellCount, intNewCellCount, 2, decMinFloatReturn, False)
        ' The check is placed after the float-voltage control has been converted and ranged,
        ' because its comment ties the initial return value to the float voltage.
        nudInitialReturnVoltage_CheckMaximumAndColour() 'make sure the Initial return voltage is between the low battery voltage and float voltage BEFORE the equalise range is set
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudEqualiseV, Me.lblEqualiseVRange, intOldCellCount, intNewCellCount, 2, decMinEqualiseV, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudAbsoluteVoltageLimit, Me.lblAbsoluteVoltageLimitRange, intOldCellCount, intNewCellCount, 2, 2.85D, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudLowBatteryToStartGenNoLoad, Me.lblLowBatteryToStartGenNoLoadRange, intOldCellCount, intNewCellCount, 1.65D, decMinLowDcAlertRelease, False)
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudLowBatteryToStartGenFullLoad, Me.lblLowBatteryToStartGenFullLoadRange, intOldCellCount, intNewCellCount, 1.65D, decMinLowBatteryToStartGenFullLoad, False)
        ' The AC-coupled trip control is the only one allowed up to 3 V per cell.
        DoBattVConversionAndSetNewRangeAndRangeLabel(Me.nudAcCoupledHiBatteryInstantTripV, Me.lblAcCoupledHiBatteryInstantTripVRange, intOldCellCount, intNewCellCount, 2, 3D, False)
    End Sub
#End Region
#Region "subInverterModelChangesToVoltagesInConfigTab"
    Public Sub subChangeACVoltageSubservienciesInConfigTab(ByVal OldInverterModel As String, ByVal NewInverterModel As String)

    End Sub
#End Region
#Region "DoBattVConversionAndSetNewRangeAndRangeLabel"
    ''' <summary>
    ''' The order of steps matters. The value is rescaled and clamped while the control's range is
    ''' temporarily wide, and only then is the new range applied, because NumericUpDown.Value raises
    ''' an exception when assigned outside Minimum..Maximum. Both controls are passed ByRef, but
    ''' only their properties change.
    ''' </summary>
    Public Sub DoBattVConversionAndSetNewRangeAndRangeLabel(ByRef nudVoltageControlToConvert As NumericUpDown, ByRef RangeLabelOfVoltageControlToCOnvert As Label, ByVal OldCellCount As Integer, ByVal NewCellCount As Integer, ByVal MinVoltsPerCell As Decimal, ByVal MaxVoltsPerCell As Decimal, ByVal DoSpecialRangeLabelChangeForInitialReturn As Boolean)
        'changes the values of the inverter based battery voltage to a new inverter's battery voltage based on a new cell count

        Dim decMinControlToConvertInternalVoltageValue As Decimal 'these are the internal SP voltage values not actual battery volts
        Dim decMaxControlToConvertInternalVoltageValue As Decimal
        ' Range bounds scale linearly with the new cell count; with 12 cells and limits of 1.65
        ' and 2.0 per cell, the range becomes 19.8 to 24.0.
        decMinControlToConvertInternalVoltageValue = MinVoltsPerCell * NewCellCount
        decMaxControlToConvertInternalVoltageValue = MaxVoltsPerCell * NewCellCount

        ' With no previous cell count there is nothing to divide by, so the current value is left
        ' as is and only the new range below is applied.
        If OldCellCount <> 0 Then
            Dim decConvertedVoltage As Decimal

            ' Equal counts also skip conversion, so re-applying the same model only refreshes
            ' ranges and labels.
            If OldCellCount <> NewCellCount Then


                Dim decCurrentControlValue As Decimal = CDec(nudVoltageControlToConvert.Value)
                '1.get the actual battery volts
                decConvertedVoltage = decCurrentControlValue / OldCellCount '/cellcount
                '2. *by the new cell count
                decConvertedVoltage = decConvertedVoltage * NewCellCount
                '3. round to 2 decimal digits
                decConvertedVoltage = RealRound(decConvertedVoltage, 2)

                'stop the dirtying of the configuration form as that part of the process pushes it into the dirty config state 
                ChangeHighlightingEnabled = False

                'temporary wide range so the new value can be set
                nudVoltageControlToConvert.Minimum = 0
                ' The wide 0 to 180 window stops the assignments below from throwing when the old
                ' range excluded the new value; the value must still lie within 0 to 180.
                nudVoltageControlToConvert.Maximum = 180

                'update the control with the newly converted value, limited to the new range
                If decConvertedVoltage > decMaxControlToConvertInternalVoltageValue Then
                    nudVoltageControlToConvert.Value = decMaxControlToConvertInternalVoltageValue
                ElseIf decConvertedVoltage < decMinControlToConvertInternalVoltageValue Then
                    nudVoltageControlToConvert.Value = decMinControlToConvertInternalVoltageValue
                Else
                    nudVoltageControlToConvert.Value = decConvertedVoltage
                End If

                'turn change highlighting of the config back on
                ChangeHighlightingEnabled = True

            End If
        End If

        ' These assignments run on every call, converted or not. When the new Minimum or Maximum
        ' excludes the current value, NumericUpDown moves the value to the nearest bound.
        nudVoltageControlToConvert.Minimum = decMinControlToConvertInternalVoltageValue
        nudVoltageControlToConvert.Maximum = decMaxControlToConvertInternalVoltageValue

        'update the associated range label
        If DoSpecialRangeLabelChangeForInitialReturn = True Then
            ' The label uses one decimal place from "###0.0", so 12 cells × 1.9 gives "[22.8 V -
            ' Float V]".
            RangeLabelOfVoltageControlToCOnvert.Text = "[" + Format(New Decimal(NewCellCount) * MinVoltsPerCell, "###0.0") + " V - Float V]"
        Else
            ' For 12 cells with 1.65 and 2.0 per cell, the label reads "[19.8 - 24.0 V]", while
            ' the control keeps the two-decimal precision from the rounding above.
            RangeLabelOfVoltageControlToCOnvert.Text = "[" + Format(New Decimal(NewCellCount) * MinVoltsPerCell, "###0.0") + " - " + Format(New Decimal(NewCellCount) * MaxVoltsPerCell, "###0.0") + " V]"
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Stores the chosen card type in ExpansionCardType and then refreshes the picture from the
    ''' same text, so both follow the combo's current entry.
    ''' </summary>
    Private Sub cbExpansionCardType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbExpansionCardType.SelectedIndexChanged

        'set the internal expansion card type as per the user selection
        ExpansionCardType = cbExpansionCardType.Text
        SetPictureFileForExpansionCardType(cbExpansionCardType.Text)

    End Sub

    Friend Sub subInitComs()
        ' The menu check mirrors whether the stored AutoDisconnect value equals 1; subCloseComs
        ' writes it back, so the pair carries the setting between sessions.
        If GetRegistryValueDWord("AutoDisconnect", 1, "") = 1 Then
            mnuAutoDisconect.Checked = True
        Else
            mnuAutoDisconect.Checked = False

        End If
    End Sub

    Friend Sub subCloseComs()
        ' Writes 1 or 0 to match the menu before any disconnect, so the value is saved even when
        ' no connection is open.
        If mnuAutoDisconect.Checked Then
            SetRegistryValue("AutoDisconnect", 1, "")
        Else
            SetRegistryValue("AutoDisconnect", 0, "")

        End If

        ' A fully connected link is closed with True as the first argument and any partially open
        ' state with False; when the status is already Disconnected, nothing is called.
        If ConnectionStatus = enConnectionStatus.Connected Then
            subDisConnect(True, True)
        ElseIf ConnectionStatus <> enConnectionStatus.Disconnected Then
            subDisConnect(False, True)
        End If
    End Sub


    ''' <summary>
    ''' Uses the per-rate port sweep to locate a directly connected inverter and then drops the link
    ''' at once. TryConnectingToInverter leaves the found port and rate in cbComPort and cbComRate.
    ''' </summary>
    Public Sub FindDirectConnectedSPPRO()
        ' Status-bar updates stay off for the whole search and are turned back on at both exits.
        UpdateConnectionStateInStatusBar = False

        'show the progress splash form
        Dim frmSplash As New splashShowProgress
        frmSplash.Show(Me)
        frmSplash.ReportAutoFindSPPROProgress("", True, 0)

        'travel through each baud rate and try each COM Port at it
        Dim intCurrentBaudRate As Integer
        ' Rates are tried in the order of ValidBaudRatesForDirectOrUSB, and within each rate every
        ' serial port is tried before moving to the next rate.
        For Each intCurrentBaudRate In ValidBaudRatesForDirectOrUSB
            ' Once Cancel is pressed, the remaining rates are skipped and the failure message
            ' below is still shown. A password or firmware mismatch is not ConnectionEstablished
            ' either, so the search carries on with the next rate.
            If Not frmSplash.CancelButtonWasPushed Then
                If TryConnectingToInverter(intCurrentBaudRate, frmSplash, enAutoConnectAction.FindSPPRO) = ConnectionAttemptResult.ConnectionEstablished Then
                    subDisConnect(False, True)
                    UpdateConnectionStateInStatusBar = True
                    'put a config if it exists and is special for a different model back into the special config 

                    mConfig.ReloadAConfigThatWasChangedDueToIncompatibility()
                    Exit Sub
                End If
            End If
        Next

        'Failed if we get here and didn't exit above
        frmSplash.ReportAutoFindSPPROFailure("Failed. No SP PRO detected", "Please check the cables and ensure the SP PRO is powered", True)

        UpdateConnectionStateInStatusBar = True
        Exit Sub 'for clarity of success exit which should exit above before this line
    End Sub

    ''' <summary>
    ''' Tries eight fixed rates in this order: 57600, 9600, 115200, 38400, 19200, 4800, 2400 and
    ''' 1200. Only a plain ConnectionFailure moves on to the next rate.
    ''' </summary>
    Friend Sub subAutoconnectfromquickinstall()
        'connects to the inverter from the quick install, trying each baud rate in turn

        'show the progress splash form
        Dim frmSplash As New splashShowProgress

        'Start the process by showing the splash screen 
        frmSplash.Show(Me)
        frmSplash.ReportAutoConnectProgress("", True, 0)

        'set the default access password
        tbUserAccessPassword.Text = "Dalsalio SP PRO"

        ' Any other result, such as a cancel, password failure or firmware mismatch, ends the
        ' chain here with no further message. TryConnectingToInverter has already reported those
        ' to the splash form or, for a cancel, closed the link.
        If TryConnectingToInverter(57600, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
            If TryConnectingToInverter(9600, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                If TryConnectingToInverter(115200, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                    If TryConnectingToInverter(38400, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                        If TryConnectingToInverter(19200, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                            If TryConnectingToInverter(4800, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                                If TryConnectingToInverter(2400, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                                    If TryConnectingToInverter(1200, frmSplash, enAutoConnectAction.Connect) = ConnectionAttemptResult.ConnectionFailure Then
                                        'Errors
                                        frmSplash.ReportAutoConnectFailure("Please check the physical connections to the SP PRO and try again", True)
                                    Else
                                        'Success at 1200
                                    End If
                                Else
                                    'Success at 2400
                                End If
                            Else
                                'Success at 4800
                            End If
                        Else
                            'Success at 19200
                        End If
                    Else
                        'Sucess at 38400
                    End If
                Else
                    'Success at 115200
                End If
            Else
                'Success at 9600
            End If
        Else
            'Success at 57600
        End If


    End Sub

    ''' <summary>
    ''' Forces the connection type to serial, then walks the serial port list from its last entry
    ''' down to index 0, calling ConnectToInverter at the given rate on each port.
    ''' ConnectToInverter's numeric result picks the outcome: 0 moves to the next port unless the
    ''' password was rejected, 1 is success, 2 and 3 stop the sweep with a version mismatch, and any
    ''' other value moves on.
    ''' </summary>
    Public Function TryConnectingToInverter(ByVal BaudrateToTryAndConnectAt As Integer, ByRef Splash As splashShowProgress, ByVal action As enAutoConnectAction) As ConnectionAttemptResult
        Dim strBaudRateAppended As String
        strBaudRateAppended = vbCrLf & "At baudrate: " & BaudrateToTryAndConnectAt.ToString & " bps"

        cbConnectionType.Text = "Serial"
        UseSerial = True
        UseFTDI_USB = False
        Try

            ' The sweep starts at the last port, so with three ports the order is indices 2, 1, 0.
            ' With no ports the index is -1, the first lookup raises an exception, and the Catch
            ' below handles it.
            Dim intComportFound As Short = CType(My.Computer.Ports.SerialPortNames.Count - 1, Short)

            While True

                Select Case action
                    Case enAutoConnectAction.Connect
                        Splash.ReportAutoConnectProgress("Trying on: " & My.Computer.Ports.SerialPortNames.Item(intComportFound) & strBaudRateAppended, True, 0)
                    Case enAutoConnectAction.FindSPPRO
                        Splash.ReportAutoFindSPPROProgress("Trying on: " & My.Computer.Ports.SerialPortNames.Item(intComportFound) & strBaudRateAppended, True, 0)
                        ' Yields to the message loop so the splash form repaints and a Cancel
                        ' click is registered before the check below; only the FindSPPRO action
                        ' does this.
                        Application.DoEvents()
                End Select

                ' Cancel is checked before every port attempt and again after each non-zero
                ' result, and each time the link is closed before UserCancelled is returned.
                If Splash.CancelButtonWasPushed Then
                    subDisConnect(False, True)
                    Return ConnectionAttemptResult.UserCancelled
                End If

                Dim intActualComport As Integer
                Dim strComPort As String = ""
                strComPort = My.Computer.Ports.SerialPortNames.Item(intComportFound)

                ' Port names are rebuilt from "COM" plus the numeric value of the rest, because
                ' Val reads only leading digits; "COM7x" becomes "COM7". Names not starting with
                ' COM pass through unchanged.
                If strComPort.Substring(0, 3) = "COM" Then
                    strComPort = "COM" & CStr(Val(Mid(strComPort, 4)))
                End If
                intActualComport = ConnectToInverter(enConnectionType.Serial, strComPort, False, BaudrateToTryAndConnectAt, enConnectionPurpose.Testing)

                If intActualComport = 0 Then
                    'Try Next Com Port
                    If PasswordFailedOnLogin Then
                        Splash.ReportAutoConnectFailure("Found SP PRO on local COM Port: " & My.Computer.Ports.SerialPortNames.Item(intComportFound) & strBaudRateAppended & vbCrLf & "Connection denied due to incorrect login password", True)
                        Return ConnectionAttemptResult.PasswordFailure
                    End If
                ElseIf intActualComport = 1 Then
                    'Connection was successful
                    If Splash.CancelButtonWasPushed Then
                        subDisConnect(False, True)
                        Return ConnectionAttemptResult.UserCancelled
                    End If

                    Select Case action
                        Case enAutoConnectAction.Connect
                            Splash.ReportAutoConnectSuccess("On COM Port: " & My.Computer.Ports.SerialPortNames.Item(intComportFound) & strBaudRateAppended, True)
                        Case enAutoConnectAction.FindSPPRO
                            Splash.ReportAutoFindSPPROSuccess("On COM Port: " & My.Computer.Ports.SerialPortNames.Item(intComportFound) & strBaudRateAppended, True)
                            ' In FindSPPRO mode the working port and rate are copied into the
                            ' connection combos, which is how FindDirectConnectedSPPRO passes its
                            ' result on.
                            cbComPort.Text = strComPort
                            cbComRate.Text = CStr(BaudrateToTryAndConnectAt)
                    End Select

                    Return ConnectionAttemptResult.ConnectionEstablished
                ElseIf intActualComport = 2 Then
                    If Splash.CancelButtonWasPushed Then
                        subDisConnect(False, True)
                        Return ConnectionAttemptResult.UserCancelled
                    End If

                    Select Case action
                        Case enAutoConnectAction.Connect
                            Splash.ReportAutoConnectFailure("SP PRO firmware is too old for this version of SP LINK", True)
                        Case enAutoConnectAction.FindSPPRO
                            Splash.ReportAutoFindSPPROFailure("SP LINK failed to find a compatible SP PRO", "SP PRO firmware is too old for this version of SP LINK", True)
                    End Select

                    Return ConnectionAttemptResult.IncompatibleFirmwareIsTooOld
                ElseIf intActualComport = 3 Then
                    If Splash.CancelButtonWasPushed Then
                        subDisConnect(False, True)
                        Return ConnectionAttemptResult.UserCancelled
                    End If

                    Select Case action
                        Case enAutoConnectAction.Connect
                            Splash.ReportAutoConnectFailure("Please use a newer version of SP LINK to communicate with this SP PRO", True)
                        Case enAutoConnectAction.FindSPPRO
                            Splash.ReportAutoFindSPPROFailure("SP LINK failed to find a compatible SP PRO", "Please use a newer version of SP LINK to communicate with this SP PRO", True)
                    End Select

                    Return ConnectionAttemptResult.IncompatibleSPLINKIsTooOld
                End If
                ' Index 0 is the last port tried, so the loop ends here and falls through to
                ' ConnectionFailure.
                If intComportFound = 0 Then Exit While
                intComportFound -= 1S

            End While
            Return ConnectionAttemptResult.ConnectionFailure


        Catch ex As Exception
            ' Exception details are shown only when RAndDModeEnabled is set; otherwise the error
            ' passes without a message.
            If RAndDModeEnabled Then MsgBox(ex.ToString)
        End Try

    End Function


    ''' <summary>
    ''' Checks whether an inverter answers on ComPortName at TryBaudRate and, if it does not, sweeps
    ''' ValidBaudRatesForDirectOrUSB. TryBaudRate is ByRef and is overwritten only when a rate in
    ''' the sweep answers. Checking cbDisableAutoBaudRate skips all probing.
    ''' </summary>
    Public Sub ScanSerialPortConnectionBaudRate(ByVal ComPortName As String, ByRef TryBaudRate As String)
        If cbDisableAutoBaudRate.Checked Then
            Exit Sub
        End If

        Dim i As Integer
        Dim SPClass_ssdata As clsMessage
        Dim SPSsdataComplete As Boolean = False
        Dim SPSsdata(11) As Byte

        SPClass_ssdata = New clsMessage

        i = 0
        Try
            With SerialPort
                ' The settings and the first probe apply only when the shared SerialPort is
                ' closed. If the port is already open, the probe is skipped and the Close below
                ' shuts it before the sweep.
                If .IsOpen = False Then
                    .PortName = ComPortName
                    .BaudRate = Int(Val(TryBaudRate))
                    Dim CurrentComportBaudRate As Integer = Int(Val(cbComRate.Text))

                    .RtsEnable = True
                    .DtrEnable = True
                    .Handshake = Handshake.None
                    .Parity = Parity.None
                    .StopBits = StopBits.One
                    .DataBits = 8
                    ' The one-second timeouts bound single reads and writes; the byte-count
                    ' polling below has its own limit.
                    .ReadTimeout = 1000
                    .WriteTimeout = 1000
                    'MBNOTE this is where the read buffer size is set and may need to be change according to the data update rate requirements
                    .ReadBufferSize = RxBufferSize
                    .Open()
                    ' Clears anything queued for output so the read request below is the first
                    ' thing sent at this rate.
                    .DiscardOutBuffer()

                    If .IsOpen = True Then
                        'Send Request for ssdata which is 12 data bytes
                        SPClass_ssdata.SetWithCreatedReadRequest(40960UI, 0, enFrom.cleared)
                        fnSendRequest(SPClass_ssdata)

                        'wait for the 12 bytes of ssdata; a response means there is an SP PRO at this baud rate
                        Dim ReadTimesCount As Integer = 1
                        Dim ReadTimesRepetitions As Integer = 100 'limit on the number of waits so the loop cannot go on forever
                        ' The loop polls up to 99 times, sleeping FTDI_RetryWait milliseconds
                        ' between polls, so the wait per rate is about 99 × FTDI_RetryWait.
                        ' Success is judged only by at least 12 bytes arriving, not by their
                        ' content.
                        Do
                            If SerialPort_BytesToRead(0) >= 12 Then
                                .Close()
                                ' TryBaudRate is left unchanged because the requested rate
                                ' answered.
                                Exit Sub
                            End If
                            Application.DoEvents()
                            Thread.Sleep(FTDI_RetryWait)
                            Application.DoEvents()
                            ReadTimesCount += 1
                        Loop While ReadTimesCount < ReadTimesRepetitions
                    End If
                End If
                .Close()

            End With

            'no response at the given baud rate so try each of the valid baud rates
            For i = 0 To ValidBaudRatesForDirectOrUSB.Length - 1
                ' The sweep stops as soon as ConnectionStatus reads Disconnected, for example
                ' after a disconnect handled during DoEvents.
                If ConnectionStatus = enConnectionStatus.Disconnected Then Exit Sub
                ' Each rate has its own Try with an empty Catch, so an error at one rate moves on
                ' to the next. PortName keeps the value set in the first block.
                Try
                    With SerialPort
                        If .IsOpen = False Then
                            ' The requested rate is probed again during the sweep.
                            .BaudRate = ValidBaudRatesForDirectOrUSB(i)
                            If ValidBaudRatesForDirectOrUSB(i) = TryBaudRate Then
                                'this baud rate has already been tested above
                            End If

                            .Open()
                            .DiscardOutBuffer()

                            If .IsOpen = True Then
                                'Send Request for ssdata which is 12 data bytes
                                SPClass_ssdata.SetWithCreatedReadRequest(40960UI, 0, enFrom.cleared)
                                fnSendRequest(SPClass_ssdata)

                                Dim ReadTimesCount As Integer = 1
                                Dim ReadTimesRepetitions As Integer = 100 'limit on the number of waits so the loop cannot go on forever
                                Do
                                    If SerialPort_BytesToRead(0) >= 12 Then
                                        .Close()
                                        ' The answering rate is written back as text, so 19200
                                        ' becomes "19200" for the caller to use.
                                        TryBaudRate = ValidBaudRatesForDirectOrUSB(i).ToString
                                        Exit Sub
                                    End If
                                    Application.DoEvents()
                                    Thread.Sleep(FTDI_RetryWait)
                                    Application.DoEvents()
                                    ReadTimesCount += 1
                                Loop While ReadTimesCount < ReadTimesRepetitions
                            End If
                        End If
                        ' The port is closed after each unanswered rate so the IsOpen check passes
                        ' at the next rate.
                        .Close()

                    End With
                Catch
                End Try

            Next


        Catch ex As System.InvalidOperationException
            'Expected error
        Catch ex As System.UnauthorizedAccessException
            'Expected error
        Catch ex As System.ArgumentOutOfRangeException
            'Expected error
        Catch ex As System.ArgumentException
            'Expected error
        End Try
        'make sure the port is closed on all failures above
        If SerialPort.IsOpen Then SerialPort.Close()



    End Sub


    ''' <summary>
    ''' gets the USB Device Index(IE: the starting point of in the Detials arrays of the USB port selected by a user (IE: within the full list of USB devices and combos
    ''' </summary>
    ''' <param name="ComboxBox"></param>
    ''' <returns>USB device Index</returns>
    ''' <remarks></remarks>
    Public Function GetUsbDeviceIndex(ByVal ComboxBox As AntiScrollComboBox) As Integer
        Try
            Dim lngIndex As Integer
            ' Every guard returns -1, which also comes from a failed match, a blank index column
            ' or any exception, so callers get one value for no device.
            If ComboxBox.Items.Count = 0 Then Return -1
            If ComboxBox.SelectedItem Is Nothing Then Return -1
            If ComboxBox.SelectedItem.ToString = "" Then Return -1

            For lngIndex = 0 To UsbPortDetails.GetUpperBound(0)
                ' Column 5 holds the text shown in the combo and column 0 holds the device index
                ' as text, so the selected entry is found by an exact text match over the rows.
                If UsbPortDetails(lngIndex, 5) = ComboxBox.SelectedItem.ToString Then
                    'This is the one
                    If UsbPortDetails(lngIndex, 0) = "" Then Return -1
                    ' The first matching row wins; a non-numeric column 0 makes CType throw, and
                    ' the Catch then returns -1.
                    Return CType(UsbPortDetails(lngIndex, 0), Integer)
                End If
            Next
        Catch ex As Exception
            Return -1
        End Try

        Return -1

    End Function

End Class
