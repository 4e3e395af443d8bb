' Builds two read-only text reports from the current state of the form's controls: a formatted
' configuration summary in rtbSummary and a list of next steps in rtbNextAction. Each method
' clears its box first, then appends headings and lines in a fixed order through AddHeading,
' AddText and AddTextWarning, so the text appears in the order of the calls. The methods only read
' checked states, numeric values and label texts, plus form-level values such as MaxACSolar,
' MaxGridKW, Islanding, MaxGeneric and _PER_PHASE. No input control is changed, so either method
' can be called again at any time to rebuild its text from scratch.
Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region " Controls "
#End Region

#Region " Methods "

    ''' <summary>
    ''' Writes the sections in this order: site, model and phase, battery, renewables, application,
    ''' extra options and generator. Most choices are tested with separate If blocks rather than
    ''' ElseIf, so only the radio-group behaviour keeps a section to one line per choice.
    ''' </summary>
    Public Sub PopulateSummaryWithFormat()

        ' Reused as a scratch string, first for the battery type and then for the AC inverter
        ' line, and reset to empty before each use.
        Dim ACManufacturer As String = ""

        ' Clearing first keeps repeated calls from stacking one summary on top of another.
        rtbSummary.ResetText()

        AddHeading(rtbSummary, "Site:", 8.25)
        AddText(rtbSummary, tbSiteName.Text)

        AddHeading(rtbSummary, "Model:", 8.25)
        AddText(rtbSummary, cbInverterModels.Text)

        ' If neither phase radio is checked, no system line is written.
        If rbSingle.Checked Then
            AddText(rtbSummary, rbSingle.Text & " System")
        End If
        If rbMultiPhase.Checked Then
            AddText(rtbSummary, cbMultiPhase.Text & " System")
        End If


        AddHeading(rtbSummary, "Battery Configuration:", 8.25)

        If rbMyGrid.Checked Then
            AddText(rtbSummary, rbMyGrid.Text)
        End If

        If rbCustom.Checked Then
            AddText(rtbSummary, rbCustom.Text)
        End If


        If rbMyGrid.Checked Then

            AddText(rtbSummary, cbMyGridModel.Text)


            ' A count of 1 is not printed; the module count line appears only for 2 or more.
            If nudBatteryCount.Value > 1 Then AddText(rtbSummary, "Number of battery modules: " & nudBatteryCount.Value.ToString)

            ' An empty warning label means there is nothing to warn about, so no warning line is
            ' added.
            If lblMinBatteryWarningBatt.Text <> "" Then AddTextWarning(rtbSummary, lblMinBatteryWarningBatt.Text)

        Else

            ' If no chemistry radio is checked, the string stays empty and an empty line is
            ' written. The midpoint text is appended only after a chemistry has been chosen, e.g.
            ' Lithium with midpoint gives the lithium text, a space, then the checkbox text.
            ACManufacturer = ""
            If rbSealed.Checked Then ACManufacturer = rbSealed.Text
            If rbFlooded.Checked Then ACManufacturer = rbFlooded.Text
            If rbLithium.Checked Then ACManufacturer = rbLithium.Text
            If (rbSealed.Checked Or rbFlooded.Checked Or rbLithium.Checked) And ckBatteryUseMidpoint.Checked Then ACManufacturer = ACManufacturer & " " & ckBatteryUseMidpoint.Text

            AddText(rtbSummary, ACManufacturer)

        End If

        AddText(rtbSummary, lblBatteryCapacity.Text & ": " & nudBattCapacity.Value & " Ah" & " (" & tbBattCapacityKWH.Text & ")")
        ' Rounds the percent to one decimal: the value times 10 goes through Convert.ToInt32,
        ' which rounds halves to even, and is then divided by 10. For example, 33.35 becomes
        ' 333.5, then 334, then 33.4.
        AddText(rtbSummary, lblMaxChargeA.Text & ": " & tbChargeAmps.Text & " (" & (Convert.ToInt32((nudChargePercent.Value * 10)) / 10).ToString & "%)")


        ' Backup power shows only its notice. Off-grid shows the same two SoC values with
        ' generator wording, and every other application uses the label texts.
        If rbBackupPower.Checked Then

            AddText(rtbSummary, lblBackupPowerNotice.Text)

        ElseIf rbOffGrid.Checked Then

            AddText(rtbSummary, "Battery Capacity before generator starts: " & tbSupportCapacity.Text & " (" & nudSupportSoC.Value & "%)")
            AddText(rtbSummary, "Backup Battery Capacity if generator fails to start: " & tbShutdownCapacity.Text & " (" & nudShutdownSoC.Value & "%)")

        Else
            AddText(rtbSummary, lblSupportCapacity.Text & ": " & tbSupportCapacity.Text & " (" & nudSupportSoC.Value & "%)")
            AddText(rtbSummary, lblShutdownCapacity.Text & ": " & tbShutdownCapacity.Text & " (" & nudShutdownSoC.Value & "%)")

        End If


        ' SOURCE OF RENEWABLES
        AddHeading(rtbSummary, "Source of Renewables:", 8.25)

        ' AC MANAGED: DETERMINE MANUFACTURER
        If rbACManaged.Checked Then
            AddText(rtbSummary, rbACManaged.Text)

            ' Reset so the battery text from above does not leak into the inverter line.
            ACManufacturer = ""

            ' If neither ABB model is checked, ModelText stays empty and the line gets two spaces
            ' between the manufacturer and "inverters".
            If rbACAbb.Checked Then
                Dim ModelText As String = ""
                If rbACAbbPvi.Checked Then ModelText = rbACAbbPvi.Text
                If rbACAbbUno.Checked Then ModelText = rbACAbbUno.Text

                ACManufacturer = "Number of " & rbACAbb.Text & " " & ModelText & " inverters"
            End If

            If rbACFronius.Checked Then
                Dim PhaseText As String = ""
                ' The phase word is added only for three-phase AC inverters; single-phase Fronius
                ' gets no phase text.
                If rbACPhaseThree.Checked Then PhaseText = " " & rbACPhaseThree.Text
                ACManufacturer = "Number of " & rbACFronius.Text & PhaseText & " inverters"
            End If

            If rbACKaco.Checked Then ACManufacturer = "Number of " & rbACKaco.Text & " inverters"

            If rbACSelectSun.Checked Then
                ACManufacturer = "Number of " & rbACSelectSun.Text & " inverters"
            End If

            ' A single-phase system shows only the first count.
            If rbSingle.Checked Then ACManufacturer = ACManufacturer & ": " & nudNoKacos.Value
            If rbMultiPhase.Checked And rbACPhaseSingle.Checked Then

                ' Matching is on the exact combo text, including the degree sign, so the combo
                ' items must read exactly like these cases; any other text adds no count. Example:
                ' "Two Phase (120°)" with counts 3 and 2 gives "... (L1, L2): 3, 2".
                Select Case cbMultiPhase.Text

                    Case "Multi Single Phase"

                        ACManufacturer = ACManufacturer & ": " & nudNoKacos.Value

                    Case "Two Phase (120°)"

                        ACManufacturer = ACManufacturer & " (L1, L2): " & nudNoKacos.Value & ", " & nudNoKacosL2.Value

                    Case "Three Phase"

                        ACManufacturer = ACManufacturer & " (L1, L2, L3): " & nudNoKacos.Value & ", " & nudNoKacosL2.Value & ", " & nudNoKacosL3.Value

                    Case "Three Phase + Split"

                        ACManufacturer = ACManufacturer & " (L1, L2, L3, Split): " & nudNoKacos.Value & ", " & nudNoKacosL2.Value & ", " & nudNoKacosL3.Value & ", " & nudNoKacosL4.Value

                    Case "Split Phase (180°)"

                        ACManufacturer = ACManufacturer & " (L1, Split): " & nudNoKacos.Value & ", " & nudNoKacosL4.Value

                End Select

            End If

            ' With three-phase AC inverters on a multiphase system, only the L1 count is shown.
            If rbMultiPhase.Checked And rbACPhaseThree.Checked Then ACManufacturer = ACManufacturer & " on L1: " & nudNoKacos.Value

            AddText(rtbSummary, ACManufacturer)

            ' The Then branch is empty, so the maximum PV output line is written only when the
            ' system is not off-grid.
            If rbOffGrid.Checked Then
            Else
                AddText(rtbSummary, "Maximum PV Inverter output power not to exceed " & MaxACSolar & "kW" & _PER_PHASE & ".")
            End If

            ' The fallback line depends on the manufacturer. For Kaco, the 2014 option chooses
            ' between "set to 0" and "not available".
            If rbACKaco.Checked Then
                If rbACKaco2014.Checked Then
                    AddText(rtbSummary, "Fallback Power must be set to 0 in each Powador inverter.")

                Else
                    AddText(rtbSummary, "Fallback Power is not available.")

                End If
            ElseIf rbACAbb.Checked Then
                AddText(rtbSummary, "Fallback Power is automatically set in ABB Solar inverters.")
            ElseIf rbACFronius.Checked Then
                AddText(rtbSummary, "Fallback Power is automatically set in Fronius inverters.")
            ElseIf rbACSelectSun.Checked Then
                AddText(rtbSummary, "Fallback Power is automatically set in SelectSun inverters.")
            End If

            If rbOffGrid.Checked Then
                AddText(rtbSummary, lblOffGridNotice.Text)
            Else
                AddText(rtbSummary, "When Islanded or Off Grid, solar will be limited to " & Islanding & " kW" & _PER_PHASE & ".")
            End If

            ' The strict greater-than means equal values print no export limit line.
            If MaxACSolar > MaxGridKW Then AddText(rtbSummary, "Export Power will be limited to " & MaxGridKW & " kW" & _PER_PHASE & ".")

        End If
        ' AC GENERIC
        If rbACGeneric.Checked Then
            AddText(rtbSummary, rbACGeneric.Text)
            ' The shown limit is the smaller of the two values, e.g. MaxGeneric 5 and MaxGridKW 3
            ' give "3 kW".
            AddText(rtbSummary, "Maximum PV Inverter output power not to exceed " & Math.Min(MaxGeneric, MaxGridKW).ToString & " kW" & _PER_PHASE & ".")
        End If

        ' DC MANAGED
        If rbDCManaged.Checked Then
            AddText(rtbSummary, rbDCManaged.Text)
            AddText(rtbSummary, "PV in excess of " & MpptExcessDCkW & " kW will not be used.")
            AddText(rtbSummary, lblNoOfMppt.Text & ": " & nudDcMppt.Value)
        End If

        ' DC UNMANAGED
        If rbDC.Checked Then
            AddText(rtbSummary, rbDC.Text)
            AddText(rtbSummary, "Maximum PV array size not to exceed " & MaxDCkW & " kW")
            AddText(rtbSummary, lblDCShuntA.Text & ": " & nudDCShuntAmps.Value & " A")
            AddText(rtbSummary, lblDCShuntV.Text & ": " & nudDCShuntVolts.Value & " mV")
        End If

        ' NO RENEWABLES
        If rbNoRenew.Checked Then
            AddText(rtbSummary, rbNoRenew.Text)
        End If


        AddHeading(rtbSummary, "Unit Application:", 8.25)

        ' SELF CONSUME
        If rbSelfConsume.Checked Then
            AddText(rtbSummary, rbSelfConsume.Text)
            ' "#0.0" always gives one decimal place and at least one integer digit, e.g. 4 becomes
            ' "4.0" and 0.5 becomes "0.5".
            AddText(rtbSummary, lblMaxSupport.Text & ": " & Format(nudMaxSupport.Value, "#0.0") & " kW" & _PER_PHASE)
            ' The appended "s" turns the chosen day into a plural. The time uses the current
            ' culture's short time format.
            AddText(rtbSummary, lblPeriodic.Text & ": " & cbRechargeDay.Text & "s at " & FormatDateTime(dtpRechargeTime.Value, DateFormat.ShortTime))
        End If

        ' BACKUP POWER
        If rbBackupPower.Checked Then
            AddText(rtbSummary, rbBackupPower.Text)
        End If

        ' PEAK DEMAND LIMIT
        If rbPeakDemandLimit.Checked Then
            AddText(rtbSummary, rbPeakDemandLimit.Text)
        End If

        ' OFF GRID
        If rbOffGrid.Checked Then
            AddText(rtbSummary, rbOffGrid.Text)
        End If

        ' ---------==========---------
        ' EXTRA OPTIONS
        AddHeading(rtbSummary, "Extra Options:", 8.25)


        ' EXTERNAL CT
        If chkExtCT.Checked Then
            AddText(rtbSummary, "External CT ratio " & nudExtCTRatio.Value.ToString & " : 5A")
        End If

        ' GENERATOR FAULT GROUND BOX
        If chkGFGB.Checked Then
            AddText(rtbSummary, chkGFGB.Text)
        End If

        ' GRID EXPORT LIMIT
        If chkMaxGrid.Checked Then
            AddText(rtbSummary, lblMaxGrid.Text & ": " & nudMaxGrid.Value & " kW" & _PER_PHASE)
            AddText(rtbSummary, lblMaxGridNotice.Text)
        End If

        ' NO EXTRA OPTIONS
        If Not (chkExtCT.Checked Or chkGFGB.Checked Or chkMaxGrid.Checked) Then
            AddText(rtbSummary, "None")
        End If
        ' ---------==========---------

        ' GENERATOR
        AddHeading(rtbSummary, "Generator:", 8.25)

        ' With no generator, the recommendation text is shown only for off-grid. With a generator
        ' present, it is always shown after the generator line.
        If rbGenNone.Checked Then
            AddText(rtbSummary, "Not present")
            If rbOffGrid.Checked Then
                AddText(rtbSummary, lblGenRecommended.Text)
            End If
        Else
            Dim GeneratorString As String = ""

            ' If neither start mode is checked, the string begins with ", ".
            If rbGenAuto.Checked Then GeneratorString = rbGenAuto.Text
            If rbGenManual.Checked Then GeneratorString = rbGenManual.Text
            GeneratorString = GeneratorString & ", " & nudGenSize.Value & " " & lblGenSizekVA.Text

            AddText(rtbSummary, GeneratorString)
            AddText(rtbSummary, lblGenRecommended.Text)

            If rbGenAuto.Checked Then
                AddText(rtbSummary, "Start at " & nudGenStartSoC.Value.ToString & " % SoC, stop at " & nudGenStopSoC.Value.ToString & "%.")

                ' Lockout details are written only for automatic start, since they sit inside the
                ' rbGenAuto block.
                If chkGenLockout.Checked Then

                    ' "HH:mm" is the 24-hour format with two digits each, e.g. 7:05 PM prints as
                    ' "19:05". Label73's text joins the two times.
                    AddText(rtbSummary, "Lockout: " & Label73.Text & " " & dtpGenLockoutStartHour.Value.ToString("HH:mm") & " and " & dtpGenLockoutStopHour.Value.ToString("HH:mm"))

                    AddText(rtbSummary, "Override lockout if SoC drops to " & nudGenLockoutOverrideStartSoC.Value.ToString & "% SoC. Run until SoC reaches " & nudGenLockoutOverrideStopSoC.Value.ToString & "%.")

                    AddText(rtbSummary, "Override lockout if battery voltage drops to " & nudGen_LowBatteryToStartGenNoLoad.Value.ToString & " V at no load, or " & nudGen_LowBatteryToStartGenFullLoad.Value.ToString & "V at full load.")
                End If
            End If
        End If


    End Sub


    ''' <summary>
    ''' Lists the steps in order: save, connect, assign phases for multiphase only, send the
    ''' configuration, and zero the DC shunt only for unmanaged DC solar.
    ''' </summary>
    Public Sub PopulateNextActionsText()

        Dim ACManufacturer As String = ""

        ' Clearing first keeps repeated calls from appending a second copy of the steps.
        rtbNextAction.ResetText()

        ' SAVE FILE
        AddHeading(rtbNextAction, "Save Site and Configuration:", 8.25)
        AddText(rtbNextAction, "Use the File > Site Information > Save menu (or CTRL-S).")

        ' CONNECT TO INVERTER
        AddHeading(rtbNextAction, "Connect to the inverter:", 8.25)

        ' For a USB configuration only the Connect step is given; otherwise the user is first told
        ' to pick a connection type.
        If rbUSBConfig.Checked Then
            AddText(rtbNextAction, "Click the ""Connect"" button in the Connection Settings tab.")
        Else
            AddText(rtbNextAction, "Use the Connection Settings tab to choose the connection type" & vbNewLine & _
                    "then click the ""Connect"" button.")

        End If

        ' ASSIGN INVERTERS TO POSITIONS IN MULTIPHASE
        If rbMultiPhase.Checked Then
            AddHeading(rtbNextAction, "Assign inverters to their phases positions:", 8.25)
            AddText(rtbNextAction, "If the inverters are not yet assigned, you will be taken to the" & vbNewLine & _
                                   "Multi Inverter Assignments tab." & vbNewLine & vbNewLine & _
                                   "Drag each inverter to their intended position then click ""Save Assignments"".")
        End If


        AddHeading(rtbNextAction, "Send the configuration:", 8.25)
        AddText(rtbNextAction, "Click the ""Configure SP PRO"" button in the Configuration Settings tab.")
        AddText(rtbNextAction, "You will be prompted to enter the Settings Passcode.")
        AddText(rtbNextAction, "")
        AddText(rtbNextAction, "The inverter is not configured until you receive a message that")
        AddText(rtbNextAction, "programming has succeeded.")

        ' Only unmanaged DC solar (rbDC) has its shunt amps and millivolts shown in the summary,
        ' so only it gets the shunt zeroing step.
        If rbDC.Checked Then
            AddHeading(rtbNextAction, "Zero the DC Solar Shunt:", 8.25)
            AddText(rtbNextAction, "Turn off the DC solar circuit breaker so that there is no current flowing" & vbNewLine & _
                   " in the current shunt." & vbNewLine)
            AddText(rtbNextAction, "In Service Settings > Shunts, click the ""Zero Shunt 1"" button.")
        End If


    End Sub


#End Region

End Class
