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
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewBookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BookmarkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tlsMain = New System.Windows.Forms.ToolStrip
        Me.tlsBtnNew = New System.Windows.Forms.ToolStripButton
        Me.tlsBtnOpen = New System.Windows.Forms.ToolStripButton
        Me.tlsBtnMove = New System.Windows.Forms.ToolStripButton
        Me.tlsBtnDelete = New System.Windows.Forms.ToolStripButton
        Me.trvBookmarks = New System.Windows.Forms.TreeView
        Me.webPreview = New System.Windows.Forms.WebBrowser
        Me.mnuMain.SuspendLayout()
        Me.tlsMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.BookmarkToolStripMenuItem, Me.RecentToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewBookmarkToolStripMenuItem, Me.ImportToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'NewBookmarkToolStripMenuItem
        '
        Me.NewBookmarkToolStripMenuItem.Image = Global.BookmarkApp.My.Resources.Resources.book_add
        Me.NewBookmarkToolStripMenuItem.Name = "NewBookmarkToolStripMenuItem"
        Me.NewBookmarkToolStripMenuItem.Text = "&New Bookmark"
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Text = "&Import from Internet Explorer"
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
        Me.OpenToolStripMenuItem.Image = Global.BookmarkApp.My.Resources.Resources.link_go
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Text = "&Open"
        '
        'MoveToolStripMenuItem
        '
        Me.MoveToolStripMenuItem.Image = Global.BookmarkApp.My.Resources.Resources.link_edit
        Me.MoveToolStripMenuItem.Name = "MoveToolStripMenuItem"
        Me.MoveToolStripMenuItem.Text = "&Move"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = Global.BookmarkApp.My.Resources.Resources.link_delete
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
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'tlsMain
        '
        Me.tlsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tlsBtnNew, Me.tlsBtnOpen, Me.tlsBtnMove, Me.tlsBtnDelete})
        Me.tlsMain.Name = "tlsMain"
        Me.tlsMain.Text = "ToolStrip1"
        '
        'tlsBtnNew
        '
        Me.tlsBtnNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlsBtnNew.Image = Global.BookmarkApp.My.Resources.Resources.book_add
        Me.tlsBtnNew.Name = "tlsBtnNew"
        Me.tlsBtnNew.Text = "New Bookmark"
        '
        'tlsBtnOpen
        '
        Me.tlsBtnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlsBtnOpen.Image = Global.BookmarkApp.My.Resources.Resources.link_go
        Me.tlsBtnOpen.Name = "tlsBtnOpen"
        Me.tlsBtnOpen.Text = "Open"
        '
        'tlsBtnMove
        '
        Me.tlsBtnMove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlsBtnMove.Image = Global.BookmarkApp.My.Resources.Resources.link_edit
        Me.tlsBtnMove.Name = "tlsBtnMove"
        Me.tlsBtnMove.Text = "Move"
        '
        'tlsBtnDelete
        '
        Me.tlsBtnDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tlsBtnDelete.Image = Global.BookmarkApp.My.Resources.Resources.link_delete
        Me.tlsBtnDelete.Name = "tlsBtnDelete"
        Me.tlsBtnDelete.Text = "Delete"
        '
        'trvBookmarks
        '
        Me.trvBookmarks.Dock = System.Windows.Forms.DockStyle.Left
        Me.trvBookmarks.Name = "trvBookmarks"
        Me.trvBookmarks.Size = New System.Drawing.Size(250, 400)
        Me.trvBookmarks.TabIndex = 0
        '
        'webPreview
        '
        Me.webPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webPreview.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPreview.Name = "webPreview"
        Me.webPreview.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.webPreview)
        Me.Controls.Add(Me.trvBookmarks)
        Me.Controls.Add(Me.tlsMain)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "BookmarkApp"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.tlsMain.ResumeLayout(False)
        Me.tlsMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewBookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BookmarkToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tlsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tlsBtnNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsBtnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsBtnMove As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsBtnDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents trvBookmarks As System.Windows.Forms.TreeView
    Friend WithEvents webPreview As System.Windows.Forms.WebBrowser
End Class
