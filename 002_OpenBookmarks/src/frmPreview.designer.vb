<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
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
        Me.webPreview = New System.Windows.Forms.WebBrowser
        
        Me.lblClose = New System.Windows.Forms.Label
        Me.tmrFade = New System.Windows.Forms.Timer(Me.components)
        Me.lblLaunch = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'webPreview
        '
        Me.webPreview.Location = New System.Drawing.Point(12, 12)
        Me.webPreview.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webPreview.Name = "webPreview"
        Me.webPreview.Size = New System.Drawing.Size(768, 527)
        Me.webPreview.TabIndex = 0
        '
        'lblClose
        '
        Me.lblClose.AutoSize = True
        Me.lblClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClose.ForeColor = System.Drawing.Color.White
        Me.lblClose.Location = New System.Drawing.Point(345, 542)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(103, 18)
        Me.lblClose.TabIndex = 1
        Me.lblClose.Text = "Close Preview"
        '
        'tmrFade
        '
        Me.tmrFade.Interval = 10
        '
        'lblLaunch
        '
        Me.lblLaunch.AutoSize = True
        Me.lblLaunch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblLaunch.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!)
        Me.lblLaunch.ForeColor = System.Drawing.Color.White
        Me.lblLaunch.Location = New System.Drawing.Point(651, 542)
        Me.lblLaunch.Name = "lblLaunch"
        Me.lblLaunch.Size = New System.Drawing.Size(129, 18)
        Me.lblLaunch.TabIndex = 2
        Me.lblLaunch.Text = "Launch in browser"
        '
        'frmPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(792, 569)
        Me.Controls.Add(Me.lblLaunch)
        Me.Controls.Add(Me.lblClose)
        Me.Controls.Add(Me.webPreview)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPreview"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmPreview"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents webPreview As System.Windows.Forms.WebBrowser
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents tmrFade As System.Windows.Forms.Timer
    Friend WithEvents lblLaunch As System.Windows.Forms.Label
End Class
