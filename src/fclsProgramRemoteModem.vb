Imports System.Threading

''' <summary>
''' File › Modem programmer. Programs, over a serial port of this computer, the modem that is to be
''' installed with the SP PRO as the far end of a Modem connection: it answers calls by itself,
''' talks to the SP PRO at a fixed baud rate, ignores DTR, echoes nothing, gives no result codes and
''' keeps these settings in its stored profile. Progress goes through the ReportModemProg* methods
''' of splashShowProgress.
''' </summary>
Public Class fclsProgramRemoteModem

    ''' <summary>
    ''' The reply to an accepted command while verbal result codes (V1) are on.
    ''' </summary>
    Private Const ModemOK As String = "OK"

    Private Sub fclsProgramRemoteModem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each PortName As String In My.Computer.Ports.SerialPortNames
            cbComPort.Items.Add(PortName)
        Next
        ' The port chosen in the connection settings is offered first.
        If cbComPort.Items.Contains(fclsMain.cbComPort.Text) Then
            cbComPort.Text = fclsMain.cbComPort.Text
        ElseIf cbComPort.Items.Count > 0 Then
            cbComPort.SelectedIndex = 0
        End If
        btnProgram.Enabled = (cbComPort.Items.Count > 0)

        For Each Rate As Integer In ValidBaudRatesForModem
            cbBaudRate.Items.Add(Rate.ToString)
        Next
        ' 57600 is the SP PRO's own rate, the one ConnectToInverter assumes for a blank rate box.
        cbBaudRate.Text = "57600"
    End Sub

    Private Sub btnProgram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProgram.Click
        Dim Progress As New splashShowProgress
        Progress.Show(Me)
        Try
            Dim FailureText As String = fnProgramModem(cbComPort.Text, CInt(cbBaudRate.Text), Progress)
            If FailureText = "" Then
                Progress.ReportModemProgSuccess("The modem on " & cbComPort.Text & " answers calls and talks to the SP PRO at " & cbBaudRate.Text & " baud.", 3000)
                Progress.Close()
            Else
                ' The failure report keeps the window open until its Ok button is pressed.
                Progress.ReportModemProgFailure(FailureText)
            End If
        Catch ex As Exception
            ' Opening the port fails, for example, while the connection to the SP PRO uses it.
            Progress.ReportModemProgFailure(cbComPort.Text & " could not be used." & vbCrLf & ex.Message)
        Finally
            If SerialPortModem.IsOpen Then SerialPortModem.Close()
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns "" when the modem took every setting, otherwise the text to show. The modem is found
    ''' at whatever rate it answers; the SP PRO rate is fixed with +IPR, and modems without +IPR
    ''' follow the rate of the next command anyway.
    ''' </summary>
    Private Function fnProgramModem(ByVal PortName As String, ByVal BaudRate As Integer, ByVal Progress As splashShowProgress) As String
        SerialPortModem.PortName = PortName

        Progress.ReportModemProgProgress("Looking for the modem on " & PortName & "...", 100)
        Dim ModemRate As Integer = 0
        For Each Rate As Integer In New Integer() {BaudRate}.Concat(ValidBaudRatesForModem).Concat(ValidBaudRatesForModmax3G).Distinct
            If fnModemAnswersAt(Rate) Then
                ModemRate = Rate
                Exit For
            End If
        Next
        If ModemRate = 0 Then
            Return "The modem on " & PortName & " does not answer." & vbCrLf & "Please check that it is connected and switched on."
        End If

        ' MAXON in the ATI4 reply marks a Maxon modem, as ConnectToInverter tests it. Its flow
        ' control command is +IFC, as in fnReinitialiseNonRespondingModem.
        Dim FlowControlOff As String = "AT&K0"
        If fnSendCommand("ATI4", 500).Contains("MAXON") Then FlowControlOff = "AT+IFC=0,0"

        ' &F brings back echo and result codes, so E0 Q0 V1 follows it before anything is checked.
        For Each Command As String In New String() {"AT&F", "ATE0Q0V1", FlowControlOff, "AT&D0", "ATS0=1"}
            Progress.ReportModemProgProgress("Sending " & Command, 100)
            If Not fnSendCommand(Command, 1000).Contains(ModemOK) Then
                Return "The modem did not accept " & Command & "."
            End If
        Next

        ' The modem replies to +IPR at the old rate and then changes; the port follows it.
        Progress.ReportModemProgProgress("Setting the baud rate to " & BaudRate, 100)
        fnSendCommand("AT+IPR=" & BaudRate, 1000)
        If Not fnModemAnswersAt(BaudRate) Then
            Return "The modem does not answer at " & BaudRate & " baud."
        End If

        ' Quiet mode comes last, with the store, since the modem gives no reply after it.
        Progress.ReportModemProgProgress("Storing the settings in the modem", 100)
        fnSendCommand("ATQ1&W0", 1000)
        Return ""
    End Function

    ''' <summary>
    ''' Reopens the port at Rate and asks for echo off and verbal result codes, which also wakes a
    ''' modem that was already programmed with Q1.
    ''' </summary>
    Private Function fnModemAnswersAt(ByVal Rate As Integer) As Boolean
        If SerialPortModem.IsOpen Then SerialPortModem.Close()
        SerialPortModem.BaudRate = Rate
        SerialPortModem.Open()
        Return fnSendCommand("ATE0Q0V1", 500).Contains(ModemOK)
    End Function

    ''' <summary>
    ''' Sends one command line and returns whatever arrived within WaitInMs.
    ''' </summary>
    Private Function fnSendCommand(ByVal Command As String, ByVal WaitInMs As Integer) As String
        SerialPortModem.DiscardInBuffer()
        SerialPortModem.Write(Command & vbCr)
        Thread.Sleep(WaitInMs)
        Application.DoEvents()
        Return SerialPortModem.ReadExisting
    End Function

End Class
