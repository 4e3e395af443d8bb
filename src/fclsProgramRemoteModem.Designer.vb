<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsProgramRemoteModem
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
        Me.components = New System.ComponentModel.Container
        Me.lblInstructions = New System.Windows.Forms.Label
        Me.lblComPort = New System.Windows.Forms.Label
        Me.cbComPort = New System.Windows.Forms.ComboBox
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.cbBaudRate = New System.Windows.Forms.ComboBox
        Me.btnProgram = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SerialPortModem = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'lblInstructions
        '
        Me.lblInstructions.Location = New System.Drawing.Point(12, 9)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(360, 58)
        Me.lblInstructions.TabIndex = 0
        Me.lblInstructions.Text = "Connect the modem that will be installed with the SP PRO to a serial port of this " & _
            "computer and switch it on. Programming sets it to answer calls by itself and to " & _
            "talk to the SP PRO at the baud rate below, and stores these settings in the modem."
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = True
        Me.lblComPort.Location = New System.Drawing.Point(12, 79)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(53, 13)
        Me.lblComPort.TabIndex = 1
        Me.lblComPort.Text = "COM Port"
        '
        'cbComPort
        '
        Me.cbComPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbComPort.FormattingEnabled = True
        Me.cbComPort.Location = New System.Drawing.Point(160, 76)
        Me.cbComPort.Name = "cbComPort"
        Me.cbComPort.Size = New System.Drawing.Size(121, 21)
        Me.cbComPort.TabIndex = 2
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(12, 106)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(126, 13)
        Me.lblBaudRate.TabIndex = 3
        Me.lblBaudRate.Text = "SP PRO Baud Rate"
        '
        'cbBaudRate
        '
        Me.cbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBaudRate.FormattingEnabled = True
        Me.cbBaudRate.Location = New System.Drawing.Point(160, 103)
        Me.cbBaudRate.Name = "cbBaudRate"
        Me.cbBaudRate.Size = New System.Drawing.Size(121, 21)
        Me.cbBaudRate.TabIndex = 4
        '
        'btnProgram
        '
        Me.btnProgram.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProgram.Location = New System.Drawing.Point(216, 140)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(75, 23)
        Me.btnProgram.TabIndex = 5
        Me.btnProgram.Text = "Program"
        Me.btnProgram.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(297, 140)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'SerialPortModem
        '
        Me.SerialPortModem.DtrEnable = True
        Me.SerialPortModem.RtsEnable = True
        '
        'fclsProgramRemoteModem
        '
        Me.AcceptButton = Me.btnProgram
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(384, 175)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnProgram)
        Me.Controls.Add(Me.cbBaudRate)
        Me.Controls.Add(Me.lblBaudRate)
        Me.Controls.Add(Me.cbComPort)
        Me.Controls.Add(Me.lblComPort)
        Me.Controls.Add(Me.lblInstructions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsProgramRemoteModem"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Modem Programmer - SP LINK"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents lblComPort As System.Windows.Forms.Label
    Friend WithEvents cbComPort As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents cbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents btnProgram As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents SerialPortModem As System.IO.Ports.SerialPort
End Class
