' Runs the server-side commands of the FTP main form (execute, make, rename, delete and move
' entries, change directory, refresh), plus scheduled queue groups, the transfer progress bar and
' a few local file and log helpers. Each server command follows one pattern: show the busy
' spinner, turn off KeepaliveTimer, call objftp.clearbufferdata, echo the command line to the log
' through DisplayMessages, switch objftp to a named mode and pass the command to SendFTPCommands.
' Dialogs hand their results back through shared fields such as strMakedir and changeDir, which
' callers read and then reset. Recursive delete and move keep their work in the shared
' MoveFileArylist, DeleteFolderAryLst and deleteSelectedAryLst lists.
Imports System.IO
Imports System.Xml
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
#End Region

#Region "Controls"
#End Region

#Region "MENU's"

#Region "LocalMenu"

#End Region

#End Region

#Region "Delete Event's"
    Private Sub mnuSExecute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSExecute.Click
        If lvserverfiles.SelectedItems.Count = 0 Then Exit Sub
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        If ConnectFlag = True Then
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)
            Dim dotIndex As Integer
            Dim strExtension As String
            Dim MessageCommand As String
            StrFileName = lvserverfiles.SelectedItems(0).Text
            ' With no dot, LastIndexOf gives -1, so Substring(0) takes the whole name; "README"
            ' becomes "readme" and gets TYPE A.
            dotIndex = StrFileName.LastIndexOf(".")
            strExtension = StrFileName.Substring(dotIndex + 1).ToLower
            ' Only these five extensions get binary mode; "Photo.JPG" is lowercased to "jpg" and
            ' sends TYPE I, anything else sends TYPE A.
            If strExtension = "jpg" Or strExtension = "gif" Or strExtension = "ico" Or strExtension = "bmp" Or strExtension = "zip" Then
                MessageCommand = "TYPE I" & vbCrLf
            Else
                MessageCommand = "TYPE A" & vbCrLf
            End If
            DisplayMessages(MessageCommand, MsgType.CRes)
            fileMode = "Execute"
            ' The file name is kept in StrFileName and fileMode is set to "Execute" before the
            ' TYPE command goes out in "isViewFile" mode.
            objftp.ChangeMode("isViewFile")
            objftp.SendFTPCommands(MessageCommand, "TYPE")
        End If
        ' The spinner is hidden as soon as the command has been handed to objftp, whether or not a
        ' reply has come back.
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub

    Private Sub schTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles schTimer.Tick
        Try
            ' Each child of the root element in SchTimer.xml is a group entry whose first child
            ' node holds its due time. Entries are compared to the current time down to the
            ' minute, and every match adds its element name to Queuearylist and to a "-" joined
            ' group name.
            System.Windows.Forms.Application.DoEvents()
            Dim elem As XmlElement
            Dim xmlDoc As New XmlDocument
            Dim GroupName As String
            If EnableSchedule = "ON" Then
                xmlDoc.Load(Application.StartupPath & "\SchTimer.xml")
                For Each elem In xmlDoc.DocumentElement
                    ' Both sides are formatted the same way, so seconds are ignored; an entry due
                    ' "06/01/2024 09:30 AM" matches on any tick during that minute.
                    If Format(CDate(elem.ChildNodes.Item(0).Value), "MM/dd/yyyy HH:mm tt") = Format(Now, "MM/dd/yyyy HH:mm tt") Then
                        Queuearylist.Add(elem.Name)
                        ' GroupName starts as Nothing, which VB treats as equal to "", so the
                        ' first match starts the name; matches "Daily" then "Backup" give
                        ' "Daily-Backup".
                        If GroupName = "" Then
                            GroupName = elem.Name
                        Else
                            GroupName = GroupName & "-" & elem.Name
                        End If
                    End If
                Next
                ' An empty queue takes the scheduled groups at once. A busy queue asks the user
                ' through Statusfrm, which leaves its choice in SchFlag.
                If LVQueue.Items.Count = 0 And Queuearylist.Count > 0 Then
                    QueueGrps.Add(GroupName)
                    DisplayQueuedFiles()
                ElseIf LVQueue.Items.Count > 0 And Queuearylist.Count > 0 Then
                    SchFlag = ""
                    Dim SchSel As New Statusfrm
                    SchSel.SchedulePan.BringToFront()
                    SchSel.lblGroupName.AutoSize = True
                    SchSel.lblGroupName.Text = Queuearylist.Count & " Group have been scheduled, do you want to Append to queue, Replace the queue, Or skip Schedule"
                    SchSel.ShowDialog()
                    ' "R" clears the queue view before adding the group, "A" adds the group to
                    ' QueueGrps without redisplaying, and "C" discards the matched names. Any
                    ' other value leaves Queuearylist as it is.
                    If SchFlag = "R" Then
                        LVQueue.Items.Clear()
                        QueueGrps.Add(GroupName)
                        DisplayQueuedFiles()
                    ElseIf SchFlag = "A" Then
                        QueueGrps.Add(GroupName)
                    ElseIf SchFlag = "C" Then
                        Queuearylist.Clear()
                    End If
                    SchFlag = ""
                End If
            Else
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub mnuSMakedir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSMakedir.Click
        If ConnectFlag = True Then
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)
            Dim Foldername As String
            Dim MakeDirDlg As New MakeDirfrm
            MakeDirDlg.LblTitle.Text = "Directory Specification"
            ' MakeDirfrm returns the typed name in strMakedir. It is copied and then reset so that
            ' a later dialog does not see a stale value.
            MakeDirDlg.ShowDialog()
            Foldername = strMakedir
            strMakedir = ""
            deleteNode(TxtServerpath.Text)
            ' A blank or whitespace-only name sends nothing.
            If Foldername.Trim.Length > 0 Then
                CreateDirectory(Foldername)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sends MKD for the given name in "isCreateDirectory" mode. Nothing is sent when ConnectFlag
    ''' is off, though the spinner still flashes.
    ''' </summary>
    Public Sub CreateDirectory(ByVal strDirName As String)
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        If ConnectFlag = True Then
            objftp.clearbufferdata(226)
            Dim mkDir As String
            mkDir = "MKD " & strDirName & vbCrLf
            DisplayMessages(mkDir, MsgType.CRes)
            objftp.ChangeMode("isCreateDirectory")
            objftp.SendFTPCommands(mkDir, "MKD")
        End If
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub
    ''' <summary>
    ''' Sends RMD in "isRemoveDirectory" mode. mnuSDelete calls it once for each folder it removes,
    ''' deepest first.
    ''' </summary>
    Public Sub RemoveDirectory(ByVal strDirName As String)
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        Dim rmdCmd As String
        rmdCmd = "RMD " & strDirName & vbCrLf
        deleteNode(TxtServerpath.Text)
        DisplayMessages(rmdCmd, MsgType.CRes)
        objftp.ChangeMode("isRemoveDirectory")
        objftp.SendFTPCommands(rmdCmd, "RMD")
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub
    Private Sub mnuSRename_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSRename.Click
        Try
            If lvserverfiles.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"
            If ConnectFlag = True Then
                KeepaliveTimer.Enabled = False
                objftp.clearbufferdata(226)
                ' The current name is stored in strOldFileName and also prefilled in the dialog,
                ' so the user edits it rather than retyping it.
                strOldFileName = lvserverfiles.SelectedItems(0).Text
                Dim RenameFileDlg As New MakeDirfrm
                RenameFileDlg.lblDirectoryName.Text = "Rename to :"
                RenameFileDlg.TxtFolder.Text = strOldFileName
                If lvserverfiles.SelectedItems(0).ImageIndex = 8 Then
                    RenameFileDlg.LblTitle.Text = "Rename Specification"
                Else
                    RenameFileDlg.LblTitle.Text = "Rename Specification"
                End If
                RenameFileDlg.ShowDialog()
                ' An empty strMakedir after the dialog means no new name was given; the spinner is
                ' cleared and nothing is sent.
                If strMakedir.Length = 0 Then
                    PicConGif.Visible = False
                    LblTab.Text = ""
                    Exit Sub
                End If
                strNewFileName = strMakedir
                strMakedir = ""
                If strNewFileName.Length > 0 Then
                    RenameFile()
                Else
                    MessageBox.Show("FileName not specified", "EaZyFtp Messages", _
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    PicConGif.Visible = False
                    LblTab.Text = ""
                    Exit Sub
                End If
            End If
            PicConGif.Visible = False
            LblTab.Text = ""
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Sends only the RNFR command naming strOldFileName, in "isRenameFile" mode. The new name
    ''' stays in strNewFileName, which the caller must set beforehand.
    ''' </summary>
    Public Sub RenameFile()
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        Dim strRen As String
        strRen = "RNFR " & strOldFileName & vbCrLf
        deleteNode(TxtServerpath.Text)
        DisplayMessages(strRen, MsgType.CRes)
        objftp.ChangeMode("isRenameFile")
        objftp.SendFTPCommands(strRen, "RNFR")
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub
    Private Sub mnuSDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSDelete.Click
        Try
            If MessageBox.Show("Do you want to delete...", "Delete Confirmation...", MessageBoxButtons.YesNo, _
               MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Dim DelFolder As Integer
            Dim folname As String
            Dim k As Integer
            ' Entries drawn with image 9 are treated as folders and handled recursively. Other
            ' entries go into MoveFileArylist for DELE.
            DeleteFlag = True
            If ConnectFlag = True Then
                KeepaliveTimer.Enabled = False
                objftp.clearbufferdata(226)
                ' Clearing the list first stops names left over from a move or an earlier delete
                ' from being deleted.
                MoveFileArylist.Clear()
                For k = 0 To lvserverfiles.SelectedItems.Count - 1
                    If lvserverfiles.SelectedItems(k).ImageIndex = 9 Then
                        deleteSelectedAryLst.Add(lvserverfiles.SelectedItems(k).Text)
                    Else
                        MoveFileArylist.Add(lvserverfiles.SelectedItems(k).Text)
                    End If
                Next
                If MoveFileArylist.Count > 0 Then
                    ' DeleteFile sends DELE only for the first name in the list.
                    DeleteFile()
                End If
            End If
            curPath = TxtServerpath.Text
            For Each folname In deleteSelectedAryLst
                ' Each selected folder is entered with a relative CWD, and DeletingFolders gathers
                ' its subfolders into DeleteFolderAryLst.
                ChangeDirectory(folname)
                DeletingFolders()
            Next
            ' Subfolders are appended to DeleteFolderAryLst as they are found, so children come
            ' after their parents. Removing from the end therefore empties the deepest first: with
            ' a/b/c, c is removed, then b, and a comes last in the next loop.
            For DelFolder = DeleteFolderAryLst.Count - 1 To 0 Step -1
                RemoveDirectory(DeleteFolderAryLst(DelFolder))
            Next
            For Each folname In deleteSelectedAryLst
                RemoveDirectory(folname)
            Next
            deleteSelectedAryLst.Clear()
            DeleteFolderAryLst.Clear()
        Catch
            deleteSelectedAryLst.Clear()
            DeleteFolderAryLst.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Walks the tree below the current server directory using the list view's contents. It assumes
    ''' lvserverfiles and TxtServerpath already show each directory just entered.
    ''' </summary>
    Private Sub DeletingFolders()
        FolderDeletingProcess()
        Dim DelFolderMove As String
        Dim FolderIndex As Integer
        ' Count is read again on every pass, so folders added by FolderDeletingProcess inside the
        ' loop are also visited, giving a breadth-first walk.
        Do While FolderIndex <= DeleteFolderAryLst.Count - 1
            DelFolderMove = DeleteFolderAryLst.Item(FolderIndex)
            DelFolderMove = DelFolderMove.Substring(curPath.Length + 1)
            DelFolderMove = DelFolderMove.Replace("/", "\")
            ChangeDirectory(DeleteFolderAryLst.Item(FolderIndex))
            FolderDeletingProcess()
            FolderIndex += 1
        Loop
        ' Returns to the directory saved in curPath so the next selected folder is resolved from
        ' the same place.
        ChangeDirectory(curPath)
    End Sub
    Private Sub FolderDeletingProcess()
        Dim rmnm As Integer

        For rmnm = 0 To lvserverfiles.Items.Count - 1
            If lvserverfiles.Items.Item(rmnm).ImageIndex = 9 Then
                ' Full paths are built as TxtServerpath + "/" + name; the Contains check keeps a
                ' folder from being queued twice when a listing is read again.
                If Not DeleteFolderAryLst.Contains(TxtServerpath.Text & "/" & lvserverfiles.Items.Item(rmnm).Text) Then
                    DeleteFolderAryLst.Add(TxtServerpath.Text & "/" & lvserverfiles.Items.Item(rmnm).Text)
                Else
                End If
            Else
                MoveFileArylist.Add(lvserverfiles.Items.Item(rmnm).Text)
            End If
        Next
        If MoveFileArylist.Count > 0 Then
            DeleteFile()
        End If
    End Sub
    ''' <summary>
    ''' Precondition: MoveFileArylist must not be empty, because Item(0) throws otherwise. Every
    ''' caller checks Count first.
    ''' </summary>
    Public Sub DeleteFile()
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        Dim Delcmd As String
        Dim RemoveFile As String = CStr(MoveFileArylist.Item(0))
        Delcmd = "DELE " & RemoveFile & vbCrLf
        DisplayMessages(Delcmd, MsgType.CRes)
        objftp.ChangeMode("isDeleteFile")
        objftp.SendFTPCommands(Delcmd, "DELE")
        PicConGif.Visible = False
        LblTab.Text = ""

    End Sub
    Private Sub mnuSMove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSMove.Click
        If ConnectFlag = True Then
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)
            Dim ItemIndex As Integer
            ' The list is shared with Delete and may still hold a move that failed.
            MoveFileArylist.Clear()
            For ItemIndex = 0 To lvserverfiles.SelectedItems.Count - 1
                MoveFileArylist.Add(lvserverfiles.SelectedItems(ItemIndex).Text)
            Next
            ' ChangeDirfrm is reused with Source and Destination labels. It returns the chosen
            ' destination in changeDir, which is then reset.
            With New ChangeDirfrm
                With .LblTitle
                    .Text = "Move Directory"
                End With

                With .Label1
                    .Text = "Source"
                End With
                With .Label2
                    .Text = "Destination"
                End With
                .LblCurrentDir.Text = strRemoteFile
                .btnLog.Visible = False
                .ShowDialog()
            End With
            moveFolderto = changeDir
            changeDir = ""
            ' An empty destination counts as a cancel, so the selected names are dropped.
            If moveFolderto.Length = 0 Then
                MoveFileArylist.Clear()
                moveFolderto = ""
            Else
                MoveFiles()
            End If
            ' The server view is refreshed after every attempt, whether the move was cancelled or
            ' sent.
            RefreshServer()
        End If
    End Sub
    ''' <summary>True while the RNFR that MoveFiles sends for the destination is unanswered.</summary>
    Private MoveProbe As Boolean

    Public Sub MoveFiles()
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        ' Only the first queued name is handled here and is kept in movefile. The RNFR names the
        ' destination path joined with that file name.
        movefile = CStr(MoveFileArylist.Item(0))
        Dim cmd As String
        cmd = "RNFR " & moveFolderto & "/" & movefile & vbCrLf
        MoveProbe = True
        DisplayMessages(cmd, MsgType.CRes)
        objftp.ChangeMode("isMoveFolder")
        objftp.SendFTPCommands(cmd, "RNFR")
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub

    Private Sub mnuSRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSRefresh.Click
        RefreshServer()
    End Sub
    ''' <summary>
    ''' Asks the server for its working directory (PWD) in "isConnect" mode after removing the
    ''' current path's node through deleteNode. Any exception is swallowed, and the spinner stays
    ''' visible if the failure comes before it is hidden.
    ''' </summary>
    Public Sub RefreshServer()
        Try
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"
            If ConnectFlag = True Then
                KeepaliveTimer.Enabled = False
                objftp.clearbufferdata(226)
                Dim cmd As String
                cmd = "PWD" & vbCrLf
                deleteNode(TxtServerpath.Text)
                DisplayMessages(cmd, MsgType.CRes)
                objftp.ChangeMode("isConnect")
                objftp.SendFTPCommands(cmd, "PWD")
            End If
            PicConGif.Visible = False
            LblTab.Text = ""
        Catch
            Err.Clear()
        End Try

    End Sub

    Private Sub mnuSChangedir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSChangedir.Click
        If ConnectFlag = True Then
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)
            Dim NewDir As String
            Dim cmd As String
            With New ChangeDirfrm
                .LblCurrentDir.Text = strRemoteFile
                .btnLog.Visible = False
                .ShowDialog()
            End With
            NewDir = changeDir
            changeDir = ""
            ' An empty changeDir means the dialog was closed without a path, so no CWD is sent.
            If NewDir <> "" Then
                cmd = "CWD " & NewDir & vbCrLf
                DisplayMessages(cmd, MsgType.CRes)
                objftp.ChangeMode("isSetCurrentDirectory")
                objftp.SendFTPCommands(cmd, "CWD")
            End If
        End If
        PicConGif.Visible = False
        LblTab.Text = ""

    End Sub
    ''' <summary>
    ''' Shared by the recursive delete; strchange can be relative (a selected folder name) or a full
    ''' path taken from DeleteFolderAryLst.
    ''' </summary>
    Private Sub ChangeDirectory(ByVal strchange As String)
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        If ConnectFlag = True Then
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)
            Dim cmd As String
            cmd = "CWD " & strchange & vbCrLf
            DisplayMessages(cmd, MsgType.CRes)
            objftp.ChangeMode("isSetCurrentDirectory")
            objftp.SendFTPCommands(cmd, "CWD")
        End If
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub
#End Region

