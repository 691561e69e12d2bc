Imports System.Xml

''' <summary>Find, groups and schedules.</summary>
Public Class DialogTests

    Private Shared Sub Find(ByVal text As String, ByVal ignoreCase As Boolean)
        WhenShown(Of Findfrm)(Sub(dialog)
                                  dialog.TxtFind.Text = text
                                  dialog.ChkCase.Checked = ignoreCase
                                  Click(dialog.BtnOk)
                              End Sub)
    End Sub

    Private Shared Function Selected(ByVal list As ListView) As String
        Return list.SelectedItems(0).Text
    End Function

    <Fact>
    Public Sub FindAndFindNextSelectMatchingLocalFiles()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        For Each name As String In New String() {"alpha.txt", "README", "report.doc", "zeta.txt"}
            File.WriteAllText(Path.Combine(folder, name), "x")
        Next
        Invoke(main, "SetFileIcons", folder)
        SetField(main, "CSFlg", "Client")
        Find("re", False)
        main.mnuFind.PerformClick()
        Assert.Equal("report.doc", Selected(main.LVClient))
        Find("re", True)
        SetField(main, "FindNextCnt", 0)
        main.LVClient.SelectedItems.Clear()
        main.mnuFind.PerformClick()
        Dim first As String = Selected(main.LVClient)
        main.LVClient.SelectedItems.Clear()
        main.mnuFindNext.PerformClick()
        Assert.Equal(New String() {"README", "report.doc"}, New String() {first, Selected(main.LVClient)}.OrderBy(Function(n) n, StringComparer.Ordinal).ToArray())
    End Sub

    <Fact>
    Public Sub AFindAfterAHitOnTheLastRowSaysNoResultAndStartsAgain()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        For Each name As String In New String() {"alpha.txt", "zeta.txt"}
            File.WriteAllText(Path.Combine(folder, name), "x")
        Next
        Invoke(main, "SetFileIcons", folder)
        SetField(main, "CSFlg", "Client")
        Dim noResult As Boolean
        For Each search As Integer In New Integer() {1, 2, 3}
            Dim last As Integer = search
            main.LVClient.SelectedItems.Clear()
            WhenShown(Of Findfrm)(Sub(dialog)
                                      dialog.TxtFind.Text = "zeta"
                                      If last = 2 Then WhenShown(Of Form)(Sub(message)
                                                                               noResult = True
                                                                               message.DialogResult = DialogResult.OK
                                                                           End Sub)
                                      Click(dialog.BtnOk)
                                  End Sub)
            main.mnuFind.PerformClick()
        Next
        Assert.True(noResult)
        Assert.Equal("zeta.txt", Selected(main.LVClient))
    End Sub

    <Fact>
    Public Sub TheServerPaneFindButtonSelectsAMatchingRemoteFile()
        Dim main As EazyMain = StartMain()
        Invoke(main, "GetFileList", "-rw-r--r-- 1 a b 5 Jan 15  2020 index.htm" & vbLf & "-rw-r--r-- 1 a b 5 Jan 15  2020 logo.gif" & vbLf)
        Find("logo", False)
        Dim findButton As ToolBarButton = main.ServerTlbr.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.ImageIndex = 6)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(main.ServerTlbr, New Object() {New ToolBarButtonClickEventArgs(findButton)})
        Assert.Equal("logo.gif", Selected(main.lvserverfiles))
    End Sub

    Private Shared Sub Queue(ByVal main As EazyMain, ByVal local As String)
        Dim row As ListViewItem = main.LVQueue.Items.Add(local, 7)
        For Each cell As String In New String() {"5", "Upload", "/", "127.0.0.1", "tester", "secret"}
            row.SubItems.Add(cell)
        Next
    End Sub

    <Fact>
    Public Sub AGroupMadeFromTheQueueOpensBackAndCanBeDeleted()
        Dim main As EazyMain = StartMain()
        Queue(main, "/tmp/one.txt")
        Queue(main, "/tmp/two.txt")
        WhenShown(Of MakeDirfrm)(Sub(dialog)
                                     dialog.TxtFolder.Text = "nightly"
                                     Click(dialog.BtnOk)
                                 End Sub)
        main.mnuMakeGrp.PerformClick()
        main.LVQueue.Items.Clear()
        WhenShown(Of Groupfrm)(Sub(dialog)
                                   Assert.Equal(New Object() {"nightly"}, dialog.LstGroups.Items.Cast(Of Object)().ToArray())
                                   Click(dialog.BtnOk)
                               End Sub)
        main.mnuOpenGrp.PerformClick()
        Assert.Equal(New String() {"/tmp/one.txt", "/tmp/two.txt"}, Names(main.LVQueue))
        Assert.Equal("Upload", main.LVQueue.Items(0).SubItems(2).Text)
        WhenShown(Of Groupfrm)(Sub(dialog) Click(dialog.BtnOk))
        main.mnuDelGrp.PerformClick()
        Dim groups As New XmlDocument
        groups.Load(Application.StartupPath & "/Schedule.xml")
        Assert.Equal(0, groups.DocumentElement.ChildNodes.Count)
    End Sub

    <Fact>
    Public Sub AScheduleMadeForThisMinuteIsRunByTheTimer()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Dim local As String = Path.Combine(NewFolder(), "scheduled.txt")
            File.WriteAllText(local, "scheduled")
            Dim row As ListViewItem = main.LVQueue.Items.Add(local, 7)
            For Each cell As String In New String() {"9", "Upload", "/", "127.0.0.1", "tester", "secret"}
                row.SubItems.Add(cell)
            Next
            WhenShown(Of MakeDirfrm)(Sub(dialog)
                                         dialog.TxtFolder.Text = "soon"
                                         Click(dialog.BtnOk)
                                     End Sub)
            main.mnuMakeGrp.PerformClick()
            main.LVQueue.Items.Clear()
            WhenShown(Of Schedule)(Sub(dialog)
                                       dialog.DtpWhen.Value = Now
                                       Click(dialog.BtnOk)
                                   End Sub)
            main.mnuMakeSch.PerformClick()
            Assert.Equal("ON", EnableSchedule)
            Dim saved As New XmlDocument
            saved.Load(Application.StartupPath & "/Sessions.xml")
            Assert.Equal("ON", saved.GetElementsByTagName("Scheduler")(0).InnerText)
            Connect(main, server)
            Invoke(main, "schTimer_Tick", main, EventArgs.Empty)
            Assert.Equal("scheduled", File.ReadAllText(Path.Combine(server.Root, Path.GetFileName(local))))
        End Using
    End Sub

End Class
