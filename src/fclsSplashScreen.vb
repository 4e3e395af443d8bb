''' <summary>
''' The start-up splash of the application framework. It runs on its own thread while fclsMain
''' loads; fclsMain.GetRidOfSplashScreen and the /? branch of ParseCommandLineArgs reach it through
''' My.Application.SplashScreen.
''' </summary>
Public NotInheritable Class fclsSplashScreen

    ''' <summary>
    ''' Shows the program's title and version from the assembly information.
    ''' </summary>
    Private Sub fclsSplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblApplicationTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
