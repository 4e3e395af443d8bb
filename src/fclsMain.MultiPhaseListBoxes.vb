' Swaps settings between system schedule tabs, picks the BMS module to show, and runs drag and
' drop among the multi-phase serial list boxes, plus the save and scan buttons. A schedule
' priority move first saves the nud, dtp and cb controls of both tabs into name/value arrays. It
' then writes each saved set into the other tab, translating control names by tab digit. For the
' list boxes, each MouseDown handler records the source list in ListSender and
' AllListBox_MouseDown starts the drag and tidies the source afterwards. ListBoxes_DragEnter
' refuses the source list as a target, and ListBoxes_DragDrop fills the first blank slot or
' appends. Blank strings are shared position placeholders between source and target, and
' MultiPhaseCheckOk runs after a drag and gates saving.
Option Explicit On

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MainFormTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Its value becomes MainFormTimer's Interval in milliseconds, as set in
    ''' nudMainFormTimer_valueChanged.
    ''' </summary>
    Friend WithEvents nudMainFormTimer As System.Windows.Forms.NumericUpDown

    Private Sub btnSysSched8MoveHigher_Click() Handles btnSysSched8MoveHigher.Click
        ' Exchanges every saved setting of schedule tab 8 with tab 7, so the eighth schedule takes
        ' the seventh's place and the seventh moves down.
        Call MoveSystemSchedulePriority(tabSysSched8, tabSysSched7)
    End Sub

    Private Sub MoveSystemSchedulePriority(ByVal TabFrom As TabPage, ByVal TabTo As TabPage)
        'Only allow valid tab pages
        Dim FromNumber As Integer
        Dim ToNumber As Integer
        ' Only the last character of the tab name is read, so tab numbers are single digits 1 to
        ' 9; for tabSysSched8 Right gives "8" and FromNumber is 8.
        FromNumber = CInt(Val(Microsoft.VisualBasic.Right(TabFrom.Name, 1)))
        ToNumber = CInt(Val(Microsoft.VisualBasic.Right(TabTo.Name, 1)))

        ' A name ending in a non-digit makes Val return 0, which stops the swap before any control
        ' changes.
        If FromNumber = 0 Or ToNumber = 0 Then Exit Sub

        ' Both arrays start with one unused column; entries are appended from column 1 onward, row
        ' 0 holding the control name and row 1 its value as text.
        Dim TempArrayTab1(1, 0) As String
        Dim TempArrayTab2(1, 0) As String

        ' Both tabs are captured before either is written, otherwise the second write would read
        ' values the first write had already overwritten.
        PutNamesAndValuesOfControlsToArray(TabFrom, TempArrayTab1)
        PutNamesAndValuesOfControlsToArray(TabTo, TempArrayTab2)

        SuspendLayout()
        GetNamesAndValuesOfControlsFromArray(TabTo, TempArrayTab1, FromNumber, ToNumber)
        ' Selects the destination tab by zero-based index, which assumes tab n sits at index n-1;
        ' moving 8 to 7 selects index 6.
        tabcontrolSystemSchedule.SelectTab(ToNumber - 1)
        GetNamesAndValuesOfControlsFromArray(TabFrom, TempArrayTab2, ToNumber, FromNumber)
        ResumeLayout()
    End Sub

    ''' <summary>
    ''' Appends one column per nud, dtp or cb control found anywhere under TheControl, in
    ''' depth-first order. TheArray is ByRef because ReDim Preserve builds a new array that the
    ''' caller must receive. A control whose name has one of these prefixes must be of the matching
    ''' type, or CType throws.
    ''' </summary>
    Private Sub PutNamesAndValuesOfControlsToArray(ByRef TheControl As Control, ByRef TheArray(,) As String)
        For Each ctri As Control In TheControl.Controls
            Dim ReplaceText As String
            ReplaceText = CStr(ctri.Name)
            If Microsoft.VisualBasic.Left(ReplaceText, 3) = "nud" Then
                Dim nudi As NumericUpDown
                nudi = CType(ctri, NumericUpDown)
                ' Length counts both rows, so Length/2 is the column count; from the initial (1,0)
                ' array Length is 2, ReDim gives (1,1), Length becomes 4 and the entry lands in
                ' column 4/2-1 = 1.
                ReDim Preserve TheArray(1, CInt(TheArray.Length / 2))
                TheArray(0, CInt(TheArray.Length / 2 - 1)) = ReplaceText
                ' The decimal is written as text in the current culture and read back by CDec in
                ' the same culture.
                TheArray(1, CInt(TheArray.Length / 2 - 1)) = CStr(nudi.Value)
            End If
            If Microsoft.VisualBasic.Left(ReplaceText, 3) = "dtp" Then
                Dim dtpi As System.Windows.Forms.DateTimePicker
                dtpi = CType(ctri, DateTimePicker)
                ReDim Preserve TheArray(1, CInt(TheArray.Length / 2))
                TheArray(0, CInt(TheArray.Length / 2 - 1)) = ReplaceText
                ' Ticks keep the full date and time as one whole number, rebuilt later with New
                ' DateTime(ticks).
                TheArray(1, CInt(TheArray.Length / 2 - 1)) = CStr(dtpi.Value.Ticks)
            End If
            If Microsoft.VisualBasic.Left(ReplaceText, 2) = "cb" Then
                Dim cbi As AntiScrollComboBox
                cbi = CType(ctri, AntiScrollComboBox)
                ReDim Preserve TheArray(1, CInt(TheArray.Length / 2))
                TheArray(0, CInt(TheArray.Length / 2 - 1)) = ReplaceText
                TheArray(1, CInt(TheArray.Length / 2 - 1)) = cbi.Text
            End If
            ' Recursion reaches controls nested in containers, so schedule fields inside panels or
            ' group boxes are captured too.
            If ctri.HasChildren Then
                PutNamesAndValuesOfControlsToArray(ctri, TheArray)
            End If
        Next
    End Sub

    ''' <summary>
    ''' For each nud, dtp or cb control under TheControl, finds the saved column whose name equals
    ''' the control's name after the first occurrence of FromNumber's digits is replaced with
    ''' ToNumber's. For example, a saved "nudSysSched8Start" with From 8 and To 7 matches
    ''' "nudSysSched7Start". This relies on the first such digit in each name being the tab number.
    ''' </summary>
    Private Sub GetNamesAndValuesOfControlsFromArray(ByRef TheControl As Control, ByRef TheArray(,) As String, ByVal FromNumber As Integer, ByVal ToNumber As Integer)
        For Each ctri As Control In TheControl.Controls
            Dim ReplaceText As String
            ReplaceText = CStr(ctri.Name)
            If Microsoft.VisualBasic.Left(ReplaceText, 3) = "nud" Then
                Dim nudi As NumericUpDown
                nudi = CType(ctri, NumericUpDown)
                Dim FoundInArray As Boolean
                FoundInArray = False
                ' Linear search over the saved columns; the first match sets the value and ends
                ' the search.
                For i = 0 To CInt(TheArray.Length / 2 - 1)
                    If nudi.Name = Replace(TheArray(0, i), FromNumber.ToString, ToNumber.ToString, 1, 1) Then
                        ' Setting Value outside the control's Minimum to Maximum throws, so paired
                        ' controls on the two tabs need compatible ranges.
                        nudi.Value = CDec(TheArray(1, i))
                        FoundInArray = True
                        Exit For
                    End If
                Next
                If Not FoundInArray Then
                    ' An unmatched control keeps its current value; the message is shown only when
                    ' R&D mode is on.
                    If mGLOBALS.RAndDModeEnabled Then MsgBox("Object not found in saved array, " & ReplaceText)
                End If
            End If
            If Microsoft.VisualBasic.Left(ReplaceText, 3) = "dtp" Then
                Dim dtpi As System.Windows.Forms.DateTimePicker
                dtpi = CType(ctri, DateTimePicker)
                Dim FoundInArray As Boolean
                FoundInArray = False
                For i = 0 To CInt(TheArray.Length / 2 - 1)
                    If dtpi.Name = Replace(TheArray(0, i), FromNumber.ToString, ToNumber.ToString, 1, 1) Then
                        dtpi.Value = New System.DateTime(CLng((TheArray(1, i))))
                        FoundInArray = True
                        Exit For
                    End If
                Next
                If Not FoundInArray Then
                    If mGLOBALS.RAndDModeEnabled Then MsgBox("Object not found in saved array, " & ReplaceText)
                End If
            End If
            If Microsoft.VisualBasic.Left(ReplaceText, 2) = "cb" Then
                Dim cbi As AntiScrollComboBox
                cbi = CType(ctri, AntiScrollComboBox)
                Dim FoundInArray As Boolean
                FoundInArray = False
                For i = 0 To CInt(TheArray.Length / 2 - 1)
                    If cbi.Name = Replace(TheArray(0, i), FromNumber.ToString, ToNumber.ToString, 1, 1) Then
                        cbi.Text = TheArray(1, i)
                        FoundInArray = True
                        Exit For
                    End If
                Next
                If Not FoundInArray Then
                    If mGLOBALS.RAndDModeEnabled Then MsgBox("Object not found in saved array, " & ReplaceText)
                End If
            End If
            ' Descends into containers with the same From and To numbers, mirroring the capture
            ' walk.
            If ctri.HasChildren Then
                GetNamesAndValuesOfControlsFromArray(ctri, TheArray, FromNumber, ToNumber)
            End If
        Next
    End Sub

    Private Sub nudMainFormTimer_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudMainFormTimer.ValueChanged
        ' CInt rounds to the nearest whole millisecond, with halves going to even; Timer.Interval
        ' rejects values below 1, so the control's minimum must keep it at least 1.
        MainFormTimer.Interval = CInt(nudMainFormTimer.Value)
    End Sub

    Private Sub btnBmsDisplaySelect1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect1.Click
        ' Each of the ten buttons stores its module number 1 to 10 in BMSModuleToRead before
        ' calling the shared btnBmsDisplaySelect.
        BMSModuleToRead = 1
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect2.Click
        BMSModuleToRead = 2
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect3.Click
        BMSModuleToRead = 3
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect4.Click
        BMSModuleToRead = 4
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect5.Click
        BMSModuleToRead = 5
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect6.Click
        BMSModuleToRead = 6
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect7.Click
        BMSModuleToRead = 7
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect8.Click
        BMSModuleToRead = 8
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect9.Click
        BMSModuleToRead = 9
        btnBmsDisplaySelect()
    End Sub

    Private Sub btnBmsDisplaySelect10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBmsDisplaySelect10.Click
        BMSModuleToRead = 10
        btnBmsDisplaySelect()
    End Sub

    ''' <summary>
    ''' Drops queued TXBuffer requests tagged Read_DisplayedDataTab_BMS_Module, then calls
    ''' subSetState_BMS_ModuleStatusAndReadings, so no request of that tag queued before the change
    ''' stays pending. Callers set BMSModuleToRead first.
    ''' </summary>
    Private Sub btnBmsDisplaySelect()
        TXBuffer.RemoveRequests(enFrom.Read_DisplayedDataTab_BMS_Module)
        subSetState_BMS_ModuleStatusAndReadings()
    End Sub

    Private Sub ListBoxMultiPhaseDetected_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxMultiPhaseDetected.MouseDown
        ' Records the list a drag starts from; ListBoxes_DragEnter compares the target with it to
        ' refuse a drop back onto the same list. The other MouseDown handlers below do the same
        ' for their lists.
        ListSender = ListBoxMultiPhaseDetected
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxMasterL1.MouseDown
        ListSender = ListBoxMasterL1
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxMasterL2.MouseDown
        ListSender = ListBoxMasterL2
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxMasterL3.MouseDown
        ListSender = ListBoxMasterL3
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxMasterL4.MouseDown
        ListSender = ListBoxMasterL4
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBoxSlaveL1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxSlaveL1.MouseDown
        ListSender = ListBoxSlaveL1
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBoxSlaveL2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxSlaveL2.MouseDown
        ListSender = ListBoxSlaveL2
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBoxSlaveL3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxSlaveL3.MouseDown
        ListSender = ListBoxSlaveL3
        AllListBox_MouseDown(sender, e)
    End Sub

    Private Sub ListBoxSlaveL4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBoxSlaveL4.MouseDown
        ListSender = ListBoxSlaveL4
        AllListBox_MouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Shared MouseDown logic for the multi-phase lists, with sender late-bound so Items and
    ''' SelectedIndex resolve at run time. A double click identifies the unit, and a single left
    ''' click starts a move drag of the selected serial.
    ''' </summary>
    Private Sub AllListBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If sender.Items.Count = 0 Then Exit Sub ' Nothing to drag
        If e.Button = MouseButtons.Right Then Exit Sub
        Dim index As Integer
        Dim result As DragDropEffects
        Dim text, theNewText As String

        ' A double click never drags: the selected serial and 3000 go to IdentifyFrontPanelLeds,
        ' and the handler returns before MultiPhaseCheckOk.
        If e.Clicks = 2 Then
            theNewText = sender.SelectedItem.ToString
            Call IdentifyFrontPanelLeds(theNewText, 3000)
            Exit Sub
        End If

        index = sender.SelectedIndex
        If index < 0 Then Exit Sub ' No item selected

        text = sender.Items(index).ToString

        ' With the unlock box unchecked, a drag is refused from Master L1, for a blank
        ' placeholder, for a serial whose multi-phase ID is already assigned, and for one whose
        ' commissioning check gives Invalid.
        If chkUnlockDragNDrop.CheckState <> CheckState.Checked Then
            If sender.name = ListBoxMasterL1.Name Then Exit Sub
            If text = "" Then Exit Sub
            If MultiPhaseListOfInverterIsAssigned(GetMultiPhaseIdFromAccListOfSerials(text)) Then Exit Sub
            If MultiPhaseListOfInverterIsCommisioned(GetMultiPhaseIdFromAccListOfSerials(text)) = Ots_MultiPhaseAssign.Invalid Then Exit Sub
        End If

        ' DoDragDrop blocks until the drop ends and returns the effect the target left in
        ' e.Effect; a drop refused in ListBoxes_DragDrop returns None, so the source keeps its
        ' item.
        result = DoDragDrop(text, DragDropEffects.Move)

        If result = DragDropEffects.Move Then
            Try
                With CType(sender, ListBox)
                    ' A non-last item becomes a blank placeholder so later entries keep their
                    ' positions; dragging A out of [A, B] leaves [blank, B].
                    If .Items.Count - 1 > index Then
                        .Items.RemoveAt(index)
                        .Items.Insert(index, "")
                    Else
                        ' The last item is removed and trailing blanks are trimmed: dragging B out
                        ' of [A, blank, B] removes B, then the blank at 1, stopping at A to leave
                        ' [A]. At index 0 the list is already empty.
                        .Items.RemoveAt(index)
                        If index >= 1 Then
                            For i = .Items.Count - 1 To 0 Step -1
                                If .Items(i).ToString <> "" Then Exit For
                                .Items.RemoveAt(i)
                            Next
                        End If
                    End If
                End With
            Catch ex As Exception
                If RAndDModeEnabled Then MsgBox("Tell Welvavel! AllListBox_MouseDown is kicking up a stink!" & vbCrLf & vbCrLf & ex.ToString)
            End Try
        End If

        ' Runs after every drag that reached DoDragDrop, whether or not the item moved.
        MultiPhaseCheckOk()
    End Sub

    Private Sub ListBoxes_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBoxMultiPhaseDetected.DragEnter, ListBoxMasterL2.DragEnter, ListBoxMasterL4.DragEnter, ListBoxMasterL3.DragEnter, ListBoxMasterL1.DragEnter, ListBoxSlaveL2.DragEnter, ListBoxSlaveL4.DragEnter, ListBoxSlaveL3.DragEnter, ListBoxSlaveL1.DragEnter
        ' ListSender keeps its value after a drag ends and is only replaced by the next MouseDown
        ' on one of these lists.
        If ListSender IsNot Nothing AndAlso ListSender Is sender Then
            e.Effect = DragDropEffects.None
        Else
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub ListBoxes_DragExit(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        e.Effect = DragDropEffects.None
    End Sub

    Private Sub ListBoxes_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBoxMultiPhaseDetected.DragDrop, ListBoxMasterL2.DragDrop, ListBoxMasterL4.DragDrop, ListBoxMasterL3.DragDrop, ListBoxMasterL1.DragDrop, ListBoxSlaveL2.DragDrop, ListBoxSlaveL4.DragDrop, ListBoxSlaveL3.DragDrop, ListBoxSlaveL1.DragDrop
        Dim ReceivedSerial As String
        ' The payload is the serial text passed to DoDragDrop in AllListBox_MouseDown.
        ReceivedSerial = CStr(e.Data.GetData(DataFormats.StringFormat))
        ' Each master list refuses a drop once it holds any entry, a blank placeholder included;
        ' setting None also makes the source's DoDragDrop return None, so nothing is removed
        ' there.
        Select Case sender.name
            Case ListBoxMasterL1.Name
                If ListBoxMasterL1.Items.Count >= 1 Then
                    e.Effect = DragDropEffects.None
                End If
            Case ListBoxMasterL2.Name
                If ListBoxMasterL2.Items.Count >= 1 Then
                    e.Effect = DragDropEffects.None
                End If
            Case ListBoxMasterL3.Name
                If ListBoxMasterL3.Items.Count >= 1 Then
                    e.Effect = DragDropEffects.None
                End If
            Case ListBoxMasterL4.Name
                If ListBoxMasterL4.Items.Count >= 1 Then
                    e.Effect = DragDropEffects.None
                End If
        End Select
        If e.Effect = DragDropEffects.Move Then
            Try
                With CType(sender, ListBox)
                    Dim ReplacedBlank As Boolean
                    ReplacedBlank = False
                    Dim i As Integer = 0
                    ' Blanks are removed as found, and the first one is replaced in place by the
                    ' serial, keeping order: dropping Y on [X, blank] gives [X, Y]. With an empty
                    ' serial every blank is removed, since i is not advanced after a removal.
                    While i < .Items.Count
                        If .Items(i) = "" Then
                            .Items.RemoveAt(i)
                            If ReceivedSerial <> "" Then
                                .Items.Insert(i, ReceivedSerial)
                                ReplacedBlank = True
                                Exit While
                            End If
                        Else
                            i += 1
                        End If
                    End While
                    ' With no blank to fill, the serial is appended only while the list has fewer
                    ' than three entries, detected list included; a full list refuses, and the
                    ' source keeps its item.
                    If Not ReplacedBlank And Not ReceivedSerial = "" Then
                        If .Items.Count >= 3 Then
                            e.Effect = DragDropEffects.None
                        Else
                            .Items.Add(ReceivedSerial)
                        End If
                    End If
                End With
            Catch ex As Exception
                If RAndDModeEnabled Then MsgBox("Tell Welvavel! ListBoxes_DragDrop is chucking a tantrum!" & vbCrLf & vbCrLf & ex.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saving needs no visible error, at least one Master L1 entry, and MultiPhaseCheckOk passing.
    ''' After the save, a manual scan follows only when a site structure is set and
    ''' AssignAllPhasesFromSite succeeds.
    ''' </summary>
    Friend Sub btnMultiPhaseSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMultiPhaseSave.Click
        If lblMultiPhaseError.Visible Then Exit Sub
        If ListBoxMasterL1.Items.Count = 0 Then Exit Sub 'Must at least have L1 set up
        If MultiPhaseCheckOk() Then
            fnSaveSiteOrSaveSiteAs(False)
            If CurrentMultiPhaseSiteStructure > 0 Then
                If AssignAllPhasesFromSite() Then
                    Call Temp_ManualScanForMultiPhaseACCs()
                End If
            End If
            ' When the site's multi-phase value differs from the configuration combo box, the user
            ' is asked through the progress splash; the label text with any * removed names the
            ' setting in the question.
            If cbAdvancedMultiPhaseStructure.Text <> tbSiteMultiPhase.Text Then
                Dim splashMultiPhaseCO As New splashShowProgress
                splashMultiPhaseCO.Show(Me)
                Dim splashMultiPhaseYN As splashShowProgress.YesNoAnswer
                splashMultiPhaseYN = splashMultiPhaseCO.AskYesNo("Update Configuration?", _
                    "The " & Replace(lblAdvancedMultiPhaseStructure.Text, "*", "") & " in the configuration does not match." & vbCrLf & _
                     "Would you like to update it now?", "Yes", "No")
                If splashMultiPhaseYN = splashShowProgress.YesNoAnswer.Yes Then
                    ' The flag is cleared only around the assignment and then set to True, not
                    ' restored to an earlier value.
                    InteractWithUserRegardingConfigSettingChanges = False
                    cbAdvancedMultiPhaseStructure.Text = tbSiteMultiPhase.Text
                    InteractWithUserRegardingConfigSettingChanges = True
                End If
                ' The splash closes after either answer.
                splashMultiPhaseCO.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs a live connection and an attached comms card whose software version is at least 200;
    ''' otherwise the click does nothing.
    ''' </summary>
    Private Sub Temp_btnMultiPhaseScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMultiPhaseScan.Click
        If ConnectionStatus <> enConnectionStatus.Connected Then Exit Sub
        If InverterCommsCardAttached < 1 Or InverterCommsCardSoftwareVersion < 200 Then Exit Sub
        acismMultiPhaseACISM.Clear()
        ' Disabled before the wait so a repeated click cannot start a second scan while DoEvents
        ' runs below; it is not re-enabled in this handler.
        btnMultiPhaseScan.Enabled = False

        AllowManualScanForSerials = False
        With TXBuffer
            ' Queues one write of the value 1, tagged Write_MultPhaseBuildSerialList, at the end
            ' of the transmit buffer.
            .AddWriteRequestToEnd(&HDFDF, New UShort() {1}, enFrom.Write_MultPhaseBuildSerialList)
        End With
        DateTimeThatWeAskedForMultiPhaseSerials = Now
        ' Waits about 800 ms after queuing, sleeping in 10 ms steps while DoEvents keeps the form
        ' processing messages, then scans.
        While (Now - DateTimeThatWeAskedForMultiPhaseSerials).TotalMilliseconds < 800
            Threading.Thread.Sleep(10)
            Application.DoEvents()
        End While
        Temp_ManualScanForMultiPhaseACCs()

    End Sub

    Private Sub btnACInputSafetyMonitorGetState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnACInputSafetyMonitorGetState.Click
        Update_ACInputSafetyMonitorScanResults()
    End Sub

    Private Sub ListBoxMultiPhaseDetected_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBoxMultiPhaseDetected.DrawItem, ListBoxMultiPhaseNoResponse.DrawItem
        ' The background is drawn first, so even an index of -1, which an empty owner-drawn list
        ' can report, paints cleared.
        e.DrawBackground()
        If e.Index < 0 Then Exit Sub
        Dim TheListBox As ListBox = CType(sender, ListBox)
        ' The item equal to TargetSerial is filled with TargetBrush over the background before its
        ' text is drawn.
        If TheListBox.Items(e.Index).ToString = TargetSerial Then
            e.Graphics.FillRectangle(TargetBrush, e.Bounds)
        End If

        ' Text is always black at the item's top-left corner, whatever the selection state.
        e.Graphics.DrawString(TheListBox.Items(e.Index).ToString, _
                              e.Font, Brushes.Black, New PointF(e.Bounds.X, e.Bounds.Y))
        e.DrawFocusRectangle()
    End Sub

End Class
