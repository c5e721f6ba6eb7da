' Builds a Windows Forms tree and combo box from a folder of .url shortcut files, reads the target
' URL from a chosen shortcut, keeps a newest-first list in recent.txt, and copies the Internet
' Explorer Favorites folder into the bookmarks folder. GetBookmarks resets the shared RootNode,
' then LoadFolders walks the subfolders, calling LoadBookmarks for each folder's files. Every
' node's Name holds a full path, which ReadBookmark later opens. SaveRecentSite writes recent.txt,
' AddToRecentMenu reads it into the shared Words list, and LoadRecentMenu turns Words into menu
' items.
Imports System.IO

Module Subroutines
    Public ErrorMessage As String
    Public Words As New List(Of String)
    ''' <summary>
    ''' Read from settings when the module is first used; LoadFoldersComboBox cuts this many leading
    ''' characters from each folder path.
    ''' </summary>
    Public FavoritesFolder As String = My.Settings.BookmarkPath
    ''' <summary>
    ''' One node object is reused by every GetBookmarks call, which empties and re-adds it.
    ''' </summary>
    Public RootNode As New TreeNode
    Public Sub GetBookmarks(ByVal ParentFolder As String, ByVal Display As TreeView)
        Display.Nodes.Clear()

        RootNode.Nodes.Clear()
        RootNode.Text = "Bookmarks"
        RootNode.Name = ParentFolder
        RootNode.ExpandAll()
        Display.Nodes.Add(RootNode)
        ' Subfolders are added before the root's own bookmarks, so they are listed first.
        LoadFolders(ParentFolder, Display,RootNode)
        For Each f In Directory.GetFiles(ParentFolder)
            Dim node As New TreeNode
            node.Name = f
            ' The shown name is the file's name without ".url": "C:\Bookmarks\News.url" gives "News".
            node.Text = Path.GetFileNameWithoutExtension(f)
            ' The test is case-sensitive, so a file named "Site.URL" is not listed.
            If f.EndsWith("url") Then
                RootNode.Nodes.Add(node)
            End If
        Next
    End Sub
    Public Sub LoadFolders(ByVal ParentFolder As String, ByVal Display As TreeView, ByVal ParentNode As TreeNode)
        Try
            Dim FolderList() As String = Directory.GetDirectories(ParentFolder)
            For Each Folder In FolderList
                Dim TopNode As New TreeNode
                TopNode.Name = Folder
                ' Keeps only the last path part: "C:\Bookmarks\News" has parent "C:\Bookmarks" (12
                ' characters), so 13 are removed, giving "News".
                TopNode.Text = Folder.Remove(0, Directory.GetParent(Folder).ToString.Length + 1).Trim("/")
                ' Folders use image 1 and bookmarks image 0.
                TopNode.ImageIndex = 1
                TopNode.SelectedImageIndex = 1
                ParentNode.Nodes.Add(TopNode)

                ' A folder that cannot be read stays empty; the folders after it are still loaded.
                Try
                    LoadBookmarks(Folder, TopNode)

                    ' GetDirectories gives an empty array rather than Nothing, so recursion stops
                    ' when the inner loop has no folders.
                    If (Directory.GetDirectories(Folder)) IsNot Nothing Then
                        LoadFolders(Folder, Display, TopNode)
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception

        End Try

    End Sub
    Public Sub LoadFoldersComboBox(ByVal ParentFolder As String, ByVal Display As ComboBox)
        Dim FolderList() As String = Directory.GetDirectories(ParentFolder)
        For Each Folder In FolderList


            ' Items are paths relative to FavoritesFolder: "C:\Bookmarks" and
            ' "C:\Bookmarks\News\Tech" give "\News\Tech".
            Display.Items.Add(Folder.Remove(0, FavoritesFolder.Length))


            If (Directory.GetDirectories(Folder)) IsNot Nothing Then
                LoadFoldersComboBox(Folder, Display)
            End If
        Next
    End Sub
    Public Sub LoadBookmarks(ByVal Folder As String, ByVal ParentNode As TreeNode)
        For Each f In Directory.GetFiles(Folder)
            Dim node As New TreeNode
            node.Name = f
            node.Text = Path.GetFileNameWithoutExtension(f)
            node.ImageIndex = 0
            node.SelectedImageIndex = 0
            If f.EndsWith("url") Then
                ParentNode.Nodes.Add(node)
            End If
        Next
    End Sub
    Public Function ReadBookmark(ByVal Display As TreeView) As String
        'Get The URL From The Bookmark File
        Dim URL, BookmarkFile, LineToSearch As String
        ' The chosen node's Name is the full file path set by the loaders, so a node must be
        ' selected.
        BookmarkFile = Display.SelectedNode.Name
        LineToSearch = "[InternetShortcut]"
        Dim sr As StreamReader = File.OpenText(BookmarkFile)
        URL = sr.ReadLine()
        ' Gives Nothing if the file has no [InternetShortcut] line or no "URL=" line after it.
        Do While URL IsNot Nothing
            If URL.IndexOf(LineToSearch) >= 0 Then
                ' Other keys may come before the "URL=" line; Remove(0, 4) drops that prefix.
                Do
                    URL = sr.ReadLine()
                Loop Until URL Is Nothing OrElse URL.StartsWith("URL=")
                If URL IsNot Nothing Then URL = URL.Remove(0, 4)
                Exit Do
            Else
                URL = sr.ReadLine()
            End If
        Loop
        sr.Close()
        Return URL
    End Function
    Public Sub SaveRecentSite(ByVal BookmarkFile As String)
        ' recent.txt is kept in the application's own folder.
        Dim RecentFile As String = My.Application.Info.DirectoryPath & "\recent.txt"
        Dim temp As String = If(File.Exists(RecentFile), File.ReadAllText(RecentFile), "")
        Try
            FileOpen(1, RecentFile, OpenMode.Output)
            ' The new path goes first and the old contents follow, so the newest bookmark heads
            ' the list.
            PrintLine(1, BookmarkFile + vbCrLf + temp)
            FileClose(1)
        Catch ex As Exception
            LogError(ex.ToString)
        End Try
    End Sub
    Public Sub AddToRecentMenu(ByVal RecentMenu As ToolStripMenuItem)
        Words.Clear()
        RecentMenu.DropDownItems.Clear()
        Dim r As Integer
        ' If recent.txt does not exist yet, OpenText throws and the menu is left empty.
        Try
            Dim fn As String = My.Application.Info.DirectoryPath & "\recent.txt"
            Dim sr As StreamReader = File.OpenText(fn)
            Dim s As String = sr.ReadLine()
            ' Stops at the configured count: with 5, the sixth line and later are ignored.
            Do While (Not s Is Nothing) And r < My.Settings.RecentBookmarksNumber
                Words.Add(s)
                s = sr.ReadLine()
                r = r + 1
            Loop
            sr.Close()
            LoadRecentMenu(RecentMenu)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub LoadRecentMenu(ByVal RecentMenu As ToolStripMenuItem)
        For Each g In Words
            ' SaveRecentSite leaves blank lines at the end of recent.txt; the list stops at the first.
            If g = "" Then Exit For
            ' The item shows the file name, while its Name keeps the full path.
            RecentMenu.DropDownItems.Add(Path.GetFileNameWithoutExtension(g)).Name = g

        Next
    End Sub
    Public Sub LogError(ByVal e As String)
        Dim Filename = My.Computer.FileSystem.SpecialDirectories.Desktop & "/" + My.Application.Info.ProductName + "ErrorLog" & ".txt"

        ' WriteAllText replaces the log, so only the latest error is kept.
        File.WriteAllText(Filename, e)

    End Sub
    Public Sub ImportInternetExplorerBookmarks(ByVal BookmarksLocation As String)
        ' HOMEPATH begins with a separator, and the bookmarks folder ends with one.
        Dim InternetExplorerBookmarksLocation As String = Environment.GetEnvironmentVariable("HOMEDRIVE") & Environment.GetEnvironmentVariable("HOMEPATH") + "\Favorites\"
        ' Copying is skipped when the target is the Favorites folder itself; the True argument
        ' overwrites files that have the same name.
        If (BookmarksLocation <> InternetExplorerBookmarksLocation) Then
            frmImportProgress.Show()
            My.Computer.FileSystem.CopyDirectory(InternetExplorerBookmarksLocation, BookmarksLocation, True)
            frmImportProgress.Close()
        End If
    End Sub


End Module
