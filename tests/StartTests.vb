''' <summary>
''' Edits the stock Sessions.xml before starting, setting transfer mode I, keep-alive 45 and the
''' last connection rule to True. It then checks that the start shows Keyfrm and then Connectfrm,
''' opens on special folder 0 (Desktop) and applies each edited value. With AssIcons False, the
''' client list must not share CSImg. AssIcons is reset at the end for the other tests.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadShowsTheLicenceGateThenAppliesSessionsXmlAndOpensTheSiteManager()
        ResetStartupFolder()
        Dim sessions As String = Application.StartupPath & "/Sessions.xml"
        File.WriteAllText(sessions, File.ReadAllText(sessions).Replace("<TransferMode>U|T<", "<TransferMode>I|T<").Replace("<KeepAlive>30|", "<KeepAlive>45|").Replace("False|False</ConnectionRules>", "False|True</ConnectionRules>"))
        AssIcons = False
        Dim main As EazyMain = Start()
        Assert.Equal(New String() {"Keyfrm", "Connectfrm"}, StartDialogs.ToArray())
        Assert.Equal(GetSpecialFolder(0), main.TxtClientPath.Text)
        Assert.Equal("Desktop", main.ClientTV.Nodes(0).Text)
        Assert.True(main.mnuBinary.Checked)
        Assert.Equal("I", typemode)
        Assert.Equal(45, KeepAliveTime)
        Assert.NotSame(main.CSImg, main.LVClient.SmallImageList)
        AssIcons = False
    End Sub

End Class
