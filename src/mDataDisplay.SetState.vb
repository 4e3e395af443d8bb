' Sets the main form's menus, reset buttons and data displays to match a state number passed to
' subSetState. The site menu items and the recent-files list are handled first, apart from the
' branch chain, so they follow every call: on for state 6 and off for any other value. Then one
' branch runs: state 3 enables the ten reset buttons, state 6 disables them and blanks the live,
' daily, history, technical, BMS, multi-phase and relay displays, and state 4 first drops queued
' read requests from TXBuffer and then blanks a similar set. Any other value changes only the
' menus. A call that completes ends by asking fclsMain to show or hide its multi-phase selector,
' after the displays have been reset. Option Strict Off lets the file use late binding and
' implicit narrowing conversions without casts.
Option Strict Off
Option Explicit On

Imports System.Management

Partial Module mDataDisplay

    '======================================================================
    '
    ' Description :  Sets the current state of the displayed data and 
    '                fclsMain menus/toolbar buttons
    '
    ' Updates     : 06/02/06    v1.13.0.2   Changed Setstate 4 so that it always sets the controls to disabled.
    '               09/05/06    v1.15.1.1   Added the setting of "Site Open" flag when tabs are closed.
    '               16/06/06    v1.19.1.0   Added the clearing down of the min/max data recorded display.
    '               28/02/07    v1.39.7.0   Added the setting of the monitor input status display.  This is in 
    '                                       addition to the digital inputs obtained from the extended digital 
    '                                       outputs status, or from the Jbus digital inputs.
    '               27/04/07    v1.41.2.0   Changed the number of wires used in generator start control to be only 2 as other
    '                                       connections can be achieved by configurable digital inputs and outputs.
    '                                       Added code to display the 2 existing digital inputs.
    '               19/06/07    v1.42.1.0   Added the clearing of the Accumulated data display for everything except the 
    '                                       DC energy previous totals (Today, Yesterday, Year) since they are in fact
    '                                       PC totals not data part of the Configuration or Logger Data from the 
    '                                       Inverter
    '               18/10/07    v1.44.5.0   Added the Import/Export kWh today values for the Export Control tab
    '               31/10/07    v1.44.8.0   Changed the import and export sources to limit enable/disable flags
    '               02/11/07    v1.44.9.0   Changed the enable/disable options to the table in the Online Status.
    '               16/01/08    v1.48.1.0   Added the display of Smartgen's Remote ON flag
    '               31/01/08    v1.49.8     Added code to set the generator button to the "ON" state and code to set the 
    '                                       generator start reason GXshell ON flag
    '               19/02/08    v1.50.0.2   Really commented out the inputs/outputs extended which do not work as the labels
    '                                       are the wrong way round!  They also have no display controls.
    '                           v1.50.1.0   Added clearing of the InputPowerRequestedPercent control
    '               22/04/08    v1.51.4.0   Added the code to fill the 4 control fields in the ConfigInverterCharger Online table
    '               19/11/08    v1.57.0.14  If the States are other than "4" or "6" don't do the update of the Tech controls
    '                                       because they get cleared when the controls are not visible!
    '               19/11/08    v1.57.1.0   Added clearing of State_6 for the extra fields on the WiringDiagramTab2
    '               11/12/08    v1.58.4.7   Added the int_ExpansionToolLabelState and   private Expansion Label to this function 
    '                                       as this function is called when power is removed from the inverter
    '               16/02/09    v1.60.1.10  LXP changes so when LXP select is not enabled the controls are disabled (changed
    '                                       from hiding them!
    '               13/04/09    v1.60.1.4   Added the clearing of the bulk charge remaining time 
    '               13/07/09    v1.62.5.0   Added service requirement display on the SmartConfig tab Now and Now Tech sub tabs.
    '                                       ServiceCall, ServiceDue and their respective reasons.
    '               20/07/09    v1.63.1.0   Moved the dropout detect from the SmartTrace to SmartConfig
    '               23/09/09    v1.65.3.0   Updated for Large BMS 1.65.0.0 - added GUI on Tech page
    '               01/12/09    v1.65.3.8   Added charge and discharge limits to technical BMS tab
    '               16/12/09    v1.65.3.9   Grey boxes when not connected!
    '               22/01/10    v1.66.2.0   Added display for GXList first temperature (battery temp)
    '               18/02/10    v1.66.4.1   Added clearing of BMS alarm/warning triangles when disconnected
    '               26/06/10    1.71.0.12   Added the clearing down of the BMS Module/Battery data
    '               15/10/10    1.74.08    Added Extra grid protection settings to site parameter tab
    '                           1.74.09     Added clearing of the Min power for starting an inverter charge cycle
    '               02/12/10    1.75.28    Added the Auto equalise enable as a User parameter
    '               01/09/11    1.78.31    Added the extra charge sequence timers - Integral time between charge cycles
    '               17/04/12    10.0.3114.0 Added charger lockout request
    '               25/05/12    10.0.3142.0 Added Tech/Chg/Ov/Ri lines to statusbar
    '               06/04/13    11.3.5497.5 Hide the Country code and PowerControlModeEnabled boxes when not connected
    '               31/05/13    11.3.5547.0 Added disable action on expansion card when disconnected from the inverter
    '               04/11/13    11.6.5881.0 Added the Export on demand target control which will only show when the inverter is connected
    '               11/11/13    11.6.5925.0 Removed the default setting of the min BMS power to 100 temporarily for the BC event
    '               09/12/13    11.8.6001.0 Added the code to clear down the anglecode tab version number controls
    '                                       Added the Grid software version control on the Charger Tab
    '               10/12/13    11.8.6003.0 Add clearing of the inverter service setting version and the overall inverter 
    '                                       memory map version
    '               05/10/14    12.8x.01    Updated for Python BMS - Shows only modules which are present on SCom Network
    '               05/10/14    12.12.23    Added clearing of charge index.
    '               22/05/15    13.11.5     Added clearing of inputs when module status text changed.
    '   "-------------------------------------------------------------------------------------------------------------------"
    Friend Sub subSetState(ByVal state As Byte)

        ' Every member that starts with a dot inside this block resolves against fclsMain, so each
        ' control touched here belongs to that one form. Names with no leading dot, such as
        ' TXBuffer, enFrom, the colour constants, the bitmap and the two BMS helper subs, are
        ' resolved outside the form.
        With fclsMain

            ' This test is separate from the If/ElseIf chain further down, so it runs for every
            ' state value. Only 6 turns the site items and recent-file entries on. Every other
            ' byte, including 3 and 4, turns them off, so moving from state 6 to any other state
            ' greys the site commands at once.
            If (state = 6) Then
                ' Set data menu to post connection

                ' v1.15.1.1
                '-----------
                .mnuSite.Enabled = True

                ' mnuSite is enabled only in this branch, and the Else branch never switches it
                ' back off. Once enabled it stays enabled while only the five items set below are
                ' switched on and off with the state.
                .mnuSiteNew.Enabled = True
                ' The two New items, Open, Save and Save As are enabled as a group. A new site
                ' command added here needs a matching False line in the Else branch, or it would
                ' stay enabled after the state leaves 6.
                .mnuSiteNewEmaxx.Enabled = True
                .mnuSiteOpen.Enabled = True
                .mnuSiteSave.Enabled = True
                .mnuSiteSaveAs.Enabled = True

                ' Activate the MRU manager for the File menu.
                '--------------------------------------------
                .mruManager.EnableMRUItems(True)
            Else
                ' The same five items as the state 6 path, in the same order, so the two lists can
                ' be compared line by line when one of them is changed.
                .mnuSiteNew.Enabled = False
                ' mnuSite itself is deliberately absent from this list; only the items change in
                ' this branch.
                .mnuSiteNewEmaxx.Enabled = False
                .mnuSiteOpen.Enabled = False
                .mnuSiteSave.Enabled = False
                .mnuSiteSaveAs.Enabled = False

                ' Activate the MRU manager for the File menu.
                '--------------------------------------------
                .mruManager.EnableMRUItems(False)
            End If

            ' Set control states on the Display form.  They are only active when in state 3
            '------------------------------------------------------------------------------
            If (state = 3) Then

                ' State 3 is the only value that enables these ten reset buttons. The branch
                ' touches no text box, so whatever values were last written stay on screen while
                ' the buttons are usable.
                .btnResetDCEnergyTotals.Enabled = True
                ' Each reset button is set on its own line with no loop or array, so the three
                ' lists of these buttons (here, state 6 and state 4) must be kept in step by hand.
                .btnResetDCInverterEnergy.Enabled = True
                .btnResetDCShunt1Energy.Enabled = True
                .btnResetDCShunt2Energy.Enabled = True
                .btnResetBattInEnergy.Enabled = True
                .btnResetBattOutEnergy.Enabled = True
                .btnResetACLoadEnergy.Enabled = True
                .btnResetACInputEnergy.Enabled = True
                .btnResetACExportEnergy.Enabled = True
                .btnResetACInputHrs.Enabled = True

            ElseIf (state = 6) Then             'Really connected only

                ' The same ten buttons are disabled here and again in the state 4 branch. A state
                ' value other than 3, 4 or 6 leaves them as they were: a button enabled by state 3
                ' stays enabled if the next call passes, for example, 5.
                .btnResetDCEnergyTotals.Enabled = False
                .btnResetDCInverterEnergy.Enabled = False
                .btnResetDCShunt1Energy.Enabled = False
                .btnResetDCShunt2Energy.Enabled = False
                .btnResetBattInEnergy.Enabled = False
                .btnResetBattOutEnergy.Enabled = False
                .btnResetACLoadEnergy.Enabled = False
                .btnResetACInputEnergy.Enabled = False
                .btnResetACExportEnergy.Enabled = False
                .btnResetACInputHrs.Enabled = False

                'blank all the online status on Now Tab
                '--------------------------------------------
                .tbACInverterPower.Text = " "
                ' Each display is blanked with a single space, not an empty string. A check on
                ' Text for String.Empty or for a length of zero will therefore treat these boxes
                ' as holding one character.
                .tbBatteryVolts.Text = " "


                ' The Now tab boxes are listed here in a different order from the state 4 branch,
                ' and a few are grouped under other headings there. The headings are only
                ' comments, so each line has the same effect wherever it sits.
                .tbACOutStatus.Text = " "
                ' Generator start and running reasons and the service required reason are plain
                ' text boxes. Setting them to a space clears any reason text left from the last
                ' read.
                .tbGeneratorStartReason.Text = " "
                .tbGeneratorRunningReason.Text = " "
                .tbServiceRequiredReason.Text = " "
                .tbBattSocPercent.Text = " "
                .tbDCCurrent.Text = " "
                .tbDCBatteryCurrent.Text = " "
                ' tbTimeFloatAchieved is cleared under the Now heading here but under the Today
                ' heading in state 4. Both branches clear it.
                .tbTimeFloatAchieved.Text = " "
                .tbShunt1Amps.Text = " "
                .tbShunt2Amps.Text = " "
                .tbShunt1Power.Text = " "
                .tbShunt2Power.Text = " "
                .tb5MinBattLoad.Text = " "
                .tb15MinBattLoad.Text = " "
                ' The generator power, its five-minute average, volts, amps and input frequency
                ' are each reset on their own line, so a generator box added to the form needs a
                ' line here and one in state 4.
                .tbACGeneratorPower.Text = " "
                .tbACGeneratorPower5minAvg.Text = " "
                .tbACGeneratorRmsVolts.Text = " "
                .tbACGeneratorRmsAmps.Text = " "
                .tbInputACHz.Text = " "
                .tbMaxAvailableInputkW.Text = " "
                .tbACInverterRmsVolts.Text = " "
                .tbACInverterRmsAmps.Text = " "
                .tbInvFreq.Text = " "
                .tbLoadAcPower.Text = " "
                ' The Kaco boxes on the Now tab are numbered 1 to 5, plus the total, percent,
                ' target power and total capacity. There is no collection behind them, so each box
                ' is named one by one in both blanking branches.
                .tbNowTotalAcPowerKaco.Text = " "
                .tbNowAcPowerKaco1.Text = " "
                .tbNowAcPowerKaco2.Text = " "
                .tbNowAcPowerKaco3.Text = " "
                .tbNowAcPowerKaco4.Text = " "
                .tbNowAcPowerKaco5.Text = " "
                .tbNowPercentKaco.Text = " "
                .tbNowKacoTargetPower.Text = " "
                .tbNowKacoTotalCapacity.Text = " "
                .tbChargeStatusNow.Text = " "
                .tbNetworkPowerMeter.Text = " "
                ' Ten MPPT current boxes and ten MPPT power boxes follow, numbered 1 to 10, then
                ' the MPPT total power and total capacity. Each count is fixed by the number of
                ' named controls.
                .tbNowMpptAmps1.Text = " "
                .tbNowMpptAmps2.Text = " "
                .tbNowMpptAmps3.Text = " "
                .tbNowMpptAmps4.Text = " "
                .tbNowMpptAmps5.Text = " "
                .tbNowMpptAmps6.Text = " "
                .tbNowMpptAmps7.Text = " "
                .tbNowMpptAmps8.Text = " "
                .tbNowMpptAmps9.Text = " "
                .tbNowMpptAmps10.Text = " "
                .tbNowMpptPower1.Text = " "
                .tbNowMpptPower2.Text = " "
                .tbNowMpptPower3.Text = " "
                .tbNowMpptPower4.Text = " "
                .tbNowMpptPower5.Text = " "
                .tbNowMpptPower6.Text = " "
                .tbNowMpptPower7.Text = " "
                .tbNowMpptPower8.Text = " "
                .tbNowMpptPower9.Text = " "
                .tbNowMpptPower10.Text = " "
                .tbNowMpptTotalPower.Text = " "
                .tbNowMpptTotalCapacity.Text = " "

                'blank the Energy today on Today Tab
                '-------------------------------------
                .tbDCkWhInToday.Text = " "
                ' The Today tab block covers the DC in, out and net values for today and each
                ' counter's accumulated figure, then the shunt peaks and the Kaco energy values
                ' for today.
                .tbDCkWhOutToday.Text = " "
                .tbDCkWhNETToday.Text = " "
                .tbInverterDCkWhAcc.Text = " "
                .tbShunt1kWhAcc.Text = " "
                .tbShunt2kWhAcc.Text = " "
                .tbBattInkWhAcc.Text = " "
                .tbBattOutkWhAcc.Text = " "
                .tbBattNetkWh.Text = " "
                .tbFloatHrsAcc.Text = " "
                .tbACLoadkWhAcc.Text = " "
                .tbACInputkWhAcc.Text = " "
                .tbACInputHrsAcc.Text = " "
                .tbInverterRunHrsAcc.Text = " "
                .tbAcExportAccumulatedToday.Text = " "
                ' tbGeneratorStatusFromLed and tbAcSourceStatus are blanked under the Today
                ' heading here, but under the Now heading in state 4.
                .tbGeneratorStatusFromLed.Text = " "
                .tbAcSourceStatus.Text = " "
                .tbShunt1PeakPowerToday.Text = " "
                .tbShunt2PeakPowerToday.Text = " "
                ' The Kaco daily energy boxes again run 1 to 5 with a separate total and a total
                ' peak box, matching the numbering used on the Now tab.
                .tbTodayTotalAcEnergyKaco.Text = " "
                .tbTodayAcEnergyKaco1.Text = " "
                .tbTodayAcEnergyKaco2.Text = " "
                .tbTodayAcEnergyKaco3.Text = " "
                .tbTodayAcEnergyKaco4.Text = " "
                .tbTodayAcEnergyKaco5.Text = " "
                .tbTodayTotalAcPeakKaco.Text = " "



                'blank the History data on the history tab
                '-------------------------------------------
                .tbDCkWhIn.Text = " "
                ' Most history groups that follow clear the same set: previous, 7-day, 30-day,
                ' 365-day and year values with their averages, the resettable value and its
                ' average, a reset-date label and the running total. The groups differ in small
                ' ways, so each one has to be checked on its own when a column is added.
                .tbDCkWhOut.Text = " "
                .tbDCkWhNET.Text = " "
                .lblDCkWhDateofReset.Text = " "
                ' The inverter DC group sets its reset-date label through
                ' lblInverterDCkWhResetableDateofReset, whose name differs from the
                ' lbl...kWhDateofReset pattern the other groups use.
                .tbInverterDCkWhPreviousAcc.Text = " "
                .tbInverterDCkWh7DayAcc.Text = " "
                .tbInverterDCkWh7DayAccAvg.Text = " "
                .tbInverterDCkWh30DayAcc.Text = " "
                .tbInverterDCkWh30DayAccAvg.Text = " "
                .tbInverterDCkWh365DayAcc.Text = " "
                .tbInverterDCkWh365DayAccAvg.Text = " "
                .tbInverterDCkWhYearAcc.Text = " "
                .tbInverterDCkWhYearAccAvg.Text = " "
                .tbInverterDCkWhResetableAcc.Text = " "
                .tbInverterDCkWhResetableAccAvg.Text = " "
                .lblInverterDCkWhResetableDateofReset.Text = " "
                .tbInverterDCkWhTotalAcc.Text = " "

                ' The two shunt groups each add a previous peak power box after the previous
                ' value, an extra member the battery and AC groups do not have.
                .tbShunt1kWhPreviousAcc.Text = " "
                .tbDCShunt1PeakPowerPrevious.Text = " "
                .tbShunt1kWh7DayAcc.Text = " "
                .tbShunt1kWh7DayAccAvg.Text = " "
                .tbShunt1kWh30DayAcc.Text = " "
                .tbShunt1kWh30DayAccAvg.Text = " "
                .tbShunt1kWh365DayAcc.Text = " "
                .tbShunt1kWh365DayAccAvg.Text = " "
                .tbShunt1kWhYearAcc.Text = " "
                .tbShunt1kWhYearAccAvg.Text = " "
                .tbShunt1kWhResetableAcc.Text = " "
                .tbShunt1kWhResetableAccAvg.Text = " "
                .lblShunt1kWhDateofReset.Text = " "
                .tbShunt1kWhTotalAcc.Text = " "

                ' Shunt 2 is a line-for-line copy of the shunt 1 group with 2 in place of 1, so
                ' any change to one group belongs in the other.
                .tbShunt2kWhPreviousAcc.Text = " "
                .tbDCShunt2PeakPowerPrevious.Text = " "
                .tbShunt2kWh7DayAcc.Text = " "
                .tbShunt2kWh7DayAccAvg.Text = " "
                .tbShunt2kWh30DayAcc.Text = " "
                .tbShunt2kWh30DayAccAvg.Text = " "
                .tbShunt2kWh365DayAcc.Text = " "
                .tbShunt2kWh365DayAccAvg.Text = " "
                .tbShunt2kWhYearAcc.Text = " "
                .tbShunt2kWhYearAccAvg.Text = " "
                .tbShunt2kWhResetableAcc.Text = " "
                .tbShunt2kWhResetableAccAvg.Text = " "
                .lblShunt2kWhDateofReset.Text = " "
                .tbShunt2kWhTotalAcc.Text = " "

                ' Battery in and battery out use KWH in capitals in most control names, while the
                ' reset-date labels use kWh. The names must be copied exactly as they stand.
                .tbBattInKWHPreviousAcc.Text = " "
                .tbBattInKWH7DayAcc.Text = " "
                .tbBattInKWH7DayAccAvg.Text = " "
                .tbBattInKWH30DayAcc.Text = " "
                .tbBattInKWH30DayAccAvg.Text = " "
                .tbBattInKWH365DayAcc.Text = " "
                .tbBattInKWH365DayAccAvg.Text = " "
                .tbBattInKWHYearAcc.Text = " "
                .tbBattInKWHYearAccAvg.Text = " "
                .tbBattInKWHResetableAcc.Text = " "
                .tbBattInKWHResetableAccAvg.Text = " "
                .lblBattInkWhDateofReset.Text = " "
                .tbBattInKWHTotalAcc.Text = " "

                .tbBattOutKWHPreviousAcc.Text = " "
                .tbBattOutKWH7DayAcc.Text = " "
                .tbBattOutKWH7DayAccAvg.Text = " "
                .tbBattOutKWH30DayAcc.Text = " "
                .tbBattOutKWH30DayAccAvg.Text = " "
                .tbBattOutKWH365DayAcc.Text = " "
                .tbBattOutKWH365DayAccAvg.Text = " "
                .tbBattOutKWHYearAcc.Text = " "
                .tbBattOutKWHYearAccAvg.Text = " "
                .tbBattOutKWHResetableAcc.Text = " "
                .tbBattOutKWHResetableAccAvg.Text = " "
                .lblBattOutkWhDateofReset.Text = " "
                .tbBattOutKWHTotalAcc.Text = " "

                ' The float-hours group has no resettable value, reset-date label or total. Its
                ' last line clears the previous time float was reached instead.
                .tbFloatHrsPreviousAcc.Text = " "
                .tbFloatHrs7DayAcc.Text = " "
                .tbFloatHrs7DayAccAvg.Text = " "
                .tbFloatHrs30DayAcc.Text = " "
                .tbFloatHrs30DayAccAvg.Text = " "
                .tbFloatHrs365DayAcc.Text = " "
                .tbFloatHrs365DayAccAvg.Text = " "
                .tbFloatHrsYearAcc.Text = " "
                .tbFloatHrsYearAccAvg.Text = " "
                .tbTimeFloatAchievedPrevious.Text = " "

                ' The AC load, AC input and AC export groups share the same set of thirteen lines.
                ' Only the capital letters in the names vary, for example tbACLoadKWH7DayAcc next
                ' to tbACLoadkWh7DayAccAvg.
                .tbACLoadkWhPreviousAcc.Text = " "
                .tbACLoadKWH7DayAcc.Text = " "
                .tbACLoadkWh7DayAccAvg.Text = " "
                .tbACLoadKWH30DayAcc.Text = " "
                .tbACLoadkWh30DayAccAvg.Text = " "
                .tbACLoadKWH365DayAcc.Text = " "
                .tbACLoadKWH365DayAccAvg.Text = " "
                .tbACLoadkWhYearAcc.Text = " "
                .tbACLoadkWhYearAccAvg.Text = " "
                .tbACLoadkWhResetableAcc.Text = " "
                .tbACLoadkWhResetableAccAvg.Text = " "
                .lblACLoadkWhDateofReset.Text = " "
                .tbACLoadKWHTotalAcc.Text = " "

                .tbACInputkWhPrevious.Text = " "
                .tbACInputKWH7DayAcc.Text = " "
                .tbACInputKWH7DayAccAvg.Text = " "
                .tbACInputKWH30DayAcc.Text = " "
                .tbACInputKWH30DayAccAvg.Text = " "
                .tbACInputKWH365DayAcc.Text = " "
                .tbACInputKWH365DayAccAvg.Text = " "
                .tbACInputKWHYearAcc.Text = " "
                .tbACInputkWhYearAccAvg.Text = " "
                .tbACInputKWHResetableAcc.Text = " "
                .tbACInputkWhResetableAccAvg.Text = " "
                .lblACInputkWhDateofReset.Text = " "
                .tbACInputKWHTotalAcc.Text = " "

                .tbACExportkWhPrevious.Text = " "
                .tbACExportkWh7DayAcc.Text = " "
                .tbACExportkWh7DayAccAvg.Text = " "
                .tbACExportkWh30DayAcc.Text = " "
                .tbACExportkWh30DayAccAvg.Text = " "
                .tbACExportkWh365DayAcc.Text = " "
                .tbACExportkWh365DayAccAvg.Text = " "
                .tbACExportkWhYearAcc.Text = " "
                .tbACExportkWhYearAccAvg.Text = " "
                .tbACExportkWhResetableAcc.Text = " "
                .tbACExportkWhResetableAccAvg.Text = " "
                .lblACExportkWhDateofReset.Text = " "
                .tbACExportkWhTotalAcc.Text = " "


                ' The AC input hours group follows the same pattern with Hrs in place of kWh,
                ' including its own reset-date label.
                .tbACInputHrsPreviousAcc.Text = " "
                .tbACInputHrs7DayAcc.Text = " "
                .tbACInputHrs7DayAccAvg.Text = " "
                .tbACInputHrs30DayAcc.Text = " "
                .tbACInputHrs30DayAccAvg.Text = " "
                .tbACInputHrs365DayAcc.Text = " "
                .tbACInputHrs365DayAccAvg.Text = " "
                .tbACInputHrsYearAcc.Text = " "
                .tbACInputHrsYearAccAvg.Text = " "
                .tbACInputHrsResetableAcc.Text = " "
                .tbACInputHrsResetableAccAvg.Text = " "
                .lblACInputHrsDateofReset.Text = " "
                .tbACInputHrsTotalAcc.Text = " "

                ' Eleven year-start labels, numbered 0 to 10, are cleared one by one. Labels are
                ' reset to a space in the same way as the text boxes.
                .lblYearStartingOn0.Text = " "
                .lblYearStartingOn1.Text = " "
                .lblYearStartingOn2.Text = " "
                .lblYearStartingOn3.Text = " "
                .lblYearStartingOn4.Text = " "
                .lblYearStartingOn5.Text = " "
                .lblYearStartingOn6.Text = " "
                .lblYearStartingOn7.Text = " "
                .lblYearStartingOn8.Text = " "
                .lblYearStartingOn9.Text = " "
                .lblYearStartingOn10.Text = " "


                ' The Kaco solar group lists its total before its reset-date label, the reverse of
                ' the other groups. Each line is an independent assignment, so the order has no
                ' effect.
                .tbACSolarKacokWhPrevious.Text = " "
                .tbACSolarKacokWh7DayAcc.Text = " "
                .tbACSolarKacokWh7DayAccAvg.Text = " "
                .tbACSolarKacokWh30DayAcc.Text = " "
                .tbACSolarKacokWh30DayAccAvg.Text = " "
                .tbACSolarKacokWh365DayAcc.Text = " "
                .tbACSolarKacokWh365DayAccAvg.Text = " "
                .tbACSolarKacokWhYearAcc.Text = " "
                .tbACSolarKacokWhYearAccAvg.Text = " "
                .tbACSolarKacokWhResetableAcc.Text = " "
                .tbACSolarKacokWhResetableAccAvg.Text = " "
                .tbACSolarKacokWhTotalAcc.Text = " "
                .lblACSolarKacokWhDateofReset.Text = " "

                'blank the Tech Data tab data
                '-------------------------------
                .tbBatteryCurrent.Text = " "
                ' The Tech Data block mixes battery, DC, build, version, accessory and heatsink
                ' values. Each is a plain text box reset to a space.
                .tbBatterySocTech.Text = " "
                .tbDCVolts.Text = " "
                .tbDCBatteryPower.Text = " "
                .tbVersionNumber.Text = " "
                .tbStringInverterSupport.Text = " "
                .tbBuildDate.Text = " "
                .tbBuildTime.Text = " "
                .tbVersionNumberInRD.Text = " "
                .tbInverterConfigVersion.Text = " "
                .tbInverterMemoryMapVersion.Text = " "
                .tbInverterServiceSettingsVersion.Text = " "
                .tbInverterCommsCardAttached.Text = " "
                .tbGridSoftwareVersion.Text = " "
                .tbAccSerialNumber.Text = " "
                .tbAccRevisionNumber.Text = " "
                .tbAccModStatus.Text = " "
                .tbAccSoftwareVersion.Text = " "
                .tbHeatsinkTemperature.Text = " "


                ' The ten MPPT group boxes are given Colour_DisplayGroupboxBackNormal, so any
                ' background colour set on them is replaced. The state 4 branch assigns
                ' Colour_DisplayTextBackNormal to the same boxes, so changing their normal look
                ' means editing both places.
                .gbTechMppt1.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt2.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt3.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt4.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt5.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt6.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt7.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt8.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt9.BackColor = Colour_DisplayGroupboxBackNormal
                .gbTechMppt10.BackColor = Colour_DisplayGroupboxBackNormal

                ' The MPPT model labels, then the power, amps and volts boxes, each run 1 to 10 in
                ' matching order, so entry n in every list belongs to group box gbTechMpptn.
                .lblTechMpptModel1.Text = " "
                .lblTechMpptModel2.Text = " "
                .lblTechMpptModel3.Text = " "
                .lblTechMpptModel4.Text = " "
                .lblTechMpptModel5.Text = " "
                .lblTechMpptModel6.Text = " "
                .lblTechMpptModel7.Text = " "
                .lblTechMpptModel8.Text = " "
                .lblTechMpptModel9.Text = " "
                .lblTechMpptModel10.Text = " "

                .tbTechMpptPower1.Text = " "
                .tbTechMpptPower2.Text = " "
                .tbTechMpptPower3.Text = " "
                .tbTechMpptPower4.Text = " "
                .tbTechMpptPower5.Text = " "
                .tbTechMpptPower6.Text = " "
                .tbTechMpptPower7.Text = " "
                .tbTechMpptPower8.Text = " "
                .tbTechMpptPower9.Text = " "
                .tbTechMpptPower10.Text = " "


                .tbTechMpptAmps1.Text = " "
                .tbTechMpptAmps2.Text = " "
                .tbTechMpptAmps3.Text = " "
                .tbTechMpptAmps4.Text = " "
                .tbTechMpptAmps5.Text = " "
                .tbTechMpptAmps6.Text = " "
                .tbTechMpptAmps7.Text = " "
                .tbTechMpptAmps8.Text = " "
                .tbTechMpptAmps9.Text = " "
                .tbTechMpptAmps10.Text = " "

                .tbTechMpptVolts1.Text = " "
                .tbTechMpptVolts2.Text = " "
                .tbTechMpptVolts3.Text = " "
                .tbTechMpptVolts4.Text = " "
                .tbTechMpptVolts5.Text = " "
                .tbTechMpptVolts6.Text = " "
                .tbTechMpptVolts7.Text = " "
                .tbTechMpptVolts8.Text = " "
                .tbTechMpptVolts9.Text = " "
                .tbTechMpptVolts10.Text = " "

                'Tech BMS Summary
                .tbTechBmsBatteryCurrent.Text = " "
                ' The Tech BMS summary boxes are reset here. The alarms and warnings boxes follow
                ' under their own headings, and state 4 clears the same nine plus those two in one
                ' block.
                .tbTechBmsChargeILimit.Text = " "
                .tbTechBmsDischargeILimit.Text = " "
                .tbTechBmsBatteryVoltage.Text = " "
                .tbTechBmsChargeVLimit.Text = " "
                .tbTechBmsModel.Text = " "
                .tbTechBmsSoC.Text = " "
                .tbTechBmsSerial.Text = " "
                .tbTechBmsSoH.Text = " "

                'bms selected module data
                .tbTechBmsAlarms.Text = " "

                'bms selected module data
                .tbTechBmsWarnings.Text = " "


                'bms vessels
                '------------
                subUpdateBMS_ModuleSelection_WarningTriangles(0)
                ' The two BMS group box captions are set back to fixed text, so a caption written
                ' while data was shown is replaced. The warning-triangle helper is called with 0
                ' just before this; state 4 does not make that call.
                .gbBmsStatus.Text = "Module Status"
                .gbBmsReadings.Text = "Module Readings"
                ' In this branch each module field is blanked by name. State 4 calls
                ' subSetState_BMS_ModuleStatusAndReadings instead of listing these lines, so the
                ' two paths can drift apart if only one of them is changed.
                .tbBmsModuleType.Text = " "
                .tbBmsModuleSerial.Text = " "
                .tbBmsModuleSoftwareVersion.Text = " "
                .tbBmsModuleHardwareVersion.Text = " "
                .tbBmsModuleHotswap.Text = " "
                .tbBmsModuleFault1.Text = " "
                .tbBmsModuleFault2.Text = " "
                .tbBmsModuleAlarm.Text = " "
                .tbBmsModuleWarning.Text = " "
                .tbBmsModuleFan.Text = " "
                .tbBmsModuleDischarge.Text = " "
                .tbBmsModuleCharge.Text = " "
                .tbBmsModuleDFET.Text = " "
                .tbBmsModuleCFET.Text = " "
                .tbBmsModulePFET.Text = " "
                .tbBmsModuleFaults.Text = " "
                .tbBmsModuleAlarms.Text = " "
                .tbBmsModuleWarnings.Text = " "
                .tbBmsModuleSoC.Text = " "
                .tbBmsModuleSoH.Text = " "
                .tbBmsModuleCurrent.Text = " "
                .tbBmsModuleVoltage.Text = " "
                .tbBmsModuleVoltageCellMin.Text = " "
                .tbBmsModuleVoltageCellMax.Text = " "
                .tbBmsModuleVoltageCellAvg.Text = " "
                ' The cell balance display is emptied with Clear rather than by setting Text. The
                ' DRM display further down is handled the same way.
                .mscBmsModuleCellBalance.Clear()
                ' The charge and discharge limits in watts and amps, then the two module
                ' temperatures and their average, close the module block.
                .tbBmsModuleLimitChargeW.Text = " "
                .tbBmsModuleLimitDischargeW.Text = " "
                .tbBmsModuleLimitChargeI.Text = " "
                .tbBmsModuleLimitDischargeI.Text = " "
                .tbBmsModuleTemp1.Text = " "
                .tbBmsModuleTemp2.Text = " "
                .tbBmsModuleTempAvg.Text = " "


                ' The multi-phase boxes on the Now tab are cleared first, then the totals and the
                ' per-phase boxes.
                .tbMultiBatteryVoltage.Text = " "
                .tbMultiBatterySoC.Text = " "
                .tbMultiBatteryChargerStage.Text = " "
                .tbMultiACSourceStatus.Text = " "
                .tbMultiAcOutStatus.Text = " "


                'Multi Phase Data
                '------------------
                .tbMultiBatteryCurrentTotal.Text = " "
                ' The per-phase sets below all run L1 to L4, four boxes per quantity, each cleared
                ' on its own line.
                .tbMultiDCSolarAmpsTotal.Text = " "
                .tbMultiDCSolarPowerTotal.Text = " "
                .tbMultiLoadPowerTotal.Text = " "
                .tbMultiInvFreq.Text = " "
                .tbMultiACSourcePowerTotal.Text = " "
                .tbMultiInputAcHz.Text = " "
                .tbMultiACInverterPowerTotal.Text = " "

                .tbMultiAcCoupledTotalPowerTotal.Text = " "
                .tbMultiAcCoupledTotalCapacity.Text = " "


                ' Battery current per phase is cleared here in the same pass as the totals; state
                ' 4 clears the same four boxes later, under its charge-current heading.
                .tbMultiBatteryCurrentL1.Text = " "
                .tbMultiBatteryCurrentL2.Text = " "
                .tbMultiBatteryCurrentL3.Text = " "
                .tbMultiBatteryCurrentL4.Text = " "

                .tbMultiDCSolarAmpsL1.Text = " "
                .tbMultiDCSolarAmpsL2.Text = " "
                .tbMultiDCSolarAmpsL3.Text = " "
                .tbMultiDCSolarAmpsL4.Text = " "

                .tbMultiDCSolarPowerL1.Text = " "
                .tbMultiDCSolarPowerL2.Text = " "
                .tbMultiDCSolarPowerL3.Text = " "
                .tbMultiDCSolarPowerL4.Text = " "

                .tbMultiLoadPowerL1.Text = " "
                .tbMultiLoadPowerL2.Text = " "
                .tbMultiLoadPowerL3.Text = " "
                .tbMultiLoadPowerL4.Text = " "

                .tbMultiAcCoupledTotalPowerL1.Text = " "
                .tbMultiAcCoupledTotalPowerL2.Text = " "
                .tbMultiAcCoupledTotalPowerL3.Text = " "
                .tbMultiAcCoupledTotalPowerL4.Text = " "

                .tbMultiAcCoupledPercentL1.Text = " "
                .tbMultiAcCoupledPercentL2.Text = " "
                .tbMultiAcCoupledPercentL3.Text = " "
                .tbMultiAcCoupledPercentL4.Text = " "

                .tbMultiAcCoupledTargetPowerL1.Text = " "
                .tbMultiAcCoupledTargetPowerL2.Text = " "
                .tbMultiAcCoupledTargetPowerL3.Text = " "
                .tbMultiAcCoupledTargetPowerL4.Text = " "

                ' The volts boxes use an underscore before the phase, as in
                ' tbMultiPhaseLoadAcVolts_L1, unlike the other per-phase names.
                .tbMultiPhaseLoadAcVolts_L1.Text = " "
                .tbMultiPhaseLoadAcVolts_L2.Text = " "
                .tbMultiPhaseLoadAcVolts_L3.Text = " "
                .tbMultiPhaseLoadAcVolts_L4.Text = " "

                .tbMultiPhaseAcSourceVolts_L1.Text = " "
                .tbMultiPhaseAcSourceVolts_L2.Text = " "
                .tbMultiPhaseAcSourceVolts_L3.Text = " "
                .tbMultiPhaseAcSourceVolts_L4.Text = " "

                ' The source and inverter power sets mix ACSource and AcSource (and ACInverter and
                ' AcInverter) across phases. The names are used exactly as the form declares them.
                .tbMultiACSourcePowerL1.Text = " "
                .tbMultiAcSourcePowerL2.Text = " "
                .tbMultiAcSourcePowerL3.Text = " "
                .tbMultiAcSourcePowerL4.Text = " "

                .tbMultiACInverterPowerL1.Text = " "
                .tbMultiAcInverterPowerL2.Text = " "
                .tbMultiAcInverterPowerL3.Text = " "
                .tbMultiAcInverterPowerL4.Text = " "


                'Service extended data
                '------------------------
                .tbControlBoardTemperature.Text = " "
                ' The service block clears four temperatures, run hours, fan and capacitor life,
                ' ripple, the tech copy of inverter RMS volts, fan speed and CPU load.
                .tbBatteryTemperature.Text = " "
                .tbTransformerTemperature.Text = " "
                .tbInletAirTemperature.Text = " "

                .tbInverterRunHrsTotalAcc.Text = " "
                .tbFanLife.Text = " "
                .tbCapacitorLifeConsumedFilter.Text = " "
                .tbLoadVoltsHighFrequencyRipple.Text = " "
                .tbACInverterRmsVolts_Tech.Text = " "

                .tbFanSpeed.Text = " "
                .tbCpuLoad.Text = " "
                .tbCapacitorLifeConsumedPM1.Text = " "
                .tbCapacitorLifeConsumedPM2.Text = " "


                ' Service charger extended data
                '--------------------------------
                .tbChargeStatus.Text = " "
                ' The charger block includes tbChargeIndex; state 4 clears the same box among its
                ' tech data lines.
                .tbBatteryMidPoint.Text = " "
                .tbBatteryMidpointError.Text = " "
                .tbDaysSinceEqualise.Text = " "
                .tbDaystoEqualise.Text = " "
                .tbChargeIndex.Text = " "

                .tbBatteryCableLoss.Text = " "
                .tbBatteryCableLossPercent.Text = " "


                ' Inverter General Purpose Digital Outputs
                '--------------------------------------------------
                .tbDigitalOutStatus1.Text = " "
                ' Seven digital output boxes, four digital input boxes and two general purpose
                ' boxes are cleared, each by name.
                .tbDigitalOutStatus2.Text = " "
                .tbDigitalOutStatus3.Text = " "
                .tbDigitalOutStatus4.Text = " "
                .tbDigitalOutStatus5.Text = " "
                .tbDigitalOutStatus6.Text = " "
                .tbDigitalOutStatus7.Text = " "

                ' Inverter General Purpose Digital Inputs
                '--------------------------------------------------
                .tbDigitalInStatus1.Text = " "
                .tbDigitalInStatus2.Text = " "
                .tbDigitalInStatus3.Text = " "
                .tbDigitalInStatus4.Text = " "

                ' Inverter General Purpose Digital Outputs
                '--------------------------------------------------
                .tbGeneralPurpose1.Text = " "
                .tbGeneralPurpose2.Text = " "


                ' Power Factor Control
                '--------------------------------------------------
                .tbInverterACPower.Text = " "
                ' The power factor block clears the inverter real, apparent and reactive power and
                ' power factor, then the AC source real and reactive power.
                .tbInverterApparentPower.Text = " "
                .tbInverterReactivePower.Text = " "
                .tbInverterPowerFactor.Text = " "

                .tbAcSourcePower.Text = " "
                .tbAcSourceReactivePower.Text = " "

                ' Diagrams
                '-----------
                .tbBatteryVolts_InTechTab.Text = " "


                ' SL9134 version strings
                .tbUnitModelNumber.Text = " "
                ' The unit, control board and PM1 and PM2 serial, revision and mod status boxes
                ' are each reset. The same blocks appear again in state 4, with tbVersionNumber
                ' inserted between them.
                .tbUnitModelRatings.Text = " "
                .tbUnitSerialNumber.Text = " "
                .tbUnitRevNumber.Text = " "
                .tbUnitModStatus.Text = " "

                .tbControlPCASerialNumber.Text = " "
                .tbControlPCARevNumber.Text = " "
                .tbControlPCAModStatus.Text = " "

                .tbPM1SerialNumber.Text = " "
                .tbPM1RevNumber.Text = " "
                .tbPM1ModStatus.Text = " "

                .tbPM2SerialNumber.Text = " "
                .tbPM2RevNumber.Text = " "
                .tbPM2ModStatus.Text = " "

                ' SL9132 version/compatibility data
                '------------------------------------------------------------------
                .tbDaysSinceRecharge.Text = " "
                ' Recharge and equalise day counters, target charge volts and current, and the
                ' charger lockout request are reset together here; state 4 clears them among its
                ' tech data lines.
                .tbDaystoRecharge.Text = " "
                .tbTargetChargeVolts.Text = " "
                .tbTargetChargeCurrent.Text = " "
                .tbChargerLockoutRequested.Text = " "

                .tbCountryCode.Text = " "
                ' The country code, power control mode and login password boxes, and their labels,
                ' are hidden only in this branch. The state 4 branch clears their text but
                ' never sets Visible, so any shown state they have is undone only when state 6 is
                ' set.
                .tbCountryCode.Visible = False
                .lblCountryCode.Visible = False

                ' Each of these boxes has its text cleared before it is hidden, so if another path
                ' later makes it visible it starts blank rather than showing the last value.
                .tbPowerControlModeEnabled.Text = " "
                .tbPowerControlModeEnabled.Visible = False
                .lblPowerControlModeEnabled.Visible = False

                ' The login password box and its label are hidden in the same way as the country
                ' code and power control mode pairs.
                .tbDisableSPLINKLoginPassword.Text = " "
                .tbDisableSPLINKLoginPassword.Visible = False
                .lblDisableSPLINKLoginPassword.Visible = False


                ' Tech DRM
                '-------
                .ActiveDrmDisplay.Clear()
                ' After the DRM display is cleared, the export limit, support limit and export
                ' target boxes are reset.
                .tbActiveDrmExportLimit.Text = " "
                .tbActiveDrmSupportLimit.Text = " "
                .tbGenerationManagementExportTarget.Text = " "


                'Kaco data for Tech data tab2
                '----------------------------------
                .tbTechDataEnergyTodayKaco1.Text = " "
                ' Kaco tech data has nine boxes for each of five units: energy today, AC power,
                ' volts and current, DC power, volts and current, temperature and AC power peak.
                ' Each unit's nine lines are in the same order.
                .tbTechDataAcPowerKaco1.Text = " "
                .tbTechDataAcVoltsKaco1.Text = " "
                .tbTechDataAcCurrentKaco1.Text = " "
                .tbTechDataDcPowerKaco1.Text = " "
                .tbTechDataDcVoltsKaco1.Text = " "
                .tbTechDataDcCurrentKaco1.Text = " "
                .tbTechDataTemperatureKaco1.Text = " "
                .tbTechDataAcPowerPeakKaco1.Text = " "

                ' Units 2 to 5 repeat the unit 1 block with only the digit changed, so a new field
                ' added to one unit needs adding to all five, here and in state 4.
                .tbTechDataEnergyTodayKaco2.Text = " "
                .tbTechDataAcPowerKaco2.Text = " "
                .tbTechDataAcVoltsKaco2.Text = " "
                .tbTechDataAcCurrentKaco2.Text = " "
                .tbTechDataDcPowerKaco2.Text = " "
                .tbTechDataDcVoltsKaco2.Text = " "
                .tbTechDataDcCurrentKaco2.Text = " "
                .tbTechDataTemperatureKaco2.Text = " "
                .tbTechDataAcPowerPeakKaco2.Text = " "

                .tbTechDataEnergyTodayKaco3.Text = " "
                .tbTechDataAcPowerKaco3.Text = " "
                .tbTechDataAcVoltsKaco3.Text = " "
                .tbTechDataAcCurrentKaco3.Text = " "
                .tbTechDataDcPowerKaco3.Text = " "
                .tbTechDataDcVoltsKaco3.Text = " "
                .tbTechDataDcCurrentKaco3.Text = " "
                .tbTechDataTemperatureKaco3.Text = " "
                .tbTechDataAcPowerPeakKaco3.Text = " "

                .tbTechDataEnergyTodayKaco4.Text = " "
                .tbTechDataAcPowerKaco4.Text = " "
                .tbTechDataAcVoltsKaco4.Text = " "
                .tbTechDataAcCurrentKaco4.Text = " "
                .tbTechDataDcPowerKaco4.Text = " "
                .tbTechDataDcVoltsKaco4.Text = " "
                .tbTechDataDcCurrentKaco4.Text = " "
                .tbTechDataTemperatureKaco4.Text = " "
                .tbTechDataAcPowerPeakKaco4.Text = " "

                .tbTechDataEnergyTodayKaco5.Text = " "
                .tbTechDataAcPowerKaco5.Text = " "
                .tbTechDataAcVoltsKaco5.Text = " "
                .tbTechDataAcCurrentKaco5.Text = " "
                .tbTechDataDcPowerKaco5.Text = " "
                .tbTechDataDcVoltsKaco5.Text = " "
                .tbTechDataDcCurrentKaco5.Text = " "
                .tbTechDataTemperatureKaco5.Text = " "
                .tbTechDataAcPowerPeakKaco5.Text = " "


                ' SL6520 generator relay status
                '-----------------------------------
                .tbNoOutputAssigned.Text = " "

                ' Relay 1
                .tbRelay1Output.Text = " "

                ' Relay 2
                .tbRelay2Output.Text = " "

                ' Relay 3
                .tbRelay3Output.Text = " "

                ' Relay 4 (Shared with 6501 Buzzer if that card is enabled)
                .tbRelay4Output.Text = " "

                ' Opto input & output
                .tbOpto1Output.Text = " "
                ' Opto outputs 1 to 3, then opto inputs 1 to 3, are each reset; tbOpto4Input is
                ' cleared under the analog heading that follows.
                .tbOpto2Output.Text = " "
                .tbOpto3Output.Text = " "
                .tbOpto1Input.Text = " "
                .tbOpto2Input.Text = " "
                .tbOpto3Input.Text = " "

                ' Analog inputs
                .tbOpto4Input.Text = " "
                ' The two analog input boxes close the relay and I/O block.
                .tbAnalog1Input.Text = " "
                .tbAnalog2Input.Text = " "


                ' Power Plant Controller System Regulation Values
                '------------------------------------------------------------------
                .tbSysRegActiveSchedule.Text = " "
                ' Three of these boxes also have BackColor set to Colour_DisplayTextBackNormal, so
                ' their background returns to the normal colour together with the text. The other
                ' SysReg boxes have only their Text reset.
                .tbSysRegInputPowerLimit.Text = " "
                .tbSysRegInputPowerLimit.BackColor = Colour_DisplayTextBackNormal
                ' The export, charge and support limits, charger status, inverter lockout and
                ' source disconnect status follow, each reset by name.
                .tbSysRegExportPowerLimit.Text = " "
                .tbSysRegChargePowerLimit.Text = " "
                .tbSysRegSupportPowerLimit.Text = " "
                .tbSysRegSupportPowerLimit.BackColor = Colour_DisplayTextBackNormal
                .tbSysRegChargerStatus.Text = " "
                .tbSysRegInverterLockoutStatus.Text = " "
                .tbSysRegSourceDisconnectStatus.Text = " "
                .tbSysRegExportOnDemandTarget.Text = " "
                .tbSysRegExportOnDemandTarget.BackColor = Colour_DisplayTextBackNormal

                ' Disable expansions when not connected to the inverter - V13.11.5547.4
                '------------------------------------------------------------------------
                .picbExpansionCardDisabledFilter.Show()

                ' Bmp from resource file added to pciture box
                .picbExpansionCardDisabledFilter.Image = bmpDisconnectedScreenDisableFilter
            ElseIf state = 4 Then
                'Remove all tx buffers which could possibly be written
                '------------------------------------------------------
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_NowTab)
                ' Each RemoveRequests call takes one enFrom tag. Any tag left out of this list
                ' keeps its queued requests, so a new reader added elsewhere that uses a new tag
                ' needs a line here as well.
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_NowTabNetworkPower)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_Now_Today_Tech_KACOModels)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_NowTab_ServiceRequired)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_TodayTab)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_DCHistoryTab)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_ACHistoryTab)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_YearToDateRollOverDate)

                ' State 6 blanks the same kinds of display without touching TXBuffer. Only state 4
                ' drops queued reads, and it does so before any control is changed.
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_TechDataTab)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_TechDataTab2_Kaco)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_TechDataTab3_Charger)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_TechDataTab4_DRM)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_Now_Tech_MPPT)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_BMS)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_BMS_Module)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_WiringDiagramTab)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_WiringDiagramTab2)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_WiringDiagramTab3)

                ' The four multi-phase tags are removed one by one, matching the four phases used
                ' in the display names.
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_MultiPhase1)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_MultiPhase2)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_MultiPhase3)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_MultiPhase4)

                ' Shunt names, both common scale factor tags, the R and D tab, generator control
                ' and application type are removed too, so no queued read with any of these tags
                ' is left after this branch.
                TXBuffer.RemoveRequests(enFrom.Read_ShuntNames)

                TXBuffer.RemoveRequests(enFrom.Read_CommonScaleFactors)
                TXBuffer.RemoveRequests(enFrom.Read_CommonScaleFactorsWithConfigData)

                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_RAndDOnlyTab)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_GeneratorControl)
                TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_ApplicationType)


                ' The reset buttons are disabled here as in state 6, so leaving state 3 by way of
                ' 4 or 6 greys them.
                .btnResetDCEnergyTotals.Enabled = False
                .btnResetDCInverterEnergy.Enabled = False
                .btnResetDCShunt1Energy.Enabled = False
                .btnResetDCShunt2Energy.Enabled = False
                .btnResetBattInEnergy.Enabled = False
                .btnResetBattOutEnergy.Enabled = False
                .btnResetACLoadEnergy.Enabled = False
                .btnResetACInputEnergy.Enabled = False
                .btnResetACExportEnergy.Enabled = False
                .btnResetACInputHrs.Enabled = False

                'blank all the online status on Now Tab
                '--------------------------------------------
                .tbACOutStatus.Text = " "
                ' The state 4 Now tab list puts the AC source and generator LED status boxes here,
                ' where state 6 clears them with the Today tab.
                .tbAcSourceStatus.Text = " "
                .tbGeneratorStatusFromLed.Text = " "
                .tbGeneratorStartReason.Text = " "
                .tbServiceRequiredReason.Text = " "
                .tbLoadAcPower.Text = " "
                .tbACInverterRmsVolts.Text = " "
                .tbInvFreq.Text = " "
                .tbGeneratorRunningReason.Text = " "
                .tbBattSocPercent.Text = " "
                .tbBatteryVolts.Text = " "
                .tbDCBatteryCurrent.Text = " "
                .tbDCCurrent.Text = " "
                .tbShunt1Amps.Text = " "
                .tbShunt1Power.Text = " "
                .tbShunt2Amps.Text = " "
                .tbShunt2Power.Text = " "
                .tb5MinBattLoad.Text = " "
                .tb15MinBattLoad.Text = " "
                .tbChargeStatusNow.Text = " "
                .tbACGeneratorPower.Text = " "
                .tbACGeneratorPower5minAvg.Text = " "
                .tbACGeneratorRmsVolts.Text = " "
                .tbACGeneratorRmsAmps.Text = " "
                .tbInputACHz.Text = " "
                .tbMaxAvailableInputkW.Text = " "
                .tbNetworkPowerMeter.Text = " "

                ' Inverter power and amps and the Kaco Now boxes follow; the set matches the one
                ' cleared in state 6.
                .tbACInverterPower.Text = " "
                .tbACInverterRmsAmps.Text = " "
                .tbNowTotalAcPowerKaco.Text = " "
                .tbNowAcPowerKaco1.Text = " "
                .tbNowAcPowerKaco2.Text = " "
                .tbNowAcPowerKaco3.Text = " "
                .tbNowAcPowerKaco4.Text = " "
                .tbNowAcPowerKaco5.Text = " "
                .tbNowPercentKaco.Text = " "
                .tbNowKacoTargetPower.Text = " "
                .tbNowKacoTotalCapacity.Text = " "

                ' System Regulation display
                .tbSysRegActiveSchedule.Text = " "
                ' The system regulation boxes are cleared here among the Now tab lines, with the
                ' same three background resets as in state 6.
                .tbSysRegInputPowerLimit.Text = " "
                .tbSysRegInputPowerLimit.BackColor = Colour_DisplayTextBackNormal
                .tbSysRegExportPowerLimit.Text = " "
                .tbSysRegChargePowerLimit.Text = " "
                .tbSysRegSupportPowerLimit.Text = " "
                .tbSysRegSupportPowerLimit.BackColor = Colour_DisplayTextBackNormal
                .tbSysRegChargerStatus.Text = " "
                .tbSysRegInverterLockoutStatus.Text = " "
                .tbSysRegSourceDisconnectStatus.Text = " "
                .tbSysRegExportOnDemandTarget.Text = " "
                .tbSysRegExportOnDemandTarget.BackColor = Colour_DisplayTextBackNormal


                ' The MPPT amps and power boxes, 1 to 10, then the MPPT total power and total
                ' capacity, are cleared here as in state 6.
                .tbNowMpptAmps1.Text = " "
                .tbNowMpptAmps2.Text = " "
                .tbNowMpptAmps3.Text = " "
                .tbNowMpptAmps4.Text = " "
                .tbNowMpptAmps5.Text = " "
                .tbNowMpptAmps6.Text = " "
                .tbNowMpptAmps7.Text = " "
                .tbNowMpptAmps8.Text = " "
                .tbNowMpptAmps9.Text = " "
                .tbNowMpptAmps10.Text = " "

                .tbNowMpptPower1.Text = " "
                .tbNowMpptPower2.Text = " "
                .tbNowMpptPower3.Text = " "
                .tbNowMpptPower4.Text = " "
                .tbNowMpptPower5.Text = " "
                .tbNowMpptPower6.Text = " "
                .tbNowMpptPower7.Text = " "
                .tbNowMpptPower8.Text = " "
                .tbNowMpptPower9.Text = " "
                .tbNowMpptPower10.Text = " "
                .tbNowMpptTotalPower.Text = " "
                .tbNowMpptTotalCapacity.Text = " "

                'blank the Energy today on Today Tab
                '-------------------------------------
                .tbDCkWhInToday.Text = " "
                ' The Today tab list here also carries tbTimeFloatAchieved, which state 6 clears
                ' under the Now heading.
                .tbDCkWhOutToday.Text = " "
                .tbDCkWhNETToday.Text = " "
                .tbInverterDCkWhAcc.Text = " "
                .tbShunt1kWhAcc.Text = " "
                .tbShunt2kWhAcc.Text = " "
                .tbBattInkWhAcc.Text = " "
                .tbBattOutkWhAcc.Text = " "
                .tbBattNetkWh.Text = " "
                .tbFloatHrsAcc.Text = " "
                .tbTimeFloatAchieved.Text = " "
                .tbACLoadkWhAcc.Text = " "
                .tbACInputkWhAcc.Text = " "
                .tbACInputHrsAcc.Text = " "
                .tbInverterRunHrsAcc.Text = " "
                .tbAcExportAccumulatedToday.Text = " "
                .tbShunt1PeakPowerToday.Text = " "
                .tbShunt2PeakPowerToday.Text = " "
                .tbTodayTotalAcEnergyKaco.Text = " "
                .tbTodayAcEnergyKaco1.Text = " "
                .tbTodayAcEnergyKaco2.Text = " "
                .tbTodayAcEnergyKaco3.Text = " "
                .tbTodayAcEnergyKaco4.Text = " "
                .tbTodayAcEnergyKaco5.Text = " "
                .tbTodayTotalAcPeakKaco.Text = " "

                'blank the History data on the history tab
                '-------------------------------------------
                .tbDCkWhIn.Text = " "
                ' The history groups below repeat the state 6 lists for each counter in the same
                ' order.
                .tbDCkWhOut.Text = " "
                .tbDCkWhNET.Text = " "
                .lblDCkWhDateofReset.Text = " "
                .tbInverterDCkWhPreviousAcc.Text = " "
                .tbInverterDCkWh7DayAcc.Text = " "
                .tbInverterDCkWh7DayAccAvg.Text = " "
                .tbInverterDCkWh30DayAcc.Text = " "
                .tbInverterDCkWh30DayAccAvg.Text = " "
                .tbInverterDCkWh365DayAcc.Text = " "
                .tbInverterDCkWh365DayAccAvg.Text = " "
                .tbInverterDCkWhYearAcc.Text = " "
                .tbInverterDCkWhYearAccAvg.Text = " "
                .tbInverterDCkWhResetableAcc.Text = " "
                .tbInverterDCkWhResetableAccAvg.Text = " "
                .lblInverterDCkWhResetableDateofReset.Text = " "
                .tbInverterDCkWhTotalAcc.Text = " "

                .tbShunt1kWhPreviousAcc.Text = " "
                .tbDCShunt1PeakPowerPrevious.Text = " "
                .tbShunt1kWh7DayAcc.Text = " "
                .tbShunt1kWh7DayAccAvg.Text = " "
                .tbShunt1kWh30DayAcc.Text = " "
                .tbShunt1kWh30DayAccAvg.Text = " "
                .tbShunt1kWh365DayAcc.Text = " "
                .tbShunt1kWh365DayAccAvg.Text = " "
                .tbShunt1kWhYearAcc.Text = " "
                .tbShunt1kWhYearAccAvg.Text = " "
                .tbShunt1kWhResetableAcc.Text = " "
                .tbShunt1kWhResetableAccAvg.Text = " "
                .lblShunt1kWhDateofReset.Text = " "
                .tbShunt1kWhTotalAcc.Text = " "

                .tbShunt2kWhPreviousAcc.Text = " "
                .tbDCShunt2PeakPowerPrevious.Text = " "
                .tbShunt2kWh7DayAcc.Text = " "
                .tbShunt2kWh7DayAccAvg.Text = " "
                .tbShunt2kWh30DayAcc.Text = " "
                .tbShunt2kWh30DayAccAvg.Text = " "
                .tbShunt2kWh365DayAcc.Text = " "
                .tbShunt2kWh365DayAccAvg.Text = " "
                .tbShunt2kWhYearAcc.Text = " "
                .tbShunt2kWhYearAccAvg.Text = " "
                .tbShunt2kWhResetableAcc.Text = " "
                .tbShunt2kWhResetableAccAvg.Text = " "
                .lblShunt2kWhDateofReset.Text = " "
                .tbShunt2kWhTotalAcc.Text = " "

                ' The battery in and out groups keep the same KWH and kWh spelling as the state 6
                ' copies.
                .tbBattInKWHPreviousAcc.Text = " "
                .tbBattInKWH7DayAcc.Text = " "
                .tbBattInKWH7DayAccAvg.Text = " "
                .tbBattInKWH30DayAcc.Text = " "
                .tbBattInKWH30DayAccAvg.Text = " "
                .tbBattInKWH365DayAcc.Text = " "
                .tbBattInKWH365DayAccAvg.Text = " "
                .tbBattInKWHYearAcc.Text = " "
                .tbBattInKWHYearAccAvg.Text = " "
                .tbBattInKWHResetableAcc.Text = " "
                .tbBattInKWHResetableAccAvg.Text = " "
                .lblBattInkWhDateofReset.Text = " "
                .tbBattInKWHTotalAcc.Text = " "

                .tbBattOutKWHPreviousAcc.Text = " "
                .tbBattOutKWH7DayAcc.Text = " "
                .tbBattOutKWH7DayAccAvg.Text = " "
                .tbBattOutKWH30DayAcc.Text = " "
                .tbBattOutKWH30DayAccAvg.Text = " "
                .tbBattOutKWH365DayAcc.Text = " "
                .tbBattOutKWH365DayAccAvg.Text = " "
                .tbBattOutKWHYearAcc.Text = " "
                .tbBattOutKWHYearAccAvg.Text = " "
                .tbBattOutKWHResetableAcc.Text = " "
                .tbBattOutKWHResetableAccAvg.Text = " "
                .lblBattOutkWhDateofReset.Text = " "
                .tbBattOutKWHTotalAcc.Text = " "

                .tbFloatHrsPreviousAcc.Text = " "
                .tbFloatHrs7DayAcc.Text = " "
                .tbFloatHrs7DayAccAvg.Text = " "
                .tbFloatHrs30DayAcc.Text = " "
                .tbFloatHrs30DayAccAvg.Text = " "
                .tbFloatHrs365DayAcc.Text = " "
                .tbFloatHrs365DayAccAvg.Text = " "
                .tbFloatHrsYearAcc.Text = " "
                .tbFloatHrsYearAccAvg.Text = " "
                .tbTimeFloatAchievedPrevious.Text = " "

                .tbACLoadkWhPreviousAcc.Text = " "
                .tbACLoadKWH7DayAcc.Text = " "
                .tbACLoadkWh7DayAccAvg.Text = " "
                .tbACLoadKWH30DayAcc.Text = " "
                .tbACLoadkWh30DayAccAvg.Text = " "
                .tbACLoadKWH365DayAcc.Text = " "
                .tbACLoadKWH365DayAccAvg.Text = " "
                .tbACLoadkWhYearAcc.Text = " "
                .tbACLoadkWhYearAccAvg.Text = " "
                .tbACLoadkWhResetableAcc.Text = " "
                .tbACLoadkWhResetableAccAvg.Text = " "
                .lblACLoadkWhDateofReset.Text = " "
                .tbACLoadKWHTotalAcc.Text = " "

                .tbACInputkWhPrevious.Text = " "
                .tbACInputKWH7DayAcc.Text = " "
                .tbACInputKWH7DayAccAvg.Text = " "
                .tbACInputKWH30DayAcc.Text = " "
                .tbACInputKWH30DayAccAvg.Text = " "
                .tbACInputKWH365DayAcc.Text = " "
                .tbACInputKWH365DayAccAvg.Text = " "
                .tbACInputKWHYearAcc.Text = " "
                .tbACInputkWhYearAccAvg.Text = " "
                .tbACInputKWHResetableAcc.Text = " "
                .tbACInputkWhResetableAccAvg.Text = " "
                .lblACInputkWhDateofReset.Text = " "
                .tbACInputKWHTotalAcc.Text = " "


                ' The AC export group is reset as in state 6.
                .tbACExportkWhPrevious.Text = " "
                .tbACExportkWh7DayAcc.Text = " "
                .tbACExportkWh7DayAccAvg.Text = " "
                .tbACExportkWh30DayAcc.Text = " "
                .tbACExportkWh30DayAccAvg.Text = " "
                .tbACExportkWh365DayAcc.Text = " "
                .tbACExportkWh365DayAccAvg.Text = " "
                .tbACExportkWhYearAcc.Text = " "
                .tbACExportkWhYearAccAvg.Text = " "
                .tbACExportkWhResetableAcc.Text = " "
                .tbACExportkWhResetableAccAvg.Text = " "
                .lblACExportkWhDateofReset.Text = " "
                .tbACExportkWhTotalAcc.Text = " "


                .tbACInputHrsPreviousAcc.Text = " "
                .tbACInputHrs7DayAcc.Text = " "
                .tbACInputHrs7DayAccAvg.Text = " "
                .tbACInputHrs30DayAcc.Text = " "
                .tbACInputHrs30DayAccAvg.Text = " "
                .tbACInputHrs365DayAcc.Text = " "
                .tbACInputHrs365DayAccAvg.Text = " "
                .tbACInputHrsYearAcc.Text = " "
                .tbACInputHrsYearAccAvg.Text = " "
                .tbACInputHrsResetableAcc.Text = " "
                .tbACInputHrsResetableAccAvg.Text = " "
                .lblACInputHrsDateofReset.Text = " "
                .tbACInputHrsTotalAcc.Text = " "

                ' The eleven year-start labels, 0 to 10, are cleared here as well.
                .lblYearStartingOn0.Text = " "
                .lblYearStartingOn1.Text = " "
                .lblYearStartingOn2.Text = " "
                .lblYearStartingOn3.Text = " "
                .lblYearStartingOn4.Text = " "
                .lblYearStartingOn5.Text = " "
                .lblYearStartingOn6.Text = " "
                .lblYearStartingOn7.Text = " "
                .lblYearStartingOn8.Text = " "
                .lblYearStartingOn9.Text = " "
                .lblYearStartingOn10.Text = " "


                ' The Kaco solar history group again ends with its total and then its reset-date
                ' label.
                .tbACSolarKacokWhPrevious.Text = " "
                .tbACSolarKacokWh7DayAcc.Text = " "
                .tbACSolarKacokWh7DayAccAvg.Text = " "
                .tbACSolarKacokWh30DayAcc.Text = " "
                .tbACSolarKacokWh30DayAccAvg.Text = " "
                .tbACSolarKacokWh365DayAcc.Text = " "
                .tbACSolarKacokWh365DayAccAvg.Text = " "
                .tbACSolarKacokWhYearAcc.Text = " "
                .tbACSolarKacokWhYearAccAvg.Text = " "
                .tbACSolarKacokWhResetableAcc.Text = " "
                .tbACSolarKacokWhResetableAccAvg.Text = " "
                .tbACSolarKacokWhTotalAcc.Text = " "
                .lblACSolarKacokWhDateofReset.Text = " "

                'blank the Tech Data tab data
                '-------------------------------
                .tbBatteryCurrent.Text = " "
                ' tbBatteryVolts_InTechTab is cleared under the Tech heading here; state 6 clears
                ' it under the Diagrams heading.
                .tbBatteryVolts_InTechTab.Text = " "
                .tbDCVolts.Text = " "

                ' The midpoint, state of charge, charger, cable loss and day counter boxes are
                ' cleared here among the Tech lines; state 6 spreads them over its charger and
                ' version blocks.
                .tbBatteryMidPoint.Text = " "
                .tbBatteryMidpointError.Text = " "
                .tbBatterySocTech.Text = " "

                .tbChargerLockoutRequested.Text = " "
                .tbChargeIndex.Text = " "
                .tbChargeStatus.Text = " "
                .tbTargetChargeCurrent.Text = " "
                .tbTargetChargeVolts.Text = " "

                .tbDCBatteryPower.Text = " "
                .tbBatteryCableLoss.Text = " "
                .tbBatteryCableLossPercent.Text = " "

                .tbDaystoRecharge.Text = " "
                .tbDaysSinceRecharge.Text = " "
                .tbDaystoEqualise.Text = " "
                .tbDaysSinceEqualise.Text = " "

                'Remove cells coloured backgrounds from all Mppt group boxes
                .gbTechMppt1.BackColor = Colour_DisplayTextBackNormal
                ' These ten group boxes get Colour_DisplayTextBackNormal; the state 6 branch uses
                ' Colour_DisplayGroupboxBackNormal for the same boxes.
                .gbTechMppt2.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt3.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt4.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt5.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt6.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt7.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt8.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt9.BackColor = Colour_DisplayTextBackNormal
                .gbTechMppt10.BackColor = Colour_DisplayTextBackNormal

                'blank the Tech Data tab data
                '-------------------------------
                .lblTechMpptModel1.Text = " "
                ' The model labels and the power, amps and volts boxes for MPPT 1 to 10 are
                ' cleared here as in state 6.
                .lblTechMpptModel2.Text = " "
                .lblTechMpptModel3.Text = " "
                .lblTechMpptModel4.Text = " "
                .lblTechMpptModel5.Text = " "
                .lblTechMpptModel6.Text = " "
                .lblTechMpptModel7.Text = " "
                .lblTechMpptModel8.Text = " "
                .lblTechMpptModel9.Text = " "
                .lblTechMpptModel10.Text = " "


                .tbTechMpptPower1.Text = " "
                .tbTechMpptPower2.Text = " "
                .tbTechMpptPower3.Text = " "
                .tbTechMpptPower4.Text = " "
                .tbTechMpptPower5.Text = " "
                .tbTechMpptPower6.Text = " "
                .tbTechMpptPower7.Text = " "
                .tbTechMpptPower8.Text = " "
                .tbTechMpptPower9.Text = " "
                .tbTechMpptPower10.Text = " "

                .tbTechMpptAmps1.Text = " "
                .tbTechMpptAmps2.Text = " "
                .tbTechMpptAmps3.Text = " "
                .tbTechMpptAmps4.Text = " "
                .tbTechMpptAmps5.Text = " "
                .tbTechMpptAmps6.Text = " "
                .tbTechMpptAmps7.Text = " "
                .tbTechMpptAmps8.Text = " "
                .tbTechMpptAmps9.Text = " "
                .tbTechMpptAmps10.Text = " "

                .tbTechMpptVolts1.Text = " "
                .tbTechMpptVolts2.Text = " "
                .tbTechMpptVolts3.Text = " "
                .tbTechMpptVolts4.Text = " "
                .tbTechMpptVolts5.Text = " "
                .tbTechMpptVolts6.Text = " "
                .tbTechMpptVolts7.Text = " "
                .tbTechMpptVolts8.Text = " "
                .tbTechMpptVolts9.Text = " "
                .tbTechMpptVolts10.Text = " "

                'Tech BMS Summary
                .tbTechBmsBatteryCurrent.Text = " "
                ' The Tech BMS summary, alarms and warnings boxes are all cleared together here.
                .tbTechBmsChargeILimit.Text = " "
                .tbTechBmsDischargeILimit.Text = " "
                .tbTechBmsBatteryVoltage.Text = " "
                .tbTechBmsChargeVLimit.Text = " "
                .tbTechBmsModel.Text = " "
                .tbTechBmsSoC.Text = " "
                .tbTechBmsSerial.Text = " "
                .tbTechBmsSoH.Text = " "
                .tbTechBmsAlarms.Text = " "
                .tbTechBmsWarnings.Text = " "

                'bms vessels
                '------------
                .gbBmsStatus.Text = "Module Status"
                .gbBmsReadings.Text = "Module Readings"
                ' The module status and readings boxes, which state 6 lists one by one, are handed
                ' to this helper. This branch calls it after the captions are reset and does not
                ' call subUpdateBMS_ModuleSelection_WarningTriangles or clear
                ' mscBmsModuleCellBalance.
                subSetState_BMS_ModuleStatusAndReadings()

                'Set multiphase data on Now tab
                '-----------------------------------
                .tbMultiBatteryVoltage.Text = " "
                ' The Now tab multi-phase boxes are cleared here. Several of them are set to a
                ' space again further down under other headings, and the repeat leaves the same
                ' value.
                .tbMultiBatterySoC.Text = " "
                .tbMultiBatteryChargerStage.Text = " "
                .tbMultiACSourceStatus.Text = " "
                .tbMultiAcOutStatus.Text = " "

                'Set Multi phase data on Energy tab
                '-----------------------------------
                .tbMultiBatteryCurrentTotal.Text = " "
                ' The totals below include battery current, load, source and inverter power. Each
                ' of these is cleared again with its per-phase boxes further down.
                .tbMultiDCSolarAmpsTotal.Text = " "
                .tbMultiDCSolarPowerTotal.Text = " "
                .tbMultiLoadPowerTotal.Text = " "
                .tbMultiInvFreq.Text = " "
                .tbMultiACSourcePowerTotal.Text = " "
                .tbMultiInputAcHz.Text = " "
                .tbMultiACInverterPowerTotal.Text = " "


                .tbMultiAcCoupledTotalPowerTotal.Text = " "
                .tbMultiAcCoupledTotalCapacity.Text = " "


                ' The DC solar amps and power and the AC-coupled power, percent and target are
                ' cleared L1 to L4 here. The other per-phase groups follow under their own
                ' headings.
                .tbMultiDCSolarAmpsL1.Text = " "
                .tbMultiDCSolarAmpsL2.Text = " "
                .tbMultiDCSolarAmpsL3.Text = " "
                .tbMultiDCSolarAmpsL4.Text = " "

                .tbMultiDCSolarPowerL1.Text = " "
                .tbMultiDCSolarPowerL2.Text = " "
                .tbMultiDCSolarPowerL3.Text = " "
                .tbMultiDCSolarPowerL4.Text = " "

                .tbMultiAcCoupledTotalPowerL1.Text = " "
                .tbMultiAcCoupledTotalPowerL2.Text = " "
                .tbMultiAcCoupledTotalPowerL3.Text = " "
                .tbMultiAcCoupledTotalPowerL4.Text = " "

                .tbMultiAcCoupledPercentL1.Text = " "
                .tbMultiAcCoupledPercentL2.Text = " "
                .tbMultiAcCoupledPercentL3.Text = " "
                .tbMultiAcCoupledPercentL4.Text = " "

                .tbMultiAcCoupledTargetPowerL1.Text = " "
                .tbMultiAcCoupledTargetPowerL2.Text = " "
                .tbMultiAcCoupledTargetPowerL3.Text = " "
                .tbMultiAcCoupledTargetPowerL4.Text = " "

                'Set Batt voltage Multi phase data on Battery tab
                '---------------------------------------------------
                .tbMultiBatteryChargerStage.Text = " "
                ' These two boxes were already set to a space in the Now tab block above.
                .tbMultiBatterySoC.Text = " "


                .tbMultiPhaseLoadAcVolts_L1.Text = " "
                .tbMultiPhaseLoadAcVolts_L2.Text = " "
                .tbMultiPhaseLoadAcVolts_L3.Text = " "
                .tbMultiPhaseLoadAcVolts_L4.Text = " "

                .tbMultiPhaseAcSourceVolts_L1.Text = " "
                .tbMultiPhaseAcSourceVolts_L2.Text = " "
                .tbMultiPhaseAcSourceVolts_L3.Text = " "
                .tbMultiPhaseAcSourceVolts_L4.Text = " "

                'Set After Voltage Sense multiphase data on Energy Tab
                '--------------------------------------------------------
                .tbMultiBatteryVoltage.Text = " "

                ' Set Total Charge Current L1,L2,L3 and L4 from Multi Phase Data
                '----------------------------------------------------------------
                .tbMultiBatteryCurrentTotal.Text = " "
                ' The battery current total is cleared again here with its four phase boxes; the
                ' total was also cleared in the Energy tab block above.
                .tbMultiBatteryCurrentL1.Text = " "
                .tbMultiBatteryCurrentL2.Text = " "
                .tbMultiBatteryCurrentL3.Text = " "
                .tbMultiBatteryCurrentL4.Text = " "

                ' Set Total LoadPower L1,L2,L3 and L4 from Multi Phase Data
                '-----------------------------------------------------------------
                .tbMultiLoadPowerTotal.Text = " "
                ' The load power total is repeated from above and followed by its phase boxes, L1
                ' to L4.
                .tbMultiLoadPowerL1.Text = " "
                .tbMultiLoadPowerL2.Text = " "
                .tbMultiLoadPowerL3.Text = " "
                .tbMultiLoadPowerL4.Text = " "


                ' Set Total AC Source Power L1,L2,L3 and L4 from Multi Phase Data
                '-----------------------------------------------------------------
                .tbMultiACSourcePowerTotal.Text = " "
                ' The AC source power total and its phase boxes keep the mixed ACSource and
                ' AcSource spelling used in state 6.
                .tbMultiACSourcePowerL1.Text = " "
                .tbMultiAcSourcePowerL2.Text = " "
                .tbMultiAcSourcePowerL3.Text = " "
                .tbMultiAcSourcePowerL4.Text = " "

                ' Set Total Inv Power L1,L2,L3 and L4 from Multi Phase Data
                '-----------------------------------------------------------------
                .tbMultiACInverterPowerTotal.Text = " "
                ' The inverter power total and its phase boxes are cleared next.
                .tbMultiACInverterPowerL1.Text = " "
                .tbMultiAcInverterPowerL2.Text = " "
                .tbMultiAcInverterPowerL3.Text = " "
                .tbMultiAcInverterPowerL4.Text = " "

                'Tech Power factor data
                '----------------------------------------------------------------
                .tbInverterACPower.Text = " "
                ' The same six power factor boxes as in state 6, in a different order.
                .tbInverterReactivePower.Text = " "
                .tbInverterApparentPower.Text = " "
                .tbInverterPowerFactor.Text = " "

                .tbAcSourcePower.Text = " "
                .tbAcSourceReactivePower.Text = " "

                'Temperature data
                '-----------------------------------
                .tbTransformerTemperature.Text = " "
                ' The temperature block includes the heatsink reading, which state 6 clears in its
                ' Tech Data block.
                .tbHeatsinkTemperature.Text = " "
                .tbControlBoardTemperature.Text = " "
                .tbInletAirTemperature.Text = " "

                .tbBatteryTemperature.Text = " "

                ' Fan speed and CPU load are cleared here beside the temperatures.
                .tbFanSpeed.Text = " "
                .tbCpuLoad.Text = " "


                ' Inverter General Purpose Digital Inputs
                '--------------------------------------------------
                .tbDigitalInStatus1.Text = " "
                ' The digital inputs come first in this branch, then the general purpose boxes,
                ' then the seven outputs; state 6 clears the outputs first.
                .tbDigitalInStatus2.Text = " "
                .tbDigitalInStatus3.Text = " "
                .tbDigitalInStatus4.Text = " "

                ' Inverter General Purpose Digital Outputs
                '--------------------------------------------------
                .tbGeneralPurpose1.Text = " "
                .tbGeneralPurpose2.Text = " "


                ' Inverter General Purpose Digital Outputs
                '--------------------------------------------------
                .tbDigitalOutStatus1.Text = " "
                .tbDigitalOutStatus2.Text = " "
                .tbDigitalOutStatus3.Text = " "
                .tbDigitalOutStatus4.Text = " "
                .tbDigitalOutStatus5.Text = " "
                .tbDigitalOutStatus6.Text = " "
                .tbDigitalOutStatus7.Text = " "

                ' SL9134 version strings
                .tbUnitModelNumber.Text = " "
                ' The unit identity strings, then tbVersionNumber, then the control board and PM1
                ' and PM2 identity strings are cleared.
                .tbUnitModelRatings.Text = " "
                .tbUnitSerialNumber.Text = " "
                .tbUnitRevNumber.Text = " "
                .tbUnitModStatus.Text = " "

                .tbVersionNumber.Text = " "

                .tbControlPCASerialNumber.Text = " "
                .tbControlPCARevNumber.Text = " "
                .tbControlPCAModStatus.Text = " "

                .tbPM1SerialNumber.Text = " "
                .tbPM1RevNumber.Text = " "
                .tbPM1ModStatus.Text = " "

                .tbPM2SerialNumber.Text = " "
                .tbPM2RevNumber.Text = " "
                .tbPM2ModStatus.Text = " "


                ' String inverter support, grid software version and the four accessory boxes
                ' follow.
                .tbStringInverterSupport.Text = " "

                .tbGridSoftwareVersion.Text = " "
                .tbAccSerialNumber.Text = " "
                .tbAccRevisionNumber.Text = " "
                .tbAccModStatus.Text = " "
                .tbAccSoftwareVersion.Text = " "

                .tbCountryCode.Text = " "

                .tbPowerControlModeEnabled.Text = " "
                .tbDisableSPLINKLoginPassword.Text = " "

                ' Capacitor and fan life, ripple, the tech copy of inverter RMS volts and total
                ' run hours are cleared as in state 6's service block.
                .tbCapacitorLifeConsumedPM1.Text = " "
                .tbCapacitorLifeConsumedPM2.Text = " "
                .tbFanLife.Text = " "
                .tbCapacitorLifeConsumedFilter.Text = " "
                .tbLoadVoltsHighFrequencyRipple.Text = " "
                .tbACInverterRmsVolts_Tech.Text = " "
                .tbInverterRunHrsTotalAcc.Text = " "

                'Tech DRM
                '---------
                .ActiveDrmDisplay.Clear()
                ' The DRM display is cleared before its limit and target boxes, the same order as
                ' in state 6.
                .tbActiveDrmExportLimit.Text = " "
                .tbActiveDrmSupportLimit.Text = " "
                .tbGenerationManagementExportTarget.Text = " "

                'Kaco data for Tech data tab2
                '----------------------------------
                .tbTechDataEnergyTodayKaco1.Text = " "
                ' The Kaco tech data blocks for units 1 to 5, nine boxes each, match the state 6
                ' lists.
                .tbTechDataAcPowerKaco1.Text = " "
                .tbTechDataAcVoltsKaco1.Text = " "
                .tbTechDataAcCurrentKaco1.Text = " "
                .tbTechDataDcPowerKaco1.Text = " "
                .tbTechDataDcVoltsKaco1.Text = " "
                .tbTechDataDcCurrentKaco1.Text = " "
                .tbTechDataTemperatureKaco1.Text = " "
                .tbTechDataAcPowerPeakKaco1.Text = " "

                .tbTechDataEnergyTodayKaco2.Text = " "
                .tbTechDataAcPowerKaco2.Text = " "
                .tbTechDataAcVoltsKaco2.Text = " "
                .tbTechDataAcCurrentKaco2.Text = " "
                .tbTechDataDcPowerKaco2.Text = " "
                .tbTechDataDcVoltsKaco2.Text = " "
                .tbTechDataDcCurrentKaco2.Text = " "
                .tbTechDataTemperatureKaco2.Text = " "
                .tbTechDataAcPowerPeakKaco2.Text = " "

                .tbTechDataEnergyTodayKaco3.Text = " "
                .tbTechDataAcPowerKaco3.Text = " "
                .tbTechDataAcVoltsKaco3.Text = " "
                .tbTechDataAcCurrentKaco3.Text = " "
                .tbTechDataDcPowerKaco3.Text = " "
                .tbTechDataDcVoltsKaco3.Text = " "
                .tbTechDataDcCurrentKaco3.Text = " "
                .tbTechDataTemperatureKaco3.Text = " "
                .tbTechDataAcPowerPeakKaco3.Text = " "

                .tbTechDataEnergyTodayKaco4.Text = " "
                .tbTechDataAcPowerKaco4.Text = " "
                .tbTechDataAcVoltsKaco4.Text = " "
                .tbTechDataAcCurrentKaco4.Text = " "
                .tbTechDataDcPowerKaco4.Text = " "
                .tbTechDataDcVoltsKaco4.Text = " "
                .tbTechDataDcCurrentKaco4.Text = " "
                .tbTechDataTemperatureKaco4.Text = " "
                .tbTechDataAcPowerPeakKaco4.Text = " "

                .tbTechDataEnergyTodayKaco5.Text = " "
                .tbTechDataAcPowerKaco5.Text = " "
                .tbTechDataAcVoltsKaco5.Text = " "
                .tbTechDataAcCurrentKaco5.Text = " "
                .tbTechDataDcPowerKaco5.Text = " "
                .tbTechDataDcVoltsKaco5.Text = " "
                .tbTechDataDcCurrentKaco5.Text = " "
                .tbTechDataTemperatureKaco5.Text = " "
                .tbTechDataAcPowerPeakKaco5.Text = " "

                ' SL6520 generator relay status
                '-----------------------------------
                .tbNoOutputAssigned.Text = " "

                ' Relay 1
                .tbRelay1Output.Text = " "

                ' Relay 2
                .tbRelay2Output.Text = " "

                ' Relay 3
                .tbRelay3Output.Text = " "

                ' Relay 4 (Shared with 6501 Buzzer if that card is enabled)
                .tbRelay4Output.Text = " "

                ' Opto input & output
                .tbOpto1Output.Text = " "
                ' Opto outputs and inputs 1 to 3, then the opto 4 and analog inputs, are cleared
                ' as in state 6.
                .tbOpto2Output.Text = " "
                .tbOpto3Output.Text = " "
                .tbOpto1Input.Text = " "
                .tbOpto2Input.Text = " "
                .tbOpto3Input.Text = " "

                ' Analog inputs
                .tbOpto4Input.Text = " "
                .tbAnalog1Input.Text = " "
                .tbAnalog2Input.Text = " "

                ' Service Extended data
                .tbBuildDate.Text = " "
                ' Build date and time and the version boxes are cleared last in this branch; state
                ' 6 clears them in its Tech Data block.
                .tbBuildTime.Text = " "

                .tbInverterConfigVersion.Text = " "
                .tbVersionNumberInRD.Text = " "
                .tbInverterMemoryMapVersion.Text = " "
                .tbInverterServiceSettingsVersion.Text = " "
                ' This is the last step of the state 4 branch. It does not show
                ' picbExpansionCardDisabledFilter or set its image; only state 6 does that.
                .tbInverterCommsCardAttached.Text = " "

            End If

        End With

        ' This call sits after the With block and outside every branch, so it runs for each state
        ' value, including ones that match no branch, once the menus and displays have been
        ' updated.
        fclsMain.ShowOrHideMultiPhaseSelector()

    End Sub

End Module
