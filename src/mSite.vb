' Loads, saves and displays site records. A site is a two-column string array: column 0 holds row
' labels and column 1 holds values. The array comes from fnReadCSVFile or is cloned from
' DefaultSiteFileTemplate, its values are copied into controls on fclsMain and into this module's
' comm fields, and SaveSiteToFile rebuilds it from them. At startup InitSite fills the port list
' and then restores the site path remembered in the registry through LoadUserDefinedSite, or falls
' back to LoadDefaultSite; both go through LoadSiteFromFileOrArray. Rows are fixed by index, with
' row 1 holding the format version (8 is current), so the loader's row numbers must stay in step
' with the saver's. SiteSettingHasChanged is shared state: loads set it when a file was converted
' or its paths were rewritten, saving clears it, and fnWouldYouLikeToSaveSiteChanges reads it to
' decide whether to prompt.
Imports SP_LINK.mGLOBALS
Imports SP_LINK.mEncryption
Imports System.IO

Module mSite

#Region "definitions"

    ''' <summary>
    ''' Extension of site files. Save As builds the path as &lt;root&gt;\&lt;site name&gt;\&lt;site
    ''' name&gt;.SPLS, so each site lives in its own folder and the root is two levels above the
    ''' file.
    ''' </summary>
    Friend Const SiteFileExtension As String = "SPLS"
    Friend Const SiteImageFolderName As String = "images"

    ''' <summary>
    ''' Name passed to subManageSiteImageSave for the site picture. A site picture whose file name
    ''' equals this is treated as the shipped default and is not copied into the site's images
    ''' folder.
    ''' </summary>
    Friend Const DefaultSiteImageFileName As String = "SiteImage.jpg"
    ''' <summary>
    ''' Default name used for the battery, shunt and AC input pictures. Because it is empty, any
    ''' component picture with a non-empty file name counts as user-chosen and is copied into the
    ''' site's images folder on save.
    ''' </summary>
    Friend Const DefaultComponentImageFileName As String = ""

    Friend CurrentInverterModel As String

    ''' <summary>
    ''' Full path of the open site file, or empty when the default template is loaded. It decides
    ''' whether Save writes in place or shows the Save As dialog, whether the associate buttons may
    ''' be enabled, and what is stored under the registry value CurrentSite.
    ''' </summary>
    Friend CurrentSiteFileNameAndLoc As String
    ''' <summary>
    ''' Folder that holds the site folders, two levels above the site file. It is stored as
    ''' CurrentRoot and is the starting folder of the Save As dialog.
    ''' </summary>
    Friend CurrentSiteFolderRootDirectory As String

    '** communication settings
    Friend ModemCommPort As String
    Friend ModemCommRate As String
    ''' <summary>
    ''' Serial, USB, Wireless and the legacy Direct type all share this port and DirectCommRate.
    ''' Modem keeps its own pair, and both the subSelect… and subUpdate… routines below must agree
    ''' on this mapping.
    ''' </summary>
    Friend DirectCommPort As String
    ''' <summary>
    ''' Copy of DirectCommPort taken on every load and save, so it keeps the value read from or
    ''' written to the file even after DirectCommPort is changed through
    ''' subUpdateSiteWithCommPortSettingsForConnectionType.
    ''' </summary>
    Friend DirectCommPort_MightHaveGoneMissing As String
    Friend DirectCommRate As String
    Friend UsbDevice As String

    ''' <summary>
    ''' True means the site has edits not yet written to disk. Loads leave it True when a file was
    ''' converted or its image or config paths were rebased, so the user is asked to save them.
    ''' </summary>
    Friend SiteSettingHasChanged As Boolean = False
    Friend SiteSettingSilentSave As Boolean = True

    ''' <summary>
    ''' Key given to TextEncrypter both when decrypting the Select.live password on load and when
    ''' encrypting it on save. Passwords stored under one key cannot be read back under another.
    ''' </summary>
    Private Const SelectLivePasswordKey As String = "SELECT_LIVE_PASSWORD_KEY_PLACEHOLDER"

#End Region