#Region "Group's Delete Event"
    Private Sub mnuDelGrp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelGrp.Click
        Dim delGroup As New Groupfrm
        ' grpmode is set before ShowDialog, so it already holds "DELETE" while the modal Groupfrm
        ' runs.
        grpmode = "DELETE"
        delGroup.ShowDialog()
    End Sub
#End Region

#Region "Progress Bar's Event"
    Private Sub objftp_DataTransfer(ByVal bytestransfer As Long, ByVal status As String) Handles objftp.DataTransfer
        Try
            PBar.Max = 100
            ' The percent comes from Double division rounded by CLng, so 512 of 2048 bytes gives
            ' 25. When lngtotalBytes is 0 the division yields Infinity or NaN, CLng throws, and
            ' the Catch resets the bar and both counters.
            PBar.Value = CLng((bytestransfer / lngtotalBytes) * 100)
            ' Reaching 100 puts the bar back to 0 for the next transfer; the next line still
            ' records bytestransfer.
            If PBar.Value = 100 Then
                PBar.Value = 0
                bytesReceived = 0
                lblTransfer.Text = ""
            End If
            bytesReceived = bytestransfer
        Catch
            PBar.Value = 100
            PBar.Value = 0
            lngtotalBytes = 0
            bytesReceived = 0

        End Try
        ' The labels are updated after either branch, so a failed calculation still shows zeroed
        ' values.
        lblTransfer.Text = "Trans : " & bytesReceived & " | " & "Max : " & lngtotalBytes
        LblPercent.Text = PBar.Value & "%"
        System.Windows.Forms.Application.DoEvents()
    End Sub
    Public Sub MovetoTransfered(ByVal transtype As String)
        Dim item As ListViewItem
        ' Uploads ("STOR") use icon 7 and record strRemoteFile. Every other type uses icon 6 and
        ' the local SavePath. Each row holds the size, path and finish time.
        If transtype = "STOR" Then
            item = LVTransfered.Items.Add(StrFileName, 7)
            item.SubItems.Add(CStr(lngtotalBytes))
            item.SubItems.Add(strRemoteFile)
            item.SubItems.Add(CStr(Now))
        Else
            item = LVTransfered.Items.Add(StrFileName, 6)
            item.SubItems.Add(CStr(lngtotalBytes))
            item.SubItems.Add(SavePath)
            item.SubItems.Add(CStr(Now))
        End If
        If TransferSoundFlag = "ON" Then
            If TransferSound <> "" Then
                WinPlayer.FileName = TransferSound
                WinPlayer.Play()
            End If
        End If
        ' lngtotalBytes is zeroed only after its value has been copied into the row.
        lngtotalBytes = 0
    End Sub
