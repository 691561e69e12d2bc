' Keeps a small XML cache of directory listings keyed by path, and handles the main form's menu
' commands for connecting, stopping transfers, choosing the transfer type, saving and opening
' queue groups, and uploading. The cache file Up1.xml holds one element per path under a Directory
' root; WritetoXML replaces an entry, ReadFromXML returns it, and deleteNode drops it. Queue
' groups go to Schedule.xml as one element per group whose text packs the seven queue columns of
' each row. The menu handlers share form-level state: the LVQueue list, the upload folder list,
' TB.Tag as the abort signal, and ConnectFlag.
Option Strict Off
Option Explicit On
Imports System
Imports System.Timers
Imports System.net
Imports System.net.Sockets
Imports System.IO
Imports System.Threading
Imports System.Text
Imports Microsoft.Win32
Imports System.Xml
Imports System.Diagnostics
Imports System.Data.OleDb

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

    '//////Private to EazyMain Form Variables///////
    '////////////////////////////////////

    Public Sub WritetoXML(ByVal Listing As String, ByVal Path As String)
        Dim xmlelmnt As XmlElement
        Dim xmlnde As XmlNode
        Try
            Dim listDoc As New XmlDocument
            If System.IO.File.Exists(Application.StartupPath + "\Up1.xml") = True Then
                listDoc.Load(Application.StartupPath + "\Up1.xml")
            Else
                ' With no cache file yet, work starts from an empty Directory root, and the first
                ' Save creates the file.
                listDoc.LoadXml("<!DOCTYPE Directory[]><Directory></Directory>")
            End If
            ' A path is turned into an element name by replacing each "/" with ROOT and each space
            ' with SPACE, so "/pub/my dir" becomes "ROOTpubROOTmySPACEdir"; ReadFromXML and
            ' deleteNode use the same mapping and must stay in step with it.
            Path = Path.Replace("/", "ROOT")
            Path = Path.Replace(" ", "SPACE")
            xmlnde = listDoc.DocumentElement
            xmlelmnt = listDoc.CreateElement(Path)
            xmlelmnt.InnerText = Listing
            ' One element a path: an element written before for the same path is dropped.
            If listDoc.GetElementsByTagName(Path).Count > 0 Then xmlnde.RemoveChild(listDoc.GetElementsByTagName(Path).Item(0))
            xmlnde.AppendChild(xmlelmnt)
            ' The whole document is written back on each call, so the cache file always holds
            ' every stored path.
            listDoc.Save(Application.StartupPath + "\Up1.xml")
        Catch
            ' Any failure, such as a name that is not a legal XML element name, is swallowed and
            ' the cache is left as it was on disk.
            Err.Clear()
        End Try

    End Sub

    Private Function ReadFromXML(ByVal path As String) As String
        Dim NodeValue As String
        Dim listDoc As New XmlDocument
        Try
            listDoc.Load(Application.StartupPath + "\Up1.xml")
            path = path.Replace("/", "ROOT")
            path = path.Replace(" ", "SPACE")
            Dim xmlNodelst As XmlNodeList
            xmlNodelst = listDoc.GetElementsByTagName(path)
            ' Exactly one match is needed: no element, or more than one under the same name, gives
            ' an empty string.
            If xmlNodelst.Count = 1 Then
                NodeValue = xmlNodelst(0).InnerText
            Else
                NodeValue = ""
            End If
        Catch
            Err.Clear()
        End Try
        Return NodeValue
    End Function

    Public Sub deleteNode(ByVal path As String)
        Dim xmlnde As XmlNode
        Dim listDoc As New XmlDocument
        Try
            listDoc.Load(Application.StartupPath + "\Up1.xml")
            path = path.Replace("/", "ROOT")
            path = path.Replace(" ", "SPACE")
            xmlnde = listDoc.DocumentElement
            Dim nodelist As XmlNodeList = listDoc.GetElementsByTagName(path)
            ' If no element matches, Item(0) is Nothing, the removal throws, the exception is
            ' swallowed below and the file is not saved.
            xmlnde.RemoveChild(nodelist.Item(0))
            listDoc.Save(Application.StartupPath + "\Up1.xml")
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub mnuDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisconnect.Click

        ' Closechanges runs before Disconnect, the same order the form's Closing handler uses.
        Closechanges()
        Disconnect()

    End Sub

    Private Sub mnuReconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReconnect.Click
        Reconnect()

    End Sub

    Private Sub mnuStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStop.Click
        Dim Cmd As String
        Dim Result As DialogResult
        Try
            ' Stop does nothing while not connected.
            If ConnectFlag = True Then
                ' The keepalive timer is turned off first so it does not send commands alongside
                ' the abort.
                KeepaliveTimer.Enabled = False
                objftp.clearbufferdata(226)
                Cmd = "ABOR" & vbCrLf
                ' The confirmation is only asked when there is queued work or a delete in
                ' progress; otherwise the abort is sent without asking.
                If LVQueue.Items.Count > 0 Or DeleteFlag = True Then
                    Result = MessageBox.Show("Do you the Want to Stop the Transfering Process", "EaZyFTP Messages", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If Result = DialogResult.Yes Then
                        ' TB.Tag set to ABOR is the signal FolderUpload checks between folders to
                        ' stop its loop.
                        TB.Tag = "ABOR"
                        strAbort = True
                        ' All pending work lists and the queue are emptied so nothing resumes
                        ' after the abort.
                        SelectedItemAryLst.Clear()
                        Folderarraylst.Clear()
                        UploadFldAryLSt.Clear()
                        MoveFileArylist.Clear()
                        deleteSelectedAryLst.Clear()
                        LVQueue.Items.Clear()
                        lblstatus.Text = "Aborted"
                        LblPercent.Text = ""
                        PBar.Value = 0
                        transferSchedule = False
                        objftp.ChangeMode("isQuit")
                        DeleteFlag = False
                        ' The data connection is closed before ABOR is sent on the command
                        ' connection, in both branches.
                        objftp.CloseDataConnection()
                        DisplayMessages(Cmd, MsgType.CRes)
                        objftp.SendFTPCommands(Cmd, "ABOR")
                        ' Both file views are refreshed after the abort, since a transfer may have
                        ' stopped partway.
                        SetFileIcons(ClientPath)
                        RefreshServer()
                    Else
                        Exit Sub
                    End If
                Else
                    objftp.CloseDataConnection()
                    DisplayMessages(Cmd, MsgType.CRes)
                    objftp.ChangeMode("isQuit")
                    objftp.SendFTPCommands(Cmd, "ABOR")
                End If
            End If
        Catch
            MessageBox.Show("Mnustop_Click:" & Err.Description)
            Err.Clear()
        End Try

    End Sub

    Private Sub mnuBinary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBinary.Click
        typemode = "I"
        mnuAscii.Checked = False
        mnuBinary.Checked = True
        mnuAuto.Checked = False
        LblMode.Text = "Binary Mode"
    End Sub

    Private Sub mnuAscii_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAscii.Click
        typemode = "A"
        mnuAscii.Checked = True
        mnuBinary.Checked = False
        mnuAuto.Checked = False
        LblMode.Text = "Ascii Mode"
    End Sub

    Private Sub mnuAuto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAuto.Click
        ' U is not an FTP type code; it is stored as the auto choice for the transfer code to
        ' read.
        typemode = "U"
        mnuAscii.Checked = False
        mnuBinary.Checked = False
        mnuAuto.Checked = True
        LblMode.Text = "Auto Mode"
    End Sub

    Private Sub mnuMakeGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMakeGrp.Click
        Try
            Dim xmlSchdoc As New XmlDocument
            If System.IO.File.Exists(Application.StartupPath + "\Schedule.xml") Then
                xmlSchdoc.Load(Application.StartupPath + "\Schedule.xml")
            Else
                ' With no schedule file, a new document with an empty Groups root is used and
                ' created on Save.
                xmlSchdoc.LoadXml("<Groups></Groups>")
            End If

            Dim xmkdircls As MakeDirfrm
            Dim dname As String
            xmkdircls = New MakeDirfrm
            xmkdircls.LblTitle.Text = "Enter the Group Name"
            xmkdircls.lblDirectoryName.Text = "GroupName"
            xmkdircls.ShowDialog()
            ' The dialog returns the name through the shared strMakedir field, which is cleared at
            ' once so a later prompt does not see a stale name.
            dname = strMakedir
            strMakedir = ""
            Dim i As Integer
            Dim nodevalue1 As String
            ' A cancelled or empty name leaves everything unchanged.
            If dname.Length = 0 Then Exit Sub

            ' Only GrpFlag "S" with a non-empty queue writes a group; "E" and other values do
            ' nothing.
            If GrpFlag = "S" Then
                If LVQueue.Items.Count > 0 Then
                    Dim xList As XmlNodeList = xmlSchdoc.GetElementsByTagName(dname)
                    If xList.Count = 0 Then
                        Dim docfralt As XmlDocumentFragment = xmlSchdoc.CreateDocumentFragment()
                        nodevalue1 = ""
                        ' Each queue row becomes seven comma-separated fields, the seventh passed
                        ' through ProtectPwd, and rows are joined by "~" with none trailing; two
                        ' rows give "f1,...,p1~f2,...,p2". mnuOpenGrp splits on "," and expects
                        ' exactly this order.
                        For i = 0 To LVQueue.Items.Count - 1
                            'will insert an schedule grouop

                            nodevalue1 = nodevalue1 & LVQueue.Items(i).Text & "," & LVQueue.Items(i).SubItems(1).Text & "," & LVQueue.Items(i).SubItems(2).Text & "," & _
                            LVQueue.Items(i).SubItems(3).Text & "," & LVQueue.Items(i).SubItems(4).Text & "," & LVQueue.Items(i).SubItems(5).Text & "," & ProtectPwd(LVQueue.Items(i).SubItems(6).Text)

                            If i <> LVQueue.Items.Count - 1 Then
                                nodevalue1 = nodevalue1 & "~"
                            End If

                        Next i
                        ' The group name is used as the element name, so a name that is not valid
                        ' XML makes this throw and nothing is saved.
                        docfralt.InnerXml = "<" & dname & ">" & nodevalue1 & "</" & dname & ">"
                        xmlSchdoc.DocumentElement.AppendChild(docfralt)
                        xmlSchdoc.Save(Application.StartupPath + "\Schedule.xml")
                    Else
                        If MessageBox.Show("Group Already Present,Overwrite", "EazzeFTP Messages", MessageBoxButtons.OKCancel) = DialogResult.OK Then
                            Dim rootNode As XmlNode
                            rootNode = xmlSchdoc.DocumentElement
                            ' Overwrite removes the existing group element and appends the new one
                            ' at the end of the root.
                            rootNode.RemoveChild(xList.Item(0))
                            Dim docfralt As XmlDocumentFragment = xmlSchdoc.CreateDocumentFragment()
                            nodevalue1 = ""
                            For i = 0 To LVQueue.Items.Count - 1
                                'will insert an schedule grouop

                                nodevalue1 = nodevalue1 & LVQueue.Items(i).Text & "," & LVQueue.Items(i).SubItems(1).Text & "," & LVQueue.Items(i).SubItems(2).Text & "," & _
                                LVQueue.Items(i).SubItems(3).Text & "," & LVQueue.Items(i).SubItems(4).Text & "," & LVQueue.Items(i).SubItems(5).Text & "," & ProtectPwd(LVQueue.Items(i).SubItems(6).Text)

                                If i <> LVQueue.Items.Count - 1 Then
                                    nodevalue1 = nodevalue1 & "~"
                                End If

                            Next i

                            docfralt.InnerXml = "<" & dname & ">" & nodevalue1 & "</" & dname & ">"
                            xmlSchdoc.DocumentElement.AppendChild(docfralt)
                            xmlSchdoc.Save(Application.StartupPath + "\Schedule.xml")

                        Else
                            Exit Sub
                        End If
                    End If
                End If
            ElseIf GrpFlag = "E" Then

            End If


        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub mnuOpenGrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenGrp.Click
        Try
            Dim SGrplst As ListViewItem
            Dim Grpfrm As Groupfrm
            Grpfrm = New Groupfrm
            ' queueempty and grpmode are set before the dialog opens, which makes them available
            ' to Groupfrm while it is shown.
            If LVQueue.Items.Count = 0 Then
                queueempty = True
            Else
                queueempty = False
            End If
            grpmode = "OPEN"
            Grpfrm.ShowDialog()
            ' The queue is only replaced when queuereplace is true after the dialog closes; the
            ' group name from schgrpname is shown in the mode label.
            If queuereplace = True Then
                LVQueue.Items.Clear()
                LblMode.Text = schgrpname
                Dim schqServer As Array
                Dim schgrpResp As String
                Dim schResp As Array
                schqServer = opengrp(schgrpname)
                For Each schgrpResp In schqServer
                    schResp = schgrpResp.Split(",")
                    If schResp(0) = "Upload" Then
                        SGrplst = LVQueue.Items.Add(schResp(0), 7)
                    Else
                        SGrplst = LVQueue.Items.Add(schResp(0), 7)
                    End If
                    SGrplst.SubItems.Add(schResp(1))
                    SGrplst.SubItems.Add(schResp(2))
                    SGrplst.SubItems.Add(schResp(3))
                    SGrplst.SubItems.Add(schResp(4))
                    SGrplst.SubItems.Add(schResp(5))
                    ' The seventh field goes through UnprotectPwd, reversing the ProtectPwd step
                    ' used when the group was saved.
                    SGrplst.SubItems.Add(UnprotectPwd(schResp(6)))
                Next
            End If
            ' The flag is reset so the next open does not replace the queue unless set again.
            queuereplace = False
        Catch
            Err.Clear()
        End Try

    End Sub

    Private Sub EazyMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim spfrm As Splashfrm
        spfrm = New Splashfrm
        spfrm.Close()
        ' Pending changes are handled through Closechanges before the tray icon is hidden.
        Closechanges()
        ntfSystemInfo.Visible = False
        xmldoc = Nothing
    End Sub

    Private Sub mnuUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUpload.Click
        ' DoEvents lets the wait indicator and label paint before the work below starts.
        System.Windows.Forms.Application.DoEvents()
        Dim I As Integer
        Dim Lvi As ListViewItem
        Try
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"
            ' Upload only runs while connected and when the client side is active; either exit
            ' hides the wait indicator again.
            If ConnectFlag = False Then
                PicConGif.Visible = False
                LblTab.Text = ""
                Exit Sub
            End If
            If CSFlg = "Server" Then
                PicConGif.Visible = False
                LblTab.Text = ""
                Exit Sub
            End If
            ' The server path and client path are captured now so they can be restored after
            ' folder uploads change them.
            svrpath = TxtServerpath.Text
            Dim ClPath As String
            ClPath = TxtClientPath.Text
            If LVQueue.Items.Count > 0 Then
                ' Answering No keeps the existing queue and cancels the upload; Yes clears it
                ' first.
                If MessageBox.Show("Do you want to clear the queue items and upload selected files", "Alert Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                    PicConGif.Visible = False
                    LblTab.Text = ""
                    Exit Sub
                End If
                LVQueue.Items.Clear()
            End If

            For I = 0 To LVClient.SelectedItems.Count - 1
                ' Selected folders are not queued directly; each is stored as
                ' "clientfolder|serverpath" for FolderUpload to split later.
                If System.IO.Directory.Exists(TxtClientPath.Text & "\" & LVClient.SelectedItems(I).Text) = True Then
                    Dim CliPath As String
                    If TxtClientPath.Text.EndsWith("\") = True Then
                        CliPath = TxtClientPath.Text & LVClient.SelectedItems(I).Text
                    Else
                        CliPath = TxtClientPath.Text & "\" & LVClient.SelectedItems(I).Text
                    End If
                    UploadFldAryLSt.Add(CliPath & "|" & TxtServerpath.Text)
                Else
                    Dim CliPath As String
                    If TxtClientPath.Text.EndsWith("\") = True Then
                        CliPath = TxtClientPath.Text
                    Else
                        CliPath = TxtClientPath.Text & "\"
                    End If
                    ' The client path box is given a trailing backslash so the local path in the
                    ' first column can be built by plain concatenation.
                    TxtClientPath.Text = CliPath
                    ' A queued file row has seven columns: local path, size, "Upload", remote
                    ' file, server, user and password, the order mnuMakeGrp saves.
                    Lvi = LVQueue.Items.Add(TxtClientPath.Text & LVClient.SelectedItems(I).Text, 7)
                    Lvi.SubItems.Add(LVClient.SelectedItems(I).SubItems(1).Text)
                    Lvi.SubItems.Add("Upload")
                    Lvi.SubItems.Add(strRemoteFile)
                    Lvi.SubItems.Add(strServerAddress)
                    Lvi.SubItems.Add(strUser)
                    Lvi.SubItems.Add(strPwd)
                End If
            Next
            LblLogQue_Click(sender, e)
            transferSchedule = False

            ' The auto-rename list is loaded from session info only when it is still empty.
            If AutoRenameArylist.Count = 0 Then LoadAutoRename(GetSessionInfo("AutoRename"))
            System.Windows.Forms.Application.DoEvents()
            KeepaliveTimer.Enabled = False

            ' Queued files are sent first, then selected folders, each folder through
            ' FolderUpDown.
            If LVQueue.Items.Count > 0 Then
                schedulingprocess()
            End If
            If UploadFldAryLSt.Count > 0 Then
                FolderUpload()
                UploadFldAryLSt.Clear()
                ' After folder uploads the client box, its icons and the server directory are put
                ' back to the paths captured at the start, and the working values are reset.
                TxtClientPath.Text = ClPath
                SetFileIcons(ClPath)
                ChangeDirectory(svrpath)
                lblstatus.Text = ""
                AllFlag = False
                svrpath = ""
                ClPath = ""
            End If

            lvserverfiles.Focus()
            PicConGif.Visible = False
            LblTab.Text = ""
            ' The upload, queue and group menu items are enabled again once the work is done.
            mnuUpload.Enabled = True
            mnuCList.Enabled = True
            btnSUP.Enabled = True
            mnutransferque.Enabled = True
            btnServertDrill.Enabled = True
            mnuremoveque.Enabled = True
            mnuRemoveallque.Enabled = True
            mnuQCreateGrp.Enabled = True
            mnuQOpenGrp.Enabled = True
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub FolderUpload()
        Dim strval As String
        Dim AryStrSplit As Array
        Try
            ' Each entry holds the client folder before "|" and the server path after it.
            For Each strval In UploadFldAryLSt
                AryStrSplit = strval.Split("|")
                FolderUpDown(AryStrSplit(0), AryStrSplit(1))
                ' The loop stops after the current folder once Stop has set TB.Tag to ABOR; an
                ' exception also ends it, skipping any remaining folders.
                If TB.Tag = "ABOR" Then
                    Exit For
                End If
            Next
        Catch
            Err.Clear()
        End Try
    End Sub

End Class
