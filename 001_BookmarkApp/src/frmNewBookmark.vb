''' <summary>
''' Writes a new Internet Shortcut file. Name "News" with folder "Work" gives FavoritesFolder &amp;
''' "Work\News.url".
''' </summary>
Public Class frmNewBookmark

  Private Sub frmNewBookmark_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    'Clear combo box list
    cmbFolders.Items.Clear()

    'Load list of folders into combobox
    Call LoadFoldersComboBox(FavoritesFolder, cmbFolders)

  End Sub

  'Create new bookmark and save it ad a file under folder selected in combobox
  Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click

    'Define variable
    Dim NewBookmarkContents As String

    Try

      'Concatinate website bookmark needs to go to for when newly created bookmark is clicked in our bookmark manager
      NewBookmarkContents = "[InternetShortcut]" & vbNewLine & "URL=" & txtNewBookmarkWebsite.Text

      'Open file and write, overwrites any existing file of the same name
      FileOpen(1, FavoritesFolder & cmbFolders.SelectedItem & "\" & txtNewBookmarkName.Text & ".url", OpenMode.Output)

      'Print into the file
      PrintLine(1, NewBookmarkContents)

      'Close file
      FileClose(1)

      'If we get any errors, log them
    Catch ex As Exception

      ' Errors are logged and shown, and the form stays open so the name or folder can be changed.
      LogError(ex.ToString)
      MessageBox.Show("The bookmark could not be created: " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Exit Sub

    End Try

    'Close form
    Me.Close()

    'Refresh treeview with new location
    Call GetBookmarks(FavoritesFolder, frmMain.trvBookmarks)

  End Sub

End Class
