''' <summary>
''' Help › About. Used as the default instance: RenameOEMControls sets picbAboutCompanyLogo before
''' the form is first shown, and the same instance is shown again on every later call.
''' </summary>
Public Class fclsAbout

    Private Sub fclsAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The program icon comes from the same embedded resource as the main window's icon.
        Dim IconStream As System.IO.Stream = System.Reflection.Assembly.GetEntryAssembly.GetManifestResourceStream("SP_LINK.IconForMainForm.ico")
        Me.Icon = New Icon(IconStream)
        IconStream.Close()
        picbAboutProgIcon.Image = Me.Icon.ToBitmap

        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    ''' <summary>
    ''' A click with Ctrl+Shift+Alt held sets the one-time R&amp;D mode for the next start; any other
    ''' click clears it (mFactory.picbAboutProgIcon_Click).
    ''' </summary>
    Private Sub picbAboutProgIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picbAboutProgIcon.Click
        mFactory.picbAboutProgIcon_Click(Me, lblVersion, sender, e)
    End Sub

End Class
