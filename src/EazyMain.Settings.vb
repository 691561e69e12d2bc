' Parses pipe-delimited settings strings into the form's fields and applies them to its controls:
' title colors, proxy, connection, keep-alive, file options and fonts. Most parsers split on "|"
' and then on ",", and on an exception they fall back to a matching Default routine. KeepALiveinfo
' fills the command list that KeepAliveTimerFired cycles through on each tick, so it has to run
' before keep-alive commands can be sent. CheckKey sends the key and customer id to a web service
' and turns the fifth field of the reply into a result code.
Imports System.io
Imports System.Net.Sockets
Imports System.Text
Imports System.Net
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Timers
Imports System.Web.HttpUtility
Imports System.Media
Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index in keepAliveCmdsarylist of the next keep-alive command to send; it wraps back to 0
    ''' after the last entry.
    ''' </summary>
    Private KeepAliveCmdIndex As Integer

    ''' <summary>
    ''' Expects "A,R,G,B|A,R,G,B", background first and foreground second. A missing part, a
    ''' non-numeric value or a component outside 0–255 throws, and control moves to the catch block.
    ''' </summary>
    Public Sub Titlecolor(ByVal tc As String)
        Try
            Dim Tcparts() As String = tc.Split("|")
            Dim Tbc() As String = Tcparts(0).Split(",")
            TBCclrA = Tbc(0)
            TBCclrR = Tbc(1)
            TBCclrG = Tbc(2)
            TBCclrB = Tbc(3)
            Dim Tfc() As String = Tcparts(1).Split(",")
            TFCclrA = Tfc(0)
            TFCclrR = Tfc(1)
            TFCclrG = Tfc(2)
            TFCclrB = Tfc(3)
            TxtClientPath.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            TxtClientPath.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            ' The other title controls copy TxtClientPath's colors, so they all share one
            ' background/foreground pair.
            TxtServerpath.BackColor = TxtClientPath.BackColor
            TxtServerpath.ForeColor = TxtClientPath.ForeColor
            LblCTitle.BackColor = TxtServerpath.BackColor
            LblCTitle.ForeColor = TxtServerpath.ForeColor
            LblSTitle.BackColor = TxtServerpath.BackColor
            LblSTitle.ForeColor = TxtServerpath.ForeColor
            LblTab.BackColor = TxtServerpath.BackColor
            LblTab.ForeColor = TxtServerpath.ForeColor
            LblQueStatus.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblTransfered.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblQueStatus.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblTransfered.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblLogQue.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblLogQue.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)

            ' Panel6's color depends only on whether the background's blue component is exactly
            ' 237. For example, "255,200,220,237|255,0,0,0" gives the dark blue panel.
            If TBCclrB = 237 Then
                Panel6.BackColor = Color.FromArgb(255, 21, 98, 175)
            Else
                Panel6.BackColor = Color.FromArgb(255, 159, 172, 227)
            End If
        Catch
            ' DefaultTitleColor resets the fields, and the same assignments are then repeated.
            ' This overwrites any controls that were colored before the exception.
            DefaultTitleColor()
            TxtClientPath.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            TxtClientPath.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            TxtServerpath.BackColor = TxtClientPath.BackColor
            TxtServerpath.ForeColor = TxtClientPath.ForeColor
            LblCTitle.BackColor = TxtServerpath.BackColor
            LblCTitle.ForeColor = TxtServerpath.ForeColor
            LblSTitle.BackColor = TxtServerpath.BackColor
            LblSTitle.ForeColor = TxtServerpath.ForeColor
            LblTab.BackColor = TxtServerpath.BackColor
            LblTab.ForeColor = TxtServerpath.ForeColor

            LblQueStatus.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblTransfered.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblQueStatus.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblTransfered.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            LblLogQue.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblLogQue.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        End Try

    End Sub
    ''' <summary>
    ''' Format is "address|port|FirewallCon|Firewall". An empty string leaves every field unchanged,
    ''' an empty port becomes 21, and fewer than four parts or a non-numeric port falls back to
    ''' DefaultProxy.
    ''' </summary>
    Public Sub ProxyRules(ByVal Proxydetails As String)
        Try
            If Proxydetails = "" Then
            Else
                Dim Proxy() As String = Proxydetails.Split("|")
                ProxyAddress = Proxy(0)
                If Proxy(1) = "" Then
                    Proxyport = 21
                Else
                    Proxyport = CInt(Proxy(1))
                End If
                FirewallCon = Proxy(2)
                Firewall = Proxy(3)
            End If
        Catch
            DefaultProxy()
        End Try
    End Sub
    ''' <summary>
    ''' Format is "retries|CompleteStatus|systemtray|AssIcons". The last two must convert to
    ''' Boolean, such as "True" or "False". Anything else throws and restores the defaults.
    ''' </summary>
    Public Sub ConnectionRules(ByVal ConRule As String)
        Try
            Dim Conneinfo() As String = ConRule.Split("|")
            ConRetry = CInt(Conneinfo(0))
            CompleteStatus = Conneinfo(1)
            systemtray = CType(Conneinfo(2), Boolean)
            AssIcons = CType(Conneinfo(3), Boolean)
        Catch
            DefaultConnectionsRules()
        End Try
    End Sub

    ''' <summary>
    ''' Timer handler that sends one keep-alive command per tick, taking the commands in list order.
    ''' </summary>
    Sub KeepAliveTimerFired(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Application.DoEvents()
        Try
            objftp.clearbufferdata(226)
            ' A command is sent only while connected and with KeepAlive "ON".
            If ConnectFlag = True And KeepAlive = "ON" Then
                ' Example: with {"NOOP","PWD"}, tick 1 sends NOOP and sets the index to 1. Tick 2
                ' sends PWD, the index reaches 2, which equals Count, and it resets to 0. An empty
                ' list throws here, and the exception is swallowed.
                Dim keepalivecmd As String = keepAliveCmdsarylist(KeepAliveCmdIndex) + vbCrLf
                DisplayMessages(keepalivecmd, MsgType.CRes)
                objftp.ChangeMode("isOptionCommands")
                objftp.SendFTPCommands(keepalivecmd, CType(keepAliveCmdsarylist(KeepAliveCmdIndex), String))
                KeepAliveCmdIndex += 1
                If keepAliveCmdsarylist.Count = KeepAliveCmdIndex Then
                    KeepAliveCmdIndex = 0
                End If
            End If
        Catch
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Format is "time|state|cmd1,cmd2": the interval comes first and the ON/OFF state second.
    ''' Commands are appended to the existing list, so calling this twice duplicates entries. Only
    ''' the whole command string is trimmed, so a space after a comma stays part of the next
    ''' command.
    ''' </summary>
    Public Sub KeepALiveinfo(ByVal ka As String)
        Application.DoEvents()
        Try
            Dim keepAliveParts() As String = ka.Split("|")
            KeepAlive = keepAliveParts(1)
            KeepAliveTime = keepAliveParts(0)
            Dim keepalivecmds As String = Trim(keepAliveParts(2))
            If keepalivecmds = "" Then
            Else
                Dim keepalivecmdsary() As String = keepalivecmds.Split(",")
                For Each eachkeepalivecmd As String In keepalivecmdsary
                    keepAliveCmdsarylist.Add(eachkeepalivecmd)
                    ' keepalivecmdcount goes up once per appended command, so it stays equal to
                    ' the number added through this method.
                    keepalivecmdcount += 1
                Next
            End If
        Catch
            DefaultKeepAlive()
        End Try

    End Sub
    ''' <summary>
    ''' Format is "FileOptions|append|overwrite|rename". Fewer than four parts restores the
    ''' defaults.
    ''' </summary>
    Public Sub FileOptionsinfo(ByVal filesesinfo As String)
        Try
            Dim fileinfo() As String = filesesinfo.Split("|")
            FileOptions = fileinfo(0)
            fileappend = fileinfo(1)
            overwrite = fileinfo(2)
            rename = fileinfo(3)
        Catch
            DefaultFileOptionsInfo()
        End Try
    End Sub
    ''' <summary>
    ''' Format is "color|list|CS|QT|Log". Each font section is "name,size,style", where style is an
    ''' integer FontStyle value. For example, "Tahoma,9,1" gives 9pt bold Tahoma.
    ''' </summary>
    Private Sub TransferFontcolor(ByVal fc As String)
        Try
            ' An empty string resets only the list font and the color fields. The CS, QT and Log
            ' fonts keep their previous values when they are applied below.
            If fc = "" Then
                fntname = "Verdana"
                fntsize = 8
                fntstyle = FontStyle.Regular
                clrA = 255
                clrR = 255
                clrG = 255
                clrB = 255


            Else
                Dim Fcparts() As String = fc.Split("|")
                Dim Colorfc As String = Fcparts(0)
                Dim Listfc As String = Fcparts(1)


                Dim CSfc As String = Fcparts(2)

                Dim QTfc As String = Fcparts(3)
                Dim Logfc As String = Fcparts(4)
                ' An empty section skips its assignments and leaves those fields as they were. The
                ' list font and color fields are only stored here; none of the controls in this
                ' method use them.
                If Listfc = "" Then
                Else
                    Dim fndinfo() As String = Listfc.Split(",")
                    fntname = fndinfo(0)
                    fntsize = fndinfo(1)
                    fntstyle = CInt(fndinfo(2))
                End If
                If Colorfc = "" Then
                Else
                    Dim Fcolorpart() As String = Colorfc.Split(",")
                    clrA = CInt(Fcolorpart(0))
                    clrR = CInt(Fcolorpart(1))
                    clrG = CInt(Fcolorpart(2))
                    clrB = CInt(Fcolorpart(3))
                End If

                If CSfc = "" Then
                Else
                    Dim CSfndinfo() As String = CSfc.Split(",")
                    CSfntname = CSfndinfo(0)
                    CSfntsize = CSfndinfo(1)
                    CSfntstyle = CInt(CSfndinfo(2))
                End If
                If QTfc = "" Then
                Else
                    Dim QTfndinfo() As String = QTfc.Split(",")
                    QTfntname = QTfndinfo(0)
                    QTfntsize = QTfndinfo(1)
                    QTfntstyle = CInt(QTfndinfo(2))
                End If
                If Logfc = "" Then
                Else
                    Dim Logfcinfo() As String = Logfc.Split(",")
                    Logfntname = Logfcinfo(0)
                    Logfntsize = Logfcinfo(1)
                    Logfntstyle = CInt(Logfcinfo(2))
                End If
            End If
            ' The fonts are applied whether or not their sections were present, using whatever
            ' values the fields hold at this point.
            LVClient.Font = New System.Drawing.Font(CSfntname, CSfntsize, CSfntstyle)
            lvserverfiles.Font = New System.Drawing.Font(CSfntname, CSfntsize, CSfntstyle)
            LVQueue.Font = New System.Drawing.Font(QTfntname, QTfntsize, QTfntstyle)
            LVTransfered.Font = New System.Drawing.Font(QTfntname, QTfntsize, QTfntstyle)
            rtbMessages.Font = New System.Drawing.Font(Logfntname, Logfntsize, Logfntstyle)
        Catch
            ' The fonts are reapplied after the defaults. An exception thrown again inside this
            ' catch block propagates out of the method.
            DefaultTransferFontColor()
            LVClient.Font = New System.Drawing.Font(CSfntname, CSfntsize, CSfntstyle)
            lvserverfiles.Font = New System.Drawing.Font(CSfntname, CSfntsize, CSfntstyle)
            LVQueue.Font = New System.Drawing.Font(QTfntname, QTfntsize, QTfntstyle)
            LVTransfered.Font = New System.Drawing.Font(QTfntname, QTfntsize, QTfntstyle)
            rtbMessages.Font = New System.Drawing.Font(Logfntname, Logfntsize, Logfntstyle)
        End Try
    End Sub

    ''' <summary>
    ''' Returns 0 when the fifth reply field is 0 and 1 for any other integer. It returns 2 after
    ''' showing the error message when the request, the read or the parsing fails. Only the first
    ''' line of the response is read.
    ''' </summary>
    Private Function CheckKey(ByVal sProdKey As String, ByVal scustid As String) As Integer
        Try
            initCodecs()
            Dim sV As String
            Dim request As WebRequest = WebRequest.Create("https://licensing.example/products/ftp/chkuser.php?key=" & sProdKey & "&custid=" & scustid)
            Dim reponse As WebResponse = request.GetResponse()
            Dim sr As New System.IO.StreamReader(reponse.GetResponseStream(), System.Text.Encoding.ASCII)
            sV = sr.ReadLine()
            Dim checkstatus() As String = sV.Split("|")
            ' Example: the reply "a|b|c|d|14" returns 1 and sets DaysLeft to 14. A reply with
            ' fewer than five fields goes to the catch block and leaves DaysLeft unchanged.
            If CInt(checkstatus(4)) = 0 Then
                CheckKey = 0
            Else
                CheckKey = 1
            End If
            DaysLeft = CInt(checkstatus(4))
        Catch
            MessageBox.Show(Err.Description)

            CheckKey = 2
        End Try
    End Function


End Class
