''' <summary>
''' The main window. Each node's Name holds the full path of its bookmark file or folder.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Hands the selected bookmark's address to the browser and records it as a recent site.
    ''' </summary>
    Private Sub OpenBookmark()
        ' A node counts as a bookmark only when its stored path ends in "url". With no selection,
        ' or with a folder selected, the method returns before the browser or the recent list is
        ' touched. OpenSkipsFolders relies on this when it finds recent.txt still empty.
        If trvBookmarks.SelectedNode Is Nothing OrElse Not trvBookmarks.SelectedNode.Name.EndsWith("url") Then Exit Sub
        Try
            ' ReadBookmark is given the tree, not a path, so it reads the selected node. Every
            ' caller must therefore set SelectedNode before calling OpenBookmark, and the
            ' double-click and Recent handlers do so.
            Process.Start(ReadBookmark(trvBookmarks))
        Catch ex As Exception
            ' A failed launch is logged instead of raised. The tests expect the launch to fail in
            ' their environment and the error log to appear on the desktop.
            LogError(ex.ToString)
        End Try
        ' This comes after the Try, so the visit is recorded even when starting the browser
        ' failed.
        SaveRecentSite(trvBookmarks.SelectedNode.Name)
        ' Rebuilds the Recent menu from the saved list so the new entry shows at once.
        AddToRecentMenu(RecentToolStripMenuItem)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, tlsBtnOpen.Click
        OpenBookmark()
    End Sub

    Private Sub trvBookmarks_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvBookmarks.NodeMouseDoubleClick
        ' Nothing happens unless double-click is enabled. LaunchOnDoubleClick then chooses between
        ' opening, which records the visit, and previewing, which does not.
        If My.Settings.EnableDoubleClick Then
            ' Selected first, because OpenBookmark and ReadBookmark both work from SelectedNode,
            ' not from e.Node.
            trvBookmarks.SelectedNode = e.Node
            If My.Settings.LaunchOnDoubleClick Then
                OpenBookmark()
            ElseIf e.Node.Name.EndsWith("url") Then
                ' Only the embedded preview navigates here, so nothing is written to the recent
                ' list.
                webPreview.Navigate(ReadBookmark(trvBookmarks))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A recent item's Name holds the bookmark's path, the same key as its node in the tree.
    ''' </summary>
    Private Sub RecentToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles RecentToolStripMenuItem.DropDownItemClicked
        ' Searches every depth for a node whose Name equals the item's Name. Since both hold the
        ' full path, at most the right bookmark matches.
        Dim Found() As TreeNode = trvBookmarks.Nodes.Find(e.ClickedItem.Name, True)
        ' If the bookmark was moved or deleted after it was recorded, no node matches and the
        ' click does nothing.
        If Found.Length > 0 Then
            trvBookmarks.SelectedNode = Found(0)
            OpenBookmark()
        End If
    End Sub

    Private Sub NewBookmarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBookmarkToolStripMenuItem.Click, tlsBtnNew.Click
        frmNewBookmark.Show()
    End Sub

    ''' <summary>
    ''' The root node is the bookmarks folder itself, so it is neither moved nor deleted.
    ''' </summary>
    Private Sub MoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveToolStripMenuItem.Click, tlsBtnMove.Click
        ' A node with no Parent is the top node.
        If trvBookmarks.SelectedNode IsNot Nothing AndAlso trvBookmarks.SelectedNode.Parent IsNot Nothing Then
            frmMoveBookmark.Show()
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click, tlsBtnDelete.Click
        Dim Node As TreeNode = trvBookmarks.SelectedNode
        If Node Is Nothing OrElse Node.Parent Is Nothing Then Exit Sub
        ' AndAlso means the question is asked only when WarnOnDelete is on, and answering No
        ' leaves everything in place.
        If My.Settings.WarnOnDelete AndAlso MessageBox.Show("Are you sure you want to delete " & Node.Text & "?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        If Node.Name.EndsWith("url") Then
            System.IO.File.Delete(Node.Name)
        Else
            ' A folder is removed together with everything inside it.
            System.IO.Directory.Delete(Node.Name, True)
        End If
        ' The tree is rebuilt from disk rather than by removing the node, so it always matches the
        ' folder.
        GetBookmarks(FavoritesFolder, trvBookmarks)
    End Sub

    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportToolStripMenuItem.Click
        ImportInternetExplorerBookmarks(FavoritesFolder)
        ' The tree is reloaded so the imported folders appear.
        GetBookmarks(FavoritesFolder, trvBookmarks)
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        frmOptions.Show()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
End Class
