Imports System.Reflection

''' <summary>The jobs that run through the replacements in stubs/.</summary>
Public Class StubCallerTests

    ''' <summary>Picks the first real folder and presses OK in the folder picker that Browse opens.</summary>
    Private Shared Sub PickFolder()
        ' Answers the first form shown, which is expected to be the folder picker opened by a
        ' browse button.
        WhenShown(Of Form)(Sub(picker)
                               Dim tree As TreeView = picker.Controls.OfType(Of TreeView)().First()
                               ' Only the root and its direct children are candidates.
                               Dim nodes As New List(Of TreeNode) From {tree.Nodes(0)}
                               nodes.AddRange(tree.Nodes(0).Nodes.Cast(Of TreeNode)())
                               ' Each node's RealPath property is read through reflection, public
                               ' or not, and the first path that exists is chosen. First throws if
                               ' no candidate exists.
                               tree.SelectedNode = nodes.First(Function(n) Directory.Exists(CStr(n.GetType().GetProperty("RealPath", BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(n))))
                               picker.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                           End Sub)
    End Sub

    <Fact>
    Public Sub EveryBrowseButtonPutsThePickedFolderIntoItsField()
        StartMain()

        Dim changeDir As New ChangeDirfrm
        Opened.Add(changeDir)
        ' The picker handler must be in place before the browse click, since that click shows the
        ' picker.
        PickFolder()
        ' On this dialog, btnLog is the browse button, and the picked path lands in TxtChangeDir.
        Click(changeDir.btnLog)
        Assert.True(Directory.Exists(changeDir.TxtChangeDir.Text))

        Dim site As New QuickConnectfrm
        Opened.Add(site)
        PickFolder()
        Click(site.btnLog)
        Assert.True(Directory.Exists(site.TxtLocal.Text))

        Dim options As New Sessionfrm
        Opened.Add(options)
        PickFolder()
        Click(options.btnLog)
        Assert.True(Directory.Exists(options.txtLogSave.Text))

        Dim wizard As New Wizardfrm
        Opened.Add(wizard)
        PickFolder()
        Click(wizard.btnBrowse)
        Assert.True(Directory.Exists(wizard.TxtLocal.Text))
    End Sub

    <Fact>
    Public Sub TheProgressBarMovesDuringADownloadAndAnUpload()
        Using server As New FtpServer
            ' 2,000,001 bytes, since the bound is inclusive. That is large enough to give several
            ' transfer events.
            Dim data(2000000) As Byte
            File.WriteAllBytes(Path.Combine(server.Root, "large.zip"), data)
            Dim main As EazyMain = StartMain()
            Dim local As String = NewFolder()
            Invoke(main, "SetFileIcons", local)
            Connect(main, server)
            Dim seen As New List(Of Integer)
            Dim engine As ClsFtp = CType(GetField(main, "_objftp"), ClsFtp)
            ' Records the bar's value at every transfer event of the engine.
            AddHandler engine.DataTransfer, Sub(bytes, status) seen.Add(main.PBar.Value)
            main.lvserverfiles.Items(0).Selected = True
            SetField(main, "CSFlg", "Server")
            main.mnuDownload.PerformClick()
            ' At least one value must lie strictly between 0 and 100, so the bar moved during the
            ' transfer and not only at its ends.
            Assert.Contains(seen, Function(value) value > 0 And value < 100)
            seen.Clear()
            ' The local copy is renamed, so the upload creates back.zip on the server beside
            ' large.zip.
            File.Move(Path.Combine(local, "large.zip"), Path.Combine(local, "back.zip"))
            Invoke(main, "SetFileIcons", local)
            main.LVClient.Items(0).Selected = True
            ' CSFlg is set to Client, so Upload takes the selection from the local list.
            SetField(main, "CSFlg", "Client")
            main.mnuUpload.PerformClick()
            Assert.Contains(seen, Function(value) value > 0 And value < 100)
            Assert.Equal(data.Length, New FileInfo(Path.Combine(server.Root, "back.zip")).Length)
            main.Disconnect()
        End Using
    End Sub

End Class
