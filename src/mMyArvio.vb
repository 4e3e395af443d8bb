''' <summary>
''' The program's side of an "Arvio E-Maxx" connection. The E-Maxx service is a proxy that carries
''' the SP PRO's own framed messages over TCP, so once SetupMyArvioConnection has pointed the
''' network settings at it the connection runs over the network path, with MaxWaitTimeProxy in
''' place of the measured ping delay. Where the service listens, how long a round trip through it
''' may take and whether a connection starts by reading the SP PRO's configuration are registry
''' settings of this computer.
''' </summary>
Module mMyArvio

    Friend Class MyArvio

        ''' <summary>
        ''' True when the E-Maxx entry asks for the SP PRO's configuration to be read as soon as the
        ''' connection is made, which ConnectToInverter then does with GetInvertersConfig.
        ''' </summary>
        Friend GetDownloadConfiguration As Boolean

        ''' <summary>
        ''' Called before an "Arvio E-Maxx" connection is opened. Puts the service's address and
        ''' port into the network settings (the user cannot edit them for this connection type),
        ''' sets MaxWaitTimeProxy (registry "MaxRoundTripWaitArvioProxy", 1000 ms when absent) and
        ''' reads GetDownloadConfiguration. False, after a message, when no service is set up.
        ''' </summary>
        Friend Function SetupMyArvioConnection() As Boolean
            Dim ProxyAddress As String = GetRegistryValueString(RegArvioProxyAddress, "", "")
            Dim ProxyPort As Integer = GetRegistryValueDWord(RegArvioProxyPort, 0, "")

            If ProxyAddress = "" Or ProxyPort <= 0 Then
                MessageBox.Show("The E-Maxx service is not set up on this computer." & vbCrLf & vbCrLf &
                                "Its address and port must be set before SP LINK can connect through it.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return False
            End If

            With fclsMain
                .tbIPAddress.Text = ProxyAddress
                .tbIPPort.Text = ProxyPort.ToString
                .MaxWaitTimeProxy = GetRegistryValueDWord(RegMaxRoundTripWaitProxy, 1000, "")
            End With
            GetDownloadConfiguration = (GetRegistryValueDWord(RegArvioDownloadConfiguration, 0, "") = 1)

            Return True
        End Function

        ''' <summary>
        ''' Ends the E-Maxx entry when SP LINK closes. The proxy connection itself is closed by the
        ''' disconnect like any network connection, so only the entry's request is dropped here.
        ''' </summary>
        Friend Sub TearDown()
            GetDownloadConfiguration = False
        End Sub

    End Class

End Module
