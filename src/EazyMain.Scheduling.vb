' Runs the form's transfer queue and the FTP session steps around it. schedulingprocess takes row
' 0 of LVQueue and reconnects when that row names another server or no session is open. It then
' sends a CWD if needed and starts the upload or download, calling itself again after a failed CWD
' or a reconnect. DisplayQueuedFiles fills the queue from Queuearylist, trims it, runs it and then
' the folder transfers, while DeleteSchGroups drops expired entries from SchTimer.xml. Disconnect,
' Reconnect, SendTypeComand and the editor save paths send QUIT or TYPE through objftp and share
' GlobalMod's connection fields, so Reconnect must set TB.Tag before Disconnect to keep the server
' path.
Imports System.Threading
Imports System.net
Imports System.text
Imports System.io
Imports System.XMl
Imports System.Math
Imports System.Web.Mail



Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Works only on row 0, whose columns are filled as in ShowInNotePad: Text the local path, 2
    ''' the direction, 3 the remote path, 4 the server, 5 the user and 6 the password. An empty
    ''' queue ends the recursion.
    ''' </summary>
    Private Sub schedulingprocess()

        Dim slashpos As Integer
        ' The keepalive timer is stopped even when the queue is empty, and nothing in this method
        ' turns it back on.
        KeepaliveTimer.Enabled = False
        If LVQueue.Items.Count > 0 Then
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"

            If GlobalMod.ConnectFlag = True Then
                ' The open session is reused only when row 0 names the current server; otherwise
                ' the branch at the bottom disconnects and reconnects.
                If LVQueue.Items.Item(0).SubItems(4).Text = GlobalMod.strServerAddress Then
                    If LVQueue.Items.Item(0).SubItems(2).Text = "Upload" Then
                        ' Column 3 is compared whole with the current remote directory, so "/pub"
                        ' and "/pub/" count as different and a CWD is sent.
                        If LVQueue.Items.Item(0).SubItems(3).Text = GlobalMod.strRemoteFile Then
                            GlobalMod.transferSchedule = True
                            objftp.clearbufferdata(226)
                            UploadingFiles()
                        Else
                            objftp.clearbufferdata(226)
                            Dim cwdcomd As String
                            cwdcomd = "CWD " & LVQueue.Items.Item(0).SubItems(3).Text & ControlChars.CrLf
                            GlobalMod.transferSchedule = True
                            DisplayMessages(cwdcomd, MsgType.CRes)
                            objftp.ChangeMode("isSetCurrentDirectory")
                            objftp.SendFTPCommands(cwdcomd, "CWD")
                            ' 550 is the FTP reply for an unavailable file or directory.
                            ' iReplycode is read right after SendFTPCommands, so this relies on
                            ' that call having stored the CWD reply. On 550 the row is dropped and
                            ' the recursion moves to the next row.
                            If iReplycode <> 550 Then
                                UploadingFiles()
                            Else
                                LVQueue.Items.Item(0).Remove()
                                schedulingprocess()
                            End If

                        End If
                    Else
                        ' The download path is split at its last "/" to get the folder, for
                        ' example "/pub/docs/a.txt" gives index 9 and folder "/pub/docs", so the
                        ' path must contain a "/".
                        slashpos = LVQueue.Items.Item(0).SubItems(3).Text.LastIndexOf("/")
                        Dim remotefilepath As String = LVQueue.Items.Item(0).SubItems(3).Text.Substring(0, slashpos)
                        If GlobalMod.SaveFlag = True Then

                            ' With SaveFlag set, the row's own local path becomes the download
                            ' target; DisplayQueuedFiles sets it only for its first run.
                            GlobalMod.SavePath = LVQueue.Items.Item(0).Text
                        End If

                        If remotefilepath = GlobalMod.strRemoteFile Then
                            GlobalMod.transferSchedule = True
                            objftp.clearbufferdata(226)
                            DownloadingFiles()
                        Else
                            objftp.clearbufferdata(226)
                            Dim cwdcomd As String
                            cwdcomd = "CWD " & remotefilepath & ControlChars.CrLf
                            GlobalMod.transferSchedule = True
                            DisplayMessages(cwdcomd, MsgType.CRes)
                            objftp.ChangeMode("isSetCurrentDirectory")
                            objftp.SendFTPCommands(cwdcomd, "CWD")
                            If iReplycode <> 550 Then
                                DownloadingFiles()
                            Else
                                LVQueue.Items.Item(0).Remove()
                                schedulingprocess()
                            End If

                        End If
                    End If

                Else
                    objftp.clearbufferdata(226)
                    ' Up1.xml is reset before the session to the old server is closed.
                    Closechanges()
                    ' Disconnect empties the queue, so the jobs are put back after it.
                    Dim jobs(LVQueue.Items.Count - 1) As ListViewItem
                    LVQueue.Items.CopyTo(jobs, 0)
                    Disconnect()
                    LVQueue.Items.AddRange(jobs)
                    GlobalMod.ConnectMode = "Reconnect"
                    ' After AddRange, row 0 is the same job as before the disconnect, so the new
                    ' connection settings come from it.
                    GlobalMod.strServerAddress = LVQueue.Items.Item(0).SubItems(4).Text
                    GlobalMod.strUser = LVQueue.Items.Item(0).SubItems(5).Text
                    GlobalMod.strPwd = LVQueue.Items.Item(0).SubItems(6).Text
                    If LVQueue.Items.Item(0).SubItems(2).Text = "Upload" Then
                        ' Uploads connect straight into column 3; downloads connect into its
                        ' folder, cut at the last "/" as above.
                        GlobalMod.strServerPath = LVQueue.Items.Item(0).SubItems(3).Text
                    Else
                        slashpos = LVQueue.Items.Item(0).SubItems(3).Text.LastIndexOf("/")
                        GlobalMod.strServerPath = LVQueue.Items.Item(0).SubItems(3).Text.Substring(0, slashpos)
                    End If
                    ' The port is fixed at 21, the standard FTP control port, whatever the
                    ' previous session used.
                    GlobalMod.intPort = 21

                    ftpconnect()
                    ' A server that cannot be reached ends the run; the log tells why.
                    If GlobalMod.ConnectFlag = True Then schedulingprocess()
                End If
            Else
                ' No session is open, so the same settings are taken from row 0 without a
                ' disconnect first.
                GlobalMod.ConnectMode = "Reconnect"
                GlobalMod.strServerAddress = LVQueue.Items.Item(0).SubItems(4).Text
                GlobalMod.strUser = LVQueue.Items.Item(0).SubItems(5).Text
                GlobalMod.strPwd = LVQueue.Items.Item(0).SubItems(6).Text
                If LVQueue.Items.Item(0).SubItems(2).Text = "Upload" Then
                    GlobalMod.strServerPath = LVQueue.Items.Item(0).SubItems(3).Text
                Else
                    slashpos = LVQueue.Items.Item(0).SubItems(3).Text.LastIndexOf("/")
                    GlobalMod.strServerPath = LVQueue.Items.Item(0).SubItems(3).Text.Substring(0, slashpos)
                End If
                GlobalMod.intPort = 21

                ftpconnect()
                If GlobalMod.ConnectFlag = True Then schedulingprocess()
            End If


        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Handles only the first entry of QueueGrps per call. Its text is split on "-" into tag names,
    ''' so "A-B" searches elements named A and B anywhere in SchTimer.xml, and each of them must
    ''' hold text that CDate can read.
    ''' </summary>
    Public Sub DeleteSchGroups()
        Dim doc As New Xml.XmlDocument
        Dim dleNode As Xml.XmlElement
        Dim ct As Integer
        Dim x, strListGrps As String
        Dim Schdgrouparray As Array
        Try
            If QueueGrps.Count > 0 Then
                ' With no resolver, external resources named in the file are not fetched while it
                ' loads.
                doc.XmlResolver = Nothing
                doc.Load(Application.StartupPath & "\SchTimer.xml")
                strListGrps = QueueGrps.Item(0)
                Schdgrouparray = strListGrps.Split("-")
                dleNode = doc.DocumentElement
                For Each x In Schdgrouparray
                    Dim qlst As Xml.XmlNodeList = doc.GetElementsByTagName(x)
                    For ct = 0 To qlst.Count - 1
                        ' Only the first expired element of each tag is removed.
                        If CDate(qlst.Item(ct).InnerText) <= Now() Then
                            ' RemoveChild works only on direct children of the root. A deeper
                            ' match, an unreadable date or a missing file throws into the empty
                            ' Catch, so the group stays queued and the file is not saved. Leaving
                            ' the loop at once also avoids indexing the tag list after the removal
                            ' has shrunk it.
                            dleNode.RemoveChild(qlst.Item(ct))
                            Exit For
                        End If

                    Next
                Next
                ' The group is dequeued only after all its tags have been handled, and before the
                ' save.
                QueueGrps.RemoveAt(0)


                doc.Save(Application.StartupPath & "\SchTimer.xml")
            End If
        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Each Queuearylist entry is expanded by GlobalMod.opengrp into records of at least seven
    ''' comma-separated fields. The seventh field passes through UnprotectPwd before it becomes the
    ''' password column. A record with fewer fields throws, and the Catch reports it, skipping the
    ''' whole run.
    ''' </summary>
    Public Sub DisplayQueuedFiles()
        Dim TxtPath As String
        Dim Queuelist As String
        Dim QueueListSplit As Array
        Dim Qry As ListViewItem
        Dim z As Integer


        Try
            For z = 0 To Queuearylist.Count - 1
                Queuelist = Queuearylist.Item(z)
                QueueListSplit = GlobalMod.opengrp(Queuelist)
                Dim y As String
                For Each y In QueueListSplit
                    Dim Qactstr As String = y
                    ' Reassigning QueueListSplit does not disturb the loop, because For Each took
                    ' the array's enumerator once at the start.
                    QueueListSplit = Qactstr.Split(",")
                    Qry = LVQueue.Items.Add(QueueListSplit(0))
                    Qry.SubItems.Add(QueueListSplit(1))
                    Qry.SubItems.Add(QueueListSplit(2))
                    Qry.SubItems.Add(QueueListSplit(3))
                    Qry.SubItems.Add(QueueListSplit(4))
                    Qry.SubItems.Add(QueueListSplit(5))
                    Qry.SubItems.Add(UnprotectPwd(QueueListSplit(6)))
                Next
            Next
            Queuearylist.Clear()
            KeepaliveTimer.Enabled = False
            SortQueue()
            Dim i As Integer
            i = QueueFilesCount

            GlobalMod.SaveFlag = True

            ' Trims the queue to its first QueueFilesCount rows. Each pass removes index i, and
            ' the next row slides into that index. With 5 rows and i = 3, the loop runs for z = 4
            ' and 3 and leaves 3 rows; if i is at least the row count, nothing is removed.
            For z = LVQueue.Items.Count - 1 To i Step -1
                LVQueue.Items.Item(i).Remove()
            Next
            ' The queue is run twice: first with SaveFlag set, so downloads use each row's own
            ' local path, then with it cleared.
            schedulingprocess()
            GlobalMod.SaveFlag = False
            schedulingprocess()
            ' The client path is read before the folder transfers, so the icons are refreshed for
            ' the path as it stood then.
            TxtPath = TxtClientPath.Text
            GlobalMod.optFlag = True
            DownloadFolders()
            SetFileIcons(TxtPath)
            lblstatus.Text = ""

            GlobalMod.optFlag = True

            FolderUpload()
            AllFlag = False
            lblstatus.Text = ""

            UploadFldAryLSt.Clear()
            upFolderLst.Clear()
            DownFolderLst.Clear()
        Catch
            ' The failure that stopped the queued jobs is shown in the log.
            DisplayMessages(Err.Description & vbCrLf, 3)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Acts only while connected, and by fileMode: View opens the local copy in Notepad, Execute
    ''' hands it to the shell's associated program, and Editor does nothing. The quotes keep a path
    ''' with spaces as one Notepad argument.
    ''' </summary>
    Private Sub ShowInNotePad(ByVal viewpath As String)
        Try
            If GlobalMod.ConnectFlag = True Then
                If GlobalMod.fileMode = "View" Then


                    Dim p As Process
                    p = System.Diagnostics.Process.Start("NotePad.exe", """" & viewpath & """")
                    ' WaitForExit blocks the form until Notepad closes, so the save question comes
                    ' only after editing.
                    p.WaitForExit()
                    Dim msgres As DialogResult
                    ' No is the default button, and answering No deletes the local copy.
                    msgres = MessageBox.Show("Do you want to Save the File at the Remote Site", "Eazy FTP MEssages", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If msgres = DialogResult.Yes Then
                        p.Close()
                        GlobalMod.StrFilePathName = viewpath
                        ' Queues the file as an upload to strRemoteFile/StrFileName with the
                        ' current server and credentials, in the columns schedulingprocess reads.
                        ' It then sends TYPE A, ASCII mode, with objftp in isUploadFile mode.
                        Dim ly As ListViewItem = Me.LVQueue.Items.Add(viewpath)
                        ly.SubItems.Add("0")
                        ly.SubItems.Add("Upload")
                        ly.SubItems.Add(GlobalMod.strRemoteFile & "/" & GlobalMod.StrFileName)
                        ly.SubItems.Add(GlobalMod.strServerAddress)
                        ly.SubItems.Add(GlobalMod.strUser)
                        ly.SubItems.Add(GlobalMod.strPwd)
                        Dim sendcmd As String
                        sendcmd = "TYPE A" & ControlChars.CrLf
                        deleteNode(TxtServerpath.Text)
                        DisplayMessages(sendcmd, MsgType.CRes)
                        objftp.ChangeMode("isUploadFile")
                        objftp.SendFTPCommands(sendcmd, "TYPE")

                    Else
                        p.Close()
                        File.Delete(viewpath)
                        Exit Sub
                    End If

                ElseIf GlobalMod.fileMode = "Execute" Then
                    System.Diagnostics.Process.Start(viewpath)

                ElseIf GlobalMod.fileMode = "Editor" Then

                End If
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' strServerPath is copied from the server path box, and TB.Tag is set before Disconnect so
    ''' that Disconnect keeps this path instead of writing "Null"; ftpconnect then reconnects with
    ''' it.
    ''' </summary>
    Public Sub Reconnect()
        Dim LogStatus As String
        Dim intIndex As Integer

        Try
            GlobalMod.strServerPath = TxtServerpath.Text
            TB.Tag = "Reconnect"
            Disconnect()
            Dim logsetting As String = GetSessionInfo("Log")
            ' The log setting's last "|"-separated part decides, so "x|ON" gives "ON" and clears
            ' the log. With no "|" the index is -1 and the whole string is compared.
            intIndex = logsetting.LastIndexOf("|")
            LogStatus = logsetting.Substring(intIndex + 1)
            If LogStatus = "ON" Then
                rtbMessages.Clear()
            End If

            GlobalMod.ConnectFlag = False
            GlobalMod.ConnectMode = "Reconnect"
            ftpconnect()
        Catch
            Err.Clear()
        End Try


    End Sub

    ''' <summary>
    ''' Runs the QUIT sequence only when ConnectFlag is set; otherwise it just hides the busy
    ''' indicator. It also empties LVQueue.
    ''' </summary>
    Public Sub Disconnect()
        Dim quitcmd As String
        Try
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"
            If GlobalMod.ConnectFlag = True Then
                Closechanges()
                lblstatus.Text = GlobalMod.StrSiteName & " : " & GlobalMod.strServerAddress & " disconnected.."
                Me.Text = lblstatus.Text
                If LVQueue.Items.Count > 0 Then
                    LVQueue.Items.Clear()
                End If
                KeepaliveTimer.Enabled = False
                objftp.clearbufferdata(226)
                quitcmd = "QUIT" & ControlChars.CrLf
                DisplayMessages("Disconnecting" & ControlChars.CrLf, 4)
                ' strServerPath survives only when Frmflag is set or TB.Tag reads Reconnect. The
                ' tag is cleared right after, so the next plain disconnect resets the path.
                If GlobalMod.Frmflag = False Then
                    If TB.Tag = "Reconnect" Then
                    Else
                        GlobalMod.strServerPath = "Null"
                    End If
                End If
                TB.Tag = ""
                GlobalMod.ConnectMode = "Disconnect"
                objftp.ChangeMode("isQuit")
                objftp.SendFTPCommands(quitcmd, "QUIT")
                lvserverfiles.Items.Clear()
                lblstatus.Text = ""
                TxtServerpath.Text = ""
                lblTransfer.Text = ""
                ServerTV.Nodes.Clear()
                btnSUP.Enabled = False
                GlobalMod.ConnectFlag = False

                ' The sound plays only when the switch reads "ON" and a sound file is named.
                If GlobalMod.DisconnectSoundFlag = "ON" Then
                    If GlobalMod.DisconnectSound <> "" Then
                        WinPlayer.FileName = GlobalMod.DisconnectSound
                        WinPlayer.Play()
                    End If
                End If

            End If
            PicConGif.Visible = False
            LblTab.Text = ""
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Repeats ShowInNotePad's Yes branch for the file at editorPath: it queues the upload row,
    ''' then sends TYPE A in isUploadFile mode.
    ''' </summary>
    Public Sub SavetoRemote()
        Try
            GlobalMod.StrFilePathName = GlobalMod.editorPath
            Dim ly As ListViewItem = Me.LVQueue.Items.Add(GlobalMod.editorPath)
            ly.SubItems.Add("0")
            ly.SubItems.Add("Upload")
            ly.SubItems.Add(GlobalMod.strRemoteFile & "/" & GlobalMod.StrFileName)
            ly.SubItems.Add(GlobalMod.strServerAddress)
            ly.SubItems.Add(GlobalMod.strUser)
            ly.SubItems.Add(GlobalMod.strPwd)
            Dim scmd As String
            scmd = "TYPE A" & ControlChars.CrLf
            deleteNode(TxtServerpath.Text)
            DisplayMessages(scmd, MsgType.CRes)
            objftp.ChangeMode("isUploadFile")
            objftp.SendFTPCommands(scmd, "TYPE")
        Catch
            Err.Clear()
        End Try
    End Sub
    Public Sub SendTypeComand(ByVal ext As String, ByVal status As String)
        Dim strSendTypeCmd As String
        Try
            If GlobalMod.typemode = "A" Then
                strSendTypeCmd = "TYPE A" & ControlChars.CrLf
            ElseIf GlobalMod.typemode = "I" Then
                strSendTypeCmd = "TYPE I" & ControlChars.CrLf
            ElseIf GlobalMod.typemode = "U" Then
                If ext = "jpg" Or ext = "gif" Or ext = "ico" Or ext = "bmp" Or ext = "zip" Then
                    strSendTypeCmd = "TYPE I" & ControlChars.CrLf
                Else
                    strSendTypeCmd = "TYPE A" & ControlChars.CrLf
                End If
            End If
            deleteNode(TxtServerpath.Text)
            DisplayMessages(strSendTypeCmd, MsgType.CRes)
            objftp.ChangeMode(status)
            objftp.SendFTPCommands(strSendTypeCmd, "TYPE")
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Compares GlobalMod.StrFileName with each item's text. On a match it shows Statusfrm with
    ''' Overwrite disabled. If optFlag is set afterwards it checks again, so the dialog repeats
    ''' until the name is free; otherwise Exit Function returns False, because the function's value
    ''' was never set.
    ''' </summary>
    Private Function CheckForFile(ByVal fname As String, ByVal lv As ListView) As Boolean
        Dim x As Integer
        Dim chk As Boolean
        For x = 0 To lv.Items.Count - 1
            If GlobalMod.StrFileName = lv.Items.Item(x).Text Then
                chk = True
                Exit For
            Else
                chk = False
            End If

        Next
        If chk = True Then
            Dim Renme As New Statusfrm
            Renme.StatusPan.SendToBack()
            Renme.SchedulePan.SendToBack()
            Renme.btnOverwrite.Enabled = False
            Renme.btnOverwrite.BackColor = Color.Gainsboro
            Renme.LblFile.Text = GlobalMod.StrFileName & "Already Exists do you want to Rename"
            Renme.btnRename.Focus()
            Renme.ShowDialog()
            Renme.Dispose()
            If GlobalMod.optFlag = True Then
                chk = CheckForFile(GlobalMod.StrFileName, lv)
            Else
                Exit Function
            End If
        End If
        Return chk
    End Function

    ''' <summary>
    ''' Overwrites Up1.xml in the startup folder with an empty Directory root, discarding what it
    ''' held; any failure is ignored.
    ''' </summary>
    Public Sub Closechanges()
        Try
            Dim dom2 As New Xml.XmlDocument()
            dom2.LoadXml("<!DOCTYPE Directory[]><Directory></Directory>")
            dom2.Save(Application.StartupPath & "\Up1.xml")
        Catch
            Err.Clear()
        End Try

    End Sub

End Class
