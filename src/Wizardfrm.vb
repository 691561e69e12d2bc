Option Explicit On 

Imports System.IO
''' <summary>
''' A four-step wizard collects FTP site details on stacked panels: name, host, port, user,
''' password, login type, and local and server folders. Next and Back move between the panels, four
''' flags record which step is showing, and EnumerateDesc refreshes the step caption. On Finish it
''' validates the fields, copies them into the site variables, and can write them as one
''' character-shifted line to a file in the folder picked in the tree view. The tree lists folders
''' under the application's SiteExplorer folder, reading each folder's subfolders only on first
''' expansion. The title label also serves as a drag handle for moving the form.
''' </summary>
Public Class Wizardfrm
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' Pointer offset inside LblTitle, captured on mouse down; MouseMove uses it to keep the same
    ''' point of the label under the cursor while dragging.
    ''' </summary>
    Private Xpos As Long
    Private Ypos As Long
    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The form moves by how far the pointer has drifted from where it was pressed: pressed
            ' at X=10 and now at X=15, so Left grows by 15-10 = 5.
            Me.Left = Me.Left - (Xpos - e.X)
            Me.Top = Me.Top - (Ypos - e.Y)
        End If
    End Sub
    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub
#End Region
    ''' <summary>
    ''' Exactly one of these four flags is True at a time; it names the visible step (1 to 4) and
    ''' decides what Next, Back and EnumerateDesc do.
    ''' </summary>
    Dim WOne As Boolean
    Dim WTwo As Boolean
    Dim WTHree As Boolean
    Dim WFour As Boolean

    Private Sub Wizardfrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets Wizardfrm_KeyDown see Escape before the focused control does.
        Me.KeyPreview = True
        Me.LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        Me.LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)
        WOne = True
        WTwo = False
        WTHree = False
        WFour = False
        Me.BtnBack.Enabled = False
        Me.TxtSiteName.Focus()
        ' The step flags must be set before this call, because EnumerateDesc picks its caption
        ' from them.
        EnumerateDesc()
        ' The tree view sits hidden over the step panel and is shown only by btnDrill.
        Me.TV.Size = New System.Drawing.Size(241, 112)
        Me.TV.Location = New System.Drawing.Point(73, 73)
        Me.TV.Visible = False
        ' The root node's text is also a folder name under the startup path, because
        ' EnumerateDirectory builds disk paths from each node's FullPath.
        TV.Nodes.Add("SiteExplorer").ImageIndex = 0
        EnumerateDirectory(TV.Nodes(0))
        TV.Nodes(0).Expand()
    End Sub
    ''' <summary>
    ''' Advances one step per call; on step four it validates, may save, and closes the form. The
    ''' Enter key handlers also call it, so Enter in the site name or password box acts like Next.
    ''' </summary>
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click
        Dim intCryptVal, i As Int32
        Dim strCrypt As String
        Try
            If WOne = True Then
                Me.BtnBack.Enabled = True
                ' Each later panel is brought in front of the previous one; BtnBack_Click reverses
                ' this by sending the current panel back.
                Me.PanTwo.BringToFront()
                Me.TxtSvrAddress.Focus()
                Me.BtnNext.TabIndex = 4
                Me.BtnBack.TabIndex = 5
                Me.BtnClose.TabIndex = 6
                WOne = False
                WTwo = True
                WTHree = False
                WFour = False
                Me.BtnNext.Text = "Next"
            ElseIf WTwo = True Then
                Me.TxtUser.Focus()
                Me.BtnNext.TabIndex = 12
                Me.BtnBack.TabIndex = 12
                Me.BtnClose.TabIndex = 12
                Me.BtnBack.Enabled = True
                Me.PanThree.BringToFront()
                WOne = False
                WTwo = False
                WTHree = True
                WFour = False
                Me.BtnNext.Text = "Next"
            ElseIf WTHree = True Then
                Me.BtnBack.Enabled = True
                Me.PanFour.BringToFront()
                Me.ChkConnect.Focus()
                Me.BtnNext.TabIndex = 17
                Me.BtnBack.TabIndex = 18
                Me.BtnClose.TabIndex = 19
                WOne = False
                WTwo = False
                WTHree = False
                WFour = True
                Me.BtnNext.Text = "Finish"
            Else
                Me.BtnBack.Enabled = True
                ' Values are copied before validation, so a rejected Finish still leaves the
                ' partly filled values in these variables.
                StrSiteName = TxtSiteName.Text
                strServerAddress = TxtSvrAddress.Text
                intPort = Me.TxtPort.Value
                strUser = TxtUser.Text
                strPwd = TxtPass.Text
                strServerPath = TxtServer.Text
                strLocalPath = TxtLocal.Text
                If Me.RdNormal.Checked = True Then
                    StrLoginType = "Normal"
                Else
                    StrLoginType = "Anonymous"
                End If
                ' Checks run in this order, and the first empty field stops Finish with the wizard
                ' still on step four.
                If StrSiteName = "" Then
                    MessageBox.Show("Sitename can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                If strServerAddress = "" Then
                    MessageBox.Show("Host Address can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                If strUser = "" Then
                    MessageBox.Show("User name can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                If strPwd = "" Then
                    MessageBox.Show("Password can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' For a numeric port, comparing with Nothing means comparing with zero, so a port
                ' of 0 is rejected.
                If intPort = Nothing Then
                    MessageBox.Show("Port can not be null", "Site Info", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                Dim stValues As String = ""
                ' The connect check applies only while the folder box is shown. If the user
                ' declines to drop the current connection, the box is unticked and the wizard
                ' stays on step four.
                If txtFolder.Visible = True Then
                    If ChkConnect.Checked = True Then
                        If ConnectFlag = True Then
                            If MessageBox.Show("Do you want to disconnect the current connection", "Connection Alert ...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                                Frmflag = True
                            Else
                                ChkConnect.Checked = False
                                Exit Sub
                            End If
                        Else
                            Frmflag = True
                        End If
                    End If
                End If
                If ChkSave.Checked = True Then
                    ' The site file is named after the site name, inside the folder selected in
                    ' the tree. For example, choosing node Work gives
                    ' StartupPath\SiteExplorer\Work\MySite. An existing file stops the save and
                    ' brings panel one forward.
                    Dim strTempVal As String = Application.StartupPath & "\" & TV.Tag & "\" & TxtSiteName.Text
                    If File.Exists(strTempVal) = True Then
                        MessageBox.Show("The Sitename " & TxtSiteName.Text & "is already exist give some other name.", "Site Information", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        PanOne.BringToFront()
                        Exit Sub
                    End If
                    ' File number 1 is also closed in the Catch block, so a failure while writing
                    ' does not leave it open.
                    FileOpen(1, Application.StartupPath & "\" & TV.Tag & "\" & TxtSiteName.Text, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    ' Fields are joined with "~" in a fixed order, and any reader of these files
                    ' has to split them in the same order; a "~" typed into a field would shift
                    ' every later field.
                    stValues = TxtSiteName.Text & "~" & TxtSvrAddress.Text & "~" & TxtUser.Text & "~" & TxtPass.Text & "~" & Me.TxtPort.Value & "~" & StrLoginType & "~" & TxtLocal.Text & "~" & TxtServer.Text
                    ' Each character code is added to the code of one character of the fixed key
                    ' string, chosen by position. With 16 key characters, i Mod 16 + 1 gives key
                    ' character 2 for i=1 and key character 1 for i=16. The sum is masked to 0-255
                    ' so it fits one Chr.
                    For i = 1 To stValues.Length
                        intCryptVal = Asc(Mid$(stValues, i, 1))
                        intCryptVal = intCryptVal + Asc(Mid$("PsEuTnEdRaPrEaTm", i Mod Len("PsEuTnEdRaPrEaTm") + 1, 1))
                        strCrypt = strCrypt & CStr(Chr(intCryptVal And 255))
                    Next i
                    PrintLine(1, strCrypt)
                    FileClose(1)
                    StrSiteName = TxtSiteName.Text
                    strServerAddress = TxtSvrAddress.Text
                    strUser = TxtUser.Text
                    strPwd = TxtPass.Text
                    intPort = CInt(Me.TxtPort.Value)
                    strServerPath = TxtServer.Text
                End If
                Application.DoEvents()
                ' When the folder box is hidden, Frmflag is set whatever the connect checkbox
                ' says.
                If txtFolder.Visible = False Then
                    Frmflag = True
                End If
                Me.Close()
            End If
            ' Runs after every step change so the caption matches the new step.
            EnumerateDesc()
        Catch
            FileClose(1)
            MessageBox.Show(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Steps back one: the current panel is sent behind the others, which uncovers the previous
    ''' step's panel.
    ''' </summary>
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click
        If WTwo = True Then
            Me.BtnBack.Enabled = False
            Me.PanTwo.SendToBack()
            WOne = True
            WTwo = False
            WTHree = False
            WFour = False
            Me.BtnNext.Text = "Next"
        ElseIf WTHree = True Then
            Me.PanThree.SendToBack()
            WOne = False
            WTwo = True
            WTHree = False
            WFour = False
            Me.BtnNext.Text = "Next"
        ElseIf WFour = True Then
            Me.PanFour.SendToBack()
            WOne = False
            WTwo = False
            WTHree = True
            WFour = False
            Me.BtnNext.Text = "Next"
        Else
            MsgBox("Succesa fully complet the server information")
        End If
        EnumerateDesc()
    End Sub
    ''' <summary>
    ''' The captions differ only in the step counter n/4, taken from whichever flag is True.
    ''' </summary>
    Private Sub EnumerateDesc()
        Dim AStr As String
        If WOne = True Then
            AStr = "Welcome to EaZy FTP Wizard : Click Next to Continue" & vbCrLf _
                & "Don't leave the Name field blank 1/4"
        ElseIf WTwo = True Then
            AStr = "Welcome to EaZy FTP Wizard : Click Next to Continue" & vbCrLf _
                & "Don't leave the Name field blank 2/4"
        ElseIf WTHree = True Then
            AStr = "Welcome to EaZy FTP Wizard : Click Next to Continue" & vbCrLf _
                & "Don't leave the Name field blank 3/4"
        ElseIf WFour = True Then
            AStr = "Welcome to EaZy FTP Wizard : Click Next to Continue" & vbCrLf _
                & "Don't leave the Name field blank 4/4"
        End If
        Me.LblTitleWizard.Text = AStr
    End Sub
    Private Sub ChkMask_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMask.CheckedChanged
        If Me.ChkMask.Checked = True Then
            TxtPass.PasswordChar = "*"c
        Else
            ' NullChar turns masking off, so the password shows as typed.
            TxtPass.PasswordChar = ControlChars.NullChar
        End If
    End Sub
    Private Sub TxtSiteName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSiteName.KeyDown
        ' Enter advances the wizard the same way as clicking Next.
        If e.KeyValue = Keys.Enter Then
            BtnNext_Click(sender, e)
        End If
    End Sub
    Private Sub TxtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtPass.KeyDown
        If e.KeyValue = Keys.Enter Then
            BtnNext_Click(sender, e)
        End If
    End Sub
    Private Sub OptDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.txtFolder.Visible = False
    End Sub
    Private Sub OptCreate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.txtFolder.Visible = True
        Me.txtFolder.Text = ""
        Me.txtFolder.Focus()
    End Sub

