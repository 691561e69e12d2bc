' Maintains the main form's transfer queue, its local file list and the enabled state of its
' context menus. SortQueue rebuilds LVQueue through DisplayQueueItem so that files come before
' folders. It also appends folder entries to the form-level lists DownFolderLst, upFolderLst,
' SelectedItemAryLst and UploadFldAryLSt. SetFileIcons lists one local directory into LVClient in
' name order (via CompareNames) and stores that path in GlobalMod.ClientPath, which refresh and
' rename reuse. The popup handlers enable menu items from the connection flag and the selection
' count, and then let PicConGif's visibility decide the transfer-related items. The remaining
' handlers route keys, clicks, the reconnect timer and the tray icon to other members.
#Region " Imports "
Imports System.Net.Dns
Imports System.Net.IPEndPoint
Imports System.Net.IPAddress
Imports System.Net.Sockets
Imports System.Threading
Imports System.OperatingSystem
Imports System.Environment
Imports System.Text.Encoding
Imports System.Collections.ArrayList
Imports System.DateTime
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports System.IO.Stream
Imports System.IO.DirectoryInfo
Imports Microsoft.Win32
Imports System.Security.Permissions
#End Region
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

#Region "Sorting the Queue Items Files and Folder"

    ''' <summary>
    ''' Splits the queue rows into four groups and redraws them in this order: download files,
    ''' upload files, download folders, upload folders. A row counts as a folder when the last path
    ''' segment has no dot. For example, "/pub/docs" gives "docs" and is a folder, while
    ''' "/pub/a.txt" is a file. When there is no "/", LastIndexOf returns -1, so Substring(0) takes
    ''' the whole text.
    ''' </summary>
    Private Sub SortQueue()
        Try
            Dim i As Integer
            Dim DownFilesQue As ArrayList
            Dim EntryName As String
            Dim startindex As Integer
            Dim TotalCnt As Integer = LVQueue.Items.Count
            Dim filesQue As New ArrayList
            DownFilesQue = New ArrayList

            For i = 0 To TotalCnt - 1

                ' SubItems(2) holds the direction. Every value other than "Download" is handled as
                ' an upload, and for uploads the path is read from Text instead of SubItems(3).
                If LVQueue.Items(i).SubItems(2).Text = "Download" Then

                    startindex = LVQueue.Items(i).SubItems(3).Text.LastIndexOf("/")
                    EntryName = LVQueue.Items(i).SubItems(3).Text.Substring(startindex + 1)
                    If InStr(EntryName, ".") = 0 Then
                        ' Adding Download only Code 
                        DownFolderLst.Add(LVQueue.Items(i).Text & "," & LVQueue.Items(i).SubItems(1).Text & "," & LVQueue.Items(i).SubItems(2).Text & "," & LVQueue.Items(i).SubItems(3).Text & "," & LVQueue.Items(i).SubItems(4).Text & "," & LVQueue.Items(i).SubItems(5).Text & "," & LVQueue.Items(i).SubItems(6).Text)

                        'download
                        SelectedItemAryLst.Add(LVQueue.Items(i).SubItems(3).Text & "|" & LVQueue.Items(i).Text)
                    Else
                        ' Adding Download 
                        DownFilesQue.Add(LVQueue.Items(i).Text & "," & LVQueue.Items(i).SubItems(1).Text & "," & LVQueue.Items(i).SubItems(2).Text & "," & LVQueue.Items(i).SubItems(3).Text & "," & LVQueue.Items(i).SubItems(4).Text & "," & LVQueue.Items(i).SubItems(5).Text & "," & LVQueue.Items(i).SubItems(6).Text)
                    End If

                Else

                    startindex = LVQueue.Items(i).Text.LastIndexOf("/")
                    EntryName = LVQueue.Items(i).Text.Substring(startindex + 1)
                    If InStr(EntryName, ".") = 0 Then
                        upFolderLst.Add(LVQueue.Items(i).Text & "," & LVQueue.Items(i).SubItems(1).Text & "," & LVQueue.Items(i).SubItems(2).Text & "," & LVQueue.Items(i).SubItems(3).Text & "," & LVQueue.Items(i).SubItems(4).Text & "," & LVQueue.Items(i).SubItems(5).Text & "," & LVQueue.Items(i).SubItems(6).Text)

                        'Addupload List contains folder name with corresponding 
                        'file Path which will be used for delete the specified 
                        'folder from the displayText.txt file is needed to be saved

                        UploadFldAryLSt.Add(LVQueue.Items(i).Text & "|" & LVQueue.Items(i).SubItems(3).Text)

                    Else

                        filesQue.Add(LVQueue.Items(i).Text & "," & LVQueue.Items(i).SubItems(1).Text & "," & LVQueue.Items(i).SubItems(2).Text & "," & LVQueue.Items(i).SubItems(3).Text & "," & LVQueue.Items(i).SubItems(4).Text & "," & LVQueue.Items(i).SubItems(5).Text & "," & LVQueue.Items(i).SubItems(6).Text)
                    End If
                End If
            Next
            ' Clearing has to wait until after the loop, because the loop reads the rows that are
            ' being removed.
            LVQueue.Items.Clear()

            'adding the download files Items
            DisplayQueueItem(DownFilesQue)
            'adding the upload files Items
            DisplayQueueItem(filesQue)

            ' QueueFilesCount counts only the local lists built in this call.
            QueueFilesCount = DownFilesQue.Count + filesQue.Count

            'adding the download Directory Items
            DisplayQueueItem(DownFolderLst)
            'adding the upload Directory Items
            DisplayQueueItem(upFolderLst)
            ' QueueFolderCount uses the whole of both form-level folder lists. These are appended
            ' to here and not emptied, so the count includes any entries they already held.
            QueueFolderCount = DownFolderLst.Count + upFolderLst.Count
            ' DisplayQueueItem raised QueueCnt once per row it added, and the count is set back to
            ' zero here.
            QueueCnt = 0
        Catch Ex As Exception
            ' Every exception is swallowed. If one occurs after the Clear, LVQueue keeps only the
            ' rows that were re-added before the failure.
            Err.Clear()
        End Try
    End Sub

    'Function used to display the items in the Queue based on arraylist
    Private Function DisplayQueueItem(ByVal alst As ArrayList) As Integer
        Dim Qstr As String
        Dim queueItem As Windows.Forms.ListViewItem
        Dim strQueueAlst() As String

        ' Recreates one LVQueue row for each string, in list order. The function never assigns a
        ' return value, so it returns 0.
        For Each Qstr In alst

            ' Each string must split into at least seven fields. Fewer fields throw on the index,
            ' and the exception reaches SortQueue's Catch.
            strQueueAlst = Qstr.Split(",")
            ' Upload rows get image 7 and every other direction gets image 6.
            If strQueueAlst(2) = "Upload" Then
                queueItem = LVQueue.Items.Add(strQueueAlst(0), 7)
            Else
                queueItem = LVQueue.Items.Add(strQueueAlst(0), 6)
            End If
            queueItem.SubItems.Add(strQueueAlst(1))
            queueItem.SubItems.Add(strQueueAlst(2))
            queueItem.SubItems.Add(strQueueAlst(3))
            queueItem.SubItems.Add(strQueueAlst(4))
            queueItem.SubItems.Add(strQueueAlst(5))
            queueItem.SubItems.Add(strQueueAlst(6))

            QueueCnt += 1

        Next
    End Function

#End Region

#Region "Filter Files"

    ''' <summary>
    ''' CSFlg selects which list view is filtered. Any value other than "Client" or "Server" does
    ''' nothing.
    ''' </summary>
    Private Sub mnuFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilter.Click

        If CSFlg = "Client" Then
            ClientFilterFiles(LVClient)
        ElseIf CSFlg = "Server" Then
            ClientFilterFiles(lvserverfiles)
        End If

    End Sub

#End Region

#Region "Status Connection"

    ''' <summary>
    ''' Both this handler and mnuConStatus_Click build a new Statusfrm, bring StatusPan to the front
    ''' and show the form modally.
    ''' </summary>
    Private Sub LblMode_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblMode.DoubleClick
        Dim Statusfrm As Statusfrm = New Statusfrm()

        Statusfrm.StatusPan.BringToFront()
        Statusfrm.ShowDialog()
    End Sub

    Private Sub mnuConStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConStatus.Click
        Dim Statusfrm As Statusfrm = New Statusfrm()

        Statusfrm.StatusPan.BringToFront()
        Statusfrm.ShowDialog()

    End Sub

#End Region

#Region "Reconnect Ftp"

    ''' <summary>
    ''' ftpconnect runs before the timer is stopped, so each start of ReconnectTimer gives one
    ''' reconnect attempt.
    ''' </summary>
    Private Sub ReconnectTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReconnectTimer.Tick
        ftpconnect()
        ReconnectTimer.Enabled = False
        ReconnectTimer.Stop()
    End Sub

#End Region

#Region "Set Client Files"

    ''' <summary>
    ''' The list and the path box are cleared and set before the directory is read. If reading
    ''' throws, LVClient stays empty and GlobalMod.ClientPath keeps its old value, because that
    ''' assignment comes after the listing.
    ''' </summary>
    Private Sub SetFileIcons(ByVal StrPath As String)
        Try
            Dim ClientDir As New System.IO.DirectoryInfo(StrPath)
            Dim ClientItem As Windows.Forms.ListViewItem

            'Clear ListView
            LVClient.Items.Clear()
            'Set current directroy to text
            TxtClientPath.Text = StrPath

            ' Without associated icons, the list uses CSImg with image 9 for folders and 8 for
            ' files. With them, items get no index and FileIcons.GetFileIcons is given the filled
            ' list afterwards.
            If GlobalMod.AssIcons = False Then
                LVClient.LargeImageList = CSImg
                LVClient.SmallImageList = CSImg

            End If

            ' Folders and files are listed in name order, as Windows lists them.
            Dim Folders() As System.IO.DirectoryInfo = ClientDir.GetDirectories
            Dim Files() As System.IO.FileInfo = ClientDir.GetFiles
            Array.Sort(Folders, AddressOf CompareNames)
            Array.Sort(Files, AddressOf CompareNames)

            'Load Directories
            For Each ClientFoldr As System.IO.DirectoryInfo In Folders
                If GlobalMod.AssIcons = False Then

                    ClientItem = LVClient.Items.Add(ClientFoldr.Name, 9)
                Else
                    ClientItem = LVClient.Items.Add(ClientFoldr.Name)
                End If

                ' Folders show a size of "0". The dates use the creation time, with a 12-hour
                ' clock and AM/PM.
                ClientItem.SubItems.Add("0")

                ClientItem.SubItems.Add(Format(ClientFoldr.CreationTime, "MM/dd/yy"))
                ClientItem.SubItems.Add(Format(ClientFoldr.CreationTime, "hh:mm:ss tt"))
                ' Tag holds the full path, separate from the display name.
                ClientItem.Tag = ClientFoldr.FullName
            Next

            'Load Files
            For Each ClientFl As System.IO.FileInfo In Files
                If GlobalMod.AssIcons = False Then
                    ClientItem = LVClient.Items.Add(ClientFl.Name, 8)
                Else
                    ClientItem = LVClient.Items.Add(ClientFl.Name)
                End If

                ClientItem.SubItems.Add(ClientFl.Length)
                ClientItem.SubItems.Add(Format(ClientFl.CreationTime, "MM/dd/yy"))
                ClientItem.SubItems.Add(Format(ClientFl.CreationTime, "hh:mm:ss tt"))
                ClientItem.Tag = ClientFl.FullName

            Next

            GlobalMod.ClientPath = StrPath
            If GlobalMod.AssIcons = True Then
                Dim FlIcon As New FileIcons
                FlIcon.GetFileIcons(LVClient)
            End If
        Catch ex As Exception
            ' Both branches only clear the error, so every exception here ends silently.
            If Err.Number = 76 Then
                Err.Clear()
            Else
                Err.Clear()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Compares names without regard to case, so "a.txt" sorts before "B.txt". One method serves
    ''' both arrays because DirectoryInfo and FileInfo both derive from FileSystemInfo.
    ''' </summary>
    Private Function CompareNames(ByVal First As System.IO.FileSystemInfo, ByVal Second As System.IO.FileSystemInfo) As Integer
        Return String.Compare(First.Name, Second.Name, True)
    End Function

