''' <summary>The local pane and launched programs on this machine (Mono on Linux).</summary>
Public Class LocalPaneTests

    ''' <summary>Command lines of the running processes that name the given file.</summary>
    Private Shared Function ProcessesNaming(ByVal file As String) As List(Of Integer)
        ' Collects the ids of processes whose command line, read from the Linux /proc file system,
        ' contains the given text. Matching is a plain substring test, so a folder name matches
        ' any argument that includes it.
        Dim found As New List(Of Integer)
        For Each proc As Process In Process.GetProcesses()
            Try
                ' A process can exit between the listing and this read, or refuse access, so any
                ' failed read is swallowed and the scan goes on. In /proc cmdline the arguments
                ' are separated by NUL characters.
                If IO.File.ReadAllText("/proc/" & proc.Id & "/cmdline").Contains(file) Then found.Add(proc.Id)
            Catch
            End Try
        Next
        ' The list is empty when nothing matches yet, so callers poll until it fills.
        Return found
    End Function

    <Fact>
    Public Sub TheTreeListsTheRootAndOpensAFolder()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        File.WriteAllText(Path.Combine(folder, "seen.txt"), "x")
        ' Nodes(0) is the top node, and "/" is one of its children. The lookups below find the new
        ' folder only when it lies directly inside /tmp.
        Dim root As TreeNode = main.ClientTV.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "/")
        ' Children are searched only after Expand, so expanding a node must fill its children
        ' before Expand returns.
        root.Expand()
        Dim tmp As TreeNode = root.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "tmp")
        tmp.Expand()
        Dim target As TreeNode = tmp.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = Path.GetFileName(folder))
        ' The tree's private mouse-move handler is run first, as a pointer over the tree would run
        ' it, before the selection change that the file list is expected to follow.
        Invoke(main, "ClientTV_MouseMove", main.ClientTV, New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
        main.ClientTV.SelectedNode = target
        ' The new folder holds only this file, so the list must show exactly one name.
        Assert.Equal(New String() {"seen.txt"}, Names(main.LVClient))
    End Sub

    <Fact>
    Public Sub UpOneLevelClimbsToTheParentAndStopsAtTheRoot()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "inner"))
        ' The path is joined with a backslash even on Linux. Going up from folder & "\inner" must
        ' give folder, so the up button has to treat "\" as a separator.
        Invoke(main, "SetFileIcons", folder & "\inner")
        Click(main.btnCUP)
        Assert.Equal(folder, ClientPath)
        Assert.Contains("inner", Names(main.LVClient))
        ' "/" has no parent, so pressing up here must leave the path at "/".
        Invoke(main, "SetFileIcons", "/")
        Click(main.btnCUP)
        Assert.Equal("/", ClientPath)
    End Sub

    <Fact>
    Public Sub MakeRenameAndDeleteALocalFolder()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        Invoke(main, "SetFileIcons", folder)
        ' The dialog handler is arranged before the call that shows the dialog, so the answer is
        ' ready when ClientCreateDirectory opens it.
        WhenShown(Of MakeDirfrm)(Sub(dialog)
                                     dialog.TxtFolder.Text = "made"
                                     Click(dialog.BtnOk)
                                 End Sub)
        Invoke(main, "ClientCreateDirectory")
        Assert.True(Directory.Exists(Path.Combine(folder, "made")))
        ' An existing "taken" folder makes the first rename attempt below collide.
        Directory.CreateDirectory(Path.Combine(folder, "taken"))
        ' The list is reloaded so that it includes "made", which is selected next.
        Invoke(main, "SetFileIcons", folder)
        main.LVClient.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "made").Selected = True
        ' A name already taken is reported and the rename is asked for again.
        Dim seen As New List(Of String)
        WhenShown(Of MakeDirfrm)(Sub(dialog)
                                     dialog.TxtFolder.Text = "taken"
                                     ' The message handler is registered inside the first dialog's
                                     ' handler, so it catches the message raised by pressing Ok
                                     ' with "taken".
                                     WhenShown(Of Form)(Sub(message)
                                                            seen.Add(message.Text)
                                                            ' The second MakeDirfrm handler is registered only
                                                            ' once the message appears, so it answers the
                                                            ' repeated request and not the first dialog.
                                                            WhenShown(Of MakeDirfrm)(Sub(again)
                                                                                         again.TxtFolder.Text = "renamed"
                                                                                         Click(again.BtnOk)
                                                                                     End Sub)
                                                            ' Setting DialogResult on a modal form closes it. OK
                                                            ' dismisses the message, and the rename is then
                                                            ' asked for again.
                                                            message.DialogResult = DialogResult.OK
                                                        End Sub)
                                     Click(dialog.BtnOk)
                                 End Sub)
        main.mnuCRename.PerformClick()
        Assert.Equal(1, seen.Count)
        Assert.True(Directory.Exists(Path.Combine(folder, "renamed")))
        ' Once "taken" is removed, "renamed" is the only entry, so Items(0) below is that folder.
        Directory.Delete(Path.Combine(folder, "taken"))
        Invoke(main, "SetFileIcons", folder)
        main.LVClient.Items(0).Selected = True
        ' Yes answers the delete confirmation.
        WhenShown(Of Form)(Sub(question) question.DialogResult = DialogResult.Yes)
        Invoke(main, "ClientDelete")
        Assert.False(Directory.Exists(Path.Combine(folder, "renamed")))
    End Sub

    <Fact>
    Public Sub UploadingAFolderKeepsItsNamesOnTheServer()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Dim folder As String = NewFolder()
            Directory.CreateDirectory(Path.Combine(folder, "up", "sub"))
            File.WriteAllText(Path.Combine(folder, "up", "a.txt"), "a")
            File.WriteAllText(Path.Combine(folder, "up", "sub", "b.txt"), "b")
            Invoke(main, "SetFileIcons", folder)
            Connect(main, server)
            ' "up" is the only entry in the folder, so Items(0) selects it.
            main.LVClient.Items(0).Selected = True
            ' CSFlg is set to "Client" right before each upload, after the selection in LVClient.
            SetField(main, "CSFlg", "Client")
            main.mnuUpload.PerformClick()
            ' Both the top-level file and the file in the nested folder must arrive under the same
            ' relative names.
            Assert.Equal("a", File.ReadAllText(Path.Combine(server.Root, "up", "a.txt")))
            Assert.Equal("b", File.ReadAllText(Path.Combine(server.Root, "up", "sub", "b.txt")))
            ' With the rule Rename, a folder already on the server takes the new files, whatever an
            ' earlier prompt answered.
            File.WriteAllText(Path.Combine(folder, "up", "c.txt"), "c")
            ' Here the second upload of "up" meets a folder that already exists on the server,
            ' with FileOptions set to "Rename" and GlobalMod.rename and optFlag reset from the
            ' first run.
            FileOptions = "Rename"
            GlobalMod.rename = "OFF"
            optFlag = False
            Invoke(main, "SetFileIcons", folder)
            main.LVClient.Items(0).Selected = True
            SetField(main, "CSFlg", "Client")
            main.mnuUpload.PerformClick()
            ' The new file must land inside the existing "up" folder and not in a renamed copy of
            ' it.
            Assert.Equal("c", File.ReadAllText(Path.Combine(server.Root, "up", "c.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub ViewOpensALocalTextFileInTheNotepadStandIn()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        File.WriteAllText(Path.Combine(folder, "my notes.txt"), "text")
        Invoke(main, "SetFileIcons", folder)
        main.LVClient.Items(0).Selected = True
        main.mnuCView.PerformClick()
        Dim viewers As List(Of Integer) = Nothing
        ' The viewer starts on its own, so the test polls up to 50 times at 100 ms, about five
        ' seconds in all.
        For tries As Integer = 1 To 50
            ' The search uses the folder name, which is part of the path the viewer receives, so
            ' the separator before the file name does not matter here.
            viewers = ProcessesNaming(Path.GetFileName(folder))
            If viewers.Count > 0 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotEmpty(viewers)
        ' The argument must end in a backslash, then the whole name with its space, then the NUL
        ' that ends it in cmdline. This shows that "my notes.txt" reached the viewer as one
        ' argument, not split at the space.
        Assert.Contains("\my notes.txt" & ControlChars.NullChar, File.ReadAllText("/proc/" & viewers(0) & "/cmdline"))
        ' The viewer is killed so that it does not outlive the test.
        Process.GetProcessById(viewers(0)).Kill()
    End Sub

    <Fact>
    Public Sub TheNameColumnSortsFoldersAndFilesByName()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        ' Mixed-case names give eight files and eight folders, with names such as "B" and "Q"
        ' placed among lower-case ones.
        For Each name As String In New String() {"m", "B", "x", "c", "a", "k", "Q", "e"}
            File.WriteAllText(Path.Combine(folder, name & ".txt"), "x")
            Directory.CreateDirectory(Path.Combine(folder, name & "-dir"))
        Next
        Invoke(main, "SetFileIcons", folder)
        ' A click on column 0 is simulated through the private handler.
        Invoke(main, "LVClient_ColumnClick", main.LVClient, New ColumnClickEventArgs(0))
        ' Image indices 8 and 9 separate the two kinds of entry. Only the order within each kind
        ' is checked, not how the two kinds interleave.
        For Each image As Integer In New Integer() {8, 9}
            Dim listed As String() = main.LVClient.Items.Cast(Of ListViewItem)().Where(Function(i) i.ImageIndex = image).Select(Function(i) i.Text).ToArray()
            ' The expected order ignores case: "a", "B", "c", "e", "k", "m", "Q", "x".
            Assert.Equal(listed.OrderBy(Function(n) n, StringComparer.OrdinalIgnoreCase).ToArray(), listed)
        Next
    End Sub

    <Fact>
    Public Sub ViewingARemoteFileShowsItThenDropsTheCopy()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "remote notes.txt"), "remote text")
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            ' The viewed copy is expected in the temp folder, under the remote file's own name.
            Dim copy As String = Path.Combine(Path.GetTempPath(), "remote notes.txt")
            Dim viewed As String = Nothing
            ' Closes the viewer once it shows the copy, after writing edit into it, if any.
            Dim viewOnce = Sub(edit As String, answer As DialogResult)
                               ' The closer thread polls up to 100 times at 100 ms for a process
                               ' that names the copy. It reads the copy while the viewer runs,
                               ' writes the edit if there is one, and only then kills the viewer,
                               ' so the edit is in place when viewing ends.
                               Dim closer As New Threading.Thread(Sub()
                                                                      For tries As Integer = 1 To 100
                                                                          Dim viewers As List(Of Integer) = ProcessesNaming(copy)
                                                                          If viewers.Count > 0 Then
                                                                              viewed = File.ReadAllText(copy)
                                                                              If edit IsNot Nothing Then File.WriteAllText(copy, edit)
                                                                              Process.GetProcessById(viewers(0)).Kill()
                                                                              Return
                                                                          End If
                                                                          Threading.Thread.Sleep(100)
                                                                      Next
                                                                  End Sub)
                               ' The thread starts before the click, because the click may not
                               ' return until the viewer is gone.
                               closer.Start()
                               ' This answers the question that follows viewing. No keeps the
                               ' remote file and Yes sends the copy back.
                               WhenShown(Of Form)(Sub(question) question.DialogResult = answer)
                               main.lvserverfiles.Items(0).Selected = True
                               main.mnuSView.PerformClick()
                               ' Join makes sure viewed is set before the assertions read it.
                               closer.Join()
                           End Sub
            viewOnce(Nothing, DialogResult.No)
            Assert.Equal("remote text", viewed)
            ' After No, the temporary copy must be removed.
            Assert.False(File.Exists(copy))
            ' Yes saves the edited copy back over the remote file.
            viewOnce("edited", DialogResult.Yes)
            Assert.Equal("edited", File.ReadAllText(Path.Combine(server.Root, "remote notes.txt")))
            main.Disconnect()
        End Using
    End Sub

End Class
