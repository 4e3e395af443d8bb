' Controls seven system-schedule tabs (2 to 8), sets fixed captions, tooltips, an icon and a logo
' on the main form, scans the local IPv4 subnet for hosts that accept a TCP connection on a chosen
' port, and handles list double-clicks and schedule priority buttons. Each schedule handler works
' out two separate enable states from the application type, the SoC monitor list, its own enable
' and digital-input lists and the form-wide AlwaysAllowSystemScheduler flag. The handlers are
' wired only to each schedule's own two lists, so changes to the application type, SoC monitor or
' that flag reach these controls only when a handler runs again. The network scan runs on the UI
' thread and calls Application.DoEvents between probes; a double-click on its results copies the
' address into the IP address box.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs when schedule 2's enable list or its digital-input list changes. It sets two things:
    ''' the date, day and time pickers with their labels follow feature_Enabled, and the six output
    ''' and control group boxes follow a separate test further down. Example: application type at
    ''' index 2, SoC monitor "Disabled", schedule "Enabled" gives disabled pickers but enabled group
    ''' boxes, because only the picker test reads the SoC monitor.
    ''' </summary>
    Friend Sub cbSystemSchedule2Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule2Enable.SelectedIndexChanged, cbSystemSchedule2DigitalInput.SelectedIndexChanged
        ' True when AlwaysAllowSystemScheduler is set, or when all three hold: the application
        ' type is at list index 2, the SoC monitor shows "Enabled" and this schedule shows
        ' "Enabled". VB's Or and And evaluate every operand, so all three lists are read even when
        ' the flag is already set.
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.SelectedIndex = 2 And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule2Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        ' One flag drives all fourteen picker, day-list and label controls, so the schedule's date
        ' and time fields are never partly enabled.
        lblSystemSchedule2StartDate.Enabled = feature_Enabled
        lblSystemSchedule2StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule2StartDate.Enabled = feature_Enabled
        lblSystemSchedule2StopDate.Enabled = feature_Enabled
        lblSystemSchedule2StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule2StopDate.Enabled = feature_Enabled
        lblSystemSchedule2Day.Enabled = feature_Enabled
        cbSystemSchedule2Day.Enabled = feature_Enabled
        lblSystemSchedule2StartTime.Enabled = feature_Enabled
        lblSystemSchedule2StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule2StartTime.Enabled = feature_Enabled
        lblSystemSchedule2StopTime.Enabled = feature_Enabled
        lblSystemSchedule2StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule2StopTime.Enabled = feature_Enabled
        ' Group boxes are disabled only when AlwaysAllowSystemScheduler is off and either the
        ' application type text is not "Solar Hybrid (On Grid)" or the schedule has digital input
        ' "None" and is "Disabled". With that type, choosing any digital input keeps the boxes
        ' usable even while the schedule reads "Disabled", while the pickers above stay disabled.
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule2DigitalInput.Text = "None" And cbSystemSchedule2Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched2.Enabled = False
            gbACSourcePowerControlSysSched2.Enabled = False
            gbSpProPowerControlSysSched2.Enabled = False
            gbChargingControlSysSched2.Enabled = False
            gbChargingOverrideSysSched2.Enabled = False
            gbExportOnDemandSysSched2.Enabled = False

        Else
            ' Reached when the flag is on, or when the type text matches and at least one of the
            ' digital-input and enable lists is away from "None" or "Disabled".
            gbDigitalOutputSysSched2.Enabled = True
            gbACSourcePowerControlSysSched2.Enabled = True
            gbSpProPowerControlSysSched2.Enabled = True
            gbChargingControlSysSched2.Enabled = True
            gbChargingOverrideSysSched2.Enabled = True
            gbExportOnDemandSysSched2.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Same two tests as schedule 2, except that the picker test compares the application type text
    ''' with "Solar Hybrid (On Grid)" rather than its list index, so both tests in this handler use
    ''' that text.
    ''' </summary>
    Friend Sub cbSystemSchedule3Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule3Enable.SelectedIndexChanged, cbSystemSchedule3DigitalInput.SelectedIndexChanged
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule3Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        lblSystemSchedule3StartDate.Enabled = feature_Enabled
        lblSystemSchedule3StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule3StartDate.Enabled = feature_Enabled
        lblSystemSchedule3StopDate.Enabled = feature_Enabled
        lblSystemSchedule3StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule3StopDate.Enabled = feature_Enabled
        lblSystemSchedule3Day.Enabled = feature_Enabled
        cbSystemSchedule3Day.Enabled = feature_Enabled
        lblSystemSchedule3StartTime.Enabled = feature_Enabled
        lblSystemSchedule3StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule3StartTime.Enabled = feature_Enabled
        lblSystemSchedule3StopTime.Enabled = feature_Enabled
        lblSystemSchedule3StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule3StopTime.Enabled = feature_Enabled
        ' Uses only schedule 3's own lists, so a change on one schedule tab never alters another
        ' tab's group boxes.
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule3DigitalInput.Text = "None" And cbSystemSchedule3Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched3.Enabled = False
            gbACSourcePowerControlSysSched3.Enabled = False
            gbSpProPowerControlSysSched3.Enabled = False
            gbChargingControlSysSched3.Enabled = False
            gbChargingOverrideSysSched3.Enabled = False
            gbExportOnDemandSysSched3.Enabled = False

        Else
            gbDigitalOutputSysSched3.Enabled = True
            gbACSourcePowerControlSysSched3.Enabled = True
            gbSpProPowerControlSysSched3.Enabled = True
            gbChargingControlSysSched3.Enabled = True
            gbChargingOverrideSysSched3.Enabled = True
            gbExportOnDemandSysSched3.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Schedule 4 copy of the schedule 3 rules, touching only schedule 4's controls; fires on its
    ''' enable list and its digital-input list.
    ''' </summary>
    Friend Sub cbSystemSchedule4Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule4Enable.SelectedIndexChanged, cbSystemSchedule4DigitalInput.SelectedIndexChanged
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule4Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        lblSystemSchedule4StartDate.Enabled = feature_Enabled
        lblSystemSchedule4StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule4StartDate.Enabled = feature_Enabled
        lblSystemSchedule4StopDate.Enabled = feature_Enabled
        lblSystemSchedule4StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule4StopDate.Enabled = feature_Enabled
        lblSystemSchedule4Day.Enabled = feature_Enabled
        cbSystemSchedule4Day.Enabled = feature_Enabled
        lblSystemSchedule4StartTime.Enabled = feature_Enabled
        lblSystemSchedule4StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule4StartTime.Enabled = feature_Enabled
        lblSystemSchedule4StopTime.Enabled = feature_Enabled
        lblSystemSchedule4StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule4StopTime.Enabled = feature_Enabled
        ' Example: type "Solar Hybrid (On Grid)", input "None", enable "Disabled", flag off gives
        ' disabled boxes; switching enable to "Enabled" re-runs this handler and enables them.
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule4DigitalInput.Text = "None" And cbSystemSchedule4Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched4.Enabled = False
            gbACSourcePowerControlSysSched4.Enabled = False
            gbSpProPowerControlSysSched4.Enabled = False
            gbChargingControlSysSched4.Enabled = False
            gbChargingOverrideSysSched4.Enabled = False
            gbExportOnDemandSysSched4.Enabled = False

        Else
            gbDigitalOutputSysSched4.Enabled = True
            gbACSourcePowerControlSysSched4.Enabled = True
            gbSpProPowerControlSysSched4.Enabled = True
            gbChargingControlSysSched4.Enabled = True
            gbChargingOverrideSysSched4.Enabled = True
            gbExportOnDemandSysSched4.Enabled = True

        End If

    End Sub
    ''' <summary>
    ''' Schedule 5 copy of the same rules; the pickers also need the SoC monitor at "Enabled", the
    ''' group boxes do not.
    ''' </summary>
    Friend Sub cbSystemSchedule5Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule5Enable.SelectedIndexChanged, cbSystemSchedule5DigitalInput.SelectedIndexChanged
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule5Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        lblSystemSchedule5StartDate.Enabled = feature_Enabled
        lblSystemSchedule5StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule5StartDate.Enabled = feature_Enabled
        lblSystemSchedule5StopDate.Enabled = feature_Enabled
        lblSystemSchedule5StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule5StopDate.Enabled = feature_Enabled
        lblSystemSchedule5Day.Enabled = feature_Enabled
        cbSystemSchedule5Day.Enabled = feature_Enabled
        lblSystemSchedule5StartTime.Enabled = feature_Enabled
        lblSystemSchedule5StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule5StartTime.Enabled = feature_Enabled
        lblSystemSchedule5StopTime.Enabled = feature_Enabled
        lblSystemSchedule5StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule5StopTime.Enabled = feature_Enabled
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule5DigitalInput.Text = "None" And cbSystemSchedule5Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched5.Enabled = False
            gbACSourcePowerControlSysSched5.Enabled = False
            gbSpProPowerControlSysSched5.Enabled = False
            gbChargingControlSysSched5.Enabled = False
            gbChargingOverrideSysSched5.Enabled = False
            gbExportOnDemandSysSched5.Enabled = False

        Else
            gbDigitalOutputSysSched5.Enabled = True
            gbACSourcePowerControlSysSched5.Enabled = True
            gbSpProPowerControlSysSched5.Enabled = True
            gbChargingControlSysSched5.Enabled = True
            gbChargingOverrideSysSched5.Enabled = True
            gbExportOnDemandSysSched5.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Schedule 6 copy of the same rules, driving only schedule 6's pickers, labels and group
    ''' boxes.
    ''' </summary>
    Friend Sub cbSystemSchedule6Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule6Enable.SelectedIndexChanged, cbSystemSchedule6DigitalInput.SelectedIndexChanged
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule6Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        lblSystemSchedule6StartDate.Enabled = feature_Enabled
        lblSystemSchedule6StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule6StartDate.Enabled = feature_Enabled
        lblSystemSchedule6StopDate.Enabled = feature_Enabled
        lblSystemSchedule6StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule6StopDate.Enabled = feature_Enabled
        lblSystemSchedule6Day.Enabled = feature_Enabled
        cbSystemSchedule6Day.Enabled = feature_Enabled
        lblSystemSchedule6StartTime.Enabled = feature_Enabled
        lblSystemSchedule6StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule6StartTime.Enabled = feature_Enabled
        lblSystemSchedule6StopTime.Enabled = feature_Enabled
        lblSystemSchedule6StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule6StopTime.Enabled = feature_Enabled
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule6DigitalInput.Text = "None" And cbSystemSchedule6Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched6.Enabled = False
            gbACSourcePowerControlSysSched6.Enabled = False
            gbSpProPowerControlSysSched6.Enabled = False
            gbChargingControlSysSched6.Enabled = False
            gbChargingOverrideSysSched6.Enabled = False
            gbExportOnDemandSysSched6.Enabled = False

        Else
            gbDigitalOutputSysSched6.Enabled = True
            gbACSourcePowerControlSysSched6.Enabled = True
            gbSpProPowerControlSysSched6.Enabled = True
            gbChargingControlSysSched6.Enabled = True
            gbChargingOverrideSysSched6.Enabled = True
            gbExportOnDemandSysSched6.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Schedule 7 copy of the same rules; AlwaysAllowSystemScheduler set to True enables every
    ''' control here whatever the lists show.
    ''' </summary>
    Friend Sub cbSystemSchedule7Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule7Enable.SelectedIndexChanged, cbSystemSchedule7DigitalInput.SelectedIndexChanged
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule7Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        lblSystemSchedule7StartDate.Enabled = feature_Enabled
        lblSystemSchedule7StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule7StartDate.Enabled = feature_Enabled
        lblSystemSchedule7StopDate.Enabled = feature_Enabled
        lblSystemSchedule7StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule7StopDate.Enabled = feature_Enabled
        lblSystemSchedule7Day.Enabled = feature_Enabled
        cbSystemSchedule7Day.Enabled = feature_Enabled
        lblSystemSchedule7StartTime.Enabled = feature_Enabled
        lblSystemSchedule7StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule7StartTime.Enabled = feature_Enabled
        lblSystemSchedule7StopTime.Enabled = feature_Enabled
        lblSystemSchedule7StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule7StopTime.Enabled = feature_Enabled
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule7DigitalInput.Text = "None" And cbSystemSchedule7Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched7.Enabled = False
            gbACSourcePowerControlSysSched7.Enabled = False
            gbSpProPowerControlSysSched7.Enabled = False
            gbChargingControlSysSched7.Enabled = False
            gbChargingOverrideSysSched7.Enabled = False
            gbExportOnDemandSysSched7.Enabled = False

        Else
            gbDigitalOutputSysSched7.Enabled = True
            gbACSourcePowerControlSysSched7.Enabled = True
            gbSpProPowerControlSysSched7.Enabled = True
            gbChargingControlSysSched7.Enabled = True
            gbChargingOverrideSysSched7.Enabled = True
            gbExportOnDemandSysSched7.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Schedule 8 copy of the same rules, acting on the last schedule tab's controls.
    ''' </summary>
    Friend Sub cbSystemSchedule8Enable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSystemSchedule8Enable.SelectedIndexChanged, cbSystemSchedule8DigitalInput.SelectedIndexChanged
        Dim feature_Enabled As Boolean

        'Enable the system scheduler fields
        If AlwaysAllowSystemScheduler = True Or (cbApplicationType.Text = "Solar Hybrid (On Grid)" And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule8Enable.Text = "Enabled") Then
            feature_Enabled = True
        Else
            feature_Enabled = False
        End If

        lblSystemSchedule8StartDate.Enabled = feature_Enabled
        lblSystemSchedule8StartDateRange.Enabled = feature_Enabled
        dtpSystemSchedule8StartDate.Enabled = feature_Enabled
        lblSystemSchedule8StopDate.Enabled = feature_Enabled
        lblSystemSchedule8StopDateRange.Enabled = feature_Enabled
        dtpSystemSchedule8StopDate.Enabled = feature_Enabled
        lblSystemSchedule8Day.Enabled = feature_Enabled
        cbSystemSchedule8Day.Enabled = feature_Enabled
        lblSystemSchedule8StartTime.Enabled = feature_Enabled
        lblSystemSchedule8StartTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule8StartTime.Enabled = feature_Enabled
        lblSystemSchedule8StopTime.Enabled = feature_Enabled
        lblSystemSchedule8StopTimeRange.Enabled = feature_Enabled
        dtpSystemSchedule8StopTime.Enabled = feature_Enabled
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.Text <> "Solar Hybrid (On Grid)" Or (cbSystemSchedule8DigitalInput.Text = "None" And cbSystemSchedule8Enable.Text = "Disabled") = True) Then
            gbDigitalOutputSysSched8.Enabled = False
            gbACSourcePowerControlSysSched8.Enabled = False
            gbSpProPowerControlSysSched8.Enabled = False
            gbChargingControlSysSched8.Enabled = False
            gbChargingOverrideSysSched8.Enabled = False
            gbExportOnDemandSysSched8.Enabled = False

        Else
            gbDigitalOutputSysSched8.Enabled = True
            gbACSourcePowerControlSysSched8.Enabled = True
            gbSpProPowerControlSysSched8.Enabled = True
            gbChargingControlSysSched8.Enabled = True
            gbChargingOverrideSysSched8.Enabled = True
            gbExportOnDemandSysSched8.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Replaces the window title with SoftwareTitle, then writes fixed menu, tab, label, button and
    ''' tooltip texts, and loads the form icon and the about-box logo from resources embedded in the
    ''' entry assembly. The ampersands in menu and button captions mark each access-key letter. If a
    ''' named resource is not found, GetManifestResourceStream returns Nothing and building the Icon
    ''' or Bitmap from it fails.
    ''' </summary>
    Public Sub RenameOEMControls()
        Dim ImageXMemStream As Stream
        Dim bmpImageX As Bitmap
        Dim icoImageX As Icon

        Me.Text = SoftwareTitle


        mnuViewSP_LINKUserManual.Text = "View SP LINK &Manual"
        mnuViewSP_PROUserManual.Text = "&View SP PRO Manual"
        mnuViewSP_PRO_GOUserManual.Text = "View SP PRO &GO Manual"
        mnuSPLINKSupportWebPage.Text = "SP LINK Support &Web Page"
        mnuAboutSP_LINK.Text = "&About SP LINK..."

        tabInverterInSIteTab.Text = "SP PRO Details"
        lblAccreditationNumber.Text = "Dalsalio Accreditation No."

        lblBuildTime.Text = "SP PRO Firmware Build Time"
        lblBuildDate.Text = "SP PRO Firmware Build Date"
        gbSetDateTime.Text = "Set SP PRO date/ time"
        ' vbCrLf breaks the label text across two lines; the label must be tall enough to show
        ' both.
        lblPresentDateTime.Text = "SP PRO's Present" & vbCrLf &
                                  "Date and Time"
        lblInverterDate.Text = "SP PRO Date"
        lblInverterTime.Text = "SP PRO Time"
        btnSetInverterTime.Text = "Set SP PRO Time"
        btnFindDirectConnectedSPPRO.Text = "Find SP PRO"

        ToolTip1.SetToolTip(btnFindDirectConnectedSPPRO, "To find, SP PRO must be directly connected.")
        ' Doubled quotes inside the string literal come out as single quote marks in the tooltip.
        ToolTip1.SetToolTip(cbShowLegacySettings, "Check this box to enable display of legacy configuration settings in SP PRO firmware revisions less than 7.0." & vbCrLf &
            "For detailed information, refer to ""Help"", ""Migrating Legacy Settings"".")

        ToolTip1.SetToolTip(btnConvertSiteToOldSpPro, "Converts the site file to be compatible with a series I SP PRO. Only use this button when creating a new site file for a Series I SP PRO. ")
        ToolTip1.SetToolTip(btnConnect, "Once all the connection settings have been entered, use this button to connect to or disconnect from the SP PRO inverter.")
        ToolTip1.SetToolTip(btnGetInvertersConfig, "Download the Configuration settings from the connected SP PRO. Any changes to the configuration settings in SP LINK will be highlighted.")
        ToolTip1.SetToolTip(cbUsbDevices, "Displays the details of any SP PRO inverter(s) that is directly connected via its USB port." & vbCrLf &
            "Select the SP PRO to be connected.")
        ToolTip1.SetToolTip(cbConnectionType, "Select the type of connection between SP LINK and the SP PRO inverter.")
        ToolTip1.SetToolTip(cbInverterModel, "Select the model of the inverter in the current site. The Model is verified when SP LINK is connected.")
        ToolTip1.SetToolTip(tbSerialNumber, "The serial number is verified when SP LINK is connected.")


        ' Hides the USB device list; its tooltip is still set above, so it reads correctly if the
        ' list is shown again later.
        cbUsbDevices.Visible = False

        GetConfigurationToolStripMenuItem.Text = "&Get SP PRO's Configuration"
        SetConfigurationToolStripMenuItem.Text = "&Configure SP PRO"
        btnGetInvertersConfig.Text = "Get SP PRO's Configuration"
        btnConfigureInverter.Text = "&Configure SP PRO"

        lblUnitModelRatings.Text = "SP PRO Ratings"
        lblInverterRunHrsTotalAcc.Text = "SP PRO Total Run Time"
        lblUnitModStatus.Text = "SP PRO Mod Status"
        lblUnitRevNumber.Text = "SP PRO Revision"
        lblUnitSerialNumber.Text = "SP PRO Serial Number"
        lblUnitModelNumber.Text = "SP PRO Model"

        lblDisableSPLINKLoginPassword.Text = "SP LINK Login" & vbCrLf &
                                    "Password Not Required"

        ' Multi-line warning made from joined lines; the bare vbCrLf on its own adds a blank line
        ' between the two paragraphs.
        lblE_N_Warning.Text = "WARNING:" & vbCrLf &
                              "The ""E-N DISCONNECT"" slide switch position and ""AC Input Safety Monitor"" state should only be altered in limited situations." & vbCrLf &
                              "A hazardous situation may result." & vbCrLf &
                              vbCrLf &
                              "Read and understand the relevant section of the " & vbCrLf &
                              "SP LINK manual or consult a Dalsalio accredited installer before changing the switch position or the state of the monitor setting."



        ImageXMemStream = System.Reflection.Assembly.GetEntryAssembly.GetManifestResourceStream("SP_LINK.IconForMainForm.ico")
        icoImageX = New Icon(ImageXMemStream)
        ImageXMemStream.Close()
        Me.Icon = icoImageX

        'Change the company logo image
        ImageXMemStream = System.Reflection.Assembly.GetEntryAssembly.GetManifestResourceStream("SP_LINK.CompanyLogo.png")
        ' The logo is copied from a temporary Bitmap that Using disposes, because a GDI+ Bitmap
        ' built straight from a stream needs that stream open for its whole life; the copy lets
        ' the stream be closed on the next line.
        Using srcBmp As New Bitmap(ImageXMemStream)
            bmpImageX = New Bitmap(srcBmp)
        End Using
        ImageXMemStream.Close()
        ' fclsAbout is reached through its default form instance, so the logo is in place whenever
        ' that form is later shown.
        fclsAbout.picbAboutCompanyLogo.BackgroundImage = bmpImageX

        gbkaco_1_OEM_Text = "AC Solar #1"

        mnuHelpCheckUpdates.Visible = True

        mnuSiteNew.Text = "&New (Easy Start Guide)"

    End Sub
    Public Sub RemoveNonEndUserFunctions()


    End Sub

    ''' <summary>
    ''' Runs on a double-click of the scan results list (see Handles). A double-click on empty space
    ''' leaves SelectedItem as Nothing and changes nothing; otherwise the listed address text is
    ''' copied into tbIPAddress.
    ''' </summary>
    Private Sub IPScanResults_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IPScanResults.DoubleClick

        If IPScanResults.SelectedItem IsNot Nothing Then
            tbIPAddress.Text = IPScanResults.SelectedItem.ToString

        End If

    End Sub
    ''' <summary>
    ''' Fills the serial number box before calling the connect routine, so the chosen serial is
    ''' already in place when the connection starts with the Normal purpose.
    ''' </summary>
    Private Sub lbSelectLiveSerials_DoubleClick(sender As Object, e As EventArgs) Handles lbSelectLiveSerials.DoubleClick

        If lbSelectLiveSerials.SelectedItem IsNot Nothing Then
            tbSerialNumber.Text = lbSelectLiveSerials.SelectedItem.ToString

            subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)

        End If

    End Sub
    ''' <summary>
    ''' Shows both list boxes and replaces the serial list with the given array, one entry per
    ''' element in array order. An empty array leaves the list visible but empty; a Nothing array
    ''' fails at SerialList.Length.
    ''' </summary>
    Private Sub PopulateDetectedSelectLiveSerials(SerialList() As String)
        Dim indxx As Integer
        'Enable the list box to show the serial numbers
        lbDetectedDevices.Visible = True
        lbSelectLiveSerials.Visible = True

        ' Clearing first means repeated calls never pile up old serials; DoEvents lets the emptied
        ' list repaint before the new items are added.
        lbSelectLiveSerials.Items.Clear()
        Application.DoEvents()
        'Put the serial numbers in the list box
        For indxx = 0 To SerialList.Length - 1
            lbSelectLiveSerials.Items.Add(SerialList(indxx).ToString)
        Next

    End Sub
    ''' <summary>
    ''' Probes every host address 1 to 254 in the first three octets of this machine's first IPv4
    ''' address, trying a TCP connect to the entered port and listing those that connect within the
    ''' wait time. The whole scan blocks the click handler, with DoEvents keeping the window
    ''' responsive between probes.
    ''' </summary>
    Private Sub btnIPScan_Click(sender As Object, e As EventArgs) Handles btnIPScan.Click


        Control.CheckForIllegalCrossThreadCalls = False


        ' Checked before the numeric test because CInt of an empty string throws; this gives a
        ' specific prompt instead.
        If tbIPPort.Text = "" Then
            MsgBox("Please enter the port number of the device for which you are scanning.", MsgBoxStyle.Information, "SP LINK")
            Exit Sub
        End If

        ' Text that cannot convert, such as "abc", lands in the Catch and gets the same range
        ' message; "70000" or "0" fail the range test. Or does not short-circuit, so CInt runs
        ' twice.
        Try
            If CInt(tbIPPort.Text) < 1 Or CInt(tbIPPort.Text) > 65535 Then
                MsgBox("The port number must be between 1 and 65535.", MsgBoxStyle.Information, "SP LINK")
                Exit Sub
            End If

        Catch ex As Exception
            MsgBox("The port number must be between 1 and 65535.", MsgBoxStyle.Information, "SP LINK")
            Exit Sub
        End Try


        ' Disabling the button stops a second scan from starting while DoEvents pumps clicks
        ' during the loop.
        btnIPScan.Enabled = False
        btnIPScan.Text = "Please wait..."
        pbIPScan.Value = 0
        pbIPScan.Show()
        IPScanResults.Items.Clear()
        Application.DoEvents()

        ' All addresses of the local host name; they can include IPv6 entries, which the loop
        ' below skips.
        Dim ips As IPAddress() = Dns.GetHostAddresses(Dns.GetHostName)
        Dim PortToScanFor As IPAddress
        Dim counter As Integer
        Dim Port As Integer
        Dim WaitTime As Integer


        PortToScanFor = IPAddress.Parse("127.0.0.1")
        Port = CInt(tbIPPort.Text)


        Dim by(3) As Byte

        ' The first IPv4 address in the returned order wins; on a machine with several adapters
        ' only that one subnet is scanned.
        For counter = 0 To UBound(ips)
            If ips(counter).AddressFamily = Sockets.AddressFamily.InterNetwork Then
                PortToScanFor = ips(counter)
                Exit For
            End If
        Next


        ' Four bytes for an IPv4 address; only the first three are used to build each probe
        ' address.
        by = PortToScanFor.GetAddressBytes()

        ' The value read through GetRegistryValueDWord (called with 25) is clamped to 2 to 1000
        ' ms, so 0 becomes 2 and 5000 becomes 1000. At 25 ms the 254 probes take at least about
        ' 6.4 seconds.
        WaitTime = GetRegistryValueDWord("IPScanWaitTime", 25, "")
        If WaitTime < 2 Then WaitTime = 2
        If WaitTime > 1000 Then WaitTime = 1000

        For counter = 1 To 254

            Dim PortToCheck As IPAddress

            PortToCheck = IPAddress.Parse(by(0).ToString & "." & by(1).ToString & "." & by(2).ToString & "." & counter.ToString)

            pbIPScan.Increment(1)
            ' Any error for one address is swallowed so the scan moves on to the next host.
            Try
                ' BeginConnect starts the connect without waiting; the callback does nothing and
                ' the last argument is only passed through as state. The result is read by polling
                ' Connected after the sleep, so a host slower than WaitTime to answer is not
                ' listed.
                Dim tcpClient As New Sockets.TcpClient
                Dim asyncCallback As New AsyncCallback(AddressOf CallbackResult)
                tcpClient.BeginConnect(PortToCheck, Port, asyncCallback, Sockets.SocketError.TimedOut)
                Threading.Thread.Sleep(WaitTime)

                If tcpClient.Connected = True Then
                    IPScanResults.Items.Add(PortToCheck.ToString)
                End If
                ' Closed whether or not it connected, dropping any connect still pending before
                ' the next address.
                tcpClient.Close()

            Catch ex As Exception

            End Try

            pbIPScan.Increment(1)
            Application.DoEvents()
        Next

        ' Restores the button and hides the progress bar once all 254 addresses are done.
        btnIPScan.Enabled = True
        btnIPScan.Text = "Scan Local Network"
        pbIPScan.Hide()

    End Sub

    Private Sub CallbackResult(result As IAsyncResult)

    End Sub

    ''' <summary>
    ''' Hides the help reminder panel when its close label is clicked.
    ''' </summary>
    Private Sub HelpReminderClose(sender As Object, e As EventArgs) Handles lblHelpReminderClose.Click

        PanelHelpReminder.Hide()

    End Sub
    ''' <summary>
    ''' sender is typed Object, so .font is resolved late at run time, which compiles only because
    ''' Option Strict is Off; the mouse-leave handler below sets the same LittleFont.
    ''' </summary>
    Private Sub HelpReminderHover(sender As Object, e As EventArgs) Handles lblHelpReminderClose.MouseHover

        sender.font = LittleFont

    End Sub
    Private Sub HelpReminderCloseOut(sender As Object, e As EventArgs) Handles lblHelpReminderClose.MouseLeave

        sender.Font = LittleFont

    End Sub

    ''' <summary>
    ''' Each priority button passes the tab being moved first and its neighbour second; moving
    ''' schedule 3 lower passes tabs 3 and 4, moving it higher passes tabs 3 and 2.
    ''' </summary>
    Private Sub btnSysSched1MoveLower_Click() Handles btnSysSched1MoveLower.Click
        MoveSystemSchedulePriority(tabSysSched1, tabSysSched2)
    End Sub
    Private Sub btnSysSched2MoveHigher_Click() Handles btnSysSched2MoveHigher.Click
        MoveSystemSchedulePriority(tabSysSched2, tabSysSched1)
    End Sub
    Private Sub btnSysSched2MoveLower_Click() Handles btnSysSched2MoveLower.Click
        MoveSystemSchedulePriority(tabSysSched2, tabSysSched3)
    End Sub
    Private Sub btnSysSched3MoveHigher_Click() Handles btnSysSched3MoveHigher.Click
        MoveSystemSchedulePriority(tabSysSched3, tabSysSched2)
    End Sub
    Private Sub btnSysSched3MoveLower_Click() Handles btnSysSched3MoveLower.Click
        MoveSystemSchedulePriority(tabSysSched3, tabSysSched4)
    End Sub
    Private Sub btnSysSched4MoveHigher_Click() Handles btnSysSched4MoveHigher.Click
        MoveSystemSchedulePriority(tabSysSched4, tabSysSched3)
    End Sub
    Private Sub btnSysSched4MoveLower_Click() Handles btnSysSched4MoveLower.Click
        MoveSystemSchedulePriority(tabSysSched4, tabSysSched5)
    End Sub
    Private Sub btnSysSched5MoveHigher_Click() Handles btnSysSched5MoveHigher.Click
        MoveSystemSchedulePriority(tabSysSched5, tabSysSched4)
    End Sub
    Private Sub btnSysSched5MoveLower_Click() Handles btnSysSched5MoveLower.Click
        MoveSystemSchedulePriority(tabSysSched5, tabSysSched6)
    End Sub
    Private Sub btnSysSched6MoveHigher_Click() Handles btnSysSched6MoveHigher.Click
        MoveSystemSchedulePriority(tabSysSched6, tabSysSched5)
    End Sub
    Private Sub btnSysSched6MoveLower_Click() Handles btnSysSched6MoveLower.Click
        MoveSystemSchedulePriority(tabSysSched6, tabSysSched7)
    End Sub
    Private Sub btnSysSched7MoveHigher_Click() Handles btnSysSched7MoveHigher.Click
        MoveSystemSchedulePriority(tabSysSched7, tabSysSched6)
    End Sub
    Private Sub btnSysSched7MoveLower_Click() Handles btnSysSched7MoveLower.Click
        ' Schedule 7 moving lower pairs it with tab 8, the last schedule tab handled in this form.
        MoveSystemSchedulePriority(tabSysSched7, tabSysSched8)
    End Sub
End Class
