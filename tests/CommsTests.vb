Imports SP_LINK

Public Class CommsTests

    <Fact>
    Public Sub ConnectsOverTheNetworkToTheDevice()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice(), Port)
        Try
            Using Program As TheProgram = TheProgram.Start()
                Program.Run(AddressOf ConnectAndRead, Port)
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    Private Shared Sub ConnectAndRead(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        Assert.Equal("123456", MainWindow.tbSerialNumber.Text)
    End Sub

End Class
