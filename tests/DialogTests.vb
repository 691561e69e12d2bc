Imports System.Xml

''' <summary>Find, groups and schedules.</summary>
Public Class DialogTests

    ''' <summary>
    ''' Runs a Find started by find. A "no result" message is closed, so a miss shows as no
    ''' selection instead of a wait.
    ''' </summary>
    Private Shared Sub Find(ByVal text As String, ByVal ignoreCase As Boolean, ByVal find As Action)
        ' The watch is armed before find runs, because the Find dialog is modal and find returns
        ' only once it closes. The message watch is armed inside the callback, after the Find
        ' dialog is already in Opened, so it can only catch a later window.
        WhenShown(Of Findfrm)(Sub(dialog)
                                  dialog.TxtFind.Text = text
                                  dialog.ChkCase.Checked = ignoreCase
                                  WhenShown(Of Form)(Sub(message) message.DialogResult = DialogResult.OK)
                                  Click(dialog.BtnOk)
                              End Sub)
        find()
        ' When the search hits, no message box appears and the message watch is still ticking;
        ' stopping it here keeps it from closing a window in a later step.
        StopWatches()
    End Sub

    Private Shared Function Selected(ByVal list As ListView) As String
        ' With nothing selected SelectedItems(0) throws, so a search that misses fails at this
        ' call.
        Return list.SelectedItems(0).Text
    End Function

    ''' <summary>Presses a toolbar's Find button.</summary>
    Private Shared Sub FindButton(ByVal bar As ToolBar)
        ' The Find button is picked by image index 6, so it does not depend on button order or
        ' text.
        Dim button As ToolBarButton = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.ImageIndex = 6)
        ' Raising ButtonClick needs the non-public OnButtonClick, invoked by reflection with the
        ' chosen button.
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, New Object() {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ''' <summary>A new Find searches from the top, Find Next goes on after the last hit.</summary>
    <Fact>
    Public Sub FindAndFindNextSelectMatchingLocalFiles()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        ' With these names "re" matches report.doc in either case but ReadMe.TXT only when case is
        ' ignored, so the two searches tell the checkbox apart.
        For Each name As String In New String() {"alpha.txt", "ReadMe.TXT", "report.doc", "zeta.txt"}
            File.WriteAllText(Path.Combine(folder, name), "x")
        Next
        Invoke(main, "SetFileIcons", folder)
        ' CSFlg picks the pane the menu Find acts on; "Client" aims it at LVClient.
        SetField(main, "CSFlg", "Client")
        Find("re", False, AddressOf main.mnuFind.PerformClick)
        Assert.Equal("report.doc", Selected(main.LVClient))
        main.LVClient.SelectedItems.Clear()
        ' With the checkbox set and a new search from the top, ReadMe.TXT is the first hit, so it
        ' is listed before report.doc.
        Find("re", True, Sub() FindButton(main.ClientTlbr))
        Assert.Equal("ReadMe.TXT", Selected(main.LVClient))
        main.LVClient.SelectedItems.Clear()
        ' Find Next resumes after ReadMe.TXT with the same text and reaches report.doc.
        main.mnuFindNext.PerformClick()
        Assert.Equal("report.doc", Selected(main.LVClient))
        main.LVClient.SelectedItems.Clear()
        Find("alpha", False, AddressOf main.mnuFind.PerformClick)
        Assert.Equal("alpha.txt", Selected(main.LVClient))
    End Sub

    <Fact>
    Public Sub FindNextAfterAHitOnTheLastRowSaysNoResultAndStartsAgain()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        For Each name As String In New String() {"alpha.txt", "zeta.txt"}
            File.WriteAllText(Path.Combine(folder, name), "x")
        Next
        Invoke(main, "SetFileIcons", folder)
        SetField(main, "CSFlg", "Client")
        Dim noResult As Boolean
        ' zeta.txt is the last of the two rows, so Find Next has nothing after it.
        Find("zeta", False, AddressOf main.mnuFind.PerformClick)
        ' This watch is armed only now, so it sees the message from Find Next; the watch inside
        ' Find was stopped after its hit.
        WhenShown(Of Form)(Sub(message)
                               noResult = True
                               message.DialogResult = DialogResult.OK
                           End Sub)
        main.mnuFindNext.PerformClick()
        Assert.True(noResult)
        main.LVClient.SelectedItems.Clear()
        ' After the no-result message the search starts from the top again and reaches zeta.txt.
        main.mnuFindNext.PerformClick()
        Assert.Equal("zeta.txt", Selected(main.LVClient))
    End Sub

    <Fact>
    Public Sub TheServerPaneFindButtonSelectsAMatchingRemoteFile()
        Dim main As EazyMain = StartMain()
        ' GetFileList turns a Unix-style listing, one entry per vbLf-ended line, into rows of
        ' lvserverfiles, so no server is needed.
        Invoke(main, "GetFileList", "-rw-r--r-- 1 a b 5 Jan 15  2020 index.htm" & vbLf & "-rw-r--r-- 1 a b 5 Jan 15  2020 logo.gif" & vbLf)
        Find("logo", False, Sub() FindButton(main.ServerTlbr))
        Assert.Equal("logo.gif", Selected(main.lvserverfiles))
        main.lvserverfiles.SelectedItems.Clear()
        ' index.htm lies above logo.gif, so finding it right after the logo hit shows that a new
        ' toolbar Find does not continue from the last hit.
        Find("index", False, Sub() FindButton(main.ServerTlbr))
        Assert.Equal("index.htm", Selected(main.lvserverfiles))
    End Sub

    ''' <summary>Makes a group of the queue under name through Make Group, then empties the queue.</summary>
    Private Shared Sub MakeGroup(ByVal main As EazyMain, ByVal name As String)
        WhenShown(Of MakeDirfrm)(Sub(dialog)
                                     dialog.TxtFolder.Text = name
                                     Click(dialog.BtnOk)
                                 End Sub)
        ' Make Group opens its name dialog modally, so the watch above must already be running.
        main.mnuMakeGrp.PerformClick()
        ' The queue is emptied so that a later Open Group is checked against what the group
        ' stored, not against leftover rows.
        main.LVQueue.Items.Clear()
    End Sub

    <Fact>
    Public Sub AGroupMadeFromTheQueueOpensBackAndCanBeDeleted()
        Dim main As EazyMain = StartMain()
        Queue(main, "/tmp/one.txt", "5")
        Queue(main, "/tmp/two.txt", "5")
        MakeGroup(main, "nightly")
        WhenShown(Of Groupfrm)(Sub(dialog)
                                   Assert.Equal(New Object() {"nightly"}, dialog.LstGroups.Items.Cast(Of Object)().ToArray())
                                   Click(dialog.BtnOk)
                               End Sub)
        main.mnuOpenGrp.PerformClick()
        Assert.Equal(New String() {"/tmp/one.txt", "/tmp/two.txt"}, Names(main.LVQueue))
        ' Column 2 is the direction and column 6 the password, as Queue wrote them. The password
        ' comes back even though its plain text is not in Schedule.xml.
        Assert.Equal("Upload", main.LVQueue.Items(0).SubItems(2).Text)
        Assert.Equal("secret", main.LVQueue.Items(0).SubItems(6).Text)
        Assert.DoesNotContain("secret", File.ReadAllText(Application.StartupPath & "/Schedule.xml"))
        ' Cancel on the question "Group Already Present,Overwrite" keeps the group.
        Queue(main, "/tmp/three.txt", "5")
        WhenShown(Of MakeDirfrm)(Sub(dialog)
                                     dialog.TxtFolder.Text = "nightly"
                                     ' The overwrite question appears only after OK, so its watch
                                     ' is armed here; it is answered with the button whose text
                                     ' contains Cancel.
                                     WhenShown(Of Form)(Sub(question) Click(question.Controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Cancel"))))
                                     Click(dialog.BtnOk)
                                 End Sub)
        main.mnuMakeGrp.PerformClick()
        ' The group still has two entries, so three.txt was not written into nightly.
        Assert.Equal(2, GlobalMod.opengrp("nightly").Length)
        WhenShown(Of Groupfrm)(Sub(dialog) Click(dialog.BtnOk))
        main.mnuDelGrp.PerformClick()
        Dim groups As New XmlDocument
        groups.Load(Application.StartupPath & "/Schedule.xml")
        ' Deleting the only group leaves the root element of Schedule.xml with no children.
        Assert.Equal(0, groups.DocumentElement.ChildNodes.Count)
    End Sub

    <Fact>
    Public Sub AScheduleFromLastYearIsDroppedAndABrokenGroupIsReportedInTheLog()
        Dim main As EazyMain = StartMain()
        ' A time in the last year is in the past whatever day this runs.
        File.WriteAllText(Application.StartupPath & "/SchTimer.xml", "<SchTimer><old>12/31/" & (Now.Year - 1) & " 10:00 PM</old></SchTimer>")
        ' The group is listed in QueueGrps before DeleteSchGroups runs, which must then drop its
        ' past time from SchTimer.xml.
        CType(GetField(main, "QueueGrps"), ArrayList).Add("old")
        main.DeleteSchGroups()
        Assert.DoesNotContain("<old>", File.ReadAllText(Application.StartupPath & "/SchTimer.xml"))
        ' The entry has only two comma-separated fields. DisplayQueuedFiles must log the Index
        ' error for it rather than stop.
        File.WriteAllText(Application.StartupPath & "/Schedule.xml", "<Schedule><broken>/tmp/a.txt,5</broken></Schedule>")
        CType(GetField(main, "Queuearylist"), ArrayList).Add("broken")
        main.DisplayQueuedFiles()
        Assert.Contains("<Error Messages:>Index", main.rtbMessages.Text)
    End Sub

    <Fact>
    Public Sub AScheduleMadeForThisMinuteIsRunByTheTimer()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Dim local As String = Path.Combine(NewFolder(), "scheduled.txt")
            File.WriteAllText(local, "scheduled")
            ' The size 9 is the byte count of "scheduled".
            Queue(main, local, "9")
            MakeGroup(main, "soon")
            WhenShown(Of Schedule)(Sub(dialog)
                                       ' Now puts the schedule in the current minute, which the
                                       ' tick below must run.
                                       dialog.DtpWhen.Value = Now
                                       Click(dialog.BtnOk)
                                   End Sub)
            main.mnuMakeSch.PerformClick()
            Assert.Equal("ON", EnableSchedule)
            Dim saved As New XmlDocument
            saved.Load(Application.StartupPath & "/Sessions.xml")
            Assert.Equal("ON", saved.GetElementsByTagName("Scheduler")(0).InnerText)
            Connect(main, server)
            ' The tick is invoked directly instead of waiting for the timer. The queued file must
            ' land in the server root, the "/" folder that Queue gives.
            Invoke(main, "schTimer_Tick", main, EventArgs.Empty)
            Assert.Equal("scheduled", File.ReadAllText(Path.Combine(server.Root, Path.GetFileName(local))))
        End Using
    End Sub

End Class
