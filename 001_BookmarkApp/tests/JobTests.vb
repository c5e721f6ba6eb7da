Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of BookmarkApp through frmMain's own handlers, on a new bookmarks folder:
''' reddit.url and notes.txt at the top, Work\Beta.url and Work\Deep\Gamma.url below.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Each test gets its own random temp folder, because xUnit builds a new instance of the class
    ''' for every test.
    ''' </summary>
    Private ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' recent.txt sits beside the application and all tests share it. It is reset in the
    ''' constructor, and parallel runs are disabled at assembly level.
    ''' </summary>
    Private ReadOnly RecentFile As String = My.Application.Info.DirectoryPath & "/recent.txt"
    ''' <summary>
    ''' The default frmMain instance, shared by every test.
    ''' </summary>
    Private ReadOnly Main As frmMain = My.Forms.frmMain

    Public Sub New()
        ' CreateDirectory also creates the Work folder on the way to Deep.
        Directory.CreateDirectory(Root & "/Work/Deep")
        ' The desktop folder must exist because the error log is expected there.
        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        WriteBookmark(Root & "/reddit.url", "http://127.0.0.1/a")
        WriteBookmark(Root & "/Work/Beta.url", "http://127.0.0.1/b")
        WriteBookmark(Root & "/Work/Deep/Gamma.url", "http://127.0.0.1/c")
        File.WriteAllText(Root & "/notes.txt", "not a bookmark")
        ' An empty recent list, so every test starts with no recent sites.
        File.WriteAllText(RecentFile, "")
        ' With the warning off, Delete does not stop on a message box.
        My.Settings.WarnOnDelete = False
        My.Settings.RecentBookmarksNumber = 10
        ' The trailing backslash matters: the first-start test expects the top node's Name to be
        ' the chosen folder plus "\".
        FavoritesFolder = Root & "\"
        ' Builds the tree; its single top node is the bookmarks folder.
        GetBookmarks(FavoritesFolder, Main.trvBookmarks)
    End Sub

    Friend Shared Sub WriteBookmark(FileName As String, Address As String)
        ' A minimal shortcut: the section header and its URL line.
        File.WriteAllText(FileName, "[InternetShortcut]" & vbCrLf & "URL=" & Address & vbCrLf)
    End Sub

    Private ReadOnly Property TopNode As TreeNode
        Get
            Return Main.trvBookmarks.Nodes(0)
        End Get
    End Property

    <Fact>
    Public Sub FirstStartCreatesTheChosenFolderAndLoadsTheTree()
        Dim Chosen As String = Root & "/New"
        ' FirstRun makes startup show frmStartup. The Shown handler types the location and presses
        ' OK, since the window would otherwise wait for the user.
        My.Settings.FirstRun = True
        AddHandler My.Forms.frmStartup.Shown, Sub()
                                                  My.Forms.frmStartup.txtLocation.Text = Chosen
                                                  My.Forms.frmStartup.btnOK.PerformClick()
                                              End Sub
        ' The startup handler is private, so it is invoked by reflection with a null sender and
        ' null arguments.
        GetType(My.MyApplication).GetMethod("MyApplication_Startup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(My.Application, {Nothing, Nothing})
        Assert.True(Directory.Exists(Chosen))
        Assert.False(My.Settings.FirstRun)
        Assert.Equal(Chosen & "\", TopNode.Name)
        ' The chosen folder is new and empty, so the top node has no children.
        Assert.Equal(0, TopNode.Nodes.Count)
    End Sub

    <Fact>
    Public Sub TreeTrimsUrlLeavesOutOtherFilesAndNests()
        ' notes.txt is left out and ".url" is trimmed from the node texts; the order is compared
        ' exactly.
        Assert.Equal({"Work", "reddit"}, TopNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.Equal({"Beta", "Deep"}, TopNode.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        ' Gamma sits under Work > Deep, and Deep is Work's second child after Beta.
        Assert.Equal("Gamma", TopNode.Nodes(0).Nodes(1).Nodes(0).Text)
        Main.trvBookmarks.SelectedNode = TopNode.Nodes(0).Nodes(0)
        Assert.Equal("http://127.0.0.1/b", ReadBookmark(Main.trvBookmarks))
        ' The rewrite adds a DEFAULT section and an IDList line. The address must still come from
        ' the URL line of the InternetShortcut section.
        File.WriteAllText(Root & "/Work/Beta.url", "[DEFAULT]" & vbCrLf & "BASEURL=http://127.0.0.1/base" & vbCrLf & vbCrLf & "[InternetShortcut]" & vbCrLf & "IDList=" & vbCrLf & "URL=http://127.0.0.1/b" & vbCrLf)
        Assert.Equal("http://127.0.0.1/b", ReadBookmark(Main.trvBookmarks))
    End Sub

    <Fact>
    Public Sub OpenRecordsTheSiteAndLogsTheMissingBrowser()
        ' recent.txt is deleted so the test also shows that saving a site creates the file.
        File.Delete(RecentFile)
        Dim Log As String = My.Computer.FileSystem.SpecialDirectories.Desktop & "/" & My.Application.Info.ProductName & "ErrorLog.txt"
        File.Delete(Log)
        ' Nodes(1) is reddit; Nodes(0) is the Work folder.
        Main.trvBookmarks.SelectedNode = TopNode.Nodes(1)
        ' The test expects the launch to fail here and the failure to reach the log file on the
        ' desktop.
        Main.tlsBtnOpen.PerformClick()
        Assert.Equal(TopNode.Nodes(1).Name, File.ReadAllLines(RecentFile)(0))
        ' Menu items show the node text without ".url".
        Assert.Equal({"reddit"}, Main.RecentToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        Assert.True(File.Exists(Log))
    End Sub

    <Fact>
    Public Sub OpenSkipsFolders()
        Main.trvBookmarks.SelectedNode = TopNode.Nodes(0)
        Main.OpenToolStripMenuItem.PerformClick()
        ' The folder was skipped, so recent.txt is still empty.
        Assert.Equal("", File.ReadAllText(RecentFile))
    End Sub

    Private Sub DoubleClick(Node As TreeNode)
        ' OnNodeMouseDoubleClick is protected, so reflection raises the event as a real
        ' double-click on Node would.
        Dim Raise As MethodInfo = GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' The arguments are the left button, two clicks, and position 0,0.
        Raise.Invoke(Main.trvBookmarks, {New TreeNodeMouseClickEventArgs(Node, MouseButtons.Left, 2, 0, 0)})
    End Sub

    <Fact>
    Public Sub DoubleClickOpensOrPreviewsOnlyWhileEnabled()
        ' Case one: with double-click disabled, nothing is recorded.
        My.Settings.EnableDoubleClick = False
        DoubleClick(TopNode.Nodes(1))
        Assert.Equal("", File.ReadAllText(RecentFile))
        My.Settings.EnableDoubleClick = True
        ' Case two: preview only, so recent.txt stays empty.
        My.Settings.LaunchOnDoubleClick = False
        DoubleClick(TopNode.Nodes(1))
        Assert.Equal("", File.ReadAllText(RecentFile))
        ' Case three: launching records the site.
        My.Settings.LaunchOnDoubleClick = True
        DoubleClick(TopNode.Nodes(1))
        Assert.Equal(TopNode.Nodes(1).Name, File.ReadAllLines(RecentFile)(0))
    End Sub

    <Fact>
    Public Sub RecentItemOpensItsBookmark()
        ' Beta's path becomes the only recent line.
        File.WriteAllText(RecentFile, TopNode.Nodes(0).Nodes(0).Name & vbCrLf)
        AddToRecentMenu(Main.RecentToolStripMenuItem)
        Main.RecentToolStripMenuItem.DropDownItems(0).PerformClick()
        ' The file started with one line and the click added one more, so the same path is now
        ' listed twice.
        Assert.Equal(2, File.ReadAllLines(RecentFile).Count(Function(l) l <> ""))
        Assert.Same(TopNode.Nodes(0).Nodes(0), Main.trvBookmarks.SelectedNode)
    End Sub

    <Fact>
    Public Sub RecentMenuIsNewestFirstAndCapped()
        Dim Gamma As TreeNode = TopNode.Nodes(0).Nodes(1).Nodes(0)
        ' Saved oldest to newest: reddit, Beta, Gamma.
        For Each Node In {TopNode.Nodes(1), TopNode.Nodes(0).Nodes(0), Gamma}
            SaveRecentSite(Node.Name)
        Next
        ' The cap is lowered after saving, so it applies when the menu is built, not when sites
        ' are stored.
        My.Settings.RecentBookmarksNumber = 2
        AddToRecentMenu(Main.RecentToolStripMenuItem)
        ' Newest first and cut to two, so reddit is dropped.
        Assert.Equal({"Gamma", "Beta"}, Main.RecentToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        ' Each item's Name carries the bookmark path that the click handler searches for.
        Assert.Equal(Gamma.Name, Main.RecentToolStripMenuItem.DropDownItems(0).Name)
    End Sub

    <Fact>
    Public Sub NewBookmarkWritesTheShortcutInTheChosenFolder()
        Main.NewBookmarkToolStripMenuItem.PerformClick()
        Dim Told As Boolean = False
        ' The first submit raises a message box titled "Add Bookmark" that blocks PerformClick.
        ' This timer fires inside that box's message loop and answers it.
        Dim Answer As New Timer With {.Interval = 200}
        AddHandler Answer.Tick, Sub()
                                    Answer.Stop()
                                    Told = True
                                    Application.OpenForms.Cast(Of Form).First(Function(f) f.Text = "Add Bookmark" AndAlso f IsNot My.Forms.frmNewBookmark).DialogResult = DialogResult.OK
                                End Sub
        With My.Forms.frmNewBookmark
            ' The slash in the name is refused with that message, and the form stays open with its
            ' text kept.
            .txtNewBookmarkName.Text = "Docs/Old"
            .txtNewBookmarkWebsite.Text = "http://127.0.0.1/docs"
            ' The assertion on Work/Docs.url below shows that entry 0 is expected to be the Work
            ' folder.
            .cmbFolders.SelectedIndex = 0
            Answer.Start()
            .btnSubmit.PerformClick()
            ' Stops the timer in case it never fired.
            Answer.Stop()
            ' Told proves the box appeared.
            Assert.True(Told)
            Assert.True(.Visible)
            .txtNewBookmarkName.Text = "Docs"
            .btnSubmit.PerformClick()
        End With
        ' Blank lines are ignored; only the section header and the URL line must be present.
        Assert.Equal({"[InternetShortcut]", "URL=http://127.0.0.1/docs"}, File.ReadAllLines(Root & "/Work/Docs.url").Where(Function(l) l <> "").ToArray())
        ' Sorted between Beta and Deep, Docs is Work's second child.
        Assert.Equal("Docs", TopNode.Nodes(0).Nodes(1).Text)
    End Sub

    Private Sub MoveSelectedTo(Node As TreeNode, Folder As String)
        Main.trvBookmarks.SelectedNode = Node
        Main.MoveToolStripMenuItem.PerformClick()
        ' Folders are listed by their path below the root with a leading slash, such as
        ' "/Work/Deep".
        My.Forms.frmMoveBookmark.cmbFolders.SelectedIndex = My.Forms.frmMoveBookmark.cmbFolders.FindStringExact(Folder)
        My.Forms.frmMoveBookmark.btnOK.PerformClick()
    End Sub

    <Fact>
    Public Sub MoveTakesABookmarkAndAFolder()
        ' reddit goes into Work\Deep.
        MoveSelectedTo(TopNode.Nodes(1), "/Work/Deep")
        Assert.True(File.Exists(Root & "/Work/Deep/reddit.url"))
        Assert.False(File.Exists(Root & "/reddit.url"))
        ' After the first move the tree was reloaded, and Work's second child is still Deep. It
        ' goes to the top level with Gamma inside.
        MoveSelectedTo(TopNode.Nodes(0).Nodes(1), "/")
        Assert.True(File.Exists(Root & "/Deep/Gamma.url"))
        ' Sorted, because only the set of top-level names is checked.
        Assert.Equal({"Deep", "Work"}, TopNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).OrderBy(Function(t) t).ToArray())
    End Sub

    <Fact>
    Public Sub DeleteAsksFirstAndRemovesABookmarkAndAFolderButNotTheRoot()
        My.Settings.WarnOnDelete = True
        ' Answers No to the Delete confirmation once it is up.
        Dim Answer As New Timer With {.Interval = 200}
        AddHandler Answer.Tick, Sub()
                                    Answer.Stop()
                                    Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Delete").DialogResult = DialogResult.No
                                End Sub
        ' Started before the click, because the click blocks until the box closes.
        Answer.Start()
        Main.trvBookmarks.SelectedNode = TopNode.Nodes(1)
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.True(File.Exists(Root & "/reddit.url"))
        My.Settings.WarnOnDelete = False
        ' reddit is still selected and the warning is off, so it is deleted without a question.
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.False(File.Exists(Root & "/reddit.url"))
        Main.trvBookmarks.SelectedNode = TopNode.Nodes(0)
        ' The toolbar button runs the same handler, and Work goes with its contents.
        Main.tlsBtnDelete.PerformClick()
        Assert.False(Directory.Exists(Root & "/Work"))
        Main.trvBookmarks.SelectedNode = TopNode
        ' The top node is refused: the folder survives, and with reddit and Work gone it shows no
        ' children.
        Main.DeleteToolStripMenuItem.PerformClick()
        Assert.True(Directory.Exists(Root))
        Assert.Equal(0, TopNode.Nodes.Count)
    End Sub

    <Fact>
    Public Sub ImportCopiesFavoritesUnlessTheyAreTheTarget()
        Dim Home As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Home & "/Favorites/Links")
        WriteBookmark(Home & "/Favorites/Links/News.url", "http://127.0.0.1/news")
        ' The import is expected to find Favorites from these two variables. With HOMEDRIVE empty,
        ' their join is just Home.
        Environment.SetEnvironmentVariable("HOMEDRIVE", "")
        Environment.SetEnvironmentVariable("HOMEPATH", Home)
        Main.ImportToolStripMenuItem.PerformClick()
        ' News is copied into the bookmarks folder inside its Links folder, and the tree is
        ' reloaded.
        Assert.True(File.Exists(Root & "/Links/News.url"))
        Assert.Equal("Links", TopNode.Nodes(0).Text)
        Dim Copies As Integer = 0
        ' Counts loads of the progress window.
        AddHandler My.Forms.frmImportProgress.Load, Sub() Copies += 1
        FavoritesFolder = Home & "\Favorites\"
        ' When the target is the Favorites folder itself, nothing is copied and the progress
        ' window never loads.
        ImportInternetExplorerBookmarks(FavoritesFolder)
        Assert.Equal(0, Copies)
    End Sub

    <Fact>
    Public Sub OptionsStoreTheRecentCountAndRebuildTheMenu()
        ' Two recent lines, so a cap of 1 visibly drops one.
        File.WriteAllText(RecentFile, TopNode.Nodes(1).Name & vbCrLf & TopNode.Nodes(0).Nodes(0).Name & vbCrLf)
        Main.OptionsToolStripMenuItem.PerformClick()
        My.Forms.frmOptions.nudRecentBookmarks.Value = 1
        My.Forms.frmOptions.btnOK.PerformClick()
        Assert.Equal(1, My.Settings.RecentBookmarksNumber)
        ' OK both stores the count and rebuilds the menu to match it.
        Assert.Equal(1, Main.RecentToolStripMenuItem.DropDownItems.Count)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductAndExitClosesTheWindow()
        Main.AboutToolStripMenuItem.PerformClick()
        Dim About As frmAbout = My.Forms.frmAbout
        Assert.Equal(My.Application.Info.ProductName, About.LabelProductName.Text)
        About.OKButton.PerformClick()
        ' OK hides the About window.
        Assert.False(About.Visible)
        ' Shown first, so Visible turning False proves Exit closed it.
        Main.Show()
        Main.ExitToolStripMenuItem.PerformClick()
        Assert.False(Main.Visible)
    End Sub
End Class
