' Moves files and folders between the local machine and the FTP server through the LVQueue list
' view. Each queue row holds a local path, a size, a direction, a remote path, the server, the
' user and the password. Uploads walk a local folder tree breadth-first, create each remote
' directory, queue its files and hand the queue to schedulingprocess. Downloads queue plain files
' directly and record folders as "remote|local" strings in SelectedItemAryLst for DownloadFolders
' and FolderDown to walk. The per-file routines act only on the first queue row and apply
' FileOptions (Overwrite, Skip, Rename), prompting through Statusfrm, with optFlag, AllFlag,
' curPath, SavePath and TB.Tag "ABOR" shared across calls.
Imports System.IO

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

    '**********Implementation for Folder Uploading Process->04Dec2007******************
    Private Sub FolderUpDown(ByVal FolderPath As String, ByVal svpath As String)
        ' Any exception in the walk or the upload loop is swallowed by Err.Clear at the end, so a
        ' failure part way leaves earlier folders created and queued and Closechanges is skipped.
        Try
            Dim leng, ItemCount As Integer
            Dim strtemp As String
            Dim ItemList As ArrayList
            Dim FolderList As ArrayList
            Dim lvitem As ListViewItem
            Dim fi As FileInfo
            Dim TempPath As String
            Dim strpath As String()
            Dim sfilePath As String

            'Added For Overwriting the Folder from the UI
            Dim newfrms As Statusfrm
            Dim dirinfo As DirectoryInfo

            ' curPath is the remote base that every created directory is appended to. It stays
            ' fixed for the whole loop because each folder is addressed by its full relative path.
            TempPath = FolderPath
            ItemCount = 0
            curPath = svpath

            ' Processes pending window messages before the directory walk, which can take a while
            ' on a large tree.
            Application.DoEvents()

            FolderList = New ArrayList()
            ItemList = New ArrayList()

            ' Breadth-first walk over a list that grows while it is read: each pass appends the
            ' subfolders of entry ItemCount, and the loop ends when the index catches up with the
            ' count. Example: root A with subfolders B and C, and D under B, gives [A], then
            ' [A,B,C], then [A,B,C,D]; the loop stops when ItemCount reaches 4.
            FolderList.Add(TempPath)
            Do While ItemCount <> FolderList.Count
                Try
                    strpath = Directory.GetDirectories(CStr(FolderList.Item(ItemCount)))
                    FolderList.AddRange(strpath)
                    ItemCount = ItemCount + 1
                Catch ex As Exception
                    ' A folder that cannot be listed is left out, with what is below it, and the
                    ' log says so; the rest of the tree is still uploaded.
                    DisplayMessages(ex.Message & vbCrLf, 3)
                    ' ItemCount is not advanced here, because RemoveAt shifts the next entry into
                    ' the same index.
                    FolderList.RemoveAt(ItemCount)
                End Try
            Loop

            ' leng is the index just after the last separator of the selected folder, ignoring a
            ' trailing one, so Substring(leng) keeps the folder's own name plus the path below it.
            ' Example: "C:\Data\Photos\" trims to "C:\Data\Photos", the last separator is at 7,
            ' leng is 8, and "C:\Data\Photos\2020" becomes "Photos\2020", then "Photos/2020".
            leng = FolderPath.TrimEnd("\"c, "/"c).LastIndexOfAny(New Char() {"\"c, "/"c}) + 1
            ' After sorting, a parent path comes before its children because it is a prefix of
            ' their paths, so each remote parent directory is created before the directories
            ' inside it.
            FolderList.Sort()
            For Each strtemp In FolderList
                ' The abort tag is checked once per folder; files already queued for earlier
                ' folders stay in the queue.
                If TB.Tag = "ABOR" Then
                    Exit For
                Else
                    ItemList.Add(New DirectoryInfo(strtemp))
                    sfilePath = strtemp.Substring(leng)
                    sfilePath = sfilePath.Replace("\", "/")

                    ' The relative path is compared exactly and case-sensitively with the texts in
                    ' the current server listing.
                    If checkforFolder(sfilePath, lvserverfiles) = True Then
                        If FileOptions = "Overwrite" Then
                            ' Once the dialog's "all" box is ticked, AllFlag stays True and later
                            ' folders are not asked about; optFlag then keeps whatever value it
                            ' last had.
                            If AllFlag = False Then
                                newfrms = New Statusfrm()
                                newfrms.StatusPan.SendToBack()
                                newfrms.SchedulePan.SendToBack()
                                newfrms.btnRename.Enabled = False
                                newfrms.btnRename.BackColor = Color.Gainsboro
                                newfrms.LblFile.Text = sfilePath & " Already exists do  you want to overwrite"
                                newfrms.btnOverwrite.Focus()
                                newfrms.ShowDialog()
                                Me.AllFlag = newfrms.ChkAll.Checked
                            End If
                        ElseIf FileOptions = "Skip" Then
                            optFlag = False
                        Else
                            ' With Rename the files go into the existing folder, where the file
                            ' rules rename them.
                            optFlag = True
                        End If
                    Else
                        optFlag = True
                    End If

                    ' optFlag True means the folder is created or reused; False stops the whole
                    ' upload at this folder.
                    If optFlag = True Then
                        ' A root base of "/" avoids a double slash. Example: "/" with "Photos"
                        ' gives "/Photos", while "/home" gives "/home/Photos".
                        If curPath = "/" Then
                            CreateDirectory(curPath & sfilePath)
                            ChangeDirectory(curPath & sfilePath)
                        Else
                            CreateDirectory(curPath & "/" & sfilePath)
                            ChangeDirectory(curPath & "/" & sfilePath)
                        End If

                        dirinfo = New DirectoryInfo(strtemp)
                        lblstatus.Text = "Uploading Folder: " & sfilePath

                        ' Only the files directly in this folder are queued here; its subfolders
                        ' get their own pass of the outer loop. Image index 7 marks an upload row,
                        ' and the column order must match what UploadingFiles reads back.
                        For Each fi In dirinfo.GetFiles()
                            lvitem = LVQueue.Items.Add(fi.FullName, 7)
                            lvitem.SubItems.Add(fi.Length)
                            lvitem.SubItems.Add("Upload")
                            lvitem.SubItems.Add(strRemoteFile)
                            lvitem.SubItems.Add(strServerAddress)
                            lvitem.SubItems.Add(strUser)
                            lvitem.SubItems.Add(strPwd)
                        Next

                        ' schedulingprocess is called once per folder, after that folder's files
                        ' are queued.
                        Call schedulingprocess()
                    Else
                        ' Declining or skipping one folder drops all remaining folders, not just
                        ' this one.
                        FolderList.Clear()
                        Exit For
                    End If

                End If
            Next

            ' Runs after a normal finish, an abort or a declined folder alike.
            Call Closechanges()
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the target resolves strictly inside the base folder. A separator is
    ''' appended to the base so "C:\Down" does not match "C:\Down2\x", case is ignored, and the base
    ''' itself fails the length test. Example: base "C:\Down\" with target "C:\Down\..\Win" resolves
    ''' to "C:\Win" and gives False. An invalid path throws inside GetFullPath and also gives False.
    ''' </summary>
    Private Function IsWithinFolder(ByVal basePath As String, ByVal targetPath As String) As Boolean
        Try
            Dim fullBase As String = Path.GetFullPath(basePath)
            If Not fullBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                fullBase = fullBase & Path.DirectorySeparatorChar.ToString()
            End If
            Dim fullTarget As String = Path.GetFullPath(targetPath)
            Return fullTarget.Length > fullBase.Length AndAlso fullTarget.ToLower().StartsWith(fullBase.ToLower())
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Linear, case-sensitive exact match on item text; an empty list gives False.
    ''' </summary>
    Private Function checkforFolder(ByVal fname As String, ByVal lv As ListView) As Boolean
        Dim fileidex As Integer
        Dim bolFileExist As Boolean
        For fileidex = 0 To lv.Items.Count - 1
            If fname = lv.Items(fileidex).Text Then
                bolFileExist = True
                Exit For
            Else
                bolFileExist = False
            End If
        Next
        Return bolFileExist
    End Function

    '********************Uploading a single file***************************************************
    Private Sub UploadingFiles()
        ' Handles only the head row of LVQueue. Every outcome either sends the upload through
        ' SendTypeComand or removes the row and calls schedulingprocess to move to the next one.
        Try
            Dim fExist, bolFileExist As Boolean
            Dim strExt As String
            Dim fileidex, dotindx, bslash As Integer
            If LVQueue.Items.Count > 0 Then
                StrFilePathName = LVQueue.Items(0).Text
                ' The size column text is converted implicitly, so a non-numeric size throws and
                ' is swallowed by the outer handler.
                lngtotalBytes = LVQueue.Items(0).SubItems.Item(1).Text
                fExist = True
                Try
                    ' Opening file number 1 for input checks that the file can be read. On failure
                    ' the error is shown and the row is dropped; FileClose runs on both paths so
                    ' the channel is freed.
                    FileOpen(1, StrFilePathName, OpenMode.Input)
                    fExist = True
                    FileClose(1)
                Catch
                    MessageBox.Show(Err.Description)
                    fExist = False
                    FileClose(1)
                End Try
                If fExist = True Then
                    If File.Exists(StrFilePathName) = True Then
                        ' The file name is the text after the last separator of either kind.
                        bslash = StrFilePathName.LastIndexOfAny(New Char() {"\"c, "/"c})
                        StrFileName = StrFilePathName.Substring(bslash + 1)

                        ' dotindx > 0 leaves names without a dot, or starting with one, unchanged,
                        ' and strExt then stays Nothing. Example: "Report.TXT" gives "txt", which
                        ' CheckExtension may map to another extension before the name is rebuilt.
                        dotindx = StrFileName.LastIndexOf(".")
                        If dotindx > 0 Then
                            strExt = StrFileName.Substring(dotindx + 1).ToLower
                            strExt = CheckExtension(strExt)
                            StrFileName = StrFileName.Substring(0, dotindx) & "." & strExt
                        End If
                        ' The possibly adjusted name is compared case-sensitively with the server
                        ' listing.
                        For fileidex = 0 To lvserverfiles.Items.Count - 1
                            If StrFileName = lvserverfiles.Items(fileidex).Text Then
                                bolFileExist = True
                                Exit For
                            Else
                                bolFileExist = False
                            End If
                        Next
                        If bolFileExist = True Then
                            If FileOptions = "Overwrite" Then
                                ' With overwrite "OFF" the file is sent without asking; with "ON"
                                ' the user is asked unless AllFlag is set.
                                If overwrite = "OFF" Then
                                    DisplayMessages("File Overwritten as per File Transfer Rules set to " & FileOptions & vbCrLf, 5)
                                    Call SendTypeComand(strExt, "isUploadFile")
                                ElseIf overwrite = "ON" Then
                                    If Me.AllFlag = False Then
                                        Dim newfrms As Statusfrm = New Statusfrm()
                                        newfrms.StatusPan.SendToBack()
                                        newfrms.SchedulePan.SendToBack()
                                        newfrms.btnRename.Enabled = False
                                        newfrms.btnRename.BackColor = Color.Gainsboro
                                        newfrms.LblFile.Text = StrFileName & " Already exists do  you want to rename"
                                        newfrms.btnOverwrite.Focus()
                                        newfrms.ShowDialog()
                                        Me.AllFlag = newfrms.ChkAll.Checked
                                        newfrms.Dispose()
                                    End If
                                    ' A declined file resets AllFlag, so the next conflicting file
                                    ' prompts again, and transferSchedule is cleared before
                                    ' returning.
                                    If optFlag = True Then
                                        DisplayMessages("File Overwritten Upon User Confirmation" & vbCrLf, 5)
                                        Call SendTypeComand(strExt, "isUploadFile")
                                    Else
                                        LVQueue.Items(0).Remove()
                                        DisplayMessages("File Skiped Upon user Cancellation" & vbCrLf, 5)
                                        Call schedulingprocess()
                                        transferSchedule = False
                                        Me.AllFlag = False
                                        Exit Sub
                                    End If
                                End If

                            Else
                                ' Skip drops the row without any prompt and moves the queue on.
                                If FileOptions = "Skip" Then
                                    LVQueue.Items(0).Remove()
                                    DisplayMessages("File Skiped as per File Transfer Rules set to " & FileOptions & vbCrLf, 5)
                                    Call schedulingprocess()
                                    Exit Sub
                                Else
                                    If FileOptions = "Rename" Then
                                        ' With rename "OFF" the file is sent under StrFileName as
                                        ' it stands.
                                        If rename = "OFF" Then
                                            DisplayMessages("File Renamed to " & StrFileName & " as per File Transfer Rules set to " & FileOptions & vbCrLf, 5)
                                            Call SendTypeComand(strExt, "isUploadFile")
                                        ElseIf rename = "ON" Then
                                            ' The result is read from optFlag, and the log uses
                                            ' StrFileName as it is after the call.
                                            Call CheckForFile(StrFileName, lvserverfiles)
                                            If optFlag = True Then
                                                DisplayMessages("File Renamed to " & StrFileName & " upon User Confirmation" & vbCrLf, 5)
                                                Call SendTypeComand(strExt, "isUploadFile")
                                            Else
                                                LVQueue.Items(0).Remove()
                                                DisplayMessages("File Skiped upon User Confirmation" & vbCrLf, 5)
                                                Call schedulingprocess()
                                                transferSchedule = False
                                                Me.AllFlag = False
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' No name clash on the server, so the rules are not consulted.
                            Call SendTypeComand(strExt, "isUploadFile")
                        End If
                    Else
                        ' Reached when the file could be opened but File.Exists then reports it
                        ' missing; the row is dropped and the queue moves on.
                        MessageBox.Show("File does not exists", "EaZyFTP Messages")
                        LVQueue.Items(0).Remove()
                        Call schedulingprocess()
                    End If
                Else
                    LVQueue.Items(0).Remove()
                    Call schedulingprocess()
                End If
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    '*************Adding to Queue and uploading files**************************
    Private Sub mnuCList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCList.Click
        Dim i As Integer
        Dim litem As ListViewItem
        Dim ClientPath As String
        ' A trailing backslash is forced so the folder text joined with a file name forms a full
        ' path. Example: "C:\Data" becomes "C:\Data\", and "a.txt" gives "C:\Data\a.txt". It is
        ' written back to the box even when not connected.
        If TxtClientPath.Text.EndsWith("\") = True Then
            ClientPath = TxtClientPath.Text
        Else
            ClientPath = TxtClientPath.Text & "\"
        End If
        TxtClientPath.Text = ClientPath
        If ConnectFlag = False Then
            Exit Sub
        Else
            ' Each selected client entry becomes an upload row with image 7 and the size from
            ' column 1. Nothing is started here; LblLogQue_Click is called afterwards with the
            ' same arguments.
            For i = 0 To LVClient.SelectedItems.Count - 1
                litem = LVQueue.Items.Add(TxtClientPath.Text & LVClient.SelectedItems.Item(i).Text, 7)
                litem.SubItems.Add(LVClient.SelectedItems.Item(i).SubItems.Item(1).Text)
                litem.SubItems.Add("Upload")
                litem.SubItems.Add(strRemoteFile)
                litem.SubItems.Add(strServerAddress)
                litem.SubItems.Add(strUser)
                litem.SubItems.Add(strPwd)
            Next
            Call LblLogQue_Click(sender, e)
        End If

    End Sub

    '******************Creating New Schedule********************************************
    Private Sub mnuMakeSch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeSch.Click
        Dim newsch As New Schedule()
        ' SchMode is set before the modal Schedule dialog opens.
        SchMode = "MAKE"
        newsch.StartPosition = FormStartPosition.CenterScreen
        newsch.ShowDialog()
    End Sub

    '**********************EDIT Schedule**********************************************
    Private Sub mnuEditSch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditSch.Click
        Dim newsch As New Schedule()
        ' Unlike the MAKE case, the start position is left at its default.
        SchMode = "EDIT"
        newsch.ShowDialog()
    End Sub

    '*************************Downloading Files**************************************
    Private Sub mnuDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownload.Click
        Try
            Dim OrgClientPath As String
            Dim i As Integer
            Dim litem As ListViewItem
            OrgClientPath = TxtClientPath.Text
            ' A non-empty queue is cleared only with the user's consent; answering No cancels the
            ' whole download.
            If LVQueue.Items.Count > 0 Then
                If MessageBox.Show("Do you want to clear the queue items and download selected files", "Alert Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    LVQueue.Items.Clear()
                End If
            End If

            ' The check comes after the queue may already have been cleared.
            If CSFlg = "Client" Then
                Exit Sub
            End If
            For i = 0 To lvserverfiles.SelectedItems.Count - 1
                ' Image index 9 marks a server folder. Folders are saved as
                ' "serverPath/name|localPath" for DownloadFolders, and other entries become
                ' download rows with image 6 whose remote column is strRemoteFile plus "/" plus
                ' the name. Example: server path "/pub", item "docs" and client "C:\Down\" give
                ' "/pub/docs|C:\Down\".
                If lvserverfiles.SelectedItems(i).ImageIndex = 9 Then
                    SelectedItemAryLst.Add(TxtServerpath.Text & "/" & lvserverfiles.SelectedItems(i).Text & "|" & TxtClientPath.Text)
                Else
                    SavePath = TxtClientPath.Text
                    litem = LVQueue.Items.Add(TxtClientPath.Text, 6)
                    litem.SubItems.Add(lvserverfiles.SelectedItems(i).SubItems.Item(1).Text)
                    litem.SubItems.Add("Download")
                    litem.SubItems.Add(strRemoteFile & "/" & lvserverfiles.SelectedItems(i).Text)
                    litem.SubItems.Add(strServerAddress)
                    litem.SubItems.Add(strUser)
                    litem.SubItems.Add(strPwd)
                End If
            Next
            ' Plain files are scheduled first; folders are handled afterwards by DownloadFolders.
            Call LblLogQue_Click(sender, e)
            transferSchedule = False
            Call schedulingprocess()
            PicConGif.Visible = False
            LblTab.Text = ""

            If SelectedItemAryLst.Count = 0 Then
                Exit Sub
            End If
            DownloadFolders()
            SelectedItemAryLst.Clear()
            ' The client path, SavePath and AllFlag are restored because the folder walk changes
            ' them.
            TxtClientPath.Text = OrgClientPath
            SetFileIcons(TxtClientPath.Text)
            LVClient.Focus()
            SavePath = ""
            AllFlag = False
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Handles only the head row of LVQueue, mirroring UploadingFiles but checking against the
    ''' local listing LVClient. The file name is the text after the last "/" of the remote column.
    ''' </summary>
    Public Sub DownloadingFiles()
        Try
            Dim fileidex As Integer
            Dim bolfileexist As Boolean

            Dim strExt As String
            Dim dotindx, fslash As Integer
            If LVQueue.Items.Count > 0 Then
                lngtotalBytes = LVQueue.Items(0).SubItems.Item(1).Text
                fslash = LVQueue.Items(0).SubItems(3).Text.LastIndexOf("/")
                StrFileName = LVQueue.Items(0).SubItems(3).Text.Substring(fslash + 1)
                dpath = StrFileName
                dotindx = StrFileName.LastIndexOf(".")
                ' With no dot, dotindx is -1 and the whole name becomes the extension. Example:
                ' "Makefile" gives "makefile".
                strExt = StrFileName.Substring(dotindx + 1).ToLower
                'code for extention and file checking
                For fileidex = 0 To LVClient.Items.Count - 1
                    If StrFileName = LVClient.Items(fileidex).Text Then
                        bolfileexist = True
                        Exit For
                    Else
                        bolfileexist = False
                    End If
                Next

                If bolfileexist = True Then
                    If FileOptions = "Overwrite" Then
                        If overwrite = "OFF" Then
                            DisplayMessages("File Overwritten as per File Transfer Rules set to " & FileOptions & vbCrLf, 5)
                            Call SendTypeComand(strExt, "isDownloadFile")
                        ElseIf overwrite = "ON" Then
                            If Me.AllFlag = False Then
                                Dim newfrms As Statusfrm = New Statusfrm()
                                newfrms.StatusPan.SendToBack()
                                newfrms.SchedulePan.SendToBack()
                                newfrms.btnRename.Enabled = False
                                newfrms.btnRename.BackColor = Color.Gainsboro
                                newfrms.LblFile.Text = StrFileName & "Already exists do  you want to rename"
                                newfrms.btnOverwrite.Focus()
                                newfrms.ShowDialog()
                                Me.AllFlag = newfrms.ChkAll.Checked
                            End If
                            ' A declined file is removed and AllFlag is reset; nothing follows in
                            ' this method, so no early exit is needed.
                            If optFlag = True Then
                                DisplayMessages("File Overwritten upon User Confirmation" & vbCrLf, 5)
                                Call SendTypeComand(strExt, "isDownloadFile")
                            Else
                                LVQueue.Items(0).Remove()
                                DisplayMessages("File Skiped upon User Confirmation" & vbCrLf, 5)
                                Call schedulingprocess()
                                transferSchedule = False
                                Me.AllFlag = False
                            End If
                        End If

                    Else
                        ' Skip removes the row and moves on without prompting.
                        If FileOptions = "Skip" Then
                            LVQueue.Items(0).Remove()
                            DisplayMessages("File Skiped as per File Transfer Rules set to " & FileOptions & vbCrLf, 5)
                            Call schedulingprocess()

                        Else
                            If FileOptions = "Rename" Then
                                If rename = "OFF" Then
                                    DisplayMessages("File Renamed to " & StrFileName & "as per File Transfer Rules set to " & FileOptions & vbCrLf, 5)
                                    Call SendTypeComand(strExt, "isDownloadFile")
                                ElseIf rename = "ON" Then
                                    ' The decision after CheckForFile comes from optFlag, and the
                                    ' log shows StrFileName as it is after the call.
                                    Call CheckForFile(StrFileName, LVClient)
                                    If optFlag = True Then
                                        DisplayMessages("File Renamed to " & StrFileName & " upon User Confirmation" & vbCrLf, 5)
                                        Call SendTypeComand(strExt, "isDownloadFile")
                                    Else
                                        LVQueue.Items(0).Remove()
                                        DisplayMessages("File Skiped upon User Confirmation" & vbCrLf, 5)
                                        Call schedulingprocess()
                                        transferSchedule = False
                                        Me.AllFlag = False
                                    End If

                                End If
                            End If

                        End If
                    End If
                Else
                    ' No local file of that name, so the rules are not consulted.
                    Call SendTypeComand(strExt, "isDownloadFile")
                End If
            End If

        Catch
            Err.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' For each "remote|local" entry, the last segment of the remote path becomes a local folder
    ''' under the saving path, which gets a trailing backslash. Example: "/pub/docs|C:\Down" gives
    ''' folder "docs" under "C:\Down\". When the folder is accepted, the server is moved into it and
    ''' FolderDown queues its contents.
    ''' </summary>
    Private Sub DownloadFolders()
        Try
            Dim fullpath, folderentry, SaveFolderPath, SavingPath As String
            Dim retData2 As Array
            Dim newfrm As Statusfrm

            For Each folderentry In SelectedItemAryLst
                Dim ldelim As Char() = {"|"}
                retData2 = folderentry.Split(ldelim)
                fullpath = retData2(0)
                SaveFolderPath = fullpath.Substring(fullpath.LastIndexOf("/") + 1)
                SavingPath = retData2(1)
                If SavingPath.EndsWith("\") = True Then
                    TxtClientPath.Text = SavingPath
                Else
                    TxtClientPath.Text = SavingPath & "\"
                    SavingPath = TxtClientPath.Text
                End If

                Downpath = SavingPath
                ' A name that resolves outside the saving folder, such as "..", is skipped rather
                ' than created. Example: "C:\Down\.." resolves to "C:\" and fails the check.
                If Not IsWithinFolder(SavingPath, SavingPath & SaveFolderPath) Then
                    optFlag = False
                ElseIf Directory.Exists(SavingPath & SaveFolderPath) = True Then
                    ' With the rule Skip an existing local folder is left as it is. With overwrite
                    ' "ON", it is deleted with all its contents only after confirmation.
                    If FileOptions = "Skip" Then
                        optFlag = False
                    ElseIf overwrite = "ON" Then
                        If AllFlag = False Then

                            newfrm = New Statusfrm()
                            newfrm.StatusPan.SendToBack()
                            newfrm.SchedulePan.SendToBack()
                            newfrm.btnRename.Enabled = False
                            newfrm.btnRename.BackColor = Color.Gainsboro
                            newfrm.LblFile.Text = SaveFolderPath & " Already exists do  you want to overwrite"
                            newfrm.btnOverwrite.Focus()
                            newfrm.ShowDialog()
                            Me.AllFlag = newfrm.ChkAll.Checked
                        End If
                        If optFlag = True Then
                            System.IO.Directory.Delete(SavingPath & SaveFolderPath, True)
                            System.IO.Directory.CreateDirectory(SavingPath & SaveFolderPath)
                            TxtClientPath.Text = SavingPath & SaveFolderPath
                            SetFileIcons(TxtClientPath.Text)
                        End If
                    Else
                        ' When the rule is neither Skip nor overwrite "ON", an existing folder is
                        ' deleted and recreated without asking.
                        System.IO.Directory.Delete(SavingPath & SaveFolderPath, True)
                        System.IO.Directory.CreateDirectory(SavingPath & SaveFolderPath)
                        TxtClientPath.Text = SavingPath & SaveFolderPath
                        SetFileIcons(TxtClientPath.Text)
                        optFlag = True
                    End If
                Else
                    System.IO.Directory.CreateDirectory(SavingPath & SaveFolderPath)
                    TxtClientPath.Text = SavingPath & SaveFolderPath
                    SetFileIcons(TxtClientPath.Text)
                    optFlag = True
                End If
                ' curPath is set to the server path before ChangeDirectory so that FolderDown can
                ' strip it from the subfolder paths it finds.
                If optFlag = True Then
                    LVClient.Items.Clear()
                    SavePath = TxtClientPath.Text
                    curPath = TxtServerpath.Text
                    SetFileIcons(ClientPath)
                    ChangeDirectory(fullpath)
                    FolderDown()
                Else
                    DisplayMessages("File Skiped Upon user Cancellation" & vbCrLf, 5)
                End If

                ' The abort tag is checked after each top-level folder.
                If TB.Tag = "ABOR" Then
                    Exit For
                End If
            Next
            SelectedItemAryLst.Clear()
        Catch
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Reads whatever lvserverfiles holds when called. Folders (image 9) are appended to
    ''' Folderarraylst as full server paths for FolderDown, and files are queued as download rows
    ''' targeting the current client path. The queue starts only when it is not empty.
    ''' </summary>
    Private Sub FolderDownloadProcess()
        Dim i As Integer
        Dim litem As ListViewItem

        For i = 0 To lvserverfiles.Items.Count - 1
            If lvserverfiles.Items(i).ImageIndex = 9 Then
                Folderarraylst.Add(TxtServerpath.Text & "/" & lvserverfiles.Items(i).Text)
            Else
                litem = LVQueue.Items.Add(TxtClientPath.Text, 6)
                litem.SubItems.Add(lvserverfiles.Items(i).SubItems.Item(1).Text)
                litem.SubItems.Add("Download")
                litem.SubItems.Add(strRemoteFile & "/" & lvserverfiles.Items(i).Text)
                litem.SubItems.Add(strServerAddress)
                litem.SubItems.Add(strUser)
                litem.SubItems.Add(strPwd)
            End If
        Next

        If LVQueue.Items.Count > 0 Then
            Call schedulingprocess()
        End If

    End Sub

    Private Sub FolderDown()
        Try
            Dim newfolder As String
            Dim i As Integer
            ' The first call fills Folderarraylst with the top folder's subfolders. Each later
            ' call inside the loop appends deeper ones, so indexing a growing list walks the tree
            ' breadth-first.
            FolderDownloadProcess()
            While i <= Folderarraylst.Count - 1
                newfolder = Folderarraylst.Item(i)
                ' The server base is stripped to get a relative path. Example: curPath "/pub" and
                ' entry "/pub/docs/img" give "docs/img", then "docs\img". With curPath "/", only
                ' the leading slash is removed.
                If curPath.Length = 1 Then
                    newfolder = newfolder.Substring(1)
                Else
                    newfolder = newfolder.Substring(curPath.Length + 1)
                End If
                newfolder = newfolder.Replace("/", "\")
                ' A subfolder whose path resolves outside Downpath is neither created nor entered,
                ' but the index still advances past it.
                If IsWithinFolder(Downpath, Downpath & "\" & newfolder) Then
                    System.IO.Directory.CreateDirectory(Downpath & "\" & newfolder)

                    ' Both branches give the same folder text with a single separator between
                    ' Downpath and the relative path.
                    If Downpath.EndsWith("\") = True Then
                        TxtClientPath.Text = Downpath & newfolder
                        SavePath = TxtClientPath.Text
                        SetFileIcons(TxtClientPath.Text)
                    Else
                        TxtClientPath.Text = Downpath & "\" & newfolder
                        SavePath = TxtClientPath.Text
                        SetFileIcons(TxtClientPath.Text)
                    End If
                    lblstatus.Text = "Downloading Folders: " & Folderarraylst.Item(i)
                    ' The server directory changes before FolderDownloadProcess so that the
                    ' listing it reads belongs to this subfolder.
                    ChangeDirectory(Folderarraylst.Item(i))
                    FolderDownloadProcess()
                End If
                i = i + 1
            End While
            ' The server returns to the base folder and the local state is reset, so the next
            ' top-level folder starts clean.
            Folderarraylst.Clear()
            ChangeDirectory(curPath)
            SetFileIcons(ClientPath)
            SavePath = ""
        Catch
            Err.Clear()
        End Try

    End Sub

    '****************Add Files to Queue for Downloading*******************************************************
    Private Sub mnuSList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSList.Click
        Dim litem As ListViewItem
        Dim i, QItemCount As Integer
        QItemCount = LVQueue.Items.Count
        Call LblLogQue_Click(sender, e)
        ' Unlike mnuDownload_Click, folders are not told apart here, and nothing is scheduled.
        For i = 0 To lvserverfiles.SelectedItems.Count - 1
            litem = LVQueue.Items.Add(TxtClientPath.Text, 6)
            litem.SubItems.Add(lvserverfiles.SelectedItems(i).SubItems.Item(1).Text)
            litem.SubItems.Add("Download")
            litem.SubItems.Add(strRemoteFile & "/" & lvserverfiles.SelectedItems(i).Text)
            litem.SubItems.Add(strServerAddress)
            litem.SubItems.Add(strUser)
            litem.SubItems.Add(strPwd)
        Next
    End Sub

    '**************************Clear the Queue Items*********************************
    Private Sub mnuQClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LVQueue.Items.Clear()
    End Sub

    '********************Viewing Files Menu item on Right click event on server********
    Private Sub mnuSView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSView.Click
        Dim strExt, strSendCom As String
        Dim dotindx As Integer
        ' Only the first selected entry is used. The keepalive timer is stopped while the view
        ' transfer is set up.
        If lvserverfiles.SelectedItems.Count = 0 Then Exit Sub
        PicConGif.Visible = True
        LblTab.Text = "Please Wait..Server Responding"
        If ConnectFlag = True Then
            KeepaliveTimer.Enabled = False
            objftp.clearbufferdata(226)
            ' Only the first selected entry is viewed.
            StrFileName = lvserverfiles.SelectedItems(0).Text
            lngtotalBytes = lvserverfiles.SelectedItems(0).SubItems.Item(1).Text
            dotindx = StrFileName.LastIndexOf(".")
            strExt = StrFileName.Substring(dotindx + 1).ToLower

            ' Image and zip extensions use binary mode (TYPE I) and all others use ASCII (TYPE A).
            ' Example: "logo.JPG" gives "jpg" and binary, while "notes" with no dot gives "notes"
            ' and ASCII.
            If (strExt = "jpg") Or (strExt = "gif") Or (strExt = "ico") Or (strExt = "bmp") Or (strExt = "zip") Then
                'Binary Mode
                strSendCom = "TYPE I" & vbCrLf
            Else
                'Assci Mode
                strSendCom = "TYPE A" & vbCrLf
            End If
            DisplayMessages(strSendCom, MsgType.CRes)
            ' The view mode is set before the TYPE command is sent.
            fileMode = "View"
            objftp.ChangeMode("isViewFile")
            objftp.SendFTPCommands(strSendCom, "TYPE")


        End If
        ' The wait indicator is hidden right after the command is sent, without waiting for the
        ' reply; when not connected, it is shown and hidden at once.
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub

End Class
