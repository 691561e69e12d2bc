Imports System.Reflection

''' <summary>The main window's menus, toolbar and trees, through the events the form wires.</summary>
Public Class MainWindowTests

    Private Shared Sub RaiseToolbar(ByVal main As EazyMain, ByVal button As ToolBarButton)
        ' ToolBar.OnButtonClick is protected, so it is invoked through reflection on main.TB. This
        ' raises ButtonClick with the chosen button, as a real click would.
        GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main.TB, New Object() {New ToolBarButtonClickEventArgs(button)})
    End Sub

    <Fact>
    Public Sub FileConnectOpensTheSiteManagerWhoseConnectMenuConnectsToTheChosenSiteAndItsLocalPath()
        Using server As New FtpServer
            File.WriteAllText(Path.Combine(server.Root, "site.txt"), "x")
            Dim local As String = NewFolder()
            File.WriteAllText(Path.Combine(local, "here.txt"), "x")
            Dim main As EazyMain = StartMain()
            ' The site manager's labels are filled directly, and its connect menu is expected to
            ' read them. Closing the manager afterwards lets main's call return.
            WhenShown(Of Connectfrm)(Sub(sites)
                                         sites.LblSiteName.Text = "local"
                                         sites.LblHostAddress.Text = "127.0.0.1"
                                         sites.LblUserName.Text = "tester"
                                         sites.LblPwdDup.Text = "secret"
                                         sites.LblPort.Text = CStr(server.Port)
                                         sites.LblLocalPath.Text = local
                                         ' An empty server path still has to list the server root,
                                         ' which holds only site.txt.
                                         sites.LblServerPath.Text = ""
                                         sites.mnuConnect.PerformClick()
                                         sites.Close()
                                     End Sub)
            main.mnuConnect.PerformClick()
            Assert.True(ConnectFlag)
            Assert.Equal(New String() {"site.txt"}, Names(main.lvserverfiles))
            ' The site's local path must replace the local pane's folder and its listing.
            Assert.Equal(local, main.TxtClientPath.Text)
            Assert.Equal(New String() {"here.txt"}, Names(main.LVClient))
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub ANewSiteIsListedOnceAndConnectsWithoutALocalPath()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Dim localBefore As String = main.TxtClientPath.Text
            Dim listed As Integer
            WhenShown(Of Connectfrm)(Sub(sites)
                                         ' The first child of the first top node is the group that
                                         ' new sites are added under.
                                         sites.TV.SelectedNode = sites.TV.Nodes(0).Nodes(0)
                                         WhenShown(Of QuickConnectfrm)(Sub(site)
                                                                           site.txtSiteName.Text = "newsite"
                                                                           site.txtHostAddress.Text = "127.0.0.1"
                                                                           site.txtUserName.Text = "tester"
                                                                           site.txtPwd.Text = "secret"
                                                                           site.txtPort.Text = CStr(server.Port)
                                                                           Click(site.BtnAdd)
                                                                       End Sub)
                                         Click(sites.BtnNew)
                                         ' The group must contain exactly one "newsite" node. A
                                         ' count of 2 would mean the site was added twice.
                                         listed = sites.TV.SelectedNode.Nodes.Cast(Of TreeNode)().Count(Function(n) n.Text = "newsite")
                                         Click(sites.BtnConnect)
                                         sites.Close()
                                     End Sub)
            main.mnuConnect.PerformClick()
            ' The site file is deleted before the assertions, so a failing assertion does not
            ' leave it behind for other tests.
            File.Delete(Application.StartupPath & "/SiteExplorer/FTPSites/newsite")
            Assert.Equal(1, listed)
            Assert.True(ConnectFlag)
            ' A site without a local path must leave the local pane where it was.
            Assert.Equal(localBefore, main.TxtClientPath.Text)
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub TheTrayMenusStatusAndRegisterOpenWhatTheMainMenusOpen()
        Dim main As EazyMain = StartMain()
        main.mnuIStatus.PerformClick()
        ' Last() takes the most recently opened Statusfrm, which is the one the tray menu just
        ' showed.
        Dim status As Statusfrm = Application.OpenForms.OfType(Of Statusfrm)().Last()
        Opened.Add(status)
        ' Child index 0 puts StatusPan at the front of the status form's z-order.
        Assert.Equal(0, status.Controls.GetChildIndex(status.StatusPan))
        status.Close()
        Dim outcomes As New List(Of String)
        For Each register As MenuItem In New MenuItem() {main.mnuIRegister, main.mnuRegister}
            ' Reset for each menu. The outcome is the name of the dialog type shown, with an
            ' exception type name appended if the click throws.
            Dim shown As String = ""
            WhenShown(Of Form)(Sub(dialog)
                                   shown = dialog.GetType().Name
                                   dialog.Close()
                               End Sub)
            Try
                register.PerformClick()
            Catch ex As Exception
                shown &= ex.GetType().Name
            End Try
            outcomes.Add(shown)
        Next
        ' The tray and main register menus must behave the same way, whatever that behaviour is.
        Assert.Equal(outcomes(1), outcomes(0))
    End Sub

    <Fact>
    Public Sub ToolbarButtonsDoWhatTheirMenusDo()
        Dim main As EazyMain = StartMain()
        Dim shown As New List(Of String)
        ' Each button's dialog is noted and closed by the handler registered just before it is
        ' raised.
        For Each button As ToolBarButton In New ToolBarButton() {main.TbrConnect, main.TbrCustom, main.TbrSchedule, main.TbrWizard, main.TbrAbout}
            WhenShown(Of Form)(Sub(dialog)
                                   shown.Add(dialog.GetType().Name)
                                   dialog.Close()
                               End Sub)
            RaiseToolbar(main, button)
        Next
        ' The order follows the buttons above, so each button has to open its own dialog.
        Assert.Equal(New String() {"Connectfrm", "Sessionfrm", "Schedule", "Wizardfrm", "AboutUs"}, shown.ToArray())
        ' EazyConnect shows the quick bar instead of opening a dialog.
        RaiseToolbar(main, main.TbrEazyConnect)
        Assert.True(main.QuickPan.Visible)
    End Sub

    <Fact>
    Public Sub EaZyConnectShowsTheQuickBarWhichConnects()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            main.mnuEaZy.PerformClick()
            Assert.True(main.QuickPan.Visible)
            main.CmbHostAddress.Text = "127.0.0.1"
            main.TxtUser.Text = "tester"
            main.TxtPwd.Text = "secret"
            Dim seen As New List(Of String)
            ' The first attempt has no port typed in and must lead to exactly one message.
            NoteMessage(seen)
            Click(main.BtnQuickConnect)
            Assert.Equal(1, seen.Count)
            main.TxtPort.Text = CStr(server.Port)
            Click(main.BtnQuickConnect)
            Assert.True(ConnectFlag)
            Assert.Equal("/", main.TxtServerpath.Text)
            main.Disconnect()
            ' A remembered password keeps its commas.
            CType(GetField(main, "QuickCntAryLst"), ArrayList).Add("h,21,u,p,w")
            main.CmbHostAddress.Items.Add("h")
            main.CmbHostAddress.SelectedIndex = main.CmbHostAddress.Items.Count - 1
            Assert.Equal("p,w", main.TxtPwd.Text)
        End Using
    End Sub

    ''' <summary>Fills the site dialog and presses Add (or Update); seen, if given, notes the message it leads to.</summary>
    Private Shared Sub FillSite(ByVal name As String, ByVal seen As List(Of String))
        ' The port is always "21" here. When seen is given, the message handler is registered
        ' inside the dialog handler, so it catches the message that follows Add.
        WhenShown(Of QuickConnectfrm)(Sub(site)
                                          site.txtSiteName.Text = name
                                          site.txtHostAddress.Text = "127.0.0.1"
                                          site.txtUserName.Text = "tester"
                                          site.txtPwd.Text = "secret"
                                          site.txtPort.Text = "21"
                                          If seen IsNot Nothing Then NoteMessage(seen)
                                          Click(site.BtnAdd)
                                      End Sub)
    End Sub

    <Fact>
    Public Sub ASiteThatCannotBeReadOrWrittenIsReportedAndTheOtherSitesStay()
        Dim main As EazyMain = StartMain()
        Dim folder As String = Application.StartupPath & "/SiteExplorer/FTPSites/"
        ' A site file holding only "x" cannot be read as a site.
        File.WriteAllText(folder & "bad", "x")
        Dim seen As New List(Of String)
        Dim host As String = Nothing
        Dim flagAfterFailedNew As Boolean = True
        Dim afterRead, afterNew As Integer
        WhenShown(Of Connectfrm)(Sub(sites)
                                     Dim sitesNode As TreeNode = sites.TV.Nodes(0).Nodes(0)
                                     sites.TV.SelectedNode = sitesNode
                                     FillSite("good", Nothing)
                                     Click(sites.BtnNew)
                                     sites.TV.SelectedNode = sitesNode
                                     ' The name "a/b" puts the site file inside a subfolder "a"
                                     ' that does not exist, so writing it fails and must produce
                                     ' the first message.
                                     FillSite("a/b", seen)
                                     Click(sites.BtnNew)
                                     ' Frmflag must be False after the failed Add.
                                     flagAfterFailedNew = Frmflag
                                     afterNew = seen.Count
                                     ' Selecting the unreadable "bad" site leads to the second
                                     ' message.
                                     NoteMessage(seen)
                                     sites.TV.SelectedNode = sitesNode.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "bad")
                                     ' Selecting "good" must add no message, as afterRead checks.
                                     ' This handler stays armed for the next message.
                                     NoteMessage(seen)
                                     sites.TV.SelectedNode = sitesNode.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "good")
                                     StopWatches()
                                     afterRead = seen.Count
                                     ' The host shown for "good" must be the one FillSite saved.
                                     host = sites.LblHostAddress.Text
                                     ' Editing "good" under the name "x/y" fails in the same way
                                     ' as "a/b" and gives the third message.
                                     FillSite("x/y", seen)
                                     Click(sites.BtnEdit)
                                     sites.Close()
                                 End Sub)
        main.mnuConnect.PerformClick()
        ' This is checked before the cleanup deletes: the failed edit must not remove the existing
        ' "good" file.
        Dim kept As Boolean = File.Exists(folder & "good")
        File.Delete(folder & "bad")
        File.Delete(folder & "good")
        Assert.Equal(1, afterNew)
        Assert.False(flagAfterFailedNew)
        Assert.Equal(2, afterRead)
        Assert.Equal("127.0.0.1", host)
        Assert.Equal(3, seen.Count)
        Assert.True(kept)
    End Sub

    ''' <summary>
    ''' Walks the wizard's four pages in order: name, address and port, login with folders, then
    ''' options. Finishing with ChkConnect checked connects, and ChkSave decides whether a site file
    ''' is written.
    ''' </summary>
    Private Shared Sub RunWizard(ByVal wizard As Wizardfrm, ByVal server As FtpServer, ByVal local As String, ByVal save As Boolean, Optional ByVal name As String = "wizsite")
        wizard.TxtSiteName.Text = name
        Click(wizard.BtnNext)
        wizard.TxtSvrAddress.Text = "127.0.0.1"
        ' TxtPort takes a numeric Value, not text.
        wizard.TxtPort.Value = server.Port
        Click(wizard.BtnNext)
        wizard.TxtUser.Text = "tester"
        wizard.TxtPass.Text = "secret"
        wizard.TxtServer.Text = "/pub"
        wizard.TxtLocal.Text = local
        Click(wizard.BtnNext)
        wizard.ChkConnect.Checked = True
        wizard.ChkSave.Checked = save
        Click(wizard.BtnNext)
    End Sub

    <Fact>
    Public Sub TheWizardMakesASiteAndConnects()
        Using server As New FtpServer
            Directory.CreateDirectory(Path.Combine(server.Root, "pub"))
            Dim main As EazyMain = StartMain()
            WhenShown(Of Wizardfrm)(Sub(wizard) RunWizard(wizard, server, "", True))
            main.mnuCWizard.PerformClick()
            Assert.True(File.Exists(Application.StartupPath & "/SiteExplorer/FTPSites/wizsite"))
            Assert.True(ConnectFlag)
            main.Disconnect()
            File.Delete(Application.StartupPath & "/SiteExplorer/FTPSites/wizsite")
            ' A site file that cannot be written is reported.
            Dim seen As New List(Of String)
            WhenShown(Of Wizardfrm)(Sub(wizard)
                                        NoteMessage(seen)
                                        ' "a/b" cannot be written as a site file, for the same
                                        ' reason as in the site manager test.
                                        RunWizard(wizard, server, "", True, "a/b")
                                        ' The wizard is closed here in case it stays open after
                                        ' the failure.
                                        wizard.Close()
                                    End Sub)
            main.mnuCWizard.PerformClick()
            Assert.Equal(1, seen.Count)
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub AnUnsavedWizardSiteConnectsToItsOwnFoldersAndTheSiteManagerListsNoSiteForIt()
        Using server As New FtpServer
            Directory.CreateDirectory(Path.Combine(server.Root, "pub"))
            Directory.CreateDirectory(Path.Combine(server.Root, "docs"))
            Dim local As String = NewFolder()
            Dim main As EazyMain = StartMain()
            ' strServerPath is set to "/docs" beforehand. The unsaved wizard site must connect to
            ' its own "/pub" instead.
            strServerPath = "/docs"
            WhenShown(Of Wizardfrm)(Sub(wizard) RunWizard(wizard, server, local, False))
            main.mnuCWizard.PerformClick()
            Assert.Equal("/pub", main.TxtServerpath.Text)
            Assert.Equal(local, main.TxtClientPath.Text)
            ' This starts at -1, so the assertion fails if the handler never runs.
            Dim added As Integer = -1
            WhenShown(Of Connectfrm)(Sub(sites)
                                         sites.TV.SelectedNode = sites.TV.Nodes(0).Nodes(0)
                                         Dim before As Integer = sites.TV.SelectedNode.Nodes.Count
                                         WhenShown(Of Wizardfrm)(Sub(wizard) RunWizard(wizard, server, local, False))
                                         Click(sites.btnWizard)
                                         ' An unsaved wizard site started from the site manager
                                         ' must add no node to the group.
                                         added = sites.TV.SelectedNode.Nodes.Count - before
                                         sites.Close()
                                     End Sub)
            main.mnuConnect.PerformClick()
            Assert.Equal(0, added)
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub TheTreeButtonsShowTheTrees()
        Dim main As EazyMain = StartMain()
        Click(main.btnClientDrill)
        Click(main.btnServertDrill)
        Assert.True(main.ClientPan.Visible)
        Assert.True(main.ServerPan.Visible)
        ' After Button1 and BtnClose are pressed, both tree panels must be hidden.
        Click(main.Button1)
        Click(main.BtnClose)
        Assert.False(main.ClientPan.Visible Or main.ServerPan.Visible)
    End Sub

    <Fact>
    Public Sub SelectingAFolderInTheServerTreeChangesTheRemoteFolder()
        Using server As New FtpServer
            Directory.CreateDirectory(Path.Combine(server.Root, "pub"))
            File.WriteAllText(Path.Combine(server.Root, "pub", "in.txt"), "x")
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            ' The mouse-move handler runs before the selection, as in the local tree test.
            Invoke(main, "ServerTV_MouseMove", main.ServerTV, New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
            ' "pub" is the only folder on the server, so it is the first child of the root node.
            main.ServerTV.SelectedNode = main.ServerTV.Nodes(0).Nodes(0)
            Assert.Equal("/pub", main.TxtServerpath.Text)
            Assert.Equal(New String() {"in.txt"}, Names(main.lvserverfiles))
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub OpeningALocalFolderAfterAFileOpensTheTreeDownToIt()
        Dim main As EazyMain = StartMain()
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "inner"))
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "x")
        ' The path is given with a trailing slash, which the final comparison has to normalise
        ' away.
        Invoke(main, "SetFileIcons", folder & "/")
        For Each name As String In New String() {"notes.txt", "inner"}
            main.LVClient.SelectedItems.Clear()
            main.LVClient.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
            ' The file is double-clicked before the folder, and must not stop the folder from
            ' opening. The handler receives main as its sender.
            Invoke(main, "LVClient_DoubleClick", main, EventArgs.Empty)
        Next
        ' Backslashes become slashes, doubled slashes are collapsed and the trailing slash is
        ' trimmed. For example, folder & "//inner/" compares as folder & "/inner".
        Assert.Equal(folder & "/inner", ClientPath.Replace("\", "/").Replace("//", "/").TrimEnd("/"c))
        Assert.Equal("inner", main.ClientTV.SelectedNode.Text)
        ' The first 8 characters of FullPath come before the path being checked, so they are cut
        ' off before normalising.
        Assert.Equal(folder & "/inner", main.ClientTV.SelectedNode.FullPath.Substring(8).Replace("\", "/").Replace("//", "/"))
    End Sub

    <Fact>
    Public Sub FileExitClosesTheSessionAndTheWindow()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Connect(main, server)
            main.mnuExit.PerformClick()
            ' Exit must disconnect before it disposes the window.
            Assert.False(ConnectFlag)
            Assert.True(main.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub TheLogAddsEachLineAtItsEndWhateverTheUserSelected()
        Dim main As EazyMain = StartMain()
        ' This line goes in with type 4. The log text is captured afterwards, so the check below
        ' covers only the lines added later.
        main.DisplayMessages("first line" & vbLf, 4)
        Dim before As String = main.rtbMessages.Text
        ' A selection over the first 15 characters must not change where the new lines go.
        main.rtbMessages.Select(0, 15)
        main.DisplayMessages("PWD" & vbLf, 2)
        main.DisplayMessages("257 is the current directory." & vbLf, 1)
        ' Type 2 lines get the prefix "<To Server :>" and type 1 lines get "<From Server :>". Both
        ' are added after the existing text, in the order they were sent.
        Assert.Equal(before & "<To Server :>PWD" & vbLf & "<From Server :>257 is the current directory." & vbLf, main.rtbMessages.Text)
    End Sub

End Class
