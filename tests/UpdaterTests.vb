Imports System.Net

''' <summary>The update check through updater.doUpdateDownloadTask, against an HttpListener on 127.0.0.1
''' laid out as the update server (version.txt, changelog.txt).</summary>
Public Class UpdaterTests
    Implements IDisposable

    ''' <summary>
    ''' Serves the entries of files by path on the loopback port chosen in the constructor, playing
    ''' the update server.
    ''' </summary>
    Private ReadOnly server As New HttpListener()
    Private ReadOnly files As New Dictionary(Of String, String)
    Private ReadOnly requested As New List(Of String)
    ''' <summary>
    ''' Taken at construction so Dispose can put back the version that each test overwrites.
    ''' </summary>
    Private ReadOnly runningVersion As String = versioneSoftware
    ''' <summary>
    ''' Read before the constructor repoints the setting, so Dispose can restore the real server
    ''' address.
    ''' </summary>
    Private ReadOnly serverUrl As String = Global.TALRATIX.My.MySettings.Default.UpdateServerUrl
    ''' <summary>
    ''' Stays Nothing unless the viewer's Shown handler in quietCheck fires.
    ''' </summary>
    Private shownChangelog As String = Nothing

    Public Sub New()
        ' Binding to port 0 lets the OS pick a free port; it is released right away so the
        ' HttpListener prefix can claim it.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        server.Prefixes.Add(url)
        server.Start()
        Dim t As New Threading.Thread(AddressOf serve) With {.IsBackground = True}
        t.Start()
        ' From here on the updater talks to this listener; Dispose writes serverUrl back.
        Global.TALRATIX.My.MySettings.Default("UpdateServerUrl") = url
    End Sub

    ''' <summary>The quiet check as Form1_Load runs it, on the UI thread; a ChangeLogViewer that opens is
    ''' read and closed.</summary>
    Private Sub quietCheck()
        UiThread.Run(Sub()
                         Form1.io = Form1.getInstance()
                         Dim viewer = Global.TALRATIX.My.MyProject.Forms.ChangeLogViewer
                         ' Reads the changelog the viewer shows, then sets DialogResult, which
                         ' ends a modal ShowDialog so the update check can return to the test.
                         Dim onShown As EventHandler = Sub()
                                                           shownChangelog = viewer.RichTextBox1.Text
                                                           viewer.DialogResult = DialogResult.Cancel
                                                       End Sub
                         AddHandler viewer.Shown, onShown
                         Try
                             updater.doUpdateDownloadTask(False, False)
                         Finally
                             ' The viewer is a default instance that outlives this test, so
                             ' without removal each later check would run stale handlers too.
                             RemoveHandler viewer.Shown, onShown
                         End Try
                     End Sub)
    End Sub

    ''' <summary>
    ''' Records each requested path without its leading slash and answers with the UTF-8 text from
    ''' files or a 404; GetContext throws once the listener stops, which ends the thread.
    ''' </summary>
    Private Sub serve()
        Try
            Do
                Dim ctx = server.GetContext()
                Dim name = ctx.Request.Url.AbsolutePath.TrimStart("/"c)
                requested.Add(name)
                If files.ContainsKey(name) Then
                    Dim b = Text.Encoding.UTF8.GetBytes(files(name))
                    ctx.Response.OutputStream.Write(b, 0, b.Length)
                Else
                    ctx.Response.StatusCode = 404
                End If
                ctx.Response.Close()
            Loop
        Catch ex As Exception
            ' the listener was stopped
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Global.TALRATIX.My.MySettings.Default("UpdateServerUrl") = serverUrl
        versioneSoftware = runningVersion
        server.Close()
    End Sub

    <Fact>
    Public Sub NewerVersion_ShowsTheChangesAboveTheRunningVersion()
        versioneSoftware = "1.0.0.9"
        files("version.txt") = "1.0.0.10" & vbCrLf
        files("changelog.txt") = "1.0.0.10 -->" & vbCrLf & "- ten" & vbCrLf & "1.0.0.9 -->" & vbCrLf & "- nine" & vbCrLf
        quietCheck()
        Assert.NotNull(shownChangelog)
        Assert.Contains("- ten", shownChangelog)
        Assert.DoesNotContain("- nine", shownChangelog)
        UiThread.Run(Sub() Assert.True(Form1.getInstance().CercaAggiornamentiToolStripMenuItem.Enabled))
    End Sub

    <Fact>
    Public Sub SameOrOlderVersion_NoChangelog()
        versioneSoftware = "1.0.0.9"
        files("version.txt") = "1.0.0.9"
        files("changelog.txt") = "1.0.0.9 -->" & vbCrLf & "- x"
        quietCheck()
        ' With no newer version only version.txt is fetched; the changelog is never requested.
        Assert.Equal({"version.txt"}, requested)
        Assert.Null(shownChangelog)
    End Sub

    <Fact>
    Public Sub ServerDown_QuietCheckStaysQuietAndEnablesTheMenu()
        ' Stopping the listener makes every request fail, so the quiet check sees an unreachable
        ' server.
        server.Stop()
        quietCheck()
        Assert.Null(shownChangelog)
        UiThread.Run(Sub() Assert.True(Form1.getInstance().CercaAggiornamentiToolStripMenuItem.Enabled))
    End Sub
End Class
