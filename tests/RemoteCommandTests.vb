''' <summary>The remote pane's commands and Stop, against a local server.</summary>
Public Class RemoteCommandTests

    Private Shared Sub Answer(ByVal name As String)
        ' The same MakeDirfrm dialog asks for both the new folder name and the rename target.
        ' Answer must be called before the menu click that shows it.
        WhenShown(Of MakeDirfrm)(Sub(dialog)
                                     dialog.TxtFolder.Text = name
                                     Click(dialog.BtnOk)
                                 End Sub)
    End Sub

    Private Shared Sub SelectRemote(ByVal main As EazyMain, ByVal name As String)
        ' The selection is cleared first, so only the named item is selected. First throws if the
        ' list has no item with that name.
        main.lvserverfiles.SelectedItems.Clear()
        main.lvserverfiles.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
    End Sub

    <Fact>
    Public Sub MakeRenameChmodAndDeleteOnTheServer()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "file.txt"), "x")
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            Answer("newdir")
            main.mnuSMakedir.PerformClick()
            Assert.True(Directory.Exists(Path.Combine(server.Root, "newdir")))
            Assert.Contains("newdir", Names(main.lvserverfiles))
            SelectRemote(main, "file.txt")
            Answer("renamed.txt")
            main.mnuSRename.PerformClick()
            Assert.True(File.Exists(Path.Combine(server.Root, "renamed.txt")))
            Assert.Contains("renamed.txt", Names(main.lvserverfiles))
            SelectRemote(main, "renamed.txt")
            WhenShown(Of Permissionfrm)(Sub(dialog)
                                            dialog.ChkOExecute.Checked = True
                                            Click(dialog.BtnOk)
                                        End Sub)
            main.mnuSCHMOD.PerformClick()
            ' Ticking owner execute on a -rw-r--r-- file (644) gives 744. The owner digit is 7 (4
            ' for read, 2 for write, 1 for execute), and group and others keep 4, which is
            ' rwxr--r--.
            Assert.Contains("SITE CHMOD 744 renamed.txt", main.rtbMessages.Text)
            Assert.Equal("-rwxr--r--", main.lvserverfiles.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "renamed.txt").SubItems(3).Text)
            SelectRemote(main, "renamed.txt")
            ' newdir is added without clearing the selection. Both entries are therefore removed
            ' by one Delete.
            main.lvserverfiles.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "newdir").Selected = True
            ' Answers the confirmation with Yes.
            WhenShown(Of Form)(Sub(question) question.DialogResult = DialogResult.Yes)
            main.mnuSDelete.PerformClick()
            Assert.Empty(Directory.GetFileSystemEntries(server.Root))
            Assert.Empty(Names(main.lvserverfiles))
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub ARenameLeftWithoutANameAndCHMODWithoutASelectionLeaveTheServerToolbarWorking()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "file.txt"), "x")
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            SelectRemote(main, "file.txt")
            ' The rename dialog is closed without a name. The busy picture must not be left
            ' showing afterwards.
            WhenShown(Of MakeDirfrm)(Sub(dialog) Click(dialog.BtnClose))
            main.mnuSRename.PerformClick()
            Assert.False(main.PicConGif.Visible)
            main.lvserverfiles.SelectedItems.Clear()
            ' The popup handler is called directly with nothing selected, so it recomputes which
            ' items are enabled.
            Invoke(main, "ServerMenu_Popup", main.ServerMenu, EventArgs.Empty)
            Assert.False(main.mnuSCHMOD.Enabled)
            main.mnuSView.PerformClick()
            main.mnuSExecute.PerformClick()
            Assert.False(main.PicConGif.Visible)
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub AFailedMoveIsNotRepeatedWithTheNextMove()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "run.sh"), "x")
            File.WriteAllText(Path.Combine(server.Root, "a.txt"), "x")
            File.WriteAllText(Path.Combine(server.Root, "gone.txt"), "x")
            Directory.CreateDirectory(Path.Combine(server.Root, "sub"))
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            ' A listed file that is no longer on the server ends its move at the server's 550.
            File.Delete(Path.Combine(server.Root, "gone.txt"))
            ' The three moves run in order: a file that has vanished (550), a move into a folder
            ' that does not exist, then a valid move. Only a.txt may end up in sub, and run.sh
            ' must stay where it is.
            For Each move As String() In New String()() {New String() {"gone.txt", "/sub"}, New String() {"run.sh", "/nosuch"}, New String() {"a.txt", "/sub"}}
                Dim target As String = move(1)
                SelectRemote(main, move(0))
                WhenShown(Of ChangeDirfrm)(Sub(dialog)
                                               dialog.TxtChangeDir.Text = target
                                               Click(dialog.BtnOk)
                                           End Sub)
                main.mnuSMove.PerformClick()
            Next
            Assert.True(File.Exists(Path.Combine(server.Root, "sub", "a.txt")))
            Assert.True(File.Exists(Path.Combine(server.Root, "run.sh")))
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub StopAbortsARunningDownload()
        Using server As New FtpServer
            ' VB array bounds are inclusive, so this array holds 20,000,001 bytes.
            Dim data(20000000) As Byte
            File.WriteAllBytes(Path.Combine(server.Root, "huge.zip"), data)
            Dim main As EazyMain = StartMain()
            Dim local As String = NewFolder()
            Invoke(main, "SetFileIcons", local)
            Connect(main, server)
            Dim engine As ClsFtp = CType(GetField(main, "_objftp"), ClsFtp)
            Dim stopped As Boolean
            ' Acts on the first transfer event only, then the stopped flag blocks repeats. It
            ' answers the Stop confirmation with Yes and presses Stop while the download is still
            ' running.
            AddHandler engine.DataTransfer, Sub(bytes, status)
                                                If stopped Then Return
                                                stopped = True
                                                WhenShown(Of Form)(Sub(question) question.DialogResult = DialogResult.Yes)
                                                main.mnuStop.PerformClick()
                                            End Sub
            main.lvserverfiles.Items(0).Selected = True
            ' The private CSFlg field is set so that Download works on the server list's
            ' selection.
            SetField(main, "CSFlg", "Server")
            main.mnuDownload.PerformClick()
            Assert.True(stopped)
            Assert.Contains("<To Server :>ABOR", main.rtbMessages.Text)
            ' The file must be shorter than the source, the queue must be empty and the connection
            ' must stay open after ABOR.
            Assert.True(New FileInfo(Path.Combine(local, "huge.zip")).Length < data.Length)
            Assert.Equal(0, main.LVQueue.Items.Count)
            Assert.True(ConnectFlag)
            main.Disconnect()
        End Using
    End Sub

End Class