#End Region

#Region "Treeview"

    Private Sub ClientTV_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ClientTV.MouseMove

        ' Any mouse movement over ClientTV sets ServerDrill.
        ServerDrill = True

    End Sub

#End Region

#Region "Queue Icons"

    Private Sub QueueMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles QueueMenu.Popup
        ' While PicConGif is visible, all five queue actions are disabled and their Visible
        ' settings are left as they were.
        If PicConGif.Visible = True Then
            mnutransferque.Enabled = False
            mnuremoveque.Enabled = False
            mnuRemoveallque.Enabled = False
            mnuQCreateGrp.Enabled = False
            mnuQOpenGrp.Enabled = False
        Else
            mnutransferque.Enabled = True
            mnuremoveque.Enabled = True
            mnuRemoveallque.Enabled = True
            mnuQCreateGrp.Enabled = True
            mnuQOpenGrp.Enabled = True

            ' When LVTransfered's Tag is "True", the transfer and group items are hidden and only
            ' the remove items stay.
            If LVTransfered.Tag = "True" Then
                mnutransferque.Visible = False
                mnuQCreateGrp.Visible = False
                mnuQOpenGrp.Visible = False
            Else
                mnutransferque.Visible = True
                mnuQCreateGrp.Visible = True
                mnuQOpenGrp.Visible = True
            End If

            ' Creating a group needs at least one queued row.
            If LVQueue.Items.Count > 0 Then
                mnuQCreateGrp.Enabled = True
            Else
                mnuQCreateGrp.Enabled = False
            End If

        End If
    End Sub

    Private Sub LVQueue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVQueue.KeyDown
        ' Reuses the menu handlers: Delete removes entries and Enter starts the transfer. The
        ' KeyEventArgs is passed on as plain EventArgs.
        If e.KeyCode = Keys.Delete Then
            mnuremoveque_Click(sender, e)
        ElseIf e.KeyCode = Keys.Enter Then
            mnutransferque_Click(sender, e)
        End If

    End Sub

    Private Sub LVQueue_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVQueue.DoubleClick
        mnutransferque_Click(sender, e)

    End Sub

    ''' <summary>
    ''' The transferred list handles only Delete, and it calls the same remove handler as the queue
    ''' does.
    ''' </summary>
    Private Sub LVTransfered_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LVTransfered.KeyDown
        If e.KeyCode = Keys.Delete Then
            mnuremoveque_Click(sender, e)
        End If
    End Sub

