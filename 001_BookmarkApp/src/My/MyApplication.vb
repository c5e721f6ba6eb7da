' Handles application lifecycle events: on a first run it shows the startup dialog and takes the
' bookmark path from settings, then fills the main form's recent menu and bookmark tree. Unhandled
' exceptions are logged and reported to the user.
Namespace My

    Partial Class MyApplication

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            'Display Startup Form If Set
            If My.Settings.FirstRun Then
                frmStartup.ShowDialog()

                'Migrate Settings
                FavoritesFolder = My.Settings.BookmarkPath
            End If

            'Load Recently Used
            AddToRecentMenu(frmMain.RecentToolStripMenuItem)

            'Load Bookmarks
            GetBookmarks(FavoritesFolder, frmMain.trvBookmarks)
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Global.Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' The full exception text is logged before the message box appears.
            LogError(e.Exception.ToString)
            MessageBox.Show(My.Application.Info.ProductName & " has had an unexpected error and has been forced to close. If you can recreate this error, please email the developers with the log which as been saved on your desktop.", "Error Number: " & Err.Number.ToString, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

    End Class

End Namespace
