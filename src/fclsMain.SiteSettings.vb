' Handles the site-details part of the main form: creating or associating a configuration (.SPLC)
' file kept in the current site file's folder, flagging unsaved site edits, and allowing the
' configuration tab only once an inverter model is chosen. AssociateAndSaveThisConfig and
' AssociateExistingConfigAction both end by writing a path into
' tbConfigFileWhichIsAssociatedToCurrentSite. That box's TextChanged handler, like the other
' change handlers here, sets mSite.SiteSettingHasChanged. The inverter model handler enables or
' disables tabConfig, and MainTabControl_Selecting then refuses to open a disabled tabConfig. On
' the action buttons, the right mouse button opens help instead of acting.
Imports System.Threading
Imports System.Math
Imports System.IO

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region 'Declarations

#Region "Associate And Save Config"

    ''' <summary>
    ''' Creates a config file in the site file's folder, named after the site file without its
    ''' extension. For example, site file "Farm.SPL" gives "Farm Config1.SPLC", or "Farm
    ''' Config2.SPLC" if that name is taken. The new file is associated only when the save reports
    ''' success.
    ''' </summary>
    Public Sub AssociateAndSaveThisConfig()
        Dim newSiteConfigName As String
        Dim ConfigFileLocAndName As String

        ' The " Config1" suffix puts a "g" followed by digits just before the extension, which is
        ' the pattern GenerateUsableConfigName scans for when raising the number.
        newSiteConfigName = fnRemoveFileExtension(fnLastNameOfPath(CurrentSiteFileNameAndLoc)) & " Config1.SPLC"
        newSiteConfigName = GenerateUsableConfigName(fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc), newSiteConfigName)

        ConfigFileLocAndName = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc) & "\" & newSiteConfigName
        If subSaveConfigSettingsToFile(ConfigFileLocAndName) Then
            ' Setting the text also fires its TextChanged handler, so the site is marked as
            ' changed and the new association is kept with the site.
            tbConfigFileWhichIsAssociatedToCurrentSite.Text = ConfigFileLocAndName
        End If
    End Sub

#End Region 'Associate And Save Config

#Region "Config file Version comparison"

    ''' <summary>
    ''' Returns a name that does not yet exist in the folder by repeatedly raising the number
    ''' between the nearest "g" and the extension. It assumes a five-character extension such as
    ''' ".SPLC" and a "g" somewhere before it, as in the names AssociateAndSaveThisConfig builds;
    ''' without a "g" the scan index drops below zero and Chars throws.
    ''' </summary>
    Public Function GenerateUsableConfigName(ByVal pathOfFolderToSaveConfigIn As String, ByVal NewConfigFileName As String) As String
        Dim ConfigFileNumberStart As Integer
        Dim ConfigFileNumber As Integer

        While (File.Exists(pathOfFolderToSaveConfigIn & "/" & NewConfigFileName))
            ' An offset of 5 from the end counts the dot plus the four extension characters, so
            ' the scan starts at the dot.
            ConfigFileNumberStart = 1 + "SPLC".Length

            ' Walks left from the dot and stops at the nearest "g". For "Farm Config1.SPLC", the
            ' dot is at offset 5, "1" at offset 6 and "g" at offset 7, so ConfigFileNumberStart
            ' ends at 7. The number of digits is always ConfigFileNumberStart - 6.
            While (NewConfigFileName.Chars(NewConfigFileName.Length - (ConfigFileNumberStart)) <> "g")
                ConfigFileNumberStart += 1
                ' Loop until the file number is found
                ' the file number is found just before the file extention.
            End While

            ' This branch is taken only when the character at offset 5 is itself "g". A name like
            ' "Farm Config.SPLC" stops at offset 6 and goes to the Else branch, where Val of the
            ' empty substring gives 0 and the number 1 is inserted.
            If (ConfigFileNumberStart = 5) Then
                ' Insert a new version Number 
                NewConfigFileName = NewConfigFileName.Insert(NewConfigFileName.Length - 6, "1")
            Else
                ' Extracts the digits. Offset 7 gives Substring(Length - 6, 1) = "1"; offset 8
                ' would read two digits, such as "12".
                ConfigFileNumber = Val(NewConfigFileName.Substring(NewConfigFileName.Length - (ConfigFileNumberStart - 1), ConfigFileNumberStart - 6))
                NewConfigFileName = NewConfigFileName.Remove(NewConfigFileName.Length - (ConfigFileNumberStart - 1), ConfigFileNumberStart - 6)
                ConfigFileNumber = ConfigFileNumber + 1
                ' After the digits are removed, the extension is again the last five characters,
                ' so inserting at Length - 5 places the new number just before the dot. "Config1"
                ' becomes "Config2", and the While loop checks the disk again.
                NewConfigFileName = NewConfigFileName.Insert(NewConfigFileName.Length - 5, ConfigFileNumber.ToString)
            End If

        End While
        Return NewConfigFileName
    End Function



