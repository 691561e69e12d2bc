' Shows the server side of the window and wires the menus and toolbar. A 257 reply sets the remote
' path in TxtServerpath. A LIST text fills lvserverfiles, and then ServerTV is rebuilt from that
' path and the listed folders. Picking a tree node moves to that folder by putting its path in
' TxtServerpath and passing Enter to that box's KeyDown handler. ServerDrill is set only when the
' mouse moves over the tree, and cleared on leaving it or once a move starts, so selections made
' without the mouse do not start a move.
Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions

Partial Public Class EazyMain
    Inherits System.Windows.Forms.Form

#Region "Remote Pane"

    ''' <summary>
    ''' Takes the folder out of a 257 reply, e.g. 257 "/pub/docs" is current directory. The path has
    ''' no trailing "/" except the root, because callers append "/" and a name.
    ''' </summary>
    Private Sub SetDirectoryResponce(ByVal Response As String)
        ' The reply must hold two quote marks; with none or one, the length passed to Substring is
        ' negative and it throws. In 257 "/pub/docs", first is 4 and last is 14, which gives
        ' /pub/docs. A doubled quote inside the name is turned back into one.
        Dim first As Integer = Response.IndexOf("""")
        Dim last As Integer = Response.LastIndexOf("""")
        Dim path As String = Response.Substring(first + 1, last - first - 1).Replace("""""", """")
        ' "/pub/" becomes "/pub", while "/" stays as it is.
        If path.Length > 1 Then path = path.TrimEnd("/"c)
        TxtServerpath.Text = path
        GlobalMod.strRemoteFile = path
    End Sub

    ''' <summary>
    ''' Fills lvserverfiles from a Unix or DOS LIST text: name, size, date, permissions, owner and
    ''' group; folders on image 9, files on 8. Files transferred in this session show in the
    ''' transfer font and colour.
    ''' </summary>
    Private Sub GetFileList(ByVal Listing As String)
        ' Group 1 is the type letter and nine permission marks. \S* takes any marks that follow
        ' them. Then come the link count, owner, group, size and the date with a time or a year.
        ' The name is everything after one space, so names with spaces are kept. Example:
        ' drwxr-xr-x 2 tester users 4096 Mar  5 14:02 docs.
        Dim unixLine As New Regex("^([-dlbcps][-rwxsStT]{9})\S*\s+\d+\s+(\S+)\s+(\S+)\s+(\d+)\s+(\w{3}\s+\d{1,2}\s+[\d:]{4,5})\s(.*)$")
        ' Example: 03-05-24  02:15PM  <DIR>  docs. Group 3 holds either <DIR> or the size in
        ' bytes.
        Dim dosLine As New Regex("^(\d{2}-\d{2}-\d{2,4})\s+(\d{1,2}:\d{2}\s*[AaPp][Mm])\s+(<DIR>|\d+)\s+(.*)$")
        Dim item As ListViewItem
        Dim found As Match
        Dim name, size, stamp, perms, owner, group As String
        Dim folder As Boolean
        lvserverfiles.Items.Clear()
        ' Splitting on LF and then trimming CR handles both CRLF and LF listings. Lines that match
        ' neither pattern, such as "total 8" or the empty piece at the end, leave name empty and
        ' are skipped.
        For Each line As String In Listing.Split(ControlChars.Lf)
            line = line.TrimEnd(ControlChars.Cr)
            name = ""
            found = unixLine.Match(line)
            If found.Success Then
                perms = found.Groups(1).Value
                owner = found.Groups(2).Value
                group = found.Groups(3).Value
                size = found.Groups(4).Value
                stamp = CStr(UnixListDate(found.Groups(5).Value))
                name = found.Groups(6).Value
                folder = perms.StartsWith("d")
                ' For a link such as "lib -> usr/lib", only "lib" is shown. Links are never
                ' treated as folders, because folder is true only for a leading "d".
                If perms.StartsWith("l") AndAlso name.Contains(" -> ") Then name = name.Substring(0, name.IndexOf(" -> "))
            Else
                found = dosLine.Match(line)
                If found.Success Then
                    perms = ""
                    owner = ""
                    group = ""
                    ' The space before AM/PM is removed, so "02:15 PM" and "02:15PM" both parse.
                    ' The two formats cover two-digit and four-digit years.
                    stamp = CStr(Date.ParseExact(found.Groups(1).Value & " " & found.Groups(2).Value.Replace(" ", ""), New String() {"MM-dd-yy hh:mmtt", "MM-dd-yyyy hh:mmtt"}, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None))
                    folder = found.Groups(3).Value = "<DIR>"
                    ' Here size holds "<DIR>" for a folder; the folder branch below replaces it
                    ' with "0".
                    size = found.Groups(3).Value
                    name = found.Groups(4).Value
                End If
            End If
            ' Every side of this And is evaluated, but all three are plain string comparisons.
            If name <> "" And name <> "." And name <> ".." Then
                ' Image 9 marks a folder, and FillServerTree picks out folders by that index.
                If folder Then
                    size = "0"
                    item = lvserverfiles.Items.Add(name, 9)
                Else
                    item = lvserverfiles.Items.Add(name, 8)
                End If
                ' The order here must follow the list's columns: size, date, permissions, owner,
                ' group. DOS rows get empty text for the last three.
                item.SubItems.Add(size)
                item.SubItems.Add(stamp)
                item.SubItems.Add(perms)
                item.SubItems.Add(owner)
                item.SubItems.Add(group)
                ' The check is by name alone, so a file with the same name in another folder is
                ' highlighted too.
                If transferarylist.Contains(name) Then
                    item.Font = New Font(fntname, fntsize, fntstyle)
                    item.ForeColor = Color.FromArgb(clrA, clrR, clrG, clrB)
                End If
            End If
        Next
        ' The tree is rebuilt only after the list is filled, because it takes its folders from the
        ' list.
        FillServerTree()
    End Sub

    ''' <summary>A Unix date without a year is in the last twelve months.</summary>
    Private Function UnixListDate(ByVal Stamp As String) As Date
        Dim parts() As String = Regex.Split(Stamp.Trim(), "\s+")
        ' The month is looked up in any letter case. An abbreviation not in the list gives 0, and
        ' then New Date throws.
        Dim month As Integer = Array.IndexOf(New String() {"jan", "feb", "mar", "apr", "may", "jun", "jul", "aug", "sep", "oct", "nov", "dec"}, parts(0).ToLower()) + 1
        If parts(2).Contains(":") Then
            Dim clock() As String = parts(2).Split(":"c)
            ' A stamp with a time but no year is first placed in the current year.
            UnixListDate = New Date(Now.Year, month, CInt(parts(1)), CInt(clock(0)), CInt(clock(1)), 0)
            ' A date more than one day ahead of the local clock moves back a year. For example, if
            ' today is 10 Jan, "Dec 20 14:02" becomes December of last year. A stamp up to a day
            ' ahead stays in the current year.
            If UnixListDate > Now.AddDays(1) Then UnixListDate = UnixListDate.AddYears(-1)
        Else
            ' A stamp with a year and no time gives midnight of that day.
            UnixListDate = New Date(CInt(parts(2)), month, CInt(parts(1)))
        End If
    End Function

    ''' <summary>Shows the current remote path in ServerTV, with the listed folders under it.</summary>
    Private Sub FillServerTree()
        Dim node As TreeNode
        ServerTV.Nodes.Clear()
        ' Image 4 is the closed folder and image 5 the open one. The path parts are nested under
        ' the "/" root one level each.
        node = ServerTV.Nodes.Add("/", "/", 4, 5)
        For Each part As String In TxtServerpath.Text.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)
            node = node.Nodes.Add(part, part, 4, 5)
        Next
        ' Only the current folder gets children; the other folders above it are not listed.
        For Each item As ListViewItem In lvserverfiles.Items
            If item.ImageIndex = 9 Then node.Nodes.Add(item.Text, item.Text, 4, 5)
        Next
        node.Expand()
        node.EnsureVisible()
    End Sub

    Private Sub ServerTV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ServerTV.AfterSelect
        If ServerDrill = False Or ConnectFlag = False Then Exit Sub
        ' With "/" as the separator, the root "/" plus "pub" gives FullPath "//pub", which becomes
        ' "/pub".
        Dim path As String = e.Node.FullPath.Replace("//", "/")
        If path = TxtServerpath.Text Then Exit Sub
        ' This is cleared before the move so that tree changes made during the refresh do not
        ' start another move.
        ServerDrill = False
        TxtServerpath.Text = path
        ' A simulated Enter reuses the path box's own way of moving to a folder.
        TxtServerpath_KeyDown(sender, New KeyEventArgs(Keys.Enter))
    End Sub

    Private Sub ServerTV_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles ServerTV.BeforeCollapse
        ' A collapsed folder shows the closed image again.
        If e.Node.ImageIndex = 5 Then
            e.Node.ImageIndex = 4
            e.Node.SelectedImageIndex = 4
        End If
    End Sub

    Private Sub ServerTV_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ServerTV.MouseMove
        ServerDrill = True
    End Sub

    Private Sub TreeView_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ServerTV.Leave, ClientTV.Leave
        ServerDrill = False
    End Sub

#End Region

#Region "Menus and Toolbar"

    ''' <summary>Opens the site manager and connects to the site chosen there.</summary>
    Private Sub mnuConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConnect.Click
        ' The dialog sets Frmflag when a site is chosen. Clearing it first means an earlier true
        ' value cannot connect by itself.
        GlobalMod.Frmflag = False
        Dim sites As New Connectfrm
        sites.ShowDialog()
        If GlobalMod.Frmflag = True Then ConnectChosenSite()
    End Sub

    ''' <summary>
    ''' Closes a live session and connects to the site that a dialog chose; the local pane opens
    ''' the site's Local Path when it has one (a site file stores "Null" for none).
    ''' </summary>
    Private Sub ConnectChosenSite()
        ' Any live session is closed before the new site's values are used.
        Disconnect()
        GlobalMod.Frmflag = False
        ConnectMode = "Normal"
        If strLocalPath <> "" And strLocalPath <> "Null" Then SetFileIcons(strLocalPath)
        ftpconnect()
    End Sub

    ''' <summary>Closing the window that Sub Main runs ends the program.</summary>
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Changes are saved before the session and the window close.
        Closechanges()
        Disconnect()
        Me.Close()
    End Sub

    Private Sub mnuEaZy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEaZy.Click
        QuickPan.Visible = True
        CmbHostAddress.Focus()
    End Sub

    Private Sub mnuCWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCWizard.Click
        GlobalMod.Frmflag = False
        Dim wizard As New Wizardfrm
        wizard.TV.Tag = "SiteExplorer\FTPSites"
        wizard.ShowDialog()
        ' A connection is made only when a site was saved and the wizard's connect box is checked.
        ' Frmflag is then cleared for the next dialog.
        If GlobalMod.Frmflag = True And wizard.ChkConnect.Checked = True Then ConnectChosenSite()
        GlobalMod.Frmflag = False
    End Sub

    Private Sub TB_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles TB.ButtonClick
        ' Each Case is compared with True, and the first button that matches by reference wins.
        Select Case True
            Case e.Button Is TbrConnect : mnuConnect_Click(sender, e)
            Case e.Button Is TbrDisconnect : mnuDisconnect_Click(sender, e)
            Case e.Button Is TbrReconnect : mnuReconnect_Click(sender, e)
            Case e.Button Is TbrEazyConnect : mnuEaZy_Click(sender, e)
            Case e.Button Is TbrStop : mnuStop_Click(sender, e)
            ' The mode menu opens just under the Mode button.
            Case e.Button Is TbrMode : CmnuMode.Show(TB, New Point(e.Button.Rectangle.Left, e.Button.Rectangle.Bottom))
            Case e.Button Is TbrCustom : mnuOption_Click(sender, e)
            Case e.Button Is TbrSchedule : mnuMakeSch_Click(sender, e)
            Case e.Button Is TbrDownload : mnuDownload_Click(sender, e)
            Case e.Button Is TbrUpload : mnuUpload_Click(sender, e)
            Case e.Button Is TbrWizard : mnuCWizard_Click(sender, e)
            Case e.Button Is TbrHelp : mnuContents_Click(sender, e)
            Case e.Button Is TbrAbout : mnuAbout_Click(sender, e)
        End Select
    End Sub

    Private Sub btnClientDrill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClientDrill.Click
        ClientPan.Visible = True
        ClientPan.BringToFront()
    End Sub

    Private Sub btnServertDrill_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnServertDrill.Click
        ServerPan.Visible = True
        ServerPan.BringToFront()
    End Sub

    ''' <summary>The close buttons of the two tree panels hide their panel.</summary>
    Private Sub TreePanClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click, Button1.Click
        ' The sender's parent is the panel, so one handler serves both close buttons.
        CType(sender, Control).Parent.Visible = False
    End Sub

    Private Sub rtbMessages_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbMessages.TextChanged
        ' This keeps the log scrolled to its newest line.
        rtbMessages.SelectionStart = rtbMessages.TextLength
        rtbMessages.ScrollToCaret()
    End Sub

    ''' <summary>Opens the client tree down to the folder in ClientPath.</summary>
    Private Sub ExpandClientNodes(ByVal Nodes As TreeNodeCollection)
        ' For example, "C:\Data\" becomes "C:/Data", so it can be compared with the node paths
        ' built below.
        Dim target As String = ClientPath.Replace("\", "/").Replace("//", "/").TrimEnd("/"c)
        For Each node As TreeNode In Nodes
            Dim path As String = ""
            ' The first eight characters of FullPath are dropped before comparing with target. The
            ' root node has no parent, keeps an empty path, and is always expanded.
            If Not node.Parent Is Nothing Then path = node.FullPath.Substring(8).Replace("\", "/").Replace("//", "/").TrimEnd("/"c)
            ' A node is followed only if its path is the target or a folder above it. Exit For
            ' then stops at the first such node on each level. If no node on a level matches,
            ' nothing is selected.
            If node.Parent Is Nothing Or target = path Or target.StartsWith(path & "/") Then
                node.Expand()
                If target = path Then
                    ClientTV.SelectedNode = node
                Else
                    ExpandClientNodes(node.Nodes)
                End If
                Exit For
            End If
        Next
    End Sub

#End Region

End Class
