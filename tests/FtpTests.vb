''' <summary>The FTP engine, driven through EazyMain as the program joins it.</summary>
Public Class FtpTests

    Private Shared Function Log(ByVal main As EazyMain) As String
        ' rtbMessages holds the log of commands and server replies that these tests search.
        Return main.rtbMessages.Text
    End Function

    <Fact>
    Public Sub LogsInAndListsTheStartFolder()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "readme.txt"), "hello")
            Directory.CreateDirectory(Path.Combine(server.Root, "pub"))
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            Assert.True(ConnectFlag)
            Assert.Equal("/", main.TxtServerpath.Text)
            ' The names are sorted because the server sends the listing in its own order.
            Assert.Equal(New String() {"pub", "readme.txt"}, Names(main.lvserverfiles).OrderBy(Function(n) n).ToArray())
            main.Disconnect()
            Assert.False(ConnectFlag)
            ' 221 is the FTP reply to QUIT, so Disconnect must have ended the session with the
            ' server.
            Assert.Contains("221", Log(main))
        End Using
    End Sub

    <Fact>
    Public Sub DownloadsAFileWithItsBytes()
        Using server As New FtpServer
            ' data(300000) holds 300001 bytes, since VB bounds are inclusive; seed 7 gives the
            ' same bytes on each run.
            Dim data(300000) As Byte
            Call New Random(7).NextBytes(data)
            File.WriteAllBytes(Path.Combine(server.Root, "data.zip"), data)
            Dim main As EazyMain = StartMain()
            Dim local As String = NewFolder()
            ' The empty folder becomes the local pane and so the target of the download.
            Invoke(main, "SetFileIcons", local)
            Connect(main, server)
            main.lvserverfiles.Items(0).Selected = True
            SetField(main, "CSFlg", "Server")
            main.mnuDownload.PerformClick()
            Assert.Equal(data, File.ReadAllBytes(Path.Combine(local, "data.zip")))
            Assert.Equal("data.zip", main.LVTransfered.Items(0).Text)
            ' Nothing is left in the queue after the download.
            Assert.Equal(0, main.LVQueue.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub UploadsAFileToTheServerFolder()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Dim local As String = NewFolder()
            File.WriteAllText(Path.Combine(local, "notes.txt"), "to the server")
            Invoke(main, "SetFileIcons", local)
            Connect(main, server)
            main.LVClient.Items(0).Selected = True
            SetField(main, "CSFlg", "Client")
            main.mnuUpload.PerformClick()
            Assert.Equal("to the server", File.ReadAllText(Path.Combine(server.Root, "notes.txt")))
            ' The server list must be refreshed after the upload for the new file to show.
            Assert.Contains("notes.txt", Names(main.lvserverfiles))
        End Using
    End Sub

    <Fact>
    Public Sub RenameOnTheOverwritePromptDownloadsUnderTheNewNameAndKeepsTheLocalFile()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "r1.txt"), "server")
            Dim main As EazyMain = StartMain()
            Dim local As String = NewFolder()
            File.WriteAllText(Path.Combine(local, "r1.txt"), "local")
            Invoke(main, "SetFileIcons", local)
            Connect(main, server)
            ' These shared settings make a name clash with a local file bring up the Statusfrm
            ' prompt, whose Rename button asks for a new name.
            FileOptions = "Rename"
            rename = "ON"
            WhenShown(Of Statusfrm)(Sub(prompt)
                                        ' This watch is armed only once the prompt is up, since
                                        ' Rename opens the name dialog from inside the prompt.
                                        WhenShown(Of MakeDirfrm)(Sub(name)
                                                                     name.TxtFolder.Text = "r1-copy.txt"
                                                                     Click(name.BtnOk)
                                                                 End Sub)
                                        Click(prompt.btnRename)
                                    End Sub)
            main.lvserverfiles.Items(0).Selected = True
            SetField(main, "CSFlg", "Server")
            main.mnuDownload.PerformClick()
            ' The local r1.txt keeps its text, while the server's copy is saved beside it as
            ' r1-copy.txt.
            Assert.Equal("local", File.ReadAllText(Path.Combine(local, "r1.txt")))
            Assert.Equal("server", File.ReadAllText(Path.Combine(local, "r1-copy.txt")))
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub TheRuleSkipKeepsALocalFolderThatADownloadedFolderWouldReplace()
        Using server As New FtpServer
            Directory.CreateDirectory(Path.Combine(server.Root, "docs"))
            File.WriteAllText(Path.Combine(server.Root, "docs", "a.txt"), "a")
            Dim main As EazyMain = StartMain()
            Dim local As String = NewFolder()
            Directory.CreateDirectory(Path.Combine(local, "docs"))
            File.WriteAllText(Path.Combine(local, "docs", "keep.txt"), "keep")
            Invoke(main, "SetFileIcons", local)
            Connect(main, server)
            ' Skip with overwrite OFF must keep the local docs folder rather than replace it with
            ' the server's.
            FileOptions = "Skip"
            overwrite = "OFF"
            main.lvserverfiles.Items(0).Selected = True
            SetField(main, "CSFlg", "Server")
            main.mnuDownload.PerformClick()
            Assert.True(File.Exists(Path.Combine(local, "docs", "keep.txt")))
            main.Disconnect()
        End Using
    End Sub

    ''' <summary>A queued job names its server, which a scheduled run reaches on port 21.</summary>
    <Fact>
    Public Sub AQueuedJobForAnotherServerIsRunThereAfterADisconnect()
        ' The file must land in other.Root, not server.Root, so the run leaves the current session
        ' for the job's host.
        Using server As New FtpServer, other As New FtpServer(onPort:=21)
            Dim main As EazyMain = StartMain()
            Dim local As String = Path.Combine(NewFolder(), "job.txt")
            File.WriteAllText(local, "job")
            Connect(main, server)
            ' The size 3 is the byte count of "job".
            Queue(main, local, "3", "localhost")
            Invoke(main, "schedulingprocess")
            Assert.Equal("job", File.ReadAllText(Path.Combine(other.Root, "job.txt")))
            main.Disconnect()
        End Using
        ' A job whose server cannot be reached ends the run after the retries.
        Dim main2 As EazyMain = StartMain()
        ' Both servers have stopped, so the one on port 21 is gone. ConRetry 0 leaves a single
        ' attempt before the run ends.
        ConRetry = 0
        Queue(main2, "/tmp/lost.txt", "3", "localhost")
        Invoke(main2, "schedulingprocess")
        Assert.False(ConnectFlag)
        Assert.Contains("Connection failed", main2.rtbMessages.Text)
    End Sub

    <Fact>
    Public Sub AnIdleTimeoutsOwn421IsFollowedByAReconnect()
        ' The server ends a session after 1 idle second with a 421.
        Using server As New FtpServer(1)
            Dim main As EazyMain = StartMain()
            KeepAliveTime = 3
            ReconnectTime = 1
            Connect(main, server)
            Dim until As Date = Now.AddSeconds(10)
            ' Split gives one piece more than there are matches, so 3 pieces mean the first login
            ' plus one reconnect. The loop pumps messages for up to 10 seconds so the program's
            ' timers can run.
            While Now < until And Split(Log(main), "230 Login successful").Length < 3
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.Contains("421 Control connection timed out", Log(main))
            Assert.Equal(3, Split(Log(main), "230 Login successful").Length)
        End Using
    End Sub

    <Fact>
    Public Sub ARejectedPasswordIsRetriedThenGivenUp()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            ' With one retry, there are two attempts, and each draws a 530.
            ConRetry = 1
            Connect(main, server, "wrong")
            Assert.False(ConnectFlag)
            ' Subtracting 1 turns the piece count from Split into the number of 530 replies.
            Assert.Equal(2, Split(Log(main), "530").Length - 1)
            Assert.Equal(0, main.lvserverfiles.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ARejectedURLLoginEndsURLModeForTheNextConnect()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            ConRetry = 0
            main.mnuConnectURL.Checked = True
            ' URL mode asks first for the user and then for the password, each in a MakeDirfrm.
            ' The password watch is armed inside the user one, so it cannot take the user dialog
            ' first.
            WhenShown(Of MakeDirfrm)(Sub(user)
                                         WhenShown(Of MakeDirfrm)(Sub(password)
                                                                      password.TxtFolder.Text = "wrong"
                                                                      Click(password.BtnOk)
                                                                  End Sub)
                                         user.TxtFolder.Text = "tester"
                                         Click(user.BtnOk)
                                     End Sub)
            Connect(main, server)
            ' In URL mode the user is sent as user@host.
            Assert.Contains("USER tester@127.0.0.1", Log(main))
            ' The rejected login clears URL mode, so the second Connect logs in as tester/secret
            ' and succeeds.
            Assert.False(main.mnuConnectURL.Checked)
            Connect(main, server)
            Assert.True(ConnectFlag)
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub AnUnreachableServerIsRetriedThenReported()
        Dim main As EazyMain = StartMain()
        ' Port 0 gets a free port from the system; stopping the listener leaves nobody listening
        ' on that port.
        Dim closed As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        closed.Start()
        Dim port As Integer = CType(closed.LocalEndpoint, Net.IPEndPoint).Port
        closed.Stop()
        ' ConRetry counts tries after the first: 2 gives the 3 attempts the log must report.
        ConRetry = 2
        strServerAddress = "127.0.0.1"
        intPort = port
        ' Mode and firewall are set by hand because the Connect helper is not used here.
        ConnectMode = "Normal"
        Firewall = "OFF"
        main.ftpconnect()
        Assert.False(ConnectFlag)
        Assert.Contains("Connection failed after 3 attempts", Log(main))
    End Sub

End Class
