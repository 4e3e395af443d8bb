' Fills the main form's AC coupled solar, MPPT and factory-setting displays from a block of
' register words, or blanks them. When the debug flag is set, it instead writes each control's own
' Name into its Text. The refresh routine first lets the form show or hide its group boxes. Only
' when the configuration version is at least 26 does it read model words 19 to 23 into the shared
' ActualKacoModel1 to 5 variables, and it builds the slot, energy and technical-data captions from
' them. Those same model variables then decide whether the 32-bit total capacity in words 24 and
' 25 is shown. Two smaller routines set the service-required tooltip from commissioning, override
' and firmware-mismatch state, and enable the SoC reset group box from the BMS state.
Partial Module mDataDisplay

    ''' <summary>
    ''' Puts every slot caption back to its default numbered text and empties the model labels, or,
    ''' when the flag is True, shows each control's Name instead. lblNowAcPowerKaco1_OEM_text is
    ''' reset together with its label, so code that later reads the stored text sees the same value
    ''' as the screen.
    ''' </summary>
    Public Sub ResetKacoModelsToBlank(ByVal DisplayControlNameForDebug As Boolean)
        ' Always True, so the ElseIf below behaves as a plain Else: any call with the flag set
        ' takes the control-name branch.
        Dim DisplayControlNameForDebug_Defined As Boolean = True

        With fclsMain

            If DisplayControlNameForDebug = False Then
                lblNowAcPowerKaco1_OEM_text = "#1"
                .lblNowAcPowerKaco1.Text = "#1"
                .lblNowAcPowerKaco2.Text = "#2"
                .lblNowAcPowerKaco3.Text = "#3"
                .lblNowAcPowerKaco4.Text = "#4"
                .lblNowAcPowerKaco5.Text = "#5"
                .lblTodayAcEnergyKaco1.Text = "Energy #1"
                .lblTodayAcEnergyKaco2.Text = "Energy #2"
                .lblTodayAcEnergyKaco3.Text = "Energy #3"
                .lblTodayAcEnergyKaco4.Text = "Energy #4"
                .lblTodayAcEnergyKaco5.Text = "Energy #5"
                .gbKaco_1.Text = "AC Coupled Solar #1"
                .gbKaco_2.Text = "AC Coupled Solar #2"
                .gbKaco_3.Text = "AC Coupled Solar #3"
                .gbKaco_4.Text = "AC Coupled Solar #4"
                .gbKaco_5.Text = "AC Coupled Solar #5"
                ' Model labels are emptied here, whereas the refresh routine writes "Inverter
                ' Offline" into them when no model is read.
                .lblTechDataKacoModel1.Text = ""
                .lblTechDataKacoModel2.Text = ""
                .lblTechDataKacoModel3.Text = ""
                .lblTechDataKacoModel4.Text = ""
                .lblTechDataKacoModel5.Text = ""
                ' The ten MPPT power labels get the same numbered defaults as the five AC coupled
                ' slots.
                .lblNowMpptPower1.Text = "#1"
                .lblNowMpptPower2.Text = "#2"
                .lblNowMpptPower3.Text = "#3"
                .lblNowMpptPower4.Text = "#4"
                .lblNowMpptPower5.Text = "#5"
                .lblNowMpptPower6.Text = "#6"
                .lblNowMpptPower7.Text = "#7"
                .lblNowMpptPower8.Text = "#8"
                .lblNowMpptPower9.Text = "#9"
                .lblNowMpptPower10.Text = "#10"
                .lblTechMpptModel1.Text = ""
                .lblTechMpptModel2.Text = ""
                .lblTechMpptModel3.Text = ""
                .lblTechMpptModel4.Text = ""
                .lblTechMpptModel5.Text = ""
                .lblTechMpptModel6.Text = ""
                .lblTechMpptModel7.Text = ""
                .lblTechMpptModel8.Text = ""
                .lblTechMpptModel9.Text = ""
                .lblTechMpptModel10.Text = ""
            ElseIf DisplayControlNameForDebug = DisplayControlNameForDebug_Defined Then
                .lblNowAcPowerKaco1.Text = .lblNowAcPowerKaco1.Name
                .lblNowAcPowerKaco2.Text = .lblNowAcPowerKaco2.Name
                .lblNowAcPowerKaco3.Text = .lblNowAcPowerKaco3.Name
                .lblNowAcPowerKaco4.Text = .lblNowAcPowerKaco4.Name
                .lblNowAcPowerKaco5.Text = .lblNowAcPowerKaco5.Name
                .lblTodayAcEnergyKaco1.Text = .lblTodayAcEnergyKaco1.Name
                .lblTodayAcEnergyKaco2.Text = .lblTodayAcEnergyKaco2.Name
                .lblTodayAcEnergyKaco3.Text = .lblTodayAcEnergyKaco3.Name
                .lblTodayAcEnergyKaco4.Text = .lblTodayAcEnergyKaco4.Name
                .lblTodayAcEnergyKaco5.Text = .lblTodayAcEnergyKaco5.Name
                .gbKaco_1.Text = .gbKaco_1.Name
                .gbKaco_2.Text = .gbKaco_2.Name
                .gbKaco_3.Text = .gbKaco_3.Name
                .gbKaco_4.Text = .gbKaco_4.Name
                .gbKaco_5.Text = .gbKaco_5.Name
                .lblTechDataKacoModel1.Text = .lblTechDataKacoModel1.Name
                .lblTechDataKacoModel2.Text = .lblTechDataKacoModel2.Name
                .lblTechDataKacoModel3.Text = .lblTechDataKacoModel3.Name
                .lblTechDataKacoModel4.Text = .lblTechDataKacoModel4.Name
                .lblTechDataKacoModel5.Text = .lblTechDataKacoModel5.Name
                .lblNowMpptPower1.Text = .lblNowMpptPower1.Name
                .lblNowMpptPower2.Text = .lblNowMpptPower2.Name
                .lblNowMpptPower3.Text = .lblNowMpptPower3.Name
                .lblNowMpptPower4.Text = .lblNowMpptPower4.Name
                .lblNowMpptPower5.Text = .lblNowMpptPower5.Name
                .lblNowMpptPower6.Text = .lblNowMpptPower6.Name
                .lblNowMpptPower7.Text = .lblNowMpptPower7.Name
                .lblNowMpptPower8.Text = .lblNowMpptPower8.Name
                .lblNowMpptPower9.Text = .lblNowMpptPower9.Name
                .lblNowMpptPower10.Text = .lblNowMpptPower10.Name
            End If

        End With
    End Sub

    ''' <summary>
    ''' Enables the SoC reset group box unless a BMS is reported attached. StateFalse and any other
    ''' TriBool value besides StateTrue fall to Case Else and leave it enabled.
    ''' </summary>
    Public Sub ResetInitialSoCGroupBoxByBmsState()

        With fclsMain

            Select Case InverterBmsIsAttached
                Case TriBool.StateTrue
                    .gbResetSoC.Enabled = False
                Case Else
                    .gbResetSoC.Enabled = True
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Chooses the tooltip text for the service-required status bar label. The checks run in a
    ''' fixed order: a missing configuration on memory map version 16 or later takes precedence over
    ''' an active override, and an active override takes precedence over a firmware mismatch. Only
    ''' the tooltip changes; the label's own text and visibility are not touched here.
    ''' </summary>
    Friend Sub subDisplayData_NowSeoStatus(ByVal SEO_State As UShort)

        With fclsMain

            ' Both conditions must hold, so with a memory map version below 16 an uncommissioned
            ' unit falls through to the override and mismatch checks instead.
            If ActualSP_PROIsCommissioned = TriBool.StateFalse And InvertermInverterMemoryMapVersionNumber >= 16 Then
                .ToolTip1.SetToolTip(.lblServiceRequiredStatusBar, "The SP PRO has no configuration set.")
            ElseIf SeoIsActive Then
                .ToolTip1.SetToolTip(.lblServiceRequiredStatusBar, "Shutdown Emergency Override is in effect." & vbCrLf & "Navigate to the ""Now"" sub tab within the ""Data View"" tab " & vbCrLf & "for information on any further service required.")
            ElseIf ActualSP_PROSisSicMismatch Then
                ' A multi-phase structure value above zero selects the wording for more than one
                ' unit; zero or less uses the single-unit wording.
                If ActualSP_PROMultiPhaseStructure > 0 Then
                    .ToolTip1.SetToolTip(.lblServiceRequiredStatusBar, "One or more SP PROs has a firmware that does not support its current configuration.")
                Else
                    .ToolTip1.SetToolTip(.lblServiceRequiredStatusBar, "The SP PRO has a firmware that does not support the current configuration.")
                End If
            Else
                ' Fallback text when none of the specific conditions above applies.
                .ToolTip1.SetToolTip(.lblServiceRequiredStatusBar, "Navigate to the ""Now"" sub tab within the ""Data View"" tab " & vbCrLf & "for information on service required.")
            End If

        End With
    End Sub


    ''' <summary>
    ''' Refreshes the AC coupled solar slots, total capacity, factory-setting fields and CPU load
    ''' from ValueArray, which may be Nothing. Word 0 gives CPU load, word 6 the country code, words
    ''' 7 and 8 the factory flags, words 19 to 23 the five models, and words 24 and 25 the total
    ''' capacity. With DisplayControlNameForDebug True, every control touched here shows its own
    ''' Name instead. The shared model variables are still updated in that mode.
    ''' </summary>
    Public Sub subDisplayData_Now_Today_Tech_KacoModelsCapacityAndOEM(ByVal ValueArray() As UShort, ByVal DisplayControlNameForDebug As Boolean)

        Dim NewKacoText1 As String
        Dim NewKacoText2 As String
        Dim NewKacoText3 As String
        Dim NewKacoText4 As String
        Dim NewKacoText5 As String
        Dim EnergyKacoText1 As String
        Dim EnergyKacoText2 As String
        Dim EnergyKacoText3 As String
        Dim EnergyKacoText4 As String
        Dim EnergyKacoText5 As String
        Dim StringKacoModelNameText1 As String
        Dim StringKacoModelNameText2 As String
        Dim StringKacoModelNameText3 As String
        Dim StringKacoModelNameText4 As String
        Dim StringKacoModelNameText5 As String
        Dim NewKacoGroup1 As String
        Dim NewKacoGroup2 As String
        Dim NewKacoGroup3 As String
        Dim NewKacoGroup4 As String
        Dim NewKacoGroup5 As String
        ' Decides whether words 24 and 25 are read at all; see the total capacity block below.
        Dim AtLeastOneKacoInverterHasModelData As Boolean

        With fclsMain
            ' The form updates group box visibility with the same flag before any caption is
            ' written here.
            .ShowOrHideKacoDataviewGroupBoxes(DisplayControlNameForDebug)

            ' Default captions. Each stays as it is when its model word is zero, when ValueArray
            ' is Nothing, or when the configuration version is below 26.
            NewKacoText1 = "#1"
            NewKacoText2 = "#2"
            NewKacoText3 = "#3"
            NewKacoText4 = "#4"
            NewKacoText5 = "#5"

            NewKacoGroup1 = "AC Coupled Solar #1"
            NewKacoGroup2 = "AC Coupled Solar #2"
            NewKacoGroup3 = "AC Coupled Solar #3"
            NewKacoGroup4 = "AC Coupled Solar #4"
            NewKacoGroup5 = "AC Coupled Solar #5"

            EnergyKacoText1 = "Energy #1"
            EnergyKacoText2 = "Energy #2"
            EnergyKacoText3 = "Energy #3"
            EnergyKacoText4 = "Energy #4"
            EnergyKacoText5 = "Energy #5"

            ' Each technical-data label shows this text unless its model word is read as nonzero.
            StringKacoModelNameText1 = "Inverter Offline"
            StringKacoModelNameText2 = "Inverter Offline"
            StringKacoModelNameText3 = "Inverter Offline"
            StringKacoModelNameText4 = "Inverter Offline"
            StringKacoModelNameText5 = "Inverter Offline"
            ' Set on every call, whatever data was received.
            StringInverterDetectedOnManagedAC = enStringInverterSupport.Powador

            ' Model words are read only from configuration version 26. Below that, the
            ' ActualKacoModel variables are not touched here and keep their earlier values, and
            ' every slot keeps its default caption.
            If InverterConfigurationSettingsVersionNumber >= 26 Then

                ' A network power meter takes over slot 1. Its power, group and energy captions
                ' all become the meter title, and model 1 is forced to zero. As a result, word 19
                ' is ignored and slot 1 does not count toward the capacity check.
                If NetworkPowerMeterExists Then
                    NewKacoText1 = "Network Power"
                    NewKacoGroup1 = NewKacoText1
                    EnergyKacoText1 = NewKacoText1
                    ActualKacoModel1 = 0
                Else
                    'Display Kaco model and OEM on screen #1
                    ActualKacoModel1 = 0 'if UShort variable is not initialized then the hex string is incorrect
                    ' A Nothing array leaves the model at zero, so the slot keeps its offline
                    ' caption.
                    If Not ValueArray Is Nothing Then
                        ActualKacoModel1 = ValueArray(19)
                    End If

                    ' Example: a nonzero word 19 turns "#1" into "#1 (" plus the converted model
                    ' name plus ")", and "Energy #1" gets the same suffix, while the technical
                    ' label shows the bare name.
                    If ActualKacoModel1 > 0 Then
                        StringKacoModelNameText1 = fnConvertKacoModelNumberToString(ActualKacoModel1)
                        NewKacoText1 = NewKacoText1 & " (" & StringKacoModelNameText1 & ")"
                        EnergyKacoText1 = EnergyKacoText1 & " (" & StringKacoModelNameText1 & ")"
                    End If
                End If

                'Display Kaco model and OEM on screen #2
                ActualKacoModel2 = 0 'if UShort variable is not initialized then the hex string is incorrect
                ' Slots 2 to 5 follow the slot 1 pattern with words 20 to 23, without the network
                ' meter case.
                If Not ValueArray Is Nothing Then
                    ActualKacoModel2 = ValueArray(20)
                End If

                If ActualKacoModel2 > 0 Then
                    StringKacoModelNameText2 = fnConvertKacoModelNumberToString(ActualKacoModel2)
                    NewKacoText2 = NewKacoText2 & " (" & StringKacoModelNameText2 & ")"
                    EnergyKacoText2 = EnergyKacoText2 & " (" & StringKacoModelNameText2 & ")"
                End If

                'Display Kaco model and OEM on screen #3
                ActualKacoModel3 = 0 'if UShort variable is not initialized then the hex string is incorrect
                If Not ValueArray Is Nothing Then
                    ActualKacoModel3 = ValueArray(21)
                End If

                If ActualKacoModel3 > 0 Then
                    StringKacoModelNameText3 = fnConvertKacoModelNumberToString(ActualKacoModel3)
                    NewKacoText3 = NewKacoText3 & " (" & StringKacoModelNameText3 & ")"
                    EnergyKacoText3 = EnergyKacoText3 & " (" & StringKacoModelNameText3 & ")"
                End If

                'Display Kaco model and OEM on screen #4
                ActualKacoModel4 = 0 'if UShort variable is not initialized then the hex string is incorrect
                If Not ValueArray Is Nothing Then
                    ActualKacoModel4 = ValueArray(22)
                End If

                If ActualKacoModel4 > 0 Then
                    StringKacoModelNameText4 = fnConvertKacoModelNumberToString(ActualKacoModel4)
                    NewKacoText4 = NewKacoText4 & " (" & StringKacoModelNameText4 & ")"
                    EnergyKacoText4 = EnergyKacoText4 & " (" & StringKacoModelNameText4 & ")"
                End If

                'Display Kaco model and OEM on screen #5
                ActualKacoModel5 = 0 'if UShort variable is not initialized then the hex string is incorrect
                If Not ValueArray Is Nothing Then
                    ActualKacoModel5 = ValueArray(23)
                End If

                If ActualKacoModel5 > 0 Then
                    StringKacoModelNameText5 = fnConvertKacoModelNumberToString(ActualKacoModel5)
                    NewKacoText5 = NewKacoText5 & " (" & StringKacoModelNameText5 & ")"
                    EnergyKacoText5 = EnergyKacoText5 & " (" & StringKacoModelNameText5 & ")"
                End If
            End If

            ' Slot 1 also copies its caption into lblNowAcPowerKaco1_OEM_text, so the stored text
            ' matches the label after a normal refresh. In debug mode the stored text is left
            ' unchanged.
            With .lblNowAcPowerKaco1
                If DisplayControlNameForDebug = False Then
                    lblNowAcPowerKaco1_OEM_text = NewKacoText1
                    .Text = lblNowAcPowerKaco1_OEM_text
                Else
                    .Text = .Name
                End If
            End With

            With .lblNowAcPowerKaco2
                If DisplayControlNameForDebug = False Then
                    .Text = NewKacoText2
                Else
                    .Text = .Name
                End If
            End With

            With .lblNowAcPowerKaco3
                If DisplayControlNameForDebug = False Then
                    .Text = NewKacoText3
                Else
                    .Text = .Name
                End If
            End With

            With .lblNowAcPowerKaco4
                If DisplayControlNameForDebug = False Then
                    .Text = NewKacoText4
                Else
                    .Text = .Name
                End If
            End With

            With .lblNowAcPowerKaco5
                If DisplayControlNameForDebug = False Then
                    .Text = NewKacoText5
                Else
                    .Text = .Name
                End If
            End With

            With .tbNowKacoTotalCapacity
                If DisplayControlNameForDebug = False Then

                    ' Below configuration version 26 the box shows a single space, and
                    ' ActualKacoTotalCapacity keeps its previous value.
                    If InverterConfigurationSettingsVersionNumber >= 26 Then

                        ' True when any of the five model words is nonzero. Model 1 is zero
                        ' when a network power meter exists.
                        AtLeastOneKacoInverterHasModelData = ActualKacoModel1 + ActualKacoModel2 + ActualKacoModel3 + ActualKacoModel4 + ActualKacoModel5 > 0

                        ' Words 24 and 25 are read only when some model is nonzero. Every model
                        ' was reset to zero and set only from ValueArray, so reaching this branch
                        ' also means ValueArray is not Nothing. The stored value and the displayed
                        ' text come from the same converter call, differing only in its third
                        ' argument.
                        If AtLeastOneKacoInverterHasModelData Then
                            ActualKacoTotalCapacity = fnConvert32bitUnsignedValueInkWToString(ValueArray(24), ValueArray(25), False, 2)
                            .Text = fnConvert32bitUnsignedValueInkWToString(ValueArray(24), ValueArray(25), True, 2)
                        Else
                            ' No slot reported a model, so the capacity is cleared and the box
                            ' shows the offline text.
                            ActualKacoTotalCapacity = 0
                            .Text = "Inverter Offline"
                        End If
                    Else
                        .Text = " "
                    End If
                Else
                    ' Debug mode shows the box name even below configuration version 26.
                    .Text = .Name
                End If

            End With

            'update the OEM String Inverter Energy
            With .lblTodayAcEnergyKaco1
                If DisplayControlNameForDebug = False Then
                    ' The slot 1 energy caption is also kept in lblTodayAcEnergyKaco1_OEM_text, in
                    ' the same way as the power caption above.
                    lblTodayAcEnergyKaco1_OEM_text = EnergyKacoText1
                    .Text = lblTodayAcEnergyKaco1_OEM_text
                Else
                    .Text = .Name
                End If
            End With

            With .lblTodayAcEnergyKaco2
                If DisplayControlNameForDebug = False Then
                    .Text = EnergyKacoText2
                Else
                    .Text = .Name
                End If
            End With

            With .lblTodayAcEnergyKaco3
                If DisplayControlNameForDebug = False Then
                    .Text = EnergyKacoText3
                Else
                    .Text = .Name
                End If
            End With

            With .lblTodayAcEnergyKaco4
                If DisplayControlNameForDebug = False Then
                    .Text = EnergyKacoText4
                Else
                    .Text = .Name
                End If
            End With

            With .lblTodayAcEnergyKaco5
                If DisplayControlNameForDebug = False Then
                    .Text = EnergyKacoText5
                Else
                    .Text = .Name
                End If
            End With

            With .lblTechDataKacoModel1
                If DisplayControlNameForDebug = False Then
                    ' The slot 1 group title is only stored in gbkaco_1_OEM_Text here; this
                    ' routine does not write the group box Text itself.
                    gbkaco_1_OEM_Text = NewKacoGroup1
                    .Text = StringKacoModelNameText1
                Else
                    .Text = .Name
                End If
            End With

            With .lblTechDataKacoModel2
                If DisplayControlNameForDebug = False Then
                    .Text = StringKacoModelNameText2
                Else
                    .Text = .Name
                End If
            End With

            With .lblTechDataKacoModel3
                If DisplayControlNameForDebug = False Then
                    .Text = StringKacoModelNameText3
                Else
                    .Text = .Name
                End If
            End With

            With .lblTechDataKacoModel4
                If DisplayControlNameForDebug = False Then
                    .Text = StringKacoModelNameText4
                Else
                    .Text = .Name
                End If
            End With

            With .lblTechDataKacoModel5
                If DisplayControlNameForDebug = False Then
                    .Text = StringKacoModelNameText5
                Else
                    .Text = .Name
                End If
            End With

            With .tbCountryCode
                If DisplayControlNameForDebug = False Then
                    ' The factory-setting fields need memory map version 16 or later and a
                    ' non-Nothing array. Otherwise each box and its label are hidden and blanked.
                    If InvertermInverterMemoryMapVersionNumber >= 16 AndAlso Not ValueArray Is Nothing Then
                        fclsMain.lblCountryCode.Visible = True
                        .Visible = True
                        ' The country code comes from word 6, and its label is made visible along
                        ' with the box.
                        .Text = fnConvertCountryCodeValueToString(ValueArray(6))
                    Else
                        fclsMain.lblCountryCode.Visible = False
                        .Text = " "
                        .Visible = False
                    End If
                Else
                    .Text = .Name
                End If
            End With

            With .tbPowerControlModeEnabled
                If DisplayControlNameForDebug = False Then
                    If InvertermInverterMemoryMapVersionNumber >= 16 AndAlso Not ValueArray Is Nothing Then
                        .Text = fnConvertFactorySettingBooleanValueToString(ValueArray(7))
                        ' The box and its label are shown only when the converter returns exactly
                        ' "Enabled". Any other text still lands in Text but hides both.
                        .Visible = .Text = "Enabled"
                        fclsMain.lblPowerControlModeEnabled.Visible = .Text = "Enabled"
                    Else
                        .Text = " "
                        .Visible = False
                        fclsMain.lblPowerControlModeEnabled.Visible = False
                    End If
                Else
                    .Text = .Name
                End If
            End With

            With .tbDisableSPLINKLoginPassword
                If DisplayControlNameForDebug = False Then
                    If InvertermInverterMemoryMapVersionNumber >= 16 AndAlso Not ValueArray Is Nothing Then
                        Dim SPLINK_Password_Byte As UInt16
                        ' Words 7 and 8 are combined with a bitwise Or, so a bit set in either
                        ' word reaches the converter; for example, 0 and 1 give 1. Word 7 is the
                        ' same word used for power control mode above.
                        SPLINK_Password_Byte = ValueArray(7) Or ValueArray(8)
                        .Text = fnConvertFactorySettingBooleanValueToString(SPLINK_Password_Byte)
                        ' As with power control mode, visibility of the box and its label follows
                        ' whether the converted text is exactly "Enabled".
                        .Visible = .Text = "Enabled"
                        fclsMain.lblDisableSPLINKLoginPassword.Visible = .Text = "Enabled"

                    Else
                        .Visible = False
                        .Text = " "
                        fclsMain.lblDisableSPLINKLoginPassword.Visible = False

                    End If
                Else
                    .Text = .Name
                End If
            End With

            With .tbCpuLoad
                ' Outside debug mode with ValueArray Nothing, neither branch runs, so the CPU load
                ' box keeps its previous text.
                If DisplayControlNameForDebug = True Then
                    .Text = .Name
                ElseIf Not ValueArray Is Nothing Then
                    ' Word 0 is passed to the converter with 1 as its second argument, and a
                    ' percent sign is appended to the result.
                    .Text = fnConvertUnitlessDeciNumberValueToString(ValueArray(0), 1) & "%"

                End If
            End With
        End With

    End Sub

End Module