#End Region

#Region "Check Exten"
    ''' <summary>
    ''' Each AutoRenameArylist entry has the form "from-to". The first entry whose "from" equals ext
    ''' gives its "to" part: with "htm-html", "htm" returns "html". With no match or an empty list,
    ''' ext comes back unchanged.
    ''' </summary>
    Public Function CheckExtension(ByVal ext As String)
        Dim field As Array
        Dim Checkext As Boolean
        Dim d As String
        For Each d In AutoRenameArylist
            field = d.Split("-")
            If field(0) = ext Then
                Checkext = True
                Exit For
            Else
                Checkext = False
            End If
        Next
        If Checkext = True Then
            Return field(1)
        Else
            Return ext
        End If
    End Function
#End Region

#Region "Quick Connect Info"
    Private Sub QuickConnectInfo(ByVal sessiondetails As String)
        If sessiondetails <> "" Then
            Dim QuickArray As Array
            ' Session details are stored as "host|port|user|password", and the fields are copied
            ' in that order into the connect boxes.
            QuickArray = sessiondetails.Split("|")
            CmbHostAddress.Text = QuickArray(0)
            TxtPort.Text = QuickArray(1)
            TxtUser.Text = QuickArray(2)
            TxtPwd.Text = QuickArray(3)
        End If
    End Sub
#End Region

#Region "Menu Commands"

#Region "Log Clear"
    Private Sub mnuLClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLClear.Click
        rtbMessages.Clear()
    End Sub
#End Region

#Region "Log Copy"
    Private Sub mnuLCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLCopy.Click
        rtbMessages.Copy()
    End Sub
#End Region

#Region "Log Save"
    Private Sub mnuLSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLSave.Click
        Try
            Dim leng As Integer
            Dim logsetting As String = GetSessionInfo("Log")
            If logsetting.Length = 0 Then
                Exit Sub
            End If
            ' The log setting holds a folder before its last "|". With no "|", LastIndexOf is -1,
            ' Substring throws, and the Catch ends the save.
            leng = logsetting.LastIndexOf("|")
            Dim SaveFilePath As String = logsetting.Substring(0, leng)
            If SaveFilePath <> "" Then
                ' One file per server per day, named from the server address and a dd-MM-yy date;
                ' saving again the same day writes over that file.
                SaveFilePath = SaveFilePath & "\" & strServerAddress & Format(Now, "dd-MM-yy") & ".log"
                rtbMessages.SaveFile(SaveFilePath, RichTextBoxStreamType.PlainText)
            End If
        Catch
            Err.Clear()
        End Try
    End Sub
#End Region

#End Region

#Region "Toolbar Button Click"
    Private Sub ServerTlbr_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ServerTlbr.ButtonClick
        Dim FindDlg As Findfrm
        ' Buttons are told apart by their image index. Server commands are skipped while PicConGif
        ' is visible, meaning another command is still in progress.
        Select Case e.Button.ImageIndex
            Case 0
                If PicConGif.Visible = False Then
                    mnuSMakedir_Click(sender, e)
                End If
            Case 1
                If PicConGif.Visible = False Then
                    mnuSDelete_Click(sender, e)
                End If
            Case 2
                If PicConGif.Visible = False Then
                    mnuSChangedir_Click(sender, e)
                End If
            Case 4
                If PicConGif.Visible = False Then
                    RefreshServer()
                End If
            Case 3
                If PicConGif.Visible = False Then
                    mnuExecute_Click(sender, e)
                End If
            Case 6
                FindDlg = New Findfrm
                FindDlg.ShowDialog()
                ' The search runs after Findfrm closes, restarting from the first match with
                ' FindNextCnt at 0.
                FindNextCnt = 0
                ClientFindText(lvserverfiles)
            Case 7
                ClientFilterFiles(lvserverfiles)
        End Select
    End Sub
    Private Sub ClientTlbr_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ClientTlbr.ButtonClick
        Dim FindDlg As Findfrm
        ' The local toolbar uses the same image indexes but acts on the local disk and has no busy
        ' check.
        Select Case e.Button.ImageIndex
            Case 0
                ClientCreateDirectory()
            Case 1
                ClientDelete()
            Case 2
                ClientChangeDirectory()
            Case 3
                ExecuteClientFile("E")
            Case 4
                SetFileIcons(ClientPath)
            Case 6
                FindDlg = New Findfrm
                FindDlg.ShowDialog()
                FindNextCnt = 0
                ClientFindText(LVClient)
            Case 7
                ClientFilterFiles(LVClient)
        End Select
    End Sub
#End Region

#Region "Client Function's"

#Region "Create Directory"
    Private Sub ClientCreateDirectory()
        Try
            Dim CreateFolder As New MakeDirfrm
            CreateFolder.LblTitle.Text = "Directory Epecification"
            CreateFolder.ShowDialog()
            ' The new folder name comes back through strMakedir, just as on the server side; after
            ' creating it, SetFileIcons reloads the local view.
            If strMakedir.Trim.Length > 0 Then
                If Directory.Exists(TxtClientPath.Text & "\" & strMakedir) = True Then
                    MessageBox.Show("Folder " & TxtClientPath.Text & "\" & strMakedir & " already exist")
                    Exit Sub
                Else
                    Directory.CreateDirectory(TxtClientPath.Text & "\" & strMakedir)
                    SetFileIcons(ClientPath)
                End If
            End If
        Catch
            Err.Clear()
        End Try
    End Sub
#End Region

#Region "DeleteClientFile"
    Private Sub ClientDelete()
        Try
            Dim selectedItemsCount As Integer
            Dim Message As String
            ' With nothing selected, SelectedItems(0) throws, and the Catch ends the method
            ' without deleting anything.
            If LVClient.SelectedItems.Count > 1 Then
                Message = "Are sure you want to delete all"
            Else
                Message = "Are sure you want to delete "
            End If
            ' The prompt names only the first selected item and defaults to No.
            If MessageBox.Show(Message & LVClient.SelectedItems(0).Text & " ?", "Delete Directory .....", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                For selectedItemsCount = 0 To LVClient.SelectedItems.Count - 1
                    ' Each name is checked as a folder first, which is deleted with all its
                    ' contents, and then as a file; a name that is neither is skipped.
                    If Directory.Exists(TxtClientPath.Text & "\" & LVClient.SelectedItems(selectedItemsCount).Text) = True Then
                        Directory.Delete(TxtClientPath.Text & "\" & LVClient.SelectedItems(selectedItemsCount).Text, True)
                    ElseIf File.Exists(TxtClientPath.Text & "\" & LVClient.SelectedItems(selectedItemsCount).Text) = True Then
                        File.Delete(TxtClientPath.Text & "\" & LVClient.SelectedItems(selectedItemsCount).Text)
                    End If
                Next
                SetFileIcons(ClientPath)
            Else
                Exit Sub
            End If
        Catch
            Err.Clear()
        End Try
    End Sub
#End Region

#End Region

End Class
