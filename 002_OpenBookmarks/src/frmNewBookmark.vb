''' <summary>
''' Dialog that creates a .url bookmark from a typed address and name inside a Favorites folder
''' picked from a combo box, then rescans Favorites and reloads the main tree.
''' </summary>
Public Class frmNewBookmark

    Private Sub frmNewBookmark_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Clear and populate the combo box
        cmbFolders.Items.Clear()
        LoadFoldersComboBox(FavoritesFolder, cmbFolders)
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click

        Try
            ' The file path is the Favorites path, chosen folder, a backslash and the name plus
            ' ".url"; the name is passed again as the third argument.
            AccessBookmarks.NewBookmark(txtNewBookmarkWebsite.Text, FavoritesFolder & cmbFolders.SelectedItem & "\" & txtNewBookmarkName.Text & ".url", txtNewBookmarkName.Text)
        Catch ex As Exception
            ' The full exception text is kept in ErrorMessage; because nothing is rethrown, the
            ' rescan, reload and close below still run after a failure.
            ErrorMessage = ex.ToString
            ShowError(ex.Message, Err.Description, Err.Number)
        End Try


        AccessBookmarks.GetDirectoryStructure(FavoritesFolder)

        LoadBookmarks(frmMain.trvBookmarks)

        Me.Close()
    End Sub
End Class
