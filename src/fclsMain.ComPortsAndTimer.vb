' Keeps the main form's connection controls in step with the USB and serial hardware on the
' machine, and drives the periodic work of a connection from one timer. ListUSBDevices queries WMI
' for recognised USB serial adapters and returns one seven-string row per adapter that has a COM
' number. UpdateCOMPortListFromSystem adds ports to a combo box and removes ones that have
' vanished so the box matches the system's port names. MainFormTimer_Tick does all the periodic
' work. While disconnected it throttles USB scans and refreshes the port list. In every state it
' then queues requests, sends, receives and hands off scan results, and each of those steps is
' guarded by an _IsRunning flag so a nested call skips it.
Option Explicit On
Imports System.IO.Ports
Imports ZModem
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Text.RegularExpressions

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The USB device list that ShowOrHidePortSettings checks against the display names
    ''' ListUSBDevices writes into element 5 of each row.
    ''' </summary>
    Friend WithEvents cbUsbDevices As SP_LINK.AntiScrollComboBox
    Friend WithEvents cbStopUSBScanForFTDI As System.Windows.Forms.CheckBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button

    ''' <summary>
    ''' Set to Now at the start of every MainFormTimer tick.
    ''' </summary>
    Friend MainFormTimersLastTick As Date
    ''' <summary>
    ''' Cycles 0 through 8 in MainFormTimer_Tick, so the blocks under Case 0 run on one tick out of
    ''' every nine.
    ''' </summary>
    Private DividerCounter As Integer
    ''' <summary>
    ''' Reference time for the tick's 12-second check before PanelHelpReminder is hidden.
    ''' </summary>
    Private TimeProgramStarted As Date

    ''' <summary>
    ''' Win32 flag values for SetThreadExecutionState. With ES_CONTINUOUS a setting lasts until it
    ''' is changed; without it, the other bits only reset the idle timers once.
    ''' </summary>
    <FlagsAttribute()> _
    Enum EXECUTION_STATE As UInteger
        ES_SYSTEM_REQUIRED = &H1
        ES_DISPLAY_REQUIRED = &H2
        ES_USER_PRESENT = &H4
        ES_AWAYMODE_REQUIRED = &H40
        ES_CONTINUOUS = &H80000000UI
    End Enum

    ''' <summary>
    ''' Win32 call that tells the system this thread needs the machine (or the display) kept on. It
    ''' returns the previous state, or zero on failure.
    ''' </summary>
    <DllImport("Kernel32.DLL", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function SetThreadExecutionState(ByVal state As EXECUTION_STATE) As EXECUTION_STATE
    End Function

    ''' <summary>
    ''' Signature of DataReceivedRoutineDelegate, which the tick runs through Me.Invoke for serial
    ''' and FTDI USB links.
    ''' </summary>
    Delegate Sub DataReceivedRoutineDelegateType()

    ''' <summary>
    ''' Returns one String(6) row per recognised adapter and sets FoundZigBeeOnUsb from the same
    ''' scan. Row layout: 0 is a negative kind code (-2 to -6), 1 is the raw serial text, 2 to 4 are
    ''' model and serial parts, 5 is the display name and 6 is the COM number digits.
    ''' </summary>
    Friend Function ListUSBDevices() As List(Of String())
        Dim objReturn As New List(Of String())
        ' Each Win32_USBControllerDevice instance links a USB controller to a device. Its
        ' Dependent property is a reference path that ends in the device's quoted DeviceID.
        Dim MgmtClass As New ManagementClass("Win32_USBControllerDevice")
        Dim Coll As ManagementObjectCollection = MgmtClass.GetInstances
        Dim RetBuff As String()
        Dim Manage As ManagementObject
        Dim ManageFTDIZigbee As Boolean = False
        For Each Manage In Coll
            Dim USBDeviceString As String
            USBDeviceString = Manage.Properties("Dependent").Value.ToString
            Dim SerialNumber As String = ""
            Dim ManageFTDISerialNumber As Boolean = False
            Dim ManageFTDIZigbeeSerialNumber As Boolean = False
            Dim ManageAttenSerialNumber As Boolean = False
            Dim ManageFTDIBadSerialNumber As Boolean = False
            Dim ManageBelkinSerialNumber As Boolean = False
            Dim ManageProlificSerialNumber As Boolean = False
            ' Only IDs holding one of these five vendor/product pairs are looked up further. The
            ' last pair uses '+' separators and counts only when FTDIBUS also appears.
            If USBDeviceString.Contains("VID_04D8&PID_000A") Or USBDeviceString.Contains("VID_0557&PID_2008") Or USBDeviceString.Contains("VID_050D&PID_0109") Or USBDeviceString.Contains("VID_067B&PID_2303") Or (USBDeviceString.Contains("FTDIBUS") And USBDeviceString.Contains("VID_0403+PID_8508+")) Then
                ' Removing the quotes and keeping the text after DeviceID= leaves the bare PnP
                ' device ID, which is the key for the Win32_PnPEntity query below.
                USBDeviceString = Replace(USBDeviceString, Chr(34), "")
                USBDeviceString = Split(USBDeviceString, "DeviceID=")(1)
                Dim WMI_Searcher As ManagementObjectSearcher
                ' Apostrophes are escaped so the ID can sit inside the quoted WQL string literal.
                WMI_Searcher = New ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & USBDeviceString.Replace("'", "\'") & "'")
                Dim queryCollection As ManagementObjectCollection = WMI_Searcher.Get()
                Dim m As ManagementObject
                For Each m In queryCollection
                    Try
                        ' Each branch takes the text after the matched pair as the serial and sets
                        ' one flag, and Exit Try jumps to the row-building step. A branch whose
                        ' inner test fails sets no flag and falls through, so no row is added for
                        ' that entity.
                        Dim DeviceID As String = m("DeviceID").ToString()
                        If InStr(DeviceID, "VID_0557&PID_2008") Then
                            SerialNumber = Split(DeviceID, "VID_0557&PID_2008")(1)
                            ManageAttenSerialNumber = True
                            Exit Try
                        ElseIf InStr(DeviceID, "VID_050D&PID_0109") Then
                            SerialNumber = Split(DeviceID, "VID_050D&PID_0109")(1)
                            ManageBelkinSerialNumber = True
                            Exit Try
                        ElseIf InStr(DeviceID, "VID_067B&PID_2303") Then
                            SerialNumber = Split(DeviceID, "VID_067B&PID_2303")(1)
                            ManageProlificSerialNumber = True
                            Exit Try
                        ElseIf InStr(DeviceID, "VID_0403+PID_8508+") Then
                            SerialNumber = Split(DeviceID, "VID_0403+PID_8508+")(1)
                            ' Continue For moves to the next entity of the inner loop, so an ID
                            ' with nothing after the pair is skipped.
                            If SerialNumber.Length = 0 Then Continue For
                            If SerialNumber.Contains("ZIGBEE") Then
                                ManageFTDIZigbeeSerialNumber = True
                                Exit Try
                            ElseIf SerialNumber.Contains("_") Then
                                ManageFTDISerialNumber = True
                                ' Cuts the serial at its first upper-case letter, so "1234_5X"
                                ' becomes "1234_5". With no such letter the text is kept whole.
                                Dim rx As Match = Regex.Match(SerialNumber, "[A-Z]")
                                If rx.Success Then SerialNumber = SerialNumber.Substring(0, rx.Index)
                                Exit Try
                            End If
                        ElseIf InStr(DeviceID, "VID_04D8&PID_000A\SPPRO") Then
                            SerialNumber = Split(DeviceID, "VID_04D8&PID_000A\SPPRO")(1)
                            If SerialNumber.Contains("_") Then
                                ManageFTDISerialNumber = True
                                Exit Try
                            End If
                        ElseIf InStr(DeviceID, "VID_04D8&PID_000A\") Then
                            SerialNumber = Split(DeviceID, "VID_04D8&PID_000A\")(1)
                            ' After the bare prefix, only an ID containing '&' is listed, and it
                            ' is listed as an unidentified device.
                            If SerialNumber.Contains("&") Then
                                ManageFTDIBadSerialNumber = True
                                Exit Try
                            End If
                        Else
                            Continue For
                        End If
                    Catch ex As Exception
                        Continue For
                    End Try
                    ' The flags are declared inside the outer loop, so they start False for each
                    ' controller link.
                    If ManageFTDISerialNumber Or ManageFTDIBadSerialNumber Or ManageAttenSerialNumber Or ManageBelkinSerialNumber Or ManageFTDIZigbeeSerialNumber Or ManageProlificSerialNumber Then
                        Dim ComPortName As String = m("Name").ToString
                        ' Takes the digits between "(COM" and ")". For "USB Serial Port (COM12)",
                        ' ComLength is 5 (the length of "COM12"), and Substring(ComStart + 4, 2)
                        ' gives "12".
                        If ComPortName.Contains("(COM") Then
                            Dim ComStart As Integer
                            ComStart = ComPortName.IndexOf("(")
                            Dim ComLength As Integer = ComPortName.IndexOf(")", ComStart + 1) - ComStart - 1
                            ComPortName = ComPortName.Substring(ComStart + 4, ComLength - 3)
                        Else
                            ' "-1" fails the > 0 test below, so a device whose name carries no COM
                            ' number gets no row.
                            ComPortName = "-1"
                        End If
                        If CDbl(ComPortName) > 0.0 Then
                            ReDim RetBuff(6)
                            If ManageAttenSerialNumber = True Then
                                RetBuff(0) = (-5).ToString
                                RetBuff(1) = ""
                                RetBuff(2) = ""
                                RetBuff(3) = ""
                                RetBuff(4) = ""
                                RetBuff(5) = "ATEN USB to Serial on COM" + ComPortName.ToString()
                                RetBuff(6) = ComPortName.ToString
                                objReturn.Add(RetBuff)
                            ElseIf ManageBelkinSerialNumber = True Then
                                RetBuff(0) = (-5).ToString
                                RetBuff(1) = ""
                                RetBuff(2) = ""
                                RetBuff(3) = ""
                                RetBuff(4) = ""
                                RetBuff(5) = "Belkin USB to Serial on COM" + ComPortName.ToString()
                                RetBuff(6) = ComPortName.ToString
                                objReturn.Add(RetBuff)
                            ElseIf ManageProlificSerialNumber = True Then
                                RetBuff(0) = (-5).ToString
                                RetBuff(1) = ""
                                RetBuff(2) = ""
                                RetBuff(3) = ""
                                RetBuff(4) = ""
                                RetBuff(5) = "Prolific USB to Serial on COM" + ComPortName.ToString()
                                RetBuff(6) = ComPortName.ToString
                                objReturn.Add(RetBuff)
                            ElseIf ManageFTDIZigbeeSerialNumber = True Then
                                ' Recorded for FoundZigBeeOnUsb only here, where a ZigBee row is
                                ' actually added.
                                ManageFTDIZigbee = True
                                RetBuff(0) = (-6).ToString
                                RetBuff(1) = "ZigBee"
                                RetBuff(2) = "ZigBee"
                                RetBuff(3) = ""
                                RetBuff(4) = "ZigBee"
                                RetBuff(5) = "ZigBee Wireless Connection"
                                RetBuff(6) = ComPortName.ToString
                                objReturn.Add(RetBuff)
                            ElseIf ManageFTDIBadSerialNumber = True Then
                                RetBuff(0) = (-4).ToString
                                RetBuff(1) = ""
                                RetBuff(2) = ""
                                RetBuff(3) = ""
                                RetBuff(4) = ""
                                RetBuff(5) = "Unidentified Device on COM" + ComPortName.ToString()
                                RetBuff(6) = ComPortName.ToString
                                objReturn.Add(RetBuff)
                            ElseIf ManageFTDISerialNumber Then
                                'We now know there is at least one SP PRO device on USB
                                If InStr(USBDeviceString, "VID_0403+PID_8508+") Then
                                    ' Two ID families both set ManageFTDISerialNumber. The
                                    ' controller-side string tells them apart: kind -2 for the '+'
                                    ' pair here, and kind -3 for VID_04D8&PID_000A below.
                                    RetBuff(0) = (-2).ToString
                                    RetBuff(1) = SerialNumber
                                    RetBuff(2) = USBShortModelNumber(SerialNumber)
                                    RetBuff(3) = USBModelSuffix(SerialNumber)
                                    RetBuff(4) = USBSerialNumber(SerialNumber)
                                    RetBuff(5) = USBDeviceFriendlyName(SerialNumber, " FTDI")
                                    RetBuff(6) = ComPortName.ToString
                                    objReturn.Add(RetBuff)
                                ElseIf InStr(USBDeviceString, "VID_04D8&PID_000A") Then
                                    RetBuff(0) = (-3).ToString
                                    RetBuff(1) = SerialNumber
                                    RetBuff(2) = USBShortModelNumber(SerialNumber)
                                    RetBuff(3) = USBModelSuffix(SerialNumber)
                                    RetBuff(4) = USBSerialNumber(SerialNumber)
                                    RetBuff(5) = USBDeviceFriendlyName(SerialNumber, " CC2017")
                                    RetBuff(6) = ComPortName.ToString
                                    objReturn.Add(RetBuff)
                                End If
                            End If
                        End If
                    End If
                Next
                ' Both WMI objects are released for each matching device before the outer loop
                ' moves on.
                queryCollection.Dispose()
                WMI_Searcher.Dispose()
            End If
        Next
        Coll.Dispose()
        MgmtClass.Dispose()
        ' FoundZigBeeOnUsb is overwritten on every scan, so it ends False when this scan adds no
        ' ZigBee row.
        FoundZigBeeOnUsb = ManageFTDIZigbee
        Return (objReturn)
    End Function

    ''' <summary>
    ''' Moves focus off cbUsbDevices when the chosen connection type does not use it. Wireless is
    ''' turned into a USB connection when a matching USB device is present. Any exception is
    ''' swallowed, so a control in an odd state cannot end the timer tick that calls this method.
    ''' </summary>
    Friend Sub ShowOrHidePortSettings()
        Dim PortSelected As Boolean = False
        Try
            Select Case cbConnectionType.Text
                Case ""
                Case "Serial"
                    If cbUsbDevices.Focused Then
                        tabConnection.Focus()
                    End If
                Case "USB"
                    If FoundSpProOnUsb Then
                    End If
                Case "Wireless"
                    ' "ZigBee Wireless Connection" is the exact text ListUSBDevices puts in
                    ' element 5 of a ZigBee row, so this selects that adapter in the USB list.
                    If FoundZigBeeOnUsb And cbUsbDevices.Focused Then
                        cbConnectionType.Text = "USB"
                        cbUsbDevices.SelectedItem = "ZigBee Wireless Connection"
                    ElseIf FoundSpProOnUsb And cbUsbDevices.SelectedItem = "Dalsalio SP PRO" And cbUsbDevices.Focused Then
                        cbConnectionType.Text = "USB"
                    ElseIf cbUsbDevices.Focused Then
                        tabConnection.Focus()
                    End If
                Case Else
                    If cbUsbDevices.Focused Then
                        tabConnection.Focus()
                    End If
            End Select
            ' Connect is enabled unless the type is USB and the device list is empty.
            btnConnect.Enabled = (cbUsbDevices.Items.Count > 0) Or (cbConnectionType.Text <> "USB")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Two passes over the combo box. The first adds system ports it lacks, and the second removes
    ''' entries that are no longer system ports. An exception ends only the pass it happens in.
    ''' </summary>
    Friend Sub UpdateCOMPortListFromSystem(ByVal ComboBox As SP_LINK.AntiScrollComboBox)
        Dim RAndDmsgboxes As Boolean = False
        Dim numcount As Integer
        Dim FoundIt As Boolean
        Dim COM_name As String
        Dim IC, SC As Integer
        Dim FoundItInTheComboList As Boolean
        Dim TotalComPortCount As Integer
        Try
            ' First pass. Each system name is compared in normalised form with every existing
            ' entry.
            For numcount = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                COM_name = ""
                FoundIt = False
                COM_name = My.Computer.Ports.SerialPortNames(numcount)
                For IC = 0 To ComboBox.Items.Count - 1
                    COM_name = My.Computer.Ports.SerialPortNames(numcount)
                    ' Normalises the number, so "COM03" becomes "COM3" because Val("03") is 3. A
                    ' name shorter than three characters throws here and ends this pass.
                    If COM_name.Substring(0, 3) = "COM" Then COM_name = "COM" & Val(Mid(COM_name, 4))
                    If ComboBox.Items.Item(IC).ToString = COM_name Then
                        FoundIt = True
                    End If
                Next
                If FoundIt = False Then
                    ComboBox.Items.Add(COM_name)
                    ' Reselects the remembered port when it reappears.
                    If COM_name = DirectCommPort_MightHaveGoneMissing Then ComboBox.Text = COM_name
                End If
            Next
        Catch ex As Exception
            If RAndDModeEnabled And RAndDmsgboxes Then MsgBox("Exception Caught, fclsMain.UpdateCOMPortListFromSystem.add")
        End Try
        Try
            ' Second pass. The loop's upper bound is fixed when the loop starts, so after a
            ' removal IC can pass the last index; the checks on Items.Count skip those indices.
            For IC = 0 To ComboBox.Items.Count - 1
                FoundItInTheComboList = False
                Dim strComPortOnSystem As String = ""
                For SC = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                    'Here we have a problem - When the combo box gets to 1, the serial port is out!
                    If ComboBox.Items.Count - 1 < IC Then
                        Exit For
                    Else
                        strComPortOnSystem = My.Computer.Ports.SerialPortNames(SC)
                        If strComPortOnSystem.Substring(0, 3) = "COM" Then strComPortOnSystem = "COM" & Val(Mid(strComPortOnSystem, 4))
                        If ComboBox.Items.Item(IC).ToString = strComPortOnSystem Then
                            FoundItInTheComboList = True
                        End If
                    End If
                Next
                If FoundItInTheComboList = False Then
                    ' ComPort has dissappeared
                    If ComboBox.Items.Count - 1 >= IC Then
                        ' If the vanished port is the one shown, the text switches to
                        ' DirectCommPort_MightHaveGoneMissing when ItemExists reports that entry.
                        ' This happens before the item is removed.
                        If ComboBox.Text = ComboBox.Items(IC).ToString Then
                            If ComboBox.ItemExists(DirectCommPort_MightHaveGoneMissing) Then ComboBox.Text = DirectCommPort_MightHaveGoneMissing
                        End If
                        ComboBox.Items.Remove(ComboBox.Items(IC))
                    End If
                End If
            Next IC
        Catch ex As Exception 'The above code does not work. Why? Maybe when the serial port is corrected in the settings selection, the serial ports are cleared and recreated (because a selected com port has been removed)
            If RAndDModeEnabled And RAndDmsgboxes Then MsgBox("Exception Caught, Line fclsMain.UpdateCOMPortListFromSystem.delete, ComboItemCount:" & ComboBox.Items.Count & " SerialCount: " & My.Computer.Ports.SerialPortNames.Count)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the model list from one of two arrays, skipping empty strings.
    ''' </summary>
    Friend Sub LoadInverterModelsToInverterModelCombobox(ByVal ShowAll As Boolean)
        cbInverterModel.Items.Clear()
        ' Sorted is True while the models are added so they come out in order. It is then turned
        ' off so the blank entry appended afterwards stays last.
        cbInverterModel.Sorted = True
        If ShowAll Then
            For Each strModel In SP_PRO_ModelNumbers
                If strModel <> "" Then cbInverterModel.Items.AddRange(New Object() {strModel})
            Next
        Else
            For Each strModel In SP_PRO_Production_Only_ModelNumbers
                If strModel <> "" Then cbInverterModel.Items.AddRange(New Object() {strModel})
            Next
        End If
        cbInverterModel.Sorted = False
        cbInverterModel.Items.AddRange(New Object() {""})
    End Sub

    ''' <summary>
    ''' Does all periodic work of the form. The disconnected section runs first, then the connected
    ''' section, then sending, receiving and handing off serial scan results in that order.
    ''' </summary>
    Private Sub MainFormTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainFormTimer.Tick
        Dim IntervalFromLastTick = Now - MainFormTimersLastTick
        MainFormTimersLastTick = Now
        ' Counts 0, 1 … 8, 0, so Case 0 below runs on every ninth tick.
        If DividerCounter < 8 Then
            DividerCounter = DividerCounter + 1
        Else
            DividerCounter = 0
        End If

        ' While disconnected, this section hides the phase label, throttles USB scans, and once
        ' per divider cycle does the slower housekeeping.
        If ConnectionStatus = enConnectionStatus.Disconnected Then
            lblPhaseLabel.Text = ""
            lblPhaseLabel.Visible = False
            CheckIfForceTabSelectionToSiteDetails()
            Select Case SoftwareMode
                Case enSoftwareMode.SPLink_FullVersion
                    'Timer interval runs at 125mS
                    If ConnectionStatus = enConnectionStatus.Disconnected Then
                        ' The check box stops all automatic USB scanning.
                        If Not cbStopUSBScanForFTDI.Checked Then
                            Static WaitOneCheckUSB As Integer = 0
                            ' Scans on the first tick and every 50th tick after it, or at once
                            ' when ForceUSBCheck is set. BuildNativeUSBList runs only for a USB
                            ' connection or a forced check; otherwise only ShowOrHidePortSettings
                            ' runs.
                            If WaitOneCheckUSB = 0 Or ForceUSBCheck = True Then
                                If cbConnectionType.Text = "USB" Or ForceUSBCheck Then
                                    BuildNativeUSBList(cbUsbDevices)
                                Else
                                    ShowOrHidePortSettings()
                                End If
                            End If
                            WaitOneCheckUSB = WaitOneCheckUSB + 1
                            If WaitOneCheckUSB >= 50 Then WaitOneCheckUSB = 0
                        End If
                    End If
                    Select Case DividerCounter
                        Case 0 ' Will run every 1000mS
                            If PanelHelpReminder.Visible Then
                                Dim D As TimeSpan
                                D = Now - TimeProgramStarted
                                ' Hides the help reminder once 12 seconds have passed since
                                ' TimeProgramStarted.
                                If D.TotalSeconds >= 12 Then ' Number of seconds to wait before making the ? reminder invisible
                                    PanelHelpReminder.Hide()
                                End If
                            End If
                            Select Case cbConnectionType.Text
                                Case "USB", "Serial", "Direct", "Modem", "Wireless"
                                    ' Only the serial-based connection types refresh the COM port
                                    ' list; Network and Arvio E-Maxx do nothing here.
                                    UpdateCOMPortListFromSystem(cbComPort)
                                Case "Network"
                                Case "Arvio E-Maxx"
                            End Select
                            Try
                                ' Picks the first port when none is shown. Any error is ignored so
                                ' the rest of the tick still runs.
                                If cbComPort.Items IsNot Nothing AndAlso cbComPort.Text = "" And cbComPort.Items.Count > 0 Then
                                    cbComPort.SelectedIndex = 0
                                End If
                            Catch
                            End Try

                            ' Static locals keep their values between ticks, so the web build
                            ' comparison runs at most once for this form.
                            Static FirstTimeWeNeedToPackConfigFile As Boolean = False
                            Static VersionCheckHasRaunRecently As Boolean = False
                            ' Skipped entirely when either command-line mode was found.
                            If FoundCLI_Download_SiteFile = False And FoundCLI_QuickView = False Then
                                If FirstTimeWeNeedToPackConfigFile = False And NeedToCompareWebUpdates Then
                                    FirstTimeWeNeedToPackConfigFile = True
                                    CompareLatestWebBuild(False)
                                    VersionCheckHasRaunRecently = True
                                    NeedToCompareWebUpdates = False
                                End If
                            End If
                            Static RunItOnce As Boolean = False
                            ' Waits until NeedToCompareWebUpdates is False, so the guide comes
                            ' after the web comparison, and RunItOnce limits it to a single try.
                            If RunItOnce = False And NeedToCompareWebUpdates = False Then
                                RunItOnce = True
                                ' A non-zero DisableEasyStartGuide registry value suppresses the
                                ' guide.
                                If ShowEasyStartGuideOnStartup = True And NormalSpLinkStart = True And LoadLastSiteOnStartup = False And mRegistry.GetRegistryValueDWord("DisableEasyStartGuide", 0, "") = 0 Then
                                    ' Shown from the message loop, not inside this tick: Mono runs no
                                    ' tick of a timer whose tick is still running, and this timer
                                    ' drives the USB scan and every request of a connection.
                                    BeginInvoke(New MethodInvoker(Sub()
                                    Dim FormEasyStart As New EasyStart
                                    Try
                                        FormEasyStart.ShowDialog()
                                    Catch ex As Exception
                                    End Try
                                                                  End Sub))
                                End If
                            End If
                    End Select
            End Select
        End If

        'CONNECTED SECTION
        '=================================
        subAddRegularRequestsToTheTXBuffer()

        ' Runs on every tick, whatever the connection state.
        KeepAliveConnection(False)

        If ConnectionStatus = enConnectionStatus.Connected Then
            Select Case SoftwareMode
                Case enSoftwareMode.SPLink_FullVersion
                    subUpdateLEDDisplay()
                    MakePCProduceInverterAlarmBeepersound()
                    MakeServiceRequiredLabelInStatusBarFlash()
                    Select Case DividerCounter
                        Case 0 ' Will run every 1000mS
                            subDisplayConectionTimer()
                            ' Auto hang-up applies only to Modem connections with the menu option
                            ' checked, after 15 minutes without comms activity.
                            Dim ActivateButtonNow As Boolean = mnuAutoDisconect.Checked And cbConnectionType.Text = "Modem"
                            Dim TimeGone As TimeSpan = Now - TimeOfLastCommsActivity
                            Dim HangUpTime As New TimeSpan(0, 15, 0)
                            If ActivateButtonNow And TimeGone > HangUpTime And AllreadyAutoDisconected = False Then
                                ' The flag is set for the disconnect and the splash, so a tick
                                ' entered during them does not start a second hang-up. It is
                                ' cleared afterwards.
                                AllreadyAutoDisconected = True
                                subDisConnect(False, True)
                                Dim SPPRO As New splashShowProgress
                                SPPRO.Show(Me)
                                SPPRO.ReportAutoDisdonnect("Auto Disconnect from SP PRO", "No communications activity for 15 mins", True)
                                AllreadyAutoDisconected = False
                            End If
                    End Select
            End Select
        End If

        ' Sending also runs while Disconnecting, unlike receiving below.
        If ConnectionStatus = enConnectionStatus.Connecting_ObtainingLinkDelays Or ConnectionStatus = enConnectionStatus.Connecting_TestingConnection Or ConnectionStatus = enConnectionStatus.Connected Or ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Or ConnectionStatus = enConnectionStatus.Disconnecting Then
            ' The flag makes a tick that starts while this block is still running skip sending
            ' instead of re-entering it.
            If subSendRoutineWithOptimisedPacingSystem_IsRunning = False Then
                subSendRoutineWithOptimisedPacingSystem_IsRunning = True
                ' SyncLock serialises this with any other code that locks SendLockObject.
                SyncLock SendLockObject
                    subSendRoutineWithOptimisedPacingSystem(SendRequestNow, InverterBecomesAvailableNow, PacingBaudRate)
                    CheckIfWeHaveCommsLink()
                End SyncLock
                subSendRoutineWithOptimisedPacingSystem_IsRunning = False
            End If
        End If


        If DataReceivedRoutine_IsRunning = False Then
            DataReceivedRoutine_IsRunning = True
            If ConnectionStatus = enConnectionStatus.Connecting_ObtainingLinkDelays Or ConnectionStatus = enConnectionStatus.Connecting_TestingConnection Or ConnectionStatus = enConnectionStatus.Connected Or ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
                ' A link that is neither serial nor FTDI USB is read from the network socket.
                If UseSerial = False And UseFTDI_USB = False Then
                    If StopReadingNetwork = False Then
                        ' DataReceivedRoutine runs only when SocketReadData holds something after
                        ' this check.
                        CheckSocketReceive(0)
                        If SocketReadData IsNot Nothing Then
                            DataReceivedRoutine()
                        End If
                    End If
                Else
                    ' Invoke called from the UI thread runs the delegate at once, before the tick
                    ' continues.
                    Me.Invoke(DataReceivedRoutineDelegate)
                End If
            End If
            DataReceivedRoutine_IsRunning = False
        End If

        '=================================
        If BufferFlushingRoutine_IsRunning = False Then
            BufferFlushingRoutine_IsRunning = True
            If ConnectionStatus = enConnectionStatus.Connected Then
                ' A scan is handed off only while connected, once its results are ready and no
                ' ACISM or serial scan is blocking it.
                If mMultiPhase.MultiPhase_SerialScanResultsReady And mMultiPhase.Multiphase_BlockAcismScanOrSerialScan = False Then
                    ' The scan waits for replies that this Tick sends and receives, and Mono raises
                    ' no Tick while one runs, so the scan runs from the message loop after it; the
                    ' flag keeps a second scan out until it is done.
                    BeginInvoke(New MethodInvoker(Sub()
                                                      Try
                                                          mMultiPhase.UpdateSerialScanResults()
                                                      Finally
                                                          BufferFlushingRoutine_IsRunning = False
                                                      End Try
                                                  End Sub))
                    ' Exit Sub skips the reset below, so BufferFlushingRoutine_IsRunning stays
                    ' True until the Finally in the posted call clears it.
                    Exit Sub
                End If
            End If
            BufferFlushingRoutine_IsRunning = False
        End If
    End Sub

    ''' <summary>
    ''' Without ES_CONTINUOUS this resets the system idle timer only once, so it must be called
    ''' repeatedly to keep the machine from sleeping. The display is not kept on.
    ''' </summary>
    Friend Sub KeepComputerAwake()
        SetThreadExecutionState(EXECUTION_STATE.ES_SYSTEM_REQUIRED) ' Keep the system awake
    End Sub

End Class
