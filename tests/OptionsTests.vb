Imports System.Xml

''' <summary>
''' Each Options page saves into Sessions.xml and the main window applies it when the dialog
''' closes, or on the next start.
''' </summary>
Public Class OptionsTests

    ''' <summary>Opens Tools > Customize on a page, runs change there, then closes the dialog.</summary>
    Private Shared Sub Options(ByVal main As EazyMain, ByVal page As String, ByVal change As Action(Of Sessionfrm))
        ' The handler is set up before the menu click at the end of this method, because that
        ' click is what opens the dialog and the handler must already be waiting for it.
        WhenShown(Of Sessionfrm)(Sub(dialog)
                                     Dim found As TreeNode = Nothing
                                     Dim walk As Action(Of TreeNodeCollection) = Nothing
                                     ' The lambda is declared as Nothing first so it can call
                                     ' itself. It walks every level depth first, and found keeps
                                     ' the last node whose text equals page. If no node matches,
                                     ' found stays Nothing and the tree's selection is cleared.
                                     walk = Sub(nodes)
                                                For Each node As TreeNode In nodes
                                                    If node.Text = page Then found = node
                                                    walk(node.Nodes)
                                                Next
                                            End Sub
                                     walk(dialog.SessionTV.Nodes)
                                     ' Selecting the node is the only step that reaches the page.
                                     ' change then runs against that page's controls.
                                     dialog.SessionTV.SelectedNode = found
                                     change(dialog)
                                     ' BtnClose comes after change, so the dialog closes with
                                     ' exactly the edits that change made.
                                     Click(dialog.BtnClose)
                                 End Sub)
        main.mnuOption.PerformClick()
    End Sub

    ''' <summary>
    ''' Sessions.xml is loaded from disk on every call, so the result is what has been written so
    ''' far, not what any form holds. It returns the text of the first element with that tag. If no
    ''' such element exists, the indexer returns Nothing and reading InnerText throws.
    ''' </summary>
    Private Shared Function Saved(ByVal name As String) As String
        Dim sessions As New XmlDocument
        sessions.Load(Application.StartupPath & "/Sessions.xml")
        Return sessions.GetElementsByTagName(name)(0).InnerText
    End Function

    Private Shared Sub Leave(ByVal box As Control)
        ' Calls the protected Control.OnLeave through reflection. This raises the box's Leave
        ' handlers as if focus had left the box, without moving focus. The tests use it for fields
        ' that the dialog takes in on Leave.
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub TransferModeBinaryIsAppliedAndComesBackAfterARestart()
        Dim main As EazyMain = StartMain()
        ' Binary and View are written as one record: the mode letter, then the double-click
        ' action.
        Options(main, "Transfer Mode", Sub(dialog)
                                           dialog.rdBinary.Checked = True
                                           dialog.rdView.Checked = True
                                       End Sub)
        Assert.Equal("I|V", Saved("TransferMode"))
        Assert.True(main.mnuBinary.Checked)
        ' typemode is overwritten with "U" here. Reading "I" after the restart then proves the
        ' value came back from Sessions.xml.
        typemode = "U"
        ' Start opens a fresh main window, which reads the saved settings again.
        Dim again As EazyMain = Start()
        Assert.Equal("I", typemode)
        Assert.Equal("V", DblClick)
        Assert.True(again.mnuBinary.Checked)
    End Sub

    <Fact>
    Public Sub LogFolderAndSwitchAreSaved()
        Dim main As EazyMain = StartMain()
        Options(main, "Log", Sub(dialog)
                                 dialog.txtLogSave.Text = "/tmp/logs"
                                 dialog.ChkLog.Checked = True
                                 ' btnLogOK is clicked inside change, before the dialog's own
                                 ' close.
                                 Click(dialog.btnLogOK)
                             End Sub)
        ' The record is the folder, then the switch: "/tmp/logs" and a ticked box give
        ' "/tmp/logs|ON".
        Assert.Equal("/tmp/logs|ON", Saved("Log"))
        ' The log is pointed at an empty new folder, so that exactly one .log file there proves
        ' Save Log used the new path.
        Dim logs As String = NewFolder()
        Options(main, "Log", Sub(dialog)
                                 dialog.txtLogSave.Text = logs
                                 Click(dialog.btnLogOK)
                             End Sub)
        main.mnuSaveLog.PerformClick()
        Assert.Single(Directory.GetFiles(logs, "*.log"))
    End Sub

    <Fact>
    Public Sub AutoRenameRulesAreSavedAndReadBack()
        Dim main As EazyMain = StartMain()
        ' The shared list is cleared first, so the check below sees only the rule added here.
        AutoRenameArylist.Clear()
        Options(main, "Auto Rename", Sub(dialog)
                                         dialog.txtLocal.Text = "htm"
                                         dialog.txtRemote.Text = "html"
                                         Click(dialog.btnadd)
                                     End Sub)
        ' A rule is stored as local and remote joined by a hyphen: "htm" and "html" become
        ' "htm-html".
        Assert.Equal("htm-html", Saved("AutoRename"))
        Assert.Equal(New Object() {"htm-html"}, AutoRenameArylist.ToArray())
    End Sub

    <Fact>
    Public Sub FileTransferRulesAreSavedAndUsed()
        Dim main As EazyMain = StartMain()
        Options(main, "File Transfer Rules", Sub(dialog)
                                                 dialog.cmboptions.Text = "Skip"
                                                 dialog.chkOverwrite.Checked = False
                                                 Click(dialog.btnoptions)
                                             End Sub)
        ' The first field is the combo text, and the unticked chkOverwrite is saved as OFF in the
        ' third field. The same text reaches the shared FileOptions value.
        Assert.Equal("Skip||OFF|ON", Saved("FileTransferRules"))
        Assert.Equal("Skip", FileOptions)
    End Sub

    <Fact>
    Public Sub ConnectionRulesOfferTheCloseChoiceThatTheProgramRuns()
        Dim main As EazyMain = StartMain()
        Options(main, "Connection Rules", Sub(dialog)
                                              dialog.txtRetry.Text = "4"
                                              ' Index 2 is saved as its item text, "Disconnect and
                                              ' Close Program", not as a number. Reopening the
                                              ' page must map that text back to index 2.
                                              dialog.cmbcomplete.SelectedIndex = 2
                                              ' The retry count is only taken in on Leave. Without
                                              ' this call, 4 would not reach the record or
                                              ' ConRetry.
                                              Leave(dialog.txtRetry)
                                          End Sub)
        Assert.Equal("4|Disconnect and Close Program|False|False", Saved("ConnectionRules"))
        Assert.Equal(4, ConRetry)
        Options(main, "Connection Rules", Sub(dialog) Assert.Equal(2, dialog.cmbcomplete.SelectedIndex))
    End Sub

    <Fact>
    Public Sub ListColumnsAndViewAreApplied()
        Dim main As EazyMain = StartMain()
        Options(main, "Lists", Sub(dialog)
                                   ' Index 3 is saved as "Detail View". Unticking chksvrowner
                                   ' turns the fifth flag of the third group to False, and server
                                   ' column 4 is then hidden with width 0.
                                   dialog.CmbClient.SelectedIndex = 3
                                   dialog.chksvrowner.Checked = False
                                   Click(dialog.btnListSave)
                               End Sub)
        Assert.Equal("Detail View|True,True,True,True|True,True,True,True,False,True", Saved("List"))
        Assert.Equal(0, main.lvserverfiles.Columns(4).Width)
    End Sub

    <Fact>
    Public Sub AConnectSoundIsSavedAndPlayedOnConnect()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Dim sound As String = Path.Combine(server.Root, "ding.wav")
            ' An empty file is enough: the test only checks which file name the player is given.
            File.WriteAllText(sound, "")
            Options(main, "Sounds", Sub(dialog)
                                        dialog.ChkConnect.Checked = True
                                        dialog.OpnSessionDlg.FileName = sound
                                        ' This second handler answers the file picker that
                                        ' btnConDialog opens. It presses Open, which accepts the
                                        ' FileName preset just above.
                                        WhenShown(Of Form)(Sub(picker) CType(picker.Controls.Cast(Of Control)().First(Function(c) c.Text = "Open"), Button).PerformClick())
                                        Click(dialog.btnConDialog)
                                    End Sub)
            ' The record holds three pairs of switch and path. The first pair is the connect
            ' sound: ON and the picked path.
            Assert.Equal("ON," & sound & ",OFF,,OFF,", Saved("Sounds"))
            Connect(main, server)
            Assert.Equal(sound, main.WinPlayer.FileName)
            main.Disconnect()
        End Using
    End Sub

    <Fact>
    Public Sub OpeningTheSoundsPageKeepsTheRecordAndAnUntickedSoundOrACancelledPickerIsKept()
        ResetStartupFolder()
        Dim sessions As String = Application.StartupPath & "/Sessions.xml"
        ' The stock record is edited before Start, so the connect sound is ON with /tmp/ding.wav.
        ' This relies on the reset copy containing "<Sounds>OFF,,". If it does not, Replace
        ' changes nothing and the first check fails.
        File.WriteAllText(sessions, File.ReadAllText(sessions).Replace("<Sounds>OFF,,", "<Sounds>ON,/tmp/ding.wav,"))
        Dim main As EazyMain = Start()
        Dim opened As String = "", box As String = ""
        Options(main, "Sounds", Sub(dialog)
                                    ' The record is read while the dialog is still open. This
                                    ' shows that opening the page alone left it unchanged.
                                    opened = Saved("Sounds")
                                    dialog.ChkConnect.Checked = False
                                    dialog.OpnSessionDlg.FileName = "/tmp/other.wav"
                                    ' The picker is closed without a choice, as a cancel, so
                                    ' /tmp/other.wav must reach neither the box nor the record.
                                    WhenShown(Of Form)(Sub(picker) picker.Close())
                                    Click(dialog.btnDisConDialog)
                                    box = dialog.TxtSndDisCon.Text
                                End Sub)
        Assert.Equal("ON,/tmp/ding.wav,OFF,,OFF,", opened)
        Assert.Equal("", box)
        ' After the close, only the switch changes to OFF. The path /tmp/ding.wav stays in the
        ' record even though the sound is unticked.
        Assert.Equal("OFF,/tmp/ding.wav,OFF,,OFF,", Saved("Sounds"))
    End Sub

    <Fact>
    Public Sub TransferFontAndColourAreSavedAndTheFontsApplied()
        Dim main As EazyMain = StartMain()
        Options(main, "Transfer Font Color", Sub(dialog) Click(dialog.btndefault))
        ' The first part is an ARGB colour. Its red value, 128, is expected in clrR.
        Assert.Equal("255,128,0,0|Verdana,8,1|Verdana,8,0|Verdana,8,0|Verdana,8,1", Saved("TransferFontColor"))
        Assert.True(main.rtbMessages.Font.Bold)
        Assert.Equal(128, clrR)
    End Sub

    <Fact>
    Public Sub TitleColourIsSavedAndPainted()
        Dim main As EazyMain = StartMain()
        ' Index 1 saves 255,100,149,237 as the first colour, and the same colour is painted behind
        ' the server path box.
        Options(main, "Title Color", Sub(dialog) dialog.CmbBClr.SelectedIndex = 1)
        Assert.Equal("255,100,149,237|255,255,255,255", Saved("TitleColor"))
        Assert.Equal(Drawing.Color.FromArgb(255, 100, 149, 237), main.TxtServerpath.BackColor)
    End Sub

    <Fact>
    Public Sub LogColoursAreSavedAndTheBackColourApplied()
        Dim main As EazyMain = StartMain()
        ' LogBackclrR is first set to something other than the default. Only btnLogcolorDefault
        ' can then bring back the 250,240,230 back colour checked below.
        LogBackclrR = 1
        Options(main, "Log Color", Sub(dialog) Click(dialog.btnLogcolorDefault))
        Assert.Equal("255,64,128,128|255,128,0,64|255,255,0,0|255,128,128,192|255,0,128,0|255,250,240,230", Saved("LogColor"))
        Assert.Equal(Drawing.Color.FromArgb(255, 250, 240, 230), main.rtbMessages.BackColor)
    End Sub

    <Fact>
    Public Sub ReconnectOffStopsTheReconnectAfterA421()
        Dim main As EazyMain = StartMain()
        ' The page shows 30 by default, and closing it saves "30|ON" even though nothing was
        ' changed.
        Options(main, "ReConnect", Sub(dialog) Assert.Equal("30", dialog.UDTime.Text))
        Assert.Equal("30|ON", Saved("Reconnect"))
        Options(main, "ReConnect", Sub(dialog)
                                       dialog.UDTime.Text = "45"
                                       dialog.chkTime.Checked = False
                                   End Sub)
        Assert.Equal("45|OFF", Saved("Reconnect"))
        Assert.Equal("OFF", RecTimeCheckstatus)
        ' A 421 reply is fed straight to the reply handler with the isConnect state. With the
        ' switch OFF, the reconnect timer must stay off.
        Invoke(main, "objftp_DataArrival", "421 Too many connections." & vbCrLf, "", "isConnect")
        Assert.False(main.ReconnectTimer.Enabled)
        ' The shared switch is set back to ON directly, not through the dialog, so the same reply
        ' must now start the timer.
        RecTimeCheckstatus = "ON"
        Invoke(main, "objftp_DataArrival", "421 Too many connections." & vbCrLf, "", "isConnect")
        Assert.True(main.ReconnectTimer.Enabled)
        ' The timer is stopped here so that it cannot fire after the test ends.
        main.ReconnectTimer.Stop()
    End Sub

    <Fact>
    Public Sub TheProxyPageIsSavedAndItsPortUsed()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Options(main, "Proxy", Sub(dialog)
                                       dialog.txtProxyAddress.Text = "127.0.0.1"
                                       dialog.txtProxyport.Text = CStr(server.Port)
                                       dialog.rdUsersite.Checked = True
                                       dialog.chkFirewall.Checked = True
                                       ' The port box is taken in on Leave, as with the retry
                                       ' count.
                                       Leave(dialog.txtProxyport)
                                   End Sub)
            ' The record is address, port, the value the rdUsersite choice saves (3), and the
            ' firewall switch.
            Assert.Equal("127.0.0.1|" & server.Port & "|3|ON", Saved("Proxy"))
            Options(main, "Proxy", Sub(dialog) Assert.Equal(CStr(server.Port), dialog.txtProxyport.Text))
            strServerAddress = "ftp.inside"
            intPort = 21
            strUser = "tester"
            strPwd = "secret"
            ConRetry = 0
            ConnectMode = "Normal"
            ' The proxy is the local server, so the connection attempt reaches it at server.Port.
            main.ftpconnect()
            ' With this proxy type, the login is sent as user@host, here "tester" and
            ' "ftp.inside".
            Assert.Contains("USER tester@ftp.inside", main.rtbMessages.Text)
        End Using
    End Sub

    <Fact>
    Public Sub KeepAliveCommandsAreSavedAndSentWhileIdle()
        Using server As New FtpServer
            Dim main As EazyMain = StartMain()
            Options(main, "KeepAlive", Sub(dialog)
                                           ' The list is emptied so that NOOP is the only command.
                                           ' The record then ends in "NOOP".
                                           dialog.lbKeepAlive.Items.Clear()
                                           dialog.txtcmdsAdd.Text = "NOOP"
                                           Click(dialog.btnKAadd)
                                           dialog.UDKeepAlive.Text = "1"
                                           dialog.chkKeepAlive.Checked = True
                                           Click(dialog.btnKeepAlive)
                                       End Sub)
            Assert.Equal("1|ON|NOOP", Saved("KeepAlive"))
            Connect(main, server)
            ' The private _objftp field is read through reflection so that a handler can be
            ' attached to the engine's replies.
            Dim engine As ClsFtp = CType(GetField(main, "_objftp"), ClsFtp)
            Dim thread, replies As Integer
            ' Records which thread raises each reply and how many replies arrive.
            AddHandler engine.DataArrival, Sub(reply, command, state)
                                               thread = Threading.Thread.CurrentThread.ManagedThreadId
                                               replies += 1
                                           End Sub
            Dim until As Date = Now.AddSeconds(4)
            ' Pumps messages for up to 4 seconds, with 1 second between keep-alives. It stops
            ' early once the server's answer to NOOP has been logged.
            While Now < until And Not main.rtbMessages.Text.Contains("200 I successfully")
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.Contains("<To Server :>NOOP", main.rtbMessages.Text)
            Assert.Contains("200 I successfully", main.rtbMessages.Text)
            ' The reply must be raised on the test's own thread, the one running the form, not on
            ' a worker thread.
            Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, thread)
            Options(main, "KeepAlive", Sub(dialog)
                                           dialog.chkKeepAlive.Checked = False
                                           Click(dialog.btnKeepAlive)
                                       End Sub)
            Assert.Equal("1|OFF|NOOP", Saved("KeepAlive"))
            replies = 0
            ' Waits 2.5 seconds, longer than two 1-second intervals. The timer is still expected
            ' to run, but no command may be sent, so replies must stay 0.
            until = Now.AddSeconds(2.5)
            While Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.True(CType(GetField(main, "KeepaliveTimer"), Timers.Timer).Enabled)
            Assert.Equal(0, replies)
            main.Disconnect()
        End Using
    End Sub

End Class
