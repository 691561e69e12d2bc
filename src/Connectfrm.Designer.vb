Partial Class Connectfrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Connectfrm))
        Me.LblTitle = New System.Windows.Forms.Label
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnEdit = New System.Windows.Forms.Button
        Me.BtnConnect = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.TV = New System.Windows.Forms.TreeView
        Me.CMenu = New System.Windows.Forms.ContextMenu
        Me.mnuDirectory = New System.Windows.Forms.MenuItem
        Me.mnuNewSite = New System.Windows.Forms.MenuItem
        Me.mnuSepOne = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuDelete = New System.Windows.Forms.MenuItem
        Me.mnuConnect = New System.Windows.Forms.MenuItem
        Me.mnuImport = New System.Windows.Forms.MenuItem
        Me.Img = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnNew = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblServerPath = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LblLocalPath = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.LblLoginType = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.LblPort = New System.Windows.Forms.Label
        Me.LblUserName = New System.Windows.Forms.Label
        Me.LblHostAddress = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblSiteName = New System.Windows.Forms.Label
        Me.LblPwd = New System.Windows.Forms.Label
        Me.LblPwdDup = New System.Windows.Forms.Label
        Me.BtnDelete = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnNewFolder = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.btnWizard = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.hlpconnect = New System.Windows.Forms.HelpProvider
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.FromArgb(CType(21, Byte), CType(98, Byte), CType(175, Byte))
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Image = CType(resources.GetObject("LblTitle.Image"), System.Drawing.Bitmap)
        Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(598, 18)
        Me.LblTitle.TabIndex = 0
        Me.LblTitle.Text = "Site Explorer*                                                                                                 EaZy FTP *"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.Desktop
        Me.BtnClose.Location = New System.Drawing.Point(583, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(13, 14)
        Me.BtnClose.TabIndex = 1
        Me.BtnClose.Text = "X"
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEdit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.ForeColor = System.Drawing.Color.White
        Me.BtnEdit.Location = New System.Drawing.Point(296, 290)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(64, 21)
        Me.BtnEdit.TabIndex = 12
        Me.BtnEdit.Text = "&Edit"
        '
        'BtnConnect
        '
        Me.BtnConnect.BackColor = System.Drawing.Color.SlateGray
        Me.BtnConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnConnect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnConnect.ForeColor = System.Drawing.Color.White
        Me.BtnConnect.Location = New System.Drawing.Point(428, 290)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(64, 21)
        Me.BtnConnect.TabIndex = 13
        Me.BtnConnect.Text = "&Connect"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(428, 313)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(64, 21)
        Me.BtnExit.TabIndex = 14
        Me.BtnExit.Text = "Ca&ncel"
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.Color.SlateGray
        Me.BtnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.White
        Me.BtnHelp.Location = New System.Drawing.Point(362, 313)
        Me.BtnHelp.Name = "BtnHelp"
        Me.hlpconnect.SetShowHelp(Me.BtnHelp, False)
        Me.BtnHelp.Size = New System.Drawing.Size(64, 21)
        Me.BtnHelp.TabIndex = 15
        Me.BtnHelp.Text = "&Help"
        '
        'TV
        '
        Me.TV.AllowDrop = True
        Me.TV.BackColor = System.Drawing.Color.GhostWhite
        Me.TV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TV.ContextMenu = Me.CMenu
        Me.TV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV.ForeColor = System.Drawing.Color.Black
        Me.TV.HideSelection = False
        Me.TV.HotTracking = True
        Me.TV.ImageList = Me.Img
        Me.TV.Indent = 15
        Me.TV.ItemHeight = 20
        Me.TV.Location = New System.Drawing.Point(11, 27)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(233, 307)
        Me.TV.TabIndex = 16
        '
        'CMenu
        '
        Me.CMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDirectory, Me.mnuNewSite, Me.mnuSepOne, Me.mnuEdit, Me.mnuDelete, Me.mnuConnect, Me.mnuImport})
        '
        'mnuDirectory
        '
        Me.mnuDirectory.Index = 0
        Me.mnuDirectory.OwnerDraw = True
        Me.mnuDirectory.Text = "&New Folder"
        '
        'mnuNewSite
        '
        Me.mnuNewSite.Index = 1
        Me.mnuNewSite.OwnerDraw = True
        Me.mnuNewSite.Text = "New Site"
        '
        'mnuSepOne
        '
        Me.mnuSepOne.Index = 2
        Me.mnuSepOne.OwnerDraw = True
        Me.mnuSepOne.Text = "-"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 3
        Me.mnuEdit.OwnerDraw = True
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuDelete
        '
        Me.mnuDelete.Index = 4
        Me.mnuDelete.OwnerDraw = True
        Me.mnuDelete.Text = "&Delete"
        '
        'mnuConnect
        '
        Me.mnuConnect.Index = 5
        Me.mnuConnect.OwnerDraw = True
        Me.mnuConnect.Text = "&Connect"
        '
        'mnuImport
        '
        Me.mnuImport.Index = 6
        Me.mnuImport.OwnerDraw = True
        Me.mnuImport.Text = "&Import"
        '
        'Img
        '
        Me.Img.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.Img.ImageSize = New System.Drawing.Size(16, 16)
        Me.Img.ImageStream = CType(resources.GetObject("Img.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Img.TransparentColor = System.Drawing.Color.Transparent
        '
        'BtnNew
        '
        Me.BtnNew.BackColor = System.Drawing.Color.SlateGray
        Me.BtnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnNew.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNew.ForeColor = System.Drawing.Color.White
        Me.BtnNew.Location = New System.Drawing.Point(119, 336)
        Me.BtnNew.Name = "BtnNew"
        Me.BtnNew.Size = New System.Drawing.Size(81, 21)
        Me.BtnNew.TabIndex = 18
        Me.BtnNew.Text = "New &Site"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblServerPath, Me.Label8, Me.LblLocalPath, Me.Label14, Me.LblLoginType, Me.Label12, Me.Label10, Me.LblPort, Me.LblUserName, Me.LblHostAddress, Me.Label5, Me.Label4, Me.Label3, Me.Label2, Me.Label1, Me.LblSiteName, Me.LblPwd, Me.LblPwdDup})
        Me.Panel1.Location = New System.Drawing.Point(246, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(343, 237)
        Me.Panel1.TabIndex = 19
        '
        'LblServerPath
        '
        Me.LblServerPath.BackColor = System.Drawing.Color.White
        Me.LblServerPath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblServerPath.Location = New System.Drawing.Point(114, 213)
        Me.LblServerPath.Name = "LblServerPath"
        Me.LblServerPath.Size = New System.Drawing.Size(224, 16)
        Me.LblServerPath.TabIndex = 46
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label8.Location = New System.Drawing.Point(5, 213)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(104, 16)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Remote Path"
        '
        'LblLocalPath
        '
        Me.LblLocalPath.BackColor = System.Drawing.Color.White
        Me.LblLocalPath.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLocalPath.Location = New System.Drawing.Point(114, 187)
        Me.LblLocalPath.Name = "LblLocalPath"
        Me.LblLocalPath.Size = New System.Drawing.Size(224, 16)
        Me.LblLocalPath.TabIndex = 43
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Gainsboro
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label14.Location = New System.Drawing.Point(5, 187)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(104, 16)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Local Path"
        '
        'LblLoginType
        '
        Me.LblLoginType.BackColor = System.Drawing.Color.White
        Me.LblLoginType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLoginType.Location = New System.Drawing.Point(114, 160)
        Me.LblLoginType.Name = "LblLoginType"
        Me.LblLoginType.Size = New System.Drawing.Size(224, 16)
        Me.LblLoginType.TabIndex = 41
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gainsboro
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label12.Location = New System.Drawing.Point(5, 160)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Login Type"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SlateGray
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label10.Location = New System.Drawing.Point(6, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(332, 17)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Site Details"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPort
        '
        Me.LblPort.BackColor = System.Drawing.Color.White
        Me.LblPort.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPort.Location = New System.Drawing.Point(114, 133)
        Me.LblPort.Name = "LblPort"
        Me.LblPort.Size = New System.Drawing.Size(224, 16)
        Me.LblPort.TabIndex = 38
        '
        'LblUserName
        '
        Me.LblUserName.BackColor = System.Drawing.Color.White
        Me.LblUserName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUserName.Location = New System.Drawing.Point(114, 80)
        Me.LblUserName.Name = "LblUserName"
        Me.LblUserName.Size = New System.Drawing.Size(224, 16)
        Me.LblUserName.TabIndex = 36
        '
        'LblHostAddress
        '
        Me.LblHostAddress.BackColor = System.Drawing.Color.White
        Me.LblHostAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHostAddress.Location = New System.Drawing.Point(114, 54)
        Me.LblHostAddress.Name = "LblHostAddress"
        Me.LblHostAddress.Size = New System.Drawing.Size(224, 16)
        Me.LblHostAddress.TabIndex = 35
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label5.Location = New System.Drawing.Point(5, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 16)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Site Port"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label4.Location = New System.Drawing.Point(5, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 16)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Site Password"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label3.Location = New System.Drawing.Point(5, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Site User Name"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label2.Location = New System.Drawing.Point(5, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 16)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "FTP Host Address"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label1.Location = New System.Drawing.Point(5, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Site Name"
        '
        'LblSiteName
        '
        Me.LblSiteName.BackColor = System.Drawing.Color.White
        Me.LblSiteName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSiteName.Location = New System.Drawing.Point(114, 28)
        Me.LblSiteName.Name = "LblSiteName"
        Me.LblSiteName.Size = New System.Drawing.Size(224, 16)
        Me.LblSiteName.TabIndex = 29
        '
        'LblPwd
        '
        Me.LblPwd.BackColor = System.Drawing.Color.White
        Me.LblPwd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPwd.Location = New System.Drawing.Point(113, 106)
        Me.LblPwd.Name = "LblPwd"
        Me.LblPwd.Size = New System.Drawing.Size(224, 16)
        Me.LblPwd.TabIndex = 37
        '
        'LblPwdDup
        '
        Me.LblPwdDup.BackColor = System.Drawing.Color.White
        Me.LblPwdDup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPwdDup.Location = New System.Drawing.Point(112, 106)
        Me.LblPwdDup.Name = "LblPwdDup"
        Me.LblPwdDup.Size = New System.Drawing.Size(224, 16)
        Me.LblPwdDup.TabIndex = 44
        '
        'BtnDelete
        '
        Me.BtnDelete.BackColor = System.Drawing.Color.SlateGray
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDelete.ForeColor = System.Drawing.Color.White
        Me.BtnDelete.Location = New System.Drawing.Point(362, 290)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(64, 21)
        Me.BtnDelete.TabIndex = 20
        Me.BtnDelete.Text = "&Delete"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.Location = New System.Drawing.Point(5, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(587, 338)
        Me.Label6.TabIndex = 21
        '
        'btnNewFolder
        '
        Me.btnNewFolder.BackColor = System.Drawing.Color.SlateGray
        Me.btnNewFolder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewFolder.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewFolder.ForeColor = System.Drawing.Color.White
        Me.btnNewFolder.Location = New System.Drawing.Point(36, 336)
        Me.btnNewFolder.Name = "btnNewFolder"
        Me.btnNewFolder.Size = New System.Drawing.Size(81, 21)
        Me.btnNewFolder.TabIndex = 22
        Me.btnNewFolder.Text = "New &Folder"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(328, 248)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 18)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "&New Site"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(240, 248)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(79, 18)
        Me.Button3.TabIndex = 22
        Me.Button3.Text = "&New Folder"
        '
        'btnWizard
        '
        Me.btnWizard.BackColor = System.Drawing.Color.SlateGray
        Me.btnWizard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWizard.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWizard.ForeColor = System.Drawing.Color.White
        Me.btnWizard.Location = New System.Drawing.Point(296, 313)
        Me.btnWizard.Name = "btnWizard"
        Me.btnWizard.Size = New System.Drawing.Size(64, 21)
        Me.btnWizard.TabIndex = 23
        Me.btnWizard.Text = "&Wizard"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SlateGray
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(408, 288)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(62, 18)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "&Import"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SlateGray
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(344, 272)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(62, 18)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "&Edit"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.SlateGray
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(408, 272)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(62, 18)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "&Connect"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.SlateGray
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(280, 272)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(62, 18)
        Me.Button6.TabIndex = 20
        Me.Button6.Text = "&Delete"
        '
        'hlpconnect
        '
        Me.hlpconnect.HelpNamespace = ""
        '
        'Connectfrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(598, 366)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnWizard, Me.btnNewFolder, Me.BtnDelete, Me.Panel1, Me.BtnNew, Me.BtnHelp, Me.BtnExit, Me.BtnConnect, Me.BtnEdit, Me.BtnClose, Me.LblTitle, Me.TV, Me.Label6, Me.Button2, Me.Button3, Me.Button1, Me.Button4, Me.Button5, Me.Button6})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Connectfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents LblPwdDup As System.Windows.Forms.Label
    Friend WithEvents LblLocalPath As System.Windows.Forms.Label
    Friend WithEvents LblServerPath As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents btnWizard As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LblHostAddress As System.Windows.Forms.Label
    Friend WithEvents LblUserName As System.Windows.Forms.Label
    Friend WithEvents LblPwd As System.Windows.Forms.Label
    Friend WithEvents LblPort As System.Windows.Forms.Label
    Friend WithEvents LblLoginType As System.Windows.Forms.Label
    Friend WithEvents LblSiteName As System.Windows.Forms.Label
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Img As System.Windows.Forms.ImageList
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnConnect As System.Windows.Forms.Button
    Friend WithEvents BtnHelp As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnNewFolder As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents hlpconnect As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuImport As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSepOne As System.Windows.Forms.MenuItem
    Friend WithEvents CMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuDirectory As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewSite As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuConnect As System.Windows.Forms.MenuItem
End Class
