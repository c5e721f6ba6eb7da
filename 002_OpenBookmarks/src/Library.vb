Namespace IEbkm

    ''' <summary>
    ''' The bookmark store: reads and writes the Internet Shortcut (.url) files of a bookmarks folder
    ''' and describes the folder in Bookmarks.xml for the tree and the searches.
    ''' </summary>
    Public Class Library

        ''' <summary>
        ''' Writes Bookmarks.xml in the current directory. Each element's first attribute is a name
        ''' and its second a path: a "folder" element for each subfolder (its name, its full path,
        ''' its contents inside) and an empty "bookmark" element for each .url file (the file name,
        ''' the path of the folder that holds it).
        ''' </summary>
        Public Sub GetDirectoryStructure(ByVal Folder As String)
            Dim Doc As New XmlDocument
            Doc.AppendChild(AddFolder(Doc, "bookmarks", Folder))
            Doc.Save("Bookmarks.xml")
        End Sub

        Private Function AddFolder(ByVal Doc As XmlDocument, ByVal ElementName As String, ByVal Folder As String) As XmlElement
            Dim FolderElement As XmlElement = Doc.CreateElement(ElementName)
            FolderElement.SetAttribute("name", Path.GetFileName(Folder.TrimEnd("\"c, "/"c)))
            FolderElement.SetAttribute("path", Folder)
            For Each SubFolder In Directory.GetDirectories(Folder)
                FolderElement.AppendChild(AddFolder(Doc, "folder", SubFolder))
            Next
            For Each BookmarkFile In Directory.GetFiles(Folder, "*.url")
                Dim BookmarkElement As XmlElement = Doc.CreateElement("bookmark")
                BookmarkElement.SetAttribute("name", Path.GetFileName(BookmarkFile))
                BookmarkElement.SetAttribute("path", Folder)
                FolderElement.AppendChild(BookmarkElement)
            Next
            Return FolderElement
        End Function

        ''' <summary>
        ''' The address on the URL= line of the shortcut's [InternetShortcut] section.
        ''' </summary>
        Public Function ReadBookmark(ByVal Path As String) As String
            Dim InSection As Boolean = False
            For Each Line In File.ReadAllLines(Path)
                If Line.StartsWith("[") Then
                    InSection = (Line.Trim = "[InternetShortcut]")
                ElseIf InSection AndAlso Line.StartsWith("URL=") Then
                    Return Line.Remove(0, 4)
                End If
            Next
            Return Nothing
        End Function

        Public Sub NewBookmark(ByVal Website As String, ByVal Path As String, ByVal Name As String)
            File.WriteAllText(Path, "[InternetShortcut]" & vbCrLf & "URL=" & Website & vbCrLf)
        End Sub

        Public Sub MoveBookmark(ByVal Source As String, ByVal Target As String)
            File.Move(Source, Target)
        End Sub

        Public Sub MoveFolder(ByVal Source As String, ByVal Target As String)
            Directory.Move(Source, Target)
        End Sub

        Public Sub DeleteBookmark(ByVal Path As String)
            File.Delete(Path)
        End Sub

        Public Sub DeleteFolder(ByVal Path As String)
            Directory.Delete(Path, True)
        End Sub
    End Class
End Namespace
