' Lets the user edit session settings: transfer and log fonts, keep-alive commands, proxy and
' firewall options, the title bar colour and which file-list columns are shown. The Get methods
' copy values from fields outside these controls into the dialog's controls. The click and change
' handlers copy control values back into those fields. They then build a string whose sections are
' split by "|" and whose values are split by ",", and pass it to SaveSessionInfo under a key such
' as "KeepAlive", "Proxy" or "TitleColor". Several handlers first set SessionFlag and call
' Sessionchanges with it. Nearly every method catches any exception and discards it with
' Err.Clear.
Partial Public Class Sessionfrm
    Inherits System.Windows.Forms.Form


    'This part contains the Codes for the Session Dialog
    Private Sub btndefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btndefault.Click
        Try
            'Chnage the Variables To Defaults
            fntname = "Verdana"
            fntsize = 8
            fntstyle = FontStyle.Bold
            clrA = 255
            clrR = 128
            clrG = 0
            clrB = 0


            CSfntsize = 8
            CSfntname = "Verdana"
            CSfntstyle = FontStyle.Regular

            QTfntsize = 8
            QTfntname = "Verdana"
            QTfntstyle = FontStyle.Regular

            Logfntsize = 8
            Logfntname = "Verdana"
            Logfntstyle = FontStyle.Bold


            'Apply Defaults

            btncolor.ForeColor = Color.FromArgb(clrA, clrR, clrG, clrB)

            btnfont.Font = New Font(fntname, fntsize, fntstyle)

            ' Each piece is stored as text; the font style is kept as its integer value, so it can
            ' be rebuilt from the numbers alone.
            clr = clrA & "," & clrR & "," & clrG & "," & clrB
            fnt = fntname & "," & fntsize & "," & CInt(fntstyle)
            csfnt = CSfntname & "," & CSfntsize & "," & CInt(CSfntstyle)
            qtfnt = QTfntname & "," & QTfntsize & "," & CInt(QTfntstyle)
            logfnt = Logfntname & "," & Logfntsize & "," & CInt(Logfntstyle)

            SessionFlag = "FontChanged"
            Sessionchanges(SessionFlag)

            SaveSessionInfo("TransferFontColor", clr & "|" & fnt & "|" & csfnt & "|" & qtfnt & "|" & logfnt, 1)


        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnKeepAlive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKeepAlive.Click
        Dim i As Integer, str As String, strtosave As String
        Try
            ' Rebuilds the command list from the list box, so commands removed in the dialog also
            ' leave the list, and it joins them with commas for saving.
            keepAliveCmdsarylist.Clear()
            For i = 0 To lbKeepAlive.Items.Count - 1
                keepAliveCmdsarylist.Add(lbKeepAlive.Items(i))
                keepalivecmdcount = keepalivecmdcount + 1
                If i = 0 Then
                    str = CStr(lbKeepAlive.Items(i))
                Else
                    str = str & "," & lbKeepAlive.Items(i)
                End If
            Next

            ' The saved form is interval|ON or OFF|commands. For example, interval 30, checked,
            ' with items NOOP and PWD gives "30|ON|NOOP,PWD".
            If chkKeepAlive.Checked = True Then
                strtosave = UDKeepAlive.Text & "|" & "ON" & "|" & str
                KeepAlive = "ON"
                ' A non-numeric interval makes CInt throw here. The Catch then skips
                ' Sessionchanges and the save, although KeepAlive has already been updated.
                KeepAliveTime = CInt(UDKeepAlive.Text)
            ElseIf chkKeepAlive.Checked = False Then
                strtosave = UDKeepAlive.Text & "|" & "OFF" & "|" & str
                KeepAlive = "OFF"
                KeepAliveTime = CInt(UDKeepAlive.Text)
            End If


            SessionFlag = "KeepAliveChanged"
            Sessionchanges(SessionFlag)

            SaveSessionInfo("KeepAlive", strtosave, 2): Exit Sub

        Catch
            Err.Clear()
        End Try
    End Sub

    'This procedure Populates the Keep Alive Commands
    Public Sub GetKeepAlive()
        Try
            Dim str As String
            lbKeepAlive.Items.Clear()
            For Each str In keepAliveCmdsarylist
                lbKeepAlive.Items.Add(str)
            Next

            ' Only "ON" and "OFF" are recognised; any other value leaves the checkbox and the
            ' interval box as they were.
            If KeepAlive = "ON" Then
                chkKeepAlive.Checked = True
                UDKeepAlive.Text = CStr(KeepAliveTime)
            ElseIf KeepAlive = "OFF" Then
                chkKeepAlive.Checked = False
                UDKeepAlive.Text = CStr(KeepAliveTime)
            End If

        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnKAadd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKAadd.Click
        ' This adds the text even when it is empty, unlike the Enter-key path in
        ' txtcmdsAdd_KeyDown.
        lbKeepAlive.Items.Add(txtcmdsAdd.Text)
        txtcmdsAdd.Focus()
        txtcmdsAdd.Text = "" 'To reset the TextBox
    End Sub

    Private Sub btnKARemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKARemove.Click
        Dim Cindex As Integer
        ' With nothing selected, SelectedItem is Nothing, which VB compares as equal to "", so
        ' nothing is removed.
        If Not lbKeepAlive.SelectedItem = "" Then
            ' IndexOf returns the first entry equal to the selected text, so when entries repeat,
            ' the earliest one is the one removed.
            Cindex = lbKeepAlive.Items.IndexOf(lbKeepAlive.SelectedItem)
            lbKeepAlive.Items.RemoveAt(Cindex)
        End If
    End Sub


    Public Sub GetConnectionRules()
        Try
            txtRetry.Text = CStr(ConRetry)
            chkSystray.Checked = systemtray
            chkIcons.Checked = AssIcons
            ' Maps the stored text to a combo position by exact match; unrecognised text leaves
            ' the current selection unchanged.
            If CompleteStatus = "Do Nothing" Then
                cmbcomplete.SelectedIndex = 0
            ElseIf CompleteStatus = "Disconnect the Connection" Then
                cmbcomplete.SelectedIndex = 1
            ElseIf CompleteStatus = "Disconnect and Close Program" Then
                cmbcomplete.SelectedIndex = 2
            End If
        Catch
            Err.Clear()
        End Try
    End Sub


    Private Sub rdBackcolor1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdBackcolor1.CheckedChanged

    End Sub

    Private Sub rdBackColor2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdBackColor2.CheckedChanged

    End Sub

    Private Sub rdBackColor3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdBackColor3.CheckedChanged

    End Sub

    Private Sub rdForeColor1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdForeColor1.CheckedChanged

    End Sub

    Private Sub rdForeColor2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdForeColor2.CheckedChanged

    End Sub

    Private Sub rdForeColor3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdForeColor3.CheckedChanged

    End Sub

    'FireWall Related Functions

    Private Sub SaveProxyDetails()
        Try
            ' FirewallCon uses 3 for the user-site option and 6 for the open-site option. If
            ' neither radio button is checked, the previous value is kept.
            If rdUsersite.Checked = True Then
                FirewallCon = 3
            ElseIf rdOpensite.Checked = True Then
                FirewallCon = 6
            End If

            If chkFirewall.Checked = True Then
                Firewall = "ON"
            Else
                Firewall = "OFF"
            End If

            ProxyAddress = Me.txtProxyAddress.Text
            ' A non-numeric port makes CInt throw, so the Catch skips the save and the proxy
            ' address alone has been updated.
            Proxyport = CInt(Me.txtProxyport.Text)

            ' Saved as address|port|3 or 6|ON or OFF. The port is written from the text box, not
            ' from the converted integer.
            SaveSessionInfo("Proxy", Me.txtProxyAddress.Text & "|" & Me.txtProxyport.Text & "|" & FirewallCon & "|" & Firewall, 2)

        Catch
            Err.Clear()
        End Try
    End Sub

    Public Sub getProxyDetails()
        Try
            txtProxyAddress.Text = ProxyAddress
            txtProxyport.Text = CStr(Proxyport)

            ' This is the reverse of SaveProxyDetails: 3 and 6 pick a radio button, and any other
            ' value leaves both as they are.
            If FirewallCon = 3 Then
                rdUsersite.Checked = True
            ElseIf FirewallCon = 6 Then
                rdOpensite.Checked = True
            End If

            If Firewall = "ON" Then
                chkFirewall.Checked = True
            Else
                chkFirewall.Checked = False
            End If

        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub ArrangeSession()
        ' All thirteen group boxes are placed at the same point, so they overlap in one area of
        ' the dialog.
        grpTitlecolor.Location = New Point(200, 83)
        grpBrowser.Location = New Point(200, 83)
        grpKeepAlive.Location = New Point(200, 83)
        grpFirewall.Location = New Point(200, 83)
        grpTransfer.Location = New Point(200, 83)
        grpReconnect.Location = New Point(200, 83)
        grpSession.Location = New Point(200, 83)
        grpLog.Location = New Point(200, 83)
        GrpAutoRen.Location = New Point(200, 83)
        grpupdown.Location = New Point(200, 83)
        grpSound.Location = New Point(200, 83)
        grpcolor.Location = New Point(200, 83)
        grpList.Location = New Point(200, 83)
    End Sub

    Private Sub btnCSfont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCSfont.Click
        Try
            fntDlg.ShowEffects = False
            ' Starts the dialog on the current CS font so the user edits it rather than a blank
            ' choice.
            fntDlg.Font = New Font(CSfntname, CSfntsize, CSfntstyle)

            ' When the user cancels, the stored font stays unchanged and nothing is saved.
            If DialogResult.Cancel = fntDlg.ShowDialog() Then
                Exit Sub
            End If
            btnCSfont.Font = fntDlg.Font

            ' CInt rounds the point size to a whole number using banker's rounding: 8.25 becomes
            ' 8, 10.5 becomes 10 and 11.5 becomes 12.
            CSfntsize = CInt(fntDlg.Font.Size)
            CSfntname = fntDlg.Font.Name
            CSfntstyle = fntDlg.Font.Style
            ' The fields are updated before the save call, so the save sees the new CS font
            ' values.
            SaveTransferFontColor()
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnQTfont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnQTfont.Click
        Try
            fntDlg.ShowEffects = False
            fntDlg.Font = New Font(QTfntname, QTfntsize, QTfntstyle)
            ' On Cancel, the QT font fields and the button font stay unchanged and nothing is
            ' saved.
            If DialogResult.Cancel = fntDlg.ShowDialog() Then
                Exit Sub
            End If
            btnQTfont.Font = fntDlg.Font

            ' The same rounding applies as for the CS font, so fractional sizes are not kept.
            QTfntsize = CInt(fntDlg.Font.Size)
            QTfntname = fntDlg.Font.Name
            QTfntstyle = fntDlg.Font.Style
            SaveTransferFontColor()
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btnlogfont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnlogfont.Click
        Try
            fntDlg.ShowEffects = False
            fntDlg.Font = New Font(Logfntname, Logfntsize, Logfntstyle)
            ' On Cancel, the log font fields and the button font stay unchanged and nothing is
            ' saved.
            If DialogResult.Cancel = fntDlg.ShowDialog() Then
                Exit Sub
            End If
            btnlogfont.Font = fntDlg.Font

            ' Logfntsize holds only whole points after CInt; the button may still show the exact
            ' fractional size from the dialog.
            Logfntsize = CInt(fntDlg.Font.Size)
            Logfntname = fntDlg.Font.Name
            Logfntstyle = fntDlg.Font.Style
            SaveTransferFontColor()
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub btncmdsOK_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CmbBClr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbBClr.SelectedIndexChanged
        Try
            ' Positions 0 and 1 are fixed background presets. Both reset the text colour to white
            ' and disable the foreground button, because presets fix both colours.
            If CmbBClr.SelectedIndex = 0 Then
                CmdFore.Enabled = False
                User.Enabled = False
                TBCclrA = 255
                TBCclrR = 21
                TBCclrG = 98
                TBCclrB = 175
                TFCclrA = 255
                TFCclrR = 255
                TFCclrG = 255
                TFCclrB = 255
            ElseIf CmbBClr.SelectedIndex = 1 Then
                CmdFore.Enabled = False
                User.Enabled = False
                TBCclrA = 255
                TBCclrR = 100
                TBCclrG = 149
                TBCclrB = 237
                TFCclrA = 255
                TFCclrR = 255
                TFCclrG = 255
                TFCclrB = 255
            Else
                ' Any other position enables custom colours and opens the colour dialog on the
                ' current background.
                CmdFore.Enabled = True
                User.Enabled = True
                clrDlg.Color = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
                ' Cancel exits before the preview is updated and the save runs, so the earlier
                ' colours stay in effect.
                If DialogResult.Cancel = clrDlg.ShowDialog Then
                    Exit Sub
                End If
                TBCclrA = clrDlg.Color.A
                TBCclrR = clrDlg.Color.R
                TBCclrG = clrDlg.Color.G
                TBCclrB = clrDlg.Color.B
            End If
            LblPrvclr.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblPrvclr.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            ' Saved as background A,R,G,B|foreground A,R,G,B. For example, preset 0 saves
            ' "255,21,98,175|255,255,255,255".
            SaveSessionInfo("TitleColor", TBCclrA & "," & TBCclrR & "," & TBCclrG & "," & TBCclrB & "|" & TFCclrA & "," & TFCclrR & "," & TFCclrG & "," & TFCclrB, 1)
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub CmdFore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdFore.Click
        Try
            ' Only the text colour changes here; the background set through CmbBClr is written
            ' back unchanged.
            clrDlg.Color = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            If DialogResult.Cancel = clrDlg.ShowDialog Then
                Exit Sub
            End If
            TFCclrA = clrDlg.Color.A
            TFCclrR = clrDlg.Color.R
            TFCclrG = clrDlg.Color.G
            TFCclrB = clrDlg.Color.B
            ' The preview is updated and the save runs only after the dialog is confirmed.
            LblPrvclr.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
            SaveSessionInfo("TitleColor", TBCclrA & "," & TBCclrR & "," & TBCclrG & "," & TBCclrB & "|" & TFCclrA & "," & TFCclrR & "," & TFCclrG & "," & TFCclrB, 1)
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        Me.Close()
    End Sub

    Private Sub GetTitleColor()
        Try
            ' Finds the preset by exact ARGB match. Setting SelectedIndex to a new value raises
            ' CmbBClr_SelectedIndexChanged, which applies that preset again, including white text,
            ' and saves.
            If TBCclrA = 255 And TBCclrR = 21 And TBCclrG = 98 And TBCclrB = 175 Then
                CmbBClr.SelectedIndex = 0
            ElseIf TBCclrA = 255 And TBCclrR = 100 And TBCclrG = 149 And TBCclrB = 237 Then
                CmbBClr.SelectedIndex = 1
            Else
                ' A colour that matches neither preset is shown as "Others...", and the foreground
                ' button is enabled so the text colour can still be changed.
                CmbBClr.Text = "Others..."
                CmdFore.Enabled = True

            End If

            ' The preview is set directly from the fields, so it shows the stored colours even
            ' when no index change fired.
            LblPrvclr.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
            LblPrvclr.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        Catch
            Err.Clear()
        End Try
    End Sub

    Private Sub txtcmdsAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcmdsAdd.KeyDown
        Dim str As String
        Try
            ' Unlike the Add button, this path ignores empty text.
            If e.KeyValue = Keys.Enter Then
                ' The text is copied and the box is cleared before the check, so Enter always
                ' empties the box.
                str = txtcmdsAdd.Text
                txtcmdsAdd.Text = ""
                If Not str = "" Then
                    lbKeepAlive.Items.Add(str)
                    ' After a command is added, the prompt label and the text box are hidden.
                    lblEnterCommand.Visible = False
                    txtcmdsAdd.Visible = False
                End If
            End If
        Catch
            Err.Clear()
        End Try
    End Sub


    Private Sub ChkclntFileName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkClntFileName.CheckedChanged

    End Sub

    Private Sub ChkclntFileSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkclntFileSize.CheckedChanged

    End Sub

    Private Sub chkclntLastAccess_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkclntLastAccess.CheckedChanged

    End Sub

    Private Sub chksvrFileName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chksvrFileName.CheckedChanged

    End Sub

    Private Sub chksvrFileSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chksvrFileSize.CheckedChanged

    End Sub

    Private Sub chksvrtLastAccess_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chksvrLastAccess.CheckedChanged

    End Sub

    Private Sub chksvrAttributes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chksvrAttributes.CheckedChanged

    End Sub

    Private Sub chksvrowner_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chksvrowner.CheckedChanged

    End Sub

    Private Sub chksvrFileGroup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chksvrFileGroup.CheckedChanged

    End Sub

    Private Sub btnListSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListSave.Click
        Dim strToSave As String
        Try
            ' Each checkbox is copied into its matching field before the string is built, so the
            ' save and Sessionchanges both see the new choices.
            clientLastTime = chkclntLastTime.Checked
            serverFileGroup = chksvrFileGroup.Checked
            serverowner = chksvrowner.Checked
            serverattributes = chksvrAttributes.Checked
            serverLastAccess = chksvrLastAccess.Checked
            serverFileSize = chksvrFileSize.Checked
            serverFileName = chksvrFileName.Checked
            clientFileName = ChkClntFileName.Checked
            clientFileSize = ChkclntFileSize.Checked
            clientLastAccess = chkclntLastAccess.Checked
            viewtype = CmbClient.Text

            SessionFlag = "ListChanged"
            Sessionchanges(SessionFlag)

            ' Booleans become "True" or "False". The order is: view|client name,size,last
            ' access,last time|server name,size,last access,attributes,owner,group. Any reader of
            ' this value must use the same positions.
            strToSave = viewtype & "|" & clientFileName & "," & clientFileSize & "," & clientLastAccess & "," & clientLastTime & "|" & serverFileName & "," & serverFileSize & "," & serverLastAccess & "," & serverattributes & "," & serverowner & "," & serverFileGroup
            ' The save is the last step; Exit Sub only skips the empty Catch path.
            SaveSessionInfo("List", strToSave, 1) : Exit Sub

        Catch
            Err.Clear()
        End Try
    End Sub


End Class
