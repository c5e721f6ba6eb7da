Imports System.Xml
Imports System.IO

Module Subroutines

    'Window //////////////////////////

    Public Sub CheckForUpdates(OnlineUpdate As String, Silent As Boolean)
        Try
            ' The update description is downloaded to this fixed temp path, overwriting any
            ' earlier copy, and both values below are read back from it with SearchText.
            Dim TempFile As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\OpenBookmarksUpdateCheck.ini"
            ' DownloadFile here shows no progress UI, waits up to 100000 ms and overwrites the
            ' destination.
            My.Computer.Network.DownloadFile(OnlineUpdate, TempFile, Nothing, Nothing, False, 100000, True)
            Dim CurrentVersion As String = My.Application.Info.Version.ToString
            ' SearchText returns the line after the one containing the marker, so the ini file
            ' must hold the version on the line below "[LatestVersion]".
            Dim NewVersion As String = SearchText("[LatestVersion]", TempFile)
            Dim CurrentVer As Version = Nothing
            Dim LatestVer As Version = Nothing
            If Version.TryParse(CurrentVersion, CurrentVer) AndAlso Version.TryParse(NewVersion, LatestVer) AndAlso
               CurrentVer < LatestVer Then
                If MessageBox.Show("There is a new version of " + My.Application.Info.ProductName +
                                   " available. Would you like to download it?" + vbNewLine + "Current Version: " +
                                   CurrentVersion + vbNewLine + "New Version: " + NewVersion, "New version available",
                                   MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The installer location is read the same way, from the line after "[File]".
                    Dim UpdateLocation As String = SearchText("[File]", TempFile)
                    ' This download shows the progress dialog, so the user sees the installer
                    ' arrive.
                    My.Computer.Network.DownloadFile(UpdateLocation, My.Computer.FileSystem.SpecialDirectories.Temp +
                                                     "\OpenBookmarks-Update.exe", Nothing, Nothing, True, 100000, True)
                    ' End stops the whole program immediately after starting the downloaded file.
                    Process.Start(My.Computer.FileSystem.SpecialDirectories.Temp + "\OpenBookmarks-Update.exe")
                    End
                End If
            Else
                ' Silent hides only the up-to-date message; errors are still reported through
                ' ShowError.
                If Silent = False Then
                    MessageBox.Show("You are running the latest version of " + My.Application.Info.ProductName +
                                    ".", My.Application.Info.ProductName + " is up to date", MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception When Err.Number = 5
            ' When the filter matches, the setting is cleared first, so later automatic checks
            ' stay off until the user turns them on again.
            My.Settings.CheckForUpdates = False
            ShowError(
                "The updater cannot contact the update server. The program will now disable the automatic updater. You can enable it again in the options dialog",
                Err.ToString, Err.Number)
        Catch ex As Exception
            ShowError(ex.Message, ex.ToString, Err.Number)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the file line by line. At the first line containing Wanted it returns the following
    ''' line, so "[File]" followed by "setup.exe" yields "setup.exe". It returns Nothing when the
    ''' marker is missing or is the last line.
    ''' </summary>
    Public Function SearchText(Wanted As String, TextFile As String) As String
        Dim reader As StreamReader = File.OpenText(TextFile)
        Dim CurrentString As String = reader.ReadLine
        Do Until CurrentString Is Nothing
            If CurrentString.IndexOf(Wanted) >= 0 Then
                CurrentString = reader.ReadLine
                Exit Do
            End If
            CurrentString = reader.ReadLine
        Loop
        reader.Close()
        Return CurrentString
    End Function

    ''' <summary>
    ''' Holds the full exception text from SaveRecentSite's last failure.
    ''' </summary>
    Public ErrorMessage As String

    'Bookmarks /////////////////////////

    Public Words As List(Of String) = New List(Of String)
    Public FindingDuplicates As Boolean
    ''' <summary>
    ''' Read once from settings when the module loads. It names the tree's top node and is stripped
    ''' from folder paths in LoadFoldersComboBox.
    ''' </summary>
    Public FavoritesFolder As String = My.Settings.BookmarkPath
    Public RootNode As New TreeNode
    Public AccessBookmarks As IEbkm.Library = New IEbkm.Library

    'Recent sites /////////////////////////

    Public Sub SaveRecentSite(BookmarkFile As String)

        Dim RecentSitesFile As String = My.Application.Info.DirectoryPath + "\recent.txt"
        ' The old contents are read before reopening, because OpenMode.Output empties the file.
        Dim restOfText As String = If(File.Exists(RecentSitesFile), File.ReadAllText(RecentSitesFile), "")

        Try
            FileOpen(1, RecentSitesFile, OpenMode.Output)
            ' The newest path goes first. PrintLine appends its own line break, so blank lines
            ' build up at the end of the file. Duplicates are kept.
            PrintLine(1, BookmarkFile + vbNewLine + restOfText)
            FileClose(1)

        Catch ex As Exception

            ErrorMessage = ex.ToString
            ' Errors go to a tray balloon when the tray icon is showing, otherwise to the status
            ' button text.
            If frmMain.icoTray.Visible = True Then
                frmMain.icoTray.ShowBalloonTip(10000, "An error has occured. Click here to save a log on your desktop",
                                               ex.Message, ToolTipIcon.Error)
            Else
                frmMain.tlsBtnStatus.Text = "Error: " + Err.Description +
                                            " (click here to save error log to desktop)"
            End If
        End Try
    End Sub

    Public Sub AddToRecentMenu(RecentMenu As Windows.Forms.ToolStripMenuItem)
        ' Both lists are cleared so that repeated calls rebuild the menu instead of appending to
        ' it.
        Words.Clear()
        RecentMenu.DropDownItems.Clear()
        Dim FileName As String
        Dim ItemsNumber As Integer
        Try
            FileName = My.Application.Info.DirectoryPath + "\recent.txt"
            Dim reader As StreamReader = File.OpenText(FileName)
            Dim CurrentRecentString As String = reader.ReadLine
            ' Comparing with Nothing treats it as an empty string, so reading stops at end of
            ' file, at the first blank line, or after RecentBookmarksNumber entries.
            Do While CurrentRecentString <> Nothing And ItemsNumber < My.Settings.RecentBookmarksNumber
                Words.Add(CurrentRecentString)
                CurrentRecentString = reader.ReadLine
                ItemsNumber += 1
            Loop
            reader.Close()
            ' Any failure, such as recent.txt not existing yet, is swallowed, and the menu is left
            ' empty.
            LoadRecentMenu(RecentMenu)

        Catch ex As Exception
        End Try
    End Sub

    Public Sub LoadRecentMenu(RecentMenu As Windows.Forms.ToolStripMenuItem)
        For Each Item In Words
            Dim TrueName = Item
            ' Strips the folder and separator, then the four-character extension. For example,
            ' "C:\Fav\News\Site.url" becomes "Site.url" and then "Site", while Name keeps the full
            ' path.
            Item = Item.Remove(0, Directory.GetParent(Item).ToString.Length + 1)
            Item = Item.Remove(Item.Length - 4, 4)
            RecentMenu.DropDownItems.Add(Item).Name = TrueName
        Next
    End Sub
    Public Sub LoadBookmarks(Display As TreeView)
        Try
            Dim doc As New XmlDocument
            ' Stops the XML loader from resolving external resources referenced by the document.
            doc.XmlResolver = Nothing
            Dim TopLevelNode As New TreeNode
            TopLevelNode.Text = "Bookmarks"
            TopLevelNode.Name = FavoritesFolder
            ' The file name is relative, so it resolves against the current working directory.
            doc.Load("Bookmarks.xml")
            Display.Nodes.Clear()
            Display.Nodes.Add(TopLevelNode)
            AddNode(doc.DocumentElement, Display.TopNode)
            Display.TopNode.Expand()

        Catch x As XmlException
            MessageBox.Show(x.Message)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the XML recursively, adding one tree node per child element. Attributes are read by
    ''' position, with index 0 as the display name and index 1 as the folder path, so their order in
    ''' the file matters.
    ''' </summary>
    Private Sub AddNode(inXmlNode As XmlNode, inTreeNode As TreeNode)
        If inXmlNode.HasChildNodes Then
            Dim x As Integer
            Dim nodeList As XmlNodeList = inXmlNode.ChildNodes
            For x = 0 To nodeList.Count - 1
                Dim xNode As XmlNode = inXmlNode.ChildNodes(x)
                Dim tNode As New TreeNode
                If xNode.Name = "folder" Then
                    tNode.ImageIndex = 1
                    tNode.SelectedImageIndex = 1
                    tNode.Name = xNode.Attributes(1).Value
                Else
                    tNode.Name = xNode.Attributes(1).Value + "\" + xNode.Attributes(0).Value
                End If
                tNode.Text = xNode.Attributes(0).Value
                inTreeNode.Nodes.Add(tNode)
                ' Because children are added in order to a node that starts empty, Nodes(x) is the
                ' tNode just added.
                Dim NewNode As TreeNode = inTreeNode.Nodes(x)
                AddNode(xNode, NewNode)
            Next
        Else
            Dim BookmarkName As String = inXmlNode.Attributes(0).Value
            ' For a leaf element, the text is reset without the last four characters when it ends
            ' in "url", so "News.url" shows as "News".
            If BookmarkName.EndsWith("url") Then BookmarkName = BookmarkName.Remove(BookmarkName.Length - 4, 4)
            inTreeNode.Text = BookmarkName
        End If
    End Sub

    Public Sub LoadFoldersComboBox(ParentFolder As String, Display As ComboBox)
        Dim Folder As String
        ' Visits folders depth-first, each parent before its subfolders, listing paths relative to
        ' FavoritesFolder: "C:\Fav\Tech\Web" with "C:\Fav" gives "\Tech\Web".
        For Each Folder In Directory.GetDirectories(ParentFolder)
            Display.Items.Add(Folder.Remove(0, FavoritesFolder.Length))
            If Directory.GetDirectories(Folder) IsNot Nothing Then _
                LoadFoldersComboBox(Folder, Display)
        Next
    End Sub

    'Error handling/////////////////////

    Public Sub LogError(e As String)
        Dim LogPath As String = My.Application.Info.DirectoryPath + "/" + My.Application.Info.ProductName +
                                "ErrorLog.log"
        ' WriteAllText replaces the log, so only the latest error details are kept.
        File.WriteAllText(LogPath, e)
    End Sub

    Public Sub ShowError(ErrorDescription As String, ErrorDetails As String, ErrorNumber As Integer)
        If frmMain.icoTray.Visible = True Then _
            frmMain.icoTray.ShowBalloonTip(10000, "An error has occured (" & ErrorNumber & ")",
                                           ErrorDescription, ToolTipIcon.Error) _
            Else frmMain.tlsBtnStatus.Text = "Error: " + ErrorDescription
        ' The details are logged whichever way the error was shown.
        LogError(ErrorDetails)
    End Sub

    'Main Form//////////////////////////

    Public Function CheckIfBookmark(Bookmark As String) As Boolean
        ' True for names ending in "url" unless the name equals the top node's name.
        If Bookmark.EndsWith("url") And Bookmark <> frmMain.trvBookmarks.TopNode.Name Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GetHostName(Website As String) As String
        Dim CurrentChar As Char = "/"
        Dim PositionOfSeparator As Integer
        If Website.StartsWith("http://") Then Website = Website.Remove(0, 7)
        If Website.StartsWith("https://") Then Website = Website.Remove(0, 8)
        For Each CurrentChar In Website
            If CurrentChar = "/" Or CurrentChar = ":" Then
                PositionOfSeparator = Website.IndexOf(CurrentChar)
                Website = Website.Remove(PositionOfSeparator, Website.Length - PositionOfSeparator)
                Exit For
            End If
        Next
        Return Website
    End Function

End Module
