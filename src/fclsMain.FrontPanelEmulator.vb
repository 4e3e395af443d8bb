' Fits a front panel emulator panel into its parent without changing its aspect ratio, then fits a
' quick-view data strip into the band just below it. While a connection is being set up or is up,
' the method places the buttons and every colour variant of each LED as fractions of the panel.
' Otherwise it stretches a filter picture over the whole panel. The quick-view text boxes and
' labels are always placed the same way. ScaleFrontPanelEmulator hides the controls through
' QuickViewControlsVisible, resizes them, then shows them again, and it reads the shared
' updateInProgress flag and ConnectionStatus.
Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    Public Sub ScaleFrontPanelEmulator()

        ' The whole rescale runs only while updateInProgress is False. The method sets the flag
        ' back to False at the end but never sets it to True here.
        If updateInProgress = False Then
            pnlFrontPanelEmulator.SuspendLayout()
            ' Everything is hidden before the sizes change, so the old layout is never shown at
            ' the new size. Only the controls covered by QuickViewControlsVisible are shown again
            ' at the end; the LEDs hidden on the next line stay hidden as far as this method goes.
            QuickViewControlsVisible(False)
            QuickViewLedsVisible(False)

            Dim ParentHeight As Single
            Dim ParentWidth As Single
            Dim defaultRelationOfEmulatorImage As Single

            ParentWidth = pnlFrontPanelEmulator.Parent.Width
            ' The emulator gets the top 391/520 of the parent's height, and the quick-view strip
            ' below uses the next 120/520. For a 1000x520 parent, ParentHeight = 391*520/520 =
            ' 391.
            ParentHeight = RealRound(391 * pnlFrontPanelEmulator.Parent.Height / 520, 0)

            ' This is the fixed width-to-height ratio the emulator panel keeps, whatever the
            ' parent's shape.
            defaultRelationOfEmulatorImage = 1.9897698

            ' Letterbox choice: when the space is wider than the ratio, height limits the size;
            ' otherwise width does. For 1000x391, 1000/391 ≈ 2.557 >= 1.99, so Height = 391 and
            ' Width ≈ 1.9897698*391 ≈ 778. A parent height of 0 gives an infinite ratio, which
            ' takes this branch and leaves a zero-sized panel.
            If (ParentWidth / ParentHeight) >= defaultRelationOfEmulatorImage Then
                pnlFrontPanelEmulator.Height = ParentHeight
                pnlFrontPanelEmulator.Width = defaultRelationOfEmulatorImage * ParentHeight
            Else
                pnlFrontPanelEmulator.Width = ParentWidth
                pnlFrontPanelEmulator.Height = ParentWidth / defaultRelationOfEmulatorImage
            End If

            ' Centres the panel inside the 391/520 band, not the whole parent. In the example, X =
            ' 500 - 389 = 111 and Y = 195.5 - 195.5 = 0.
            pnlFrontPanelEmulator.Location = New Point(RealRound(ParentWidth / 2 - pnlFrontPanelEmulator.Width / 2, 0), RealRound(ParentHeight / 2 - pnlFrontPanelEmulator.Height / 2, 0))

            ' Only these four connection states lay out the live buttons and LEDs. Any other state
            ' falls to the Else branch.
            If ConnectionStatus = enConnectionStatus.Connecting_InitialisingConnection Or ConnectionStatus = enConnectionStatus.Connecting_ObtainingLinkDelays Or ConnectionStatus = enConnectionStatus.Connecting_TestingConnection Or ConnectionStatus = enConnectionStatus.Connected Then
                ScaleControlWithItsContainer(picbBUTTON_AlarmSilence, 0.075, 0.148, 0.865, 0.749)
                ScaleControlWithItsContainer(picbBUTTON_Generator, 0.075, 0.148, 0.159, 0.271)
                ScaleControlWithItsContainer(picbBUTTON_OutputMode, 0.075, 0.148, 0.865, 0.271)

                ' All colour variants of one LED get identical arguments, so they are all placed
                ' the same way and only their visibility tells them apart. If you edit one
                ' variant's numbers, edit the others with it, or the variants will drift apart.
                ScaleControlWithItsContainer(picbLED_off_OutputMode, 0.04, 0.061, 0.806, 0.269)
                ScaleControlWithItsContainer(picbLED_red_OutputMode, 0.04, 0.061, 0.806, 0.269)
                ScaleControlWithItsContainer(picbLED_yellow_OutputMode, 0.04, 0.061, 0.806, 0.269)
                ScaleControlWithItsContainer(picbLED_green_OutputMode, 0.04, 0.061, 0.806, 0.269)

                ScaleControlWithItsContainer(picbLED_off_Export, 0.04, 0.061, 0.674, 0.371)
                ScaleControlWithItsContainer(picbLED_red_Export, 0.04, 0.061, 0.674, 0.371)
                ScaleControlWithItsContainer(picbLED_yellow_Export, 0.04, 0.061, 0.674, 0.371)
                ScaleControlWithItsContainer(picbLED_green_Export, 0.04, 0.061, 0.674, 0.371)

                ScaleControlWithItsContainer(picbLED_off_ACLoad, 0.04, 0.061, 0.864, 0.119)
                ScaleControlWithItsContainer(picbLED_blue_ACLoad, 0.04, 0.061, 0.864, 0.119)

                ScaleControlWithItsContainer(picbLED_off_Transfer, 0.04, 0.061, 0.499, 0.119)
                ScaleControlWithItsContainer(picbLED_blue_Transfer, 0.04, 0.061, 0.499, 0.119)

                ScaleControlWithItsContainer(picbLED_off_Generator, 0.04, 0.061, 0.0985, 0.269)
                ScaleControlWithItsContainer(picbLED_red_Generator, 0.04, 0.061, 0.0985, 0.269)
                ScaleControlWithItsContainer(picbLED_yellow_Generator, 0.04, 0.061, 0.0985, 0.269)
                ScaleControlWithItsContainer(picbLED_green_Generator, 0.04, 0.061, 0.0985, 0.269)

                ScaleControlWithItsContainer(picbLED_off_Absorption, 0.04, 0.061, 0.17, 0.844)
                ScaleControlWithItsContainer(picbLED_red_Absorption, 0.04, 0.061, 0.17, 0.844)
                ScaleControlWithItsContainer(picbLED_yellow_Absorption, 0.04, 0.061, 0.17, 0.844)
                ScaleControlWithItsContainer(picbLED_green_Absorption, 0.04, 0.061, 0.17, 0.844)

                ScaleControlWithItsContainer(picbLED_off_Equalize, 0.04, 0.061, 0.278, 0.78)
                ScaleControlWithItsContainer(picbLED_red_Equalize, 0.04, 0.061, 0.278, 0.78)
                ScaleControlWithItsContainer(picbLED_yellow_Equalize, 0.04, 0.061, 0.278, 0.78)
                ScaleControlWithItsContainer(picbLED_green_Equalize, 0.04, 0.061, 0.278, 0.78)

                ScaleControlWithItsContainer(picbLED_off_Float, 0.04, 0.061, 0.278, 0.908)
                ScaleControlWithItsContainer(picbLED_red_Float, 0.04, 0.061, 0.278, 0.908)
                ScaleControlWithItsContainer(picbLED_yellow_Float, 0.04, 0.061, 0.278, 0.908)
                ScaleControlWithItsContainer(picbLED_green_Float, 0.04, 0.061, 0.278, 0.908)

                ScaleControlWithItsContainer(picbLED_off_OverTemp, 0.04, 0.061, 0.792, 0.747)
                ScaleControlWithItsContainer(picbLED_red_OverTemp, 0.04, 0.061, 0.792, 0.747)
                ScaleControlWithItsContainer(picbLED_yellow_OverTemp, 0.04, 0.061, 0.792, 0.747)
                ScaleControlWithItsContainer(picbLED_green_OverTemp, 0.04, 0.061, 0.792, 0.747)

                ScaleControlWithItsContainer(picbLED_off_ShutDown, 0.04, 0.061, 0.792, 0.8225)
                ScaleControlWithItsContainer(picbLED_red_ShutDown, 0.04, 0.061, 0.792, 0.8225)
                ScaleControlWithItsContainer(picbLED_yellow_ShutDown, 0.04, 0.061, 0.792, 0.8225)
                ScaleControlWithItsContainer(picbLED_green_ShutDown, 0.04, 0.061, 0.792, 0.8225)

                ScaleControlWithItsContainer(picbLED_off_ServiceRequired, 0.04, 0.061, 0.792, 0.898)
                ScaleControlWithItsContainer(picbLED_red_ServiceRequired, 0.04, 0.061, 0.792, 0.898)
                ScaleControlWithItsContainer(picbLED_yellow_ServiceRequired, 0.04, 0.061, 0.792, 0.898)
                ScaleControlWithItsContainer(picbLED_green_ServiceRequired, 0.04, 0.061, 0.792, 0.898)

                ScaleControlWithItsContainer(picbLED_off_ChrgSourceRenew, 0.04, 0.061, 0.3, 0.597)
                ScaleControlWithItsContainer(picbLED_red_ChrgSourceRenew, 0.04, 0.061, 0.3, 0.597)
                ScaleControlWithItsContainer(picbLED_yellow_ChrgSourceRenew, 0.04, 0.061, 0.3, 0.597)
                ScaleControlWithItsContainer(picbLED_green_ChrgSourceRenew, 0.04, 0.061, 0.3, 0.597)

                ScaleControlWithItsContainer(picbLED_off_ChrgSourceAC, 0.04, 0.061, 0.3, 0.511)
                ScaleControlWithItsContainer(picbLED_red_ChrgSourceAC, 0.04, 0.061, 0.3, 0.511)
                ScaleControlWithItsContainer(picbLED_yellow_ChrgSourceAC, 0.04, 0.061, 0.3, 0.511)
                ScaleControlWithItsContainer(picbLED_green_ChrgSourceAC, 0.04, 0.061, 0.3, 0.511)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator7, 0.04, 0.061, 0.462, 0.372)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator7, 0.04, 0.061, 0.462, 0.372)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator7, 0.04, 0.061, 0.462, 0.372)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator7, 0.04, 0.061, 0.462, 0.372)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator6, 0.04, 0.061, 0.462, 0.462)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator6, 0.04, 0.061, 0.462, 0.462)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator6, 0.04, 0.061, 0.462, 0.462)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator6, 0.04, 0.061, 0.462, 0.462)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator5, 0.04, 0.061, 0.462, 0.555)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator5, 0.04, 0.061, 0.462, 0.555)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator5, 0.04, 0.061, 0.462, 0.555)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator5, 0.04, 0.061, 0.462, 0.555)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator4, 0.04, 0.061, 0.462, 0.645)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator4, 0.04, 0.061, 0.462, 0.645)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator4, 0.04, 0.061, 0.462, 0.645)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator4, 0.04, 0.061, 0.462, 0.645)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator3, 0.04, 0.061, 0.462, 0.737)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator3, 0.04, 0.061, 0.462, 0.737)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator3, 0.04, 0.061, 0.462, 0.737)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator3, 0.04, 0.061, 0.462, 0.737)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator2, 0.04, 0.061, 0.462, 0.828)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator2, 0.04, 0.061, 0.462, 0.828)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator2, 0.04, 0.061, 0.462, 0.828)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator2, 0.04, 0.061, 0.462, 0.828)

                ScaleControlWithItsContainer(picbLED_off_BattIndicator1, 0.04, 0.061, 0.462, 0.918)
                ScaleControlWithItsContainer(picbLED_red_BattIndicator1, 0.04, 0.061, 0.462, 0.918)
                ScaleControlWithItsContainer(picbLED_yellow_BattIndicator1, 0.04, 0.061, 0.462, 0.918)
                ScaleControlWithItsContainer(picbLED_green_BattIndicator1, 0.04, 0.061, 0.462, 0.918)

                ScaleControlWithItsContainer(picbLED_off_ACSource, 0.04, 0.061, 0.159, 0.119)
                ScaleControlWithItsContainer(picbLED_blue_ACSource, 0.04, 0.061, 0.159, 0.119)

                ' The Initial LED uses slightly different size fractions (0.037, 0.069) from the
                ' other LEDs (0.04, 0.061).
                ScaleControlWithItsContainer(picbLED_off_Initial, 0.037, 0.069, 0.089, 0.916)
                ScaleControlWithItsContainer(picbLED_red_Initial, 0.037, 0.069, 0.089, 0.916)
                ScaleControlWithItsContainer(picbLED_yellow_Initial, 0.037, 0.069, 0.089, 0.916)
                ScaleControlWithItsContainer(picbLED_green_Initial, 0.037, 0.069, 0.089, 0.916)
            Else
                ' When not connected, the button and LED layout is not recomputed. Instead the
                ' filter picture is set to cover the panel exactly, starting at its top-left
                ' corner.
                picbFrontPanelTabDisableFilter.Location = New Point(0, 0)
                picbFrontPanelTabDisableFilter.Size = pnlFrontPanelEmulator.Size
            End If

            Dim ParentHeightForQuickView As Integer
            Dim ParentWidthForQuickView As Integer
            Dim defaultRelationOfQuickViewImage As Single

            ParentWidthForQuickView = pnlDisplayDataInQuickViewTab.Parent.Width
            ' The strip's height band is 120/520 of the parent. It is held in Integers, so the
            ' ratio test on the next lines uses VB's floating division. For a 1000x520 parent this
            ' gives 120.
            ParentHeightForQuickView = RealRound(120 * pnlDisplayDataInQuickViewTab.Parent.Height / 520, 0)

            defaultRelationOfQuickViewImage = 6.483333

            ' The same letterbox rule is used with the strip's own ratio. In the example, 1000/120
            ' ≈ 8.33 >= 6.483333, so Height = 120 and Width = 6.483333*120 ≈ 778, the same width
            ' as the emulator above it.
            If (ParentWidthForQuickView / ParentHeightForQuickView) >= defaultRelationOfQuickViewImage Then
                pnlDisplayDataInQuickViewTab.Height = ParentHeightForQuickView
                pnlDisplayDataInQuickViewTab.Width = defaultRelationOfQuickViewImage * ParentHeightForQuickView
            Else
                pnlDisplayDataInQuickViewTab.Width = ParentWidthForQuickView
                pnlDisplayDataInQuickViewTab.Height = ParentWidthForQuickView / defaultRelationOfQuickViewImage
            End If

            ' The vertical position starts where the emulator band ends (391/520 of the parent's
            ' height) and then centres within the 120/520 band. In the example, Y = 391 + (60 -
            ' 60) = 391, and X = 500 - 389 = 111 lines the strip up under the emulator.
            pnlDisplayDataInQuickViewTab.Location = New Point(RealRound(ParentWidthForQuickView / 2 - pnlDisplayDataInQuickViewTab.Width / 2, 0), RealRound(391 * (pnlFrontPanelEmulator.Parent.Height / 520) + (ParentHeightForQuickView / 2 - pnlDisplayDataInQuickViewTab.Height / 2), 0))

            ' The text boxes form two rows of five. The X fractions 0.021, 0.216, 0.411, 0.607 and
            ' 0.802 step by about 0.195, and the rows sit at 0.283 and 0.692 of the strip. All ten
            ' share the same first three size arguments.
            ScaleControlAndItsTextWithItsContainer(tb1_inQuickView, 0.083, 0.179, 0.192, 0.021, 0.283)
            ScaleControlAndItsTextWithItsContainer(tb2_inQuickView, 0.083, 0.179, 0.192, 0.216, 0.283)
            ScaleControlAndItsTextWithItsContainer(tb3_inQuickView, 0.083, 0.179, 0.192, 0.411, 0.283)
            ScaleControlAndItsTextWithItsContainer(tb4_inQuickView, 0.083, 0.179, 0.192, 0.607, 0.283)
            ScaleControlAndItsTextWithItsContainer(tb5_inQuickView, 0.083, 0.179, 0.192, 0.802, 0.283)

            ScaleControlAndItsTextWithItsContainer(tb6_inQuickView, 0.083, 0.179, 0.192, 0.021, 0.692)
            ScaleControlAndItsTextWithItsContainer(tb7_inQuickView, 0.083, 0.179, 0.192, 0.216, 0.692)
            ScaleControlAndItsTextWithItsContainer(tb8_inQuickView, 0.083, 0.179, 0.192, 0.411, 0.692)
            ScaleControlAndItsTextWithItsContainer(tb9_inQuickView, 0.083, 0.179, 0.192, 0.607, 0.692)
            ScaleControlAndItsTextWithItsContainer(tb10_inQuickView, 0.083, 0.179, 0.192, 0.802, 0.692)

            ' Each label uses the same X fraction as the text box with the same number. The label
            ' rows sit at 0.125 and 0.533, above the text-box rows at 0.283 and 0.692, so each
            ' label stays aligned over its box.
            Scale_Label_ControlWithItsContainer(lbl1_inQuickView, 0.083, 0.021, 0.125)
            Scale_Label_ControlWithItsContainer(lbl2_inQuickView, 0.083, 0.216, 0.125)
            Scale_Label_ControlWithItsContainer(lbl3_inQuickView, 0.083, 0.411, 0.125)
            Scale_Label_ControlWithItsContainer(lbl4_inQuickView, 0.083, 0.607, 0.125)
            Scale_Label_ControlWithItsContainer(lbl5_inQuickView, 0.083, 0.802, 0.125)

            Scale_Label_ControlWithItsContainer(lbl6_inQuickView, 0.083, 0.021, 0.533)
            Scale_Label_ControlWithItsContainer(lbl7_inQuickView, 0.083, 0.216, 0.533)
            Scale_Label_ControlWithItsContainer(lbl8_inQuickView, 0.083, 0.411, 0.533)
            Scale_Label_ControlWithItsContainer(lbl9_inQuickView, 0.083, 0.607, 0.533)
            Scale_Label_ControlWithItsContainer(lbl10_inQuickView, 0.083, 0.802, 0.533)

            ' The controls are shown only after every size and position is set; each box's own
            ' ShouldBeVisible flag still applies inside QuickViewControlsVisible.
            QuickViewControlsVisible(True)
            updateInProgress = False
        End If
        ' This call sits outside the If, so it runs even when the rescale was skipped. Passing
        ' False resumes layout without forcing an immediate layout pass.
        pnlFrontPanelEmulator.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Passing False hides the emulator panel, its buttons, the quick-view strip and all its text
    ''' boxes and labels, whatever the per-box flags say. Passing True shows them, but only where
    ''' the matching ShouldBeVisible flag allows.
    ''' </summary>
    Public Sub QuickViewControlsVisible(ControlsVisible As Boolean)
        ' Hiding the panel itself is what lets ScaleFrontPanelEmulator resize its contents without
        ' showing intermediate layouts.
        pnlFrontPanelEmulator.Visible = ControlsVisible

        picbBUTTON_AlarmSilence.Visible = ControlsVisible
        picbBUTTON_Generator.Visible = ControlsVisible
        picbBUTTON_OutputMode.Visible = ControlsVisible

        pnlDisplayDataInQuickViewTab.Visible = ControlsVisible

        ' Boxes 1, 4 and 9 have no ShouldBeVisible flag and always follow ControlsVisible. The
        ' other seven are shown only when their flag is also True.
        tb1_inQuickView.Visible = ControlsVisible
        tb2_inQuickView.Visible = ControlsVisible And tb2_inQuickViewShouldBeVisible
        tb3_inQuickView.Visible = ControlsVisible And tb3_inQuickViewShouldBeVisible
        tb4_inQuickView.Visible = ControlsVisible
        tb5_inQuickView.Visible = ControlsVisible And tb5_inQuickViewShouldBeVisible
        tb6_inQuickView.Visible = ControlsVisible And tb6_inQuickViewShouldBeVisible
        tb7_inQuickView.Visible = ControlsVisible And tb7_inQuickViewShouldBeVisible
        tb8_inQuickView.Visible = ControlsVisible And tb8_inQuickViewShouldBeVisible
        tb9_inQuickView.Visible = ControlsVisible
        tb10_inQuickView.Visible = ControlsVisible And tb10_inQuickViewShouldBeVisible

        ' Each label uses the same flag as the text box with the same number, so a label and its
        ' box always appear or disappear together. When adding a quick-view field, update both
        ' lists.
        lbl1_inQuickView.Visible = ControlsVisible
        lbl2_inQuickView.Visible = ControlsVisible And tb2_inQuickViewShouldBeVisible
        lbl3_inQuickView.Visible = ControlsVisible And tb3_inQuickViewShouldBeVisible
        lbl4_inQuickView.Visible = ControlsVisible
        lbl5_inQuickView.Visible = ControlsVisible And tb5_inQuickViewShouldBeVisible
        lbl6_inQuickView.Visible = ControlsVisible And tb6_inQuickViewShouldBeVisible
        lbl7_inQuickView.Visible = ControlsVisible And tb7_inQuickViewShouldBeVisible
        lbl8_inQuickView.Visible = ControlsVisible And tb8_inQuickViewShouldBeVisible
        lbl9_inQuickView.Visible = ControlsVisible
        lbl10_inQuickView.Visible = ControlsVisible And tb10_inQuickViewShouldBeVisible

    End Sub

End Class
