' Drives the EasyStart start page and its set-up guide. Link-style labels change colour on hover.
' Clicking them switches panels into the new-site or firmware-update guide, hands off to the main
' window, or loads a recent site file and closes the form. Site-name typing is filtered one
' keystroke at a time. Phase, USB and manual-model choices cascade through helper methods that
' refresh inverter specs, phase counts, the battery list and the minimum spec, with the model
' handler finishing by re-running the grid-model handler.
Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form

    Private Sub tbSiteName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSiteName.KeyPress
        ' Or evaluates every comparison, and any single match sets Handled so the character never
        ' reaches the text box; the tooltip appears just below the box, in Panel1 coordinates, for
        ' 5000 ms.
        If e.KeyChar = "\" Or e.KeyChar = "/" Or e.KeyChar = ":" Or e.KeyChar = "*" Or e.KeyChar = "?" Or e.KeyChar = Chr(34) Or e.KeyChar = "<" Or e.KeyChar = ">" Or e.KeyChar = "|" Or e.KeyChar = "." Or e.KeyChar = "," Or e.KeyChar = ";" Or e.KeyChar = "[" Or e.KeyChar = "]" Or e.KeyChar = "=" Then
            e.Handled = True 'Discard key stroke and show tooltip
            ToolTip1.Show("The Site Name cannot contain any of the following characters:" & vbLf & vbCr & " \ / : * ? "" < > | . , ; [ ] =", Me.Panel1, tbSiteName.Location + New Point(0, tbSiteName.Height), 5000)
        ElseIf e.KeyChar = " " And tbSiteName.Text.Length = 0 Then
            e.Handled = True 'A space at the beginning of a site name will bugger everything up
            ToolTip1.Show("The Site Name cannot start with a space:", Me.Panel1, tbSiteName.Location + New Point(0, tbSiteName.Height), 5000)
        Else
            ' Any accepted keystroke clears a warning left by an earlier rejected key.
            ToolTip1.Hide(Me.Panel1)
        End If
    End Sub

    Private Sub Hyperlink_Hover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSiteWiz.MouseHover, lblOpenSite.MouseHover, SiteFile0.MouseHover, SiteFile1.MouseHover, SiteFile2.MouseHover, SiteFile3.MouseHover, SiteFile4.MouseHover, lblAdvancedSite.MouseHover, lblFirmwareUpdate.MouseHover
        ' sender is typed as Object, so ForeColor is set through late binding; every label listed
        ' in Handles must expose that property.
        sender.forecolor = Color.Fuchsia
    End Sub

    Private Sub Hyperlink_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSiteWiz.MouseLeave, lblOpenSite.MouseLeave, SiteFile0.MouseLeave, SiteFile1.MouseLeave, SiteFile2.MouseLeave, SiteFile3.MouseLeave, SiteFile4.MouseLeave, lblAdvancedSite.MouseLeave, lblFirmwareUpdate.MouseLeave
        sender.forecolor = SystemColors.Highlight
    End Sub

    Private Sub lblNewSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSiteWiz.Click
        'Go to the new site guide.

        Panel0.Visible = False
        cbDontDisplay.Visible = False
        Panel1.Visible = True
        Me.lblHeading.Visible = True
        btnCancel.Visible = True
        btnPrev.Visible = True
        btnNext.Visible = True
        ' The USB refresh timer runs while a guide panel is shown, and the firmware-update path
        ' enables it as well.
        Me.tmrRefreshUSB.Enabled = True
        ' rbSingle_CheckedChanged also clears this flag, so each entry to the guide starts with it
        ' reset.
        UserHasChangedMaxSupport = False
    End Sub

    Private Sub lblOpenSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOpenSite.Click
        'Open fixed-style site.
        fclsMain.mnuSiteOpen_Click(sender, e)

        ' The form closes only after the main window's open-site handler returns.
        Me.Close()
    End Sub

    Private Sub lblAdvancedSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAdvancedSite.Click
        'Advanced user building a fixed-style selectable site. This Easy Start Window is no longer needed.

        Me.Close()
    End Sub

    Private Sub lblFirmwareUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFirmwareUpdate.Click

        Panel0.Visible = False
        cbDontDisplay.Visible = False
        ' The firmware-update panel shows Prev as its only navigation button, and it hides the
        ' heading.
        Me.PanelFU.Visible = True
        Me.lblHeading.Visible = False
        btnCancel.Visible = False
        Me.btnPrev.Visible = True
        Me.btnNext.Visible = False
        Me.tmrRefreshUSB.Enabled = True

    End Sub

    Private Sub SiteFileNames_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteFile0.Click, SiteFile1.Click, SiteFile2.Click, SiteFile3.Click, SiteFile4.Click
        Dim pStr As String
        Dim lStr As String
        Dim lName As String

        sender.ForeColor = Me.COLOUR_CLICK_HIGHLIGHT 'Draw user attention to the clicked item
        ' Tag holds the site file path, which is used both for the existence check and for the
        ' load.
        pStr = sender.Tag.ToString
        lStr = sender.Tag.ToString

        If System.IO.File.Exists(lStr) Then 'Only attempt to load if file still exists
            'Update name
            lName = sender.Name.ToString
            If lName.Contains("SiteFile") Then 'This will not happen if site was loaded normally without EasyStart
                ' Worked example: "SiteFile3" minus four characters from index 3 gives "Site3",
                ' and inserting at index 4 gives "SiteFriendly3".
                lName = lName.Remove(3, 4) 'Remove "File"
                lName = lName.Insert(4, "Friendly") 'Insert "Friendly" between "Site" and number
                ' The matching friendly-name label is looked up by name among the clicked
                ' control's siblings in the same parent.
                sender.Parent.Controls.Item(lName).Text = "Loading..." 'eg. sender.Parent.Controls.Item("SiteFriendly0")
            Else
                sender.Text = "Loading..."
            End If

            ' This lets "Loading..." paint before the load call blocks the UI thread.
            Application.DoEvents() 'Repaint to show user something is happening
            If Not mSite.LoadUserDefinedSite(lStr) Then
                ' lName contains "Friendly" only when the SiteFile branch renamed it, so the
                ' failure text lands on the same control that showed "Loading...".
                If lName.Contains("Friendly") Then
                    sender.Parent.Controls.Item(lName).Text = "Could not load site"
                Else
                    sender.Text = "Could not load site"
                End If
                ' On a failed load the form stays open so another site can be chosen.
                Exit Sub
            End If

            ' After a successful load, a connection is attempted first, then the main window is
            ' switched to its Site Definitions page, and this form closes.
            Call fclsMain.AutoConnectToInverter() 'Attempt connection to SpPro.

            'Jump to the site tab.
            fclsMain.MainTabControl.SelectTab(0) 'Force user to Main Application Window
            fclsMain.SiteTabControl.SelectTab(1) 'Force user to Site Definitions page

            Me.Close()
        Else
            ' The font is reset before the message is written to the clicked control itself.
            sender.Font = Control.DefaultFont 'In case the Friendly Name has been clicked to reveal "Click to Open" text
            sender.Text = "File could not be located"
        End If
    End Sub

    Private Sub cbDontDisplay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDontDisplay.CheckedChanged
        If cbDontDisplay.Checked Then
            ' 1 is stored when the box is checked and 0 when it is cleared; the two separate tests
            ' cover both states.
            SetRegistryValue("DisableEasyStartGuide", 1, "")
        End If
        If cbDontDisplay.Checked = False Then
            SetRegistryValue("DisableEasyStartGuide", 0, "")
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both phase radio buttons and the phase combo, so any of them re-runs the
    ''' whole refresh chain.
    ''' </summary>
    Private Sub rbSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbMultiPhase.CheckedChanged, rbSingle.CheckedChanged, cbMultiPhase.SelectedIndexChanged

        UserHasChangedMaxSupport = False
        cbMultiPhase.Enabled = rbMultiPhase.Checked
        ' " for L1" is appended only when multi-phase is chosen and the combo holds a real choice
        ' rather than ComboSelectText.
        AddRemoveText(rbMultiPhase.Checked And cbMultiPhase.Text <> ComboSelectText)

        Call UpdateNumberPhasesInUse()
        Call UpdateBatteryList()
        Call GetMinimumSpproSpec()
    End Sub

    Private Sub AddRemoveText(ByVal Show As Boolean)
        'Add or remove additional information from the USB radio button text
        Const MULTI As Boolean = True

        Const APPEND As String = " for L1"

        If Not Show Then
            If rbUSBConfig.Text.Contains(APPEND) Then
                rbUSBConfig.Text = Replace(rbUSBConfig.Text, APPEND, "")
            End If
        ElseIf Show = MULTI Then
            If Not rbUSBConfig.Text.Contains(APPEND) Then
                rbUSBConfig.Text &= APPEND
            End If
        End If

    End Sub

    Private Sub rbUSBConfig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUSBConfig.CheckedChanged
        Me.lblDetectedUSB.Enabled = rbUSBConfig.Checked
        Me.cbUSBdevices.Enabled = rbUSBConfig.Checked

        ' The model lookup is skipped while the combo shows the NoDevicesText placeholder.
        If Me.cbUSBdevices.Text <> NoDevicesText Then
            Call cbUSBdevices_SelectedIndexChanged(sender, e)
        End If

    End Sub

    Private Sub cbUSBdevices_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUSBdevices.SelectedIndexChanged
        Dim MultiPhaseStorage As Boolean = False
        Dim myFriend As String

        If rbUSBConfig.Checked Then
            myFriend = fclsMain.USBShortModelFromFriendlyName(Me.cbUSBdevices.Text)
            ' An empty short-model result puts the model combo back to ComboSelectText instead of
            ' leaving the previous model selected.
            If myFriend = "" Then
                Me.cbInverterModels.Text = ComboSelectText
            Else
                Me.cbInverterModels.Text = myFriend
            End If
        End If

    End Sub

    Private Sub rbManualConfig_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbManualConfig.CheckedChanged
        cbInverterModels.Enabled = rbManualConfig.Checked
        lblSpproModel.Enabled = rbManualConfig.Checked
        ' The DC warning label is hidden on entering manual mode.
        If rbManualConfig.Checked Then lblDCMustBeOn.Visible = False
    End Sub

    Private Sub cbInverterModels_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInverterModels.SelectedIndexChanged 'Runs again when user selects new inverter model
        Dim GridModel As String = Me.cbMyGridModel.Text

        Call UpdateInverterSpecs()
        Call UpdateNumberPhasesInUse()
        Call UpdateBatteryList()

        ' Minimum and maximum are set before the value, so the new value falls inside the new
        ' range; capacity is reset to the minimum on each model change.
        Call SafelySetNudMinimum(nudBattCapacity, MinimumBatteryAH)
        Call SafelySetNudMaximum(nudBattCapacity, MaximumBatteryAH)

        Call SafelySetNudValue(nudBattCapacity, MinimumBatteryAH)
        Call FitNumericUpDown(nudChargePercent, 18)

        'If things are wrong in the battery list, they'll be fixed here:
        Call cbMyGridModel_SelectedIndexChanged(sender, e)

    End Sub

    Private Sub ResetTextColourOnClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUSBdevices.DropDown, cbInverterModels.DropDown, cbMyGridModel.DropDown, cbRechargeDay.DropDown, cbMultiPhase.DropDown
        ' Opening any of these drop-downs returns its text to COLOUR_NORMAL.
        sender.ForeColor = COLOUR_NORMAL
    End Sub

End Class