#End Region 'Config file Version comparison

#Region "Associate Existing Config"

    ''' <summary>
    ''' Acts on MouseDown rather than Click. The right button opens the help topic; any other button
    ''' runs the association.
    ''' </summary>
    Private Sub btnAssociateExistingConfig_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAssociateExistingConfig.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:tpSPPRODetails")
        Else
            AssociateExistingConfigAction()
        End If
    End Sub

    Private Sub mnuAssociateExistingConfig_Click(ByVal sender As Object, ByVal e As EventArgs)
        AssociateExistingConfigAction()
    End Sub

    ''' <summary>
    ''' Lets the user pick an existing .SPLC file. A file already in the site's folder is loaded and
    ''' associated as is. A file from elsewhere is loaded and then saved into the site's folder
    ''' under its own file name, and that copy is associated. Nothing is associated if loading or
    ''' saving reports failure.
    ''' </summary>
    Private Sub AssociateExistingConfigAction()
        Dim ConfigFileLocAndName As String
        Dim AssociateExistingFileDialog As OpenFileDialog
        Dim newConfigFileAndLoc As String

        ' A False result from the unsaved-changes prompt cancels the whole action before any
        ' dialog opens.
        If fnWouldYouLikToSaveConfigChanges() = False Then Exit Sub
        AssociateExistingFileDialog = New OpenFileDialog()
        ' The starting folder falls back from the site file's folder, to the site root folder, to
        ' My Documents.
        If CurrentSiteFileNameAndLoc <> "" Then
            AssociateExistingFileDialog.InitialDirectory = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc)
        ElseIf CurrentSiteFolderRootDirectory <> "" Then
            AssociateExistingFileDialog.InitialDirectory = CurrentSiteFolderRootDirectory
        Else
            AssociateExistingFileDialog.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        End If

        AssociateExistingFileDialog.Title = "Please Select A Configuration File To Associate"
        AssociateExistingFileDialog.Filter = "SP LINK Configuration Files (*.SPLC)|*.SPLC"
        AssociateExistingFileDialog.FilterIndex = 1
        AssociateExistingFileDialog.FileName = ""


        ' Any result other than Cancel counts as a selection. The dialog is disposed on both
        ' paths.
        If AssociateExistingFileDialog.ShowDialog() <> DialogResult.Cancel Then
            newConfigFileAndLoc = AssociateExistingFileDialog.FileName
            AssociateExistingFileDialog.Dispose()
        Else
            AssociateExistingFileDialog.Dispose()
            Exit Sub
        End If

        ' Only the folders are compared; a file already in the site folder needs no copy.
        If fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc) = fnRemoveLastNameFromPath(newConfigFileAndLoc) Then
            If LoadUserDefinedConfigSettings(newConfigFileAndLoc, True) Then
                tbConfigFileWhichIsAssociatedToCurrentSite.Text = newConfigFileAndLoc
            End If
        Else

            MessageBox.Show("The configuration file that was selected for association with the current site is not saved in the current site folder. " & vbNewLine & vbNewLine & _
                            "The selected configuration will now be saved in the site folder. ", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The copy keeps the selected file's name, so it can collide with a file already in
            ' the site folder.
            ConfigFileLocAndName = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc) & "\" & fnLastNameOfPath(newConfigFileAndLoc)
            If File.Exists(ConfigFileLocAndName) Then
                ' Choosing Cancel leaves both the existing file and the current association
                ' unchanged.
                If MessageBox.Show("A file with the name " & ConfigFileLocAndName & " already exists in the site folder." & vbNewLine & vbNewLine & "Would you like to replace the existing file?", "SP LINK", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                    ' Settings are loaded from the original location, and the save then writes
                    ' them to the site-folder path.
                    If LoadUserDefinedConfigSettings(newConfigFileAndLoc, True) Then
                        If subSaveConfigSettingsToFile(ConfigFileLocAndName) Then
                            tbConfigFileWhichIsAssociatedToCurrentSite.Text = ConfigFileLocAndName
                        End If
                    End If
                End If
            Else
                If LoadUserDefinedConfigSettings(newConfigFileAndLoc, True) Then
                    If subSaveConfigSettingsToFile(ConfigFileLocAndName) Then
                        tbConfigFileWhichIsAssociatedToCurrentSite.Text = ConfigFileLocAndName
                    End If
                End If
            End If

        End If
    End Sub

#End Region 'Associate Existing Config

#Region "Site Setting Changed"

    Private Sub tbSiteName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSiteName.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbSiteContact_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSiteContact.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbSitePhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSitePhone.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub


    Private Sub tbAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAddress.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    ''' <summary>
    ''' Handles cbInverterModel despite its name. A blank model moves the selection off tabConfig
    ''' and disables it; any other text re-enables it. The islanding power limit is then
    ''' recalculated.
    ''' </summary>
    Private Sub cbInveterType_TextChanged(sender As Object, e As EventArgs) Handles cbInverterModel.TextChanged
        mSite.SiteSettingHasChanged = True

        ' Exceptions from the tab changes and the islanding calculation are swallowed, so the CT
        ' ratio and power-limit updates below still run.
        Try
            If cbInverterModel.Text = "" Then
                ' if the inverter type text box is empty.
                If MainTabControl.SelectedTab.Name = tabConfig.Name Then
                    MainTabControl.SelectTab(tabSite.Name)
                End If

                ' tabConfig is looked up by name in MainTabControl.TabPages only when it has a
                ' parent.
                If tabConfig.Parent IsNot Nothing Then
                    MainTabControl.TabPages(tabConfig.Name).Enabled = False
                End If
            Else
                If tabConfig.Parent IsNot Nothing Then
                    MainTabControl.TabPages(tabConfig.Name).Enabled = True
                End If
            End If

            CalculateIslandingPowerLimitAndBatteryKWH()

        Catch ex As Exception
        End Try

        EnableOrDisableExternalCTRatio()

        SetMaximumLimitsForExtensiblePowerSettings()
        SetMaximumLimitsForRegularPowerSettings()

    End Sub

    ''' <summary>
    ''' Every tab switch hides the front-panel emulator and quick-view panels and starts
    ''' tmrRe_enableQvPanel, even when the switch is then cancelled.
    ''' </summary>
    Private Sub MainTabControl_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles MainTabControl.Selecting
        pnlFrontPanelEmulator.Visible = False
        pnlDisplayDataInQuickViewTab.Visible = False
        tmrRe_enableQvPanel.Enabled = True


        ' tabConfig is disabled by the inverter model handler while no model is chosen. Cancelling
        ' keeps the current tab, and ForceTabSelectionToSiteDetails is set.
        If e.TabPage.Name = tabConfig.Name And e.TabPage.Enabled = False Then
            MessageBox.Show("Please select the Model before configuring settings")
            ForceTabSelectionToSiteDetails = True
            e.Cancel = True
        End If

    End Sub

    Private Sub tbSerialNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSerialNumber.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub dtpInstallationDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpInstallationDate.ValueChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbSystemIntegrator_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSystemIntegrator.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbDalsalioAcreditationNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDalsalioAcreditationNo.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub


    Private Sub cbComPort_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbComPort.SelectedIndexChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub cbComRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbComRate.SelectedIndexChanged
        mSite.SiteSettingHasChanged = True
    End Sub


    ''' <summary>
    ''' Only the Wireless, Modem, Network and Select.live cases act inside the Select, and all they
    ''' do is move focus. Every connection type then gets UpdateConnectionSettings, port settings
    ''' chosen for that type, and the changed flag.
    ''' </summary>
    Private Sub cbConnectionType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbConnectionType.SelectedIndexChanged
        Select Case cbConnectionType.Text
            Case "Serial"
                ' We will connect to the COM port
                ' No Extra setting need setting up

            Case "USB" ' We will connect to the USB device
                ' No Extra setting need setting up

            Case "Wireless" ' We will wirelessly connect
                ' Moves focus from cbUsbDevices to tabConnection only when cbUsbDevices currently
                ' has focus.
                If cbUsbDevices.Focused Then
                    tabConnection.Focus()
                End If
                ' No need to enable any other feilds


            Case "Modem", "Network"
                If cbUsbDevices.Focused Then
                    tabConnection.Focus()
                End If
                ' No need to enable any other feilds

            Case "Select.live"
                ' For Select.live, focus moves to tabConnection only while the serial number is
                ' blank.
                If tbSerialNumber.Text = "" Then
                    tabConnection.Focus()
                End If

            Case "Welrivik E-Maxx"
                ' we will connecting to an E-Maxx inverter

            Case Else

                If RAndDModeEnabled Then
                Else
                End If

        End Select

        ' Runs after any focus change above, for every connection type, including those that match
        ' no case.
        UpdateConnectionSettings()
        subSelectCorrectCommPortSettingsForConnectionType(cbConnectionType.Text)
        mSite.SiteSettingHasChanged = True

    End Sub

    ''' <summary>
    ''' Stores the port text against the currently selected connection type. cbComPort also has a
    ''' SelectedIndexChanged handler that sets the same flag.
    ''' </summary>
    Private Sub cbComPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbComPort.TextChanged
        subUpdateSiteWithCommPortSettingsForConnectionType(cbConnectionType.Text, cbComPort.Text)
        mSite.SiteSettingHasChanged = True
    End Sub

    ''' <summary>
    ''' Stores the rate text against the currently selected connection type, in the same way the
    ''' port handler does.
    ''' </summary>
    Private Sub cbComRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbComRate.TextChanged
        subUpdateSiteWithCommRateSettingsForConnectionType(cbConnectionType.Text, cbComRate.Text)
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbModemNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModemNumber.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbModemInit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModemInit.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    ''' <summary>
    ''' One handler serves both the IP address box and the port box.
    ''' </summary>
    Private Sub tbIPAddress_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbIPAddress.TextChanged,
        tbIPPort.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    ''' <summary>
    ''' One handler serves both the Select.live username box and the password box.
    ''' </summary>
    Private Sub tbSelectLiveUsername_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSelectLiveUsername.TextChanged,
    tbSelectLivePassword.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbUserAccessPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbUserAccessPassword.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbConfigFileWhichIsAssociatedToCurrentSite_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbConfigFileWhichIsAssociatedToCurrentSite.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbBatteryInfo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBatteryInfo.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbShunt1Info_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbShunt1Info.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbShunt2Info_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbShunt2Info.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    Private Sub tbACInputInfo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbACInputInfo.TextChanged
        mSite.SiteSettingHasChanged = True
    End Sub

    ''' <summary>
    ''' Unlike the other change handlers here, this one sets the flag only once ProgramHasStarted is
    ''' true, so changing the checkbox before that does not mark the site as changed.
    ''' </summary>
    Private Sub chkAutoConnect_checkedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoConnect.CheckedChanged
        If ProgramHasStarted Then
            mSite.SiteSettingHasChanged = True
        End If
    End Sub
#End Region 'Site Setting Changed

#Region "Select Site Image Click"
    ''' <summary>
    ''' Each preview click passes its own picture box and a label naming the image slot to
    ''' SelectSiteImage.
    ''' </summary>
    Private Sub picbSiteImagePreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picbSiteImagePreview.Click
        SelectSiteImage(picbSiteImagePreview, "Site")
    End Sub

    Private Sub picbBatteryPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picbBatteryPreview.Click
        SelectSiteImage(picbBatteryPreview, "Battery")
    End Sub

    Private Sub picbShunt1Preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picbShunt1Preview.Click
        SelectSiteImage(picbShunt1Preview, "Shunt 1")
    End Sub

    Private Sub picbShunt2Preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picbShunt2Preview.Click
        SelectSiteImage(picbShunt2Preview, "Shunt 2")
    End Sub

    Private Sub picbACInputPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picbACInputPreview.Click
        SelectSiteImage(picbACInputPreview, "AC Input")
    End Sub

#End Region 'Select Site Image Click

#Region "Check If Configuration Is Block Due To Old SpLink"

    ''' <summary>
    ''' Returns True, after an OK-only warning, only when ConnectedToIncompatiableConfigVersion is
    ''' set and SoftwareMode is SPLink_FullVersion. In every other case it returns False without
    ''' showing anything.
    ''' </summary>
    Public Function CheckIfConfigurationIsBlockDueToOldSpLink() As Boolean
        If ConnectedToIncompatiableConfigVersion AndAlso SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
            ' Use the full version of SP LINK for this configuration file. 
            If MessageBox.Show("This version of SP LINK is older than the firmware inside the SP PRO." & vbNewLine &
                            "Please download the latest verison of SP LINK  to access the configuration settings", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning) = DialogResult.Yes Then
            End If
            Return True
        Else
            Return False
        End If
    End Function

#End Region 'Check If Configuration Is Block Due To Old SpLink

#Region "Inverter Setup Button Press"

    ''' <summary>
    ''' Uses the same right-click help convention as btnAssociateExistingConfig. Any other button
    ''' applies the configuration through SetConfiguration, which the menu item below also calls.
    ''' </summary>
    Private Sub btnConfigureInverter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnConfigureInverter.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            DisplayHelpDoc(".indd:btnConfigure")
        Else
            SetConfiguration()
        End If
    End Sub

    Private Sub SetConfigurationToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetConfigurationToolStripMenuItem.Click
        SetConfiguration()
    End Sub

#End Region 'Inverter Setup Button Press

End Class 'fclsMain
