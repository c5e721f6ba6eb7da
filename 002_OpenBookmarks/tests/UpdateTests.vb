Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The update check through CheckForUpdates itself, against addresses on this machine only.
''' </summary>
Public Class UpdateTests
    ''' <summary>
    ''' Default instance of the form, shared by every test; its status button text is what the
    ''' assertions read.
    ''' </summary>
    Private ReadOnly Main As frmMain = My.Forms.frmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this resets the settings and clears the status
    ''' text before every test runs.
    ''' </summary>
    Public Sub New()
        My.Settings.EnableTray = False
        My.Settings.CheckForUpdates = True
        Main.tlsBtnStatus.Text = ""
    End Sub

    ''' <summary>
    ''' Binding to port 0 makes the OS pick a free port; stopping the listener leaves that port with
    ''' nothing listening on it.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim Probe As New TcpListener(IPAddress.Loopback, 0)
        Probe.Start()
        FreePort = CType(Probe.LocalEndpoint, IPEndPoint).Port
        Probe.Stop()
    End Function

    <Fact>
    Public Sub AnUnreachableServerTurnsTheCheckOffAndSaysSo()
        ' No server is started, so the request to this port is refused.
        CheckForUpdates("http://127.0.0.1:" & FreePort() & "/OpenBookmarks.ini", True)
        Assert.False(My.Settings.CheckForUpdates)
        Assert.StartsWith("Error: The updater cannot contact the update server.", Main.tlsBtnStatus.Text)
    End Sub

    <Fact>
    Public Sub ASilentCheckAgainstTheSameVersionShowsNothing()
        Dim Address As String = "http://127.0.0.1:" & FreePort() & "/"
        Dim Server As New HttpListener
        Server.Prefixes.Add(Address)
        Server.Start()
        ' GetContext blocks, so the one request is answered on a background task while
        ' CheckForUpdates runs on this thread.
        Dim Answer = Threading.Tasks.Task.Run(Sub()
                                                  Dim Context = Server.GetContext()
                                                  ' The reply carries this application's own version,
                                                  ' so there is no newer version to offer.
                                                  Dim Body = Text.Encoding.ASCII.GetBytes("[LatestVersion]" & vbCrLf & My.Application.Info.Version.ToString & vbCrLf & "[File]" & vbCrLf & Address & "u.exe" & vbCrLf)
                                                  Context.Response.OutputStream.Write(Body, 0, Body.Length)
                                                  Context.Response.Close()
                                              End Sub)
        CheckForUpdates(Address & "OpenBookmarks.ini", True)
        ' The five-second bound stops a missing request from hanging the test; IsCompleted then
        ' shows a request did arrive.
        Answer.Wait(5000)
        Server.Stop()
        Assert.True(Answer.IsCompleted)
        Assert.True(My.Settings.CheckForUpdates)
        Assert.Equal("", Main.tlsBtnStatus.Text)
    End Sub

    <Fact>
    Public Sub SearchTextGivesTheLineAfterTheSectionOrNothing()
        Dim Ini As String = Path.GetTempFileName()
        File.WriteAllText(Ini, "[LatestVersion]" & vbCrLf & "2.0.0.0" & vbCrLf & "[File]" & vbCrLf & "http://127.0.0.1/u.exe" & vbCrLf)
        ' The value is the line right after the section header.
        Assert.Equal("http://127.0.0.1/u.exe", SearchText("[File]", Ini))
        Assert.Null(SearchText("[Missing]", Ini))
    End Sub
End Class
