''' <summary>
''' Checks how the remote pane turns server text into list rows. Unix and DOS listings go to the
''' private GetFileList, 257 replies go to SetDirectoryResponce, and the listing cache is exercised
''' through WritetoXML, ReadFromXML, deleteNode and Closechanges. Private members are reached
''' through the reflection helpers Invoke and GetField. The size sort and folder navigation run
''' against a local FtpServer.
''' </summary>
Public Class RemotePaneTests

    <Fact>
    Public Sub AUnixListingFillsTheListWithFoldersFilesAndLinks()
        Dim main As EazyMain = StartMain()
        ' The text includes a total line, the . and .. entries and a trailing empty line. None of
        ' these may become a row.
        Invoke(main, "GetFileList", String.Join(vbCrLf, {
            "total 12",
            "drwxr-xr-x   2 owner    staff        4096 Mar  3 10:15 docs",
            "-rw-r--r--   1 owner    staff        1234 Jan 15  2020 my notes.txt",
            "lrwxrwxrwx   1 owner    staff          11 Mar  3 10:15 latest -> docs/a.txt",
            "drwxr-xr-x   2 owner    staff        4096 Mar  3 10:15 .",
            "drwxr-xr-x   2 owner    staff        4096 Mar  3 10:15 ..",
            ""}))
        Dim items = main.lvserverfiles.Items
        ' Names keep inner spaces, and a link's name stops before " -> target".
        Assert.Equal(New String() {"docs", "my notes.txt", "latest"}, Names(main.lvserverfiles))
        ' Folders get image 9 and a size of "0", whatever size the listing shows. Files and links
        ' both get image 8.
        Assert.Equal(9, items(0).ImageIndex)
        Assert.Equal("0", items(0).SubItems(1).Text)
        Assert.Equal(8, items(1).ImageIndex)
        Assert.Equal("1234", items(1).SubItems(1).Text)
        ' When an entry shows a year instead of a time, "Jan 15  2020" gives 15 January 2020.
        Assert.Equal(New Date(2020, 1, 15), CDate(items(1).SubItems(2).Text))
        Assert.Equal("-rw-r--r--", items(1).SubItems(3).Text)
        Assert.Equal("owner", items(1).SubItems(4).Text)
        Assert.Equal("staff", items(1).SubItems(5).Text)
        Assert.Equal(8, items(2).ImageIndex)
    End Sub

    <Fact>
    Public Sub ADosListingFillsTheList()
        Dim main As EazyMain = StartMain()
        ' "<DIR>" marks a folder, and "02:05PM" becomes 14:05. DOS rows have no permissions, so
        ' that column is empty.
        Invoke(main, "GetFileList", "03-03-21  10:15AM       <DIR>          web site" & vbCrLf & "01-15-20  02:05PM                 1234 index.htm" & vbCrLf)
        Assert.Equal(New String() {"web site", "index.htm"}, Names(main.lvserverfiles))
        Assert.Equal(9, main.lvserverfiles.Items(0).ImageIndex)
        Assert.Equal("1234", main.lvserverfiles.Items(1).SubItems(1).Text)
        Assert.Equal(New Date(2020, 1, 15, 14, 5, 0), CDate(main.lvserverfiles.Items(1).SubItems(2).Text))
        Assert.Equal("", main.lvserverfiles.Items(1).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub FilesTransferredThisSessionShowInTheTransferColour()
        Dim main As EazyMain = StartMain()
        ' A name already in the private transfer list gets the transfer colour, made from the
        ' shared clrA, clrR, clrG and clrB. These rows are split on LF alone.
        CType(GetField(main, "transferarylist"), ArrayList).Add("sent.txt")
        Invoke(main, "GetFileList", "-rw-r--r-- 1 a b 5 Jan 15  2020 sent.txt" & vbLf & "-rw-r--r-- 1 a b 5 Jan 15  2020 other.txt" & vbLf)
        Assert.Equal(Drawing.Color.FromArgb(clrA, clrR, clrG, clrB), main.lvserverfiles.Items(0).ForeColor)
        Assert.NotEqual(main.lvserverfiles.Items(0).ForeColor, main.lvserverfiles.Items(1).ForeColor)
    End Sub

    <Fact>
    Public Sub A257ReplySetsThePathWithoutATrailingSlash()
        Dim main As EazyMain = StartMain()
        ' The trailing slash of "/pub/docs/" is dropped, but a bare "/" is kept as it is.
        Invoke(main, "SetDirectoryResponce", "257 ""/pub/docs/"" is current directory." & vbCrLf)
        Assert.Equal("/pub/docs", main.TxtServerpath.Text)
        Assert.Equal("/pub/docs", strRemoteFile)
        Invoke(main, "SetDirectoryResponce", "257 ""/"" is current directory." & vbCrLf)
        Assert.Equal("/", strRemoteFile)
    End Sub

    <Fact>
    Public Sub TheListingCacheHoldsTheNewestListingOfAFolderUntilDroppedOrClosed()
        Dim main As EazyMain = StartMain()
        ' The later write for the same folder replaces the empty one.
        main.WritetoXML("", "/pub")
        main.WritetoXML("-rw-r--r-- 1 a b 5 Jan 15  2020 child", "/pub")
        Assert.Equal("-rw-r--r-- 1 a b 5 Jan 15  2020 child", CStr(Invoke(main, "ReadFromXML", "/pub")))
        main.deleteNode("/pub")
        Assert.Equal("", CStr(Invoke(main, "ReadFromXML", "/pub")))
        main.WritetoXML("-rw-r--r-- 1 a b 5 Jan 15  2020 old.txt", "/")
        ' Closechanges empties the cache, so the root listing is gone afterwards.
        main.Closechanges()
        Assert.Equal("", CStr(Invoke(main, "ReadFromXML", "/")))
    End Sub

    <Fact>
    Public Sub TheSizeColumnSortsFilesOfOver2GB()
        Using server As New FtpServer
            For Each name As String In New String() {"a.txt", "big.bin", "m.txt"}
                Using data As New FileStream(Path.Combine(server.Root, name), IO.FileMode.Create)
                    ' 3,000,000,000 bytes is more than Int32.MaxValue (2,147,483,647), so the size
                    ' has to be handled without overflow. The other files are 1 and 10 bytes.
                    data.SetLength(If(name = "big.bin", 3000000000L, If(name = "a.txt", 1, 10)))
                End Using
            Next
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            ' Calls the column-click handler directly for column 1, the size column.
            Invoke(main, "lvserverfiles_ColumnClick", main.lvserverfiles, New ColumnClickEventArgs(1))
            Dim sizes As Double() = main.lvserverfiles.Items.Cast(Of ListViewItem)().Select(Function(i) Val(i.SubItems(1).Text)).ToArray()
            ' Each click turns the direction round, so either order is a sort.
            Assert.True(sizes.SequenceEqual(sizes.OrderBy(Function(size) size)) OrElse sizes.SequenceEqual(sizes.OrderByDescending(Function(size) size)))
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOpensAFolderAndUpComesBack()
        Using server As New FtpServer
            Directory.CreateDirectory(Path.Combine(server.Root, "pub"))
            File.WriteAllText(Path.Combine(server.Root, "pub", "inner.txt"), "x")
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            ' pub is the only entry in the root, so it is item 0.
            main.lvserverfiles.Items(0).Selected = True
            Invoke(main, "lvserverfiles_DoubleClick", main, EventArgs.Empty)
            Assert.Equal("/pub", main.TxtServerpath.Text)
            Assert.Equal(New String() {"inner.txt"}, Names(main.lvserverfiles))
            ' Opening the folder also adds a pub node under the root node of the server tree.
            Assert.Equal("pub", main.ServerTV.Nodes(0).Nodes(0).Text)
            Click(main.btnSUP)
            Assert.Equal("/", main.TxtServerpath.Text)
            Assert.Equal(New String() {"pub"}, Names(main.lvserverfiles))
        End Using
    End Sub

End Class