#End Region

#Region "List View Sorting"

    Private Sub mnuCAscending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCAscending.Click
        ' Once Sorting is not None, the ListView keeps its items ordered by text, so the
        ' folder-then-file order from SetFileIcons gets mixed.
        LVClient.Sorting = SortOrder.Ascending
    End Sub

    Private Sub mnuCDescending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCDescending.Click
        LVClient.Sorting = SortOrder.Descending
    End Sub

    Private Sub mnuSAscending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSAscending.Click
        lvserverfiles.Sorting = SortOrder.Ascending
    End Sub

    Private Sub mnuSDescending_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSDescending.Click
        lvserverfiles.Sorting = SortOrder.Descending
    End Sub

#End Region

#Region "Refresh Client Files"

    Private Sub mnuCRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCRefresh.Click
        ' Reloads whatever directory SetFileIcons last listed successfully.
        SetFileIcons(GlobalMod.ClientPath)
    End Sub

#End Region

#Region "Rename Clients Files And Folder"

    Private Sub mnuCRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCRename.Click

        Dim RenameFileDlg As New MakeDirfrm
        Try
            If LVClient.SelectedItems.Count = 0 Then Exit Sub
            ' The rename dialog hands back its result through GlobalMod.strMakedir, so the value
            ' is reset first. A dialog closed without a name leaves it empty, and the rename then
            ' does nothing.
            GlobalMod.strMakedir = ""
            RenameFileDlg.LblTitle.Text = "Rename Specification"
            RenameFileDlg.lblDirectoryName.Text = "Rename to :"
            RenameFileDlg.TxtFolder.Text = LVClient.SelectedItems(0).Text
            RenameFileDlg.ShowDialog()

            ' Paths below are built by plain concatenation, so a trailing backslash is added once
            ' and shown in the path box.
            If GlobalMod.ClientPath.EndsWith("\") = False Then
                GlobalMod.ClientPath = GlobalMod.ClientPath & "\"
                TxtClientPath.Text = GlobalMod.ClientPath
            End If

            ' Keeping the same name or giving an empty one leaves the file system untouched.
            If GlobalMod.strMakedir = LVClient.SelectedItems(0).Text Or GlobalMod.strMakedir.Length = 0 Then
                Exit Sub
            Else

                ' The code tests whether a directory with the selected name exists to choose
                ' between Directory.Move and File.Move.
                If System.IO.Directory.Exists(GlobalMod.ClientPath & LVClient.SelectedItems(0).Text) = True Then
                    System.IO.Directory.Move(GlobalMod.ClientPath & LVClient.SelectedItems(0).Text & "\", GlobalMod.ClientPath & GlobalMod.strMakedir)
                Else
                    System.IO.File.Move(GlobalMod.ClientPath & LVClient.SelectedItems(0).Text, GlobalMod.ClientPath & GlobalMod.strMakedir)
                End If
                SetFileIcons(GlobalMod.ClientPath)


            End If
        Catch e1 As Exception
            ' After the error message the rename is asked for again.
            MessageBox.Show(e1.Message, "EaZy FTP Messages", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Each retry creates a new dialog, again filled with the unchanged selected name, and
            ' adds one more call to the stack until a rename succeeds or is abandoned.
            mnuCRename_Click(sender, e)
        End Try

    End Sub

#End Region

#Region "Appears Menu Items"
    Private Sub ServerMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServerMenu.Popup

        Try

            ' When there is no connection, only DisableServerMenu runs and none of the checks
            ' below apply.
            If GlobalMod.ConnectFlag = False Then
                DisableServerMenu()
            Else
                EnableServerMenu()

                ' Disable Menu items when server selected items count changes 
                If lvserverfiles.SelectedItems.Count = 0 Then

                    ' With nothing selected, every item that acts on an entry is turned off.
                    mnuDownload.Enabled = False
                    mnuSList.Enabled = False
                    mnuSView.Enabled = False
                    mnuSExecute.Enabled = False
                    mnuSRename.Enabled = False
                    mnuSDelete.Enabled = False
                    mnuSMove.Enabled = False
                    mnuSCHMOD.Enabled = False

                End If

                ' Viewing, executing and renaming act on one entry, so they are turned off for a
                ' multiple selection. Download, delete, move and CHMOD stay as they are.
                If lvserverfiles.SelectedItems.Count >= 2 Then

                    mnuSView.Enabled = False
                    mnuSExecute.Enabled = False
                    mnuSRename.Enabled = False

                End If

                ' Image index 9 is the folder image that SetFileIcons also uses, and such entries
                ' cannot be viewed or executed. With nothing selected, SelectedItems(0) throws and
                ' the Catch skips the PicConGif block below.
                If lvserverfiles.SelectedItems(0).ImageIndex = 9 Then

                    mnuSView.Enabled = False
                    mnuSExecute.Enabled = False

                End If

                ' This block runs after the selection checks. While PicConGif is visible, download
                ' and list stay off; when it is hidden, they are turned back on whatever the
                ' selection.
                If PicConGif.Visible = True Then
                    mnuDownload.Enabled = False
                    mnuSList.Enabled = False
                    btnSUP.Enabled = False
                    btnServertDrill.Enabled = False
                Else
                    mnuDownload.Enabled = True
                    mnuSList.Enabled = True
                    btnSUP.Enabled = True
                    btnServertDrill.Enabled = True
                End If

            End If
        Catch

            ' Swallowing the error also covers the SelectedItems(0) access when nothing is
            ' selected.
            Err.Clear()

        End Try

    End Sub

    Private Sub mnuBuild_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBuild.Popup
        ' Making a group needs at least one queued row.
        If LVQueue.Items.Count > 0 Then
            mnuMakeGrp.Enabled = True
        Else
            mnuMakeGrp.Enabled = False
        End If

    End Sub

#End Region

#Region "Tray Notification"
    Private Sub ntfSystemInfo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntfSystemInfo.DoubleClick
        ' The window is always restored maximized, whatever its size was before it was minimized.
        Me.WindowState = FormWindowState.Maximized
        Me.BringToFront()
        Me.Show()
    End Sub

    Private Sub EazyMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Minimizing sends the form to the tray only when the tray option is on. With the option
        ' off, every resize hides the icon.
        If GlobalMod.systemtray = True Then
            If Me.WindowState = FormWindowState.Minimized Then
                Me.Hide()
                ntfSystemInfo.Visible = True
                ' NotifyIcon.Text allows at most 63 characters, so the text is cut there.
                ntfSystemInfo.Text = Strings.Left("EaZy FTP ...." & GlobalMod.strServerAddress, 63)
            End If
        Else
            ntfSystemInfo.Visible = False
        End If
    End Sub
#End Region

#Region "About Us"

    Private Sub mnuIAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIAbout.Click
        ' Each click opens a new, modeless About window.
        Dim AboutUs As New AboutUs
        AboutUs.StartPosition = FormStartPosition.CenterScreen
        AboutUs.Show()
    End Sub

#End Region

#Region "Exit"

    Private Sub mnuIExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIExit.Click
        ' Exit from this menu takes the same path as the main Exit item.
        mnuExit_Click(sender, e)
    End Sub

#End Region

#Region "Popup Menu"

    Private Sub ClientMenu_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientMenu.Popup

        ' Every item starts enabled. The checks below only turn items off, except the PicConGif
        ' block at the end.
        mnuCView.Enabled = True
        mnuCExecute.Enabled = True
        mnuCDelete.Enabled = True
        mnuCRename.Enabled = True

        ' List and Upload need a connection, and the selection checks below can only turn them off
        ' further.
        If GlobalMod.ConnectFlag = True Then
            mnuCList.Enabled = True
            mnuUpload.Enabled = True
        Else
            mnuCList.Enabled = False
            mnuUpload.Enabled = False
        End If

        If LVClient.SelectedItems.Count = 0 Then
            mnuCList.Enabled = False
            mnuUpload.Enabled = False
            mnuCView.Enabled = False
            mnuCExecute.Enabled = False
            mnuCDelete.Enabled = False
            mnuCRename.Enabled = False
        ElseIf LVClient.SelectedItems.Count >= 2 Then
            mnuCView.Enabled = False
            mnuCExecute.Enabled = False
            mnuCRename.Enabled = False
        End If

        ' This runs last, so PicConGif alone decides mnuUpload and mnuCList, overriding the
        ' connection and selection checks above.
        If PicConGif.Visible = True Then
            mnuUpload.Enabled = False
            mnuCList.Enabled = False
            btnSUP.Enabled = False
            btnServertDrill.Enabled = False
        Else
            mnuUpload.Enabled = True
            mnuCList.Enabled = True
            btnSUP.Enabled = True
            btnServertDrill.Enabled = True
        End If
    End Sub

#End Region

#Region "Initial Declaration"
#End Region

End Class
