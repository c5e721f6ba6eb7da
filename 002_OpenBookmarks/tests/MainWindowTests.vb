Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' OpenBookmarks' jobs through frmMain's own handlers and the IEbkm.Library store, on a new
''' bookmarks folder whose name ends in "url": Alpha.url (http://127.0.0.1/a) and notes.txt at the
''' top, an Empty folder, Work\Beta.url (https://127.0.0.1/b) and Work\Deep\Gamma.url
''' (http://127.0.0.1/a, a duplicate of Alpha).
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' The folder name ends in "url". CheckIfBookmark must still treat the top node as a folder,
    ''' which is checked below.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & "url")
    ''' <summary>
    ''' Shared by all tests and reset in the constructor, so parallel runs are disabled.
    ''' </summary>
    Private ReadOnly RecentFile As String = My.Application.Info.DirectoryPath & "/recent.txt"
    ''' <summary>
    ''' Set only after Bookmarks.xml exists, because loading the form reads it.
    ''' </summary>
    Private ReadOnly Main As frmMain

    Public Sub New()
        Directory.CreateDirectory(Root & "/Work/Deep")
        Directory.CreateDirectory(Root & "/Empty")
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        WriteBookmark(Root & "/Alpha.url", "http://127.0.0.1/a")
        WriteBookmark(Root & "/Work/Beta.url", "https://127.0.0.1/b")
        WriteBookmark(Root & "/Work/Deep/Gamma.url", "http://127.0.0.1/a")
        File.WriteAllText(Root & "/notes.txt", "not a bookmark")
        File.WriteAllText(RecentFile, "")
        ' Bookmarks.xml is written to and read from the current directory, so it goes into temp.
        Environment.CurrentDirectory = Path.GetTempPath()
        My.Settings.WarnOnDelete = False
        ' Tray off, so Close really closes the window. The update check is off, and prefetch is
        ' off so selecting a node reads no file.
        My.Settings.EnableTray = False
        My.Settings.CheckForUpdates = False
        My.Settings.PrefetchBookmarks = False
        My.Settings.RecentBookmarksNumber = 10
        ' No trailing separator, so node Names mix "/" from Root with "\" added when the tree is
        ' built.
        FavoritesFolder = Root
        ' Writes Bookmarks.xml before the form exists, because frmMain_Load loads the tree from
        ' it.
        AccessBookmarks.GetDirectoryStructure(Root)
        Main = My.Forms.frmMain
        Main.Show()
        ' Loads the tree again so every test starts from a tree built from the file just written.
        LoadBookmarks(Main.trvBookmarks)
    End Sub

    Friend Shared Sub WriteBookmark(FileName As String, Address As String)
        File.WriteAllText(FileName, "[InternetShortcut]" & vbCrLf & "URL=" & Address & vbCrLf)
    End Sub

    ''' <summary>The node reached from the top node through these texts.</summary>
    Private Function NodeAt(ParamArray Texts() As String) As TreeNode
        ' Starts at the top node; with no texts, the top node itself is returned.
        Dim Found As TreeNode = Main.trvBookmarks.Nodes(0)
        For Each Label In Texts
            ' Single throws when no child, or more than one child, has that text, so a missing
            ' node fails the test at once.
            Found = Found.Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = Label)
        Next
        Return Found
    End Function

    Private Function Texts(Node As TreeNode) As String()
        ' Sorted, so assertions do not depend on the order of nodes in the tree.
        Return Node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray()
    End Function

    <Fact>
    Public Sub FirstStartUsesFavoritesAndLoadsTheTreeWhenTheWindowOpens()
        ' With the tray off, closing disposes the default instance, and the next My.Forms.frmMain
        ' access creates a new one.
        Main.Close()
        Dim Home As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Home & "/Favorites")
        WriteBookmark(Home & "/Favorites/News.url", "http://127.0.0.1/news")
        Environment.SetEnvironmentVariable("HOMEDRIVE", "")
        ' Startup is expected to find the Favorites folder from these variables. With HOMEDRIVE
        ' empty, that is Home\Favorites.
        Environment.SetEnvironmentVariable("HOMEPATH", Home)
        My.Settings.FirstRun = True
        ' OK accepts the offered location unchanged.
        AddHandler My.Forms.frmStartup.Shown, Sub() My.Forms.frmStartup.btnOK.PerformClick()
        GetType(My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, {Nothing, Nothing})
        ' The chosen folder has a backslash join and no trailing separator.
        Assert.Equal(Home & "\Favorites", FavoritesFolder)
        ' The watcher holds the full form of the same folder.
        Assert.Equal(Path.GetFullPath(Home & "/Favorites"), My.Forms.frmMain.fsWatcher.Path)
        ' Showing the new window runs Load, which fills the tree from the Bookmarks.xml written
        ' during startup.
        My.Forms.frmMain.Show()
        ' A bookmark's Name is its folder path, then "\", then the file name.
        Assert.Equal(Home & "\Favorites\News.url", My.Forms.frmMain.trvBookmarks.Nodes(0).Nodes(0).Name)
        Assert.Equal("News", My.Forms.frmMain.trvBookmarks.Nodes(0).Nodes(0).Text)
    End Sub

    <Fact>
    Public Sub StartWithAMissingFolderShowsTheErrorInTheStatusStrip()
        My.Settings.FirstRun = False
        ' A folder that does not exist, so startup must fail.
        FavoritesFolder = Root & "/Gone"
        ' Cleared, so the assertion sees text written by this startup.
        Main.tlsBtnStatus.Text = ""
        GetType(My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, {Nothing, Nothing})
        Assert.StartsWith("Error: ", Main.tlsBtnStatus.Text)
    End Sub

    <Fact>
    Public Sub TreeShowsFoldersAndTrimmedBookmarksOnly()
        ' notes.txt is not listed, the empty folder is, and ".url" is trimmed.
        Assert.Equal({"Alpha", "Empty", "Work"}, Texts(NodeAt()))
        Assert.Equal({"Beta", "Deep"}, Texts(NodeAt("Work")))
        ' A folder keeps exactly the path the directory listing returned, "/" included.
        Assert.Equal(Root & "/Work", NodeAt("Work").Name)
        ' Root & "/Work/Deep" comes from the listing, and "\Gamma.url" is added for the bookmark.
        Assert.Equal(Root & "/Work/Deep\Gamma.url", NodeAt("Work", "Deep", "Gamma").Name)
        Assert.Empty(Texts(NodeAt("Empty")))
    End Sub

    <Fact>
    Public Sub AnEmptyFolderGivesATopNodeNamedAfterIt()
        Dim Empty As String = Root & "/Empty"
        ' Describes only Empty, so the top element takes its name from the last part of that path.
        AccessBookmarks.GetDirectoryStructure(Empty)
        LoadBookmarks(Main.trvBookmarks)
        Assert.Equal("Empty", Main.trvBookmarks.Nodes(0).Text)
        Assert.Equal(0, Main.trvBookmarks.Nodes(0).Nodes.Count)
    End Sub

    <Fact>
    Public Sub ReadBookmarkTakesTheUrlOfTheInternetShortcutSection()
        ' The URL line under DEFAULT must be skipped; only the one inside InternetShortcut counts.
        File.WriteAllText(Root & "/Two.url", "[DEFAULT]" & vbCrLf & "URL=http://127.0.0.1/wrong" & vbCrLf & "[InternetShortcut]" & vbCrLf & "IconIndex=0" & vbCrLf & "URL=http://127.0.0.1/right" & vbCrLf)
        Assert.Equal("http://127.0.0.1/right", AccessBookmarks.ReadBookmark(Root & "/Two.url"))
        ' A file with no InternetShortcut section gives Nothing.
        Assert.Null(AccessBookmarks.ReadBookmark(Root & "/notes.txt"))
    End Sub

    <Fact>
    Public Sub CheckIfBookmarkTellsBookmarksFromFoldersAndTheTop()
        Assert.True(CheckIfBookmark(NodeAt("Alpha").Name))
        Assert.False(CheckIfBookmark(NodeAt("Work").Name))
        ' The top folder's name ends in "url", yet it is not taken for a bookmark.
        Assert.False(CheckIfBookmark(NodeAt().Name))
    End Sub

    <Fact>
    Public Sub GetHostNameDropsSchemeAndPath()
        ' The host is kept and the scheme and path are dropped, both with and without a path.
        Assert.Equal("127.0.0.1", GetHostName("http://127.0.0.1/a/b"))
        Assert.Equal("localhost", GetHostName("https://localhost"))
        Assert.Equal("localhost", GetHostName("https://localhost/x"))
        Assert.Equal("127.0.0.1", GetHostName("http://127.0.0.1"))
    End Sub

    <Fact>
    Public Sub OpenRecordsTheSiteAndShowsTheMissingBrowser()
        ' Deleted, so the test also shows that saving a site creates the file.
        File.Delete(RecentFile)
        Main.trvBookmarks.SelectedNode = NodeAt("Alpha")
        Main.tlsBtnOpen.PerformClick()
        Assert.Equal(NodeAt("Alpha").Name, File.ReadAllLines(RecentFile)(0))
        Assert.Equal("Alpha", Main.RecentToolStripMenuItem.DropDownItems(0).Text)
        ' The test expects the launch to fail, and the error to show in the status strip with an
        ' "Error: " prefix.
        Assert.StartsWith("Error: ", Main.tlsBtnStatus.Text)
        Main.trvBookmarks.SelectedNode = NodeAt("Work")
        ' A folder is skipped, so the file still has one line.
        Main.OpenToolStripMenuItem.PerformClick()
        Assert.Single(File.ReadAllLines(RecentFile).Where(Function(l) l <> ""))
    End Sub

    <Fact>
    Public Sub ErrorStatusSavesTheErrorOnTheDesktop()
        ' ErrorMessage holds the last error text, which OpenBookmark sets when a launch fails.
        ErrorMessage = "the last error"
        Main.tlsBtnStatus.PerformClick()
        ' The status button writes that text to a .log file on the desktop.
        Assert.Equal("the last error", File.ReadAllText(My.Computer.FileSystem.SpecialDirectories.Desktop & "/" & My.Application.Info.ProductName & "ErrorLog.log"))
    End Sub

    Private Sub DoubleClick(Node As TreeNode)
        ' The event is raised through the protected method, as a real double-click would raise it.
        Dim Raise As MethodInfo = GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Raise.Invoke(Main.trvBookmarks, {New TreeNodeMouseClickEventArgs(Node, MouseButtons.Left, 2, 0, 0)})
    End Sub

    <Fact>
    Public Sub DoubleClickOpensOrPreviewsOnlyWhileEnabled()
        ' With double-click off, nothing is opened or recorded.
        My.Settings.EnableDoubleClick = False
        DoubleClick(NodeAt("Alpha"))
        Assert.Equal("", File.ReadAllText(RecentFile))
        My.Settings.EnableDoubleClick = True
        My.Settings.LaunchOnDoubleClick = False
        ' With launching off, double-click shows the preview window and records nothing.
        DoubleClick(NodeAt("Alpha"))
        Dim Preview As frmPreview = My.Forms.frmPreview
        Assert.True(Preview.Visible)
        ' The label's click handler is reached by invoking the protected OnClick.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Preview.lblClose, {EventArgs.Empty})
        Assert.False(Preview.Visible)
        Assert.Equal("", File.ReadAllText(RecentFile))
        My.Settings.LaunchOnDoubleClick = True
        ' With launching on, the visit is recorded.
        DoubleClick(NodeAt("Alpha"))
        Assert.Equal(NodeAt("Alpha").Name, File.ReadAllLines(RecentFile)(0))
    End Sub

    <Fact>
    Public Sub PrefetchReadsTheSelectedBookmarkOnlyWhileOn()
        ' The node stays in the tree while its file is gone, so any read of it throws.
        File.Delete(Root & "/Alpha.url")
        Main.trvBookmarks.SelectedNode = NodeAt("Alpha")
        ' Selecting the top node changes the selection, so the next assignment raises AfterSelect
        ' again. With prefetch off, the earlier selection read nothing.
        Main.trvBookmarks.SelectedNode = NodeAt()
        My.Settings.PrefetchBookmarks = True
        ' With prefetch on, the select handler reads the missing file and the exception reaches
        ' the caller.
        Assert.ThrowsAny(Of IOException)(Sub() Main.trvBookmarks.SelectedNode = NodeAt("Alpha"))
    End Sub

    <Fact>
    Public Sub RecentItemOpensItsBookmarkAndTheMenuIsNewestFirstAndCapped()
        ' Saved oldest to newest: Alpha, Beta, Gamma.
        For Each Node In {NodeAt("Alpha"), NodeAt("Work", "Beta"), NodeAt("Work", "Deep", "Gamma")}
            SaveRecentSite(Node.Name)
        Next
        My.Settings.RecentBookmarksNumber = 2
        AddToRecentMenu(Main.RecentToolStripMenuItem)
        ' Newest first, cut to the cap of 2.
        Assert.Equal({"Gamma", "Beta"}, Main.RecentToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        Main.RecentToolStripMenuItem.DropDownItems(1).PerformClick()
        Assert.Same(NodeAt("Work", "Beta"), Main.trvBookmarks.SelectedNode)
        ' Opening Beta again writes it as the file's first line, so new entries go to the top.
        Assert.Equal(NodeAt("Work", "Beta").Name, File.ReadAllLines(RecentFile)(0))
    End Sub

    <Fact>
    Public Sub NewBookmarkWritesTheShortcutInTheChosenFolder()
        Main.NewBookmarkToolStripMenuItem.PerformClick()
        With My.Forms.frmNewBookmark
            .txtNewBookmarkName.Text = "Docs"
            .txtNewBookmarkWebsite.Text = "http://127.0.0.1/docs"
            ' Folders are listed by path below the root with a leading slash.
            .cmbFolders.SelectedIndex = .cmbFolders.FindStringExact("/Work")
            .btnSubmit.PerformClick()
        End With
        Assert.Equal({"[InternetShortcut]", "URL=http://127.0.0.1/docs"}, File.ReadAllLines(Root & "/Work/Docs.url").Where(Function(l) l <> "").ToArray())
        ' The tree was reloaded, and the new node's Name leads to the written file.
        Assert.Equal("http://127.0.0.1/docs", AccessBookmarks.ReadBookmark(NodeAt("Work", "Docs").Name))
    End Sub

    Private Sub MoveSelectedTo(Node As TreeNode, Folder As String)
        Main.trvBookmarks.SelectedNode = Node
        Main.MoveToolStripMenuItem.PerformClick()
        My.Forms.frmMoveBookmark.cmbFolders.SelectedIndex = My.Forms.frmMoveBookmark.cmbFolders.FindStringExact(Folder)
        My.Forms.frmMoveBookmark.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub MoveTakesABookmarkAndAFolder()
        MoveSelectedTo(NodeAt("Alpha"), "/Work")
        Assert.True(File.Exists(Root & "/Work/Alpha.url"))
        Assert.False(File.Exists(Root & "/Alpha.url"))
        ' Deep is moved together with Gamma inside it.
        MoveSelectedTo(NodeAt("Work", "Deep"), "/Empty")
        Assert.True(File.Exists(Root & "/Empty/Deep/Gamma.url"))
        ' Work now holds Alpha, moved in by the first step, and Beta.
        Assert.Equal({"Alpha", "Beta"}, Texts(NodeAt("Work")))
        Assert.Equal({"Gamma"}, Texts(NodeAt("Empty", "Deep")))
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRemovesABookmarkAndAFolderButNotTheTop()
        My.Settings.WarnOnDelete = True
        ' Answers No to the Delete confirmation; it is started before the click that blocks.
        Dim Answer As New Timer With {.Interval = 200}
        AddHandler Answer.Tick, Sub()
                                    Answer.Stop()
                                    Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Delete").DialogResult = DialogResult.No
                                End Sub
        Answer.Start()
        Main.trvBookmarks.SelectedNode = NodeAt("Alpha")
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.True(File.Exists(Root & "/Alpha.url"))
        My.Settings.WarnOnDelete = False
        ' Alpha is still selected and the warning is off, so it goes without a question.
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.False(File.Exists(Root & "/Alpha.url"))
        Main.trvBookmarks.SelectedNode = NodeAt("Work")
        Main.tlsBtnDelete.PerformClick()
        Assert.False(Directory.Exists(Root & "/Work"))
        ' Only Empty is left at the top.
        Assert.Equal({"Empty"}, Texts(NodeAt()))
        Main.trvBookmarks.SelectedNode = NodeAt()
        ' The top node is refused and the folder stays.
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.True(Directory.Exists(Root))
    End Sub

    <Fact>
    Public Sub FindDuplicatesListsEachOnceAndOkDeletesTheSelected()
        ' A second address pair, so the search has two groups of duplicates: Alpha with Gamma, and
        ' Beta with BetaCopy.
        WriteBookmark(Root & "/Empty/BetaCopy.url", "https://127.0.0.1/b")
        ' Bookmarks.xml is rewritten so the search sees the new file.
        AccessBookmarks.GetDirectoryStructure(Root)
        Main.FindDuplicatesToolStripMenuItem.PerformClick()
        Dim Search As frmSearchDuplicates = My.Forms.frmSearchDuplicates
        ' The progress window closes once the search window has been shown.
        Assert.False(My.Forms.frmProgress.Visible)
        Dim Listed = Search.lstviewDuplicates.Items.Cast(Of ListViewItem).Select(Function(i) i.Name).OrderBy(Function(n) n).ToArray()
        ' Each duplicate is listed once, under the path built from its folder and file name.
        Assert.Equal({Root & "/Work/Deep\Gamma.url", Root & "\Alpha.url", Root & "/Work\Beta.url", Root & "/Empty\BetaCopy.url"}.OrderBy(Function(n) n).ToArray(), Listed)
        ' Items(key) finds the item by its Name.
        Search.lstviewDuplicates.Items(Root & "/Work/Deep\Gamma.url").Selected = True
        ' OK deletes only the selected bookmark; its twin Alpha stays.
        Search.btnOK.PerformClick()
        Assert.False(File.Exists(Root & "/Work/Deep/Gamma.url"))
        Assert.True(File.Exists(Root & "/Alpha.url"))
        ' The tree reloads without Gamma.
        Assert.Empty(Texts(NodeAt("Work", "Deep")))
    End Sub

    <Fact>
    Public Sub FindDeadBookmarksListsEachDeadOneOnceUnderItsName()
        ' The test expects these two unreachable addresses and the malformed host to be listed as
        ' dead, and the address with a port not to be.
        WriteBookmark(Root & "/Dead.url", "http://0.0.0.1/")
        WriteBookmark(Root & "/Work/Dead2.url", "http://0.0.0.1/dead2")
        WriteBookmark(Root & "/Typo.url", "http://127.0.0..1/")
        WriteBookmark(Root & "/Port.url", "http://127.0.0.1:8080/app")
        AccessBookmarks.GetDirectoryStructure(Root)
        Main.FindDeadBookmarksToolStripMenuItem.PerformClick()
        ' The scan has finished before the window is checked.
        Assert.Equal("Done!", My.Forms.frmSearchDuplicates.lblStatus.Text)
        Dim Listed = My.Forms.frmSearchDuplicates.lstviewDuplicates.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & " " & i.Name).OrderBy(Function(n) n).ToArray()
        ' Each item's text is the file name and its Name the full path.
        Assert.Equal({"Dead.url " & Root & "\Dead.url", "Dead2.url " & Root & "/Work\Dead2.url", "Typo.url " & Root & "\Typo.url"}, Listed)
        My.Forms.frmSearchDuplicates.btnCancel.PerformClick()
    End Sub

    <Fact>
    Public Sub OptionsStoreTheSettings()
        Main.OptionsToolStripMenuItem.PerformClick()
        My.Forms.frmOptions.nudRecentBookmarks.Value = 3
        ' Turning experimental features off hides the dead-bookmark search.
        My.Forms.frmOptions.chkExperimental.Checked = False
        My.Forms.frmOptions.btnOK.PerformClick()
        Assert.Equal(3, My.Settings.RecentBookmarksNumber)
        Assert.False(Main.FindDeadBookmarksToolStripMenuItem.Visible)
    End Sub

    <Fact>
    Public Sub TrayHidesTheWindowOnCloseItsClickBringsItBackAndExitEnds()
        My.Settings.EnableTray = True
        My.Settings.CloseToTray = True
        ' With both tray settings on and no Exit request, Close hides the window instead of
        ' closing it.
        Main.Close()
        Assert.False(Main.Visible)
        Assert.False(Main.IsDisposed)
        ' The tray click is raised through the protected OnMouseClick.
        GetType(NotifyIcon).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main.icoTray, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        Assert.True(Main.Visible)
        ' Exit sets the flag that lets FormClosing go ahead, so the window is disposed.
        Main.ExitToolStripMenuItem.PerformClick()
        Assert.True(Main.IsDisposed)
    End Sub

    <Fact>
    Public Sub ClosingSavesTheMenuAndToolbarPositions()
        Dim Menu As Drawing.Point = Main.mnuMain.Location
        Dim Toolbar As Drawing.Point = Main.tlsBktoolbar.Location
        ' Set to other values, so the assertions prove Close wrote them.
        My.Settings.MenuPosition = New Drawing.Point(7, 7)
        My.Settings.ToolbarPosition = New Drawing.Point(7, 7)
        ' The tray is off, so Close goes through and saves both positions.
        Main.Close()
        Assert.Equal(Menu, My.Settings.MenuPosition)
        Assert.Equal(Toolbar, My.Settings.ToolbarPosition)
    End Sub

    <Fact>
    Public Sub AChangeInTheFolderReloadsTheTree()
        ' Points the watcher at the folder the test writes into.
        Main.fsWatcher.Path = Root
        WriteBookmark(Root & "/Work/Fresh.url", "http://127.0.0.1/fresh")
        ' Watcher events arrive later, so the test waits up to ten seconds.
        Dim Until As Date = Now.AddSeconds(10)
        Do While Now < Until AndAlso Not Texts(NodeAt("Work")).Contains("Fresh")
            ' DoEvents lets queued window messages run, and with them the reload, while the test
            ' waits.
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.Contains("Fresh", Texts(NodeAt("Work")))
    End Sub
End Class
