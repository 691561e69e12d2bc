' Connects the form's FTP client and runs the connection-related parts of the main window.
' ftpconnect builds a fresh ClsFtp from site fields shared across the partial class (server, port,
' user, password, firewall settings) and calls Connect. It then reads ConnectFlag to either record
' the site or tear the connection down. BtnQuickConnect_Click fills those shared fields from the
' quick-connect boxes and sets ConnectMode before calling ftpconnect. The local folder tree is
' built lazily: FindAllDrives seeds drive nodes with a blank placeholder child, BeforeExpand
' replaces the placeholder with real subfolders through EnumerateDirs, and AfterSelect turns the
' chosen node into ClientPath for SetFileIcons. DisplayMessages appends color-coded lines to the
' log pane used by all of these.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Environment
Imports System.threading
Imports System.Drawing.Color
Imports System.Web.HttpUtility
Imports System.Diagnostics.Process
Imports System.Drawing.Drawing2D
Imports System.Media
Imports System.Web
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one connection attempt using ConnectMode and the site fields set by the caller, then
    ''' writes the outcome to the log and the status labels.
    ''' </summary>
    Public Sub ftpconnect()
        ' Lets pending paint and input events run before the status text changes and the blocking
        ' Connect call.
        Application.DoEvents()
        Try
            ' Any previous client is dropped first, so only the newly built ClsFtp is held in
            ' objftp.
            If Not IsNothing(objftp) Then
                CloseObject()
            End If

            objftp = New ClsFtp
            rtbMessages.BringToFront()

            lblstatus.Text = StrSiteName & " : " & strServerAddress & " Connecting to site ....."
            Me.Text = lblstatus.Text
            DisplayMessages("EaZy Ftp *Simple *Secured *Smart ..." & vbCrLf, 4)
            DisplayMessages("Date : " & CStr(Now) & vbCrLf, 4)

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            PicConGif.Visible = True
            LblTab.Text = "Please Wait..Server Responding"

            With objftp

                ' Through a firewall, the client dials the proxy, and the real server goes into
                ' the user name. For example, user "u" and server "host" give "u@host".
                If Firewall = "ON" Then

                    ' Cases 3 and 6 set identical values. Any FirewallCon other than 3, 4 or 6
                    ' matches no case and leaves the new object's server, port and credentials
                    ' unset.
                    Select Case FirewallCon

                        Case 3  'USER WITH FIREWALL USER AND PWD
                            .FtpServer = ProxyAddress
                            .Port = Proxyport
                            .UserName = strUser & "@" & strServerAddress
                            .Password = strPwd

                        Case 6  'OPEN TCP
                            .FtpServer = ProxyAddress
                            .Port = Proxyport
                            .UserName = strUser & "@" & strServerAddress
                            .Password = strPwd

                        Case 4  'SITE HOST
                            .FtpServer = ProxyAddress
                            .Port = Proxyport
                            ' The site-host style also appends the real port, so user "u", server
                            ' "host" and port 21 give "u@host:21".
                            .UserName = strUser & "@" & strServerAddress & ":" & intPort
                            .Password = strPwd
                    End Select
                Else
                    .FtpServer = strServerAddress
                    .Port = intPort
                    .UserName = strUser
                    .Password = strPwd
                End If

            End With

            ' The three connect modes differ only in their log wording. "Disconnect", or any other
            ' value, skips Connect but still reaches the sound and the errflag reset.
            If ConnectMode = "Normal" Then
                'CONNECT MODE IS NORMAL
                With objftp
                    DisplayMessages("Establishing Connection " & .FtpServer & vbCrLf, 4)
                    system.Windows.Forms.Application.DoEvents()
                    .Connect()
                    ' ConnectFlag is read right after Connect to judge success. When errflag is
                    ' already set, the generic failure line is left out, and Disconnect still
                    ' runs.
                    If ConnectFlag = False Then
                        If errflag = False Then
                            DisplayMessages("Connection Failure" & vbCrLf, 3)
                        End If
                        Disconnect()
                    Else
                        ' Only a successful connection is added to the recent sites and enables
                        ' btnSUP.
                        RecentSites()
                        btnSUP.Enabled = True
                    End If
                End With

            ElseIf ConnectMode = "Reconnect" Then
                'CONNECT MODE IS RECONNECT
                With objftp
                    DisplayMessages("Reconnecting " & .FtpServer & vbCrLf, 4)
                    system.Windows.forms.Application.DoEvents()
                    .Connect()
                    If ConnectFlag = False Then
                        If errflag = False Then
                            DisplayMessages("Connection Failure" & vbCrLf, 3)

                        End If
                        Disconnect()
                    Else
                        RecentSites()
                        btnSUP.Enabled = True
                    End If
                End With


            ElseIf ConnectMode = "QuickConnect" Then
                'CONNECT MODE IS QUICK CONNECT
                With objftp
                    DisplayMessages("Eazy Connecting " & .FtpServer & vbCrLf, 4)
                    System.Windows.Forms.Application.DoEvents()
                    .Connect()
                    If ConnectFlag = False Then
                        If errflag = False Then
                            DisplayMessages("Connection Failure" & vbCrLf, 3)

                        End If
                        Disconnect()
                    Else
                        RecentSites()
                        btnSUP.Enabled = True
                    End If
                End With


            ElseIf ConnectMode = "Disconnect" Then

            End If

            ' The connect sound plays after every mode, whether or not the connection succeeded,
            ' as long as a sound file is configured.
            If ConnectSoundFlag = "ON" Then
                If ConnectSound <> "" Then
                    WinPlayer.FileName = ConnectSound
                    WinPlayer.Play()
                End If
            End If
            ' Cleared here so the next attempt starts without a pending error. An exception thrown
            ' earlier in the Try skips this reset.
            errflag = False
        Catch
            Err.Clear()
        End Try
        ' Placed after the Try so the busy animation and tab text are cleared even when the
        ' attempt threw.
        PicConGif.Visible = False
        LblTab.Text = ""
    End Sub
    ''' <summary>
    ''' Resets all four tab labels to the configured tab back and fore colors. TabClick then
    ''' highlights only the clicked tab. Color.FromArgb throws when a component is outside 0 to 255,
    ''' and the Catch then leaves the labels before it already changed.
    ''' </summary>
    Private Sub AssignTabColor()
        Try

            LblConStatus.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblQueStatus.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblTransfered.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblLogQue.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblConStatus.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblQueStatus.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblTransfered.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblLogQue.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Switches the log, queue and transferred panes by bringing the chosen one to the front. The
    ''' clicked label's name decides the pane.
    ''' </summary>
    Private Sub TabClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LblConStatus.Click, LblTransfered.Click, LblQueStatus.Click
        Try
            ' The transferred list's Tag reads "True" only while that pane is showing. It is reset
            ' first so the other tabs leave it "False".
            LVTransfered.Tag = "False"
            AssignTabColor()
            Dim LbL As Label = Sender
            Select Case LbL.Name


                Case LblConStatus.Name
                    rtbMessages.BringToFront()
                Case LblQueStatus.Name
                    LVQueue.BringToFront()
                    lblstatus.Text = "Queue Count :" & LVQueue.Items.Count
                Case LblTransfered.Name
                    LVTransfered.BringToFront()
                    LVTransfered.Tag = "True"
                    lblstatus.Text = "Transfered Count :" & LVTransfered.Items.Count
            End Select
            LbL.BackColor = Color.Gainsboro
            LbL.ForeColor = Color.Black
            ' All three panes fill the same area, so BringToFront alone decides which one is
            ' visible. The split log/queue view is hidden.
            LVQueue.Dock = DockStyle.Fill
            rtbMessages.Dock = DockStyle.Fill
            LVTransfered.Dock = DockStyle.Fill
            SpltLogQue.Visible = False
        Catch
            Err.Clear()
        End Try
    End Sub

    'ClientTv



    Private Sub BtnQuickConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQuickConnect.Click

        'REFER 'QuickConnfrm.vb'
        'Provide The  HostAddress ,PortNumber First Time It Will Work Second Time User Should Provide All User Details

        Try
            'HostAddress ,PortNumber First Time It Will Work
            'Second Time User Should Provide All User Details
            If (CmbHostAddress.Text = "") Or Not IsNumeric(TxtPort.Text) Then
                ' Only the host and a numeric port are required here. User and password may be
                ' left blank.
                MessageBox.Show("Provide all the information", "EaZyFTP Messages", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' With a live connection, the user must agree to drop it. Answering No keeps the
            ' connection and abandons the quick connect.
            If ConnectFlag = True Then
                If MessageBox.Show("Do you want to disconnect the current connection", "Connection Alert ...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    Closechanges()
                    Disconnect()
                Else
                    Exit Sub
                End If
            End If
            ' A quick-connect host has no separate site name, so the address doubles as the name
            ' shown in the status bar.
            StrSiteName = CmbHostAddress.Text
            strServerAddress = CmbHostAddress.Text
            ' IsNumeric accepts decimals, which CInt rounds to even: "21.5" becomes 22. A value
            ' beyond Integer range throws and is swallowed by the Catch, so nothing connects.
            intPort = CInt(TxtPort.Text)
            strUser = TxtUser.Text
            strPwd = TxtPwd.Text

            LblConStatus.BackColor = Color.Gainsboro
            LblConStatus.ForeColor = Color.Black

            ' Entries are kept as "host,port,user,pwd". At a count of 3 one more is added,
            ' reaching 4. After that the oldest entry and the first combo item are removed before
            ' each add, so the list holds at most four. A duplicate skips the add.
            If QuickCntAryLst.Count <= 3 Then
                If Not QuickCntAryLst.Contains(strServerAddress & "," & intPort.ToString & "," & strUser & "," & strPwd) Then
                    QuickCntAryLst.Add(strServerAddress & "," & intPort.ToString & "," & strUser & "," & strPwd)
                End If
            Else
                QuickCntAryLst.RemoveAt(0)
                CmbHostAddress.Items.RemoveAt(0)
                If Not QuickCntAryLst.Contains(strServerAddress & "," & intPort.ToString & "," & strUser & "," & strPwd) Then
                    QuickCntAryLst.Add(strServerAddress & "," & intPort.ToString & "," & strUser & "," & strPwd)
                End If
            End If

            ' The scan stops at the first combo item equal to the host, leaving Tag True.
            ' Otherwise each non-matching item sets it False.
            Dim I As Integer
            For I = 0 To CmbHostAddress.Items.Count - 1
                If CmbHostAddress.Items.Item(I) = strServerAddress Then
                    CmbHostAddress.Tag = True
                    Exit For
                Else
                    CmbHostAddress.Tag = False
                End If
            Next

            If CmbHostAddress.Tag = False Then

                ' Only a host not yet in the combo is saved and appended, so repeat connects do
                ' not duplicate it.
                SaveQuickInfo("QuickConnect", 2)
                CmbHostAddress.Items.Add(strServerAddress)
            End If

            ' ftpconnect reads this mode to pick its log wording.
            ConnectMode = "QuickConnect"
            rtbMessages.SelectionStart = rtbMessages.MaxLength
            system.Windows.Forms.Application.DoEvents()
            ftpconnect()


        Catch
            Err.Clear()
        End Try
    End Sub


    ''' <summary>
    ''' Builds the root "Desktop" node with one child per logical drive. Image 1 marks "A:\", image
    ''' 2 marks the other drives, and the last drive is switched to image 3.
    ''' </summary>
    Private Sub FindAllDrives()
        Try
            Dim drvname As String
            Dim Nodecount As Integer
            ' Each entry looks like "C:\", which gives the node "C:"; the Linux root "/" stays "/".
            Dim drives() As String = IO.Directory.GetLogicalDrives() ' FIND ALL DRIVES
            Dim TVNode As New TreeNode
            TVNode.Text = "Desktop"
            TVNode.SelectedImageIndex = 0
            TVNode.ImageIndex = 0
            Nodecount = 0
            For Each drvname In drives
                If drvname = "A:\" Then
                    'ADDING THE SEPERATE DRIVES TO TREE
                    TVNode.Nodes.Add(drvname.TrimEnd("\"c)).ImageIndex = 1
                    TVNode.Nodes(Nodecount).SelectedImageIndex = 1
                Else
                    'ADDING THE SEPERATE DRIVES TO TREE
                    TVNode.Nodes.Add(drvname.TrimEnd("\"c)).ImageIndex = 2
                    TVNode.Nodes(Nodecount).SelectedImageIndex = 2
                End If
                'ADDING EMPTY FOLDER TO EVERY DRIVE
                TVNode.Nodes(Nodecount).Nodes.Add("")
                Nodecount = Nodecount + 1
            Next
            ' With no drives, Nodecount stays 0 and index -1 throws. The Catch then skips adding
            ' the Desktop node, so the tree stays empty.
            TVNode.Nodes(Nodecount - 1).ImageIndex = 3
            TVNode.Nodes(Nodecount - 1).SelectedImageIndex = 3

            ClientTV.Nodes.Add(TVNode) 'TO ADD THE DESKTOP FOLDERS AND ALL
            ClientTV.Nodes(0).Expand()
        Catch
            Err.Clear()
        End Try
    End Sub
    'ADDING FOLDERS TO THE RESPECTIVE DRIVES IN DESKTOP
    Private Sub ClientTV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ClientTV.AfterSelect


        'THIS IS TO HANDEL ClientTV SELECTION  IN CLIENTMODE
        'TO GET THE SELECTED DRIVE PATHS 

        Try
            ' Selections only update the file list while ServerDrill is True. Otherwise the tree
            ' can be browsed without effect.
            If ServerDrill = True Then
                ' Image 0 marks the Desktop root. Its path text "Desktop" is not a file system
                ' path, so the real desktop folder is looked up instead.
                If e.Node.ImageIndex = 0 Then
                    ClientTV.Tag = GetSpecialFolder(CSIDL_DESKTOP)
                Else
                    ' Substring(8) strips "Desktop\", e.g. "Desktop\C:\Temp" becomes "C:\Temp", and
                    ' "Desktop\/\home" becomes "/home" below the Linux root "/".
                    ClientTV.Tag = e.Node.FullPath.Substring(8).Replace("/\", "/")
                End If

                ClientPath = CStr(ClientTV.Tag)
                ' Drive nodes yield "C:". The trailing "\" turns that into the drive root, and
                ' SetFileIcons always gets a path ending in "\", or the Linux root "/".
                If ClientPath.EndsWith("\") = False And ClientPath.EndsWith("/") = False Then
                    ClientPath += "\"
                End If

                SetFileIcons(ClientPath)

            End If

        Catch
            Err.Clear()
        End Try
    End Sub
    'ADDING THE FOLDERS
    Private Sub EnumerateDirs(ByVal oParent As TreeNode)
        ' Stores the node's file system path in its Tag, using the same Desktop-prefix stripping
        ' as ClientTV_AfterSelect.
        oParent.Tag = oParent.FullPath.Substring(8).Replace("/\", "/")

        Dim oDir As IO.DirectoryInfo
        'ROOT PATH
        Dim oCurrentDirInfo As New IO.DirectoryInfo(CStr(oParent.Tag).TrimEnd("/"c) & "\")
        Dim oNewNode As TreeNode



        Try
            ' Each subfolder gets image 4 and its own blank placeholder, so it expands lazily too.
            ' If listing fails, for example on access denied, the Catch keeps whatever nodes were
            ' already added.
            For Each oDir In oCurrentDirInfo.GetDirectories
                oNewNode = New TreeNode
                oNewNode.Text = oDir.Name
                oNewNode.ImageIndex = 4
                oNewNode.SelectedImageIndex = 4
                oParent.Nodes.Add(oNewNode)
                'adding an empty node to each folder to enable plus
                oNewNode.Nodes.Add("")
            Next

        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub
    'TO ADD FOLDER BEFORE EXPANDING ANY NODE,IMMEDIATE SUB FOLDERS AND FILES
    Private Sub ClientTV_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles ClientTV.BeforeExpand

        Try

            ' A single child with empty text is the unexpanded placeholder. This test is true only
            ' on the first expansion, so folders are listed once per node.
            If e.Node.GetNodeCount(False) = 1 And e.Node.Nodes(0).Text = "" Then

                e.Node.Nodes(0).Remove()

                EnumerateDirs(e.Node)

            End If

        Catch ex As Exception
            Err.Clear()
        End Try

        '-----Change the  Image of expanded-----
        If e.Node.ImageIndex = 4 And e.Node.GetNodeCount(False) > 0 And e.Node.Text <> "" Then
            e.Node.ImageIndex = 5
            e.Node.SelectedImageIndex = 5
        End If
        '--------------------------------

    End Sub
    'TO RETAIN CLOSED FOLDER IMAGE
    Private Sub ClientTV_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles ClientTV.BeforeCollapse
        Try
            ' Reverses the open-folder swap made in ClientTV_BeforeExpand so a collapsed folder
            ' shows image 4 again.
            If e.Node.ImageIndex = 5 Then
                e.Node.ImageIndex = 4
                e.Node.SelectedImageIndex = 4
            End If
        Catch
            Err.Clear()
        End Try
    End Sub
    'TO RELEASE THE RESOURCES USED BY THIS OBJECT
    Sub CloseObject()
        If Not IsNothing(objftp) Then
            ' Only releases the reference. Nothing in this method closes or disconnects the server
            ' session.
            objftp = Nothing
        End If

    End Sub
    'FOR COLOR CODING THE LOGS RESPONSE FROM THE SERVER
    Sub DisplayMessages(ByVal SvrResponse As String, ByVal colorCode As Integer)
        'colorCode = 1 - For Succesfull Response From Server
        'colorCode = 2 - For Sucesfull Command Given To Server
        'colorCode = 3 - For The Exception
        'colorCode = 4 - For The Status Message
        'colorCode = 5 - For The Session Established Details
        system.Windows.forms.Application.DoEvents()

        ' Empty text is ignored, so nothing is inserted and no color is set.
        If SvrResponse.Length = 0 Then
            Exit Sub
        End If

        Try

            ' Each line goes in at the end of the log, whatever the user has selected there.
            rtbMessages.Select(rtbMessages.TextLength, 0)
            ' Each code prefixes a tag and uses its own configured color. A code outside 1 to 5
            ' writes nothing.
            If colorCode = 1 Then
                rtbMessages.SelectionColor = Color.FromArgb(LogToclrA, LogToclrR, LogToclrG, LogToclrB)
                rtbMessages.SelectedText = "<From Server :>" & SvrResponse


            ElseIf colorCode = 2 Then
                rtbMessages.SelectionColor = Color.FromArgb(LogFromclrA, LogFromclrR, LogFromclrG, LogFromclrB)
                rtbMessages.SelectedText = "<To Server :>" & SvrResponse

            ElseIf colorCode = 3 Then
                rtbMessages.SelectionColor = Color.FromArgb(LogErrorclrA, LogErrorclrR, LogErrorclrG, LogErrorclrB)
                rtbMessages.SelectedText = "<Error Messages:>" & SvrResponse

            ElseIf colorCode = 4 Then
                rtbMessages.SelectionColor = Color.FromArgb(LogStatusclrA, LogStatusclrR, LogStatusclrG, LogStatusclrB)
                rtbMessages.SelectedText = "<Status :>" & SvrResponse

            ElseIf colorCode = 5 Then
                rtbMessages.SelectionColor = Color.FromArgb(LogSessionclrA, LogSessionclrR, LogSessionclrG, LogSessionclrB)
                rtbMessages.SelectedText = "<Session :>" & SvrResponse

            End If
            ' A start beyond the text length is clamped to the end, which leaves the caret after
            ' the newest line.
            rtbMessages.SelectionStart = rtbMessages.MaxLength
        Catch
            Err.Clear()
        End Try

    End Sub

    'KeepAlive Engine
    Public Sub EnableKeepAliveTimer()
        ' KeepAliveTime is in seconds, and Interval takes milliseconds, so 30 becomes 30000. A
        ' KeepAliveTime of 0 or less is out of range for the timer's Interval.
        KeepaliveTimer.Enabled = True
        KeepaliveTimer.Interval = KeepAliveTime * 1000
    End Sub

End Class
