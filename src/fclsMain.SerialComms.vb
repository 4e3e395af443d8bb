' Times serial message traffic: it measures a request's round trip, returns the receive state
' machine to LookingForStart when a header or body read stalls until the timeout timer ticks, and
' formats elapsed connection time for the status bar and the performance window. The receive
' state, timeout counters and connection start time are fields shared across fclsMain.
Option Explicit On

Imports ZedGraph
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Imports System.Management
Imports System.Threading

Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents RecieveTimeOutTimer As System.Windows.Forms.Timer

#Region "  ~~~~~~~~~~~~~~~~~~~~~~~ SERIAL COMMS ~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~"

    '----------------------------------------------------------
    'Lots of ways to calculate roundtrip time
    '----------------------------------------------------------
    Private Function UpdateRoundTripDisplays(ByVal ThisRequest As clsMessage) As Integer

        Dim NewPing As Integer

        'Check for Zero time, probably message wasn't delivered
        If ThisRequest.GetReturnTime() = DateTime.MinValue Then Return 0

        Try
            'Calculate most recent ping time.
            Dim span As TimeSpan = Now() - ThisRequest.getTransmitTime
            NewPing = span.TotalMilliseconds

            UpdateRoundTripDisplays = NewPing

            ' Static locals take the first ping once and then keep their values across calls.
            Static StaticPing As Integer = NewPing
            Static FilteredPing As Integer = NewPing
            'Smooth output a little
            FilteredPing = Math.Max(NewPing, FilteredPing)
            ' After the Max step FilteredPing is never below NewPing, so it rises instantly but
            ' decays a hundredth per call: 200 then 100 gives 199.
            FilteredPing = FilteredPing + (NewPing - FilteredPing) / 100

            ' Moves a fifth of the way toward the new ping: 100 then 150 gives 110.
            StaticPing = StaticPing + (NewPing - StaticPing) / 5

        Catch ex As Exception
        End Try

    End Function

    Private Sub RecieveTimeOutTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecieveTimeOutTimer.Tick


        Dim bolShowTimeouts As Boolean

        bolShowTimeouts = False


        If CurrentCommsRxState = enCommsRxState.GetHeader Then
            RecieveTimeOutTimer.Stop()
            CurrentCommsRxState = enCommsRxState.LookingForStart
            HeaderTimeouts = HeaderTimeouts + 1
            If RAndDModeEnabled And bolShowTimeouts Then
                MsgBox("Message Header Timeout occurred. Total = " & HeaderTimeouts)
            End If
        End If

        ' The header branch has already set LookingForStart, so at most one branch runs per tick.
        If CurrentCommsRxState = enCommsRxState.GetBody Then
            RecieveTimeOutTimer.Stop()
            CurrentCommsRxState = enCommsRxState.LookingForStart
            BodyTimeouts = BodyTimeouts + 1
            If RAndDModeEnabled And bolShowTimeouts Then
                MsgBox("Message Body Timeout occurred. Total = " & BodyTimeouts)
            End If
        End If

    End Sub

    '----------------------------------------------------------
    ' Code to display connection time on the status bar
    '----------------------------------------------------------
    Public Sub subDisplayConectionTimer()


        If DisplayConectionTimer Then

            TimePastSinceConnection = Now - TimeOfConnection


            ' Hours come from truncated TotalHours, so 26 hours 5 minutes 9 seconds shows 26:05:09
            ' rather than wrapping at a day.
            lblConectionTimeStatusBar.Text = Int(TimePastSinceConnection.TotalHours).ToString.PadLeft(2, "0") & ":" & TimePastSinceConnection.Minutes.ToString.PadLeft(2, "0") & ":" & TimePastSinceConnection.Seconds.ToString.PadLeft(2, "0")

            fclsCommunicationsSystemPerformance.tbConnectionTime.Text = Int(TimePastSinceConnection.TotalHours).ToString.PadLeft(2, "0") & ":" & TimePastSinceConnection.Minutes.ToString.PadLeft(2, "0") & ":" & TimePastSinceConnection.Seconds.ToString.PadLeft(2, "0")

        End If

    End Sub

#End Region

End Class
