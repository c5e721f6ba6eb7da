''' <summary>
''' Moves the progress bar forward one step on every timer tick, with the timer started as soon as
''' the form loads.
''' </summary>
Public Class frmProgress

    Private Sub tmrProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick
        pgsBookmarks.Value += 1
    End Sub

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tmrProgress.Start()
    End Sub
End Class
