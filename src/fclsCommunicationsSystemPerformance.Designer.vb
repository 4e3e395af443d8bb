<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsCommunicationsSystemPerformance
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
        Me.lblConnectionTime = New System.Windows.Forms.Label()
        Me.tbConnectionTime = New System.Windows.Forms.TextBox()
        Me.lblNumberOfRequests = New System.Windows.Forms.Label()
        Me.tbNumberOfRequests = New System.Windows.Forms.TextBox()
        Me.lblNumberOfTxBufferMsgs = New System.Windows.Forms.Label()
        Me.tbNumberOfTxBufferMsgs = New System.Windows.Forms.TextBox()
        Me.lblNumberOfTxBufferMsgsReSent = New System.Windows.Forms.Label()
        Me.tbNumberOfTxBufferMsgsReSent = New System.Windows.Forms.TextBox()
        Me.lblMostReSendsForAMsg = New System.Windows.Forms.Label()
        Me.tbMostReSendsForAMsg = New System.Windows.Forms.TextBox()
        Me.lblPacketsFF = New System.Windows.Forms.Label()
        Me.tbPacketsFF = New System.Windows.Forms.TextBox()
        Me.lbMessages = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblConnectionTime
        '
        Me.lblConnectionTime.AutoSize = True
        Me.lblConnectionTime.Location = New System.Drawing.Point(12, 15)
        Me.lblConnectionTime.Name = "lblConnectionTime"
        Me.lblConnectionTime.Size = New System.Drawing.Size(170, 13)
        Me.lblConnectionTime.TabIndex = 0
        Me.lblConnectionTime.Text = "Connection time"
        '
        'tbConnectionTime
        '
        Me.tbConnectionTime.Location = New System.Drawing.Point(200, 12)
        Me.tbConnectionTime.Name = "tbConnectionTime"
        Me.tbConnectionTime.ReadOnly = True
        Me.tbConnectionTime.Size = New System.Drawing.Size(100, 20)
        Me.tbConnectionTime.TabIndex = 1
        Me.tbConnectionTime.Text = "00:00:00"
        '
        'lblNumberOfRequests
        '
        Me.lblNumberOfRequests.AutoSize = True
        Me.lblNumberOfRequests.Location = New System.Drawing.Point(12, 41)
        Me.lblNumberOfRequests.Name = "lblNumberOfRequests"
        Me.lblNumberOfRequests.Size = New System.Drawing.Size(170, 13)
        Me.lblNumberOfRequests.TabIndex = 2
        Me.lblNumberOfRequests.Text = "Requests awaiting a reply"
        '
        'tbNumberOfRequests
        '
        Me.tbNumberOfRequests.Location = New System.Drawing.Point(200, 38)
        Me.tbNumberOfRequests.Name = "tbNumberOfRequests"
        Me.tbNumberOfRequests.ReadOnly = True
        Me.tbNumberOfRequests.Size = New System.Drawing.Size(100, 20)
        Me.tbNumberOfRequests.TabIndex = 3
        Me.tbNumberOfRequests.Text = "0"
        '
        'lblNumberOfTxBufferMsgs
        '
        Me.lblNumberOfTxBufferMsgs.AutoSize = True
        Me.lblNumberOfTxBufferMsgs.Location = New System.Drawing.Point(12, 67)
        Me.lblNumberOfTxBufferMsgs.Name = "lblNumberOfTxBufferMsgs"
        Me.lblNumberOfTxBufferMsgs.Size = New System.Drawing.Size(170, 13)
        Me.lblNumberOfTxBufferMsgs.TabIndex = 4
        Me.lblNumberOfTxBufferMsgs.Text = "Requests in the transmit buffer"
        '
        'tbNumberOfTxBufferMsgs
        '
        Me.tbNumberOfTxBufferMsgs.Location = New System.Drawing.Point(200, 64)
        Me.tbNumberOfTxBufferMsgs.Name = "tbNumberOfTxBufferMsgs"
        Me.tbNumberOfTxBufferMsgs.ReadOnly = True
        Me.tbNumberOfTxBufferMsgs.Size = New System.Drawing.Size(100, 20)
        Me.tbNumberOfTxBufferMsgs.TabIndex = 5
        Me.tbNumberOfTxBufferMsgs.Text = "0"
        '
        'lblNumberOfTxBufferMsgsReSent
        '
        Me.lblNumberOfTxBufferMsgsReSent.AutoSize = True
        Me.lblNumberOfTxBufferMsgsReSent.Location = New System.Drawing.Point(12, 93)
        Me.lblNumberOfTxBufferMsgsReSent.Name = "lblNumberOfTxBufferMsgsReSent"
        Me.lblNumberOfTxBufferMsgsReSent.Size = New System.Drawing.Size(170, 13)
        Me.lblNumberOfTxBufferMsgsReSent.TabIndex = 6
        Me.lblNumberOfTxBufferMsgsReSent.Text = "Requests re-sent"
        '
        'tbNumberOfTxBufferMsgsReSent
        '
        Me.tbNumberOfTxBufferMsgsReSent.Location = New System.Drawing.Point(200, 90)
        Me.tbNumberOfTxBufferMsgsReSent.Name = "tbNumberOfTxBufferMsgsReSent"
        Me.tbNumberOfTxBufferMsgsReSent.ReadOnly = True
        Me.tbNumberOfTxBufferMsgsReSent.Size = New System.Drawing.Size(100, 20)
        Me.tbNumberOfTxBufferMsgsReSent.TabIndex = 7
        Me.tbNumberOfTxBufferMsgsReSent.Text = "0"
        '
        'lblMostReSendsForAMsg
        '
        Me.lblMostReSendsForAMsg.AutoSize = True
        Me.lblMostReSendsForAMsg.Location = New System.Drawing.Point(12, 119)
        Me.lblMostReSendsForAMsg.Name = "lblMostReSendsForAMsg"
        Me.lblMostReSendsForAMsg.Size = New System.Drawing.Size(170, 13)
        Me.lblMostReSendsForAMsg.TabIndex = 8
        Me.lblMostReSendsForAMsg.Text = "Most re-sends of one request"
        '
        'tbMostReSendsForAMsg
        '
        Me.tbMostReSendsForAMsg.Location = New System.Drawing.Point(200, 116)
        Me.tbMostReSendsForAMsg.Name = "tbMostReSendsForAMsg"
        Me.tbMostReSendsForAMsg.ReadOnly = True
        Me.tbMostReSendsForAMsg.Size = New System.Drawing.Size(100, 20)
        Me.tbMostReSendsForAMsg.TabIndex = 9
        Me.tbMostReSendsForAMsg.Text = "0"
        '
        'lblPacketsFF
        '
        Me.lblPacketsFF.AutoSize = True
        Me.lblPacketsFF.Location = New System.Drawing.Point(12, 145)
        Me.lblPacketsFF.Name = "lblPacketsFF"
        Me.lblPacketsFF.Size = New System.Drawing.Size(170, 13)
        Me.lblPacketsFF.TabIndex = 10
        Me.lblPacketsFF.Text = "Replies of only FFFF"
        '
        'tbPacketsFF
        '
        Me.tbPacketsFF.Location = New System.Drawing.Point(200, 142)
        Me.tbPacketsFF.Name = "tbPacketsFF"
        Me.tbPacketsFF.ReadOnly = True
        Me.tbPacketsFF.Size = New System.Drawing.Size(100, 20)
        Me.tbPacketsFF.TabIndex = 11
        Me.tbPacketsFF.Text = "0"
        '
        'lbMessages
        '
        Me.lbMessages.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbMessages.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMessages.HorizontalScrollbar = True
        Me.lbMessages.IntegralHeight = False
        Me.lbMessages.Location = New System.Drawing.Point(12, 170)
        Me.lbMessages.Name = "lbMessages"
        Me.lbMessages.Size = New System.Drawing.Size(560, 280)
        Me.lbMessages.TabIndex = 12
        '
        'fclsCommunicationsSystemPerformance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 462)
        Me.Controls.Add(Me.lblConnectionTime)
        Me.Controls.Add(Me.tbConnectionTime)
        Me.Controls.Add(Me.lblNumberOfRequests)
        Me.Controls.Add(Me.tbNumberOfRequests)
        Me.Controls.Add(Me.lblNumberOfTxBufferMsgs)
        Me.Controls.Add(Me.tbNumberOfTxBufferMsgs)
        Me.Controls.Add(Me.lblNumberOfTxBufferMsgsReSent)
        Me.Controls.Add(Me.tbNumberOfTxBufferMsgsReSent)
        Me.Controls.Add(Me.lblMostReSendsForAMsg)
        Me.Controls.Add(Me.tbMostReSendsForAMsg)
        Me.Controls.Add(Me.lblPacketsFF)
        Me.Controls.Add(Me.tbPacketsFF)
        Me.Controls.Add(Me.lbMessages)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "fclsCommunicationsSystemPerformance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Communications System Performance"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblConnectionTime As System.Windows.Forms.Label
    Friend WithEvents tbConnectionTime As System.Windows.Forms.TextBox
    Friend WithEvents lblNumberOfRequests As System.Windows.Forms.Label
    Friend WithEvents tbNumberOfRequests As System.Windows.Forms.TextBox
    Friend WithEvents lblNumberOfTxBufferMsgs As System.Windows.Forms.Label
    Friend WithEvents tbNumberOfTxBufferMsgs As System.Windows.Forms.TextBox
    Friend WithEvents lblNumberOfTxBufferMsgsReSent As System.Windows.Forms.Label
    Friend WithEvents tbNumberOfTxBufferMsgsReSent As System.Windows.Forms.TextBox
    Friend WithEvents lblMostReSendsForAMsg As System.Windows.Forms.Label
    Friend WithEvents tbMostReSendsForAMsg As System.Windows.Forms.TextBox
    Friend WithEvents lblPacketsFF As System.Windows.Forms.Label
    Friend WithEvents tbPacketsFF As System.Windows.Forms.TextBox
    Friend WithEvents lbMessages As System.Windows.Forms.ListBox
End Class
