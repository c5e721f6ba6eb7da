''' <summary>
''' Fades the preview window in from full transparency: Load sets opacity to zero and starts the
''' timer, and each tick adds 0.01. It offers two exits: closing the window, or closing it and
''' passing the web browser control's current URL to Process.Start to open it outside the form.
''' </summary>
Public Class frmPreview

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tmrFade.Start()
        Me.Close()
    End Sub

    Private Sub tmrFade_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFade.Tick
        If Me.Opacity < 80 Then
            Me.Opacity += 0.01
        Else
            tmrFade.Stop()
        End If
    End Sub

    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = 0
        tmrFade.Start()
    End Sub

    Private Sub lblLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLaunch.Click
        Me.Close()
        System.Diagnostics.Process.Start(webPreview.Url.ToString)
    End Sub
End Class
