Imports System.Xml
''' <summary>
''' Lists bookmarks that share a website with another bookmark, or whose host fails a ping; OK
''' deletes the selected rows.
''' </summary>
Public Class frmSearchDuplicates
    Private Sub frmSearchDuplicates_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xmlDoc As New XmlDocument
        xmlDoc.Load("Bookmarks.xml")
        GoThroughAllBookmarks(xmlDoc.DocumentElement, FindingDuplicates)
        ' The scan runs inside Load, so the form only appears once it has finished.
        lblStatus.Text = "Done!"
    End Sub

    ''' <summary>
    ''' Non-folder children are checked here; folder elements are descended into.
    ''' </summary>
    Public Sub GoThroughAllBookmarks(ByVal inXmlNode As XmlNode, ByVal FindingDuplicates As Boolean)
        ' This is always True, so the ElseIf branch is taken whenever FindingDuplicates is True.
        Dim StartSearchingForDuplicates As Boolean = True
        If inXmlNode.HasChildNodes Then
            Dim intCounter As Integer
            For intCounter = 0 To inXmlNode.ChildNodes.Count - 1
                Dim xmlChildNode As XmlNode = inXmlNode.ChildNodes.Item(intCounter)
                Dim BookmarkPath As TreeNode = New TreeNode
                GoThroughAllBookmarks(xmlChildNode, FindingDuplicates)
                If Not xmlChildNode.Name = "folder" Then
                    'Allow for items with the same name in different locations of bookmark tree
                    BookmarkPath.Name = xmlChildNode.Attributes.Item(1).Value & "\" & xmlChildNode.Attributes.Item(0).Value
                    BookmarkPath.Text = xmlChildNode.Attributes.Item(0).Value
                    If FindingDuplicates = False Then
                    ElseIf FindingDuplicates = StartSearchingForDuplicates Then
                        ' Each bookmark is compared with the whole tree.
                        SearchForDuplicates(inXmlNode.OwnerDocument.DocumentElement, BookmarkPath.Name, BookmarkPath.Text)
                        Continue For
                    Else
                        Continue For
                    End If
                    SearchForDeadLinks(BookmarkPath.Name, BookmarkPath.Text)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Compares every non-folder node below inXmlNode with BookmarkPath's website; the recursion
    ''' reaches nested folders too.
    ''' </summary>
    Public Sub SearchForDuplicates(ByVal inXmlNode As XmlNode, ByVal BookmarkPath As String, ByVal BookmarkName As String)
        If inXmlNode.HasChildNodes Then
            Dim intCounter As Integer
            For intCounter = 0 To inXmlNode.ChildNodes.Count - 1
                Dim xmlChildNode As XmlNode = inXmlNode.ChildNodes.Item(intCounter)
                Dim CheckForDuplicate As TreeNode = New TreeNode
                If Not xmlChildNode.Name = "folder" Then
                    'Allow for items with the same name in different locations of bookmark tree
                    CheckForDuplicate.Name = xmlChildNode.Attributes.Item(1).Value & "\" & xmlChildNode.Attributes.Item(0).Value
                    CheckForDuplicate.Text = xmlChildNode.Attributes.Item(0).Value
                    Dim Website As String = AccessBookmarks.ReadBookmark(CheckForDuplicate.Name)
                    Dim WebsiteToCompareTo As String = AccessBookmarks.ReadBookmark(BookmarkPath)
                    ' The flag check lists each path once, because each pair is met again when the
                    ' other bookmark is the one compared.
                    If WebsiteToCompareTo = Website And Not CheckForDuplicate.Name = BookmarkPath AndAlso Not CheckIfBookmarkAlreadyFlagged(CheckForDuplicate.Name) Then
                        AddToListView(CheckForDuplicate.Name, Website, CheckForDuplicate.Text)
                        'Adding the original bookmark is the only way I can prevent the inconveniece of looking through a
                        'million duplicates to find the one that matches. If I don't add it then a user may think it's not a problem and be perplexed by the number
                        'of duplicates there are. By add the original I'm making it easier for the user.
                        If Not CheckIfBookmarkAlreadyFlagged(BookmarkPath) Then
                            AddToListView(BookmarkPath, WebsiteToCompareTo, BookmarkName)
                        End If
                    End If
                End If
                SearchForDuplicates(xmlChildNode, BookmarkPath, BookmarkName)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Pings the host of the one bookmark that GoThroughAllBookmarks hands in.
    ''' </summary>
    Public Sub SearchForDeadLinks(ByVal BookmarkPath As String, ByVal BookmarkName As String)
        Dim Website As String = AccessBookmarks.ReadBookmark(BookmarkPath)
        Dim Response As Boolean
        Dim HostName As String = GetHostName(Website)
        ' Only the host is pinged; the page itself is never requested. A host that cannot be
        ' looked up counts as dead.
        Try
            Response = My.Computer.Network.Ping(HostName)
        Catch ex As Exception
            Response = False
        End Try
        If Response = False Then
            AddToListView(BookmarkPath, HostName, BookmarkName)
        End If
    End Sub

    Public Sub AddToListView(ByVal BookmarkPath As String, ByVal Website As String, ByVal BookmarkName As String)
        Dim NewItem As New ListViewItem
        Dim SubItemWebsite, SubItemPath As New ListViewItem.ListViewSubItem
        SubItemWebsite.Text = AccessBookmarks.ReadBookmark(BookmarkPath)
        SubItemPath.Text = BookmarkPath
        NewItem.SubItems.Add(SubItemWebsite)
        NewItem.SubItems.Add(SubItemPath)
        ' The path key is what CheckIfBookmarkAlreadyFlagged matches and what btnOK passes to
        ' DeleteBookmark.
        NewItem.Name = BookmarkPath
        NewItem.Text = BookmarkName
        lstviewDuplicates.Items.Add(NewItem)
    End Sub

    Public Function CheckIfBookmarkAlreadyFlagged(ByVal Bookmark As String) As Boolean
        Dim Item As ListViewItem
        For Each Item In lstviewDuplicates.Items
            If Item.Name = Bookmark Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Reload bookmarks
        AccessBookmarks.GetDirectoryStructure(FavoritesFolder)
        LoadBookmarks(frmMain.trvBookmarks)
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim EachBookmark As ListViewItem
        For Each EachBookmark In lstviewDuplicates.SelectedItems
            AccessBookmarks.DeleteBookmark(EachBookmark.Name)
        Next
        AccessBookmarks.GetDirectoryStructure(FavoritesFolder)
        LoadBookmarks(frmMain.trvBookmarks)
        Me.Close()
    End Sub

End Class
