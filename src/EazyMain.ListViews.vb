' Event handlers for the main form's local file list, server file list, transfer queue and log,
' grouped into one part of the form class. Much of it runs through shared form state: the toolbar
' drop-downs set DetailsFlg to pick the pane that the view menus change, and clicking or entering
' a pane sets CSFlg to pick the pane that the find, select, make-dir, change-dir and remove menus
' act on. Find and Find Next share StrFind and FindNextCnt. Server actions follow one order: clear
' objftp's buffer, echo the command with DisplayMessages, set the mode with ChangeMode, then call
' SendFTPCommands.
#Region "Namespaces"
Imports System.IO
Imports System.Xml
#End Region

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region " Change File Icons To Detail Style"

    ''' <summary>
    ''' Acts on the pane whose toolbar drop-down was opened last; while DetailsFlg is neither
    ''' "Client" nor "Server", the view menus change nothing.
    ''' </summary>
    Private Sub mnuLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLarge.Click
        If DetailsFlg = "Client" Then
            LVClient.View = System.Windows.Forms.View.LargeIcon
        ElseIf DetailsFlg = "Server" Then
            lvserverfiles.View = System.Windows.Forms.View.LargeIcon
        End If
    End Sub

    Private Sub ClientTlbr_ButtonDropDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ClientTlbr.ButtonDropDown
        ' The view menus (large, small, list, grid lines) read this flag to know which list to
        ' change.
        DetailsFlg = "Client"
    End Sub

    Private Sub ServerTlbr_ButtonDropDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ServerTlbr.ButtonDropDown
        DetailsFlg = "Server"
    End Sub

    Private Sub mnuSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSmall.Click
        If DetailsFlg = "Client" Then
            LVClient.View = System.Windows.Forms.View.SmallIcon
        ElseIf DetailsFlg = "Server" Then
            lvserverfiles.View = System.Windows.Forms.View.SmallIcon
        End If
    End Sub

    Private Sub mnuList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuList.Click
        If DetailsFlg = "Client" Then
            LVClient.View = System.Windows.Forms.View.List
        ElseIf DetailsFlg = "Server" Then
            lvserverfiles.View = System.Windows.Forms.View.List
        End If
    End Sub

    ''' <summary>
    ''' Grid lines only show in Details view, so the view is switched to Details along with the
    ''' flag.
    ''' </summary>
    Private Sub mnuGridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGridLines.Click
        If DetailsFlg = "Client" Then
            LVClient.View = System.Windows.Forms.View.Details
            LVClient.GridLines = True
        ElseIf DetailsFlg = "Server" Then
            lvserverfiles.View = System.Windows.Forms.View.Details
            lvserverfiles.GridLines = True
        End If
    End Sub

    ''' <summary>
    ''' Also switches to Details view, so picking "no lines" from an icon view still shows the
    ''' detail columns.
    ''' </summary>
    Private Sub mnuNoLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNoLines.Click
        If DetailsFlg = "Client" Then
            LVClient.View = System.Windows.Forms.View.Details
            LVClient.GridLines = False
        ElseIf DetailsFlg = "Server" Then
            lvserverfiles.View = System.Windows.Forms.View.Details
            lvserverfiles.GridLines = False
        End If
    End Sub

#End Region

