Public Class StartTests

    <Fact>
    Public Sub MainWindowStartsBehindTheGateWithLocalPaneAndSettings()
        Dim main As EazyMain = StartMain()
        Assert.Equal(GetSpecialFolder(0), main.TxtClientPath.Text)
        Assert.True(Directory.Exists(ClientPath))
        Assert.Equal("Desktop", main.ClientTV.Nodes(0).Text)
        Assert.True(main.mnuAuto.Checked)
        Assert.Equal(30, KeepAliveTime)
    End Sub

End Class
