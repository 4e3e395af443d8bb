''' <summary>
''' Asks for the folder a site is saved in and the site's name. fnSaveSiteOrSaveSiteAs fills both
''' boxes and the browser's start folder before showing it, and builds
''' Folder\Name\Name.SPLS from the two boxes when it returns OK.
''' </summary>
Friend Class diaSaveSiteAs

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The browser opens at the folder typed in the box, so a typed path is kept as the start.
        If tbFolderLocation.Text <> "" Then FolderBrowserDialog.SelectedPath = tbFolderLocation.Text
        If FolderBrowserDialog.ShowDialog(Me) = DialogResult.OK Then
            tbFolderLocation.Text = FolderBrowserDialog.SelectedPath
        End If
    End Sub

End Class
