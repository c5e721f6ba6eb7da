' Stand-in (stubs/vb-runtime) for one member of Visual Basic's run-time library on Mono: there,
' My.Computer.Network.DownloadFile throws NullReferenceException when showUI is True, because its
' progress dialog cannot be built. This Network is Mono's own, with that overload downloading the
' same file without the dialog. OpenBookmarks compiles this file in.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly NetworkWithoutDialog As New Network

        Public Shadows ReadOnly Property Network As Network
            Get
                Return NetworkWithoutDialog
            End Get
        End Property
    End Class

    Friend Class Network
        Inherits Microsoft.VisualBasic.Devices.Network

        Public Overloads Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            MyBase.DownloadFile(address, destinationFileName, userName, password, False, connectionTimeout, overwrite)
        End Sub
    End Class
End Namespace
