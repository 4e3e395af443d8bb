''' <summary>
''' The comms performance window: a log of the requests sent and replies received, and the
''' counters the send routine and the FFFF check keep. The comms code writes to its default
''' instance whether or not it is shown; btnCommsSystemPerformanceLaunch_Click shows it.
''' </summary>
Public Class fclsCommunicationsSystemPerformance

    ''' <summary>
    ''' The log keeps the newest lines only, as it grows with every request while connected.
    ''' </summary>
    Private Const MaxNumberOfMessages As Integer = 1000

    ''' <summary>
    ''' Adds a line to the log, stamped with the time.
    ''' </summary>
    Friend Sub AddMessage(ByVal Message As String)
        lbMessages.Items.Add(Now.ToString("HH:mm:ss.fff") & "  " & Message)
        If lbMessages.Items.Count > MaxNumberOfMessages Then lbMessages.Items.RemoveAt(0)
        lbMessages.TopIndex = lbMessages.Items.Count - 1
    End Sub

    ''' <summary>
    ''' Adds text to the end of the last line of the log.
    ''' </summary>
    Friend Sub AppendMessage(ByVal Message As String)
        If lbMessages.Items.Count = 0 Then
            AddMessage(Message)
        Else
            lbMessages.Items(lbMessages.Items.Count - 1) &= Message
        End If
    End Sub

End Class
