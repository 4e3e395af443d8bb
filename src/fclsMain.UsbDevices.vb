Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Management
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form
    Private Const FTDI_RetryWait As Integer = 10

    Friend WithEvents mnuDisplayAmps As System.Windows.Forms.ToolStripMenuItem

#Region "Useful functions common to several modules"
    Public Sub RemoveItemFromComboBox(ByRef ComboBox As AntiScrollComboBox, ByVal Text As String)
        ComboBox.RemoveItem(Text)
    End Sub
    Public Sub CheckDisplayAmpsRegKey()
        '--- This checks for the DisplayDataInAmperes Reg key and sets or
        '    unsets the tickbox entry for reading volts or amps.
        If mRegistry.GetRegistryValueDWord("DisplayDataInAmperes", 2, "") = 1 Then
            ' Only a stored value of exactly 1 ticks the menu entry.
            mnuDisplayAmps.Checked = True
        Else
            '--- Default value is 0 - or if value not there.
            mnuDisplayAmps.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' This stores the menu's Checked state as 1 or 0 under the same key that
    ''' CheckDisplayAmpsRegKey reads.
    ''' </summary>
    Private Sub mnuDisplayAmps_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuDisplayAmps.MouseUp
        If mnuDisplayAmps.Checked = True Then
            mRegistry.SetRegistryValue("DisplayDataInAmperes", 1, "")
        Else
            mRegistry.SetRegistryValue("DisplayDataInAmperes", 0, "")
        End If
    End Sub
    ''' <summary>
    ''' Obtains the COM Port number (or returns a negative error code) for a specific FTDI device.
    ''' </summary>
    ''' <param name="FriendlyName">The FriendlyName of the device to get COM Port for</param>
    ''' <returns>A positive COM Port number is returned for a specific device, or a zero or negative error code is returned.</returns>
    Friend Function GetFtdiComPortNumberFromUSBFriendlyName(ByVal FriendlyName As String) As Integer
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Return -1 ' Should be 0, but required because called by refresh serial port list when online
        If FriendlyName = "" Then Return -2
        Dim I As Integer
        Dim FTDI_NumDevsReturned As Integer
        Dim AdditionalText As String

        Try
            ' Up to five tries with 20 ms pauses; the sleep comes before the final check, so a
            ' total failure costs about 100 ms before returning -4.
            For Tries = 1 To 5
                Dim NullString As String = Chr(0)
                FT_Status = FT_GetNumberOfDevices(FTDI_NumDevsReturned, NullString, &H80000000)
                If FT_Status = FT_OK Then Exit For
                Thread.Sleep(20)
                If Tries = 5 Then Return -4
            Next Tries

            For I = 0 To FTDI_NumDevsReturned - 1
                Try
                    Dim DeviceSerial As String
                    Dim DeviceFriendlySerial As String
                    ' The buffer is 64 spaces and only the text before the first null is kept. If
                    ' no null comes back, InStr gives 0, Left gets a length of -1 and throws, and
                    ' the inner Catch skips that device.
                    AdditionalText = Space(64)
                    For Tries = 1 To 5 ' Normal max tries.
                        FT_Status = FT_GetDeviceString(I, AdditionalText, &H40000001)
                        If FT_Status = FT_OK Then Exit For
                        Thread.Sleep(FTDI_RetryWait)
                    Next Tries
                    If FT_Status = FT_DEVICE_NOT_FOUND Then Continue For ' Device probably disconnected before we could interrogate it, just move on.
                    If FT_Status <> FT_OK Then Continue For ' Else could not complete on multiple tries - maybe dodgy device.
                    ' The serial is also left in the shared FT_Serial_Number, so after the loop it
                    ' holds the serial of the last device whose string was read.
                    FT_Serial_Number = Microsoft.VisualBasic.Left(AdditionalText, InStr(1, AdditionalText, vbNullChar) - 1)
                    DeviceSerial = Microsoft.VisualBasic.Left(AdditionalText, InStr(1, AdditionalText, vbNullChar) - 1)

                    AdditionalText = Space(64)

                    ' This loop runs 0 To 5, which is six tries with up to 60 ms of waiting, where
                    ' the loop above allows five.
                    For Tries = 0 To 5 ' Normal max tries.
                        FT_Status = FT_GetDeviceString(I, AdditionalText, &H40000002)
                        If FT_Status = FT_OK Then Exit For
                        Thread.Sleep(FTDI_RetryWait)
                    Next Tries
                    If FT_Status = FT_DEVICE_NOT_FOUND Then Continue For ' Device probably disconnected before we could interrogate it, just move on.
                    If FT_Status <> FT_OK Then Continue For ' Else could not complete on multiple tries - maybe dodgy device.
                    DeviceFriendlySerial = Microsoft.VisualBasic.Left(AdditionalText, InStr(1, AdditionalText, vbNullChar) - 1)

                    If DeviceFriendlySerial.Contains("Dalsalio SP PRO") = True Or DeviceFriendlySerial.Contains("Dalsalio SP PRO") = True Then
                        Dim TestFriendlyName As String
                        ' The match is on the friendly name built from the serial with the " FTDI"
                        ' suffix, so callers must pass a name built the same way.
                        TestFriendlyName = USBDeviceFriendlyName(DeviceSerial, " FTDI")
                        If TestFriendlyName = FriendlyName Then
                            For Tries = 0 To 5 ' Normal max tries.
                                FT_Status = FT_OpenByIndex(I, FT_Handle)
                                If FT_Status = FT_OK Then Exit For
                                Thread.Sleep(FTDI_RetryWait)
                            Next Tries
                            ' This stays 0 if the port query never succeeds, so the caller gets 0
                            ' rather than a negative code in that case.
                            Dim COMPortNumber As Integer = 0
                            If FT_Status = FT_OK Then
                                For Tries = 0 To 5 ' Normal max tries.
                                    FT_Status = FT_GetComPortNumber(FT_Handle, COMPortNumber)
                                    If FT_Status = FT_OK Then Exit For
                                    Thread.Sleep(FTDI_RetryWait)
                                Next Tries
                                CloseUSBDevice()
                                Return COMPortNumber
                            Else
                                ' The handle is closed and reset to 0 even though the open failed,
                                ' so no stale handle is kept.
                                FT_Status = FT_Close(FT_Handle)
                                FT_Handle = 0
                                Return -5 ' Means we saw the right device, but couldn't open it.
                            End If
                        End If
                    End If
                Catch
                    ' Ignore anything unexpected happening
                End Try
            Next I
        Catch Ex As Exception
        End Try
        ' Also returned when the outer Try catches an exception, so -6 does not always mean that
        ' no device matched.
        Return -6 ' Default in case nothing at all is matched.
    End Function

#End Region


    ''' <summary>
    ''' This exits silently unless the link is disconnected, the name is neither empty nor the
    ''' ZigBee entry, and the new ID is not empty. Once the progress window is shown, every exit
    ''' reports an outcome through it, success included.
    ''' </summary>
    Friend Sub ReprogramUSBDevice(ByVal USB_ToReprogram_FriendlyName As String, ByVal NewUSB_ID As String)
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Exit Sub
        If USB_ToReprogram_FriendlyName = "" Then Exit Sub
        If USB_ToReprogram_FriendlyName = "ZigBee Wireless Connection" Then Exit Sub
        If NewUSB_ID = "" Then Exit Sub
        Dim I As Integer
        Dim FTDI_NumDevsReturned As Integer
        Dim AdditionalText As String
        Dim progBar As New splashShowProgress()
        progBar.pbProgressBar.Hide()
        progBar.ReportConfigOrServiceSettingProgress("Please wait", "Programming Communication Card...", 1)
        progBar.Show(Me)
        ' This lets the progress window paint before the thread blocks in the device calls and
        ' sleeps.
        Application.DoEvents()

        Try
            For Tries = 1 To 5
                Dim NullString As String = Chr(0)
                FT_Status = FT_GetNumberOfDevices(FTDI_NumDevsReturned, NullString, &H80000000)
                If FT_Status = FT_OK Then Exit For
                Thread.Sleep(20)
                If Tries = 5 Then
                    progBar.ReportConfigOrServiceSettingFailure("Failed", "Programming Communication Card failed." & vbCrLf & "Could not retrieve a list of attached devices.")
                    Exit Sub
                End If
            Next Tries

            For I = 0 To FTDI_NumDevsReturned - 1
                Try
                    Dim DeviceSerial As String
                    Dim DeviceFriendlyName As String
                    AdditionalText = Space(64)
                    For Tries = 1 To 5 ' Normal max tries.
                        FT_Status = FT_GetDeviceString(I, AdditionalText, &H40000001)
                        If FT_Status = FT_OK Then Exit For
                        Thread.Sleep(FTDI_RetryWait)
                    Next Tries
                    If FT_Status = FT_DEVICE_NOT_FOUND Then Continue For ' Device probably disconnected before we could interrogate it, just move on.
                    If FT_Status <> FT_OK Then Continue For ' Else could not complete on multiple tries - maybe dodgy device.
                    FT_Serial_Number = Microsoft.VisualBasic.Left(AdditionalText, InStr(1, AdditionalText, vbNullChar) - 1)
                    DeviceSerial = Microsoft.VisualBasic.Left(AdditionalText, InStr(1, AdditionalText, vbNullChar) - 1)

                    AdditionalText = Space(64)

                    For Tries = 0 To 5 ' Normal max tries.
                        FT_Status = FT_GetDeviceString(I, AdditionalText, &H40000002)
                        If FT_Status = FT_OK Then Exit For
                        Thread.Sleep(FTDI_RetryWait)
                    Next Tries
                    If FT_Status = FT_DEVICE_NOT_FOUND Then Continue For ' Device probably disconnected before we could interrogate it, just move on.
                    If FT_Status <> FT_OK Then Continue For ' Else could not complete on multiple tries - maybe dodgy device.
                    DeviceFriendlyName = Microsoft.VisualBasic.Left(AdditionalText, InStr(1, AdditionalText, vbNullChar) - 1)

                    If DeviceFriendlyName.Contains("Dalsalio SP PRO") = True Or DeviceFriendlyName.Contains("Dalsalio SP PRO") = True Then
                        Dim TestFriendlyName As String
                        TestFriendlyName = USBDeviceFriendlyName(DeviceSerial, " FTDI")
                        If TestFriendlyName = USB_ToReprogram_FriendlyName Then
                            For Tries = 0 To 5 ' Normal max tries.
                                FT_Status = FT_OpenByIndex(I, FT_Handle)
                                If FT_Status = FT_OK Then Exit For
                                Thread.Sleep(FTDI_RetryWait)
                            Next Tries
                            If FT_Status = FT_OK Then
                                ' These shared fields are cleared before the read so that values
                                ' left over from an earlier read cannot pass the identity check
                                ' below.
                                FT_EEPROM_Manufacturer = ""
                                FT_EEPROM_ManufacturerID = ""
                                FT_EEPROM_SerialNumber = ""
                                FT_EEPROM_Description = ""
                                FT_EEPROM_VID = 0
                                FT_EEPROM_PID = 0
                                Dim ftData As FT_PROGRAM_DATA = New FT_PROGRAM_DATA
                                For Tries = 0 To 5 ' Normal max tries.
                                    FT_Status = Read_FT232_FT245_EEPROM()
                                    If FT_Status = FT_OK Then Exit For
                                    Thread.Sleep(FTDI_RetryWait)
                                Next Tries
                                If FT_Status = FT_OK Then

                                    ' Nothing is written unless the device's own EEPROM reports
                                    ' the expected VID, PID and description; any other device gets
                                    ' the "appropriate ID" failure and is left as it is.
                                    If FT_EEPROM_VID = 1027 And FT_EEPROM_PID = -31480 And FT_EEPROM_Description = "Dalsalio SP PRO" Then
                                        ' The manufacturer, manufacturer ID and description read
                                        ' back from the EEPROM are written again unchanged; only
                                        ' the serial is replaced by NewUSB_ID.
                                        FT_Status = Program_FT232_FT245_EEPROM(FT_EEPROM_DataBuffer, FT_EEPROM_Manufacturer, FT_EEPROM_ManufacturerID, FT_EEPROM_Description, NewUSB_ID)
                                        If FT_Status = FT_OK Then
                                            ' The device is cycled after a short pause and then
                                            ' closed. If it is not redetected, the message tells
                                            ' the user to reinsert it.
                                            Thread.Sleep(100)
                                            Cycle_USB_Device()
                                            CloseUSBDevice()
                                            progBar.ReportConfigOrServiceSettingFailure("Success", "Programming Communication Card succeeded." & vbCrLf & "If the USB device is not automatically redetected, you may need" & vbCrLf & "to remove and reinsert it.")
                                            Exit Sub
                                        End If
                                    Else
                                        CloseUSBDevice()
                                        progBar.ReportConfigOrServiceSettingFailure("Failed", "Programming Communication Card failed." & vbCrLf & "Selected device does not have an appropriate ID.")
                                        Exit Sub
                                    End If
                                End If
                                ' Reached when the EEPROM could not be read after six tries, and
                                ' also when the write itself fails, so both cases report "could
                                ' not be verified".
                                CloseUSBDevice()
                                progBar.ReportConfigOrServiceSettingFailure("Failed", "Programming Communication Card failed." & vbCrLf & "Selected device ID could not be verified.")
                                Exit Sub
                            Else
                                ' If the matching device could not be opened, the scan goes on
                                ' with the remaining devices.
                                CloseUSBDevice()
                            End If
                        End If
                    End If
                Catch
                    ' Ignore anything unexpected happening
                End Try
            Next I
        Catch
            ' Ignore anything unexpected happening
        End Try
        ' Reached when no listed device matches the name, or after an exception.
        progBar.ReportConfigOrServiceSettingFailure("Failed", "Programming Communication Card failed.")
    End Sub

    ''' <summary>
    ''' Does nothing unless disconnected. If the scan throws, it returns early: the previous
    ''' UsbPortDetails, the combo box and ForceUSBCheck are all left unchanged.
    ''' </summary>
    Friend Overloads Sub BuildNativeUSBList(ByRef USBComboBox As AntiScrollComboBox)
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Exit Sub

        Dim PreviousCom4IsPresent As Boolean = False

        Dim NumberOfUsbDevices As Integer = 0

        '--- Build a list of all attached USB serial devices (excluding ZigBee Wireless Connectors):
        Dim USBPortDetailsList As New List(Of String())

        Dim TempUSBPortDetails(,) As String

        Dim i As Integer = 0

        Try
            Try
                USBPortDetailsList = ListUSBDevices()
            Catch Ex As NotImplementedException
                ' Without WMI (under Mono) that scan finds nothing.
            End Try
            '--- This gives list of valid ports to access - with each item as follows:
            '--- myRow(0) = Device Serial Number: Integer could be -1 through to N where:
            '               -2 means device found but unserialised
            '               -3 means device found is detected to be a ZigBee dongle.
            '               -1 Is a Microchip based SP PRO.
            '               0 through to N are real FTDI based serial numbers.
            '--- myRow(1) = Device USB ID
            '--- myRow(2) = Device Short Model Number
            '--- myRow(3) = Device Model Suffix
            '--- myRow(4) = Device Serial Number
            '--- myRow(5) = Device FriendlyName
            '--- myRow(6) = Device COM Port Number (or "-1" Meaning Unknown)

            ' The SP PRO devices that the D2XX driver lists follow, with their driver index in
            ' column 0. A device that WMI lists too keeps its earlier WMI row in every lookup.
            USBPortDetailsList.AddRange(ListFTDIDevices())

            '--- Resize array as USBPortDetailsList now contains number of USB devices
            ReDim TempUSBPortDetails(NumberOfUsbDevices + USBPortDetailsList.Count - 1, 6)

            '--- Copy list items into array:
            For Each myRow() As String In USBPortDetailsList
                TempUSBPortDetails(i, 0) = myRow(0) ' = Device Serial Number
                TempUSBPortDetails(i, 1) = myRow(1) ' = Device USB ID
                TempUSBPortDetails(i, 2) = myRow(2) ' = Device Short Model Number
                TempUSBPortDetails(i, 3) = myRow(3) ' = Device Model Suffix
                TempUSBPortDetails(i, 4) = myRow(4) ' = Device Serial Number
                TempUSBPortDetails(i, 5) = myRow(5) ' = Device FriendlyName
                TempUSBPortDetails(i, 6) = myRow(6) ' = Device COM Port Number (or "-1" Meaning Unknown)
                i += 1
            Next

            '--- Just in case we end up with an "old" list full of unwanted items.
            UsbPortDetails = TempUSBPortDetails.Clone

        Catch Ex As Exception
            Exit Sub
        End Try

        UpdateUsbDeviceComboBoxFromUsbDeviceList(USBComboBox, False, True)

        ' The ZigBee entry takes one combo box slot, so when ZigBee is present at least two items
        ' are needed. For example, one item plus ZigBee means no SP PRO was found.
        If (USBComboBox.Items.Count > 0 And FoundZigBeeOnUsb = False) Or (USBComboBox.Items.Count > 1 And FoundZigBeeOnUsb = True) Then
            FoundSpProOnUsb = True
        Else
            FoundSpProOnUsb = False
        End If
        ShowOrHidePortSettings()
        ForceUSBCheck = False
    End Sub

    ''' <summary>
    ''' Lists the SP PRO devices that the D2XX driver reports, in the seven-column layout of
    ''' BuildNativeUSBList, with the driver's device index in column 0 and the device's COM port
    ''' number (or a negative code) in column 6.
    ''' </summary>
    Friend Function ListFTDIDevices() As List(Of String())
        Dim RetVal As New List(Of String())
        Dim FTDI_NumDevsReturned As Integer
        Dim DeviceSerial As String
        Dim DeviceDescription As String

        If FT_GetNumberOfDevices(FTDI_NumDevsReturned, vbNullChar, &H80000000) <> FT_OK Then Return RetVal
        For I As Integer = 0 To FTDI_NumDevsReturned - 1
            DeviceSerial = Space(64)
            DeviceDescription = Space(64)
            If FT_GetDeviceString(I, DeviceSerial, &H40000001) <> FT_OK Then Continue For
            If FT_GetDeviceString(I, DeviceDescription, &H40000002) <> FT_OK Then Continue For
            If DeviceDescription.Contains("Dalsalio SP PRO") Then
                DeviceSerial = Microsoft.VisualBasic.Left(DeviceSerial, InStr(1, DeviceSerial, vbNullChar) - 1)
                Dim FriendlyName As String = USBDeviceFriendlyName(DeviceSerial, " FTDI")
                RetVal.Add(New String() {I.ToString, DeviceSerial, USBShortModelNumber(DeviceSerial), USBModelSuffix(DeviceSerial), USBSerialNumber(DeviceSerial), FriendlyName, GetFtdiComPortNumberFromUSBFriendlyName(FriendlyName).ToString})
            End If
        Next I
        Return RetVal
    End Function

    ''' <summary>
    ''' This runs three passes: drop entries no longer in UsbPortDetails, add new ones by friendly
    ''' name (column 5), then fall back to selecting a device if nothing is selected.
    ''' </summary>
    Friend Sub UpdateUsbDeviceComboBoxFromUsbDeviceList(ByRef USBComboBox As System.Windows.Forms.ComboBox, ByVal ShowUndetected As Boolean, ByVal IncludeUnserialisedDevices As Boolean)
        Dim a As Integer
        Dim b As Integer
        Dim FoundMatch As Boolean
        Dim CurrentSerialNumberWasFound As Boolean = False
        Dim TotalNumberOfFoundSpProDevices As Integer = UsbPortDetails.GetLength(0)

        Try
            If TotalNumberOfFoundSpProDevices = 0 Then
                '--- No devices detected:
                '--- Unset combobox - causing a combobox change:
                If USBComboBox.Focused Then USBComboBox.Parent.Focus()
                '--- Clear contents of list:
                If USBComboBox.Items.Count > 0 Then USBComboBox.Items.Clear()
            Else
                '--- Check ComboBox list items are all still accessible according to the most recent GetUSBDeviceList:
                For a = 0 To USBComboBox.Items.Count - 1
                    FoundMatch = False
                    For b = 0 To TotalNumberOfFoundSpProDevices - 1
                        ' Rows whose column 0 is Nothing are ignored in every pass.
                        If UsbPortDetails(b, 0) IsNot Nothing Then
                            '--- We are checking (device Other FriendlyName) matches list item.
                            If USBComboBox.Items(a).ToString = UsbPortDetails(b, 5) Then
                                FoundMatch = True
                                Exit For
                            End If
                        End If
                    Next b
                    If FoundMatch = False Then
                        '--- Important to disable dropdown here or could get an exception and crash.
                        USBComboBox.DroppedDown = False
                        USBComboBox.Items.RemoveAt(a)
                        ' At most one stale entry is removed per call; leaving the loop also
                        ' avoids indexing past the shortened list.
                        Exit For
                    End If
                Next a
            End If
        Catch
        End Try

        '--- Add new devices to ComboBox list
        Try
            For b = 0 To TotalNumberOfFoundSpProDevices - 1
                If UsbPortDetails(b, 0) IsNot Nothing Then
                    FoundMatch = False
                    For a = 0 To USBComboBox.Items.Count - 1
                        '--- We are checking (device Other FriendlyName) matches list item.
                        If USBComboBox.Items(a).ToString = UsbPortDetails(b, 5) Then
                            FoundMatch = True
                        End If
                    Next a
                    If FoundMatch = False Then
                        '--- New device found.
                        If (IncludeUnserialisedDevices = False) And (UsbPortDetails(b, 0) < 0) And (UsbPortDetails(b, 0) <> -2) And (UsbPortDetails(b, 0) <> -3) Then
                            ' Device is unserialised, don't add it to the list, move on to next one.
                            Continue For
                        End If
                        USBComboBox.Items.Add(UsbPortDetails(b, 5))
                        ' The clash check runs only on a normal start without a CLI site file. It
                        ' compares the new row's port (column 6) with each listed name's port.
                        ' Only positive numbers count, so "-1" never warns, and the name test
                        ' stops a device matching itself.
                        If (NormalSpLinkStart = True) And (FoundCLI_Download_SiteFile = False) Then
                            Dim CurrentFriendlyComPortNumber As Integer
                            For J As Integer = 0 To USBComboBox.Items.Count - 1
                                Dim CurrentFriendlyName As String = USBComboBox.Items(J)
                                CurrentFriendlyComPortNumber = GetMicrochipComPortNumberFromFriendlyName(CurrentFriendlyName)
                                Dim ThisFriendlyComPortNumber As Integer = UsbPortDetails(b, 6)
                                If (ThisFriendlyComPortNumber > 0 And CurrentFriendlyComPortNumber > 0) And (ThisFriendlyComPortNumber = CurrentFriendlyComPortNumber) And UsbPortDetails(b, 5) <> CurrentFriendlyName Then
                                    '--- This device is full of fail ;)
                                    MessageBox.Show("WARNING: Multiple devices are using COM" & CurrentFriendlyComPortNumber.ToString & ":" & vbCrLf & vbCrLf & """" & UsbPortDetails(b, 5) & """ and """ & CurrentFriendlyName & """" & vbCrLf & vbCrLf & "These are assigned an identical COM Port number, which can cause unexpected behaviour. It is recommended to use Windows ""Device Manager > Ports"" to assign each device a unique COM Port number.")
                                    ' This allows at most one warning per newly added device.
                                    Exit For
                                End If
                            Next
                        End If
                        If (UsbPortDetails(b, 4) IsNot Nothing) And (tbSerialNumber.Text <> "") Then
                            If UsbPortDetails(b, 4) = Trim(tbSerialNumber.Text) Then
                                ' And binds tighter than Or: the type switches to USB unless it is
                                ' Serial or Wireless, but MigratedFromDirectToSerial forces the
                                ' switch. The flag is cleared once used.
                                If cbConnectionType.Text <> "Serial" And cbConnectionType.Text <> "Wireless" Or MigratedFromDirectToSerial Then
                                    cbConnectionType.Text = "USB"
                                    MigratedFromDirectToSerial = False
                                End If
                                CurrentSerialNumberWasFound = True
                                USBComboBox.SelectedItem = UsbPortDetails(b, 5)
                            End If
                        End If
                    End If

                End If
            Next b
        Catch ex As Exception
            ' Ignore anything unexpected happening
        End Try

        Try
            ' This fallback runs only when no serial matched and the box is empty or shows the
            ' placeholder. It acts when the chosen connection type lacks its details, or is
            ' already USB, and then selects the first eligible row.
            If (CurrentSerialNumberWasFound = False) And (USBComboBox.Items.Count > 0) And ((USBComboBox.Text = "") Or (USBComboBox.Text = "<No devices detected>")) Then
                If (cbConnectionType.Text = "Modem" And tbModemNumber.Text = "") Or (cbConnectionType.Text = "Network" And tbIPAddress.Text = "") Or (cbConnectionType.Text = "Network" And tbIPPort.Text = "") Or (cbConnectionType.Text = "USB") Then
                    For b = 0 To TotalNumberOfFoundSpProDevices - 1
                        If UsbPortDetails(b, 0) IsNot Nothing Then
                            If (IncludeUnserialisedDevices = False) And (UsbPortDetails(b, 0) < 0) And (UsbPortDetails(b, 0) <> -2) And (UsbPortDetails(b, 0) <> -3) Then
                                ' Device is unserialised, don't add it to the list, move on to next one.
                                Continue For
                            End If
                            cbConnectionType.Text = "USB"
                            USBComboBox.SelectedItem = UsbPortDetails(b, 5)
                            Exit For
                        End If
                    Next b
                End If
            End If
        Catch
        End Try
        ' The placeholder text is set only when the caller asks for it.
        If (USBComboBox.Items.Count = 0) And ShowUndetected = True Then
            USBComboBox.Text = "<No devices detected>"
        End If

    End Sub

    ''' <summary>
    ''' Each returned row uses the seven-column layout described in BuildNativeUSBList; column 0 is
    ''' always "-1".
    ''' </summary>
    Friend Function ListMicrochipUSBDevices() As List(Of String())
        Dim RetVal As New List(Of String())
        Dim mc As New ManagementClass("Win32_USBControllerDevice")
        '--- This one works to identify devices connected to USB bus.
        Dim moc As ManagementObjectCollection
        Dim ReturnedPorts() As String
        moc = mc.GetInstances()

        For Each mo As ManagementObject In moc
            Dim DevString As String = mo.Properties("Dependent").Value.ToString
            If DevString.Contains("VID_04D8&PID_000A") Then
                ' After the quotes are removed, the text after "DeviceID=" is the PnP ID as it
                ' appears in the reference path. Its backslashes are already doubled there, so
                ' only single quotes need escaping for the WQL literal.
                DevString = Replace(DevString, Chr(34), "")
                ReturnedPorts = Split(DevString, "DeviceID=")
                Dim USList As String = ReturnedPorts(1)
                Dim UsbPortDetails As New Management.ManagementObjectSearcher("Select * From Win32_PnPEntity Where DeviceID = '" & Replace(USList, "'", "\'") & "'")
                Dim UsbMoc As Management.ManagementObjectCollection
                UsbMoc = UsbPortDetails.Get()
                For Each UsbMo As ManagementObject In UsbMoc
                    Dim idStr As String = UsbMo("DeviceID").ToString
                    Dim serStr As String = ""
                    Dim PType1 As Boolean = False
                    Dim PType2 As Boolean = False
                    If InStr(idStr, "VID_04D8&PID_000A\SPPRO") Then
                        serStr = Split(idStr, "VID_04D8&PID_000A\SPPRO")(1)
                        If serStr.Contains("_") Then PType1 = True
                        ' An ID with nothing after the SPPRO prefix is skipped for this scan.
                        If serStr.Length <> 0 Then '--- We must not report "port type2" identification until the serial number is populated. 
                        Else
                            Continue For
                        End If
                    Else
                        serStr = Split(idStr, "VID_04D8&PID_000A\")(1)
                        If serStr.Contains("&") Then PType2 = True
                    End If

                    ' A serial after the SPPRO prefix without "_" sets neither flag, so that
                    ' device is not listed.
                    If PType1 = True Or PType2 = True Then
                        Dim UniqueName As String = UsbMo("Name").ToString
                        If UniqueName.Contains("(COM") Then
                            ' This takes the digits after "(COM". For "Device (COM12)": Start = 7,
                            ' ")" is at 13, Length = 5, and Substring(11, 2) gives "12".
                            Dim Start As Integer = UniqueName.IndexOf("(")
                            Dim Length As Integer = UniqueName.IndexOf(")", Start + 1) - Start - 1
                            UniqueName = UniqueName.Substring(Start + 4, Length - 3)
                        Else
                            UniqueName = "-1"
                        End If
                        ' The string is compared numerically, so entries without a COM number
                        ' ("-1") are dropped.
                        If UniqueName > 0 Then
                            Dim row(6) As String
                            If serStr.Contains("_") Then
                                row(0) = "-1"
                                row(1) = serStr
                                row(2) = USBShortModelNumber(serStr)
                                row(3) = USBModelSuffix(serStr)
                                row(4) = USBSerialNumber(serStr)
                                row(5) = USBDeviceFriendlyName(serStr, " CC2017") ' Some information is inferred.
                                row(6) = UniqueName.ToString
                                RetVal.Add(row)
                            Else
                                If PType2 = True Then
                                    row(0) = "-1"
                                    row(1) = ""
                                    row(2) = ""
                                    row(3) = ""
                                    row(4) = ""
                                    ' Devices of this second ID form get blank identity fields and
                                    ' a generated name, e.g. "Unidentified Device on COM7".
                                    row(5) = "Unidentified Device on " & "COM" & ("" & UniqueName.ToString)
                                    row(6) = UniqueName.ToString
                                    'Identified to type2 PRO USB but couldn't afford a serial. Still list it. 
                                    RetVal.Add(row)
                                End If
                            End If

                        End If
                    End If
                Next UsbMo
            End If

        Next mo

        Return RetVal
    End Function

End Class
