Imports System.Threading
''' <summary>
''' Shows a message box on its own thread so the caller carries on at once.
''' </summary>
Public Class clsMessageBoxOnNewThread

#Region "Variables"

    Private textToBeDisplayedInMessageBox As String

#End Region

    Public Sub show(ByVal TextToDisp As String, Optional ByVal MessageBoxIcon As MessageBoxIcon = MessageBoxIcon.Exclamation)

        ' The started thread reads this field, not a copy. A later call on the same instance can
        ' change the text shown.
        textToBeDisplayedInMessageBox = TextToDisp

        Dim MyNewMessageBoxTimer As Thread
        ' Asterisk shows an information box. Every other icon shows Exclamation.
        Select Case MessageBoxIcon

            Case MessageBoxIcon.Asterisk
                MyNewMessageBoxTimer = New Thread(AddressOf subLowLevelShowMessageBoxInformation)
            Case MessageBoxIcon.Exclamation
                MyNewMessageBoxTimer = New Thread(AddressOf subLowLevelShowMessageBoxWarning)
            Case Else
                MyNewMessageBoxTimer = New Thread(AddressOf subLowLevelShowMessageBoxExclamation)
        End Select
        ' This is a foreground thread, so the process stays alive until the box is closed.
        MyNewMessageBoxTimer.Start()

    End Sub
    Public Sub subLowLevelShowMessageBoxExclamation()
        MessageBox.Show(textToBeDisplayedInMessageBox, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    Public Sub subLowLevelShowMessageBoxInformation()
        MessageBox.Show(textToBeDisplayedInMessageBox, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub
    Public Sub subLowLevelShowMessageBoxWarning()
        MessageBox.Show(textToBeDisplayedInMessageBox, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

End Class
