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
        Me.rdoOpenBookmark = New System.Windows.Forms.RadioButton
        Me.rdoPreviewBookmark = New System.Windows.Forms.RadioButton
        Me.chkEnableDblClick = New System.Windows.Forms.CheckBox
        Me.grpDblClick = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkWarnOnDelete = New System.Windows.Forms.CheckBox
        Me.nudRecentBookmarks = New System.Windows.Forms.NumericUpDown
        Me.grpDblClick.SuspendLayout()
        CType(Me.nudRecentBookmarks, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.grpDblClick.Controls.Add(Me.rdoPreviewBookmark)
        Me.grpDblClick.Controls.Add(Me.rdoOpenBookmark)
        Me.grpDblClick.Location = New System.Drawing.Point(12, 12)
        Me.grpDblClick.Name = "grpDblClick"
        Me.grpDblClick.Size = New System.Drawing.Size(268, 91)
        Me.grpDblClick.TabIndex = 3
        Me.grpDblClick.TabStop = False
        Me.grpDblClick.Text = "Double Clicking on Bookmarks"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(205, 236)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(124, 236)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkWarnOnDelete
        '
        Me.chkWarnOnDelete.AutoSize = True
        Me.chkWarnOnDelete.Location = New System.Drawing.Point(15, 117)
        Me.chkWarnOnDelete.Name = "chkWarnOnDelete"
        Me.chkWarnOnDelete.Size = New System.Drawing.Size(238, 17)
        Me.chkWarnOnDelete.TabIndex = 5
        Me.chkWarnOnDelete.Text = "Warn before deleting  folders and bookmarks"
        Me.chkWarnOnDelete.UseVisualStyleBackColor = True
        '
        'nudRecentBookmarks
        '
        Me.nudRecentBookmarks.Location = New System.Drawing.Point(12, 140)
        Me.nudRecentBookmarks.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRecentBookmarks.Name = "nudRecentBookmarks"
        Me.nudRecentBookmarks.Size = New System.Drawing.Size(120, 20)
        Me.nudRecentBookmarks.TabIndex = 6
        Me.nudRecentBookmarks.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 271)
        Me.Controls.Add(Me.nudRecentBookmarks)
        Me.Controls.Add(Me.chkWarnOnDelete)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpDblClick)
        Me.Name = "frmOptions"
        Me.Text = "Options"
        Me.grpDblClick.ResumeLayout(False)
        Me.grpDblClick.PerformLayout()
        CType(Me.nudRecentBookmarks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdoOpenBookmark As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPreviewBookmark As System.Windows.Forms.RadioButton
    Friend WithEvents chkEnableDblClick As System.Windows.Forms.CheckBox
    Friend WithEvents grpDblClick As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkWarnOnDelete As System.Windows.Forms.CheckBox
    Friend WithEvents nudRecentBookmarks As System.Windows.Forms.NumericUpDown
End Class
