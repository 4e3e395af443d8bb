' Shows a message box on a newly started thread, so the calling thread carries on without waiting
' for OK to be pressed. show picks one of three handlers by icon and starts a thread with the text
' as its argument; each handler shows an "SP LINK" box with only an OK button.
Imports System.Threading
Public Class clsMessageBoxOnNewThread

    Public Sub show(ByVal TextToDisp As String, Optional ByVal MessageBoxIcon As MessageBoxIcon = MessageBoxIcon.Exclamation)

        ' The started thread is handed the text when it starts, so a later call on the same
        ' instance does not change the text shown.

        Dim MyNewMessageBoxTimer As Thread
        ' Only Asterisk gives the information icon; every other icon, Exclamation included, ends
        ' up showing the Exclamation icon.
        Select Case MessageBoxIcon

            Case MessageBoxIcon.Asterisk
                MyNewMessageBoxTimer = New Thread(AddressOf subLowLevelShowMessageBoxInformation)
            Case MessageBoxIcon.Exclamation
                MyNewMessageBoxTimer = New Thread(AddressOf subLowLevelShowMessageBoxWarning)
            Case Else
                MyNewMessageBoxTimer = New Thread(AddressOf subLowLevelShowMessageBoxExclamation)
        End Select
        MyNewMessageBoxTimer.Start(TextToDisp)

    End Sub
    ''' <summary>
    ''' The parameter is Object because Thread.Start passes its argument as Object; CStr turns it
    ''' back into text.
    ''' </summary>
    Public Sub subLowLevelShowMessageBoxExclamation(ByVal TextToDisp As Object)
        MessageBox.Show(CStr(TextToDisp), "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub
    Public Sub subLowLevelShowMessageBoxInformation(ByVal TextToDisp As Object)
        MessageBox.Show(CStr(TextToDisp), "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub
    Public Sub subLowLevelShowMessageBoxWarning(ByVal TextToDisp As Object)
        MessageBox.Show(CStr(TextToDisp), "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

End Class
