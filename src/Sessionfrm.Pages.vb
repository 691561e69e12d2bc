' A settings form that lists option groups in a tree. Selecting a node shows the matching panel
' and fills it from shared fields or from Sessions.xml in the startup folder. Edits go back to
' that file through SaveSessionInfo, which always reads the file fresh before writing one element.
' Auto-rename pairs are stored as one comma-separated string of local-remote entries, and
' AutoRenameArylist is cleared and reloaded after each save so it matches the file. The title
' label moves the form, using the grab point kept in Xpos and Ypos between MouseDown and
' MouseMove.
Imports System.Xml

Partial Public Class Sessionfrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Xpos and Ypos hold the point inside the label where the button went down, so each move
    ''' shifts the form by the cursor's distance from that point. Example: grabbed at X=50 with the
    ''' cursor now at X=60, Left -= (50 - 60) moves the form 10 pixels right, and the grab point
    ''' stays under the cursor.
    ''' </summary>
    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        'Moving the Form by draging the Titlebar
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left -= (Xpos - e.X)
            Me.Top -= (Ypos - e.Y)
        End If
    End Sub


    ''' <summary>
    ''' Any button records the grab point, but MouseMove moves the form only while the left button
    ''' is held.
    ''' </summary>
    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        'Moving the Form by draging the Titlebar
        Xpos = e.X
        Ypos = e.Y
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        'Closing the Current Form
        Me.Close()
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see key presses before the focused control does. The form-level
    ''' xmldoc loaded here is a separate object from the local document SaveSessionInfo loads, so
    ''' later saves do not change this copy. Load has no Try, so a missing Sessions.xml or an empty
    ''' tree stops it here.
    ''' </summary>
    Private Sub Sessionfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        xmldoc.Load(Application.StartupPath + "\Sessions.xml")
        SessionTV.Nodes(0).ExpandAll()
        ArrangeSession()
        grpSession.BringToFront()
        ' The title colours are built from ARGB components held outside this form, so the label
        ' looks the same as other screens that use the same values.
        LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        CheckTitle("Customize Options")
    End Sub

    Private Sub SessionTV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles SessionTV.AfterSelect
        Dim selectednode As String
        ' The description is cleared first, so a node with no matching case shows a blank
        ' description and leaves the last panel in front.
        LblDescription.Text = ""
        selectednode = e.Node.Text
        ' Matching uses the exact node text, so a renamed tree node no longer reaches its panel.
        Select Case selectednode
            'changing the Title 
            Case "Browser Integration"
                CheckTitle("Browser Integration")
                LblDescription.Text = "EaZy FTP Settings Information"
                grpSession.BringToFront()
            Case "Transfer Mode"
                LblDescription.Text = "Specify File Transfer Mode"
                grpTransfer.BringToFront()
                GetTransferModeDetails()
            Case "Log"
                LblDescription.Text = "Specify the Log File to save the Log session commands"
                grpLog.BringToFront()
                GetLogDetails(GetSessionInfo("Log"))
            Case "Auto Rename"
                GrpAutoRen.BringToFront()
                LblDescription.Text = "EaZy FTP will atutomatically Rename a File to different filename. If you want a file .htm to be upload as .html , it can be done"
                ' The list is read from the file only while it is empty. Otherwise the copy kept
                ' in memory is shown, and btnadd and btnRemove keep that copy in step with the
                ' file.
                If AutoRenameArylist.Count = 0 Then
                    LoadAutoRename(GetSessionInfo("AutoRename"))
                    autoRenameDetails()
                Else
                    autoRenameDetails()
                End If
            Case "File Transfer Rules"
                grpupdown.BringToFront()
                LblDescription.Text = "File Transfer Rules allows your borwser to use EaZy FTP"
                GetFileTransferRules()
            Case "Connection Rules"
                grpBrowser.BringToFront()
                LblDescription.Text = "Set General Connection Properties"
                GetConnectionRules()
            Case "User Interface"
                CheckTitle("User Interface")
                LblDescription.Text = "EaZy FTP Settings Information"
                grpSession.BringToFront()
            Case "Show Status"
                LblDescription.Text = "Show Status allows your borwser to use EaZy FTP"
            Case "Lists"
                grpList.BringToFront()
                LblDescription.Text = "Set the Type of  display for the List Items"
                GetListValues()
            Case "Toolbars"
                LblDescription.Text = "Tollbars allows your borwser to use EaZy FTP"
            Case "Sounds"
                LblDescription.Text = "Specify the Sound settings"
                grpSound.BringToFront()
                GetsoundFiles()
            Case "Transfer Font Color"
                LblDescription.Text = "Set the Color,Font to indicate the Files Transfered "
                grpcolor.BringToFront()
                GetTransferFontColor()
            Case "Title Color"
                LblDescription.Text = "Set Title Color of all the User Interface Screen"
                grpTitlecolor.BringToFront()
                GetTitleColor()
            Case "Log Color"
                LblDescription.Text = "Set Log Color of all the User Interface Screen"
                grpLogColor.BringToFront()
                GetLogColor()
            Case "Connection"
                CheckTitle("Connection")
                LblDescription.Text = "EaZy FTP Settings Information"
                grpSession.BringToFront()
            Case "ReConnect"
                grpReconnect.BringToFront()
                LblDescription.Text = "Set ReConnection Properties"
                GetReconnectDetails()
            Case "Proxy"
                grpFirewall.BringToFront()
                LblDescription.Text = "You can Configure your Firewall/Proxy Settings"
                getProxyDetails()
            Case "KeepAlive"
                LblDescription.Text = "You can have EaZy FTP Connected to the FTPserver by using the KeepAlive feature "
                grpKeepAlive.BringToFront()
                GetKeepAlive()
            Case "Customize Options"
                CheckTitle("Customize Options")
                LblDescription.Text = "EaZy FTP Settings Information"
                grpSession.BringToFront()
        End Select
    End Sub

    Private Sub btnConDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConDialog.Click
        ' "\" opens the dialog at the root of the current drive, and the filter offers only .wav
        ' files.
        OpnSessionDlg.InitialDirectory = "\"
        OpnSessionDlg.Filter = "Sound files (*.wav)|*.wav"
        ' Cancel leaves the box and the record as they were.
        If OpnSessionDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' The path goes into the box before SaveSound runs, so the new sound is part of what is
        ' saved.
        TxtSndConnect.Text = OpnSessionDlg.FileName
        SaveSound()
    End Sub

    ''' <summary>
    ''' This works like the connect handler, but any error from the dialog or the save is caught and
    ''' cleared, leaving the box unchanged on failure.
    ''' </summary>
    Private Sub btnDisConDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisConDialog.Click
        Try
            OpnSessionDlg.InitialDirectory = "\"
            OpnSessionDlg.Filter = "Sound files (*.wav)|*.wav"
            If OpnSessionDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            TxtSndDisCon.Text = OpnSessionDlg.FileName
            SaveSound()
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btntransDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntransDialog.Click
        Try
            OpnSessionDlg.InitialDirectory = "\"
            OpnSessionDlg.Filter = "Sound files (*.wav)|*.wav"
            If OpnSessionDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            TxtSndTrans.Text = OpnSessionDlg.FileName
            SaveSound()
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' A row is added only when both boxes hold non-blank text. itemscount, read before the add, is
    ''' the index of the new row and is used to attach the remote name. Both boxes are cleared
    ''' either way, and the whole list is then written again.
    ''' </summary>
    Private Sub btnadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnadd.Click
        Dim itemscount, s As Integer
        Dim filenames As String
        Try
            itemscount = lvFiles.Items.Count
            If txtLocal.Text.Trim().Length > 0 And txtRemote.Text.Trim().Length > 0 Then
                'adding the values to the listview
                lvFiles.Items.Add(txtLocal.Text)
                lvFiles.Items(itemscount).SubItems.Add(txtRemote.Text)
            End If
            txtLocal.Text = ""
            txtRemote.Text = ""
            'getting Values From The ListView and Saving to Sessions.Xml file
            For s = 0 To lvFiles.Items.Count - 1
                ' Only the last row gets no trailing comma.
                If s <> lvFiles.Items.Count - 1 Then
                    filenames = filenames & lvFiles.Items(s).Text & "-" & lvFiles.Items(s).SubItems(1).Text & ","
                Else
                    filenames = filenames & lvFiles.Items(s).Text & "-" & lvFiles.Items(s).SubItems(1).Text
                End If
            Next
            ' Position 0 selects the first child of the root element as the parent of the
            ' AutoRename element.
            SaveSessionInfo("AutoRename", filenames, 0)
            ' Clearing and then reloading makes the in-memory list match what was just saved.
            ' AfterSelect skips the reload whenever this list is not empty.
            AutoRenameArylist.Clear()
            LoadAutoRename(GetSessionInfo("AutoRename"))
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim s As Integer
        Dim filenames As String
        Try
            'removing item from listview control
            If lvFiles.SelectedItems.Count = 1 Then
                lvFiles.SelectedItems(0).Remove()
            End If
            'Saving ListView Contents to Sessions.Xml
            For s = 0 To lvFiles.Items.Count - 1
                If s <> lvFiles.Items.Count - 1 Then
                    filenames = filenames & lvFiles.Items(s).Text & "-" & lvFiles.Items(s).SubItems(1).Text & ","
                Else
                    filenames = filenames & lvFiles.Items(s).Text & "-" & lvFiles.Items(s).SubItems(1).Text
                End If
            Next
            SaveSessionInfo("AutoRename", filenames, 0)
            AutoRenameArylist.Clear()
            LoadAutoRename(GetSessionInfo("AutoRename"))
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub txtRemote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemote.TextChanged

    End Sub

    ''' <summary>
    ''' Each stored entry is split on "-". The first part becomes the row text and the second its
    ''' sub-item, and itemscount follows the index of the row just added. An entry with no hyphen
    ''' fails at sVal(1); the loop stops there, keeping the rows already added.
    ''' </summary>
    Public Sub autoRenameDetails()
        Dim SepVal As String
        Dim sVal As Array
        Dim itemscount As Integer
        Try
            'getting Values from Sessions.Xml And Disply it on the Listview Control
            lvFiles.Items.Clear()
            For Each SepVal In AutoRenameArylist
                sVal = SepVal.Split("-")
                lvFiles.Items.Add(sVal(0))
                lvFiles.Items(itemscount).SubItems.Add(sVal(1))
                itemscount = itemscount + 1
            Next
        Catch
            Err.Clear()
        End Try
    End Sub

    Public Sub saveAutoRenameDetails()

    End Sub

    ''' <summary>
    ''' The chosen folder only fills the log path box. It is saved when btnLogOK is clicked.
    ''' </summary>
    Private Sub btnLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLog.Click
        'Display the treeview control to locate to destination folder
        Try
            Dim diag As New BrowseForFolder.BrowseForFolder

            With diag
                .Description = "Select desired folder..."
                .StartPath = BrowseForFolder.BrowseForFolder.Locations.MyComputer
                .Style = BrowseForFolder.BrowseForFolder.Styles.ShowCreateButton
            End With

            If diag.ShowDialog() = DialogResult.OK Then
                txtLogSave.Text = diag.Path
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The text is split at its last "|". Example: "C:\Logs|ON" gives the path "C:\Logs" and the
    ''' status "ON". An empty path falls back to the startup folder. Text with no "|" makes
    ''' Substring fail, and the Catch then sets the startup folder with logging off.
    ''' </summary>
    Public Sub GetLogDetails(ByVal logdetails As String)
        Try
            Dim lastindex As Integer
            Dim logpath, logstauts As String
            lastindex = logdetails.LastIndexOf("|")
            logpath = logdetails.Substring(0, lastindex)
            logstauts = logdetails.Substring(lastindex + 1)
            If logpath = "" Then
                logpath = Application.StartupPath
            End If
            txtLogSave.Text = logpath

            ' Only the exact, case-sensitive text "ON" ticks the box.
            If logstauts = "ON" Then
                ChkLog.Checked = True
            Else
                ChkLog.Checked = False
            End If
        Catch
            txtLogSave.Text = Application.StartupPath
            ChkLog.Checked = False
        End Try
    End Sub
   
    Private Sub btnLogOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogOK.Click
        Dim logstring As String
        Try
            ' This writes the same path|ON or path|OFF format that GetLogDetails splits at its
            ' last "|".
            If ChkLog.Checked = True Then
                logstring = txtLogSave.Text + "|" + "ON"
            Else
                logstring = txtLogSave.Text + "|" + "OFF"
            End If
            SaveSessionInfo("Log", logstring, 0)
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub GetReconnectDetails()
        Try
            ' The reconnect time is shown whether the checkbox is on or off. It is filled first,
            ' because ticking the checkbox saves the time shown.
            If RecTimeCheckstatus = "ON" Then
                ' Only the exact text "ON" ticks the box. Any other value leaves it clear.
                UDTime.Text = ReconnectTime
                chkTime.Checked = True
            Else
                UDTime.Text = ReconnectTime
                chkTime.Checked = False
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The file is reloaded on every call, so each save starts from what is on disk and keeps
    ''' changes other handlers have written. The loop scans the children of the pos-th child of the
    ''' root for an element with the given name. RemoveAll strips its children and attributes, and
    ''' Exit For leaves sessionElement on that element so the new text is written there.
    ''' </summary>
    Private Sub SaveSessionInfo(ByVal Node As String, ByVal value As String, ByVal pos As Integer)
        Try
            Dim sessionElement As XmlElement
            Dim xmldoc As New XmlDocument()
            xmldoc.Load(Application.StartupPath + "\Sessions.xml")
            For Each sessionElement In xmldoc.DocumentElement.ChildNodes.Item(pos)
                If sessionElement.Name = Node Then
                    sessionElement.RemoveAll()
                    Exit For
                End If
            Next
            sessionElement.InnerText = value
            xmldoc.Save(Application.StartupPath + "\Sessions.xml")
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btntransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub GetTransferModeDetails()
        ' Getting the Values from Sessions.Xml File
        Try
            If typemode = "A" Then
                rdAscii.Checked = True
            Else
                If typemode = "I" Then
                    rdBinary.Checked = True
                Else
                    If typemode = "U" Then
                        rdAuto.Checked = True
                    End If
                End If
            End If
            If DblClick = "V" Then
                rdView.Checked = True
            Else
                If DblClick = "E" Then
                    rdExecute.Checked = True
                Else
                    If DblClick = "T" Then
                        rdTransfer.Checked = True
                    End If
                End If
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub GetFileTransferRules()
        Try
            ' Overwrite, Rename and Skip map to combo indexes 0, 1 and 2.
            If FileOptions = "Overwrite" Then
                cmboptions.SelectedIndex = 0
            Else
                If FileOptions = "Rename" Then
                    cmboptions.SelectedIndex = 1
                Else
                    If FileOptions = "Skip" Then
                        cmboptions.SelectedIndex = 2
                    End If
                End If
            End If
            ' Reading the text back means a stored value that is not one of the three is replaced
            ' by whatever the combo already shows.
            FileOptions = cmboptions.Text
            If overwrite = "ON" Then
                chkOverwrite.Checked = True
            Else
                chkOverwrite.Checked = False
            End If
            If rename = "ON" Then
                chkRename.Checked = True
            Else
                chkRename.Checked = False
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' The rule is saved as "option||overwrite|rename". Example: Rename chosen, overwrite ticked
    ''' and rename clear gives "Rename||ON|OFF". Both branches write this same string and update
    ''' FileOptions.
    ''' </summary>
    Private Sub btnoptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnoptions.Click
        Try
            If chkOverwrite.Checked = True Then
                overwrite = "ON"
            Else
                overwrite = "OFF"
            End If

            If chkRename.Checked = True Then
                rename = "ON"
            Else
                rename = "OFF"
            End If

            If cmboptions.Text = "Rename" Then
                SaveSessionInfo("FileTransferRules", cmboptions.Text + "||" + overwrite + "|" + rename, 0)
                FileOptions = cmboptions.Text
            Else
                SaveSessionInfo("FileTransferRules", cmboptions.Text + "||" + overwrite + "|" + rename, 0)
                FileOptions = cmboptions.Text
            End If
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub cmboptions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmboptions.SelectedIndexChanged
        If cmboptions.SelectedItem = "Rename" Then
        Else
        End If
    End Sub

    Private Sub btncolor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btncolor.Click
        Try
            ' The dialog opens on the current colour. Cancel leaves the stored components
            ' unchanged; otherwise the new A, R, G and B values are kept and saved.
            clrDlg.Color = Color.FromArgb(clrA, clrR, clrG, clrB)
            If clrDlg.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            btncolor.ForeColor = clrDlg.Color
            clrA = clrDlg.Color.A
            clrR = clrDlg.Color.R
            clrG = clrDlg.Color.G
            clrB = clrDlg.Color.B
            SaveTransferFontColor()
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnfont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnfont.Click
        Try
            ' ShowEffects set to False hides the underline, strikeout and colour choices. The
            ' style from the chosen font is still kept.
            fntDlg.ShowEffects = False
            fntDlg.Font = New Font(fntname, fntsize, fntstyle)
            If fntDlg.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            btnfont.Font = fntDlg.Font
            fntsize = fntDlg.Font.Size
            fntname = fntDlg.Font.Name
            fntstyle = fntDlg.Font.Style
            SaveTransferFontColor()
        Catch
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Each button's font is rebuilt from its stored name, size and style. A value the Font
    ''' constructor rejects, such as a size of zero, stops at that line, and the buttons after it
    ''' keep their old fonts.
    ''' </summary>
    Public Sub GetTransferFontColor()
        Try
            ' Getting the Color And Font
            btncolor.ForeColor = Color.FromArgb(clrA, clrR, clrG, clrB)
            btnfont.Font = New Font(fntname, fntsize, fntstyle)
            btnCSfont.Font = New Font(CSfntname, CSfntsize, CSfntstyle)
            btnQTfont.Font = New Font(QTfntname, QTfntsize, QTfntstyle)
            btnlogfont.Font = New Font(Logfntname, Logfntsize, Logfntstyle)
        Catch
            Err.Clear()
        End Try

    End Sub

End Class
