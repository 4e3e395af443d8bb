' Stand-in for the ZModem.dll file sender (ZModem.ZModemSender) that the legacy firmware path loads; it is not a ZModem implementation: Start sends nothing and reports that on the message label.
Imports System.IO.Ports

Namespace ZModem

    Public Class ZModemSender

        Public mySerial As New SerialPort
        Public _MessageOutput As Label
        Public _ZmodemProgressbar As ProgressBar

        Private ReadOnly FileLength As Long

        ''' <summary>
        ''' Throws when the file cannot be read.
        ''' </summary>
        Public Sub New(ByVal FileAndPath As String)
            FileLength = New IO.FileInfo(FileAndPath).Length
        End Sub

        ''' <summary>
        ''' Sends nothing: reports that no ZModem transfer is available and closes the port.
        ''' </summary>
        Public Sub Start()
            _MessageOutput.Text = "ZModem transfer of " & FileLength & " bytes is not available (stand-in)"
            _ZmodemProgressbar.Value = _ZmodemProgressbar.Minimum
            mySerial.Close()
        End Sub

    End Class

End Namespace
