' Finds and opens connections to the inverter for the main form. ScanUSBConnectionBaudRate probes
' the selected FTDI USB device through the D2XX calls. It tries the caller's rate first, then each
' rate in ValidBaudRatesForDirectOrUSB, and writes back the first rate that gets a reply.
' AutoConnectToInverter leads into subConnectToInverterFromFileMenu, which marks the site
' Connected, makes sure site settings are saved and checks the settings for the chosen connection
' type. For USB it picks the FTDI or the serial path through UseFTDI_USB and UseSerial, then hands
' off to ConnectToInverter. The two friendly-name lookups read the shared UsbPortDetails table to
' map a USB device to a Microchip COM port.
Imports System.Threading
Imports ZModem
Imports System.Management
Imports SP_LINK.fclsMain

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arvio wrapper whose SetupMyArvioConnection must succeed before an "Arvio E-Maxx" connection
    ''' goes ahead.
    ''' </summary>
    Friend MyArvioEntry As mMyArvio.MyArvio

    ''' <summary>
    ''' Checked for IsOpen just before a serial connection is attempted; an already open port is
    ''' reported as in use and the connection is refused.
    ''' </summary>
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    ''' <summary>
    ''' When checked, ScanUSBConnectionBaudRate returns at once and the caller's rate is left as it
    ''' is.
    ''' </summary>
    Friend WithEvents cbDisableAutoBaudRate As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Probes the selected FTDI USB device for a baud rate at which the inverter answers.
    ''' TryBaudRate is ByRef: it stays unchanged when the caller's rate already gets a reply or when
    ''' no rate works. It is set to the matching ValidBaudRatesForDirectOrUSB entry when a later
    ''' rate gets one. A reply means at least 12 bytes waiting after a read request built for
    ''' &amp;HA000.
    ''' </summary>
    Public Sub ScanUSBConnectionBaudRate(ByRef TryBaudRate As String)

        ' Any connection type listed in this Case is not USB, so no scan is done; other types fall
        ' through to the scan.
        Select Case GetCurrentConnectionType()

            Case enConnectionType.Serial, enConnectionType.Modem, enConnectionType.Network, enConnectionType.Wireless, enConnectionType.SelectLive, enConnectionType.Arvio

                Exit Sub ' Not USB

        End Select

        If cbDisableAutoBaudRate.Checked Then
            Exit Sub
        End If

        Dim InverterVersion(11) As Byte
        Dim AlreadyOpen As Boolean = False
        Dim k As Integer
        Dim USB_Device_Index As Integer
        Dim MyMessageObj As New clsMessage

        ' Only -1 stops the scan here; it means no device could be matched in the USB list.
        USB_Device_Index = GetUsbDeviceIndex(cbUsbDevices)
        If USB_Device_Index = -1 Then Exit Sub

        ' First pass: with no handle open, the device is opened at TryBaudRate with 8 data bits, 1
        ' stop bit, no parity, no flow control, DTR raised and 1000 ms read and write timeouts.
        ' Any failed step after the open leaves the Try block, which also skips the rate sweep
        ' below, and drops to the final close.
        Try

            ' Hard coded speeds come first, followed by everything else
            If FT_Handle = 0 Then

                ' Open the device in use.
                FT_Status = FT_OpenByIndex(USB_Device_Index, FT_Handle)

                ' Check for an error.
                If (FT_Status <> FT_OK) Then
                    ' A failed open leaves the method at once, before the final close check.
                    Exit Sub
                Else

                    ' Reset the device.
                    FT_Status = FT_ResetDevice(FT_Handle)

                    ' Check for an error.
                    If (FT_Status <> FT_OK) Then
                        Exit Try
                    Else

                        ' Purge transmit and receive buffers.
                        FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or _
                                                    FT_PURGE_TX)

                        ' Check for an error.
                        If (FT_Status <> FT_OK) Then
                            Exit Try
                        Else

                            ' Set the baud rate.
                            FT_Status = FT_SetBaudRate(FT_Handle, Int(Val(TryBaudRate)))

                            ' Check for an error.
                            If (FT_Status <> FT_OK) Then
                                Exit Try
                            Else
                                ' Set the data characteristics.
                                FT_Status = FT_SetDataCharacteristics(FT_Handle, FT_DATA_BITS_8, _
                                                                  FT_STOP_BITS_1, FT_PARITY_NONE)

                                ' Check for an error.
                                If (FT_Status <> FT_OK) Then
                                    Exit Try
                                Else

                                    ' Set the flow control parameters.
                                    FT_Status = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, _
                                                                  FT_Current_XOn_Char, FT_Current_XOff_Char)

                                    If (FT_Status <> FT_OK) Then
                                        Exit Try
                                    Else

                                        ' Set the DTR.
                                        FT_Status = FT_SetDtr(FT_Handle)

                                        If (FT_Status <> FT_OK) Then
                                            Exit Try
                                        Else

                                            FT_Status = FT_SetTimeouts(FT_Handle, 1000, 1000)
                                            If (FT_Status <> FT_OK) Then
                                                Exit Try
                                            Else

                                                ' The transmit buffer is purged again just before
                                                ' the probe so nothing queued earlier goes out ahead
                                                ' of the request.
                                                FT_Status = FT_Purge(FT_Handle, FT_PURGE_TX)
                                                If (FT_Status <> FT_OK) Then
                                                    Exit Try
                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                End If

                ' Only a handle that opened is probed.
                If FT_Handle > 0 Then

                    ' The same read request is used at every rate; the length of the reply, not
                    ' its content, is what marks success.
                    MyMessageObj.SetWithCreatedReadRequest(&HA000, 0, enFrom.cleared)
                    fnSendRequest(MyMessageObj)

                    ' Polls up to 99 times, waiting FTDI_RetryWait between checks and pumping the
                    ' message loop around the sleep so the form stays responsive; if the wait were
                    ' 10 ms, that is about one second per rate.
                    For k = 1 To 99

                        If SerialPort_BytesToRead(0) >= 12 Then

                            SerialPort_Close()
                            ' Success at the caller's rate: the device is closed and TryBaudRate
                            ' keeps its value.
                            Exit Sub

                        End If

                        Application.DoEvents()
                        Threading.Thread.Sleep(FTDI_RetryWait)
                        Application.DoEvents()

                    Next

                End If

            End If

            ' The device is closed before the sweep; each rate below opens it only when FT_Handle
            ' is 0.
            SerialPort_Close()

            ' Rates are tried in list order and the first that gets a reply wins. Example: with a
            ' list of 9600, 19200, 57600 where only 57600 answers, TryBaudRate comes back as
            ' "57600".
            For k = 0 To ValidBaudRatesForDirectOrUSB.Length - 1

                ' Checked before each rate, so a change of ConnectionStatus to Disconnected, which
                ' can happen while DoEvents runs other handlers, ends the sweep.
                If ConnectionStatus = enConnectionStatus.Disconnected Then

                    Exit Sub

                End If

                If FT_Handle = 0 Then

                    ' Open the device in use.
                    FT_Status = FT_OpenByIndex(USB_Device_Index, FT_Handle)

                    ' Check for an error.
                    If (FT_Status <> FT_OK) Then
                        ' A failed open here also returns at once, without the final close check.
                        Exit Sub
                    Else

                        ' Reset the device.
                        FT_Status = FT_ResetDevice(FT_Handle)

                        ' Check for an error.
                        If (FT_Status <> FT_OK) Then
                            ' Exit Try inside the loop ends the whole sweep, not just this rate.
                            Exit Try
                        Else

                            ' Purge transmit and receive buffers.
                            FT_Status = FT_Purge(FT_Handle, FT_PURGE_RX Or _
                                                        FT_PURGE_TX)

                            ' Check for an error.
                            If (FT_Status <> FT_OK) Then
                                Exit Try
                            Else

                                ' Set the baud rate.
                                FT_Status = FT_SetBaudRate(FT_Handle, ValidBaudRatesForDirectOrUSB(k))

                                ' Check for an error.
                                If (FT_Status <> FT_OK) Then
                                    Exit Try
                                Else
                                    ' Set the data characteristics.
                                    FT_Status = FT_SetDataCharacteristics(FT_Handle, FT_DATA_BITS_8, _
                                                                      FT_STOP_BITS_1, FT_PARITY_NONE)

                                    ' Check for an error.
                                    If (FT_Status <> FT_OK) Then
                                        Exit Try
                                    Else

                                        ' Set the flow control parameters.
                                        FT_Status = FT_SetFlowControl(FT_Handle, FT_FLOW_NONE, _
                                                                      FT_Current_XOn_Char, FT_Current_XOff_Char)

                                        If (FT_Status <> FT_OK) Then
                                            Exit Try
                                        Else

                                            ' Set the DTR.
                                            FT_Status = FT_SetDtr(FT_Handle)

                                            If (FT_Status <> FT_OK) Then
                                                Exit Try
                                            Else

                                                FT_Status = FT_SetTimeouts(FT_Handle, 1000, 1000)
                                                If (FT_Status <> FT_OK) Then
                                                    Exit Try
                                                End If

                                            End If

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                    ' Drops any output still queued before the probe is sent at this rate.
                    SerialPort_DiscardOutBuffer()

                    If FT_Handle > 0 Then

                        MyMessageObj.SetWithCreatedReadRequest(&HA000, 0, enFrom.cleared)
                        fnSendRequest(MyMessageObj)

                        For j As Integer = 1 To 99

                            If SerialPort_BytesToRead(0) >= 12 Then

                                ' The rate that answered goes back to the caller as text through
                                ' the ByRef argument.
                                TryBaudRate = ValidBaudRatesForDirectOrUSB(k).ToString()
                                SerialPort_Close()
                                Exit Sub

                            End If

                            Application.DoEvents()
                            Threading.Thread.Sleep(FTDI_RetryWait)
                            Application.DoEvents()

                        Next

                    End If

                End If

                ' After a rate gets no reply, the device is closed and the code waits 20 ms before
                ' the next open.
                SerialPort_Close()
                Application.DoEvents()
                Threading.Thread.Sleep(20)
                Application.DoEvents()

            Next

        Catch ex As System.InvalidOperationException
        Catch ex As UnauthorizedAccessException
        Catch ex As ArgumentOutOfRangeException
        Catch ex As ArgumentException
        End Try

        ' Closes a device left open by an Exit Try or by one of the caught exceptions.
        If SerialPort_IsOpen() Then

            SerialPort_Close()

        End If

    End Sub

    ''' <summary>
    ''' Looks up the COM port number for a USB friendly name. It matches column 5 of UsbPortDetails
    ''' and returns column 6 of the first matching row as an Integer. It returns -1 for an empty
    ''' name, no match or an empty port column. Example: a row with column 5 equal to the name and
    ''' column 6 "7" gives 7, which the caller turns into "COM7".
    ''' </summary>
    Public Function GetMicrochipComPortNumberFromFriendlyName(ByVal FriendlyName As String) As Integer

        Dim k As Integer
        If FriendlyName = "" Then
            Return -1
        End If

        ' Only the first matching row counts; rows after it are never looked at.
        For k = 0 To UsbPortDetails.GetUpperBound(0)

            If UsbPortDetails(k, 5) = FriendlyName Then

                If UsbPortDetails(k, 6) = "" Then
                    Return -1
                Else
                    Return UsbPortDetails(k, 6)
                End If

            End If

        Next

        Return -1

    End Function

    ''' <summary>
    ''' Reports the column 0 flag of the first UsbPortDetails row whose column 5 equals
    ''' FriendlyName; an empty name or no match gives False.
    ''' </summary>
    Public Function IsItAMicrochipComPortFromFriendlyName(ByVal FriendlyName As String) As Boolean

        Dim k As Integer
        If FriendlyName = "" Then
            Return False
        End If

        For k = 0 To UsbPortDetails.GetUpperBound(0)

            If UsbPortDetails(k, 5) = FriendlyName Then

                ' Column 0 goes through CDbl and is compared with True, so the flag must be stored
                ' as text that a Double conversion accepts.
                If CDbl(UsbPortDetails(k, 0)) = True Then
                    Return True
                Else
                    Return False
                End If

            End If

        Next

        Return False

    End Function

    ''' <summary>
    ''' Connects automatically only when auto-connect is ticked, R&amp;D mode is on and nothing is
    ''' connected.
    ''' </summary>
    Friend Sub AutoConnectToInverter()

        If chkAutoConnect.Checked And RAndDModeEnabled Then
            If ConnectionStatus = enConnectionStatus.Disconnected Then

                ' If the last connection was a USB device and that device is no longer plugged in
                If cbConnectionType.Text = "USB" And (cbUsbDevices.Text = "") Then

                    ' A USB connection with an empty device box means the last device is gone, so
                    ' the list is rebuilt before connecting; the connect step then reports if
                    ' still no device is selected.
                    BuildNativeUSBList(cbUsbDevices)

                End If

                subConnectToInverterFromFileMenu()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Validates the settings for the chosen connection type and then calls ConnectToInverter. The
    ''' state is set to Connected first, and most exits before the hand-off set it back to
    ''' Disconnected. A FirmwareUpdateOnly purpose skips both save checks.
    ''' </summary>
    Friend Sub subConnectToInverterFromFileMenu(Optional ByVal ConnectionPurpose As enConnectionPurpose = enConnectionPurpose.Normal)

        Dim i As Integer
        Dim Index As Integer
        Dim ComPort As Integer
        Dim bItExists As Boolean
        Dim PortName As String
        Dim index1 As Short
        Dim index2 As Short

        Try
            mSite.SetState(enConnectionStatus.Connected)


            ' An open site file, or a firmware-only connection, needs no first save; otherwise the
            ' site must be saved before connecting.
            If CurrentSiteFileNameAndLoc <> "" Or ConnectionPurpose = enConnectionPurpose.FirmwareUpdateOnly Then
                ' Skip this dialog entirely
            Else

                ' They chose to open a site but it didn't save.
                GetRidOfSplashScreen()

                If MessageBox.Show("The Site Information has not been saved." & vbCrLf &
                "These changes need to be saved before a connection " &
                "can be established." & vbCrLf &
                "Save changes now or cancel.", "SP LINK", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.OK Then

                    ' fnSaveSiteOrSaveSiteAs returning False, whether cancelled or failed, aborts
                    ' the connection.
                    If fnSaveSiteOrSaveSiteAs(False) = False Then ' Save cancelled or failed
                        mSite.SetState(enConnectionStatus.Disconnected)
                        Exit Sub
                    End If
                Else
                    ' They chose to cancel the connection.
                    mSite.SetState(enConnectionStatus.Disconnected)
                    Exit Sub
                End If

            End If

            ' Unsaved changes to an existing site are saved without asking when
            ' SiteSettingSilentSave is set, otherwise only after the user confirms.
            If SiteSettingHasChanged And ConnectionPurpose <> enConnectionPurpose.FirmwareUpdateOnly Then

                If SiteSettingSilentSave Then
                    If fnSaveSiteOrSaveSiteAs(False) = False Then ' Save cancelled or failed
                        mSite.SetState(enConnectionStatus.Disconnected)
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("The Site Information has unsaved changes." & vbCrLf &
                "These changes need to be saved before a connection " &
                "can be established." & vbCrLf &
                "Save changes now or cancel.", "SP LINK", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.OK Then

                        If fnSaveSiteOrSaveSiteAs(False) = False Then ' Save cancelled or failed
                            mSite.SetState(enConnectionStatus.Disconnected)
                            Exit Sub
                        End If
                    Else
                        ' They chose to cancel the connection.
                        mSite.SetState(enConnectionStatus.Disconnected)
                        Exit Sub
                    End If
                End If

            End If

            If cbConnectionType.Text = "USB" Then

                If cbUsbDevices.SelectedItem = "" Then
                    GetRidOfSplashScreen()
                    MessageBox.Show("There is no USB device selected.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mSite.SetState(enConnectionStatus.Disconnected)
                    PutBackSplashScreen()
                    Exit Sub
                End If

                ' With a serial number entered, the selection moves to the first listed device
                ' whose text contains it. If none does and a ZigBee device was found, the ZigBee
                ' entry is chosen instead.
                If tbSerialNumber.Text = "" Then

                Else

                    If CBool(cbUsbDevices.SelectedItem.Contains(tbSerialNumber.Text)) = True Then
                        ' It exists
                    Else

                        For i = 0 To cbUsbDevices.Items.Count - 1
                            If cbUsbDevices.Items(i).ToString.Contains(tbSerialNumber.Text) Then
                                cbUsbDevices.SelectedIndex = i
                                Exit For
                            End If
                        Next

                    End If

                    If CBool(cbUsbDevices.SelectedItem.Contains(tbSerialNumber.Text)) = True Then
                        ' It exists
                    Else

                        If FoundZigBeeOnUsb Then
                            cbUsbDevices.Text = "ZigBee Wireless Connection"
                        End If

                    End If

                End If

                ' A negative index means no FTDI device matched. The codes -2 to -6 decide below
                ' how the device is reached as a serial port. UseSerial is set even when no COM
                ' port number is found. A listed FTDI device (index 0 to N) is reached through the
                ' D2XX driver, however the list was filled.
                Index = GetUsbDeviceIndex(cbUsbDevices)
                If Index < 0 Then
                    ' No FTDI chip is found but maybe a Microchip HID device is.

                    UseFTDI_USB = False
                    UseSerial = True ' Treat the Microchip HID device as a serial port

                    ' ComPort comes from the Microchip table; a value of 0 or below means no port,
                    ' and the COM box is left as it was.
                    ComPort = GetMicrochipComPortNumberFromFriendlyName(cbUsbDevices.Text)
                    If ComPort > 0 Then

                        cbComPort.Text = "COM" & ComPort

                        ' Codes -4 and -5 switch the connection type to Serial, while -6, -4 and
                        ' -3 force 57600. Example: Index -4 with ComPort 5 gives "COM5", type
                        ' Serial and rate 57600.
                        Select Case Index
                            Case -2
                            Case -3
                            Case -4 ' Serial
                                cbConnectionType.Text = "Serial"
                            Case -5 ' Modem
                                cbConnectionType.Text = "Serial"
                            Case -6 ' USB dongle that looks like a Microchip HID device
                        End Select

                        Select Case Index
                            Case -6
                                cbComRate.Text = "57600"
                            Case -5
                            Case -4
                                cbComRate.Text = "57600"
                            Case -3
                                cbComRate.Text = "57600"
                        End Select

                    Else

                        ' Without a COM port, only -6 changes anything, turning the connection
                        ' into Wireless.
                        Select Case Index
                            Case -6 ' USB dongle that looks like a Microchip HID device
                                cbConnectionType.Text = "Wireless"
                        End Select

                    End If

                Else
                    ' A listed FTDI device uses the D2XX path instead of a serial port.
                    UseFTDI_USB = True
                    UseSerial = False
                End If

            End If

            If cbConnectionType.Text = "Network" Then
                ' Network needs both a host and a port; their values are not otherwise checked
                ' here.
                If tbIPAddress.Text = "" Or tbIPPort.Text = "" Then

                    GetRidOfSplashScreen()
                    MessageBox.Show("Network information is incomplete." & vbCrLf & vbCrLf &
                                "Hostname (or IP Address) and a Port number must be specified.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mSite.SetState(enConnectionStatus.Disconnected)
                    PutBackSplashScreen()
                    Exit Sub

                End If
            End If

            ' A Select.live serial chosen in the list becomes the site's serial number, and the
            ' list is hidden and emptied; with nothing chosen, the current serial number stays.
            If cbConnectionType.Text = "Select.live" Then
                If lbSelectLiveSerials.Items.Count > 0 Then
                    If lbSelectLiveSerials.SelectedItem IsNot Nothing AndAlso lbSelectLiveSerials.SelectedItem.ToString <> "" Then

                        tbSerialNumber.Text = lbSelectLiveSerials.SelectedItem.ToString
                        lbDetectedDevices.Visible = False
                        lbSelectLiveSerials.Visible = False
                        lbSelectLiveSerials.Items.Clear()
                    End If
                End If
            End If

            If cbConnectionType.Text = "Arvio E-Maxx" Then
                If Not (MyArvioEntry.SetupMyArvioConnection()) Then
                    mSite.SetState(enConnectionStatus.Disconnected)
                    Exit Sub
                End If
            End If

            ' For serial connections, including USB devices reached as COM ports, the port in
            ' cbComPort must be among the system's serial ports.
            If UseSerial Then

                bItExists = False

                PortName = ""

                For index1 = 0 To My.Computer.Ports.SerialPortNames.Count - 1

                    PortName = My.Computer.Ports.SerialPortNames.Item(index1)

                    ' Names are normalized by reading the digits after "COM" with Val, so "COM07"
                    ' compares equal to "COM7".
                    If PortName.Substring(0, 3) = "COM" Then
                        PortName = "COM" & Val(Mid(PortName, 4))
                    End If

                    If PortName = cbComPort.Text Then
                        bItExists = True
                    End If

                Next

                If bItExists Then
                    ' Everything is fine.  Fall into account.
                Else

                    If cbComPort.Text = "" And cbUsbDevices.Visible = True Then
                        ' This came from unplugging a USB when connected.
                        ' The USB scan will do something if a USB comes back,
                        '  so we can ignore this currently offline event.
                        Exit Sub

                    End If

                    GetRidOfSplashScreen()
                    MessageBox.Show("The COM Port does not exist." & vbCrLf &
                                    "Please select a new COM Port from Connection Settings " &
                                    "under the Site" & ChrW(160) & "Information tab.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    PutBackSplashScreen()

                    ' Re-Populate combo box with the existing COM Ports.
                    cbComPort.Items.Clear()

                    ' The COM box is refilled with the normalized names so the user can pick a
                    ' port that exists.
                    For index2 = 0 To My.Computer.Ports.SerialPortNames.Count - 1

                        PortName = My.Computer.Ports.SerialPortNames.Item(index2)

                        If PortName.Substring(0, 3) = "COM" Then
                            PortName = "COM" & Val(Mid(PortName, 4))
                        End If

                        cbComPort.Items.Add(PortName)

                    Next

                    mSite.SetState(enConnectionStatus.Disconnected)
                    Exit Sub

                End If

                ' A modem connection cannot dial without a phone number, so an empty one stops
                ' here.
                If cbConnectionType.Text = "Modem" Then
                    If tbModemNumber.Text = "" Then
                        GetRidOfSplashScreen()
                        MessageBox.Show("No Modem Phone Number has been entered in the Connection Settings." & vbCrLf &
                             "Please enter the Modem Phone Number or change the Connection Type to Direct.",
                             "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        mSite.SetState(enConnectionStatus.Disconnected)
                        PutBackSplashScreen()
                        Exit Sub
                    End If
                End If

                If SerialPort.IsOpen Then
                    GetRidOfSplashScreen()
                    MessageBox.Show("The selected Communication port (" & cbComPort.Text & ") is already in use!" & vbCrLf & vbCrLf &
                                    "   - Please close any applications which may be " &
                                    "using the port." & vbCrLf & vbCrLf &
                                    "   OR" & vbCrLf & vbCrLf &
                                    "   - Try using another port." & vbCrLf & vbCrLf &
                                    "Then try connecting again.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mSite.SetState(enConnectionStatus.Disconnected)
                    PutBackSplashScreen()
                    Exit Sub
                End If

            End If

            ' The rate text goes through Val and Int, so an empty or non-numeric box gives 0; the
            ' port text is passed for every connection type.
            ConnectToInverter(GetCurrentConnectionType(),
                              cbComPort.Text,
                              True,
                              Int(Val(cbComRate.Text)),
                              ConnectionPurpose)

        Catch ex As Exception
            ' Outside R&D mode, exceptions are dropped silently; the connection state is set back
            ' to Disconnected.
            If RAndDModeEnabled Then MsgBox(ex.ToString)
            mSite.SetState(enConnectionStatus.Disconnected)

        End Try

    End Sub

End Class
