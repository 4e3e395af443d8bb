''' <summary>
''' The transmit queue (TXBuffer): one FIFO of the requests waiting to be sent and of the sent
''' requests waiting for their reply. The send routine takes the front request, sends it and puts
''' the same object back at the end with its attempts raised. A request leaves the queue only when
''' DataReceivedRoutine takes it out with its reply, or when it is removed or cleared, so "no longer
''' in the buffer" is the completion signal of every wait loop. Every member locks the queue, since
''' the UI timer, Invoke-d receive code and DoEvents wait loops all reach it.
''' </summary>
Public Class clsSendBuffer
    Private ReadOnly Requests As New List(Of clsMessage)

    ''' <summary>
    ''' Gates the regular polling only (subAddRegularRequestsToTheTXBuffer). Requests added
    ''' directly are always queued.
    ''' </summary>
    Friend Property Open As Boolean = True

    ''' <summary>
    ''' When False (multi-phase probes), a request that runs out of attempts is dropped on its own
    ''' instead of dropping the link, and one sent more than 3 times is not sent again.
    ''' </summary>
    Friend Property Required As Boolean = True

#Region "Adding and taking requests"

    ''' <summary>
    ''' Queues a request, unless the same request from the same origin is already waiting: the
    ''' regular polling queues its reads on every cycle, so while replies are slow or lost the
    ''' queue holds each read once and the waiting ones keep their turn to be resent.
    ''' </summary>
    Friend Sub AddRequestToEnd(ByVal Request As clsMessage)
        SyncLock Requests
            If Requests.Exists(Function(Queued) Queued.GetFrom = Request.GetFrom AndAlso Queued.GetRequest.SequenceEqual(Request.GetRequest)) Then Exit Sub
            Requests.Add(Request)
        End SyncLock
    End Sub

    Friend Sub AddRequestToFront(ByVal Request As clsMessage)
        SyncLock Requests
            Requests.Insert(0, Request)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Queues a read of NumOfAddressLocationsToReadMinusOne + 1 words from StartAddress.
    ''' </summary>
    Friend Sub AddReadRequestToEnd(ByVal StartAddress As UInt32, ByVal NumOfAddressLocationsToReadMinusOne As Byte, ByVal From As enFrom)
        Dim Request As New clsMessage
        Request.SetWithCreatedReadRequest(StartAddress, NumOfAddressLocationsToReadMinusOne, From)
        AddRequestToEnd(Request)
    End Sub

    Friend Sub AddWriteRequestToEnd(ByVal StartAddress As UInt32, ByVal DataToWrite() As UInt16, ByVal From As enFrom)
        Dim Request As New clsMessage
        Request.SetWithCreatedWriteRequest(StartAddress, DataToWrite, From)
        AddRequestToEnd(Request)
    End Sub

    ''' <summary>
    ''' Removes and returns the front request, or Nothing when the queue is empty.
    ''' </summary>
    Friend Function GetRequestFromFront() As clsMessage
        SyncLock Requests
            If Requests.Count = 0 Then Return Nothing
            Dim Request As clsMessage = Requests(0)
            Requests.RemoveAt(0)
            Return Request
        End SyncLock
    End Function

    ''' <summary>
    ''' The front request left in place, or Nothing when the queue is empty.
    ''' </summary>
    Friend Function PeekAtFrontRequest() As clsMessage
        SyncLock Requests
            Return If(Requests.Count = 0, Nothing, Requests(0))
        End SyncLock
    End Function

    ''' <summary>
    ''' Takes out and returns the sent request that a reply answers: the first one whose whole frame
    ''' starts the reply (a write is echoed whole, a read by its 8 header bytes), else the first one
    ''' whose header alone matches (a write echoed with other values). Nothing when none matches.
    ''' </summary>
    Friend Function TakeMatchingSentRequest(ByVal Response() As Byte) As clsMessage
        SyncLock Requests
            Dim Match As clsMessage = Nothing
            For Each Request As clsMessage In Requests
                If Request.GetAttempts > 0 AndAlso fnStartsWith(Response, Request.GetRequest, 8) Then
                    If fnStartsWith(Response, Request.GetRequest, Request.GetRequestLengthInBytes) Then
                        Match = Request
                        Exit For
                    End If
                    If Match Is Nothing Then Match = Request
                End If
            Next
            If Match IsNot Nothing Then Requests.Remove(Match)
            Return Match
        End SyncLock
    End Function

    Private Shared Function fnStartsWith(ByVal Response() As Byte, ByVal Request() As Byte, ByVal Length As Integer) As Boolean
        Return Response.Length >= Length AndAlso Response.Take(Length).SequenceEqual(Request.Take(Length))
    End Function

#End Region

#Region "Searching and removing"

    ''' <summary>
    ''' True while a request with exactly these bytes is queued or waiting for its reply.
    ''' </summary>
    Friend Function IsInBuffer(ByVal Request() As Byte) As Boolean
        SyncLock Requests
            Return Requests.Exists(Function(Queued) Queued.GetRequest.SequenceEqual(Request))
        End SyncLock
    End Function

    ''' <summary>
    ''' True while any request made by From is queued or waiting for its reply.
    ''' </summary>
    Friend Function IsInBuffer(ByVal From As enFrom) As Boolean
        SyncLock Requests
            Return Requests.Exists(Function(Queued) Queued.GetFrom = From)
        End SyncLock
    End Function

    Friend Sub RemoveRequests(ByVal From As enFrom)
        SyncLock Requests
            Requests.RemoveAll(Function(Queued) Queued.GetFrom = From)
        End SyncLock
    End Sub

    Friend Sub Clear()
        SyncLock Requests
            Requests.Clear()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Stops the regular polling (its callers set Open again when they are done), lets the queue
    ''' drain for up to TimeoutInMs (0 = not at all), keeping the form responsive, then discards
    ''' whatever is left.
    ''' </summary>
    Friend Sub FlushTxBuffer(ByVal TimeoutInMs As Integer)
        Open = False
        Dim FlushStarted As DateTime = Now
        Do While GetLength() > 0 AndAlso (Now - FlushStarted).TotalMilliseconds < TimeoutInMs
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Clear()
    End Sub

#End Region

#Region "Counts"

    Friend Function GetLength() As Integer
        SyncLock Requests
            Return Requests.Count
        End SyncLock
    End Function

    ''' <summary>
    ''' Requests sent at least once and still waiting for their reply.
    ''' </summary>
    Friend Function GetLength_SentMessages() As Integer
        SyncLock Requests
            Return Requests.Where(Function(Queued) Queued.GetAttempts >= 1).Count()
        End SyncLock
    End Function

    ''' <summary>
    ''' Requests sent more than once and still waiting for their reply.
    ''' </summary>
    Friend Function GetLength_ReSentMessages() As Integer
        SyncLock Requests
            Return Requests.Where(Function(Queued) Queued.GetAttempts >= 2).Count()
        End SyncLock
    End Function

#End Region

End Class
