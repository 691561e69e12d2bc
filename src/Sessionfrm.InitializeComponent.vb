Imports System.IO
Imports Microsoft.Win32

Partial Public Class Sessionfrm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Sessionfrm))
        Me.BtnClose = New System.Windows.Forms.Button
        Me.LblTitle = New System.Windows.Forms.Label
        Me.SessionTV = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.LblDescription = New System.Windows.Forms.Label
        Me.BtnHelp = New System.Windows.Forms.Button
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnConnect = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtSndTrans = New System.Windows.Forms.TextBox
        Me.btntransDialog = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtSndDisCon = New System.Windows.Forms.TextBox
        Me.btnDisConDialog = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtSndConnect = New System.Windows.Forms.TextBox
        Me.btnConDialog = New System.Windows.Forms.Button
        Me.grpSound = New System.Windows.Forms.GroupBox
        Me.ChkTransfer = New System.Windows.Forms.CheckBox
        Me.ChkDisconnect = New System.Windows.Forms.CheckBox
        Me.ChkConnect = New System.Windows.Forms.CheckBox
        Me.OpnSessionDlg = New System.Windows.Forms.OpenFileDialog
        Me.grpLog = New System.Windows.Forms.GroupBox
        Me.btnLogOK = New System.Windows.Forms.Button
        Me.ChkLog = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtLogSave = New System.Windows.Forms.TextBox
        Me.btnLog = New System.Windows.Forms.Button
        Me.GrpAutoRen = New System.Windows.Forms.GroupBox
        Me.lvFiles = New System.Windows.Forms.ListView
        Me.Local = New System.Windows.Forms.ColumnHeader
        Me.Remote = New System.Windows.Forms.ColumnHeader
        Me.btnRemove = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtRemote = New System.Windows.Forms.TextBox
        Me.txtLocal = New System.Windows.Forms.TextBox
        Me.btnadd = New System.Windows.Forms.Button
        Me.grpReconnect = New System.Windows.Forms.GroupBox
        Me.UDTime = New System.Windows.Forms.NumericUpDown
        Me.chkTime = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.grpSession = New System.Windows.Forms.GroupBox
        Me.LblFive = New System.Windows.Forms.Label
        Me.lblfour = New System.Windows.Forms.Label
        Me.lblone = New System.Windows.Forms.Label
        Me.lblthree = New System.Windows.Forms.Label
        Me.lbltwo = New System.Windows.Forms.Label
        Me.lblOptionTitle = New System.Windows.Forms.Label
        Me.grpTransfer = New System.Windows.Forms.GroupBox
        Me.grpMode = New System.Windows.Forms.GroupBox
        Me.rdAuto = New System.Windows.Forms.RadioButton
        Me.rdBinary = New System.Windows.Forms.RadioButton
        Me.rdAscii = New System.Windows.Forms.RadioButton
        Me.grpDblClick = New System.Windows.Forms.GroupBox
        Me.rdTransfer = New System.Windows.Forms.RadioButton
        Me.rdExecute = New System.Windows.Forms.RadioButton
        Me.rdView = New System.Windows.Forms.RadioButton
        Me.grpupdown = New System.Windows.Forms.GroupBox
        Me.chkRename = New System.Windows.Forms.CheckBox
        Me.chkOverwrite = New System.Windows.Forms.CheckBox
        Me.cmboptions = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnoptions = New System.Windows.Forms.Button
        Me.grpcolor = New System.Windows.Forms.GroupBox
        Me.btnlogfont = New System.Windows.Forms.Button
        Me.btnQTfont = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.btnCSfont = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.btndefault = New System.Windows.Forms.Button
        Me.btnfont = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.btncolor = New System.Windows.Forms.Button
        Me.clrDlg = New System.Windows.Forms.ColorDialog
        Me.fntDlg = New System.Windows.Forms.FontDialog
        Me.grpKeepAlive = New System.Windows.Forms.GroupBox
        Me.UDKeepAlive = New System.Windows.Forms.NumericUpDown
        Me.txtcmdsAdd = New System.Windows.Forms.TextBox
        Me.btnKARemove = New System.Windows.Forms.Button
        Me.btnKAadd = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnKeepAlive = New System.Windows.Forms.Button
        Me.chkKeepAlive = New System.Windows.Forms.CheckBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbKeepAlive = New System.Windows.Forms.ListBox
        Me.lblEnterCommand = New System.Windows.Forms.Label
        Me.grpBrowser = New System.Windows.Forms.GroupBox
        Me.chkIcons = New System.Windows.Forms.CheckBox
        Me.chkSystray = New System.Windows.Forms.CheckBox
        Me.cmbcomplete = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtRetry = New System.Windows.Forms.TextBox
        Me.grpTitlecolor = New System.Windows.Forms.GroupBox
        Me.LblPrvclr = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CmdFore = New System.Windows.Forms.Button
        Me.User = New System.Windows.Forms.Label
        Me.CmbBClr = New System.Windows.Forms.ComboBox
        Me.UserInterface = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdForeColor3 = New System.Windows.Forms.RadioButton
        Me.rdForeColor2 = New System.Windows.Forms.RadioButton
        Me.rdForeColor1 = New System.Windows.Forms.RadioButton
        Me.grpBaackcolor = New System.Windows.Forms.GroupBox
        Me.rdBackcolor1 = New System.Windows.Forms.RadioButton
        Me.rdBackColor2 = New System.Windows.Forms.RadioButton
        Me.rdBackColor3 = New System.Windows.Forms.RadioButton
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblPreviewColor = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.btnTitlecolor = New System.Windows.Forms.Button
        Me.grpFirewall = New System.Windows.Forms.GroupBox
        Me.chkFirewall = New System.Windows.Forms.CheckBox
        Me.txtProxyport = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtProxyAddress = New System.Windows.Forms.TextBox
        Me.grpFirewallType = New System.Windows.Forms.GroupBox
        Me.rdOpensite = New System.Windows.Forms.RadioButton
        Me.rdUsersite = New System.Windows.Forms.RadioButton
        Me.Label30 = New System.Windows.Forms.Label
        Me.grpList = New System.Windows.Forms.GroupBox
        Me.chkclntLastTime = New System.Windows.Forms.CheckBox
        Me.cmbList = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.chksvrFileSize = New System.Windows.Forms.CheckBox
        Me.chksvrFileName = New System.Windows.Forms.CheckBox
        Me.btnListSave = New System.Windows.Forms.Button
        Me.chksvrowner = New System.Windows.Forms.CheckBox
        Me.ChkclntFileSize = New System.Windows.Forms.CheckBox
        Me.ChkClntFileName = New System.Windows.Forms.CheckBox
        Me.CmbClient = New System.Windows.Forms.ComboBox
        Me.Client = New System.Windows.Forms.Label
        Me.chksvrFileGroup = New System.Windows.Forms.CheckBox
        Me.chksvrAttributes = New System.Windows.Forms.CheckBox
        Me.chksvrLastAccess = New System.Windows.Forms.CheckBox
        Me.chkclntLastAccess = New System.Windows.Forms.CheckBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpLogColor = New System.Windows.Forms.GroupBox
        Me.btnLogBackColor = New System.Windows.Forms.Button
        Me.lblLogBacKColor = New System.Windows.Forms.Label
        Me.btnSessionColor = New System.Windows.Forms.Button
        Me.btnStatusColor = New System.Windows.Forms.Button
        Me.btnErrorColor = New System.Windows.Forms.Button
        Me.btnFromColor = New System.Windows.Forms.Button
        Me.lblSessioncolor = New System.Windows.Forms.Label
        Me.lblStatusColor = New System.Windows.Forms.Label
        Me.lblErrorColor = New System.Windows.Forms.Label
        Me.lblFromColor = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.btnLogcolorDefault = New System.Windows.Forms.Button
        Me.lblToColor = New System.Windows.Forms.Label
        Me.btnToColor = New System.Windows.Forms.Button
        Me.hlpSettings = New System.Windows.Forms.HelpProvider
        Me.grpSound.SuspendLayout()
        Me.grpLog.SuspendLayout()
        Me.GrpAutoRen.SuspendLayout()
        Me.grpReconnect.SuspendLayout()
        CType(Me.UDTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSession.SuspendLayout()
        Me.grpTransfer.SuspendLayout()
        Me.grpMode.SuspendLayout()
        Me.grpDblClick.SuspendLayout()
        Me.grpupdown.SuspendLayout()
        Me.grpcolor.SuspendLayout()
        Me.grpKeepAlive.SuspendLayout()
        CType(Me.UDKeepAlive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBrowser.SuspendLayout()
        Me.grpTitlecolor.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpBaackcolor.SuspendLayout()
        Me.grpFirewall.SuspendLayout()
        Me.grpFirewallType.SuspendLayout()
        Me.grpList.SuspendLayout()
        Me.grpLogColor.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnClose
        '
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.ForeColor = System.Drawing.SystemColors.Desktop
        Me.BtnClose.Location = New System.Drawing.Point(511, 1)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(13, 14)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "X"
        '
        'LblTitle
        '
        Me.LblTitle.BackColor = System.Drawing.Color.CornflowerBlue
        Me.LblTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTitle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitle.ForeColor = System.Drawing.Color.White
        Me.LblTitle.Image = CType(resources.GetObject("LblTitle.Image"), System.Drawing.Image)
        Me.LblTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblTitle.Name = "LblTitle"
        Me.LblTitle.Size = New System.Drawing.Size(525, 18)
        Me.LblTitle.TabIndex = 2
        Me.LblTitle.Text = "    Customize Options *                                                                             EaZyFtp*"
        Me.LblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SessionTV
        '
        Me.SessionTV.BackColor = System.Drawing.Color.GhostWhite
        Me.SessionTV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SessionTV.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SessionTV.ForeColor = System.Drawing.Color.Black
        Me.SessionTV.HideSelection = False
        Me.SessionTV.HotTracking = True
        Me.SessionTV.ImageList = Me.ImageList1
        Me.SessionTV.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SessionTV.Location = New System.Drawing.Point(4, 38)
        Me.SessionTV.Name = "SessionTV"
        Me.SessionTV.Nodes.AddRange(New System.Windows.Forms.TreeNode() { _
            New System.Windows.Forms.TreeNode("Customize Options", 1, 1, New System.Windows.Forms.TreeNode() { _
                New System.Windows.Forms.TreeNode("Browser Integration", 1, 1, New System.Windows.Forms.TreeNode() { _
                    New System.Windows.Forms.TreeNode("Transfer Mode", 0, 0), _
                    New System.Windows.Forms.TreeNode("Log", 0, 0), _
                    New System.Windows.Forms.TreeNode("Auto Rename", 0, 0), _
                    New System.Windows.Forms.TreeNode("File Transfer Rules", 0, 0), _
                    New System.Windows.Forms.TreeNode("Connection Rules", 0, 0)}), _
                New System.Windows.Forms.TreeNode("User Interface", 1, 1, New System.Windows.Forms.TreeNode() { _
                    New System.Windows.Forms.TreeNode("Lists", 0, 0), _
                    New System.Windows.Forms.TreeNode("Sounds", 0, 0), _
                    New System.Windows.Forms.TreeNode("Transfer Font Color", 0, 0), _
                    New System.Windows.Forms.TreeNode("Title Color"), _
                    New System.Windows.Forms.TreeNode("Log Color")}), _
                New System.Windows.Forms.TreeNode("Connection", 1, 1, New System.Windows.Forms.TreeNode() { _
                    New System.Windows.Forms.TreeNode("ReConnect", 0, 0), _
                    New System.Windows.Forms.TreeNode("Proxy", 0, 0), _
                    New System.Windows.Forms.TreeNode("KeepAlive", 0, 0)})})})
        Me.SessionTV.Size = New System.Drawing.Size(195, 306)
        Me.SessionTV.TabIndex = 9
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(518, 362)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Session Options"
        '
        'LblDescription
        '
        Me.LblDescription.BackColor = System.Drawing.Color.DarkGray
        Me.LblDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDescription.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescription.ForeColor = System.Drawing.Color.White
        Me.LblDescription.Location = New System.Drawing.Point(200, 38)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.Size = New System.Drawing.Size(322, 50)
        Me.LblDescription.TabIndex = 12
        '
        'BtnHelp
        '
        Me.BtnHelp.BackColor = System.Drawing.Color.SlateGray
        Me.BtnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnHelp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnHelp.ForeColor = System.Drawing.Color.White
        Me.BtnHelp.Location = New System.Drawing.Point(239, 354)
        Me.BtnHelp.Name = "BtnHelp"
        Me.BtnHelp.Size = New System.Drawing.Size(60, 21)
        Me.BtnHelp.TabIndex = 18
        Me.BtnHelp.Text = "&Help"
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.SlateGray
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(303, 354)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(60, 21)
        Me.BtnExit.TabIndex = 17
        Me.BtnExit.Text = "&Exit"
        '
        'BtnConnect
        '
        Me.BtnConnect.BackColor = System.Drawing.Color.SlateGray
        Me.BtnConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnConnect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnConnect.ForeColor = System.Drawing.Color.White
        Me.BtnConnect.Location = New System.Drawing.Point(175, 354)
        Me.BtnConnect.Name = "BtnConnect"
        Me.BtnConnect.Size = New System.Drawing.Size(60, 21)
        Me.BtnConnect.TabIndex = 16
        Me.BtnConnect.Text = "&Ok"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.SlateGray
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(5, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 17)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Transfer Files"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSndTrans
        '
        Me.TxtSndTrans.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSndTrans.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSndTrans.Location = New System.Drawing.Point(5, 184)
        Me.TxtSndTrans.Name = "TxtSndTrans"
        Me.TxtSndTrans.ReadOnly = True
        Me.TxtSndTrans.Size = New System.Drawing.Size(284, 21)
        Me.TxtSndTrans.TabIndex = 39
        Me.TxtSndTrans.Text = ""
        '
        'btntransDialog
        '
        Me.btntransDialog.BackColor = System.Drawing.Color.GhostWhite
        Me.btntransDialog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btntransDialog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btntransDialog.Image = CType(resources.GetObject("btntransDialog.Image"), System.Drawing.Image)
        Me.btntransDialog.Location = New System.Drawing.Point(292, 184)
        Me.btntransDialog.Name = "btntransDialog"
        Me.btntransDialog.Size = New System.Drawing.Size(23, 21)
        Me.btntransDialog.TabIndex = 40
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SlateGray
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(5, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 17)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "DisConnect"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSndDisCon
        '
        Me.TxtSndDisCon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSndDisCon.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSndDisCon.Location = New System.Drawing.Point(5, 112)
        Me.TxtSndDisCon.Name = "TxtSndDisCon"
        Me.TxtSndDisCon.ReadOnly = True
        Me.TxtSndDisCon.Size = New System.Drawing.Size(284, 21)
        Me.TxtSndDisCon.TabIndex = 36
        Me.TxtSndDisCon.Text = ""
        '
        'btnDisConDialog
        '
        Me.btnDisConDialog.BackColor = System.Drawing.Color.GhostWhite
        Me.btnDisConDialog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDisConDialog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisConDialog.Image = CType(resources.GetObject("btnDisConDialog.Image"), System.Drawing.Image)
        Me.btnDisConDialog.Location = New System.Drawing.Point(292, 112)
        Me.btnDisConDialog.Name = "btnDisConDialog"
        Me.btnDisConDialog.Size = New System.Drawing.Size(23, 21)
        Me.btnDisConDialog.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.SlateGray
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Connect"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSndConnect
        '
        Me.TxtSndConnect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSndConnect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSndConnect.Location = New System.Drawing.Point(5, 48)
        Me.TxtSndConnect.Name = "TxtSndConnect"
        Me.TxtSndConnect.ReadOnly = True
        Me.TxtSndConnect.Size = New System.Drawing.Size(284, 21)
        Me.TxtSndConnect.TabIndex = 33
        Me.TxtSndConnect.Text = ""
        '
        'btnConDialog
        '
        Me.btnConDialog.BackColor = System.Drawing.Color.GhostWhite
        Me.btnConDialog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnConDialog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConDialog.Image = CType(resources.GetObject("btnConDialog.Image"), System.Drawing.Image)
        Me.btnConDialog.Location = New System.Drawing.Point(292, 48)
        Me.btnConDialog.Name = "btnConDialog"
        Me.btnConDialog.Size = New System.Drawing.Size(23, 21)
        Me.btnConDialog.TabIndex = 34
        '
        'grpSound
        '
        Me.grpSound.BackColor = System.Drawing.Color.GhostWhite
        Me.grpSound.Controls.AddRange(New System.Windows.Forms.Control() {Me.ChkTransfer, Me.ChkDisconnect, Me.ChkConnect, Me.Label5, Me.TxtSndTrans, Me.btntransDialog, Me.Label4, Me.TxtSndDisCon, Me.btnDisConDialog, Me.Label2, Me.TxtSndConnect, Me.btnConDialog})
        Me.grpSound.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSound.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSound.Location = New System.Drawing.Point(200, 83)
        Me.grpSound.Name = "grpSound"
        Me.grpSound.Size = New System.Drawing.Size(320, 261)
        Me.grpSound.TabIndex = 10
        Me.grpSound.TabStop = False
        '
        'ChkTransfer
        '
        Me.ChkTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkTransfer.Location = New System.Drawing.Point(112, 168)
        Me.ChkTransfer.Name = "ChkTransfer"
        Me.ChkTransfer.Size = New System.Drawing.Size(40, 16)
        Me.ChkTransfer.TabIndex = 38
        Me.ChkTransfer.Text = "On"
        '
        'ChkDisconnect
        '
        Me.ChkDisconnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkDisconnect.Location = New System.Drawing.Point(112, 96)
        Me.ChkDisconnect.Name = "ChkDisconnect"
        Me.ChkDisconnect.Size = New System.Drawing.Size(40, 16)
        Me.ChkDisconnect.TabIndex = 35
        Me.ChkDisconnect.Text = "On"
        '
        'ChkConnect
        '
        Me.ChkConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkConnect.Location = New System.Drawing.Point(112, 32)
        Me.ChkConnect.Name = "ChkConnect"
        Me.ChkConnect.Size = New System.Drawing.Size(40, 16)
        Me.ChkConnect.TabIndex = 32
        Me.ChkConnect.Text = "On"
        '
        'grpLog
        '
        Me.grpLog.BackColor = System.Drawing.Color.GhostWhite
        Me.grpLog.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnLogOK, Me.ChkLog, Me.Label9, Me.txtLogSave, Me.btnLog})
        Me.grpLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpLog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLog.Location = New System.Drawing.Point(200, 83)
        Me.grpLog.Name = "grpLog"
        Me.grpLog.Size = New System.Drawing.Size(320, 261)
        Me.grpLog.TabIndex = 21
        Me.grpLog.TabStop = False
        '
        'btnLogOK
        '
        Me.btnLogOK.BackColor = System.Drawing.Color.SlateGray
        Me.btnLogOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLogOK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogOK.ForeColor = System.Drawing.Color.White
        Me.btnLogOK.Location = New System.Drawing.Point(256, 232)
        Me.btnLogOK.Name = "btnLogOK"
        Me.btnLogOK.Size = New System.Drawing.Size(52, 19)
        Me.btnLogOK.TabIndex = 10
        Me.btnLogOK.Text = "&Save"
        '
        'ChkLog
        '
        Me.ChkLog.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkLog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLog.Location = New System.Drawing.Point(10, 112)
        Me.ChkLog.Name = "ChkLog"
        Me.ChkLog.Size = New System.Drawing.Size(296, 29)
        Me.ChkLog.TabIndex = 9
        Me.ChkLog.Text = "Clear log messages while changing current host to new host"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.SlateGray
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(4, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Save Log to"
        '
        'txtLogSave
        '
        Me.txtLogSave.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLogSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogSave.Location = New System.Drawing.Point(5, 48)
        Me.txtLogSave.Name = "txtLogSave"
        Me.txtLogSave.Size = New System.Drawing.Size(284, 21)
        Me.txtLogSave.TabIndex = 7
        Me.txtLogSave.Text = ""
        '
        'btnLog
        '
        Me.btnLog.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnLog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLog.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLog.Image = CType(resources.GetObject("btnLog.Image"), System.Drawing.Image)
        Me.btnLog.Location = New System.Drawing.Point(292, 48)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(23, 21)
        Me.btnLog.TabIndex = 8
        '
        'GrpAutoRen
        '
        Me.GrpAutoRen.BackColor = System.Drawing.Color.GhostWhite
        Me.GrpAutoRen.Controls.AddRange(New System.Windows.Forms.Control() {Me.lvFiles, Me.btnRemove, Me.Label10, Me.Label7, Me.txtRemote, Me.txtLocal, Me.btnadd})
        Me.GrpAutoRen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GrpAutoRen.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpAutoRen.Location = New System.Drawing.Point(200, 80)
        Me.GrpAutoRen.Name = "GrpAutoRen"
        Me.GrpAutoRen.Size = New System.Drawing.Size(320, 261)
        Me.GrpAutoRen.TabIndex = 22
        Me.GrpAutoRen.TabStop = False
        '
        'lvFiles
        '
        Me.lvFiles.BackColor = System.Drawing.Color.GhostWhite
        Me.lvFiles.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvFiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Local, Me.Remote})
        Me.lvFiles.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvFiles.FullRowSelect = True
        Me.lvFiles.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvFiles.Location = New System.Drawing.Point(11, 64)
        Me.lvFiles.MultiSelect = False
        Me.lvFiles.Name = "lvFiles"
        Me.lvFiles.Size = New System.Drawing.Size(302, 160)
        Me.lvFiles.TabIndex = 39
        Me.lvFiles.View = System.Windows.Forms.View.Details
        '
        'Local
        '
        Me.Local.Text = "Local"
        Me.Local.Width = 150
        '
        'Remote
        '
        Me.Remote.Text = "Remote"
        Me.Remote.Width = 150
        '
        'btnRemove
        '
        Me.btnRemove.BackColor = System.Drawing.Color.SlateGray
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemove.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.ForeColor = System.Drawing.Color.White
        Me.btnRemove.Location = New System.Drawing.Point(251, 232)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(62, 21)
        Me.btnRemove.TabIndex = 14
        Me.btnRemove.Text = "&Remove"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.SlateGray
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(136, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 18)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Remote   :"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.SlateGray
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(11, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 18)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Local    "
        '
        'txtRemote
        '
        Me.txtRemote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemote.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemote.Location = New System.Drawing.Point(136, 32)
        Me.txtRemote.Name = "txtRemote"
        Me.txtRemote.Size = New System.Drawing.Size(112, 21)
        Me.txtRemote.TabIndex = 12
        Me.txtRemote.Text = ""
        '
        'txtLocal
        '
        Me.txtLocal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLocal.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocal.Location = New System.Drawing.Point(11, 32)
        Me.txtLocal.Name = "txtLocal"
        Me.txtLocal.Size = New System.Drawing.Size(112, 21)
        Me.txtLocal.TabIndex = 11
        Me.txtLocal.Text = ""
        '
        'btnadd
        '
        Me.btnadd.BackColor = System.Drawing.Color.SlateGray
        Me.btnadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnadd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnadd.ForeColor = System.Drawing.Color.White
        Me.btnadd.Location = New System.Drawing.Point(256, 32)
        Me.btnadd.Name = "btnadd"
        Me.btnadd.Size = New System.Drawing.Size(50, 21)
        Me.btnadd.TabIndex = 13
        Me.btnadd.Text = "&Add"
        '
        'grpReconnect
        '
        Me.grpReconnect.BackColor = System.Drawing.Color.GhostWhite
        Me.grpReconnect.Controls.AddRange(New System.Windows.Forms.Control() {Me.UDTime, Me.chkTime, Me.Label6})
        Me.grpReconnect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpReconnect.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpReconnect.Location = New System.Drawing.Point(200, 83)
        Me.grpReconnect.Name = "grpReconnect"
        Me.grpReconnect.Size = New System.Drawing.Size(322, 261)
        Me.grpReconnect.TabIndex = 23
        Me.grpReconnect.TabStop = False
        '
        'UDTime
        '
        Me.UDTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDTime.Location = New System.Drawing.Point(104, 112)
        Me.UDTime.Name = "UDTime"
        Me.UDTime.Size = New System.Drawing.Size(64, 21)
        Me.UDTime.TabIndex = 59
        '
        'chkTime
        '
        Me.chkTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTime.Location = New System.Drawing.Point(24, 72)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(280, 24)
        Me.chkTime.TabIndex = 58
        Me.chkTime.Text = "Enable Auto-Reconnect if disconnected after "
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.GhostWhite
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label6.Location = New System.Drawing.Point(176, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Sec"
        '
        'grpSession
        '
        Me.grpSession.BackColor = System.Drawing.Color.GhostWhite
        Me.grpSession.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblFive, Me.lblfour, Me.lblone, Me.lblthree, Me.lbltwo, Me.lblOptionTitle})
        Me.grpSession.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSession.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSession.Location = New System.Drawing.Point(200, 83)
        Me.grpSession.Name = "grpSession"
        Me.grpSession.Size = New System.Drawing.Size(320, 261)
        Me.grpSession.TabIndex = 24
        Me.grpSession.TabStop = False
        '
        'LblFive
        '
        Me.LblFive.BackColor = System.Drawing.Color.GhostWhite
        Me.LblFive.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblFive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFive.ForeColor = System.Drawing.Color.MediumBlue
        Me.LblFive.Image = CType(resources.GetObject("LblFive.Image"), System.Drawing.Image)
        Me.LblFive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblFive.Location = New System.Drawing.Point(72, 224)
        Me.LblFive.Name = "LblFive"
        Me.LblFive.Size = New System.Drawing.Size(176, 19)
        Me.LblFive.TabIndex = 47
        Me.LblFive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblfour
        '
        Me.lblfour.BackColor = System.Drawing.Color.GhostWhite
        Me.lblfour.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblfour.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfour.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblfour.Image = CType(resources.GetObject("lblfour.Image"), System.Drawing.Image)
        Me.lblfour.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblfour.Location = New System.Drawing.Point(72, 184)
        Me.lblfour.Name = "lblfour"
        Me.lblfour.Size = New System.Drawing.Size(176, 19)
        Me.lblfour.TabIndex = 46
        Me.lblfour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblone
        '
        Me.lblone.BackColor = System.Drawing.Color.GhostWhite
        Me.lblone.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblone.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblone.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblone.Image = CType(resources.GetObject("lblone.Image"), System.Drawing.Image)
        Me.lblone.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblone.Location = New System.Drawing.Point(72, 64)
        Me.lblone.Name = "lblone"
        Me.lblone.Size = New System.Drawing.Size(176, 19)
        Me.lblone.TabIndex = 45
        Me.lblone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblthree
        '
        Me.lblthree.BackColor = System.Drawing.Color.GhostWhite
        Me.lblthree.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblthree.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblthree.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblthree.Image = CType(resources.GetObject("lblthree.Image"), System.Drawing.Image)
        Me.lblthree.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblthree.Location = New System.Drawing.Point(72, 144)
        Me.lblthree.Name = "lblthree"
        Me.lblthree.Size = New System.Drawing.Size(176, 19)
        Me.lblthree.TabIndex = 43
        Me.lblthree.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbltwo
        '
        Me.lbltwo.BackColor = System.Drawing.Color.GhostWhite
        Me.lbltwo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lbltwo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltwo.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbltwo.Image = CType(resources.GetObject("lbltwo.Image"), System.Drawing.Image)
        Me.lbltwo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbltwo.Location = New System.Drawing.Point(72, 104)
        Me.lbltwo.Name = "lbltwo"
        Me.lbltwo.Size = New System.Drawing.Size(176, 19)
        Me.lbltwo.TabIndex = 41
        Me.lbltwo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOptionTitle
        '
        Me.lblOptionTitle.BackColor = System.Drawing.Color.SlateGray
        Me.lblOptionTitle.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblOptionTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptionTitle.ForeColor = System.Drawing.Color.White
        Me.lblOptionTitle.Image = CType(resources.GetObject("lblOptionTitle.Image"), System.Drawing.Image)
        Me.lblOptionTitle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOptionTitle.Location = New System.Drawing.Point(1, 4)
        Me.lblOptionTitle.Name = "lblOptionTitle"
        Me.lblOptionTitle.Size = New System.Drawing.Size(318, 46)
        Me.lblOptionTitle.TabIndex = 31
        Me.lblOptionTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpTransfer
        '
        Me.grpTransfer.BackColor = System.Drawing.Color.GhostWhite
        Me.grpTransfer.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpMode, Me.grpDblClick})
        Me.grpTransfer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTransfer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTransfer.Location = New System.Drawing.Point(200, 83)
        Me.grpTransfer.Name = "grpTransfer"
        Me.grpTransfer.Size = New System.Drawing.Size(320, 261)
        Me.grpTransfer.TabIndex = 25
        Me.grpTransfer.TabStop = False
        '
        'grpMode
        '
        Me.grpMode.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdAuto, Me.rdBinary, Me.rdAscii})
        Me.grpMode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMode.Location = New System.Drawing.Point(24, 24)
        Me.grpMode.Name = "grpMode"
        Me.grpMode.Size = New System.Drawing.Size(264, 72)
        Me.grpMode.TabIndex = 49
        Me.grpMode.TabStop = False
        Me.grpMode.Text = "Mode Change"
        '
        'rdAuto
        '
        Me.rdAuto.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdAuto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAuto.Location = New System.Drawing.Point(191, 29)
        Me.rdAuto.Name = "rdAuto"
        Me.rdAuto.Size = New System.Drawing.Size(56, 28)
        Me.rdAuto.TabIndex = 2
        Me.rdAuto.Text = "Auto"
        '
        'rdBinary
        '
        Me.rdBinary.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdBinary.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdBinary.Location = New System.Drawing.Point(103, 29)
        Me.rdBinary.Name = "rdBinary"
        Me.rdBinary.Size = New System.Drawing.Size(64, 24)
        Me.rdBinary.TabIndex = 1
        Me.rdBinary.Text = "Binary"
        '
        'rdAscii
        '
        Me.rdAscii.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdAscii.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAscii.Location = New System.Drawing.Point(15, 29)
        Me.rdAscii.Name = "rdAscii"
        Me.rdAscii.Size = New System.Drawing.Size(64, 24)
        Me.rdAscii.TabIndex = 0
        Me.rdAscii.Text = "ASCII"
        '
        'grpDblClick
        '
        Me.grpDblClick.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdTransfer, Me.rdExecute, Me.rdView})
        Me.grpDblClick.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDblClick.Location = New System.Drawing.Point(24, 136)
        Me.grpDblClick.Name = "grpDblClick"
        Me.grpDblClick.Size = New System.Drawing.Size(264, 72)
        Me.grpDblClick.TabIndex = 48
        Me.grpDblClick.TabStop = False
        Me.grpDblClick.Text = "Mouse and Key mode change"
        '
        'rdTransfer
        '
        Me.rdTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdTransfer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdTransfer.Location = New System.Drawing.Point(172, 32)
        Me.rdTransfer.Name = "rdTransfer"
        Me.rdTransfer.Size = New System.Drawing.Size(72, 24)
        Me.rdTransfer.TabIndex = 5
        Me.rdTransfer.Text = "Transfer"
        '
        'rdExecute
        '
        Me.rdExecute.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdExecute.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdExecute.Location = New System.Drawing.Point(84, 32)
        Me.rdExecute.Name = "rdExecute"
        Me.rdExecute.Size = New System.Drawing.Size(72, 24)
        Me.rdExecute.TabIndex = 4
        Me.rdExecute.Text = "Execute"
        '
        'rdView
        '
        Me.rdView.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdView.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdView.Location = New System.Drawing.Point(8, 32)
        Me.rdView.Name = "rdView"
        Me.rdView.Size = New System.Drawing.Size(64, 24)
        Me.rdView.TabIndex = 3
        Me.rdView.Text = "View"
        '
        'grpupdown
        '
        Me.grpupdown.BackColor = System.Drawing.Color.GhostWhite
        Me.grpupdown.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkRename, Me.chkOverwrite, Me.cmboptions, Me.Label11, Me.btnoptions})
        Me.grpupdown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpupdown.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpupdown.Location = New System.Drawing.Point(200, 83)
        Me.grpupdown.Name = "grpupdown"
        Me.grpupdown.Size = New System.Drawing.Size(320, 261)
        Me.grpupdown.TabIndex = 27
        Me.grpupdown.TabStop = False
        '
        'chkRename
        '
        Me.chkRename.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkRename.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRename.Location = New System.Drawing.Point(168, 136)
        Me.chkRename.Name = "chkRename"
        Me.chkRename.Size = New System.Drawing.Size(144, 24)
        Me.chkRename.TabIndex = 17
        Me.chkRename.Text = "Rename Confirmation"
        '
        'chkOverwrite
        '
        Me.chkOverwrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOverwrite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverwrite.Location = New System.Drawing.Point(8, 136)
        Me.chkOverwrite.Name = "chkOverwrite"
        Me.chkOverwrite.Size = New System.Drawing.Size(154, 24)
        Me.chkOverwrite.TabIndex = 16
        Me.chkOverwrite.Text = "Overwrite Confirmation"
        '
        'cmboptions
        '
        Me.cmboptions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmboptions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmboptions.Items.AddRange(New Object() {"Overwrite", "Rename", "Skip"})
        Me.cmboptions.Location = New System.Drawing.Point(16, 48)
        Me.cmboptions.Name = "cmboptions"
        Me.cmboptions.Size = New System.Drawing.Size(296, 21)
        Me.cmboptions.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.SlateGray
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(16, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(200, 18)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Rules for Overwrite and Rename :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnoptions
        '
        Me.btnoptions.BackColor = System.Drawing.Color.SlateGray
        Me.btnoptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnoptions.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnoptions.ForeColor = System.Drawing.Color.White
        Me.btnoptions.Location = New System.Drawing.Point(240, 224)
        Me.btnoptions.Name = "btnoptions"
        Me.btnoptions.Size = New System.Drawing.Size(62, 18)
        Me.btnoptions.TabIndex = 18
        Me.btnoptions.Text = "&Save"
        '
        'grpcolor
        '
        Me.grpcolor.BackColor = System.Drawing.Color.GhostWhite
        Me.grpcolor.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnlogfont, Me.btnQTfont, Me.Label25, Me.Label24, Me.btnCSfont, Me.Label23, Me.Label22, Me.Label21, Me.btndefault, Me.btnfont, Me.Label13, Me.Label12, Me.btncolor})
        Me.grpcolor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpcolor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpcolor.Location = New System.Drawing.Point(200, 83)
        Me.grpcolor.Name = "grpcolor"
        Me.grpcolor.Size = New System.Drawing.Size(320, 261)
        Me.grpcolor.TabIndex = 28
        Me.grpcolor.TabStop = False
        '
        'btnlogfont
        '
        Me.btnlogfont.BackColor = System.Drawing.Color.SlateGray
        Me.btnlogfont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnlogfont.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnlogfont.ForeColor = System.Drawing.Color.White
        Me.btnlogfont.Location = New System.Drawing.Point(232, 177)
        Me.btnlogfont.Name = "btnlogfont"
        Me.btnlogfont.Size = New System.Drawing.Size(39, 22)
        Me.btnlogfont.TabIndex = 46
        Me.btnlogfont.Text = "Font"
        '
        'btnQTfont
        '
        Me.btnQTfont.BackColor = System.Drawing.Color.SlateGray
        Me.btnQTfont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnQTfont.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQTfont.ForeColor = System.Drawing.Color.White
        Me.btnQTfont.Location = New System.Drawing.Point(232, 140)
        Me.btnQTfont.Name = "btnQTfont"
        Me.btnQTfont.Size = New System.Drawing.Size(39, 22)
        Me.btnQTfont.TabIndex = 45
        Me.btnQTfont.Text = "Font"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(24, 178)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(56, 16)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "Log Font"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(24, 145)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(144, 16)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Queue/Transfered fonts"
        '
        'btnCSfont
        '
        Me.btnCSfont.BackColor = System.Drawing.Color.SlateGray
        Me.btnCSfont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCSfont.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCSfont.ForeColor = System.Drawing.Color.White
        Me.btnCSfont.Location = New System.Drawing.Point(232, 104)
        Me.btnCSfont.Name = "btnCSfont"
        Me.btnCSfont.Size = New System.Drawing.Size(39, 22)
        Me.btnCSfont.TabIndex = 44
        Me.btnCSfont.Text = "Font"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(24, 112)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 16)
        Me.Label23.TabIndex = 49
        Me.Label23.Text = "Local/Server fonts"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.GhostWhite
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(8, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 20)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = "Fonts"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SlateGray
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(1, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(318, 20)
        Me.Label21.TabIndex = 47
        Me.Label21.Text = "Transfered Files "
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btndefault
        '
        Me.btndefault.BackColor = System.Drawing.Color.SlateGray
        Me.btndefault.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btndefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndefault.ForeColor = System.Drawing.Color.White
        Me.btndefault.Location = New System.Drawing.Point(248, 232)
        Me.btndefault.Name = "btndefault"
        Me.btndefault.Size = New System.Drawing.Size(59, 22)
        Me.btndefault.TabIndex = 47
        Me.btndefault.Text = "&Default"
        '
        'btnfont
        '
        Me.btnfont.BackColor = System.Drawing.Color.SlateGray
        Me.btnfont.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnfont.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnfont.ForeColor = System.Drawing.Color.White
        Me.btnfont.Location = New System.Drawing.Point(200, 38)
        Me.btnfont.Name = "btnfont"
        Me.btnfont.Size = New System.Drawing.Size(39, 21)
        Me.btnfont.TabIndex = 43
        Me.btnfont.Text = "Font"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(152, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 16)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Font"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Fore Color "
        '
        'btncolor
        '
        Me.btncolor.BackColor = System.Drawing.Color.SlateGray
        Me.btncolor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btncolor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncolor.ForeColor = System.Drawing.Color.White
        Me.btncolor.Location = New System.Drawing.Point(96, 38)
        Me.btncolor.Name = "btncolor"
        Me.btncolor.Size = New System.Drawing.Size(39, 21)
        Me.btncolor.TabIndex = 42
        Me.btncolor.Text = "..."
        '
        'grpKeepAlive
        '
        Me.grpKeepAlive.BackColor = System.Drawing.Color.GhostWhite
        Me.grpKeepAlive.Controls.AddRange(New System.Windows.Forms.Control() {Me.UDKeepAlive, Me.txtcmdsAdd, Me.btnKARemove, Me.btnKAadd, Me.Label15, Me.btnKeepAlive, Me.chkKeepAlive, Me.Label14, Me.lbKeepAlive, Me.lblEnterCommand})
        Me.grpKeepAlive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpKeepAlive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpKeepAlive.Location = New System.Drawing.Point(200, 83)
        Me.grpKeepAlive.Name = "grpKeepAlive"
        Me.grpKeepAlive.Size = New System.Drawing.Size(322, 261)
        Me.grpKeepAlive.TabIndex = 30
        Me.grpKeepAlive.TabStop = False
        '
        'UDKeepAlive
        '
        Me.UDKeepAlive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UDKeepAlive.Location = New System.Drawing.Point(152, 48)
        Me.UDKeepAlive.Name = "UDKeepAlive"
        Me.UDKeepAlive.Size = New System.Drawing.Size(48, 21)
        Me.UDKeepAlive.TabIndex = 67
        '
        'txtcmdsAdd
        '
        Me.txtcmdsAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcmdsAdd.Location = New System.Drawing.Point(16, 104)
        Me.txtcmdsAdd.Name = "txtcmdsAdd"
        Me.txtcmdsAdd.Size = New System.Drawing.Size(168, 21)
        Me.txtcmdsAdd.TabIndex = 69
        Me.txtcmdsAdd.Text = ""
        '
        'btnKARemove
        '
        Me.btnKARemove.BackColor = System.Drawing.Color.SlateGray
        Me.btnKARemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKARemove.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKARemove.ForeColor = System.Drawing.Color.White
        Me.btnKARemove.Location = New System.Drawing.Point(200, 126)
        Me.btnKARemove.Name = "btnKARemove"
        Me.btnKARemove.Size = New System.Drawing.Size(62, 21)
        Me.btnKARemove.TabIndex = 70
        Me.btnKARemove.Text = "&Remove"
        '
        'btnKAadd
        '
        Me.btnKAadd.BackColor = System.Drawing.Color.SlateGray
        Me.btnKAadd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKAadd.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKAadd.ForeColor = System.Drawing.Color.White
        Me.btnKAadd.Location = New System.Drawing.Point(200, 105)
        Me.btnKAadd.Name = "btnKAadd"
        Me.btnKAadd.Size = New System.Drawing.Size(62, 21)
        Me.btnKAadd.TabIndex = 68
        Me.btnKAadd.Text = "&Add"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.GhostWhite
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label15.Location = New System.Drawing.Point(8, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 16)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Send Commands after"
        '
        'btnKeepAlive
        '
        Me.btnKeepAlive.BackColor = System.Drawing.Color.SlateGray
        Me.btnKeepAlive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKeepAlive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKeepAlive.ForeColor = System.Drawing.Color.White
        Me.btnKeepAlive.Location = New System.Drawing.Point(200, 147)
        Me.btnKeepAlive.Name = "btnKeepAlive"
        Me.btnKeepAlive.Size = New System.Drawing.Size(62, 21)
        Me.btnKeepAlive.TabIndex = 71
        Me.btnKeepAlive.Text = "&Save"
        '
        'chkKeepAlive
        '
        Me.chkKeepAlive.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkKeepAlive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKeepAlive.Location = New System.Drawing.Point(8, 16)
        Me.chkKeepAlive.Name = "chkKeepAlive"
        Me.chkKeepAlive.Size = New System.Drawing.Size(128, 16)
        Me.chkKeepAlive.TabIndex = 66
        Me.chkKeepAlive.Text = "Enable Keep Alive"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.GhostWhite
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label14.Location = New System.Drawing.Point(200, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 16)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Sec"
        '
        'lbKeepAlive
        '
        Me.lbKeepAlive.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbKeepAlive.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbKeepAlive.Location = New System.Drawing.Point(16, 128)
        Me.lbKeepAlive.Name = "lbKeepAlive"
        Me.lbKeepAlive.Size = New System.Drawing.Size(168, 119)
        Me.lbKeepAlive.TabIndex = 42
        '
        'lblEnterCommand
        '
        Me.lblEnterCommand.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnterCommand.Location = New System.Drawing.Point(16, 88)
        Me.lblEnterCommand.Name = "lblEnterCommand"
        Me.lblEnterCommand.Size = New System.Drawing.Size(110, 16)
        Me.lblEnterCommand.TabIndex = 1
        Me.lblEnterCommand.Text = "Enter Command :"
        '
        'grpBrowser
        '
        Me.grpBrowser.BackColor = System.Drawing.Color.GhostWhite
        Me.grpBrowser.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkIcons, Me.chkSystray, Me.cmbcomplete, Me.Label17, Me.Label16, Me.txtRetry})
        Me.grpBrowser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBrowser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBrowser.Location = New System.Drawing.Point(200, 83)
        Me.grpBrowser.Name = "grpBrowser"
        Me.grpBrowser.Size = New System.Drawing.Size(320, 261)
        Me.grpBrowser.TabIndex = 31
        Me.grpBrowser.TabStop = False
        '
        'chkIcons
        '
        Me.chkIcons.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkIcons.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIcons.Location = New System.Drawing.Point(16, 200)
        Me.chkIcons.Name = "chkIcons"
        Me.chkIcons.Size = New System.Drawing.Size(208, 24)
        Me.chkIcons.TabIndex = 21
        Me.chkIcons.Text = "Associated icons for Local files"
        '
        'chkSystray
        '
        Me.chkSystray.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSystray.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSystray.Location = New System.Drawing.Point(16, 168)
        Me.chkSystray.Name = "chkSystray"
        Me.chkSystray.Size = New System.Drawing.Size(208, 24)
        Me.chkSystray.TabIndex = 20
        Me.chkSystray.Text = "Minimize to System Tray"
        '
        'cmbcomplete
        '
        Me.cmbcomplete.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbcomplete.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbcomplete.Items.AddRange(New Object() {"Do Nothing", "Disconnect the Connection", "Disconnect and Close Program"})
        Me.cmbcomplete.Location = New System.Drawing.Point(16, 136)
        Me.cmbcomplete.Name = "cmbcomplete"
        Me.cmbcomplete.Size = New System.Drawing.Size(288, 21)
        Me.cmbcomplete.TabIndex = 19
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.SlateGray
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(16, 117)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(182, 19)
        Me.Label17.TabIndex = 42
        Me.Label17.Text = "After the transfer is completed "
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.SlateGray
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(16, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(182, 21)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "No of Connection  Retries"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRetry
        '
        Me.txtRetry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRetry.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRetry.Location = New System.Drawing.Point(198, 40)
        Me.txtRetry.Name = "txtRetry"
        Me.txtRetry.Size = New System.Drawing.Size(48, 21)
        Me.txtRetry.TabIndex = 18
        Me.txtRetry.Text = ""
        '
        'grpTitlecolor
        '
        Me.grpTitlecolor.BackColor = System.Drawing.Color.GhostWhite
        Me.grpTitlecolor.Controls.AddRange(New System.Windows.Forms.Control() {Me.LblPrvclr, Me.Label8, Me.CmdFore, Me.User, Me.CmbBClr, Me.UserInterface})
        Me.grpTitlecolor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpTitlecolor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTitlecolor.Location = New System.Drawing.Point(200, 80)
        Me.grpTitlecolor.Name = "grpTitlecolor"
        Me.grpTitlecolor.Size = New System.Drawing.Size(320, 261)
        Me.grpTitlecolor.TabIndex = 32
        Me.grpTitlecolor.TabStop = False
        '
        'LblPrvclr
        '
        Me.LblPrvclr.BackColor = System.Drawing.Color.SlateGray
        Me.LblPrvclr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPrvclr.ForeColor = System.Drawing.Color.White
        Me.LblPrvclr.Location = New System.Drawing.Point(76, 168)
        Me.LblPrvclr.Name = "LblPrvclr"
        Me.LblPrvclr.Size = New System.Drawing.Size(236, 19)
        Me.LblPrvclr.TabIndex = 49
        Me.LblPrvclr.Text = "Preview Color"
        Me.LblPrvclr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.SlateGray
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 168)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 19)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Preview :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmdFore
        '
        Me.CmdFore.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.CmdFore.Enabled = False
        Me.CmdFore.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdFore.Location = New System.Drawing.Point(168, 104)
        Me.CmdFore.Name = "CmdFore"
        Me.CmdFore.Size = New System.Drawing.Size(24, 19)
        Me.CmdFore.TabIndex = 49
        Me.CmdFore.Text = "..."
        '
        'User
        '
        Me.User.BackColor = System.Drawing.Color.SlateGray
        Me.User.Enabled = False
        Me.User.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.User.ForeColor = System.Drawing.Color.White
        Me.User.Location = New System.Drawing.Point(8, 104)
        Me.User.Name = "User"
        Me.User.Size = New System.Drawing.Size(159, 19)
        Me.User.TabIndex = 46
        Me.User.Text = "UserInterface Forecolor :"
        Me.User.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbBClr
        '
        Me.CmbBClr.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbBClr.Items.AddRange(New Object() {"Default", "Cornflower Blue", "Others ...."})
        Me.CmbBClr.Location = New System.Drawing.Point(8, 65)
        Me.CmbBClr.Name = "CmbBClr"
        Me.CmbBClr.Size = New System.Drawing.Size(304, 21)
        Me.CmbBClr.TabIndex = 48
        '
        'UserInterface
        '
        Me.UserInterface.BackColor = System.Drawing.Color.SlateGray
        Me.UserInterface.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserInterface.ForeColor = System.Drawing.Color.White
        Me.UserInterface.Location = New System.Drawing.Point(8, 45)
        Me.UserInterface.Name = "UserInterface"
        Me.UserInterface.Size = New System.Drawing.Size(152, 20)
        Me.UserInterface.TabIndex = 42
        Me.UserInterface.Text = "UserInterface Backcolor :"
        Me.UserInterface.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Gainsboro
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label31.Location = New System.Drawing.Point(288, 136)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 16)
        Me.Label31.TabIndex = 58
        Me.Label31.Text = "Title ForeColor"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Gainsboro
        Me.Label29.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label29.Location = New System.Drawing.Point(24, 136)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(186, 16)
        Me.Label29.TabIndex = 57
        Me.Label29.Text = "UserInterface Title FillColor"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(288, 160)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 19)
        Me.Button2.TabIndex = 56
        Me.Button2.Text = "..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdForeColor3, Me.rdForeColor2, Me.rdForeColor1})
        Me.GroupBox3.Location = New System.Drawing.Point(17, 104)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(351, 40)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        '
        'rdForeColor3
        '
        Me.rdForeColor3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdForeColor3.Location = New System.Drawing.Point(256, 11)
        Me.rdForeColor3.Name = "rdForeColor3"
        Me.rdForeColor3.Size = New System.Drawing.Size(91, 24)
        Me.rdForeColor3.TabIndex = 51
        Me.rdForeColor3.Text = "User Color"
        '
        'rdForeColor2
        '
        Me.rdForeColor2.Checked = True
        Me.rdForeColor2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdForeColor2.Location = New System.Drawing.Point(136, 10)
        Me.rdForeColor2.Name = "rdForeColor2"
        Me.rdForeColor2.Size = New System.Drawing.Size(72, 24)
        Me.rdForeColor2.TabIndex = 50
        Me.rdForeColor2.TabStop = True
        Me.rdForeColor2.Text = "White"
        '
        'rdForeColor1
        '
        Me.rdForeColor1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdForeColor1.Location = New System.Drawing.Point(16, 11)
        Me.rdForeColor1.Name = "rdForeColor1"
        Me.rdForeColor1.Size = New System.Drawing.Size(72, 21)
        Me.rdForeColor1.TabIndex = 49
        Me.rdForeColor1.Text = "Yellow"
        '
        'grpBaackcolor
        '
        Me.grpBaackcolor.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdBackcolor1, Me.rdBackColor2, Me.rdBackColor3})
        Me.grpBaackcolor.Location = New System.Drawing.Point(16, 32)
        Me.grpBaackcolor.Name = "grpBaackcolor"
        Me.grpBaackcolor.Size = New System.Drawing.Size(352, 40)
        Me.grpBaackcolor.TabIndex = 53
        Me.grpBaackcolor.TabStop = False
        '
        'rdBackcolor1
        '
        Me.rdBackcolor1.Checked = True
        Me.rdBackcolor1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdBackcolor1.Location = New System.Drawing.Point(16, 13)
        Me.rdBackcolor1.Name = "rdBackcolor1"
        Me.rdBackcolor1.Size = New System.Drawing.Size(112, 16)
        Me.rdBackcolor1.TabIndex = 48
        Me.rdBackcolor1.TabStop = True
        Me.rdBackcolor1.Text = "EaZy FTP Blue"
        '
        'rdBackColor2
        '
        Me.rdBackColor2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rdBackColor2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdBackColor2.Location = New System.Drawing.Point(136, 9)
        Me.rdBackColor2.Name = "rdBackColor2"
        Me.rdBackColor2.Size = New System.Drawing.Size(112, 24)
        Me.rdBackColor2.TabIndex = 47
        Me.rdBackColor2.Text = "CornFlowerBlue"
        '
        'rdBackColor3
        '
        Me.rdBackColor3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rdBackColor3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdBackColor3.Location = New System.Drawing.Point(256, 8)
        Me.rdBackColor3.Name = "rdBackColor3"
        Me.rdBackColor3.Size = New System.Drawing.Size(88, 24)
        Me.rdBackColor3.TabIndex = 46
        Me.rdBackColor3.Text = "User Color"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(200, 256)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(62, 18)
        Me.Button3.TabIndex = 52
        Me.Button3.Text = "&Default"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Gainsboro
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label20.Location = New System.Drawing.Point(64, 200)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 16)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "Preview"
        '
        'lblPreviewColor
        '
        Me.lblPreviewColor.BackColor = System.Drawing.Color.Beige
        Me.lblPreviewColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviewColor.ForeColor = System.Drawing.SystemColors.MenuText
        Me.lblPreviewColor.Location = New System.Drawing.Point(136, 200)
        Me.lblPreviewColor.Name = "lblPreviewColor"
        Me.lblPreviewColor.Size = New System.Drawing.Size(160, 16)
        Me.lblPreviewColor.TabIndex = 50
        Me.lblPreviewColor.Text = "Title with Font Preview"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Gainsboro
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label18.Location = New System.Drawing.Point(16, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(240, 16)
        Me.Label18.TabIndex = 42
        Me.Label18.Text = "UserInterface Title Forecolor Color"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Gainsboro
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.MenuText
        Me.Label19.Location = New System.Drawing.Point(16, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(186, 16)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "UserInterface Title FillColor"
        '
        'btnTitlecolor
        '
        Me.btnTitlecolor.BackColor = System.Drawing.SystemColors.Control
        Me.btnTitlecolor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnTitlecolor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTitlecolor.Location = New System.Drawing.Point(128, 256)
        Me.btnTitlecolor.Name = "btnTitlecolor"
        Me.btnTitlecolor.Size = New System.Drawing.Size(62, 18)
        Me.btnTitlecolor.TabIndex = 39
        Me.btnTitlecolor.Text = "&Save"
        '
        'grpFirewall
        '
        Me.grpFirewall.BackColor = System.Drawing.Color.GhostWhite
        Me.grpFirewall.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkFirewall, Me.txtProxyport, Me.Label27, Me.txtProxyAddress, Me.grpFirewallType, Me.Label30})
        Me.grpFirewall.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFirewall.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFirewall.Location = New System.Drawing.Point(200, 83)
        Me.grpFirewall.Name = "grpFirewall"
        Me.grpFirewall.Size = New System.Drawing.Size(320, 260)
        Me.grpFirewall.TabIndex = 33
        Me.grpFirewall.TabStop = False
        '
        'chkFirewall
        '
        Me.chkFirewall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFirewall.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFirewall.Location = New System.Drawing.Point(26, 128)
        Me.chkFirewall.Name = "chkFirewall"
        Me.chkFirewall.Size = New System.Drawing.Size(150, 24)
        Me.chkFirewall.TabIndex = 60
        Me.chkFirewall.Text = "Enable ProxyServer"
        '
        'txtProxyport
        '
        Me.txtProxyport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProxyport.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProxyport.Location = New System.Drawing.Point(253, 167)
        Me.txtProxyport.Name = "txtProxyport"
        Me.txtProxyport.Size = New System.Drawing.Size(40, 21)
        Me.txtProxyport.TabIndex = 62
        Me.txtProxyport.Text = ""
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.SlateGray
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(208, 167)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(45, 21)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "Port"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtProxyAddress
        '
        Me.txtProxyAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProxyAddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProxyAddress.Location = New System.Drawing.Point(72, 168)
        Me.txtProxyAddress.Name = "txtProxyAddress"
        Me.txtProxyAddress.Size = New System.Drawing.Size(120, 21)
        Me.txtProxyAddress.TabIndex = 61
        Me.txtProxyAddress.Text = ""
        '
        'grpFirewallType
        '
        Me.grpFirewallType.Controls.AddRange(New System.Windows.Forms.Control() {Me.rdOpensite, Me.rdUsersite})
        Me.grpFirewallType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFirewallType.Location = New System.Drawing.Point(8, 24)
        Me.grpFirewallType.Name = "grpFirewallType"
        Me.grpFirewallType.Size = New System.Drawing.Size(296, 64)
        Me.grpFirewallType.TabIndex = 54
        Me.grpFirewallType.TabStop = False
        Me.grpFirewallType.Text = "Connection Type"
        '
        'rdOpensite
        '
        Me.rdOpensite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdOpensite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdOpensite.Location = New System.Drawing.Point(26, 24)
        Me.rdOpensite.Name = "rdOpensite"
        Me.rdOpensite.Size = New System.Drawing.Size(112, 24)
        Me.rdOpensite.TabIndex = 63
        Me.rdOpensite.Text = "OPEN Site"
        '
        'rdUsersite
        '
        Me.rdUsersite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rdUsersite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdUsersite.Location = New System.Drawing.Point(160, 24)
        Me.rdUsersite.Name = "rdUsersite"
        Me.rdUsersite.Size = New System.Drawing.Size(120, 19)
        Me.rdUsersite.TabIndex = 64
        Me.rdUsersite.Text = "USER user@site"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.SlateGray
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(26, 168)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(47, 21)
        Me.Label30.TabIndex = 41
        Me.Label30.Text = "Host"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpList
        '
        Me.grpList.BackColor = System.Drawing.Color.GhostWhite
        Me.grpList.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkclntLastTime, Me.cmbList, Me.Label28, Me.chksvrFileSize, Me.chksvrFileName, Me.btnListSave, Me.chksvrowner, Me.ChkclntFileSize, Me.ChkClntFileName, Me.CmbClient, Me.Client, Me.chksvrFileGroup, Me.chksvrAttributes, Me.chksvrLastAccess, Me.chkclntLastAccess})
        Me.grpList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpList.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpList.Location = New System.Drawing.Point(200, 83)
        Me.grpList.Name = "grpList"
        Me.grpList.Size = New System.Drawing.Size(320, 261)
        Me.grpList.TabIndex = 35
        Me.grpList.TabStop = False
        '
        'chkclntLastTime
        '
        Me.chkclntLastTime.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkclntLastTime.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkclntLastTime.Location = New System.Drawing.Point(23, 200)
        Me.chkclntLastTime.Name = "chkclntLastTime"
        Me.chkclntLastTime.Size = New System.Drawing.Size(96, 24)
        Me.chkclntLastTime.TabIndex = 27
        Me.chkclntLastTime.Text = "Time"
        Me.chkclntLastTime.Visible = False
        '
        'cmbList
        '
        Me.cmbList.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbList.Items.AddRange(New Object() {"Client", "Server"})
        Me.cmbList.Location = New System.Drawing.Point(242, 80)
        Me.cmbList.Name = "cmbList"
        Me.cmbList.Size = New System.Drawing.Size(70, 21)
        Me.cmbList.TabIndex = 23
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.SlateGray
        Me.Label28.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(16, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(224, 19)
        Me.Label28.TabIndex = 53
        Me.Label28.Text = "Client and Server resize procedures :"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chksvrFileSize
        '
        Me.chksvrFileSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chksvrFileSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksvrFileSize.Location = New System.Drawing.Point(22, 144)
        Me.chksvrFileSize.Name = "chksvrFileSize"
        Me.chksvrFileSize.Size = New System.Drawing.Size(56, 24)
        Me.chksvrFileSize.TabIndex = 25
        Me.chksvrFileSize.Text = "Size"
        Me.chksvrFileSize.Visible = False
        '
        'chksvrFileName
        '
        Me.chksvrFileName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chksvrFileName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksvrFileName.Location = New System.Drawing.Point(22, 112)
        Me.chksvrFileName.Name = "chksvrFileName"
        Me.chksvrFileName.Size = New System.Drawing.Size(96, 24)
        Me.chksvrFileName.TabIndex = 24
        Me.chksvrFileName.Text = "FileName"
        Me.chksvrFileName.Visible = False
        '
        'btnListSave
        '
        Me.btnListSave.BackColor = System.Drawing.Color.SlateGray
        Me.btnListSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnListSave.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnListSave.ForeColor = System.Drawing.Color.White
        Me.btnListSave.Location = New System.Drawing.Point(247, 234)
        Me.btnListSave.Name = "btnListSave"
        Me.btnListSave.Size = New System.Drawing.Size(65, 21)
        Me.btnListSave.TabIndex = 31
        Me.btnListSave.Text = "&Save"
        '
        'chksvrowner
        '
        Me.chksvrowner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chksvrowner.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksvrowner.Location = New System.Drawing.Point(144, 144)
        Me.chksvrowner.Name = "chksvrowner"
        Me.chksvrowner.Size = New System.Drawing.Size(64, 24)
        Me.chksvrowner.TabIndex = 29
        Me.chksvrowner.Text = "Owner"
        Me.chksvrowner.Visible = False
        '
        'ChkclntFileSize
        '
        Me.ChkclntFileSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkclntFileSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkclntFileSize.Location = New System.Drawing.Point(22, 144)
        Me.ChkclntFileSize.Name = "ChkclntFileSize"
        Me.ChkclntFileSize.Size = New System.Drawing.Size(56, 24)
        Me.ChkclntFileSize.TabIndex = 40
        Me.ChkclntFileSize.Text = "Size"
        Me.ChkclntFileSize.Visible = False
        '
        'ChkClntFileName
        '
        Me.ChkClntFileName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChkClntFileName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkClntFileName.Location = New System.Drawing.Point(22, 112)
        Me.ChkClntFileName.Name = "ChkClntFileName"
        Me.ChkClntFileName.Size = New System.Drawing.Size(96, 24)
        Me.ChkClntFileName.TabIndex = 39
        Me.ChkClntFileName.Text = "FileName"
        Me.ChkClntFileName.Visible = False
        '
        'CmbClient
        '
        Me.CmbClient.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbClient.Items.AddRange(New Object() {"Large View", "Small View", "List View", "Detail View"})
        Me.CmbClient.Location = New System.Drawing.Point(3, 32)
        Me.CmbClient.Name = "CmbClient"
        Me.CmbClient.Size = New System.Drawing.Size(305, 21)
        Me.CmbClient.TabIndex = 22
        '
        'Client
        '
        Me.Client.BackColor = System.Drawing.Color.SlateGray
        Me.Client.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Client.ForeColor = System.Drawing.Color.White
        Me.Client.Location = New System.Drawing.Point(3, 12)
        Me.Client.Name = "Client"
        Me.Client.Size = New System.Drawing.Size(289, 20)
        Me.Client.TabIndex = 31
        Me.Client.Text = "Client | Server | Queue and Transfer list details  :"
        Me.Client.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chksvrFileGroup
        '
        Me.chksvrFileGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chksvrFileGroup.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksvrFileGroup.Location = New System.Drawing.Point(144, 176)
        Me.chksvrFileGroup.Name = "chksvrFileGroup"
        Me.chksvrFileGroup.Size = New System.Drawing.Size(96, 24)
        Me.chksvrFileGroup.TabIndex = 30
        Me.chksvrFileGroup.Text = "FileGroup"
        Me.chksvrFileGroup.Visible = False
        '
        'chksvrAttributes
        '
        Me.chksvrAttributes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chksvrAttributes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksvrAttributes.Location = New System.Drawing.Point(144, 112)
        Me.chksvrAttributes.Name = "chksvrAttributes"
        Me.chksvrAttributes.Size = New System.Drawing.Size(96, 24)
        Me.chksvrAttributes.TabIndex = 28
        Me.chksvrAttributes.Text = "Attributes"
        Me.chksvrAttributes.Visible = False
        '
        'chksvrLastAccess
        '
        Me.chksvrLastAccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chksvrLastAccess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chksvrLastAccess.Location = New System.Drawing.Point(23, 172)
        Me.chksvrLastAccess.Name = "chksvrLastAccess"
        Me.chksvrLastAccess.Size = New System.Drawing.Size(66, 24)
        Me.chksvrLastAccess.TabIndex = 26
        Me.chksvrLastAccess.Text = "Date"
        Me.chksvrLastAccess.Visible = False
        '
        'chkclntLastAccess
        '
        Me.chkclntLastAccess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkclntLastAccess.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkclntLastAccess.Location = New System.Drawing.Point(23, 172)
        Me.chkclntLastAccess.Name = "chkclntLastAccess"
        Me.chkclntLastAccess.Size = New System.Drawing.Size(58, 24)
        Me.chkclntLastAccess.TabIndex = 41
        Me.chkclntLastAccess.Text = "Date"
        Me.chkclntLastAccess.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.SlateGray
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(200, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(321, 17)
        Me.Label26.TabIndex = 36
        Me.Label26.Text = "Customize connections and User interface settings."
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SlateGray
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(4, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(196, 17)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Option Titles"
        '
        'grpLogColor
        '
        Me.grpLogColor.BackColor = System.Drawing.Color.GhostWhite
        Me.grpLogColor.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnLogBackColor, Me.lblLogBacKColor, Me.btnSessionColor, Me.btnStatusColor, Me.btnErrorColor, Me.btnFromColor, Me.lblSessioncolor, Me.lblStatusColor, Me.lblErrorColor, Me.lblFromColor, Me.Label37, Me.btnLogcolorDefault, Me.lblToColor, Me.btnToColor})
        Me.grpLogColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpLogColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpLogColor.Location = New System.Drawing.Point(200, 83)
        Me.grpLogColor.Name = "grpLogColor"
        Me.grpLogColor.Size = New System.Drawing.Size(320, 261)
        Me.grpLogColor.TabIndex = 38
        Me.grpLogColor.TabStop = False
        '
        'btnLogBackColor
        '
        Me.btnLogBackColor.BackColor = System.Drawing.Color.SlateGray
        Me.btnLogBackColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLogBackColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogBackColor.ForeColor = System.Drawing.Color.White
        Me.btnLogBackColor.Location = New System.Drawing.Point(224, 168)
        Me.btnLogBackColor.Name = "btnLogBackColor"
        Me.btnLogBackColor.Size = New System.Drawing.Size(32, 16)
        Me.btnLogBackColor.TabIndex = 55
        Me.btnLogBackColor.Text = "..."
        '
        'lblLogBacKColor
        '
        Me.lblLogBacKColor.AutoSize = True
        Me.lblLogBacKColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogBacKColor.Location = New System.Drawing.Point(72, 168)
        Me.lblLogBacKColor.Name = "lblLogBacKColor"
        Me.lblLogBacKColor.Size = New System.Drawing.Size(138, 14)
        Me.lblLogBacKColor.TabIndex = 60
        Me.lblLogBacKColor.Text = "Log Window Back Color"
        '
        'btnSessionColor
        '
        Me.btnSessionColor.BackColor = System.Drawing.Color.SlateGray
        Me.btnSessionColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSessionColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSessionColor.ForeColor = System.Drawing.Color.White
        Me.btnSessionColor.Location = New System.Drawing.Point(120, 112)
        Me.btnSessionColor.Name = "btnSessionColor"
        Me.btnSessionColor.Size = New System.Drawing.Size(32, 16)
        Me.btnSessionColor.TabIndex = 54
        Me.btnSessionColor.Text = "..."
        '
        'btnStatusColor
        '
        Me.btnStatusColor.BackColor = System.Drawing.Color.SlateGray
        Me.btnStatusColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStatusColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatusColor.ForeColor = System.Drawing.Color.White
        Me.btnStatusColor.Location = New System.Drawing.Point(264, 72)
        Me.btnStatusColor.Name = "btnStatusColor"
        Me.btnStatusColor.Size = New System.Drawing.Size(32, 16)
        Me.btnStatusColor.TabIndex = 53
        Me.btnStatusColor.Text = "..."
        '
        'btnErrorColor
        '
        Me.btnErrorColor.BackColor = System.Drawing.Color.SlateGray
        Me.btnErrorColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnErrorColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnErrorColor.ForeColor = System.Drawing.Color.White
        Me.btnErrorColor.Location = New System.Drawing.Point(120, 72)
        Me.btnErrorColor.Name = "btnErrorColor"
        Me.btnErrorColor.Size = New System.Drawing.Size(32, 16)
        Me.btnErrorColor.TabIndex = 52
        Me.btnErrorColor.Text = "..."
        '
        'btnFromColor
        '
        Me.btnFromColor.BackColor = System.Drawing.Color.SlateGray
        Me.btnFromColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFromColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFromColor.ForeColor = System.Drawing.Color.White
        Me.btnFromColor.Location = New System.Drawing.Point(120, 40)
        Me.btnFromColor.Name = "btnFromColor"
        Me.btnFromColor.Size = New System.Drawing.Size(32, 16)
        Me.btnFromColor.TabIndex = 50
        Me.btnFromColor.Text = "..."
        '
        'lblSessioncolor
        '
        Me.lblSessioncolor.AutoSize = True
        Me.lblSessioncolor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSessioncolor.Location = New System.Drawing.Point(16, 112)
        Me.lblSessioncolor.Name = "lblSessioncolor"
        Me.lblSessioncolor.Size = New System.Drawing.Size(81, 14)
        Me.lblSessioncolor.TabIndex = 55
        Me.lblSessioncolor.Text = "Session Color"
        '
        'lblStatusColor
        '
        Me.lblStatusColor.AutoSize = True
        Me.lblStatusColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusColor.Location = New System.Drawing.Point(160, 72)
        Me.lblStatusColor.Name = "lblStatusColor"
        Me.lblStatusColor.Size = New System.Drawing.Size(74, 14)
        Me.lblStatusColor.TabIndex = 52
        Me.lblStatusColor.Text = "Status Color"
        '
        'lblErrorColor
        '
        Me.lblErrorColor.AutoSize = True
        Me.lblErrorColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorColor.Location = New System.Drawing.Point(16, 72)
        Me.lblErrorColor.Name = "lblErrorColor"
        Me.lblErrorColor.Size = New System.Drawing.Size(66, 14)
        Me.lblErrorColor.TabIndex = 51
        Me.lblErrorColor.Text = "Error Color"
        '
        'lblFromColor
        '
        Me.lblFromColor.AutoSize = True
        Me.lblFromColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromColor.Location = New System.Drawing.Point(16, 40)
        Me.lblFromColor.Name = "lblFromColor"
        Me.lblFromColor.Size = New System.Drawing.Size(67, 14)
        Me.lblFromColor.TabIndex = 49
        Me.lblFromColor.Text = "From Color"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.SlateGray
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(2, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(176, 21)
        Me.Label37.TabIndex = 47
        Me.Label37.Text = "Log Window Message Colors : "
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLogcolorDefault
        '
        Me.btnLogcolorDefault.BackColor = System.Drawing.Color.SlateGray
        Me.btnLogcolorDefault.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLogcolorDefault.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogcolorDefault.ForeColor = System.Drawing.Color.White
        Me.btnLogcolorDefault.Location = New System.Drawing.Point(256, 232)
        Me.btnLogcolorDefault.Name = "btnLogcolorDefault"
        Me.btnLogcolorDefault.Size = New System.Drawing.Size(55, 18)
        Me.btnLogcolorDefault.TabIndex = 56
        Me.btnLogcolorDefault.Text = "Default"
        '
        'lblToColor
        '
        Me.lblToColor.AutoSize = True
        Me.lblToColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToColor.Location = New System.Drawing.Point(160, 40)
        Me.lblToColor.Name = "lblToColor"
        Me.lblToColor.Size = New System.Drawing.Size(56, 14)
        Me.lblToColor.TabIndex = 40
        Me.lblToColor.Text = "To Color "
        '
        'btnToColor
        '
        Me.btnToColor.BackColor = System.Drawing.Color.SlateGray
        Me.btnToColor.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnToColor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnToColor.ForeColor = System.Drawing.Color.White
        Me.btnToColor.Location = New System.Drawing.Point(264, 40)
        Me.btnToColor.Name = "btnToColor"
        Me.btnToColor.Size = New System.Drawing.Size(32, 16)
        Me.btnToColor.TabIndex = 51
        Me.btnToColor.Text = "..."
        '
        'Sessionfrm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(525, 386)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label3, Me.Label26, Me.BtnHelp, Me.BtnExit, Me.BtnConnect, Me.LblDescription, Me.SessionTV, Me.BtnClose, Me.LblTitle, Me.GrpAutoRen, Me.grpFirewall, Me.grpSession, Me.grpLogColor, Me.grpTransfer, Me.grpKeepAlive, Me.grpBrowser, Me.grpList, Me.grpLog, Me.grpTitlecolor, Me.grpSound, Me.grpupdown, Me.grpcolor, Me.Label1, Me.grpReconnect})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "Sessionfrm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.grpSound.ResumeLayout(False)
        Me.grpLog.ResumeLayout(False)
        Me.GrpAutoRen.ResumeLayout(False)
        Me.grpReconnect.ResumeLayout(False)
        CType(Me.UDTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSession.ResumeLayout(False)
        Me.grpTransfer.ResumeLayout(False)
        Me.grpMode.ResumeLayout(False)
        Me.grpDblClick.ResumeLayout(False)
        Me.grpupdown.ResumeLayout(False)
        Me.grpcolor.ResumeLayout(False)
        Me.grpKeepAlive.ResumeLayout(False)
        CType(Me.UDKeepAlive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBrowser.ResumeLayout(False)
        Me.grpTitlecolor.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.grpBaackcolor.ResumeLayout(False)
        Me.grpFirewall.ResumeLayout(False)
        Me.grpFirewallType.ResumeLayout(False)
        Me.grpList.ResumeLayout(False)
        Me.grpLogColor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
