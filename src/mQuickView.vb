''' <summary>
''' This module mirrors the unit's front panel. It decodes LED words into stateOfLeds and
''' ColourOfLeds, steps the flash cycle, fills the quick-view boxes and echoes button presses
''' reported by the inverter.
''' </summary>
Module mQuickView

#Region "enums that have to be placed early"

    'LAST UPDATED version 3.01
    Friend Enum enLedState As Byte
        ''' <summary>
        ''' These values are the same numbers the decoder reads from each colour word. LedOff must
        ''' stay 0 so that fresh arrays start dark.
        ''' </summary>
        LedOff = 0
        LedOn = 1
        LedShortFlash = 2
        LedMediumFlash = 3
        LedLongFlash = 4
    End Enum

    'LAST UPDATED version 3.01
    Friend Enum enLedColour As Byte
        ''' <summary>
        ''' OFF must stay 0 because it is the array default. BLUE is drawable only on the three AC
        ''' LEDs, and RED, YELLOW and GREEN only on the others.
        ''' </summary>
        [OFF] = 0
        GREEN = 1
        RED = 2
        YELLOW = 3
        BLUE = 4
    End Enum

    'LAST UPDATED version 3.01
    Friend Enum enLedName As Byte
        ''' <summary>
        ''' These values are used directly as indices into stateOfLeds and ColourOfLeds, so they
        ''' must stay 0 to 21 with no gaps.
        ''' </summary>
        picbLED_ACSource = 0
        picbLED_Transfer = 1
        picbLED_ACLoad = 2
        picbLED_BattIndicator1 = 3
        picbLED_BattIndicator2 = 4
        picbLED_BattIndicator3 = 5
        picbLED_BattIndicator4 = 6
        picbLED_BattIndicator5 = 7
        picbLED_BattIndicator6 = 8
        picbLED_BattIndicator7 = 9
        picbLED_Absorption = 10
        picbLED_Initial = 11
        picbLED_Equalize = 12
        picbLED_Float = 13
        picbLED_ChrgSourceAC = 14
        picbLED_ChrgSourceRenew = 15
        picbLED_Export = 16
        picbLED_Generator = 17
        picbLED_OutputMode = 18
        picbLED_OverTemp = 19
        picbLED_ServiceRequired = 20
        picbLED_ShutDown = 21
    End Enum

    ''' <summary>
    ''' The inverter comms port that SP LINK emulates (SP_PROComportWeAreEmulating): the front port
    ''' is 1 and the rear port 2.
    ''' </summary>
    Friend Enum enComportUsed As UInt16
        FrontCom = 1
        RearCom = 2
    End Enum

#End Region

#Region "declarations"

    'LAST UPDATED 3.01
    Friend GeneratorButtonWasPressedAt As Date
    Friend OutputModeButtonWasPressedAt As Date
    Friend AlarmSilenceButtonWasPressedAt As Date
    Friend GeneratorButtonWasReleasedAt As Date
    Friend OutputModeButtonWasReleasedAt As Date
    Friend AlarmSilenceButtonWasReleasedAt As Date
    Friend GeneratorButtonWasReleased As Boolean = False
    Friend OutputModeButtonWasReleased As Boolean = False
    Friend AlarmSilenceButtonWasReleased As Boolean = False

    'LAST UPDATED 3.01
    Friend GeneratorButton_AcceptShortPress As Boolean = True
    Friend OutputModeButton_AcceptShortPress As Boolean = True
    Friend AlarmSilenceButton_AcceptShortPress As Boolean = True
    Friend GeneratorButton_AcceptLongPress As Boolean = True
    Friend OutputModeButton_AcceptLongPress As Boolean = True
    Friend AlarmSilenceButton_AcceptLongPress As Boolean = True
    Friend AcceptButtonPresses As Boolean = True

    'declaration to delay the updating of data to the leds
    'LAST UPDATED 3.01
    Friend GeneratorBtnPress_local As UInt16 = 0
    Friend OutputModeBtnPress_local As UInt16 = 0
    Friend AlarmSilenceBtnPress_local As UInt16 = 0

    'counting variable used to measure the time that has to pass before the next time the led must be updated / flashed.
    'LAST UPDATED 3.01
    Private UpdateLEDDisplayDividerCounter As Byte
    ''' <summary>
    ''' Both arrays have 22 entries, indexed 0 to 21 by enLedName. Their default of 0 is LedOff and
    ''' OFF, so every LED stays dark until the first frame is decoded. Adding an LED needs the bound
    ''' raised here as well as a new enum value.
    ''' </summary>
    Private stateOfLeds(21) As enLedState
    Private ColourOfLeds(21) As enLedColour

#End Region

