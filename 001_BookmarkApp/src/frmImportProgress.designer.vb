<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportProgress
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
        Me.pgsBookmarks = New System.Windows.Forms.ProgressBar
        Me.tmrProgress = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'pgsBookmarks
        '
        Me.pgsBookmarks.Location = New System.Drawing.Point(12, 12)
        Me.pgsBookmarks.Maximum = 2147483647
        Me.pgsBookmarks.Name = "pgsBookmarks"
        Me.pgsBookmarks.Size = New System.Drawing.Size(268, 23)
        Me.pgsBookmarks.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgsBookmarks.TabIndex = 0
        '
        'tmrProgress
        '
        Me.tmrProgress.Enabled = True
        '
        'frmImportProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 50)
        Me.Controls.Add(Me.pgsBookmarks)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmImportProgress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Progress"
        Me.TransparencyKey = System.Drawing.SystemColors.Control
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pgsBookmarks As System.Windows.Forms.ProgressBar
    Friend WithEvents tmrProgress As System.Windows.Forms.Timer
End Class
