' Runs a multi-page setup wizard in which page panels share one spot on the form and are swapped
' by toggling Visible. Load sizes and centres the window, hides the MPPT controls when they are
' not included, stacks every page on Panel0, sets default choices and calls the change handlers to
' bring dependent controls into line. Prev steps back one panel, branching on the coupling and
' grid choices. Next calls the page handlers from last page to first, so a handler that shows the
' following panel runs after that panel's handler has already been called for this click. Page 1
' checks its inputs, marks bad ones in COLOUR_BAD and moves on only if all pass.
Partial Class EasyStart
    Inherits System.Windows.Forms.Form

#Region "Form control"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Reads the form icon from a resource embedded in the entry assembly; the stream is closed
        ' once the Icon has been built from it.
        Dim myASM As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
        Dim myStream As System.IO.Stream = myASM.GetManifestResourceStream("SP_LINK.IconForMainForm.ico")
        Dim tempBitmap As Icon = New Icon(myStream)
        myStream.Close()
        Me.Icon = tempBitmap
        Dim newW As Integer
        Dim newH As Integer

        ' Scales the window from Panel0's size with fixed ratios: width 400 gives 496 and height
        ' 450 gives 572; a 500 by 540 panel gives 620 by 686 (686.4 rounded).
        newW = CInt(Panel0.Width / 400 * 496)
        newH = CInt(Panel0.Height / 450 * 572)
        Me.Size = New Size(newW, newH)
        ' Centres the window in the primary screen's working area.
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2)
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2)

        If Include_MPPT = False Then
            rbDCManaged.Visible = False
            lblNoOfMppt.Visible = False
            nudDcMppt.Visible = False
            lblMaxDCManaged.Visible = False
            rbDC.Text = "DC Coupled"
            ' Closes the gap left by the hidden rbDCManaged: rbDC and its own controls move up by
            ' half the gap, and neighbouring options shift by smaller fractions of it. A gap of 40
            ' gives offset 20, so rbDC rises 20, rbACGeneric drops 6 and rbNoRenew rises 4.
            Dim offset As Integer = CInt((rbDC.Top - rbDCManaged.Top) * 0.5)
            rbACGeneric.Top += CInt(offset * 0.3)
            lblMaxGeneric.Top += CInt(offset * 0.3)
            rbDC.Top -= offset
            lblDCShuntA.Top -= offset
            lblDCShuntV.Top -= offset
            nudDCShuntAmps.Top -= offset
            nudDCShuntVolts.Top -= offset
            lblMaxDC.Top -= offset
            Label37.Top -= offset
            Label35.Top -= offset
            rbNoRenew.Top -= CInt(offset * 0.2)
        End If

        ' The recent-files manager is built on Panel0 before the SiteFile tags are read below.
        ESGMRU = New ESGMRUManager(Panel0, RegistryPathUser)

        ' A tooltip carrying the full Tag text is added only when that text is longer than
        ' MaxFilenameDisplayLength.
        If SiteFile0.Tag.ToString <> "" Then
            If Len(SiteFile0.Tag) > MaxFilenameDisplayLength Then
                ToolTip1.SetToolTip(SiteFile0, SiteFile0.Tag.ToString)
            End If
        End If

        If SiteFile1.Tag.ToString <> "" Then
            If Len(SiteFile1.Tag) > MaxFilenameDisplayLength Then
                ToolTip1.SetToolTip(SiteFile1, SiteFile1.Tag.ToString)
            End If
        End If

        If SiteFile2.Tag.ToString <> "" Then
            If Len(SiteFile2.Tag) > MaxFilenameDisplayLength Then
                ToolTip1.SetToolTip(SiteFile2, SiteFile2.Tag.ToString)
            End If
        End If

        If SiteFile3.Tag.ToString <> "" Then
            If Len(SiteFile3.Tag) > MaxFilenameDisplayLength Then
                ToolTip1.SetToolTip(SiteFile3, SiteFile3.Tag.ToString)
            End If
        End If

        If SiteFile4.Tag.ToString <> "" Then
            If Len(SiteFile4.Tag) > MaxFilenameDisplayLength Then
                ToolTip1.SetToolTip(SiteFile4, SiteFile4.Tag.ToString)
            End If
        End If


        Panel1.Visible = False
        Panel2.Visible = False
        Panel3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False
        Panel6.Visible = False
        Panel7.Visible = False
        Panel8.Visible = False
        Panel9.Visible = False
        PanelCC.Visible = False
        PanelFU.Visible = False

        ' Every page panel sits at Panel0's location, so showing one and hiding another swaps
        ' pages in place.
        Panel1.Location = Panel0.Location
        Panel2.Location = Panel0.Location
        Panel3.Location = Panel0.Location
        Panel4.Location = Panel0.Location
        Panel5.Location = Panel0.Location
        Panel6.Location = Panel0.Location
        Panel7.Location = Panel0.Location
        Panel8.Location = Panel0.Location
        Panel9.Location = Panel0.Location
        PanelFU.Location = Panel0.Location
        PanelCC.Location = Panel0.Location

        If tbUserAccessPasswordFU.Text = "" Then tbUserAccessPasswordFU.Text = "Dalsalio SP PRO"

        ' Sets the default choices.
        rbUSBConfig.Checked = True
        rbMyGrid.Checked = True
        rbACManaged.Checked = True
        rbSelfConsume.Checked = True

        ' The handlers are called directly because CheckedChanged does not fire when a value is
        ' already True, which would leave dependent controls out of step.
        rbManualConfig_CheckedChanged(sender, e)
        rbCustom_CheckedChanged(sender, e)

        Page3ObjectsClicked(sender, e)
        Page4ObjectsClicked(sender, e)
        Page5ObjectsClicked(sender, e)
        Page6_Options_ObjectsClicked(sender, e)


        isGS_ECO = False
        ' Only a stored value of 1 pre-checks the box.
        If GetRegistryValueDWord("DisableEasyStartGuide", 0, "") = 1 Then
            cbDontDisplay.CheckState = CheckState.Checked
        End If

        If RAndDModeEnabled Then
            ' The model at index 8 of SP_PRO_ModelNumbers is offered only in R&D mode.
            cbInverterModels.Items.Add(SP_PRO_ModelNumbers(8))
        End If

    End Sub

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click

        ' The checks run from Panel1 upward, and each one reveals a panel that comes earlier in
        ' the list. That panel's check has already run, so one click steps back exactly one page.
        If Panel1.Visible = True Then
            Panel1.Visible = False
            Panel0.Visible = True
            btnPrev.Visible = False
            btnNext.Visible = False
            btnCancel.Visible = False
            lblHeading.Visible = False
            cbDontDisplay.Visible = True
        End If

        If Panel2.Visible = True Then
            Panel2.Visible = False
            Panel1.Visible = True
            ' The USB refresh timer runs only while Panel1 is shown; Page1_Next stops it on the
            ' way out.
            tmrRefreshUSB.Start()
        End If

        If Panel3.Visible = True Then
            Panel3.Visible = False
            Panel2.Visible = True
        End If

        If Panel4.Visible = True Then
            Panel4.Visible = False
            Panel3.Visible = True
        End If

        If Panel5.Visible = True Then
            Panel5.Visible = False
            ' Back from Panel5 goes to the AC coupling page only for managed AC coupling;
            ' otherwise it skips to Panel3.
            If rbACManaged.Checked = True Then
                Panel4.Visible = True
            End If
            If rbACManaged.Checked = False Then
                Panel3.Visible = True
            End If

        End If

        If Panel6.Visible = True Then
            Panel6.Visible = False
            Panel5.Visible = True
        End If

        If Panel7.Visible = True Then
            Panel7.Visible = False
            Panel6.Visible = True
        End If

        If Panel8.Visible = True Then
            Panel8.Visible = False
            ' Puts the button's caption back to "Next" on leaving Panel8.
            btnNext.Text = "Next"

            ' Off-grid systems, or systems with chkGFGB ticked, return to Panel7; all others
            ' return to Panel6.
            If rbOffGrid.Checked = True Or chkGFGB.Checked = True Then
                Panel7.Visible = True
            Else
                Panel6.Visible = True
            End If

        End If

        If PanelFU.Visible = True Then
            PanelFU.Visible = False
            Panel0.Visible = True
            btnPrev.Visible = False
            btnNext.Visible = False
            btnCancel.Visible = False
            lblHeading.Visible = False
            cbDontDisplay.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Handlers run from the last page to the first, so a panel revealed during this click is not
    ''' processed again until the next click.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Page9_Next(sender, e)
        Page8_Summary_Next(sender, e)
        Page7_Generator_Next(sender, e)
        Page6_Options_Next(sender, e)
        Page5_Application_Next(sender, e)
        Page4_AC_Coupling_Next(sender, e)
        Page3_Renewables_Next(sender, e)
        Page2_BatteryConfig_Next(sender, e)
        Page1_Next(sender, e)
        Page0_Next(sender, e)
    End Sub
#End Region

#Region "Pages"
    ''' <summary>
    ''' Does nothing: the start page has no inputs to check.
    ''' </summary>
    Public Sub Page0_Next(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Public Sub Page1_Next(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim allOK As Boolean = True

        UserHasChangedMaxSupport = UserHasChangedMaxSupport

        'Check if "Page1" is visible
        If Panel1.Visible = True Then
            ' A site name must be non-empty and must not begin with a space; " Home" fails and
            ' "Home" passes.
            If ((tbSiteName.Text = "") Or (Microsoft.VisualBasic.Left(tbSiteName.Text, 1) = " ")) Then
                allOK = False
                Label8.ForeColor = COLOUR_BAD
            Else
                Label8.ForeColor = COLOUR_NORMAL
            End If
            ' Multi-phase needs an actual entry, not the ComboSelectText placeholder.
            If rbMultiPhase.Checked And ((cbMultiPhase.Text = "") Or (cbMultiPhase.Text = ComboSelectText)) Then
                allOK = False
                cbMultiPhase.ForeColor = COLOUR_BAD
            Else
                cbMultiPhase.ForeColor = COLOUR_NORMAL
            End If

            UpdateNumberPhasesInUse()
            ' The rbACSelectSun option is allowed only for three-phase multi-phase setups. If it
            ' was checked and is now disabled, the choice falls back to rbACAbb.
            rbACSelectSun.Enabled = rbMultiPhase.Checked And ((cbMultiPhase.Text = "Three Phase") Or (cbMultiPhase.Text = "Three Phase + Split"))
            If Not rbACSelectSun.Enabled And rbACSelectSun.Checked Then rbACAbb.Checked = True

            ' Labels are reset to the bare unit before the suffix is added, so going through this
            ' page again does not repeat " per phase"; two or more phases give "kW per phase".
            lblAcLoadSupportkW.Text   = "kW"
            lblMaxGridkW.Text         = "kW"
            lblGenSizekVA.Text        = "kVA"
            If NumberOfPhasesInSystem > 1 Then
                _PER_PHASE = " per phase"
            Else
                _PER_PHASE = ""
            End If

            lblAcLoadSupportkW.Text   &= _PER_PHASE
            lblMaxGridkW.Text         &= _PER_PHASE
            If NumberOfPhasesInGenerator = 3 Then lblGenSizekVA.Text &= ", Three Phase"

            UpdateInverterSpecs()

            ' USB mode needs a listed device, not the NoDevicesText placeholder.
            If (rbUSBConfig.Checked = True) And ((cbUSBdevices.Text = "") Or (cbUSBdevices.Text = NoDevicesText)) Then
                allOK = False
                cbUSBdevices.ForeColor = COLOUR_BAD
            Else
                cbUSBdevices.ForeColor = COLOUR_NORMAL
            End If

            ' AndAlso means the model list is tested only in manual configuration.
            If (rbManualConfig.Checked = True) AndAlso (ComboTextIsNotAnOption(cbInverterModels) = True) Then
                allOK = False
                cbInverterModels.ForeColor = COLOUR_BAD
            Else
                cbInverterModels.ForeColor = COLOUR_NORMAL
            End If

            If isGS_ECO Then
                ' isGS_ECO is set False on load, so "SP PRO" is used unless something changes it
                ' in between.
                ModelName = "GS eco"
            Else
                ModelName = "SP PRO"
            End If


            ' On failure the page stays open with its bad fields coloured; on success the wizard
            ' moves to Panel2 and stops the USB timer.
            If allOK = True Then
                Panel1.Visible = False
                Panel2.Visible = True
                tmrRefreshUSB.Stop()
            Else
                Exit Sub
            End If
        End If
    End Sub

#End Region

End Class
