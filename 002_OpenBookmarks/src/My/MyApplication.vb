Namespace My
Partial Friend Class MyApplication

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        'Check for first run
        If My.Settings.FirstRun Then
            ' ShowDialog blocks until setup closes, so BookmarkPath holds the path chosen there.
            frmStartup.ShowDialog()
            ' Only first-run startups copy the setting into FavoritesFolder; later startups keep
            ' its existing value.
            FavoritesFolder = My.Settings.BookmarkPath
        End If
        'Check for Updates
        If My.Settings.CheckForUpdates = True Then
            'Use .INI file for the start, though ending with .TXT is fine as well
            CheckForUpdates("http://update.galrofen.example/OpenBookmarks.ini", True)
        End If
        'Get data from favorites
        Try
            AccessBookmarks.GetDirectoryStructure(FavoritesFolder)
            ' Skipped when loading the folder fails, so the recent menu stays empty.
            AddToRecentMenu(frmMain.RecentToolStripMenuItem)
            frmMain.fsWatcher.Path = Path.GetFullPath(FavoritesFolder)
        Catch ex As Exception
            frmMain.tlsBtnStatus.Text = "Error: " & Err.Description
        End Try
        'Set the location of the toolbar and menu strip
        frmMain.mnuMain.Location = My.Settings.MenuPosition
        frmMain.tlsBktoolbar.Location = My.Settings.ToolbarPosition
        'Show the notify icon
        frmMain.icoTray.Visible = My.Settings.EnableTray
        'Hide the dead bookmark search if experimental features are not enabled
        frmMain.FindDeadBookmarksToolStripMenuItem.Visible = My.Settings.EnableExperimentalFeatures
    End Sub

    Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
        'Catch all unhandled exceptions in your whole application
        Const HIGH_ENOUGH_FOR_ME As Boolean = True

        ' The constant is True, so the first case matches False; this only branches on
        ' ExitApplication.
        Select Case e.ExitApplication
            Case Not HIGH_ENOUGH_FOR_ME
                ' e.ExitApplication is False (This informational message is by default being reported)
                ShowError(e.Exception.Message, e.Exception.ToString, Err.Number)
            Case HIGH_ENOUGH_FOR_ME
                ' e.ExitApplication is True
                MessageBox.Show("The application has been forced to close due to an unexpected error.", My.Application.Info.ProductName & " (" & Err.Number & ")", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
        End Select
    End Sub

End Class
End Namespace
