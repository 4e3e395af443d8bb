<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fclsHelpOnHelp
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
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblRightClick = New System.Windows.Forms.Label
        Me.lblHelpMenu = New System.Windows.Forms.Label
        Me.lblThisWindow = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(12, 12)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(185, 20)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "How to access help"
        '
        'lblRightClick
        '
        Me.lblRightClick.Location = New System.Drawing.Point(13, 44)
        Me.lblRightClick.Name = "lblRightClick"
        Me.lblRightClick.Size = New System.Drawing.Size(395, 42)
        Me.lblRightClick.TabIndex = 1
        Me.lblRightClick.Text = "Right-click any setting, reading, button or menu item to open the SP LINK manual " & _
            "at the section that describes it."
        '
        'lblHelpMenu
        '
        Me.lblHelpMenu.Location = New System.Drawing.Point(13, 92)
        Me.lblHelpMenu.Name = "lblHelpMenu"
        Me.lblHelpMenu.Size = New System.Drawing.Size(395, 42)
        Me.lblHelpMenu.TabIndex = 2
        Me.lblHelpMenu.Text = "The Help menu opens the whole SP LINK manual, the SP PRO manuals and the SP LINK " & _
            "support web page."
        '
        'lblThisWindow
        '
        Me.lblThisWindow.Location = New System.Drawing.Point(13, 140)
        Me.lblThisWindow.Name = "lblThisWindow"
        Me.lblThisWindow.Size = New System.Drawing.Size(395, 30)
        Me.lblThisWindow.TabIndex = 3
        Me.lblThisWindow.Text = "Press F1 in the main window to show this window again."
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(333, 176)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'fclsHelpOnHelp
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 211)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblThisWindow)
        Me.Controls.Add(Me.lblHelpMenu)
        Me.Controls.Add(Me.lblRightClick)
        Me.Controls.Add(Me.lblHeading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fclsHelpOnHelp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help - SP LINK"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblRightClick As System.Windows.Forms.Label
    Friend WithEvents lblHelpMenu As System.Windows.Forms.Label
    Friend WithEvents lblThisWindow As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
