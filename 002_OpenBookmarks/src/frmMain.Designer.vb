<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.trvBookmarks = New System.Windows.Forms.TreeView
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewBookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindDuplicatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FindDeadBookmarksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tlsBktoolbar = New System.Windows.Forms.ToolStrip
        Me.tlsBtnNew = New System.Windows.Forms.ToolStripButton
        Me.tlsBtnOpen = New System.Windows.Forms.ToolStripButton
        Me.tlsBtnMove = New System.Windows.Forms.ToolStripButton
        Me.tlsBtnDelete = New System.Windows.Forms.ToolStripButton
        Me.stsMain = New System.Windows.Forms.StatusStrip
        Me.tlsBtnStatus = New System.Windows.Forms.ToolStripButton
        Me.fsWatcher = New System.IO.FileSystemWatcher
        Me.icoTray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuMain.SuspendLayout()
        Me.tlsBktoolbar.SuspendLayout()
        Me.stsMain.SuspendLayout()
        CType(Me.fsWatcher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'trvBookmarks
        '
        Me.trvBookmarks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvBookmarks.Name = "trvBookmarks"
        Me.trvBookmarks.TabIndex = 0
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.BookmarkToolStripMenuItem, Me.RecentToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(500, 24)
        Me.mnuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewBookmarkToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewBookmarkToolStripMenuItem
        '
        Me.NewBookmarkToolStripMenuItem.Name = "NewBookmarkToolStripMenuItem"
        Me.NewBookmarkToolStripMenuItem.Text = "&New Bookmark"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'BookmarkToolStripMenuItem
        '
        Me.BookmarkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.MoveToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.BookmarkToolStripMenuItem.Name = "BookmarkToolStripMenuItem"
        Me.BookmarkToolStripMenuItem.Text = "&Bookmark"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'MoveToolStripMenuItem
        '
        Me.MoveToolStripMenuItem.Name = "MoveToolStripMenuItem"
        Me.MoveToolStripMenuItem.Text = "&Move"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "&Delete"
        '
        'RecentToolStripMenuItem
        '
        Me.RecentToolStripMenuItem.Name = "RecentToolStripMenuItem"
        Me.RecentToolStripMenuItem.Text = "&Recent"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindDuplicatesToolStripMenuItem, Me.FindDeadBookmarksToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.CheckForUpdatesToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'FindDuplicatesToolStripMenuItem
        '
        Me.FindDuplicatesToolStripMenuItem.Name = "FindDuplicatesToolStripMenuItem"
        Me.FindDuplicatesToolStripMenuItem.Text = "Find &Duplicates"
        '
        'FindDeadBookmarksToolStripMenuItem
        '
        Me.FindDeadBookmarksToolStripMenuItem.Name = "FindDeadBookmarksToolStripMenuItem"
        Me.FindDeadBookmarksToolStripMenuItem.Text = "Find Dead &Bookmarks"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for &Updates"
        '
        'tlsBktoolbar
        '
        Me.tlsBktoolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsBtnNew, Me.tlsBtnOpen, Me.tlsBtnMove, Me.tlsBtnDelete})
        Me.tlsBktoolbar.Location = New System.Drawing.Point(0, 24)
        Me.tlsBktoolbar.Name = "tlsBktoolbar"
        Me.tlsBktoolbar.Size = New System.Drawing.Size(200, 25)
        '
        'tlsBtnNew
        '
        Me.tlsBtnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsBtnNew.Name = "tlsBtnNew"
        Me.tlsBtnNew.Text = "New"
        '
        'tlsBtnOpen
        '
        Me.tlsBtnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsBtnOpen.Name = "tlsBtnOpen"
        Me.tlsBtnOpen.Text = "Open"
        '
        'tlsBtnMove
        '
        Me.tlsBtnMove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsBtnMove.Name = "tlsBtnMove"
        Me.tlsBtnMove.Text = "Move"
        '
        'tlsBtnDelete
        '
        Me.tlsBtnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsBtnDelete.Name = "tlsBtnDelete"
        Me.tlsBtnDelete.Text = "Delete"
        '
        'stsMain
        '
        Me.stsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsBtnStatus})
        Me.stsMain.Name = "stsMain"
        Me.stsMain.Text = "StatusStrip1"
        '
        'tlsBtnStatus
        '
        Me.tlsBtnStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tlsBtnStatus.Name = "tlsBtnStatus"
        '
        'fsWatcher
        '
        Me.fsWatcher.EnableRaisingEvents = True
        Me.fsWatcher.IncludeSubdirectories = True
        Me.fsWatcher.SynchronizingObject = Me
        '
        'icoTray
        '
        Me.icoTray.Icon = CType(resources.GetObject("icoTray.Icon"), System.Drawing.Icon)
        Me.icoTray.Text = "OpenBookmarks"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 425)
        Me.Controls.Add(Me.trvBookmarks)
        Me.Controls.Add(Me.tlsBktoolbar)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.stsMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "OpenBookmarks"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tlsBktoolbar.ResumeLayout(False)
        Me.tlsBktoolbar.PerformLayout()
        Me.stsMain.ResumeLayout(False)
        Me.stsMain.PerformLayout()
        CType(Me.fsWatcher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trvBookmarks As System.Windows.Forms.TreeView
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewBookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindDuplicatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindDeadBookmarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlsBktoolbar As System.Windows.Forms.ToolStrip
    Friend WithEvents tlsBtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsBtnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsBtnMove As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsBtnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents tlsBtnStatus As System.Windows.Forms.ToolStripButton
    Friend WithEvents fsWatcher As System.IO.FileSystemWatcher
    Friend WithEvents icoTray As System.Windows.Forms.NotifyIcon
End Class
