' Options dialog that loads the saved application settings into its controls and writes them back
' only when OK is pressed. The HideWarning flag keeps the experimental-features warning quiet
' while the form sets up its own controls. ChangedBkmPath is set only by the Browse dialog. When
' it is set, OK also updates the shared FavoritesFolder and the main form's Recent menu.
Imports OpenBookmarks.Subroutines
Public Class frmOptions
    ''' <summary>
    ''' True only during load, so the chkExperimental change made by the form itself raises no
    ''' warning.
    ''' </summary>
    Dim HideWarning As Boolean
    ''' <summary>
    ''' Editing txtFolder by hand leaves this False, though OK still saves txtFolder.Text as
    ''' BookmarkPath.
    ''' </summary>
    Dim ChangedBkmPath As Boolean = False
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkEnableDblClick.Checked = My.Settings.EnableDoubleClick
        chkWarnOnDelete.Checked = My.Settings.WarnOnDelete
        nudRecentBookmarks.Value = My.Settings.RecentBookmarksNumber
        chkCloseTray.Checked = My.Settings.CloseToTray
        chkMinTray.Checked = My.Settings.MinToTray
        chkEnableTray.Checked = My.Settings.EnableTray
        chkPrefetchBookmarks.Checked = My.Settings.PrefetchBookmarks
        chkUpdates.Checked = My.Settings.CheckForUpdates

        ' Setting Checked below fires CheckedChanged, so the flag must be raised first and lowered
        ' afterwards.
        HideWarning = True
        chkExperimental.Checked = My.Settings.EnableExperimentalFeatures
        WarnAboutExperimentalFeatures(HideWarning)
        HideWarning = False
        ' Exactly one radio button is set, so the pair always reflects the saved setting.
        If My.Settings.LaunchOnDoubleClick = True Then rdoOpenBookmark.Checked = True Else rdoPreviewBookmark.Checked = True
        txtFolder.Text = FavoritesFolder

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.EnableDoubleClick = chkEnableDblClick.Checked
        My.Settings.LaunchOnDoubleClick = rdoOpenBookmark.Checked
        My.Settings.WarnOnDelete = chkWarnOnDelete.Checked
        My.Settings.RecentBookmarksNumber = nudRecentBookmarks.Value
        My.Settings.BookmarkPath = txtFolder.Text
        My.Settings.CloseToTray = chkCloseTray.Checked
        My.Settings.MinToTray = chkMinTray.Checked
        My.Settings.EnableTray = chkEnableTray.Checked
        My.Settings.PrefetchBookmarks = chkPrefetchBookmarks.Checked
        My.Settings.CheckForUpdates = chkUpdates.Checked
        My.Settings.EnableExperimentalFeatures = chkExperimental.Checked
        ' Applies the experimental setting to the main form at once, without a restart.
        frmMain.FindDeadBookmarksToolStripMenuItem.Visible = My.Settings.EnableExperimentalFeatures
        chkMinTray.Enabled = chkEnableTray.Checked
        chkCloseTray.Enabled = chkEnableTray.Checked

        ' Check to see if the user changed the bookmark path
        If ChangedBkmPath = True Then
            ' Adds a trailing separator, so a chosen folder of C:\Fav becomes C:\Fav\ in
            ' FavoritesFolder.
            FavoritesFolder = My.Settings.BookmarkPath & "\"
            AddToRecentMenu(frmMain.RecentToolStripMenuItem)

        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Settings are written only in btnOK_Click, so closing here discards every change.
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        If fldrBrowse.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFolder.Text = fldrBrowse.SelectedPath
            ChangedBkmPath = True
        End If
    End Sub


    Private Sub chkEnableTray_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableTray.CheckedChanged
        chkMinTray.Enabled = chkEnableTray.Checked
        chkCloseTray.Enabled = chkEnableTray.Checked
    End Sub

    Private Sub chkExperimental_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExperimental.CheckedChanged
        WarnAboutExperimentalFeatures(HideWarning)
    End Sub

    ''' <summary>
    ''' A Silent value of True suppresses the warning. Otherwise it appears only when the box is
    ''' checked, so unchecking it is quiet.
    ''' </summary>
    Public Sub WarnAboutExperimentalFeatures(ByVal Silent As Boolean)
        If Silent = False Then
            If chkExperimental.Checked = True Then
                MessageBox.Show("Experimental features are NOT guaranteed to work under any conditions.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub
End Class
