Imports SP_LINK

Public Class StartUpTests

    <Fact>
    Public Sub TheMainWindowOpensWithItsTabs()
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf MainWindowIsUp)
        End Using
    End Sub

    Private Shared Sub MainWindowIsUp()
        Assert.True(MainWindow.Visible)
        Assert.Equal(enConnectionStatus.Disconnected, mGLOBALS.ConnectionStatus)
        Assert.Same(MainWindow.tabConnection, MainWindow.SiteTabControl.TabPages(1))
    End Sub

End Class
