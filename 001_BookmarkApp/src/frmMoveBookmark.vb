''' <summary>
''' Moves the node selected in frmMain.trvBookmarks. Its Name holds the full source path and its
''' Text the display name. The target is FavoritesFolder joined directly to the chosen folder, with
''' no separator added between them.
''' </summary>
Public Class frmMoveBookmark

  ''' <summary>
  ''' Each load starts from an empty list so folders are not listed twice.
  ''' </summary>
  Private Sub frmMoveBookmark_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    'Clear combo box list
    cmbFolders.Items.Clear()

    'Run sub to load folders into combobox from IE fav
    Call LoadFoldersComboBox(FavoritesFolder, cmbFolders)

  End Sub

  'When user clicks OK, we will move the bookmark to selected folder
  Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

    'Check to see if bookmark is a file
    If frmMain.trvBookmarks.SelectedNode.Name.EndsWith("url") = True Then

      'Move file to selected folder. Text Property of selected item comes without .url on it so we add it in here
      System.IO.File.Move(frmMain.trvBookmarks.SelectedNode.Name, FavoritesFolder & cmbFolders.SelectedItem & "\" & frmMain.trvBookmarks.SelectedNode.Text & ".url")

      'If it is not a file then it is a directory
    Else

      'Move directory to selected folder
      System.IO.Directory.Move(frmMain.trvBookmarks.SelectedNode.Name, FavoritesFolder & cmbFolders.SelectedItem & "\" & frmMain.trvBookmarks.SelectedNode.Text)

    End If

    'Refresh treeview with new location
    Call GetBookmarks(FavoritesFolder, frmMain.trvBookmarks)

    'Close form
    Me.Close()

  End Sub

  'Close Form
  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    Me.Close()
  End Sub
  
End Class