#Region "GUI and file handling functions"

    ''' <summary>
    ''' Locks the site, model, serial, date, connection-type and device group controls while
    ''' Connected, and unlocks them for Disconnected and Connected_BusyDownloading. This keeps site
    ''' settings from changing mid-session. Any other state leaves every control as it is.
    ''' UpdateConnectionSettings runs in both branches only after cbConnectionType's Enabled has
    ''' been set.
    ''' </summary>
    Sub SetState(ByVal state As enConnectionStatus)
        'this sub is where we need to completely control states of the form

        If state = enConnectionStatus.Connected Then
            fclsMain.gbSiteDetails.Enabled = False
            fclsMain.cbInverterModel.Enabled = False
            fclsMain.tbSerialNumber.Enabled = False
            fclsMain.dtpInstallationDate.Enabled = False
            fclsMain.btnAssociateNewConfig.Enabled = False
            fclsMain.btnAssociateExistingConfig.Enabled = False
            fclsMain.cbConnectionType.Enabled = False
            fclsMain.UpdateConnectionSettings()
            fclsMain.gbBattery.Enabled = False
            fclsMain.gbShunt1Device.Enabled = False
            fclsMain.gbShunt2Device.Enabled = False
            fclsMain.gbACInput.Enabled = False

        ElseIf state = enConnectionStatus.Disconnected Or state = enConnectionStatus.Connected_BusyDownloading Then

            fclsMain.gbSiteDetails.Enabled = True
            fclsMain.cbInverterModel.Enabled = True
            fclsMain.tbSerialNumber.Enabled = True
            fclsMain.dtpInstallationDate.Enabled = True
            ' Associating a config needs a saved site path, so with no site file open the
            ' associate buttons keep whatever state LoadDefaultSite gave them, which is disabled.
            If CurrentSiteFileNameAndLoc <> "" Then
                fclsMain.btnAssociateNewConfig.Enabled = True
                fclsMain.btnAssociateExistingConfig.Enabled = True
            End If
            fclsMain.cbConnectionType.Enabled = True

            fclsMain.UpdateConnectionSettings()

            fclsMain.gbBattery.Enabled = True
            fclsMain.gbShunt1Device.Enabled = True
            fclsMain.gbShunt2Device.Enabled = True
            fclsMain.gbACInput.Enabled = True

        End If

    End Sub

    Sub InitSite()

        Dim PortToQuery As String
        Dim PortIdx As Short
        Dim LoadDefaultSiteOnStartup As Boolean

        Try
            fclsMain.cbComPort.Items.Clear()
            PortToQuery = ""
            ' Port names beginning with "COM" are rebuilt from Val of the rest, which reads
            ' leading digits only. For example "COM03" becomes "COM3" and "COM3" stays "COM3". A
            ' name shorter than three characters makes Substring throw, and the Catch then ends
            ' the filling of the list at that port.
            For PortIdx = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                PortToQuery = My.Computer.Ports.SerialPortNames(PortIdx)

                If PortToQuery.Substring(0, 3) = "COM" Then
                    PortToQuery = "COM" & CStr(Val(Mid$(PortToQuery, 4)))
                End If
                fclsMain.cbComPort.Items.Add(PortToQuery)
            Next PortIdx


        Catch Ex As Exception
            If RAndDModeEnabled Then MsgBox("Exception Caught, Line 142 mSite")
        End Try

        Try
            ' The initial selection is the raw first port name as the system reports it, not the
            ' normalised form added to the list.
            If My.Computer.Ports.SerialPortNames.Count > 0 Then
                fclsMain.cbComPort.Text = My.Computer.Ports.SerialPortNames(0)
            Else
                fclsMain.cbComPort.Text = ""
            End If
        Catch Ex As Exception
            If RAndDModeEnabled Then
                MsgBox("Exception Caught, Line 158 mSite")
            End If
        End Try

        ' The last site is tried only on a non-normal start or when LoadLastSiteOnStartup is set.
        ' An empty registry value, a missing file or a failed load all leave
        ' LoadDefaultSiteOnStartup True, so the template is loaded instead.
        LoadDefaultSiteOnStartup = True
        CurrentSiteFileNameAndLoc = GetRegistryValueString("CurrentSite", "", "")
        If Not NormalSpLinkStart Or LoadLastSiteOnStartup Then
            If CurrentSiteFileNameAndLoc <> "" Then
                If File.Exists(CurrentSiteFileNameAndLoc) Then
                    If LoadUserDefinedSite(CurrentSiteFileNameAndLoc) Then
                        LoadDefaultSiteOnStartup = False
                        fclsMain.btnAssociateExistingConfig.Enabled = True
                        fclsMain.btnAssociateNewConfig.Enabled = True
                        ' LoadUserDefinedSite has already derived a root from the file path; that
                        ' value is replaced here by the stored root, and cleared if that folder no
                        ' longer exists, so Save As never opens on a missing directory.
                        CurrentSiteFolderRootDirectory = GetRegistryValueString("CurrentRoot", "", "")
                        If CurrentSiteFolderRootDirectory <> "" Then
                            If Not Directory.Exists(CurrentSiteFolderRootDirectory) Then CurrentSiteFolderRootDirectory = ""
                        End If
                    End If
                End If
            End If
        End If

        ' Fallback: both paths are cleared before LoadDefaultSite, so a later Save goes through
        ' the Save As dialog rather than overwriting a remembered file.
        If LoadDefaultSiteOnStartup Then
            CurrentSiteFileNameAndLoc = ""
            CurrentSiteFolderRootDirectory = ""
            LoadDefaultSite()
            fclsMain.btnAssociateExistingConfig.Enabled = False
            fclsMain.btnAssociateNewConfig.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Stores the open site and its root for the next start. An empty site path is written only on
    ''' a non-normal start, so a normal start that ended on the default template keeps the
    ''' previously remembered site. The root is written every time, even when empty.
    ''' </summary>
    Sub subSaveCurrentSiteToRegistry()

        If CurrentSiteFileNameAndLoc <> "" Then
            SetRegistryValue("CurrentSite", CurrentSiteFileNameAndLoc, "")
        Else
            If Not NormalSpLinkStart Then
                SetRegistryValue("CurrentSite", "", "")
            End If
        End If

        SetRegistryValue("CurrentRoot", CurrentSiteFolderRootDirectory, "")

    End Sub

    ''' <summary>
    ''' Loads DefaultSiteFileTemplate through LoadSiteFromFileOrArray(Nothing), then resets the form
    ''' to an unsaved new site: title without a file name, today's date, connection tab shown, no
    ''' model, associate buttons disabled. If the template cannot be mapped, none of this reset
    ''' happens.
    ''' </summary>
    Sub LoadDefaultSite()

        SiteSettingHasChanged = False
        SiteSettingSilentSave = True
        If Not LoadSiteFromFileOrArray(Nothing) Then Exit Sub
        ' The preview points at the image shipped beside the application, not at any site folder.
        SetImageLocation(fclsMain.picbSiteImagePreview, Application.StartupPath & "\images\SiteImage.jpg")

        fclsMain.dtpInstallationDate.Value = Now
        fclsMain.SiteTabControl.SelectTab("tabConnection")
        fclsMain.tbSiteName.Focus()
        fclsMain.cbInverterModel.Text = ""

        fclsMain.Text = SoftwareTitle
        CurrentSiteFileNameAndLoc = ""
        fclsMain.btnAssociateExistingConfig.Enabled = False
        fclsMain.btnAssociateNewConfig.Enabled = False

        ' For a template load LoadSiteFromFileOrArray ends with SiteSettingHasChanged True, so it
        ' is cleared again here. Without this, a fresh default site would prompt to save before
        ' the user changed anything.
        SiteSettingHasChanged = False
        SiteSettingSilentSave = True

        ' Runs after the load because InverterHardwareRevision has just been set from row 33 of
        ' the template.
        SelectFrontPanelType(InverterHardwareRevision)
        subAdjustKacoModeComboBox()

    End Sub

    ''' <summary>
    ''' Loads a site file and the config associated with it, then makes that file the current site.
    ''' Returns False only when LoadSiteFromFileOrArray fails, and in that case the current path,
    ''' title and buttons are left unchanged. The MRU entry is added before the config is loaded,
    ''' using the site name just read into tbSiteName.
    ''' </summary>
    Function LoadUserDefinedSite(ByVal SiteFilename As String) As Boolean

        SiteSettingHasChanged = False
        SiteSettingSilentSave = True

        If Not LoadSiteFromFileOrArray(SiteFilename) Then Return False

        fclsMain.mruManager.AddRecentFile(SiteFilename, fclsMain.tbSiteName.Text)

        ' Only an existing associated config file is loaded. Otherwise default config settings are
        ' used, and a non-empty but missing path is cleared and reported, with the splash screen
        ' hidden so the message box is visible.
        If (fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text <> "") And _
            (File.Exists(fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text)) Then

            LoadUserDefinedConfigSettings(fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text, True)

        Else

            LoadDefaultConfigSettings()
            If fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text <> "" Then
                fclsMain.GetRidOfSplashScreen()
                fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = ""
                MessageBox.Show("The configuration file that was associated with the current site could not be found" & vbCrLf & vbCrLf & "  ", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                fclsMain.PutBackSplashScreen()
            End If

        End If

        fclsMain.Text = fnLastNameOfPath(SiteFilename) & " - " & SoftwareTitle
        CurrentSiteFileNameAndLoc = SiteFilename
        ' Stripping the last name twice removes the file and then the site folder. For example
        ' X\Farm\Farm.SPLS gives X, which is the folder the Save As dialog starts in.
        CurrentSiteFolderRootDirectory = fnRemoveLastNameFromPath(fnRemoveLastNameFromPath(SiteFilename))
        fclsMain.btnAssociateExistingConfig.Enabled = True
        fclsMain.btnAssociateNewConfig.Enabled = True

        SelectFrontPanelType(InverterHardwareRevision)
        subAdjustKacoModeComboBox()

        Return True

    End Function

    ''' <summary>
    ''' Fills the form from a site file, or from the template when SiteFilename is Nothing, and
    ''' returns False on any unreadable, refused or corrupt input. Version handling: 3 to 7 are
    ''' offered conversion by merging into the template, 8 loads as is, and anything else is
    ''' refused. A non-numeric version reads as 0 through Val and so gets the "newer version"
    ''' message. A value outside UInt16 makes CUShort throw and is reported as invalid. For the
    ''' template the version variable stays 0.
    ''' </summary>
    Function LoadSiteFromFileOrArray(ByVal SiteFilename As String) As Boolean

        Dim SiteSettingsArray As String(,)
        Dim CSVVersionNumber As UInt16
        Dim OperationFailed As Boolean
        Dim idx As Integer
        Dim InstallDate As String
        Dim ConvertAnswer As DialogResult

        Dim DeviceSerialNo As String
        Dim CodedSelectLivePassword As String

        If SiteFilename Is Nothing Then

            ' The template is cloned so that writes into the working array never alter
            ' DefaultSiteFileTemplate itself.
            SiteSettingsArray = DirectCast(DefaultSiteFileTemplate.Clone, String(,))

        Else

            SiteSettingsArray = fnReadCSVFile(SiteFilename)

            If SiteSettingsArray Is Nothing Then Return False

            Try
                CSVVersionNumber = CUShort(Val(SiteSettingsArray(1, 1)))
            Catch ex As Exception
                fclsMain.GetRidOfSplashScreen()
                MessageBox.Show("The Site File named: " & SiteFilename & " appears to be invalid and cannot be opened.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                fclsMain.PutBackSplashScreen()
                Return False
            End Try

            If (CSVVersionNumber >= 3) And (CSVVersionNumber < 8) Then

                fclsMain.GetRidOfSplashScreen()
                ConvertAnswer = MessageBox.Show("The Site File named: " & SiteFilename & vbCrLf & _
                               "must be converted for use with this version of SP LINK." & vbCrLf & _
                               "Would you like this file converted now?", _
                               "SP LINK", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                fclsMain.PutBackSplashScreen()

                If ConvertAnswer = DialogResult.Yes Then

                    ' Conversion keeps the user's non-empty values but takes every newer row from
                    ' the template. Setting OperationFailed later marks the site as changed, so
                    ' the user is prompted to save it in version 8 form.
                    SiteSettingsArray = subMergeDefaultSiteSettingsFromFileToArray(DefaultSiteFileTemplate, SiteSettingsArray)
                    If SiteSettingsArray Is Nothing Then Return False

                    '** force the save once loaded
                    OperationFailed = True

                Else
                    '** user did not confirm to upgrade
                    Return False

                End If
            ElseIf CSVVersionNumber <> 8 Then

                fclsMain.GetRidOfSplashScreen()
                MessageBox.Show("The Site File named: " & SiteFilename & vbCrLf & _
                                "cannot be opened using this version of SP LINK." & vbCrLf & _
                                "Please use a newer version of SP LINK to open this file.", _
                                "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                fclsMain.PutBackSplashScreen()
                Return False

            End If

        End If


        ' All row reads share this Try. A missing row or a bad value, such as non-numeric text in
        ' row 33, reports the file as corrupt and returns False, and controls filled before the
        ' failing row keep their new values.
        Try
            fclsMain.tbSiteName.Text = SiteSettingsArray(2, 1)
            fclsMain.tbSiteContact.Text = SiteSettingsArray(3, 1)
            fclsMain.tbSitePhone.Text = SiteSettingsArray(4, 1)
            fclsMain.tbAddress.Text = SiteSettingsArray(5, 1)
            fclsMain.tbSystemIntegrator.Text = SiteSettingsArray(6, 1)
            fclsMain.tbDalsalioAcreditationNo.Text = SiteSettingsArray(7, 1)
            SetImageLocation(fclsMain.picbSiteImagePreview, SiteSettingsArray(8, 1))

            ' A "-AU" suffix is cut from the model number when it does not start the string. For
            ' example "ABC123-AU" has InStr 7, so Left keeps 6 characters and gives "ABC123".
            Dim ModelNoToParse As String = SiteSettingsArray(9, 1)
            If ModelNoToParse <> "" Then
                If InStr(ModelNoToParse, "-AU") > 1 Then
                    Dim dblStroke As Short = CShort(InStr(ModelNoToParse, "-AU", CompareMethod.Text))
                    ModelNoToParse = Microsoft.VisualBasic.Left(ModelNoToParse, dblStroke - 1)
                End If
            End If

            ' A model missing from the combo but listed in SP_PRO_ModelNumbers causes the combo to
            ' be reloaded with True so that it can be shown. A model found in neither is still
            ' written to the combo's Text.
            If Not fclsMain.cbInverterModel.Items.Contains(ModelNoToParse) Then
                Dim CurrentModel As String
                For Each CurrentModel In SP_PRO_ModelNumbers
                    If CurrentModel = ModelNoToParse Then
                        fclsMain.LoadInverterModelsToInverterModelCombobox(True)
                        Exit For
                    End If
                Next
            End If

            fclsMain.cbInverterModel.Text = ModelNoToParse
            fclsMain.tbSerialNumber.Text = SiteSettingsArray(10, 1)

            InstallDate = SiteSettingsArray(11, 1)
            ' The date is read from fixed character positions of the dd/mm/yyyy text written by
            ' SaveSiteToFile: characters 0–1 give the day, 3–4 the month and 6–9 the year. An
            ' empty value compares equal to Nothing and leaves the picker unchanged, while shorter
            ' text throws and takes the corrupt-file path.
            If InstallDate <> Nothing Then fclsMain.dtpInstallationDate.Value = New Date(CInt(Val(InstallDate(6) & InstallDate(7) & InstallDate(8) & InstallDate(9))), CInt(Val(InstallDate(3) & InstallDate(4))), CInt(Val(InstallDate(0) & InstallDate(1))))

            fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = SiteSettingsArray(12, 1)

            '** shunt information now stored with the site but not in the sp pro file

            If SiteSettingsArray(14, 1) = "Direct" Then

                '** must have just upgraded from a previous version of SP LINK that did not support the migration. Set the new connection type equal
                '** to the criteria used when the user connected in direct mode.
                fclsMain.MigratedFromDirectToSerial = True

                ' Serial is chosen only when the device-count call succeeds with status 0 and
                ' reports no devices. A non-zero status or any device found selects USB, and the
                ' message that follows tells the user which type was picked.
                Try

                    DeviceSerialNo = vbNullChar
                    FT_Status = FT_GetNumberOfDevices(FT_Device_Count, DeviceSerialNo, &H80000000)
                    If (FT_Status = 0 And FT_Device_Count = 0) Then
                        fclsMain.cbConnectionType.Text = "Serial"
                    Else
                        fclsMain.cbConnectionType.Text = "USB"
                    End If

                Catch

                    '** if the driver was not installed, there is a good change the D2XX.DLL file is not located
                    '** in the windows app path directory (most likely because the user is running the app from os x)
                    fclsMain.cbConnectionType.Text = "USB"
                End Try

                If SiteFilename <> "" Then

                    '** need the if statement because when loading the default template, the siliename = nothing and message box should be suppressed
                    fclsMain.GetRidOfSplashScreen()
                    MessageBox.Show("Based on detected settings, the Site File Named: " & SiteFilename & vbCrLf & _
                                    "has been migrated from " & Chr(34) & "Direct" & Chr(34) & " to the new connection type: " & _
                                    Chr(34) & fclsMain.cbConnectionType.Text & Chr(34) & "." & vbCrLf & _
                                    "Please ensure that this is correct before connecting.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    fclsMain.PutBackSplashScreen()

                End If

            Else

                '** user has specifically selected Serial or USB, so as per normal.
                fclsMain.MigratedFromDirectToSerial = False
                fclsMain.cbConnectionType.Text = SiteSettingsArray(14, 1)

            End If

            '** if user selects USB, find the device and load it into cbUSBDevice
            '** if ZigBee not found, reload default selection of MAIN CUT.
            If fclsMain.cbConnectionType.Text = "USB" Then
                ' For USB, the native device list is rebuilt into UsbPortDetails. Then the row
                ' whose column 4 equals the trimmed serial number is looked for, and its column 5
                ' label is selected. The search runs only when the upper bound is above 0, meaning
                ' at least two rows, and a serial number is entered. If no row matched but a
                ' ZigBee row was seen, ZigBee is selected when the last row is reached.
                fclsMain.ForceUSBCheck = True
                fclsMain.BuildNativeUSBList(fclsMain.cbUsbDevices)
                If UsbPortDetails IsNot Nothing Then
                    If (UsbPortDetails.GetUpperBound(0) > 0) And _
                        (fclsMain.tbSerialNumber.Text <> "") Then

                        For idx = 0 To UsbPortDetails.GetUpperBound(0)
                            If UsbPortDetails(idx, 4) = Trim$(fclsMain.tbSerialNumber.Text) Then
                                fclsMain.cbConnectionType.Text = "USB"
                                fclsMain.cbUsbDevices.SelectedItem = UsbPortDetails(idx, 5)
                                Exit For
                            Else
                                If UsbPortDetails(idx, 5) = "ZigBee Wireless Connection" Then
                                    FoundZigBeeOnUsb = True
                                End If
                                If idx = UsbPortDetails.GetUpperBound(0) And FoundZigBeeOnUsb Then
                                    fclsMain.cbUsbDevices.SelectedItem = "ZigBee Wireless Connection"
                                End If

                            End If
                        Next
                    End If
                End If
            End If

            ' The comm values are stored in the module fields first, because
            ' subSelectCorrectCommPortSettingsForConnectionType reads those fields to choose what
            ' the port and rate combos show.
            fclsMain.tbModemNumber.Text = SiteSettingsArray(17, 1)
            fclsMain.tbModemInit.Text = SiteSettingsArray(18, 1)
            DirectCommPort = SiteSettingsArray(15, 1)
            DirectCommPort_MightHaveGoneMissing = DirectCommPort
            DirectCommRate = SiteSettingsArray(16, 1)
            ModemCommPort = SiteSettingsArray(19, 1)
            ModemCommRate = SiteSettingsArray(20, 1)

            fclsMain.tbIPAddress.Text = SiteSettingsArray(21, 1)
            fclsMain.tbIPPort.Text = SiteSettingsArray(22, 1)


            subSelectCorrectCommPortSettingsForConnectionType(fclsMain.cbConnectionType.Text)

            fclsMain.tbBatteryInfo.Text = SiteSettingsArray(23, 1)
            SetImageLocation(fclsMain.picbBatteryPreview, SiteSettingsArray(24, 1))
            fclsMain.tbShunt1Info.Text = SiteSettingsArray(25, 1)
            SetImageLocation(fclsMain.picbShunt1Preview, SiteSettingsArray(26, 1))
            fclsMain.tbShunt2Info.Text = SiteSettingsArray(27, 1)
            SetImageLocation(fclsMain.picbShunt2Preview, SiteSettingsArray(28, 1))
            fclsMain.tbACInputInfo.Text = SiteSettingsArray(29, 1)
            SetImageLocation(fclsMain.picbACInputPreview, SiteSettingsArray(30, 1))

            fclsMain.tbUserAccessPassword.Text = SiteSettingsArray(31, 1)
            fclsMain.cbExpansionCardType.Text = SiteSettingsArray(32, 1)
            ' The same value becomes both the revision recorded for the site file and the active
            ' revision, and SelectFrontPanelType at the end uses it. CUShort throws on empty or
            ' non-numeric text, which makes the whole load fail as corrupt.
            InverterHardwareRevisionFromSiteFile = CUShort(SiteSettingsArray(33, 1))
            InverterHardwareRevision = InverterHardwareRevisionFromSiteFile

            ' Row 34 is read only for version 7 and above; for the template, where the version
            ' stays 0, the checkbox keeps its state. If the row is absent, only the checkbox falls
            ' back to unchecked instead of the whole load failing.
            Try
                If CSVVersionNumber >= 7 Then
                    fclsMain.chkAutoConnect.Checked = SiteSettingsArray(34, 1) = "Yes"
                End If
            Catch ex As Exception
                fclsMain.chkAutoConnect.Checked = False
            End Try
            fclsMain.tbSelectLiveUsername.Text = SiteSettingsArray(35, 1)

            CodedSelectLivePassword = SiteSettingsArray(36, 1)
            Dim Encrypter As New TextEncrypter(SelectLivePasswordKey)
            ' Decrypting with the same key that SaveSiteToFile uses for EncryptData is what makes
            ' a saved password round-trip.
            fclsMain.tbSelectLivePassword.Text = Encrypter.DecryptData(CodedSelectLivePassword)

            '** if site was migrated, and connection type is Select.live but the device serial numbers is not present, do not attempt to locate devices.
            '** this can happen when the software is migrated from an older version. The user must enter the username and password first.
            If fclsMain.cbConnectionType.Text = ("Select.live") Then

                fclsMain.lbDetectedDevices.Visible = False
                fclsMain.lbSelectLiveSerials.Items.Clear()
                fclsMain.lbSelectLiveSerials.Visible = False
            End If

        Catch ex As Exception
            fclsMain.GetRidOfSplashScreen()
            MessageBox.Show("The Site File named  " & SiteFilename & vbCrLf & _
                            "appears to be corrupt and cannot be opened.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            fclsMain.PutBackSplashScreen()
            Return False
        End Try

        ' This is set outside the Try, after a successful mapping. SaveSiteToFile writes this
        ' global, not the combo, so the two stay consistent only if this line runs.
        ExpansionCardType = fclsMain.cbExpansionCardType.Text

        fclsMain.tbSiteName.Focus() 'this stops the connect button having focus when the default start is loaded

        ' Final flag state: the template and converted files end with SiteSettingHasChanged True,
        ' and so does a file whose image or config paths CheckFileAddresses rebased. Any other
        ' file ends False. LoadDefaultSite clears the flag again for the template.
        If SiteFilename Is Nothing Then
            OperationFailed = True
            SiteSettingHasChanged = False
        Else
            If CheckFileAddresses(SiteFilename) Then OperationFailed = True
        End If

        If OperationFailed Then
            SiteSettingHasChanged = True
        Else
            SiteSettingHasChanged = False
        End If

        SelectFrontPanelType(InverterHardwareRevision)
        subAdjustKacoModeComboBox()

        Return True

    End Function

    ''' <summary>
    ''' Called with the site file path, so SiteRoot is the folder that contains the file. Each
    ''' non-empty picture location is rebased to SiteRoot\images\&lt;its file name&gt;, and the
    ''' associated config to SiteRoot\&lt;its file name&gt;. Returns True if any of them changed.
    ''' For example, a site folder moved from &lt;old&gt;\Farm to &lt;new&gt;\Farm turns
    ''' &lt;old&gt;\Farm\images\b.jpg into &lt;new&gt;\Farm\images\b.jpg, so the result is True.
    ''' Whether the rebased files exist is not checked.
    ''' </summary>
    Function CheckFileAddresses(ByVal SiteFolder As String) As Boolean

        'this function checks to see if the file addresses stored in the site file
        'still match the current site location (as per the SiteFile Selected). If not, it
        'updates the saved locations in the site file to match the current
        'location.

        Dim SiteRoot As String
        Dim StoredFileAddress As String
        Dim FileNameAndExtension As String

        SiteRoot = fnRemoveLastNameFromPath(SiteFolder)

        CheckFileAddresses = False

        If fclsMain.picbBatteryPreview.ImageLocation <> "" Then
            FileNameAndExtension = fnLastNameOfPath(fclsMain.picbBatteryPreview.ImageLocation)
            StoredFileAddress = fclsMain.picbBatteryPreview.ImageLocation
            SetImageLocation(fclsMain.picbBatteryPreview, SiteRoot & "\images\" & FileNameAndExtension)
            ' The comparison reads ImageLocation back after SetImageLocation, so it compares the
            ' location the picture box actually holds.
            If StoredFileAddress <> fclsMain.picbBatteryPreview.ImageLocation Then CheckFileAddresses = True
        End If

        If fclsMain.picbShunt1Preview.ImageLocation <> "" Then
            FileNameAndExtension = fnLastNameOfPath(fclsMain.picbShunt1Preview.ImageLocation)
            StoredFileAddress = fclsMain.picbShunt1Preview.ImageLocation
            SetImageLocation(fclsMain.picbShunt1Preview, SiteRoot & "\images\" & FileNameAndExtension)
            If StoredFileAddress <> fclsMain.picbShunt1Preview.ImageLocation Then CheckFileAddresses = True
        End If

        If fclsMain.picbShunt2Preview.ImageLocation <> "" Then
            FileNameAndExtension = fnLastNameOfPath(fclsMain.picbShunt2Preview.ImageLocation)
            StoredFileAddress = fclsMain.picbShunt2Preview.ImageLocation
            SetImageLocation(fclsMain.picbShunt2Preview, SiteRoot & "\images\" & FileNameAndExtension)
            If StoredFileAddress <> fclsMain.picbShunt2Preview.ImageLocation Then CheckFileAddresses = True
        End If

        If fclsMain.picbACInputPreview.ImageLocation <> "" Then
            FileNameAndExtension = fnLastNameOfPath(fclsMain.picbACInputPreview.ImageLocation)
            StoredFileAddress = fclsMain.picbACInputPreview.ImageLocation
            SetImageLocation(fclsMain.picbACInputPreview, SiteRoot & "\images\" & FileNameAndExtension)
            If StoredFileAddress <> fclsMain.picbACInputPreview.ImageLocation Then CheckFileAddresses = True
        End If

        If fclsMain.picbSiteImagePreview.ImageLocation <> "" Then
            FileNameAndExtension = fnLastNameOfPath(fclsMain.picbSiteImagePreview.ImageLocation)
            StoredFileAddress = fclsMain.picbSiteImagePreview.ImageLocation
            SetImageLocation(fclsMain.picbSiteImagePreview, SiteRoot & "\images\" & FileNameAndExtension)
            If StoredFileAddress <> fclsMain.picbSiteImagePreview.ImageLocation Then CheckFileAddresses = True
        End If

        If fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text <> "" Then
            FileNameAndExtension = fnLastNameOfPath(fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text)
            StoredFileAddress = fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text
            ' The config file sits directly in the site folder, not in the images subfolder.
            fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = SiteRoot & "\" & FileNameAndExtension
            If StoredFileAddress <> fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text Then CheckFileAddresses = True
        End If

    End Function

    ''' <summary>
    ''' Puts the port and rate for a connection type into the combos and sets the UseSerial and
    ''' UseFTDI_USB transport flags. Serial and Wireless use the Direct pair and Modem uses the
    ''' Modem pair. The saved port is kept only if it exactly matches a present port name; otherwise
    ''' the first port is used, or empty text when there are none. Types not listed change nothing.
    ''' </summary>
    Sub subSelectCorrectCommPortSettingsForConnectionType(ByVal ConnectionType As String)

        Dim PortFound As Boolean
        Dim idx As Integer

        Select Case ConnectionType
            Case "Serial"
                'serial
                Try
                    If My.Computer.Ports.SerialPortNames.Count > 0 Then
                        PortFound = False
                        For idx = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                            If DirectCommPort = My.Computer.Ports.SerialPortNames(idx) Then PortFound = True
                        Next
                        If PortFound Then
                            fclsMain.cbComPort.Text = DirectCommPort
                        Else
                            fclsMain.cbComPort.Text = My.Computer.Ports.SerialPortNames(0)
                        End If
                    Else
                        fclsMain.cbComPort.Text = ""
                    End If
                    fclsMain.cbComRate.Text = DirectCommRate
                    UseSerial = True
                    UseFTDI_USB = False
                Catch
                    If RAndDModeEnabled Then MsgBox("Exception Caught, Error finding commport")
                End Try

            Case "USB"

                'USB
                If fclsMain.cbUsbDevices.Text = "ZigBee Wireless Connection" Then

                    UseSerial = True
                    UseFTDI_USB = False

                    '** this has been moved from the select correct fti device and move onto branch.
                    '** this function is only called on form_load or mGeneral.SelectConCorrectCommport settings. Either form_load or in
                    '** this function should be correct. Note this function (subSelectCorrectCommPort...) is only called if USB selected in
                    '** cmbConnection_Type is different the the SelectedINdex() changes, although there is some doubt as to whether this is a good
                    '** method to control this func. Perhaps it would be better to call it everytime cmbConnection is clicked - not event
                    '** changed.
                    fclsMain.cbComRate.Text = "57600"

                ElseIf fclsMain.GetUsbDeviceIndex(fclsMain.cbUsbDevices) < 0 Then

                    UseSerial = True
                    UseFTDI_USB = False

                Else

                    UseSerial = False
                    UseFTDI_USB = True

                    fclsMain.cbComRate.Text = DirectCommRate

                End If

            Case "Wireless"

                'serial
                Try
                    If My.Computer.Ports.SerialPortNames.Count > 0 Then
                        PortFound = False
                        For idx = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                            If DirectCommPort = My.Computer.Ports.SerialPortNames(idx) Then PortFound = True
                        Next
                        If PortFound Then
                            fclsMain.cbComPort.Text = DirectCommPort
                        Else
                            fclsMain.cbComPort.Text = My.Computer.Ports.SerialPortNames(0)
                        End If
                    Else
                        fclsMain.cbComPort.Text = ""
                    End If
                    fclsMain.cbComRate.Text = DirectCommRate
                    UseSerial = True
                    UseFTDI_USB = False
                Catch
                    If RAndDModeEnabled Then MsgBox("Exception Caught, Error finding commport")
                End Try

            Case "Modem"

                Try
                    If My.Computer.Ports.SerialPortNames.Count > 0 Then
                        PortFound = False
                        For idx = 0 To My.Computer.Ports.SerialPortNames.Count - 1
                            If ModemCommPort = My.Computer.Ports.SerialPortNames(idx) Then PortFound = True
                        Next
                        If PortFound Then
                            fclsMain.cbComPort.Text = ModemCommPort
                        Else
                            fclsMain.cbComPort.Text = My.Computer.Ports.SerialPortNames(0)
                        End If
                    Else
                        fclsMain.cbComPort.Text = ""
                    End If
                    fclsMain.cbComRate.Text = ModemCommRate

                    UseSerial = True
                    UseFTDI_USB = False
                Catch
                    If RAndDModeEnabled Then MsgBox("Exception Caught, Error finding commport")
                End Try

            ' These types communicate over neither a serial port nor FTDI USB, so both flags are
            ' cleared and the port combos are left as they are.
            Case "Network", "Select.live", "Arvio E-Maxx"

                UseSerial = False
                UseFTDI_USB = False

            Case Else

                If RAndDModeEnabled Then
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Stores an edited rate against the connection type it belongs to, using the same pairs that
    ''' subSelectCorrectCommPortSettingsForConnectionType reads. Network, and any type not listed,
    ''' stores nothing.
    ''' </summary>
    Sub subUpdateSiteWithCommRateSettingsForConnectionType(ByVal ConnectionType As String, ByVal CommRate As String)

        Select Case ConnectionType
            Case "Direct"
                DirectCommRate = CommRate
            Case "Serial"
                DirectCommRate = CommRate
            Case "USB"
                DirectCommRate = CommRate
            Case "Wireless"
                DirectCommRate = CommRate
            Case "Modem"
                ModemCommRate = CommRate
            Case "Network"
        End Select

    End Sub

    ''' <summary>
    ''' Stores an edited port the same way. Direct, Serial, USB and Wireless share DirectCommPort,
    ''' Modem has its own field, and other types are ignored.
    ''' </summary>
    Sub subUpdateSiteWithCommPortSettingsForConnectionType(ByVal ConnectionType As String, ByVal CommPort As String)
        Select Case ConnectionType
            Case "Direct"
                DirectCommPort = CommPort
            Case "Serial"
                DirectCommPort = CommPort
            Case "USB"
                DirectCommPort = CommPort
            Case "Wireless"
                DirectCommPort = CommPort
            Case "Modem"
                ModemCommPort = CommPort
            Case "Network"
        End Select
    End Sub

    ''' <summary>
    ''' Builds a current-format array by starting from a template clone and copying each non-empty
    ''' value from the old file for every row index the two share. Row 1 is skipped, so the result
    ''' carries the template's version. Row counts come from Length / 2 because both arrays have two
    ''' columns. For example, an old file of 30 rows has Length 60 and so covers rows 0 to 29, while
    ''' later rows keep their template defaults. Empty old values also keep the template default.
    ''' </summary>
    Function subMergeDefaultSiteSettingsFromFileToArray(ByVal DefaultSiteSettingsArray As String(,), ByVal OldSiteSettingsArray As String(,)) As String(,)

        '*** called from the load site module. Will force the save if
        '*** an update was found

        Dim idx As Integer
        Dim SiteSettingsArray As String(,)

        SiteSettingsArray = DirectCast(DefaultSiteSettingsArray.Clone, String(,))

        'find the number of rows in the old file and compare against the default site file
        idx = 0
        Do While idx <= CInt(((OldSiteSettingsArray.Length) / 2) - 1) And idx <= CInt((SiteSettingsArray.Length / 2) - 1)

            If idx <> 1 Then
                If OldSiteSettingsArray(idx, 1) <> "" Then
                    SiteSettingsArray(idx, 1) = OldSiteSettingsArray(idx, 1)
                End If
            End If
            idx += 1
        Loop

        Return SiteSettingsArray

    End Function

    Function fnWouldYouLikeToSaveSiteChanges() As Boolean

        'this function is called when the user changes site, closes the program, or attempts to change the inverter model in the app.
        'opened existing. Returns the following
        'True - user did not want to save, or saved successfully
        'False - User wanted to save, but there was a problem. Therefore we assume site not changed, and need to cancel operation.

        Select Case SiteSettingHasChanged
            Case True
                ' The DialogResult is cast to MsgBoxResult, which works because Yes, No and Cancel
                ' have the same numeric values in both enums. Closing the box with its close
                ' button returns Cancel, which aborts the caller's operation.
                Select Case CType(MessageBox.Show("Do you want to save the changes to the current site?", "SP LINK", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation), MsgBoxResult)
                    Case MsgBoxResult.Yes
                        ' Saving through fnSaveSiteOrSaveSiteAs(False) means an unsaved default
                        ' site opens the Save As dialog, and cancelling that dialog returns False
                        ' as well.
                        If fnSaveSiteOrSaveSiteAs(False) Then
                            Return True
                        Else
                            Return False
                        End If

                    Case MsgBoxResult.No
                        Return True

                    Case MsgBoxResult.Cancel
                        Return False

                End Select

            Case False
                Return True

        End Select

    End Function

    ''' <summary>
    ''' Writes to the open site file when one exists and Save As is not forced. Otherwise it asks
    ''' for a root folder and site name, creates or copies the site folder, and writes there.
    ''' Returns False on cancel or on any exception, including those rethrown by SaveSiteToFile. Any
    ''' dialog answer other than Cancel is treated as confirmation.
    ''' </summary>
    Function fnSaveSiteOrSaveSiteAs(ByVal ForceSaveAsFunctionality As Boolean) As Boolean
        'I realise that this function name does not seem very intuative, however it is named thus:
        'the actual action with the button click is save site. However, if the file already exists, the site as
        'dialog box will appear.

        Dim SiteFolder As String = ""
        Dim DialogAnswer As DialogResult
        Dim SaveSiteAsDialogueBox As diaSaveSiteAs = Nothing
        Dim SiteNameAndLoc As String

        Try

            If 0 And (fclsMain.cbInverterModel.Text = "") Then
                MessageBox.Show("No Model has been entered in the SP PRO Details. This is required to save Site Information." & vbCrLf & "Please select the Model.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If 0 And (fclsMain.tbSiteName.Text = "") Then
                MessageBox.Show("No Site Name has been entered in the Site Details. This is required to save Site Information." & vbCrLf & "Please enter the Site Name.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            If (CurrentSiteFileNameAndLoc <> "") And (ForceSaveAsFunctionality = False) Then

                SiteFolder = CurrentSiteFileNameAndLoc

                SaveSiteToFile(SiteFolder)

            Else

                SaveSiteAsDialogueBox = New diaSaveSiteAs

                ' The dialog's start folder falls back from the current root to the registry's
                ' CurrentRoot and then to SiteRoot, the folder last chosen in this dialog.
                If CurrentSiteFolderRootDirectory = "" Then CurrentSiteFolderRootDirectory = GetRegistryValueString("CurrentRoot", "", "")
                If CurrentSiteFolderRootDirectory = "" Then CurrentSiteFolderRootDirectory = GetRegistryValueString("SiteRoot", "", "")
                SaveSiteAsDialogueBox.FolderBrowserDialog.SelectedPath = CurrentSiteFolderRootDirectory
                SaveSiteAsDialogueBox.tbFolderLocation.Text = CurrentSiteFolderRootDirectory
                SaveSiteAsDialogueBox.tbSiteName.Text = fclsMain.tbSiteName.Text
                DialogAnswer = SaveSiteAsDialogueBox.ShowDialog()
                If DialogAnswer <> DialogResult.Cancel Then

                    ' For root X and name Farm, the site folder is X\Farm and the file is
                    ' X\Farm\Farm.SPLS. That layout is what the double path stripping elsewhere
                    ' assumes.
                    SiteNameAndLoc = SaveSiteAsDialogueBox.tbFolderLocation.Text & "\" & SaveSiteAsDialogueBox.tbSiteName.Text
                    SiteFolder = SaveSiteAsDialogueBox.tbFolderLocation.Text & "\" & SaveSiteAsDialogueBox.tbSiteName.Text & "\" & SaveSiteAsDialogueBox.tbSiteName.Text & "." & SiteFileExtension

                    SetRegistryValue("SiteRoot", SaveSiteAsDialogueBox.tbFolderLocation.Text, "")

                    ' When a site is open, its folder and the new site folder are passed to
                    ' subCopySPLINKFiles. For a new site only the empty folder is created, and
                    ' SaveSiteToFile adds the images subfolder later.
                    If CurrentSiteFileNameAndLoc <> "" Then
                        subCopySPLINKFiles(fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc), SiteNameAndLoc)
                    Else
                        Directory.CreateDirectory(SaveSiteAsDialogueBox.tbFolderLocation.Text & "\" & SaveSiteAsDialogueBox.tbSiteName.Text)
                    End If

                    If fclsMain.tbSiteName.Text = "" Then
                        fclsMain.tbSiteName.Text = SaveSiteAsDialogueBox.tbSiteName.Text
                    End If

                    '** the dialog could disappear behind the main screen...
                    SaveSiteAsDialogueBox.Dispose()
                    ' The dialog is disposed before the write, and the Finally block disposes it
                    ' again, which a Form allows.
                    SaveSiteToFile(SiteFolder)

                Else
                    Return False

                End If

            End If
            Return True


        Catch ex As Exception
            If RAndDModeEnabled Or DebugForEmbeddedPC Then
                MsgBox("failed - fnSaveSiteOrSaveSiteAs")
            End If
            Return False
        Finally
            If SaveSiteAsDialogueBox IsNot Nothing Then SaveSiteAsDialogueBox.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' First brings every picture into the site's images folder, so the locations written are the
    ''' folder copies. Then it builds an array with the template's bounds, taking labels from
    ''' template column 0 and values from the form and module fields, and writes it. Any template
    ''' row not filled here is left Nothing. Afterwards this file becomes the current site and the
    ''' change flag is cleared. Exceptions are rethrown so that fnSaveSiteOrSaveSiteAs reports
    ''' failure.
    ''' </summary>
    Sub SaveSiteToFile(ByVal FilenameAndLocToSaveTo As String)

        Dim CSVDataArray As String(,)
        Dim Encrypter As TextEncrypter
        Dim CodedSelectLivePassword As String

        Try

            subManageSiteImageSave(fnRemoveLastNameFromPath(FilenameAndLocToSaveTo), fclsMain.picbSiteImagePreview, DefaultSiteImageFileName)
            subManageSiteImageSave(fnRemoveLastNameFromPath(FilenameAndLocToSaveTo), fclsMain.picbBatteryPreview, DefaultComponentImageFileName)
            subManageSiteImageSave(fnRemoveLastNameFromPath(FilenameAndLocToSaveTo), fclsMain.picbACInputPreview, DefaultComponentImageFileName)
            subManageSiteImageSave(fnRemoveLastNameFromPath(FilenameAndLocToSaveTo), fclsMain.picbShunt1Preview, DefaultComponentImageFileName)
            subManageSiteImageSave(fnRemoveLastNameFromPath(FilenameAndLocToSaveTo), fclsMain.picbShunt2Preview, DefaultComponentImageFileName)

            ReDim CSVDataArray(DefaultSiteFileTemplate.GetUpperBound(0), DefaultSiteFileTemplate.GetUpperBound(1))

            CSVDataArray(0, 0) = DefaultSiteFileTemplate(0, 0)
            ' Row 0 records the writing software's version. LoadSiteFromFileOrArray never reads
            ' this value back.
            CSVDataArray(0, 1) = "SP LINK Ver. " & FullSoftwareVersion

            CSVDataArray(1, 0) = DefaultSiteFileTemplate(1, 0)
            ' The version is always written as 8, the only value the loader accepts without
            ' conversion.
            CSVDataArray(1, 1) = CStr(8UI)

            CSVDataArray(2, 0) = DefaultSiteFileTemplate(2, 0)
            CSVDataArray(2, 1) = fclsMain.tbSiteName.Text

            CSVDataArray(3, 0) = DefaultSiteFileTemplate(3, 0)
            CSVDataArray(3, 1) = fclsMain.tbSiteContact.Text

            CSVDataArray(4, 0) = DefaultSiteFileTemplate(4, 0)
            CSVDataArray(4, 1) = fclsMain.tbSitePhone.Text

            CSVDataArray(5, 0) = DefaultSiteFileTemplate(5, 0)
            CSVDataArray(5, 1) = fclsMain.tbAddress.Text

            CSVDataArray(6, 0) = DefaultSiteFileTemplate(6, 0)
            CSVDataArray(6, 1) = fclsMain.tbSystemIntegrator.Text

            CSVDataArray(7, 0) = DefaultSiteFileTemplate(7, 0)
            CSVDataArray(7, 1) = fclsMain.tbDalsalioAcreditationNo.Text

            CSVDataArray(8, 0) = DefaultSiteFileTemplate(8, 0)
            CSVDataArray(8, 1) = fclsMain.picbSiteImagePreview.ImageLocation

            CSVDataArray(9, 0) = DefaultSiteFileTemplate(9, 0)
            CSVDataArray(9, 1) = fclsMain.cbInverterModel.Text

            CSVDataArray(10, 0) = DefaultSiteFileTemplate(10, 0)
            CSVDataArray(10, 1) = fclsMain.tbSerialNumber.Text

            CSVDataArray(11, 0) = DefaultSiteFileTemplate(11, 0)
            ' Day and month are zero-padded to two digits so the loader can take them from fixed
            ' character positions of dd/mm/yyyy.
            CSVDataArray(11, 1) = fclsMain.dtpInstallationDate.Value.Day.ToString.PadLeft(2, "0"c) & "/" & _
                                  fclsMain.dtpInstallationDate.Value.Month.ToString.PadLeft(2, "0"c) & "/" & _
                                  fclsMain.dtpInstallationDate.Value.Year.ToString

            CSVDataArray(12, 0) = DefaultSiteFileTemplate(12, 0)
            CSVDataArray(12, 1) = fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text

            CSVDataArray(13, 0) = DefaultSiteFileTemplate(13, 0)
            CSVDataArray(13, 1) = "Yes"

            CSVDataArray(14, 0) = DefaultSiteFileTemplate(14, 0)
            CSVDataArray(14, 1) = fclsMain.cbConnectionType.Text

            CSVDataArray(15, 0) = DefaultSiteFileTemplate(15, 0)
            CSVDataArray(15, 1) = DirectCommPort
            ' The snapshot is refreshed here as well, so it always matches the port value last
            ' written to disk.
            DirectCommPort_MightHaveGoneMissing = DirectCommPort

            CSVDataArray(16, 0) = DefaultSiteFileTemplate(16, 0)
            CSVDataArray(16, 1) = DirectCommRate

            CSVDataArray(17, 0) = DefaultSiteFileTemplate(17, 0)
            CSVDataArray(17, 1) = fclsMain.tbModemNumber.Text

            CSVDataArray(18, 0) = DefaultSiteFileTemplate(18, 0)
            CSVDataArray(18, 1) = fclsMain.tbModemInit.Text

            CSVDataArray(19, 0) = DefaultSiteFileTemplate(19, 0)
            CSVDataArray(19, 1) = ModemCommPort

            CSVDataArray(20, 0) = DefaultSiteFileTemplate(20, 0)
            CSVDataArray(20, 1) = ModemCommRate

            CSVDataArray(21, 0) = DefaultSiteFileTemplate(21, 0)
            CSVDataArray(21, 1) = fclsMain.tbIPAddress.Text
            CSVDataArray(22, 0) = DefaultSiteFileTemplate(22, 0)

            CSVDataArray(22, 1) = fclsMain.tbIPPort.Text
            CSVDataArray(23, 0) = DefaultSiteFileTemplate(23, 0)
            CSVDataArray(23, 1) = fclsMain.tbBatteryInfo.Text
            CSVDataArray(24, 0) = DefaultSiteFileTemplate(24, 0)
            CSVDataArray(24, 1) = fclsMain.picbBatteryPreview.ImageLocation
            CSVDataArray(25, 0) = DefaultSiteFileTemplate(25, 0)
            CSVDataArray(25, 1) = fclsMain.tbShunt1Info.Text
            CSVDataArray(26, 0) = DefaultSiteFileTemplate(26, 0)
            CSVDataArray(26, 1) = fclsMain.picbShunt1Preview.ImageLocation
            CSVDataArray(27, 0) = DefaultSiteFileTemplate(27, 0)
            CSVDataArray(27, 1) = fclsMain.tbShunt2Info.Text
            CSVDataArray(28, 0) = DefaultSiteFileTemplate(28, 0)
            CSVDataArray(28, 1) = fclsMain.picbShunt2Preview.ImageLocation
            CSVDataArray(29, 0) = DefaultSiteFileTemplate(29, 0)
            CSVDataArray(29, 1) = fclsMain.tbACInputInfo.Text
            CSVDataArray(30, 0) = DefaultSiteFileTemplate(30, 0)
            CSVDataArray(30, 1) = fclsMain.picbACInputPreview.ImageLocation

            CSVDataArray(31, 0) = DefaultSiteFileTemplate(31, 0)
            CSVDataArray(31, 1) = fclsMain.tbUserAccessPassword.Text

            CSVDataArray(32, 0) = DefaultSiteFileTemplate(32, 0)
            CSVDataArray(32, 1) = ExpansionCardType

            CSVDataArray(33, 0) = DefaultSiteFileTemplate(33, 0)
            CSVDataArray(33, 1) = CStr(CUInt(InverterHardwareRevision))

            CSVDataArray(34, 0) = DefaultSiteFileTemplate(34, 0)
            Select Case fclsMain.chkAutoConnect.Checked
                Case True : CSVDataArray(34, 1) = "Yes"
                Case False : CSVDataArray(34, 1) = "No"
            End Select

            CSVDataArray(35, 0) = DefaultSiteFileTemplate(35, 0)
            CSVDataArray(35, 1) = fclsMain.tbSelectLiveUsername.Text

            CSVDataArray(36, 0) = DefaultSiteFileTemplate(36, 0)
            Encrypter = New TextEncrypter(SelectLivePasswordKey)
            CodedSelectLivePassword = Encrypter.EncryptData(fclsMain.tbSelectLivePassword.Text, True)
            CSVDataArray(36, 1) = CodedSelectLivePassword

            subCreateAndWriteToCSVFile(FilenameAndLocToSaveTo, CSVDataArray)

            fclsMain.Text = fnLastNameOfPath(FilenameAndLocToSaveTo) & " - " & SoftwareTitle
            CurrentSiteFileNameAndLoc = FilenameAndLocToSaveTo
            CurrentSiteFolderRootDirectory = fnRemoveLastNameFromPath(fnRemoveLastNameFromPath(FilenameAndLocToSaveTo))
            SiteSettingHasChanged = False

            ' The associate buttons are enabled only while disconnected. While connected, SetState
            ' keeps them locked and re-enables them on disconnect, since a site path now exists.
            If ConnectionStatus = enConnectionStatus.Disconnected Then

                '*** next line required to enable the 'associate' buttons on the front screen as enabling
                '*** 'Associcate' buttons is part of the routine for all disconnect settings
                fclsMain.btnAssociateExistingConfig.Enabled = True
                fclsMain.btnAssociateNewConfig.Enabled = True

            End If

            ' When no config is associated yet, one is associated and saved. The file is then
            ' written a second time so that row 12 records the new config path.
            If fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = "" Then

                fclsMain.AssociateAndSaveThisConfig()
                CSVDataArray(12, 1) = fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text
                subCreateAndWriteToCSVFile(FilenameAndLocToSaveTo, CSVDataArray)

            End If

            fclsMain.mruManager.AddRecentFile(FilenameAndLocToSaveTo, fclsMain.tbSiteName.Text)

        Catch ex As Exception
            If RAndDModeEnabled Or DebugForEmbeddedPC Then
                MsgBox("failed - subLoadSiteToFile")
            End If
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Splits the text on commas and spaces, dropping empty pieces. The first serial goes to the
    ''' master list and the rest to the slaves; for example "A, B,C" gives master A and slaves B and
    ''' C. Empty text just clears both lists.
    ''' </summary>
    Friend Sub PopulateListBoxesWithSerialsString(ByVal ListOfSerials As String, ByVal PhaseMaster As ListBox, ByVal PhaseSlaves As ListBox)

        Dim Serials As String()
        Dim loopcount As Integer

        PhaseMaster.Items.Clear()
        PhaseSlaves.Items.Clear()
        If ListOfSerials = "" Then Return

        Serials = ListOfSerials.Split(New String() {",", " "}, StringSplitOptions.RemoveEmptyEntries)
        If Serials(0) <> "" Then PhaseMaster.Items.Add(Serials(0))
        If Serials.Length > 1 Then
            For loopcount = 1 To Serials.Length - 1
                PhaseSlaves.Items.Add(Serials(loopcount))

            Next
        End If

    End Sub

    ''' <summary>
    ''' Uses the same splitting as above, but every serial goes into the one list, in order.
    ''' </summary>
    Friend Sub PopulateListBoxWithSerialsString(ByVal ListOfSerials As String, ByVal TargetListBox As ListBox)

        Dim Serials As String()
        Dim loopcount As Integer
        TargetListBox.Items.Clear()
        If ListOfSerials = "" Then Return

        Serials = ListOfSerials.Split(New String() {",", " "}, StringSplitOptions.RemoveEmptyEntries)

        If Serials.Length > 0 Then
            For loopcount = 0 To Serials.Length - 1
                TargetListBox.Items.Add(Serials(loopcount))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reverse of PopulateListBoxesWithSerialsString. The master comes first, then the slaves,
    ''' joined by "," with no space; for example master A with slaves B and C gives "A,B,C". An
    ''' empty master list yields "" even if there are slaves.
    ''' </summary>
    Friend Function GetSerialsStringFromListBox(ByVal PhaseMaster As ListBox, ByVal PhaseSlaves As ListBox) As String

        Dim idx As Integer
        GetSerialsStringFromListBox = ""
        If PhaseMaster.Items.Count > 0 Then
            GetSerialsStringFromListBox = PhaseMaster.Items(0).ToString()
            If PhaseSlaves.Items.Count > 0 Then
                For idx = 0 To PhaseSlaves.Items.Count - 1
                    GetSerialsStringFromListBox &= "," & PhaseSlaves.Items(idx)
                Next
            End If
        End If
    End Function

    ''' <summary>
    ''' Joins the serials with ", ", for example "A, B". The split on commas and spaces in the
    ''' populate routines reads both this form and the form above.
    ''' </summary>
    Friend Function GetSerialsStringFromListBox(ByVal Unassigned As ListBox) As String

        Dim idx As Integer

        GetSerialsStringFromListBox = ""
        If Unassigned.Items.Count > 0 Then

            For idx = 0 To Unassigned.Items.Count - 1

                If GetSerialsStringFromListBox <> "" Then
                    GetSerialsStringFromListBox &= ", "
                End If
                GetSerialsStringFromListBox &= Unassigned.Items(idx)

            Next
        End If

    End Function

    ''' <summary>
    ''' Makes a picture's location point inside the site's images folder. If the folder exists, a
    ''' picture already there is left alone. A non-default picture is copied in, keeping any
    ''' same-named file already present, and re-pointed, while a default-named picture keeps its
    ''' location. If the folder is missing, a picture at the application's default image needs
    ''' nothing. Otherwise the folder is created, a non-default image is copied in, and a shortcut
    ''' to the application's default image is placed there. Errors are swallowed so the rest of the
    ''' save continues.
    ''' </summary>
    Sub subManageSiteImageSave(ByVal SiteFolderName As String, ByVal Image As PictureBox, ByVal DefaultImageName As String)
        'this function checks to see if the images are saved. If not, and they are not
        'linked to the default image the user is choosing not to save.

        Dim SiteImageFolder As String
        Dim NewFileIfRequired As String

        SiteImageFolder = SiteFolderName & "\images"
        NewFileIfRequired = SiteImageFolder & "\" & fnLastNameOfPath(Image.ImageLocation)

        Try

            If Directory.Exists(SiteImageFolder) Then
                If fnRemoveLastNameFromPath(Image.ImageLocation) = SiteImageFolder Then
                    'file location is already correct
                    Exit Sub

                Else
                    If fnLastNameOfPath(Image.ImageLocation) <> DefaultImageName Then
                        If Not File.Exists(NewFileIfRequired) Then
                            'file location is not correct, but will need to copy the image from somewhere else
                            File.Copy(Image.ImageLocation, NewFileIfRequired, True)
                        End If
                        SetImageLocation(Image, NewFileIfRequired)
                    End If
                    Exit Sub

                End If
            Else
                If Image.ImageLocation = Application.StartupPath & "\images\" & DefaultImageName Then
                    'correct location
                    'link to link of images\default file

                Else
                    'the images folder does not exist yet
                    '(will need to create a folder, save the image if it is not the default name, and create a link
                    '  to the .\iamges\default file)
                    Directory.CreateDirectory(SiteImageFolder)
                    If fnLastNameOfPath(Image.ImageLocation) <> DefaultImageName Then
                        File.Copy(Image.ImageLocation, NewFileIfRequired, True)
                        SetImageLocation(Image, NewFileIfRequired)
                    End If
                    CreateShortCut(SiteImageFolder, Application.StartupPath & "\images\" & DefaultImageName)
                End If

            End If

        Catch ex As Exception
            If RAndDModeEnabled Or DebugForEmbeddedPC Then
                MsgBox("failed - subManageSiteImageSave: ")
                MsgBox(ex.ToString)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lets the user choose a picture. The dialog opens in the open site's images folder when it
    ''' exists, otherwise in the Documents folder. Cancel changes nothing. A chosen file is shown
    ''' straight from where it is and the site is marked changed; it is copied into the site folder
    ''' only at save time, by subManageSiteImageSave.
    ''' </summary>
    Public Sub SelectSiteImage(ByVal Image As PictureBox, ByVal ImageName As String)

        Dim NewOpenFileDialog As New OpenFileDialog
        Dim DefaultFolderPath As String

        DefaultFolderPath = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc) & "\images"
        If Directory.Exists(DefaultFolderPath) Then
            NewOpenFileDialog.InitialDirectory = DefaultFolderPath
        Else
            NewOpenFileDialog.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If
        NewOpenFileDialog.Title = "Please Select An Image To Display As Your " & ImageName & " Image"
        NewOpenFileDialog.Filter = "Image Files (*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png)|*.gif;*.jpg;*.jpeg;*.bmp;*.wmf;*.png"
        NewOpenFileDialog.FilterIndex = 1
        NewOpenFileDialog.FileName = ""
        NewOpenFileDialog.Multiselect = False

        If NewOpenFileDialog.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            SetImageLocation(Image, NewOpenFileDialog.FileName)
            SiteSettingHasChanged = True
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows the image at Location in the picture box. Mono's picture box refuses to start a load
    ''' while its previous one is still under way (NotSupportedException); the location is kept
    ''' all the same, so only that preview stays as it was.
    ''' </summary>
    Friend Sub SetImageLocation(ByVal Image As PictureBox, ByVal Location As String)
        Try
            Image.ImageLocation = Location
        Catch ex As NotSupportedException
        End Try
    End Sub

End Module