#Region "Keyword management"
    ''' <summary>
    ''' Leaving these controls moves focus to BtnBack; on step one Back is disabled, so the Focus
    ''' call there has no effect.
    ''' </summary>
    Private Sub TxtSiteName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSiteName.Leave
        Me.BtnBack.Focus()
    End Sub
    Private Sub ChkMask_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkMask.Leave
        Me.BtnBack.Focus()
    End Sub
    Private Sub TxtPort_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.BtnBack.Focus()
    End Sub
    Private Sub ChkSave_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkSave.Leave
        Me.BtnBack.Focus()
    End Sub
#End Region
    Private Sub btnDrill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrill.Click
        TV.Visible = True
        TV.Focus()
    End Sub
    ''' <summary>
    ''' The tree closes as soon as it loses focus, and also when the first panel or the form itself
    ''' is clicked.
    ''' </summary>
    Private Sub TV_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV.Leave
        TV.Visible = False
    End Sub
    ''' <summary>
    ''' Adds one node per subfolder of StartupPath\FullPath. Each new node gets an empty child so
    ''' the tree shows an expand sign without reading deeper folders yet.
    ''' </summary>
    Private Sub EnumerateDirectory(ByVal OParent As TreeNode)
        Try
            Dim DirInfo As DirectoryInfo
            Dim OChild As TreeNode
            ' FullPath joins node texts with the tree's separator, for example SiteExplorer\Work,
            ' which maps straight onto the folder on disk.
            Dim ADI As DirectoryInfo = New DirectoryInfo(Application.StartupPath & "\" & OParent.FullPath)
            For Each DirInfo In ADI.GetDirectories
                OChild = New TreeNode
                OChild.Text = DirInfo.Name
                OChild.ImageIndex = 1
                OChild.SelectedImageIndex = 1
                OParent.Nodes.Add(OChild)
                OChild.Nodes.Add("")
            Next
        Catch ex As Exception
            MessageBox.Show(Err.Description)
        End Try
    End Sub
    Private Sub TV_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeExpand
        Try
            ' A single child with empty text is the placeholder from EnumerateDirectory, meaning
            ' the folder has not been read yet. It is removed and replaced by the real subfolders;
            ' later expansions skip this and keep the loaded nodes.
            If e.Node.GetNodeCount(False) = 1 And e.Node.Nodes(0).Text = "" Then
                e.Node.Nodes(0).Remove()
                EnumerateDirectory(e.Node)
            End If
        Catch ex As Exception
            MsgBox("Unable to expand node for " & e.Node.FullPath & ":" & ex.ToString)
        End Try
        ' Image 0 marks an expanded folder with children, and image 1 a collapsed one, as set in
        ' TV_BeforeCollapse.
        If e.Node.GetNodeCount(False) > 0 Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        End If
    End Sub
    Private Sub TV_BeforeCollapse(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeCollapse
        e.Node.ImageIndex = 1
        e.Node.SelectedImageIndex = 1
    End Sub
    Private Sub PanOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanOne.Click
        Me.TV.Visible = False
    End Sub
    Private Sub Wizardfrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.TV.Visible = False
    End Sub
    Private Sub TV_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        ' TV.Tag carries the selected folder's tree path to the save step in BtnNext_Click.
        TV.Tag = ""
        txtFolder.Text = e.Node.Text
        TV.Tag = e.Node.FullPath
    End Sub
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' This dialog fills only the local path box; the folder for the site file comes from the
        ' tree instead.
        Dim BrowseFolderDialog As New BrowseForFolder.BrowseForFolder
        BrowseFolderDialog.Description = "Select desired folder..."
        BrowseFolderDialog.StartPath = BrowseForFolder.BrowseForFolder.Locations.MyComputer
        BrowseFolderDialog.Style = BrowseForFolder.BrowseForFolder.Styles.ShowTextBox
        If BrowseFolderDialog.ShowDialog = DialogResult.OK Then
            'display selected folder
            Me.TxtLocal.Text = BrowseFolderDialog.Path
        End If
    End Sub
#Region "Esc "
    Private Sub Wizardfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' KeyPreview, set in the Load handler, routes Escape here, so Escape closes the form
            ' without saving.
            BtnClose_Click(sender, e)
        End If
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
#End Region
#Region "Save the user name for anonymous"
    Private Sub RdNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdNormal.Click
        ' Restores the user name that RdAnonymous_Click stored in Tag, so switching back to Normal
        ' login brings back what was typed before.
        Me.TxtUser.Text = Me.TxtUser.Tag
        Me.TxtUser.Focus()
        TxtUser.SelectAll()
    End Sub
    Private Sub RdAnonymous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdAnonymous.Click
        ' The typed name is kept in Tag before it is overwritten with the anonymous login values.
        Me.TxtUser.Tag = Me.TxtUser.Text
        Me.TxtUser.Text = "Anonymous"
        Me.TxtPass.Text = "password"
    End Sub
#End Region


End Class
