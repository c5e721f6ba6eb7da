''' <summary>
''' Runs first-time setup: the user chooses where bookmarks are stored, and OK saves that path,
''' creates the folder, clears FirstRun and shows the main form, while Cancel ends the application.
''' </summary>
Public Class frmStartup

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If fldrBookmarks.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtLocation.Text = fldrBookmarks.SelectedPath
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' In VB an empty string equals Nothing, so a blank box falls back to a Bookmarks folder
        ' under My Documents.
        If txtLocation.Text = Nothing Then
            My.Settings.BookmarkPath = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Bookmarks\"
        Else
            My.Settings.BookmarkPath = txtLocation.Text & "\"
        End If
        My.Computer.FileSystem.CreateDirectory(My.Settings.BookmarkPath)
        My.Settings.FirstRun = False
        frmMain.Show()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        End
    End Sub
End Class
