<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class JobTests

    Private Function MakeFolder() As String
        Dim Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Root & "/Work/Deep")
        File.WriteAllText(Root & "/Alpha.url", "[InternetShortcut]" & vbCrLf & "URL=http://127.0.0.1/a" & vbCrLf)
        File.WriteAllText(Root & "/Work/Beta.url", "[InternetShortcut]" & vbCrLf & "URL=http://127.0.0.1/b" & vbCrLf)
        File.WriteAllText(Root & "/notes.txt", "not a bookmark")
        Return Root & "\"
    End Function

    <Fact>
    Public Sub OpenWritesRecentAndRecentItemOpensAgain()
        FavoritesFolder = MakeFolder()
        Dim Main As frmMain = My.Forms.frmMain
        GetBookmarks(FavoritesFolder, Main.trvBookmarks)
        Dim RecentFile As String = My.Application.Info.DirectoryPath & "/recent.txt"
        File.WriteAllText(RecentFile, "")
        Main.trvBookmarks.SelectedNode = Main.trvBookmarks.Nodes(0).Nodes(1)
        Main.OpenToolStripMenuItem.PerformClick()
        Assert.Equal("Alpha", Main.RecentToolStripMenuItem.DropDownItems(0).Text)
        Main.trvBookmarks.SelectedNode = Main.trvBookmarks.Nodes(0)
        Main.RecentToolStripMenuItem.DropDownItems(0).PerformClick()
        Assert.Equal(2, Main.RecentToolStripMenuItem.DropDownItems.Count)
    End Sub
End Class
