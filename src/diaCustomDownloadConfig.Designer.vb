<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaCustomDownloadConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbDataSets = New System.Windows.Forms.GroupBox
        Me.chkEventData = New System.Windows.Forms.CheckBox
        Me.chkDetailedData = New System.Windows.Forms.CheckBox
        Me.chkDailySummaryData = New System.Windows.Forms.CheckBox
        Me.gbDates = New System.Windows.Forms.GroupBox
        Me.rbDateAll = New System.Windows.Forms.RadioButton
        Me.rbDateRange = New System.Windows.Forms.RadioButton
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.gbPhases = New System.Windows.Forms.GroupBox
        Me.chkPhaseL1 = New System.Windows.Forms.CheckBox
        Me.chkPhaseL2 = New System.Windows.Forms.CheckBox
        Me.chkPhaseL3 = New System.Windows.Forms.CheckBox
        Me.chkPhaseL4 = New System.Windows.Forms.CheckBox
        Me.chkIncludeSlaves = New System.Windows.Forms.CheckBox
        Me.btnOk = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gbDataSets.SuspendLayout()
        Me.gbDates.SuspendLayout()
        Me.gbPhases.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDataSets
        '
        Me.gbDataSets.Controls.Add(Me.chkEventData)
        Me.gbDataSets.Controls.Add(Me.chkDetailedData)
        Me.gbDataSets.Controls.Add(Me.chkDailySummaryData)
        Me.gbDataSets.Location = New System.Drawing.Point(12, 12)
        Me.gbDataSets.Name = "gbDataSets"
        Me.gbDataSets.Size = New System.Drawing.Size(200, 96)
        Me.gbDataSets.TabIndex = 0
        Me.gbDataSets.TabStop = False
        Me.gbDataSets.Text = "Data To Download"
        '
        'chkEventData
        '
        Me.chkEventData.AutoSize = True
        Me.chkEventData.Checked = True
        Me.chkEventData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEventData.Location = New System.Drawing.Point(12, 20)
        Me.chkEventData.Name = "chkEventData"
        Me.chkEventData.Size = New System.Drawing.Size(80, 17)
        Me.chkEventData.TabIndex = 0
        Me.chkEventData.Text = "Event Data"
        Me.chkEventData.UseVisualStyleBackColor = True
        '
        'chkDetailedData
        '
        Me.chkDetailedData.AutoSize = True
        Me.chkDetailedData.Checked = True
        Me.chkDetailedData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDetailedData.Location = New System.Drawing.Point(12, 44)
        Me.chkDetailedData.Name = "chkDetailedData"
        Me.chkDetailedData.Size = New System.Drawing.Size(92, 17)
        Me.chkDetailedData.TabIndex = 1
        Me.chkDetailedData.Text = "Detailed Data"
        Me.chkDetailedData.UseVisualStyleBackColor = True
        '
        'chkDailySummaryData
        '
        Me.chkDailySummaryData.AutoSize = True
        Me.chkDailySummaryData.Checked = True
        Me.chkDailySummaryData.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDailySummaryData.Location = New System.Drawing.Point(12, 68)
        Me.chkDailySummaryData.Name = "chkDailySummaryData"
        Me.chkDailySummaryData.Size = New System.Drawing.Size(124, 17)
        Me.chkDailySummaryData.TabIndex = 2
        Me.chkDailySummaryData.Text = "Daily Summary Data"
        Me.chkDailySummaryData.UseVisualStyleBackColor = True
        '
        'gbDates
        '
        Me.gbDates.Controls.Add(Me.rbDateAll)
        Me.gbDates.Controls.Add(Me.rbDateRange)
        Me.gbDates.Controls.Add(Me.lblStartDate)
        Me.gbDates.Controls.Add(Me.dtpStartDate)
        Me.gbDates.Controls.Add(Me.lblEndDate)
        Me.gbDates.Controls.Add(Me.dtpEndDate)
        Me.gbDates.Location = New System.Drawing.Point(12, 114)
        Me.gbDates.Name = "gbDates"
        Me.gbDates.Size = New System.Drawing.Size(200, 122)
        Me.gbDates.TabIndex = 1
        Me.gbDates.TabStop = False
        Me.gbDates.Text = "Dates"
        '
        'rbDateAll
        '
        Me.rbDateAll.AutoSize = True
        Me.rbDateAll.Checked = True
        Me.rbDateAll.Location = New System.Drawing.Point(12, 20)
        Me.rbDateAll.Name = "rbDateAll"
        Me.rbDateAll.Size = New System.Drawing.Size(64, 17)
        Me.rbDateAll.TabIndex = 0
        Me.rbDateAll.TabStop = True
        Me.rbDateAll.Text = "All Dates"
        Me.rbDateAll.UseVisualStyleBackColor = True
        '
        'rbDateRange
        '
        Me.rbDateRange.AutoSize = True
        Me.rbDateRange.Location = New System.Drawing.Point(12, 43)
        Me.rbDateRange.Name = "rbDateRange"
        Me.rbDateRange.Size = New System.Drawing.Size(87, 17)
        Me.rbDateRange.TabIndex = 1
        Me.rbDateRange.Text = "Date Range"
        Me.rbDateRange.UseVisualStyleBackColor = True
        '
        'lblStartDate
        '
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Location = New System.Drawing.Point(28, 69)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(33, 13)
        Me.lblStartDate.TabIndex = 2
        Me.lblStartDate.Text = "From:"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpStartDate.Location = New System.Drawing.Point(70, 66)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpStartDate.TabIndex = 3
        '
        'lblEndDate
        '
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Location = New System.Drawing.Point(28, 95)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(23, 13)
        Me.lblEndDate.TabIndex = 4
        Me.lblEndDate.Text = "To:"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEndDate.Location = New System.Drawing.Point(70, 92)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(110, 20)
        Me.dtpEndDate.TabIndex = 5
        '
        'gbPhases
        '
        Me.gbPhases.Controls.Add(Me.chkPhaseL1)
        Me.gbPhases.Controls.Add(Me.chkPhaseL2)
        Me.gbPhases.Controls.Add(Me.chkPhaseL3)
        Me.gbPhases.Controls.Add(Me.chkPhaseL4)
        Me.gbPhases.Location = New System.Drawing.Point(218, 12)
        Me.gbPhases.Name = "gbPhases"
        Me.gbPhases.Size = New System.Drawing.Size(140, 120)
        Me.gbPhases.TabIndex = 2
        Me.gbPhases.TabStop = False
        Me.gbPhases.Text = "Phases"
        '
        'chkPhaseL1
        '
        Me.chkPhaseL1.AutoSize = True
        Me.chkPhaseL1.Checked = True
        Me.chkPhaseL1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPhaseL1.Location = New System.Drawing.Point(12, 20)
        Me.chkPhaseL1.Name = "chkPhaseL1"
        Me.chkPhaseL1.Size = New System.Drawing.Size(50, 17)
        Me.chkPhaseL1.TabIndex = 0
        Me.chkPhaseL1.Text = "L1"
        Me.chkPhaseL1.UseVisualStyleBackColor = True
        '
        'chkPhaseL2
        '
        Me.chkPhaseL2.AutoSize = True
        Me.chkPhaseL2.Checked = True
        Me.chkPhaseL2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPhaseL2.Location = New System.Drawing.Point(12, 44)
        Me.chkPhaseL2.Name = "chkPhaseL2"
        Me.chkPhaseL2.Size = New System.Drawing.Size(50, 17)
        Me.chkPhaseL2.TabIndex = 1
        Me.chkPhaseL2.Text = "L2"
        Me.chkPhaseL2.UseVisualStyleBackColor = True
        '
        'chkPhaseL3
        '
        Me.chkPhaseL3.AutoSize = True
        Me.chkPhaseL3.Checked = True
        Me.chkPhaseL3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPhaseL3.Location = New System.Drawing.Point(12, 68)
        Me.chkPhaseL3.Name = "chkPhaseL3"
        Me.chkPhaseL3.Size = New System.Drawing.Size(50, 17)
        Me.chkPhaseL3.TabIndex = 2
        Me.chkPhaseL3.Text = "L3"
        Me.chkPhaseL3.UseVisualStyleBackColor = True
        '
        'chkPhaseL4
        '
        Me.chkPhaseL4.AutoSize = True
        Me.chkPhaseL4.Checked = True
        Me.chkPhaseL4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPhaseL4.Location = New System.Drawing.Point(12, 92)
        Me.chkPhaseL4.Name = "chkPhaseL4"
        Me.chkPhaseL4.Size = New System.Drawing.Size(50, 17)
        Me.chkPhaseL4.TabIndex = 3
        Me.chkPhaseL4.Text = "Split"
        Me.chkPhaseL4.UseVisualStyleBackColor = True
        '
        'chkIncludeSlaves
        '
        Me.chkIncludeSlaves.AutoSize = True
        Me.chkIncludeSlaves.Location = New System.Drawing.Point(230, 142)
        Me.chkIncludeSlaves.Name = "chkIncludeSlaves"
        Me.chkIncludeSlaves.Size = New System.Drawing.Size(109, 17)
        Me.chkIncludeSlaves.TabIndex = 3
        Me.chkIncludeSlaves.Text = "Include Replicas"
        Me.chkIncludeSlaves.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(202, 248)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "Download"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(283, 248)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'diaCustomDownloadConfig
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(370, 283)
        Me.Controls.Add(Me.gbDataSets)
        Me.Controls.Add(Me.gbDates)
        Me.Controls.Add(Me.gbPhases)
        Me.Controls.Add(Me.chkIncludeSlaves)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaCustomDownloadConfig"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Custom Download"
        Me.gbDataSets.ResumeLayout(False)
        Me.gbDataSets.PerformLayout()
        Me.gbDates.ResumeLayout(False)
        Me.gbDates.PerformLayout()
        Me.gbPhases.ResumeLayout(False)
        Me.gbPhases.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbDataSets As System.Windows.Forms.GroupBox
    Friend WithEvents chkEventData As System.Windows.Forms.CheckBox
    Friend WithEvents chkDetailedData As System.Windows.Forms.CheckBox
    Friend WithEvents chkDailySummaryData As System.Windows.Forms.CheckBox
    Friend WithEvents gbDates As System.Windows.Forms.GroupBox
    Friend WithEvents rbDateAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbDateRange As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbPhases As System.Windows.Forms.GroupBox
    Friend WithEvents chkPhaseL1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhaseL2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhaseL3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPhaseL4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeSlaves As System.Windows.Forms.CheckBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
