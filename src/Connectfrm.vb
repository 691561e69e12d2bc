''' <summary>
''' Shows a tree that mirrors the folders under the application's startup folder. Subfolders act as
''' groups, and files are saved site records, each one line of eight '~'-separated fields with every
''' character shifted against a fixed key. Selecting a file node decodes it into the labels. The
''' New, Edit, Delete, folder and wizard buttons, and their menu twins, change the disk and the tree
''' together, writing records in the same encoding. The form exchanges data with its dialogs and the
''' rest of the program through shared module-level values and GlobalMod.Frmflag: a dialog fills
''' them, and this form checks the flag before acting. ImageIndex carries each node's kind: 2 is a
''' site file, and 0 or 1 is a folder, open or closed.
''' </summary>
Public Class Connectfrm

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Private Declarations"
    ''' <summary>
    ''' Pointer position inside the title label at the moment the button went down; this is the
    ''' anchor kept while dragging the borderless form.
    ''' </summary>
    Private Xpos As Long
    Private Ypos As Long
    Private StrLabel As String
#End Region
#Region "Private Methods"
    ''' <summary>
    ''' Moves the form by the pointer's drift from the anchor. For example, pressed at X=40 and now
    ''' at X=55, Left becomes Left - (40 - 55) = Left + 15. Because the form follows the pointer,
    ''' e.X falls back toward the anchor after each step.
    ''' </summary>
    Private Sub LblTitle_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Left = CInt(Me.Left - (Xpos - e.X))
            Me.Top = CInt(Me.Top - (Ypos - e.Y))
        End If
    End Sub
    Private Sub LblTitle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LblTitle.MouseDown
        Xpos = e.X
        Ypos = e.Y
    End Sub
    ''' <summary>
    ''' Clearing the flag before closing marks that no site was chosen, the opposite of
    ''' BtnConnect_Click, which sets it.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        GlobalMod.Frmflag = False
        Me.Close()
    End Sub
    Private Sub Connectfrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets Connectfrm_KeyDown see Escape even while the tree or a button has focus.
        Me.KeyPreview = True
        Me.LblTitle.BackColor = Color.FromArgb(TBCclrA, TBCclrR, TBCclrG, TBCclrB)
        Me.LblTitle.ForeColor = Color.FromArgb(TFCclrA, TFCclrR, TFCclrG, TFCclrB)

        ' Each label is filled only when its shared value is non-empty, so blank values keep the
        ' text the labels already had.
        If StrSiteName <> "" Then
            Me.LblSiteName.Text = StrSiteName
        End If
        If strServerAddress <> "" Then
            Me.LblHostAddress.Text = strServerAddress
        End If
        If strUser <> "" Then
            Me.LblUserName.Text = strUser
        End If
        ' LblPwdDup keeps the real password, and LblPwd shows one asterisk per character. The loop
        ' bound is read once at the start, so overwriting LblPwd inside the loop does not shorten
        ' it: "abc" gives "***".
        If strPwd <> "" Then
            Dim j As Integer
            Me.LblPwd.Text = strPwd
            Me.LblPwdDup.Text = strPwd
            For j = 0 To Me.LblPwd.Text.Length - 1
                If j = 0 Then
                    Me.LblPwd.Text = "*"
                Else
                    Me.LblPwd.Text = Me.LblPwd.Text + "*"
                End If
            Next
        End If
        ' A port of 0 is treated as unset, so the label keeps its existing text.
        If intPort <> 0 Then
            Me.LblPort.Text = CStr(intPort)
        End If
        If StrLoginType <> "" Then
            Me.LblLoginType.Text = StrLoginType
        End If
        If strLocalPath <> "" Then
            Me.LblLocalPath.Text = strLocalPath
        End If
        If strServerPath <> "" Then
            Me.LblServerPath.Text = strServerPath
        End If

        ' The single root is named "SiteExplorer", and EnumerateDirs joins the startup path with a
        ' node's FullPath, so this root maps to a SiteExplorer folder under the startup path. Its
        ' first level is listed and expanded at once.
        TV.Nodes.Add("SiteExplorer").ImageIndex = 0
        'first setup the root nodes for this Treeview
        EnumerateDirs(TV.Nodes(0))
        TV.Nodes(0).Expand()
        Me.TV.Focus()
    End Sub
    ''' <summary>
    ''' Adds one level of children under oParent from the matching disk folder. Subfolders come
    ''' first, with image 1 and a blank placeholder child so the tree draws an expand sign; files
    ''' follow with image 2. Deeper folders are read only when TV_BeforeExpand swaps the placeholder
    ''' for real entries. If listing fails, a message is shown and any nodes already added stay.
    ''' </summary>
    Private Sub EnumerateDirs(ByVal oParent As TreeNode)
        Dim oDir As IO.DirectoryInfo
        Dim oFile As IO.FileInfo
        Dim oPath As IO.DirectoryInfo
        Dim oNode As TreeNode
        Dim oFNode As TreeNode
        ' FullPath joins node texts with the tree's path separator, "\" by default. For example,
        ' "Work" under "FTPSites" becomes StartupPath\SiteExplorer\FTPSites\Work.
        oPath = New IO.DirectoryInfo(Application.StartupPath & "\" & oParent.FullPath)
        Try
            For Each oDir In oPath.GetDirectories
                oNode = New TreeNode
                oNode.Text = oDir.Name
                oNode.ImageIndex = 1
                oNode.SelectedImageIndex = 1
                oParent.Nodes.Add(oNode)
                oNode.Nodes.Add("") '      empty!
            Next
            'Add files if you want them
            For Each oFile In oPath.GetFiles
                'NOTE: IF you remove the following line, remove the 'oParent.GetNodeCount <> 0' In tv_BeforeExpand:
                'Add theme at the end of the subnodes of the tree, not at root of tree.
                oFNode = New TreeNode
                oFNode.Text = oFile.Name
                oFNode.ImageIndex = 2
                oFNode.SelectedImageIndex = 2
                'Add the text of the node
                oParent.Nodes.Add(oFNode)
            Next oFile

        Catch exIO As Exception
            MsgBox("Unable to enumerate subfolders of " & oParent.FullPath & ":" & exIO.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Lists a folder lazily. A node whose only child is the blank placeholder has never been read,
    ''' so the placeholder is dropped and the folder is listed from disk. A node already listed
    ''' keeps its children. The icon then becomes 0 when the node has children and 1 when it has
    ''' none.
    ''' </summary>
    Private Sub TV_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeExpand
        ' The following code is to make things look better ((added some icons magic at the end))
        ' This code adds the subnodes when needed, not when not (can be added sooner):
        Try
            If e.Node.GetNodeCount(False) = 1 And e.Node.Nodes(0).Text = "" Then
                e.Node.Nodes(0).Remove()
                EnumerateDirs(e.Node)
            End If
        Catch exc As Exception
            MsgBox("Unable to expand node for " & e.Node.FullPath & ":" & exc.ToString)
        End Try
        If e.Node.GetNodeCount(False) > 0 Then
            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0
        Else
            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1
        End If
    End Sub
    ''' <summary>
    ''' Collapsing always returns a folder to image 1.
    ''' </summary>
    Private Sub TV_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeCollapse
        e.Node.ImageIndex = 1
        e.Node.SelectedImageIndex = 1
    End Sub
    ''' <summary>
    ''' For a site node (image 2), reads the file's first line, decodes it, splits it on '~' and
    ''' shows the eight fields. Any other node clears the labels. File number 1 is shared with the
    ''' other handlers, so the Catch closes it in case the error came after the file was opened.
    ''' </summary>
    Private Sub TV_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeSelect

        Dim intLittleBit As Integer
        Dim i As Integer
        Dim Sitearray As Array
        Dim MyFileData$
        Try

            If e.Node.ImageIndex = 2 Then
                e.Node.ImageIndex = 2
                e.Node.SelectedImageIndex = 2
                'Opening the file in read only mode
                FileOpen(1, Application.StartupPath & "\" & e.Node.FullPath, OpenMode.Input, OpenAccess.Read)
                Dim MyReadData$ = LineInput(1)
                ' Decoding subtracts the code of the key character at position (i Mod 16)+1, which
                ' is the same position the writers add. So i=1 uses the key's second character,
                ' i=15 its sixteenth and i=16 its first. "And 255" wraps a negative result back
                ' into 0 to 255; for example, -3 And 255 is 253.
                For i = 1 To MyReadData.Length
                    'Extracting the each data from file
                    intLittleBit = Asc(Mid(MyReadData, i, 1))
                    'Decording the data
                    intLittleBit = intLittleBit - Asc(Mid("PsEuTnEdRaPrEaTm", (i Mod Len("PsEuTnEdRaPrEaTm")) + 1, 1))
                    'Storing the Decoded data into Variable
                    MyFileData = MyFileData & Chr(intLittleBit And 255)
                Next
                'Split the string by '~' symbol
                Sitearray = Split(MyFileData, "~")
                'Make the label Empty if the condition Fails
                LblSiteName.Text = ""
                LblHostAddress.Text = ""
                LblUserName.Text = ""
                LblPwd.Text = ""
                LblPwdDup.Text = ""
                LblPort.Text = CStr(0)
                LblLocalPath.Text = ""
                LblServerPath.Text = ""
                'Assign Extracted data to label control
                LblSiteName.Text = Sitearray(0)
                LblHostAddress.Text = Sitearray(1)
                LblUserName.Text = Sitearray(2)
                LblPwd.Text = Sitearray(3)
                LblPwdDup.Text = Sitearray(3)
                LblPort.Text = Sitearray(4)
                LblLoginType.Text = Sitearray(5)
                LblLocalPath.Text = Sitearray(6)
                LblServerPath.Text = Sitearray(7)
                'Closing File Stream
                FileClose(1)
                ' The file is already closed here, so leaving early with an empty password leaves
                ' the masked label blank and nothing open.
                If LblPwd.Text.Length = 0 Then
                    Exit Sub
                End If
                Dim j As Integer
                For j = 0 To Me.LblPwd.Text.Length - 1
                    If j = 0 Then
                        Me.LblPwd.Text = "*"
                    Else
                        Me.LblPwd.Text = Me.LblPwd.Text + "*"
                    End If
                Next
            Else
                ' A folder node shows no site, so every label is cleared and the port reads 0.
                LblSiteName.Text = ""
                LblHostAddress.Text = ""
                LblUserName.Text = ""
                LblPwd.Text = ""
                LblPwdDup.Text = ""
                LblPort.Text = CStr(0)
                LblLoginType.Text = ""
                LblLocalPath.Text = ""
                LblServerPath.Text = ""
            End If
        Catch
            FileClose(1)
            MessageBox.Show(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a subfolder under the selected folder; a site node is ignored. MakeDirfrm runs
    ''' modally and leaves the chosen name in the shared strMakedir, where an empty value means
    ''' nothing to do. If the name already exists on disk, GoTo 312 shows the same dialog again, and
    ''' this repeats until a new or empty name comes back.
    ''' </summary>
    Private Sub btnNewFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewFolder.Click
        Dim tnNewNode As TreeNode
        Try
            If TV.SelectedNode.ImageIndex = 2 Then
                Exit Sub
            End If
            Dim MakeDirfrm As New MakeDirfrm
312:
            MakeDirfrm.TxtFolder.Text = TV.SelectedNode.Text
            MakeDirfrm.TxtFolder.Tag = Application.StartupPath & "\" & TV.SelectedNode.FullPath & "\" & strMakedir
            MakeDirfrm.ShowDialog()
            If strMakedir.Length = 0 Then
                Exit Sub
            End If
            ' The name is checked against the disk rather than the tree, so it catches folders
            ' whose parent has not been expanded yet.
            If System.IO.Directory.Exists(Application.StartupPath & "\" & TV.SelectedNode.FullPath & "\" & strMakedir) = True Then
                MessageBox.Show("Folder Name already exist give some other name", "Folder creation", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GoTo 312
            Else
                System.IO.Directory.CreateDirectory(Application.StartupPath & "\" & TV.SelectedNode.FullPath & "\" & strMakedir)
                tnNewNode = New TreeNode()
                tnNewNode.Text = strMakedir
                tnNewNode.ImageIndex = 1
                tnNewNode.SelectedImageIndex = 1
                ' A node that already has children is expanded first, so BeforeExpand can list a
                ' never-opened folder before the new node is added. A childless node receives the
                ' node first, since until then there is nothing to expand.
                If TV.SelectedNode.GetNodeCount(False) > 0 Then
                    TV.SelectedNode.Expand()
                    TV.SelectedNode.Nodes.Add(tnNewNode)
                Else
                    TV.SelectedNode.Nodes.Add(tnNewNode)
                    TV.SelectedNode.Expand()
                End If
            End If
        Catch
            MessageBox.Show(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a site record under the selected folder; a site node is ignored. Frmflag is set true
    ''' before QuickConnectfrm runs, and a false flag afterwards means the dialog was abandoned, so
    ''' nothing is written. The dialog's results come back through the shared site values.
    ''' </summary>
    Private Sub BtnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Dim i As Integer
        Dim data As String
        Dim NewQC As QuickConnectfrm
        Dim FrmData As String
        Dim intLittleBit As Integer
        Dim j As Integer
        Dim tnNewNode As TreeNode
        Dim Str As String()
        Try
            If TV.SelectedNode.ImageIndex = 2 Then
                Exit Sub
            End If
            GlobalMod.Frmflag = True
            NewQC = New QuickConnectfrm
            NewQC.LblTitle.Text = TV.SelectedNode.Text
            NewQC.ShowDialog()
            'Checking whether we have to add the node to treeview
            If GlobalMod.Frmflag = False Then
                Exit Sub
            End If
            'If we put New information means we have to add Ortherwise we are not suppose to add to the treeview
            'Populating Form Values in Their Related Variables
            If StrSiteName.Length <> 0 Then
                LblSiteName.Text = StrSiteName
            Else
                LblSiteName.Text = "Null"
            End If
            If strServerAddress.Length <> 0 Then
                LblHostAddress.Text = strServerAddress
            Else
                LblHostAddress.Text = "Null"
            End If
            If strUser.Length <> 0 Then
                LblUserName.Text = strUser
            Else
                LblUserName.Text = "Null"
            End If
            If strPwd.Length <> 0 Then
                LblPwdDup.Text = strPwd
                For j = 0 To strPwd.Length - 1
                    If j = 0 Then
                        LblPwd.Text = "*"
                    Else
                        LblPwd.Text = LblPwd.Text + "*"
                    End If
                Next
            Else
                LblPwd.Text = ""
                LblPwdDup.Text = ""
            End If
            If intPort <> 0 Then
                LblPort.Text = CStr(intPort)
            Else
                LblPort.Text = CStr(0)
            End If
            If StrLoginType <> "" Then
                LblLoginType.Text = StrLoginType
            Else
                LblLoginType.Text = ""
            End If
            If strLocalPath.Length <> 0 Then
                LblLocalPath.Text = strLocalPath
            Else
                LblLocalPath.Text = "Null"
            End If
            If strServerPath.Length <> 0 Then
                LblServerPath.Text = strServerPath
            Else
                LblServerPath.Text = "Null"
            End If
            'Arranging the string in the following format
            Str = {LblSiteName.Text, "~", LblHostAddress.Text, "~", LblUserName.Text, "~", LblPwdDup.Text, "~", LblPort.Text, "~", LblLoginType.Text, "~", LblLocalPath.Text, "~", LblServerPath.Text}
            ' The pieces join into one line such as "Home~host~me~pw~21~Normal~Null~Null", the
            ' same layout TV_BeforeSelect splits.
            FrmData = String.Concat(Str)
            'First check the file file is not exist
            If System.IO.File.Exists(Application.StartupPath & "\" & TV.SelectedNode.FullPath & "\" & LblSiteName.Text) = True Then
                'If file already exist Show the Message
                MessageBox.Show("Sitename " + LblSiteName.Text + " is already exist give some other name", "Site Information", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' A folder not yet opened lists its sites when it opens, so it opens before the new one is
            ' written and is added below.
            TV.SelectedNode.Expand()
            'File is new create now
            FileOpen(1, Application.StartupPath & "\" & TV.SelectedNode.FullPath & "\" & LblSiteName.Text, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            ' First Frame the String
            For i = 1 To FrmData.Length
                ' Encoding adds the code of the key character at (i Mod 16)+1, and "And 255" wraps
                ' sums over 255: 300 is stored as 44. When reading, 44 minus the same key code,
                ' masked with 255, gives back the original character.
                intLittleBit = Asc(Mid(FrmData, i, 1))  ' Extract the next letter from the string
                intLittleBit = intLittleBit + Asc(Mid("PsEuTnEdRaPrEaTm", (i Mod Len("PsEuTnEdRaPrEaTm")) + 1, 1)) 'Make it muddy
                data = data & Chr(intLittleBit And 255) 'Add to the garbage
            Next
            'Now Store the String
            PrintLine(1, data)
            'Close the file
            FileClose(1)
            'Creating a treeview Dynamically and Adding the site Name to the TV Treeview
            tnNewNode = New TreeNode()
            ' The new node uses image 2, so it is treated as a site by every handler that checks
            ' ImageIndex.
            tnNewNode.Text = LblSiteName.Text
            tnNewNode.ImageIndex = 2
            tnNewNode.SelectedImageIndex = 2
            If TV.SelectedNode.GetNodeCount(False) > 0 Then
                TV.SelectedNode.Expand()
                TV.SelectedNode.Nodes.Add(tnNewNode)
            Else
                TV.SelectedNode.Nodes.Add(tnNewNode)
                TV.SelectedNode.Expand()
            End If
            ' Resetting the flag after a save stops a later check from reading the stale true
            ' value set before the dialog.
            GlobalMod.Frmflag = False
        Catch
            ' The same file number is closed and the flag reset as on the success path, whichever
            ' step failed.
            FileClose(1)
            GlobalMod.Frmflag = False
            MessageBox.Show(Err.Description)
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Buttons and their menu items share one handler each, passing their own sender and arguments
    ''' through.
    ''' </summary>
    Private Sub BtnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        mnuDelete_Click(sender, e)
    End Sub
    Private Sub mnuDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDirectory.Click
        btnNewFolder_Click(sender, e)
    End Sub
    Private Sub mnuNewSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewSite.Click
        BtnNew_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes the selected folder or site, both on disk and in the tree. The root and the FTPSites
    ''' folder are refused. A folder (image 0 or 1) is deleted recursively along with every record
    ''' inside it. Remove runs only after the disk delete returns, so a failure leaves the node in
    ''' place and shows the error.
    ''' </summary>
    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click

        Try
            ' This comparison is case-sensitive, unlike the ToUpper check in BtnEdit_Click.
            If TV.SelectedNode.FullPath = "SiteExplorer" Or TV.SelectedNode.FullPath = "SiteExplorer\FTPSites" Then
                Exit Sub
            End If
            If MessageBox.Show("Are you sure you want to delete [" & TV.SelectedNode.Text & "]", "Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If TV.SelectedNode.ImageIndex = 0 Or TV.SelectedNode.ImageIndex = 1 Then
                    System.IO.Directory.Delete(Application.StartupPath & "\" & TV.SelectedNode.FullPath, True)
                Else
                    System.IO.File.Delete(Application.StartupPath & "\" & TV.SelectedNode.FullPath)
                End If
                TV.SelectedNode.Remove()


            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' For a site node, preloads QuickConnectfrm from the labels, using LblPwdDup for the real
    ''' password. The old path is kept in LblSiteName.Tag; the file is then rewritten under the
    ''' possibly new name, and the old file is deleted when the path changed. For a folder node,
    ''' MakeDirfrm supplies a new name and the folder is moved on disk.
    ''' </summary>
    Private Sub BtnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnEdit.Click

        Dim EditQC As QuickConnectfrm
        Dim j As Integer
        Dim data As String
        Dim i As Integer
        Dim FrmData As String
        Dim intLittleBit As Integer
        Dim EditFolder As MakeDirfrm
        Dim Str As String()
        Dim OldRootPath As String
        Try
            If TV.SelectedNode.ImageIndex = 2 Then
                EditQC = New QuickConnectfrm
                EditQC.txtSiteName.Text = LblSiteName.Text
                'taking the old node path on to LblSitename tag property
                LblSiteName.Tag = TV.SelectedNode.FullPath
                EditQC.txtHostAddress.Text = LblHostAddress.Text
                EditQC.txtUserName.Text = LblUserName.Text
                EditQC.txtPwd.Text = LblPwdDup.Text
                EditQC.txtPort.Text = LblPort.Text
                EditQC.TxtLocal.Text = LblLocalPath.Text
                EditQC.TxtServer.Text = LblServerPath.Text
                ' Any login type other than "Normal" selects the anonymous option.
                If LblLoginType.Text = "Normal" Then
                    EditQC.RdNormal.Checked = True
                Else
                    EditQC.RdAnonymous.Checked = True
                End If
                EditQC.LblTitle.Text = "     Folder Name : " & TV.SelectedNode.Parent.Text
                EditQC.BtnAdd.Text = "&Update"
                EditQC.ShowDialog()
                If GlobalMod.Frmflag = False Then
                    Exit Sub
                End If
                ' The dialog returns its results through the shared values, not through its own
                ' controls.
                LblSiteName.Text = StrSiteName
                LblHostAddress.Text = strServerAddress
                LblUserName.Text = strUser
                LblPwd.Text = strPwd
                LblPwdDup.Text = strPwd
                LblPort.Text = CStr(intPort)
                LblLoginType.Text = StrLoginType
                LblLocalPath.Text = strLocalPath
                LblServerPath.Text = strServerPath
                'pasword should not be null
                If LblPwd.Text.Length = 0 Then
                    Exit Sub
                End If
                For j = 0 To Me.LblPwd.Text.Length - 1
                    If j = 0 Then
                        Me.LblPwd.Text = "*"
                    Else
                        Me.LblPwd.Text = Me.LblPwd.Text + "*"
                    End If
                Next
                'Update the Treeview
                TV.SelectedNode.Text = LblSiteName.Text
                ' The node's text was changed just above, so FullPath now ends in the new site
                ' name. The file is written under that name, while LblSiteName.Tag still holds the
                ' old path for the delete that follows.
                Str = {LblSiteName.Text, "~", LblHostAddress.Text, "~", LblUserName.Text, "~", LblPwdDup.Text, "~", LblPort.Text, "~", LblLoginType.Text, "~", LblLocalPath.Text, "~", LblServerPath.Text}
                FrmData = String.Concat(Str)
                'Update the existing file with the new Values
                FileOpen(1, Application.StartupPath & "\" & TV.SelectedNode.FullPath, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                'Encoding the values into ascii value
                For i = 1 To FrmData.Length
                    intLittleBit = Asc(Mid(FrmData, i, 1))
                    intLittleBit = intLittleBit + Asc(Mid("PsEuTnEdRaPrEaTm", (i Mod Len("PsEuTnEdRaPrEaTm")) + 1, 1))
                    data = data & Chr(intLittleBit And 255)
                Next
                'putting the data in Line
                PrintLine(1, data)
                'Closing the file
                FileClose(1)
                FileClose(1)
                'Delete the old file once the new one is written, unless both are one file
                If CStr(LblSiteName.Tag) <> TV.SelectedNode.FullPath Then System.IO.File.Delete(Application.StartupPath & "\" & CStr(LblSiteName.Tag))
            Else
                'Checking for root components
                If TV.SelectedNode.FullPath.ToUpper = "SITEEXPLORER" Or TV.SelectedNode.FullPath.ToUpper = "SITEEXPLORER\FTPSITES" Then
                    Exit Sub
                End If
                ' Renames a folder. The root and the FTPSites folder are refused above, and an
                ' empty strMakedir leaves everything unchanged.
                EditFolder = New MakeDirfrm
                EditFolder.TxtFolder.Text = TV.SelectedNode.Text
                EditFolder.ShowDialog()
                'checking for Updated value of folder and assign the updated values
                If strMakedir.Length <> 0 Then
                    OldRootPath = Application.StartupPath & "\" & TV.SelectedNode.FullPath & "\"
                    ' The new path keeps everything before the last "\" of FullPath. For example,
                    ' "SiteExplorer\FTPSites\Work" renamed to "Jobs" moves to
                    ' StartupPath\SiteExplorer\FTPSites\Jobs. Child nodes follow on their own,
                    ' since FullPath is built from node texts.
                    Str = {Application.StartupPath, "\", TV.SelectedNode.FullPath.Substring(0, TV.SelectedNode.FullPath.LastIndexOf("\")), "\", strMakedir}
                    System.IO.Directory.Move(OldRootPath, String.Concat(Str))
                    TV.SelectedNode.Text = strMakedir
                End If
            End If
            TV.Focus()
        Catch
            ' Closes file number 1 in case the failure came while the record was open for writing.
            FileClose(1)
            MessageBox.Show(Err.Description)
            Err.Clear()
        End Try
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        BtnEdit_Click(sender, e)
    End Sub
    Private Sub mnuConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuConnect.Click
        BtnConnect_Click(sender, e)
    End Sub
    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        GlobalMod.Frmflag = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Connects only when a site name and host are shown; selecting a folder leaves them blank.
    ''' When ConnectFlag reports a live connection, the user must confirm first. The labels are
    ''' copied into the shared values, using LblPwdDup for the real password, then Frmflag is set
    ''' true and the form closes. A port label that CInt cannot convert ends in the Catch, and the
    ''' form stays open.
    ''' </summary>
    Private Sub BtnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConnect.Click
        Try
            If Me.LblSiteName.Text.Length = 0 Or Me.LblHostAddress.Text.Length = 0 Then
                Exit Sub
            Else
                If ConnectFlag = True Then
                    'Getting the Confirmation from user
                    If MessageBox.Show("Do you want to disconnect the current connection", "Connection Alert ...", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                        StrSiteName = Me.LblSiteName.Text
                        strServerAddress = Me.LblHostAddress.Text
                        strUser = Me.LblUserName.Text
                        'Giving Duplicate Passwords
                        strPwd = Me.LblPwdDup.Text
                        intPort = CInt(Me.LblPort.Text)
                        StrLoginType = Me.LblLoginType.Text
                        strLocalPath = Me.LblLocalPath.Text
                        strServerPath = Me.LblServerPath.Text
                        GlobalMod.Frmflag = True
                    Else
                        'Otherwise go back ot the Forms
                        Exit Sub
                    End If
                Else
                    'No Other Connection is Alive
                    StrSiteName = Me.LblSiteName.Text
                    strServerAddress = Me.LblHostAddress.Text
                    strUser = Me.LblUserName.Text
                    'Giving Duplicate Passwords
                    strPwd = Me.LblPwdDup.Text
                    intPort = CInt(Me.LblPort.Text)
                    StrLoginType = Me.LblLoginType.Text
                    strLocalPath = Me.LblLocalPath.Text
                    strServerPath = Me.LblServerPath.Text
                    GlobalMod.Frmflag = True
                End If

                Me.Close()
            End If
        Catch
            MessageBox.Show(Err.Description)
            Err.Clear()
        End Try

    End Sub
    ''' <summary>
    ''' Enter on a site node connects, the same as a double-click.
    ''' </summary>
    Private Sub TV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TV.KeyDown
        If e.KeyCode = Keys.Enter And TV.SelectedNode.ImageIndex = 2 Then
            BtnConnect_Click(sender, e)
        End If
    End Sub
    Private Sub TV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV.DoubleClick
        If TV.SelectedNode.ImageIndex = 2 Then
            BtnConnect_Click(sender, e)
        End If
    End Sub
    Private Sub BtnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnHelp.Click
        ' Opens the compiled help file in the startup folder at the "Site Explorer" keyword index
        ' entry.
        hlpconnect.HelpNamespace = Application.StartupPath & "\EaZy FTP.chm"
        Help.ShowHelp(Me, hlpconnect.HelpNamespace, HelpNavigator.KeywordIndex, "Site Explorer")
    End Sub
    Private Sub DisplayNode(ByVal OParent As TreeNodeCollection)
        Dim Tn As TreeNode
        Try
            LastConnect = "SiteExplorer\FTPSites\Local"
            'Iterating through the Treenodes
            For Each Tn In OParent
                If LastConnect = Tn.FullPath Then
                    'Displaying the Lastly ConnectedServer Image
                    Tn.Nodes(0).SelectedImageIndex = 1
                End If
            Next
            DisplayNode(Tn.Nodes)
        Catch
            MessageBox.Show("Display Node" + Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Runs Wizardfrm for the selected folder, hiding its folder-picking controls and passing the
    ''' target folder in its TV.Tag. A site node is added only when the wizard reports success
    ''' through Frmflag and its save box is checked. The flag is always reset afterwards, and any
    ''' error is cleared without a message.
    ''' </summary>
    Private Sub btnWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWizard.Click
        Dim Wf As Wizardfrm
        Try
            If TV.SelectedNode.ImageIndex = 2 Then
                Exit Sub
            End If
            Wf = New Wizardfrm
            Wf.btnDrill.Visible = False
            Wf.txtFolder.Visible = False
            Wf.TV.Visible = False
            Wf.lblSite.Visible = False
            Wf.TV.Tag = TV.SelectedNode.FullPath
            Wf.ChkConnect.Checked = False
            Wf.ShowDialog()
            If GlobalMod.Frmflag = True And Wf.ChkSave.Checked = True Then
                ' The node's text comes from StrSiteName, so it matches the site name the wizard
                ' left in the shared value.
                TV.SelectedNode.Nodes.Add(StrSiteName).ImageIndex = 2
                TV.SelectedNode.LastNode.SelectedImageIndex = 2
                TV.SelectedNode.Expand()
            End If
            GlobalMod.Frmflag = False
        Catch
            Err.Clear()
        End Try
    End Sub
    ''' <summary>
    ''' Escape reaches this handler from any control because KeyPreview is set on load, and it
    ''' closes the form just as BtnClose does.
    ''' </summary>
    Private Sub Connectfrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            BtnClose_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Every context menu item, including the separator, is owner-drawn by the same helper;
    ''' MeasureContextMenus supplies each item's size before it is drawn.
    ''' </summary>
    Private Sub DrawContextMenus(ByVal Sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles mnuImport.DrawItem, mnuSepOne.DrawItem, mnuDirectory.DrawItem, mnuConnect.DrawItem, mnuEdit.DrawItem, mnuDelete.DrawItem, mnuNewSite.DrawItem
        COOLMenusOfficeXP2.DrawItem(e, CType(Sender, MenuItem), Nothing)
    End Sub
    Private Sub MeasureContextMenus(ByVal Sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles mnuImport.MeasureItem, mnuSepOne.MeasureItem, mnuDirectory.MeasureItem, mnuConnect.MeasureItem, mnuEdit.MeasureItem, mnuDelete.MeasureItem, mnuNewSite.MeasureItem
        COOLMenusOfficeXP2.MeasureItem(e, CType(Sender, MenuItem))
    End Sub
#End Region
End Class
