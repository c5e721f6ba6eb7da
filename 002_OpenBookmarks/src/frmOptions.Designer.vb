<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.rdoOpenBookmark = New System.Windows.Forms.RadioButton()
        Me.rdoPreviewBookmark = New System.Windows.Forms.RadioButton()
        Me.chkEnableDblClick = New System.Windows.Forms.CheckBox()
        Me.grpDblClick = New System.Windows.Forms.GroupBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.chkWarnOnDelete = New System.Windows.Forms.CheckBox()
        Me.nudRecentBookmarks = New System.Windows.Forms.NumericUpDown()
        Me.tabsOptions = New System.Windows.Forms.TabControl()
        Me.tabBookmarks = New System.Windows.Forms.TabPage()
        Me.grpLocation = New System.Windows.Forms.GroupBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.chkPrefetchBookmarks = New System.Windows.Forms.CheckBox()
        Me.grpRecentNumber = New System.Windows.Forms.GroupBox()
        Me.tabGeneral = New System.Windows.Forms.TabPage()
        Me.chkExperimental = New System.Windows.Forms.CheckBox()
        Me.chkUpdates = New System.Windows.Forms.CheckBox()
        Me.grpTray = New System.Windows.Forms.GroupBox()
        Me.chkCloseTray = New System.Windows.Forms.CheckBox()
        Me.chkMinTray = New System.Windows.Forms.CheckBox()
        Me.chkEnableTray = New System.Windows.Forms.CheckBox()
        Me.fldrBrowse = New System.Windows.Forms.FolderBrowserDialog()
        Me.grpDblClick.SuspendLayout()
        CType(Me.nudRecentBookmarks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabsOptions.SuspendLayout()
        Me.tabBookmarks.SuspendLayout()
        Me.grpLocation.SuspendLayout()
        Me.grpRecentNumber.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.grpTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'rdoOpenBookmark
        '
        Me.rdoOpenBookmark.AutoSize = True
        Me.rdoOpenBookmark.Location = New System.Drawing.Point(36, 42)
        Me.rdoOpenBookmark.Name = "rdoOpenBookmark"
        Me.rdoOpenBookmark.Size = New System.Drawing.Size(102, 17)
        Me.rdoOpenBookmark.TabIndex = 0
        Me.rdoOpenBookmark.TabStop = True
        Me.rdoOpenBookmark.Text = "Open Bookmark"
        Me.rdoOpenBookmark.UseVisualStyleBackColor = True
        '
        'rdoPreviewBookmark
        '
        Me.rdoPreviewBookmark.AutoSize = True
        Me.rdoPreviewBookmark.Location = New System.Drawing.Point(36, 65)
        Me.rdoPreviewBookmark.Name = "rdoPreviewBookmark"
        Me.rdoPreviewBookmark.Size = New System.Drawing.Size(114, 17)
        Me.rdoPreviewBookmark.TabIndex = 1
        Me.rdoPreviewBookmark.TabStop = True
        Me.rdoPreviewBookmark.Text = "Preview Bookmark"
        Me.rdoPreviewBookmark.UseVisualStyleBackColor = True
        '
        'chkEnableDblClick
        '
        Me.chkEnableDblClick.AutoSize = True
        Me.chkEnableDblClick.Location = New System.Drawing.Point(6, 19)
        Me.chkEnableDblClick.Name = "chkEnableDblClick"
        Me.chkEnableDblClick.Size = New System.Drawing.Size(59, 17)
        Me.chkEnableDblClick.TabIndex = 2
        Me.chkEnableDblClick.Text = "Enable"
        Me.chkEnableDblClick.UseVisualStyleBackColor = True
        '
        'grpDblClick
        '
        Me.grpDblClick.Controls.Add(Me.chkEnableDblClick)
        Me.grpDblClick.Controls.Add(Me.rdoOpenBookmark)
        Me.grpDblClick.Controls.Add(Me.rdoPreviewBookmark)
        Me.grpDblClick.Location = New System.Drawing.Point(2, 3)
        Me.grpDblClick.Name = "grpDblClick"
        Me.grpDblClick.Size = New System.Drawing.Size(268, 91)
        Me.grpDblClick.TabIndex = 3
        Me.grpDblClick.TabStop = False
        Me.grpDblClick.Text = "Double Clicking on Bookmarks"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(205, 354)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(124, 354)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkWarnOnDelete
        '
        Me.chkWarnOnDelete.AutoSize = True
        Me.chkWarnOnDelete.Location = New System.Drawing.Point(6, 123)
        Me.chkWarnOnDelete.Name = "chkWarnOnDelete"
        Me.chkWarnOnDelete.Size = New System.Drawing.Size(235, 17)
        Me.chkWarnOnDelete.TabIndex = 5
        Me.chkWarnOnDelete.Text = "Warn before deleting folders and bookmarks"
        Me.chkWarnOnDelete.UseVisualStyleBackColor = True
        '
        'nudRecentBookmarks
        '
        Me.nudRecentBookmarks.Location = New System.Drawing.Point(11, 32)
        Me.nudRecentBookmarks.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRecentBookmarks.Name = "nudRecentBookmarks"
        Me.nudRecentBookmarks.Size = New System.Drawing.Size(120, 20)
        Me.nudRecentBookmarks.TabIndex = 6
        Me.nudRecentBookmarks.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tabsOptions
        '
        Me.tabsOptions.Controls.Add(Me.tabBookmarks)
        Me.tabsOptions.Controls.Add(Me.tabGeneral)
        Me.tabsOptions.Location = New System.Drawing.Point(-1, 11)
        Me.tabsOptions.Name = "tabsOptions"
        Me.tabsOptions.SelectedIndex = 0
        Me.tabsOptions.Size = New System.Drawing.Size(281, 323)
        Me.tabsOptions.TabIndex = 7
        '
        'tabBookmarks
        '
        Me.tabBookmarks.Controls.Add(Me.grpLocation)
        Me.tabBookmarks.Controls.Add(Me.chkPrefetchBookmarks)
        Me.tabBookmarks.Controls.Add(Me.grpRecentNumber)
        Me.tabBookmarks.Controls.Add(Me.grpDblClick)
        Me.tabBookmarks.Controls.Add(Me.chkWarnOnDelete)
        Me.tabBookmarks.Location = New System.Drawing.Point(4, 22)
        Me.tabBookmarks.Name = "tabBookmarks"
        Me.tabBookmarks.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBookmarks.Size = New System.Drawing.Size(273, 297)
        Me.tabBookmarks.TabIndex = 0
        Me.tabBookmarks.Text = "Bookmarks"
        Me.tabBookmarks.UseVisualStyleBackColor = True
        '
        'grpLocation
        '
        Me.grpLocation.Controls.Add(Me.btnBrowse)
        Me.grpLocation.Controls.Add(Me.txtFolder)
        Me.grpLocation.Location = New System.Drawing.Point(8, 216)
        Me.grpLocation.Name = "grpLocation"
        Me.grpLocation.Size = New System.Drawing.Size(259, 75)
        Me.grpLocation.TabIndex = 9
        Me.grpLocation.TabStop = False
        Me.grpLocation.Text = "Bookmarks Location"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(184, 35)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(69, 20)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(1, 35)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(177, 20)
        Me.txtFolder.TabIndex = 0
        '
        'chkPrefetchBookmarks
        '
        Me.chkPrefetchBookmarks.AutoSize = True
        Me.chkPrefetchBookmarks.Location = New System.Drawing.Point(6, 100)
        Me.chkPrefetchBookmarks.Name = "chkPrefetchBookmarks"
        Me.chkPrefetchBookmarks.Size = New System.Drawing.Size(193, 17)
        Me.chkPrefetchBookmarks.TabIndex = 8
        Me.chkPrefetchBookmarks.Text = "Prefetch bookmarks when selected"
        Me.chkPrefetchBookmarks.UseVisualStyleBackColor = True
        '
        'grpRecentNumber
        '
        Me.grpRecentNumber.Controls.Add(Me.nudRecentBookmarks)
        Me.grpRecentNumber.Location = New System.Drawing.Point(9, 146)
        Me.grpRecentNumber.Name = "grpRecentNumber"
        Me.grpRecentNumber.Size = New System.Drawing.Size(200, 64)
        Me.grpRecentNumber.TabIndex = 7
        Me.grpRecentNumber.TabStop = False
        Me.grpRecentNumber.Text = "Amount of bookmarks to show in Recent menu"
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.chkExperimental)
        Me.tabGeneral.Controls.Add(Me.chkUpdates)
        Me.tabGeneral.Controls.Add(Me.grpTray)
        Me.tabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(273, 297)
        Me.tabGeneral.TabIndex = 2
        Me.tabGeneral.Text = "General"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'chkExperimental
        '
        Me.chkExperimental.AutoSize = True
        Me.chkExperimental.Location = New System.Drawing.Point(9, 125)
        Me.chkExperimental.Name = "chkExperimental"
        Me.chkExperimental.Size = New System.Drawing.Size(162, 17)
        Me.chkExperimental.TabIndex = 2
        Me.chkExperimental.Text = "Enable experimental features"
        Me.chkExperimental.UseVisualStyleBackColor = True
        '
        'chkUpdates
        '
        Me.chkUpdates.AutoSize = True
        Me.chkUpdates.Location = New System.Drawing.Point(9, 102)
        Me.chkUpdates.Name = "chkUpdates"
        Me.chkUpdates.Size = New System.Drawing.Size(163, 17)
        Me.chkUpdates.TabIndex = 1
        Me.chkUpdates.Text = "Check for updates on startup"
        Me.chkUpdates.UseVisualStyleBackColor = True
        '
        'grpTray
        '
        Me.grpTray.Controls.Add(Me.chkCloseTray)
        Me.grpTray.Controls.Add(Me.chkMinTray)
        Me.grpTray.Controls.Add(Me.chkEnableTray)
        Me.grpTray.Location = New System.Drawing.Point(3, 6)
        Me.grpTray.Name = "grpTray"
        Me.grpTray.Size = New System.Drawing.Size(200, 90)
        Me.grpTray.TabIndex = 0
        Me.grpTray.TabStop = False
        Me.grpTray.Text = "Tray behavior"
        '
        'chkCloseTray
        '
        Me.chkCloseTray.AutoSize = True
        Me.chkCloseTray.Location = New System.Drawing.Point(33, 65)
        Me.chkCloseTray.Name = "chkCloseTray"
        Me.chkCloseTray.Size = New System.Drawing.Size(88, 17)
        Me.chkCloseTray.TabIndex = 2
        Me.chkCloseTray.Text = "Close to Tray"
        Me.chkCloseTray.UseVisualStyleBackColor = True
        '
        'chkMinTray
        '
        Me.chkMinTray.AutoSize = True
        Me.chkMinTray.Location = New System.Drawing.Point(33, 42)
        Me.chkMinTray.Name = "chkMinTray"
        Me.chkMinTray.Size = New System.Drawing.Size(102, 17)
        Me.chkMinTray.TabIndex = 1
        Me.chkMinTray.Text = "Minimize to Tray"
        Me.chkMinTray.UseVisualStyleBackColor = True
        '
        'chkEnableTray
        '
        Me.chkEnableTray.AutoSize = True
        Me.chkEnableTray.Location = New System.Drawing.Point(6, 19)
        Me.chkEnableTray.Name = "chkEnableTray"
        Me.chkEnableTray.Size = New System.Drawing.Size(107, 17)
        Me.chkEnableTray.TabIndex = 0
        Me.chkEnableTray.Text = "Enable Tray Icon"
        Me.chkEnableTray.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 389)
        Me.Controls.Add(Me.tabsOptions)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmOptions"
        Me.Text = "Options"
        Me.grpDblClick.ResumeLayout(False)
        Me.grpDblClick.PerformLayout()
        CType(Me.nudRecentBookmarks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabsOptions.ResumeLayout(False)
        Me.tabBookmarks.ResumeLayout(False)
        Me.tabBookmarks.PerformLayout()
        Me.grpLocation.ResumeLayout(False)
        Me.grpLocation.PerformLayout()
        Me.grpRecentNumber.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabGeneral.PerformLayout()
        Me.grpTray.ResumeLayout(False)
        Me.grpTray.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdoOpenBookmark As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPreviewBookmark As System.Windows.Forms.RadioButton
    Friend WithEvents chkEnableDblClick As System.Windows.Forms.CheckBox
    Friend WithEvents grpDblClick As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkWarnOnDelete As System.Windows.Forms.CheckBox
    Friend WithEvents nudRecentBookmarks As System.Windows.Forms.NumericUpDown
    Friend WithEvents tabsOptions As System.Windows.Forms.TabControl
    Friend WithEvents tabBookmarks As System.Windows.Forms.TabPage
    Friend WithEvents grpRecentNumber As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents fldrBrowse As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents grpTray As System.Windows.Forms.GroupBox
    Friend WithEvents chkCloseTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrefetchBookmarks As System.Windows.Forms.CheckBox
    Friend WithEvents grpLocation As System.Windows.Forms.GroupBox
    Friend WithEvents chkUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents chkExperimental As System.Windows.Forms.CheckBox
End Class
