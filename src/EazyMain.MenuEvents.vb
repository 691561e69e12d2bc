' Gives the application's owner-drawn menus their look and handles most of its menu clicks. Each
' Draw handler picks an image from SubImg by matching the item's upper-cased text, then passes the
' image (or Nothing) to COOLMenusOfficeXP2.DrawItem. The paired Measure handler sends the same
' items to COOLMenusOfficeXP2.MeasureItem. Many click handlers simply call another menu's handler,
' so duplicate commands share one code path. The recent-sites feature keeps up to ten pipe-joined
' connection strings in RecentFilesAry: RecentSites adds to it and fills the mnuRSites items, and
' RecentConnection parses an entry back into the connection fields before reconnecting. Option
' Strict Off allows sender.Text to be read from a plain Object.
Option Strict Off
Option Explicit On
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    'THIS MODULE IS USE TO CREATE EVENTS FOR THE MENUS

    'THIS HANDLES THE MAIN MENU DRAW EVENT
    Private Sub DrawMainMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuRClear.DrawItem, mnuToolTitle.DrawItem, mnuVSepOne.DrawItem, mnuVSepTwo.DrawItem, mnuRSites10.DrawItem, mnuRSites9.DrawItem, mnuRSites8.DrawItem, mnuRSites7.DrawItem, mnuRSites6.DrawItem, mnuRSites5.DrawItem, mnuRSites4.DrawItem, mnuRSites3.DrawItem, mnuConnect.DrawItem, mnuEdit.DrawItem, mnuRSites2.DrawItem, mnuRSites1.DrawItem, mnuRecentSites.DrawItem, mnuNewEaZy.DrawItem, mnuTCopyAll.DrawItem, mnuAbout.DrawItem, mnuHSepTwo.DrawItem, mnuRegister.DrawItem, mnuHSepOne.DrawItem, mnuSearch.DrawItem, mnuIndex.DrawItem, mnuContents.DrawItem, mnuBSepOne.DrawItem, mnuTSepTwo.DrawItem, mnuTUpload.DrawItem, mnuTDownload.DrawItem, mnuTSepone.DrawItem, mnuView.DrawItem, mnuESepTwo.DrawItem, mnuESepOne.DrawItem, mnuFSepThree.DrawItem, mnuFSepTwo.DrawItem, mnuFSepOne.DrawItem, mnuFilter.DrawItem, mnuDisconnect.DrawItem, mnuReconnect.DrawItem, mnuStop.DrawItem, mnuCWizard.DrawItem, mnuEaZy.DrawItem, mnuConnectURL.DrawItem, mnuExit.DrawItem, mnuStatus.DrawItem, mnuDelGrp.DrawItem, mnuMakeSch.DrawItem, mnuEditSch.DrawItem, mnuFullsreen.DrawItem, mnuMakeGrp.DrawItem, mnuOpenGrp.DrawItem, mnuBuild.DrawItem, mnuOption.DrawItem, mnuCopyLog.DrawItem, mnuSaveLog.DrawItem, mnuClearLog.DrawItem, mnuFile.DrawItem, mnuTools.DrawItem, mnuHelp.DrawItem, mnuFind.DrawItem, mnuMakeDir.DrawItem, mnuChangeDir.DrawItem, mnuFindNext.DrawItem, mnuConStatus.DrawItem, mnuSelectAll.DrawItem, mnuInverSelection.DrawItem, mnuToolBar.DrawItem, mnuESepThree.DrawItem
        'DECLARES TEXT INSTAD OF CAPTION BECAUSE CAPTION WILL NOT WROK SUING LATEBINDING
        Select Case UCase(sender.Text)
            ' Each case label includes the mnemonic ampersand, because the whole upper-cased text
            ' is matched. For example, "&Connect" becomes "&CONNECT" and gets image 9. If a
            ' caption is renamed, it falls silently to Case Else and is drawn without an image.
            Case "&CONNECT"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(9))
            Case "&DISCONNECT"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(10))
            Case "&RECONNECT"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(11))
            Case "&EAZY CONNECT"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(12))
            Case "&STOP"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(13))
            Case "&CONNECTION WIZARD"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(14))
            Case "&EXIT"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(21))
            Case "&FIND"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(6))
            Case "FIL&TER"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(7))
            Case "&MAKE DIRECTORY"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(0))
            Case "&CHANGE DIRECTORY"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(2))
            Case "&DOWNLOAD"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(15))
            Case "&UPLOAD"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(16))
            Case "CU&STOMIZE"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(17))
            Case "&CREATE GROUP"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(23))
            Case "&OPEN GROUP"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(24))
            Case "&DELETE GROUP"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(25))
            Case "MA&KE SCHEDULE"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(18))
            Case "E&DIT SCHEDULE"
                ' Make Schedule and Edit Schedule share image 18.
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(18))
            Case "&CONTENTS"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(19))
            Case "&INDEX"
                ' Contents, Index and Search all share image 19.
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(19))
            Case "&SEARCH"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(19))
            Case "&ABOUT"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(20))
            Case Else
                ' Separators, recent-site entries and every other unlisted caption are drawn with
                ' no image.
                COOLMenusOfficeXP2.DrawItem(e, sender, Nothing)
        End Select
    End Sub

    'THIS HANDLES THE MAIN MENU MEASURE EVENT
    Private Sub MeasureMainMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuRClear.MeasureItem, mnuToolTitle.MeasureItem, mnuVSepOne.MeasureItem, mnuVSepTwo.MeasureItem, mnuRSites10.MeasureItem, mnuRSites9.MeasureItem, mnuRSites8.MeasureItem, mnuRSites7.MeasureItem, mnuRSites6.MeasureItem, mnuRSites5.MeasureItem, mnuRSites4.MeasureItem, mnuRSites3.MeasureItem, mnuConnect.MeasureItem, mnuEdit.MeasureItem, mnuRSites2.MeasureItem, mnuRSites1.MeasureItem, mnuRecentSites.MeasureItem, mnuNewEaZy.MeasureItem, mnuTCopyAll.MeasureItem, mnuAbout.MeasureItem, mnuHSepTwo.MeasureItem, mnuRegister.MeasureItem, mnuHSepOne.MeasureItem, mnuSearch.MeasureItem, mnuIndex.MeasureItem, mnuContents.MeasureItem, mnuBSepOne.MeasureItem, mnuTSepTwo.MeasureItem, mnuTUpload.MeasureItem, mnuTDownload.MeasureItem, mnuTSepone.MeasureItem, mnuView.MeasureItem, mnuESepTwo.MeasureItem, mnuESepOne.MeasureItem, mnuFSepThree.MeasureItem, mnuFSepTwo.MeasureItem, mnuFSepOne.MeasureItem, mnuFilter.MeasureItem, mnuDisconnect.MeasureItem, mnuReconnect.MeasureItem, mnuStop.MeasureItem, mnuCWizard.MeasureItem, mnuEaZy.MeasureItem, mnuConnectURL.MeasureItem, mnuExit.MeasureItem, mnuStatus.MeasureItem, mnuDelGrp.MeasureItem, mnuMakeSch.MeasureItem, mnuEditSch.MeasureItem, mnuFullsreen.MeasureItem, mnuMakeGrp.MeasureItem, mnuOpenGrp.MeasureItem, mnuBuild.MeasureItem, mnuOption.MeasureItem, mnuCopyLog.MeasureItem, mnuSaveLog.MeasureItem, mnuClearLog.MeasureItem, mnuFile.MeasureItem, mnuTools.MeasureItem, mnuHelp.MeasureItem, mnuFind.MeasureItem, mnuMakeDir.MeasureItem, mnuChangeDir.MeasureItem, mnuFindNext.MeasureItem, mnuConStatus.MeasureItem, mnuSelectAll.MeasureItem, mnuInverSelection.MeasureItem, mnuToolBar.MeasureItem, mnuESepThree.MeasureItem
        ' The Handles list mirrors DrawMainMenus, so every item drawn there is sized by the same
        ' helper. Keep both lists in step when adding or removing a main-menu item.
        COOLMenusOfficeXP2.MeasureItem(e, sender)
    End Sub

    'THIS HANDLES THE CLIENT MENUS
    Private Sub DrawClientMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuCSelectAll.DrawItem, mnuCSort.DrawItem, mnuCSepThree.DrawItem, mnuCSepTwo.DrawItem, mnuCSepOne.DrawItem, mnuCExecute.DrawItem, mnuCView.DrawItem, mnuCList.DrawItem, mnuUpload.DrawItem, mnuCRename.DrawItem, mnuCDescending.DrawItem, mnuCAscending.DrawItem, mnuCChgDir.DrawItem, mnuCMakeDir.DrawItem, mnuCDelete.DrawItem, mnuCRefresh.DrawItem
        ' The client context menu uses the same image indexes as the main menu for the same
        ' command: 16 for upload and 22 for adding to the list.
        Select Case UCase(sender.Text)
            Case "&UPLOAD"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(16))
            Case "&ADD TO LIST"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(22))
            Case Else
                COOLMenusOfficeXP2.DrawItem(e, sender, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Measures the same sixteen client items that DrawClientMenus draws.
    ''' </summary>
    Private Sub MeasureClientMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuCSelectAll.MeasureItem, mnuCSort.MeasureItem, mnuCSepThree.MeasureItem, mnuCSepTwo.MeasureItem, mnuCSepOne.MeasureItem, mnuCExecute.MeasureItem, mnuCView.MeasureItem, mnuCList.MeasureItem, mnuUpload.MeasureItem, mnuCRename.MeasureItem, mnuCDescending.MeasureItem, mnuCAscending.MeasureItem, mnuCChgDir.MeasureItem, mnuCMakeDir.MeasureItem, mnuCDelete.MeasureItem, mnuCRefresh.MeasureItem
        COOLMenusOfficeXP2.MeasureItem(e, sender)
    End Sub


    'HANDLES MENUS WITH NO IMAGES
    Private Sub DrawModeMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuBinary.DrawItem, mnuAscii.DrawItem, mnuAuto.DrawItem
        ' The transfer-mode items (binary, ASCII, auto) are always drawn without an image.
        COOLMenusOfficeXP2.DrawItem(e, sender, Nothing)
    End Sub
    Private Sub MeasureModeMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuBinary.MeasureItem, mnuAscii.MeasureItem, mnuAuto.MeasureItem
        COOLMenusOfficeXP2.MeasureItem(e, sender)
    End Sub
    'HANDLES SERVER MENUS
    Private Sub DrawServerMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuSSelectAll.DrawItem, mnuSSepThree.DrawItem, mnuSSepTwo.DrawItem, mnuSSepOne.DrawItem, mnuDownload.DrawItem, mnuSMakedir.DrawItem, mnuSRename.DrawItem, mnuSDelete.DrawItem, mnuSList.DrawItem, mnuSView.DrawItem, mnuSExecute.DrawItem, mnuSCHMOD.DrawItem, mnuSMove.DrawItem, mnuSRefresh.DrawItem, mnuSChangedir.DrawItem, mnuSDescending.DrawItem, mnuSAscending.DrawItem, mnuSSort.DrawItem
        ' Mirrors DrawClientMenus for the server side, with download (image 15) in place of
        ' upload.
        Select Case UCase(sender.Text)
            Case "&DOWNLOAD"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(15))
            Case "&ADD TO LIST"
                COOLMenusOfficeXP2.DrawItem(e, sender, SubImg.Images.Item(22))
            Case Else
                COOLMenusOfficeXP2.DrawItem(e, sender, Nothing)
        End Select
    End Sub
    ''' <summary>
    ''' Measures the same server items that DrawServerMenus draws.
    ''' </summary>
    Private Sub MeasureServerMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuSSelectAll.MeasureItem, mnuSSepThree.MeasureItem, mnuSSepTwo.MeasureItem, mnuSSepOne.MeasureItem, mnuDownload.MeasureItem, mnuSMakedir.MeasureItem, mnuSRename.MeasureItem, mnuSDelete.MeasureItem, mnuSList.MeasureItem, mnuSView.MeasureItem, mnuSExecute.MeasureItem, mnuSCHMOD.MeasureItem, mnuSMove.MeasureItem, mnuSRefresh.MeasureItem, mnuSChangedir.MeasureItem, mnuSDescending.MeasureItem, mnuSAscending.MeasureItem, mnuSSort.MeasureItem
        COOLMenusOfficeXP2.MeasureItem(e, sender)
    End Sub
    'HANDLE QUEUE MENUS
    Private Sub DrawQueueMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuQSepOne.DrawItem, mnuQOpenGrp.DrawItem, mnuQCreateGrp.DrawItem, mnutransferque.DrawItem, mnuremoveque.DrawItem, mnuRemoveallque.DrawItem
        ' Queue menu items never get an image.
        COOLMenusOfficeXP2.DrawItem(e, sender, Nothing)
    End Sub
    Private Sub MeasureQueueMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuQSepOne.MeasureItem, mnuQOpenGrp.MeasureItem, mnuQCreateGrp.MeasureItem, mnutransferque.MeasureItem, mnuremoveque.MeasureItem, mnuRemoveallque.MeasureItem
        COOLMenusOfficeXP2.MeasureItem(e, sender)
    End Sub

    'HANDLE LOG MENUS
    Private Sub DrawLogMenus(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuLCopyAll.DrawItem, mnuLClear.DrawItem, mnuLSave.DrawItem, mnuLCopy.DrawItem
        ' Log menu items never get an image.
        COOLMenusOfficeXP2.DrawItem(e, sender, Nothing)
    End Sub

    Private Sub MeasureLogMenus(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuLCopyAll.MeasureItem, mnuLClear.MeasureItem, mnuLSave.MeasureItem, mnuLCopy.MeasureItem
        COOLMenusOfficeXP2.MeasureItem(e, sender)
    End Sub

    Private Sub mnuQCreateGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQCreateGrp.Click
        ' The queue item's own sender is passed along, so mnuMakeGrp_Click receives this item
        ' rather than mnuMakeGrp.
        mnuMakeGrp_Click(sender, e) 'CREATE GROUP
    End Sub

    Private Sub mnuQOpenGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQOpenGrp.Click
        mnuOpenGrp_Click(sender, e) 'OPEN GROUP
    End Sub

    Private Sub mnuSSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSSelectAll.Click
        ' The server and client Select All items both run the one main-menu handler.
        mnuSelectAll_Click(sender, e) 'SELECT ALL
    End Sub

    Private Sub mnuCSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCSelectAll.Click
        mnuSelectAll_Click(sender, e) 'SELECT ALL
    End Sub

    Private Sub mnuLCopyAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLCopyAll.Click
        ' Selecting everything first makes Copy put the whole log on the clipboard. The selection
        ' is left in place afterwards.
        rtbMessages.SelectAll()
        rtbMessages.Copy()
    End Sub

    Private Sub mnuTDownload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTDownload.Click
        ' Toolbar-menu download runs the same code as the server menu's Download.
        mnuDownload_Click(sender, e)
    End Sub

    Private Sub mnuTUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTUpload.Click
        ' Toolbar-menu upload runs the same code as the client menu's Upload.
        mnuUpload_Click(sender, e)

    End Sub

    Private Sub mnuTCopyAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTCopyAll.Click
        ' Reuses the log's copy-all, so the full rtbMessages text is copied.
        mnuLCopyAll_Click(sender, e)

    End Sub
    ''' <summary>
    ''' The help path is rebuilt from the startup folder on every click, so the .chm file must sit
    ''' beside the executable.
    ''' </summary>
    Private Sub mnuContents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContents.Click
        'LOADS THE CHM HELP FILE
        EaZyFTPhlp.HelpNamespace = Application.StartupPath & "\EaZy FTP.chm"
        Help.ShowHelp(Me, EaZyFTPhlp.HelpNamespace)

    End Sub

    Private Sub mnuIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIndex.Click
        EaZyFTPhlp.HelpNamespace = Application.StartupPath & "\EaZy FTP.chm"
        ' Opens the same help file on its Index tab.
        Help.ShowHelpIndex(Me, EaZyFTPhlp.HelpNamespace)
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        EaZyFTPhlp.HelpNamespace = Application.StartupPath & "\EaZy FTP.chm"
        ' HelpNavigator.Find with an empty keyword opens the help file's search tab with nothing
        ' filled in.
        Help.ShowHelp(Me, EaZyFTPhlp.HelpNamespace, HelpNavigator.Find, "")
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ' A fresh AboutUs is created per click and shown modally, blocking this window until it
        ' closes.
        Dim frmAbout As New AboutUs
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuNewEaZy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewEaZy.Click
        ' Opens a second, independent instance of this main form, non-modally, beside the current
        ' one.
        Dim NewEazyInst As New EazyMain
        NewEazyInst.Show()
    End Sub

    ''' <summary>
    ''' Only the Enter key triggers a refresh. Other keys just edit the box, and nothing here checks
    ''' that the path exists.
    ''' </summary>
    Private Sub TxtClientPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtClientPath.KeyDown
        ' The typed path is passed on exactly as entered.
        If e.KeyCode = Keys.Enter Then
            SetFileIcons(TxtClientPath.Text)

        End If
    End Sub

    ''' <summary>
    ''' On Enter, the busy indicator is shown. If connected, the typed path is stored in
    ''' ServerTV.Tag and KeepaliveTimer is switched off. The reply buffer is then cleared, and the
    ''' CWD line is echoed to the log and sent after the mode change. KeepaliveTimer is not switched
    ''' back on in this method.
    ''' </summary>
    Private Sub TxtServerpath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtServerpath.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                PicConGif.Visible = True
                LblTab.Text = "Please Wait..Server Responding"
                If ConnectFlag = True Then
                    ServerTV.Tag = ""
                    ServerTV.Tag = TxtServerpath.Text
                    KeepaliveTimer.Enabled = False
                    objftp.clearbufferdata(226)
                    ' For example, typing /pub produces "CWD /pub" followed by CR LF. The
                    ' ServerTV.Tag object is concatenated as text, which Option Strict Off allows.
                    Dim cwdcommand As String = "CWD " + ServerTV.Tag + vbCrLf
                    DisplayMessages(cwdcommand, MsgType.CRes)
                    ' The mode is set before SendFTPCommands so that it is already in place when
                    ' the command goes out.
                    objftp.ChangeMode("isSetCurrentDirectory")
                    TxtServerpath.Text = ServerTV.Tag
                    objftp.SendFTPCommands(cwdcommand, "CWD")

                End If
                ' The busy indicator is hidden as soon as SendFTPCommands returns, whether or not
                ' a connection existed.
                PicConGif.Visible = False
                LblTab.Text = ""
            End If
        Catch ex As Exception
            ' Any exception here is dropped without a message to the user; the busy label goes.
            PicConGif.Visible = False
            LblTab.Text = ""
            ' Err.Clear resets the VB Err object as well, so no error state from this handler
            ' remains.
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' The clicked item's position within its parent menu is used directly as the index into
    ''' RecentFilesAry. The n-th visible site entry must therefore match the n-th stored string.
    ''' </summary>
    Private Sub RecentMenus(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles mnuRSites10.Click, mnuRSites9.Click, mnuRSites8.Click, mnuRSites7.Click, mnuRSites6.Click, mnuRSites5.Click, mnuRSites4.Click, mnuRSites3.Click, mnuRSites2.Click, mnuRSites1.Click, mnuRecentSites.Click
        Dim mnuclicked As MenuItem = Sender
        ' Hidden placeholder entries, which have no stored site yet, are ignored.
        If mnuclicked.Visible = False Then Exit Sub
        ' An item at position 10 in its parent menu returns without connecting.
        If mnuclicked.Index = 10 Then
            Exit Sub
        Else
            RecentConnection(mnuclicked.Index)
        End If
    End Sub


    Private Sub RecentConnection(ByVal id As Integer)
        If ConnectFlag = True Then
            ' Only when already connected is the user asked. Answering No leaves the current
            ' session and all connection fields untouched.
            If MessageBox.Show("Do you want to disconnect the current connection", "Connection Alert ...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Entries use the layout server|port|user|password|site name that RecentSites writes. For
        ' example, "host|21|anon|x|Home" gives port 21 and site name Home. A field containing "|"
        ' would shift the later fields.
        Dim ConnectSIte As String = RecentFilesAry.Item(id)
        Dim ary As Array = ConnectSIte.Split("|")
        strServerAddress = ary(0)
        ' The port text is converted to a number implicitly under Option Strict Off. A non-numeric
        ' value throws here, before any disconnect happens.
        intPort = ary(1)
        strUser = ary(2)
        strPwd = ary(3)
        StrSiteName = ary(4)
        ' The connection fields are overwritten before Disconnect runs. ftpconnect is then called
        ' with ConnectMode set to "Normal" and those new values in place.
        Disconnect()
        ConnectMode = "Normal"
        ftpconnect()
    End Sub

    ''' <summary>
    ''' Empties the stored list and hides all ten entries. Their old captions remain but are not
    ''' visible until RecentSites reuses them.
    ''' </summary>
    Private Sub mnuRClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRClear.Click
        RecentFilesAry.Clear()
        mnuRSites1.Visible = False
        mnuRSites2.Visible = False
        mnuRSites3.Visible = False
        mnuRSites4.Visible = False
        mnuRSites5.Visible = False
        mnuRSites6.Visible = False
        mnuRSites7.Visible = False
        mnuRSites8.Visible = False
        mnuRSites9.Visible = False
        mnuRSites10.Visible = False

    End Sub
    ''' <summary>
    ''' Builds the same pipe-joined string that RecentConnection parses. An exact duplicate,
    ''' including the password, is skipped and leaves the order unchanged. When ten entries are
    ''' already held, the oldest at index 0 is dropped before the new one is appended. For example,
    ''' adding an eleventh site shifts every entry up one, so mnuRSites1 then shows what was the
    ''' second site.
    ''' </summary>
    Private Sub RecentSites()
        Dim strSites As String = strServerAddress & "|" & intPort & "|" & strUser & "|" & strPwd & "|" & StrSiteName
        If Not RecentFilesAry.Contains(strSites) Then
            If RecentFilesAry.Count = 10 Then
                RecentFilesAry.RemoveAt(0)
                RecentFilesAry.Add(strSites)
            Else
                RecentFilesAry.Add(strSites)
            End If

            Dim i As Integer
            Dim ary As Array
            ' Only entries 0 to Count-1 are made visible. This loop never hides an item, which
            ' matters only after mnuRClear_Click has hidden them all.
            For i = 0 To RecentFilesAry.Count - 1
                ary = RecentFilesAry.Item(i).Split("|")
                If i = 0 Then
                    mnuRSites1.Visible = True
                    ' The fifth field, the site name, is the only caption. Two sites with the same
                    ' name look identical in the menu.
                    mnuRSites1.Text = ary(4)
                ElseIf i = 1 Then
                    mnuRSites2.Visible = True
                    mnuRSites2.Text = ary(4)
                ElseIf i = 2 Then
                    mnuRSites3.Visible = True
                    mnuRSites3.Text = ary(4)
                ElseIf i = 3 Then
                    mnuRSites4.Visible = True
                    mnuRSites4.Text = ary(4)
                ElseIf i = 4 Then
                    mnuRSites5.Visible = True
                    mnuRSites5.Text = ary(4)
                ElseIf i = 5 Then
                    mnuRSites6.Visible = True
                    mnuRSites6.Text = ary(4)
                ElseIf i = 6 Then
                    mnuRSites7.Visible = True
                    mnuRSites7.Text = ary(4)
                ElseIf i = 7 Then
                    mnuRSites8.Visible = True
                    mnuRSites8.Text = ary(4)
                ElseIf i = 8 Then
                    mnuRSites9.Visible = True
                    mnuRSites9.Text = ary(4)
                ElseIf i = 9 Then
                    mnuRSites10.Visible = True
                    mnuRSites10.Text = ary(4)
                End If
            Next
        End If


    End Sub
    ''' <summary>
    ''' This returns the text of the first element whose tag name equals Node, or "" when there
    ''' is none. xmldoc must already be loaded before this is called.
    ''' </summary>
    Public Function GetSessionInfo(ByVal Node As String) As String
        Dim nodeList As Xml.XmlNodeList

        ' GetElementsByTagName searches every descendant in document order, and only the first
        ' match is used. Other elements with the same name are ignored.
        nodeList = xmldoc.GetElementsByTagName(Node)
        If nodeList.Count > 0 Then
            ' InnerText joins the text of all child nodes, so a nested element returns its
            ' combined text.
            Return nodeList(0).InnerText
        Else
            Return ""
        End If
    End Function

    Private Sub mnuIRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIRegister.Click
        ' Runs the same registration flow as the main Register item.
        mnuRegister_Click(sender, e)
    End Sub

    Private Sub mnuIExecute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIExecute.Click
        ' Runs the same handler as double-clicking ntfSystemInfo.
        ntfSystemInfo_DoubleClick(sender, e)
    End Sub

    Private Sub mnuISchedule_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuISchedule.Click
        ' Opens the same schedule creation as the main menu.
        mnuMakeSch_Click(sender, e)
    End Sub

    Private Sub mnuIConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIConnect.Click
        ' Starts the same connect flow as the main Connect item.
        mnuConnect_Click(sender, e)
    End Sub

    Private Sub mnuIStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIStatus.Click
        ' A new, non-modal Statusfrm is created per click, so repeated clicks open several status
        ' windows.
        Dim StatusForm As New Statusfrm
        StatusForm.StartPosition = FormStartPosition.CenterScreen
        StatusForm.StatusPan.BringToFront() 'THE DIALOG'S STATUS PANEL IS BROUGHT TO THE FRONT, OVER ITS OTHER PANELS
        StatusForm.Show() ' HERE STATUS INFORMATION FOR THE CURRENT TRANSFERRING FILE IS DISPLAYED BY USING A SEPERATE FORM THAT IS LOADED

    End Sub

    Private Sub mnuIDisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIDisconnect.Click
        ' Closechanges runs before Disconnect, while the session is still open.
        Closechanges()
        Disconnect()
    End Sub

    Private Sub mnuIHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIHelp.Click
        ' Opens the same help file and starting page as Contents.
        EaZyFTPhlp.HelpNamespace = Application.StartupPath & "\EaZy FTP.chm"
        Help.ShowHelp(Me, EaZyFTPhlp.HelpNamespace)
    End Sub

    ''' <summary>
    ''' Switches the toolbar between 40 and 53 pixels high. Checked is flipped after the height is
    ''' set, so a checked item means the taller 53-pixel layout is on.
    ''' </summary>
    Private Sub mnuToolTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToolTitle.Click
        Dim i As Integer
        If mnuToolTitle.Checked = True Then
            For i = 0 To TB.Buttons.Count - 1
                TB.Height = 40
            Next
            mnuToolTitle.Checked = False
        Else
            For i = 0 To TB.Buttons.Count - 1
                TB.Height = 53
            Next
            mnuToolTitle.Checked = True
        End If
    End Sub

    Private Sub BtnQuickConnect_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnQuickConnect.MouseHover
        ' A new ToolTip component is created and attached to the button on each hover.
        Dim btnHo As New ToolTip
        btnHo.SetToolTip(BtnQuickConnect, "Connect")
    End Sub

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        ' Opens the order page in the default browser with ProdCustId appended as the customer id,
        ' then shows the key dialog.
        System.Diagnostics.Process.Start("https://www.ftpvendor.example/products/ftp/order.php?custid=" & ProdCustId)
        Dim key As New Keyfrm
        key.PanPurchased.BringToFront()
        key.lblPurchased.Text = "Enter your EaZyFTP Registered Key that has been sent to by email"
        key.LblTitle.Text = "EaZy FTP Registered Version .... "
        ' The customer id reaches the key dialog through the panel's Tag, not through a
        ' constructor argument.
        key.PanPurchased.Tag = ProdCustId
        key.ShowDialog()
        ' The Register item is disabled only when the dialog has set its own Tag to True. Any
        ' other outcome leaves it available for another try.
        If key.Tag = True Then
            mnuRegister.Enabled = False
        End If

    End Sub


End Class
