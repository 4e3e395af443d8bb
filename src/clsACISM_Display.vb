''' <summary>
''' Shows the AC input safety monitor scan of a multi-phase system: one cell per slot with its
''' monitor state and switch state from mMultiPhase.MultiPhaseListOfACISMonitorStates and
''' MultiPhaseListOfACISMonitorSwitchStates (same index), while MultiPhase_ACISMScanHasResults is set.
''' Slots run across the phases L1 to L4 (P1 to P4 while MultiPhaseSprayAndPray is set, the phases
''' then being unknown), four to a row, so with 16 slots each row holds one more inverter per phase.
''' </summary>
Public Class clsACISM_Display
    Inherits UserControl

    Public Enum enNumberOfPhases
        four = 4
        sixteen = 16
    End Enum

    Private Const CellWidth As Integer = 64
    Private Const CellHeight As Integer = 46
    Private Const PhasesPerRow As Integer = 4

    Private ReadOnly NumberOfSlots As Integer

    Public Sub New(ByVal NumberOfPhases As enNumberOfPhases)
        NumberOfSlots = NumberOfPhases
        DoubleBuffered = True
        Size = New Size(PhasesPerRow * CellWidth + 1, (NumberOfSlots \ PhasesPerRow) * CellHeight + 1)
    End Sub

    ''' <summary>
    ''' Marks the scan results as gone (a new scan is starting), so only the slot names show.
    ''' </summary>
    Public Sub Clear()
        MultiPhase_ACISMScanHasResults = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim TextColour As Color = If(Enabled, SystemColors.ControlText, SystemColors.GrayText)
        For Slot As Integer = 0 To NumberOfSlots - 1
            Dim Box As New Rectangle((Slot Mod PhasesPerRow) * CellWidth, (Slot \ PhasesPerRow) * CellHeight, CellWidth, CellHeight)
            Dim SlotText As String = If(MultiPhaseSprayAndPray, "P", "L") & (Slot Mod PhasesPerRow) + 1
            If MultiPhase_ACISMScanHasResults AndAlso Slot <= UBound(MultiPhaseListOfACISMonitorStates) Then
                SlotText &= vbCrLf & MultiPhaseListOfACISMonitorStates(Slot) & vbCrLf & MultiPhaseListOfACISMonitorSwitchStates(Slot)
            End If
            e.Graphics.DrawRectangle(SystemPens.ControlDark, Box)
            TextRenderer.DrawText(e.Graphics, SlotText, Font, Box, TextColour, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Next
    End Sub

End Class
