Public Class FtpTests

    <Fact>
    Public Sub LogsInAndListsTheStartFolder()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "readme.txt"), "hello")
            Directory.CreateDirectory(Path.Combine(server.Root, "pub"))
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            Assert.True(ConnectFlag)
            Assert.Equal("/", main.TxtServerpath.Text)
            Assert.Equal(New String() {"pub", "readme.txt"}, Names(main.lvserverfiles).OrderBy(Function(n) n).ToArray())
            main.Disconnect()
            Assert.False(ConnectFlag)
        End Using
    End Sub

End Class
