<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStartup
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
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.fldrBookmarks = New System.Windows.Forms.FolderBrowserDialog
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpImport = New System.Windows.Forms.GroupBox
        Me.rdoOpera = New System.Windows.Forms.RadioButton
        Me.rdoFirefox = New System.Windows.Forms.RadioButton
        Me.rdoInternetExplorer = New System.Windows.Forms.RadioButton
        Me.grpImport.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWelcome
        '
        Me.lblWelcome.AutoSize = True
        Me.lblWelcome.Location = New System.Drawing.Point(15, 9)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(405, 26)
        Me.lblWelcome.TabIndex = 0
        Me.lblWelcome.Text = "Welcome to BookmarkApp! This screen allows you to customize the location of your " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bookmarks. If you do not have " & _
            "a preference, press OK to use the default location."
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(362, 47)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(12, 47)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(344, 20)
        Me.txtLocation.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(362, 193)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(281, 193)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpImport
        '
        Me.grpImport.Controls.Add(Me.rdoOpera)
        Me.grpImport.Controls.Add(Me.rdoFirefox)
        Me.grpImport.Controls.Add(Me.rdoInternetExplorer)
        Me.grpImport.Enabled = False
        Me.grpImport.Location = New System.Drawing.Point(64, 76)
        Me.grpImport.Name = "grpImport"
        Me.grpImport.Size = New System.Drawing.Size(320, 96)
        Me.grpImport.TabIndex = 5
        Me.grpImport.TabStop = False
        Me.grpImport.Text = "Import Bookmarks"
        '
        'rdoOpera
        '
        Me.rdoOpera.AutoSize = True
        Me.rdoOpera.Location = New System.Drawing.Point(6, 67)
        Me.rdoOpera.Name = "rdoOpera"
        Me.rdoOpera.Size = New System.Drawing.Size(54, 17)
        Me.rdoOpera.TabIndex = 2
        Me.rdoOpera.TabStop = True
        Me.rdoOpera.Text = "Opera"
        Me.rdoOpera.UseVisualStyleBackColor = True
        '
        'rdoFirefox
        '
        Me.rdoFirefox.AutoSize = True
        Me.rdoFirefox.Location = New System.Drawing.Point(6, 43)
        Me.rdoFirefox.Name = "rdoFirefox"
        Me.rdoFirefox.Size = New System.Drawing.Size(91, 17)
        Me.rdoFirefox.TabIndex = 1
        Me.rdoFirefox.TabStop = True
        Me.rdoFirefox.Text = "Mozilla Firefox"
        Me.rdoFirefox.UseVisualStyleBackColor = True
        '
        'rdoInternetExplorer
        '
        Me.rdoInternetExplorer.AutoSize = True
        Me.rdoInternetExplorer.Location = New System.Drawing.Point(6, 19)
        Me.rdoInternetExplorer.Name = "rdoInternetExplorer"
        Me.rdoInternetExplorer.Size = New System.Drawing.Size(102, 17)
        Me.rdoInternetExplorer.TabIndex = 0
        Me.rdoInternetExplorer.TabStop = True
        Me.rdoInternetExplorer.Text = "Internet Explorer"
        Me.rdoInternetExplorer.UseVisualStyleBackColor = True
        '
        'frmStartup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(449, 228)
        Me.Controls.Add(Me.grpImport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblWelcome)
        Me.Name = "frmStartup"
        Me.Text = "Welcome to BookmarkApp!"
        Me.grpImport.ResumeLayout(False)
        Me.grpImport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents fldrBookmarks As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpImport As System.Windows.Forms.GroupBox
    Friend WithEvents rdoOpera As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFirefox As System.Windows.Forms.RadioButton
    Friend WithEvents rdoInternetExplorer As System.Windows.Forms.RadioButton
End Class