#Region "Find Files"

    'Finds the text on local/server text
    Private Sub ClientFindText(ByVal LView As System.Windows.Forms.ListView)
        ' Searches by item-name prefix and selects the first match at or after FindNextCnt, using
        ' the list's Tag as a found ("T") or not-found ("F") flag.
        Dim iCnt As Integer
        Try
            ' An empty search string ends the call before FindNextCnt or the selection is changed.
            If StrFind = "" Then
                Exit Sub
            End If
            ' On an empty list this line throws and the Catch ends the call quietly, so no "no
            ' result" message appears.
            LView.Items(0).Selected = False
            LView.HideSelection = True
            ' Single selection while searching makes selecting a match replace the old selection
            ' rather than add to it.
            LView.MultiSelect = False

            If Not StrFind.Length = 0 Then
                ' FindNextCnt carries over between calls, so Find Next resumes just after the last
                ' match. A search that tests no item ends as one that finds nothing.
                LView.Tag = "F"
                ' For example, with items "a", "b", "ab" and StrFind "a", the first call selects
                ' index 0 and sets FindNextCnt to 1; Find Next then selects index 2 and sets it to
                ' 3.
                For iCnt = FindNextCnt To LView.Items.Count - 1
                    LView.HideSelection = False
                    ' When Frmflag is set, case is ignored, so "re" finds "ReadMe.TXT".
                    If Frmflag = True Then
                        If LView.Items(iCnt).Text.ToUpper.StartsWith(StrFind.ToUpper) = True Then
                            LView.Items(iCnt).Selected = True
                            LView.Tag = "T"
                            FindNextCnt = iCnt + 1
                            Exit For
                        Else
                            LView.Tag = "F"
                        End If

                    Else
                        If LView.Items(iCnt).Text.StartsWith(StrFind) = True Then
                            LView.Items(iCnt).Selected = True
                            LView.Tag = "T"
                            FindNextCnt = iCnt + 1
                            Exit For
                        Else
                            LView.Tag = "F"
                        End If
                    End If
                Next
                ' When nothing matched, FindNextCnt goes back to 0, so the next Find Next starts
                ' again at the top.
                If LView.Tag = "F" Then
                    MessageBox.Show("There is no search result ...", "Search Result", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    FindNextCnt = 0
                End If
            End If
            ' Multi-selection comes back for normal use once the search is done.
            LView.MultiSelect = True

        Catch
            Err.Clear()
        End Try
    End Sub

    'Finds the text in local/server  files
    Private Sub ClientFilterFiles(ByVal LView As System.Windows.Forms.ListView)
        Dim iCnt As Integer
        Try
            ' The dialog is expected to leave the filter in StrFind; an empty value means nothing
            ' is filtered.
            Dim objFilterfrm As New Filterfrm

            objFilterfrm.ShowDialog()

            If StrFind = "" Then
                Exit Sub
            Else
                iCnt = 0
                Do While iCnt <= LView.Items.Count - 1
                    ' StrFind's first character is dropped before the extension is compared, so
                    ' "*.txt" keeps items ending in ".TXT" or ".txt" and removes the rest. The
                    ' comparison is all-upper or all-lower, so a mixed-case extension such as
                    ' ".Txt" is removed.
                    If Not Path.GetExtension(LView.Items(iCnt).Text).ToUpper = StrFind.Substring(1) And Not Path.GetExtension(LView.Items(iCnt).Text).ToLower = StrFind.Substring(1) Then
                        LView.Items(iCnt).Remove()
                        ' After a removal the index steps back one (or stays at 0 at the top), so
                        ' the item that moved into the freed slot is still tested before the loop
                        ' moves on.
                        If iCnt = 0 Then
                            iCnt = 0
                        Else
                            iCnt = iCnt - 1
                        End If
                    Else
                        iCnt = iCnt + 1
                    End If
                Loop
                ' Clearing StrFind stops a later Find Next from reusing the filter pattern as its
                ' search text.
                StrFind = ""
            End If

        Catch
            Err.Clear()
        End Try
    End Sub

    'Finds the text in terminal/client/server pane
    Private Sub mnuFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFind.Click
        Dim objFindFrm As New Findfrm
        objFindFrm.ShowDialog()
        ' A new Find searches from the top; Find Next goes on after the last hit.
        FindNextCnt = 0
        ' CSFlg is set by the panes' Click and Enter handlers; when the queue or transferred pane
        ' is active, Find only resets FindNextCnt and searches nothing.
        If CSFlg = "Client" Then
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''' This function is searching for the items in the listview according to the
            ''''The entered text
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ClientFindText(LVClient)
        ElseIf CSFlg = "Server" Then
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''' This function is searching for the items in the listview according to the
            ''''The entered text
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ClientFindText(lvserverfiles)
        End If
    End Sub

    Private Sub mnuSCHMOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSCHMOD.Click
        Dim objPermissionfrm As Permissionfrm
        Dim ChangePermission As String

        Try
            objPermissionfrm = New Permissionfrm
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"
            If ConnectFlag = True Then
                ' Empties objftp's buffer before a new command, using the same 226 argument as the
                ' other server commands here.
                objftp.clearbufferdata(226)
                ' Column 3 of the selected server item holds the current permission text and seeds
                ' the dialog through FilePermission. With no item selected this throws, and the
                ' Catch hides the busy indicator.
                FilePermission = lvserverfiles.SelectedItems.Item(0).SubItems(3).Text
                If Not lvserverfiles.SelectedItems.Item(0).SubItems(3).Text = "" Then

                    objPermissionfrm.ShowDialog()
                    ' If FilePermission is empty after the dialog closes, no command is sent.
                    If Not FilePermission = "" Then
                        StrFileName = lvserverfiles.SelectedItems(0).Text
                        ' Builds a line such as "SITE CHMOD 755 index.html" plus CRLF, which is
                        ' echoed to the log and then sent with the "SITE" type.
                        ChangePermission = "SITE CHMOD " & FilePermission & " " & StrFileName & vbCrLf
                        ' The node for the current server path is dropped from the tree before the
                        ' command goes out.
                        deleteNode(TxtServerpath.Text)
                        DisplayMessages(ChangePermission, MsgType.CRes)
                        objftp.ChangeMode("isChangeFileProperties")
                        objftp.SendFTPCommands(ChangePermission, "SITE")
                    End If
                End If
            End If

            PicConGif.Visible = False
            LblTab.Text = ""

        Catch
            PicConGif.Visible = False
            LblTab.Text = ""
            Err.Clear()
        End Try

    End Sub

#End Region

#Region "Change Dir/Local Make Dir.Local Delete.Local UP"

    Private Sub ClientChangeDirectory()
        Try
            ' The dialog opens with the current local path in both its edit box and its label; a
            ' non-empty changeDir afterwards is taken as the new folder to list.
            Dim objChangeDirfrm As New ChangeDirfrm
            objChangeDirfrm.TxtChangeDir.Text = TxtClientPath.Text
            objChangeDirfrm.LblCurrentDir.Text = TxtClientPath.Text
            objChangeDirfrm.btnLog.Visible = True
            objChangeDirfrm.ShowDialog()
            If changeDir.Length <> 0 Then
                SetFileIcons(changeDir)
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub mnuCChgDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCChgDir.Click

        ClientChangeDirectory()

    End Sub

    Private Sub mnuCMakeDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMakeDir.Click
        ClientCreateDirectory()
    End Sub

    Private Sub mnuCDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCDelete.Click
        ClientDelete()
    End Sub

    Private Sub btnCUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCUP.Click
        ' A root such as "C:\" or "/" has nothing above it.
        If ClientPath.Length > Path.GetPathRoot(ClientPath).Length Then
            ' This keeps the text before the last separator. For example, "C:\Data\Logs" becomes
            ' "C:\Data", "C:\Data" becomes "C:", and "/home" becomes "".
            ClientPath = Mid(ClientPath, 1, ClientPath.TrimEnd("\"c, "/"c).LastIndexOfAny(New Char() {"\"c, "/"c}))
            ' A bare drive "C:" gets its backslash back, giving "C:\"; "" becomes "/".
            If ClientPath.Length = 2 Or ClientPath.Length = 0 Then
                ClientPath = ClientPath & Path.DirectorySeparatorChar
            End If
            ' The path box and the file list are refreshed only when the path really moved up.
            TxtClientPath.Text = ClientPath
            SetFileIcons(ClientPath)
        End If
    End Sub

#End Region

#Region "Listview Enter Event And Finding The Files Count In Client/Server/Que/Transfered Pane"

    Private Sub LVClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVClient.Click
        ' Click and Enter both set CSFlg, so keyboard focus and mouse clicks choose the active
        ' pane in the same way.
        CSFlg = "Client"
        lblTransfer.Text = "Local Files Count : " & LVClient.Items.Count
    End Sub

    Private Sub LVClient_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVClient.Enter
        CSFlg = "Client"
        lblTransfer.Text = "Local Files Count : " & LVClient.Items.Count
    End Sub

    Private Sub LVQueue_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVQueue.Enter
        CSFlg = "Queue"
        lblTransfer.Text = "Queue Files Count : " & LVQueue.Items.Count
    End Sub

    Private Sub LVTransfered_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVTransfered.Enter
        CSFlg = "Transfered"
        lblTransfer.Text = "Local Files Count : " & LVTransfered.Items.Count
    End Sub

    Private Sub lvserverfiles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvserverfiles.Click
        lblTransfer.Text = "Server Files Count : " & lvserverfiles.Items.Count
        CSFlg = "Server"
    End Sub

    Private Sub lvserverfiles_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvserverfiles.Enter
        lblTransfer.Text = "Server Files Count : " & lvserverfiles.Items.Count
        CSFlg = "Server"
    End Sub

    ''' <summary>
    ''' Resumes from FindNextCnt without opening the Find dialog, so it reuses the text from the
    ''' last Find.
    ''' </summary>
    Private Sub mnuFindNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFindNext.Click
        If CSFlg = "Client" Then
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''This function is to search for the next occurance of the text
            ''''
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ClientFindText(LVClient)
        ElseIf CSFlg = "Server" Then
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ''''This function is to search for the next occurance of the text
            ''''
            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ClientFindText(lvserverfiles)
        End If

    End Sub

    Private Sub mnuMakeDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeDir.Click
        If CSFlg = "Client" Then
            ClientCreateDirectory()
        ElseIf CSFlg = "Server" Then
            ' Server actions reuse the server menu's own handlers, passing the same sender and
            ' arguments on.
            mnuSMakedir_Click(sender, e)
        End If
    End Sub

    Private Sub mnuChangeDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeDir.Click
        If CSFlg = "Client" Then

            ClientChangeDirectory()
        ElseIf CSFlg = "Server" Then
            mnuSChangedir_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Used by the Select All menu for whichever of the local or server list is active.
    ''' </summary>
    Private Sub ClientServerSelectAll(ByVal LView As System.Windows.Forms.ListView)
        Dim iCnt As Integer
        For iCnt = 0 To LView.Items.Count - 1
            LView.Items(iCnt).Selected = True
        Next
    End Sub

    ''' <summary>
    ''' Flips each item's selection, so an empty selection becomes a full one and the reverse.
    ''' </summary>
    Private Sub ClientServerInvertSelection(ByVal LView As System.Windows.Forms.ListView)
        Dim iCnt As Integer
        For iCnt = 0 To LView.Items.Count - 1
            If LView.Items(iCnt).Selected = True Then
                LView.Items(iCnt).Selected = False
            Else
                LView.Items(iCnt).Selected = True
            End If
        Next
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        If CSFlg = "Client" Then
            ClientServerSelectAll(LVClient)
        ElseIf CSFlg = "Server" Then
            ClientServerSelectAll(lvserverfiles)
        End If
    End Sub

    Private Sub mnuInverSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInverSelection.Click
        If CSFlg = "Client" Then
            ClientServerInvertSelection(LVClient)
        ElseIf CSFlg = "Server" Then
            ClientServerInvertSelection(lvserverfiles)
        End If
    End Sub

    Private Sub btnSUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSUP.Click

        Dim UpperCmnd As String

        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"

        If ConnectFlag = True Then

            ' The keep-alive timer is stopped so that it sends nothing while the directory change
            ' is pending.
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)

            ' CDUP asks the server for the parent folder; it is sent with the "CWD" type so the
            ' reply is handled like a folder change.
            UpperCmnd = "CDUP" & vbCrLf
            DisplayMessages(UpperCmnd, MsgType.CRes)

            objftp.ChangeMode("isSetCurrentDirectory")

            ' The Up button stays disabled here; this method never turns it back on.
            btnSUP.Enabled = False
            objftp.SendFTPCommands(UpperCmnd, "CWD")
        End If
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub

    Private Sub mnuConnectURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConnectURL.Click
        Try

            ' Any open connection is ended before the URL prompt is shown.
            Closechanges()
            Disconnect()
            Dim objMakeDirfrm As New MakeDirfrm
            ' The make-directory dialog is reused as a URL prompt by relabelling it.
            objMakeDirfrm.lblDirectoryName.Text = "URL Name :"
            objMakeDirfrm.LblTitle.Text = "Paste URL"
            objMakeDirfrm.ShowDialog()
            If Not strServerAddress = "" Then
                ' The connection always uses port 21 in normal mode, whatever the pasted URL
                ' holds.
                intPort = 21
                mnuConnectURL.Checked = True

                ConnectMode = "Normal"
                ftpconnect()
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

#End Region

#Region " Disables/Enables Server Menus When Server Responding "

    ''' <summary>
    ''' Loops over the top-level items of ServerMenu only; sub-items keep their own Enabled state.
    ''' </summary>
    Private Sub DisableServerMenu()
        Dim iCnt As Integer

        For iCnt = 0 To ServerMenu.MenuItems.Count - 1
            ServerMenu.MenuItems.Item(iCnt).Enabled = False
        Next
    End Sub

    Private Sub EnableServerMenu()
        Dim iCnt As Integer

        For iCnt = 0 To ServerMenu.MenuItems.Count - 1
            ServerMenu.MenuItems.Item(iCnt).Enabled = True
        Next
    End Sub

#End Region

#Region " LblLogQue Click -Transfer/Queue/Server Response "

    Private Sub LblLogQue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblLogQue.Click

        ' Tag "False" on the transferred list marks it as not shown.
        LVTransfered.Tag = "False"
        AssignTabColor()
        LblLogQue.BackColor = Color.Gainsboro
        LblLogQue.ForeColor = Color.Black
        LVTransfered.SendToBack()
        LVQueue.SendToBack()
        rtbMessages.SendToBack()
        SpltLogQue.Visible = True

        ' Docking is cleared before sizing so that the 390 by 300 size takes effect; when docked
        ' right, the queue keeps the 390 width.
        LVQueue.Dock = DockStyle.None
        rtbMessages.Dock = DockStyle.None
        LVTransfered.Dock = DockStyle.None
        LVQueue.Size = New System.Drawing.Size(390, 300)
        rtbMessages.Size = New System.Drawing.Size(390, 300)
        LVTransfered.Size = New System.Drawing.Size(390, 300)
        LVQueue.Dock = DockStyle.Right
        rtbMessages.Dock = DockStyle.Fill
        LVTransfered.Dock = DockStyle.Fill
        ' WinForms docks controls in back-to-front order, so the z-order calls set which control
        ' takes the right edge and which fills the rest. rtbMessages is brought to front so the
        ' log shows over the transferred list that shares the Fill area.
        LVTransfered.SendToBack()
        rtbMessages.BringToFront()

    End Sub

    Private Sub mnutransferque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnutransferque.Click
        Dim stClientTmphldr As String
        Dim iRemCnt As Integer

        Try
            KeepaliveTimer.Enabled = False
            ' The queue is sorted before trimming, so the rows that stay are the first
            ' QueueFilesCount after sorting.
            SortQueue()

            iRemCnt = QueueFilesCount
            ' SaveFlag is true only around schedulingprocess and false again before the folder
            ' transfers start.
            SaveFlag = True
            Dim iCnt As Integer
            ' Always removes the row at index iRemCnt, once for each row past it, which deletes
            ' every row from iRemCnt to the end. For example, 5 rows with iRemCnt 3 removes rows 3
            ' and 4.
            For iCnt = LVQueue.Items.Count - 1 To iRemCnt Step -1
                LVQueue.Items(iRemCnt).Remove()
            Next

            schedulingprocess()

            ' The local and server paths are saved before the folder transfers and restored after
            ' them, because the transfers may change the current folders.
            stClientTmphldr = TxtClientPath.Text

            SaveFlag = False

            optFlag = True

            DownloadFolders()

            SetFileIcons(stClientTmphldr)
            optFlag = True
            Dim stServerTmpHldr As String

            stServerTmpHldr = TxtServerpath.Text
            FolderUpload()

            ChangeDirectory(stServerTmpHldr)

            ' The folder lists are emptied so the next transfer starts without entries from this
            ' one.
            UploadFldAryLSt.Clear()
            upFolderLst.Clear()
            DownFolderLst.Clear()
            lblstatus.Text = ""
            AllFlag = False
        Catch

            Err.Clear()
        End Try

    End Sub

    Private Sub mnuRemoveallque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveallque.Click
        ' The default button is No, so pressing Enter keeps the items.
        If MessageBox.Show("Do you want to clear the queue items", "EaZyFTP Messages", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        Else
            ' Only the queue and transferred panes are cleared; when another pane is active, a Yes
            ' does nothing.
            If CSFlg = "Queue" Then
                LVQueue.Items.Clear()
            ElseIf CSFlg = "Transfered" Then
                LVTransfered.Items.Clear()
            End If
        End If
    End Sub

    Private Sub mnuremoveque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuremoveque.Click
        Dim iCnt As Integer
        Try
            If CSFlg = "Queue" Then

                Dim iRemCnt As Integer

                ' iCnt is never assigned and stays 0, so each pass removes the first selected
                ' item, once per item that was selected at the start.
                For iRemCnt = LVQueue.SelectedItems.Count - 1 To iCnt Step -1
                    LVQueue.SelectedItems(iCnt).Remove()

                Next
            ElseIf CSFlg = "Transfered" Then

                Dim iTrfCnt As Integer
                For iTrfCnt = LVTransfered.SelectedItems.Count - 1 To iCnt Step -1
                    LVTransfered.SelectedItems(iCnt).Remove()

                Next
            End If
        Catch

            Err.Clear()
        End Try
    End Sub

#End Region

#Region " Open files without saving to disk "

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' This function is to view file from the server on a double click event
    ''' on the server pane when view option has been checked .
    ''' </summary>
    Private Sub lvserverfiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvserverfiles.DoubleClick

        Dim DblClickCmnd As String
        Try

            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"
            ' An item whose image index is 9 is entered with CWD; other items are handled by the
            ' double-click action in DblClick.
            If lvserverfiles.SelectedItems.Item(0).ImageIndex = 9 Then
                If ConnectFlag = True Then

                    KeepaliveTimer.Enabled = False

                    objftp.clearbufferdata(226)

                    ' The item's text is sent as the folder name, for example "CWD public" plus
                    ' CRLF.
                    DblClickCmnd = "CWD " & lvserverfiles.SelectedItems.Item(0).Text & vbCrLf
                    DisplayMessages(DblClickCmnd, MsgType.CRes)
                    objftp.ChangeMode("isSetCurrentDirectory")

                    objftp.SendFTPCommands(DblClickCmnd, "CWD")
                End If
            Else

                ' DblClick picks the action: "T" transfers, "E" executes and "V" views; any other
                ' value does nothing.
                Select Case DblClick
                    Case "T"

                        mnuDownload_Click(sender, e)

                    Case "E"

                        mnuSExecute_Click(sender, e)

                    Case "V"

                        mnuSView_Click(sender, e)

                End Select
            End If
            PicConGif.Visible = False
            LblTab.Text = ""
        Catch
            PicConGif.Visible = False
            LblTab.Text = ""
            Err.Clear()
        End Try
    End Sub

    Private Sub mnuToolBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolBar.Click

        ' Toggles the toolbar so its visibility always matches the menu check mark.
        If mnuToolBar.Checked = True Then

            mnuToolBar.Checked = False
            TB.Visible = False
        Else
            mnuToolBar.Checked = True
            TB.Visible = True
        End If
    End Sub

#End Region

#Region " Create Download Directory "

    Private Sub downloadCreateDirectory(ByVal path As String)
        ' Creates the folder and any missing parents; an existing folder is left as it is.
        Directory.CreateDirectory(path)

    End Sub

#End Region

#Region " Local Double click "
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' This function is to view files in the client pane while a double
    ''' clicking event is raised on the clientpane
    ''' </summary>
    Private Sub LVClient_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVClient.DoubleClick
        ' The current folder is kept so that ClientPath can be restored when the double-clicked
        ' item turns out to be a file.
        Dim folder As String = ClientPath
        Try
            ' A root such as "C:\" already ends in a separator, so the name is added directly;
            ' "C:\Data" plus "a.txt" becomes "C:\Data\a.txt".
            If ClientPath.EndsWith("\") = True Then
                ClientPath = ClientPath & LVClient.SelectedItems(0).Text
            Else
                ClientPath = ClientPath & "\" & LVClient.SelectedItems(0).Text
            End If
            If System.IO.Directory.Exists(ClientPath) = True Then
                SetFileIcons(ClientPath)
                ' The tree is expanded to follow the new folder, and the method returns before any
                ' file action.
                ExpandClientNodes(ClientTV.Nodes)
                Exit Sub
            End If
            ' A file leaves ClientPath on its folder.
            ClientPath = folder

            Select Case DblClick
                Case "T"
                    ' A transfer double-click uploads only while connected; otherwise nothing
                    ' happens.
                    If ConnectFlag = True Then
                        mnuUpload_Click(sender, e)
                    Else
                        Exit Sub
                    End If
                Case "E"
                    ExecuteClientFile("E")
                Case "V"
                    ExecuteClientFile("V")

            End Select
        Catch
            ' Unlike the other handlers, a failure here is shown to the user instead of being
            ' cleared.
            MessageBox.Show(Err.Description)
        End Try
    End Sub

#End Region

#Region " Save Quick connect Entry To Xml "

    Private Sub SaveQuickInfo(ByVal Node As String, ByVal pos As Integer)
        Dim iCnt As Integer
        Dim StrTmp As String
        Dim ObjXmlDoc As XmlDocument
        Dim Groupnode As Xml.XmlElement

        Try
            ObjXmlDoc = New Xml.XmlDocument
            ObjXmlDoc.XmlResolver = Nothing
            ObjXmlDoc.Load(Application.StartupPath & "\Sessions.xml")

            ' Walks the element children of the root's pos-th child and clears the first one named
            ' Node.
            For Each Groupnode In ObjXmlDoc.DocumentElement.ChildNodes.Item(pos)

                If Groupnode.Name = Node Then
                    Groupnode.RemoveAll()
                    Exit For

                End If
            Next

            ' The quick-connect entries are joined with "|"; for example, two entries "a" and "b"
            ' give "a|b".
            For iCnt = 0 To QuickCntAryLst.Count - 1
                If iCnt = 0 Then
                    StrTmp = QuickCntAryLst.Item(iCnt) 'stores the userinfo
                Else
                    StrTmp = StrTmp & "|" & QuickCntAryLst.Item(iCnt) 'stores the userinfo
                End If
            Next
            ' The text is written and the file saved only when an element named Node was found;
            ' otherwise Sessions.xml is left unchanged.
            If Groupnode.Name <> Node Then Exit Sub
            Groupnode.InnerText = StrTmp
            ObjXmlDoc.Save(Application.StartupPath & "\Sessions.xml")

        Catch
            Err.Clear()
        End Try
    End Sub

    'Sets the representation for login details
    Private Sub CmbHostAddress_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbHostAddress.SelectedIndexChanged
        Dim iIndex As Integer
        Dim strTmp As String
        Dim strItems As Array
        Try

            iIndex = CmbHostAddress.SelectedIndex
            ' Each entry has the form "host,port,user,password", and the combo box index matches
            ' the list index.
            strTmp = QuickCntAryLst.Item(iIndex)
            ' The password is the rest of the entry, commas and all.
            strItems = strTmp.Split(New Char() {","c}, 4)
            TxtUser.Text = strItems(2)
            TxtPwd.Text = strItems(3)
            TxtPort.Text = strItems(1)
        Catch
            ' Any failure resets the list to one anonymous entry on port 21 with an empty host,
            ' and adds a blank combo item to match it.
            QuickCntAryLst.Clear()
            QuickCntAryLst.Add(",21,Anonymous,some@somewhere.com")
            CmbHostAddress.Items.Add("")
        End Try
    End Sub

#End Region

#Region " Shortcut For Log windows "

    Private Sub mnuClearLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearLog.Click
        rtbMessages.Clear()
    End Sub

    Private Sub mnuSaveLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLog.Click
        ' Saving the log reuses the log menu's Save handler.
        mnuLSave_Click(sender, e)
    End Sub

    Private Sub mnuCopyLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyLog.Click
        ' Copies only the text currently selected in the log to the clipboard.
        rtbMessages.Copy()
    End Sub

#End Region

#Region " Tools Options "
    Private Sub mnuOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOption.Click
        Dim sessionstr As String

        Dim objSessionForm As New Sessionfrm
        objSessionForm.ShowDialog()
        ' The dialog writes Sessions.xml through its own document; this window reads it anew.
        xmldoc.Load(Application.StartupPath + "\Sessions.xml")

        ' Passes two groups of four comma-joined values, separated by "|", in the order A, R, G,
        ' B.
        Titlecolor(TBCclrA & "," & TBCclrR & "," & TBCclrG & "," & TBCclrB & "|" & TFCclrA & "," & TFCclrR & "," & TFCclrG & "," & TFCclrB)
        ' Each string collected in SessionArylst is applied, and the list is cleared afterwards so
        ' the next Options visit applies only new entries.
        For Each sessionstr In SessionArylst
            Settingchanges(sessionstr)
        Next

        SessionArylst.Clear()
    End Sub

#End Region
End Class
