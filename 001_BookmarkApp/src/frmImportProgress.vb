''' <summary>
''' Advances the progress bar one step per timer tick, with the timer started when the form loads.
''' </summary>
Public Class frmImportProgress

    Private Sub tmrProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick
        Me.pgsBookmarks.Value += 1
    End Sub

    Private Sub frmImportProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.tmrProgress.Start()
    End Sub
End Class
