Partial Public Class Sessionfrm
    Inherits System.Windows.Forms.Form

    Private Sub ServerListResize()
        'If server window is maximized and Vertical Pane is opened then the server list view controls
        'will be visible and client list view controls will invisible
        chksvrFileName.Visible = True
        chksvrFileSize.Visible = True
        chksvrLastAccess.Visible = True
        chksvrAttributes.Visible = True
        chksvrowner.Visible = True
        chksvrFileGroup.Visible = True
        ChkClntFileName.Visible = False
        ChkclntFileSize.Visible = False
        chkclntLastAccess.Visible = False
        chkclntLastTime.Visible = False

        ' The client and server checkboxes occupy the same place, so one set is always hidden
        ' while the other is shown. Checked is reloaded from the stored flags each time a set is
        ' shown.
        chksvrFileName.Checked = serverFileName
        chksvrFileSize.Checked = serverFileSize
        chksvrLastAccess.Checked = serverLastAccess
        chksvrAttributes.Checked = serverattributes
        chksvrowner.Checked = serverowner
        chksvrFileGroup.Checked = serverFileGroup

    End Sub
    Private Sub ClientListResize()
        'If client window is maximized and Vertical Pane is opened then the client list view confog
        'will be visible and server list view will invisible
        ChkClntFileName.Visible = True
        ChkclntFileSize.Visible = True
        chkclntLastAccess.Visible = True
        chkclntLastTime.Visible = True
        chksvrFileName.Visible = False
        chksvrFileSize.Visible = False
        chksvrLastAccess.Visible = False
        chksvrAttributes.Visible = False
        chksvrowner.Visible = False
        chksvrFileGroup.Visible = False

        ChkClntFileName.Checked = clientFileName
        ChkclntFileSize.Checked = clientFileSize
        chkclntLastAccess.Checked = clientLastAccess
        chkclntLastTime.Checked = clientLastTime

    End Sub
    Private Sub GetListValues()
        'Getting List menu items values when it is opened by the user
        If viewtype = "Large View" Then
            CmbClient.SelectedIndex = 0
        ElseIf viewtype = "Small View" Then
            CmbClient.SelectedIndex = 1
        ElseIf viewtype = "List View" Then
            CmbClient.SelectedIndex = 2
        ElseIf viewtype = "Detail View" Then
            CmbClient.SelectedIndex = 3
        End If

        ' Both calls set visibility, and the one that runs last wins, so the server checkboxes end
        ' up shown. Setting cmbList to 1 matches that state. If the index was not already 1,
        ' SelectedIndexChanged runs ServerListResize again.
        ClientListResize()
        ServerListResize()
        cmbList.SelectedIndex = 1
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub chkTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTime.CheckedChanged
        'Autoreconnect feature is enabled or disabled here and corresponding values
        'are saved in the sessiontable for bothe rhe cases
        Dim Arrvalue As String

        Try
            If UDTime.Text.Length = 0 Then
                UDTime.Text = 30
            End If
            ' Only the upper bound is clamped. An empty box becomes 30 and anything above 100
            ' becomes 100, so 150 is saved as "100|ON". Text that is not a number makes CInt
            ' throw; the catch below then drops it, and neither ReconnectTime nor the record
            ' changes.
            If CInt(UDTime.Text) > 100 Then
                UDTime.Text = 100
            End If
            ' Checked is either True or False, so one of the two branches always sets Arrvalue.
            ' The record looks like "45|OFF".
            If chkTime.Checked = True Then
                'If reconnect checkbox is checked then error retried time is concatenated with ON
                'and stored in sessiontable
                Arrvalue = UDTime.Text & "|" & "ON"
                RecTimeCheckstatus = "ON"
            ElseIf chkTime.Checked = False Then
                'If reconnect checkbox is unchecked then error retried time is concatenated with OFF
                'and stored in sessiontable
                Arrvalue = UDTime.Text & "|" & "OFF"
                RecTimeCheckstatus = "OFF"
            End If
            ReconnectTime = CInt(UDTime.Text)
            SaveSessionInfo("Reconnect", Arrvalue, 2)

        Catch
            ' Errors are cleared and ignored. A failure before SaveSessionInfo leaves the stored
            ' record unchanged.
            Err.Clear()
        End Try
    End Sub
    Private Sub txtRetry_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetry.Leave
        Try
            ' IsNumeric is False for empty text too, so an empty or non-numeric box is saved as 0
            ' retries.
            If Not IsNumeric(txtRetry.Text) Then
                txtRetry.Text = 0
            End If
            If txtRetry.Text = "" Then
                txtRetry.Text = 0
            End If
            ' Nothing is saved while the completion drop-down is empty. Retry, completion, tray
            ' and icons are always rewritten together as one record, for example
            ' "3|Disconnect|True|False".
            If txtRetry.Text <> "" And cmbcomplete.Text <> "" Then
                'While connection error is found numbers of retry are concatenated with values of 
                'Complete transfer drop-down, Open on task-tray and Show Icons in Assistance window checklist
                'and stored in sessiontable
                systemtray = chkSystray.Checked
                AssIcons = chkIcons.Checked
                ConRetry = CInt(txtRetry.Text)
                CompleteStatus = cmbcomplete.Text
                Dim value As String = txtRetry.Text & "|" & cmbcomplete.Text & "|" & systemtray & "|" & AssIcons
                SaveSessionInfo("ConnectionRules", value, 0)
                SessionFlag = "ConnectionChanged"
                Sessionchanges(SessionFlag)
            End If
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub cmbcomplete_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbcomplete.Leave
        ' The completion box and both checkboxes route through txtRetry_Leave, because they share
        ' the single ConnectionRules record.
        txtRetry_Leave(sender, e)
    End Sub
    Private Sub ChkConnect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkConnect.CheckedChanged
        ' The flag is written to the session table by SaveSound, together with the sound paths.
        If ChkConnect.Checked = True Then
            'If "Connect" sound checkbox is checked then Connect sound will be played when connected
            ConnectSoundFlag = "ON"
        Else
            'If "Connect" sound checkbox is unchecked then Connect sound will not be played when connected
            ConnectSoundFlag = "OFF"
        End If
        SaveSound()
    End Sub
    Private Sub ChkDisConnect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDisconnect.CheckedChanged
        If ChkDisconnect.Checked = True Then
            'If "DisConnect" sound checkbox is checked then DisConnect sound will be played when DisConnected
            DisconnectSoundFlag = "ON"
        Else
            'If "DisConnect" sound checkbox is unchecked then DisConnect sound will not be played when DisConnected
            DisconnectSoundFlag = "OFF"
        End If
        SaveSound()
    End Sub
    Private Sub ChkTransfer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkTransfer.CheckedChanged
        If ChkTransfer.Checked = True Then
            'If "Task Completed" sound checkbox is checked then Task Completed sound will be played when files are transferred
            TransferSoundFlag = "ON"
        Else
            'If "Task Completed" sound checkbox is unchecked then Task Completed sound will not be played when files are transferred
            TransferSoundFlag = "OFF"
        End If
        SaveSound()
    End Sub
    Private Sub GetsoundFiles()
        'Getting sounds values when Options window opens
        ' The paths are filled first, so the checkbox handlers save the record as it was.
        TxtSndConnect.Text = ConnectSound
        TxtSndDisCon.Text = DisconnectSound
        TxtSndTrans.Text = TransferSound
        If ConnectSoundFlag = "ON" Then
            ChkConnect.Checked = True
        Else
            ChkConnect.Checked = False
        End If
        If DisconnectSoundFlag = "ON" Then
            ChkDisconnect.Checked = True
        Else
            ChkDisconnect.Checked = False
        End If
        If TransferSoundFlag = "ON" Then
            ChkTransfer.Checked = True
        Else
            ChkTransfer.Checked = False
        End If

    End Sub
    Private Sub UDTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDTime.Leave
        ' Leaving the time box reruns the checkbox handler, so an edited time is saved even when
        ' the checkbox itself was not touched.
        chkTime_CheckedChanged(sender, e)
    End Sub
    Private Sub Sessionfrm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub
    ''' <summary>
    ''' CheckedChanged is raised both for the button being cleared and for the one being selected.
    ''' One switch between modes therefore runs two of these handlers, and each saves the record.
    ''' </summary>
    Private Sub rdAscii_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdAscii.CheckedChanged
        'If TransferMode ASCII Radio button  in Browder Integration window is selected then
        'ASCII value will be saved for connecting to the server
        typemode = "A"
        SessionFlag = "ModeChanged"
        Sessionchanges(SessionFlag)
        SaveSessionInfo("TransferMode", typemode & "|" & DblClick, 0)
    End Sub
    Private Sub rdBinary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdBinary.CheckedChanged
        'If TransferMode Binary Radio button in Browder Integration window is selected then
        'Binary  value will be saved for connecting to the server
        typemode = "I"
        SessionFlag = "ModeChanged"
        Sessionchanges(SessionFlag)
        SaveSessionInfo("TransferMode", typemode & "|" & DblClick, 0)
    End Sub
    Private Sub rdAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdAuto.CheckedChanged
        'If TransferMode Auto Radio button  in Browder Integration window is selected then
        'Auto value will be saved for connecting to the server
        typemode = "U"
        SessionFlag = "ModeChanged"
        Sessionchanges(SessionFlag)
        SaveSessionInfo("TransferMode", typemode & "|" & DblClick, 0)
    End Sub
    Private Sub rdView_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdView.CheckedChanged
        'If ViewFile EditFile Radio  button in Browder Integration window is selected then
        'view value will be saved for performing double click to the server
        DblClick = "V"
        SessionFlag = "ModeChanged"
        Sessionchanges(SessionFlag)
        ' This shares the TransferMode record with the mode buttons, so changing the double-click
        ' action also rewrites the current typemode.
        SaveSessionInfo("TransferMode", typemode & "|" & DblClick, 0)
    End Sub
    Private Sub rdExecute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdExecute.CheckedChanged
        'If ViewFile EditFile Radio  button in Browder Integration window is selected then
        'execute value will be saved for performing double click to the server
        DblClick = "E"
        SessionFlag = "ModeChanged"
        Sessionchanges(SessionFlag)
        SaveSessionInfo("TransferMode", typemode & "|" & DblClick, 0)
    End Sub
    Private Sub rdTransfer_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdTransfer.CheckedChanged
        'If ViewFile EditFile Radio  button in Browder Integration window is selected then
        'T value will be saved for performing double click to the server
        DblClick = "T"
        SessionFlag = "ModeChanged"
        Sessionchanges(SessionFlag)
        SaveSessionInfo("TransferMode", typemode & "|" & DblClick, 0)
    End Sub
    Private Sub btnToColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnToColor.Click
        Try
            'While Colour button is clicled a open Colour dialog box is opend and user can select any color
            'for performing font colour of uploading file information in transfer font area
            'Then selected colour is saved to session table

            clrDlg.Color = Color.FromArgb(LogToclrA, LogToclrR, LogToclrG, LogToclrB)
            If clrDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            btnToColor.BackColor = clrDlg.Color
            ' All four channels are copied before SaveLogColor is called, so the save sees the new
            ' colour as a whole.
            LogToclrA = clrDlg.Color.A
            LogToclrR = clrDlg.Color.R
            LogToclrG = clrDlg.Color.G
            LogToclrB = clrDlg.Color.B
            SaveLogColor() 'Save user selected font color 
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub btnFromColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFromColor.Click
        Try
            'While Colour button is clicled a open Colour dialog box is opend and user can select any color
            'for performing font colour of downloading file information in transfer font area
            'Then selected colour is saved to session table
            clrDlg.Color = Color.FromArgb(LogFromclrA, LogFromclrR, LogFromclrG, LogFromclrB)
            If clrDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            btnFromColor.BackColor = clrDlg.Color
            LogFromclrA = clrDlg.Color.A
            LogFromclrR = clrDlg.Color.R
            LogFromclrG = clrDlg.Color.G
            LogFromclrB = clrDlg.Color.B
            SaveLogColor() 'Save user selected font color 
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub btnErrorColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnErrorColor.Click
        Try
            'While Colour button is clicked a open Colour dialog box is opend and user can select any color
            'for performing font colour when an ftp error message is received in transfer font area
            'Then selected colour is saved to session table
            clrDlg.Color = Color.FromArgb(LogErrorclrA, LogErrorclrR, LogErrorclrG, LogErrorclrB)
            If clrDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            btnErrorColor.BackColor = clrDlg.Color
            LogErrorclrA = clrDlg.Color.A
            LogErrorclrR = clrDlg.Color.R
            LogErrorclrG = clrDlg.Color.G
            LogErrorclrB = clrDlg.Color.B
            SaveLogColor() 'Save user selected font color 
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub btnStatusColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStatusColor.Click
        Try
            'While Colour button is clicked a open Colour dialog box is opend and user can select any color
            'for performing font colour of status message area for information of Executed commands in transfer font area
            'Then selected colour is saved to session table
            clrDlg.Color = Color.FromArgb(LogStatusclrA, LogStatusclrR, LogStatusclrG, LogStatusclrB)
            If clrDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            btnStatusColor.BackColor = clrDlg.Color
            LogStatusclrA = clrDlg.Color.A
            LogStatusclrR = clrDlg.Color.R
            LogStatusclrG = clrDlg.Color.G
            LogStatusclrB = clrDlg.Color.B
            SaveLogColor() 'Save user selected font color 
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub btnSessionColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSessionColor.Click
        Try
            'While Colour button is clicked a open Colour dialog box is opend and user can select any color
            'for performing font colour of status message area for information of Connection with username
            'and DisConnecting from the ftp server font area
            'Then selected colour is saved to session table
            clrDlg.Color = Color.FromArgb(LogSessionclrA, LogSessionclrR, LogSessionclrG, LogSessionclrB)
            If clrDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            btnSessionColor.BackColor = clrDlg.Color
            LogSessionclrA = clrDlg.Color.A
            LogSessionclrR = clrDlg.Color.R
            LogSessionclrG = clrDlg.Color.G
            LogSessionclrB = clrDlg.Color.B
            SaveLogColor() 'Save user selected font colour 
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub GetLogColor()
        'Getting Colors values when Options window opens
        btnToColor.BackColor = Color.FromArgb(LogToclrA, LogToclrR, LogToclrG, LogToclrB)
        btnFromColor.BackColor = Color.FromArgb(LogFromclrA, LogFromclrR, LogFromclrG, LogFromclrB)
        btnErrorColor.BackColor = Color.FromArgb(LogErrorclrA, LogErrorclrR, LogErrorclrG, LogErrorclrB)
        btnStatusColor.BackColor = Color.FromArgb(LogStatusclrA, LogStatusclrR, LogStatusclrG, LogStatusclrB)
        btnSessionColor.BackColor = Color.FromArgb(LogSessionclrA, LogSessionclrR, LogSessionclrG, LogSessionclrB)
        btnLogBackColor.BackColor = Color.FromArgb(LogBackclrA, LogBackclrR, LogBackclrG, LogBackclrB)
    End Sub
    Private Sub btnLogcolorDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogcolorDefault.Click
        'If Default button is clicled then application default transferfont area information will be set
        DefaultLogColor()
        SaveLogColor()
        ' The buttons are repainted last, so they show the reset values rather than the old ones.
        GetLogColor()
    End Sub
    Private Sub btnLogBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogBackColor.Click
        Try
            'While Colour button is clicked a open Colour dialog box is opend and user can select any color
            'for performing default background colour of Transferfont area as user needed
            'Then selected colour is saved to session table
            clrDlg.Color = Color.FromArgb(LogBackclrA, LogBackclrR, LogBackclrG, LogBackclrB)
            If clrDlg.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            btnLogBackColor.BackColor = clrDlg.Color
            LogBackclrA = clrDlg.Color.A
            LogBackclrR = clrDlg.Color.R
            LogBackclrG = clrDlg.Color.G
            LogBackclrB = clrDlg.Color.B
            SaveLogColor() 'Save user selected font colour 
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' SessionArylst works as a set. Each flag is added once, in the order of its first change,
    ''' however often the setting changes.
    ''' </summary>
    Private Sub Sessionchanges(ByVal session As String)
        'Whatever the changes to the sessiontable it s sessionarraylist items will be added
        If Not SessionArylst.Contains(session) Then
            SessionArylst.Add(session)
        End If
    End Sub
    Private Sub CheckTitle(ByVal Title As String)
        'For any title of the options window  its sub items will be visible in titles
        'and corresponding title will be kept as in form name
        lblfour.Visible = True
        LblFive.Visible = True
        Select Case Title
            Case "Customize Options"
                ' The leading spaces indent the text inside the label.
                lblOptionTitle.Text = "        Customize Options"
                lblone.Text = "       Browser Integration"
                lbltwo.Text = "      User Interface"
                lblthree.Text = "      Connection"
                lblfour.Visible = False
                LblFive.Visible = False
            Case "Browser Integration"
                lblOptionTitle.Text = "        Browser Integration"
                lblone.Text = "      Transfer Mode"
                lbltwo.Text = "      Log"
                lblthree.Text = "      Auto Rename"
                lblfour.Text = "      File Transfer Rules"
                LblFive.Text = "      Connection Rules"
            Case "User Interface"
                lblOptionTitle.Text = "        User Interface"
                lblone.Text = "      Lists"
                lbltwo.Text = "      Sounds"
                lblthree.Text = "      Transfer Font Color"
                lblfour.Text = "      Title Color"
                LblFive.Text = "      Log Color"
            Case "Connection"
                lblOptionTitle.Text = "        Connection"
                lblone.Text = "      Reconnect"
                lbltwo.Text = "      Firewall"
                lblthree.Text = "      KeepAlive"
                lblfour.Visible = False
                LblFive.Visible = False
        End Select
    End Sub
    Private Sub chkSystray_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSystray.CheckedChanged
        txtRetry_Leave(sender, e)
    End Sub
    Private Sub chkIcons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIcons.CheckedChanged
        txtRetry_Leave(sender, e)
    End Sub
    Private Sub cmbList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbList.SelectedIndexChanged
        ' Index 0 shows the client columns. Any other index, including -1 when nothing is
        ' selected, shows the server columns.
        If cmbList.SelectedIndex = 0 Then
            ClientListResize()
        Else
            ServerListResize()
        End If
    End Sub
    Private Sub SaveSound()
        Try
            'If any of the three sound value is changed then the values for connection ,dis connection and
            'file transfer sounds are saved in session table
            ConnectSound = TxtSndConnect.Text
            DisconnectSound = TxtSndDisCon.Text
            TransferSound = TxtSndTrans.Text
            Dim Arrvalue As String
            ' Six comma-separated fields alternate flag and path: connect, disconnect, transfer.
            ' An example is "ON,<path>,OFF,<path>,ON,<path>".
            Arrvalue = ConnectSoundFlag & "," & ConnectSound & "," & DisconnectSoundFlag & "," & _
            DisconnectSound & "," & TransferSoundFlag & "," & TransferSound
            SaveSessionInfo("Sounds", Arrvalue, 1)
        Catch
            Err.Clear()
        End Try
    End Sub
    Private Sub SaveTransferFontColor()
        Try
            'If any of values of Transfer Front colour are changed in option window then the values are
            'saved in session table
            clr = clrA & "," & clrR & "," & clrG & "," & clrB
            fnt = fntname & "," & fntsize & "," & fntstyle
            csfnt = CSfntname & "," & CSfntsize & "," & CSfntstyle
            qtfnt = QTfntname & "," & QTfntsize & "," & QTfntstyle
            logfnt = Logfntname & "," & Logfntsize & "," & Logfntstyle
            SessionFlag = "FontChanged"
            Sessionchanges(SessionFlag)
            SaveSessionInfo("TransferFontColor", clr & "|" & fnt & "|" & csfnt & "|" & qtfnt & "|" & logfnt, 1)
        Catch
            Err.Clear()
        End Try
    End Sub
End Class