#Region "subroutines and functions"

    'LAST UPDATED version 2.61
    Public Sub subInitFrontPanelLeds()

        'Code reviewed on 28/4/2011
        'code review part 2 carried out on 21/5/2011
        '...............................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 11/05/2011 and the following concerns were found [NONE!]
        '1) Possible method name comment concern
        '2) Possible restrictions and/or limitations that will apply on the use and/or operation on SP PRO concern
        '3) disclaimer is not required and should be removed
        '4) Designed by comment concern
        'I didn't add anything
        '..................................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................

        'show every led as off and hide every coloured led
        fclsMain.picbLED_off_ACSource.Visible = True
        ' All off pictures are shown and all colour pictures hidden, which matches the all-zero
        ' arrays. stateOfLeds and ColourOfLeds are not reset here, so the next display slot
        ' redraws from whatever is stored.
        fclsMain.picbLED_blue_ACSource.Visible = False
        fclsMain.picbLED_off_Transfer.Visible = True
        fclsMain.picbLED_blue_Transfer.Visible = False
        fclsMain.picbLED_off_ACLoad.Visible = True
        fclsMain.picbLED_blue_ACLoad.Visible = False
        fclsMain.picbLED_off_BattIndicator1.Visible = True
        fclsMain.picbLED_red_BattIndicator1.Visible = False
        fclsMain.picbLED_yellow_BattIndicator1.Visible = False
        fclsMain.picbLED_green_BattIndicator1.Visible = False
        fclsMain.picbLED_off_BattIndicator2.Visible = True
        fclsMain.picbLED_red_BattIndicator2.Visible = False
        fclsMain.picbLED_yellow_BattIndicator2.Visible = False
        fclsMain.picbLED_green_BattIndicator2.Visible = False
        fclsMain.picbLED_off_BattIndicator3.Visible = True
        fclsMain.picbLED_red_BattIndicator3.Visible = False
        fclsMain.picbLED_yellow_BattIndicator3.Visible = False
        fclsMain.picbLED_green_BattIndicator3.Visible = False
        fclsMain.picbLED_off_BattIndicator4.Visible = True
        fclsMain.picbLED_red_BattIndicator4.Visible = False
        fclsMain.picbLED_yellow_BattIndicator4.Visible = False
        fclsMain.picbLED_green_BattIndicator4.Visible = False
        fclsMain.picbLED_off_BattIndicator5.Visible = True
        fclsMain.picbLED_red_BattIndicator5.Visible = False
        fclsMain.picbLED_yellow_BattIndicator5.Visible = False
        fclsMain.picbLED_green_BattIndicator5.Visible = False
        fclsMain.picbLED_off_BattIndicator6.Visible = True
        fclsMain.picbLED_red_BattIndicator6.Visible = False
        fclsMain.picbLED_yellow_BattIndicator6.Visible = False
        fclsMain.picbLED_green_BattIndicator6.Visible = False
        fclsMain.picbLED_off_BattIndicator7.Visible = True
        fclsMain.picbLED_red_BattIndicator7.Visible = False
        fclsMain.picbLED_yellow_BattIndicator7.Visible = False
        fclsMain.picbLED_green_BattIndicator7.Visible = False
        fclsMain.picbLED_off_Absorption.Visible = True
        fclsMain.picbLED_red_Absorption.Visible = False
        fclsMain.picbLED_yellow_Absorption.Visible = False
        fclsMain.picbLED_green_Absorption.Visible = False
        fclsMain.picbLED_off_Initial.Visible = True
        fclsMain.picbLED_red_Initial.Visible = False
        fclsMain.picbLED_yellow_Initial.Visible = False
        fclsMain.picbLED_green_Initial.Visible = False
        fclsMain.picbLED_off_Equalize.Visible = True
        fclsMain.picbLED_red_Equalize.Visible = False
        fclsMain.picbLED_yellow_Equalize.Visible = False
        fclsMain.picbLED_green_Equalize.Visible = False
        fclsMain.picbLED_off_Float.Visible = True
        fclsMain.picbLED_red_Float.Visible = False
        fclsMain.picbLED_yellow_Float.Visible = False
        fclsMain.picbLED_green_Float.Visible = False
        fclsMain.picbLED_off_ChrgSourceAC.Visible = True
        fclsMain.picbLED_red_ChrgSourceAC.Visible = False
        fclsMain.picbLED_yellow_ChrgSourceAC.Visible = False
        fclsMain.picbLED_green_ChrgSourceAC.Visible = False
        fclsMain.picbLED_off_ChrgSourceRenew.Visible = True
        fclsMain.picbLED_red_ChrgSourceRenew.Visible = False
        fclsMain.picbLED_yellow_ChrgSourceRenew.Visible = False
        fclsMain.picbLED_green_ChrgSourceRenew.Visible = False
        fclsMain.picbLED_off_Export.Visible = True
        fclsMain.picbLED_red_Export.Visible = False
        fclsMain.picbLED_yellow_Export.Visible = False
        fclsMain.picbLED_green_Export.Visible = False
        fclsMain.picbLED_off_Generator.Visible = True
        fclsMain.picbLED_red_Generator.Visible = False
        fclsMain.picbLED_yellow_Generator.Visible = False
        fclsMain.picbLED_green_Generator.Visible = False
        fclsMain.picbLED_off_OutputMode.Visible = True
        fclsMain.picbLED_red_OutputMode.Visible = False
        fclsMain.picbLED_yellow_OutputMode.Visible = False
        fclsMain.picbLED_green_OutputMode.Visible = False
        fclsMain.picbLED_off_OverTemp.Visible = True
        fclsMain.picbLED_red_OverTemp.Visible = False
        fclsMain.picbLED_yellow_OverTemp.Visible = False
        fclsMain.picbLED_green_OverTemp.Visible = False
        fclsMain.picbLED_off_ServiceRequired.Visible = True
        fclsMain.picbLED_red_ServiceRequired.Visible = False
        fclsMain.picbLED_yellow_ServiceRequired.Visible = False
        fclsMain.picbLED_green_ServiceRequired.Visible = False
        fclsMain.picbLED_off_ShutDown.Visible = True
        fclsMain.picbLED_red_ShutDown.Visible = False
        fclsMain.picbLED_yellow_ShutDown.Visible = False
        fclsMain.picbLED_green_ShutDown.Visible = False
        fclsMain.picServiceWarning.Visible = False

        'Set the images of all leds
        fclsMain.picbLED_off_ACSource.Image = bmpLedOff
        fclsMain.picbLED_blue_ACSource.Image = bmpLedBlue
        fclsMain.picbLED_off_Transfer.Image = bmpLedOff
        fclsMain.picbLED_blue_Transfer.Image = bmpLedBlue
        fclsMain.picbLED_off_ACLoad.Image = bmpLedOff
        fclsMain.picbLED_blue_ACLoad.Image = bmpLedBlue
        fclsMain.picbLED_off_BattIndicator1.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator1.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator1.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator1.Image = bmpLedgreen
        fclsMain.picbLED_off_BattIndicator2.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator2.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator2.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator2.Image = bmpLedgreen
        fclsMain.picbLED_off_BattIndicator3.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator3.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator3.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator3.Image = bmpLedgreen
        fclsMain.picbLED_off_BattIndicator4.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator4.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator4.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator4.Image = bmpLedgreen
        fclsMain.picbLED_off_BattIndicator5.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator5.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator5.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator5.Image = bmpLedgreen
        fclsMain.picbLED_off_BattIndicator6.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator6.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator6.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator6.Image = bmpLedgreen
        fclsMain.picbLED_off_BattIndicator7.Image = bmpLedOff
        fclsMain.picbLED_red_BattIndicator7.Image = bmpLedRed
        fclsMain.picbLED_yellow_BattIndicator7.Image = bmpLedYellow
        fclsMain.picbLED_green_BattIndicator7.Image = bmpLedgreen
        fclsMain.picbLED_off_Absorption.Image = bmpLedOff
        fclsMain.picbLED_red_Absorption.Image = bmpLedRed
        fclsMain.picbLED_yellow_Absorption.Image = bmpLedYellow
        fclsMain.picbLED_green_Absorption.Image = bmpLedgreen
        ' The Initial LED is the only one given the angle bitmaps. Its colour boxes must keep the
        ' angle set, or that LED will change shape when it lights.
        fclsMain.picbLED_off_Initial.Image = bmpAngleLedOff
        fclsMain.picbLED_red_Initial.Image = bmpAngleLedRed
        fclsMain.picbLED_yellow_Initial.Image = bmpAngleLedYellow
        fclsMain.picbLED_green_Initial.Image = bmpAngleLedGreen
        fclsMain.picbLED_off_Equalize.Image = bmpLedOff
        fclsMain.picbLED_red_Equalize.Image = bmpLedRed
        fclsMain.picbLED_yellow_Equalize.Image = bmpLedYellow
        fclsMain.picbLED_green_Equalize.Image = bmpLedgreen
        fclsMain.picbLED_off_Float.Image = bmpLedOff
        fclsMain.picbLED_red_Float.Image = bmpLedRed
        fclsMain.picbLED_yellow_Float.Image = bmpLedYellow
        fclsMain.picbLED_green_Float.Image = bmpLedgreen
        fclsMain.picbLED_off_ChrgSourceAC.Image = bmpLedOff
        fclsMain.picbLED_red_ChrgSourceAC.Image = bmpLedRed
        fclsMain.picbLED_yellow_ChrgSourceAC.Image = bmpLedYellow
        fclsMain.picbLED_green_ChrgSourceAC.Image = bmpLedgreen
        fclsMain.picbLED_off_ChrgSourceRenew.Image = bmpLedOff
        fclsMain.picbLED_red_ChrgSourceRenew.Image = bmpLedRed
        fclsMain.picbLED_yellow_ChrgSourceRenew.Image = bmpLedYellow
        fclsMain.picbLED_green_ChrgSourceRenew.Image = bmpLedgreen
        fclsMain.picbLED_off_Export.Image = bmpLedOff
        fclsMain.picbLED_red_Export.Image = bmpLedRed
        fclsMain.picbLED_yellow_Export.Image = bmpLedYellow
        fclsMain.picbLED_green_Export.Image = bmpLedgreen
        fclsMain.picbLED_off_Generator.Image = bmpLedOff
        fclsMain.picbLED_red_Generator.Image = bmpLedRed
        fclsMain.picbLED_yellow_Generator.Image = bmpLedYellow
        fclsMain.picbLED_green_Generator.Image = bmpLedgreen
        fclsMain.picbLED_off_OutputMode.Image = bmpLedOff
        fclsMain.picbLED_red_OutputMode.Image = bmpLedRed
        fclsMain.picbLED_yellow_OutputMode.Image = bmpLedYellow
        fclsMain.picbLED_green_OutputMode.Image = bmpLedgreen
        fclsMain.picbLED_off_OverTemp.Image = bmpLedOff
        fclsMain.picbLED_red_OverTemp.Image = bmpLedRed
        fclsMain.picbLED_yellow_OverTemp.Image = bmpLedYellow
        fclsMain.picbLED_green_OverTemp.Image = bmpLedgreen
        fclsMain.picbLED_off_ServiceRequired.Image = bmpLedOff
        fclsMain.picbLED_red_ServiceRequired.Image = bmpLedRed
        fclsMain.picbLED_yellow_ServiceRequired.Image = bmpLedYellow
        fclsMain.picbLED_green_ServiceRequired.Image = bmpLedgreen
        fclsMain.picbLED_off_ShutDown.Image = bmpLedOff
        fclsMain.picbLED_red_ShutDown.Image = bmpLedRed
        fclsMain.picbLED_yellow_ShutDown.Image = bmpLedYellow
        fclsMain.picbLED_green_ShutDown.Image = bmpLedgreen

        fclsMain.picServiceWarning.Image = bmpWarning16

        ' The reload button's picture is also assigned here, so it has no image until this method
        ' has run.
        fclsMain.btnReloadConfig.Image = bmpRevert
    End Sub

    'LAST UPDATED version 3.01
    Public Sub subSetState(ByVal state As Byte)

        'Code reviewed on 29/04/2011
        'code review part 2 carried out on 21/5/2011
        '...............................
        'Code reviewed on 29/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 11/05/2011 and the following concerns were found [NONE!]
        '1) Possible method name comment concern
        '2) Possible restrictions and/or limitations that will apply on the use and/or operation on SP PRO concern
        '3) disclaimer is not required and should be removed
        '4) Designed by comment concern
        'I didn't add anything
        '..................................
        'Code reviewed on 29/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 29/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 29/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................

        If state = 3 Then 'The connection is fine and working

            ' State 3 enables the buttons and the quick-view panel. The filter is collapsed to 0 x
            ' 0 at the origin rather than hidden, so it no longer covers the emulator; its image
            ' is left as it was. Any state value other than 3, 4 or 6 changes nothing in this
            ' method.
            fclsMain.picbBUTTON_OutputMode.Enabled = True
            fclsMain.picbBUTTON_Generator.Enabled = True
            fclsMain.picbBUTTON_AlarmSilence.Enabled = True

            fclsMain.picbFrontPanelTabDisableFilter.Width = 0
            fclsMain.picbFrontPanelTabDisableFilter.Height = 0
            fclsMain.picbFrontPanelTabDisableFilter.Location = New Point(0, 0)
            fclsMain.pnlDisplayDataInQuickViewTab.Enabled = True


        ElseIf state = 6 Then 'Offline

            fclsMain.picbBUTTON_OutputMode.Enabled = False
            fclsMain.picbBUTTON_Generator.Enabled = False
            fclsMain.picbBUTTON_AlarmSilence.Enabled = False

            ' The filter picture is sized to the whole emulator panel and laid over it, so the
            ' disconnected image covers the front panel while the buttons are disabled.
            fclsMain.picbFrontPanelTabDisableFilter.Image = bmpDisconnectedScreenDisableFilter
            fclsMain.picbFrontPanelTabDisableFilter.Width = fclsMain.pnlFrontPanelEmulator.Width
            fclsMain.picbFrontPanelTabDisableFilter.Height = fclsMain.pnlFrontPanelEmulator.Height
            fclsMain.picbFrontPanelTabDisableFilter.Location = New Point(0, 0)
            fclsMain.pnlDisplayDataInQuickViewTab.Enabled = False

            ' Every value box is set to a single space. Offline then reloads the labels through
            ' subUpdateDataFieldNames_QuickViewTAb, which also copies the offline settings into
            ' the live globals.
            fclsMain.tb1_inQuickView.Text = " "
            fclsMain.tb2_inQuickView.Text = " "
            fclsMain.tb3_inQuickView.Text = " "
            fclsMain.tb4_inQuickView.Text = " "
            fclsMain.tb5_inQuickView.Text = " "
            fclsMain.tb6_inQuickView.Text = " "
            fclsMain.tb7_inQuickView.Text = " "
            fclsMain.tb8_inQuickView.Text = " "
            fclsMain.tb9_inQuickView.Text = " "
            fclsMain.tb10_inQuickView.Text = " "

            'Setting the Quickview tab's data name
            subUpdateDataFieldNames_QuickViewTAb(False)

        ElseIf state = 4 Then 'Busy!

            ' Busy does the same as offline but with the busy image. It does not reload the
            ' labels, so the labels keep the names from before the busy state.
            fclsMain.picbBUTTON_OutputMode.Enabled = False
            fclsMain.picbBUTTON_Generator.Enabled = False
            fclsMain.picbBUTTON_AlarmSilence.Enabled = False

            fclsMain.picbFrontPanelTabDisableFilter.Image = bmpBusyScreenDisableFilter
            fclsMain.picbFrontPanelTabDisableFilter.Width = fclsMain.pnlFrontPanelEmulator.Width
            fclsMain.picbFrontPanelTabDisableFilter.Height = fclsMain.pnlFrontPanelEmulator.Height
            fclsMain.picbFrontPanelTabDisableFilter.Location = New Point(0, 0)
            fclsMain.pnlDisplayDataInQuickViewTab.Enabled = False

            fclsMain.tb1_inQuickView.Text = " "
            fclsMain.tb2_inQuickView.Text = " "
            fclsMain.tb3_inQuickView.Text = " "
            fclsMain.tb4_inQuickView.Text = " "
            fclsMain.tb5_inQuickView.Text = " "
            fclsMain.tb6_inQuickView.Text = " "
            fclsMain.tb7_inQuickView.Text = " "
            fclsMain.tb8_inQuickView.Text = " "
            fclsMain.tb9_inQuickView.Text = " "
            fclsMain.tb10_inQuickView.Text = " "

        End If

    End Sub

    'LAST UPDATED version 3.01
    Public Sub SubUpdateDataForDisplayInQuickViewTab(ByVal DataReceived() As UInt16)

        'Code reviewed on 01/113/2010
        'code review part 2 carried out on 5/4/2011
        '...............................
        'Code reviewed on 01/103/2010 and the following concerns were found: [NONE!]
        'code re-review on 08/04/2011 and the following concerns were found [NONE!], submitted to SDP level 3 review.
        '1) LastCodeUpdateVersionNumber is referred to in the header but does not exist.
        '2) Incorrect version number is reffered to in the header.
        '3) Attenstion statement is not mentioned in the header properly.
        'Comments has been updated
        '..................................
        'Code reviewed on 01/113/2010 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment and/or reference to the standard possible method name concern
        'Comment added
        '..................................
        'Code reviewed on 01/113/2010 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment and/or reference to the standard possible method name concern
        '..................................
        'Code reviewed on 01/113/2010 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment and/or reference to the standard possible method name concern
        'changed method name - DataReceived(2) for  DataReceived(1) - Comment changed
        '..................................

        'The LEDs has to be updated according to the values that was received from the inverter
        Dim ACSourceLoadVolts As Double
        ' The frame is read at indices 0 to 60 on every call, up to 63 on the front port and up to
        ' 66 on the rear port. A shorter array throws IndexOutOfRangeException partway through,
        ' after the LED arrays and text boxes have already been updated. The LED states are stored
        ' first, then the three AC LEDs, then the text boxes, then the button presses.
        Dim ACSourceLoadCurrent As Double
        Dim NonACLEDDataArray(30) As UInt16

        ' This copies DataReceived(28) to DataReceived(58), which is 31 words, into indices 0 to
        ' 30. So decoder word 0 is DataReceived(28), and the ShutDown pair is DataReceived(57) and
        ' DataReceived(58). If DataReceived has fewer than 59 entries, Array.Copy throws before
        ' any LED state is stored.
        Array.Copy(DataReceived, 28, NonACLEDDataArray, 0, 31)

        SubLoadNonACLEDDataFromInverterIntoStorageInThePC(NonACLEDDataArray)

        ' Val reads only the leading number of the formatted text, and gives 0 when there is none,
        ' which leaves the LED off. The text is formatted with 1 decimal place, so with the strict
        ' greater-than test below, 30.0 is off and 30.1 is on.
        ACSourceLoadVolts = Val(fnConvertSignedACVoltageValueToString(DataReceived(0), DispDataCommonScaleForAcVolts, False, 1))

        'Displaying the blue AC source LED
        If ACSourceLoadVolts > 30 Then
            stateOfLeds(enLedName.picbLED_ACSource) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ACSource) = enLedColour.BLUE
        Else
            stateOfLeds(enLedName.picbLED_ACSource) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_ACSource) = enLedColour.OFF
        End If

        'If Connected to the grid A/C Input and Load voltage to update the Transfer Relay led
        If DataReceived(60) = 2 Or DataReceived(60) = 3 Then
            ' Only 2 or 3 in word 60 lights the transfer LED. Every other value, including 0 and
            ' 1, leaves it off.
            stateOfLeds(enLedName.picbLED_Transfer) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Transfer) = enLedColour.BLUE
        Else
            stateOfLeds(enLedName.picbLED_Transfer) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_Transfer) = enLedColour.OFF
        End If


        'Displaying the blue (Connected to the grid A/C Inpu and Load) LED
        ACSourceLoadCurrent = Val(fnConvertSignedACVoltageValueToString(DataReceived(59), DispDataCommonScaleForAcVolts, False, 1))

        'Checking if  Connected to the grid A/C Input and Load voltage to update the A/c load led
        If ACSourceLoadCurrent > 30 Then
            ' Word 59 goes through the same conversion and scale as word 0 and uses the same
            ' strict 30 threshold, so 30.0 is off here too.
            stateOfLeds(enLedName.picbLED_ACLoad) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ACLoad) = enLedColour.BLUE
        Else
            stateOfLeds(enLedName.picbLED_ACLoad) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_ACLoad) = enLedColour.OFF
        End If


        'Calling for the data to be displayed in the data boxes
        subDisplayData_QuickViewTAb(DataReceived, False)

        'Checking if an LED state or button press needs to be updated.  This aspect takes lastest prioty and therefore there is no need to update any other boxes and fields
        Select Case SP_PROComportWeAreEmulating

            ' Words 61 to 63 hold the press codes for the generator, output-mode and alarm-silence
            ' buttons when the front port is emulated. A code of 1 is a short press and 2 is a
            ' long press; any other value is ignored. The up picture and the beep follow on a
            ' timer, so the calling thread is not held while a press is shown.
            Case enComportUsed.FrontCom 'Latest update 30/08/2011

                'handling the buttons being pressed My way around to turning the generator ON/OFF
                'This timer was set to 1100mS in order to make sure that the inverter is pressing the virtual buttons
                'If the inverter is not pressing the buttons, then it still has to be processed by EasyView/OnAccess
                'This behaviour will allow compilance with IEC standards in terms of button processing.
                'Method revised 2/06/2012
                If DataReceived(61) = 1 Then
                    ' The write of 0 to this button's register is queued before the animation
                    ' starts, so the request is already in TXBuffer while the down picture is
                    ' shown. Until the inverter's value goes back to 0, every
                    ' frame that still carries 1 or 2 here replays the press, the animation and
                    ' the beep.
                    TXBuffer.AddWriteRequestToEnd(41236, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    ' A short press shows the down picture for 500 mS with a 100 beep. A long
                    ' press shows it for 1100 mS with a 500 beep.
                    subShowButtonPress(fclsMain.picbBUTTON_Generator, bmpGenDown_Btn, bmpGenUp_Btn, 500, 100)
                ElseIf DataReceived(61) = 2 Then

                    TXBuffer.AddWriteRequestToEnd(41236, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_Generator, bmpGenDown_Btn, bmpGenUp_Btn, 1100, 500)

                End If

                If DataReceived(62) = 1 Then
                    TXBuffer.AddWriteRequestToEnd(41237, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_OutputMode, bmpOutModeDown_Btn, bmpOutModeUp_Btn, 500, 100)
                ElseIf DataReceived(62) = 2 Then

                    TXBuffer.AddWriteRequestToEnd(41237, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_OutputMode, bmpOutModeDown_Btn, bmpOutModeUp_Btn, 1100, 500)
                End If

                If DataReceived(63) = 1 Then
                    TXBuffer.AddWriteRequestToEnd(41238, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_AlarmSilence, bmpAlarmDown_Btn, bmpAlarmUp_Btn, 500, 100)
                ElseIf DataReceived(63) = 2 Then
                    TXBuffer.AddWriteRequestToEnd(41238, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_AlarmSilence, bmpAlarmDown_Btn, bmpAlarmUp_Btn, 1100, 500)
                End If

            ' The rear port uses words 64 to 66 and registers 41239 to 41241, in the same button
            ' order as the front set. Each word must stay paired with its own register. If the
            ' wrong register were cleared, the press reported in this word would stay set and
            ' replay on every frame.
            Case enComportUsed.RearCom 'Latest update 30/08/2011

                'handling the buttons being pressed My way around to turning the generator ON/OFF
                'This timer was set to 1100mS in order to make sure that the inverter is pressing the virtual buttons
                'If the inverter is not pressing the buttons, then it still has to be processed by EasyView/OnAccess
                'This behaviour will allow compilance with IEC standards in terms of button processing.
                'Method revised 2/06/2012
                If DataReceived(64) = 1 Then
                    TXBuffer.AddWriteRequestToEnd(41239, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_Generator, bmpGenDown_Btn, bmpGenUp_Btn, 500, 100)
                ElseIf DataReceived(64) = 2 Then

                    TXBuffer.AddWriteRequestToEnd(41239, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_Generator, bmpGenDown_Btn, bmpGenUp_Btn, 1100, 500)

                End If


                If DataReceived(65) = 1 Then
                    TXBuffer.AddWriteRequestToEnd(41240, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_OutputMode, bmpOutModeDown_Btn, bmpOutModeUp_Btn, 500, 100)
                ElseIf DataReceived(65) = 2 Then

                    TXBuffer.AddWriteRequestToEnd(41240, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_OutputMode, bmpOutModeDown_Btn, bmpOutModeUp_Btn, 1100, 500)
                End If

                If DataReceived(66) = 1 Then
                    TXBuffer.AddWriteRequestToEnd(41241, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_AlarmSilence, bmpAlarmDown_Btn, bmpAlarmUp_Btn, 500, 100)
                ElseIf DataReceived(66) = 2 Then
                    TXBuffer.AddWriteRequestToEnd(41241, New UInt16() {0}, enFrom.Write_QuickView_ClearingButtonPushes)
                    subShowButtonPress(fclsMain.picbBUTTON_AlarmSilence, bmpAlarmDown_Btn, bmpAlarmUp_Btn, 1100, 500)
                End If

            ' For any other port value no press is handled and no register is cleared. The message
            ' is shown only when RAndDModeEnabled is set.
            Case Else

                If RAndDModeEnabled = True Then
                    MsgBox("Error: SP_PROComportWhichWeAreTalkingTo holds an invalid value", MsgBoxStyle.OkOnly)
                End If

        End Select

    End Sub

    'LAST UPDATED 2.77 as of 13/10/2011
    Public Sub subDisplayData_QuickViewTAb(ByVal ValueArray() As UInt16, ByVal DisplayControlNameForDebug As Boolean)

        'Code reviewed on 16/4/2011
        'code review part 2 done on 21/5/2011
        '..................................
        'Code reviewed on 16/04/2011 and the following concerns were found:
        '1) Method naming concern
        '2) parameter naming Concern
        'code re-review on 02/06/2011 and the following concerns were found: 
        '1) Method naming concern
        '2) parameter naming Concern
        'The above has shifted to the top of concern list because both were resolved and comments were added to their headers.
        'New concerns include:
        '1) summary statement needs to be revised
        '..................................
        'Code reviewed on 16/04/2011 and the following concerns were found:
        '1) Method naming concern
        '2) parameter naming Concern
        'code re-review on 01/07/2011 and the following concerns were found: 
        '1) Method naming concern
        '2) parameter naming Concern
        '..................................
        'Code reviewed on 16/04/2011 and the following concerns were found:
        '1) Method naming concern
        '2) parameter naming Concern
        'code re-review on 21/12/2011 and the following concerns were found: 
        '1) Method naming concern
        '2) parameter naming Concern
        '..................................


        Dim RefreshSpeed As Single
        ' RefreshSpeed is 2 normally and 0 when InstantFilterUpdate_QV is set. It is only read by
        ' the export power box.
        RefreshSpeed = 2

        If InstantFilterUpdate_QV Then
            RefreshSpeed = 0
        End If

        'AC Coupled solar
        With fclsMain.tb1_inQuickView

            ' When DisplayControlNameForDebug is True, each box shows its own control name instead
            ' of a value, and no label is changed in that mode.
            If DisplayControlNameForDebug = False Then

                ' With at least one Kaco counted, box 1 shows AC coupled solar from word 24.
                ' Otherwise it shows Battery Net Today, built from words 1 to 4.
                If NumberOfKacosConnected >= 1 Then
                    fclsMain.lbl1_inQuickView.Text = "AC Coupled Solar"
                    .Text = _
                        fnConvertSignedACPowerValueToStringAndRemoveSign(ValueArray(24), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2) 'ValueArray(24)
                Else
                    fclsMain.lbl1_inQuickView.Text = "Battery Net Today"
                    .Text = _
                        fnConvert32bitUnSignedDCBattEnergyValueInKwhToString(ValueArray(1), ValueArray(2), ValueArray(3), ValueArray(4), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 1) 'ValueArray(1), ValueArray(2), ValueArray(3), ValueArray(4)
                End If

            Else

                .Text = .Name

            End If

        End With

        'BATTERY POWER
        With fclsMain.tb2_inQuickView

            If DisplayControlNameForDebug = False Then

                ' With mnuDisplayAmps checked, box 2 shows battery current from words 9 and 10;
                ' otherwise it shows battery power from words 7 and 8. Each value is 32 bits wide
                ' and split across two words, so the pairs must stay together. The label is set to
                ' match on every call.
                If fclsMain.mnuDisplayAmps.Checked = False Then
                    fclsMain.lbl2_inQuickView.Text = "Battery Power"
                    .Text = _
                        fnConvert32bitSignedDCBatteryPowerValueToString(ValueArray(7), ValueArray(8), DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2) 'ValueArray(7), ValueArray(8)
                Else
                    fclsMain.lbl2_inQuickView.Text = "Battery Current"
                    .Text = _
                        fnConvert32bitSignedDCBatteryCurrentValueToString(ValueArray(9), ValueArray(10), DispDataCommonScaleForDcCurrent, True, 1) 'ValueArray(9), ValueArray(10)
                End If

            Else

                .Text = .Name

            End If

        End With

        'BATTERY SoC
        With fclsMain.tb3_inQuickView

            If DisplayControlNameForDebug = False Then

                If UnitApplicationType = enUnitApp.OnGrid Then
                    fclsMain.lbl3_inQuickView.Text = "Battery SoC"
                    .Text = _
                        fnConvertUnSignedSOCPercentageValueToString(ValueArray(15), True, 1) 'ValueArray(15)
                Else
                    fclsMain.lbl3_inQuickView.Text = "Battery SoC"
                    .Text = _
                        fnConvertUnSignedSOCPercentageValueToString(ValueArray(15), True, 1) 'ValueArray(15)
                End If

            Else

                .Text = .Name

            End If

        End With

        'AC LOAD POWER
        With fclsMain.tb4_inQuickView

            If DisplayControlNameForDebug = False Then

                If UnitApplicationType = enUnitApp.OnGrid Then
                    fclsMain.lbl4_inQuickView.Text = "AC Load Power"
                    .Text = _
                        fnConvert32bitSignedACPowerValueToString(ValueArray(16), ValueArray(17), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2) 'ValueArray(16), ValueArray(17)
                Else
                    fclsMain.lbl4_inQuickView.Text = "AC Load Power"
                    .Text = _
                        fnConvert32bitSignedACPowerValueToString(ValueArray(16), ValueArray(17), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2) 'ValueArray(16), ValueArray(17)
                End If

            Else

                .Text = .Name

            End If

        End With

        'BOTTOM LEAFT - EXPORT POWER
        With fclsMain.tb5_inQuickView

            If DisplayControlNameForDebug = False Then

                If UnitApplicationType = enUnitApp.OnGrid Then
                    fclsMain.lbl5_inQuickView.Text = "Export Power"
                    ' The box's current text is passed back in as the last argument, so the value
                    ' shown depends on what is already displayed. RefreshSpeed is passed as the
                    ' time-constant argument, and this box is the only place it is used. After
                    ' subSetState has cleared the box to a single space, the result starts from
                    ' that space.
                    .Text = _
                        fnConvertSignedACPowerValueToStringUsingRandDSignConventionWithOptionalTimeConstant(ValueArray(18), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 2, RefreshSpeed, .Text)
                Else
                    ' Off-grid units reuse box 5 for the generator status from word 19 instead of
                    ' export power from word 18.
                    fclsMain.lbl5_inQuickView.Text = "Generator Status"
                    .Text = fnConvertGeneratorStatusValueToString(ValueArray(19))
                End If

            Else

                .Text = .Name

            End If

        End With

        'DC shunt1 power
        With fclsMain.tb6_inQuickView

            If DisplayControlNameForDebug = False Then

                ' Shunt 1 power comes from word 13 and its current from word 11; shunt 2 uses
                ' words 14 and 12. Labels 6 and 7 are not set here. Their names and visibility
                ' come from subUpdateDataFieldNames_QuickViewTAb.
                If fclsMain.mnuDisplayAmps.Checked = False Then
                    .Text = _
                        fnConvertSignedDCShuntPowerValueToString(ValueArray(13), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2) 'ValueArray(13)
                Else
                    .Text = _
                        fnConvertSignedDCShuntCurrentValueToString(ValueArray(11), Shunt1Name, ExpansionCardEnabled, DispDataCommonScaleForDcCurrent, True, 1) 'ValueArray(11)
                End If

            Else

                .Text = .Name

            End If

        End With

        'DC shunt2 power
        With fclsMain.tb7_inQuickView

            If DisplayControlNameForDebug = False Then

                If fclsMain.mnuDisplayAmps.Checked = False Then
                    .Text = _
                        fnConvertSignedDCShuntPowerValueToString(ValueArray(14), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcVolts, DispDataCommonScaleForDcCurrent, True, 2) 'ValueArray(14)
                Else
                    .Text = _
                        fnConvertSignedDCShuntCurrentValueToString(ValueArray(12), Shunt2Name, ExpansionCardEnabled, DispDataCommonScaleForDcCurrent, True, 1) 'ValueArray(12)
                End If

            Else

                .Text = .Name

            End If

        End With

        'BATTERY VOLTAGE
        With fclsMain.tb8_inQuickView

            If DisplayControlNameForDebug = False Then

                If UnitApplicationType = enUnitApp.OnGrid Then
                    fclsMain.lbl8_inQuickView.Text = "Battery Voltage"
                    .Text = _
                        fnConvertSignedDCVoltageValueToString(ValueArray(20), DispDataCommonScaleForDcVolts, True, 1) 'ValueArray(20)
                Else
                    fclsMain.lbl8_inQuickView.Text = "Battery Voltage"
                    .Text = _
                        fnConvertSignedDCVoltageValueToString(ValueArray(20), DispDataCommonScaleForDcVolts, True, 1) 'ValueArray(20)
                End If

            Else

                .Text = .Name

            End If

        End With

        'AC LOAD TODAY
        With fclsMain.tb9_inQuickView

            If DisplayControlNameForDebug = False Then

                If UnitApplicationType = enUnitApp.OnGrid Then
                    fclsMain.lbl9_inQuickView.Text = "AC Load Today"
                    .Text = _
                        fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(21), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1) 'ValueArray(21)
                Else
                    fclsMain.lbl9_inQuickView.Text = "AC Load Today"
                    .Text = _
                        fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(21), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1) 'ValueArray(21)
                End If

            Else

                .Text = .Name

            End If

        End With

        'BOTTOM RIGHT - EXPORT TODAY
        With fclsMain.tb10_inQuickView

            If DisplayControlNameForDebug = False Then

                If UnitApplicationType = enUnitApp.OnGrid Then
                    fclsMain.lbl10_inQuickView.Text = "Export Today"
                    .Text = _
                        fnConvertUnSignedACEnergyValueInkWhToString(ValueArray(22), DispDataCommonScaleForAcVolts, DispDataCommonScaleForAcCurrent, True, 1) 'ValueArray(22)
                Else
                    ' Off-grid units reuse box 10 for the generator started-by reason from word 23
                    ' instead of export today from word 22.
                    fclsMain.lbl10_inQuickView.Text = "Gen Started"
                    .Text = _
                        fnConvertGeneratorStartedBySlashRunningReasonValueToString(ValueArray(23))
                End If

            Else

                .Text = .Name

            End If

        End With

        'fin!

    End Sub

    'LAST UPDATED version 2.77 as of 13/10/2011
    Public Sub subUpdateDataFieldNames_QuickViewTAb(ByVal DisplayControlNameForDebug As Boolean)

        'Code reviewed on 28/4/2011
        'code review part 2 carried out on 21/5/2011
        '...............................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 11/05/2011 and the following concerns were found [NONE!]
        '1) Possible method name comment concern
        '2) Possible restrictions and/or limitations that will apply on the use and/or operation on SP PRO concern
        '3) disclaimer is not required and should be removed
        '4) Designed by comment concern
        'I didn't add anything
        '..................................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 28/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................

        Try

            'In offline mode the values that could be changed on the PC should be loaded from the PC
            If ConnectionStatus = enConnectionStatus.Disconnected Then

                ' Any exception in this method ends it inside the empty Catch. Every label after
                ' the failing statement then keeps its old text and visibility, and no error is
                ' shown. When disconnected, the live UnitApplicationType, Shunt1Name and
                ' Shunt2Name are overwritten with the offline type and the combo box text.
                ' subDisplayData_QuickViewTAb reads the same globals, so they keep these offline
                ' values until something else assigns them.
                UnitApplicationType = OfflineUnitApplicationType
                OfflineShunt1Name = fclsMain.cbShunt1Name.Text
                OfflineShunt2Name = fclsMain.cbShunt2Name.Text
                Shunt1Name = OfflineShunt1Name
                Shunt2Name = OfflineShunt2Name

            End If


            'AC COUPLED SOLAR
            With fclsMain.tb1_inQuickView

                If DisplayControlNameForDebug = False Then

                    If NumberOfKacosConnected >= 1 Then
                        fclsMain.lbl1_inQuickView.Text = "AC Coupled Solar"
                    Else
                        fclsMain.lbl1_inQuickView.Text = "Battery Net Today"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'BATTERY POWER
            With fclsMain.tb2_inQuickView

                If DisplayControlNameForDebug = False Then

                    If fclsMain.mnuDisplayAmps.Checked = False Then
                        fclsMain.lbl2_inQuickView.Text = "Battery Power"
                    Else
                        fclsMain.lbl2_inQuickView.Text = "Battery Current"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'BATTERY SoC
            With fclsMain.tb3_inQuickView

                If DisplayControlNameForDebug = False Then

                    If UnitApplicationType = enUnitApp.OnGrid Then
                        fclsMain.lbl3_inQuickView.Text = "Battery SoC"
                    Else
                        fclsMain.lbl3_inQuickView.Text = "Battery SoC"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'AC LOAD POWER
            With fclsMain.tb4_inQuickView

                If DisplayControlNameForDebug = False Then

                    If UnitApplicationType = enUnitApp.OnGrid Then
                        fclsMain.lbl4_inQuickView.Text = "AC Load Power"
                    Else
                        fclsMain.lbl4_inQuickView.Text = "AC Load Power"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'EXPORT POWER
            With fclsMain.tb5_inQuickView

                If DisplayControlNameForDebug = False Then

                    If UnitApplicationType = enUnitApp.OnGrid Then
                        fclsMain.lbl5_inQuickView.Text = "Export Power"
                    Else
                        fclsMain.lbl5_inQuickView.Text = "Generator Status"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'SHUNT 1 POWER
            With fclsMain.tb6_inQuickView

                If DisplayControlNameForDebug = False Then

                    ' Shunt 1's box and label are hidden when its name is exactly "None" or
                    ' "Direct SoC Input", or when ExpansionCardEnabled is False.
                    ' subDisplayData_QuickViewTAb still writes tb6's text while it is hidden.
                    If Shunt1Name = "None" Or Shunt1Name = "Direct SoC Input" Or ExpansionCardEnabled = False Then

                        fclsMain.lbl6_inQuickView.Visible = False
                        fclsMain.tb6_inQuickView.Visible = False
                        ' This flag is set to the same value as the Visible property just above
                        ' it, in both branches.
                        tb6_inQuickViewShouldBeVisible = False

                    Else

                        fclsMain.lbl6_inQuickView.Visible = True
                        fclsMain.tb6_inQuickView.Visible = True
                        tb6_inQuickViewShouldBeVisible = True

                        'Displaying the shunt1 power and current
                        If Shunt1Name.Length <= 10 Then
                            ' Names of 10 characters or fewer get a suffix; longer names are shown
                            ' alone. For example, "Solar" (5 characters) becomes "Solar (Shunt
                            ' 1)", while an 11-character name is shown unchanged.
                            fclsMain.lbl6_inQuickView.Text = Shunt1Name & " (Shunt 1)"
                        Else
                            fclsMain.lbl6_inQuickView.Text = Shunt1Name
                        End If

                    End If

                Else

                    .Text = .Name

                End If

            End With

            'SHUNT2 POWER
            With fclsMain.tb7_inQuickView

                If DisplayControlNameForDebug = False Then

                    ' Shunt 2 is hidden only for "None" or when ExpansionCardEnabled is False.
                    ' Unlike shunt 1, "Direct SoC Input" is not tested here.
                    If Shunt2Name = "None" Or ExpansionCardEnabled = False Then

                        fclsMain.lbl7_inQuickView.Visible = False
                        fclsMain.tb7_inQuickView.Visible = False
                        tb7_inQuickViewShouldBeVisible = False

                    Else

                        fclsMain.lbl7_inQuickView.Visible = True
                        fclsMain.tb7_inQuickView.Visible = True
                        tb7_inQuickViewShouldBeVisible = True

                        'Displaying the shunt2 power and current
                        If Shunt2Name.Length <= 10 Then
                            fclsMain.lbl7_inQuickView.Text = Shunt2Name & " (Shunt 2)"
                        Else
                            fclsMain.lbl7_inQuickView.Text = Shunt2Name
                        End If

                    End If

                Else

                    .Text = .Name

                End If

            End With

            'BATTERY VOLTAGE
            With fclsMain.tb8_inQuickView

                If DisplayControlNameForDebug = False Then

                    If UnitApplicationType = enUnitApp.OnGrid Then
                        fclsMain.lbl8_inQuickView.Text = "Battery Voltage"
                    Else
                        fclsMain.lbl8_inQuickView.Text = "Battery Voltage"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'AC LOAD TODAY
            With fclsMain.tb9_inQuickView

                If DisplayControlNameForDebug = False Then

                    If UnitApplicationType = enUnitApp.OnGrid Then
                        fclsMain.lbl9_inQuickView.Text = "AC Load Today"
                    Else
                        fclsMain.lbl9_inQuickView.Text = "AC Load Today"
                    End If

                Else

                    .Text = .Name

                End If

            End With

            'EXPORT TODAY
            With fclsMain.tb10_inQuickView

                If DisplayControlNameForDebug = False Then

                    If UnitApplicationType = enUnitApp.OnGrid Then
                        fclsMain.lbl10_inQuickView.Text = "Export Today"
                    Else
                        fclsMain.lbl10_inQuickView.Text = "Gen Started"
                    End If

                Else

                    .Text = .Name

                End If

            End With

        Catch
        End Try

    End Sub

    'LAST UPDATED version 3.01
    Friend Sub subUpdateLEDDisplay()

        'Code reviewed by 02/04/2011
        'code review part 2 carried out on 21/5/2011
        '...............................
        'Code reviewed by 02/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 11/05/2011 and the following concerns were found [NONE!]
        '1) Possible method name comment concern
        '2) Possible restrictions and/or limitations that will apply on the use and/or operation on SP PRO concern
        '3) disclaimer is not required and should be removed
        '4) Designed by comment concern
        'I didn't add anything
        '..................................
        'Code reviewed by 02/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed by 02/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed by 02/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................


        'increment the divider counter
        'SDP REVIEW COMMENT #1  27/3/2011        THE PERFORMANCE OF THIS METHOD MUST BE IMPROVED SINCE IT IS USED FOR EVERY MAIN LOOP USES!
        If UpdateLEDDisplayDividerCounter < 39 Then
            ' The counter runs 0 to 39 and then wraps to 0, so a slot numbered above 39 would
            ' never run. It is incremented before the Select, so the first call after start runs
            ' slot 1, and slot 0 first runs on the 40th call. Until then the LEDs show what
            ' subInitFrontPanelLeds left.
            UpdateLEDDisplayDividerCounter = UpdateLEDDisplayDividerCounter + 1
        Else
            UpdateLEDDisplayDividerCounter = 0
        End If

        'This divider is the means by which we can works out what LEDs need to be updates in that pass. Not every LED gets updated every pass.
        'SDP REVIEW COMMENT #2  27/3/2011        I THINK THIS HACK/METHOD IS TEMPORARY AND THAT FURTHER ON, DURING A PERFORMANCE OPTIMISATION EXERCISE, THE ENTIRE CODE MUST BE IMPROVED
        '                                        WITH FUNCTIONALITY THAT INVOLVES MORE PROGRAMME FLOW CONTROL AND LESS SEQUENTIAL PROCESSING TO IMPROVE READABILITY OF CODE.
        Select Case UpdateLEDDisplayDividerCounter

            ' The counter gives 40 slots per cycle, and only slots 0, 1, 10, 20, 21, 30 and 32
            ' change anything. Between those slots every LED keeps its last picture. The helper
            ' names treat one pass as 50 mS, which makes one cycle 2 S. Worked from the helpers:
            ' LedOn is lit in every slot. LedShortFlash is lit at 0 and 20 and dark at 1 and 21,
            ' so it is on for 1 pass and off for 19, twice a cycle (50 mS on, 950 mS off).
            ' LedMediumFlash is lit at 0 and 20 and dark at 10 and 30, so it is 10 passes on and
            ' 10 off (500 mS each). LedLongFlash is lit at 0 and dark only at 32, so it is 32
            ' passes on and 8 off (1600 mS and 400 mS). Moving a slot number or changing which
            ' states a helper handles changes these ratios, so the slot and the helper must change
            ' together.
            Case 0
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt0S(enLedName.picbLED_ShutDown)


            Case 1
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ShutDown)

            Case 10
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ShutDown)


            Case 20
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt1S(enLedName.picbLED_ShutDown)

            Case 21
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt50mSand1050mS(enLedName.picbLED_ShutDown)

            Case 30
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt500mSand1500mS(enLedName.picbLED_ShutDown)


            Case 32
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_ACSource)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Transfer)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_ACLoad)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator1)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator2)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator3)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator4)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator5)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator6)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_BattIndicator7)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Absorption)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Initial)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Equalize)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Float)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_ChrgSourceAC)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_ChrgSourceRenew)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Export)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_Generator)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_OutputMode)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_OverTemp)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_ServiceRequired)
                subUpdateDisplayOfLedAt1600mS(enLedName.picbLED_ShutDown)

        End Select

    End Sub

    ''' <summary>
    ''' Slot 0 starts every flash pattern by lighting all LEDs that are not LedOff in their stored
    ''' colour. LedOff is drawn with OFF whatever colour is stored for it.
    ''' </summary>
    Private Sub subUpdateDisplayOfLedAt0S(ByVal LedName As enLedName)

        'LED state will be updated here
        If stateOfLeds(LedName) = enLedState.LedOn Or _
            stateOfLeds(LedName) = enLedState.LedShortFlash Or _
            stateOfLeds(LedName) = enLedState.LedMediumFlash Or _
            stateOfLeds(LedName) = enLedState.LedLongFlash Then

            'At this stage, the on/off timer has been found and therefore it is time to turn the LED on or off
            subChangeLEDColour(ColourOfLeds(LedName), LedName)

        End If

        If stateOfLeds(LedName) = enLedState.LedOff Then
            subChangeLEDColour(enLedColour.OFF, LedName)
        End If

    End Sub

    ''' <summary>
    ''' Slots 1 and 21 end a short flash one pass after it was lit. LedMediumFlash and LedLongFlash
    ''' are left alone here so they stay lit, and LedOn is drawn again in case its colour changed.
    ''' </summary>
    Private Sub subUpdateDisplayOfLedAt50mSand1050mS(ByVal LedName As enLedName)

        'Turning off the leds that are off or flashing short
        If stateOfLeds(LedName) = enLedState.LedOff Or _
            stateOfLeds(LedName) = enLedState.LedShortFlash Then
            subChangeLEDColour(enLedColour.OFF, LedName)
        End If

        If stateOfLeds(LedName) = enLedState.LedOn Then
            subChangeLEDColour(ColourOfLeds(LedName), LedName)
        End If

    End Sub

    ''' <summary>
    ''' Slots 10 and 30 end a medium flash halfway through each second. LedShortFlash is already
    ''' dark from slot 1 or 21. LedLongFlash is deliberately left lit.
    ''' </summary>
    Private Sub subUpdateDisplayOfLedAt500mSand1500mS(ByVal LedName As enLedName)

        'This just illuminates the LED
        If stateOfLeds(LedName) = enLedState.LedOn Then
            subChangeLEDColour(ColourOfLeds(LedName), LedName)
        End If

        'Also caters for the medium flashing LEDs
        If stateOfLeds(LedName) = enLedState.LedOff Or _
            stateOfLeds(LedName) = enLedState.LedMediumFlash Then
            subChangeLEDColour(enLedColour.OFF, LedName)
        End If

    End Sub

    'LAST UPDATED 16/02/2011
    Private Sub subUpdateDisplayOfLedAt1S(ByVal LedName As enLedName)

        'Illuminating the leds that are on or flashing short or medium
        If stateOfLeds(LedName) = enLedState.LedOn Or _
            stateOfLeds(LedName) = enLedState.LedShortFlash Or _
            stateOfLeds(LedName) = enLedState.LedMediumFlash Then
            ' Slot 20 starts the second half of the cycle by relighting short and medium flashes.
            ' LedLongFlash is not listed because it has been lit since slot 0 and stays lit until
            ' slot 32.
            subChangeLEDColour(ColourOfLeds(LedName), LedName)
        End If

        If stateOfLeds(LedName) = enLedState.LedOff Then
            subChangeLEDColour(enLedColour.OFF, LedName)
        End If

    End Sub

    'LAST UPDATED 16/02/2011
    Private Sub subUpdateDisplayOfLedAt1600mS(ByVal LedName As enLedName)

        'Displaying the turning off sequence for the long flashes
        If stateOfLeds(LedName) = enLedState.LedOff Or _
            stateOfLeds(LedName) = enLedState.LedLongFlash Then
            ' Slot 32 is the only slot that darkens a long flash, which gives it passes 32 to 39
            ' dark. Short and medium flashes are already dark by now, from slots 21 and 30.
            subChangeLEDColour(enLedColour.OFF, LedName)
        End If

        'Displaying the on sequence for the reset of the LEDs
        If stateOfLeds(LedName) = enLedState.LedOn Then
            subChangeLEDColour(ColourOfLeds(LedName), LedName)
        End If

    End Sub

    'LAST UPDATED 4/02/2011
    Private Sub subChangeLEDColour(ByVal LEDColour As enLedColour, ByVal LedName As enLedName)

        ' Each LED is drawn as a stack of PictureBoxes in one place: an off picture plus one box
        ' per colour it can show. A colour is shown by making its box visible and hiding the rest.
        ' A new enLedName needs its own Case in the Select below, otherwise it falls into the Case
        ' Else.
        Dim LedOffControl As PictureBox = Nothing
        Dim LedRedControl As PictureBox = Nothing
        Dim LedYellowControl As PictureBox = Nothing
        Dim LedGreenControl As PictureBox = Nothing
        Dim LedBlueControl As PictureBox = Nothing

        LedGreenControl = Nothing
        LedBlueControl = Nothing

        Select Case LedName

            Case enLedName.picbLED_ACSource
                LedOffControl = fclsMain.picbLED_off_ACSource
                LedBlueControl = fclsMain.picbLED_blue_ACSource

            Case enLedName.picbLED_Transfer
                LedOffControl = fclsMain.picbLED_off_Transfer
                LedBlueControl = fclsMain.picbLED_blue_Transfer

            Case enLedName.picbLED_ACLoad
                LedOffControl = fclsMain.picbLED_off_ACLoad
                LedBlueControl = fclsMain.picbLED_blue_ACLoad

            Case enLedName.picbLED_BattIndicator1
                LedOffControl = fclsMain.picbLED_off_BattIndicator1
                LedRedControl = fclsMain.picbLED_red_BattIndicator1
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator1
                LedGreenControl = fclsMain.picbLED_green_BattIndicator1

            Case enLedName.picbLED_BattIndicator2
                LedOffControl = fclsMain.picbLED_off_BattIndicator2
                LedRedControl = fclsMain.picbLED_red_BattIndicator2
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator2
                LedGreenControl = fclsMain.picbLED_green_BattIndicator2

            Case enLedName.picbLED_BattIndicator3
                LedOffControl = fclsMain.picbLED_off_BattIndicator3
                LedRedControl = fclsMain.picbLED_red_BattIndicator3
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator3
                LedGreenControl = fclsMain.picbLED_green_BattIndicator3

            Case enLedName.picbLED_BattIndicator4
                LedOffControl = fclsMain.picbLED_off_BattIndicator4
                LedRedControl = fclsMain.picbLED_red_BattIndicator4
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator4
                LedGreenControl = fclsMain.picbLED_green_BattIndicator4

            Case enLedName.picbLED_BattIndicator5
                LedOffControl = fclsMain.picbLED_off_BattIndicator5
                LedRedControl = fclsMain.picbLED_red_BattIndicator5
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator5
                LedGreenControl = fclsMain.picbLED_green_BattIndicator5

            Case enLedName.picbLED_BattIndicator6
                LedOffControl = fclsMain.picbLED_off_BattIndicator6
                LedRedControl = fclsMain.picbLED_red_BattIndicator6
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator6
                LedGreenControl = fclsMain.picbLED_green_BattIndicator6

            Case enLedName.picbLED_BattIndicator7
                LedOffControl = fclsMain.picbLED_off_BattIndicator7
                LedRedControl = fclsMain.picbLED_red_BattIndicator7
                LedYellowControl = fclsMain.picbLED_yellow_BattIndicator7
                LedGreenControl = fclsMain.picbLED_green_BattIndicator7

            Case enLedName.picbLED_Absorption
                LedOffControl = fclsMain.picbLED_off_Absorption
                LedRedControl = fclsMain.picbLED_red_Absorption
                LedYellowControl = fclsMain.picbLED_yellow_Absorption
                LedGreenControl = fclsMain.picbLED_green_Absorption

            Case enLedName.picbLED_Initial
                LedOffControl = fclsMain.picbLED_off_Initial
                LedRedControl = fclsMain.picbLED_red_Initial
                LedYellowControl = fclsMain.picbLED_yellow_Initial
                LedGreenControl = fclsMain.picbLED_green_Initial

            Case enLedName.picbLED_Equalize
                LedOffControl = fclsMain.picbLED_off_Equalize
                LedRedControl = fclsMain.picbLED_red_Equalize
                LedYellowControl = fclsMain.picbLED_yellow_Equalize
                LedGreenControl = fclsMain.picbLED_green_Equalize

            Case enLedName.picbLED_Float
                LedOffControl = fclsMain.picbLED_off_Float
                LedRedControl = fclsMain.picbLED_red_Float
                LedYellowControl = fclsMain.picbLED_yellow_Float
                LedGreenControl = fclsMain.picbLED_green_Float

            Case enLedName.picbLED_ChrgSourceAC
                LedOffControl = fclsMain.picbLED_off_ChrgSourceAC
                LedRedControl = fclsMain.picbLED_red_ChrgSourceAC
                LedYellowControl = fclsMain.picbLED_yellow_ChrgSourceAC
                LedGreenControl = fclsMain.picbLED_green_ChrgSourceAC

            Case enLedName.picbLED_ChrgSourceRenew
                LedOffControl = fclsMain.picbLED_off_ChrgSourceRenew
                LedRedControl = fclsMain.picbLED_red_ChrgSourceRenew
                LedYellowControl = fclsMain.picbLED_yellow_ChrgSourceRenew
                LedGreenControl = fclsMain.picbLED_green_ChrgSourceRenew

            Case enLedName.picbLED_Export
                LedOffControl = fclsMain.picbLED_off_Export
                LedRedControl = fclsMain.picbLED_red_Export
                LedYellowControl = fclsMain.picbLED_yellow_Export
                LedGreenControl = fclsMain.picbLED_green_Export

            Case enLedName.picbLED_Generator
                LedOffControl = fclsMain.picbLED_off_Generator
                LedRedControl = fclsMain.picbLED_red_Generator
                LedYellowControl = fclsMain.picbLED_yellow_Generator
                LedGreenControl = fclsMain.picbLED_green_Generator

            Case enLedName.picbLED_OutputMode
                LedOffControl = fclsMain.picbLED_off_OutputMode
                LedRedControl = fclsMain.picbLED_red_OutputMode
                LedYellowControl = fclsMain.picbLED_yellow_OutputMode
                LedGreenControl = fclsMain.picbLED_green_OutputMode

            Case enLedName.picbLED_OverTemp
                LedOffControl = fclsMain.picbLED_off_OverTemp
                LedRedControl = fclsMain.picbLED_red_OverTemp
                LedYellowControl = fclsMain.picbLED_yellow_OverTemp
                LedGreenControl = fclsMain.picbLED_green_OverTemp

            Case enLedName.picbLED_ServiceRequired
                LedOffControl = fclsMain.picbLED_off_ServiceRequired
                LedRedControl = fclsMain.picbLED_red_ServiceRequired
                LedYellowControl = fclsMain.picbLED_yellow_ServiceRequired
                LedGreenControl = fclsMain.picbLED_green_ServiceRequired

            Case enLedName.picbLED_ShutDown
                LedOffControl = fclsMain.picbLED_off_ShutDown
                LedRedControl = fclsMain.picbLED_red_ShutDown
                LedYellowControl = fclsMain.picbLED_yellow_ShutDown
                LedGreenControl = fclsMain.picbLED_green_ShutDown

            Case Else
                If RAndDModeEnabled = True Then
                    MessageBox.Show("There is an issue with the changing of led colours!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                'default values were used to ensure that there is no null refrence exceptions
                LedOffControl = fclsMain.picbLED_off_ShutDown
                LedRedControl = fclsMain.picbLED_red_ShutDown
                LedYellowControl = fclsMain.picbLED_yellow_ShutDown
                LedGreenControl = fclsMain.picbLED_green_ShutDown

        End Select

        'Changing the colour of the LED here if the LED does not have a red function
        If LedOffControl Is fclsMain.picbLED_off_ACSource Or _
            LedOffControl Is fclsMain.picbLED_off_Transfer Or _
            LedOffControl Is fclsMain.picbLED_off_ACLoad Then

            ' The three AC LEDs are recognised by comparing the off box by reference, not by
            ' LedName. These LEDs have only an off box and a blue box, so LedRedControl,
            ' LedYellowControl and LedGreenControl are Nothing here and must not be touched. A
            ' red, yellow or green request leaves the picture exactly as it was.
            Select Case LEDColour

                Case enLedColour.OFF

                    LedOffControl.Visible = True
                    LedBlueControl.Visible = False

                Case enLedColour.GREEN

                    If RAndDModeEnabled = True Then
                        MessageBox.Show(LedOffControl.Name + "Can not be made Green!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                Case enLedColour.RED

                    If RAndDModeEnabled = True Then
                        MessageBox.Show(LedOffControl.Name + "Can not be made Red!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                Case enLedColour.YELLOW

                    If RAndDModeEnabled = True Then
                        MessageBox.Show(LedOffControl.Name + "Can not be made Yellow!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                Case enLedColour.BLUE

                    LedBlueControl.Visible = True
                    LedOffControl.Visible = False

                Case Else

                    If RAndDModeEnabled = True Then
                        MessageBox.Show("There was a problem while setting the colour of " + LedOffControl.Name + ". The colour did not exist!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

            End Select

        Else 'the led can have multiple colours

            ' The remaining LEDs have off, red, yellow and green boxes and no blue box. Each valid
            ' colour shows its own box and hides the other three, so exactly one box is visible
            ' afterwards. A BLUE request, or an undefined colour, changes nothing.
            Select Case LEDColour

                Case enLedColour.OFF
                    LedOffControl.Visible = True
                    LedRedControl.Visible = False
                    LedYellowControl.Visible = False
                    LedGreenControl.Visible = False

                Case enLedColour.GREEN
                    LedGreenControl.Visible = True
                    LedOffControl.Visible = False
                    LedRedControl.Visible = False
                    LedYellowControl.Visible = False

                Case enLedColour.RED
                    LedRedControl.Visible = True
                    LedOffControl.Visible = False
                    LedYellowControl.Visible = False
                    LedGreenControl.Visible = False

                Case enLedColour.YELLOW
                    LedYellowControl.Visible = True
                    LedOffControl.Visible = False
                    LedRedControl.Visible = False
                    LedGreenControl.Visible = False

                Case enLedColour.BLUE

                    If RAndDModeEnabled = True Then
                        MessageBox.Show(LedOffControl.Name + "Can not be made Blue!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

                Case Else

                    If RAndDModeEnabled = True Then
                        MessageBox.Show("There was a problem while setting the colour of " + LedOffControl.Name + ". The colour did not exist!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If

            End Select

        End If


    End Sub

    'LAST UPDATED 3.01
    Friend Sub SubLoadNonACLEDDataFromInverterIntoStorageInThePC(ByVal LEDStatusData() As UInt16)

        'Code reviewed on 04/20/2011
        'code review part 2 carried out on 21/5/2011
        '...............................
        'Code reviewed on 04/20/2011 and the following concerns were found: [NONE!]
        'code re-review on 11/05/2011 and the following concerns were found [NONE!]
        '1) Possible method name comment concern
        '2) Possible restrictions and/or limitations that will apply on the use and/or operation on SP PRO concern
        '3) disclaimer is not required and should be removed
        '4) Designed by comment concern
        'I didn't add anything
        '..................................
        'Code reviewed on 04/20/2011 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 04/20/2011 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 04/20/2011 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................

        'The code below only accounts for the combintions of LED colours and states that was used in XP
        'The Mk1 PC only has combinations for the Mk2 and SSC6
        'The MK1 was never versionalised and therefore this method will only handle Mk2 and ssc6 systems
        'If a Mk1 was to be connected, then SP LINK will work only using some results that may be displayed on the LCD of the unit

        'Battery indicator 1
        If LEDStatusData(0) = 0 And LEDStatusData(1) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedOff
            ' Each two-word LED is decoded as a pair (first word, second word). (0,0) is off.
            ' (0,n) is red with state n. (n,0) is green with state n. (n,n) is yellow with state
            ' n. For n, 1 is on, 2 is short flash, 3 is medium flash and 4 is long flash, which
            ' are the same numbers as enLedState. The colour stored alongside LedOff is never
            ' drawn, because every display helper passes OFF for LedOff.
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.RED
        ElseIf LEDStatusData(0) = 0 And LEDStatusData(1) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.RED
        ElseIf LEDStatusData(0) = 0 And LEDStatusData(1) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.RED
        ElseIf LEDStatusData(0) = 0 And LEDStatusData(1) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.RED
        ElseIf LEDStatusData(0) = 0 And LEDStatusData(1) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.RED
        ElseIf LEDStatusData(0) = 1 And LEDStatusData(1) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.GREEN
        ElseIf LEDStatusData(0) = 2 And LEDStatusData(1) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.GREEN
        ElseIf LEDStatusData(0) = 3 And LEDStatusData(1) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.GREEN
        ElseIf LEDStatusData(0) = 4 And LEDStatusData(1) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.GREEN
        ElseIf LEDStatusData(0) = 1 And LEDStatusData(1) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.YELLOW
        ElseIf LEDStatusData(0) = 2 And LEDStatusData(1) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.YELLOW
        ElseIf LEDStatusData(0) = 3 And LEDStatusData(1) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.YELLOW
        ElseIf LEDStatusData(0) = 4 And LEDStatusData(1) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator1) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator1) = enLedColour.YELLOW
        Else
            ' This branch is reached by unequal non-zero pairs such as (1,2) and by any word above
            ' 4. Neither array is written for this LED, so it keeps the state and colour from the
            ' last frame that decoded. The message appears only when RAndDModeEnabled is set. It
            ' is raised once per bad LED, so one frame can open several modal boxes in a row.
            ShowLoadLEDError()
        End If

        'Battery indicator 2
        If LEDStatusData(2) = 0 And LEDStatusData(3) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.RED
        ElseIf LEDStatusData(2) = 0 And LEDStatusData(3) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.RED
        ElseIf LEDStatusData(2) = 0 And LEDStatusData(3) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.RED
        ElseIf LEDStatusData(2) = 0 And LEDStatusData(3) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.RED
        ElseIf LEDStatusData(2) = 0 And LEDStatusData(3) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.RED
        ElseIf LEDStatusData(2) = 1 And LEDStatusData(3) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.GREEN
        ElseIf LEDStatusData(2) = 2 And LEDStatusData(3) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.GREEN
        ElseIf LEDStatusData(2) = 3 And LEDStatusData(3) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.GREEN
        ElseIf LEDStatusData(2) = 4 And LEDStatusData(3) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.GREEN
        ElseIf LEDStatusData(2) = 1 And LEDStatusData(3) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.YELLOW
        ElseIf LEDStatusData(2) = 2 And LEDStatusData(3) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.YELLOW
        ElseIf LEDStatusData(2) = 3 And LEDStatusData(3) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.YELLOW
        ElseIf LEDStatusData(2) = 4 And LEDStatusData(3) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator2) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator2) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If


        'Battery indicator 3
        If LEDStatusData(4) = 0 And LEDStatusData(5) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.RED
        ElseIf LEDStatusData(4) = 0 And LEDStatusData(5) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.RED
        ElseIf LEDStatusData(4) = 0 And LEDStatusData(5) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.RED
        ElseIf LEDStatusData(4) = 0 And LEDStatusData(5) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.RED
        ElseIf LEDStatusData(4) = 0 And LEDStatusData(5) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.RED
        ElseIf LEDStatusData(4) = 1 And LEDStatusData(5) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.GREEN
        ElseIf LEDStatusData(4) = 2 And LEDStatusData(5) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.GREEN
        ElseIf LEDStatusData(4) = 3 And LEDStatusData(5) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.GREEN
        ElseIf LEDStatusData(4) = 4 And LEDStatusData(5) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.GREEN
        ElseIf LEDStatusData(4) = 1 And LEDStatusData(5) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.YELLOW
        ElseIf LEDStatusData(4) = 2 And LEDStatusData(5) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.YELLOW
        ElseIf LEDStatusData(4) = 3 And LEDStatusData(5) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.YELLOW
        ElseIf LEDStatusData(4) = 4 And LEDStatusData(5) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator3) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator3) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If

        'Battery indicator 4
        If LEDStatusData(6) = 0 And LEDStatusData(7) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.RED
        ElseIf LEDStatusData(6) = 0 And LEDStatusData(7) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.RED
        ElseIf LEDStatusData(6) = 0 And LEDStatusData(7) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.RED
        ElseIf LEDStatusData(6) = 0 And LEDStatusData(7) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.RED
        ElseIf LEDStatusData(6) = 0 And LEDStatusData(7) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.RED
        ElseIf LEDStatusData(6) = 1 And LEDStatusData(7) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.GREEN
        ElseIf LEDStatusData(6) = 2 And LEDStatusData(7) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.GREEN
        ElseIf LEDStatusData(6) = 3 And LEDStatusData(7) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.GREEN
        ElseIf LEDStatusData(6) = 4 And LEDStatusData(7) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.GREEN
        ElseIf LEDStatusData(6) = 1 And LEDStatusData(7) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.YELLOW
        ElseIf LEDStatusData(6) = 2 And LEDStatusData(7) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.YELLOW
        ElseIf LEDStatusData(6) = 3 And LEDStatusData(7) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.YELLOW
        ElseIf LEDStatusData(6) = 4 And LEDStatusData(7) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator4) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator4) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If

        'Battery indicator 5
        If LEDStatusData(8) = 0 And LEDStatusData(9) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.RED
        ElseIf LEDStatusData(8) = 0 And LEDStatusData(9) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.RED
        ElseIf LEDStatusData(8) = 0 And LEDStatusData(9) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.RED
        ElseIf LEDStatusData(8) = 0 And LEDStatusData(9) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.RED
        ElseIf LEDStatusData(8) = 0 And LEDStatusData(9) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.RED
        ElseIf LEDStatusData(8) = 1 And LEDStatusData(9) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.GREEN
        ElseIf LEDStatusData(8) = 2 And LEDStatusData(9) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.GREEN
        ElseIf LEDStatusData(8) = 3 And LEDStatusData(9) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.GREEN
        ElseIf LEDStatusData(8) = 4 And LEDStatusData(9) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.GREEN
        ElseIf LEDStatusData(8) = 1 And LEDStatusData(9) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.YELLOW
        ElseIf LEDStatusData(8) = 2 And LEDStatusData(9) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.YELLOW
        ElseIf LEDStatusData(8) = 3 And LEDStatusData(9) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.YELLOW
        ElseIf LEDStatusData(8) = 4 And LEDStatusData(9) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator5) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator5) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If


        'Battery indicator 6
        If LEDStatusData(10) = 0 And LEDStatusData(11) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.RED
        ElseIf LEDStatusData(10) = 0 And LEDStatusData(11) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.RED
        ElseIf LEDStatusData(10) = 0 And LEDStatusData(11) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.RED
        ElseIf LEDStatusData(10) = 0 And LEDStatusData(11) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.RED
        ElseIf LEDStatusData(10) = 0 And LEDStatusData(11) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.RED
        ElseIf LEDStatusData(10) = 1 And LEDStatusData(11) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.GREEN
        ElseIf LEDStatusData(10) = 2 And LEDStatusData(11) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.GREEN
        ElseIf LEDStatusData(10) = 3 And LEDStatusData(11) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.GREEN
        ElseIf LEDStatusData(10) = 4 And LEDStatusData(11) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.GREEN
        ElseIf LEDStatusData(10) = 1 And LEDStatusData(11) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.YELLOW
        ElseIf LEDStatusData(10) = 2 And LEDStatusData(11) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.YELLOW
        ElseIf LEDStatusData(10) = 3 And LEDStatusData(11) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.YELLOW
        ElseIf LEDStatusData(10) = 4 And LEDStatusData(11) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator6) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator6) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If


        'Battery indicator 7
        If LEDStatusData(12) = 0 And LEDStatusData(13) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.RED
        ElseIf LEDStatusData(12) = 0 And LEDStatusData(13) = 1 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.RED
        ElseIf LEDStatusData(12) = 0 And LEDStatusData(13) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.RED
        ElseIf LEDStatusData(12) = 0 And LEDStatusData(13) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.RED
        ElseIf LEDStatusData(12) = 0 And LEDStatusData(13) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.RED
        ElseIf LEDStatusData(12) = 1 And LEDStatusData(13) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.GREEN
        ElseIf LEDStatusData(12) = 2 And LEDStatusData(13) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.GREEN
        ElseIf LEDStatusData(12) = 3 And LEDStatusData(13) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.GREEN
        ElseIf LEDStatusData(12) = 4 And LEDStatusData(13) = 0 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.GREEN
        ElseIf LEDStatusData(12) = 1 And LEDStatusData(13) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.YELLOW
        ElseIf LEDStatusData(12) = 2 And LEDStatusData(13) = 2 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.YELLOW
        ElseIf LEDStatusData(12) = 3 And LEDStatusData(13) = 3 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.YELLOW
        ElseIf LEDStatusData(12) = 4 And LEDStatusData(13) = 4 Then
            stateOfLeds(enLedName.picbLED_BattIndicator7) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_BattIndicator7) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If

        'Absorption
        If LEDStatusData(14) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_Absorption) = enLedState.LedOff
            ' Words 14 to 20 drive single-colour LEDs, which are always stored as GREEN. The
            ' values 0 to 4 map straight to the five states, and anything above 4 goes to
            ' ShowLoadLEDError with the previous state kept.
            ColourOfLeds(enLedName.picbLED_Absorption) = enLedColour.GREEN
        ElseIf LEDStatusData(14) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_Absorption) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Absorption) = enLedColour.GREEN
        ElseIf LEDStatusData(14) = 2 Then
            stateOfLeds(enLedName.picbLED_Absorption) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Absorption) = enLedColour.GREEN
        ElseIf LEDStatusData(14) = 3 Then
            stateOfLeds(enLedName.picbLED_Absorption) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Absorption) = enLedColour.GREEN
        ElseIf LEDStatusData(14) = 4 Then
            stateOfLeds(enLedName.picbLED_Absorption) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Absorption) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If

        'Initial
        If LEDStatusData(15) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_Initial) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_Initial) = enLedColour.GREEN
        ElseIf LEDStatusData(15) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_Initial) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Initial) = enLedColour.GREEN
        ElseIf LEDStatusData(15) = 2 Then
            stateOfLeds(enLedName.picbLED_Initial) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Initial) = enLedColour.GREEN
        ElseIf LEDStatusData(15) = 3 Then
            stateOfLeds(enLedName.picbLED_Initial) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Initial) = enLedColour.GREEN
        ElseIf LEDStatusData(15) = 4 Then
            stateOfLeds(enLedName.picbLED_Initial) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Initial) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If


        'Equalising
        If LEDStatusData(16) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_Equalize) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_Equalize) = enLedColour.GREEN
        ElseIf LEDStatusData(16) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_Equalize) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Equalize) = enLedColour.GREEN
        ElseIf LEDStatusData(16) = 2 Then
            stateOfLeds(enLedName.picbLED_Equalize) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Equalize) = enLedColour.GREEN
        ElseIf LEDStatusData(16) = 3 Then
            stateOfLeds(enLedName.picbLED_Equalize) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Equalize) = enLedColour.GREEN
        ElseIf LEDStatusData(16) = 4 Then
            stateOfLeds(enLedName.picbLED_Equalize) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Equalize) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If

        'Float
        If LEDStatusData(17) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_Float) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_Float) = enLedColour.GREEN
        ElseIf LEDStatusData(17) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_Float) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Float) = enLedColour.GREEN
        ElseIf LEDStatusData(17) = 2 Then
            stateOfLeds(enLedName.picbLED_Float) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Float) = enLedColour.GREEN
        ElseIf LEDStatusData(17) = 3 Then
            stateOfLeds(enLedName.picbLED_Float) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Float) = enLedColour.GREEN
        ElseIf LEDStatusData(17) = 4 Then
            stateOfLeds(enLedName.picbLED_Float) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Float) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If

        'Charging source AC
        If LEDStatusData(18) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedColour.GREEN
        ElseIf LEDStatusData(18) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedColour.GREEN
        ElseIf LEDStatusData(18) = 2 Then
            stateOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedColour.GREEN
        ElseIf LEDStatusData(18) = 3 Then
            stateOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedColour.GREEN
        ElseIf LEDStatusData(18) = 4 Then
            stateOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ChrgSourceAC) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If

        'Charging source RENEW
        If LEDStatusData(19) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedColour.GREEN
        ElseIf LEDStatusData(19) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedColour.GREEN
        ElseIf LEDStatusData(19) = 2 Then
            stateOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedColour.GREEN
        ElseIf LEDStatusData(19) = 3 Then
            stateOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedColour.GREEN
        ElseIf LEDStatusData(19) = 4 Then
            stateOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ChrgSourceRenew) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If

        'Export
        If LEDStatusData(20) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_Export) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_Export) = enLedColour.GREEN
        ElseIf LEDStatusData(20) = 1 Then 'green LED
            stateOfLeds(enLedName.picbLED_Export) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Export) = enLedColour.GREEN
        ElseIf LEDStatusData(20) = 2 Then
            stateOfLeds(enLedName.picbLED_Export) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Export) = enLedColour.GREEN
        ElseIf LEDStatusData(20) = 3 Then
            stateOfLeds(enLedName.picbLED_Export) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Export) = enLedColour.GREEN
        ElseIf LEDStatusData(20) = 4 Then
            stateOfLeds(enLedName.picbLED_Export) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Export) = enLedColour.GREEN
        Else
            ShowLoadLEDError()
        End If


        'Generator
        If LEDStatusData(21) = 0 And LEDStatusData(22) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedOff
            ' The generator and the LEDs after it use the same pair rule as the battery
            ' indicators, in words 21 and 22, 23 and 24, 25 and 26, 27 and 28, and 29 and 30.
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.RED
        ElseIf LEDStatusData(21) = 0 And LEDStatusData(22) = 1 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.RED
        ElseIf LEDStatusData(21) = 0 And LEDStatusData(22) = 2 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.RED
        ElseIf LEDStatusData(21) = 0 And LEDStatusData(22) = 3 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.RED
        ElseIf LEDStatusData(21) = 0 And LEDStatusData(22) = 4 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.RED
        ElseIf LEDStatusData(21) = 1 And LEDStatusData(22) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.GREEN
        ElseIf LEDStatusData(21) = 2 And LEDStatusData(22) = 0 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.GREEN
        ElseIf LEDStatusData(21) = 3 And LEDStatusData(22) = 0 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.GREEN
        ElseIf LEDStatusData(21) = 4 And LEDStatusData(22) = 0 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.GREEN
        ElseIf LEDStatusData(21) = 1 And LEDStatusData(22) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.YELLOW
        ElseIf LEDStatusData(21) = 2 And LEDStatusData(22) = 2 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.YELLOW
        ElseIf LEDStatusData(21) = 3 And LEDStatusData(22) = 3 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.YELLOW
        ElseIf LEDStatusData(21) = 4 And LEDStatusData(22) = 4 Then
            stateOfLeds(enLedName.picbLED_Generator) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_Generator) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If


        'Output mode
        If LEDStatusData(23) = 0 And LEDStatusData(24) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.RED
        ElseIf LEDStatusData(23) = 0 And LEDStatusData(24) = 1 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.RED
        ElseIf LEDStatusData(23) = 0 And LEDStatusData(24) = 2 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.RED
        ElseIf LEDStatusData(23) = 0 And LEDStatusData(24) = 3 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.RED
        ElseIf LEDStatusData(23) = 0 And LEDStatusData(24) = 4 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.RED
        ElseIf LEDStatusData(23) = 1 And LEDStatusData(24) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.GREEN
        ElseIf LEDStatusData(23) = 2 And LEDStatusData(24) = 0 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.GREEN
        ElseIf LEDStatusData(23) = 3 And LEDStatusData(24) = 0 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.GREEN
        ElseIf LEDStatusData(23) = 4 And LEDStatusData(24) = 0 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.GREEN
        ElseIf LEDStatusData(23) = 1 And LEDStatusData(24) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.YELLOW
        ElseIf LEDStatusData(23) = 2 And LEDStatusData(24) = 2 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.YELLOW
        ElseIf LEDStatusData(23) = 3 And LEDStatusData(24) = 3 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.YELLOW
        ElseIf LEDStatusData(23) = 4 And LEDStatusData(24) = 4 Then
            stateOfLeds(enLedName.picbLED_OutputMode) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_OutputMode) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If


        'Over temperature
        If LEDStatusData(25) = 0 And LEDStatusData(26) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.RED
        ElseIf LEDStatusData(25) = 0 And LEDStatusData(26) = 1 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.RED
        ElseIf LEDStatusData(25) = 0 And LEDStatusData(26) = 2 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.RED
        ElseIf LEDStatusData(25) = 0 And LEDStatusData(26) = 3 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.RED
        ElseIf LEDStatusData(25) = 0 And LEDStatusData(26) = 4 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.RED
        ElseIf LEDStatusData(25) = 1 And LEDStatusData(26) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.GREEN
        ElseIf LEDStatusData(25) = 2 And LEDStatusData(26) = 0 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.GREEN
        ElseIf LEDStatusData(25) = 3 And LEDStatusData(26) = 0 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.GREEN
        ElseIf LEDStatusData(25) = 4 And LEDStatusData(26) = 0 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.GREEN
        ElseIf LEDStatusData(25) = 1 And LEDStatusData(26) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.YELLOW
        ElseIf LEDStatusData(25) = 2 And LEDStatusData(26) = 2 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.YELLOW
        ElseIf LEDStatusData(25) = 3 And LEDStatusData(26) = 3 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.YELLOW
        ElseIf LEDStatusData(25) = 4 And LEDStatusData(26) = 4 Then
            stateOfLeds(enLedName.picbLED_OverTemp) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_OverTemp) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If

        'Service required
        If LEDStatusData(27) = 0 And LEDStatusData(28) = 0 Then
            'LED state
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.RED
        ElseIf LEDStatusData(27) = 0 And LEDStatusData(28) = 1 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.RED
        ElseIf LEDStatusData(27) = 0 And LEDStatusData(28) = 2 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.RED
        ElseIf LEDStatusData(27) = 0 And LEDStatusData(28) = 3 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.RED
        ElseIf LEDStatusData(27) = 0 And LEDStatusData(28) = 4 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.RED
        ElseIf LEDStatusData(27) = 1 And LEDStatusData(28) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.GREEN
        ElseIf LEDStatusData(27) = 2 And LEDStatusData(28) = 0 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.GREEN
        ElseIf LEDStatusData(27) = 3 And LEDStatusData(28) = 0 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.GREEN
        ElseIf LEDStatusData(27) = 4 And LEDStatusData(28) = 0 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.GREEN
        ElseIf LEDStatusData(27) = 1 And LEDStatusData(28) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.YELLOW
        ElseIf LEDStatusData(27) = 2 And LEDStatusData(28) = 2 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.YELLOW
        ElseIf LEDStatusData(27) = 3 And LEDStatusData(28) = 3 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.YELLOW
        ElseIf LEDStatusData(27) = 4 And LEDStatusData(28) = 4 Then
            stateOfLeds(enLedName.picbLED_ServiceRequired) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ServiceRequired) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If

        'Shut down
        If LEDStatusData(29) = 0 And LEDStatusData(30) = 0 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedOff
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.RED
        ElseIf LEDStatusData(29) = 0 And LEDStatusData(30) = 1 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.RED
        ElseIf LEDStatusData(29) = 0 And LEDStatusData(30) = 2 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.RED
        ElseIf LEDStatusData(29) = 0 And LEDStatusData(30) = 3 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.RED
        ElseIf LEDStatusData(29) = 0 And LEDStatusData(30) = 4 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.RED
        ElseIf LEDStatusData(29) = 1 And LEDStatusData(30) = 0 Then 'green LED
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.GREEN
        ElseIf LEDStatusData(29) = 2 And LEDStatusData(30) = 0 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.GREEN
        ElseIf LEDStatusData(29) = 3 And LEDStatusData(30) = 0 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.GREEN
        ElseIf LEDStatusData(29) = 4 And LEDStatusData(30) = 0 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.GREEN
        ElseIf LEDStatusData(29) = 1 And LEDStatusData(30) = 1 Then 'yellow LED
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedOn
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.YELLOW
        ElseIf LEDStatusData(29) = 2 And LEDStatusData(30) = 2 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedShortFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.YELLOW
        ElseIf LEDStatusData(29) = 3 And LEDStatusData(30) = 3 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedMediumFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.YELLOW
        ElseIf LEDStatusData(29) = 4 And LEDStatusData(30) = 4 Then
            stateOfLeds(enLedName.picbLED_ShutDown) = enLedState.LedLongFlash
            ColourOfLeds(enLedName.picbLED_ShutDown) = enLedColour.YELLOW
        Else
            ShowLoadLEDError()
        End If

    End Sub

    'LAST UPDATED version 3.01
    Private Sub ShowLoadLEDError()

        'Code reviewed on 26/04/2011
        'code review part 2 carried out on 21/5/2011
        '...............................
        'Code reviewed on 26/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 11/05/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) disclaimer is not required and should be removed
        'I didn't add anything
        '..................................
        'Code reviewed on 26/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 06/06/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 26/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 01/07/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................
        'Code reviewed on 26/04/2011 and the following concerns were found: [NONE!]
        'code re-review on 21/12/2011 and the following concerns were found [NONE!]
        '1) no comment possible method name concern
        '2) no comment and/or reference to the standard possible method name concern
        'I didn't add anything
        '..................................

        If RAndDModeEnabled = True Then
            ' This only shows the message when RAndDModeEnabled is set. The caller has already
            ' skipped the store, so the LED keeps its previous state and colour.
            MessageBox.Show("There was a problem while loading LED data from the inverter into storage in the PC. The combination was not accounted for!", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    'Shows the down picture now; a timer puts the up picture back and beeps after HoldTime mS
    Private Sub subShowButtonPress(ByVal Button As PictureBox, ByVal DownImage As Image, ByVal UpImage As Image, ByVal HoldTime As Integer, ByVal BeepTime As Integer)
        Dim ReleaseTimer As New System.Windows.Forms.Timer()
        Button.Image = DownImage
        ReleaseTimer.Tag = New Object() {Button, UpImage, BeepTime}
        ReleaseTimer.Interval = HoldTime
        AddHandler ReleaseTimer.Tick, AddressOf subReleaseButtonPress
        ReleaseTimer.Start()
    End Sub

    'Puts the up picture back and beeps once the hold time of subShowButtonPress has passed
    Private Sub subReleaseButtonPress(ByVal sender As Object, ByVal e As EventArgs)
        Dim ReleaseTimer As System.Windows.Forms.Timer = DirectCast(sender, System.Windows.Forms.Timer)
        Dim PressInfo() As Object = DirectCast(ReleaseTimer.Tag, Object())
        ReleaseTimer.Stop()
        RemoveHandler ReleaseTimer.Tick, AddressOf subReleaseButtonPress
        ReleaseTimer.Dispose()
        DirectCast(PressInfo(0), PictureBox).Image = DirectCast(PressInfo(1), Image)
        fclsMain.Beep(2000, CInt(PressInfo(2)))
    End Sub

#End Region

End Module
