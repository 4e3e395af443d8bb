Imports System.Threading
''' <summary>
''' Shows a message box on its own thread so the caller carries on at once.
''' </summary>
Public Class clsMessageBoxOnNewThread

#Region "Variables"

    Private textToBeDisplayedInMessageBox As String

#End Region

    Public Sub show(ByVal TextToDisp As String, Optional ByVal MessageBoxIcon As MessageBoxIcon = MessageBoxIcon.Exclamation)

        ' The started thread shows its own copy of the text, so a later call on the same instance
        ' does not change the text shown.
        textToBeDisplayedInMessageBox = TextToDisp
        Dim textForThisBox As String = TextToDisp

        Dim MyNewMessageBoxTimer As Thread
        ' Asterisk shows an information box. Every other icon shows Exclamation.
        Select Case MessageBoxIcon

            Case MessageBoxIcon.Asterisk
                MyNewMessageBoxTimer = New Thread(New ThreadStart(Sub() MessageBox.Show(textForThisBox, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)))
            Case MessageBoxIcon.Exclamation
                MyNewMessageBoxTimer = New Thread(New ThreadStart(Sub() MessageBox.Show(textForThisBox, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)))
            Case Else
                MyNewMessageBoxTimer = New Thread(New ThreadStart(Sub() MessageBox.Show(textForThisBox, "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)))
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
