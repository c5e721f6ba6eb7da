''' <summary>
''' The main window. Each node's Name holds the full path of its bookmark file or folder; the top
''' node's Name is FavoritesFolder.
''' </summary>
Public Class frmMain
    Dim ExitRequested As Boolean = False
    ' Under X the window still reads Minimized while Show brings it back from the tray.
    Dim Restoring As Boolean = False

    ''' <summary>
    ''' Startup has already written Bookmarks.xml, so the tree is loaded from it here.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadBookmarks(trvBookmarks)
    End Sub

    Private Sub ReloadBookmarks()
        AccessBookmarks.GetDirectoryStructure(FavoritesFolder)
        LoadBookmarks(trvBookmarks)
    End Sub

    ''' <summary>
    ''' Hands the selected bookmark's address to the browser and records it as a recent site.
    ''' </summary>
    Private Sub OpenBookmark()
        If trvBookmarks.SelectedNode Is Nothing OrElse Not CheckIfBookmark(trvBookmarks.SelectedNode.Name) Then Exit Sub
        Try
            Process.Start(AccessBookmarks.ReadBookmark(trvBookmarks.SelectedNode.Name))
        Catch ex As Exception
            ErrorMessage = ex.ToString
            ShowError(ex.Message, ex.ToString, Err.Number)
        End Try
        SaveRecentSite(trvBookmarks.SelectedNode.Name)
        AddToRecentMenu(RecentToolStripMenuItem)
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, tlsBtnOpen.Click
        OpenBookmark()
    End Sub

    Private Sub trvBookmarks_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvBookmarks.NodeMouseDoubleClick
        If My.Settings.EnableDoubleClick AndAlso CheckIfBookmark(e.Node.Name) Then
            trvBookmarks.SelectedNode = e.Node
            If My.Settings.LaunchOnDoubleClick Then
                OpenBookmark()
            Else
                frmPreview.webPreview.Navigate(AccessBookmarks.ReadBookmark(e.Node.Name))
                frmPreview.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prefetching loads the page into the preview window while it stays hidden.
    ''' </summary>
    Private Sub trvBookmarks_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvBookmarks.AfterSelect
        If My.Settings.PrefetchBookmarks AndAlso CheckIfBookmark(e.Node.Name) Then
            frmPreview.webPreview.Navigate(AccessBookmarks.ReadBookmark(e.Node.Name))
        End If
    End Sub

    ''' <summary>
    ''' A recent item's Name holds the bookmark's path, the same key as its node in the tree.
    ''' </summary>
    Private Sub RecentToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles RecentToolStripMenuItem.DropDownItemClicked
        Dim Found() As TreeNode = trvBookmarks.Nodes.Find(e.ClickedItem.Name, True)
        If Found.Length > 0 Then
            trvBookmarks.SelectedNode = Found(0)
            OpenBookmark()
        End If
    End Sub

    Private Sub NewBookmarkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewBookmarkToolStripMenuItem.Click, tlsBtnNew.Click
        frmNewBookmark.Show()
    End Sub

    ''' <summary>
    ''' The top node is the bookmarks folder itself, so it is neither moved nor deleted.
    ''' </summary>
    Private Sub MoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveToolStripMenuItem.Click, tlsBtnMove.Click
        If trvBookmarks.SelectedNode IsNot Nothing AndAlso trvBookmarks.SelectedNode.Parent IsNot Nothing Then
            frmMoveBookmark.Show()
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click, tlsBtnDelete.Click
        Dim Node As TreeNode = trvBookmarks.SelectedNode
        If Node Is Nothing OrElse Node.Parent Is Nothing Then Exit Sub
        If My.Settings.WarnOnDelete AndAlso MessageBox.Show("Are you sure you want to delete " & Node.Text & "?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        If CheckIfBookmark(Node.Name) Then
            AccessBookmarks.DeleteBookmark(Node.Name)
        Else
            AccessBookmarks.DeleteFolder(Node.Name)
        End If
        ReloadBookmarks()
    End Sub

    ''' <summary>
    ''' frmSearchDuplicates scans while it loads, so the progress window stays up until it shows.
    ''' </summary>
    Private Sub SearchBookmarks(ByVal Duplicates As Boolean)
        FindingDuplicates = Duplicates
        frmProgress.Show()
        Application.DoEvents()
        frmSearchDuplicates.Show()
        frmProgress.Close()
    End Sub

    Private Sub FindDuplicatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindDuplicatesToolStripMenuItem.Click
        SearchBookmarks(True)
    End Sub

    Private Sub FindDeadBookmarksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindDeadBookmarksToolStripMenuItem.Click
        SearchBookmarks(False)
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click
        frmOptions.Show()
    End Sub

    ''' <summary>
    ''' The same address as the check at start, but it also says when the program is up to date.
    ''' </summary>
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        CheckForUpdates("http://update.galrofen.example/OpenBookmarks.ini", False)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ExitRequested = True
        Me.Close()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If My.Settings.EnableTray AndAlso My.Settings.CloseToTray AndAlso Not ExitRequested Then
            e.Cancel = True
            Me.Hide()
            Exit Sub
        End If
        My.Settings.MenuPosition = mnuMain.Location
        My.Settings.ToolbarPosition = tlsBktoolbar.Location
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized AndAlso My.Settings.EnableTray AndAlso My.Settings.MinToTray AndAlso Not Restoring Then
            Me.Hide()
        End If
    End Sub

    Private Sub icoTray_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles icoTray.MouseClick
        Restoring = True
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Activate()
        Restoring = False
    End Sub

    ''' <summary>
    ''' Both the status text and the tray balloon offer to save the last error on the desktop.
    ''' </summary>
    Private Sub tlsBtnStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlsBtnStatus.Click, icoTray.BalloonTipClicked
        File.WriteAllText(My.Computer.FileSystem.SpecialDirectories.Desktop & "/" & My.Application.Info.ProductName & "ErrorLog.log", ErrorMessage)
    End Sub

    Private Sub fsWatcher_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fsWatcher.Changed, fsWatcher.Created, fsWatcher.Deleted, fsWatcher.Renamed
        ReloadBookmarks()
    End Sub
End Class
