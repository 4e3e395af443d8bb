''' <summary>
''' Lets the user choose which performance data to download: the data sets, all dates or a date
''' range, the phases, and whether replicas are included. mnuCustomDownload_Click reads the
''' choices after ShowDialog returns OK.
''' </summary>
Friend Class diaCustomDownloadConfig

    ''' <summary>
    ''' The download type that matches the ticked data sets.
    ''' </summary>
    Friend ReadOnly Property DownloadType As enDownloadType
        Get
            If chkEventData.Checked And chkDetailedData.Checked And chkDailySummaryData.Checked Then Return enDownloadType.All
            If chkEventData.Checked And chkDetailedData.Checked Then Return enDownloadType.EventsAndShortTerm
            If chkEventData.Checked And chkDailySummaryData.Checked Then Return enDownloadType.EventsAndLongTerm
            If chkDetailedData.Checked And chkDailySummaryData.Checked Then Return enDownloadType.ShortTermAndLongTerm
            If chkEventData.Checked Then Return enDownloadType.Events
            If chkDetailedData.Checked Then Return enDownloadType.ShortTerm
            Return enDownloadType.LongTerm
        End Get
    End Property

    ''' <summary>
    ''' The ticked phases as combined enDownloadPhase flags.
    ''' </summary>
    Friend Function GetDownloadPhasesFromGUI() As enDownloadPhase
        Dim Phases As enDownloadPhase = enDownloadPhase.None
        If chkPhaseL1.Checked Then Phases = Phases Or enDownloadPhase.L1
        If chkPhaseL2.Checked Then Phases = Phases Or enDownloadPhase.L2
        If chkPhaseL3.Checked Then Phases = Phases Or enDownloadPhase.L3
        If chkPhaseL4.Checked Then Phases = Phases Or enDownloadPhase.L4
        Return Phases
    End Function

    Private Sub diaCustomDownloadConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpStartDate.Value = Today
        dtpEndDate.Value = Today
        UpdateControlStates()
    End Sub

    Private Sub Choice_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDateAll.CheckedChanged, rbDateRange.CheckedChanged, chkEventData.CheckedChanged, chkDetailedData.CheckedChanged, chkDailySummaryData.CheckedChanged, chkPhaseL1.CheckedChanged, chkPhaseL2.CheckedChanged, chkPhaseL3.CheckedChanged, chkPhaseL4.CheckedChanged
        UpdateControlStates()
    End Sub

    ''' <summary>
    ''' The dates can be edited only for a range, and OK needs at least one data set and one phase.
    ''' </summary>
    Private Sub UpdateControlStates()
        dtpStartDate.Enabled = rbDateRange.Checked
        dtpEndDate.Enabled = rbDateRange.Checked
        btnOk.Enabled = (chkEventData.Checked Or chkDetailedData.Checked Or chkDailySummaryData.Checked) And GetDownloadPhasesFromGUI() <> enDownloadPhase.None
    End Sub

End Class
