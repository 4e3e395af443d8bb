' Drives the multiphase phase selector on the main form. It owner-draws the master and slave phase
' list boxes, colouring each item by its commissioned, assigned and model-match state. It shows or
' enables the selector panel and the phase menu depending on the selected tab and the connection
' state. Phase buttons, phase menu items and the slave combo all retarget the destination inverter
' by serial, always in the same order: set BusyDownloading, change destination, queue a
' phase-label read if that succeeded, open TXBuffer, return to Connected. The MultiPhaseListOf
' arrays are all indexed by the multiphase ID that GetMultiPhaseIdFromAccListOfSerials returns for
' a serial.
Option Explicit On

Imports System.Management

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These tab pages are compared by Name with the selected tabs in ShowOrHideMultiPhaseSelector,
    ''' which decides whether the selector shows and whether only L1 is allowed.
    ''' </summary>
    Friend WithEvents tabRAndDOnlyMode As System.Windows.Forms.TabPage
    Friend WithEvents tabMultiPhase As System.Windows.Forms.TabPage

    ' The following ListBoxes_DrawItem handles the draw event for the grey boxes; it fills them in grey and draws the right text to it.
    Private Sub ListBoxes_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles ListBoxMasterL2.DrawItem, _
                                                                                                                             ListBoxMasterL4.DrawItem, _
                                                                                                                             ListBoxMasterL3.DrawItem, _
                                                                                                                             ListBoxMasterL1.DrawItem, _
                                                                                                                             ListBoxSlaveL2.DrawItem, _
                                                                                                                             ListBoxSlaveL4.DrawItem, _
                                                                                                                             ListBoxSlaveL3.DrawItem, _
                                                                                                                             ListBoxSlaveL1.DrawItem
        ' The default background is drawn first, so an item left by an early Exit Sub keeps it but
        ' gets no text and no focus rectangle.
        e.DrawBackground()
        ' Used by the final branch, so an unflagged, unselected item shows the background from
        ' DrawBackground.
        Dim TransparentBrush As Brush = Brushes.Transparent
        ' Built from the item's foreground colour and disposed at End Using, including when Exit
        ' Sub leaves from inside the block.
        Using ForeColorBrush As SolidBrush = New SolidBrush(e.ForeColor)
        ' Text is drawn in the foreground colour unless a coloured status fill switches the brush
        ' to black below.
        Dim BlackBrush As SolidBrush = ForeColorBrush

        ' Until both status arrays exist, every item gets only the default background and focus
        ' rectangle, with no text.
        If (MultiPhaseListOfInverterIsCommisioned IsNot Nothing) And (MultiPhaseListOfInverterIsAssigned IsNot Nothing) Then
            ' Check that the list of Commissioned / Assigned is populated.

            If e.Index >= 0 Then
                Dim SerialNoOfItem As String
                Dim Item_SPPRO_ID As UInt16

                ' Any drawing error is caught here, so one bad item cannot break painting of the
                ' rest of the list.
                Try
                    ' sender is typed Object, so GetItemText and Items are resolved late-bound
                    ' against the ListBox at run time.
                    SerialNoOfItem = CType(sender.GetItemText(sender.Items(e.Index)), String)
                    If SerialNoOfItem = "" Then Exit Sub

                    ' The serial becomes the multiphase ID that indexes the commissioned, assigned
                    ' and model arrays.
                    Item_SPPRO_ID = GetMultiPhaseIdFromAccListOfSerials(SerialNoOfItem)

                    ' An ID beyond the serial list length abandons this item rather than index the
                    ' status arrays with it.
                    If Item_SPPRO_ID > MultiPhaseListOfSerials.Length Then Exit Sub ' Sometimes occurs in first iteration while the list of serials is being populated

                    ' Fills follow a fixed priority: commissioned, then assigned, then model
                    ' mismatch, then selection highlight, else transparent. Mismatch compares
                    ' against ID 0's model, so ID 0 never flags itself. For example, an ID that is
                    ' both commissioned and assigned is filled commissioned. ID 3, neither of
                    ' those, with a model differing from ID 0's, gets the mismatch fill.
                    If MultiPhaseListOfInverterIsCommisioned(Item_SPPRO_ID) = TriBool.StateTrue Then
                        ' Green current
                        e.Graphics.FillRectangle(Brush_SPPRO_Commissioned, e.Bounds)
                        ' Black text on the coloured fills regardless of the system foreground
                        ' colour; the selected and plain branches keep the foreground brush.
                        BlackBrush = CType(Brushes.Black, SolidBrush)

                    ElseIf MultiPhaseListOfInverterIsAssigned(Item_SPPRO_ID) Then
                        ' Red has to come first in the list of priorities
                        e.Graphics.FillRectangle(Brush_SPPRO_Assigned, e.Bounds)
                        BlackBrush = CType(Brushes.Black, SolidBrush)
                    ElseIf (Item_SPPRO_ID > 0) And (MultiPhaseListOfModels IsNot Nothing) _
                        AndAlso (Item_SPPRO_ID <= (MultiPhaseListOfModels.Length - 1)) _
                        AndAlso (MultiPhaseListOfModels(Item_SPPRO_ID) <> MultiPhaseListOfModels(0)) Then
                        ' Else, colour red because they don't match
                        e.Graphics.FillRectangle(Brush_SPPRO_ModelMismatch, e.Bounds)
                        BlackBrush = CType(Brushes.Black, SolidBrush)
                    ElseIf (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
                        ' Colour the selected item to highlight against grey background
                        e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
                    Else
                        e.Graphics.FillRectangle(TransparentBrush, e.Bounds)
                    End If
                    ' The text is read again from the list and drawn inside the item bounds with
                    ' whichever brush the branch chose.
                    e.Graphics.DrawString(CType(sender.GetItemText(sender.Items(e.Index)), String), e.Font, CType(BlackBrush, Brush), e.Bounds)
                Catch ex As Exception
                    ' Outside R&D mode the exception is swallowed and the item stays partly drawn.
                    If RAndDModeEnabled Then MsgBox("Tell Welvavel! ListBoxes_DrawItem is having a wobbly!" & vbCrLf & ex.ToString())
                End Try
            End If
        End If
        End Using
        ' Reached only when no Exit Sub returned earlier.
        e.DrawFocusRectangle()

    End Sub

    ''' <summary>
    ''' Shows the panel and menu only for a detected multiphase structure, on one of four tabs,
    ''' while Connected or busy downloading; otherwise both are hidden.
    ''' </summary>
    Friend Sub ShowOrHideMultiPhaseSelector()
        ' Defaults to False; set True for Quick View, or for Display Data with the Multiphase or
        ' BMS sub-tab.
        Dim bShowOnlyL1 As Boolean

        If (ActualSP_PROMultiPhaseStructure > 0) And _
                ((MainTabControl.SelectedTab.Name = tabQuickView.Name) Or _
                 (MainTabControl.SelectedTab.Name = tabDisplayData.Name) Or _
                 (MainTabControl.SelectedTab.Name = tabServiceSettings.Name) Or _
                 (MainTabControl.SelectedTab.Name = tabRAndDOnlyMode.Name)) And _
                ((ConnectionStatus = enConnectionStatus.Connected) Or (ConnectionStatus = enConnectionStatus.Connected_BusyDownloading)) Then
            ' Show the Phase selector, because:
            '   There is a multiphase unit detected on interrogation
            '   The first part of the bracket is either on Quick View or Service Settings
            '   Connected to a SP_Pro?


            ' Make the panel visible
            pnlPhaseDisplay.Visible = True
            SelectPhaseToolStripMenuItem.Visible = True

            ' Both connected states make the selector visible, but only plain Connected enables
            ' it; while downloading it stays visible and disabled.
            If (ConnectionStatus = enConnectionStatus.Connected) Then
                SelectPhaseToolStripMenuItem.Enabled = True

                ' If being viewed from these screens
                ' Quick View OR (Display Data -> Multiphase_L1) OR (Display Data -> BMS_All)
                If (MainTabControl.SelectedTab.Name = tabQuickView.Name) Then bShowOnlyL1 = True

                If (MainTabControl.SelectedTab.Name = tabDisplayData.Name) And (DataViewTabControl.SelectedTab.Name = tabMultiPhase.Name) Then
                    ' If Multiphase is selected then force L1
                    bShowOnlyL1 = True
                End If
                If (MainTabControl.SelectedTab.Name = tabDisplayData.Name) And (DataViewTabControl.SelectedTab.Name = tabBMS.Name) Then
                    ' If BMS is selected then force L1
                    bShowOnlyL1 = True
                End If
                ' Restricting to L1 also moves the connection there by simulating the L1 button
                ' click. The click handler itself does nothing if L1's master is already the
                ' current gateway and the button already has the selector colour.
                If (CurrentMultiPhaseSplinkGatewayID > 0) And bShowOnlyL1 Then
                    Me.ChangePhase_Buttons_Click(btnSelectL1, Nothing)
                End If

                If bShowOnlyL1 Then
                    ' The buttons are disabled, but the menu stays usable with only L1 active and
                    ' its text explaining why.
                    pnlPhaseDisplay.Enabled = False
                    ' Enable the phase menu and grey out all except L1
                    L1ToolStripMenuItem.Text = "Only L&1 is available when viewing this tab"
                    L1ToolStripMenuItem.Enabled = True
                    L2ToolStripMenuItem.Enabled = False
                    L3ToolStripMenuItem.Enabled = False
                    L4ToolStripMenuItem.Enabled = False
                Else
                    ' Restores the full selector, undoing the L1-only text and disabled items.
                    pnlPhaseDisplay.Enabled = True
                    ' Enable the phase menu and enable all
                    L1ToolStripMenuItem.Text = "L&1"
                    L1ToolStripMenuItem.Enabled = True
                    L2ToolStripMenuItem.Enabled = True
                    L3ToolStripMenuItem.Enabled = True
                    L4ToolStripMenuItem.Enabled = True
                End If
            Else
                ' Blocks any new phase switch while a download is in progress.
                pnlPhaseDisplay.Enabled = False
                SelectPhaseToolStripMenuItem.Enabled = False
            End If

        Else
            ' Hide or disable the panel, and hide or disable the phase select dropdown
            pnlPhaseDisplay.Visible = False
            SelectPhaseToolStripMenuItem.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Each button maps to its phase's master list, whose first item is the serial to connect to.
    ''' The switch runs only if that list has an item, and that serial's ID differs from the current
    ''' gateway or the button's colour is not Colour_PhaseSelector. E.g. current gateway = L2
    ''' master's ID and L2 button already in selector colour: clicking L2 does nothing.
    ''' </summary>
    Private Sub ChangePhase_Buttons_Click(ByVal sender As System.Windows.Forms.Button, ByVal e As System.EventArgs) Handles btnSelectL4.Click, btnSelectL3.Click, btnSelectL2.Click, btnSelectL1.Click
        Dim FirstInverterOnThisPhase As System.Windows.Forms.ListBox = Nothing

        Select Case sender.Name
            Case btnSelectL1.Name
                FirstInverterOnThisPhase = ListBoxMasterL1
            Case btnSelectL2.Name
                FirstInverterOnThisPhase = ListBoxMasterL2
            Case btnSelectL3.Name
                FirstInverterOnThisPhase = ListBoxMasterL3
            Case btnSelectL4.Name
                FirstInverterOnThisPhase = ListBoxMasterL4
        End Select

        ' if we have any inverters on that phase, connected to this gateway...
        If (FirstInverterOnThisPhase IsNot Nothing) _
            AndAlso (FirstInverterOnThisPhase.Items.Count > 0) _
            AndAlso (Not (GetMultiPhaseIdFromAccListOfSerials(FirstInverterOnThisPhase.Items(0).ToString) = CurrentMultiPhaseSplinkGatewayID) _
            Or (sender.BackColor <> Colour_PhaseSelector)) Then

            ' Hiding before resetting to index 0 (master) makes the combo's change handler take
            ' its invisible branch, so the reset does not retarget to a slave.
            cbSelectSlave.Visible = False
            cbSelectSlave.SelectedIndex = 0

            ' BusyDownloading brackets the retarget and queueing; Connected is restored only after
            ' the buffer is reopened.
            ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

            ' The phase-label read is queued only if the destination change succeeded; the buffer
            ' is reopened either way.
            If ChangeDestinationSPProBySerial(FirstInverterOnThisPhase.Items(0).ToString) Then
                TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
            End If

            TXBuffer.Open = True
            ChangeConnectionStatus(enConnectionStatus.Connected)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as the button handler, but "already on this phase" is judged by the menu item's
    ''' Checked state instead of the button colour.
    ''' </summary>
    Private Sub ChangePhase_Menu_Click(ByVal sender As System.Windows.Forms.ToolStripMenuItem, ByVal e As System.EventArgs) Handles L1ToolStripMenuItem.Click, L2ToolStripMenuItem.Click, L3ToolStripMenuItem.Click, L4ToolStripMenuItem.Click
        Dim FirstInverterOnThisPhase As System.Windows.Forms.ListBox = Nothing

        Select Case sender.Name
            Case L1ToolStripMenuItem.Name
                FirstInverterOnThisPhase = ListBoxMasterL1
            Case L2ToolStripMenuItem.Name
                FirstInverterOnThisPhase = ListBoxMasterL2
            Case L3ToolStripMenuItem.Name
                FirstInverterOnThisPhase = ListBoxMasterL3
            Case L4ToolStripMenuItem.Name
                FirstInverterOnThisPhase = ListBoxMasterL4
        End Select

        ' if we have any inverters on that phase, connected to this gateway...
        If (FirstInverterOnThisPhase IsNot Nothing) _
            AndAlso (FirstInverterOnThisPhase.Items.Count > 0) _
            AndAlso (Not (GetMultiPhaseIdFromAccListOfSerials(FirstInverterOnThisPhase.Items(0).ToString) = CurrentMultiPhaseSplinkGatewayID) _
            Or Not sender.Checked) Then

            ' Hidden first so the index reset does not trigger a slave retarget in
            ' cbSelectSlave_ValueChanged.
            cbSelectSlave.Visible = False
            cbSelectSlave.SelectedIndex = 0

            ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

            If ChangeDestinationSPProBySerial(FirstInverterOnThisPhase.Items(0).ToString) Then
                TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
            End If

            TXBuffer.Open = True
            ChangeConnectionStatus(enConnectionStatus.Connected)
        End If
    End Sub

    ''' <summary>
    ''' Maps the combo index to a serial on the connected phase: index 0 is that phase's master, and
    ''' index n above 0 is slave list item n-1. E.g. phase 3, index 2 reads ListBoxSlaveL3.Items(1).
    ''' </summary>
    Private Sub cbSelectSlave_ValueChanged(ByVal sender As AntiScrollComboBox, ByVal e As System.EventArgs) Handles cbSelectSlave.SelectedIndexChanged
        Dim PreviousDestinationSerial As String

        If MultiPhaseListOfSerials Is Nothing Then Exit Sub
        ' Changes made while busy downloading, including resets from the phase handlers after the
        ' status switch, are ignored.
        If ConnectionStatus <> enConnectionStatus.Connected Then Exit Sub

        ' Forcing index 0 raises this event again; with the combo still hidden it takes this
        ' branch with no further change.
        If Not cbSelectSlave.Visible Then
            ' Default it back to Master
            cbSelectSlave.SelectedIndex = 0
        Else

            PreviousDestinationSerial = ""

            Select Case ConnectedInverterPhase

                ' Phase 0 means nothing is connected to this gateway, so there is nothing to
                ' select.
                Case 0
                    ' Doesn't change the selected phase - nothing is connected to this gateway
                    Exit Sub

                Case 1
                    If cbSelectSlave.SelectedIndex > 0 Then PreviousDestinationSerial = CStr(ListBoxSlaveL1.Items(cbSelectSlave.SelectedIndex - 1)) Else PreviousDestinationSerial = CStr(ListBoxMasterL1.Items(0))
                Case 2
                    If cbSelectSlave.SelectedIndex > 0 Then PreviousDestinationSerial = CStr(ListBoxSlaveL2.Items(cbSelectSlave.SelectedIndex - 1)) Else PreviousDestinationSerial = CStr(ListBoxMasterL2.Items(0))
                Case 3
                    If cbSelectSlave.SelectedIndex > 0 Then PreviousDestinationSerial = CStr(ListBoxSlaveL3.Items(cbSelectSlave.SelectedIndex - 1)) Else PreviousDestinationSerial = CStr(ListBoxMasterL3.Items(0))
                Case 4
                    If cbSelectSlave.SelectedIndex > 0 Then PreviousDestinationSerial = CStr(ListBoxSlaveL4.Items(cbSelectSlave.SelectedIndex - 1)) Else PreviousDestinationSerial = CStr(ListBoxMasterL4.Items(0))
            End Select

            ' The serial stays empty for a phase outside 1 to 4, and then no retarget happens.
            If PreviousDestinationSerial <> "" Then
                ' Same ordering as the phase handlers: busy, retarget, queue the read, open the
                ' buffer, back to Connected.
                ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

                If ChangeDestinationSPProBySerial(PreviousDestinationSerial) Then
                    TXBuffer.AddReadRequestToEnd(49390, 0, enFrom.Read_PhaseLabel)
                End If

                TXBuffer.Open = True
                ChangeConnectionStatus(enConnectionStatus.Connected)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Toggles transmission. Closing the buffer waits for queued requests to drain, checking every
    ''' 50 ms while DoEvents keeps the form responsive. The wait stops on disconnect or after 20 s,
    ''' about 400 passes.
    ''' </summary>
    Friend Sub btnStopStartComms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopStartComms.Click
        If TXBuffer.Open Then
            ' Wait for the buffer to empty
            TXBuffer.Open = False
            Dim StopTX_Clock As System.DateTime = Now
            Do While ((TXBuffer.GetLength > 0) And (ConnectionStatus <> enConnectionStatus.Disconnected))
                System.Windows.Forms.Application.DoEvents()
                D2XX_Unit_NET.Sleep(50)
                ' On timeout the buffer stays closed with requests still queued until the next
                ' click reopens it.
                If (Now - StopTX_Clock).TotalMilliseconds > 20000 Then
                    ' After this amount of time, the buffer hasn't cleared itself.
                    Exit Do
                End If
            Loop
        Else
            ' Reopening lets queued requests transmit again.
            TXBuffer.Open = True
        End If
    End Sub

    Sub lblPhaseLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPhaseLabel.Click

    End Sub

End Class
