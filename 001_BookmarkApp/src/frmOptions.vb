''' <summary>
''' Lets the user edit bookmark behaviour settings: Load copies the current My.Settings values into
''' the controls, OK writes them back and rebuilds the Recent menu, and Cancel closes without saving
''' anything.
''' </summary>
Public Class frmOptions

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkEnableDblClick.Checked = My.Settings.EnableDoubleClick
        chkWarnOnDelete.Checked = My.Settings.WarnOnDelete
        nudRecentBookmarks.Value = My.Settings.RecentBookmarksNumber
        If My.Settings.LaunchOnDoubleClick = True Then
            rdoOpenBookmark.Checked = True
        Else
            rdoPreviewBookmark.Checked = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.EnableDoubleClick = chkEnableDblClick.Checked
        My.Settings.LaunchOnDoubleClick = rdoOpenBookmark.Checked
        My.Settings.WarnOnDelete = chkWarnOnDelete.Checked
        My.Settings.RecentBookmarksNumber = CInt(nudRecentBookmarks.Value)
        ' Runs after the new count is stored, so the main form's Recent menu is rebuilt with that
        ' number straight away.
        Subroutines.AddToRecentMenu(frmMain.RecentToolStripMenuItem)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
