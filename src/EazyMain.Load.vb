' Runs when the main form loads. It first checks the stored product key and product type, and may
' show a key dialog or end the program. It then makes sure the site folders exist and loads
' Sessions.xml. Next it reads each named session setting through GetSessionInfo and passes the
' string to a parser that splits it on "|" or "," into GlobalMod or form fields; each parser
' catches any failure and falls back to a default. The order matters: the keep-alive data is read
' before its timer handler is attached, ConnectionRules runs before the drives are listed, and
' connecting comes last.
Imports System.Threading
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Sockets
Imports System.Xml
Imports System.Web
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region "Global Variables"



#End Region

    Private Sub EazyMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strtype As String
        Me.WindowState = FormWindowState.Maximized

        GlobalMod.ProdKey = GetSetting("Eazyftp", "Software", "Key", "")
        ' GetSetting returns a string that is converted to Integer here, outside any Try, so a
        ' stored value that is not numeric raises an exception. When nothing is stored, the
        ' default 100 matches neither case below.
        Dim prodtype As Integer = GetSetting("Eazyftp", "Software", "Type", 100)
        Me.ProdCustId = GetSetting("Eazyftp", "Software", "Custid", "")

        ' An empty key (the default "") opens Keyfrm on its trial-key panel. Otherwise the product
        ' type decides: 0 checks the key, 2 only disables Register, and any other value does
        ' nothing more here.
        Select Case GlobalMod.ProdKey.Length
            Case 0
                Dim keyfrm As New Keyfrm
                keyfrm.PanKey.BringToFront()
                keyfrm.lblMsg.Text = "Trial product key allows you to use the product for 30 days evalution period. When you receive the trial product key by email, enter it below the box and press ok. If you have not yet receive the trial product key, please click the following link and get it now by email."
                keyfrm.ShowDialog()
            Case Else
                Select Case prodtype
                    Case 0
                        ' Results handled: 0 is treated as expired, 1 as a running trial, and 2 as
                        ' a connection problem. Any other return value falls through with no
                        ' dialog.
                        Dim chkkey As Integer = CheckKey(GlobalMod.ProdKey, ProdCustId)
                        If chkkey = 0 Then
                            ' Yes opens the order page in the default browser with the customer id
                            ' appended, then shows the registered-key panel. No runs End, which
                            ' stops the program at once.
                            If MessageBox.Show("Validity of Software is Over" + vbNewLine + "Do you want to Purchase the Software", "EaZy FTP", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                                System.Diagnostics.Process.Start("https://www.vendor.example/products/ftp/order.php?custid=" + ProdCustId)
                                Dim reqfrm As New Keyfrm
                                reqfrm.PanPurchased.BringToFront()
                                reqfrm.lblPurchased.Text = "Enter your EaZyFTP Registered Key that has been sent to by email"
                                reqfrm.LblTitle.Text = "EaZy FTP Registered Version .... "
                                ' The customer id is handed to the dialog through the panel's Tag.
                                ' After ShowDialog returns, the form's own Tag is compared with
                                ' True to decide whether Register is disabled.
                                reqfrm.PanPurchased.Tag = ProdCustId
                                reqfrm.ShowDialog()
                                If reqfrm.Tag = True Then
                                    mnuRegister.Enabled = False
                                End If
                            Else
                                End
                            End If
                        ElseIf chkkey = 1 Then
                            Dim trialfrm As New Keyfrm
                            trialfrm.PanDaysLeft.BringToFront()
                            ' The day count is shown from GlobalMod.DaysLeft as it stands after
                            ' CheckKey returns.
                            trialfrm.lblDaysLeft.Text = GlobalMod.DaysLeft & " days left from 30 days trial period"
                            trialfrm.LblTitle.Text = "EaZy FTP free trial version .... "
                            trialfrm.btnMsgOk.Focus()
                            trialfrm.PanDaysLeft.Tag = ProdCustId
                            trialfrm.ShowDialog()
                            If trialfrm.Tag = True Then
                                mnuRegister.Enabled = False
                            End If
                        ElseIf chkkey = 2 Then
                            MessageBox.Show("Internet connection Problems may have occured", "EaZy FTP MEssages")
                            End
                        End If
                    Case 2
                        mnuRegister.Enabled = False
                End Select

        End Select
        PicConGif.Visible = False
        LblTab.Text = ""

        Dim spfrm As New Splashfrm
        spfrm.Close()
        LblTab.Image = Nothing

        ' The FTPSites subfolder is created only together with a missing SiteExplorer folder. If
        ' SiteExplorer already exists, neither folder is created.
        If Not Directory.Exists(Application.StartupPath + "\SiteExplorer") Then
            Directory.CreateDirectory(Application.StartupPath + "\SiteExplorer")
            Directory.CreateDirectory(Application.StartupPath + "\SiteExplorer\FTPSites")
        End If

        QuickPan.Visible = False
        ClientPan.Visible = False
        ServerPan.Visible = False

        ' Loaded before any of the GetSessionInfo calls that follow. There is no Try around it.
        xmldoc.Load(Application.StartupPath + "\Sessions.xml")
        Try
            strtype = GetSessionInfo("TransferMode")
            ' TransferMode is read by position: character 0 is the mode and character 2 the
            ' double-click flag, so "A|T" gives "A" and "T". For "A|" the second Substring throws
            ' after typemode is already "A", and the Catch then overwrites both with "U" and "T".
            GlobalMod.typemode = strtype.Substring(0, 1)
            GlobalMod.DblClick = strtype.Substring(2, 1)
        Catch
            GlobalMod.typemode = "U"
            GlobalMod.DblClick = "T"
        End Try

        ' A mode other than A, I or U calls no menu handler.
        If GlobalMod.typemode = "A" Then
            ' The menu handlers receive the Load event's own sender and e.
            Call mnuAscii_Click(sender, e)
        ElseIf GlobalMod.typemode = "I" Then
            Call mnuBinary_Click(sender, e)
        ElseIf GlobalMod.typemode = "U" Then
            Call mnuAuto_Click(sender, e)
        End If
        FileOptionsinfo(GetSessionInfo("FileTransferRules"))
        TransferFontcolor(GetSessionInfo("TransferFontColor"))
        ReconnectDetails(GetSessionInfo("Reconnect"))
        KeepALiveinfo(GetSessionInfo("KeepAlive"))
        ' With SynchronizingObject set to the form, this System.Timers.Timer raises Elapsed on the
        ' UI thread, so the handler can touch controls directly.
        AddHandler KeepaliveTimer.Elapsed, New System.Timers.ElapsedEventHandler(AddressOf KeepAliveTimerFired)
        KeepaliveTimer.SynchronizingObject = Me
        ConnectionRules(GetSessionInfo("ConnectionRules"))
        ' The start folder is listed once ConnectionRules has read the associated icons setting.
        FindAllDrives()
        ' If listing the drives left the client list empty, the desktop folder is listed instead
        ' and becomes ClientPath.
        If LVClient.Items.Count <= 0 Then
            SetFileIcons(GlobalMod.GetSpecialFolder(CSIDL_DESKTOP))
            ClientPath = GlobalMod.GetSpecialFolder(CSIDL_DESKTOP)
        End If
        ProxyRules(GetSessionInfo("Proxy"))
        GlobalMod.EnableSchedule = GetSessionInfo("Scheduler")
        Titlecolor(GetSessionInfo("TitleColor"))
        ListViewDetails(GetSessionInfo("List"))

        DomainNames(GetSessionInfo("QuickConnect"))
        SoundFiles(GetSessionInfo("Sounds"))

        LogTextColor(GetSessionInfo("LogColor"))

        ' Connecting is the last step, after every session setting has been applied.
        Call mnuConnect_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Splits at the last "|": "30|True" gives ReconnectTime "30" and RecTimeCheckstatus "True".
    ''' With no "|", LastIndexOf returns -1 and Substring(0, -1) throws, so the defaults are used.
    ''' DoEvents and the short sleep first let pending window messages run.
    ''' </summary>
    Private Sub ReconnectDetails(ByVal reconnectdetails As String)
        Dim replen As Integer
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(5)
        Try
            replen = reconnectdetails.LastIndexOf("|")
            GlobalMod.ReconnectTime = reconnectdetails.Substring(0, replen)
            GlobalMod.RecTimeCheckstatus = reconnectdetails.Substring(replen + 1)
        Catch
            GlobalMod.DefaultReconnectDetails()
        End Try
    End Sub

    ''' <summary>
    ''' Expects six "|"-separated groups of "A,R,G,B": 0 To, 1 From, 2 Error, 3 Session, 4 Status, 5
    ''' Background. For example "255,0,0,0" is opaque black. Color.FromArgb throws for any component
    ''' outside 0 to 255, and that also ends in the Catch.
    ''' </summary>
    Private Sub LogTextColor(ByVal lgcolor As String)
        Try
            Dim arrrgb() As String = lgcolor.Split("|")
            Dim arrrgbCOLOR() As String
            Dim argb As String
            argb = arrrgb(0)
            arrrgbCOLOR = argb.Split(",")
            GlobalMod.LogToclrA = arrrgbCOLOR(0)
            GlobalMod.LogToclrR = arrrgbCOLOR(1)
            GlobalMod.LogToclrG = arrrgbCOLOR(2)
            GlobalMod.LogToclrB = arrrgbCOLOR(3)

            argb = ""
            argb = arrrgb(1)
            Dim arrFromCOLOR() As String = argb.Split(",")
            GlobalMod.LogFromclrA = arrFromCOLOR(0)
            GlobalMod.LogFromclrR = arrFromCOLOR(1)
            GlobalMod.LogFromclrG = arrFromCOLOR(2)
            GlobalMod.LogFromclrB = arrFromCOLOR(3)

            argb = ""
            argb = arrrgb(2)
            Dim arrErrorCOLOR() As String = argb.Split(",")
            GlobalMod.LogErrorclrA = arrErrorCOLOR(0)
            GlobalMod.LogErrorclrR = arrErrorCOLOR(1)
            GlobalMod.LogErrorclrG = arrErrorCOLOR(2)
            GlobalMod.LogErrorclrB = arrErrorCOLOR(3)

            argb = ""
            ' Status is read from group 4 and Session from group 3, so the groups are not read in
            ' index order.
            argb = arrrgb(4)
            Dim arrstatusCOLOR() As String = argb.Split(",")
            GlobalMod.LogStatusclrA = arrstatusCOLOR(0)
            GlobalMod.LogStatusclrR = arrstatusCOLOR(1)
            GlobalMod.LogStatusclrG = arrstatusCOLOR(2)
            GlobalMod.LogStatusclrB = arrstatusCOLOR(3)

            argb = ""
            argb = arrrgb(3)
            Dim arrsessionCOLOR() As String = argb.Split(",")
            GlobalMod.LogSessionclrA = arrsessionCOLOR(0)
            GlobalMod.LogSessionclrR = arrsessionCOLOR(1)
            GlobalMod.LogSessionclrG = arrsessionCOLOR(2)
            GlobalMod.LogSessionclrB = arrsessionCOLOR(3)

            argb = ""
            argb = arrrgb(5)
            Dim arrbackCOLOR() As String = argb.Split(",")
            GlobalMod.LogBackclrA = arrbackCOLOR(0)
            GlobalMod.LogBackclrR = arrbackCOLOR(1)
            GlobalMod.LogBackclrG = arrbackCOLOR(2)
            GlobalMod.LogBackclrB = arrbackCOLOR(3)

            argb = ""
            ' Only the background group is applied to controls here: the message box, the queue
            ' list and the transferred list.
            rtbMessages.BackColor = System.Drawing.Color.FromArgb(GlobalMod.LogBackclrA, GlobalMod.LogBackclrR, GlobalMod.LogBackclrG, GlobalMod.LogBackclrB)
            LVQueue.BackColor = System.Drawing.Color.FromArgb(GlobalMod.LogBackclrA, GlobalMod.LogBackclrR, GlobalMod.LogBackclrG, GlobalMod.LogBackclrB)
            LVTransfered.BackColor = System.Drawing.Color.FromArgb(GlobalMod.LogBackclrA, GlobalMod.LogBackclrR, GlobalMod.LogBackclrG, GlobalMod.LogBackclrB)

        Catch
            ' After the defaults are loaded, only the message box's background is set again.
            GlobalMod.DefaultLogColor()
            rtbMessages.BackColor = System.Drawing.Color.FromArgb(GlobalMod.LogBackclrA, GlobalMod.LogBackclrR, GlobalMod.LogBackclrG, GlobalMod.LogBackclrB)
        End Try
    End Sub

    ''' <summary>
    ''' Reads six comma fields as flag and file pairs for connect, disconnect and transfer. With
    ''' fewer than six, the index that is out of range throws and DefaultSound runs, even though
    ''' earlier fields were already assigned.
    ''' </summary>
    Private Sub SoundFiles(ByVal snd As String)
        Try
            Dim arrsnd() As String = snd.Split(",")
            GlobalMod.ConnectSoundFlag = arrsnd(0)
            GlobalMod.ConnectSound = arrsnd(1)
            GlobalMod.DisconnectSoundFlag = arrsnd(2)
            GlobalMod.DisconnectSound = arrsnd(3)
            GlobalMod.TransferSoundFlag = arrsnd(4)
            GlobalMod.TransferSound = arrsnd(5)
        Catch
            GlobalMod.DefaultSound()
        End Try
    End Sub

    ''' <summary>
    ''' Entries are separated by "|", and the host name is the text before the first comma. For
    ''' example, "ftp.host,21,user,pass" adds "ftp.host". Combo item i matches QuickCntAryLst(i).
    ''' </summary>
    Private Sub DomainNames(ByVal dn As String)
        Try
            Dim arrdn() As String = dn.Split("|")
            For Each str As String In arrdn
                QuickCntAryLst.Add(str)
                ' An entry with no comma makes IndexOf return -1, so Substring throws. An empty dn
                ' gives one empty entry and fails the same way. The Catch then discards any
                ' entries added before the failure.
                Dim name As String = str.Substring(0, str.IndexOf(","))
                CmbHostAddress.Items.Add(name)
            Next
        Catch
            ' The list and the combo are both reset, to one default entry and a blank name.
            QuickCntAryLst.Clear()
            CmbHostAddress.Items.Clear()
            QuickCntAryLst.Add(",21,Anonymous,some@somewhere.com")
            CmbHostAddress.Items.Add("")
        End Try
    End Sub

    ''' <summary>
    ''' Layout is "view|client flags|server flags", with four client flags and six server flags. For
    ''' example "Detail View|True,True,False,True|True,True,True,False,False,False". The flags are
    ''' stored first and then applied by Listviewchange; the Catch applies the defaults the same
    ''' way.
    ''' </summary>
    Private Sub ListViewDetails(ByVal lvd As String)
        Try
            Dim arrlvd() As String = lvd.Split("|")
            viewtype = arrlvd(0)
            Dim columns As String = arrlvd(1)
            Dim servercolumns As String = arrlvd(2)
            Dim serverarr() As String = servercolumns.Split(",")
            Dim arrvd() As String = columns.Split(",")
            clientFileName = arrvd(0)
            clientFileSize = arrvd(1)
            clientLastAccess = arrvd(2)
            clientLastTime = arrvd(3)

            serverFileName = serverarr(0)
            serverFileSize = serverarr(1)
            serverLastAccess = serverarr(2)
            serverattributes = serverarr(3)
            serverowner = serverarr(4)
            serverFileGroup = serverarr(5)

            Listviewchange()
        Catch
            DefaultListViewDetails()
            Listviewchange()
        End Try
    End Sub

    Private Sub Listviewchange()

        Try

            ' Names are matched exactly. An unknown name leaves all four lists in their current
            ' view, but the column widths are still set.
            If viewtype = "Large View" Then
                LVClient.View = View.LargeIcon
                lvserverfiles.View = View.LargeIcon
                LVQueue.View = View.LargeIcon
                LVTransfered.View = View.LargeIcon
            ElseIf viewtype = "Small View" Then
                LVClient.View = View.SmallIcon
                lvserverfiles.View = View.SmallIcon
                LVQueue.View = View.SmallIcon
                LVTransfered.View = View.SmallIcon
            ElseIf viewtype = "List View" Then
                LVClient.View = View.List
                lvserverfiles.View = View.List
                LVQueue.View = View.List
                LVTransfered.View = View.List
            ElseIf viewtype = "Detail View" Then
                LVClient.View = View.Details
                lvserverfiles.View = View.Details
                LVQueue.View = View.Details
                LVTransfered.View = View.Details
            End If

            ' A column is hidden by giving it width 0. Shown client columns get 100 for the name
            ' and 50 for the others.
            If clientFileName = False Then
                LVClient.Columns.Item(0).Width = 0
            Else
                LVClient.Columns.Item(0).Width = 100
            End If

            If clientFileSize = False Then
                LVClient.Columns.Item(1).Width = 0
            Else
                LVClient.Columns.Item(1).Width = 50
            End If

            If clientLastAccess = False Then
                LVClient.Columns.Item(2).Width = 0
            Else
                LVClient.Columns.Item(2).Width = 50
            End If

            If clientLastTime = False Then
                LVClient.Columns.Item(3).Width = 0
            Else
                LVClient.Columns.Item(3).Width = 50
            End If

            ' Shown server columns get 100 for the name, attributes, owner and group, and 50 for
            ' size and last access.
            If serverFileName = False Then
                lvserverfiles.Columns.Item(0).Width = 0
            Else
                lvserverfiles.Columns.Item(0).Width = 100
            End If

            If serverFileSize = False Then
                lvserverfiles.Columns.Item(1).Width = 0
            Else
                lvserverfiles.Columns.Item(1).Width = 50
            End If

            If serverLastAccess = False Then
                lvserverfiles.Columns.Item(2).Width = 0
            Else
                lvserverfiles.Columns.Item(2).Width = 50
            End If

            If serverattributes = False Then
                lvserverfiles.Columns.Item(3).Width = 0
            Else
                lvserverfiles.Columns.Item(3).Width = 100
            End If

            If serverowner = False Then
                lvserverfiles.Columns.Item(4).Width = 0
            Else
                lvserverfiles.Columns.Item(4).Width = 100
            End If

            If serverFileGroup = False Then
                lvserverfiles.Columns.Item(5).Width = 0
            Else
                lvserverfiles.Columns.Item(5).Width = 100
            End If

        Catch
            ' Any failure, such as a column index the list does not have, is caught here. Columns
            ' after the failing one keep their old widths.
            Err.Clear()
        End Try

    End Sub

End Class
