' Drives the FTP session by reacting to each server reply: the objftp DataArrival handler reads
' the three-digit reply code, logs the reply, then picks the next command from the current mode
' and the command the reply answers. Each branch that continues a sequence calls ChangeMode where
' the mode must change, then SendFTPCommands with a command name; the branches expect that name
' back as FtpCommand and that mode back as InternalState with the next reply. Login, listing,
' upload, download, rename, move, delete, view and quit therefore each run as a chain of replies
' rather than as one call. The mode is copied into the form's CurrentState, while transfer queues,
' retry counters and flags are form state shared with other methods. CheckCompleteStatus applies
' the chosen after-transfer action once a transfer queue has emptied.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO

Imports System.Net.Sockets

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

    'Number of Connection Retries

    Private Sub objftp_DataArrival(ByVal ServerResponse As String, ByVal FtpCommand As String, ByVal InternalState As String) Handles objftp.DataArrival
        ' Runs once per server reply: ServerResponse is the raw reply text, FtpCommand the name
        ' the branches below passed to SendFTPCommands (empty for the greeting), and InternalState
        ' the mode. DoEvents lets pending window messages, including other handlers, run first, so
        ' form state can change before the reply is read.
        Application.DoEvents()
        Application.DoEvents()

        ' Holds the reply code. With Option Strict Off the three-character substring is converted
        ' to Integer implicitly, so "230 Logged in" gives 230.
        Dim chkint As Integer

        ' A reply that is Nothing, shorter than three characters, or whose first three characters
        ' are not a number throws here. After USER such a reply is taken as 331 so the password is
        ' still sent; after any other command chkint stays 0, which counts as a normal reply below
        ' and matches no code branch.
        Try
            chkint = ServerResponse.Substring(0, 3)
        Catch ex As Exception
            If FtpCommand = "USER" Then
                chkint = 331
            End If
        End Try
        ' Codes up to 398 are logged as message type 1, and 399 or above go to the error branch.
        ' Replies that arrive in isOptionCommands mode reach the log only while KeepAlive is ON.
        If chkint < 399 Then
            If InternalState = "isOptionCommands" Then

                If InternalState = "isOptionCommands" And KeepAlive = "ON" Then
                    DisplayMessages(ServerResponse, 1)
                End If

            Else
                DisplayMessages(ServerResponse, 1)
            End If

        Else
            ' 421 is logged as type 1 and forces the mode to isFreeState, which is copied into
            ' CurrentState below and sends control to the teardown-and-reconnect branch whatever
            ' mode the reply arrived in. Every other code of 399 or more is logged as type 3.
            If chkint = 421 Then
                DisplayMessages(ServerResponse, 1)
                InternalState = "isFreeState"
            Else
                DisplayMessages(ServerResponse, 3)
            End If
        End If


        Select Case FtpCommand '04-4-2005
            Case Else

        End Select
        ' CurrentState keeps the mode, including the 421 override, for the rest of the form; the
        ' dispatch below reads it rather than the parameter.
        CurrentState = InternalState
        Application.DoEvents()

        ' Receives the listing text from the data connection in the LIST branches.
        Dim LocRcvdData As String

        With objftp
            ' Dispatch has three levels: mode, then the command the reply answers, then the reply
            ' code. A reply whose code has no Case is only logged, so the sequence stops there and
            ' no further command is sent.
            Select Case CurrentState

                Case "isConnect"
                    Select Case FtpCommand
                        Case ""
                            Select Case chkint
                                ' 220 is the greeting on a new control connection, so login starts
                                ' here. With mnuConnectURL unchecked the stored user name is sent;
                                ' when it is checked the user is prompted for one.
                                Case 220
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(5)
                                    If mnuConnectURL.Checked = False Then
                                        Dim ComStr As String
                                        ComStr = "USER " & .UserName & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)
                                        .SendFTPCommands(ComStr, "USER")
                                    Else
                                        Dim prompt As New MakeDirfrm
                                        prompt.lblDirectoryName.Text = "UserName"
                                        prompt.LblTitle.Text = "Enter UserName"
                                        ' ShowDialog blocks until the prompt closes, and strUser
                                        ' is read afterwards. User name u with server address s is
                                        ' sent as "USER u@s".
                                        prompt.ShowDialog()
                                        If strUser <> "" Then

                                            .UserName = strUser

                                            Dim ComStr As String
                                            ComStr = "USER " & .UserName & "@" & GlobalMod.strServerAddress & vbCrLf
                                            DisplayMessages(ComStr, MsgType.CRes)
                                            .SendFTPCommands(ComStr, "USER")
                                        Else
                                            mnuConnectURL.Checked = False
                                            Closechanges()                                        'Closing the changes of the ftp
                                            Disconnect()
                                        End If
                                    End If
                            End Select
                        Case "USER" 'Checking the response of the user command.
                            Application.DoEvents()
                            Select Case chkint
                                ' 230 after USER means the server needs no password; nothing is
                                ' sent, so the PWD or CWD step that follows a successful PASS does
                                ' not run.
                                Case 230
                                Case 331
                                    If mnuConnectURL.Checked = False Then
                                        Dim ComStr As String
                                        ComStr = "PASS " & .Password & vbCrLf
                                        ' Only the masked text is logged; ComStr with the real
                                        ' password goes to the server alone.
                                        DisplayMessages("PASS [Hidden]" & vbCrLf, MsgType.CRes)
                                        Application.DoEvents()
                                        .SendFTPCommands(ComStr, "PASS")
                                    Else
                                        Dim prompt As New MakeDirfrm
                                        prompt.lblDirectoryName.Text = "Password"
                                        prompt.LblTitle.Text = "Enter Password"
                                        prompt.TxtFolder.PasswordChar = "*"
                                        prompt.ShowDialog()
                                        If strPwd <> "" Then
                                            .Password = GlobalMod.strPwd

                                            Dim ComStr As String
                                            ComStr = "PASS " & .Password & vbCrLf
                                            DisplayMessages("PASS [Hidden]" & vbCrLf, MsgType.CRes)
                                            Application.DoEvents()
                                            .SendFTPCommands(ComStr, "PASS")
                                        Else
                                            mnuConnectURL.Checked = False
                                            Closechanges()                                        'Closing the changes of the ftp
                                            Disconnect()
                                        End If
                                    End If
                                ' Any USER reply other than 230 or 331, including 0 from an
                                ' unreadable reply, ends the session with no retry, unlike a
                                ' failed PASS.
                                Case Else
                                    mnuConnectURL.Checked = False
                                    Closechanges()                                        'Closing the changes of the ftp
                                    Disconnect()
                            End Select
                        Case "PASS" 'Chekcing the response of the password command
                            Application.DoEvents()
                            Select Case chkint
                                Case 230
                                    lblstatus.Text = GlobalMod.StrSiteName & " : " & GlobalMod.strServerAddress & " Connected"
                                    Me.Text = lblstatus.Text
                                    mnuConnectURL.Checked = False

                                    ' A server path of "Null" or empty means no start directory,
                                    ' so PWD is sent directly. Otherwise the mode switches to
                                    ' isSetCurrentDirectory before CWD is sent, because the CWD
                                    ' reply branch exists only under that mode.
                                    If GlobalMod.strServerPath = "Null" Or GlobalMod.strServerPath = "" Then
                                        Dim ComStr As String
                                        ComStr = "PWD" & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)
                                        Application.DoEvents()
                                        Threading.Thread.Sleep(5)
                                        .SendFTPCommands(ComStr, "PWD")
                                    Else

                                        Dim ComStr As String

                                        ComStr = "CWD " & GlobalMod.strServerPath & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)
                                        Application.DoEvents()

                                        .ChangeMode("isSetCurrentDirectory")
                                        .SendFTPCommands(ComStr, "CWD")

                                    End If
                                ' A failed PASS retries the whole connection. intConRetry counts
                                ' attempts against ConRetry and is shared with the isError branch:
                                ' with ConRetry 2, the first and second failures call ftpconnect
                                ' again with errflag set, and the third resets the counter to 0
                                ' and disconnects. A 257 PWD reply also resets it, so only
                                ' consecutive failures count.
                                Case Else

                                    intConRetry = intConRetry + 1
                                    If intConRetry <= ConRetry Then
                                        errflag = True
                                        Call ftpconnect()
                                    Else
                                        intConRetry = 0
                                        mnuConnectURL.Checked = False
                                        Disconnect()
                                    End If
                            End Select
                        Case "PWD"
                            Application.DoEvents()
                            Threading.Thread.Sleep(5)

                            Select Case chkint
                                ' 257 ends login and every operation that re-sends PWD.
                                ' SetDirectoryResponce receives the reply text. If ReadFromXML
                                ' returns text for the path in TxtServerpath, that text is listed
                                ' directly and no data connection is opened. Only an empty result
                                ' starts the TYPE A, PASV, LIST chain.
                                Case 257
                                    intConRetry = 0
                                    SetDirectoryResponce(ServerResponse)
                                    Dim ServerPath As String
                                    ServerPath = Me.ReadFromXML(TxtServerpath.Text)
                                    If ServerPath <> "" Then
                                        GetFileList(ServerPath)
                                        btnSUP.Enabled = True
                                        EnableKeepAliveTimer()
                                    Else
                                        Dim ComStr As String = "TYPE A" & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)
                                        Application.DoEvents()
                                        Threading.Thread.Sleep(5)
                                        ' ChangeMode comes before the send so that the TYPE reply
                                        ' is dispatched to isEnumFiles.
                                        .ChangeMode("isEnumFiles") 'Changing the state to enum files state

                                        .SendFTPCommands(ComStr, "TYPE")
                                    End If
                            End Select
                    End Select

                    'Displays the entire file list
                Case "isEnumFiles"
                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "TYPE"
                            Select Case chkint
                                Case 200
                                    Dim ComStr As String = "PASV" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    Application.DoEvents()
                                    .SendFTPCommands(ComStr, "PASV")
                            End Select

                        Case "PASV"

                            Select Case chkint
                                Case 227
                                    ' SendPortCommand is handed the 227 reply text, which carries
                                    ' the passive address, before LIST is sent. The data channel
                                    ' therefore exists before the server starts sending the
                                    ' listing.
                                    .SendPortCommand(ServerResponse, "PORT")
                                    Dim ComStr As String = "LIST" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    Application.DoEvents()
                                    .SendFTPCommands(ComStr, "LIST")
                            End Select
                        Case "LIST"
                            TB.Tag = ""
                            Select Case chkint
                                ' 150 or 125 opens the transfer. If the completion code 226 is not
                                ' in the same reply text, SuccessfulArrival("LIST") is called and
                                ' the listing is taken from the later 226 reply. If both codes
                                ' arrived in one chunk, as in "150 ...\r\n226 ...", the listing is
                                ' read here. InStr is 1-based and returns 0 only when the text is
                                ' absent.
                                Case 150, 125
                                    If InStr(ServerResponse, "226") = 0 Then
                                        objftp.SuccessfulArrival("LIST")
                                    Else

                                        LocRcvdData = .RcvDataFromServer()
                                        ' The listing is stored under the current server path
                                        ' before being shown. This is the same key ReadFromXML
                                        ' uses after PWD, so a later visit to this path can list
                                        ' it without LIST.
                                        WritetoXML(LocRcvdData, TxtServerpath.Text)
                                        GetFileList(LocRcvdData)
                                        ' When the reply contains "226 Quotas off" the buffer is
                                        ' neither cleared nor logged.
                                        If InStr(ServerResponse, "226 Quotas off") = 0 Then
                                            DisplayMessages(objftp.clearbufferdata(chkint), 1)
                                        End If
                                        ' The keep-alive timer starts only while ConnectFlag is set.
                                        If ConnectFlag = True Then
                                            EnableKeepAliveTimer()
                                        End If

                                    End If
                                    System.Windows.Forms.Application.DoEvents()

                                ' 226 on its own repeats the receive, store and list steps. Here
                                ' the buffered text is cleared without being logged, and AllFlag
                                ' and btnSUP are reset as well.
                                Case 226 'Case 226 and case 125/150 can be combined

                                    LocRcvdData = .RcvDataFromServer()


                                    WritetoXML(LocRcvdData, TxtServerpath.Text)
                                    GetFileList(LocRcvdData)

                                    If InStr(ServerResponse, "226 Quotas off") = 0 Then
                                        objftp.clearbufferdata(chkint)
                                    End If

                                    If ConnectFlag = True Then
                                        EnableKeepAliveTimer()
                                    End If
                                    AllFlag = False
                                    btnSUP.Enabled = True
                            End Select
                    End Select
                Case "isSetCurrentDirectory"
                    Select Case FtpCommand
                        Case "CWD"
                            Select Case chkint
                                ' A successful CWD is followed by PWD under isConnect, so the new
                                ' directory is confirmed and listed through the same 257 branch
                                ' used after login. Any other code only records chkint in
                                ' iReplycode, and the sequence stops.
                                Case 250
                                    Dim ComStr As String
                                    ComStr = "PWD" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .ChangeMode("isConnect")
                                    .SendFTPCommands(ComStr, "PWD")
                                Case Else
                                    iReplycode = chkint
                            End Select

                    End Select
                Case "isUploadFile" 'Used for uploading files.

                    Application.DoEvents()
                    Select Case FtpCommand
                        ' Upload runs TYPE, then PASV, then STOR of GlobalMod.StrFileName. The
                        ' local data comes from StrFilePathName once the server answers 150 or
                        ' 125.
                        Case "TYPE"
                            Select Case chkint
                                Case 200
                                    Dim ComStr As String = "PASV" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)

                                    .SendFTPCommands(ComStr, "PASV")

                                    Exit Select
                            End Select
                            Exit Select
                        Case "PASV"
                            Application.DoEvents()
                            Select Case chkint
                                Case 227
                                    '8-4-2005
                                    .SendPortCommand(ServerResponse, "PORT")
                                    Dim ComStr As String = "STOR " & GlobalMod.StrFileName & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)

                                    .SendFTPCommands(ComStr, "STOR")

                                    Exit Select

                                Case Else
                                    Exit Select
                            End Select
                            Exit Select
                        Case "STOR"
                            Application.DoEvents()
                            Select Case chkint
                                ' 150 or 125 means the server is ready to receive, and UploadData
                                ' sends the local file named by StrFilePathName. The 226 that
                                ' follows closes out the file.
                                Case 150, 125

                                    .UploadData(GlobalMod.StrFilePathName)
                                    '19-04-2005

                                Case 226
                                    ' 226 finishes one queued file. The finished file is taken to
                                    ' be the first LVQueue row, and removing it from an empty list
                                    ' would throw. If rows remain, schedulingprocess continues.
                                    ' Otherwise the scheduled groups are dropped and, with
                                    ' Queuearylist also empty, CheckCompleteStatus decides whether
                                    ' the session ends or the listing is refreshed.
                                    MovetoTransfered("STOR")
                                    ' The sound plays only when TransferSoundFlag is exactly "ON".
                                    If TransferSoundFlag = "ON" Then
                                        WinPlayer.FileName = TransferSound
                                        WinPlayer.Play()
                                    End If
                                    transferarylist.Add(StrFileName)
                                    LVQueue.Items.Item(0).Remove()
                                    If LVQueue.Items.Count > 0 Then
                                        schedulingprocess()

                                    Else
                                        If Queuearylist.Count = 0 Then
                                            GlobalMod.transferSchedule = False

                                            DeleteSchGroups()

                                            ' A True result means the connection was already
                                            ' closed, so no PWD is sent. False sends PWD under
                                            ' isConnect after deleteNode is given the current
                                            ' server path, the same key the stored listing uses.
                                            If CheckCompleteStatus() = False Then
                                                Dim ComStr As String = "PWD" & vbCrLf
                                                deleteNode(TxtServerpath.Text)
                                                DisplayMessages(ComStr, MsgType.CRes)
                                                .ChangeMode("isConnect")
                                                .SendFTPCommands(ComStr, "PWD")
                                            End If

                                        Else

                                            ' Files still waiting in Queuearylist are shown
                                            ' instead of refreshing the listing.
                                            If Queuearylist.Count > 0 Then
                                                DisplayQueuedFiles()
                                            End If

                                        End If
                                    End If

                            End Select

                    End Select

                Case "isDownloadFile" 'Used for downloading files.

                    Application.DoEvents()
                    System.Threading.Thread.Sleep(5)
                    ' Download runs TYPE, PASV, an optional REST, then RETR of dpath.
                    Select Case FtpCommand
                        Case "TYPE"
                            Select Case chkint
                                Case 200
                                    Dim ComStr As String
                                    ComStr = "PASV" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .SendFTPCommands(ComStr, "PASV")
                            End Select
                        Case "PASV"
                            Application.DoEvents()
                            System.Threading.Thread.Sleep(5)
                            Select Case chkint
                                Case 227
                                    .SendPortCommand(ServerResponse, "PORT")


                                    ' fileRestart selects a resumed download: REST with
                                    ' fileResumePos is sent first, and RETR follows on its 350
                                    ' reply. The flag is cleared right after sending, so only this
                                    ' transfer resumes and a later PASV sends plain RETR. For
                                    ' fileResumePos 4096 the command is "REST 4096".
                                    If fileRestart = False Then
                                        Dim ComStr As String
                                        ComStr = "RETR " & dpath & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)
                                        .SendFTPCommands(ComStr, "RETR")
                                    Else
                                        Dim ComStr As String
                                        ComStr = "REST " & fileResumePos.ToString & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)
                                        .SendFTPCommands(ComStr, "REST")
                                        fileRestart = False
                                    End If
                            End Select

                        Case "REST"

                            Application.DoEvents()
                            Select Case chkint
                                ' 350 accepts the restart offset. Any other REST reply stops the
                                ' sequence without RETR.
                                Case 350
                                    Dim ComStr As String

                                    ComStr = "RETR " & dpath & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .SendFTPCommands(ComStr, "RETR")

                            End Select
                        Case "RETR"

                            Application.DoEvents()
                            Select Case chkint

                                Case 150, 125

                                    ' The reply is acted on only when GetDownloadedData is True.
                                    ' The 226 test then works as in the LIST branch: with no 226
                                    ' in the text, SuccessfulArrival waits for it; otherwise the
                                    ' data is read here and the queue advances.
                                    If .GetDownloadedData Then

                                        If InStr(ServerResponse, "226") = 0 Then
                                            .SuccessfulArrival("RETR")
                                        Else
                                            .RcvDownloadedData()
                                            transferarylist.Add(dpath)
                                            MovetoTransfered("RETR")
                                            LVQueue.Items.Item(0).Remove()
                                            ' The queue advances as it does for uploads. More rows
                                            ' call schedulingprocess. An empty queue drops the
                                            ' scheduled groups, then either shows Queuearylist or
                                            ' restarts keep-alive and applies CheckCompleteStatus,
                                            ' which may disconnect or end the program.
                                            If LVQueue.Items.Count > 0 Then
                                                schedulingprocess()
                                            Else
                                                GlobalMod.transferSchedule = False
                                                DeleteSchGroups()
                                                If Queuearylist.Count > 0 Then
                                                    DisplayQueuedFiles()
                                                Else
                                                    EnableKeepAliveTimer()

                                                    CheckCompleteStatus()
                                                    AllFlag = False
                                                End If
                                            End If

                                        End If
                                    End If


                                ' A separate 226 completes the download. Besides the queue steps,
                                ' it clears LVClient and reloads it from GlobalMod.ClientPath so
                                ' the new local file shows.
                                Case 226
                                    Application.DoEvents()
                                    .RcvDownloadedData()
                                    MovetoTransfered("RETR")
                                    transferarylist.Add(dpath)
                                    LVQueue.Items.Item(0).Remove()
                                    If LVQueue.Items.Count > 0 Then
                                        schedulingprocess()
                                    Else
                                        GlobalMod.transferSchedule = False

                                        DeleteSchGroups()

                                        If Queuearylist.Count > 0 Then

                                            DisplayQueuedFiles()
                                        Else
                                            LVClient.Items.Clear()
                                            SetFileIcons(GlobalMod.ClientPath)
                                            EnableKeepAliveTimer()
                                            CheckCompleteStatus()
                                            AllFlag = False
                                        End If
                                    End If

                            End Select
                    End Select

                Case "isCreateDirectory"
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(5)
                    Select Case FtpCommand
                        Case "MKD"
                            Select Case chkint
                                ' 257 is both the MKD success code and the PWD success code. The
                                ' switch to isConnect keeps the two apart, and the refreshed
                                ' listing comes from the 257 PWD branch.
                                Case 257
                                    Dim ComStr As String
                                    ComStr = "PWD" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)

                                    .ChangeMode("isConnect")
                                    .SendFTPCommands(ComStr, "PWD")

                            End Select
                    End Select
                Case "isRemoveDirectory"
                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "RMD"
                            Select Case chkint
                                ' RMD success is 250, unlike MKD's 257; like MKD, it refreshes the
                                ' listing through PWD under isConnect.
                                Case 250
                                    Dim ComStr As String
                                    ComStr = "PWD" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)

                                    .ChangeMode("isConnect")
                                    .SendFTPCommands(ComStr, "PWD")


                            End Select
                    End Select
                Case "isRenameFile"

                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "RNFR"
                            Select Case chkint
                                ' 350 means the server accepted the source name from RNFR, so the
                                ' new name from strNewFileName follows in RNTO. Any other RNFR
                                ' reply ends the rename.
                                Case 350

                                    Dim ComStr As String
                                    ComStr = "RNTO " & strNewFileName & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)


                                    .SendFTPCommands(ComStr, "RNTO")


                            End Select


                        Case "RNTO"
                            Application.DoEvents()
                            Select Case chkint
                                ' A completed rename re-sends PWD under isConnect so the listing
                                ' shows the new name.
                                Case 250

                                    Dim ComStr As String
                                    ComStr = "PWD" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .ChangeMode("isConnect")
                                    .SendFTPCommands(ComStr, "PWD")


                            End Select
                    End Select


                Case "isMoveFolder"

                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "RNFR"
                            Select Case chkint
                                Case 550
                                    ' Only the 550 for MoveFiles' first RNFR, which names the
                                    ' destination, is followed by the source's RNFR; a 550 for the
                                    ' source ends the move.
                                    If MoveProbe Then
                                        MoveProbe = False
                                        Dim ComStr As String
                                        ComStr = "RNFR " & GlobalMod.movefile & vbCrLf
                                        DisplayMessages(ComStr, MsgType.CRes)

                                        .ChangeMode("isMoveFolder")
                                        .SendFTPCommands(ComStr, "RNFR")
                                    End If
                                ' moveFolderto "/pub" and movefile "a.txt" give "RNTO /pub/a.txt".
                                ' The mode is set to isMoveFolder before each send so the reply
                                ' returns to this branch.
                                Case 350
                                    Dim ComStr As String
                                    ComStr = "RNTO " & GlobalMod.moveFolderto & "/" & GlobalMod.movefile & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .ChangeMode("isMoveFolder")
                                    .SendFTPCommands(ComStr, "RNTO")

                            End Select
                        Case "RNTO"
                            Application.DoEvents()
                            Select Case chkint
                                ' Each 250 removes the head of MoveFileArylist, which must be the
                                ' item just moved; RemoveAt(0) on an empty list throws. With items
                                ' left, MoveFiles starts the next move. After the last one,
                                ' movefile is cleared and PWD refreshes the listing.
                                Case 250
                                    MoveFileArylist.RemoveAt(0)
                                    If MoveFileArylist.Count = 0 Then
                                        Dim ComStr As String
                                        ComStr = "PWD" & vbCrLf

                                        DisplayMessages(ComStr, MsgType.CRes)
                                        deleteNode(TxtServerpath.Text)
                                        .ChangeMode("isConnect")
                                        GlobalMod.movefile = ""

                                        .SendFTPCommands(ComStr, "PWD")

                                    Else
                                        MoveFiles()
                                    End If
                            End Select
                    End Select

                Case "isDeleteFile"
                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "DELE"
                            Select Case chkint
                                ' Deletes use the same MoveFileArylist as moves: each 250 drops
                                ' the head and DeleteFile handles the next entry. A move and a
                                ' delete therefore can't both be in progress on it.
                                Case 250
                                    MoveFileArylist.RemoveAt(0)
                                    If MoveFileArylist.Count = 0 Then
                                        Dim ComStr As String
                                        ComStr = "PWD" & vbCrLf

                                        DisplayMessages(ComStr, MsgType.CRes)
                                        deleteNode(TxtServerpath.Text)
                                        .ChangeMode("isConnect")
                                        .SendFTPCommands(ComStr, "PWD")

                                    Else
                                        DeleteFile()

                                    End If

                            End Select
                    End Select


                Case "isViewFile"
                    Application.DoEvents()
                    Select Case FtpCommand
                        ' Viewing retrieves GlobalMod.StrFileName through TYPE, PASV and RETR,
                        ' then opens viewData with ShowInNotePad. No queue handling is involved.
                        Case "TYPE"
                            Select Case chkint
                                Case 200
                                    'Sending PASV command to server
                                    Dim ComStr As String = "PASV" & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .SendFTPCommands(ComStr, "PASV")
                            End Select

                        Case "PASV"
                            Application.DoEvents()
                            Select Case chkint
                                Case 227
                                    .SendPortCommand(ServerResponse, "PORT")
                                    'Sending RETR command to server
                                    Dim ComStr As String = "RETR " & GlobalMod.StrFileName & vbCrLf
                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .SendFTPCommands(ComStr, "RETR")
                            End Select
                        Case "RETR"
                            Application.DoEvents()
                            Select Case chkint
                                ' This uses the same split between 150/125 and 226 as the download
                                ' branch. The keep-alive timer restarts before the file is opened.
                                Case 150, 125
                                    'If file is successfully retrieved
                                    If .GetDownloadedData Then
                                        If InStr(ServerResponse, "226") = 0 Then
                                            .SuccessfulArrival("RETR")
                                        Else
                                            EnableKeepAliveTimer()
                                            ShowInNotePad(.viewData)
                                        End If
                                    End If
                                Case 226
                                    EnableKeepAliveTimer()
                                    ShowInNotePad(.viewData)
                            End Select
                    End Select
                Case "isChangeFileProperties"
                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "SITE"
                            Select Case chkint
                                ' SITE success, 200, refreshes the listing through PWD like the
                                ' other directory changes.
                                Case 200
                                    Dim ComStr As String
                                    ComStr = "PWD" & vbCrLf

                                    DisplayMessages(ComStr, MsgType.CRes)
                                    .ChangeMode("isConnect")
                                    .SendFTPCommands(ComStr, "PWD")

                            End Select
                    End Select

                ' No follow-up command is sent; replies in this mode only reach the log, and only
                ' while KeepAlive is ON.
                Case "isOptionCommands"

                Case "isQuit"
                    Application.DoEvents()
                    Select Case FtpCommand
                        Case "QUIT"
                            Select Case chkint
                                ' 221 answers QUIT. The control connection closes before
                                ' CloseObject runs.
                                Case 221
                                    .CloseControlConnection()
                                    CloseObject()
                            End Select
                        Case "ABOR"
                            Select Case chkint
                                Case 226
                                ' On ABOR, 226 needs nothing more, while 451 calls
                                ' RcvDownloadedData.
                                Case 451
                                    .RcvDownloadedData()
                            End Select
                    End Select
                Case "isFtpCommand" 'Called during the abort command
                ' Replies in free state are ignored unless the code is 421, which the check near
                ' the top also routes here from any mode. The session is then marked disconnected,
                ' the server list cleared and the objects closed before any reconnect timer
                ' starts.
                Case "isFreeState"
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(5)
                    If chkint = 421 Then
                        ConnectFlag = False
                        Closechanges()
                        lvserverfiles.Items.Clear()
                        CloseObject()
                        ' Interval is in milliseconds, so ReconnectTime is in seconds: 30 gives
                        ' 30000. The Windows Forms timer rejects an interval below 1, so
                        ' ReconnectTime must be at least 1. It runs only while Reconnect is ON.
                        If RecTimeCheckstatus = "ON" Then
                            ReconnectTimer.Interval = ReconnectTime * 1000
                            ReconnectTimer.Enabled = True
                            ReconnectTimer.Start()
                        End If
                    End If

                ' Connection errors share intConRetry with failed PASS replies. While the counter
                ' is at most ConRetry, ftpconnect is called again; past that it is reset to 0 and
                ' only the control connection is closed. Starting from 0 with ConRetry 3, the
                ' fourth error logs "Connection failed after 4 attempts".
                Case "isError"
                    Application.DoEvents()
                    DisplayMessages("Unable to connect" & vbCrLf, 3)
                    lblstatus.Text = StrSiteName & " : " & GlobalMod.strServerAddress & "Unable to connect...."
                    Me.Text = lblstatus.Text

                    intConRetry = intConRetry + 1
                    If intConRetry <= ConRetry Then
                        DisplayMessages("Still trying to connect...." & vbCrLf, 3)
                        Call ftpconnect()

                    Else
                        DisplayMessages("Connection failed after " & CStr(intConRetry) & " attempts" & vbCrLf, 3)
                        intConRetry = 0

                        .CloseControlConnection()
                    End If

            End Select

        End With
    End Sub
    ''' <summary>
    ''' Applies the after-transfer action held in CompleteStatus, matched by exact text. "Do
    ''' Nothing" and any unmatched value return False and leave the connection open. "Disconnect the
    ''' Connection" clears the buffer with code 226, closes the session and returns True.
    ''' "Disconnect and Close Program" does the same and then End stops the whole program at once,
    ''' so its caller never receives a result. The upload branch reads True as the session already
    ''' being closed.
    ''' </summary>
    Public Function CheckCompleteStatus() As Boolean
        If CompleteStatus = "Do Nothing" Then
            CheckCompleteStatus = False
        ElseIf CompleteStatus = "Disconnect the Connection" Then
            objftp.clearbufferdata(226)
            Closechanges()
            Disconnect()
            CheckCompleteStatus = True

        ElseIf CompleteStatus = "Disconnect and Close Program" Then
            objftp.clearbufferdata(226)
            Closechanges()
            Disconnect()
            End
            CheckCompleteStatus = True
        End If

    End Function
End Class
