''' <summary>
''' Explains how to reach the help. Used as the default instance through display: from the Help
''' menu or F1 (FromSPLINK), and once at start-up (OnStartUp) while the "DisplayHelpOnStartUp"
''' registry value, which mnuShowHelpOnStartUp shows and sets, is 1.
''' </summary>
Public Class fclsHelpOnHelp

    Friend Enum enViewMode
        FromSPLINK
        OnStartUp
    End Enum

    ''' <summary>
    ''' Shows the window without blocking the main window. OnStartUp shows nothing when the user has
    ''' turned the start-up display off; a missing value counts as on, as in subChangeSoftwareMode.
    ''' </summary>
    Friend Sub display(ByVal ViewMode As enViewMode)
        If ViewMode = enViewMode.OnStartUp And GetRegistryValueDWord(RegDisplayHelpOnStartUp, 1, "") <> 1 Then Exit Sub

        Me.Show()
        Me.Activate()
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

End Class
