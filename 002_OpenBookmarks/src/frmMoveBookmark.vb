''' <summary>
''' Dialog that moves the bookmark or folder selected in the main form's tree into a Favorites
''' folder picked from a combo box. Loading fills the combo, OK performs the move, rescans the
''' Favorites folder, reloads the main tree and closes.
''' </summary>
Public Class frmMoveBookmark

    Private Sub frmMoveBookmark_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbFolders.Items.Clear()
        LoadFoldersComboBox(FavoritesFolder, cmbFolders)


    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The node's Name carries its path; a name ending in "url" is handled as a bookmark file,
        ' any other as a folder.
        If frmMain.trvBookmarks.SelectedNode.Name.EndsWith("url") Then
            ' The destination is the Favorites path, the chosen folder, a backslash and the node
            ' text, e.g. folder "News" and text "Site" give FavoritesFolder & "News\Site.url".
            AccessBookmarks.MoveBookmark(frmMain.trvBookmarks.SelectedNode.Name, FavoritesFolder & cmbFolders.SelectedItem & "\" & frmMain.trvBookmarks.SelectedNode.Text & ".url")
        Else
            AccessBookmarks.MoveFolder(frmMain.trvBookmarks.SelectedNode.Name, FavoritesFolder & cmbFolders.SelectedItem & "\" & frmMain.trvBookmarks.SelectedNode.Text)
        End If
        ' Rescanning happens after the move and before reloading, so the tree shows the item in
        ' its new folder.
        AccessBookmarks.GetDirectoryStructure(FavoritesFolder)
        LoadBookmarks(frmMain.trvBookmarks)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
